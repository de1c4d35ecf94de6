Partial Public Class Adminmenu
    Inherits System.Windows.Forms.Form

    'Hier wird allen Einstellungen im Optionsmodus die richtigen Befehle zugewiesen

#Region "Adminmenuevents"

#Region "SubunterschriftEinstellungsreiter"
    ''' <summary>
    ''' Loads the stored signature font into FontDialog1 so the dialog opens on the current choice,
    ''' limits sizes to 12 to 32 points and hides colour and effects, then copies the result into
    ''' the store for the selected mode. The dialog result is not checked. A cancelled dialog leaves
    ''' Font at the loaded value, so the same font is written back.
    ''' </summary>
    Private Sub btn_change_Sub_Unterschrift_Schriftart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_change_Sub_Unterschrift_Schriftart.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            FontDialog1.Font = globalSettings.Default.Sub_Unterschrift_Schriftart
            FontDialog1.ShowColor = False
            FontDialog1.ShowEffects = False
            FontDialog1.FontMustExist = True
            FontDialog1.MinSize = 12
            FontDialog1.MaxSize = 32
            FontDialog1.AllowScriptChange = True
            FontDialog1.ShowDialog()
            globalSettings.Default.Sub_Unterschrift_Schriftart = FontDialog1.Font
            ' Bold and italic are stored as separate flags and mirrored into the checkboxes.
            ' Setting Checked raises the CheckedChanged handlers below, which write the flag
            ' again, so the store is set first to keep both writes equal.
            globalSettings.Default.Sub_Unterschrift_Fett = FontDialog1.Font.Bold
            chk_Sub_Unterschrift_Fett.Checked = globalSettings.Default.Sub_Unterschrift_Fett
            globalSettings.Default.Sub_Unterschrift_Kursiv = FontDialog1.Font.Italic
            chk_Sub_Unterschrift_Kursiv.Checked = globalSettings.Default.Sub_Unterschrift_Kursiv
            ' CInt rounds the Single point size to the nearest integer, with halves going to the
            ' even number: 12.5 becomes 12 and 13.5 becomes 14. A fractional size can therefore be
            ' stored slightly apart from the size of the font kept above.
            globalSettings.Default.Sub_Unterschrift_Schriftgröße = CInt(FontDialog1.Font.Size)
            ' The label previews the choice: its text is the family name, and the label itself is
            ' drawn in the chosen face and size.
            lbl_Sub_Unterschrift_Schriftart.Text = globalSettings.Default.Sub_Unterschrift_Schriftart.Name
            lbl_Sub_Unterschrift_Schriftart.Font = globalSettings.Default.Sub_Unterschrift_Schriftart

        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ' Same sequence for the custom store. Any change to the dialog limits or to the
            ' preview must be made in both branches, or the two modes will behave differently.
            FontDialog1.Font = customSettings.Default.Sub_Unterschrift_Schriftart
            FontDialog1.ShowColor = False
            FontDialog1.ShowEffects = False
            FontDialog1.FontMustExist = True
            FontDialog1.MinSize = 12
            FontDialog1.MaxSize = 32
            FontDialog1.AllowScriptChange = True
            FontDialog1.ShowDialog()
            customSettings.Default.Sub_Unterschrift_Schriftart = FontDialog1.Font
            customSettings.Default.Sub_Unterschrift_Fett = FontDialog1.Font.Bold
            chk_Sub_Unterschrift_Fett.Checked = customSettings.Default.Sub_Unterschrift_Fett
            customSettings.Default.Sub_Unterschrift_Kursiv = FontDialog1.Font.Italic
            chk_Sub_Unterschrift_Kursiv.Checked = customSettings.Default.Sub_Unterschrift_Kursiv
            customSettings.Default.Sub_Unterschrift_Schriftgröße = CInt(FontDialog1.Font.Size)
            lbl_Sub_Unterschrift_Schriftart.Text = customSettings.Default.Sub_Unterschrift_Schriftart.Name
            lbl_Sub_Unterschrift_Schriftart.Font = customSettings.Default.Sub_Unterschrift_Schriftart

        End If
    End Sub

    ''' <summary>
    ''' Opens the shared ColorDialog1 on the stored colour. The chosen colour fills the swatch label
    ''' and becomes the text colour of the font preview label, so the preview shows font and colour
    ''' together. Cancelling writes the loaded colour back unchanged.
    ''' </summary>
    Private Sub lbl_Sub_Unterschrift_Schriftfarbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_Sub_Unterschrift_Schriftfarbe.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.Sub_Unterschrift_Schriftfarbe
            ColorDialog1.ShowDialog()
            globalSettings.Default.Sub_Unterschrift_Schriftfarbe = ColorDialog1.Color
            lbl_Sub_Unterschrift_Schriftfarbe.BackColor = ColorDialog1.Color
            lbl_Sub_Unterschrift_Schriftart.ForeColor = ColorDialog1.Color
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.Sub_Unterschrift_Schriftfarbe
            ColorDialog1.ShowDialog()
            customSettings.Default.Sub_Unterschrift_Schriftfarbe = ColorDialog1.Color
            lbl_Sub_Unterschrift_Schriftfarbe.BackColor = ColorDialog1.Color
            lbl_Sub_Unterschrift_Schriftart.ForeColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Runs on user clicks and also when the font handler above assigns Checked. Only the separate
    ''' flag is updated; the stored font object is not rebuilt with the new style.
    ''' </summary>
    Private Sub chk_Sub_Unterschrift_Fett_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Sub_Unterschrift_Fett.CheckedChanged

        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.Sub_Unterschrift_Fett = chk_Sub_Unterschrift_Fett.Checked
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.Sub_Unterschrift_Fett = chk_Sub_Unterschrift_Fett.Checked
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as bold: only the italic flag is written, into the store the combo names.
    ''' </summary>
    Private Sub chk_Sub_Unterschrift_Kursiv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Sub_Unterschrift_Kursiv.CheckedChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then

            globalSettings.Default.Sub_Unterschrift_Kursiv = chk_Sub_Unterschrift_Kursiv.Checked
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then

            customSettings.Default.Sub_Unterschrift_Kursiv = chk_Sub_Unterschrift_Kursiv.Checked
        End If
    End Sub

    ''' <summary>
    ''' Convert.ToInt32 on the Decimal Value rounds to the nearest integer, with halves going to the
    ''' even number: 2.5 gives 2 and 3.5 gives 4. A spinner showing whole numbers passes its value
    ''' through unchanged.
    ''' </summary>
    Private Sub abstand_oben_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles abstand_oben.ValueChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ' ValueChanged also fires when code assigns Value. Any code that loads stored numbers
            ' into these spinners must set Cmb_optionsmodus first. Otherwise the loaded numbers
            ' are written into the store of the mode that was selected before.
            globalSettings.Default.Sub_Unterschrift_oben = Convert.ToInt32(abstand_oben.Value)
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.Sub_Unterschrift_oben = Convert.ToInt32(abstand_oben.Value)
        End If
    End Sub

#End Region

#Region "SpacingEinstellungsreiter"
    ''' <summary>
    ''' Line spacing is kept as Double, so fractional steps survive: a Value of 1.15 is stored as
    ''' the Double nearest 1.15 instead of being rounded like the integer settings.
    ''' </summary>
    Private Sub zeilenabstand_1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zeilenabstand_1.ValueChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.zeilenabstand_eins = Convert.ToDouble(zeilenabstand_1.Value)
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.zeilenabstand_eins = Convert.ToDouble(zeilenabstand_1.Value)
        End If
    End Sub

    ''' <summary>
    ''' Second line-spacing value, with the same Double conversion and mode dispatch as the first.
    ''' </summary>
    Private Sub zeilenabstand_2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zeilenabstand_2.ValueChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.zeilenabstand_zwei = Convert.ToDouble(zeilenabstand_2.Value)
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.zeilenabstand_zwei = Convert.ToDouble(zeilenabstand_2.Value)
        End If
    End Sub

    ''' <summary>
    ''' Third line-spacing value. The three spacing handlers are independent, and nothing here
    ''' checks how the values relate to each other.
    ''' </summary>
    Private Sub zeilenabstand_3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zeilenabstand_3.ValueChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.zeilenabstand_drei = Convert.ToDouble(zeilenabstand_3.Value)
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.zeilenabstand_drei = Convert.ToDouble(zeilenabstand_3.Value)
        End If
    End Sub

    ''' <summary>
    ''' NumericUpDown1 feeds rasterabstand_oben. Its integer conversion rounds halves to the even
    ''' number, like the other Int32 settings.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.rasterabstand_oben = Convert.ToInt32(NumericUpDown1.Value)
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.rasterabstand_oben = Convert.ToInt32(NumericUpDown1.Value)
        End If
    End Sub

    ''' <summary>
    ''' The spinner rastergrenze writes rasterrand_unten, not a setting named after the control.
    ''' Keep this pairing if either name changes.
    ''' </summary>
    Private Sub rastergrenze_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rastergrenze.ValueChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.rasterrand_unten = Convert.ToInt32(rastergrenze.Value)
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.rasterrand_unten = Convert.ToInt32(rastergrenze.Value)
        End If
    End Sub

    ''' <summary>
    ''' Left value of the raster edge. The spinner's own Minimum and Maximum are its only bounds;
    ''' nothing here compares it with the right value.
    ''' </summary>
    Private Sub rastergrenze_links_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rastergrenze_links.ValueChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.rasterrand_links = Convert.ToInt32(rastergrenze_links.Value)
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.rasterrand_links = Convert.ToInt32(rastergrenze_links.Value)
        End If
    End Sub

    ''' <summary>
    ''' Right value of the raster edge, stored independently of the left one with the same Int32
    ''' rounding.
    ''' </summary>
    Private Sub rastergrenze_rechts_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rastergrenze_rechts.ValueChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.rasterrand_rechts = Convert.ToInt32(rastergrenze_rechts.Value)
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.rasterrand_rechts = Convert.ToInt32(rastergrenze_rechts.Value)
        End If
    End Sub

    ''' <summary>
    ''' Horizontal file-name position. Unlike the vertical one below, it gets no colour check
    ''' against the slide size.
    ''' </summary>
    Private Sub Dateiname_Abstand_l_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dateiname_Abstand_l.ValueChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.Dateiname_Pos_x = Convert.ToInt32(Dateiname_Abstand_l.Value)
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.Dateiname_Pos_x = Convert.ToInt32(Dateiname_Abstand_l.Value)
        End If
    End Sub

    ''' <summary>
    ''' The colour check needs an open presentation and is skipped when none is open.
    ''' This handler also runs whenever code sets Value.
    ''' </summary>
    Private Sub Dateiname_Abstand_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dateiname_Abstand.ValueChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.Dateiname_Pos_y = Convert.ToInt32(Dateiname_Abstand.Value)
            ' The spinner turns red when the slide master height, minus the offset, minus 58.75 is
            ' below zero. With a height of 540, Pos_y 482 gives 540 - 482 - 58.75 = -0.75, which
            ' is red; 481 gives 0.25, which is black. The value is stored before the test, so an
            ' offset out of range is still kept and the colour only warns.
            If ppt.Presentations.Count > 0 AndAlso ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.Dateiname_Pos_y - 58.75 < 0 Then
                Dateiname_Abstand.ForeColor = Color.Red
            End If
            ' With a presentation open, the two conditions are complementary, so exactly one
            ' colour is applied on each change. A value brought back into range turns black again.
            If ppt.Presentations.Count > 0 AndAlso ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.Dateiname_Pos_y - 58.75 >= 0 Then
                Dateiname_Abstand.ForeColor = Color.Black
            End If
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ' Same test against the custom store. The check reads back the value that was just
            ' written, so the store must be updated before it.
            customSettings.Default.Dateiname_Pos_y = Convert.ToInt32(Dateiname_Abstand.Value)
            If ppt.Presentations.Count > 0 AndAlso ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.Dateiname_Pos_y - 58.75 < 0 Then
                Dateiname_Abstand.ForeColor = Color.Red
            End If
            If ppt.Presentations.Count > 0 AndAlso ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.Dateiname_Pos_y - 58.75 >= 0 Then
                Dateiname_Abstand.ForeColor = Color.Black
            End If
        End If
    End Sub
#End Region

#Region "FarbenEinstellungsreiter"

    ''' <summary>
    ''' The clicked control is its own swatch. Its BackColor shows the stored colour, and each click
    ''' reopens ColorDialog1 on the current colour of the selected mode.
    ''' </summary>
    Private Sub postitColor_cstm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles postitColor_cstm.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.PostItColor
            ColorDialog1.ShowDialog()
            globalSettings.Default.PostItColor = ColorDialog1.Color
            postitColor_cstm.BackColor = ColorDialog1.Color
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.PostItColor
            ColorDialog1.ShowDialog()
            customSettings.Default.PostItColor = ColorDialog1.Color
            postitColor_cstm.BackColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Same swatch pattern for stempel_color. Only the setting for the selected mode and this
    ''' button's background change.
    ''' </summary>
    Private Sub stempel_color_cstm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stempel_color_cstm.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.stempel_color
            ColorDialog1.ShowDialog()
            globalSettings.Default.stempel_color = ColorDialog1.Color
            stempel_color_cstm.BackColor = ColorDialog1.Color
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.stempel_color
            ColorDialog1.ShowDialog()
            customSettings.Default.stempel_color = ColorDialog1.Color
            stempel_color_cstm.BackColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' stempel_font_color is kept apart from stempel_color above. Each has its own swatch, and
    ''' changing one leaves the other as it is.
    ''' </summary>
    Private Sub stempel_color_font_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stempel_color_font.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.stempel_font_color
            ColorDialog1.ShowDialog()
            globalSettings.Default.stempel_font_color = ColorDialog1.Color
            stempel_color_font.BackColor = ColorDialog1.Color
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.stempel_font_color
            ColorDialog1.ShowDialog()
            customSettings.Default.stempel_font_color = ColorDialog1.Color
            stempel_color_font.BackColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Swatch handler for stoerer_farbe. A cancelled dialog stores the loaded colour again, so the
    ''' setting keeps its value.
    ''' </summary>
    Private Sub stoerer_farbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stoerer_farbe.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.stoerer_farbe
            ColorDialog1.ShowDialog()
            globalSettings.Default.stoerer_farbe = ColorDialog1.Color
            stoerer_farbe.BackColor = ColorDialog1.Color
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.stoerer_farbe
            ColorDialog1.ShowDialog()
            customSettings.Default.stoerer_farbe = ColorDialog1.Color
            stoerer_farbe.BackColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' BackColor is read back from the setting instead of from the dialog. After the assignment
    ''' just above, both hold the same colour.
    ''' </summary>
    Private Sub harvey_color1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles harvey_color1.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.harvey_color1
            ColorDialog1.ShowDialog()
            globalSettings.Default.harvey_color1 = ColorDialog1.Color
            harvey_color1.BackColor = globalSettings.Default.harvey_color1
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.harvey_color1
            ColorDialog1.ShowDialog()
            customSettings.Default.harvey_color1 = ColorDialog1.Color
            harvey_color1.BackColor = customSettings.Default.harvey_color1
        End If
    End Sub

    ''' <summary>
    ''' Second harvey colour. Each index has its own setting, and no handler copies one index into
    ''' another.
    ''' </summary>
    Private Sub harvey_color2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles harvey_color2.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.harvey_color2
            ColorDialog1.ShowDialog()
            globalSettings.Default.harvey_color2 = ColorDialog1.Color
            harvey_color2.BackColor = globalSettings.Default.harvey_color2
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.harvey_color2
            ColorDialog1.ShowDialog()
            customSettings.Default.harvey_color2 = ColorDialog1.Color
            harvey_color2.BackColor = customSettings.Default.harvey_color2
        End If
    End Sub

    ''' <summary>
    ''' Third harvey colour, with the same load, pick and store sequence as the first two.
    ''' </summary>
    Private Sub harvey_color3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles harvey_color3.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.harvey_color3
            ColorDialog1.ShowDialog()
            globalSettings.Default.harvey_color3 = ColorDialog1.Color
            harvey_color3.BackColor = globalSettings.Default.harvey_color3
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.harvey_color3
            ColorDialog1.ShowDialog()
            customSettings.Default.harvey_color3 = ColorDialog1.Color
            harvey_color3.BackColor = customSettings.Default.harvey_color3
        End If
    End Sub

    ''' <summary>
    ''' number_color1 to number_color3 and their _front counterparts are separate settings. Each has
    ''' its own swatch handler of the same form.
    ''' </summary>
    Private Sub number_color1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles number_color1.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.number_color1
            ColorDialog1.ShowDialog()
            globalSettings.Default.number_color1 = ColorDialog1.Color
            number_color1.BackColor = globalSettings.Default.number_color1
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.number_color1
            ColorDialog1.ShowDialog()
            customSettings.Default.number_color1 = ColorDialog1.Color
            number_color1.BackColor = customSettings.Default.number_color1
        End If
    End Sub

    ''' <summary>
    ''' Second number colour. The swatch is refreshed from the store just written, so it always
    ''' shows the stored value.
    ''' </summary>
    Private Sub number_color2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles number_color2.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.number_color2
            ColorDialog1.ShowDialog()
            globalSettings.Default.number_color2 = ColorDialog1.Color
            number_color2.BackColor = globalSettings.Default.number_color2
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.number_color2
            ColorDialog1.ShowDialog()
            customSettings.Default.number_color2 = ColorDialog1.Color
            number_color2.BackColor = customSettings.Default.number_color2
        End If
    End Sub

    ''' <summary>
    ''' Third number colour. Only the branch for the selected mode runs, so the other store keeps
    ''' its own colour.
    ''' </summary>
    Private Sub number_color3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles number_color3.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.number_color3
            ColorDialog1.ShowDialog()
            globalSettings.Default.number_color3 = ColorDialog1.Color
            number_color3.BackColor = globalSettings.Default.number_color3
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.number_color3
            ColorDialog1.ShowDialog()
            customSettings.Default.number_color3 = ColorDialog1.Color
            number_color3.BackColor = customSettings.Default.number_color3
        End If
    End Sub

    ''' <summary>
    ''' The _front colour is stored apart from number_color1. Picking one does not change the other.
    ''' </summary>
    Private Sub number_color1_front_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles number_color1_front.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.number_color1_front
            ColorDialog1.ShowDialog()
            globalSettings.Default.number_color1_front = ColorDialog1.Color
            number_color1_front.BackColor = globalSettings.Default.number_color1_front
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.number_color1_front
            ColorDialog1.ShowDialog()
            customSettings.Default.number_color1_front = ColorDialog1.Color
            number_color1_front.BackColor = customSettings.Default.number_color1_front
        End If
    End Sub

    ''' <summary>
    ''' Front colour for the second number, with the same sequence and the same Cancel behaviour as
    ''' the other swatches.
    ''' </summary>
    Private Sub number_color2_front_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles number_color2_front.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.number_color2_front
            ColorDialog1.ShowDialog()
            globalSettings.Default.number_color2_front = ColorDialog1.Color
            number_color2_front.BackColor = globalSettings.Default.number_color2_front
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.number_color2_front
            ColorDialog1.ShowDialog()
            customSettings.Default.number_color2_front = ColorDialog1.Color
            number_color2_front.BackColor = customSettings.Default.number_color2_front
        End If
    End Sub
    ''' <summary>
    ''' Front colour for the third number. The stored value and the swatch are updated together in
    ''' the branch for the selected mode.
    ''' </summary>
    Private Sub number_color3_front_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles number_color3_front.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.number_color3_front
            ColorDialog1.ShowDialog()
            globalSettings.Default.number_color3_front = ColorDialog1.Color
            number_color3_front.BackColor = globalSettings.Default.number_color3_front
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.number_color3_front
            ColorDialog1.ShowDialog()
            customSettings.Default.number_color3_front = ColorDialog1.Color
            number_color3_front.BackColor = customSettings.Default.number_color3_front
        End If
    End Sub
    ''' <summary>
    ''' plusminus_color1 follows the same swatch pattern, keeping one colour per mode in the two
    ''' stores.
    ''' </summary>
    Private Sub plusminus_color1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles plusminus_color1.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.plusminus_color1
            ColorDialog1.ShowDialog()
            globalSettings.Default.plusminus_color1 = ColorDialog1.Color
            plusminus_color1.BackColor = globalSettings.Default.plusminus_color1
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.plusminus_color1
            ColorDialog1.ShowDialog()
            customSettings.Default.plusminus_color1 = ColorDialog1.Color
            plusminus_color1.BackColor = customSettings.Default.plusminus_color1
        End If

    End Sub
    ''' <summary>
    ''' Second plusminus colour. Each click starts the dialog from the value in the selected store,
    ''' not from the last colour picked elsewhere.
    ''' </summary>
    Private Sub plusminus_color2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles plusminus_color2.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.plusminus_color2
            ColorDialog1.ShowDialog()
            globalSettings.Default.plusminus_color2 = ColorDialog1.Color
            plusminus_color2.BackColor = globalSettings.Default.plusminus_color2
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.plusminus_color2
            ColorDialog1.ShowDialog()
            customSettings.Default.plusminus_color2 = ColorDialog1.Color
            plusminus_color2.BackColor = customSettings.Default.plusminus_color2
        End If
    End Sub
    ''' <summary>
    ''' Third plusminus colour. Switching the combo between clicks makes the next click read and
    ''' write the other store.
    ''' </summary>
    Private Sub plusminus_color3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles plusminus_color3.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.plusminus_color3
            ColorDialog1.ShowDialog()
            globalSettings.Default.plusminus_color3 = ColorDialog1.Color
            plusminus_color3.BackColor = globalSettings.Default.plusminus_color3
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.plusminus_color3
            ColorDialog1.ShowDialog()
            customSettings.Default.plusminus_color3 = ColorDialog1.Color
            plusminus_color3.BackColor = customSettings.Default.plusminus_color3
        End If
    End Sub
    ''' <summary>
    ''' Front colour for the first plusminus item, stored separately from plusminus_color1.
    ''' </summary>
    Private Sub plusminus_color1_front_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles plusminus_color1_front.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.plusminus_color1_front
            ColorDialog1.ShowDialog()
            globalSettings.Default.plusminus_color1_front = ColorDialog1.Color
            plusminus_color1_front.BackColor = globalSettings.Default.plusminus_color1_front
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.plusminus_color1_front
            ColorDialog1.ShowDialog()
            customSettings.Default.plusminus_color1_front = ColorDialog1.Color
            plusminus_color1_front.BackColor = customSettings.Default.plusminus_color1_front
        End If
    End Sub
    ''' <summary>
    ''' Front colour for the second plusminus item. As with every handler here, the new value is
    ''' changed only in the in-memory settings object; none of these handlers calls Save.
    ''' </summary>
    Private Sub plusminus_color2_front_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles plusminus_color2_front.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.plusminus_color2_front
            ColorDialog1.ShowDialog()
            globalSettings.Default.plusminus_color2_front = ColorDialog1.Color
            plusminus_color2_front.BackColor = globalSettings.Default.plusminus_color2_front
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.plusminus_color2_front
            ColorDialog1.ShowDialog()
            customSettings.Default.plusminus_color2_front = ColorDialog1.Color
            plusminus_color2_front.BackColor = customSettings.Default.plusminus_color2_front
        End If
    End Sub

#End Region

#End Region

End Class
