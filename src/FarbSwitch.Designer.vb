Partial Class FarbSwitch
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FarbSwitch))
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.pres_Color10_neu = New System.Windows.Forms.PictureBox()
        Me.pres_Color9_neu = New System.Windows.Forms.PictureBox()
        Me.pres_Color8_neu = New System.Windows.Forms.PictureBox()
        Me.pres_Color7_neu = New System.Windows.Forms.PictureBox()
        Me.pres_Color6_neu = New System.Windows.Forms.PictureBox()
        Me.pres_Color5_neu = New System.Windows.Forms.PictureBox()
        Me.pres_Color4_neu = New System.Windows.Forms.PictureBox()
        Me.pres_Color3_neu = New System.Windows.Forms.PictureBox()
        Me.pres_Color2_neu = New System.Windows.Forms.PictureBox()
        Me.pres_Color1_neu = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.pres_Color10 = New System.Windows.Forms.PictureBox()
        Me.pres_Color9 = New System.Windows.Forms.PictureBox()
        Me.pres_Color8 = New System.Windows.Forms.PictureBox()
        Me.pres_Color7 = New System.Windows.Forms.PictureBox()
        Me.pres_Color6 = New System.Windows.Forms.PictureBox()
        Me.pres_Color5 = New System.Windows.Forms.PictureBox()
        Me.pres_Color4 = New System.Windows.Forms.PictureBox()
        Me.pres_Color3 = New System.Windows.Forms.PictureBox()
        Me.pres_Color2 = New System.Windows.Forms.PictureBox()
        Me.pres_Color1 = New System.Windows.Forms.PictureBox()
        Me.lbl_Mastername = New System.Windows.Forms.Label()
        Me.btn_reset = New System.Windows.Forms.Button()
        Me.radio_ganzePraese = New System.Windows.Forms.RadioButton()
        Me.radio_dieseFolie = New System.Windows.Forms.RadioButton()
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.pres_Color19 = New System.Windows.Forms.PictureBox()
        Me.pres_Color18 = New System.Windows.Forms.PictureBox()
        Me.pres_Color17 = New System.Windows.Forms.PictureBox()
        Me.pres_Color16 = New System.Windows.Forms.PictureBox()
        Me.pres_Color15 = New System.Windows.Forms.PictureBox()
        Me.pres_Color14 = New System.Windows.Forms.PictureBox()
        Me.pres_Color13 = New System.Windows.Forms.PictureBox()
        Me.pres_Color12 = New System.Windows.Forms.PictureBox()
        Me.pres_Color11 = New System.Windows.Forms.PictureBox()
        Me.pres_Color20 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color10_neu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color9_neu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color8_neu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color7_neu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color6_neu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color5_neu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color4_neu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color3_neu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color2_neu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color1_neu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_Color20, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.ComboBox10)
        Me.GroupBox4.Controls.Add(Me.ComboBox9)
        Me.GroupBox4.Controls.Add(Me.ComboBox8)
        Me.GroupBox4.Controls.Add(Me.ComboBox7)
        Me.GroupBox4.Controls.Add(Me.ComboBox6)
        Me.GroupBox4.Controls.Add(Me.ComboBox5)
        Me.GroupBox4.Controls.Add(Me.ComboBox4)
        Me.GroupBox4.Controls.Add(Me.ComboBox3)
        Me.GroupBox4.Controls.Add(Me.ComboBox2)
        Me.GroupBox4.Controls.Add(Me.PictureBox7)
        Me.GroupBox4.Controls.Add(Me.PictureBox6)
        Me.GroupBox4.Controls.Add(Me.PictureBox5)
        Me.GroupBox4.Controls.Add(Me.PictureBox4)
        Me.GroupBox4.Controls.Add(Me.PictureBox8)
        Me.GroupBox4.Controls.Add(Me.PictureBox3)
        Me.GroupBox4.Controls.Add(Me.PictureBox9)
        Me.GroupBox4.Controls.Add(Me.PictureBox2)
        Me.GroupBox4.Controls.Add(Me.ComboBox1)
        Me.GroupBox4.Controls.Add(Me.PictureBox10)
        Me.GroupBox4.Controls.Add(Me.pres_Color10_neu)
        Me.GroupBox4.Controls.Add(Me.pres_Color9_neu)
        Me.GroupBox4.Controls.Add(Me.pres_Color8_neu)
        Me.GroupBox4.Controls.Add(Me.pres_Color7_neu)
        Me.GroupBox4.Controls.Add(Me.pres_Color6_neu)
        Me.GroupBox4.Controls.Add(Me.pres_Color5_neu)
        Me.GroupBox4.Controls.Add(Me.pres_Color4_neu)
        Me.GroupBox4.Controls.Add(Me.pres_Color3_neu)
        Me.GroupBox4.Controls.Add(Me.pres_Color2_neu)
        Me.GroupBox4.Controls.Add(Me.pres_Color1_neu)
        Me.GroupBox4.Controls.Add(Me.PictureBox1)
        Me.GroupBox4.Controls.Add(Me.Label33)
        Me.GroupBox4.Controls.Add(Me.Label32)
        Me.GroupBox4.Controls.Add(Me.Label31)
        Me.GroupBox4.Controls.Add(Me.Label30)
        Me.GroupBox4.Controls.Add(Me.Label29)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.pres_Color10)
        Me.GroupBox4.Controls.Add(Me.pres_Color9)
        Me.GroupBox4.Controls.Add(Me.pres_Color8)
        Me.GroupBox4.Controls.Add(Me.pres_Color7)
        Me.GroupBox4.Controls.Add(Me.pres_Color6)
        Me.GroupBox4.Controls.Add(Me.pres_Color5)
        Me.GroupBox4.Controls.Add(Me.pres_Color4)
        Me.GroupBox4.Controls.Add(Me.pres_Color3)
        Me.GroupBox4.Controls.Add(Me.pres_Color2)
        Me.GroupBox4.Controls.Add(Me.pres_Color1)
        Me.GroupBox4.Location = New System.Drawing.Point(22, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(492, 315)
        Me.GroupBox4.TabIndex = 11
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Farbe ändern"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(258, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 69
        Me.Label2.Text = "Neue Farben"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "Aktuelle Farben"
        '
        'ComboBox10
        '
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Items.AddRange(New Object() {"Text / Hintergrund - Hell 1", "Text / Hintergrund - Dunkel 1", "Text / Hintergrund - Hell 2", "Text / Hintergrund - Dunkel 2", "Akzent 1", "Akzent 2", "Akzent 3", "Akzent 4", "Akzent 5", "Akzent 6"})
        Me.ComboBox10.Location = New System.Drawing.Point(298, 286)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(177, 21)
        Me.ComboBox10.TabIndex = 67
        '
        'ComboBox9
        '
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Items.AddRange(New Object() {"Text / Hintergrund - Hell 1", "Text / Hintergrund - Dunkel 1", "Text / Hintergrund - Hell 2", "Text / Hintergrund - Dunkel 2", "Akzent 1", "Akzent 2", "Akzent 3", "Akzent 4", "Akzent 5", "Akzent 6"})
        Me.ComboBox9.Location = New System.Drawing.Point(298, 261)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(177, 21)
        Me.ComboBox9.TabIndex = 66
        '
        'ComboBox8
        '
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Items.AddRange(New Object() {"Text / Hintergrund - Hell 1", "Text / Hintergrund - Dunkel 1", "Text / Hintergrund - Hell 2", "Text / Hintergrund - Dunkel 2", "Akzent 1", "Akzent 2", "Akzent 3", "Akzent 4", "Akzent 5", "Akzent 6"})
        Me.ComboBox8.Location = New System.Drawing.Point(298, 235)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(177, 21)
        Me.ComboBox8.TabIndex = 65
        '
        'ComboBox7
        '
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Items.AddRange(New Object() {"Text / Hintergrund - Hell 1", "Text / Hintergrund - Dunkel 1", "Text / Hintergrund - Hell 2", "Text / Hintergrund - Dunkel 2", "Akzent 1", "Akzent 2", "Akzent 3", "Akzent 4", "Akzent 5", "Akzent 6"})
        Me.ComboBox7.Location = New System.Drawing.Point(298, 209)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(177, 21)
        Me.ComboBox7.TabIndex = 64
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {"Text / Hintergrund - Hell 1", "Text / Hintergrund - Dunkel 1", "Text / Hintergrund - Hell 2", "Text / Hintergrund - Dunkel 2", "Akzent 1", "Akzent 2", "Akzent 3", "Akzent 4", "Akzent 5", "Akzent 6"})
        Me.ComboBox6.Location = New System.Drawing.Point(298, 184)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(177, 21)
        Me.ComboBox6.TabIndex = 63
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Items.AddRange(New Object() {"Text / Hintergrund - Hell 1", "Text / Hintergrund - Dunkel 1", "Text / Hintergrund - Hell 2", "Text / Hintergrund - Dunkel 2", "Akzent 1", "Akzent 2", "Akzent 3", "Akzent 4", "Akzent 5", "Akzent 6"})
        Me.ComboBox5.Location = New System.Drawing.Point(298, 156)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(177, 21)
        Me.ComboBox5.TabIndex = 62
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"Text / Hintergrund - Hell 1", "Text / Hintergrund - Dunkel 1", "Text / Hintergrund - Hell 2", "Text / Hintergrund - Dunkel 2", "Akzent 1", "Akzent 2", "Akzent 3", "Akzent 4", "Akzent 5", "Akzent 6"})
        Me.ComboBox4.Location = New System.Drawing.Point(298, 129)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(177, 21)
        Me.ComboBox4.TabIndex = 61
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"Text / Hintergrund - Hell 1", "Text / Hintergrund - Dunkel 1", "Text / Hintergrund - Hell 2", "Text / Hintergrund - Dunkel 2", "Akzent 1", "Akzent 2", "Akzent 3", "Akzent 4", "Akzent 5", "Akzent 6"})
        Me.ComboBox3.Location = New System.Drawing.Point(298, 102)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(177, 21)
        Me.ComboBox3.TabIndex = 60
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"Text / Hintergrund - Hell 1", "Text / Hintergrund - Dunkel 1", "Text / Hintergrund - Hell 2", "Text / Hintergrund - Dunkel 2", "Akzent 1", "Akzent 2", "Akzent 3", "Akzent 4", "Akzent 5", "Akzent 6"})
        Me.ComboBox2.Location = New System.Drawing.Point(298, 78)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(177, 21)
        Me.ComboBox2.TabIndex = 59
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox7.Image = My.Resources.Resource1.Sym_Pfeil
        Me.PictureBox7.InitialImage = My.Resources.Resource1.Sym_Pfeil
        Me.PictureBox7.Location = New System.Drawing.Point(191, 206)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(58, 20)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox7.TabIndex = 58
        Me.PictureBox7.TabStop = False
        Me.PictureBox7.Tag = ""
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.Image = My.Resources.Resource1.Sym_Pfeil
        Me.PictureBox6.InitialImage = My.Resources.Resource1.Sym_Pfeil
        Me.PictureBox6.Location = New System.Drawing.Point(191, 183)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(58, 20)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 57
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Tag = ""
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.Image = My.Resources.Resource1.Sym_Pfeil
        Me.PictureBox5.InitialImage = My.Resources.Resource1.Sym_Pfeil
        Me.PictureBox5.Location = New System.Drawing.Point(191, 157)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(58, 20)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 56
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Tag = ""
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Image = My.Resources.Resource1.Sym_Pfeil
        Me.PictureBox4.InitialImage = My.Resources.Resource1.Sym_Pfeil
        Me.PictureBox4.Location = New System.Drawing.Point(191, 131)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(58, 20)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 55
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Tag = ""
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox8.Image = My.Resources.Resource1.Sym_Pfeil
        Me.PictureBox8.InitialImage = My.Resources.Resource1.Sym_Pfeil
        Me.PictureBox8.Location = New System.Drawing.Point(191, 232)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(58, 20)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox8.TabIndex = 54
        Me.PictureBox8.TabStop = False
        Me.PictureBox8.Tag = ""
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = My.Resources.Resource1.Sym_Pfeil
        Me.PictureBox3.InitialImage = My.Resources.Resource1.Sym_Pfeil
        Me.PictureBox3.Location = New System.Drawing.Point(191, 105)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(58, 20)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 53
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Tag = ""
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox9.Image = My.Resources.Resource1.Sym_Pfeil
        Me.PictureBox9.InitialImage = My.Resources.Resource1.Sym_Pfeil
        Me.PictureBox9.Location = New System.Drawing.Point(191, 261)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(58, 20)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox9.TabIndex = 52
        Me.PictureBox9.TabStop = False
        Me.PictureBox9.Tag = ""
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = My.Resources.Resource1.Sym_Pfeil
        Me.PictureBox2.InitialImage = My.Resources.Resource1.Sym_Pfeil
        Me.PictureBox2.Location = New System.Drawing.Point(191, 79)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(58, 20)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 51
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Tag = ""
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Text / Hintergrund - Hell 1", "Text / Hintergrund - Dunkel 1", "Text / Hintergrund - Hell 2", "Text / Hintergrund - Dunkel 2", "Akzent 1", "Akzent 2", "Akzent 3", "Akzent 4", "Akzent 5", "Akzent 6"})
        Me.ComboBox1.Location = New System.Drawing.Point(298, 52)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(177, 21)
        Me.ComboBox1.TabIndex = 50
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox10.Image = My.Resources.Resource1.Sym_Pfeil
        Me.PictureBox10.InitialImage = My.Resources.Resource1.Sym_Pfeil
        Me.PictureBox10.Location = New System.Drawing.Point(191, 287)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(58, 20)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox10.TabIndex = 49
        Me.PictureBox10.TabStop = False
        Me.PictureBox10.Tag = ""
        '
        'pres_Color10_neu
        '
        Me.pres_Color10_neu.BackColor = System.Drawing.Color.Transparent
        Me.pres_Color10_neu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color10_neu.Location = New System.Drawing.Point(261, 287)
        Me.pres_Color10_neu.Name = "pres_Color10_neu"
        Me.pres_Color10_neu.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color10_neu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color10_neu.TabIndex = 48
        Me.pres_Color10_neu.TabStop = False
        Me.pres_Color10_neu.Tag = ""
        '
        'pres_Color9_neu
        '
        Me.pres_Color9_neu.BackColor = System.Drawing.Color.Transparent
        Me.pres_Color9_neu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color9_neu.Location = New System.Drawing.Point(261, 261)
        Me.pres_Color9_neu.Name = "pres_Color9_neu"
        Me.pres_Color9_neu.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color9_neu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color9_neu.TabIndex = 47
        Me.pres_Color9_neu.TabStop = False
        Me.pres_Color9_neu.Tag = ""
        '
        'pres_Color8_neu
        '
        Me.pres_Color8_neu.BackColor = System.Drawing.Color.Transparent
        Me.pres_Color8_neu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color8_neu.Location = New System.Drawing.Point(261, 235)
        Me.pres_Color8_neu.Name = "pres_Color8_neu"
        Me.pres_Color8_neu.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color8_neu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color8_neu.TabIndex = 46
        Me.pres_Color8_neu.TabStop = False
        Me.pres_Color8_neu.Tag = ""
        '
        'pres_Color7_neu
        '
        Me.pres_Color7_neu.BackColor = System.Drawing.Color.Transparent
        Me.pres_Color7_neu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color7_neu.Location = New System.Drawing.Point(261, 209)
        Me.pres_Color7_neu.Name = "pres_Color7_neu"
        Me.pres_Color7_neu.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color7_neu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color7_neu.TabIndex = 45
        Me.pres_Color7_neu.TabStop = False
        Me.pres_Color7_neu.Tag = ""
        '
        'pres_Color6_neu
        '
        Me.pres_Color6_neu.BackColor = System.Drawing.Color.Transparent
        Me.pres_Color6_neu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color6_neu.Location = New System.Drawing.Point(261, 183)
        Me.pres_Color6_neu.Name = "pres_Color6_neu"
        Me.pres_Color6_neu.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color6_neu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color6_neu.TabIndex = 44
        Me.pres_Color6_neu.TabStop = False
        Me.pres_Color6_neu.Tag = ""
        '
        'pres_Color5_neu
        '
        Me.pres_Color5_neu.BackColor = System.Drawing.Color.Transparent
        Me.pres_Color5_neu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color5_neu.Location = New System.Drawing.Point(261, 157)
        Me.pres_Color5_neu.Name = "pres_Color5_neu"
        Me.pres_Color5_neu.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color5_neu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color5_neu.TabIndex = 43
        Me.pres_Color5_neu.TabStop = False
        Me.pres_Color5_neu.Tag = ""
        '
        'pres_Color4_neu
        '
        Me.pres_Color4_neu.BackColor = System.Drawing.Color.Transparent
        Me.pres_Color4_neu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color4_neu.Location = New System.Drawing.Point(261, 131)
        Me.pres_Color4_neu.Name = "pres_Color4_neu"
        Me.pres_Color4_neu.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color4_neu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color4_neu.TabIndex = 42
        Me.pres_Color4_neu.TabStop = False
        Me.pres_Color4_neu.Tag = ""
        '
        'pres_Color3_neu
        '
        Me.pres_Color3_neu.BackColor = System.Drawing.Color.Transparent
        Me.pres_Color3_neu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color3_neu.Location = New System.Drawing.Point(261, 105)
        Me.pres_Color3_neu.Name = "pres_Color3_neu"
        Me.pres_Color3_neu.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color3_neu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color3_neu.TabIndex = 41
        Me.pres_Color3_neu.TabStop = False
        Me.pres_Color3_neu.Tag = ""
        '
        'pres_Color2_neu
        '
        Me.pres_Color2_neu.BackColor = System.Drawing.Color.Transparent
        Me.pres_Color2_neu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color2_neu.Location = New System.Drawing.Point(261, 79)
        Me.pres_Color2_neu.Name = "pres_Color2_neu"
        Me.pres_Color2_neu.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color2_neu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color2_neu.TabIndex = 40
        Me.pres_Color2_neu.TabStop = False
        Me.pres_Color2_neu.Tag = ""
        '
        'pres_Color1_neu
        '
        Me.pres_Color1_neu.BackColor = System.Drawing.Color.Transparent
        Me.pres_Color1_neu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color1_neu.Location = New System.Drawing.Point(261, 53)
        Me.pres_Color1_neu.Name = "pres_Color1_neu"
        Me.pres_Color1_neu.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color1_neu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color1_neu.TabIndex = 39
        Me.pres_Color1_neu.TabStop = False
        Me.pres_Color1_neu.Tag = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resource1.Sym_Pfeil
        Me.PictureBox1.InitialImage = My.Resources.Resource1.Sym_Pfeil
        Me.PictureBox1.Location = New System.Drawing.Point(191, 53)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(58, 20)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 38
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Tag = ""
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(13, 161)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(49, 13)
        Me.Label33.TabIndex = 37
        Me.Label33.Text = "Akzent 1"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(13, 291)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(49, 13)
        Me.Label32.TabIndex = 36
        Me.Label32.Text = "Akzent 6"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(13, 265)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(49, 13)
        Me.Label31.TabIndex = 35
        Me.Label31.Text = "Akzent 5"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(13, 239)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(49, 13)
        Me.Label30.TabIndex = 34
        Me.Label30.Text = "Akzent 4"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(13, 213)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(49, 13)
        Me.Label29.TabIndex = 33
        Me.Label29.Text = "Akzent 3"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(13, 187)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(49, 13)
        Me.Label28.TabIndex = 32
        Me.Label28.Text = "Akzent 2"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(13, 135)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(143, 13)
        Me.Label26.TabIndex = 31
        Me.Label26.Text = "Text / Hintergund - Dunkel 2"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(13, 109)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(127, 13)
        Me.Label27.TabIndex = 30
        Me.Label27.Text = "Text / Hintergund - Hell 2"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(13, 83)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(143, 13)
        Me.Label25.TabIndex = 29
        Me.Label25.Text = "Text / Hintergund - Dunkel 1"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(13, 57)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(127, 13)
        Me.Label24.TabIndex = 28
        Me.Label24.Text = "Text / Hintergund - Hell 1"
        '
        'pres_Color10
        '
        Me.pres_Color10.BackColor = System.Drawing.Color.Black
        Me.pres_Color10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color10.Location = New System.Drawing.Point(168, 287)
        Me.pres_Color10.Name = "pres_Color10"
        Me.pres_Color10.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color10.TabIndex = 27
        Me.pres_Color10.TabStop = False
        Me.pres_Color10.Tag = ""
        '
        'pres_Color9
        '
        Me.pres_Color9.BackColor = System.Drawing.Color.Black
        Me.pres_Color9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color9.Location = New System.Drawing.Point(168, 261)
        Me.pres_Color9.Name = "pres_Color9"
        Me.pres_Color9.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color9.TabIndex = 25
        Me.pres_Color9.TabStop = False
        Me.pres_Color9.Tag = ""
        '
        'pres_Color8
        '
        Me.pres_Color8.BackColor = System.Drawing.Color.Black
        Me.pres_Color8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color8.Location = New System.Drawing.Point(168, 235)
        Me.pres_Color8.Name = "pres_Color8"
        Me.pres_Color8.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color8.TabIndex = 23
        Me.pres_Color8.TabStop = False
        Me.pres_Color8.Tag = ""
        '
        'pres_Color7
        '
        Me.pres_Color7.BackColor = System.Drawing.Color.Black
        Me.pres_Color7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color7.Location = New System.Drawing.Point(168, 209)
        Me.pres_Color7.Name = "pres_Color7"
        Me.pres_Color7.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color7.TabIndex = 21
        Me.pres_Color7.TabStop = False
        Me.pres_Color7.Tag = ""
        '
        'pres_Color6
        '
        Me.pres_Color6.BackColor = System.Drawing.Color.Black
        Me.pres_Color6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color6.Location = New System.Drawing.Point(168, 183)
        Me.pres_Color6.Name = "pres_Color6"
        Me.pres_Color6.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color6.TabIndex = 19
        Me.pres_Color6.TabStop = False
        Me.pres_Color6.Tag = ""
        '
        'pres_Color5
        '
        Me.pres_Color5.BackColor = System.Drawing.Color.Black
        Me.pres_Color5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color5.Location = New System.Drawing.Point(168, 157)
        Me.pres_Color5.Name = "pres_Color5"
        Me.pres_Color5.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color5.TabIndex = 17
        Me.pres_Color5.TabStop = False
        Me.pres_Color5.Tag = ""
        '
        'pres_Color4
        '
        Me.pres_Color4.BackColor = System.Drawing.Color.Black
        Me.pres_Color4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color4.Location = New System.Drawing.Point(168, 131)
        Me.pres_Color4.Name = "pres_Color4"
        Me.pres_Color4.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color4.TabIndex = 15
        Me.pres_Color4.TabStop = False
        Me.pres_Color4.Tag = ""
        '
        'pres_Color3
        '
        Me.pres_Color3.BackColor = System.Drawing.Color.Black
        Me.pres_Color3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color3.Location = New System.Drawing.Point(168, 105)
        Me.pres_Color3.Name = "pres_Color3"
        Me.pres_Color3.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color3.TabIndex = 13
        Me.pres_Color3.TabStop = False
        Me.pres_Color3.Tag = ""
        '
        'pres_Color2
        '
        Me.pres_Color2.BackColor = System.Drawing.Color.Black
        Me.pres_Color2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color2.Location = New System.Drawing.Point(168, 79)
        Me.pres_Color2.Name = "pres_Color2"
        Me.pres_Color2.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color2.TabIndex = 11
        Me.pres_Color2.TabStop = False
        Me.pres_Color2.Tag = ""
        '
        'pres_Color1
        '
        Me.pres_Color1.BackColor = System.Drawing.Color.Black
        Me.pres_Color1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color1.Location = New System.Drawing.Point(168, 53)
        Me.pres_Color1.Name = "pres_Color1"
        Me.pres_Color1.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color1.TabIndex = 9
        Me.pres_Color1.TabStop = False
        Me.pres_Color1.Tag = ""
        '
        'lbl_Mastername
        '
        Me.lbl_Mastername.AutoSize = True
        Me.lbl_Mastername.Location = New System.Drawing.Point(248, 9)
        Me.lbl_Mastername.Name = "lbl_Mastername"
        Me.lbl_Mastername.Size = New System.Drawing.Size(65, 13)
        Me.lbl_Mastername.TabIndex = 12
        Me.lbl_Mastername.Text = "Mastername"
        '
        'btn_reset
        '
        Me.btn_reset.Location = New System.Drawing.Point(22, 398)
        Me.btn_reset.Name = "btn_reset"
        Me.btn_reset.Size = New System.Drawing.Size(75, 23)
        Me.btn_reset.TabIndex = 13
        Me.btn_reset.Text = "Reset"
        Me.btn_reset.UseVisualStyleBackColor = True
        '
        'radio_ganzePraese
        '
        Me.radio_ganzePraese.AutoSize = True
        Me.radio_ganzePraese.Location = New System.Drawing.Point(22, 333)
        Me.radio_ganzePraese.Name = "radio_ganzePraese"
        Me.radio_ganzePraese.Size = New System.Drawing.Size(129, 17)
        Me.radio_ganzePraese.TabIndex = 14
        Me.radio_ganzePraese.TabStop = True
        Me.radio_ganzePraese.Text = "Gesamte Präsentation"
        Me.radio_ganzePraese.UseVisualStyleBackColor = True
        '
        'radio_dieseFolie
        '
        Me.radio_dieseFolie.AutoSize = True
        Me.radio_dieseFolie.Location = New System.Drawing.Point(22, 359)
        Me.radio_dieseFolie.Name = "radio_dieseFolie"
        Me.radio_dieseFolie.Size = New System.Drawing.Size(99, 17)
        Me.radio_dieseFolie.TabIndex = 15
        Me.radio_dieseFolie.TabStop = True
        Me.radio_dieseFolie.Text = "Nur aktive Folie"
        Me.radio_dieseFolie.UseVisualStyleBackColor = True
        '
        'btn_OK
        '
        Me.btn_OK.Location = New System.Drawing.Point(439, 398)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(75, 23)
        Me.btn_OK.TabIndex = 16
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'pres_Color19
        '
        Me.pres_Color19.BackColor = System.Drawing.Color.Black
        Me.pres_Color19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color19.Location = New System.Drawing.Point(221, 18)
        Me.pres_Color19.Name = "pres_Color19"
        Me.pres_Color19.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color19.TabIndex = 76
        Me.pres_Color19.TabStop = False
        Me.pres_Color19.Tag = ""
        '
        'pres_Color18
        '
        Me.pres_Color18.BackColor = System.Drawing.Color.Black
        Me.pres_Color18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color18.Location = New System.Drawing.Point(195, 18)
        Me.pres_Color18.Name = "pres_Color18"
        Me.pres_Color18.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color18.TabIndex = 75
        Me.pres_Color18.TabStop = False
        Me.pres_Color18.Tag = ""
        '
        'pres_Color17
        '
        Me.pres_Color17.BackColor = System.Drawing.Color.Black
        Me.pres_Color17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color17.Location = New System.Drawing.Point(169, 18)
        Me.pres_Color17.Name = "pres_Color17"
        Me.pres_Color17.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color17.TabIndex = 74
        Me.pres_Color17.TabStop = False
        Me.pres_Color17.Tag = ""
        '
        'pres_Color16
        '
        Me.pres_Color16.BackColor = System.Drawing.Color.Black
        Me.pres_Color16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color16.Location = New System.Drawing.Point(143, 18)
        Me.pres_Color16.Name = "pres_Color16"
        Me.pres_Color16.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color16.TabIndex = 73
        Me.pres_Color16.TabStop = False
        Me.pres_Color16.Tag = ""
        '
        'pres_Color15
        '
        Me.pres_Color15.BackColor = System.Drawing.Color.Black
        Me.pres_Color15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color15.Location = New System.Drawing.Point(117, 18)
        Me.pres_Color15.Name = "pres_Color15"
        Me.pres_Color15.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color15.TabIndex = 72
        Me.pres_Color15.TabStop = False
        Me.pres_Color15.Tag = ""
        '
        'pres_Color14
        '
        Me.pres_Color14.BackColor = System.Drawing.Color.Black
        Me.pres_Color14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color14.Location = New System.Drawing.Point(91, 18)
        Me.pres_Color14.Name = "pres_Color14"
        Me.pres_Color14.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color14.TabIndex = 71
        Me.pres_Color14.TabStop = False
        Me.pres_Color14.Tag = ""
        '
        'pres_Color13
        '
        Me.pres_Color13.BackColor = System.Drawing.Color.Black
        Me.pres_Color13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color13.Location = New System.Drawing.Point(65, 18)
        Me.pres_Color13.Name = "pres_Color13"
        Me.pres_Color13.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color13.TabIndex = 70
        Me.pres_Color13.TabStop = False
        Me.pres_Color13.Tag = ""
        '
        'pres_Color12
        '
        Me.pres_Color12.BackColor = System.Drawing.Color.Black
        Me.pres_Color12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color12.Location = New System.Drawing.Point(39, 18)
        Me.pres_Color12.Name = "pres_Color12"
        Me.pres_Color12.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color12.TabIndex = 69
        Me.pres_Color12.TabStop = False
        Me.pres_Color12.Tag = ""
        '
        'pres_Color11
        '
        Me.pres_Color11.BackColor = System.Drawing.Color.Black
        Me.pres_Color11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color11.Location = New System.Drawing.Point(13, 18)
        Me.pres_Color11.Name = "pres_Color11"
        Me.pres_Color11.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color11.TabIndex = 68
        Me.pres_Color11.TabStop = False
        Me.pres_Color11.Tag = ""
        '
        'pres_Color20
        '
        Me.pres_Color20.BackColor = System.Drawing.Color.Black
        Me.pres_Color20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_Color20.Location = New System.Drawing.Point(247, 18)
        Me.pres_Color20.Name = "pres_Color20"
        Me.pres_Color20.Size = New System.Drawing.Size(20, 20)
        Me.pres_Color20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_Color20.TabIndex = 78
        Me.pres_Color20.TabStop = False
        Me.pres_Color20.Tag = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pres_Color20)
        Me.GroupBox1.Controls.Add(Me.pres_Color19)
        Me.GroupBox1.Controls.Add(Me.pres_Color18)
        Me.GroupBox1.Controls.Add(Me.pres_Color11)
        Me.GroupBox1.Controls.Add(Me.pres_Color17)
        Me.GroupBox1.Controls.Add(Me.pres_Color12)
        Me.GroupBox1.Controls.Add(Me.pres_Color16)
        Me.GroupBox1.Controls.Add(Me.pres_Color13)
        Me.GroupBox1.Controls.Add(Me.pres_Color15)
        Me.GroupBox1.Controls.Add(Me.pres_Color14)
        Me.GroupBox1.Location = New System.Drawing.Point(231, 333)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(283, 52)
        Me.GroupBox1.TabIndex = 79
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Farbauswahl"
        '
        'FarbSwitch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(538, 428)
        Me.Controls.Add(Me.radio_dieseFolie)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.radio_ganzePraese)
        Me.Controls.Add(Me.btn_reset)
        Me.Controls.Add(Me.lbl_Mastername)
        Me.Controls.Add(Me.GroupBox4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FarbSwitch"
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "FarbSwitch"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color10_neu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color9_neu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color8_neu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color7_neu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color6_neu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color5_neu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color4_neu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color3_neu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color2_neu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color1_neu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_Color20, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
