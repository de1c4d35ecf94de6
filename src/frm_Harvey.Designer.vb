<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Harvey
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Harvey))
        Me.grp_Farbe = New System.Windows.Forms.GroupBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.grp_Anzahl = New System.Windows.Forms.GroupBox()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.btn_Harvey_OK = New System.Windows.Forms.Button()
        Me.btn_rad_0 = New System.Windows.Forms.RadioButton()
        Me.btn_rad_25 = New System.Windows.Forms.RadioButton()
        Me.btn_rad_50 = New System.Windows.Forms.RadioButton()
        Me.btn_rad_75 = New System.Windows.Forms.RadioButton()
        Me.btn_rad_100 = New System.Windows.Forms.RadioButton()
        Me.grp_Typ = New System.Windows.Forms.GroupBox()
        Me.grp_Farbe.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_Anzahl.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_Typ.SuspendLayout()
        Me.SuspendLayout()
        '
        'grp_Farbe
        '
        Me.grp_Farbe.Controls.Add(Me.PictureBox3)
        Me.grp_Farbe.Controls.Add(Me.PictureBox2)
        Me.grp_Farbe.Controls.Add(Me.PictureBox1)
        Me.grp_Farbe.Controls.Add(Me.RadioButton3)
        Me.grp_Farbe.Controls.Add(Me.RadioButton2)
        Me.grp_Farbe.Controls.Add(Me.RadioButton1)
        Me.grp_Farbe.Location = New System.Drawing.Point(84, 12)
        Me.grp_Farbe.Name = "grp_Farbe"
        Me.grp_Farbe.Size = New System.Drawing.Size(78, 130)
        Me.grp_Farbe.TabIndex = 8
        Me.grp_Farbe.TabStop = False
        Me.grp_Farbe.Text = "Farbe"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Location = New System.Drawing.Point(38, 90)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox3.TabIndex = 4
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Location = New System.Drawing.Point(38, 53)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox2.TabIndex = 4
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(38, 19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(10, 94)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton3.TabIndex = 3
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(10, 57)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(10, 23)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'grp_Anzahl
        '
        Me.grp_Anzahl.Controls.Add(Me.NumericUpDown1)
        Me.grp_Anzahl.Location = New System.Drawing.Point(168, 13)
        Me.grp_Anzahl.Name = "grp_Anzahl"
        Me.grp_Anzahl.Size = New System.Drawing.Size(78, 55)
        Me.grp_Anzahl.TabIndex = 9
        Me.grp_Anzahl.TabStop = False
        Me.grp_Anzahl.Text = "Anzahl"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(18, 21)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(39, 20)
        Me.NumericUpDown1.TabIndex = 3
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btn_Harvey_OK
        '
        Me.btn_Harvey_OK.Location = New System.Drawing.Point(168, 117)
        Me.btn_Harvey_OK.Name = "btn_Harvey_OK"
        Me.btn_Harvey_OK.Size = New System.Drawing.Size(78, 25)
        Me.btn_Harvey_OK.TabIndex = 10
        Me.btn_Harvey_OK.Text = "OK"
        Me.btn_Harvey_OK.UseVisualStyleBackColor = True
        '
        'btn_rad_0
        '
        Me.btn_rad_0.AutoSize = True
        Me.btn_rad_0.Location = New System.Drawing.Point(8, 17)
        Me.btn_rad_0.Name = "btn_rad_0"
        Me.btn_rad_0.Size = New System.Drawing.Size(39, 17)
        Me.btn_rad_0.TabIndex = 12
        Me.btn_rad_0.TabStop = True
        Me.btn_rad_0.Text = "0%"
        Me.btn_rad_0.UseVisualStyleBackColor = True
        '
        'btn_rad_25
        '
        Me.btn_rad_25.AutoSize = True
        Me.btn_rad_25.Location = New System.Drawing.Point(8, 39)
        Me.btn_rad_25.Name = "btn_rad_25"
        Me.btn_rad_25.Size = New System.Drawing.Size(45, 17)
        Me.btn_rad_25.TabIndex = 12
        Me.btn_rad_25.TabStop = True
        Me.btn_rad_25.Text = "25%"
        Me.btn_rad_25.UseVisualStyleBackColor = True
        '
        'btn_rad_50
        '
        Me.btn_rad_50.AutoSize = True
        Me.btn_rad_50.Checked = True
        Me.btn_rad_50.Location = New System.Drawing.Point(8, 61)
        Me.btn_rad_50.Name = "btn_rad_50"
        Me.btn_rad_50.Size = New System.Drawing.Size(45, 17)
        Me.btn_rad_50.TabIndex = 12
        Me.btn_rad_50.TabStop = True
        Me.btn_rad_50.Text = "50%"
        Me.btn_rad_50.UseVisualStyleBackColor = True
        '
        'btn_rad_75
        '
        Me.btn_rad_75.AutoSize = True
        Me.btn_rad_75.Location = New System.Drawing.Point(8, 83)
        Me.btn_rad_75.Name = "btn_rad_75"
        Me.btn_rad_75.Size = New System.Drawing.Size(45, 17)
        Me.btn_rad_75.TabIndex = 12
        Me.btn_rad_75.TabStop = True
        Me.btn_rad_75.Text = "75%"
        Me.btn_rad_75.UseVisualStyleBackColor = True
        '
        'btn_rad_100
        '
        Me.btn_rad_100.AutoSize = True
        Me.btn_rad_100.Location = New System.Drawing.Point(8, 105)
        Me.btn_rad_100.Name = "btn_rad_100"
        Me.btn_rad_100.Size = New System.Drawing.Size(51, 17)
        Me.btn_rad_100.TabIndex = 12
        Me.btn_rad_100.TabStop = True
        Me.btn_rad_100.Text = "100%"
        Me.btn_rad_100.UseVisualStyleBackColor = True
        '
        'grp_Typ
        '
        Me.grp_Typ.Controls.Add(Me.btn_rad_100)
        Me.grp_Typ.Controls.Add(Me.btn_rad_75)
        Me.grp_Typ.Controls.Add(Me.btn_rad_50)
        Me.grp_Typ.Controls.Add(Me.btn_rad_25)
        Me.grp_Typ.Controls.Add(Me.btn_rad_0)
        Me.grp_Typ.Location = New System.Drawing.Point(12, 12)
        Me.grp_Typ.Name = "grp_Typ"
        Me.grp_Typ.Size = New System.Drawing.Size(66, 130)
        Me.grp_Typ.TabIndex = 13
        Me.grp_Typ.TabStop = False
        Me.grp_Typ.Text = "Typ"
        '
        'frm_Harvey
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(252, 149)
        Me.Controls.Add(Me.btn_Harvey_OK)
        Me.Controls.Add(Me.grp_Anzahl)
        Me.Controls.Add(Me.grp_Farbe)
        Me.Controls.Add(Me.grp_Typ)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(750, 150)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Harvey"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Harvey"
        Me.grp_Farbe.ResumeLayout(False)
        Me.grp_Farbe.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_Anzahl.ResumeLayout(False)
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_Typ.ResumeLayout(False)
        Me.grp_Typ.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grp_Farbe As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_Anzahl As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents btn_Harvey_OK As System.Windows.Forms.Button
    Friend WithEvents btn_rad_0 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_rad_25 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_rad_50 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_rad_75 As System.Windows.Forms.RadioButton
    Friend WithEvents btn_rad_100 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_Typ As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class
