<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Pfeile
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Pfeile))
        Me.grp_Zeichen = New System.Windows.Forms.GroupBox()
        Me.rad_Pfeilunten = New System.Windows.Forms.RadioButton()
        Me.rad_Pfeilrechts = New System.Windows.Forms.RadioButton()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.rad_Pfeiloben = New System.Windows.Forms.RadioButton()
        Me.rad_Pfeillinks = New System.Windows.Forms.RadioButton()
        Me.grp_Farbe = New System.Windows.Forms.GroupBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.rad_Farbe3 = New System.Windows.Forms.RadioButton()
        Me.rad_Farbe2 = New System.Windows.Forms.RadioButton()
        Me.rad_Farbe1 = New System.Windows.Forms.RadioButton()
        Me.grp_Anzahl = New System.Windows.Forms.GroupBox()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.grp_Form = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Rad_Quadrat = New System.Windows.Forms.RadioButton()
        Me.Rad_Kreis = New System.Windows.Forms.RadioButton()
        Me.grp_Zeichen.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_Farbe.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_Anzahl.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_Form.SuspendLayout()
        Me.SuspendLayout()
        '
        'grp_Zeichen
        '
        Me.grp_Zeichen.Controls.Add(Me.rad_Pfeilunten)
        Me.grp_Zeichen.Controls.Add(Me.rad_Pfeilrechts)
        Me.grp_Zeichen.Controls.Add(Me.PictureBox2)
        Me.grp_Zeichen.Controls.Add(Me.PictureBox3)
        Me.grp_Zeichen.Controls.Add(Me.PictureBox4)
        Me.grp_Zeichen.Controls.Add(Me.PictureBox1)
        Me.grp_Zeichen.Controls.Add(Me.rad_Pfeiloben)
        Me.grp_Zeichen.Controls.Add(Me.rad_Pfeillinks)
        Me.grp_Zeichen.Location = New System.Drawing.Point(12, 150)
        Me.grp_Zeichen.Name = "grp_Zeichen"
        Me.grp_Zeichen.Size = New System.Drawing.Size(189, 89)
        Me.grp_Zeichen.TabIndex = 16
        Me.grp_Zeichen.TabStop = False
        Me.grp_Zeichen.Text = "Zeichen"
        '
        'rad_Pfeilunten
        '
        Me.rad_Pfeilunten.AutoSize = True
        Me.rad_Pfeilunten.Location = New System.Drawing.Point(112, 60)
        Me.rad_Pfeilunten.Name = "rad_Pfeilunten"
        Me.rad_Pfeilunten.Size = New System.Drawing.Size(14, 13)
        Me.rad_Pfeilunten.TabIndex = 2
        Me.rad_Pfeilunten.TabStop = True
        Me.rad_Pfeilunten.UseVisualStyleBackColor = True
        '
        'rad_Pfeilrechts
        '
        Me.rad_Pfeilrechts.AutoSize = True
        Me.rad_Pfeilrechts.Location = New System.Drawing.Point(14, 60)
        Me.rad_Pfeilrechts.Name = "rad_Pfeilrechts"
        Me.rad_Pfeilrechts.Size = New System.Drawing.Size(14, 13)
        Me.rad_Pfeilrechts.TabIndex = 2
        Me.rad_Pfeilrechts.TabStop = True
        Me.rad_Pfeilrechts.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox2.Image = My.Resources.Resource1.Pfeilunten
        Me.PictureBox2.Location = New System.Drawing.Point(138, 57)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 15
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox3.Image = My.Resources.Resource1.Pfeillinks
        Me.PictureBox3.Location = New System.Drawing.Point(40, 24)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabIndex = 15
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox4.Image = My.Resources.Resource1.Pfeiloben
        Me.PictureBox4.Location = New System.Drawing.Point(138, 24)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 15
        Me.PictureBox4.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Image = My.Resources.Resource1.Pfeilrechts
        Me.PictureBox1.Location = New System.Drawing.Point(40, 57)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        '
        'rad_Pfeiloben
        '
        Me.rad_Pfeiloben.AutoSize = True
        Me.rad_Pfeiloben.Location = New System.Drawing.Point(112, 27)
        Me.rad_Pfeiloben.Name = "rad_Pfeiloben"
        Me.rad_Pfeiloben.Size = New System.Drawing.Size(14, 13)
        Me.rad_Pfeiloben.TabIndex = 2
        Me.rad_Pfeiloben.TabStop = True
        Me.rad_Pfeiloben.UseVisualStyleBackColor = True
        '
        'rad_Pfeillinks
        '
        Me.rad_Pfeillinks.AutoSize = True
        Me.rad_Pfeillinks.Checked = True
        Me.rad_Pfeillinks.Location = New System.Drawing.Point(14, 25)
        Me.rad_Pfeillinks.Name = "rad_Pfeillinks"
        Me.rad_Pfeillinks.Size = New System.Drawing.Size(14, 13)
        Me.rad_Pfeillinks.TabIndex = 1
        Me.rad_Pfeillinks.TabStop = True
        Me.rad_Pfeillinks.UseVisualStyleBackColor = True
        '
        'grp_Farbe
        '
        Me.grp_Farbe.Controls.Add(Me.PictureBox8)
        Me.grp_Farbe.Controls.Add(Me.PictureBox7)
        Me.grp_Farbe.Controls.Add(Me.PictureBox6)
        Me.grp_Farbe.Controls.Add(Me.rad_Farbe3)
        Me.grp_Farbe.Controls.Add(Me.rad_Farbe2)
        Me.grp_Farbe.Controls.Add(Me.rad_Farbe1)
        Me.grp_Farbe.Location = New System.Drawing.Point(108, 12)
        Me.grp_Farbe.Name = "grp_Farbe"
        Me.grp_Farbe.Size = New System.Drawing.Size(93, 132)
        Me.grp_Farbe.TabIndex = 17
        Me.grp_Farbe.TabStop = False
        Me.grp_Farbe.Text = "Farbe"
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.PictureBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox8.Location = New System.Drawing.Point(42, 93)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox8.TabIndex = 4
        Me.PictureBox8.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(155, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox7.Location = New System.Drawing.Point(42, 23)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox7.TabIndex = 4
        Me.PictureBox7.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox6.Location = New System.Drawing.Point(42, 57)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox6.TabIndex = 4
        Me.PictureBox6.TabStop = False
        '
        'rad_Farbe3
        '
        Me.rad_Farbe3.AutoSize = True
        Me.rad_Farbe3.Location = New System.Drawing.Point(14, 97)
        Me.rad_Farbe3.Name = "rad_Farbe3"
        Me.rad_Farbe3.Size = New System.Drawing.Size(14, 13)
        Me.rad_Farbe3.TabIndex = 3
        Me.rad_Farbe3.UseVisualStyleBackColor = True
        '
        'rad_Farbe2
        '
        Me.rad_Farbe2.AutoSize = True
        Me.rad_Farbe2.Location = New System.Drawing.Point(14, 60)
        Me.rad_Farbe2.Name = "rad_Farbe2"
        Me.rad_Farbe2.Size = New System.Drawing.Size(14, 13)
        Me.rad_Farbe2.TabIndex = 2
        Me.rad_Farbe2.UseVisualStyleBackColor = True
        '
        'rad_Farbe1
        '
        Me.rad_Farbe1.AutoSize = True
        Me.rad_Farbe1.Checked = True
        Me.rad_Farbe1.Location = New System.Drawing.Point(14, 23)
        Me.rad_Farbe1.Name = "rad_Farbe1"
        Me.rad_Farbe1.Size = New System.Drawing.Size(14, 13)
        Me.rad_Farbe1.TabIndex = 1
        Me.rad_Farbe1.TabStop = True
        Me.rad_Farbe1.UseVisualStyleBackColor = True
        '
        'grp_Anzahl
        '
        Me.grp_Anzahl.Controls.Add(Me.NumericUpDown1)
        Me.grp_Anzahl.Location = New System.Drawing.Point(207, 12)
        Me.grp_Anzahl.Name = "grp_Anzahl"
        Me.grp_Anzahl.Size = New System.Drawing.Size(93, 55)
        Me.grp_Anzahl.TabIndex = 18
        Me.grp_Anzahl.TabStop = False
        Me.grp_Anzahl.Text = "Anzahl"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(17, 21)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(58, 20)
        Me.NumericUpDown1.TabIndex = 3
        Me.NumericUpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(223, 207)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(77, 25)
        Me.btn_OK.TabIndex = 19
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'grp_Form
        '
        Me.grp_Form.Controls.Add(Me.Label2)
        Me.grp_Form.Controls.Add(Me.Label1)
        Me.grp_Form.Controls.Add(Me.Rad_Quadrat)
        Me.grp_Form.Controls.Add(Me.Rad_Kreis)
        Me.grp_Form.Location = New System.Drawing.Point(12, 12)
        Me.grp_Form.Name = "grp_Form"
        Me.grp_Form.Size = New System.Drawing.Size(90, 132)
        Me.grp_Form.TabIndex = 20
        Me.grp_Form.TabStop = False
        Me.grp_Form.Text = "Form"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(38, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Quadrat"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(38, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Kreis"
        '
        'Rad_Quadrat
        '
        Me.Rad_Quadrat.AutoSize = True
        Me.Rad_Quadrat.Location = New System.Drawing.Point(16, 83)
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
        Me.Rad_Kreis.Location = New System.Drawing.Point(16, 31)
        Me.Rad_Kreis.Name = "Rad_Kreis"
        Me.Rad_Kreis.Size = New System.Drawing.Size(14, 13)
        Me.Rad_Kreis.TabIndex = 1
        Me.Rad_Kreis.TabStop = True
        Me.Rad_Kreis.UseVisualStyleBackColor = True
        '
        'frm_Pfeile
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(307, 240)
        Me.Controls.Add(Me.grp_Form)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.grp_Anzahl)
        Me.Controls.Add(Me.grp_Farbe)
        Me.Controls.Add(Me.grp_Zeichen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(750, 150)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Pfeile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Pfeile"
        Me.grp_Zeichen.ResumeLayout(False)
        Me.grp_Zeichen.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_Farbe.ResumeLayout(False)
        Me.grp_Farbe.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_Anzahl.ResumeLayout(False)
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_Form.ResumeLayout(False)
        Me.grp_Form.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grp_Zeichen As System.Windows.Forms.GroupBox
    Friend WithEvents rad_Pfeilunten As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Pfeilrechts As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents rad_Pfeiloben As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Pfeillinks As System.Windows.Forms.RadioButton
    Friend WithEvents grp_Farbe As System.Windows.Forms.GroupBox
    Friend WithEvents rad_Farbe3 As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Farbe2 As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Farbe1 As System.Windows.Forms.RadioButton
    Friend WithEvents grp_Anzahl As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents grp_Form As System.Windows.Forms.GroupBox
    Friend WithEvents Rad_Quadrat As System.Windows.Forms.RadioButton
    Friend WithEvents Rad_Kreis As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
End Class
