<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControl_CD
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btn_CDCheck = New System.Windows.Forms.Button()
        Me.chk_Schriftfarbe = New System.Windows.Forms.CheckBox()
        Me.chk_Schriftart = New System.Windows.Forms.CheckBox()
        Me.chk_Fuellfarbe = New System.Windows.Forms.CheckBox()
        Me.lbx_CDFehler = New System.Windows.Forms.ListBox()
        Me.Meldung = New System.Windows.Forms.TextBox()
        Me.btn_anpassen = New System.Windows.Forms.Button()
        Me.btn_Ignorieren = New System.Windows.Forms.Button()
        Me.btn_alle_anpassen = New System.Windows.Forms.Button()
        Me.pic_CDColor1 = New System.Windows.Forms.PictureBox()
        Me.pic_CDColor2 = New System.Windows.Forms.PictureBox()
        Me.pic_CDColor3 = New System.Windows.Forms.PictureBox()
        Me.pic_CDColor4 = New System.Windows.Forms.PictureBox()
        Me.pic_CDColor5 = New System.Windows.Forms.PictureBox()
        Me.pic_CDColor6 = New System.Windows.Forms.PictureBox()
        Me.pic_CDColor7 = New System.Windows.Forms.PictureBox()
        Me.pic_CDColor8 = New System.Windows.Forms.PictureBox()
        Me.pic_CDColor9 = New System.Windows.Forms.PictureBox()
        Me.pic_CDColor10 = New System.Windows.Forms.PictureBox()
        Me.chk_Linienfarbe = New System.Windows.Forms.CheckBox()
        Me.pic_CDColor_Marker = New System.Windows.Forms.PictureBox()
        Me.lbl_Headline = New System.Windows.Forms.Label()
        Me.rad_Font1 = New System.Windows.Forms.RadioButton()
        Me.rad_Font2 = New System.Windows.Forms.RadioButton()
        CType(Me.pic_CDColor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_CDColor2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_CDColor3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_CDColor4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_CDColor5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_CDColor6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_CDColor7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_CDColor8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_CDColor9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_CDColor10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_CDColor_Marker, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_CDCheck
        '
        Me.btn_CDCheck.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_CDCheck.Location = New System.Drawing.Point(89, 2)
        Me.btn_CDCheck.Name = "btn_CDCheck"
        Me.btn_CDCheck.Size = New System.Drawing.Size(77, 64)
        Me.btn_CDCheck.TabIndex = 0
        Me.btn_CDCheck.Text = "CD-Check"
        Me.btn_CDCheck.UseVisualStyleBackColor = True
        '
        'chk_Schriftfarbe
        '
        Me.chk_Schriftfarbe.AutoSize = True
        Me.chk_Schriftfarbe.Location = New System.Drawing.Point(3, 20)
        Me.chk_Schriftfarbe.Name = "chk_Schriftfarbe"
        Me.chk_Schriftfarbe.Size = New System.Drawing.Size(80, 17)
        Me.chk_Schriftfarbe.TabIndex = 1
        Me.chk_Schriftfarbe.Text = "Schriftfarbe"
        Me.chk_Schriftfarbe.UseVisualStyleBackColor = True
        '
        'chk_Schriftart
        '
        Me.chk_Schriftart.AutoSize = True
        Me.chk_Schriftart.Location = New System.Drawing.Point(3, 2)
        Me.chk_Schriftart.Name = "chk_Schriftart"
        Me.chk_Schriftart.Size = New System.Drawing.Size(68, 17)
        Me.chk_Schriftart.TabIndex = 2
        Me.chk_Schriftart.Text = "Schriftart"
        Me.chk_Schriftart.UseVisualStyleBackColor = False
        '
        'chk_Fuellfarbe
        '
        Me.chk_Fuellfarbe.AutoSize = True
        Me.chk_Fuellfarbe.Location = New System.Drawing.Point(3, 36)
        Me.chk_Fuellfarbe.Name = "chk_Fuellfarbe"
        Me.chk_Fuellfarbe.Size = New System.Drawing.Size(66, 17)
        Me.chk_Fuellfarbe.TabIndex = 3
        Me.chk_Fuellfarbe.Text = "Füllfarbe"
        Me.chk_Fuellfarbe.UseVisualStyleBackColor = True
        '
        'lbx_CDFehler
        '
        Me.lbx_CDFehler.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbx_CDFehler.FormattingEnabled = True
        Me.lbx_CDFehler.Location = New System.Drawing.Point(3, 90)
        Me.lbx_CDFehler.Name = "lbx_CDFehler"
        Me.lbx_CDFehler.Size = New System.Drawing.Size(163, 251)
        Me.lbx_CDFehler.TabIndex = 4
        '
        'Meldung
        '
        Me.Meldung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Meldung.Location = New System.Drawing.Point(4, 447)
        Me.Meldung.MinimumSize = New System.Drawing.Size(144, 40)
        Me.Meldung.Multiline = True
        Me.Meldung.Name = "Meldung"
        Me.Meldung.ReadOnly = True
        Me.Meldung.Size = New System.Drawing.Size(168, 57)
        Me.Meldung.TabIndex = 6
        Me.Meldung.Visible = False
        '
        'btn_anpassen
        '
        Me.btn_anpassen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_anpassen.Location = New System.Drawing.Point(89, 343)
        Me.btn_anpassen.Name = "btn_anpassen"
        Me.btn_anpassen.Size = New System.Drawing.Size(78, 24)
        Me.btn_anpassen.TabIndex = 7
        Me.btn_anpassen.Text = "Anpassen"
        Me.btn_anpassen.UseVisualStyleBackColor = True
        '
        'btn_Ignorieren
        '
        Me.btn_Ignorieren.Location = New System.Drawing.Point(3, 343)
        Me.btn_Ignorieren.Name = "btn_Ignorieren"
        Me.btn_Ignorieren.Size = New System.Drawing.Size(78, 24)
        Me.btn_Ignorieren.TabIndex = 7
        Me.btn_Ignorieren.Text = "Ignorieren"
        Me.btn_Ignorieren.UseVisualStyleBackColor = True
        '
        'btn_alle_anpassen
        '
        Me.btn_alle_anpassen.Location = New System.Drawing.Point(8, 510)
        Me.btn_alle_anpassen.Name = "btn_alle_anpassen"
        Me.btn_alle_anpassen.Size = New System.Drawing.Size(88, 24)
        Me.btn_alle_anpassen.TabIndex = 7
        Me.btn_alle_anpassen.Text = "Alle anpassen"
        Me.btn_alle_anpassen.UseVisualStyleBackColor = True
        Me.btn_alle_anpassen.Visible = False
        '
        'pic_CDColor1
        '
        Me.pic_CDColor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_CDColor1.Location = New System.Drawing.Point(3, 371)
        Me.pic_CDColor1.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.pic_CDColor1.Name = "pic_CDColor1"
        Me.pic_CDColor1.Size = New System.Drawing.Size(15, 15)
        Me.pic_CDColor1.TabIndex = 12
        Me.pic_CDColor1.TabStop = False
        '
        'pic_CDColor2
        '
        Me.pic_CDColor2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_CDColor2.Location = New System.Drawing.Point(19, 371)
        Me.pic_CDColor2.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.pic_CDColor2.Name = "pic_CDColor2"
        Me.pic_CDColor2.Size = New System.Drawing.Size(15, 15)
        Me.pic_CDColor2.TabIndex = 13
        Me.pic_CDColor2.TabStop = False
        '
        'pic_CDColor3
        '
        Me.pic_CDColor3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_CDColor3.Location = New System.Drawing.Point(35, 371)
        Me.pic_CDColor3.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.pic_CDColor3.Name = "pic_CDColor3"
        Me.pic_CDColor3.Size = New System.Drawing.Size(15, 15)
        Me.pic_CDColor3.TabIndex = 14
        Me.pic_CDColor3.TabStop = False
        '
        'pic_CDColor4
        '
        Me.pic_CDColor4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_CDColor4.Location = New System.Drawing.Point(51, 371)
        Me.pic_CDColor4.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.pic_CDColor4.Name = "pic_CDColor4"
        Me.pic_CDColor4.Size = New System.Drawing.Size(15, 15)
        Me.pic_CDColor4.TabIndex = 15
        Me.pic_CDColor4.TabStop = False
        '
        'pic_CDColor5
        '
        Me.pic_CDColor5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_CDColor5.Location = New System.Drawing.Point(67, 371)
        Me.pic_CDColor5.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.pic_CDColor5.Name = "pic_CDColor5"
        Me.pic_CDColor5.Size = New System.Drawing.Size(15, 15)
        Me.pic_CDColor5.TabIndex = 16
        Me.pic_CDColor5.TabStop = False
        '
        'pic_CDColor6
        '
        Me.pic_CDColor6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_CDColor6.Location = New System.Drawing.Point(83, 371)
        Me.pic_CDColor6.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.pic_CDColor6.Name = "pic_CDColor6"
        Me.pic_CDColor6.Size = New System.Drawing.Size(15, 15)
        Me.pic_CDColor6.TabIndex = 12
        Me.pic_CDColor6.TabStop = False
        '
        'pic_CDColor7
        '
        Me.pic_CDColor7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_CDColor7.Location = New System.Drawing.Point(99, 371)
        Me.pic_CDColor7.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.pic_CDColor7.Name = "pic_CDColor7"
        Me.pic_CDColor7.Size = New System.Drawing.Size(15, 15)
        Me.pic_CDColor7.TabIndex = 13
        Me.pic_CDColor7.TabStop = False
        '
        'pic_CDColor8
        '
        Me.pic_CDColor8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_CDColor8.Location = New System.Drawing.Point(115, 371)
        Me.pic_CDColor8.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.pic_CDColor8.Name = "pic_CDColor8"
        Me.pic_CDColor8.Size = New System.Drawing.Size(15, 15)
        Me.pic_CDColor8.TabIndex = 14
        Me.pic_CDColor8.TabStop = False
        '
        'pic_CDColor9
        '
        Me.pic_CDColor9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_CDColor9.Location = New System.Drawing.Point(131, 371)
        Me.pic_CDColor9.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.pic_CDColor9.Name = "pic_CDColor9"
        Me.pic_CDColor9.Size = New System.Drawing.Size(15, 15)
        Me.pic_CDColor9.TabIndex = 15
        Me.pic_CDColor9.TabStop = False
        '
        'pic_CDColor10
        '
        Me.pic_CDColor10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pic_CDColor10.Location = New System.Drawing.Point(147, 371)
        Me.pic_CDColor10.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.pic_CDColor10.Name = "pic_CDColor10"
        Me.pic_CDColor10.Size = New System.Drawing.Size(15, 15)
        Me.pic_CDColor10.TabIndex = 16
        Me.pic_CDColor10.TabStop = False
        '
        'chk_Linienfarbe
        '
        Me.chk_Linienfarbe.AutoSize = True
        Me.chk_Linienfarbe.Location = New System.Drawing.Point(3, 52)
        Me.chk_Linienfarbe.Name = "chk_Linienfarbe"
        Me.chk_Linienfarbe.Size = New System.Drawing.Size(78, 17)
        Me.chk_Linienfarbe.TabIndex = 3
        Me.chk_Linienfarbe.Text = "Linienfarbe"
        Me.chk_Linienfarbe.UseVisualStyleBackColor = True
        '
        'pic_CDColor_Marker
        '
        Me.pic_CDColor_Marker.BackColor = System.Drawing.Color.Red
        Me.pic_CDColor_Marker.Location = New System.Drawing.Point(1, 369)
        Me.pic_CDColor_Marker.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.pic_CDColor_Marker.Name = "pic_CDColor_Marker"
        Me.pic_CDColor_Marker.Size = New System.Drawing.Size(19, 19)
        Me.pic_CDColor_Marker.TabIndex = 12
        Me.pic_CDColor_Marker.TabStop = False
        '
        'lbl_Headline
        '
        Me.lbl_Headline.AutoSize = True
        Me.lbl_Headline.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Headline.Location = New System.Drawing.Point(5, 72)
        Me.lbl_Headline.Name = "lbl_Headline"
        Me.lbl_Headline.Size = New System.Drawing.Size(133, 13)
        Me.lbl_Headline.TabIndex = 18
        Me.lbl_Headline.Text = "Gefundene CD-Fehler:"
        '
        'rad_Font1
        '
        Me.rad_Font1.AutoSize = True
        Me.rad_Font1.Location = New System.Drawing.Point(3, 369)
        Me.rad_Font1.Name = "rad_Font1"
        Me.rad_Font1.Size = New System.Drawing.Size(52, 17)
        Me.rad_Font1.TabIndex = 19
        Me.rad_Font1.TabStop = True
        Me.rad_Font1.Text = "Font1"
        Me.rad_Font1.UseVisualStyleBackColor = True
        '
        'rad_Font2
        '
        Me.rad_Font2.AutoSize = True
        Me.rad_Font2.Location = New System.Drawing.Point(3, 389)
        Me.rad_Font2.Name = "rad_Font2"
        Me.rad_Font2.Size = New System.Drawing.Size(52, 17)
        Me.rad_Font2.TabIndex = 20
        Me.rad_Font2.TabStop = True
        Me.rad_Font2.Text = "Font2"
        Me.rad_Font2.UseVisualStyleBackColor = True
        '
        'UserControl_CD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.rad_Font2)
        Me.Controls.Add(Me.rad_Font1)
        Me.Controls.Add(Me.lbl_Headline)
        Me.Controls.Add(Me.pic_CDColor10)
        Me.Controls.Add(Me.pic_CDColor5)
        Me.Controls.Add(Me.pic_CDColor9)
        Me.Controls.Add(Me.pic_CDColor4)
        Me.Controls.Add(Me.pic_CDColor8)
        Me.Controls.Add(Me.pic_CDColor3)
        Me.Controls.Add(Me.pic_CDColor7)
        Me.Controls.Add(Me.pic_CDColor2)
        Me.Controls.Add(Me.pic_CDColor6)
        Me.Controls.Add(Me.pic_CDColor1)
        Me.Controls.Add(Me.btn_Ignorieren)
        Me.Controls.Add(Me.btn_alle_anpassen)
        Me.Controls.Add(Me.btn_anpassen)
        Me.Controls.Add(Me.Meldung)
        Me.Controls.Add(Me.lbx_CDFehler)
        Me.Controls.Add(Me.chk_Linienfarbe)
        Me.Controls.Add(Me.chk_Fuellfarbe)
        Me.Controls.Add(Me.chk_Schriftart)
        Me.Controls.Add(Me.chk_Schriftfarbe)
        Me.Controls.Add(Me.btn_CDCheck)
        Me.Controls.Add(Me.pic_CDColor_Marker)
        Me.Name = "UserControl_CD"
        Me.Size = New System.Drawing.Size(175, 645)
        CType(Me.pic_CDColor1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_CDColor2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_CDColor3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_CDColor4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_CDColor5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_CDColor6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_CDColor7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_CDColor8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_CDColor9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_CDColor10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_CDColor_Marker, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_CDCheck As System.Windows.Forms.Button
    Friend WithEvents chk_Schriftfarbe As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Schriftart As System.Windows.Forms.CheckBox
    Friend WithEvents chk_Fuellfarbe As System.Windows.Forms.CheckBox
    Friend WithEvents lbx_CDFehler As System.Windows.Forms.ListBox
    Friend WithEvents Meldung As System.Windows.Forms.TextBox
    Friend WithEvents btn_anpassen As System.Windows.Forms.Button
    Friend WithEvents btn_Ignorieren As System.Windows.Forms.Button
    Friend WithEvents btn_alle_anpassen As System.Windows.Forms.Button
    Friend WithEvents pic_CDColor1 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_CDColor2 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_CDColor3 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_CDColor4 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_CDColor5 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_CDColor6 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_CDColor7 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_CDColor8 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_CDColor9 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_CDColor10 As System.Windows.Forms.PictureBox
    Friend WithEvents chk_Linienfarbe As System.Windows.Forms.CheckBox
    Friend WithEvents pic_CDColor_Marker As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Headline As System.Windows.Forms.Label
    Friend WithEvents rad_Font1 As System.Windows.Forms.RadioButton
    Friend WithEvents rad_Font2 As System.Windows.Forms.RadioButton

End Class
