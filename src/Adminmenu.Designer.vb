Partial Class Adminmenu
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Adminmenu))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Datei = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txt_flexibibo = New System.Windows.Forms.Label()
        Me.btn_change_lib_flex_name = New System.Windows.Forms.Button()
        Me.bibo_flex_name = New System.Windows.Forms.Label()
        Me.chk_bibo_flex = New System.Windows.Forms.CheckBox()
        Me.btn_change_lib_flex_path = New System.Windows.Forms.Button()
        Me.bibo_flex_pfad = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txt_chart = New System.Windows.Forms.Label()
        Me.chk_bibo_diagramm = New System.Windows.Forms.CheckBox()
        Me.bibo_diagr_pfad = New System.Windows.Forms.Label()
        Me.btn_change_lib_diagram_path = New System.Windows.Forms.Button()
        Me.btn_change_lib_chart_path = New System.Windows.Forms.Button()
        Me.bibo_chart_pfad = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txt_deutsch_Vorlage = New System.Windows.Forms.Label()
        Me.chk_template_engl = New System.Windows.Forms.CheckBox()
        Me.Vorlagenpfad_en = New System.Windows.Forms.Label()
        Me.btn_change_template_path_en = New System.Windows.Forms.Button()
        Me.btn_change_template_path_de = New System.Windows.Forms.Button()
        Me.Vorlagenpfad_de = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txt_Logo = New System.Windows.Forms.Label()
        Me.txt_Kunde = New System.Windows.Forms.Label()
        Me.btn_Change_Customer_Logo = New System.Windows.Forms.Button()
        Me.pic_cust_logo = New System.Windows.Forms.PictureBox()
        Me.btn_change_Cutomer_ID = New System.Windows.Forms.Button()
        Me.Label_Kunde = New System.Windows.Forms.Label()
        Me.Texttab = New System.Windows.Forms.TabPage()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.zeilenabstand_2 = New System.Windows.Forms.NumericUpDown()
        Me.zeilenabstand_3 = New System.Windows.Forms.NumericUpDown()
        Me.zeilenabstand_1 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.stdtxt_farbe = New System.Windows.Forms.PictureBox()
        Me.stdtxt_seitenrand = New System.Windows.Forms.NumericUpDown()
        Me.stdtxt_groesse = New System.Windows.Forms.NumericUpDown()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.stdtxt_Gr_anp = New System.Windows.Forms.ComboBox()
        Me.stdtxt_Ausr_ver = New System.Windows.Forms.ComboBox()
        Me.stdtxt_Ausr_hor = New System.Windows.Forms.ComboBox()
        Me.stdtxt_zeilenabstand = New System.Windows.Forms.NumericUpDown()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.Aufz2_image_show = New System.Windows.Forms.PictureBox()
        Me.Aufz2_image_check = New System.Windows.Forms.CheckBox()
        Me.Aufz2_image_change = New System.Windows.Forms.Button()
        Me.Aufz2_image_path = New System.Windows.Forms.Label()
        Me.Aufz1_image_show = New System.Windows.Forms.PictureBox()
        Me.Aufz1_image_check = New System.Windows.Forms.CheckBox()
        Me.Aufz1_image_change = New System.Windows.Forms.Button()
        Me.Aufz1_image_path = New System.Windows.Forms.Label()
        Me.change_Aufz2_zeichen = New System.Windows.Forms.TextBox()
        Me.change_Aufz1_zeichen = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Aufz2_color = New System.Windows.Forms.PictureBox()
        Me.btn_change_Aufz2_schrift = New System.Windows.Forms.Button()
        Me.lbl_schriftart_aufz2 = New System.Windows.Forms.Label()
        Me.btn_change_Aufz1_schrift = New System.Windows.Forms.Button()
        Me.lbl_schriftart_aufz1 = New System.Windows.Forms.Label()
        Me.Aufz1_color = New System.Windows.Forms.PictureBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.abstand_oben = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chk_Sub_Unterschrift_Kursiv = New System.Windows.Forms.CheckBox()
        Me.chk_Sub_Unterschrift_Fett = New System.Windows.Forms.CheckBox()
        Me.btn_change_Sub_Unterschrift_Schriftart = New System.Windows.Forms.Button()
        Me.lbl_Sub_Unterschrift_Schriftart = New System.Windows.Forms.Label()
        Me.lbl_Sub_Unterschrift_Schriftfarbe = New System.Windows.Forms.PictureBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.btn_change_std_schriftart = New System.Windows.Forms.Button()
        Me.lbl_schriftart_std = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.chk_mark_format_italic = New System.Windows.Forms.CheckBox()
        Me.chk_mark_format_underline = New System.Windows.Forms.CheckBox()
        Me.chk_mark_format_bold = New System.Windows.Forms.CheckBox()
        Me.markierColor = New System.Windows.Forms.PictureBox()
        Me.Farbe = New System.Windows.Forms.TabPage()
        Me.btn_getcolors = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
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
        Me.CD_shape10 = New System.Windows.Forms.PictureBox()
        Me.CD_shape9 = New System.Windows.Forms.PictureBox()
        Me.CD_shape8 = New System.Windows.Forms.PictureBox()
        Me.CD_shape7 = New System.Windows.Forms.PictureBox()
        Me.CD_shape6 = New System.Windows.Forms.PictureBox()
        Me.CD_shape5 = New System.Windows.Forms.PictureBox()
        Me.CD_shape4 = New System.Windows.Forms.PictureBox()
        Me.CD_shape3 = New System.Windows.Forms.PictureBox()
        Me.CD_shape2 = New System.Windows.Forms.PictureBox()
        Me.CD_shape1 = New System.Windows.Forms.PictureBox()
        Me.Anordnung = New System.Windows.Forms.TabPage()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.Dateiname_Abstand_l = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Dateiname_Abstand = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.rastergrenze_rechts = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.rastergrenze_links = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.rastergrenze = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Formen = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.stoerer_farbe = New System.Windows.Forms.PictureBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.stdform_randfarbe = New System.Windows.Forms.PictureBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.stdform_randdicke = New System.Windows.Forms.NumericUpDown()
        Me.stdform_color = New System.Windows.Forms.PictureBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.harvey_color3 = New System.Windows.Forms.PictureBox()
        Me.harvey_color2 = New System.Windows.Forms.PictureBox()
        Me.harvey_color1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.plusminus_color3_front = New System.Windows.Forms.PictureBox()
        Me.plusminus_color2_front = New System.Windows.Forms.PictureBox()
        Me.plusminus_color1_front = New System.Windows.Forms.PictureBox()
        Me.plusminus_color3 = New System.Windows.Forms.PictureBox()
        Me.plusminus_color2 = New System.Windows.Forms.PictureBox()
        Me.plusminus_color1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.number_color3_front = New System.Windows.Forms.PictureBox()
        Me.number_color2_front = New System.Windows.Forms.PictureBox()
        Me.number_color1_front = New System.Windows.Forms.PictureBox()
        Me.number_color3 = New System.Windows.Forms.PictureBox()
        Me.number_color2 = New System.Windows.Forms.PictureBox()
        Me.number_color1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.pfeil_color3_front = New System.Windows.Forms.PictureBox()
        Me.pfeil_color2_front = New System.Windows.Forms.PictureBox()
        Me.pfeil_color1_front = New System.Windows.Forms.PictureBox()
        Me.pfeil_color3 = New System.Windows.Forms.PictureBox()
        Me.pfeil_color2 = New System.Windows.Forms.PictureBox()
        Me.pfeil_color1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.status_randdicke = New System.Windows.Forms.NumericUpDown()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.status_farbe_kreuz = New System.Windows.Forms.PictureBox()
        Me.status_farbe_haken = New System.Windows.Forms.PictureBox()
        Me.status_farbe_box = New System.Windows.Forms.PictureBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.lbl_notiz_rechts = New System.Windows.Forms.Label()
        Me.lbl_notiz_unten = New System.Windows.Forms.Label()
        Me.LBL_NOTIZ_ABSTAND = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.PostIt_y = New System.Windows.Forms.NumericUpDown()
        Me.PostIt_x = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.postitColor_cstm = New System.Windows.Forms.PictureBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Stempel_fontsize = New System.Windows.Forms.NumericUpDown()
        Me.stempel_color_font = New System.Windows.Forms.PictureBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.lbl_rechts = New System.Windows.Forms.Label()
        Me.lbl_unten = New System.Windows.Forms.Label()
        Me.lbl_abstand = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Stempel_hoch = New System.Windows.Forms.NumericUpDown()
        Me.Stempel_breit = New System.Windows.Forms.NumericUpDown()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Stempel_y = New System.Windows.Forms.NumericUpDown()
        Me.Stempel_x = New System.Windows.Forms.NumericUpDown()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.stempel_color_cstm = New System.Windows.Forms.PictureBox()
        Me.Ampel = New System.Windows.Forms.TabPage()
        Me.GroupgGe = New System.Windows.Forms.GroupBox()
        Me.ampelPfad_ge_kl = New System.Windows.Forms.Label()
        Me.btn_ChangeAmpelpfad_ge_kl = New System.Windows.Forms.Button()
        Me.pic_ge_kl = New System.Windows.Forms.PictureBox()
        Me.btn_ChangeAmpelpfad_ge = New System.Windows.Forms.Button()
        Me.ampelPfad_ge = New System.Windows.Forms.Label()
        Me.pic_ge = New System.Windows.Forms.PictureBox()
        Me.pic_ge_ve = New System.Windows.Forms.PictureBox()
        Me.ampelPfad_ge_ve = New System.Windows.Forms.Label()
        Me.btn_ChangeAmpelpfad_ge_ve = New System.Windows.Forms.Button()
        Me.GroupR = New System.Windows.Forms.GroupBox()
        Me.ampelPfad_r_kl = New System.Windows.Forms.Label()
        Me.btn_ChangeAmpelpfad_r_kl = New System.Windows.Forms.Button()
        Me.pic_r_kl = New System.Windows.Forms.PictureBox()
        Me.btn_ChangeAmpelpfad_r = New System.Windows.Forms.Button()
        Me.ampelPfad_r = New System.Windows.Forms.Label()
        Me.pic_r = New System.Windows.Forms.PictureBox()
        Me.ampelPfad_r_ve = New System.Windows.Forms.Label()
        Me.btn_ChangeAmpelpfad_r_ve = New System.Windows.Forms.Button()
        Me.pic_r_ve = New System.Windows.Forms.PictureBox()
        Me.GroupGr = New System.Windows.Forms.GroupBox()
        Me.ampelPfad_gr_kl = New System.Windows.Forms.Label()
        Me.btn_ChangeAmpelpfad_gr_kl = New System.Windows.Forms.Button()
        Me.pic_gr_kl = New System.Windows.Forms.PictureBox()
        Me.btn_ChangeAmpelpfad_gr = New System.Windows.Forms.Button()
        Me.ampelPfad_gr = New System.Windows.Forms.Label()
        Me.pic_gr = New System.Windows.Forms.PictureBox()
        Me.ampelPfad_gr_ve = New System.Windows.Forms.Label()
        Me.btn_ChangeAmpelpfad_gr_ve = New System.Windows.Forms.Button()
        Me.pic_gr_ve = New System.Windows.Forms.PictureBox()
        Me.Radio_ampel_Custom = New System.Windows.Forms.RadioButton()
        Me.radio_ampel_system = New System.Windows.Forms.RadioButton()
        Me.ampel_sel = New System.Windows.Forms.PictureBox()
        Me.Links = New System.Windows.Forms.TabPage()
        Me.grpbox_Links = New System.Windows.Forms.GroupBox()
        Me.Link3 = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Link2 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Link1 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Sync = New System.Windows.Forms.TabPage()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.tbx_Syncfile_save = New System.Windows.Forms.Label()
        Me.btn_SyncSpeichern = New System.Windows.Forms.Button()
        Me.lbl_Syncfile_Save = New System.Windows.Forms.Label()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.btn_Reset = New System.Windows.Forms.Button()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.allow_reset = New System.Windows.Forms.CheckBox()
        Me.Cmb_optionsmodus = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.Datei.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pic_cust_logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Texttab.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        CType(Me.zeilenabstand_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.zeilenabstand_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.zeilenabstand_1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox17.SuspendLayout()
        CType(Me.stdtxt_farbe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stdtxt_seitenrand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stdtxt_groesse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stdtxt_zeilenabstand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox15.SuspendLayout()
        CType(Me.Aufz2_image_show, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Aufz1_image_show, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Aufz2_color, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Aufz1_color, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox14.SuspendLayout()
        CType(Me.abstand_oben, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl_Sub_Unterschrift_Schriftfarbe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.markierColor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Farbe.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.CD_shape10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_shape9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_shape8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_shape7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_shape6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_shape5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_shape4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_shape3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_shape2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CD_shape1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Anordnung.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        CType(Me.Dateiname_Abstand_l, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Dateiname_Abstand, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox16.SuspendLayout()
        CType(Me.rastergrenze_rechts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rastergrenze_links, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rastergrenze, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Formen.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.stoerer_farbe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox20.SuspendLayout()
        CType(Me.stdform_randfarbe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stdform_randdicke, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stdform_color, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        CType(Me.harvey_color3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.harvey_color2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.harvey_color1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox12.SuspendLayout()
        CType(Me.plusminus_color3_front, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.plusminus_color2_front, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.plusminus_color1_front, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.plusminus_color3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.plusminus_color2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.plusminus_color1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        CType(Me.number_color3_front, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.number_color2_front, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.number_color1_front, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.number_color3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.number_color2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.number_color1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        CType(Me.pfeil_color3_front, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pfeil_color2_front, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pfeil_color1_front, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pfeil_color3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pfeil_color2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pfeil_color1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox19.SuspendLayout()
        CType(Me.status_randdicke, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.status_farbe_kreuz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.status_farbe_haken, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.status_farbe_box, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.PostIt_y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PostIt_x, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.postitColor_cstm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox21.SuspendLayout()
        CType(Me.Stempel_fontsize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stempel_color_font, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Stempel_hoch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Stempel_breit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Stempel_y, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Stempel_x, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stempel_color_cstm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Ampel.SuspendLayout()
        Me.GroupgGe.SuspendLayout()
        CType(Me.pic_ge_kl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_ge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_ge_ve, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupR.SuspendLayout()
        CType(Me.pic_r_kl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_r, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_r_ve, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupGr.SuspendLayout()
        CType(Me.pic_gr_kl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_gr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_gr_ve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ampel_sel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Links.SuspendLayout()
        Me.grpbox_Links.SuspendLayout()
        Me.Sync.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(505, 547)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Abbrechen"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Datei)
        Me.TabControl1.Controls.Add(Me.Texttab)
        Me.TabControl1.Controls.Add(Me.Farbe)
        Me.TabControl1.Controls.Add(Me.Anordnung)
        Me.TabControl1.Controls.Add(Me.Formen)
        Me.TabControl1.Controls.Add(Me.Ampel)
        Me.TabControl1.Controls.Add(Me.Links)
        Me.TabControl1.Controls.Add(Me.Sync)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(639, 529)
        Me.TabControl1.TabIndex = 1
        '
        'Datei
        '
        Me.Datei.Controls.Add(Me.GroupBox5)
        Me.Datei.Controls.Add(Me.GroupBox3)
        Me.Datei.Controls.Add(Me.GroupBox2)
        Me.Datei.Controls.Add(Me.GroupBox1)
        Me.Datei.Location = New System.Drawing.Point(4, 22)
        Me.Datei.Name = "Datei"
        Me.Datei.Padding = New System.Windows.Forms.Padding(3)
        Me.Datei.Size = New System.Drawing.Size(631, 503)
        Me.Datei.TabIndex = 2
        Me.Datei.Text = "Datei"
        Me.Datei.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txt_flexibibo)
        Me.GroupBox5.Controls.Add(Me.btn_change_lib_flex_name)
        Me.GroupBox5.Controls.Add(Me.bibo_flex_name)
        Me.GroupBox5.Controls.Add(Me.chk_bibo_flex)
        Me.GroupBox5.Controls.Add(Me.btn_change_lib_flex_path)
        Me.GroupBox5.Controls.Add(Me.bibo_flex_pfad)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 385)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(616, 88)
        Me.GroupBox5.TabIndex = 16
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Flexible Biliothek"
        '
        'txt_flexibibo
        '
        Me.txt_flexibibo.AutoSize = True
        Me.txt_flexibibo.Location = New System.Drawing.Point(10, 64)
        Me.txt_flexibibo.Name = "txt_flexibibo"
        Me.txt_flexibibo.Size = New System.Drawing.Size(35, 13)
        Me.txt_flexibibo.TabIndex = 18
        Me.txt_flexibibo.Text = "Name"
        '
        'btn_change_lib_flex_name
        '
        Me.btn_change_lib_flex_name.Location = New System.Drawing.Point(105, 59)
        Me.btn_change_lib_flex_name.Name = "btn_change_lib_flex_name"
        Me.btn_change_lib_flex_name.Size = New System.Drawing.Size(75, 23)
        Me.btn_change_lib_flex_name.TabIndex = 21
        Me.btn_change_lib_flex_name.Text = "Ändern"
        Me.btn_change_lib_flex_name.UseVisualStyleBackColor = True
        '
        'bibo_flex_name
        '
        Me.bibo_flex_name.AutoSize = True
        Me.bibo_flex_name.Location = New System.Drawing.Point(198, 64)
        Me.bibo_flex_name.MaximumSize = New System.Drawing.Size(400, 26)
        Me.bibo_flex_name.Name = "bibo_flex_name"
        Me.bibo_flex_name.Size = New System.Drawing.Size(35, 13)
        Me.bibo_flex_name.TabIndex = 20
        Me.bibo_flex_name.Text = "Name"
        '
        'chk_bibo_flex
        '
        Me.chk_bibo_flex.AutoSize = True
        Me.chk_bibo_flex.Location = New System.Drawing.Point(13, 23)
        Me.chk_bibo_flex.Name = "chk_bibo_flex"
        Me.chk_bibo_flex.Size = New System.Drawing.Size(72, 17)
        Me.chk_bibo_flex.TabIndex = 19
        Me.chk_bibo_flex.Text = "aktivieren"
        Me.chk_bibo_flex.UseVisualStyleBackColor = True
        '
        'btn_change_lib_flex_path
        '
        Me.btn_change_lib_flex_path.Location = New System.Drawing.Point(105, 19)
        Me.btn_change_lib_flex_path.Name = "btn_change_lib_flex_path"
        Me.btn_change_lib_flex_path.Size = New System.Drawing.Size(75, 23)
        Me.btn_change_lib_flex_path.TabIndex = 15
        Me.btn_change_lib_flex_path.Text = "Ändern"
        Me.btn_change_lib_flex_path.UseVisualStyleBackColor = True
        '
        'bibo_flex_pfad
        '
        Me.bibo_flex_pfad.AutoSize = True
        Me.bibo_flex_pfad.Location = New System.Drawing.Point(198, 24)
        Me.bibo_flex_pfad.MaximumSize = New System.Drawing.Size(400, 26)
        Me.bibo_flex_pfad.Name = "bibo_flex_pfad"
        Me.bibo_flex_pfad.Size = New System.Drawing.Size(29, 13)
        Me.bibo_flex_pfad.TabIndex = 16
        Me.bibo_flex_pfad.Text = "Pfad"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txt_chart)
        Me.GroupBox3.Controls.Add(Me.chk_bibo_diagramm)
        Me.GroupBox3.Controls.Add(Me.bibo_diagr_pfad)
        Me.GroupBox3.Controls.Add(Me.btn_change_lib_diagram_path)
        Me.GroupBox3.Controls.Add(Me.btn_change_lib_chart_path)
        Me.GroupBox3.Controls.Add(Me.bibo_chart_pfad)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 248)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(619, 131)
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Bibliotheken"
        '
        'txt_chart
        '
        Me.txt_chart.AutoSize = True
        Me.txt_chart.Location = New System.Drawing.Point(10, 32)
        Me.txt_chart.Name = "txt_chart"
        Me.txt_chart.Size = New System.Drawing.Size(32, 13)
        Me.txt_chart.TabIndex = 18
        Me.txt_chart.Text = "Chart"
        '
        'chk_bibo_diagramm
        '
        Me.chk_bibo_diagramm.AutoSize = True
        Me.chk_bibo_diagramm.Location = New System.Drawing.Point(13, 68)
        Me.chk_bibo_diagramm.Name = "chk_bibo_diagramm"
        Me.chk_bibo_diagramm.Size = New System.Drawing.Size(79, 17)
        Me.chk_bibo_diagramm.TabIndex = 18
        Me.chk_bibo_diagramm.Text = "Diagramme"
        Me.chk_bibo_diagramm.UseVisualStyleBackColor = True
        '
        'bibo_diagr_pfad
        '
        Me.bibo_diagr_pfad.AutoSize = True
        Me.bibo_diagr_pfad.Location = New System.Drawing.Point(201, 69)
        Me.bibo_diagr_pfad.MaximumSize = New System.Drawing.Size(400, 26)
        Me.bibo_diagr_pfad.Name = "bibo_diagr_pfad"
        Me.bibo_diagr_pfad.Size = New System.Drawing.Size(29, 13)
        Me.bibo_diagr_pfad.TabIndex = 14
        Me.bibo_diagr_pfad.Text = "Pfad"
        '
        'btn_change_lib_diagram_path
        '
        Me.btn_change_lib_diagram_path.Location = New System.Drawing.Point(108, 64)
        Me.btn_change_lib_diagram_path.Name = "btn_change_lib_diagram_path"
        Me.btn_change_lib_diagram_path.Size = New System.Drawing.Size(75, 23)
        Me.btn_change_lib_diagram_path.TabIndex = 11
        Me.btn_change_lib_diagram_path.Text = "Ändern"
        Me.btn_change_lib_diagram_path.UseVisualStyleBackColor = True
        '
        'btn_change_lib_chart_path
        '
        Me.btn_change_lib_chart_path.Location = New System.Drawing.Point(108, 27)
        Me.btn_change_lib_chart_path.Name = "btn_change_lib_chart_path"
        Me.btn_change_lib_chart_path.Size = New System.Drawing.Size(75, 23)
        Me.btn_change_lib_chart_path.TabIndex = 9
        Me.btn_change_lib_chart_path.Text = "Ändern"
        Me.btn_change_lib_chart_path.UseVisualStyleBackColor = True
        '
        'bibo_chart_pfad
        '
        Me.bibo_chart_pfad.AutoSize = True
        Me.bibo_chart_pfad.Location = New System.Drawing.Point(201, 32)
        Me.bibo_chart_pfad.MaximumSize = New System.Drawing.Size(400, 26)
        Me.bibo_chart_pfad.Name = "bibo_chart_pfad"
        Me.bibo_chart_pfad.Size = New System.Drawing.Size(29, 13)
        Me.bibo_chart_pfad.TabIndex = 8
        Me.bibo_chart_pfad.Text = "Pfad"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txt_deutsch_Vorlage)
        Me.GroupBox2.Controls.Add(Me.chk_template_engl)
        Me.GroupBox2.Controls.Add(Me.Vorlagenpfad_en)
        Me.GroupBox2.Controls.Add(Me.btn_change_template_path_en)
        Me.GroupBox2.Controls.Add(Me.btn_change_template_path_de)
        Me.GroupBox2.Controls.Add(Me.Vorlagenpfad_de)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 140)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(619, 102)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Vorlagen"
        '
        'txt_deutsch_Vorlage
        '
        Me.txt_deutsch_Vorlage.AutoSize = True
        Me.txt_deutsch_Vorlage.Location = New System.Drawing.Point(10, 24)
        Me.txt_deutsch_Vorlage.Name = "txt_deutsch_Vorlage"
        Me.txt_deutsch_Vorlage.Size = New System.Drawing.Size(47, 13)
        Me.txt_deutsch_Vorlage.TabIndex = 17
        Me.txt_deutsch_Vorlage.Text = "Deutsch"
        '
        'chk_template_engl
        '
        Me.chk_template_engl.AutoSize = True
        Me.chk_template_engl.Location = New System.Drawing.Point(13, 66)
        Me.chk_template_engl.Name = "chk_template_engl"
        Me.chk_template_engl.Size = New System.Drawing.Size(66, 17)
        Me.chk_template_engl.TabIndex = 16
        Me.chk_template_engl.Text = "Englisch"
        Me.chk_template_engl.UseVisualStyleBackColor = True
        '
        'Vorlagenpfad_en
        '
        Me.Vorlagenpfad_en.AutoSize = True
        Me.Vorlagenpfad_en.Location = New System.Drawing.Point(198, 66)
        Me.Vorlagenpfad_en.MaximumSize = New System.Drawing.Size(400, 26)
        Me.Vorlagenpfad_en.Name = "Vorlagenpfad_en"
        Me.Vorlagenpfad_en.Size = New System.Drawing.Size(29, 13)
        Me.Vorlagenpfad_en.TabIndex = 14
        Me.Vorlagenpfad_en.Text = "Pfad"
        Me.Vorlagenpfad_en.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btn_change_template_path_en
        '
        Me.btn_change_template_path_en.Location = New System.Drawing.Point(105, 63)
        Me.btn_change_template_path_en.Name = "btn_change_template_path_en"
        Me.btn_change_template_path_en.Size = New System.Drawing.Size(75, 23)
        Me.btn_change_template_path_en.TabIndex = 11
        Me.btn_change_template_path_en.Text = "Ändern"
        Me.btn_change_template_path_en.UseVisualStyleBackColor = True
        '
        'btn_change_template_path_de
        '
        Me.btn_change_template_path_de.Location = New System.Drawing.Point(105, 20)
        Me.btn_change_template_path_de.Name = "btn_change_template_path_de"
        Me.btn_change_template_path_de.Size = New System.Drawing.Size(75, 23)
        Me.btn_change_template_path_de.TabIndex = 9
        Me.btn_change_template_path_de.Text = "Ändern"
        Me.btn_change_template_path_de.UseVisualStyleBackColor = True
        '
        'Vorlagenpfad_de
        '
        Me.Vorlagenpfad_de.AutoSize = True
        Me.Vorlagenpfad_de.Location = New System.Drawing.Point(198, 22)
        Me.Vorlagenpfad_de.MaximumSize = New System.Drawing.Size(400, 26)
        Me.Vorlagenpfad_de.Name = "Vorlagenpfad_de"
        Me.Vorlagenpfad_de.Size = New System.Drawing.Size(29, 13)
        Me.Vorlagenpfad_de.TabIndex = 8
        Me.Vorlagenpfad_de.Text = "Pfad"
        Me.Vorlagenpfad_de.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txt_Logo)
        Me.GroupBox1.Controls.Add(Me.txt_Kunde)
        Me.GroupBox1.Controls.Add(Me.btn_Change_Customer_Logo)
        Me.GroupBox1.Controls.Add(Me.pic_cust_logo)
        Me.GroupBox1.Controls.Add(Me.btn_change_Cutomer_ID)
        Me.GroupBox1.Controls.Add(Me.Label_Kunde)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(619, 120)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Firmendaten"
        '
        'txt_Logo
        '
        Me.txt_Logo.AutoSize = True
        Me.txt_Logo.Location = New System.Drawing.Point(7, 77)
        Me.txt_Logo.Name = "txt_Logo"
        Me.txt_Logo.Size = New System.Drawing.Size(31, 13)
        Me.txt_Logo.TabIndex = 14
        Me.txt_Logo.Text = "Logo"
        '
        'txt_Kunde
        '
        Me.txt_Kunde.AutoSize = True
        Me.txt_Kunde.Location = New System.Drawing.Point(7, 29)
        Me.txt_Kunde.Name = "txt_Kunde"
        Me.txt_Kunde.Size = New System.Drawing.Size(66, 13)
        Me.txt_Kunde.TabIndex = 13
        Me.txt_Kunde.Text = "Firmenkürzel"
        '
        'btn_Change_Customer_Logo
        '
        Me.btn_Change_Customer_Logo.Location = New System.Drawing.Point(105, 72)
        Me.btn_Change_Customer_Logo.Name = "btn_Change_Customer_Logo"
        Me.btn_Change_Customer_Logo.Size = New System.Drawing.Size(75, 23)
        Me.btn_Change_Customer_Logo.TabIndex = 11
        Me.btn_Change_Customer_Logo.Text = "Ändern"
        Me.btn_Change_Customer_Logo.UseVisualStyleBackColor = True
        '
        'pic_cust_logo
        '
        Me.pic_cust_logo.Location = New System.Drawing.Point(201, 72)
        Me.pic_cust_logo.Name = "pic_cust_logo"
        Me.pic_cust_logo.Size = New System.Drawing.Size(54, 21)
        Me.pic_cust_logo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_cust_logo.TabIndex = 12
        Me.pic_cust_logo.TabStop = False
        '
        'btn_change_Cutomer_ID
        '
        Me.btn_change_Cutomer_ID.Location = New System.Drawing.Point(105, 25)
        Me.btn_change_Cutomer_ID.Name = "btn_change_Cutomer_ID"
        Me.btn_change_Cutomer_ID.Size = New System.Drawing.Size(75, 23)
        Me.btn_change_Cutomer_ID.TabIndex = 9
        Me.btn_change_Cutomer_ID.Text = "Ändern"
        Me.btn_change_Cutomer_ID.UseVisualStyleBackColor = True
        '
        'Label_Kunde
        '
        Me.Label_Kunde.AutoSize = True
        Me.Label_Kunde.Location = New System.Drawing.Point(198, 30)
        Me.Label_Kunde.Name = "Label_Kunde"
        Me.Label_Kunde.Size = New System.Drawing.Size(18, 13)
        Me.Label_Kunde.TabIndex = 8
        Me.Label_Kunde.Text = "ID"
        '
        'Texttab
        '
        Me.Texttab.Controls.Add(Me.GroupBox18)
        Me.Texttab.Controls.Add(Me.GroupBox17)
        Me.Texttab.Controls.Add(Me.GroupBox15)
        Me.Texttab.Controls.Add(Me.GroupBox14)
        Me.Texttab.Controls.Add(Me.GroupBox9)
        Me.Texttab.Controls.Add(Me.GroupBox6)
        Me.Texttab.Location = New System.Drawing.Point(4, 22)
        Me.Texttab.Name = "Texttab"
        Me.Texttab.Size = New System.Drawing.Size(631, 503)
        Me.Texttab.TabIndex = 5
        Me.Texttab.Text = "Text"
        Me.Texttab.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.Label20)
        Me.GroupBox18.Controls.Add(Me.Label19)
        Me.GroupBox18.Controls.Add(Me.Label18)
        Me.GroupBox18.Controls.Add(Me.zeilenabstand_2)
        Me.GroupBox18.Controls.Add(Me.zeilenabstand_3)
        Me.GroupBox18.Controls.Add(Me.zeilenabstand_1)
        Me.GroupBox18.Location = New System.Drawing.Point(398, 317)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(230, 183)
        Me.GroupBox18.TabIndex = 27
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Zeilenabstandsoptionen"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(12, 92)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(47, 13)
        Me.Label20.TabIndex = 41
        Me.Label20.Text = "Option 3"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(11, 61)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(47, 13)
        Me.Label19.TabIndex = 40
        Me.Label19.Text = "Option 2"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(11, 29)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(47, 13)
        Me.Label18.TabIndex = 37
        Me.Label18.Text = "Option 1"
        '
        'zeilenabstand_2
        '
        Me.zeilenabstand_2.DecimalPlaces = 1
        Me.zeilenabstand_2.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.zeilenabstand_2.Location = New System.Drawing.Point(64, 59)
        Me.zeilenabstand_2.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.zeilenabstand_2.Name = "zeilenabstand_2"
        Me.zeilenabstand_2.Size = New System.Drawing.Size(44, 20)
        Me.zeilenabstand_2.TabIndex = 39
        '
        'zeilenabstand_3
        '
        Me.zeilenabstand_3.DecimalPlaces = 1
        Me.zeilenabstand_3.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.zeilenabstand_3.Location = New System.Drawing.Point(65, 90)
        Me.zeilenabstand_3.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.zeilenabstand_3.Name = "zeilenabstand_3"
        Me.zeilenabstand_3.Size = New System.Drawing.Size(44, 20)
        Me.zeilenabstand_3.TabIndex = 38
        '
        'zeilenabstand_1
        '
        Me.zeilenabstand_1.DecimalPlaces = 1
        Me.zeilenabstand_1.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.zeilenabstand_1.Location = New System.Drawing.Point(64, 27)
        Me.zeilenabstand_1.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.zeilenabstand_1.Name = "zeilenabstand_1"
        Me.zeilenabstand_1.Size = New System.Drawing.Size(44, 20)
        Me.zeilenabstand_1.TabIndex = 37
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Label52)
        Me.GroupBox17.Controls.Add(Me.stdtxt_farbe)
        Me.GroupBox17.Controls.Add(Me.stdtxt_seitenrand)
        Me.GroupBox17.Controls.Add(Me.stdtxt_groesse)
        Me.GroupBox17.Controls.Add(Me.Label49)
        Me.GroupBox17.Controls.Add(Me.Label50)
        Me.GroupBox17.Controls.Add(Me.stdtxt_Gr_anp)
        Me.GroupBox17.Controls.Add(Me.stdtxt_Ausr_ver)
        Me.GroupBox17.Controls.Add(Me.stdtxt_Ausr_hor)
        Me.GroupBox17.Controls.Add(Me.stdtxt_zeilenabstand)
        Me.GroupBox17.Controls.Add(Me.Label37)
        Me.GroupBox17.Controls.Add(Me.Label36)
        Me.GroupBox17.Controls.Add(Me.Label35)
        Me.GroupBox17.Controls.Add(Me.Label17)
        Me.GroupBox17.Location = New System.Drawing.Point(398, 14)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(230, 288)
        Me.GroupBox17.TabIndex = 25
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Standardtextfeld"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(6, 250)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(61, 13)
        Me.Label52.TabIndex = 47
        Me.Label52.Text = "Schriftfarbe"
        '
        'stdtxt_farbe
        '
        Me.stdtxt_farbe.BackColor = System.Drawing.Color.Black
        Me.stdtxt_farbe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.stdtxt_farbe.Location = New System.Drawing.Point(204, 246)
        Me.stdtxt_farbe.Name = "stdtxt_farbe"
        Me.stdtxt_farbe.Size = New System.Drawing.Size(20, 20)
        Me.stdtxt_farbe.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.stdtxt_farbe.TabIndex = 46
        Me.stdtxt_farbe.TabStop = False
        Me.stdtxt_farbe.Tag = ""
        '
        'stdtxt_seitenrand
        '
        Me.stdtxt_seitenrand.DecimalPlaces = 1
        Me.stdtxt_seitenrand.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.stdtxt_seitenrand.Location = New System.Drawing.Point(180, 98)
        Me.stdtxt_seitenrand.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.stdtxt_seitenrand.Name = "stdtxt_seitenrand"
        Me.stdtxt_seitenrand.Size = New System.Drawing.Size(44, 20)
        Me.stdtxt_seitenrand.TabIndex = 45
        '
        'stdtxt_groesse
        '
        Me.stdtxt_groesse.Location = New System.Drawing.Point(180, 25)
        Me.stdtxt_groesse.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.stdtxt_groesse.Minimum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.stdtxt_groesse.Name = "stdtxt_groesse"
        Me.stdtxt_groesse.Size = New System.Drawing.Size(44, 20)
        Me.stdtxt_groesse.TabIndex = 43
        Me.stdtxt_groesse.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(6, 30)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(55, 13)
        Me.Label49.TabIndex = 42
        Me.Label49.Text = "Textgröße"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(6, 103)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(94, 13)
        Me.Label50.TabIndex = 44
        Me.Label50.Text = "Innerer Seitenrand"
        '
        'stdtxt_Gr_anp
        '
        Me.stdtxt_Gr_anp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.stdtxt_Gr_anp.FormattingEnabled = True
        Me.stdtxt_Gr_anp.Items.AddRange(New Object() {"Keine", "Text verkleinern", "Textfeld vergrößern"})
        Me.stdtxt_Gr_anp.Location = New System.Drawing.Point(109, 206)
        Me.stdtxt_Gr_anp.Name = "stdtxt_Gr_anp"
        Me.stdtxt_Gr_anp.Size = New System.Drawing.Size(115, 21)
        Me.stdtxt_Gr_anp.TabIndex = 41
        '
        'stdtxt_Ausr_ver
        '
        Me.stdtxt_Ausr_ver.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.stdtxt_Ausr_ver.FormattingEnabled = True
        Me.stdtxt_Ausr_ver.Items.AddRange(New Object() {"Oben", "Mitte", "Unten"})
        Me.stdtxt_Ausr_ver.Location = New System.Drawing.Point(109, 175)
        Me.stdtxt_Ausr_ver.Name = "stdtxt_Ausr_ver"
        Me.stdtxt_Ausr_ver.Size = New System.Drawing.Size(115, 21)
        Me.stdtxt_Ausr_ver.TabIndex = 40
        '
        'stdtxt_Ausr_hor
        '
        Me.stdtxt_Ausr_hor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.stdtxt_Ausr_hor.FormattingEnabled = True
        Me.stdtxt_Ausr_hor.Items.AddRange(New Object() {"Links", "Rechts", "Zentriert"})
        Me.stdtxt_Ausr_hor.Location = New System.Drawing.Point(109, 140)
        Me.stdtxt_Ausr_hor.Name = "stdtxt_Ausr_hor"
        Me.stdtxt_Ausr_hor.Size = New System.Drawing.Size(115, 21)
        Me.stdtxt_Ausr_hor.TabIndex = 39
        '
        'stdtxt_zeilenabstand
        '
        Me.stdtxt_zeilenabstand.DecimalPlaces = 1
        Me.stdtxt_zeilenabstand.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.stdtxt_zeilenabstand.Location = New System.Drawing.Point(180, 60)
        Me.stdtxt_zeilenabstand.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.stdtxt_zeilenabstand.Name = "stdtxt_zeilenabstand"
        Me.stdtxt_zeilenabstand.Size = New System.Drawing.Size(44, 20)
        Me.stdtxt_zeilenabstand.TabIndex = 38
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(6, 178)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(84, 13)
        Me.Label37.TabIndex = 25
        Me.Label37.Text = "Ausrichtung ver."
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(6, 209)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(99, 13)
        Me.Label36.TabIndex = 24
        Me.Label36.Text = "Größenanpasssung"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(6, 65)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(74, 13)
        Me.Label35.TabIndex = 23
        Me.Label35.Text = "Zeilenabstand"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 143)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(84, 13)
        Me.Label17.TabIndex = 22
        Me.Label17.Text = "Ausrichtung hor."
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.Aufz2_image_show)
        Me.GroupBox15.Controls.Add(Me.Aufz2_image_check)
        Me.GroupBox15.Controls.Add(Me.Aufz2_image_change)
        Me.GroupBox15.Controls.Add(Me.Aufz2_image_path)
        Me.GroupBox15.Controls.Add(Me.Aufz1_image_show)
        Me.GroupBox15.Controls.Add(Me.Aufz1_image_check)
        Me.GroupBox15.Controls.Add(Me.Aufz1_image_change)
        Me.GroupBox15.Controls.Add(Me.Aufz1_image_path)
        Me.GroupBox15.Controls.Add(Me.change_Aufz2_zeichen)
        Me.GroupBox15.Controls.Add(Me.change_Aufz1_zeichen)
        Me.GroupBox15.Controls.Add(Me.Label13)
        Me.GroupBox15.Controls.Add(Me.Label12)
        Me.GroupBox15.Controls.Add(Me.Aufz2_color)
        Me.GroupBox15.Controls.Add(Me.btn_change_Aufz2_schrift)
        Me.GroupBox15.Controls.Add(Me.lbl_schriftart_aufz2)
        Me.GroupBox15.Controls.Add(Me.btn_change_Aufz1_schrift)
        Me.GroupBox15.Controls.Add(Me.lbl_schriftart_aufz1)
        Me.GroupBox15.Controls.Add(Me.Aufz1_color)
        Me.GroupBox15.Location = New System.Drawing.Point(6, 264)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(386, 236)
        Me.GroupBox15.TabIndex = 26
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Aufzählungszeichen"
        '
        'Aufz2_image_show
        '
        Me.Aufz2_image_show.BackColor = System.Drawing.Color.Transparent
        Me.Aufz2_image_show.Location = New System.Drawing.Point(202, 157)
        Me.Aufz2_image_show.Name = "Aufz2_image_show"
        Me.Aufz2_image_show.Size = New System.Drawing.Size(20, 20)
        Me.Aufz2_image_show.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Aufz2_image_show.TabIndex = 43
        Me.Aufz2_image_show.TabStop = False
        Me.Aufz2_image_show.Tag = ""
        '
        'Aufz2_image_check
        '
        Me.Aufz2_image_check.AutoSize = True
        Me.Aufz2_image_check.Location = New System.Drawing.Point(201, 130)
        Me.Aufz2_image_check.Name = "Aufz2_image_check"
        Me.Aufz2_image_check.Size = New System.Drawing.Size(15, 14)
        Me.Aufz2_image_check.TabIndex = 42
        Me.Aufz2_image_check.UseVisualStyleBackColor = True
        '
        'Aufz2_image_change
        '
        Me.Aufz2_image_change.Location = New System.Drawing.Point(222, 125)
        Me.Aufz2_image_change.Name = "Aufz2_image_change"
        Me.Aufz2_image_change.Size = New System.Drawing.Size(75, 23)
        Me.Aufz2_image_change.TabIndex = 41
        Me.Aufz2_image_change.Text = "Bild"
        Me.Aufz2_image_change.UseVisualStyleBackColor = True
        '
        'Aufz2_image_path
        '
        Me.Aufz2_image_path.AutoSize = True
        Me.Aufz2_image_path.Location = New System.Drawing.Point(228, 161)
        Me.Aufz2_image_path.MaximumSize = New System.Drawing.Size(155, 65)
        Me.Aufz2_image_path.Name = "Aufz2_image_path"
        Me.Aufz2_image_path.Size = New System.Drawing.Size(29, 13)
        Me.Aufz2_image_path.TabIndex = 40
        Me.Aufz2_image_path.Text = "Pfad"
        '
        'Aufz1_image_show
        '
        Me.Aufz1_image_show.BackColor = System.Drawing.Color.Transparent
        Me.Aufz1_image_show.Location = New System.Drawing.Point(7, 157)
        Me.Aufz1_image_show.Name = "Aufz1_image_show"
        Me.Aufz1_image_show.Size = New System.Drawing.Size(20, 20)
        Me.Aufz1_image_show.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Aufz1_image_show.TabIndex = 39
        Me.Aufz1_image_show.TabStop = False
        Me.Aufz1_image_show.Tag = ""
        '
        'Aufz1_image_check
        '
        Me.Aufz1_image_check.AutoSize = True
        Me.Aufz1_image_check.Location = New System.Drawing.Point(6, 130)
        Me.Aufz1_image_check.Name = "Aufz1_image_check"
        Me.Aufz1_image_check.Size = New System.Drawing.Size(15, 14)
        Me.Aufz1_image_check.TabIndex = 38
        Me.Aufz1_image_check.UseVisualStyleBackColor = True
        '
        'Aufz1_image_change
        '
        Me.Aufz1_image_change.Location = New System.Drawing.Point(27, 125)
        Me.Aufz1_image_change.Name = "Aufz1_image_change"
        Me.Aufz1_image_change.Size = New System.Drawing.Size(75, 23)
        Me.Aufz1_image_change.TabIndex = 37
        Me.Aufz1_image_change.Text = "Bild"
        Me.Aufz1_image_change.UseVisualStyleBackColor = True
        '
        'Aufz1_image_path
        '
        Me.Aufz1_image_path.AutoSize = True
        Me.Aufz1_image_path.Location = New System.Drawing.Point(33, 161)
        Me.Aufz1_image_path.MaximumSize = New System.Drawing.Size(155, 65)
        Me.Aufz1_image_path.Name = "Aufz1_image_path"
        Me.Aufz1_image_path.Size = New System.Drawing.Size(29, 13)
        Me.Aufz1_image_path.TabIndex = 36
        Me.Aufz1_image_path.Text = "Pfad"
        '
        'change_Aufz2_zeichen
        '
        Me.change_Aufz2_zeichen.Location = New System.Drawing.Point(301, 89)
        Me.change_Aufz2_zeichen.MaxLength = 1
        Me.change_Aufz2_zeichen.Name = "change_Aufz2_zeichen"
        Me.change_Aufz2_zeichen.Size = New System.Drawing.Size(15, 20)
        Me.change_Aufz2_zeichen.TabIndex = 35
        '
        'change_Aufz1_zeichen
        '
        Me.change_Aufz1_zeichen.Location = New System.Drawing.Point(111, 90)
        Me.change_Aufz1_zeichen.MaxLength = 1
        Me.change_Aufz1_zeichen.Name = "change_Aufz1_zeichen"
        Me.change_Aufz1_zeichen.Size = New System.Drawing.Size(15, 20)
        Me.change_Aufz1_zeichen.TabIndex = 34
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(197, 25)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(48, 13)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "Sublevel"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(58, 13)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "Hauptlevel"
        '
        'Aufz2_color
        '
        Me.Aufz2_color.BackColor = System.Drawing.Color.Maroon
        Me.Aufz2_color.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Aufz2_color.Location = New System.Drawing.Point(200, 89)
        Me.Aufz2_color.Name = "Aufz2_color"
        Me.Aufz2_color.Size = New System.Drawing.Size(20, 20)
        Me.Aufz2_color.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Aufz2_color.TabIndex = 31
        Me.Aufz2_color.TabStop = False
        Me.Aufz2_color.Tag = ""
        '
        'btn_change_Aufz2_schrift
        '
        Me.btn_change_Aufz2_schrift.Location = New System.Drawing.Point(200, 49)
        Me.btn_change_Aufz2_schrift.Name = "btn_change_Aufz2_schrift"
        Me.btn_change_Aufz2_schrift.Size = New System.Drawing.Size(78, 23)
        Me.btn_change_Aufz2_schrift.TabIndex = 29
        Me.btn_change_Aufz2_schrift.Text = "Ändern"
        Me.btn_change_Aufz2_schrift.UseVisualStyleBackColor = True
        '
        'lbl_schriftart_aufz2
        '
        Me.lbl_schriftart_aufz2.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_schriftart_aufz2.Location = New System.Drawing.Point(298, 53)
        Me.lbl_schriftart_aufz2.Name = "lbl_schriftart_aufz2"
        Me.lbl_schriftart_aufz2.Size = New System.Drawing.Size(59, 15)
        Me.lbl_schriftart_aufz2.TabIndex = 30
        Me.lbl_schriftart_aufz2.Text = "Schriftart"
        '
        'btn_change_Aufz1_schrift
        '
        Me.btn_change_Aufz1_schrift.Location = New System.Drawing.Point(6, 49)
        Me.btn_change_Aufz1_schrift.Name = "btn_change_Aufz1_schrift"
        Me.btn_change_Aufz1_schrift.Size = New System.Drawing.Size(78, 23)
        Me.btn_change_Aufz1_schrift.TabIndex = 27
        Me.btn_change_Aufz1_schrift.Text = "Ändern"
        Me.btn_change_Aufz1_schrift.UseVisualStyleBackColor = True
        '
        'lbl_schriftart_aufz1
        '
        Me.lbl_schriftart_aufz1.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_schriftart_aufz1.Location = New System.Drawing.Point(108, 53)
        Me.lbl_schriftart_aufz1.Name = "lbl_schriftart_aufz1"
        Me.lbl_schriftart_aufz1.Size = New System.Drawing.Size(59, 15)
        Me.lbl_schriftart_aufz1.TabIndex = 28
        Me.lbl_schriftart_aufz1.Text = "Schriftart"
        '
        'Aufz1_color
        '
        Me.Aufz1_color.BackColor = System.Drawing.Color.Maroon
        Me.Aufz1_color.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Aufz1_color.Location = New System.Drawing.Point(9, 90)
        Me.Aufz1_color.Name = "Aufz1_color"
        Me.Aufz1_color.Size = New System.Drawing.Size(20, 20)
        Me.Aufz1_color.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.Aufz1_color.TabIndex = 25
        Me.Aufz1_color.TabStop = False
        Me.Aufz1_color.Tag = ""
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.abstand_oben)
        Me.GroupBox14.Controls.Add(Me.Label14)
        Me.GroupBox14.Controls.Add(Me.chk_Sub_Unterschrift_Kursiv)
        Me.GroupBox14.Controls.Add(Me.chk_Sub_Unterschrift_Fett)
        Me.GroupBox14.Controls.Add(Me.btn_change_Sub_Unterschrift_Schriftart)
        Me.GroupBox14.Controls.Add(Me.lbl_Sub_Unterschrift_Schriftart)
        Me.GroupBox14.Controls.Add(Me.lbl_Sub_Unterschrift_Schriftfarbe)
        Me.GroupBox14.Location = New System.Drawing.Point(6, 82)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(386, 101)
        Me.GroupBox14.TabIndex = 25
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Sub-Titel"
        '
        'abstand_oben
        '
        Me.abstand_oben.Location = New System.Drawing.Point(313, 64)
        Me.abstand_oben.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.abstand_oben.Name = "abstand_oben"
        Me.abstand_oben.Size = New System.Drawing.Size(44, 20)
        Me.abstand_oben.TabIndex = 36
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(188, 68)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(108, 13)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "Abstand oberer Rand"
        '
        'chk_Sub_Unterschrift_Kursiv
        '
        Me.chk_Sub_Unterschrift_Kursiv.AutoSize = True
        Me.chk_Sub_Unterschrift_Kursiv.Location = New System.Drawing.Point(90, 67)
        Me.chk_Sub_Unterschrift_Kursiv.Name = "chk_Sub_Unterschrift_Kursiv"
        Me.chk_Sub_Unterschrift_Kursiv.Size = New System.Drawing.Size(55, 17)
        Me.chk_Sub_Unterschrift_Kursiv.TabIndex = 29
        Me.chk_Sub_Unterschrift_Kursiv.Text = "Kursiv"
        Me.chk_Sub_Unterschrift_Kursiv.UseVisualStyleBackColor = True
        '
        'chk_Sub_Unterschrift_Fett
        '
        Me.chk_Sub_Unterschrift_Fett.AutoSize = True
        Me.chk_Sub_Unterschrift_Fett.Location = New System.Drawing.Point(40, 67)
        Me.chk_Sub_Unterschrift_Fett.Name = "chk_Sub_Unterschrift_Fett"
        Me.chk_Sub_Unterschrift_Fett.Size = New System.Drawing.Size(44, 17)
        Me.chk_Sub_Unterschrift_Fett.TabIndex = 28
        Me.chk_Sub_Unterschrift_Fett.Text = "Fett"
        Me.chk_Sub_Unterschrift_Fett.UseVisualStyleBackColor = True
        '
        'btn_change_Sub_Unterschrift_Schriftart
        '
        Me.btn_change_Sub_Unterschrift_Schriftart.Location = New System.Drawing.Point(6, 25)
        Me.btn_change_Sub_Unterschrift_Schriftart.Name = "btn_change_Sub_Unterschrift_Schriftart"
        Me.btn_change_Sub_Unterschrift_Schriftart.Size = New System.Drawing.Size(78, 23)
        Me.btn_change_Sub_Unterschrift_Schriftart.TabIndex = 26
        Me.btn_change_Sub_Unterschrift_Schriftart.Text = "Ändern"
        Me.btn_change_Sub_Unterschrift_Schriftart.UseVisualStyleBackColor = True
        '
        'lbl_Sub_Unterschrift_Schriftart
        '
        Me.lbl_Sub_Unterschrift_Schriftart.Location = New System.Drawing.Point(113, 25)
        Me.lbl_Sub_Unterschrift_Schriftart.Name = "lbl_Sub_Unterschrift_Schriftart"
        Me.lbl_Sub_Unterschrift_Schriftart.Size = New System.Drawing.Size(267, 36)
        Me.lbl_Sub_Unterschrift_Schriftart.TabIndex = 27
        Me.lbl_Sub_Unterschrift_Schriftart.Text = "Schriftart"
        '
        'lbl_Sub_Unterschrift_Schriftfarbe
        '
        Me.lbl_Sub_Unterschrift_Schriftfarbe.BackColor = System.Drawing.Color.Black
        Me.lbl_Sub_Unterschrift_Schriftfarbe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Sub_Unterschrift_Schriftfarbe.Location = New System.Drawing.Point(6, 65)
        Me.lbl_Sub_Unterschrift_Schriftfarbe.Name = "lbl_Sub_Unterschrift_Schriftfarbe"
        Me.lbl_Sub_Unterschrift_Schriftfarbe.Size = New System.Drawing.Size(20, 20)
        Me.lbl_Sub_Unterschrift_Schriftfarbe.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.lbl_Sub_Unterschrift_Schriftfarbe.TabIndex = 7
        Me.lbl_Sub_Unterschrift_Schriftfarbe.TabStop = False
        Me.lbl_Sub_Unterschrift_Schriftfarbe.Tag = ""
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.btn_change_std_schriftart)
        Me.GroupBox9.Controls.Add(Me.lbl_schriftart_std)
        Me.GroupBox9.Location = New System.Drawing.Point(6, 14)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(386, 62)
        Me.GroupBox9.TabIndex = 24
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Standardschrift"
        '
        'btn_change_std_schriftart
        '
        Me.btn_change_std_schriftart.Location = New System.Drawing.Point(6, 25)
        Me.btn_change_std_schriftart.Name = "btn_change_std_schriftart"
        Me.btn_change_std_schriftart.Size = New System.Drawing.Size(78, 23)
        Me.btn_change_std_schriftart.TabIndex = 21
        Me.btn_change_std_schriftart.Text = "Ändern"
        Me.btn_change_std_schriftart.UseVisualStyleBackColor = True
        '
        'lbl_schriftart_std
        '
        Me.lbl_schriftart_std.Location = New System.Drawing.Point(113, 25)
        Me.lbl_schriftart_std.Name = "lbl_schriftart_std"
        Me.lbl_schriftart_std.Size = New System.Drawing.Size(257, 34)
        Me.lbl_schriftart_std.TabIndex = 22
        Me.lbl_schriftart_std.Text = "Schriftart"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.chk_mark_format_italic)
        Me.GroupBox6.Controls.Add(Me.chk_mark_format_underline)
        Me.GroupBox6.Controls.Add(Me.chk_mark_format_bold)
        Me.GroupBox6.Controls.Add(Me.markierColor)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 189)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(386, 69)
        Me.GroupBox6.TabIndex = 23
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Hervorheben"
        '
        'chk_mark_format_italic
        '
        Me.chk_mark_format_italic.AutoSize = True
        Me.chk_mark_format_italic.Location = New System.Drawing.Point(90, 31)
        Me.chk_mark_format_italic.Name = "chk_mark_format_italic"
        Me.chk_mark_format_italic.Size = New System.Drawing.Size(55, 17)
        Me.chk_mark_format_italic.TabIndex = 14
        Me.chk_mark_format_italic.Text = "Kursiv"
        Me.chk_mark_format_italic.UseVisualStyleBackColor = True
        '
        'chk_mark_format_underline
        '
        Me.chk_mark_format_underline.AutoSize = True
        Me.chk_mark_format_underline.Location = New System.Drawing.Point(151, 31)
        Me.chk_mark_format_underline.Name = "chk_mark_format_underline"
        Me.chk_mark_format_underline.Size = New System.Drawing.Size(89, 17)
        Me.chk_mark_format_underline.TabIndex = 13
        Me.chk_mark_format_underline.Text = "Unterstrichen"
        Me.chk_mark_format_underline.UseVisualStyleBackColor = True
        '
        'chk_mark_format_bold
        '
        Me.chk_mark_format_bold.AutoSize = True
        Me.chk_mark_format_bold.Location = New System.Drawing.Point(40, 31)
        Me.chk_mark_format_bold.Name = "chk_mark_format_bold"
        Me.chk_mark_format_bold.Size = New System.Drawing.Size(44, 17)
        Me.chk_mark_format_bold.TabIndex = 12
        Me.chk_mark_format_bold.Text = "Fett"
        Me.chk_mark_format_bold.UseVisualStyleBackColor = True
        '
        'markierColor
        '
        Me.markierColor.BackColor = System.Drawing.Color.Black
        Me.markierColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.markierColor.Location = New System.Drawing.Point(6, 28)
        Me.markierColor.Name = "markierColor"
        Me.markierColor.Size = New System.Drawing.Size(20, 20)
        Me.markierColor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.markierColor.TabIndex = 11
        Me.markierColor.TabStop = False
        Me.markierColor.Tag = ""
        '
        'Farbe
        '
        Me.Farbe.Controls.Add(Me.btn_getcolors)
        Me.Farbe.Controls.Add(Me.GroupBox4)
        Me.Farbe.Location = New System.Drawing.Point(4, 22)
        Me.Farbe.Name = "Farbe"
        Me.Farbe.Size = New System.Drawing.Size(631, 503)
        Me.Farbe.TabIndex = 4
        Me.Farbe.Text = "Farbe"
        Me.Farbe.UseVisualStyleBackColor = True
        '
        'btn_getcolors
        '
        Me.btn_getcolors.Location = New System.Drawing.Point(247, 278)
        Me.btn_getcolors.Name = "btn_getcolors"
        Me.btn_getcolors.Size = New System.Drawing.Size(144, 33)
        Me.btn_getcolors.TabIndex = 11
        Me.btn_getcolors.Text = "Get Colors"
        Me.btn_getcolors.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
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
        Me.GroupBox4.Controls.Add(Me.CD_shape10)
        Me.GroupBox4.Controls.Add(Me.CD_shape9)
        Me.GroupBox4.Controls.Add(Me.CD_shape8)
        Me.GroupBox4.Controls.Add(Me.CD_shape7)
        Me.GroupBox4.Controls.Add(Me.CD_shape6)
        Me.GroupBox4.Controls.Add(Me.CD_shape5)
        Me.GroupBox4.Controls.Add(Me.CD_shape4)
        Me.GroupBox4.Controls.Add(Me.CD_shape3)
        Me.GroupBox4.Controls.Add(Me.CD_shape2)
        Me.GroupBox4.Controls.Add(Me.CD_shape1)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 14)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(217, 297)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Corporate Design"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(70, 137)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(49, 13)
        Me.Label33.TabIndex = 37
        Me.Label33.Text = "Akzent 1"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(70, 267)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(49, 13)
        Me.Label32.TabIndex = 36
        Me.Label32.Text = "Akzent 6"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(70, 241)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(49, 13)
        Me.Label31.TabIndex = 35
        Me.Label31.Text = "Akzent 5"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(70, 215)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(49, 13)
        Me.Label30.TabIndex = 34
        Me.Label30.Text = "Akzent 4"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(70, 189)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(49, 13)
        Me.Label29.TabIndex = 33
        Me.Label29.Text = "Akzent 3"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(70, 163)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(49, 13)
        Me.Label28.TabIndex = 32
        Me.Label28.Text = "Akzent 2"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(70, 111)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(143, 13)
        Me.Label26.TabIndex = 31
        Me.Label26.Text = "Text / Hintergund - Dunkel 2"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(70, 85)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(127, 13)
        Me.Label27.TabIndex = 30
        Me.Label27.Text = "Text / Hintergund - Hell 2"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(70, 59)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(143, 13)
        Me.Label25.TabIndex = 29
        Me.Label25.Text = "Text / Hintergund - Dunkel 1"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(70, 33)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(127, 13)
        Me.Label24.TabIndex = 28
        Me.Label24.Text = "Text / Hintergund - Hell 1"
        '
        'CD_shape10
        '
        Me.CD_shape10.BackColor = System.Drawing.Color.Black
        Me.CD_shape10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_shape10.Location = New System.Drawing.Point(17, 264)
        Me.CD_shape10.Name = "CD_shape10"
        Me.CD_shape10.Size = New System.Drawing.Size(20, 20)
        Me.CD_shape10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_shape10.TabIndex = 27
        Me.CD_shape10.TabStop = False
        Me.CD_shape10.Tag = ""
        '
        'CD_shape9
        '
        Me.CD_shape9.BackColor = System.Drawing.Color.Black
        Me.CD_shape9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_shape9.Location = New System.Drawing.Point(17, 238)
        Me.CD_shape9.Name = "CD_shape9"
        Me.CD_shape9.Size = New System.Drawing.Size(20, 20)
        Me.CD_shape9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_shape9.TabIndex = 25
        Me.CD_shape9.TabStop = False
        Me.CD_shape9.Tag = ""
        '
        'CD_shape8
        '
        Me.CD_shape8.BackColor = System.Drawing.Color.Black
        Me.CD_shape8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_shape8.Location = New System.Drawing.Point(17, 212)
        Me.CD_shape8.Name = "CD_shape8"
        Me.CD_shape8.Size = New System.Drawing.Size(20, 20)
        Me.CD_shape8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_shape8.TabIndex = 23
        Me.CD_shape8.TabStop = False
        Me.CD_shape8.Tag = ""
        '
        'CD_shape7
        '
        Me.CD_shape7.BackColor = System.Drawing.Color.Black
        Me.CD_shape7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_shape7.Location = New System.Drawing.Point(17, 186)
        Me.CD_shape7.Name = "CD_shape7"
        Me.CD_shape7.Size = New System.Drawing.Size(20, 20)
        Me.CD_shape7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_shape7.TabIndex = 21
        Me.CD_shape7.TabStop = False
        Me.CD_shape7.Tag = ""
        '
        'CD_shape6
        '
        Me.CD_shape6.BackColor = System.Drawing.Color.Black
        Me.CD_shape6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_shape6.Location = New System.Drawing.Point(17, 160)
        Me.CD_shape6.Name = "CD_shape6"
        Me.CD_shape6.Size = New System.Drawing.Size(20, 20)
        Me.CD_shape6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_shape6.TabIndex = 19
        Me.CD_shape6.TabStop = False
        Me.CD_shape6.Tag = ""
        '
        'CD_shape5
        '
        Me.CD_shape5.BackColor = System.Drawing.Color.Black
        Me.CD_shape5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_shape5.Location = New System.Drawing.Point(17, 134)
        Me.CD_shape5.Name = "CD_shape5"
        Me.CD_shape5.Size = New System.Drawing.Size(20, 20)
        Me.CD_shape5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_shape5.TabIndex = 17
        Me.CD_shape5.TabStop = False
        Me.CD_shape5.Tag = ""
        '
        'CD_shape4
        '
        Me.CD_shape4.BackColor = System.Drawing.Color.Black
        Me.CD_shape4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_shape4.Location = New System.Drawing.Point(17, 108)
        Me.CD_shape4.Name = "CD_shape4"
        Me.CD_shape4.Size = New System.Drawing.Size(20, 20)
        Me.CD_shape4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_shape4.TabIndex = 15
        Me.CD_shape4.TabStop = False
        Me.CD_shape4.Tag = ""
        '
        'CD_shape3
        '
        Me.CD_shape3.BackColor = System.Drawing.Color.Black
        Me.CD_shape3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_shape3.Location = New System.Drawing.Point(17, 82)
        Me.CD_shape3.Name = "CD_shape3"
        Me.CD_shape3.Size = New System.Drawing.Size(20, 20)
        Me.CD_shape3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_shape3.TabIndex = 13
        Me.CD_shape3.TabStop = False
        Me.CD_shape3.Tag = ""
        '
        'CD_shape2
        '
        Me.CD_shape2.BackColor = System.Drawing.Color.Black
        Me.CD_shape2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_shape2.Location = New System.Drawing.Point(17, 56)
        Me.CD_shape2.Name = "CD_shape2"
        Me.CD_shape2.Size = New System.Drawing.Size(20, 20)
        Me.CD_shape2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_shape2.TabIndex = 11
        Me.CD_shape2.TabStop = False
        Me.CD_shape2.Tag = ""
        '
        'CD_shape1
        '
        Me.CD_shape1.BackColor = System.Drawing.Color.Black
        Me.CD_shape1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CD_shape1.Location = New System.Drawing.Point(17, 30)
        Me.CD_shape1.Name = "CD_shape1"
        Me.CD_shape1.Size = New System.Drawing.Size(20, 20)
        Me.CD_shape1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.CD_shape1.TabIndex = 9
        Me.CD_shape1.TabStop = False
        Me.CD_shape1.Tag = ""
        '
        'Anordnung
        '
        Me.Anordnung.Controls.Add(Me.GroupBox22)
        Me.Anordnung.Controls.Add(Me.GroupBox16)
        Me.Anordnung.Location = New System.Drawing.Point(4, 22)
        Me.Anordnung.Name = "Anordnung"
        Me.Anordnung.Size = New System.Drawing.Size(631, 503)
        Me.Anordnung.TabIndex = 6
        Me.Anordnung.Text = "Anordnung"
        Me.Anordnung.UseVisualStyleBackColor = True
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.Dateiname_Abstand_l)
        Me.GroupBox22.Controls.Add(Me.Label10)
        Me.GroupBox22.Controls.Add(Me.Dateiname_Abstand)
        Me.GroupBox22.Controls.Add(Me.Label11)
        Me.GroupBox22.Location = New System.Drawing.Point(248, 14)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(197, 166)
        Me.GroupBox22.TabIndex = 52
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Dateiname"
        '
        'Dateiname_Abstand_l
        '
        Me.Dateiname_Abstand_l.Location = New System.Drawing.Point(134, 19)
        Me.Dateiname_Abstand_l.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.Dateiname_Abstand_l.Name = "Dateiname_Abstand_l"
        Me.Dateiname_Abstand_l.Size = New System.Drawing.Size(44, 20)
        Me.Dateiname_Abstand_l.TabIndex = 38
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(103, 13)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "Abstand linker Rand"
        '
        'Dateiname_Abstand
        '
        Me.Dateiname_Abstand.Location = New System.Drawing.Point(134, 56)
        Me.Dateiname_Abstand.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.Dateiname_Abstand.Name = "Dateiname_Abstand"
        Me.Dateiname_Abstand.Size = New System.Drawing.Size(44, 20)
        Me.Dateiname_Abstand.TabIndex = 36
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 60)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(111, 13)
        Me.Label11.TabIndex = 35
        Me.Label11.Text = "Abstand unterer Rand"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.rastergrenze_rechts)
        Me.GroupBox16.Controls.Add(Me.Label9)
        Me.GroupBox16.Controls.Add(Me.rastergrenze_links)
        Me.GroupBox16.Controls.Add(Me.Label8)
        Me.GroupBox16.Controls.Add(Me.rastergrenze)
        Me.GroupBox16.Controls.Add(Me.Label16)
        Me.GroupBox16.Controls.Add(Me.NumericUpDown1)
        Me.GroupBox16.Controls.Add(Me.Label15)
        Me.GroupBox16.Location = New System.Drawing.Point(6, 14)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(197, 166)
        Me.GroupBox16.TabIndex = 26
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Raster"
        '
        'rastergrenze_rechts
        '
        Me.rastergrenze_rechts.Location = New System.Drawing.Point(134, 120)
        Me.rastergrenze_rechts.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.rastergrenze_rechts.Name = "rastergrenze_rechts"
        Me.rastergrenze_rechts.Size = New System.Drawing.Size(44, 20)
        Me.rastergrenze_rechts.TabIndex = 42
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 124)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(111, 13)
        Me.Label9.TabIndex = 41
        Me.Label9.Text = "Abstand rechter Rand"
        '
        'rastergrenze_links
        '
        Me.rastergrenze_links.Location = New System.Drawing.Point(134, 87)
        Me.rastergrenze_links.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.rastergrenze_links.Name = "rastergrenze_links"
        Me.rastergrenze_links.Size = New System.Drawing.Size(44, 20)
        Me.rastergrenze_links.TabIndex = 40
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(9, 91)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(103, 13)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "Abstand linker Rand"
        '
        'rastergrenze
        '
        Me.rastergrenze.Location = New System.Drawing.Point(134, 52)
        Me.rastergrenze.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.rastergrenze.Name = "rastergrenze"
        Me.rastergrenze.Size = New System.Drawing.Size(44, 20)
        Me.rastergrenze.TabIndex = 38
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(9, 56)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(111, 13)
        Me.Label16.TabIndex = 37
        Me.Label16.Text = "Abstand unterer Rand"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(134, 19)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(44, 20)
        Me.NumericUpDown1.TabIndex = 36
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(9, 23)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(108, 13)
        Me.Label15.TabIndex = 35
        Me.Label15.Text = "Abstand oberer Rand"
        '
        'Formen
        '
        Me.Formen.Controls.Add(Me.GroupBox8)
        Me.Formen.Controls.Add(Me.GroupBox20)
        Me.Formen.Controls.Add(Me.GroupBox10)
        Me.Formen.Controls.Add(Me.GroupBox12)
        Me.Formen.Controls.Add(Me.GroupBox11)
        Me.Formen.Controls.Add(Me.GroupBox13)
        Me.Formen.Controls.Add(Me.GroupBox19)
        Me.Formen.Controls.Add(Me.GroupBox7)
        Me.Formen.Controls.Add(Me.GroupBox21)
        Me.Formen.Location = New System.Drawing.Point(4, 22)
        Me.Formen.Name = "Formen"
        Me.Formen.Padding = New System.Windows.Forms.Padding(3)
        Me.Formen.Size = New System.Drawing.Size(631, 503)
        Me.Formen.TabIndex = 1
        Me.Formen.Text = "Formen"
        Me.Formen.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.stoerer_farbe)
        Me.GroupBox8.Location = New System.Drawing.Point(315, 17)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(146, 192)
        Me.GroupBox8.TabIndex = 29
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Störer"
        '
        'stoerer_farbe
        '
        Me.stoerer_farbe.BackColor = System.Drawing.Color.Black
        Me.stoerer_farbe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.stoerer_farbe.Location = New System.Drawing.Point(10, 19)
        Me.stoerer_farbe.Name = "stoerer_farbe"
        Me.stoerer_farbe.Size = New System.Drawing.Size(20, 20)
        Me.stoerer_farbe.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.stoerer_farbe.TabIndex = 7
        Me.stoerer_farbe.TabStop = False
        Me.stoerer_farbe.Tag = ""
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.stdform_randfarbe)
        Me.GroupBox20.Controls.Add(Me.Label43)
        Me.GroupBox20.Controls.Add(Me.Label44)
        Me.GroupBox20.Controls.Add(Me.Label42)
        Me.GroupBox20.Controls.Add(Me.stdform_randdicke)
        Me.GroupBox20.Controls.Add(Me.stdform_color)
        Me.GroupBox20.Location = New System.Drawing.Point(6, 14)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(148, 120)
        Me.GroupBox20.TabIndex = 28
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Standardform"
        '
        'stdform_randfarbe
        '
        Me.stdform_randfarbe.BackColor = System.Drawing.Color.Black
        Me.stdform_randfarbe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.stdform_randfarbe.Location = New System.Drawing.Point(92, 41)
        Me.stdform_randfarbe.Name = "stdform_randfarbe"
        Me.stdform_randfarbe.Size = New System.Drawing.Size(20, 20)
        Me.stdform_randfarbe.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.stdform_randfarbe.TabIndex = 42
        Me.stdform_randfarbe.TabStop = False
        Me.stdform_randfarbe.Tag = ""
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(89, 18)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(47, 13)
        Me.Label43.TabIndex = 41
        Me.Label43.Text = "Rahmen"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(6, 18)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(59, 13)
        Me.Label44.TabIndex = 40
        Me.Label44.Text = "Hintergund"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(1, 84)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(59, 13)
        Me.Label42.TabIndex = 39
        Me.Label42.Text = "Randdicke"
        '
        'stdform_randdicke
        '
        Me.stdform_randdicke.DecimalPlaces = 2
        Me.stdform_randdicke.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.stdform_randdicke.Location = New System.Drawing.Point(77, 81)
        Me.stdform_randdicke.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.stdform_randdicke.Minimum = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.stdform_randdicke.Name = "stdform_randdicke"
        Me.stdform_randdicke.Size = New System.Drawing.Size(44, 20)
        Me.stdform_randdicke.TabIndex = 38
        Me.stdform_randdicke.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'stdform_color
        '
        Me.stdform_color.BackColor = System.Drawing.Color.Black
        Me.stdform_color.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.stdform_color.Location = New System.Drawing.Point(10, 41)
        Me.stdform_color.Name = "stdform_color"
        Me.stdform_color.Size = New System.Drawing.Size(20, 20)
        Me.stdform_color.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.stdform_color.TabIndex = 7
        Me.stdform_color.TabStop = False
        Me.stdform_color.Tag = ""
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.harvey_color3)
        Me.GroupBox10.Controls.Add(Me.harvey_color2)
        Me.GroupBox10.Controls.Add(Me.harvey_color1)
        Me.GroupBox10.Location = New System.Drawing.Point(315, 342)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(146, 118)
        Me.GroupBox10.TabIndex = 27
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Harvey Balls"
        '
        'harvey_color3
        '
        Me.harvey_color3.BackColor = System.Drawing.Color.Black
        Me.harvey_color3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.harvey_color3.Location = New System.Drawing.Point(9, 85)
        Me.harvey_color3.Name = "harvey_color3"
        Me.harvey_color3.Size = New System.Drawing.Size(20, 20)
        Me.harvey_color3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.harvey_color3.TabIndex = 13
        Me.harvey_color3.TabStop = False
        Me.harvey_color3.Tag = ""
        '
        'harvey_color2
        '
        Me.harvey_color2.BackColor = System.Drawing.Color.Black
        Me.harvey_color2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.harvey_color2.Location = New System.Drawing.Point(9, 59)
        Me.harvey_color2.Name = "harvey_color2"
        Me.harvey_color2.Size = New System.Drawing.Size(20, 20)
        Me.harvey_color2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.harvey_color2.TabIndex = 11
        Me.harvey_color2.TabStop = False
        Me.harvey_color2.Tag = ""
        '
        'harvey_color1
        '
        Me.harvey_color1.BackColor = System.Drawing.Color.Black
        Me.harvey_color1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.harvey_color1.Location = New System.Drawing.Point(10, 33)
        Me.harvey_color1.Name = "harvey_color1"
        Me.harvey_color1.Size = New System.Drawing.Size(20, 20)
        Me.harvey_color1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.harvey_color1.TabIndex = 9
        Me.harvey_color1.TabStop = False
        Me.harvey_color1.Tag = ""
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.Label4)
        Me.GroupBox12.Controls.Add(Me.Label5)
        Me.GroupBox12.Controls.Add(Me.plusminus_color3_front)
        Me.GroupBox12.Controls.Add(Me.plusminus_color2_front)
        Me.GroupBox12.Controls.Add(Me.plusminus_color1_front)
        Me.GroupBox12.Controls.Add(Me.plusminus_color3)
        Me.GroupBox12.Controls.Add(Me.plusminus_color2)
        Me.GroupBox12.Controls.Add(Me.plusminus_color1)
        Me.GroupBox12.Location = New System.Drawing.Point(177, 341)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(123, 117)
        Me.GroupBox12.TabIndex = 26
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Plus-/ Minuszeichen"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(77, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Zeichen"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(2, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Hintergund"
        '
        'plusminus_color3_front
        '
        Me.plusminus_color3_front.BackColor = System.Drawing.Color.Black
        Me.plusminus_color3_front.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.plusminus_color3_front.Location = New System.Drawing.Point(80, 84)
        Me.plusminus_color3_front.Name = "plusminus_color3_front"
        Me.plusminus_color3_front.Size = New System.Drawing.Size(20, 20)
        Me.plusminus_color3_front.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.plusminus_color3_front.TabIndex = 19
        Me.plusminus_color3_front.TabStop = False
        Me.plusminus_color3_front.Tag = ""
        '
        'plusminus_color2_front
        '
        Me.plusminus_color2_front.BackColor = System.Drawing.Color.Black
        Me.plusminus_color2_front.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.plusminus_color2_front.Location = New System.Drawing.Point(80, 58)
        Me.plusminus_color2_front.Name = "plusminus_color2_front"
        Me.plusminus_color2_front.Size = New System.Drawing.Size(20, 20)
        Me.plusminus_color2_front.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.plusminus_color2_front.TabIndex = 17
        Me.plusminus_color2_front.TabStop = False
        Me.plusminus_color2_front.Tag = ""
        '
        'plusminus_color1_front
        '
        Me.plusminus_color1_front.BackColor = System.Drawing.Color.Black
        Me.plusminus_color1_front.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.plusminus_color1_front.Location = New System.Drawing.Point(80, 32)
        Me.plusminus_color1_front.Name = "plusminus_color1_front"
        Me.plusminus_color1_front.Size = New System.Drawing.Size(20, 20)
        Me.plusminus_color1_front.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.plusminus_color1_front.TabIndex = 15
        Me.plusminus_color1_front.TabStop = False
        Me.plusminus_color1_front.Tag = ""
        '
        'plusminus_color3
        '
        Me.plusminus_color3.BackColor = System.Drawing.Color.Black
        Me.plusminus_color3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.plusminus_color3.Location = New System.Drawing.Point(10, 84)
        Me.plusminus_color3.Name = "plusminus_color3"
        Me.plusminus_color3.Size = New System.Drawing.Size(20, 20)
        Me.plusminus_color3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.plusminus_color3.TabIndex = 13
        Me.plusminus_color3.TabStop = False
        Me.plusminus_color3.Tag = ""
        '
        'plusminus_color2
        '
        Me.plusminus_color2.BackColor = System.Drawing.Color.Black
        Me.plusminus_color2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.plusminus_color2.Location = New System.Drawing.Point(10, 58)
        Me.plusminus_color2.Name = "plusminus_color2"
        Me.plusminus_color2.Size = New System.Drawing.Size(20, 20)
        Me.plusminus_color2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.plusminus_color2.TabIndex = 11
        Me.plusminus_color2.TabStop = False
        Me.plusminus_color2.Tag = ""
        '
        'plusminus_color1
        '
        Me.plusminus_color1.BackColor = System.Drawing.Color.Black
        Me.plusminus_color1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.plusminus_color1.Location = New System.Drawing.Point(10, 32)
        Me.plusminus_color1.Name = "plusminus_color1"
        Me.plusminus_color1.Size = New System.Drawing.Size(20, 20)
        Me.plusminus_color1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.plusminus_color1.TabIndex = 9
        Me.plusminus_color1.TabStop = False
        Me.plusminus_color1.Tag = ""
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label3)
        Me.GroupBox11.Controls.Add(Me.Label2)
        Me.GroupBox11.Controls.Add(Me.number_color3_front)
        Me.GroupBox11.Controls.Add(Me.number_color2_front)
        Me.GroupBox11.Controls.Add(Me.number_color1_front)
        Me.GroupBox11.Controls.Add(Me.number_color3)
        Me.GroupBox11.Controls.Add(Me.number_color2)
        Me.GroupBox11.Controls.Add(Me.number_color1)
        Me.GroupBox11.Location = New System.Drawing.Point(315, 215)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(146, 121)
        Me.GroupBox11.TabIndex = 25
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Zahlen"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(90, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Zeichen"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Hintergund"
        '
        'number_color3_front
        '
        Me.number_color3_front.BackColor = System.Drawing.Color.Black
        Me.number_color3_front.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.number_color3_front.Location = New System.Drawing.Point(93, 82)
        Me.number_color3_front.Name = "number_color3_front"
        Me.number_color3_front.Size = New System.Drawing.Size(20, 20)
        Me.number_color3_front.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.number_color3_front.TabIndex = 19
        Me.number_color3_front.TabStop = False
        Me.number_color3_front.Tag = ""
        '
        'number_color2_front
        '
        Me.number_color2_front.BackColor = System.Drawing.Color.Black
        Me.number_color2_front.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.number_color2_front.Location = New System.Drawing.Point(93, 56)
        Me.number_color2_front.Name = "number_color2_front"
        Me.number_color2_front.Size = New System.Drawing.Size(20, 20)
        Me.number_color2_front.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.number_color2_front.TabIndex = 17
        Me.number_color2_front.TabStop = False
        Me.number_color2_front.Tag = ""
        '
        'number_color1_front
        '
        Me.number_color1_front.BackColor = System.Drawing.Color.Black
        Me.number_color1_front.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.number_color1_front.Location = New System.Drawing.Point(93, 30)
        Me.number_color1_front.Name = "number_color1_front"
        Me.number_color1_front.Size = New System.Drawing.Size(20, 20)
        Me.number_color1_front.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.number_color1_front.TabIndex = 15
        Me.number_color1_front.TabStop = False
        Me.number_color1_front.Tag = ""
        '
        'number_color3
        '
        Me.number_color3.BackColor = System.Drawing.Color.Black
        Me.number_color3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.number_color3.Location = New System.Drawing.Point(9, 82)
        Me.number_color3.Name = "number_color3"
        Me.number_color3.Size = New System.Drawing.Size(20, 20)
        Me.number_color3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.number_color3.TabIndex = 13
        Me.number_color3.TabStop = False
        Me.number_color3.Tag = ""
        '
        'number_color2
        '
        Me.number_color2.BackColor = System.Drawing.Color.Black
        Me.number_color2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.number_color2.Location = New System.Drawing.Point(10, 56)
        Me.number_color2.Name = "number_color2"
        Me.number_color2.Size = New System.Drawing.Size(20, 20)
        Me.number_color2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.number_color2.TabIndex = 11
        Me.number_color2.TabStop = False
        Me.number_color2.Tag = ""
        '
        'number_color1
        '
        Me.number_color1.BackColor = System.Drawing.Color.Black
        Me.number_color1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.number_color1.Location = New System.Drawing.Point(10, 30)
        Me.number_color1.Name = "number_color1"
        Me.number_color1.Size = New System.Drawing.Size(20, 20)
        Me.number_color1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.number_color1.TabIndex = 9
        Me.number_color1.TabStop = False
        Me.number_color1.Tag = ""
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label6)
        Me.GroupBox13.Controls.Add(Me.Label7)
        Me.GroupBox13.Controls.Add(Me.pfeil_color3_front)
        Me.GroupBox13.Controls.Add(Me.pfeil_color2_front)
        Me.GroupBox13.Controls.Add(Me.pfeil_color1_front)
        Me.GroupBox13.Controls.Add(Me.pfeil_color3)
        Me.GroupBox13.Controls.Add(Me.pfeil_color2)
        Me.GroupBox13.Controls.Add(Me.pfeil_color1)
        Me.GroupBox13.Location = New System.Drawing.Point(177, 215)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(123, 120)
        Me.GroupBox13.TabIndex = 24
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Pfeile"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(77, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 13)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Zeichen"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(7, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 13)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "Hintergund"
        '
        'pfeil_color3_front
        '
        Me.pfeil_color3_front.BackColor = System.Drawing.Color.Black
        Me.pfeil_color3_front.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pfeil_color3_front.Location = New System.Drawing.Point(80, 81)
        Me.pfeil_color3_front.Name = "pfeil_color3_front"
        Me.pfeil_color3_front.Size = New System.Drawing.Size(20, 20)
        Me.pfeil_color3_front.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pfeil_color3_front.TabIndex = 19
        Me.pfeil_color3_front.TabStop = False
        Me.pfeil_color3_front.Tag = ""
        '
        'pfeil_color2_front
        '
        Me.pfeil_color2_front.BackColor = System.Drawing.Color.Black
        Me.pfeil_color2_front.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pfeil_color2_front.Location = New System.Drawing.Point(80, 55)
        Me.pfeil_color2_front.Name = "pfeil_color2_front"
        Me.pfeil_color2_front.Size = New System.Drawing.Size(20, 20)
        Me.pfeil_color2_front.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pfeil_color2_front.TabIndex = 17
        Me.pfeil_color2_front.TabStop = False
        Me.pfeil_color2_front.Tag = ""
        '
        'pfeil_color1_front
        '
        Me.pfeil_color1_front.BackColor = System.Drawing.Color.Black
        Me.pfeil_color1_front.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pfeil_color1_front.Location = New System.Drawing.Point(80, 29)
        Me.pfeil_color1_front.Name = "pfeil_color1_front"
        Me.pfeil_color1_front.Size = New System.Drawing.Size(20, 20)
        Me.pfeil_color1_front.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pfeil_color1_front.TabIndex = 15
        Me.pfeil_color1_front.TabStop = False
        Me.pfeil_color1_front.Tag = ""
        '
        'pfeil_color3
        '
        Me.pfeil_color3.BackColor = System.Drawing.Color.Black
        Me.pfeil_color3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pfeil_color3.Location = New System.Drawing.Point(10, 81)
        Me.pfeil_color3.Name = "pfeil_color3"
        Me.pfeil_color3.Size = New System.Drawing.Size(20, 20)
        Me.pfeil_color3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pfeil_color3.TabIndex = 13
        Me.pfeil_color3.TabStop = False
        Me.pfeil_color3.Tag = ""
        '
        'pfeil_color2
        '
        Me.pfeil_color2.BackColor = System.Drawing.Color.Black
        Me.pfeil_color2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pfeil_color2.Location = New System.Drawing.Point(10, 55)
        Me.pfeil_color2.Name = "pfeil_color2"
        Me.pfeil_color2.Size = New System.Drawing.Size(20, 20)
        Me.pfeil_color2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pfeil_color2.TabIndex = 11
        Me.pfeil_color2.TabStop = False
        Me.pfeil_color2.Tag = ""
        '
        'pfeil_color1
        '
        Me.pfeil_color1.BackColor = System.Drawing.Color.Black
        Me.pfeil_color1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pfeil_color1.Location = New System.Drawing.Point(10, 29)
        Me.pfeil_color1.Name = "pfeil_color1"
        Me.pfeil_color1.Size = New System.Drawing.Size(20, 20)
        Me.pfeil_color1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pfeil_color1.TabIndex = 9
        Me.pfeil_color1.TabStop = False
        Me.pfeil_color1.Tag = ""
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.Label38)
        Me.GroupBox19.Controls.Add(Me.status_randdicke)
        Me.GroupBox19.Controls.Add(Me.Label23)
        Me.GroupBox19.Controls.Add(Me.Label21)
        Me.GroupBox19.Controls.Add(Me.Label22)
        Me.GroupBox19.Controls.Add(Me.status_farbe_kreuz)
        Me.GroupBox19.Controls.Add(Me.status_farbe_haken)
        Me.GroupBox19.Controls.Add(Me.status_farbe_box)
        Me.GroupBox19.Location = New System.Drawing.Point(479, 14)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(146, 195)
        Me.GroupBox19.TabIndex = 23
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Status Checkbox"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(10, 129)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(59, 13)
        Me.Label38.TabIndex = 41
        Me.Label38.Text = "Randdicke"
        '
        'status_randdicke
        '
        Me.status_randdicke.DecimalPlaces = 2
        Me.status_randdicke.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.status_randdicke.Location = New System.Drawing.Point(86, 126)
        Me.status_randdicke.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.status_randdicke.Minimum = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.status_randdicke.Name = "status_randdicke"
        Me.status_randdicke.Size = New System.Drawing.Size(44, 20)
        Me.status_randdicke.TabIndex = 40
        Me.status_randdicke.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(50, 81)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(69, 13)
        Me.Label23.TabIndex = 22
        Me.Label23.Text = "Kreuz ""Nein"""
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(50, 52)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(64, 13)
        Me.Label21.TabIndex = 21
        Me.Label21.Text = "Haken ""ok"""
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(50, 23)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(25, 13)
        Me.Label22.TabIndex = 20
        Me.Label22.Text = "Box"
        '
        'status_farbe_kreuz
        '
        Me.status_farbe_kreuz.BackColor = System.Drawing.Color.Red
        Me.status_farbe_kreuz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.status_farbe_kreuz.Location = New System.Drawing.Point(15, 77)
        Me.status_farbe_kreuz.Name = "status_farbe_kreuz"
        Me.status_farbe_kreuz.Size = New System.Drawing.Size(20, 20)
        Me.status_farbe_kreuz.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.status_farbe_kreuz.TabIndex = 13
        Me.status_farbe_kreuz.TabStop = False
        Me.status_farbe_kreuz.Tag = ""
        '
        'status_farbe_haken
        '
        Me.status_farbe_haken.BackColor = System.Drawing.Color.Lime
        Me.status_farbe_haken.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.status_farbe_haken.Location = New System.Drawing.Point(15, 48)
        Me.status_farbe_haken.Name = "status_farbe_haken"
        Me.status_farbe_haken.Size = New System.Drawing.Size(20, 20)
        Me.status_farbe_haken.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.status_farbe_haken.TabIndex = 11
        Me.status_farbe_haken.TabStop = False
        Me.status_farbe_haken.Tag = ""
        '
        'status_farbe_box
        '
        Me.status_farbe_box.BackColor = System.Drawing.Color.Black
        Me.status_farbe_box.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.status_farbe_box.Location = New System.Drawing.Point(15, 19)
        Me.status_farbe_box.Name = "status_farbe_box"
        Me.status_farbe_box.Size = New System.Drawing.Size(20, 20)
        Me.status_farbe_box.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.status_farbe_box.TabIndex = 9
        Me.status_farbe_box.TabStop = False
        Me.status_farbe_box.Tag = ""
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.lbl_notiz_rechts)
        Me.GroupBox7.Controls.Add(Me.lbl_notiz_unten)
        Me.GroupBox7.Controls.Add(Me.LBL_NOTIZ_ABSTAND)
        Me.GroupBox7.Controls.Add(Me.Label34)
        Me.GroupBox7.Controls.Add(Me.PostIt_y)
        Me.GroupBox7.Controls.Add(Me.PostIt_x)
        Me.GroupBox7.Controls.Add(Me.Label1)
        Me.GroupBox7.Controls.Add(Me.postitColor_cstm)
        Me.GroupBox7.Location = New System.Drawing.Point(177, 14)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(123, 195)
        Me.GroupBox7.TabIndex = 17
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Notizzettel"
        '
        'lbl_notiz_rechts
        '
        Me.lbl_notiz_rechts.AutoSize = True
        Me.lbl_notiz_rechts.Location = New System.Drawing.Point(7, 148)
        Me.lbl_notiz_rechts.Name = "lbl_notiz_rechts"
        Me.lbl_notiz_rechts.Size = New System.Drawing.Size(36, 13)
        Me.lbl_notiz_rechts.TabIndex = 53
        Me.lbl_notiz_rechts.Text = "rechts"
        '
        'lbl_notiz_unten
        '
        Me.lbl_notiz_unten.AutoSize = True
        Me.lbl_notiz_unten.Location = New System.Drawing.Point(7, 169)
        Me.lbl_notiz_unten.Name = "lbl_notiz_unten"
        Me.lbl_notiz_unten.Size = New System.Drawing.Size(34, 13)
        Me.lbl_notiz_unten.TabIndex = 52
        Me.lbl_notiz_unten.Text = "unten"
        '
        'LBL_NOTIZ_ABSTAND
        '
        Me.LBL_NOTIZ_ABSTAND.AutoSize = True
        Me.LBL_NOTIZ_ABSTAND.Location = New System.Drawing.Point(7, 125)
        Me.LBL_NOTIZ_ABSTAND.Name = "LBL_NOTIZ_ABSTAND"
        Me.LBL_NOTIZ_ABSTAND.Size = New System.Drawing.Size(49, 13)
        Me.LBL_NOTIZ_ABSTAND.TabIndex = 51
        Me.LBL_NOTIZ_ABSTAND.Text = "Abstand:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(7, 89)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(52, 13)
        Me.Label34.TabIndex = 39
        Me.Label34.Text = "Position y"
        '
        'PostIt_y
        '
        Me.PostIt_y.Location = New System.Drawing.Point(66, 87)
        Me.PostIt_y.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.PostIt_y.Name = "PostIt_y"
        Me.PostIt_y.Size = New System.Drawing.Size(44, 20)
        Me.PostIt_y.TabIndex = 38
        '
        'PostIt_x
        '
        Me.PostIt_x.Location = New System.Drawing.Point(66, 54)
        Me.PostIt_x.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.PostIt_x.Name = "PostIt_x"
        Me.PostIt_x.Size = New System.Drawing.Size(44, 20)
        Me.PostIt_x.TabIndex = 37
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Position x"
        '
        'postitColor_cstm
        '
        Me.postitColor_cstm.BackColor = System.Drawing.Color.Black
        Me.postitColor_cstm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.postitColor_cstm.Location = New System.Drawing.Point(10, 23)
        Me.postitColor_cstm.Name = "postitColor_cstm"
        Me.postitColor_cstm.Size = New System.Drawing.Size(20, 20)
        Me.postitColor_cstm.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.postitColor_cstm.TabIndex = 7
        Me.postitColor_cstm.TabStop = False
        Me.postitColor_cstm.Tag = ""
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.Label55)
        Me.GroupBox21.Controls.Add(Me.Stempel_fontsize)
        Me.GroupBox21.Controls.Add(Me.stempel_color_font)
        Me.GroupBox21.Controls.Add(Me.Label54)
        Me.GroupBox21.Controls.Add(Me.Label53)
        Me.GroupBox21.Controls.Add(Me.lbl_rechts)
        Me.GroupBox21.Controls.Add(Me.lbl_unten)
        Me.GroupBox21.Controls.Add(Me.lbl_abstand)
        Me.GroupBox21.Controls.Add(Me.Label45)
        Me.GroupBox21.Controls.Add(Me.Stempel_hoch)
        Me.GroupBox21.Controls.Add(Me.Stempel_breit)
        Me.GroupBox21.Controls.Add(Me.Label46)
        Me.GroupBox21.Controls.Add(Me.Label47)
        Me.GroupBox21.Controls.Add(Me.Stempel_y)
        Me.GroupBox21.Controls.Add(Me.Stempel_x)
        Me.GroupBox21.Controls.Add(Me.Label48)
        Me.GroupBox21.Controls.Add(Me.stempel_color_cstm)
        Me.GroupBox21.Location = New System.Drawing.Point(6, 145)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(148, 313)
        Me.GroupBox21.TabIndex = 18
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Stempel"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(8, 205)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(64, 13)
        Me.Label55.TabIndex = 53
        Me.Label55.Text = "Schriftgröße"
        '
        'Stempel_fontsize
        '
        Me.Stempel_fontsize.Location = New System.Drawing.Point(84, 203)
        Me.Stempel_fontsize.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.Stempel_fontsize.Name = "Stempel_fontsize"
        Me.Stempel_fontsize.Size = New System.Drawing.Size(44, 20)
        Me.Stempel_fontsize.TabIndex = 52
        '
        'stempel_color_font
        '
        Me.stempel_color_font.BackColor = System.Drawing.Color.Black
        Me.stempel_color_font.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.stempel_color_font.Location = New System.Drawing.Point(92, 44)
        Me.stempel_color_font.Name = "stempel_color_font"
        Me.stempel_color_font.Size = New System.Drawing.Size(20, 20)
        Me.stempel_color_font.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.stempel_color_font.TabIndex = 51
        Me.stempel_color_font.TabStop = False
        Me.stempel_color_font.Tag = ""
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(81, 17)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(46, 13)
        Me.Label54.TabIndex = 22
        Me.Label54.Text = "Zeichen"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(7, 17)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(59, 13)
        Me.Label53.TabIndex = 22
        Me.Label53.Text = "Hintergund"
        '
        'lbl_rechts
        '
        Me.lbl_rechts.AutoSize = True
        Me.lbl_rechts.Location = New System.Drawing.Point(7, 263)
        Me.lbl_rechts.Name = "lbl_rechts"
        Me.lbl_rechts.Size = New System.Drawing.Size(36, 13)
        Me.lbl_rechts.TabIndex = 50
        Me.lbl_rechts.Text = "rechts"
        '
        'lbl_unten
        '
        Me.lbl_unten.AutoSize = True
        Me.lbl_unten.Location = New System.Drawing.Point(7, 287)
        Me.lbl_unten.Name = "lbl_unten"
        Me.lbl_unten.Size = New System.Drawing.Size(34, 13)
        Me.lbl_unten.TabIndex = 49
        Me.lbl_unten.Text = "unten"
        '
        'lbl_abstand
        '
        Me.lbl_abstand.AutoSize = True
        Me.lbl_abstand.Location = New System.Drawing.Point(7, 238)
        Me.lbl_abstand.Name = "lbl_abstand"
        Me.lbl_abstand.Size = New System.Drawing.Size(49, 13)
        Me.lbl_abstand.TabIndex = 48
        Me.lbl_abstand.Text = "Abstand:"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(7, 173)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(33, 13)
        Me.Label45.TabIndex = 47
        Me.Label45.Text = "Höhe"
        '
        'Stempel_hoch
        '
        Me.Stempel_hoch.Location = New System.Drawing.Point(83, 171)
        Me.Stempel_hoch.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.Stempel_hoch.Name = "Stempel_hoch"
        Me.Stempel_hoch.Size = New System.Drawing.Size(44, 20)
        Me.Stempel_hoch.TabIndex = 46
        '
        'Stempel_breit
        '
        Me.Stempel_breit.Location = New System.Drawing.Point(83, 140)
        Me.Stempel_breit.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.Stempel_breit.Name = "Stempel_breit"
        Me.Stempel_breit.Size = New System.Drawing.Size(44, 20)
        Me.Stempel_breit.TabIndex = 45
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(7, 142)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(34, 13)
        Me.Label46.TabIndex = 44
        Me.Label46.Text = "Breite"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(7, 112)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(52, 13)
        Me.Label47.TabIndex = 43
        Me.Label47.Text = "Position y"
        '
        'Stempel_y
        '
        Me.Stempel_y.Location = New System.Drawing.Point(83, 110)
        Me.Stempel_y.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.Stempel_y.Name = "Stempel_y"
        Me.Stempel_y.Size = New System.Drawing.Size(44, 20)
        Me.Stempel_y.TabIndex = 42
        '
        'Stempel_x
        '
        Me.Stempel_x.Location = New System.Drawing.Point(83, 79)
        Me.Stempel_x.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.Stempel_x.Name = "Stempel_x"
        Me.Stempel_x.Size = New System.Drawing.Size(44, 20)
        Me.Stempel_x.TabIndex = 41
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(7, 81)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(52, 13)
        Me.Label48.TabIndex = 40
        Me.Label48.Text = "Position x"
        '
        'stempel_color_cstm
        '
        Me.stempel_color_cstm.BackColor = System.Drawing.Color.Black
        Me.stempel_color_cstm.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.stempel_color_cstm.Location = New System.Drawing.Point(20, 44)
        Me.stempel_color_cstm.Name = "stempel_color_cstm"
        Me.stempel_color_cstm.Size = New System.Drawing.Size(20, 20)
        Me.stempel_color_cstm.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.stempel_color_cstm.TabIndex = 7
        Me.stempel_color_cstm.TabStop = False
        Me.stempel_color_cstm.Tag = ""
        '
        'Ampel
        '
        Me.Ampel.Controls.Add(Me.GroupgGe)
        Me.Ampel.Controls.Add(Me.GroupR)
        Me.Ampel.Controls.Add(Me.GroupGr)
        Me.Ampel.Controls.Add(Me.Radio_ampel_Custom)
        Me.Ampel.Controls.Add(Me.radio_ampel_system)
        Me.Ampel.Controls.Add(Me.ampel_sel)
        Me.Ampel.Location = New System.Drawing.Point(4, 22)
        Me.Ampel.Name = "Ampel"
        Me.Ampel.Padding = New System.Windows.Forms.Padding(3)
        Me.Ampel.Size = New System.Drawing.Size(631, 503)
        Me.Ampel.TabIndex = 0
        Me.Ampel.Text = "Formen - Ampel"
        Me.Ampel.UseVisualStyleBackColor = True
        '
        'GroupgGe
        '
        Me.GroupgGe.Controls.Add(Me.ampelPfad_ge_kl)
        Me.GroupgGe.Controls.Add(Me.btn_ChangeAmpelpfad_ge_kl)
        Me.GroupgGe.Controls.Add(Me.pic_ge_kl)
        Me.GroupgGe.Controls.Add(Me.btn_ChangeAmpelpfad_ge)
        Me.GroupgGe.Controls.Add(Me.ampelPfad_ge)
        Me.GroupgGe.Controls.Add(Me.pic_ge)
        Me.GroupgGe.Controls.Add(Me.pic_ge_ve)
        Me.GroupgGe.Controls.Add(Me.ampelPfad_ge_ve)
        Me.GroupgGe.Controls.Add(Me.btn_ChangeAmpelpfad_ge_ve)
        Me.GroupgGe.Location = New System.Drawing.Point(6, 200)
        Me.GroupgGe.Name = "GroupgGe"
        Me.GroupgGe.Size = New System.Drawing.Size(619, 150)
        Me.GroupgGe.TabIndex = 25
        Me.GroupgGe.TabStop = False
        Me.GroupgGe.Text = "Gelb"
        '
        'ampelPfad_ge_kl
        '
        Me.ampelPfad_ge_kl.AutoSize = True
        Me.ampelPfad_ge_kl.Location = New System.Drawing.Point(163, 126)
        Me.ampelPfad_ge_kl.Name = "ampelPfad_ge_kl"
        Me.ampelPfad_ge_kl.Size = New System.Drawing.Size(29, 13)
        Me.ampelPfad_ge_kl.TabIndex = 20
        Me.ampelPfad_ge_kl.Text = "Pfad"
        '
        'btn_ChangeAmpelpfad_ge_kl
        '
        Me.btn_ChangeAmpelpfad_ge_kl.Location = New System.Drawing.Point(6, 121)
        Me.btn_ChangeAmpelpfad_ge_kl.Name = "btn_ChangeAmpelpfad_ge_kl"
        Me.btn_ChangeAmpelpfad_ge_kl.Size = New System.Drawing.Size(75, 23)
        Me.btn_ChangeAmpelpfad_ge_kl.TabIndex = 21
        Me.btn_ChangeAmpelpfad_ge_kl.Text = "Ändern"
        Me.btn_ChangeAmpelpfad_ge_kl.UseVisualStyleBackColor = True
        '
        'pic_ge_kl
        '
        Me.pic_ge_kl.Location = New System.Drawing.Point(124, 123)
        Me.pic_ge_kl.Name = "pic_ge_kl"
        Me.pic_ge_kl.Size = New System.Drawing.Size(21, 21)
        Me.pic_ge_kl.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_ge_kl.TabIndex = 22
        Me.pic_ge_kl.TabStop = False
        '
        'btn_ChangeAmpelpfad_ge
        '
        Me.btn_ChangeAmpelpfad_ge.Location = New System.Drawing.Point(6, 19)
        Me.btn_ChangeAmpelpfad_ge.Name = "btn_ChangeAmpelpfad_ge"
        Me.btn_ChangeAmpelpfad_ge.Size = New System.Drawing.Size(75, 23)
        Me.btn_ChangeAmpelpfad_ge.TabIndex = 15
        Me.btn_ChangeAmpelpfad_ge.Text = "Ändern"
        Me.btn_ChangeAmpelpfad_ge.UseVisualStyleBackColor = True
        '
        'ampelPfad_ge
        '
        Me.ampelPfad_ge.AutoSize = True
        Me.ampelPfad_ge.Location = New System.Drawing.Point(163, 24)
        Me.ampelPfad_ge.Name = "ampelPfad_ge"
        Me.ampelPfad_ge.Size = New System.Drawing.Size(29, 13)
        Me.ampelPfad_ge.TabIndex = 14
        Me.ampelPfad_ge.Text = "Pfad"
        '
        'pic_ge
        '
        Me.pic_ge.Location = New System.Drawing.Point(124, 19)
        Me.pic_ge.Name = "pic_ge"
        Me.pic_ge.Size = New System.Drawing.Size(21, 54)
        Me.pic_ge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_ge.TabIndex = 16
        Me.pic_ge.TabStop = False
        '
        'pic_ge_ve
        '
        Me.pic_ge_ve.Location = New System.Drawing.Point(93, 82)
        Me.pic_ge_ve.Name = "pic_ge_ve"
        Me.pic_ge_ve.Size = New System.Drawing.Size(54, 21)
        Me.pic_ge_ve.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_ge_ve.TabIndex = 19
        Me.pic_ge_ve.TabStop = False
        '
        'ampelPfad_ge_ve
        '
        Me.ampelPfad_ge_ve.AutoSize = True
        Me.ampelPfad_ge_ve.Location = New System.Drawing.Point(163, 85)
        Me.ampelPfad_ge_ve.Name = "ampelPfad_ge_ve"
        Me.ampelPfad_ge_ve.Size = New System.Drawing.Size(29, 13)
        Me.ampelPfad_ge_ve.TabIndex = 17
        Me.ampelPfad_ge_ve.Text = "Pfad"
        '
        'btn_ChangeAmpelpfad_ge_ve
        '
        Me.btn_ChangeAmpelpfad_ge_ve.Location = New System.Drawing.Point(6, 80)
        Me.btn_ChangeAmpelpfad_ge_ve.Name = "btn_ChangeAmpelpfad_ge_ve"
        Me.btn_ChangeAmpelpfad_ge_ve.Size = New System.Drawing.Size(75, 23)
        Me.btn_ChangeAmpelpfad_ge_ve.TabIndex = 18
        Me.btn_ChangeAmpelpfad_ge_ve.Text = "Ändern"
        Me.btn_ChangeAmpelpfad_ge_ve.UseVisualStyleBackColor = True
        '
        'GroupR
        '
        Me.GroupR.Controls.Add(Me.ampelPfad_r_kl)
        Me.GroupR.Controls.Add(Me.btn_ChangeAmpelpfad_r_kl)
        Me.GroupR.Controls.Add(Me.pic_r_kl)
        Me.GroupR.Controls.Add(Me.btn_ChangeAmpelpfad_r)
        Me.GroupR.Controls.Add(Me.ampelPfad_r)
        Me.GroupR.Controls.Add(Me.pic_r)
        Me.GroupR.Controls.Add(Me.ampelPfad_r_ve)
        Me.GroupR.Controls.Add(Me.btn_ChangeAmpelpfad_r_ve)
        Me.GroupR.Controls.Add(Me.pic_r_ve)
        Me.GroupR.Location = New System.Drawing.Point(6, 348)
        Me.GroupR.Name = "GroupR"
        Me.GroupR.Size = New System.Drawing.Size(619, 149)
        Me.GroupR.TabIndex = 24
        Me.GroupR.TabStop = False
        Me.GroupR.Text = "Rot"
        '
        'ampelPfad_r_kl
        '
        Me.ampelPfad_r_kl.AutoSize = True
        Me.ampelPfad_r_kl.Location = New System.Drawing.Point(163, 125)
        Me.ampelPfad_r_kl.Name = "ampelPfad_r_kl"
        Me.ampelPfad_r_kl.Size = New System.Drawing.Size(29, 13)
        Me.ampelPfad_r_kl.TabIndex = 12
        Me.ampelPfad_r_kl.Text = "Pfad"
        '
        'btn_ChangeAmpelpfad_r_kl
        '
        Me.btn_ChangeAmpelpfad_r_kl.Location = New System.Drawing.Point(6, 120)
        Me.btn_ChangeAmpelpfad_r_kl.Name = "btn_ChangeAmpelpfad_r_kl"
        Me.btn_ChangeAmpelpfad_r_kl.Size = New System.Drawing.Size(75, 23)
        Me.btn_ChangeAmpelpfad_r_kl.TabIndex = 13
        Me.btn_ChangeAmpelpfad_r_kl.Text = "Ändern"
        Me.btn_ChangeAmpelpfad_r_kl.UseVisualStyleBackColor = True
        '
        'pic_r_kl
        '
        Me.pic_r_kl.Location = New System.Drawing.Point(124, 122)
        Me.pic_r_kl.Name = "pic_r_kl"
        Me.pic_r_kl.Size = New System.Drawing.Size(21, 21)
        Me.pic_r_kl.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_r_kl.TabIndex = 14
        Me.pic_r_kl.TabStop = False
        '
        'btn_ChangeAmpelpfad_r
        '
        Me.btn_ChangeAmpelpfad_r.Location = New System.Drawing.Point(6, 19)
        Me.btn_ChangeAmpelpfad_r.Name = "btn_ChangeAmpelpfad_r"
        Me.btn_ChangeAmpelpfad_r.Size = New System.Drawing.Size(75, 23)
        Me.btn_ChangeAmpelpfad_r.TabIndex = 7
        Me.btn_ChangeAmpelpfad_r.Text = "Ändern"
        Me.btn_ChangeAmpelpfad_r.UseVisualStyleBackColor = True
        '
        'ampelPfad_r
        '
        Me.ampelPfad_r.AutoSize = True
        Me.ampelPfad_r.Location = New System.Drawing.Point(165, 24)
        Me.ampelPfad_r.Name = "ampelPfad_r"
        Me.ampelPfad_r.Size = New System.Drawing.Size(29, 13)
        Me.ampelPfad_r.TabIndex = 6
        Me.ampelPfad_r.Text = "Pfad"
        '
        'pic_r
        '
        Me.pic_r.Location = New System.Drawing.Point(124, 19)
        Me.pic_r.Name = "pic_r"
        Me.pic_r.Size = New System.Drawing.Size(21, 54)
        Me.pic_r.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_r.TabIndex = 8
        Me.pic_r.TabStop = False
        '
        'ampelPfad_r_ve
        '
        Me.ampelPfad_r_ve.AutoSize = True
        Me.ampelPfad_r_ve.Location = New System.Drawing.Point(163, 86)
        Me.ampelPfad_r_ve.Name = "ampelPfad_r_ve"
        Me.ampelPfad_r_ve.Size = New System.Drawing.Size(29, 13)
        Me.ampelPfad_r_ve.TabIndex = 9
        Me.ampelPfad_r_ve.Text = "Pfad"
        '
        'btn_ChangeAmpelpfad_r_ve
        '
        Me.btn_ChangeAmpelpfad_r_ve.Location = New System.Drawing.Point(6, 81)
        Me.btn_ChangeAmpelpfad_r_ve.Name = "btn_ChangeAmpelpfad_r_ve"
        Me.btn_ChangeAmpelpfad_r_ve.Size = New System.Drawing.Size(75, 23)
        Me.btn_ChangeAmpelpfad_r_ve.TabIndex = 10
        Me.btn_ChangeAmpelpfad_r_ve.Text = "Ändern"
        Me.btn_ChangeAmpelpfad_r_ve.UseVisualStyleBackColor = True
        '
        'pic_r_ve
        '
        Me.pic_r_ve.Location = New System.Drawing.Point(91, 83)
        Me.pic_r_ve.Name = "pic_r_ve"
        Me.pic_r_ve.Size = New System.Drawing.Size(54, 21)
        Me.pic_r_ve.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_r_ve.TabIndex = 11
        Me.pic_r_ve.TabStop = False
        '
        'GroupGr
        '
        Me.GroupGr.Controls.Add(Me.ampelPfad_gr_kl)
        Me.GroupGr.Controls.Add(Me.btn_ChangeAmpelpfad_gr_kl)
        Me.GroupGr.Controls.Add(Me.pic_gr_kl)
        Me.GroupGr.Controls.Add(Me.btn_ChangeAmpelpfad_gr)
        Me.GroupGr.Controls.Add(Me.ampelPfad_gr)
        Me.GroupGr.Controls.Add(Me.pic_gr)
        Me.GroupGr.Controls.Add(Me.ampelPfad_gr_ve)
        Me.GroupGr.Controls.Add(Me.btn_ChangeAmpelpfad_gr_ve)
        Me.GroupGr.Controls.Add(Me.pic_gr_ve)
        Me.GroupGr.Location = New System.Drawing.Point(6, 56)
        Me.GroupGr.Name = "GroupGr"
        Me.GroupGr.Size = New System.Drawing.Size(619, 146)
        Me.GroupGr.TabIndex = 23
        Me.GroupGr.TabStop = False
        Me.GroupGr.Text = "Grün"
        '
        'ampelPfad_gr_kl
        '
        Me.ampelPfad_gr_kl.AutoSize = True
        Me.ampelPfad_gr_kl.Location = New System.Drawing.Point(163, 122)
        Me.ampelPfad_gr_kl.Name = "ampelPfad_gr_kl"
        Me.ampelPfad_gr_kl.Size = New System.Drawing.Size(29, 13)
        Me.ampelPfad_gr_kl.TabIndex = 23
        Me.ampelPfad_gr_kl.Text = "Pfad"
        '
        'btn_ChangeAmpelpfad_gr_kl
        '
        Me.btn_ChangeAmpelpfad_gr_kl.Location = New System.Drawing.Point(6, 117)
        Me.btn_ChangeAmpelpfad_gr_kl.Name = "btn_ChangeAmpelpfad_gr_kl"
        Me.btn_ChangeAmpelpfad_gr_kl.Size = New System.Drawing.Size(75, 23)
        Me.btn_ChangeAmpelpfad_gr_kl.TabIndex = 24
        Me.btn_ChangeAmpelpfad_gr_kl.Text = "Ändern"
        Me.btn_ChangeAmpelpfad_gr_kl.UseVisualStyleBackColor = True
        '
        'pic_gr_kl
        '
        Me.pic_gr_kl.Location = New System.Drawing.Point(124, 119)
        Me.pic_gr_kl.Name = "pic_gr_kl"
        Me.pic_gr_kl.Size = New System.Drawing.Size(21, 21)
        Me.pic_gr_kl.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_gr_kl.TabIndex = 25
        Me.pic_gr_kl.TabStop = False
        '
        'btn_ChangeAmpelpfad_gr
        '
        Me.btn_ChangeAmpelpfad_gr.Location = New System.Drawing.Point(6, 19)
        Me.btn_ChangeAmpelpfad_gr.Name = "btn_ChangeAmpelpfad_gr"
        Me.btn_ChangeAmpelpfad_gr.Size = New System.Drawing.Size(75, 23)
        Me.btn_ChangeAmpelpfad_gr.TabIndex = 7
        Me.btn_ChangeAmpelpfad_gr.Text = "Ändern"
        Me.btn_ChangeAmpelpfad_gr.UseVisualStyleBackColor = True
        '
        'ampelPfad_gr
        '
        Me.ampelPfad_gr.AutoSize = True
        Me.ampelPfad_gr.Location = New System.Drawing.Point(165, 24)
        Me.ampelPfad_gr.Name = "ampelPfad_gr"
        Me.ampelPfad_gr.Size = New System.Drawing.Size(29, 13)
        Me.ampelPfad_gr.TabIndex = 6
        Me.ampelPfad_gr.Text = "Pfad"
        '
        'pic_gr
        '
        Me.pic_gr.Location = New System.Drawing.Point(124, 21)
        Me.pic_gr.Name = "pic_gr"
        Me.pic_gr.Size = New System.Drawing.Size(21, 54)
        Me.pic_gr.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_gr.TabIndex = 8
        Me.pic_gr.TabStop = False
        '
        'ampelPfad_gr_ve
        '
        Me.ampelPfad_gr_ve.AutoSize = True
        Me.ampelPfad_gr_ve.Location = New System.Drawing.Point(163, 86)
        Me.ampelPfad_gr_ve.Name = "ampelPfad_gr_ve"
        Me.ampelPfad_gr_ve.Size = New System.Drawing.Size(29, 13)
        Me.ampelPfad_gr_ve.TabIndex = 9
        Me.ampelPfad_gr_ve.Text = "Pfad"
        '
        'btn_ChangeAmpelpfad_gr_ve
        '
        Me.btn_ChangeAmpelpfad_gr_ve.Location = New System.Drawing.Point(6, 81)
        Me.btn_ChangeAmpelpfad_gr_ve.Name = "btn_ChangeAmpelpfad_gr_ve"
        Me.btn_ChangeAmpelpfad_gr_ve.Size = New System.Drawing.Size(75, 23)
        Me.btn_ChangeAmpelpfad_gr_ve.TabIndex = 10
        Me.btn_ChangeAmpelpfad_gr_ve.Text = "Ändern"
        Me.btn_ChangeAmpelpfad_gr_ve.UseVisualStyleBackColor = True
        '
        'pic_gr_ve
        '
        Me.pic_gr_ve.Location = New System.Drawing.Point(93, 83)
        Me.pic_gr_ve.Name = "pic_gr_ve"
        Me.pic_gr_ve.Size = New System.Drawing.Size(54, 21)
        Me.pic_gr_ve.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pic_gr_ve.TabIndex = 11
        Me.pic_gr_ve.TabStop = False
        '
        'Radio_ampel_Custom
        '
        Me.Radio_ampel_Custom.AutoSize = True
        Me.Radio_ampel_Custom.Location = New System.Drawing.Point(3, 34)
        Me.Radio_ampel_Custom.Name = "Radio_ampel_Custom"
        Me.Radio_ampel_Custom.Size = New System.Drawing.Size(107, 17)
        Me.Radio_ampel_Custom.TabIndex = 13
        Me.Radio_ampel_Custom.Text = "Eigener Standard"
        Me.Radio_ampel_Custom.UseVisualStyleBackColor = True
        '
        'radio_ampel_system
        '
        Me.radio_ampel_system.AutoSize = True
        Me.radio_ampel_system.Location = New System.Drawing.Point(3, 6)
        Me.radio_ampel_system.Name = "radio_ampel_system"
        Me.radio_ampel_system.Size = New System.Drawing.Size(100, 17)
        Me.radio_ampel_system.TabIndex = 12
        Me.radio_ampel_system.Text = "Systemstandard"
        Me.radio_ampel_system.UseVisualStyleBackColor = True
        '
        'ampel_sel
        '
        Me.ampel_sel.Image = My.Resources.Resource1.ampelgr_ve
        Me.ampel_sel.Location = New System.Drawing.Point(135, 7)
        Me.ampel_sel.Name = "ampel_sel"
        Me.ampel_sel.Size = New System.Drawing.Size(54, 21)
        Me.ampel_sel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ampel_sel.TabIndex = 5
        Me.ampel_sel.TabStop = False
        '
        'Links
        '
        Me.Links.Controls.Add(Me.grpbox_Links)
        Me.Links.Location = New System.Drawing.Point(4, 22)
        Me.Links.Name = "Links"
        Me.Links.Size = New System.Drawing.Size(631, 503)
        Me.Links.TabIndex = 7
        Me.Links.Text = "Links"
        Me.Links.UseVisualStyleBackColor = True
        '
        'grpbox_Links
        '
        Me.grpbox_Links.Controls.Add(Me.Link3)
        Me.grpbox_Links.Controls.Add(Me.Label39)
        Me.grpbox_Links.Controls.Add(Me.Link2)
        Me.grpbox_Links.Controls.Add(Me.Label40)
        Me.grpbox_Links.Controls.Add(Me.Link1)
        Me.grpbox_Links.Controls.Add(Me.Label41)
        Me.grpbox_Links.Location = New System.Drawing.Point(12, 16)
        Me.grpbox_Links.Name = "grpbox_Links"
        Me.grpbox_Links.Size = New System.Drawing.Size(599, 100)
        Me.grpbox_Links.TabIndex = 9
        Me.grpbox_Links.TabStop = False
        Me.grpbox_Links.Text = "Firmenlinks"
        '
        'Link3
        '
        Me.Link3.Location = New System.Drawing.Point(94, 66)
        Me.Link3.Name = "Link3"
        Me.Link3.Size = New System.Drawing.Size(499, 20)
        Me.Link3.TabIndex = 5
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(6, 69)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(36, 13)
        Me.Label39.TabIndex = 4
        Me.Label39.Text = "Link 3"
        '
        'Link2
        '
        Me.Link2.Location = New System.Drawing.Point(94, 40)
        Me.Link2.Name = "Link2"
        Me.Link2.Size = New System.Drawing.Size(499, 20)
        Me.Link2.TabIndex = 3
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(6, 43)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(36, 13)
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "Link 2"
        '
        'Link1
        '
        Me.Link1.Location = New System.Drawing.Point(94, 13)
        Me.Link1.Name = "Link1"
        Me.Link1.Size = New System.Drawing.Size(499, 20)
        Me.Link1.TabIndex = 1
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(6, 16)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(36, 13)
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "Link 1"
        '
        'Sync
        '
        Me.Sync.Controls.Add(Me.Label51)
        Me.Sync.Controls.Add(Me.tbx_Syncfile_save)
        Me.Sync.Controls.Add(Me.btn_SyncSpeichern)
        Me.Sync.Controls.Add(Me.lbl_Syncfile_Save)
        Me.Sync.Location = New System.Drawing.Point(4, 22)
        Me.Sync.Name = "Sync"
        Me.Sync.Padding = New System.Windows.Forms.Padding(3)
        Me.Sync.Size = New System.Drawing.Size(631, 503)
        Me.Sync.TabIndex = 8
        Me.Sync.Text = "Sync"
        Me.Sync.UseVisualStyleBackColor = True
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(17, 156)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(309, 13)
        Me.Label51.TabIndex = 10
        Me.Label51.Text = "Hier können Sie die Einstellungen der anderen Reiter speichern."
        '
        'tbx_Syncfile_save
        '
        Me.tbx_Syncfile_save.AutoSize = True
        Me.tbx_Syncfile_save.Location = New System.Drawing.Point(234, 70)
        Me.tbx_Syncfile_save.MaximumSize = New System.Drawing.Size(400, 50)
        Me.tbx_Syncfile_save.Name = "tbx_Syncfile_save"
        Me.tbx_Syncfile_save.Size = New System.Drawing.Size(206, 13)
        Me.tbx_Syncfile_save.TabIndex = 9
        Me.tbx_Syncfile_save.Text = "c:\temp\Zalrino\CorporateDesign.fcs"
        '
        'btn_SyncSpeichern
        '
        Me.btn_SyncSpeichern.Location = New System.Drawing.Point(20, 17)
        Me.btn_SyncSpeichern.Name = "btn_SyncSpeichern"
        Me.btn_SyncSpeichern.Size = New System.Drawing.Size(143, 23)
        Me.btn_SyncSpeichern.TabIndex = 8
        Me.btn_SyncSpeichern.Text = "Syncfile speichern"
        Me.btn_SyncSpeichern.UseVisualStyleBackColor = True
        '
        'lbl_Syncfile_Save
        '
        Me.lbl_Syncfile_Save.AutoSize = True
        Me.lbl_Syncfile_Save.Location = New System.Drawing.Point(17, 70)
        Me.lbl_Syncfile_Save.Name = "lbl_Syncfile_Save"
        Me.lbl_Syncfile_Save.Size = New System.Drawing.Size(146, 13)
        Me.lbl_Syncfile_Save.TabIndex = 2
        Me.lbl_Syncfile_Save.Text = "zuletzt gespeichertes Syncfile"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'btn_Reset
        '
        Me.btn_Reset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn_Reset.Enabled = False
        Me.btn_Reset.Location = New System.Drawing.Point(28, 550)
        Me.btn_Reset.Name = "btn_Reset"
        Me.btn_Reset.Size = New System.Drawing.Size(75, 23)
        Me.btn_Reset.TabIndex = 11
        Me.btn_Reset.Text = "Reset"
        Me.btn_Reset.UseVisualStyleBackColor = True
        '
        'FontDialog1
        '
        Me.FontDialog1.AllowScriptChange = False
        Me.FontDialog1.AllowSimulations = False
        Me.FontDialog1.AllowVerticalFonts = False
        Me.FontDialog1.Color = System.Drawing.SystemColors.ControlText
        Me.FontDialog1.FontMustExist = True
        Me.FontDialog1.ShowEffects = False
        '
        'allow_reset
        '
        Me.allow_reset.AutoSize = True
        Me.allow_reset.Location = New System.Drawing.Point(12, 555)
        Me.allow_reset.Name = "allow_reset"
        Me.allow_reset.Size = New System.Drawing.Size(15, 14)
        Me.allow_reset.TabIndex = 12
        Me.allow_reset.UseVisualStyleBackColor = True
        '
        'Cmb_optionsmodus
        '
        Me.Cmb_optionsmodus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_optionsmodus.FormattingEnabled = True
        Me.Cmb_optionsmodus.Items.AddRange(New Object() {"Corporate Design (CD)", "Custom settings"})
        Me.Cmb_optionsmodus.Location = New System.Drawing.Point(509, 7)
        Me.Cmb_optionsmodus.Name = "Cmb_optionsmodus"
        Me.Cmb_optionsmodus.Size = New System.Drawing.Size(142, 21)
        Me.Cmb_optionsmodus.TabIndex = 13
        '
        'Adminmenu
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(663, 578)
        Me.Controls.Add(Me.Cmb_optionsmodus)
        Me.Controls.Add(Me.allow_reset)
        Me.Controls.Add(Me.btn_Reset)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Adminmenu"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Admin"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.Datei.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pic_cust_logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Texttab.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        CType(Me.zeilenabstand_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.zeilenabstand_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.zeilenabstand_1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        CType(Me.stdtxt_farbe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stdtxt_seitenrand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stdtxt_groesse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stdtxt_zeilenabstand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        CType(Me.Aufz2_image_show, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Aufz1_image_show, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Aufz2_color, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Aufz1_color, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        CType(Me.abstand_oben, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl_Sub_Unterschrift_Schriftfarbe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.markierColor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Farbe.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.CD_shape10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_shape9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_shape8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_shape7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_shape6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_shape5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_shape4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_shape3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_shape2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CD_shape1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Anordnung.ResumeLayout(False)
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        CType(Me.Dateiname_Abstand_l, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Dateiname_Abstand, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        CType(Me.rastergrenze_rechts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rastergrenze_links, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rastergrenze, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Formen.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.stoerer_farbe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        CType(Me.stdform_randfarbe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stdform_randdicke, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stdform_color, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        CType(Me.harvey_color3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.harvey_color2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.harvey_color1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        CType(Me.plusminus_color3_front, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.plusminus_color2_front, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.plusminus_color1_front, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.plusminus_color3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.plusminus_color2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.plusminus_color1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        CType(Me.number_color3_front, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.number_color2_front, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.number_color1_front, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.number_color3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.number_color2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.number_color1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        CType(Me.pfeil_color3_front, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pfeil_color2_front, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pfeil_color1_front, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pfeil_color3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pfeil_color2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pfeil_color1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        CType(Me.status_randdicke, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.status_farbe_kreuz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.status_farbe_haken, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.status_farbe_box, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.PostIt_y, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PostIt_x, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.postitColor_cstm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        CType(Me.Stempel_fontsize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stempel_color_font, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Stempel_hoch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Stempel_breit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Stempel_y, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Stempel_x, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stempel_color_cstm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Ampel.ResumeLayout(False)
        Me.Ampel.PerformLayout()
        Me.GroupgGe.ResumeLayout(False)
        Me.GroupgGe.PerformLayout()
        CType(Me.pic_ge_kl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_ge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_ge_ve, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupR.ResumeLayout(False)
        Me.GroupR.PerformLayout()
        CType(Me.pic_r_kl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_r, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_r_ve, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupGr.ResumeLayout(False)
        Me.GroupGr.PerformLayout()
        CType(Me.pic_gr_kl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_gr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_gr_ve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ampel_sel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Links.ResumeLayout(False)
        Me.grpbox_Links.ResumeLayout(False)
        Me.grpbox_Links.PerformLayout()
        Me.Sync.ResumeLayout(False)
        Me.Sync.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
