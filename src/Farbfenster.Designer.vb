Partial Class Farbfenster
    Inherits System.Windows.Forms.UserControl

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.Custom = New System.Windows.Forms.TabPage()
        Me.btn_add_schema_cstm = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.CSTM_rad_fix_colors = New System.Windows.Forms.RadioButton()
        Me.CSTM_rad_flex_colors = New System.Windows.Forms.RadioButton()
        Me.CSTM_text10 = New System.Windows.Forms.Label()
        Me.CSTM_rand10 = New System.Windows.Forms.PictureBox()
        Me.CSTM_text9 = New System.Windows.Forms.Label()
        Me.CSTM_shape10 = New System.Windows.Forms.PictureBox()
        Me.CSTM_text8 = New System.Windows.Forms.Label()
        Me.CSTM_rand9 = New System.Windows.Forms.PictureBox()
        Me.CSTM_text7 = New System.Windows.Forms.Label()
        Me.PictureBox31 = New System.Windows.Forms.PictureBox()
        Me.CSTM_text6 = New System.Windows.Forms.Label()
        Me.CSTM_rand8 = New System.Windows.Forms.PictureBox()
        Me.CSTM_text5 = New System.Windows.Forms.Label()
        Me.CSTM_shape9 = New System.Windows.Forms.PictureBox()
        Me.CSTM_text4 = New System.Windows.Forms.Label()
        Me.CSTM_rand7 = New System.Windows.Forms.PictureBox()
        Me.CSTM_text3 = New System.Windows.Forms.Label()
        Me.btn_Customsettings_laden = New System.Windows.Forms.Button()
        Me.CSTM_text2 = New System.Windows.Forms.Label()
        Me.CSTM_rand6 = New System.Windows.Forms.PictureBox()
        Me.CSTM_text1 = New System.Windows.Forms.Label()
        Me.CSTM_shape8 = New System.Windows.Forms.PictureBox()
        Me.CSTM_rand5 = New System.Windows.Forms.PictureBox()
        Me.CSTM_rand4 = New System.Windows.Forms.PictureBox()
        Me.CSTM_shape7 = New System.Windows.Forms.PictureBox()
        Me.CSTM_rand3 = New System.Windows.Forms.PictureBox()
        Me.CSTM_randNO = New System.Windows.Forms.PictureBox()
        Me.CSTM_rand2 = New System.Windows.Forms.PictureBox()
        Me.CSTM_shape6 = New System.Windows.Forms.PictureBox()
        Me.CSTM_rand1 = New System.Windows.Forms.PictureBox()
        Me.CSTM_shape5 = New System.Windows.Forms.PictureBox()
        Me.CSTM_shapeNO = New System.Windows.Forms.PictureBox()
        Me.CSTM_shape4 = New System.Windows.Forms.PictureBox()
        Me.CSTM_shape3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox34 = New System.Windows.Forms.PictureBox()
        Me.CSTM_shape2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox35 = New System.Windows.Forms.PictureBox()
        Me.CSTM_shape1 = New System.Windows.Forms.PictureBox()
        Me.ctx_hilfe = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Hilfe = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlökToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Present = New System.Windows.Forms.TabPage()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.pres_text10 = New System.Windows.Forms.Label()
        Me.pres_text9 = New System.Windows.Forms.Label()
        Me.pres_text8 = New System.Windows.Forms.Label()
        Me.pres_text7 = New System.Windows.Forms.Label()
        Me.pres_text6 = New System.Windows.Forms.Label()
        Me.pres_text5 = New System.Windows.Forms.Label()
        Me.pres_text4 = New System.Windows.Forms.Label()
        Me.pres_text3 = New System.Windows.Forms.Label()
        Me.pres_text2 = New System.Windows.Forms.Label()
        Me.pres_text1 = New System.Windows.Forms.Label()
        Me.pres_shape10 = New System.Windows.Forms.PictureBox()
        Me.pres_shape9 = New System.Windows.Forms.PictureBox()
        Me.pres_shape8 = New System.Windows.Forms.PictureBox()
        Me.pres_shape7 = New System.Windows.Forms.PictureBox()
        Me.pres_shape6 = New System.Windows.Forms.PictureBox()
        Me.pres_shape5 = New System.Windows.Forms.PictureBox()
        Me.pres_shape4 = New System.Windows.Forms.PictureBox()
        Me.pres_shape3 = New System.Windows.Forms.PictureBox()
        Me.pres_shape2 = New System.Windows.Forms.PictureBox()
        Me.pres_shape1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.NewColors = New System.Windows.Forms.PictureBox()
        Me.rad_masterdesign = New System.Windows.Forms.RadioButton()
        Me.rad_extracolors = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.pres_rad_fix_colors = New System.Windows.Forms.RadioButton()
        Me.pres_rad_flex_colors = New System.Windows.Forms.RadioButton()
        Me.pres_shape_NO = New System.Windows.Forms.PictureBox()
        Me.pres_randNO = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.pres_rand10 = New System.Windows.Forms.PictureBox()
        Me.pres_rand9 = New System.Windows.Forms.PictureBox()
        Me.pres_rand8 = New System.Windows.Forms.PictureBox()
        Me.pres_rand7 = New System.Windows.Forms.PictureBox()
        Me.pres_rand6 = New System.Windows.Forms.PictureBox()
        Me.pres_rand5 = New System.Windows.Forms.PictureBox()
        Me.pres_rand4 = New System.Windows.Forms.PictureBox()
        Me.pres_rand3 = New System.Windows.Forms.PictureBox()
        Me.pres_rand2 = New System.Windows.Forms.PictureBox()
        Me.pres_rand1 = New System.Windows.Forms.PictureBox()
        Me.Btn_info = New System.Windows.Forms.Button()
        Me.CD = New System.Windows.Forms.TabPage()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CD_rad_fix_colors = New System.Windows.Forms.RadioButton()
        Me.CD_rad_flex_colors = New System.Windows.Forms.RadioButton()
        Me.btn_add_schema = New System.Windows.Forms.Button()
        Me.CD_shape10 = New System.Windows.Forms.PictureBox()
        Me.CD_text10 = New System.Windows.Forms.Label()
        Me.CD_shape9 = New System.Windows.Forms.PictureBox()
        Me.CD_rand10 = New System.Windows.Forms.PictureBox()
        Me.CD_shape8 = New System.Windows.Forms.PictureBox()
        Me.CD_text9 = New System.Windows.Forms.Label()
        Me.CD_shape7 = New System.Windows.Forms.PictureBox()
        Me.CD_shape6 = New System.Windows.Forms.PictureBox()
        Me.CD_text8 = New System.Windows.Forms.Label()
        Me.CD_shape5 = New System.Windows.Forms.PictureBox()
        Me.CD_rand9 = New System.Windows.Forms.PictureBox()
        Me.CD_shape4 = New System.Windows.Forms.PictureBox()
        Me.CD_text7 = New System.Windows.Forms.Label()
        Me.CD_shape3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.CD_shape2 = New System.Windows.Forms.PictureBox()
        Me.CD_text6 = New System.Windows.Forms.Label()
        Me.CD_shape1 = New System.Windows.Forms.PictureBox()
        Me.CD_rand8 = New System.Windows.Forms.PictureBox()
        Me.CD_text5 = New System.Windows.Forms.Label()
        Me.CD_randNO = New System.Windows.Forms.PictureBox()
        Me.CD_text4 = New System.Windows.Forms.Label()
        Me.CD_rand7 = New System.Windows.Forms.PictureBox()
        Me.CD_text3 = New System.Windows.Forms.Label()
        Me.CD_shapeNO = New System.Windows.Forms.PictureBox()
        Me.CD_text2 = New System.Windows.Forms.Label()
        Me.CD_rand6 = New System.Windows.Forms.PictureBox()
        Me.CD_text1 = New System.Windows.Forms.Label()
        Me.CD_rand5 = New System.Windows.Forms.PictureBox()
        Me.CD_rand4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.CD_rand3 = New System.Windows.Forms.PictureBox()
        Me.CD_rand2 = New System.Windows.Forms.PictureBox()
        Me.CD_Logo = New System.Windows.Forms.PictureBox()
        Me.CD_rand1 = New System.Windows.Forms.PictureBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.PictureBox18 = New System.Windows.Forms.PictureBox()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox19 = New System.Windows.Forms.PictureBox()
        Me.PictureBox30 = New System.Windows.Forms.PictureBox()
        Me.PictureBox29 = New System.Windows.Forms.PictureBox()
        Me.PictureBox28 = New System.Windows.Forms.PictureBox()
        Me.PictureBox27 = New System.Windows.Forms.PictureBox()
        Me.PictureBox26 = New System.Windows.Forms.PictureBox()
        Me.PictureBox25 = New System.Windows.Forms.PictureBox()
        Me.PictureBox24 = New System.Windows.Forms.PictureBox()
        Me.PictureBox23 = New System.Windows.Forms.PictureBox()
        Me.PictureBox22 = New System.Windows.Forms.PictureBox()
        Me.PictureBox21 = New System.Windows.Forms.PictureBox()
        Me.PictureBox20 = New System.Windows.Forms.PictureBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pickColor_shape = New System.Windows.Forms.PictureBox()
        Me.colorPicked_shape = New System.Windows.Forms.PictureBox()
        Me.ColorPickerOptions = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowRGBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.colorPicked_text = New System.Windows.Forms.PictureBox()
        Me.pickColor_text = New System.Windows.Forms.PictureBox()
        Me.colorPicked_rand = New System.Windows.Forms.PictureBox()
        Me.pickColor_rand = New System.Windows.Forms.PictureBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.colorPicked2_text = New System.Windows.Forms.PictureBox()
        Me.pickColor2_text = New System.Windows.Forms.PictureBox()
        Me.colorPicked2_rand = New System.Windows.Forms.PictureBox()
        Me.pickColor2_rand = New System.Windows.Forms.PictureBox()
        Me.colorPicked2_shape = New System.Windows.Forms.PictureBox()
        Me.pickColor2_shape = New System.Windows.Forms.PictureBox()
        Me.Pipette_fill = New System.Windows.Forms.PictureBox()
        Me.Pipette_outline = New System.Windows.Forms.PictureBox()
        Me.Pipette_Text = New System.Windows.Forms.PictureBox()
        Me.Custom.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.CSTM_rand10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSTM_shape10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSTM_rand9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSTM_rand8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSTM_shape9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSTM_rand7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSTM_rand6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSTM_shape8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSTM_rand5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSTM_rand4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSTM_shape7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSTM_rand3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSTM_randNO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSTM_rand2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSTM_shape6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSTM_rand1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSTM_shape5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSTM_shapeNO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSTM_shape4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSTM_shape3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSTM_shape2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CSTM_shape1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctx_hilfe.SuspendLayout()
        Me.Present.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_shape10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_shape9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_shape8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_shape7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_shape6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_shape5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_shape4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_shape3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_shape2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_shape1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NewColors, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pres_shape_NO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_randNO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_rand10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_rand9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_rand8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_rand7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_rand6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_rand5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_rand4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_rand3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_rand2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pres_rand1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CD.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.CD_shape10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_shape9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_rand10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_shape8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_shape7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_shape6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_shape5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_rand9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_shape4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_shape3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_shape2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_shape1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_rand8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_randNO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_rand7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_shapeNO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_rand6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_rand5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_rand4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_rand3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_rand2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_Logo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_rand1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pickColor_shape, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.colorPicked_shape, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ColorPickerOptions.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.colorPicked_text, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pickColor_text, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.colorPicked_rand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pickColor_rand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.colorPicked2_text, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pickColor2_text, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.colorPicked2_rand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pickColor2_rand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.colorPicked2_shape, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pickColor2_shape, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pipette_fill, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pipette_outline, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pipette_Text, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, -2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Design"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(100, 23)
        Me.ToolStripTextBox1.Text = "Farbe"
        '
        'Custom
        '
        Me.Custom.Controls.Add(Me.btn_add_schema_cstm)
        Me.Custom.Controls.Add(Me.GroupBox4)
        Me.Custom.Controls.Add(Me.CSTM_text10)
        Me.Custom.Controls.Add(Me.CSTM_rand10)
        Me.Custom.Controls.Add(Me.CSTM_text9)
        Me.Custom.Controls.Add(Me.CSTM_shape10)
        Me.Custom.Controls.Add(Me.CSTM_text8)
        Me.Custom.Controls.Add(Me.CSTM_rand9)
        Me.Custom.Controls.Add(Me.CSTM_text7)
        Me.Custom.Controls.Add(Me.PictureBox31)
        Me.Custom.Controls.Add(Me.CSTM_text6)
        Me.Custom.Controls.Add(Me.CSTM_rand8)
        Me.Custom.Controls.Add(Me.CSTM_text5)
        Me.Custom.Controls.Add(Me.CSTM_shape9)
        Me.Custom.Controls.Add(Me.CSTM_text4)
        Me.Custom.Controls.Add(Me.CSTM_rand7)
        Me.Custom.Controls.Add(Me.CSTM_text3)
        Me.Custom.Controls.Add(Me.btn_Customsettings_laden)
        Me.Custom.Controls.Add(Me.CSTM_text2)
        Me.Custom.Controls.Add(Me.CSTM_rand6)
        Me.Custom.Controls.Add(Me.CSTM_text1)
        Me.Custom.Controls.Add(Me.CSTM_shape8)
        Me.Custom.Controls.Add(Me.CSTM_rand5)
        Me.Custom.Controls.Add(Me.CSTM_rand4)
        Me.Custom.Controls.Add(Me.CSTM_shape7)
        Me.Custom.Controls.Add(Me.CSTM_rand3)
        Me.Custom.Controls.Add(Me.CSTM_randNO)
        Me.Custom.Controls.Add(Me.CSTM_rand2)
        Me.Custom.Controls.Add(Me.CSTM_shape6)
        Me.Custom.Controls.Add(Me.CSTM_rand1)
        Me.Custom.Controls.Add(Me.CSTM_shape5)
        Me.Custom.Controls.Add(Me.CSTM_shapeNO)
        Me.Custom.Controls.Add(Me.CSTM_shape4)
        Me.Custom.Controls.Add(Me.CSTM_shape3)
        Me.Custom.Controls.Add(Me.PictureBox34)
        Me.Custom.Controls.Add(Me.CSTM_shape2)
        Me.Custom.Controls.Add(Me.PictureBox35)
        Me.Custom.Controls.Add(Me.CSTM_shape1)
        Me.Custom.Location = New System.Drawing.Point(4, 22)
        Me.Custom.Name = "Custom"
        Me.Custom.Size = New System.Drawing.Size(156, 429)
        Me.Custom.TabIndex = 2
        Me.Custom.Text = "Custom"
        Me.Custom.UseVisualStyleBackColor = True
        '
        'btn_add_schema_cstm
        '
        Me.btn_add_schema_cstm.Location = New System.Drawing.Point(10, 368)
        Me.btn_add_schema_cstm.Name = "btn_add_schema_cstm"
        Me.btn_add_schema_cstm.Size = New System.Drawing.Size(63, 23)
        Me.btn_add_schema_cstm.TabIndex = 37
        Me.btn_add_schema_cstm.Text = "Zuweisen"
        Me.btn_add_schema_cstm.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CSTM_rad_fix_colors)
        Me.GroupBox4.Controls.Add(Me.CSTM_rad_flex_colors)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 394)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(150, 34)
        Me.GroupBox4.TabIndex = 36
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Farbeigenschaft"
        '
        'CSTM_rad_fix_colors
        '
        Me.CSTM_rad_fix_colors.AutoSize = True
        Me.CSTM_rad_fix_colors.Location = New System.Drawing.Point(7, 14)
        Me.CSTM_rad_fix_colors.Name = "CSTM_rad_fix_colors"
        Me.CSTM_rad_fix_colors.Size = New System.Drawing.Size(38, 17)
        Me.CSTM_rad_fix_colors.TabIndex = 30
        Me.CSTM_rad_fix_colors.TabStop = True
        Me.CSTM_rad_fix_colors.Text = "Fix"
        Me.CSTM_rad_fix_colors.UseVisualStyleBackColor = True
        '
        'CSTM_rad_flex_colors
        '
        Me.CSTM_rad_flex_colors.AutoSize = True
        Me.CSTM_rad_flex_colors.Location = New System.Drawing.Point(70, 14)
        Me.CSTM_rad_flex_colors.Name = "CSTM_rad_flex_colors"
        Me.CSTM_rad_flex_colors.Size = New System.Drawing.Size(63, 17)
        Me.CSTM_rad_flex_colors.TabIndex = 31
        Me.CSTM_rad_flex_colors.TabStop = True
        Me.CSTM_rad_flex_colors.Text = "Variabel"
        Me.CSTM_rad_flex_colors.UseVisualStyleBackColor = True
        '
        'CSTM_text10
        '
        Me.CSTM_text10.AutoSize = True
        Me.CSTM_text10.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CSTM_text10.ForeColor = System.Drawing.Color.Red
        Me.CSTM_text10.Location = New System.Drawing.Point(119, 341)
        Me.CSTM_text10.Margin = New System.Windows.Forms.Padding(0)
        Me.CSTM_text10.Name = "CSTM_text10"
        Me.CSTM_text10.Size = New System.Drawing.Size(18, 20)
        Me.CSTM_text10.TabIndex = 25
        Me.CSTM_text10.Text = "A"
        Me.CSTM_text10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CSTM_rand10
        '
        Me.CSTM_rand10.BackColor = System.Drawing.Color.Maroon
        Me.CSTM_rand10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CSTM_rand10.Location = New System.Drawing.Point(70, 341)
        Me.CSTM_rand10.Name = "CSTM_rand10"
        Me.CSTM_rand10.Size = New System.Drawing.Size(20, 20)
        Me.CSTM_rand10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CSTM_rand10.TabIndex = 9
        Me.CSTM_rand10.TabStop = False
        Me.CSTM_rand10.Tag = ""
        '
        'CSTM_text9
        '
        Me.CSTM_text9.AutoSize = True
        Me.CSTM_text9.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CSTM_text9.ForeColor = System.Drawing.Color.Red
        Me.CSTM_text9.Location = New System.Drawing.Point(119, 315)
        Me.CSTM_text9.Margin = New System.Windows.Forms.Padding(0)
        Me.CSTM_text9.Name = "CSTM_text9"
        Me.CSTM_text9.Size = New System.Drawing.Size(18, 20)
        Me.CSTM_text9.TabIndex = 24
        Me.CSTM_text9.Text = "A"
        Me.CSTM_text9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CSTM_shape10
        '
        Me.CSTM_shape10.BackColor = System.Drawing.Color.Maroon
        Me.CSTM_shape10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CSTM_shape10.Location = New System.Drawing.Point(18, 341)
        Me.CSTM_shape10.Name = "CSTM_shape10"
        Me.CSTM_shape10.Size = New System.Drawing.Size(20, 20)
        Me.CSTM_shape10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CSTM_shape10.TabIndex = 9
        Me.CSTM_shape10.TabStop = False
        Me.CSTM_shape10.Tag = ""
        '
        'CSTM_text8
        '
        Me.CSTM_text8.AutoSize = True
        Me.CSTM_text8.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CSTM_text8.ForeColor = System.Drawing.Color.Red
        Me.CSTM_text8.Location = New System.Drawing.Point(119, 289)
        Me.CSTM_text8.Margin = New System.Windows.Forms.Padding(0)
        Me.CSTM_text8.Name = "CSTM_text8"
        Me.CSTM_text8.Size = New System.Drawing.Size(18, 20)
        Me.CSTM_text8.TabIndex = 23
        Me.CSTM_text8.Text = "A"
        Me.CSTM_text8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CSTM_rand9
        '
        Me.CSTM_rand9.BackColor = System.Drawing.Color.Maroon
        Me.CSTM_rand9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CSTM_rand9.Location = New System.Drawing.Point(70, 315)
        Me.CSTM_rand9.Name = "CSTM_rand9"
        Me.CSTM_rand9.Size = New System.Drawing.Size(20, 20)
        Me.CSTM_rand9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CSTM_rand9.TabIndex = 11
        Me.CSTM_rand9.TabStop = False
        Me.CSTM_rand9.Tag = ""
        '
        'CSTM_text7
        '
        Me.CSTM_text7.AutoSize = True
        Me.CSTM_text7.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CSTM_text7.ForeColor = System.Drawing.Color.Red
        Me.CSTM_text7.Location = New System.Drawing.Point(119, 263)
        Me.CSTM_text7.Margin = New System.Windows.Forms.Padding(0)
        Me.CSTM_text7.Name = "CSTM_text7"
        Me.CSTM_text7.Size = New System.Drawing.Size(18, 20)
        Me.CSTM_text7.TabIndex = 22
        Me.CSTM_text7.Text = "A"
        Me.CSTM_text7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox31
        '
        Me.PictureBox31.Image = My.Resources.Resource1.filltext
        Me.PictureBox31.Location = New System.Drawing.Point(108, 41)
        Me.PictureBox31.Name = "PictureBox31"
        Me.PictureBox31.Size = New System.Drawing.Size(42, 28)
        Me.PictureBox31.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox31.TabIndex = 35
        Me.PictureBox31.TabStop = False
        '
        'CSTM_text6
        '
        Me.CSTM_text6.AutoSize = True
        Me.CSTM_text6.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CSTM_text6.ForeColor = System.Drawing.Color.Red
        Me.CSTM_text6.Location = New System.Drawing.Point(119, 237)
        Me.CSTM_text6.Margin = New System.Windows.Forms.Padding(0)
        Me.CSTM_text6.Name = "CSTM_text6"
        Me.CSTM_text6.Size = New System.Drawing.Size(18, 20)
        Me.CSTM_text6.TabIndex = 21
        Me.CSTM_text6.Text = "A"
        Me.CSTM_text6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CSTM_rand8
        '
        Me.CSTM_rand8.BackColor = System.Drawing.Color.Maroon
        Me.CSTM_rand8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CSTM_rand8.Location = New System.Drawing.Point(70, 289)
        Me.CSTM_rand8.Name = "CSTM_rand8"
        Me.CSTM_rand8.Size = New System.Drawing.Size(20, 20)
        Me.CSTM_rand8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CSTM_rand8.TabIndex = 8
        Me.CSTM_rand8.TabStop = False
        Me.CSTM_rand8.Tag = ""
        '
        'CSTM_text5
        '
        Me.CSTM_text5.AutoSize = True
        Me.CSTM_text5.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CSTM_text5.ForeColor = System.Drawing.Color.Red
        Me.CSTM_text5.Location = New System.Drawing.Point(119, 211)
        Me.CSTM_text5.Margin = New System.Windows.Forms.Padding(0)
        Me.CSTM_text5.Name = "CSTM_text5"
        Me.CSTM_text5.Size = New System.Drawing.Size(18, 20)
        Me.CSTM_text5.TabIndex = 20
        Me.CSTM_text5.Text = "A"
        Me.CSTM_text5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CSTM_shape9
        '
        Me.CSTM_shape9.BackColor = System.Drawing.Color.Maroon
        Me.CSTM_shape9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CSTM_shape9.Location = New System.Drawing.Point(18, 315)
        Me.CSTM_shape9.Name = "CSTM_shape9"
        Me.CSTM_shape9.Size = New System.Drawing.Size(20, 20)
        Me.CSTM_shape9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CSTM_shape9.TabIndex = 11
        Me.CSTM_shape9.TabStop = False
        Me.CSTM_shape9.Tag = ""
        '
        'CSTM_text4
        '
        Me.CSTM_text4.AutoSize = True
        Me.CSTM_text4.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CSTM_text4.ForeColor = System.Drawing.Color.Red
        Me.CSTM_text4.Location = New System.Drawing.Point(119, 185)
        Me.CSTM_text4.Margin = New System.Windows.Forms.Padding(0)
        Me.CSTM_text4.Name = "CSTM_text4"
        Me.CSTM_text4.Size = New System.Drawing.Size(18, 20)
        Me.CSTM_text4.TabIndex = 19
        Me.CSTM_text4.Text = "A"
        Me.CSTM_text4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CSTM_rand7
        '
        Me.CSTM_rand7.BackColor = System.Drawing.Color.Maroon
        Me.CSTM_rand7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CSTM_rand7.Location = New System.Drawing.Point(70, 263)
        Me.CSTM_rand7.Name = "CSTM_rand7"
        Me.CSTM_rand7.Size = New System.Drawing.Size(20, 20)
        Me.CSTM_rand7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CSTM_rand7.TabIndex = 8
        Me.CSTM_rand7.TabStop = False
        Me.CSTM_rand7.Tag = ""
        '
        'CSTM_text3
        '
        Me.CSTM_text3.AutoSize = True
        Me.CSTM_text3.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CSTM_text3.ForeColor = System.Drawing.Color.Red
        Me.CSTM_text3.Location = New System.Drawing.Point(119, 159)
        Me.CSTM_text3.Margin = New System.Windows.Forms.Padding(0)
        Me.CSTM_text3.Name = "CSTM_text3"
        Me.CSTM_text3.Size = New System.Drawing.Size(18, 20)
        Me.CSTM_text3.TabIndex = 18
        Me.CSTM_text3.Text = "A"
        Me.CSTM_text3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_Customsettings_laden
        '
        Me.btn_Customsettings_laden.Location = New System.Drawing.Point(93, 368)
        Me.btn_Customsettings_laden.Name = "btn_Customsettings_laden"
        Me.btn_Customsettings_laden.Size = New System.Drawing.Size(57, 23)
        Me.btn_Customsettings_laden.TabIndex = 23
        Me.btn_Customsettings_laden.Text = "Laden ..."
        Me.btn_Customsettings_laden.UseVisualStyleBackColor = True
        '
        'CSTM_text2
        '
        Me.CSTM_text2.AutoSize = True
        Me.CSTM_text2.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CSTM_text2.ForeColor = System.Drawing.Color.Red
        Me.CSTM_text2.Location = New System.Drawing.Point(119, 133)
        Me.CSTM_text2.Margin = New System.Windows.Forms.Padding(0)
        Me.CSTM_text2.Name = "CSTM_text2"
        Me.CSTM_text2.Size = New System.Drawing.Size(18, 20)
        Me.CSTM_text2.TabIndex = 17
        Me.CSTM_text2.Text = "A"
        Me.CSTM_text2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CSTM_rand6
        '
        Me.CSTM_rand6.BackColor = System.Drawing.Color.Maroon
        Me.CSTM_rand6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CSTM_rand6.Location = New System.Drawing.Point(70, 237)
        Me.CSTM_rand6.Name = "CSTM_rand6"
        Me.CSTM_rand6.Size = New System.Drawing.Size(20, 20)
        Me.CSTM_rand6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CSTM_rand6.TabIndex = 10
        Me.CSTM_rand6.TabStop = False
        Me.CSTM_rand6.Tag = ""
        '
        'CSTM_text1
        '
        Me.CSTM_text1.AutoSize = True
        Me.CSTM_text1.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CSTM_text1.ForeColor = System.Drawing.Color.Red
        Me.CSTM_text1.Location = New System.Drawing.Point(119, 107)
        Me.CSTM_text1.Margin = New System.Windows.Forms.Padding(0)
        Me.CSTM_text1.Name = "CSTM_text1"
        Me.CSTM_text1.Size = New System.Drawing.Size(18, 20)
        Me.CSTM_text1.TabIndex = 3
        Me.CSTM_text1.Text = "A"
        Me.CSTM_text1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CSTM_shape8
        '
        Me.CSTM_shape8.BackColor = System.Drawing.Color.Maroon
        Me.CSTM_shape8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CSTM_shape8.Location = New System.Drawing.Point(18, 289)
        Me.CSTM_shape8.Name = "CSTM_shape8"
        Me.CSTM_shape8.Size = New System.Drawing.Size(20, 20)
        Me.CSTM_shape8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CSTM_shape8.TabIndex = 8
        Me.CSTM_shape8.TabStop = False
        Me.CSTM_shape8.Tag = ""
        '
        'CSTM_rand5
        '
        Me.CSTM_rand5.BackColor = System.Drawing.Color.Maroon
        Me.CSTM_rand5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CSTM_rand5.Location = New System.Drawing.Point(70, 211)
        Me.CSTM_rand5.Name = "CSTM_rand5"
        Me.CSTM_rand5.Size = New System.Drawing.Size(20, 20)
        Me.CSTM_rand5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CSTM_rand5.TabIndex = 7
        Me.CSTM_rand5.TabStop = False
        Me.CSTM_rand5.Tag = ""
        '
        'CSTM_rand4
        '
        Me.CSTM_rand4.BackColor = System.Drawing.Color.Maroon
        Me.CSTM_rand4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CSTM_rand4.Location = New System.Drawing.Point(70, 185)
        Me.CSTM_rand4.Name = "CSTM_rand4"
        Me.CSTM_rand4.Size = New System.Drawing.Size(20, 20)
        Me.CSTM_rand4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CSTM_rand4.TabIndex = 9
        Me.CSTM_rand4.TabStop = False
        Me.CSTM_rand4.Tag = ""
        '
        'CSTM_shape7
        '
        Me.CSTM_shape7.BackColor = System.Drawing.Color.Maroon
        Me.CSTM_shape7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CSTM_shape7.Location = New System.Drawing.Point(18, 263)
        Me.CSTM_shape7.Name = "CSTM_shape7"
        Me.CSTM_shape7.Size = New System.Drawing.Size(20, 20)
        Me.CSTM_shape7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CSTM_shape7.TabIndex = 8
        Me.CSTM_shape7.TabStop = False
        Me.CSTM_shape7.Tag = ""
        '
        'CSTM_rand3
        '
        Me.CSTM_rand3.BackColor = System.Drawing.Color.Maroon
        Me.CSTM_rand3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CSTM_rand3.Location = New System.Drawing.Point(70, 159)
        Me.CSTM_rand3.Name = "CSTM_rand3"
        Me.CSTM_rand3.Size = New System.Drawing.Size(20, 20)
        Me.CSTM_rand3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CSTM_rand3.TabIndex = 8
        Me.CSTM_rand3.TabStop = False
        Me.CSTM_rand3.Tag = ""
        '
        'CSTM_randNO
        '
        Me.CSTM_randNO.BackColor = System.Drawing.Color.Transparent
        Me.CSTM_randNO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CSTM_randNO.Location = New System.Drawing.Point(70, 81)
        Me.CSTM_randNO.Name = "CSTM_randNO"
        Me.CSTM_randNO.Size = New System.Drawing.Size(20, 20)
        Me.CSTM_randNO.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CSTM_randNO.TabIndex = 21
        Me.CSTM_randNO.TabStop = False
        Me.CSTM_randNO.Tag = ""
        '
        'CSTM_rand2
        '
        Me.CSTM_rand2.BackColor = System.Drawing.Color.Maroon
        Me.CSTM_rand2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CSTM_rand2.Location = New System.Drawing.Point(70, 133)
        Me.CSTM_rand2.Name = "CSTM_rand2"
        Me.CSTM_rand2.Size = New System.Drawing.Size(20, 20)
        Me.CSTM_rand2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CSTM_rand2.TabIndex = 7
        Me.CSTM_rand2.TabStop = False
        Me.CSTM_rand2.Tag = ""
        '
        'CSTM_shape6
        '
        Me.CSTM_shape6.BackColor = System.Drawing.Color.Maroon
        Me.CSTM_shape6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CSTM_shape6.Location = New System.Drawing.Point(18, 237)
        Me.CSTM_shape6.Name = "CSTM_shape6"
        Me.CSTM_shape6.Size = New System.Drawing.Size(20, 20)
        Me.CSTM_shape6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CSTM_shape6.TabIndex = 10
        Me.CSTM_shape6.TabStop = False
        Me.CSTM_shape6.Tag = ""
        '
        'CSTM_rand1
        '
        Me.CSTM_rand1.BackColor = System.Drawing.Color.Maroon
        Me.CSTM_rand1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CSTM_rand1.Location = New System.Drawing.Point(70, 107)
        Me.CSTM_rand1.Name = "CSTM_rand1"
        Me.CSTM_rand1.Size = New System.Drawing.Size(20, 20)
        Me.CSTM_rand1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CSTM_rand1.TabIndex = 6
        Me.CSTM_rand1.TabStop = False
        Me.CSTM_rand1.Tag = ""
        '
        'CSTM_shape5
        '
        Me.CSTM_shape5.BackColor = System.Drawing.Color.Maroon
        Me.CSTM_shape5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CSTM_shape5.Location = New System.Drawing.Point(18, 211)
        Me.CSTM_shape5.Name = "CSTM_shape5"
        Me.CSTM_shape5.Size = New System.Drawing.Size(20, 20)
        Me.CSTM_shape5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CSTM_shape5.TabIndex = 7
        Me.CSTM_shape5.TabStop = False
        Me.CSTM_shape5.Tag = ""
        '
        'CSTM_shapeNO
        '
        Me.CSTM_shapeNO.BackColor = System.Drawing.Color.Transparent
        Me.CSTM_shapeNO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CSTM_shapeNO.Location = New System.Drawing.Point(18, 81)
        Me.CSTM_shapeNO.Name = "CSTM_shapeNO"
        Me.CSTM_shapeNO.Size = New System.Drawing.Size(20, 20)
        Me.CSTM_shapeNO.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CSTM_shapeNO.TabIndex = 19
        Me.CSTM_shapeNO.TabStop = False
        Me.CSTM_shapeNO.Tag = ""
        '
        'CSTM_shape4
        '
        Me.CSTM_shape4.BackColor = System.Drawing.Color.Maroon
        Me.CSTM_shape4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CSTM_shape4.Location = New System.Drawing.Point(18, 185)
        Me.CSTM_shape4.Name = "CSTM_shape4"
        Me.CSTM_shape4.Size = New System.Drawing.Size(20, 20)
        Me.CSTM_shape4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CSTM_shape4.TabIndex = 9
        Me.CSTM_shape4.TabStop = False
        Me.CSTM_shape4.Tag = ""
        '
        'CSTM_shape3
        '
        Me.CSTM_shape3.BackColor = System.Drawing.Color.Maroon
        Me.CSTM_shape3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CSTM_shape3.Location = New System.Drawing.Point(18, 159)
        Me.CSTM_shape3.Name = "CSTM_shape3"
        Me.CSTM_shape3.Size = New System.Drawing.Size(20, 20)
        Me.CSTM_shape3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CSTM_shape3.TabIndex = 8
        Me.CSTM_shape3.TabStop = False
        Me.CSTM_shape3.Tag = ""
        '
        'PictureBox34
        '
        Me.PictureBox34.Image = My.Resources.Resource1.rand
        Me.PictureBox34.Location = New System.Drawing.Point(58, 41)
        Me.PictureBox34.Name = "PictureBox34"
        Me.PictureBox34.Size = New System.Drawing.Size(42, 28)
        Me.PictureBox34.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox34.TabIndex = 16
        Me.PictureBox34.TabStop = False
        '
        'CSTM_shape2
        '
        Me.CSTM_shape2.BackColor = System.Drawing.Color.Maroon
        Me.CSTM_shape2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CSTM_shape2.Location = New System.Drawing.Point(18, 133)
        Me.CSTM_shape2.Name = "CSTM_shape2"
        Me.CSTM_shape2.Size = New System.Drawing.Size(20, 20)
        Me.CSTM_shape2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CSTM_shape2.TabIndex = 7
        Me.CSTM_shape2.TabStop = False
        Me.CSTM_shape2.Tag = ""
        '
        'PictureBox35
        '
        Me.PictureBox35.Image = My.Resources.Resource1.fillshape
        Me.PictureBox35.Location = New System.Drawing.Point(6, 41)
        Me.PictureBox35.Name = "PictureBox35"
        Me.PictureBox35.Size = New System.Drawing.Size(42, 28)
        Me.PictureBox35.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox35.TabIndex = 15
        Me.PictureBox35.TabStop = False
        '
        'CSTM_shape1
        '
        Me.CSTM_shape1.BackColor = System.Drawing.Color.Maroon
        Me.CSTM_shape1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CSTM_shape1.Location = New System.Drawing.Point(18, 107)
        Me.CSTM_shape1.Name = "CSTM_shape1"
        Me.CSTM_shape1.Size = New System.Drawing.Size(20, 20)
        Me.CSTM_shape1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CSTM_shape1.TabIndex = 6
        Me.CSTM_shape1.TabStop = False
        Me.CSTM_shape1.Tag = ""
        '
        'ctx_hilfe
        '
        Me.ctx_hilfe.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Hilfe, Me.BlökToolStripMenuItem})
        Me.ctx_hilfe.Name = "ctx_hilfe"
        Me.ctx_hilfe.Size = New System.Drawing.Size(100, 48)
        '
        'Hilfe
        '
        Me.Hilfe.Name = "Hilfe"
        Me.Hilfe.Size = New System.Drawing.Size(99, 22)
        Me.Hilfe.Text = "Hilfe"
        '
        'BlökToolStripMenuItem
        '
        Me.BlökToolStripMenuItem.Name = "BlökToolStripMenuItem"
        Me.BlökToolStripMenuItem.Size = New System.Drawing.Size(99, 22)
        Me.BlökToolStripMenuItem.Text = "Blök"
        '
        'Present
        '
        Me.Present.Controls.Add(Me.PictureBox6)
        Me.Present.Controls.Add(Me.pres_text10)
        Me.Present.Controls.Add(Me.pres_text9)
        Me.Present.Controls.Add(Me.pres_text8)
        Me.Present.Controls.Add(Me.pres_text7)
        Me.Present.Controls.Add(Me.pres_text6)
        Me.Present.Controls.Add(Me.pres_text5)
        Me.Present.Controls.Add(Me.pres_text4)
        Me.Present.Controls.Add(Me.pres_text3)
        Me.Present.Controls.Add(Me.pres_text2)
        Me.Present.Controls.Add(Me.pres_text1)
        Me.Present.Controls.Add(Me.pres_shape10)
        Me.Present.Controls.Add(Me.pres_shape9)
        Me.Present.Controls.Add(Me.pres_shape8)
        Me.Present.Controls.Add(Me.pres_shape7)
        Me.Present.Controls.Add(Me.pres_shape6)
        Me.Present.Controls.Add(Me.pres_shape5)
        Me.Present.Controls.Add(Me.pres_shape4)
        Me.Present.Controls.Add(Me.pres_shape3)
        Me.Present.Controls.Add(Me.pres_shape2)
        Me.Present.Controls.Add(Me.pres_shape1)
        Me.Present.Controls.Add(Me.GroupBox2)
        Me.Present.Controls.Add(Me.GroupBox1)
        Me.Present.Controls.Add(Me.pres_shape_NO)
        Me.Present.Controls.Add(Me.pres_randNO)
        Me.Present.Controls.Add(Me.PictureBox1)
        Me.Present.Controls.Add(Me.PictureBox2)
        Me.Present.Controls.Add(Me.pres_rand10)
        Me.Present.Controls.Add(Me.pres_rand9)
        Me.Present.Controls.Add(Me.pres_rand8)
        Me.Present.Controls.Add(Me.pres_rand7)
        Me.Present.Controls.Add(Me.pres_rand6)
        Me.Present.Controls.Add(Me.pres_rand5)
        Me.Present.Controls.Add(Me.pres_rand4)
        Me.Present.Controls.Add(Me.pres_rand3)
        Me.Present.Controls.Add(Me.pres_rand2)
        Me.Present.Controls.Add(Me.pres_rand1)
        Me.Present.Location = New System.Drawing.Point(4, 22)
        Me.Present.Name = "Present"
        Me.Present.Padding = New System.Windows.Forms.Padding(3)
        Me.Present.Size = New System.Drawing.Size(156, 429)
        Me.Present.TabIndex = 1
        Me.Present.Text = "Presentation"
        Me.Present.ToolTipText = "aktuelle Präsentation"
        Me.Present.UseVisualStyleBackColor = True
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Resource1.filltext
        Me.PictureBox6.Location = New System.Drawing.Point(108, 41)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(42, 28)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox6.TabIndex = 54
        Me.PictureBox6.TabStop = False
        '
        'pres_text10
        '
        Me.pres_text10.AutoSize = True
        Me.pres_text10.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pres_text10.ForeColor = System.Drawing.Color.Red
        Me.pres_text10.Location = New System.Drawing.Point(119, 341)
        Me.pres_text10.Margin = New System.Windows.Forms.Padding(0)
        Me.pres_text10.Name = "pres_text10"
        Me.pres_text10.Size = New System.Drawing.Size(18, 20)
        Me.pres_text10.TabIndex = 53
        Me.pres_text10.Text = "A"
        Me.pres_text10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pres_text9
        '
        Me.pres_text9.AutoSize = True
        Me.pres_text9.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pres_text9.ForeColor = System.Drawing.Color.Red
        Me.pres_text9.Location = New System.Drawing.Point(119, 315)
        Me.pres_text9.Margin = New System.Windows.Forms.Padding(0)
        Me.pres_text9.Name = "pres_text9"
        Me.pres_text9.Size = New System.Drawing.Size(18, 20)
        Me.pres_text9.TabIndex = 52
        Me.pres_text9.Text = "A"
        Me.pres_text9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pres_text8
        '
        Me.pres_text8.AutoSize = True
        Me.pres_text8.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pres_text8.ForeColor = System.Drawing.Color.Red
        Me.pres_text8.Location = New System.Drawing.Point(119, 289)
        Me.pres_text8.Margin = New System.Windows.Forms.Padding(0)
        Me.pres_text8.Name = "pres_text8"
        Me.pres_text8.Size = New System.Drawing.Size(18, 20)
        Me.pres_text8.TabIndex = 51
        Me.pres_text8.Text = "A"
        Me.pres_text8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pres_text7
        '
        Me.pres_text7.AutoSize = True
        Me.pres_text7.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pres_text7.ForeColor = System.Drawing.Color.Red
        Me.pres_text7.Location = New System.Drawing.Point(119, 263)
        Me.pres_text7.Margin = New System.Windows.Forms.Padding(0)
        Me.pres_text7.Name = "pres_text7"
        Me.pres_text7.Size = New System.Drawing.Size(18, 20)
        Me.pres_text7.TabIndex = 50
        Me.pres_text7.Text = "A"
        Me.pres_text7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pres_text6
        '
        Me.pres_text6.AutoSize = True
        Me.pres_text6.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pres_text6.ForeColor = System.Drawing.Color.Red
        Me.pres_text6.Location = New System.Drawing.Point(119, 237)
        Me.pres_text6.Margin = New System.Windows.Forms.Padding(0)
        Me.pres_text6.Name = "pres_text6"
        Me.pres_text6.Size = New System.Drawing.Size(18, 20)
        Me.pres_text6.TabIndex = 49
        Me.pres_text6.Text = "A"
        Me.pres_text6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pres_text5
        '
        Me.pres_text5.AutoSize = True
        Me.pres_text5.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pres_text5.ForeColor = System.Drawing.Color.Red
        Me.pres_text5.Location = New System.Drawing.Point(119, 211)
        Me.pres_text5.Margin = New System.Windows.Forms.Padding(0)
        Me.pres_text5.Name = "pres_text5"
        Me.pres_text5.Size = New System.Drawing.Size(18, 20)
        Me.pres_text5.TabIndex = 48
        Me.pres_text5.Text = "A"
        Me.pres_text5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pres_text4
        '
        Me.pres_text4.AutoSize = True
        Me.pres_text4.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pres_text4.ForeColor = System.Drawing.Color.Red
        Me.pres_text4.Location = New System.Drawing.Point(119, 185)
        Me.pres_text4.Margin = New System.Windows.Forms.Padding(0)
        Me.pres_text4.Name = "pres_text4"
        Me.pres_text4.Size = New System.Drawing.Size(18, 20)
        Me.pres_text4.TabIndex = 47
        Me.pres_text4.Text = "A"
        Me.pres_text4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pres_text3
        '
        Me.pres_text3.AutoSize = True
        Me.pres_text3.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pres_text3.ForeColor = System.Drawing.Color.Red
        Me.pres_text3.Location = New System.Drawing.Point(119, 159)
        Me.pres_text3.Margin = New System.Windows.Forms.Padding(0)
        Me.pres_text3.Name = "pres_text3"
        Me.pres_text3.Size = New System.Drawing.Size(18, 20)
        Me.pres_text3.TabIndex = 46
        Me.pres_text3.Text = "A"
        Me.pres_text3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pres_text2
        '
        Me.pres_text2.AutoSize = True
        Me.pres_text2.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pres_text2.ForeColor = System.Drawing.Color.Red
        Me.pres_text2.Location = New System.Drawing.Point(119, 133)
        Me.pres_text2.Margin = New System.Windows.Forms.Padding(0)
        Me.pres_text2.Name = "pres_text2"
        Me.pres_text2.Size = New System.Drawing.Size(18, 20)
        Me.pres_text2.TabIndex = 45
        Me.pres_text2.Text = "A"
        Me.pres_text2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pres_text1
        '
        Me.pres_text1.AutoSize = True
        Me.pres_text1.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pres_text1.ForeColor = System.Drawing.Color.Red
        Me.pres_text1.Location = New System.Drawing.Point(119, 107)
        Me.pres_text1.Margin = New System.Windows.Forms.Padding(0)
        Me.pres_text1.Name = "pres_text1"
        Me.pres_text1.Size = New System.Drawing.Size(18, 20)
        Me.pres_text1.TabIndex = 44
        Me.pres_text1.Text = "A"
        Me.pres_text1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pres_shape10
        '
        Me.pres_shape10.BackColor = System.Drawing.Color.Maroon
        Me.pres_shape10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_shape10.Location = New System.Drawing.Point(18, 341)
        Me.pres_shape10.Name = "pres_shape10"
        Me.pres_shape10.Size = New System.Drawing.Size(20, 20)
        Me.pres_shape10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_shape10.TabIndex = 43
        Me.pres_shape10.TabStop = False
        Me.pres_shape10.Tag = ""
        '
        'pres_shape9
        '
        Me.pres_shape9.BackColor = System.Drawing.Color.Maroon
        Me.pres_shape9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_shape9.Location = New System.Drawing.Point(18, 315)
        Me.pres_shape9.Name = "pres_shape9"
        Me.pres_shape9.Size = New System.Drawing.Size(20, 20)
        Me.pres_shape9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_shape9.TabIndex = 38
        Me.pres_shape9.TabStop = False
        Me.pres_shape9.Tag = ""
        '
        'pres_shape8
        '
        Me.pres_shape8.BackColor = System.Drawing.Color.Maroon
        Me.pres_shape8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_shape8.Location = New System.Drawing.Point(18, 289)
        Me.pres_shape8.Name = "pres_shape8"
        Me.pres_shape8.Size = New System.Drawing.Size(20, 20)
        Me.pres_shape8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_shape8.TabIndex = 40
        Me.pres_shape8.TabStop = False
        Me.pres_shape8.Tag = ""
        '
        'pres_shape7
        '
        Me.pres_shape7.BackColor = System.Drawing.Color.Maroon
        Me.pres_shape7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_shape7.Location = New System.Drawing.Point(18, 263)
        Me.pres_shape7.Name = "pres_shape7"
        Me.pres_shape7.Size = New System.Drawing.Size(20, 20)
        Me.pres_shape7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_shape7.TabIndex = 42
        Me.pres_shape7.TabStop = False
        Me.pres_shape7.Tag = ""
        '
        'pres_shape6
        '
        Me.pres_shape6.BackColor = System.Drawing.Color.Maroon
        Me.pres_shape6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_shape6.Location = New System.Drawing.Point(18, 237)
        Me.pres_shape6.Name = "pres_shape6"
        Me.pres_shape6.Size = New System.Drawing.Size(20, 20)
        Me.pres_shape6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_shape6.TabIndex = 36
        Me.pres_shape6.TabStop = False
        Me.pres_shape6.Tag = ""
        '
        'pres_shape5
        '
        Me.pres_shape5.BackColor = System.Drawing.Color.Maroon
        Me.pres_shape5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_shape5.Location = New System.Drawing.Point(18, 211)
        Me.pres_shape5.Name = "pres_shape5"
        Me.pres_shape5.Size = New System.Drawing.Size(20, 20)
        Me.pres_shape5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_shape5.TabIndex = 41
        Me.pres_shape5.TabStop = False
        Me.pres_shape5.Tag = ""
        '
        'pres_shape4
        '
        Me.pres_shape4.BackColor = System.Drawing.Color.Maroon
        Me.pres_shape4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_shape4.Location = New System.Drawing.Point(18, 185)
        Me.pres_shape4.Name = "pres_shape4"
        Me.pres_shape4.Size = New System.Drawing.Size(20, 20)
        Me.pres_shape4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_shape4.TabIndex = 39
        Me.pres_shape4.TabStop = False
        Me.pres_shape4.Tag = ""
        '
        'pres_shape3
        '
        Me.pres_shape3.BackColor = System.Drawing.Color.Maroon
        Me.pres_shape3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_shape3.Location = New System.Drawing.Point(18, 159)
        Me.pres_shape3.Name = "pres_shape3"
        Me.pres_shape3.Size = New System.Drawing.Size(20, 20)
        Me.pres_shape3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_shape3.TabIndex = 37
        Me.pres_shape3.TabStop = False
        Me.pres_shape3.Tag = ""
        '
        'pres_shape2
        '
        Me.pres_shape2.BackColor = System.Drawing.Color.Maroon
        Me.pres_shape2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_shape2.Location = New System.Drawing.Point(18, 133)
        Me.pres_shape2.Name = "pres_shape2"
        Me.pres_shape2.Size = New System.Drawing.Size(20, 20)
        Me.pres_shape2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_shape2.TabIndex = 35
        Me.pres_shape2.TabStop = False
        Me.pres_shape2.Tag = ""
        '
        'pres_shape1
        '
        Me.pres_shape1.BackColor = System.Drawing.Color.Maroon
        Me.pres_shape1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_shape1.Location = New System.Drawing.Point(18, 107)
        Me.pres_shape1.Name = "pres_shape1"
        Me.pres_shape1.Size = New System.Drawing.Size(20, 20)
        Me.pres_shape1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_shape1.TabIndex = 34
        Me.pres_shape1.TabStop = False
        Me.pres_shape1.Tag = ""
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.NewColors)
        Me.GroupBox2.Controls.Add(Me.rad_masterdesign)
        Me.GroupBox2.Controls.Add(Me.rad_extracolors)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 362)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(150, 34)
        Me.GroupBox2.TabIndex = 33
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Quelle"
        '
        'NewColors
        '
        Me.NewColors.BackColor = System.Drawing.Color.Transparent
        Me.NewColors.Image = My.Resources.Resource1.colorpalette_old
        Me.NewColors.Location = New System.Drawing.Point(125, 10)
        Me.NewColors.Name = "NewColors"
        Me.NewColors.Size = New System.Drawing.Size(20, 20)
        Me.NewColors.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.NewColors.TabIndex = 31
        Me.NewColors.TabStop = False
        Me.NewColors.Tag = ""
        '
        'rad_masterdesign
        '
        Me.rad_masterdesign.AutoSize = True
        Me.rad_masterdesign.Location = New System.Drawing.Point(7, 11)
        Me.rad_masterdesign.Name = "rad_masterdesign"
        Me.rad_masterdesign.Size = New System.Drawing.Size(57, 17)
        Me.rad_masterdesign.TabIndex = 23
        Me.rad_masterdesign.TabStop = True
        Me.rad_masterdesign.Text = "Master"
        Me.rad_masterdesign.UseVisualStyleBackColor = True
        '
        'rad_extracolors
        '
        Me.rad_extracolors.AutoSize = True
        Me.rad_extracolors.Location = New System.Drawing.Point(70, 11)
        Me.rad_extracolors.Name = "rad_extracolors"
        Me.rad_extracolors.Size = New System.Drawing.Size(49, 17)
        Me.rad_extracolors.TabIndex = 22
        Me.rad_extracolors.TabStop = True
        Me.rad_extracolors.Text = "Extra"
        Me.rad_extracolors.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pres_rad_fix_colors)
        Me.GroupBox1.Controls.Add(Me.pres_rad_flex_colors)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 394)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(150, 34)
        Me.GroupBox1.TabIndex = 32
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Farbeigenschaft"
        '
        'pres_rad_fix_colors
        '
        Me.pres_rad_fix_colors.AutoSize = True
        Me.pres_rad_fix_colors.Location = New System.Drawing.Point(7, 14)
        Me.pres_rad_fix_colors.Name = "pres_rad_fix_colors"
        Me.pres_rad_fix_colors.Size = New System.Drawing.Size(38, 17)
        Me.pres_rad_fix_colors.TabIndex = 30
        Me.pres_rad_fix_colors.TabStop = True
        Me.pres_rad_fix_colors.Text = "Fix"
        Me.pres_rad_fix_colors.UseVisualStyleBackColor = True
        '
        'pres_rad_flex_colors
        '
        Me.pres_rad_flex_colors.AutoSize = True
        Me.pres_rad_flex_colors.Location = New System.Drawing.Point(70, 14)
        Me.pres_rad_flex_colors.Name = "pres_rad_flex_colors"
        Me.pres_rad_flex_colors.Size = New System.Drawing.Size(63, 17)
        Me.pres_rad_flex_colors.TabIndex = 31
        Me.pres_rad_flex_colors.TabStop = True
        Me.pres_rad_flex_colors.Text = "Variabel"
        Me.pres_rad_flex_colors.UseVisualStyleBackColor = True
        '
        'pres_shape_NO
        '
        Me.pres_shape_NO.BackColor = System.Drawing.Color.Transparent
        Me.pres_shape_NO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pres_shape_NO.Location = New System.Drawing.Point(18, 81)
        Me.pres_shape_NO.Name = "pres_shape_NO"
        Me.pres_shape_NO.Size = New System.Drawing.Size(20, 20)
        Me.pres_shape_NO.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_shape_NO.TabIndex = 29
        Me.pres_shape_NO.TabStop = False
        Me.pres_shape_NO.Tag = ""
        '
        'pres_randNO
        '
        Me.pres_randNO.BackColor = System.Drawing.Color.Transparent
        Me.pres_randNO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pres_randNO.Location = New System.Drawing.Point(70, 81)
        Me.pres_randNO.Name = "pres_randNO"
        Me.pres_randNO.Size = New System.Drawing.Size(20, 20)
        Me.pres_randNO.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_randNO.TabIndex = 28
        Me.pres_randNO.TabStop = False
        Me.pres_randNO.Tag = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resource1.rand
        Me.PictureBox1.Location = New System.Drawing.Point(58, 41)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(42, 28)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 26
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resource1.fillshape
        Me.PictureBox2.Location = New System.Drawing.Point(6, 41)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(42, 28)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 25
        Me.PictureBox2.TabStop = False
        '
        'pres_rand10
        '
        Me.pres_rand10.BackColor = System.Drawing.Color.Maroon
        Me.pres_rand10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_rand10.Location = New System.Drawing.Point(70, 341)
        Me.pres_rand10.Name = "pres_rand10"
        Me.pres_rand10.Size = New System.Drawing.Size(20, 20)
        Me.pres_rand10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_rand10.TabIndex = 21
        Me.pres_rand10.TabStop = False
        Me.pres_rand10.Tag = ""
        '
        'pres_rand9
        '
        Me.pres_rand9.BackColor = System.Drawing.Color.Maroon
        Me.pres_rand9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_rand9.Location = New System.Drawing.Point(70, 315)
        Me.pres_rand9.Name = "pres_rand9"
        Me.pres_rand9.Size = New System.Drawing.Size(20, 20)
        Me.pres_rand9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_rand9.TabIndex = 15
        Me.pres_rand9.TabStop = False
        Me.pres_rand9.Tag = ""
        '
        'pres_rand8
        '
        Me.pres_rand8.BackColor = System.Drawing.Color.Maroon
        Me.pres_rand8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_rand8.Location = New System.Drawing.Point(70, 289)
        Me.pres_rand8.Name = "pres_rand8"
        Me.pres_rand8.Size = New System.Drawing.Size(20, 20)
        Me.pres_rand8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_rand8.TabIndex = 17
        Me.pres_rand8.TabStop = False
        Me.pres_rand8.Tag = ""
        '
        'pres_rand7
        '
        Me.pres_rand7.BackColor = System.Drawing.Color.Maroon
        Me.pres_rand7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_rand7.Location = New System.Drawing.Point(70, 263)
        Me.pres_rand7.Name = "pres_rand7"
        Me.pres_rand7.Size = New System.Drawing.Size(20, 20)
        Me.pres_rand7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_rand7.TabIndex = 20
        Me.pres_rand7.TabStop = False
        Me.pres_rand7.Tag = ""
        '
        'pres_rand6
        '
        Me.pres_rand6.BackColor = System.Drawing.Color.Maroon
        Me.pres_rand6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_rand6.Location = New System.Drawing.Point(70, 237)
        Me.pres_rand6.Name = "pres_rand6"
        Me.pres_rand6.Size = New System.Drawing.Size(20, 20)
        Me.pres_rand6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_rand6.TabIndex = 13
        Me.pres_rand6.TabStop = False
        Me.pres_rand6.Tag = ""
        '
        'pres_rand5
        '
        Me.pres_rand5.BackColor = System.Drawing.Color.Maroon
        Me.pres_rand5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_rand5.Location = New System.Drawing.Point(70, 211)
        Me.pres_rand5.Name = "pres_rand5"
        Me.pres_rand5.Size = New System.Drawing.Size(20, 20)
        Me.pres_rand5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_rand5.TabIndex = 18
        Me.pres_rand5.TabStop = False
        Me.pres_rand5.Tag = ""
        '
        'pres_rand4
        '
        Me.pres_rand4.BackColor = System.Drawing.Color.Maroon
        Me.pres_rand4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_rand4.Location = New System.Drawing.Point(70, 185)
        Me.pres_rand4.Name = "pres_rand4"
        Me.pres_rand4.Size = New System.Drawing.Size(20, 20)
        Me.pres_rand4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_rand4.TabIndex = 16
        Me.pres_rand4.TabStop = False
        Me.pres_rand4.Tag = ""
        '
        'pres_rand3
        '
        Me.pres_rand3.BackColor = System.Drawing.Color.Maroon
        Me.pres_rand3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_rand3.Location = New System.Drawing.Point(70, 159)
        Me.pres_rand3.Name = "pres_rand3"
        Me.pres_rand3.Size = New System.Drawing.Size(20, 20)
        Me.pres_rand3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_rand3.TabIndex = 14
        Me.pres_rand3.TabStop = False
        Me.pres_rand3.Tag = ""
        '
        'pres_rand2
        '
        Me.pres_rand2.BackColor = System.Drawing.Color.Maroon
        Me.pres_rand2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_rand2.Location = New System.Drawing.Point(70, 133)
        Me.pres_rand2.Name = "pres_rand2"
        Me.pres_rand2.Size = New System.Drawing.Size(20, 20)
        Me.pres_rand2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_rand2.TabIndex = 12
        Me.pres_rand2.TabStop = False
        Me.pres_rand2.Tag = ""
        '
        'pres_rand1
        '
        Me.pres_rand1.BackColor = System.Drawing.Color.Maroon
        Me.pres_rand1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pres_rand1.Location = New System.Drawing.Point(70, 107)
        Me.pres_rand1.Name = "pres_rand1"
        Me.pres_rand1.Size = New System.Drawing.Size(20, 20)
        Me.pres_rand1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pres_rand1.TabIndex = 7
        Me.pres_rand1.TabStop = False
        Me.pres_rand1.Tag = ""
        '
        'Btn_info
        '
        Me.Btn_info.Location = New System.Drawing.Point(136, 0)
        Me.Btn_info.Name = "Btn_info"
        Me.Btn_info.Size = New System.Drawing.Size(42, 23)
        Me.Btn_info.TabIndex = 24
        Me.Btn_info.Text = "info"
        Me.Btn_info.UseVisualStyleBackColor = True
        Me.Btn_info.Visible = False
        '
        'CD
        '
        Me.CD.Controls.Add(Me.PictureBox5)
        Me.CD.Controls.Add(Me.GroupBox3)
        Me.CD.Controls.Add(Me.btn_add_schema)
        Me.CD.Controls.Add(Me.CD_shape10)
        Me.CD.Controls.Add(Me.CD_text10)
        Me.CD.Controls.Add(Me.CD_shape9)
        Me.CD.Controls.Add(Me.CD_rand10)
        Me.CD.Controls.Add(Me.CD_shape8)
        Me.CD.Controls.Add(Me.CD_text9)
        Me.CD.Controls.Add(Me.CD_shape7)
        Me.CD.Controls.Add(Me.CD_shape6)
        Me.CD.Controls.Add(Me.CD_text8)
        Me.CD.Controls.Add(Me.CD_shape5)
        Me.CD.Controls.Add(Me.CD_rand9)
        Me.CD.Controls.Add(Me.CD_shape4)
        Me.CD.Controls.Add(Me.CD_text7)
        Me.CD.Controls.Add(Me.CD_shape3)
        Me.CD.Controls.Add(Me.PictureBox4)
        Me.CD.Controls.Add(Me.CD_shape2)
        Me.CD.Controls.Add(Me.CD_text6)
        Me.CD.Controls.Add(Me.CD_shape1)
        Me.CD.Controls.Add(Me.CD_rand8)
        Me.CD.Controls.Add(Me.CD_text5)
        Me.CD.Controls.Add(Me.CD_randNO)
        Me.CD.Controls.Add(Me.CD_text4)
        Me.CD.Controls.Add(Me.CD_rand7)
        Me.CD.Controls.Add(Me.CD_text3)
        Me.CD.Controls.Add(Me.CD_shapeNO)
        Me.CD.Controls.Add(Me.CD_text2)
        Me.CD.Controls.Add(Me.CD_rand6)
        Me.CD.Controls.Add(Me.CD_text1)
        Me.CD.Controls.Add(Me.CD_rand5)
        Me.CD.Controls.Add(Me.CD_rand4)
        Me.CD.Controls.Add(Me.PictureBox3)
        Me.CD.Controls.Add(Me.CD_rand3)
        Me.CD.Controls.Add(Me.CD_rand2)
        Me.CD.Controls.Add(Me.CD_Logo)
        Me.CD.Controls.Add(Me.CD_rand1)
        Me.CD.Location = New System.Drawing.Point(4, 22)
        Me.CD.Name = "CD"
        Me.CD.Padding = New System.Windows.Forms.Padding(3)
        Me.CD.Size = New System.Drawing.Size(156, 429)
        Me.CD.TabIndex = 0
        Me.CD.Text = "CD"
        Me.CD.UseVisualStyleBackColor = True
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resource1.filltext
        Me.PictureBox5.Location = New System.Drawing.Point(108, 41)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(42, 28)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox5.TabIndex = 34
        Me.PictureBox5.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CD_rad_fix_colors)
        Me.GroupBox3.Controls.Add(Me.CD_rad_flex_colors)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 394)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(150, 34)
        Me.GroupBox3.TabIndex = 33
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Farbeigenschaft"
        '
        'CD_rad_fix_colors
        '
        Me.CD_rad_fix_colors.AutoSize = True
        Me.CD_rad_fix_colors.Location = New System.Drawing.Point(7, 14)
        Me.CD_rad_fix_colors.Name = "CD_rad_fix_colors"
        Me.CD_rad_fix_colors.Size = New System.Drawing.Size(38, 17)
        Me.CD_rad_fix_colors.TabIndex = 30
        Me.CD_rad_fix_colors.TabStop = True
        Me.CD_rad_fix_colors.Text = "Fix"
        Me.CD_rad_fix_colors.UseVisualStyleBackColor = True
        '
        'CD_rad_flex_colors
        '
        Me.CD_rad_flex_colors.AutoSize = True
        Me.CD_rad_flex_colors.Location = New System.Drawing.Point(70, 14)
        Me.CD_rad_flex_colors.Name = "CD_rad_flex_colors"
        Me.CD_rad_flex_colors.Size = New System.Drawing.Size(63, 17)
        Me.CD_rad_flex_colors.TabIndex = 31
        Me.CD_rad_flex_colors.TabStop = True
        Me.CD_rad_flex_colors.Text = "Variabel"
        Me.CD_rad_flex_colors.UseVisualStyleBackColor = True
        '
        'btn_add_schema
        '
        Me.btn_add_schema.Location = New System.Drawing.Point(10, 368)
        Me.btn_add_schema.Name = "btn_add_schema"
        Me.btn_add_schema.Size = New System.Drawing.Size(63, 23)
        Me.btn_add_schema.TabIndex = 25
        Me.btn_add_schema.Text = "Zuweisen"
        Me.btn_add_schema.UseVisualStyleBackColor = True
        '
        'CD_shape10
        '
        Me.CD_shape10.BackColor = System.Drawing.Color.Maroon
        Me.CD_shape10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_shape10.Location = New System.Drawing.Point(18, 341)
        Me.CD_shape10.Name = "CD_shape10"
        Me.CD_shape10.Size = New System.Drawing.Size(20, 20)
        Me.CD_shape10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_shape10.TabIndex = 9
        Me.CD_shape10.TabStop = False
        Me.CD_shape10.Tag = ""
        '
        'CD_text10
        '
        Me.CD_text10.AutoSize = True
        Me.CD_text10.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CD_text10.ForeColor = System.Drawing.Color.Red
        Me.CD_text10.Location = New System.Drawing.Point(119, 341)
        Me.CD_text10.Margin = New System.Windows.Forms.Padding(0)
        Me.CD_text10.Name = "CD_text10"
        Me.CD_text10.Size = New System.Drawing.Size(18, 20)
        Me.CD_text10.TabIndex = 25
        Me.CD_text10.Text = "A"
        Me.CD_text10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CD_shape9
        '
        Me.CD_shape9.BackColor = System.Drawing.Color.Maroon
        Me.CD_shape9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_shape9.Location = New System.Drawing.Point(18, 315)
        Me.CD_shape9.Name = "CD_shape9"
        Me.CD_shape9.Size = New System.Drawing.Size(20, 20)
        Me.CD_shape9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_shape9.TabIndex = 11
        Me.CD_shape9.TabStop = False
        Me.CD_shape9.Tag = ""
        '
        'CD_rand10
        '
        Me.CD_rand10.BackColor = System.Drawing.Color.Maroon
        Me.CD_rand10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_rand10.Location = New System.Drawing.Point(70, 341)
        Me.CD_rand10.Name = "CD_rand10"
        Me.CD_rand10.Size = New System.Drawing.Size(20, 20)
        Me.CD_rand10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_rand10.TabIndex = 9
        Me.CD_rand10.TabStop = False
        Me.CD_rand10.Tag = ""
        '
        'CD_shape8
        '
        Me.CD_shape8.BackColor = System.Drawing.Color.Maroon
        Me.CD_shape8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_shape8.Location = New System.Drawing.Point(18, 289)
        Me.CD_shape8.Name = "CD_shape8"
        Me.CD_shape8.Size = New System.Drawing.Size(20, 20)
        Me.CD_shape8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_shape8.TabIndex = 8
        Me.CD_shape8.TabStop = False
        Me.CD_shape8.Tag = ""
        '
        'CD_text9
        '
        Me.CD_text9.AutoSize = True
        Me.CD_text9.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CD_text9.ForeColor = System.Drawing.Color.Red
        Me.CD_text9.Location = New System.Drawing.Point(119, 315)
        Me.CD_text9.Margin = New System.Windows.Forms.Padding(0)
        Me.CD_text9.Name = "CD_text9"
        Me.CD_text9.Size = New System.Drawing.Size(18, 20)
        Me.CD_text9.TabIndex = 24
        Me.CD_text9.Text = "A"
        Me.CD_text9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CD_shape7
        '
        Me.CD_shape7.BackColor = System.Drawing.Color.Maroon
        Me.CD_shape7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_shape7.Location = New System.Drawing.Point(18, 263)
        Me.CD_shape7.Name = "CD_shape7"
        Me.CD_shape7.Size = New System.Drawing.Size(20, 20)
        Me.CD_shape7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_shape7.TabIndex = 8
        Me.CD_shape7.TabStop = False
        Me.CD_shape7.Tag = ""
        '
        'CD_shape6
        '
        Me.CD_shape6.BackColor = System.Drawing.Color.Maroon
        Me.CD_shape6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_shape6.Location = New System.Drawing.Point(18, 237)
        Me.CD_shape6.Name = "CD_shape6"
        Me.CD_shape6.Size = New System.Drawing.Size(20, 20)
        Me.CD_shape6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_shape6.TabIndex = 10
        Me.CD_shape6.TabStop = False
        Me.CD_shape6.Tag = ""
        '
        'CD_text8
        '
        Me.CD_text8.AutoSize = True
        Me.CD_text8.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CD_text8.ForeColor = System.Drawing.Color.Red
        Me.CD_text8.Location = New System.Drawing.Point(119, 289)
        Me.CD_text8.Margin = New System.Windows.Forms.Padding(0)
        Me.CD_text8.Name = "CD_text8"
        Me.CD_text8.Size = New System.Drawing.Size(18, 20)
        Me.CD_text8.TabIndex = 23
        Me.CD_text8.Text = "A"
        Me.CD_text8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CD_shape5
        '
        Me.CD_shape5.BackColor = System.Drawing.Color.Maroon
        Me.CD_shape5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_shape5.Location = New System.Drawing.Point(18, 211)
        Me.CD_shape5.Name = "CD_shape5"
        Me.CD_shape5.Size = New System.Drawing.Size(20, 20)
        Me.CD_shape5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_shape5.TabIndex = 7
        Me.CD_shape5.TabStop = False
        Me.CD_shape5.Tag = ""
        '
        'CD_rand9
        '
        Me.CD_rand9.BackColor = System.Drawing.Color.Maroon
        Me.CD_rand9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_rand9.Location = New System.Drawing.Point(70, 315)
        Me.CD_rand9.Name = "CD_rand9"
        Me.CD_rand9.Size = New System.Drawing.Size(20, 20)
        Me.CD_rand9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_rand9.TabIndex = 11
        Me.CD_rand9.TabStop = False
        Me.CD_rand9.Tag = ""
        '
        'CD_shape4
        '
        Me.CD_shape4.BackColor = System.Drawing.Color.Maroon
        Me.CD_shape4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_shape4.Location = New System.Drawing.Point(18, 185)
        Me.CD_shape4.Name = "CD_shape4"
        Me.CD_shape4.Size = New System.Drawing.Size(20, 20)
        Me.CD_shape4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_shape4.TabIndex = 9
        Me.CD_shape4.TabStop = False
        Me.CD_shape4.Tag = ""
        '
        'CD_text7
        '
        Me.CD_text7.AutoSize = True
        Me.CD_text7.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CD_text7.ForeColor = System.Drawing.Color.Red
        Me.CD_text7.Location = New System.Drawing.Point(119, 263)
        Me.CD_text7.Margin = New System.Windows.Forms.Padding(0)
        Me.CD_text7.Name = "CD_text7"
        Me.CD_text7.Size = New System.Drawing.Size(18, 20)
        Me.CD_text7.TabIndex = 22
        Me.CD_text7.Text = "A"
        Me.CD_text7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CD_shape3
        '
        Me.CD_shape3.BackColor = System.Drawing.Color.Maroon
        Me.CD_shape3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_shape3.Location = New System.Drawing.Point(18, 159)
        Me.CD_shape3.Name = "CD_shape3"
        Me.CD_shape3.Size = New System.Drawing.Size(20, 20)
        Me.CD_shape3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_shape3.TabIndex = 8
        Me.CD_shape3.TabStop = False
        Me.CD_shape3.Tag = ""
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resource1.rand
        Me.PictureBox4.Location = New System.Drawing.Point(58, 41)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(42, 28)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox4.TabIndex = 12
        Me.PictureBox4.TabStop = False
        '
        'CD_shape2
        '
        Me.CD_shape2.BackColor = System.Drawing.Color.Maroon
        Me.CD_shape2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_shape2.Location = New System.Drawing.Point(18, 133)
        Me.CD_shape2.Name = "CD_shape2"
        Me.CD_shape2.Size = New System.Drawing.Size(20, 20)
        Me.CD_shape2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_shape2.TabIndex = 7
        Me.CD_shape2.TabStop = False
        Me.CD_shape2.Tag = ""
        '
        'CD_text6
        '
        Me.CD_text6.AutoSize = True
        Me.CD_text6.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CD_text6.ForeColor = System.Drawing.Color.Red
        Me.CD_text6.Location = New System.Drawing.Point(119, 237)
        Me.CD_text6.Margin = New System.Windows.Forms.Padding(0)
        Me.CD_text6.Name = "CD_text6"
        Me.CD_text6.Size = New System.Drawing.Size(18, 20)
        Me.CD_text6.TabIndex = 21
        Me.CD_text6.Text = "A"
        Me.CD_text6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CD_shape1
        '
        Me.CD_shape1.BackColor = System.Drawing.Color.Maroon
        Me.CD_shape1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_shape1.Location = New System.Drawing.Point(18, 107)
        Me.CD_shape1.Name = "CD_shape1"
        Me.CD_shape1.Size = New System.Drawing.Size(20, 20)
        Me.CD_shape1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_shape1.TabIndex = 6
        Me.CD_shape1.TabStop = False
        Me.CD_shape1.Tag = ""
        '
        'CD_rand8
        '
        Me.CD_rand8.BackColor = System.Drawing.Color.Maroon
        Me.CD_rand8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_rand8.Location = New System.Drawing.Point(70, 289)
        Me.CD_rand8.Name = "CD_rand8"
        Me.CD_rand8.Size = New System.Drawing.Size(20, 20)
        Me.CD_rand8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_rand8.TabIndex = 8
        Me.CD_rand8.TabStop = False
        Me.CD_rand8.Tag = ""
        '
        'CD_text5
        '
        Me.CD_text5.AutoSize = True
        Me.CD_text5.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CD_text5.ForeColor = System.Drawing.Color.Red
        Me.CD_text5.Location = New System.Drawing.Point(119, 211)
        Me.CD_text5.Margin = New System.Windows.Forms.Padding(0)
        Me.CD_text5.Name = "CD_text5"
        Me.CD_text5.Size = New System.Drawing.Size(18, 20)
        Me.CD_text5.TabIndex = 20
        Me.CD_text5.Text = "A"
        Me.CD_text5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CD_randNO
        '
        Me.CD_randNO.BackColor = System.Drawing.Color.Transparent
        Me.CD_randNO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CD_randNO.Location = New System.Drawing.Point(70, 81)
        Me.CD_randNO.Name = "CD_randNO"
        Me.CD_randNO.Size = New System.Drawing.Size(20, 20)
        Me.CD_randNO.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_randNO.TabIndex = 11
        Me.CD_randNO.TabStop = False
        Me.CD_randNO.Tag = ""
        '
        'CD_text4
        '
        Me.CD_text4.AutoSize = True
        Me.CD_text4.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CD_text4.ForeColor = System.Drawing.Color.Red
        Me.CD_text4.Location = New System.Drawing.Point(119, 185)
        Me.CD_text4.Margin = New System.Windows.Forms.Padding(0)
        Me.CD_text4.Name = "CD_text4"
        Me.CD_text4.Size = New System.Drawing.Size(18, 20)
        Me.CD_text4.TabIndex = 19
        Me.CD_text4.Text = "A"
        Me.CD_text4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CD_rand7
        '
        Me.CD_rand7.BackColor = System.Drawing.Color.Maroon
        Me.CD_rand7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_rand7.Location = New System.Drawing.Point(70, 263)
        Me.CD_rand7.Name = "CD_rand7"
        Me.CD_rand7.Size = New System.Drawing.Size(20, 20)
        Me.CD_rand7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_rand7.TabIndex = 8
        Me.CD_rand7.TabStop = False
        Me.CD_rand7.Tag = ""
        '
        'CD_text3
        '
        Me.CD_text3.AutoSize = True
        Me.CD_text3.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CD_text3.ForeColor = System.Drawing.Color.Red
        Me.CD_text3.Location = New System.Drawing.Point(119, 159)
        Me.CD_text3.Margin = New System.Windows.Forms.Padding(0)
        Me.CD_text3.Name = "CD_text3"
        Me.CD_text3.Size = New System.Drawing.Size(18, 20)
        Me.CD_text3.TabIndex = 18
        Me.CD_text3.Text = "A"
        Me.CD_text3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CD_shapeNO
        '
        Me.CD_shapeNO.BackColor = System.Drawing.Color.Transparent
        Me.CD_shapeNO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CD_shapeNO.Location = New System.Drawing.Point(18, 81)
        Me.CD_shapeNO.Name = "CD_shapeNO"
        Me.CD_shapeNO.Size = New System.Drawing.Size(20, 20)
        Me.CD_shapeNO.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_shapeNO.TabIndex = 10
        Me.CD_shapeNO.TabStop = False
        Me.CD_shapeNO.Tag = ""
        '
        'CD_text2
        '
        Me.CD_text2.AutoSize = True
        Me.CD_text2.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CD_text2.ForeColor = System.Drawing.Color.Red
        Me.CD_text2.Location = New System.Drawing.Point(119, 133)
        Me.CD_text2.Margin = New System.Windows.Forms.Padding(0)
        Me.CD_text2.Name = "CD_text2"
        Me.CD_text2.Size = New System.Drawing.Size(18, 20)
        Me.CD_text2.TabIndex = 17
        Me.CD_text2.Text = "A"
        Me.CD_text2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CD_rand6
        '
        Me.CD_rand6.BackColor = System.Drawing.Color.Maroon
        Me.CD_rand6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_rand6.Location = New System.Drawing.Point(70, 237)
        Me.CD_rand6.Name = "CD_rand6"
        Me.CD_rand6.Size = New System.Drawing.Size(20, 20)
        Me.CD_rand6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_rand6.TabIndex = 10
        Me.CD_rand6.TabStop = False
        Me.CD_rand6.Tag = ""
        '
        'CD_text1
        '
        Me.CD_text1.AutoSize = True
        Me.CD_text1.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CD_text1.ForeColor = System.Drawing.Color.Red
        Me.CD_text1.Location = New System.Drawing.Point(119, 107)
        Me.CD_text1.Margin = New System.Windows.Forms.Padding(0)
        Me.CD_text1.Name = "CD_text1"
        Me.CD_text1.Size = New System.Drawing.Size(18, 20)
        Me.CD_text1.TabIndex = 3
        Me.CD_text1.Text = "A"
        Me.CD_text1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CD_rand5
        '
        Me.CD_rand5.BackColor = System.Drawing.Color.Maroon
        Me.CD_rand5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_rand5.Location = New System.Drawing.Point(70, 211)
        Me.CD_rand5.Name = "CD_rand5"
        Me.CD_rand5.Size = New System.Drawing.Size(20, 20)
        Me.CD_rand5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_rand5.TabIndex = 7
        Me.CD_rand5.TabStop = False
        Me.CD_rand5.Tag = ""
        '
        'CD_rand4
        '
        Me.CD_rand4.BackColor = System.Drawing.Color.Maroon
        Me.CD_rand4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_rand4.Location = New System.Drawing.Point(70, 185)
        Me.CD_rand4.Name = "CD_rand4"
        Me.CD_rand4.Size = New System.Drawing.Size(20, 20)
        Me.CD_rand4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_rand4.TabIndex = 9
        Me.CD_rand4.TabStop = False
        Me.CD_rand4.Tag = ""
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resource1.fillshape
        Me.PictureBox3.Location = New System.Drawing.Point(6, 41)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(42, 28)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 4
        Me.PictureBox3.TabStop = False
        '
        'CD_rand3
        '
        Me.CD_rand3.BackColor = System.Drawing.Color.Maroon
        Me.CD_rand3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_rand3.Location = New System.Drawing.Point(70, 159)
        Me.CD_rand3.Name = "CD_rand3"
        Me.CD_rand3.Size = New System.Drawing.Size(20, 20)
        Me.CD_rand3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_rand3.TabIndex = 8
        Me.CD_rand3.TabStop = False
        Me.CD_rand3.Tag = ""
        '
        'CD_rand2
        '
        Me.CD_rand2.BackColor = System.Drawing.Color.Maroon
        Me.CD_rand2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_rand2.Location = New System.Drawing.Point(70, 133)
        Me.CD_rand2.Name = "CD_rand2"
        Me.CD_rand2.Size = New System.Drawing.Size(20, 20)
        Me.CD_rand2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_rand2.TabIndex = 7
        Me.CD_rand2.TabStop = False
        Me.CD_rand2.Tag = ""
        '
        'CD_Logo
        '
        Me.CD_Logo.ErrorImage = Nothing
        Me.CD_Logo.InitialImage = Nothing
        Me.CD_Logo.Location = New System.Drawing.Point(3, 3)
        Me.CD_Logo.Name = "CD_Logo"
        Me.CD_Logo.Size = New System.Drawing.Size(147, 35)
        Me.CD_Logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.CD_Logo.TabIndex = 2
        Me.CD_Logo.TabStop = False
        '
        'CD_rand1
        '
        Me.CD_rand1.BackColor = System.Drawing.Color.Maroon
        Me.CD_rand1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_rand1.Location = New System.Drawing.Point(70, 107)
        Me.CD_rand1.Name = "CD_rand1"
        Me.CD_rand1.Size = New System.Drawing.Size(20, 20)
        Me.CD_rand1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_rand1.TabIndex = 6
        Me.CD_rand1.TabStop = False
        Me.CD_rand1.Tag = ""
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.CD)
        Me.TabControl1.Controls.Add(Me.Present)
        Me.TabControl1.Controls.Add(Me.Custom)
        Me.TabControl1.Location = New System.Drawing.Point(3, 18)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(164, 455)
        Me.TabControl1.TabIndex = 1
        '
        'PictureBox18
        '
        Me.PictureBox18.BackColor = System.Drawing.Color.White
        Me.PictureBox18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox18.Location = New System.Drawing.Point(11, 10)
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox18.TabIndex = 5
        Me.PictureBox18.TabStop = False
        Me.PictureBox18.Tag = ""
        '
        'PictureBox17
        '
        Me.PictureBox17.BackColor = System.Drawing.Color.Black
        Me.PictureBox17.Location = New System.Drawing.Point(11, 36)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox17.TabIndex = 6
        Me.PictureBox17.TabStop = False
        Me.PictureBox17.Tag = ""
        '
        'PictureBox16
        '
        Me.PictureBox16.BackColor = System.Drawing.Color.Maroon
        Me.PictureBox16.Location = New System.Drawing.Point(11, 62)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox16.TabIndex = 6
        Me.PictureBox16.TabStop = False
        Me.PictureBox16.Tag = ""
        '
        'PictureBox15
        '
        Me.PictureBox15.BackColor = System.Drawing.Color.Maroon
        Me.PictureBox15.Location = New System.Drawing.Point(11, 88)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox15.TabIndex = 7
        Me.PictureBox15.TabStop = False
        Me.PictureBox15.Tag = ""
        '
        'PictureBox14
        '
        Me.PictureBox14.BackColor = System.Drawing.Color.Maroon
        Me.PictureBox14.Location = New System.Drawing.Point(11, 114)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox14.TabIndex = 8
        Me.PictureBox14.TabStop = False
        Me.PictureBox14.Tag = ""
        '
        'PictureBox13
        '
        Me.PictureBox13.BackColor = System.Drawing.Color.Maroon
        Me.PictureBox13.Location = New System.Drawing.Point(11, 140)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox13.TabIndex = 9
        Me.PictureBox13.TabStop = False
        Me.PictureBox13.Tag = ""
        '
        'PictureBox12
        '
        Me.PictureBox12.BackColor = System.Drawing.Color.Maroon
        Me.PictureBox12.Location = New System.Drawing.Point(11, 166)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox12.TabIndex = 7
        Me.PictureBox12.TabStop = False
        Me.PictureBox12.Tag = ""
        '
        'PictureBox11
        '
        Me.PictureBox11.BackColor = System.Drawing.Color.Maroon
        Me.PictureBox11.Location = New System.Drawing.Point(11, 192)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox11.TabIndex = 10
        Me.PictureBox11.TabStop = False
        Me.PictureBox11.Tag = ""
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Maroon
        Me.PictureBox10.Location = New System.Drawing.Point(11, 218)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox10.TabIndex = 8
        Me.PictureBox10.TabStop = False
        Me.PictureBox10.Tag = ""
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.Maroon
        Me.PictureBox9.Location = New System.Drawing.Point(11, 244)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox9.TabIndex = 8
        Me.PictureBox9.TabStop = False
        Me.PictureBox9.Tag = ""
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.Maroon
        Me.PictureBox8.Location = New System.Drawing.Point(11, 270)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox8.TabIndex = 11
        Me.PictureBox8.TabStop = False
        Me.PictureBox8.Tag = ""
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.Maroon
        Me.PictureBox7.Location = New System.Drawing.Point(11, 296)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox7.TabIndex = 9
        Me.PictureBox7.TabStop = False
        Me.PictureBox7.Tag = ""
        '
        'PictureBox19
        '
        Me.PictureBox19.BackColor = System.Drawing.Color.White
        Me.PictureBox19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox19.Location = New System.Drawing.Point(11, 10)
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox19.TabIndex = 5
        Me.PictureBox19.TabStop = False
        Me.PictureBox19.Tag = ""
        '
        'PictureBox30
        '
        Me.PictureBox30.BackColor = System.Drawing.Color.Black
        Me.PictureBox30.Location = New System.Drawing.Point(11, 36)
        Me.PictureBox30.Name = "PictureBox30"
        Me.PictureBox30.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox30.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox30.TabIndex = 6
        Me.PictureBox30.TabStop = False
        Me.PictureBox30.Tag = ""
        '
        'PictureBox29
        '
        Me.PictureBox29.BackColor = System.Drawing.Color.Maroon
        Me.PictureBox29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox29.Location = New System.Drawing.Point(11, 62)
        Me.PictureBox29.Name = "PictureBox29"
        Me.PictureBox29.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox29.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox29.TabIndex = 6
        Me.PictureBox29.TabStop = False
        Me.PictureBox29.Tag = ""
        '
        'PictureBox28
        '
        Me.PictureBox28.BackColor = System.Drawing.Color.Maroon
        Me.PictureBox28.Location = New System.Drawing.Point(11, 88)
        Me.PictureBox28.Name = "PictureBox28"
        Me.PictureBox28.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox28.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox28.TabIndex = 7
        Me.PictureBox28.TabStop = False
        Me.PictureBox28.Tag = ""
        '
        'PictureBox27
        '
        Me.PictureBox27.BackColor = System.Drawing.Color.Maroon
        Me.PictureBox27.Location = New System.Drawing.Point(11, 114)
        Me.PictureBox27.Name = "PictureBox27"
        Me.PictureBox27.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox27.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox27.TabIndex = 8
        Me.PictureBox27.TabStop = False
        Me.PictureBox27.Tag = ""
        '
        'PictureBox26
        '
        Me.PictureBox26.BackColor = System.Drawing.Color.Maroon
        Me.PictureBox26.Location = New System.Drawing.Point(11, 140)
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox26.TabIndex = 9
        Me.PictureBox26.TabStop = False
        Me.PictureBox26.Tag = ""
        '
        'PictureBox25
        '
        Me.PictureBox25.BackColor = System.Drawing.Color.Maroon
        Me.PictureBox25.Location = New System.Drawing.Point(11, 166)
        Me.PictureBox25.Name = "PictureBox25"
        Me.PictureBox25.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox25.TabIndex = 7
        Me.PictureBox25.TabStop = False
        Me.PictureBox25.Tag = ""
        '
        'PictureBox24
        '
        Me.PictureBox24.BackColor = System.Drawing.Color.Maroon
        Me.PictureBox24.Location = New System.Drawing.Point(11, 192)
        Me.PictureBox24.Name = "PictureBox24"
        Me.PictureBox24.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox24.TabIndex = 10
        Me.PictureBox24.TabStop = False
        Me.PictureBox24.Tag = ""
        '
        'PictureBox23
        '
        Me.PictureBox23.BackColor = System.Drawing.Color.Maroon
        Me.PictureBox23.Location = New System.Drawing.Point(11, 218)
        Me.PictureBox23.Name = "PictureBox23"
        Me.PictureBox23.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox23.TabIndex = 8
        Me.PictureBox23.TabStop = False
        Me.PictureBox23.Tag = ""
        '
        'PictureBox22
        '
        Me.PictureBox22.BackColor = System.Drawing.Color.Maroon
        Me.PictureBox22.Location = New System.Drawing.Point(11, 244)
        Me.PictureBox22.Name = "PictureBox22"
        Me.PictureBox22.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox22.TabIndex = 8
        Me.PictureBox22.TabStop = False
        Me.PictureBox22.Tag = ""
        '
        'PictureBox21
        '
        Me.PictureBox21.BackColor = System.Drawing.Color.Maroon
        Me.PictureBox21.Location = New System.Drawing.Point(11, 270)
        Me.PictureBox21.Name = "PictureBox21"
        Me.PictureBox21.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox21.TabIndex = 11
        Me.PictureBox21.TabStop = False
        Me.PictureBox21.Tag = ""
        '
        'PictureBox20
        '
        Me.PictureBox20.BackColor = System.Drawing.Color.Maroon
        Me.PictureBox20.Location = New System.Drawing.Point(11, 296)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox20.TabIndex = 9
        Me.PictureBox20.TabStop = False
        Me.PictureBox20.Tag = ""
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(13, 62)
        Me.Label15.Margin = New System.Windows.Forms.Padding(0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(18, 20)
        Me.Label15.TabIndex = 3
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Silver
        Me.Label14.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(13, 10)
        Me.Label14.Margin = New System.Windows.Forms.Padding(0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(18, 20)
        Me.Label14.TabIndex = 15
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(13, 36)
        Me.Label13.Margin = New System.Windows.Forms.Padding(0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(18, 20)
        Me.Label13.TabIndex = 16
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(13, 88)
        Me.Label12.Margin = New System.Windows.Forms.Padding(0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(18, 20)
        Me.Label12.TabIndex = 17
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(13, 114)
        Me.Label11.Margin = New System.Windows.Forms.Padding(0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(18, 20)
        Me.Label11.TabIndex = 18
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(13, 140)
        Me.Label10.Margin = New System.Windows.Forms.Padding(0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(18, 20)
        Me.Label10.TabIndex = 19
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(13, 166)
        Me.Label9.Margin = New System.Windows.Forms.Padding(0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(18, 20)
        Me.Label9.TabIndex = 20
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(13, 192)
        Me.Label8.Margin = New System.Windows.Forms.Padding(0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(18, 20)
        Me.Label8.TabIndex = 21
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(13, 218)
        Me.Label7.Margin = New System.Windows.Forms.Padding(0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(18, 20)
        Me.Label7.TabIndex = 22
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(13, 244)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(18, 20)
        Me.Label6.TabIndex = 23
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(13, 270)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(18, 20)
        Me.Label5.TabIndex = 24
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(13, 296)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 20)
        Me.Label4.TabIndex = 25
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pickColor_shape
        '
        Me.pickColor_shape.BackColor = System.Drawing.Color.Transparent
        Me.pickColor_shape.Image = My.Resources.Resource1.colorpalette
        Me.pickColor_shape.Location = New System.Drawing.Point(18, 41)
        Me.pickColor_shape.Name = "pickColor_shape"
        Me.pickColor_shape.Size = New System.Drawing.Size(20, 20)
        Me.pickColor_shape.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pickColor_shape.TabIndex = 26
        Me.pickColor_shape.TabStop = False
        Me.pickColor_shape.Tag = ""
        '
        'colorPicked_shape
        '
        Me.colorPicked_shape.BackColor = System.Drawing.Color.Transparent
        Me.colorPicked_shape.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorPicked_shape.ContextMenuStrip = Me.ColorPickerOptions
        Me.colorPicked_shape.Location = New System.Drawing.Point(18, 16)
        Me.colorPicked_shape.Name = "colorPicked_shape"
        Me.colorPicked_shape.Size = New System.Drawing.Size(20, 20)
        Me.colorPicked_shape.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.colorPicked_shape.TabIndex = 26
        Me.colorPicked_shape.TabStop = False
        Me.colorPicked_shape.Tag = ""
        '
        'ColorPickerOptions
        '
        Me.ColorPickerOptions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowRGBToolStripMenuItem})
        Me.ColorPickerOptions.Name = "ColorPickerOptions"
        Me.ColorPickerOptions.Size = New System.Drawing.Size(126, 26)
        '
        'ShowRGBToolStripMenuItem
        '
        Me.ShowRGBToolStripMenuItem.Image = My.Resources.Resource1.colorpalette_old
        Me.ShowRGBToolStripMenuItem.Name = "ShowRGBToolStripMenuItem"
        Me.ShowRGBToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.ShowRGBToolStripMenuItem.Text = "ShowRGB"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.colorPicked_text)
        Me.GroupBox5.Controls.Add(Me.pickColor_text)
        Me.GroupBox5.Controls.Add(Me.colorPicked_rand)
        Me.GroupBox5.Controls.Add(Me.pickColor_rand)
        Me.GroupBox5.Controls.Add(Me.colorPicked_shape)
        Me.GroupBox5.Controls.Add(Me.pickColor_shape)
        Me.GroupBox5.Location = New System.Drawing.Point(7, 474)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(153, 67)
        Me.GroupBox5.TabIndex = 28
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "ColorPicker I"
        '
        'colorPicked_text
        '
        Me.colorPicked_text.BackColor = System.Drawing.Color.Transparent
        Me.colorPicked_text.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorPicked_text.ContextMenuStrip = Me.ColorPickerOptions
        Me.colorPicked_text.Location = New System.Drawing.Point(116, 16)
        Me.colorPicked_text.Name = "colorPicked_text"
        Me.colorPicked_text.Size = New System.Drawing.Size(20, 20)
        Me.colorPicked_text.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.colorPicked_text.TabIndex = 30
        Me.colorPicked_text.TabStop = False
        Me.colorPicked_text.Tag = ""
        '
        'pickColor_text
        '
        Me.pickColor_text.BackColor = System.Drawing.Color.Transparent
        Me.pickColor_text.Image = My.Resources.Resource1.colorpalette
        Me.pickColor_text.Location = New System.Drawing.Point(117, 41)
        Me.pickColor_text.Name = "pickColor_text"
        Me.pickColor_text.Size = New System.Drawing.Size(20, 20)
        Me.pickColor_text.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pickColor_text.TabIndex = 29
        Me.pickColor_text.TabStop = False
        Me.pickColor_text.Tag = ""
        '
        'colorPicked_rand
        '
        Me.colorPicked_rand.BackColor = System.Drawing.Color.Transparent
        Me.colorPicked_rand.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorPicked_rand.ContextMenuStrip = Me.ColorPickerOptions
        Me.colorPicked_rand.Location = New System.Drawing.Point(70, 16)
        Me.colorPicked_rand.Name = "colorPicked_rand"
        Me.colorPicked_rand.Size = New System.Drawing.Size(20, 20)
        Me.colorPicked_rand.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.colorPicked_rand.TabIndex = 28
        Me.colorPicked_rand.TabStop = False
        Me.colorPicked_rand.Tag = ""
        '
        'pickColor_rand
        '
        Me.pickColor_rand.BackColor = System.Drawing.Color.Transparent
        Me.pickColor_rand.Image = My.Resources.Resource1.colorpalette
        Me.pickColor_rand.Location = New System.Drawing.Point(70, 41)
        Me.pickColor_rand.Name = "pickColor_rand"
        Me.pickColor_rand.Size = New System.Drawing.Size(20, 20)
        Me.pickColor_rand.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pickColor_rand.TabIndex = 27
        Me.pickColor_rand.TabStop = False
        Me.pickColor_rand.Tag = ""
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.colorPicked2_text)
        Me.GroupBox6.Controls.Add(Me.pickColor2_text)
        Me.GroupBox6.Controls.Add(Me.colorPicked2_rand)
        Me.GroupBox6.Controls.Add(Me.pickColor2_rand)
        Me.GroupBox6.Controls.Add(Me.colorPicked2_shape)
        Me.GroupBox6.Controls.Add(Me.pickColor2_shape)
        Me.GroupBox6.Location = New System.Drawing.Point(7, 547)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(153, 67)
        Me.GroupBox6.TabIndex = 29
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "ColorPicker II"
        '
        'colorPicked2_text
        '
        Me.colorPicked2_text.BackColor = System.Drawing.Color.Transparent
        Me.colorPicked2_text.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorPicked2_text.ContextMenuStrip = Me.ColorPickerOptions
        Me.colorPicked2_text.Location = New System.Drawing.Point(116, 16)
        Me.colorPicked2_text.Name = "colorPicked2_text"
        Me.colorPicked2_text.Size = New System.Drawing.Size(20, 20)
        Me.colorPicked2_text.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.colorPicked2_text.TabIndex = 30
        Me.colorPicked2_text.TabStop = False
        Me.colorPicked2_text.Tag = ""
        '
        'pickColor2_text
        '
        Me.pickColor2_text.BackColor = System.Drawing.Color.Transparent
        Me.pickColor2_text.Image = My.Resources.Resource1.colorpalette
        Me.pickColor2_text.Location = New System.Drawing.Point(117, 41)
        Me.pickColor2_text.Name = "pickColor2_text"
        Me.pickColor2_text.Size = New System.Drawing.Size(20, 20)
        Me.pickColor2_text.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pickColor2_text.TabIndex = 29
        Me.pickColor2_text.TabStop = False
        Me.pickColor2_text.Tag = ""
        '
        'colorPicked2_rand
        '
        Me.colorPicked2_rand.BackColor = System.Drawing.Color.Transparent
        Me.colorPicked2_rand.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorPicked2_rand.ContextMenuStrip = Me.ColorPickerOptions
        Me.colorPicked2_rand.Location = New System.Drawing.Point(70, 16)
        Me.colorPicked2_rand.Name = "colorPicked2_rand"
        Me.colorPicked2_rand.Size = New System.Drawing.Size(20, 20)
        Me.colorPicked2_rand.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.colorPicked2_rand.TabIndex = 28
        Me.colorPicked2_rand.TabStop = False
        Me.colorPicked2_rand.Tag = ""
        '
        'pickColor2_rand
        '
        Me.pickColor2_rand.BackColor = System.Drawing.Color.Transparent
        Me.pickColor2_rand.Image = My.Resources.Resource1.colorpalette
        Me.pickColor2_rand.Location = New System.Drawing.Point(70, 41)
        Me.pickColor2_rand.Name = "pickColor2_rand"
        Me.pickColor2_rand.Size = New System.Drawing.Size(20, 20)
        Me.pickColor2_rand.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pickColor2_rand.TabIndex = 27
        Me.pickColor2_rand.TabStop = False
        Me.pickColor2_rand.Tag = ""
        '
        'colorPicked2_shape
        '
        Me.colorPicked2_shape.BackColor = System.Drawing.Color.Transparent
        Me.colorPicked2_shape.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.colorPicked2_shape.ContextMenuStrip = Me.ColorPickerOptions
        Me.colorPicked2_shape.Location = New System.Drawing.Point(18, 16)
        Me.colorPicked2_shape.Name = "colorPicked2_shape"
        Me.colorPicked2_shape.Size = New System.Drawing.Size(20, 20)
        Me.colorPicked2_shape.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.colorPicked2_shape.TabIndex = 26
        Me.colorPicked2_shape.TabStop = False
        Me.colorPicked2_shape.Tag = ""
        '
        'pickColor2_shape
        '
        Me.pickColor2_shape.BackColor = System.Drawing.Color.Transparent
        Me.pickColor2_shape.Image = My.Resources.Resource1.colorpalette
        Me.pickColor2_shape.Location = New System.Drawing.Point(18, 41)
        Me.pickColor2_shape.Name = "pickColor2_shape"
        Me.pickColor2_shape.Size = New System.Drawing.Size(20, 20)
        Me.pickColor2_shape.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pickColor2_shape.TabIndex = 26
        Me.pickColor2_shape.TabStop = False
        Me.pickColor2_shape.Tag = ""
        '
        'Pipette_fill
        '
        Me.Pipette_fill.BackColor = System.Drawing.Color.Transparent
        Me.Pipette_fill.Image = My.Resources.Resource1.pipette
        Me.Pipette_fill.Location = New System.Drawing.Point(25, 620)
        Me.Pipette_fill.Name = "Pipette_fill"
        Me.Pipette_fill.Size = New System.Drawing.Size(20, 20)
        Me.Pipette_fill.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pipette_fill.TabIndex = 32
        Me.Pipette_fill.TabStop = False
        Me.Pipette_fill.Tag = ""
        '
        'Pipette_outline
        '
        Me.Pipette_outline.BackColor = System.Drawing.Color.Transparent
        Me.Pipette_outline.Image = My.Resources.Resource1.pipette
        Me.Pipette_outline.Location = New System.Drawing.Point(77, 620)
        Me.Pipette_outline.Name = "Pipette_outline"
        Me.Pipette_outline.Size = New System.Drawing.Size(20, 20)
        Me.Pipette_outline.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pipette_outline.TabIndex = 33
        Me.Pipette_outline.TabStop = False
        Me.Pipette_outline.Tag = ""
        '
        'Pipette_Text
        '
        Me.Pipette_Text.BackColor = System.Drawing.Color.Transparent
        Me.Pipette_Text.Image = My.Resources.Resource1.pipette
        Me.Pipette_Text.Location = New System.Drawing.Point(123, 620)
        Me.Pipette_Text.Name = "Pipette_Text"
        Me.Pipette_Text.Size = New System.Drawing.Size(20, 20)
        Me.Pipette_Text.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pipette_Text.TabIndex = 34
        Me.Pipette_Text.TabStop = False
        Me.Pipette_Text.Tag = ""
        '
        'Farbfenster
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.Pipette_Text)
        Me.Controls.Add(Me.Pipette_outline)
        Me.Controls.Add(Me.Pipette_fill)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Btn_info)
        Me.Name = "Farbfenster"
        Me.Size = New System.Drawing.Size(178, 645)
        Me.Custom.ResumeLayout(False)
        Me.Custom.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.CSTM_rand10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSTM_shape10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSTM_rand9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSTM_rand8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSTM_shape9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSTM_rand7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSTM_rand6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSTM_shape8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSTM_rand5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSTM_rand4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSTM_shape7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSTM_rand3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSTM_randNO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSTM_rand2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSTM_shape6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSTM_rand1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSTM_shape5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSTM_shapeNO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSTM_shape4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSTM_shape3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSTM_shape2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CSTM_shape1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctx_hilfe.ResumeLayout(False)
        Me.Present.ResumeLayout(False)
        Me.Present.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_shape10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_shape9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_shape8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_shape7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_shape6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_shape5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_shape4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_shape3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_shape2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_shape1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.NewColors, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pres_shape_NO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_randNO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_rand10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_rand9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_rand8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_rand7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_rand6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_rand5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_rand4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_rand3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_rand2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pres_rand1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CD.ResumeLayout(False)
        Me.CD.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.CD_shape10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_shape9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_rand10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_shape8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_shape7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_shape6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_shape5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_rand9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_shape4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_shape3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_shape2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_shape1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_rand8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_randNO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_rand7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_shapeNO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_rand6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_rand5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_rand4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_rand3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_rand2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_Logo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_rand1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pickColor_shape, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.colorPicked_shape, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ColorPickerOptions.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.colorPicked_text, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pickColor_text, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.colorPicked_rand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pickColor_rand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.colorPicked2_text, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pickColor2_text, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.colorPicked2_rand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pickColor2_rand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.colorPicked2_shape, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pickColor2_shape, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pipette_fill, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pipette_outline, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pipette_Text, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
