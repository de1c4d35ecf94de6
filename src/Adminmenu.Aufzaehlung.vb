' Handles the admin form's standard-text and Aufz level 1 and level 2 controls, writing each
' change straight into one of two settings stores. Every handler first reads Cmb_optionsmodus:
' "Corporate Design (CD)" targets globalSettings.Default, "Custom settings" targets
' customSettings.Default, and any other selection leaves both stores untouched. Color and font
' pickers open on the value held in the chosen store, write the dialog's value back, and mirror it
' on a preview control. The image checkboxes swap the visible controls between symbol mode and
' image mode, and the image pickers switch image mode off again when no file ends up chosen.
' Saving asks for an .fcs path and hands it to the add-in's create method for the current mode.
Partial Public Class Adminmenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores the selected entry as stdtxt_Ausr_ver in the store for the current mode. The mode
    ''' must be set before this box is changed: an edit lands only in the store selected at that
    ''' moment, and earlier edits stay in the other store.
    ''' </summary>
    Private Sub stdtxt_Ausr_ver_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stdtxt_Ausr_ver.SelectedIndexChanged

        ' The mode test compares the selected item with two fixed captions. With no mode selected,
        ' or any other caption, neither branch runs and the change is not stored anywhere.
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then

            globalSettings.Default.stdtxt_Ausr_ver = stdtxt_Ausr_ver.SelectedItem

        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then

            customSettings.Default.stdtxt_Ausr_ver = stdtxt_Ausr_ver.SelectedItem

        End If

    End Sub

    ''' <summary>
    ''' Same pattern as stdtxt_Ausr_ver, applied to the stdtxt_Gr_anp setting.
    ''' </summary>
    Private Sub stdtxt_Gr_anp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stdtxt_Gr_anp.SelectedIndexChanged

        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then

            globalSettings.Default.stdtxt_Gr_anp = stdtxt_Gr_anp.SelectedItem

        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then

            customSettings.Default.stdtxt_Gr_anp = stdtxt_Gr_anp.SelectedItem

        End If
    End Sub

    Private Sub stdtxt_farbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stdtxt_farbe.Click

        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then

            ' The dialog opens on the stored color. Its result is not checked, but ColorDialog
            ' only updates Color on OK, so a cancel writes the same color back unchanged.
            ColorDialog1.Color = globalSettings.Default.font_standard_color
            ColorDialog1.ShowDialog()
            globalSettings.Default.font_standard_color = ColorDialog1.Color
            ' The button's back color serves as the swatch for the standard text color.
            stdtxt_farbe.BackColor = ColorDialog1.Color

        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then

            ColorDialog1.Color = customSettings.Default.font_standard_color
            ColorDialog1.ShowDialog()
            customSettings.Default.font_standard_color = ColorDialog1.Color
            stdtxt_farbe.BackColor = ColorDialog1.Color

        End If

    End Sub

    Private Sub btn_SyncSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SyncSpeichern.Click

        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then

            ' A new dialog starts with an empty FileName. A cancel therefore leaves dsave empty,
            ' and the guard below skips both the path box and the save.
            Dim fsave As New SaveFileDialog
            fsave.Filter = "FCS|*.fcs"
            fsave.ShowDialog()

            Dim dsave As String = fsave.FileName

            If (dsave <> "") Then
                tbx_Syncfile_save.Text = dsave
                ' The path is shown in the box before the add-in writes the file. This branch
                ' passes True as a second argument to globalsettings_erstellen, while the custom
                ' branch calls customsettings_erstellen with the path only.
                Globals.ThisAddIn.globalsettings_erstellen(dsave, True)

            End If

        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then

            Dim fsave As New SaveFileDialog
            fsave.Filter = "FCS|*.fcs"
            fsave.ShowDialog()

            Dim dsave As String = fsave.FileName

            If (dsave <> "") Then
                tbx_Syncfile_save.Text = dsave
                Globals.ThisAddIn.customsettings_erstellen(dsave)

            End If

        End If


    End Sub

    Private Sub btn_SyncLaden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Calls globalsettings_laden whatever the mode box shows, and passes no path.
        Globals.ThisAddIn.globalsettings_laden()
    End Sub

    Private Sub tbx_Syncpfad_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then

            ' Reads the path from tbx_Syncfile_save, the box that btn_SyncSpeichern_Click fills,
            ' and records it as Syncpfad in the store for the current mode.
            globalSettings.Default.Syncpfad = tbx_Syncfile_save.Text

        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then

            customSettings.Default.Syncpfad = tbx_Syncfile_save.Text

        End If

    End Sub

    Private Sub btn_change_Aufz1_schrift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_change_Aufz1_schrift.Click

        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then

            ' The dialog opens on the stored font. Setting both MinSize and MaxSize to 12 pins the
            ' size to 12, and color and effects are hidden, so only the typeface is really chosen.
            ' These options are set on every click because FontDialog1 is shared with the level 2
            ' font button.
            FontDialog1.Font = globalSettings.Default.Aufz_haupt_font
            FontDialog1.ShowColor = False
            FontDialog1.ShowEffects = False
            FontDialog1.FontMustExist = True
            FontDialog1.MinSize = 12
            FontDialog1.MaxSize = 12
            FontDialog1.AllowScriptChange = True

            ' The result is not checked. FontDialog only replaces Font on OK, so a cancel stores
            ' the preset font again.
            FontDialog1.ShowDialog()

            globalSettings.Default.Aufz_haupt_font = FontDialog1.Font
            ' The label shows the font name and is drawn in that font, so it serves as a preview.
            lbl_schriftart_aufz1.Text = globalSettings.Default.Aufz_haupt_font.Name
            lbl_schriftart_aufz1.Font = globalSettings.Default.Aufz_haupt_font

        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then

            FontDialog1.Font = customSettings.Default.Aufz_haupt_font
            FontDialog1.ShowColor = False
            FontDialog1.ShowEffects = False
            FontDialog1.FontMustExist = True
            FontDialog1.MinSize = 12
            FontDialog1.MaxSize = 12
            FontDialog1.AllowScriptChange = True

            FontDialog1.ShowDialog()

            customSettings.Default.Aufz_haupt_font = FontDialog1.Font
            lbl_schriftart_aufz1.Text = customSettings.Default.Aufz_haupt_font.Name
            lbl_schriftart_aufz1.Font = customSettings.Default.Aufz_haupt_font

        End If

    End Sub

    Private Sub Aufz1_color_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aufz1_color.Click

        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then

            ColorDialog1.Color = globalSettings.Default.Aufz_haupt_farbe
            ColorDialog1.ShowDialog()
            globalSettings.Default.Aufz_haupt_farbe = ColorDialog1.Color
            Aufz1_color.BackColor = ColorDialog1.Color
            ' The label also takes this color, so it previews the level 1 font in the level 1
            ' color.
            lbl_schriftart_aufz1.ForeColor = ColorDialog1.Color

        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then

            ColorDialog1.Color = customSettings.Default.Aufz_haupt_farbe
            ColorDialog1.ShowDialog()
            customSettings.Default.Aufz_haupt_farbe = ColorDialog1.Color
            Aufz1_color.BackColor = ColorDialog1.Color
            lbl_schriftart_aufz1.ForeColor = ColorDialog1.Color

        End If

    End Sub

    Private Sub change_Aufz1_zeichen_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles change_Aufz1_zeichen.TextChanged

        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then

            ' Non-empty text is stored. Clearing the box instead puts the stored symbol back,
            ' which raises TextChanged again and stores that same text. For example, with "-"
            ' stored, deleting it makes the box show "-" again. The level 1 symbol therefore can't
            ' be emptied from here, unlike level 2.
            If change_Aufz1_zeichen.Text <> "" Then
                globalSettings.Default.Aufz_haupt_zeichen = change_Aufz1_zeichen.Text
            Else
                change_Aufz1_zeichen.Text = globalSettings.Default.Aufz_haupt_zeichen
            End If

        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then

            If change_Aufz1_zeichen.Text <> "" Then
                customSettings.Default.Aufz_haupt_zeichen = change_Aufz1_zeichen.Text
            Else
                change_Aufz1_zeichen.Text = customSettings.Default.Aufz_haupt_zeichen
            End If

        End If

    End Sub

    Private Sub Aufz1_image_check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aufz1_image_check.CheckedChanged

        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then

            globalSettings.Default.Aufz_haupt_imageSwitch = Aufz1_image_check.Checked

        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then

            customSettings.Default.Aufz_haupt_imageSwitch = Aufz1_image_check.Checked

        End If

        ' This control swap runs in every mode, even when no store was updated. Checked shows the
        ' picker button, preview and path, hides the color swatch, symbol box and font label, and
        ' disables the font button. Unchecked reverses each of these.
        If Aufz1_image_check.Checked Then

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

    End Sub

    ''' <summary>
    ''' With neither mode caption selected, no dialog opens. The final check still unchecks the
    ''' image option if the path box is empty.
    ''' </summary>
    Private Sub Aufz1_image_change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aufz1_image_change.Click

        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then

            ' A new dialog is created on each click, so FileName stays empty when the user
            ' cancels.
            Dim open_file As New OpenFileDialog

            open_file.Filter = "PNG|*.png|JPG|*.jpg|GIF|*.gif"

            ' A cancel keeps the stored image. With no image yet, it stores the empty path, which
            ' the check at the end of this method picks up.
            If open_file.ShowDialog() <> System.Windows.Forms.DialogResult.OK And Aufz1_image_path.Text <> "" Then Exit Sub

            globalSettings.Default.Aufz_haupt_image = open_file.FileName

            ' Setting ImageLocation makes the picture box load its preview from the chosen path.
            Aufz1_image_show.ImageLocation = open_file.FileName

            ' The path box also records whether an image is set, and both the cancel test and the
            ' final check read it.
            Aufz1_image_path.Text = open_file.FileName

        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then

            Dim open_file As New OpenFileDialog

            open_file.Filter = "PNG|*.png|JPG|*.jpg|GIF|*.gif"

            If open_file.ShowDialog() <> System.Windows.Forms.DialogResult.OK And Aufz1_image_path.Text <> "" Then Exit Sub

            customSettings.Default.Aufz_haupt_image = open_file.FileName

            Aufz1_image_show.ImageLocation = open_file.FileName

            Aufz1_image_path.Text = open_file.FileName

        End If

        ' A dialog cancelled with no image yet leaves FileName empty, so an empty path turns the
        ' image option off. Unchecking raises Aufz1_image_check_CheckedChanged, which stores the
        ' switch as False and shows the symbol controls again.
        If Aufz1_image_path.Text = "" Then
            Aufz1_image_check.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Level 2 version of the font picker, with the same fixed size of 12 and the same shared
    ''' FontDialog1. The result goes to Aufz_sub_font and lbl_schriftart_aufz2.
    ''' </summary>
    Private Sub btn_change_Aufz2_schrift_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_change_Aufz2_schrift.Click


        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then

            FontDialog1.Font = globalSettings.Default.Aufz_sub_font
            FontDialog1.ShowColor = False
            FontDialog1.ShowEffects = False
            FontDialog1.FontMustExist = True
            FontDialog1.MinSize = 12
            FontDialog1.MaxSize = 12
            FontDialog1.AllowScriptChange = True

            FontDialog1.ShowDialog()

            globalSettings.Default.Aufz_sub_font = FontDialog1.Font
            lbl_schriftart_aufz2.Text = globalSettings.Default.Aufz_sub_font.Name
            lbl_schriftart_aufz2.Font = globalSettings.Default.Aufz_sub_font

        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then

            FontDialog1.Font = customSettings.Default.Aufz_sub_font
            FontDialog1.ShowColor = False
            FontDialog1.ShowEffects = False
            FontDialog1.FontMustExist = True
            FontDialog1.MinSize = 12
            FontDialog1.MaxSize = 12
            FontDialog1.AllowScriptChange = True

            FontDialog1.ShowDialog()

            customSettings.Default.Aufz_sub_font = FontDialog1.Font
            lbl_schriftart_aufz2.Text = customSettings.Default.Aufz_sub_font.Name
            lbl_schriftart_aufz2.Font = customSettings.Default.Aufz_sub_font

        End If

    End Sub

    Private Sub Aufz2_color_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aufz2_color.Click

        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then

            ColorDialog1.Color = globalSettings.Default.Aufz_sub_farbe
            ColorDialog1.ShowDialog()
            globalSettings.Default.Aufz_sub_farbe = ColorDialog1.Color
            Aufz2_color.BackColor = ColorDialog1.Color
            ' As for level 1, the label takes the color so it previews the font and the color
            ' together.
            lbl_schriftart_aufz2.ForeColor = ColorDialog1.Color

        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then

            ColorDialog1.Color = customSettings.Default.Aufz_sub_farbe
            ColorDialog1.ShowDialog()
            customSettings.Default.Aufz_sub_farbe = ColorDialog1.Color
            Aufz2_color.BackColor = ColorDialog1.Color
            lbl_schriftart_aufz2.ForeColor = ColorDialog1.Color

        End If

    End Sub

    Private Sub change_Aufz2_zeichen_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles change_Aufz2_zeichen.TextChanged

        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then

            ' Unlike level 1, every text is stored as typed, including an empty string when the
            ' box is cleared.
            globalSettings.Default.Aufz_sub_zeichen = change_Aufz2_zeichen.Text

        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then

            customSettings.Default.Aufz_sub_zeichen = change_Aufz2_zeichen.Text

        End If

    End Sub

    Private Sub Aufz2_image_check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aufz2_image_check.CheckedChanged

        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then

            globalSettings.Default.Aufz_sub_imageSwitch = Aufz2_image_check.Checked

        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then

            customSettings.Default.Aufz_sub_imageSwitch = Aufz2_image_check.Checked

        End If

        ' Same control swap as level 1, applied to the level 2 controls.
        If Aufz2_image_check.Checked Then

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

    End Sub

    Private Sub Aufz2_image_change_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aufz2_image_change.Click

        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then

            Dim open_file As New OpenFileDialog

            open_file.Filter = "PNG|*.png|JPG|*.jpg|GIF|*.gif"

            ' As for level 1, a cancel keeps the stored image, and with no image yet stores the
            ' empty path, which the check at the end of this method picks up.
            If open_file.ShowDialog() <> System.Windows.Forms.DialogResult.OK And Aufz2_image_path.Text <> "" Then Exit Sub

            ' The store, the preview and the path box are updated in that order, as for level 1.
            ' The path box then drives the check below.
            globalSettings.Default.Aufz_sub_image = open_file.FileName

            Aufz2_image_show.ImageLocation = open_file.FileName

            Aufz2_image_path.Text = open_file.FileName

        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then

            Dim open_file As New OpenFileDialog

            open_file.Filter = "PNG|*.png|JPG|*.jpg|GIF|*.gif"

            If open_file.ShowDialog() <> System.Windows.Forms.DialogResult.OK And Aufz2_image_path.Text <> "" Then Exit Sub

            customSettings.Default.Aufz_sub_image = open_file.FileName

            Aufz2_image_show.ImageLocation = open_file.FileName

            Aufz2_image_path.Text = open_file.FileName

        End If

        ' An empty path here comes either from a cancel with no image set yet, or from a mode box
        ' matching neither caption while no path was set. Either way, image mode is switched off.
        If Aufz2_image_path.Text = "" Then
            Aufz2_image_check.Checked = False
        End If

    End Sub

End Class
