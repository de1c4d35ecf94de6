' Switches the admin dialog into its custom mode and fills its controls from
' customSettings.Default. Adminmenu_Load_custom first selects the mode text in Cmb_optionsmodus.
' Later checks of that text hide the customer label, logo, template and library paths and disable
' the Datei tab. Checkboxes set from the settings then drive which related controls are enabled or
' visible. The template and diagram checkbox handlers route their writes by the mode text, so the
' mode must be selected before those boxes are set. Distance labels for the filename, note and
' stamp are computed from the active presentation's slide master size and turn red when the result
' is negative.
Partial Public Class Adminmenu
    Inherits System.Windows.Forms.Form

    Private Sub Adminmenu_Load_custom()
        ' Selected first because the template and diagram checkbox handlers route their writes by
        ' this text. Set here, those handlers update customSettings when the boxes change below.
        Cmb_optionsmodus.SelectedItem = "Custom settings"
        ' The title shows the selected mode, e.g. Admin - Custom settings.
        Me.Text = "Admin - " & Cmb_optionsmodus.SelectedItem

        ' OpenFileDialog1 is set up for a single image at a time, and FileName is cleared so no
        ' earlier choice is preselected.
        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.Filter = "PNG|*.png|JPG|*.jpg|GIF|*.gif"
        OpenFileDialog1.FileName = ""

        ' The caption mirrors allow_reset as its CheckedChanged handler does. That handler runs
        ' only when the box changes, so a reload must set the caption itself.
        If (allow_reset.Checked = True) Then
            btn_Reset.Text = "Reset!"
        Else
            btn_Reset.Text = "<-- Reset"
        End If
        If Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ' The tab is looked up by its key Datei, and disabling it makes all of its child
            ' controls unusable.
            TabControl1.TabPages("Datei").Enabled = False
        End If
        ' The customer label, logo and path texts are still filled from the custom store before
        ' being hidden, so they hold the custom values.
        Label_Kunde.Text = customSettings.Default.Customer_ID
        If Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            Label_Kunde.Visible = False
        End If
        pic_cust_logo.ImageLocation = customSettings.Default.Customer_logo
        If Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            pic_cust_logo.Visible = False
        End If
        Vorlagenpfad_de.Text = customSettings.Default.template_de
        Vorlagenpfad_en.Text = customSettings.Default.template_en
        If Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            Vorlagenpfad_de.Visible = False
        End If
        ' Setting Checked raises CheckedChanged only when the value actually changes. With the
        ' mode already custom, a change to unchecked also clears customSettings.template_en
        ' through that handler.
        chk_template_engl.Checked = customSettings.Default.template_english_exists
        Vorlagenpfad_en.Text = customSettings.Default.template_en
        btn_change_template_path_en.Enabled = chk_template_engl.Checked
        ' Visibility first follows the checkbox, but the block below hides the path in custom mode
        ' anyway; the later assignment wins.
        Vorlagenpfad_en.Visible = chk_template_engl.Checked
        If Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            Vorlagenpfad_en.Visible = False
        End If

        bibo_chart_pfad.Text = customSettings.Default.library_chart
        If Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            bibo_chart_pfad.Visible = False
        End If
        bibo_diagr_pfad.Text = customSettings.Default.library_diagram
        If Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            bibo_diagr_pfad.Visible = False
        End If
        ' A change to unchecked runs the diagram handler, which empties
        ' customSettings.library_diagram and the path text filled just above.
        chk_bibo_diagramm.Checked = customSettings.Default.library_diagram_exists
        btn_change_lib_diagram_path.Enabled = chk_bibo_diagramm.Checked
        bibo_diagr_pfad.Visible = chk_bibo_diagramm.Checked
        If Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            bibo_diagr_pfad.Visible = False
        End If
        bibo_flex_pfad.Text = customSettings.Default.library_flex
        bibo_flex_name.Text = customSettings.Default.library_flex_name_de
        ' No mode check follows here. The flex library path, name and text follow only their
        ' checkbox, so they stay visible in custom mode whenever the flag is set.
        chk_bibo_flex.Checked = customSettings.Default.library_flex_exists
        btn_change_lib_flex_path.Enabled = chk_bibo_flex.Checked
        btn_change_lib_flex_name.Enabled = chk_bibo_flex.Checked
        bibo_flex_pfad.Visible = chk_bibo_flex.Checked
        bibo_flex_name.Visible = chk_bibo_flex.Checked
        txt_flexibibo.Visible = chk_bibo_flex.Checked

        ' Each of the ten swatches shows one stored palette color as its BackColor.
        CD_shape1.BackColor = customSettings.Default.color_CD_shape1
        CD_shape2.BackColor = customSettings.Default.color_CD_shape2
        CD_shape3.BackColor = customSettings.Default.color_CD_shape3
        CD_shape4.BackColor = customSettings.Default.color_CD_shape4
        CD_shape5.BackColor = customSettings.Default.color_CD_shape5
        CD_shape6.BackColor = customSettings.Default.color_CD_shape6
        CD_shape7.BackColor = customSettings.Default.color_CD_shape7
        CD_shape8.BackColor = customSettings.Default.color_CD_shape8
        CD_shape9.BackColor = customSettings.Default.color_CD_shape9
        CD_shape10.BackColor = customSettings.Default.color_CD_shape10

        ' Any other language code leaves the button caption as designed.
        If localSettings.Default.Sprache = "DE" Then btn_getcolors.Text = "Farben der aktuellen Präsentation wählen"
        If localSettings.Default.Sprache = "EN" Then btn_getcolors.Text = "Get colors of active presentation"

        ' The label shows the font's name drawn in that same font.
        lbl_schriftart_std.Text = customSettings.Default.font_standard.Name
        lbl_schriftart_std.Font = customSettings.Default.font_standard
        ' NumericUpDown.Value throws ArgumentOutOfRangeException for a value outside the control's
        ' Minimum to Maximum. Every stored number loaded into these controls must therefore fit
        ' its control's range.
        stdtxt_groesse.Value = customSettings.Default.stdtxt_groesse
        stdtxt_zeilenabstand.Value = customSettings.Default.stdtxt_zeilenabstand
        stdtxt_seitenrand.Value = customSettings.Default.stdtxt_seitenrand
        ' Setting SelectedItem selects only when the stored value matches an item in the list;
        ' otherwise the current selection is left unchanged.
        stdtxt_Ausr_hor.SelectedItem = customSettings.Default.stdtxt_Ausr_hor
        stdtxt_Ausr_ver.SelectedItem = customSettings.Default.stdtxt_Ausr_ver
        stdtxt_Gr_anp.SelectedItem = customSettings.Default.stdtxt_Gr_anp
        stdtxt_farbe.BackColor = customSettings.Default.font_standard_color
        markierColor.BackColor = customSettings.Default.mark_color
        chk_mark_format_bold.Checked = customSettings.Default.mark_format_bold
        chk_mark_format_italic.Checked = customSettings.Default.mark_format_italic
        chk_mark_format_underline.Checked = customSettings.Default.mark_format_underline

        lbl_Sub_Unterschrift_Schriftart.Text = customSettings.Default.Sub_Unterschrift_Schriftart.Name
        lbl_Sub_Unterschrift_Schriftart.Font = customSettings.Default.Sub_Unterschrift_Schriftart
        lbl_Sub_Unterschrift_Schriftfarbe.BackColor = customSettings.Default.Sub_Unterschrift_Schriftfarbe
        chk_Sub_Unterschrift_Fett.Checked = customSettings.Default.Sub_Unterschrift_Fett
        chk_Sub_Unterschrift_Kursiv.Checked = customSettings.Default.Sub_Unterschrift_Kursiv
        abstand_oben.Value = customSettings.Default.Sub_Unterschrift_oben
        ' The font label is also drawn in the stored color, so the label and its swatch show the
        ' same color.
        lbl_Sub_Unterschrift_Schriftart.ForeColor = customSettings.Default.Sub_Unterschrift_Schriftfarbe

        lbl_schriftart_aufz1.Text = customSettings.Default.Aufz_haupt_font.Name
        lbl_schriftart_aufz1.Font = customSettings.Default.Aufz_haupt_font
        lbl_schriftart_aufz1.ForeColor = customSettings.Default.Aufz_haupt_farbe
        Aufz1_color.BackColor = customSettings.Default.Aufz_haupt_farbe
        change_Aufz1_zeichen.Text = customSettings.Default.Aufz_haupt_zeichen

        ' An empty stored image path forces the switch off, so image mode is only shown when a
        ' path exists.
        Aufz1_image_check.Checked = customSettings.Default.Aufz_haupt_imageSwitch
        Aufz1_image_show.ImageLocation = customSettings.Default.Aufz_haupt_image
        Aufz1_image_path.Text = customSettings.Default.Aufz_haupt_image
        If Aufz1_image_path.Text = "" Then
            Aufz1_image_check.Checked = False
        End If
        ' The two branches are exact opposites. Image mode shows the image controls and hides the
        ' color, character and font controls. Character mode does the reverse.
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
        lbl_schriftart_aufz2.Text = customSettings.Default.Aufz_sub_font.Name
        lbl_schriftart_aufz2.Font = customSettings.Default.Aufz_sub_font
        lbl_schriftart_aufz2.ForeColor = customSettings.Default.Aufz_sub_farbe
        Aufz2_color.BackColor = customSettings.Default.Aufz_sub_farbe
        change_Aufz2_zeichen.Text = customSettings.Default.Aufz_sub_zeichen

        ' Second-level bullets follow the same rule: without a stored image path they fall back to
        ' character mode.
        Aufz2_image_check.Checked = customSettings.Default.Aufz_sub_imageSwitch
        Aufz2_image_show.ImageLocation = customSettings.Default.Aufz_sub_image
        Aufz2_image_path.Text = customSettings.Default.Aufz_sub_image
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
        ' Three line-spacing values, each limited by its control's range.
        zeilenabstand_1.Value = customSettings.Default.zeilenabstand_eins
        zeilenabstand_2.Value = customSettings.Default.zeilenabstand_zwei
        zeilenabstand_3.Value = customSettings.Default.zeilenabstand_drei

        ' Grid top distance and bottom, left and right borders, also bound by the control ranges.
        NumericUpDown1.Value = customSettings.Default.rasterabstand_oben
        rastergrenze.Value = customSettings.Default.rasterrand_unten
        rastergrenze_links.Value = customSettings.Default.rasterrand_links
        rastergrenze_rechts.Value = customSettings.Default.rasterrand_rechts

        Me.Dateiname_Abstand.Value = customSettings.Default.Dateiname_Pos_y
        ' The room below the filename is the master height minus Dateiname_Pos_y minus the fixed
        ' 58.75. For example, height 540 with Pos_y 500 gives -18.75 and a red control. Pos_y 480
        ' gives 1.25 and black.
        If ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.Dateiname_Pos_y - 58.75 < 0 Then _
        Me.Dateiname_Abstand.ForeColor = Color.Red
        If ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.Dateiname_Pos_y - 58.75 >= 0 Then _
        Me.Dateiname_Abstand.ForeColor = Color.Black

        ' Only the vertical position is checked against the slide; the horizontal one gets no
        ' color check.
        Me.Dateiname_Abstand_l.Value = customSettings.Default.Dateiname_Pos_x

        ' The two radio buttons are kept opposite. ampel_sel is shown only for the system option,
        ' and the custom image groups and change buttons only otherwise.
        radio_ampel_system.Checked = customSettings.Default.Switch_standardampel
        Radio_ampel_Custom.Checked = Not radio_ampel_system.Checked
        ampel_sel.Visible = radio_ampel_system.Checked
        GroupGr.Visible = Not (radio_ampel_system.Checked)
        btn_ChangeAmpelpfad_gr.Visible = Not (radio_ampel_system.Checked)
        ' Paths and previews are filled whether or not the custom option is active; only
        ' visibility depends on the radio buttons.
        pic_gr.ImageLocation = customSettings.Default.ampelimagegr
        ampelPfad_gr.Text = customSettings.Default.ampelimagegr

        btn_ChangeAmpelpfad_gr_ve.Visible = Not (radio_ampel_system.Checked)
        pic_gr_ve.ImageLocation = customSettings.Default.ampelimagegr_ve
        ampelPfad_gr_ve.Text = customSettings.Default.ampelimagegr_ve
        btn_ChangeAmpelpfad_gr_kl.Visible = Not (radio_ampel_system.Checked)
        pic_gr_kl.ImageLocation = customSettings.Default.ampelimagegr_kl
        ampelPfad_gr_kl.Text = customSettings.Default.ampelimagegr_kl

        GroupgGe.Visible = Not (radio_ampel_system.Checked)
        btn_ChangeAmpelpfad_ge.Visible = Not (radio_ampel_system.Checked)
        pic_ge.ImageLocation = customSettings.Default.ampelimagege
        ampelPfad_ge.Text = customSettings.Default.ampelimagege
        btn_ChangeAmpelpfad_ge_ve.Visible = Not (radio_ampel_system.Checked)
        pic_ge_ve.ImageLocation = customSettings.Default.ampelimagege_ve
        ampelPfad_ge_ve.Text = customSettings.Default.ampelimagege_ve
        btn_ChangeAmpelpfad_ge_kl.Visible = Not (radio_ampel_system.Checked)
        pic_ge_kl.ImageLocation = customSettings.Default.ampelimagege_kl
        ampelPfad_ge_kl.Text = customSettings.Default.ampelimagege_kl


        ' The third group shares the same visibility rule, and its paths and previews are filled
        ' just below.
        GroupR.Visible = Not (radio_ampel_system.Checked)

        pic_r.ImageLocation = customSettings.Default.ampelimager
        ampelPfad_r.Text = customSettings.Default.ampelimager
        pic_r_ve.ImageLocation = customSettings.Default.ampelimager_ve
        ampelPfad_r_ve.Text = customSettings.Default.ampelimager_ve
        pic_r_kl.ImageLocation = customSettings.Default.ampelimager_kl
        ampelPfad_r_kl.Text = customSettings.Default.ampelimager_kl


        ' From here on OpenFileDialog1 rejects names of files that do not exist.
        OpenFileDialog1.CheckFileExists = True

        stdform_color.BackColor = customSettings.Default.stdForm_farbe
        stdform_randfarbe.BackColor = customSettings.Default.stdform_randfarbe
        stdform_randdicke.Value = customSettings.Default.stdform_randdicke

        ' The note color swatch and its x and y position come from the custom store.
        postitColor_cstm.BackColor = customSettings.Default.PostItColor
        PostIt_x.Value = customSettings.Default.PostIt_x
        PostIt_y.Value = customSettings.Default.PostIt_y
        If localSettings.Default.Sprache = "DE" Then LBL_NOTIZ_ABSTAND.Text = "Abstand zum Rand:"
        If localSettings.Default.Sprache = "EN" Then LBL_NOTIZ_ABSTAND.Text = "Distance to border:"
        ' The bottom room is the master height minus PostIt_y minus the fixed 60, appended to the
        ' caption as a number. For example, 540 - 470 - 60 shows Bottom: 10.
        If localSettings.Default.Sprache = "DE" Then lbl_notiz_unten.Text = "Unten: " & ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.PostIt_y - 60.0!
        If localSettings.Default.Sprache = "EN" Then lbl_notiz_unten.Text = "Bottom: " & ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.PostIt_y - 60.0!
        ' The right room subtracts PostIt_x and the fixed 105 from the master width. For example,
        ' 720 - 600 - 105 shows Right: 15.
        If localSettings.Default.Sprache = "DE" Then lbl_notiz_rechts.Text = "Rechts: " & ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.PostIt_x - 105.0!
        If localSettings.Default.Sprache = "EN" Then lbl_notiz_rechts.Text = "Right: " & ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.PostIt_x - 105.0!
        ' At exactly 0 the note still fits, and the label shows black.
        If ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.PostIt_y - 60.0! < 0 Then lbl_notiz_unten.ForeColor = Color.Red
        If ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.PostIt_y - 60.0! >= 0 Then lbl_notiz_unten.ForeColor = Color.Black
        If ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.PostIt_x - 105.0! < 0 Then lbl_notiz_rechts.ForeColor = Color.Red
        If ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.PostIt_x - 105.0! >= 0 Then lbl_notiz_rechts.ForeColor = Color.Black

        stempel_color_cstm.BackColor = customSettings.Default.stempel_color
        stempel_color_font.BackColor = customSettings.Default.stempel_font_color
        If localSettings.Default.Sprache = "DE" Then lbl_abstand.Text = "Abstand zum Rand:"
        If localSettings.Default.Sprache = "EN" Then lbl_abstand.Text = "Distance to border:"
        ' Unlike the note, the stamp subtracts its stored height and width rather than fixed
        ' numbers. For example, height 540, Stempel_y 480 and Stempel_hoch 70 give Bottom: -10.
        If localSettings.Default.Sprache = "DE" Then lbl_unten.Text = "Unten: " & ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.Stempel_y - customSettings.Default.Stempel_hoch
        If localSettings.Default.Sprache = "EN" Then lbl_unten.Text = "Bottom: " & ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.Stempel_y - customSettings.Default.Stempel_hoch
        If localSettings.Default.Sprache = "DE" Then lbl_rechts.Text = "Rechts: " & ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.Stempel_x - customSettings.Default.Stempel_breit
        If localSettings.Default.Sprache = "EN" Then lbl_rechts.Text = "Right: " & ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.Stempel_x - customSettings.Default.Stempel_breit

        ' A distance of exactly 0 still fits and shows black.
        If ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.Stempel_y - customSettings.Default.Stempel_hoch < 0 Then lbl_unten.ForeColor = Color.Red
        If ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.Stempel_y - customSettings.Default.Stempel_hoch >= 0 Then lbl_unten.ForeColor = Color.Black
        If ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.Stempel_x - customSettings.Default.Stempel_breit < 0 Then lbl_rechts.ForeColor = Color.Red
        If ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.Stempel_x - customSettings.Default.Stempel_breit >= 0 Then lbl_rechts.ForeColor = Color.Black
        ' The distance labels above read the settings directly, not these controls, so filling the
        ' controls afterwards does not change them.
        Stempel_x.Value = customSettings.Default.Stempel_x
        Stempel_y.Value = customSettings.Default.Stempel_y
        Stempel_breit.Value = customSettings.Default.Stempel_breit
        Stempel_hoch.Value = customSettings.Default.Stempel_hoch
        Stempel_fontsize.Value = customSettings.Default.Stempel_fontsize

        ' One more stored color, shown as a swatch like the others.
        stoerer_farbe.BackColor = customSettings.Default.stoerer_farbe

        ' Each symbol set has three variants. The _front values fill separate swatches next to the
        ' background ones.
        harvey_color1.BackColor = customSettings.Default.harvey_color1
        harvey_color2.BackColor = customSettings.Default.harvey_color2
        harvey_color3.BackColor = customSettings.Default.harvey_color3
        number_color1.BackColor = customSettings.Default.number_color1
        number_color2.BackColor = customSettings.Default.number_color2
        number_color3.BackColor = customSettings.Default.number_color3
        number_color1_front.BackColor = customSettings.Default.number_color1_front
        number_color2_front.BackColor = customSettings.Default.number_color2_front
        number_color3_front.BackColor = customSettings.Default.number_color3_front
        plusminus_color1.BackColor = customSettings.Default.plusminus_color1
        plusminus_color2.BackColor = customSettings.Default.plusminus_color2
        plusminus_color3.BackColor = customSettings.Default.plusminus_color3
        plusminus_color1_front.BackColor = customSettings.Default.plusminus_color1_front
        plusminus_color2_front.BackColor = customSettings.Default.plusminus_color2_front
        plusminus_color3_front.BackColor = customSettings.Default.plusminus_color3_front
        pfeil_color1.BackColor = customSettings.Default.pfeil_color1
        pfeil_color2.BackColor = customSettings.Default.pfeil_color2
        pfeil_color3.BackColor = customSettings.Default.pfeil_color3
        pfeil_color1_front.BackColor = customSettings.Default.pfeil_color1_front
        pfeil_color2_front.BackColor = customSettings.Default.pfeil_color2_front
        pfeil_color3_front.BackColor = customSettings.Default.pfeil_color3_front

        ' Status box, check and cross colors plus the border thickness, which must also fit its
        ' control's range.
        status_farbe_box.BackColor = customSettings.Default.status_farbe_box
        status_farbe_haken.BackColor = customSettings.Default.status_farbe_haken
        status_farbe_kreuz.BackColor = customSettings.Default.status_farbe_kreuz
        status_randdicke.Value = customSettings.Default.status_randdicke

        ' The three company links are shown as plain label text.
        Link1.Text = customSettings.Default.link_company1
        Link2.Text = customSettings.Default.link_company2
        Link3.Text = customSettings.Default.link_company3

        ' Path and file name are joined with no separator in between, so the text is a full path
        ' only when Syncpfad already ends with one.
        tbx_Syncfile_save.Text = customSettings.Default.Syncpfad & customSettings.Default.Syncfilename
    End Sub
End Class
