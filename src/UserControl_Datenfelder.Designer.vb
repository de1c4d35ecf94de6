Partial Class UserControl_Datenfelder
    Inherits System.Windows.Forms.UserControl

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Excel = New System.Windows.Forms.TabPage()
        Me.Hilfe_refresh_excel = New System.Windows.Forms.Label()
        Me.Auspraegung = New System.Windows.Forms.TextBox()
        Me.Sel_color = New System.Windows.Forms.PictureBox()
        Me.btn_zuweisen = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btn_refresh_excel_data = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_Datei_aussuchen = New System.Windows.Forms.Button()
        Me.FC_Datafields = New System.Windows.Forms.ListBox()
        Me.chk_Farbe = New System.Windows.Forms.CheckBox()
        Me.PPT = New System.Windows.Forms.TabPage()
        Me.Hilfe_ppt_update = New System.Windows.Forms.Label()
        Me.Hilfe_delete = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btn_ppt_update = New System.Windows.Forms.PictureBox()
        Me.btn_ppt_change_dataset = New System.Windows.Forms.Button()
        Me.chk_Auswahl = New System.Windows.Forms.RadioButton()
        Me.txt_Dataset = New System.Windows.Forms.TextBox()
        Me.chk_folie = New System.Windows.Forms.RadioButton()
        Me.btn_delete = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FC_Datafileds_Linked = New System.Windows.Forms.ListBox()
        Me.chk_pres = New System.Windows.Forms.RadioButton()
        Me.Hilfe = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lbl_help_PPT = New System.Windows.Forms.Label()
        Me.lbl_help = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl_warnung = New System.Windows.Forms.Label()
        Me.content = New System.Windows.Forms.ListBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.lbl_quelldatei = New System.Windows.Forms.Label()
        Me.Linked_Shapes = New System.Windows.Forms.ListBox()
        Me.no_pickeLine = New System.Windows.Forms.NumericUpDown()
        Me.lbl_Datensatz = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CoBo_pickedLine_Text = New System.Windows.Forms.ComboBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Linked_Datasets = New System.Windows.Forms.ListBox()
        Me.linked_colors = New System.Windows.Forms.ListBox()
        Me.btn_Serie = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.Excel.SuspendLayout()
        CType(Me.Sel_color, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn_refresh_excel_data, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PPT.SuspendLayout()
        CType(Me.btn_ppt_update, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn_delete, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Hilfe.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.no_pickeLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.Excel)
        Me.TabControl1.Controls.Add(Me.PPT)
        Me.TabControl1.Controls.Add(Me.Hilfe)
        Me.TabControl1.Location = New System.Drawing.Point(3, 9)
        Me.TabControl1.MinimumSize = New System.Drawing.Size(165, 420)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(165, 420)
        Me.TabControl1.TabIndex = 0
        '
        'Excel
        '
        Me.Excel.Controls.Add(Me.Hilfe_refresh_excel)
        Me.Excel.Controls.Add(Me.Auspraegung)
        Me.Excel.Controls.Add(Me.Sel_color)
        Me.Excel.Controls.Add(Me.btn_zuweisen)
        Me.Excel.Controls.Add(Me.Label2)
        Me.Excel.Controls.Add(Me.btn_refresh_excel_data)
        Me.Excel.Controls.Add(Me.Label1)
        Me.Excel.Controls.Add(Me.btn_Datei_aussuchen)
        Me.Excel.Controls.Add(Me.FC_Datafields)
        Me.Excel.Controls.Add(Me.chk_Farbe)
        Me.Excel.Location = New System.Drawing.Point(4, 22)
        Me.Excel.Name = "Excel"
        Me.Excel.Padding = New System.Windows.Forms.Padding(3)
        Me.Excel.Size = New System.Drawing.Size(157, 394)
        Me.Excel.TabIndex = 0
        Me.Excel.Text = "Excel"
        Me.Excel.UseVisualStyleBackColor = True
        '
        'Hilfe_refresh_excel
        '
        Me.Hilfe_refresh_excel.AutoSize = True
        Me.Hilfe_refresh_excel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Hilfe_refresh_excel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Hilfe_refresh_excel.ForeColor = System.Drawing.Color.Black
        Me.Hilfe_refresh_excel.Location = New System.Drawing.Point(35, 307)
        Me.Hilfe_refresh_excel.MaximumSize = New System.Drawing.Size(120, 50)
        Me.Hilfe_refresh_excel.Name = "Hilfe_refresh_excel"
        Me.Hilfe_refresh_excel.Size = New System.Drawing.Size(30, 15)
        Me.Hilfe_refresh_excel.TabIndex = 8
        Me.Hilfe_refresh_excel.Text = "Hilfe"
        Me.Hilfe_refresh_excel.Visible = False
        '
        'Auspraegung
        '
        Me.Auspraegung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Auspraegung.Location = New System.Drawing.Point(6, 313)
        Me.Auspraegung.MinimumSize = New System.Drawing.Size(144, 40)
        Me.Auspraegung.Multiline = True
        Me.Auspraegung.Name = "Auspraegung"
        Me.Auspraegung.ReadOnly = True
        Me.Auspraegung.Size = New System.Drawing.Size(145, 46)
        Me.Auspraegung.TabIndex = 2
        '
        'Sel_color
        '
        Me.Sel_color.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Sel_color.Location = New System.Drawing.Point(4, 369)
        Me.Sel_color.Name = "Sel_color"
        Me.Sel_color.Size = New System.Drawing.Size(15, 15)
        Me.Sel_color.TabIndex = 11
        Me.Sel_color.TabStop = False
        '
        'btn_zuweisen
        '
        Me.btn_zuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_zuweisen.Enabled = False
        Me.btn_zuweisen.Location = New System.Drawing.Point(83, 365)
        Me.btn_zuweisen.Name = "btn_zuweisen"
        Me.btn_zuweisen.Size = New System.Drawing.Size(64, 23)
        Me.btn_zuweisen.TabIndex = 6
        Me.btn_zuweisen.Text = "Zuweisen"
        Me.btn_zuweisen.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 294)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Label2"
        '
        'btn_refresh_excel_data
        '
        Me.btn_refresh_excel_data.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_refresh_excel_data.Image = My.Resources.Resource1.refresh
        Me.btn_refresh_excel_data.Location = New System.Drawing.Point(122, 279)
        Me.btn_refresh_excel_data.Name = "btn_refresh_excel_data"
        Me.btn_refresh_excel_data.Size = New System.Drawing.Size(28, 28)
        Me.btn_refresh_excel_data.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.btn_refresh_excel_data.TabIndex = 7
        Me.btn_refresh_excel_data.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Label1"
        '
        'btn_Datei_aussuchen
        '
        Me.btn_Datei_aussuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Datei_aussuchen.Location = New System.Drawing.Point(64, 276)
        Me.btn_Datei_aussuchen.Name = "btn_Datei_aussuchen"
        Me.btn_Datei_aussuchen.Size = New System.Drawing.Size(51, 34)
        Me.btn_Datei_aussuchen.TabIndex = 9
        Me.btn_Datei_aussuchen.Text = "Datei ändern"
        Me.btn_Datei_aussuchen.UseVisualStyleBackColor = True
        '
        'FC_Datafields
        '
        Me.FC_Datafields.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FC_Datafields.ColumnWidth = 12
        Me.FC_Datafields.FormattingEnabled = True
        Me.FC_Datafields.Location = New System.Drawing.Point(6, 24)
        Me.FC_Datafields.Name = "FC_Datafields"
        Me.FC_Datafields.ScrollAlwaysVisible = True
        Me.FC_Datafields.Size = New System.Drawing.Size(145, 251)
        Me.FC_Datafields.TabIndex = 1
        '
        'chk_Farbe
        '
        Me.chk_Farbe.AutoSize = True
        Me.chk_Farbe.BackColor = System.Drawing.Color.Transparent
        Me.chk_Farbe.ForeColor = System.Drawing.Color.Black
        Me.chk_Farbe.Location = New System.Drawing.Point(25, 369)
        Me.chk_Farbe.Name = "chk_Farbe"
        Me.chk_Farbe.Size = New System.Drawing.Size(53, 17)
        Me.chk_Farbe.TabIndex = 10
        Me.chk_Farbe.Text = "Farbe"
        Me.chk_Farbe.UseVisualStyleBackColor = False
        '
        'PPT
        '
        Me.PPT.Controls.Add(Me.Hilfe_ppt_update)
        Me.PPT.Controls.Add(Me.Hilfe_delete)
        Me.PPT.Controls.Add(Me.Label7)
        Me.PPT.Controls.Add(Me.btn_ppt_update)
        Me.PPT.Controls.Add(Me.btn_ppt_change_dataset)
        Me.PPT.Controls.Add(Me.chk_Auswahl)
        Me.PPT.Controls.Add(Me.txt_Dataset)
        Me.PPT.Controls.Add(Me.chk_folie)
        Me.PPT.Controls.Add(Me.btn_delete)
        Me.PPT.Controls.Add(Me.Label3)
        Me.PPT.Controls.Add(Me.FC_Datafileds_Linked)
        Me.PPT.Controls.Add(Me.chk_pres)
        Me.PPT.Location = New System.Drawing.Point(4, 22)
        Me.PPT.Name = "PPT"
        Me.PPT.Padding = New System.Windows.Forms.Padding(3)
        Me.PPT.Size = New System.Drawing.Size(157, 394)
        Me.PPT.TabIndex = 1
        Me.PPT.Text = "PowerPoint"
        Me.PPT.UseVisualStyleBackColor = True
        '
        'Hilfe_ppt_update
        '
        Me.Hilfe_ppt_update.AutoSize = True
        Me.Hilfe_ppt_update.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Hilfe_ppt_update.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Hilfe_ppt_update.ForeColor = System.Drawing.Color.Black
        Me.Hilfe_ppt_update.Location = New System.Drawing.Point(67, 298)
        Me.Hilfe_ppt_update.MaximumSize = New System.Drawing.Size(90, 100)
        Me.Hilfe_ppt_update.Name = "Hilfe_ppt_update"
        Me.Hilfe_ppt_update.Size = New System.Drawing.Size(30, 15)
        Me.Hilfe_ppt_update.TabIndex = 21
        Me.Hilfe_ppt_update.Text = "Hilfe"
        Me.Hilfe_ppt_update.Visible = False
        '
        'Hilfe_delete
        '
        Me.Hilfe_delete.AutoSize = True
        Me.Hilfe_delete.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Hilfe_delete.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Hilfe_delete.ForeColor = System.Drawing.Color.Black
        Me.Hilfe_delete.Location = New System.Drawing.Point(67, 293)
        Me.Hilfe_delete.MaximumSize = New System.Drawing.Size(90, 100)
        Me.Hilfe_delete.Name = "Hilfe_delete"
        Me.Hilfe_delete.Size = New System.Drawing.Size(30, 15)
        Me.Hilfe_delete.TabIndex = 11
        Me.Hilfe_delete.Text = "Hilfe"
        Me.Hilfe_delete.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(4, 294)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 13)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Label7"
        '
        'btn_ppt_update
        '
        Me.btn_ppt_update.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_ppt_update.Image = My.Resources.Resource1.refresh
        Me.btn_ppt_update.Location = New System.Drawing.Point(122, 279)
        Me.btn_ppt_update.Name = "btn_ppt_update"
        Me.btn_ppt_update.Size = New System.Drawing.Size(28, 28)
        Me.btn_ppt_update.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.btn_ppt_update.TabIndex = 19
        Me.btn_ppt_update.TabStop = False
        '
        'btn_ppt_change_dataset
        '
        Me.btn_ppt_change_dataset.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_ppt_change_dataset.Location = New System.Drawing.Point(8, 346)
        Me.btn_ppt_change_dataset.Name = "btn_ppt_change_dataset"
        Me.btn_ppt_change_dataset.Size = New System.Drawing.Size(140, 23)
        Me.btn_ppt_change_dataset.TabIndex = 17
        Me.btn_ppt_change_dataset.Text = "Change"
        Me.btn_ppt_change_dataset.UseVisualStyleBackColor = True
        '
        'chk_Auswahl
        '
        Me.chk_Auswahl.AutoSize = True
        Me.chk_Auswahl.Checked = True
        Me.chk_Auswahl.Location = New System.Drawing.Point(1, 371)
        Me.chk_Auswahl.Name = "chk_Auswahl"
        Me.chk_Auswahl.Size = New System.Drawing.Size(65, 17)
        Me.chk_Auswahl.TabIndex = 16
        Me.chk_Auswahl.TabStop = True
        Me.chk_Auswahl.Text = "Auswahl"
        Me.chk_Auswahl.UseVisualStyleBackColor = True
        '
        'txt_Dataset
        '
        Me.txt_Dataset.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Dataset.Location = New System.Drawing.Point(6, 313)
        Me.txt_Dataset.MinimumSize = New System.Drawing.Size(144, 25)
        Me.txt_Dataset.Multiline = True
        Me.txt_Dataset.Name = "txt_Dataset"
        Me.txt_Dataset.ReadOnly = True
        Me.txt_Dataset.Size = New System.Drawing.Size(144, 25)
        Me.txt_Dataset.TabIndex = 15
        '
        'chk_folie
        '
        Me.chk_folie.AutoSize = True
        Me.chk_folie.Location = New System.Drawing.Point(70, 371)
        Me.chk_folie.Name = "chk_folie"
        Me.chk_folie.Size = New System.Drawing.Size(47, 17)
        Me.chk_folie.TabIndex = 14
        Me.chk_folie.Text = "Folie"
        Me.chk_folie.UseVisualStyleBackColor = True
        '
        'btn_delete
        '
        Me.btn_delete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_delete.Image = My.Resources.Resource1.wastebin
        Me.btn_delete.Location = New System.Drawing.Point(92, 279)
        Me.btn_delete.Name = "btn_delete"
        Me.btn_delete.Size = New System.Drawing.Size(19, 27)
        Me.btn_delete.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.btn_delete.TabIndex = 10
        Me.btn_delete.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Label3"
        '
        'FC_Datafileds_Linked
        '
        Me.FC_Datafileds_Linked.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FC_Datafileds_Linked.ColumnWidth = 12
        Me.FC_Datafileds_Linked.FormattingEnabled = True
        Me.FC_Datafileds_Linked.Location = New System.Drawing.Point(6, 24)
        Me.FC_Datafileds_Linked.Name = "FC_Datafileds_Linked"
        Me.FC_Datafileds_Linked.ScrollAlwaysVisible = True
        Me.FC_Datafileds_Linked.Size = New System.Drawing.Size(145, 251)
        Me.FC_Datafileds_Linked.TabIndex = 9
        '
        'chk_pres
        '
        Me.chk_pres.AutoSize = True
        Me.chk_pres.Location = New System.Drawing.Point(117, 371)
        Me.chk_pres.Name = "chk_pres"
        Me.chk_pres.Size = New System.Drawing.Size(42, 17)
        Me.chk_pres.TabIndex = 13
        Me.chk_pres.Text = "Alle"
        Me.chk_pres.UseVisualStyleBackColor = True
        '
        'Hilfe
        '
        Me.Hilfe.Controls.Add(Me.Panel1)
        Me.Hilfe.Location = New System.Drawing.Point(4, 22)
        Me.Hilfe.Name = "Hilfe"
        Me.Hilfe.Size = New System.Drawing.Size(157, 394)
        Me.Hilfe.TabIndex = 2
        Me.Hilfe.Text = "Hilfe"
        Me.Hilfe.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Info
        Me.Panel1.Controls.Add(Me.lbl_help_PPT)
        Me.Panel1.Controls.Add(Me.lbl_help)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(150, 386)
        Me.Panel1.TabIndex = 1
        '
        'lbl_help_PPT
        '
        Me.lbl_help_PPT.AutoSize = True
        Me.lbl_help_PPT.BackColor = System.Drawing.SystemColors.Info
        Me.lbl_help_PPT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_help_PPT.Location = New System.Drawing.Point(5, 203)
        Me.lbl_help_PPT.MaximumSize = New System.Drawing.Size(140, 0)
        Me.lbl_help_PPT.Name = "lbl_help_PPT"
        Me.lbl_help_PPT.Size = New System.Drawing.Size(29, 13)
        Me.lbl_help_PPT.TabIndex = 2
        Me.lbl_help_PPT.Text = "Help"
        '
        'lbl_help
        '
        Me.lbl_help.AutoSize = True
        Me.lbl_help.BackColor = System.Drawing.SystemColors.Info
        Me.lbl_help.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_help.Location = New System.Drawing.Point(5, 22)
        Me.lbl_help.MaximumSize = New System.Drawing.Size(140, 0)
        Me.lbl_help.Name = "lbl_help"
        Me.lbl_help.Size = New System.Drawing.Size(29, 13)
        Me.lbl_help.TabIndex = 0
        Me.lbl_help.Text = "Help"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 186)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "PPT"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Excel"
        '
        'lbl_warnung
        '
        Me.lbl_warnung.AutoSize = True
        Me.lbl_warnung.BackColor = System.Drawing.Color.Transparent
        Me.lbl_warnung.ForeColor = System.Drawing.Color.Red
        Me.lbl_warnung.Location = New System.Drawing.Point(9, 550)
        Me.lbl_warnung.MaximumSize = New System.Drawing.Size(120, 80)
        Me.lbl_warnung.Name = "lbl_warnung"
        Me.lbl_warnung.Size = New System.Drawing.Size(51, 13)
        Me.lbl_warnung.TabIndex = 12
        Me.lbl_warnung.Text = "Warnung"
        '
        'content
        '
        Me.content.ColumnWidth = 12
        Me.content.FormattingEnabled = True
        Me.content.Location = New System.Drawing.Point(3, 505)
        Me.content.Name = "content"
        Me.content.ScrollAlwaysVisible = True
        Me.content.Size = New System.Drawing.Size(65, 82)
        Me.content.TabIndex = 3
        Me.content.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'lbl_quelldatei
        '
        Me.lbl_quelldatei.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_quelldatei.AutoSize = True
        Me.lbl_quelldatei.Location = New System.Drawing.Point(13, 511)
        Me.lbl_quelldatei.MaximumSize = New System.Drawing.Size(144, 150)
        Me.lbl_quelldatei.MinimumSize = New System.Drawing.Size(144, 15)
        Me.lbl_quelldatei.Name = "lbl_quelldatei"
        Me.lbl_quelldatei.Size = New System.Drawing.Size(144, 15)
        Me.lbl_quelldatei.TabIndex = 10
        Me.lbl_quelldatei.Text = "Quelle"
        '
        'Linked_Shapes
        '
        Me.Linked_Shapes.ColumnWidth = 12
        Me.Linked_Shapes.FormattingEnabled = True
        Me.Linked_Shapes.Location = New System.Drawing.Point(91, 505)
        Me.Linked_Shapes.Name = "Linked_Shapes"
        Me.Linked_Shapes.ScrollAlwaysVisible = True
        Me.Linked_Shapes.Size = New System.Drawing.Size(73, 82)
        Me.Linked_Shapes.TabIndex = 11
        Me.Linked_Shapes.Visible = False
        '
        'no_pickeLine
        '
        Me.no_pickeLine.Enabled = False
        Me.no_pickeLine.Location = New System.Drawing.Point(16, 451)
        Me.no_pickeLine.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.no_pickeLine.Name = "no_pickeLine"
        Me.no_pickeLine.Size = New System.Drawing.Size(47, 20)
        Me.no_pickeLine.TabIndex = 12
        Me.no_pickeLine.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.no_pickeLine.Visible = False
        '
        'lbl_Datensatz
        '
        Me.lbl_Datensatz.AutoSize = True
        Me.lbl_Datensatz.BackColor = System.Drawing.Color.Gold
        Me.lbl_Datensatz.Location = New System.Drawing.Point(81, 454)
        Me.lbl_Datensatz.Name = "lbl_Datensatz"
        Me.lbl_Datensatz.Size = New System.Drawing.Size(55, 13)
        Me.lbl_Datensatz.TabIndex = 13
        Me.lbl_Datensatz.Text = "Datensatz"
        Me.lbl_Datensatz.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Gold
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 432)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Label6"
        '
        'CoBo_pickedLine_Text
        '
        Me.CoBo_pickedLine_Text.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoBo_pickedLine_Text.BackColor = System.Drawing.SystemColors.Window
        Me.CoBo_pickedLine_Text.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoBo_pickedLine_Text.DropDownHeight = 103
        Me.CoBo_pickedLine_Text.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoBo_pickedLine_Text.DropDownWidth = 143
        Me.CoBo_pickedLine_Text.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CoBo_pickedLine_Text.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoBo_pickedLine_Text.FormattingEnabled = True
        Me.CoBo_pickedLine_Text.IntegralHeight = False
        Me.CoBo_pickedLine_Text.Location = New System.Drawing.Point(13, 451)
        Me.CoBo_pickedLine_Text.MaxDropDownItems = 3
        Me.CoBo_pickedLine_Text.MinimumSize = New System.Drawing.Size(143, 0)
        Me.CoBo_pickedLine_Text.Name = "CoBo_pickedLine_Text"
        Me.CoBo_pickedLine_Text.Size = New System.Drawing.Size(143, 21)
        Me.CoBo_pickedLine_Text.TabIndex = 15
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Gold
        Me.PictureBox1.Location = New System.Drawing.Point(3, 431)
        Me.PictureBox1.MinimumSize = New System.Drawing.Size(161, 46)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(161, 46)
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'Linked_Datasets
        '
        Me.Linked_Datasets.ColumnWidth = 12
        Me.Linked_Datasets.FormattingEnabled = True
        Me.Linked_Datasets.Location = New System.Drawing.Point(7, 593)
        Me.Linked_Datasets.Name = "Linked_Datasets"
        Me.Linked_Datasets.ScrollAlwaysVisible = True
        Me.Linked_Datasets.Size = New System.Drawing.Size(73, 82)
        Me.Linked_Datasets.TabIndex = 17
        Me.Linked_Datasets.Visible = False
        '
        'linked_colors
        '
        Me.linked_colors.ColumnWidth = 12
        Me.linked_colors.FormattingEnabled = True
        Me.linked_colors.Location = New System.Drawing.Point(95, 593)
        Me.linked_colors.Name = "linked_colors"
        Me.linked_colors.ScrollAlwaysVisible = True
        Me.linked_colors.Size = New System.Drawing.Size(73, 82)
        Me.linked_colors.TabIndex = 18
        Me.linked_colors.Visible = False
        '
        'btn_Serie
        '
        Me.btn_Serie.Enabled = False
        Me.btn_Serie.Location = New System.Drawing.Point(3, 479)
        Me.btn_Serie.Name = "btn_Serie"
        Me.btn_Serie.Size = New System.Drawing.Size(161, 23)
        Me.btn_Serie.TabIndex = 19
        Me.btn_Serie.Text = "Serienpräsentation"
        Me.btn_Serie.UseVisualStyleBackColor = True
        '
        'UserControl_Datenfelder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lbl_quelldatei)
        Me.Controls.Add(Me.btn_Serie)
        Me.Controls.Add(Me.CoBo_pickedLine_Text)
        Me.Controls.Add(Me.linked_colors)
        Me.Controls.Add(Me.lbl_warnung)
        Me.Controls.Add(Me.Linked_Datasets)
        Me.Controls.Add(Me.lbl_Datensatz)
        Me.Controls.Add(Me.no_pickeLine)
        Me.Controls.Add(Me.Linked_Shapes)
        Me.Controls.Add(Me.content)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "UserControl_Datenfelder"
        Me.Size = New System.Drawing.Size(178, 645)
        Me.TabControl1.ResumeLayout(False)
        Me.Excel.ResumeLayout(False)
        Me.Excel.PerformLayout()
        CType(Me.Sel_color, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn_refresh_excel_data, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PPT.ResumeLayout(False)
        Me.PPT.PerformLayout()
        CType(Me.btn_ppt_update, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn_delete, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Hilfe.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.no_pickeLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
