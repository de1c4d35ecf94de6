<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Numbers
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Numbers))
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.grp_Form = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Rad_Quadrat = New System.Windows.Forms.RadioButton()
        Me.Rad_Kreis = New System.Windows.Forms.RadioButton()
        Me.grp_Anzahl = New System.Windows.Forms.GroupBox()
        Me.btn_Numbers_OK = New System.Windows.Forms.Button()
        Me.grp_farbe = New System.Windows.Forms.GroupBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_Form.SuspendLayout()
        Me.grp_Anzahl.SuspendLayout()
        Me.grp_farbe.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        'grp_Form
        '
        Me.grp_Form.Controls.Add(Me.Label2)
        Me.grp_Form.Controls.Add(Me.Label1)
        Me.grp_Form.Controls.Add(Me.Rad_Quadrat)
        Me.grp_Form.Controls.Add(Me.Rad_Kreis)
        Me.grp_Form.Location = New System.Drawing.Point(12, 12)
        Me.grp_Form.Name = "grp_Form"
        Me.grp_Form.Size = New System.Drawing.Size(76, 132)
        Me.grp_Form.TabIndex = 6
        Me.grp_Form.TabStop = False
        Me.grp_Form.Text = "Form"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(28, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Quadrat"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(28, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Kreis"
        '
        'Rad_Quadrat
        '
        Me.Rad_Quadrat.AutoSize = True
        Me.Rad_Quadrat.Location = New System.Drawing.Point(8, 83)
        Me.Rad_Quadrat.Name = "Rad_Quadrat"
        Me.Rad_Quadrat.Size = New System.Drawing.Size(14, 13)
        Me.Rad_Quadrat.TabIndex = 2
        Me.Rad_Quadrat.TabStop = True
        Me.Rad_Quadrat.UseVisualStyleBackColor = True
        '
        'Rad_Kreis
        '
        Me.Rad_Kreis.AutoSize = True
        Me.Rad_Kreis.Checked = True
        Me.Rad_Kreis.Location = New System.Drawing.Point(8, 31)
        Me.Rad_Kreis.Name = "Rad_Kreis"
        Me.Rad_Kreis.Size = New System.Drawing.Size(14, 13)
        Me.Rad_Kreis.TabIndex = 1
        Me.Rad_Kreis.TabStop = True
        Me.Rad_Kreis.UseVisualStyleBackColor = True
        '
        'grp_Anzahl
        '
        Me.grp_Anzahl.Controls.Add(Me.NumericUpDown1)
        Me.grp_Anzahl.Location = New System.Drawing.Point(178, 12)
        Me.grp_Anzahl.Name = "grp_Anzahl"
        Me.grp_Anzahl.Size = New System.Drawing.Size(77, 55)
        Me.grp_Anzahl.TabIndex = 8
        Me.grp_Anzahl.TabStop = False
        Me.grp_Anzahl.Text = "Anzahl"
        '
        'btn_Numbers_OK
        '
        Me.btn_Numbers_OK.Location = New System.Drawing.Point(178, 119)
        Me.btn_Numbers_OK.Name = "btn_Numbers_OK"
        Me.btn_Numbers_OK.Size = New System.Drawing.Size(77, 25)
        Me.btn_Numbers_OK.TabIndex = 9
        Me.btn_Numbers_OK.Text = "OK"
        Me.btn_Numbers_OK.UseVisualStyleBackColor = True
        '
        'grp_farbe
        '
        Me.grp_farbe.Controls.Add(Me.PictureBox3)
        Me.grp_farbe.Controls.Add(Me.PictureBox2)
        Me.grp_farbe.Controls.Add(Me.PictureBox1)
        Me.grp_farbe.Controls.Add(Me.RadioButton4)
        Me.grp_farbe.Controls.Add(Me.RadioButton5)
        Me.grp_farbe.Controls.Add(Me.RadioButton6)
        Me.grp_farbe.Location = New System.Drawing.Point(94, 12)
        Me.grp_farbe.Name = "grp_farbe"
        Me.grp_farbe.Size = New System.Drawing.Size(78, 132)
        Me.grp_farbe.TabIndex = 7
        Me.grp_farbe.TabStop = False
        Me.grp_farbe.Text = "Farbe"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Location = New System.Drawing.Point(42, 93)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox3.TabIndex = 4
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Location = New System.Drawing.Point(42, 57)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox2.TabIndex = 4
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(42, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(15, 97)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(15, 60)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton5.TabIndex = 2
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Checked = True
        Me.RadioButton6.Location = New System.Drawing.Point(15, 23)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton6.TabIndex = 1
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'frm_Numbers
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(260, 150)
        Me.Controls.Add(Me.btn_Numbers_OK)
        Me.Controls.Add(Me.grp_Anzahl)
        Me.Controls.Add(Me.grp_farbe)
        Me.Controls.Add(Me.grp_Form)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(750, 150)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Numbers"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Zahlen"
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_Form.ResumeLayout(False)
        Me.grp_Form.PerformLayout()
        Me.grp_Anzahl.ResumeLayout(False)
        Me.grp_farbe.ResumeLayout(False)
        Me.grp_farbe.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents grp_Form As System.Windows.Forms.GroupBox
    Friend WithEvents Rad_Quadrat As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_Kreis As System.Windows.Forms.RadioButton
    Friend WithEvents grp_Anzahl As System.Windows.Forms.GroupBox
    Friend WithEvents btn_Numbers_OK As System.Windows.Forms.Button
    Friend WithEvents grp_farbe As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
