' Fills the admin settings form with stored values each time it loads. It first fixes the options
' mode to "Corporate Design (CD)" and sets up the image file dialog. Then it works tab by tab: it
' sets each caption in German or English according to localSettings.Default.Sprache, and copies
' the values from globalSettings.Default into the matching controls. Checkbox and radio states are
' assigned before the Enabled and Visible lines that read them, so dependent controls match the
' stored switches. Several position fields are also checked against the active presentation's
' slide master size, and their labels turn red when the stored position does not fit.
Imports Microsoft.Office.Core
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Drawing.Color

Partial Public Class Adminmenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The empty parameter list works because Visual Basic allows relaxed delegates, so the handler
    ''' runs on the form's Load event without the sender and event arguments. The method only reads
    ''' settings and the presentation size, and nothing here writes values back. Because the
    ''' controls are refilled from globalSettings on every load, unsaved edits from an earlier
    ''' opening of the form do not survive.
    ''' </summary>
    Private Sub Adminmenu_Load() Handles MyBase.Load


        ' The later checks compare SelectedItem against this exact string. Setting it here is what
        ' makes those CD-mode branches apply.
        Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)"
        ' The title is built from the selected item, so it reads "Admin - Corporate Design (CD)"
        ' as long as that entry was selected on the line above.
        Me.Text = "Admin - " & Cmb_optionsmodus.SelectedItem

        ' These dialog settings stay on the OpenFileDialog1 instance after Load ends. Multiselect
        ' off means a pick returns exactly one file in FileName.
        OpenFileDialog1.Multiselect = False
        ' The filter is a series of description|pattern pairs, so it gives three choices. The user
        ' sees one image type at a time, PNG first by default, rather than all three together.
        OpenFileDialog1.Filter = "PNG|*.png|JPG|*.jpg|GIF|*.gif"
        ' Clearing FileName stops the dialog from opening with a file name left over from an
        ' earlier selection.
        OpenFileDialog1.FileName = ""

        ' The reset button's caption is decided only once here, from the checkbox's state at load
        ' time. Checking or unchecking allow_reset later does not change this text through this
        ' method.
        If allow_reset.Checked = True Then
            btn_Reset.Text = "Reset!"
        Else
            btn_Reset.Text = "<-- Reset"
        End If

        ' ---- Registerkarte Datei -----
        If ThisAddIn.CorporatePreSet = "BRIRATOR" Then
            ' For this preset, three groups are hidden: GroupBox22 (file name position),
            ' GroupBox21 (stamp) and GroupBox8 (disruptor), as their captions further down show.
            ' Their captions and values are still filled below, so the controls hold correct data
            ' even though they are not shown.
            GroupBox22.Visible = False
            GroupBox21.Visible = False
            GroupBox8.Visible = False
        End If

        ' Each caption is set by two separate tests, one for "DE" and one for "EN". Any other
        ' Sprache value matches neither test and leaves the caption the designer set. The same
        ' pattern repeats for every caption in this method.
        If localSettings.Default.Sprache = "DE" Then
            ' Tabs are addressed by index, so the captions depend on the tab order in the
            ' designer. Indexes 0, 2, 3, 4 and 5 are renamed in this method, and the tab at index
            ' 1 gets no caption here.
            TabControl1.TabPages(0).Text = "Datei"
        End If
        If localSettings.Default.Sprache = "EN" Then
            TabControl1.TabPages(0).Text = "File"
        End If
        If localSettings.Default.Sprache = "DE" Then
            GroupBox1.Text = "Firmendaten"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox1.Text = "Company data"
        End If
        If localSettings.Default.Sprache = "DE" Then
            ' Several buttons share the same "Ändern"/"Change" caption. Each one is still set on
            ' its own because each is a separate control.
            btn_change_Cutomer_ID.Text = "Ändern"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_change_Cutomer_ID.Text = "Change"
        End If
        If localSettings.Default.Sprache = "DE" Then
            ' The text of txt_Kunde is overwritten with a caption here, so this control serves as
            ' a label beside the customer ID, not as an input field.
            txt_Kunde.Text = "Firmenkürzel"
        End If
        If localSettings.Default.Sprache = "EN" Then
            txt_Kunde.Text = "Company name"
        End If
        If localSettings.Default.Sprache = "DE" Then
            btn_Change_Customer_Logo.Text = "Ändern"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_Change_Customer_Logo.Text = "Change"
        End If
        If localSettings.Default.Sprache = "DE" Then
            GroupBox2.Text = "Vorlagen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox2.Text = "Templates"
        End If
        If localSettings.Default.Sprache = "DE" Then
            txt_deutsch_Vorlage.Text = "Deutsch"
        End If
        If localSettings.Default.Sprache = "EN" Then
            txt_deutsch_Vorlage.Text = "German"
        End If
        If localSettings.Default.Sprache = "DE" Then
            btn_change_template_path_de.Text = "Ändern"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_change_template_path_de.Text = "Change"
        End If
        If localSettings.Default.Sprache = "DE" Then
            chk_template_engl.Text = "Englisch"
        End If
        If localSettings.Default.Sprache = "EN" Then
            chk_template_engl.Text = "English"
        End If
        If localSettings.Default.Sprache = "DE" Then
            btn_change_template_path_en.Text = "Ändern"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_change_template_path_en.Text = "Change"
        End If
        If localSettings.Default.Sprache = "DE" Then
            GroupBox3.Text = "Bibliotheken"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox3.Text = "Libraries"
        End If
        If localSettings.Default.Sprache = "DE" Then
            btn_change_lib_chart_path.Text = "Ändern"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_change_lib_chart_path.Text = "Change"
        End If
        If localSettings.Default.Sprache = "DE" Then
            chk_bibo_diagramm.Text = "Diagramme"
        End If
        If localSettings.Default.Sprache = "EN" Then
            chk_bibo_diagramm.Text = "Diagrams"
        End If
        If localSettings.Default.Sprache = "DE" Then
            btn_change_lib_diagram_path.Text = "Ändern"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_change_lib_diagram_path.Text = "Change"
        End If
        If localSettings.Default.Sprache = "DE" Then
            GroupBox5.Text = "Flexible Biliothek"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox5.Text = "Flexible library"
        End If
        If localSettings.Default.Sprache = "DE" Then
            chk_bibo_flex.Text = "Aktivieren"
        End If
        If localSettings.Default.Sprache = "EN" Then
            chk_bibo_flex.Text = "Activate"
        End If
        If localSettings.Default.Sprache = "DE" Then
            btn_change_lib_flex_path.Text = "Ändern"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_change_lib_flex_path.Text = "Change"
        End If
        If localSettings.Default.Sprache = "DE" Then
            btn_change_lib_flex_name.Text = "Ändern"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_change_lib_flex_name.Text = "Change"
        End If

        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ' The string indexer of TabPages looks up a page by its Name, not by its caption. It
            ' therefore still finds this page after its caption became "File" in English. A tab
            ' page named "Datei" has to exist, or the lookup yields Nothing before Enabled is set.
            TabControl1.TabPages("Datei").Enabled = True
        End If

        ' The customer ID comes straight from global settings. The label is made visible only in
        ' CD mode, which the first lines of this method always select.
        Label_Kunde.Text = globalSettings.Default.Customer_ID
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            Label_Kunde.Visible = True
        End If
        ' ImageLocation makes the PictureBox load the logo from the stored path, so the preview
        ' shows whatever file that path currently points to.
        pic_cust_logo.ImageLocation = globalSettings.Default.Customer_logo
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            pic_cust_logo.Visible = True
        End If
        ' Both template paths are filled whether or not an English template is switched on. This
        ' lets the English path reappear as soon as its checkbox is ticked.
        Vorlagenpfad_de.Text = globalSettings.Default.template_de
        Vorlagenpfad_en.Text = globalSettings.Default.template_en
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            Vorlagenpfad_de.Visible = True
        End If
        ' The stored English-template flag drives the checkbox. The checkbox state then enables
        ' the change button and sets the path's visibility. The CD-mode branch that follows sets
        ' Visible to True afterwards, and the later assignment wins. In CD mode the English path
        ' therefore shows even when the checkbox is unchecked, while the button stays disabled.
        chk_template_engl.Checked = globalSettings.Default.template_english_exists
        Vorlagenpfad_en.Text = globalSettings.Default.template_en
        btn_change_template_path_en.Enabled = chk_template_engl.Checked
        Vorlagenpfad_en.Visible = chk_template_engl.Checked
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            Vorlagenpfad_en.Visible = True
        End If

        bibo_chart_pfad.Text = globalSettings.Default.library_chart
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            bibo_chart_pfad.Visible = True
        End If
        ' The diagram library path follows the same order as the English template: the path is
        ' visible in CD mode, then the checkbox sets visibility, then CD mode sets it back to
        ' True.
        bibo_diagr_pfad.Text = globalSettings.Default.library_diagram
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            bibo_diagr_pfad.Visible = True
        End If
        chk_bibo_diagramm.Checked = globalSettings.Default.library_diagram_exists
        ' The change button follows the diagram checkbox alone. No later line overrides it, so
        ' when the checkbox is unchecked the path can still show in CD mode but cannot be changed.
        btn_change_lib_diagram_path.Enabled = chk_bibo_diagramm.Checked
        bibo_diagr_pfad.Visible = chk_bibo_diagramm.Checked
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            bibo_diagr_pfad.Visible = True
        End If
        bibo_flex_pfad.Text = globalSettings.Default.library_flex
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            bibo_flex_pfad.Visible = True
        End If
        ' The German flexible-library name is shown whichever interface language is set.
        bibo_flex_name.Text = globalSettings.Default.library_flex_name_de
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            bibo_flex_name.Visible = True
        End If
        ' For the flexible library, the checkbox-driven lines come after the CD-mode Visible
        ' lines, so the checkbox has the last word. When library_flex_exists is False, the path,
        ' the name and txt_flexibibo are hidden and both change buttons are disabled, even in CD
        ' mode.
        chk_bibo_flex.Checked = globalSettings.Default.library_flex_exists

        btn_change_lib_flex_path.Enabled = chk_bibo_flex.Checked
        btn_change_lib_flex_name.Enabled = chk_bibo_flex.Checked

        bibo_flex_pfad.Visible = chk_bibo_flex.Checked
        bibo_flex_name.Visible = chk_bibo_flex.Checked
        txt_flexibibo.Visible = chk_bibo_flex.Checked

        If localSettings.Default.Sprache = "DE" Then
            ' This is the color tab at index 2. The Light/Dark 1 and 2 labels and Accent 1 to 6
            ' labels below name the color slots of a presentation's color scheme.
            TabControl1.TabPages(2).Text = "Farbe"
        End If
        If localSettings.Default.Sprache = "EN" Then
            TabControl1.TabPages(2).Text = "Color"
        End If

        If localSettings.Default.Sprache = "DE" Then
            Label24.Text = "Text / Hintergund - Hell 1"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label24.Text = "Text / Background - Light 1"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label25.Text = "Text / Hintergund - Dunkel 1"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label25.Text = "Text / Background - Dark 1"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label27.Text = "Text / Hintergund - Hell 2"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label27.Text = "Text / Background - Light 2"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label26.Text = "Text / Hintergund - Dunkel 2"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label26.Text = "Text / Background - Dark 2"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label33.Text = "Akzent 1"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label33.Text = "Accent 1"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label28.Text = "Akzent 2"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label28.Text = "Accent 2"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label29.Text = "Akzent 3"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label29.Text = "Accent 3"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label30.Text = "Akzent 4"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label30.Text = "Accent 4"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label31.Text = "Akzent 5"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label31.Text = "Accent 5"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label32.Text = "Akzent 6"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label32.Text = "Accent 6"
        End If
        If localSettings.Default.Sprache = "DE" Then
            ' This button caption offers to take the colors from the active presentation, as an
            ' alternative to the stored colors shown below.
            btn_getcolors.Text = "Farben der aktuellen Präsentation wählen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_getcolors.Text = "Get colors of active presentation"
        End If
        ' The ten CD colors are shown as swatches through each panel's BackColor. The order is the
        ' stored order color_CD_shape1 to color_CD_shape10, one setting per swatch.
        CD_shape1.BackColor = globalSettings.Default.color_CD_shape1
        CD_shape2.BackColor = globalSettings.Default.color_CD_shape2
        CD_shape3.BackColor = globalSettings.Default.color_CD_shape3
        CD_shape4.BackColor = globalSettings.Default.color_CD_shape4
        CD_shape5.BackColor = globalSettings.Default.color_CD_shape5
        CD_shape6.BackColor = globalSettings.Default.color_CD_shape6
        CD_shape7.BackColor = globalSettings.Default.color_CD_shape7
        CD_shape8.BackColor = globalSettings.Default.color_CD_shape8
        CD_shape9.BackColor = globalSettings.Default.color_CD_shape9
        CD_shape10.BackColor = globalSettings.Default.color_CD_shape10


        If localSettings.Default.Sprache = "DE" Then
            GroupBox9.Text = "Standardschrift"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox9.Text = "Standard font"
        End If
        If localSettings.Default.Sprache = "DE" Then
            btn_change_std_schriftart.Text = "Ändern"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_change_std_schriftart.Text = "Change"
        End If

        If localSettings.Default.Sprache = "DE" Then
            GroupBox17.Text = "Standardtextfeld"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox17.Text = "Standard text field"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label49.Text = "Textgröße"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label49.Text = "Text size"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label35.Text = "Zeilenabstand"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label35.Text = "Line spacing"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label50.Text = "Innerer Seitenrand"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label50.Text = "Inner border space"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label17.Text = "Ausrichtung hor."
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label17.Text = "Alignment hor."
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label37.Text = "Ausrichtung ver."
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label37.Text = "Alignment ver."
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label36.Text = "Größenanpasssung"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label36.Text = "Size adaption"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label52.Text = "Schriftfarbe"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label52.Text = "Font color"
        End If
        If localSettings.Default.Sprache = "DE" Then
            GroupBox14.Text = "Sub-Titel"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox14.Text = "Sub title"
        End If
        If localSettings.Default.Sprache = "DE" Then
            btn_change_Sub_Unterschrift_Schriftart.Text = "Ändern"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_change_Sub_Unterschrift_Schriftart.Text = "Change"
        End If
        If localSettings.Default.Sprache = "DE" Then
            chk_Sub_Unterschrift_Fett.Text = "Fett"
        End If
        If localSettings.Default.Sprache = "EN" Then
            chk_Sub_Unterschrift_Fett.Text = "Bold"
        End If
        If localSettings.Default.Sprache = "DE" Then
            chk_Sub_Unterschrift_Kursiv.Text = "Kursiv"
        End If
        If localSettings.Default.Sprache = "EN" Then
            chk_Sub_Unterschrift_Kursiv.Text = "Italic"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label14.Text = "Abstand oberer Rand"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label14.Text = "Distance to top border"
        End If
        If localSettings.Default.Sprache = "DE" Then
            GroupBox6.Text = "Hervorheben"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox6.Text = "Highlight"
        End If
        If localSettings.Default.Sprache = "DE" Then
            chk_mark_format_bold.Text = "Fett"
        End If
        If localSettings.Default.Sprache = "EN" Then
            chk_mark_format_bold.Text = "Bold"
        End If
        If localSettings.Default.Sprache = "DE" Then
            chk_mark_format_italic.Text = "Kursiv"
        End If
        If localSettings.Default.Sprache = "EN" Then
            chk_mark_format_italic.Text = "Italic"
        End If
        If localSettings.Default.Sprache = "DE" Then
            chk_mark_format_underline.Text = "Unterstrichen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            chk_mark_format_underline.Text = "Underline"
        End If
        If localSettings.Default.Sprache = "DE" Then
            GroupBox15.Text = "Aufzählungszeichen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox15.Text = "Bullets"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label12.Text = "Hauptlevel"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label12.Text = "Main level"
        End If
        If localSettings.Default.Sprache = "DE" Then
            btn_change_Aufz1_schrift.Text = "Ändern"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_change_Aufz1_schrift.Text = "Change"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label13.Text = "Sublevel"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label13.Text = "Sub level"
        End If
        If localSettings.Default.Sprache = "DE" Then
            btn_change_Aufz2_schrift.Text = "Ändern"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_change_Aufz2_schrift.Text = "Change"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Aufz1_image_change.Text = "Bild"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Aufz1_image_change.Text = "Picture"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Aufz2_image_change.Text = "Bild"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Aufz2_image_change.Text = "Picture"
        End If
        If localSettings.Default.Sprache = "DE" Then
            GroupBox18.Text = "Zeilenabstandsoptionen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox18.Text = "Line spacing options"
        End If

        ' The label shows the font's name written in that same font, so the admin sees a preview
        ' of the standard font rather than only its name.
        lbl_schriftart_std.Text = globalSettings.Default.font_standard.Name
        lbl_schriftart_std.Font = globalSettings.Default.font_standard
        ' These are NumericUpDown controls. Assigning a Value outside a control's Minimum to
        ' Maximum range throws ArgumentOutOfRangeException, which would stop Load at that point.
        ' The stored values must therefore lie within the ranges set in the designer. The same
        ' holds for every .Value assignment below.
        stdtxt_groesse.Value = globalSettings.Default.stdtxt_groesse
        stdtxt_zeilenabstand.Value = globalSettings.Default.stdtxt_zeilenabstand
        stdtxt_seitenrand.Value = globalSettings.Default.stdtxt_seitenrand
        ' The three alignment and size-adjustment settings are set through SelectedItem. For an
        ' entry to appear selected, the stored string has to equal one of the items in that combo
        ' box's list.
        stdtxt_Ausr_hor.SelectedItem = globalSettings.Default.stdtxt_Ausr_hor
        stdtxt_Ausr_ver.SelectedItem = globalSettings.Default.stdtxt_Ausr_ver
        stdtxt_Gr_anp.SelectedItem = globalSettings.Default.stdtxt_Gr_anp
        ' The standard text color is shown as the swatch's background, not as the label's text
        ' color.
        stdtxt_farbe.BackColor = globalSettings.Default.font_standard_color

        ' The highlight color and its three format switches are independent of each other, so any
        ' mix of bold, italic and underline can be stored together with the color.
        markierColor.BackColor = globalSettings.Default.mark_color
        chk_mark_format_bold.Checked = globalSettings.Default.mark_format_bold
        chk_mark_format_italic.Checked = globalSettings.Default.mark_format_italic
        chk_mark_format_underline.Checked = globalSettings.Default.mark_format_underline

        ' The subtitle font preview works like the standard font preview: the name is shown in its
        ' own font.
        lbl_Sub_Unterschrift_Schriftart.Text = globalSettings.Default.Sub_Unterschrift_Schriftart.Name
        lbl_Sub_Unterschrift_Schriftart.Font = globalSettings.Default.Sub_Unterschrift_Schriftart
        lbl_Sub_Unterschrift_Schriftfarbe.BackColor = globalSettings.Default.Sub_Unterschrift_Schriftfarbe
        chk_Sub_Unterschrift_Fett.Checked = globalSettings.Default.Sub_Unterschrift_Fett
        chk_Sub_Unterschrift_Kursiv.Checked = globalSettings.Default.Sub_Unterschrift_Kursiv
        abstand_oben.Value = globalSettings.Default.Sub_Unterschrift_oben

        ' Setting ForeColor on the same label adds the stored subtitle color to the preview, so
        ' name, font and color are all visible at once. The color is also shown as a separate
        ' swatch on lbl_Sub_Unterschrift_Schriftfarbe.
        lbl_Sub_Unterschrift_Schriftart.ForeColor = globalSettings.Default.Sub_Unterschrift_Schriftfarbe

        ' The main bullet level is loaded with both variants, a character with its font and color
        ' and an image path. The switch below then decides which variant is shown.
        lbl_schriftart_aufz1.Text = globalSettings.Default.Aufz_haupt_font.Name
        lbl_schriftart_aufz1.Font = globalSettings.Default.Aufz_haupt_font
        lbl_schriftart_aufz1.ForeColor = globalSettings.Default.Aufz_haupt_farbe
        Aufz1_color.BackColor = globalSettings.Default.Aufz_haupt_farbe
        change_Aufz1_zeichen.Text = globalSettings.Default.Aufz_haupt_zeichen
        Aufz1_image_check.Checked = globalSettings.Default.Aufz_haupt_imageSwitch
        ' The image path is both loaded into the preview and shown as text, so the two always show
        ' the same stored value after load.
        Aufz1_image_show.ImageLocation = globalSettings.Default.Aufz_haupt_image
        Aufz1_image_path.Text = globalSettings.Default.Aufz_haupt_image
        ' An empty image path overrides the stored switch. For example, Aufz_haupt_imageSwitch =
        ' True with Aufz_haupt_image = "" ends with the checkbox unchecked and the character
        ' controls shown, because there is no image to display.
        If Aufz1_image_path.Text = "" Then
            Aufz1_image_check.Checked = False
        End If

        ' The two branches are exact mirrors. In image mode the image controls are shown and the
        ' character, color and font controls are hidden or disabled. In character mode it is the
        ' other way round. Any control added to one branch needs its opposite setting in the other
        ' branch.
        If Aufz1_image_check.Checked = True Then
            Aufz1_image_change.Enabled = True
            Aufz1_image_show.Visible = True
            Aufz1_image_path.Visible = True
            Aufz1_color.Visible = False
            change_Aufz1_zeichen.Visible = False
            lbl_schriftart_aufz1.Visible = False
            btn_change_Aufz1_schrift.Enabled = False
        Else
            Aufz1_image_change.Enabled = False
            Aufz1_image_show.Visible = False
            Aufz1_image_path.Visible = False
            Aufz1_color.Visible = True
            change_Aufz1_zeichen.Visible = True
            lbl_schriftart_aufz1.Visible = True
            btn_change_Aufz1_schrift.Enabled = True
        End If

        ' The sub level repeats the main level's loading with its own Aufz_sub settings, including
        ' the empty-path override and the mirrored branches.
        lbl_schriftart_aufz2.Text = globalSettings.Default.Aufz_sub_font.Name
        lbl_schriftart_aufz2.Font = globalSettings.Default.Aufz_sub_font
        lbl_schriftart_aufz2.ForeColor = globalSettings.Default.Aufz_sub_farbe
        Aufz2_color.BackColor = globalSettings.Default.Aufz_sub_farbe
        change_Aufz2_zeichen.Text = globalSettings.Default.Aufz_sub_zeichen
        Aufz2_image_check.Checked = globalSettings.Default.Aufz_sub_imageSwitch
        Aufz2_image_show.ImageLocation = globalSettings.Default.Aufz_sub_image
        Aufz2_image_path.Text = globalSettings.Default.Aufz_sub_image

        If Aufz2_image_path.Text = "" Then
            Aufz2_image_check.Checked = False
        End If
        If Aufz2_image_check.Checked = True Then
            Aufz2_image_change.Enabled = True
            Aufz2_image_show.Visible = True
            Aufz2_image_path.Visible = True
            Aufz2_color.Visible = False
            change_Aufz2_zeichen.Visible = False
            lbl_schriftart_aufz2.Visible = False
            btn_change_Aufz2_schrift.Enabled = False
        Else
            Aufz2_image_change.Enabled = False
            Aufz2_image_show.Visible = False
            Aufz2_image_path.Visible = False
            Aufz2_color.Visible = True
            change_Aufz2_zeichen.Visible = True
            lbl_schriftart_aufz2.Visible = True
            btn_change_Aufz2_schrift.Enabled = True
        End If

        ' These are the three stored line-spacing presets. Like the other NumericUpDown values,
        ' each must lie within its control's range.
        zeilenabstand_1.Value = globalSettings.Default.zeilenabstand_eins
        zeilenabstand_2.Value = globalSettings.Default.zeilenabstand_zwei
        zeilenabstand_3.Value = globalSettings.Default.zeilenabstand_drei

        ' -------------------  Reiter Anordnung  ---------------------

        If localSettings.Default.Sprache = "DE" Then
            ' This is the arrangement tab at index 3: the grid margins and the file name position.
            TabControl1.TabPages(3).Text = "Anordnung"
        End If
        If localSettings.Default.Sprache = "EN" Then
            TabControl1.TabPages(3).Text = "Alignment"
        End If
        If localSettings.Default.Sprache = "DE" Then
            GroupBox16.Text = "Raster"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox16.Text = "Grid"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label15.Text = "Abstand oberer Rand"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label15.Text = "Distance top border"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label16.Text = "Abstand unterer Rand"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label16.Text = "Distance bottom border"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label8.Text = "Abstand linker Rand"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label8.Text = "Distance left border"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label9.Text = "Abstand rechter Rand"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label9.Text = "Distance right border"
        End If
        If localSettings.Default.Sprache = "DE" Then
            ' GroupBox22 gets its caption here even when the preset hid it near the start of the
            ' method, because captions do not depend on visibility.
            GroupBox22.Text = "Dateiname"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox22.Text = "File name"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label10.Text = "Abstand linker Rand"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label10.Text = "Distance left border"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label11.Text = "Abstand unterer Rand"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label11.Text = "Distance bottom border"
        End If

        ' The four grid margins are copied into their controls unchanged. Unlike the file name
        ' position, they are not checked against the slide size.
        NumericUpDown1.Value = globalSettings.Default.rasterabstand_oben
        rastergrenze.Value = globalSettings.Default.rasterrand_unten
        rastergrenze_links.Value = globalSettings.Default.rasterrand_links
        rastergrenze_rechts.Value = globalSettings.Default.rasterrand_rechts
        ' The control shows the stored vertical position of the file name. The check below works
        ' with the same stored value, not with an edited one.
        Dateiname_Abstand.Value = globalSettings.Default.Dateiname_Pos_y
        ' The slide master height minus the stored position minus 58.75 must not be negative. For
        ' example, a height of 540 and Dateiname_Pos_y 480 give 1.25, so the text stays black. A
        ' Pos_y of 490 gives -8.75, so it turns red. This reads the size of the active
        ' presentation, so a presentation must be open when the form loads.
        If ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.Dateiname_Pos_y - 58.75 < 0 Then
            Dateiname_Abstand.ForeColor = Color.Red
        End If
        ' This test is the exact opposite of the one above, so exactly one color is set. A result
        ' of exactly 0 counts as fitting and shows black.
        If ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.Dateiname_Pos_y - 58.75 >= 0 Then
            Dateiname_Abstand.ForeColor = Color.Black
        End If

        ' The horizontal file name position is loaded without any fit check against the slide
        ' width.
        Dateiname_Abstand_l.Value = globalSettings.Default.Dateiname_Pos_x

        ' --------------- Reiter Objektauswahl -------------------------
        If localSettings.Default.Sprache = "DE" Then
            ' This is the shapes tab at index 4, with the standard shape, stamp, note, disruptor,
            ' status box, arrows, numbers and plus/minus groups.
            TabControl1.TabPages(4).Text = "Formen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            TabControl1.TabPages(4).Text = "Shapes"
        End If
        If localSettings.Default.Sprache = "DE" Then
            GroupBox20.Text = "Standardform"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox20.Text = "Standard shape"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label44.Text = "Hintergund"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label44.Text = "Background"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label43.Text = "Rahmen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label43.Text = "Border line"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label42.Text = "Randdicke"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label42.Text = "Border weight"
        End If
        If localSettings.Default.Sprache = "DE" Then
            GroupBox21.Text = "Stempel"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox21.Text = "Stamp"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label53.Text = "Hintergund"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label53.Text = "Background"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label54.Text = "Zeichen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label54.Text = "Sign"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label46.Text = "Breite"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label46.Text = "Width"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label45.Text = "Höhe"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label45.Text = "Height"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label55.Text = "Schriftgröße"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label55.Text = "Font size"
        End If
        If localSettings.Default.Sprache = "DE" Then
            GroupBox7.Text = "Notizzettel"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox7.Text = "Note"
        End If
        If localSettings.Default.Sprache = "DE" Then
            ' GroupBox8 is the disruptor group that the preset check at the start can hide.
            GroupBox8.Text = "Störer"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox8.Text = "Disruptor"
        End If
        If localSettings.Default.Sprache = "DE" Then
            GroupBox19.Text = "Status Checkbox"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox19.Text = "Status check box"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label21.Text = "Haken - OK"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label21.Text = "Check - OK"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label23.Text = "Kreuz - Nein"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label23.Text = "Cross - No"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label38.Text = "Randdicke"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label38.Text = "Border weight"
        End If
        If localSettings.Default.Sprache = "DE" Then
            GroupBox13.Text = "Pfeile"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox13.Text = "Arrows"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label7.Text = "Hintergrund"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label7.Text = "Background"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label6.Text = "Zeichen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label6.Text = "Sign"
        End If
        If localSettings.Default.Sprache = "DE" Then
            GroupBox11.Text = "Zahlen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox11.Text = "Numbers"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label2.Text = "Hintergrund"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label2.Text = "Background"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label3.Text = "Zeichen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label3.Text = "Sign"
        End If
        If localSettings.Default.Sprache = "DE" Then
            GroupBox12.Text = "Plus-/ Minuszeichen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox12.Text = "Plus-/ Minus"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label5.Text = "Hintergrund"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label5.Text = "Background"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label4.Text = "Zeichen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label4.Text = "Sign"
        End If

        If localSettings.Default.Sprache = "DE" Then
            ' This is the status-light tab at index 5. Each color has three image paths, with the
            ' suffixes none, _ve and _kl, and each path has its own change button.
            TabControl1.TabPages(5).Text = "Formen - Ampeln"
        End If
        If localSettings.Default.Sprache = "EN" Then
            TabControl1.TabPages(5).Text = "Shapes - Status lights"
        End If
        If localSettings.Default.Sprache = "DE" Then
            radio_ampel_system.Text = "Systemstandard"
        End If
        If localSettings.Default.Sprache = "EN" Then
            radio_ampel_system.Text = "System standard"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Radio_ampel_Custom.Text = "Eigener Standard"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Radio_ampel_Custom.Text = "Own standard"
        End If
        If localSettings.Default.Sprache = "DE" Then
            GroupGr.Text = "Grün"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupGr.Text = "Green"
        End If

        If localSettings.Default.Sprache = "DE" Then
            btn_ChangeAmpelpfad_gr.Text = "Ändern"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_ChangeAmpelpfad_gr.Text = "Change"
        End If
        If localSettings.Default.Sprache = "DE" Then
            btn_ChangeAmpelpfad_gr_ve.Text = "Ändern"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_ChangeAmpelpfad_gr_ve.Text = "Change"
        End If
        If localSettings.Default.Sprache = "DE" Then
            btn_ChangeAmpelpfad_gr_kl.Text = "Ändern"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_ChangeAmpelpfad_gr_kl.Text = "Change"
        End If
        If localSettings.Default.Sprache = "DE" Then
            GroupgGe.Text = "Gelb"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupgGe.Text = "Yellow"
        End If
        If localSettings.Default.Sprache = "DE" Then
            btn_ChangeAmpelpfad_ge.Text = "Ändern"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_ChangeAmpelpfad_ge.Text = "Change"
        End If
        If localSettings.Default.Sprache = "DE" Then
            btn_ChangeAmpelpfad_ge_ve.Text = "Ändern"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_ChangeAmpelpfad_ge_ve.Text = "Change"
        End If
        If localSettings.Default.Sprache = "DE" Then
            btn_ChangeAmpelpfad_ge_kl.Text = "Ändern"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_ChangeAmpelpfad_ge_kl.Text = "Change"
        End If
        If localSettings.Default.Sprache = "DE" Then
            GroupR.Text = "Rot"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupR.Text = "Red"
        End If
        If localSettings.Default.Sprache = "DE" Then
            btn_ChangeAmpelpfad_r.Text = "Ändern"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_ChangeAmpelpfad_r.Text = "Change"
        End If
        If localSettings.Default.Sprache = "DE" Then
            btn_ChangeAmpelpfad_r_ve.Text = "Ändern"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_ChangeAmpelpfad_r_ve.Text = "Change"
        End If
        If localSettings.Default.Sprache = "DE" Then
            btn_ChangeAmpelpfad_r_kl.Text = "Ändern"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_ChangeAmpelpfad_r_kl.Text = "Change"
        End If

        ' The stored switch sets the system radio button. The custom radio button is set to its
        ' opposite, so exactly one of the two is checked after load.
        radio_ampel_system.Checked = globalSettings.Default.Switch_standardampel
        Radio_ampel_Custom.Checked = Not radio_ampel_system.Checked
        ' ampel_sel is shown only for the system standard. The three color groups are shown only
        ' for the custom standard, so the two choices never appear together.
        ampel_sel.Visible = radio_ampel_system.Checked
        GroupGr.Visible = Not radio_ampel_system.Checked
        btn_ChangeAmpelpfad_gr.Visible = Not radio_ampel_system.Checked
        ' Every status-light image path is loaded into its preview and text, whichever mode is
        ' selected. Switching to the custom standard then shows the stored images at once.
        pic_gr.ImageLocation = globalSettings.Default.ampelimagegr
        ampelPfad_gr.Text = globalSettings.Default.ampelimagegr
        btn_ChangeAmpelpfad_gr_ve.Visible = Not radio_ampel_system.Checked
        pic_gr_ve.ImageLocation = globalSettings.Default.ampelimagegr_ve
        ampelPfad_gr_ve.Text = globalSettings.Default.ampelimagegr_ve
        btn_ChangeAmpelpfad_gr_kl.Visible = Not radio_ampel_system.Checked
        pic_gr_kl.ImageLocation = globalSettings.Default.ampelimagegr_kl
        ampelPfad_gr_kl.Text = globalSettings.Default.ampelimagegr_kl
        GroupgGe.Visible = Not radio_ampel_system.Checked
        btn_ChangeAmpelpfad_ge.Visible = Not radio_ampel_system.Checked
        pic_ge.ImageLocation = globalSettings.Default.ampelimagege
        ampelPfad_ge.Text = globalSettings.Default.ampelimagege
        btn_ChangeAmpelpfad_ge_ve.Visible = Not radio_ampel_system.Checked
        pic_ge_ve.ImageLocation = globalSettings.Default.ampelimagege_ve
        ampelPfad_ge_ve.Text = globalSettings.Default.ampelimagege_ve
        btn_ChangeAmpelpfad_ge_kl.Visible = Not radio_ampel_system.Checked
        pic_ge_kl.ImageLocation = globalSettings.Default.ampelimagege_kl
        ampelPfad_ge_kl.Text = globalSettings.Default.ampelimagege_kl
        GroupR.Visible = Not radio_ampel_system.Checked
        pic_r.ImageLocation = globalSettings.Default.ampelimager
        ampelPfad_r.Text = globalSettings.Default.ampelimager
        pic_r_ve.ImageLocation = globalSettings.Default.ampelimager_ve
        ampelPfad_r_ve.Text = globalSettings.Default.ampelimager_ve
        pic_r_kl.ImageLocation = globalSettings.Default.ampelimager_kl
        ampelPfad_r_kl.Text = globalSettings.Default.ampelimager_kl
        ' With CheckFileExists on, the dialog rejects a typed file name that does not exist. Any
        ' file picked through it therefore existed at the moment it was picked.
        OpenFileDialog1.CheckFileExists = True

        ' The standard shape is stored as fill color, border color and border weight. Only the
        ' weight is numeric and bound by its control's range.
        stdform_color.BackColor = globalSettings.Default.stdForm_farbe
        stdform_randfarbe.BackColor = globalSettings.Default.stdform_randfarbe
        stdform_randdicke.Value = globalSettings.Default.stdform_randdicke

        ' The note uses a single custom color, shown as a swatch.
        postitColor_cstm.BackColor = globalSettings.Default.PostItColor

        ' These are the note's stored top-left position values. Unlike the stamp, the note has no
        ' stored size; the checks below subtract fixed amounts instead.
        PostIt_x.Value = globalSettings.Default.PostIt_x
        PostIt_y.Value = globalSettings.Default.PostIt_y
        If localSettings.Default.Sprache = "DE" Then
            LBL_NOTIZ_ABSTAND.Text = "Abstand zum Rand:"
        End If
        If localSettings.Default.Sprache = "EN" Then
            LBL_NOTIZ_ABSTAND.Text = "Distance to border:"
        End If
        If localSettings.Default.Sprache = "DE" Then
            ' The number is turned into text by the & operator, using the current culture's
            ' format. For example, a height of 540 and PostIt_y 450 give "Unten: 30". A negative
            ' result is shown with its minus sign.
            lbl_notiz_unten.Text = "Unten: " & ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.PostIt_y - 60
        End If
        If localSettings.Default.Sprache = "EN" Then
            lbl_notiz_unten.Text = "Bottom: " & ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.PostIt_y - 60
        End If
        If localSettings.Default.Sprache = "DE" Then
            ' This is the distance to the right edge. A width of 720 and PostIt_x 600 give 720 -
            ' 600 - 105 = 15, shown as "Right: 15" in English.
            lbl_notiz_rechts.Text = "Rechts: " & ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.PostIt_x - 105
        End If
        If localSettings.Default.Sprache = "EN" Then
            lbl_notiz_rechts.Text = "Right: " & ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.PostIt_x - 105
        End If
        ' This is the same kind of check for the note, with 60 subtracted from the slide master
        ' height. For example, a height of 540 and a PostIt_y of 500 give -20, so the label turns
        ' red and reads "Bottom: -20". As in the file name check, a result of exactly 0 still
        ' fits and shows black.
        If ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.PostIt_y - 60 < 0 Then
            lbl_notiz_unten.ForeColor = Color.Red
        End If
        If ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.PostIt_y - 60 >= 0 Then
            lbl_notiz_unten.ForeColor = Color.Black
        End If
        ' This is the horizontal check: width minus PostIt_x minus 105. For example, a width of
        ' 960 and a PostIt_x of 800 give 55, so black. A PostIt_x of 900 gives -45, so red.
        ' Exactly 0 again shows black.
        If ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.PostIt_x - 105 < 0 Then
            lbl_notiz_rechts.ForeColor = Color.Red
        End If
        If ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.PostIt_x - 105 >= 0 Then
            lbl_notiz_rechts.ForeColor = Color.Black
        End If

        ' The stamp has a fill color and a separate text color, each shown as a swatch.
        stempel_color_cstm.BackColor = globalSettings.Default.stempel_color
        stempel_color_font.BackColor = globalSettings.Default.stempel_font_color
        If localSettings.Default.Sprache = "DE" Then
            lbl_abstand.Text = "Abstand zum Rand:"
        End If
        If localSettings.Default.Sprache = "EN" Then
            lbl_abstand.Text = "Distance to border:"
        End If
        If localSettings.Default.Sprache = "DE" Then
            ' The distances are worked out from the stored settings, not from the controls, which
            ' only get their values further down. Moving those control assignments above these
            ' lines would not change the result.
            lbl_unten.Text = "Unten: " & ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.Stempel_y - globalSettings.Default.Stempel_hoch
        End If
        If localSettings.Default.Sprache = "EN" Then
            lbl_unten.Text = "Bottom: " & ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.Stempel_y - globalSettings.Default.Stempel_hoch
        End If
        If localSettings.Default.Sprache = "DE" Then
            lbl_rechts.Text = "Rechts: " & ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.Stempel_x - globalSettings.Default.Stempel_breit
        End If
        If localSettings.Default.Sprache = "EN" Then
            lbl_rechts.Text = "Right: " & ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.Stempel_x - globalSettings.Default.Stempel_breit
        End If
        ' For the stamp, the saved height and width of the stamp itself are subtracted instead of
        ' a fixed amount. So enlarging Stempel_hoch or Stempel_breit can turn a fitting position
        ' red. For example, a height of 540, a Stempel_y of 480 and a Stempel_hoch of 50 give 10,
        ' which is black. Exactly 0 means the stamp still fits and shows black.
        If ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.Stempel_y - globalSettings.Default.Stempel_hoch < 0 Then
            lbl_unten.ForeColor = Color.Red
        End If
        If ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.Stempel_y - globalSettings.Default.Stempel_hoch >= 0 Then
            lbl_unten.ForeColor = Color.Black
        End If
        ' This is the horizontal stamp check. A width of 960, Stempel_x 850 and Stempel_breit 120
        ' give -10, so the label turns red. With Stempel_x at 840 the result is exactly 0, which
        ' shows black.
        If ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.Stempel_x - globalSettings.Default.Stempel_breit < 0 Then
            lbl_rechts.ForeColor = Color.Red
        End If
        If ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.Stempel_x - globalSettings.Default.Stempel_breit >= 0 Then
            lbl_rechts.ForeColor = Color.Black
        End If
        ' The stamp position and size are copied into their controls after the checks. The labels
        ' above therefore reflect these same stored values.
        Stempel_x.Value = globalSettings.Default.Stempel_x
        Stempel_y.Value = globalSettings.Default.Stempel_y

        Stempel_breit.Value = globalSettings.Default.Stempel_breit
        Stempel_hoch.Value = globalSettings.Default.Stempel_hoch

        ' The stamp font size is loaded on its own, with no check against the stamp's size.
        Stempel_fontsize.Value = globalSettings.Default.Stempel_fontsize

        ' The disruptor color is loaded even when the preset hides its group.
        stoerer_farbe.BackColor = globalSettings.Default.stoerer_farbe

        ' harvey ball
        harvey_color1.BackColor = globalSettings.Default.harvey_color1
        ' The three Harvey ball colors are stored and shown independently of the other shape
        ' colors.
        harvey_color2.BackColor = globalSettings.Default.harvey_color2
        harvey_color3.BackColor = globalSettings.Default.harvey_color3

        ' number
        number_color1.BackColor = globalSettings.Default.number_color1
        number_color2.BackColor = globalSettings.Default.number_color2
        number_color3.BackColor = globalSettings.Default.number_color3
        ' For numbers, plus/minus and arrows there are three background swatches and three _front
        ' swatches each. A _front swatch holds the sign color that pairs with the background of
        ' the same index.
        number_color1_front.BackColor = globalSettings.Default.number_color1_front
        number_color2_front.BackColor = globalSettings.Default.number_color2_front
        number_color3_front.BackColor = globalSettings.Default.number_color3_front

        ' plusminus
        plusminus_color1.BackColor = globalSettings.Default.plusminus_color1
        plusminus_color2.BackColor = globalSettings.Default.plusminus_color2
        plusminus_color3.BackColor = globalSettings.Default.plusminus_color3
        plusminus_color1_front.BackColor = globalSettings.Default.plusminus_color1_front
        plusminus_color2_front.BackColor = globalSettings.Default.plusminus_color2_front
        plusminus_color3_front.BackColor = globalSettings.Default.plusminus_color3_front

        ' Pfeile
        pfeil_color1.BackColor = globalSettings.Default.pfeil_color1
        pfeil_color2.BackColor = globalSettings.Default.pfeil_color2
        pfeil_color3.BackColor = globalSettings.Default.pfeil_color3
        pfeil_color1_front.BackColor = globalSettings.Default.pfeil_color1_front
        pfeil_color2_front.BackColor = globalSettings.Default.pfeil_color2_front
        pfeil_color3_front.BackColor = globalSettings.Default.pfeil_color3_front

        ' The status checkbox has three colors, for the box, the check mark and the cross, plus
        ' one border weight shared by all of them.
        status_farbe_box.BackColor = globalSettings.Default.status_farbe_box
        status_farbe_haken.BackColor = globalSettings.Default.status_farbe_haken
        status_farbe_kreuz.BackColor = globalSettings.Default.status_farbe_kreuz
        status_randdicke.Value = globalSettings.Default.status_randdicke

        ' -------------------  Reiter Sonstiges  ---------------------
        ' Gruppe Firmenlinks:
        If localSettings.Default.Sprache = "DE" Then
            ' The company links group comes from the remaining tab. The three link texts
            ' themselves are filled at the end of the method.
            grpbox_Links.Text = "Firmenlinks"
        End If
        If localSettings.Default.Sprache = "EN" Then
            grpbox_Links.Text = "Company links"
        End If
        ' Gruppe Syncfile
        If localSettings.Default.Sprache = "DE" Then
            ' The syncfile group's caption says the settings of the other tabs can be saved from
            ' here.
            btn_SyncSpeichern.Text = "Syncfile speichern"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_SyncSpeichern.Text = "Save Syncfile"
        End If
        If localSettings.Default.Sprache = "DE" Then
            lbl_Syncfile_Save.Text = "zuletzt gespeichertes Syncfile"
        End If
        If localSettings.Default.Sprache = "EN" Then
            lbl_Syncfile_Save.Text = "latest saved Synchfile"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label51.Text = "Hier können Sie die Einstellungen der anderen Reiter speichern."
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label51.Text = "Here you can save the settings of the other tabs."
        End If

        ' The three company links are shown as plain text straight from the stored settings,
        ' without any check.
        Link1.Text = globalSettings.Default.link_company1
        Link2.Text = globalSettings.Default.link_company2
        Link3.Text = globalSettings.Default.link_company3

        ' The folder and the file name are joined with no separator added. The stored folder must
        ' therefore end with a path separator, or the name is glued to the last folder name.
        tbx_Syncfile_save.Text = localSettings.Default.Syncpfad & localSettings.Default.Syncfilename

    End Sub

End Class
