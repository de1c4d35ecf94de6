' Lets an admin edit colors, image paths, a thickness value, a standard-image switch and a note
' position, writing each edit into one of two settings sets. Every handler first reads
' Cmb_optionsmodus. The item "Corporate Design (CD)" routes the change to globalSettings.Default,
' "Custom settings" routes it to customSettings.Default, and any other item, or none, stores
' nothing. Color boxes open the shared ColorDialog1 seeded with the stored color and mirror the
' result in their BackColor, while path buttons open a fresh OpenFileDialog and mirror the chosen
' file in a text box and a picture preview. Changing the mode combo retitles the form and runs the
' matching load routine, so the mode must be chosen before edits go into the intended set.
Imports System
Imports Microsoft.Win32
Imports Microsoft.Office.Core
Imports Microsoft.VisualBasic.ApplicationServices
Imports Extensibility
Imports Microsoft.Office.Interop.OneNote
Imports System.Windows.Forms

Partial Public Class Adminmenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The result of ShowDialog is not checked, which is why the dialog is seeded with the stored
    ''' color first. On Cancel, ColorDialog keeps the color it was given, so that same color is
    ''' written back and nothing visibly changes.
    ''' </summary>
    Private Sub plusminus_color3_front_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles plusminus_color3_front.Click
        ' The test compares the selected item with its exact text, so renaming an item in the
        ' combo turns both branches of every handler in this file into a no-op.
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.plusminus_color3_front
            ColorDialog1.ShowDialog()
            ' BackColor is read back from the setting rather than from the dialog, so the box
            ' always shows what the selected set now holds.
            globalSettings.Default.plusminus_color3_front = ColorDialog1.Color
            plusminus_color3_front.BackColor = globalSettings.Default.plusminus_color3_front
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ' The custom branch repeats the CD branch property for property. Both settings sets
            ' must expose a property with the same name for each box handled here.
            ColorDialog1.Color = customSettings.Default.plusminus_color3_front
            ColorDialog1.ShowDialog()
            customSettings.Default.plusminus_color3_front = ColorDialog1.Color
            plusminus_color3_front.BackColor = customSettings.Default.plusminus_color3_front
        End If
    End Sub

    ''' <summary>
    ''' Same seed, show, store and mirror sequence for pfeil_color1. ColorDialog1 is one shared
    ''' instance, and ShowDialog is modal, so only one color box can have it open at a time.
    ''' </summary>
    Private Sub pfeil_color1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pfeil_color1.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.pfeil_color1
            ColorDialog1.ShowDialog()
            globalSettings.Default.pfeil_color1 = ColorDialog1.Color
            pfeil_color1.BackColor = globalSettings.Default.pfeil_color1
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ' The dialog is re-seeded from customSettings here, so a color picked earlier in CD
            ' mode does not carry over into the custom set.
            ColorDialog1.Color = customSettings.Default.pfeil_color1
            ColorDialog1.ShowDialog()
            customSettings.Default.pfeil_color1 = ColorDialog1.Color
            pfeil_color1.BackColor = customSettings.Default.pfeil_color1
        End If
    End Sub

    ''' <summary>
    ''' Works the same way for pfeil_color2: the stored value is whatever Color the dialog holds
    ''' when it closes, whether it closed by OK or by Cancel.
    ''' </summary>
    Private Sub pfeil_color2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pfeil_color2.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.pfeil_color2
            ColorDialog1.ShowDialog()
            globalSettings.Default.pfeil_color2 = ColorDialog1.Color
            pfeil_color2.BackColor = globalSettings.Default.pfeil_color2
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.pfeil_color2
            ColorDialog1.ShowDialog()
            customSettings.Default.pfeil_color2 = ColorDialog1.Color
            pfeil_color2.BackColor = customSettings.Default.pfeil_color2
        End If
    End Sub

    ''' <summary>
    ''' Works the same way for pfeil_color3. Only the property and the box differ from the handlers
    ''' above, so a change to the pattern must be made in each copy.
    ''' </summary>
    Private Sub pfeil_color3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pfeil_color3.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.pfeil_color3
            ColorDialog1.ShowDialog()
            globalSettings.Default.pfeil_color3 = ColorDialog1.Color
            pfeil_color3.BackColor = globalSettings.Default.pfeil_color3
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ' The custom set's current value is loaded into the dialog before it opens, for the
            ' same reason as in the CD branch.
            ColorDialog1.Color = customSettings.Default.pfeil_color3
            ColorDialog1.ShowDialog()
            customSettings.Default.pfeil_color3 = ColorDialog1.Color
            pfeil_color3.BackColor = customSettings.Default.pfeil_color3
        End If
    End Sub

    ''' <summary>
    ''' Front colors use separate properties ending in _front, each paired with a box of the same
    ''' name; the flow is identical to the plain color handlers.
    ''' </summary>
    Private Sub pfeil_color1_front_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pfeil_color1_front.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.pfeil_color1_front
            ColorDialog1.ShowDialog()
            globalSettings.Default.pfeil_color1_front = ColorDialog1.Color
            pfeil_color1_front.BackColor = globalSettings.Default.pfeil_color1_front
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.pfeil_color1_front
            ColorDialog1.ShowDialog()
            customSettings.Default.pfeil_color1_front = ColorDialog1.Color
            pfeil_color1_front.BackColor = customSettings.Default.pfeil_color1_front
        End If
    End Sub

    ''' <summary>
    ''' Handles pfeil_color2_front with the same flow. The box name and the property name are kept
    ''' identical, which makes each copy easy to check line by line.
    ''' </summary>
    Private Sub pfeil_color2_front_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pfeil_color2_front.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.pfeil_color2_front
            ColorDialog1.ShowDialog()
            globalSettings.Default.pfeil_color2_front = ColorDialog1.Color
            pfeil_color2_front.BackColor = globalSettings.Default.pfeil_color2_front
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.pfeil_color2_front
            ColorDialog1.ShowDialog()
            customSettings.Default.pfeil_color2_front = ColorDialog1.Color
            pfeil_color2_front.BackColor = customSettings.Default.pfeil_color2_front
        End If
    End Sub

    ''' <summary>
    ''' Handles pfeil_color3_front with the same flow; if neither known mode is selected, the dialog
    ''' never opens.
    ''' </summary>
    Private Sub pfeil_color3_front_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pfeil_color3_front.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.pfeil_color3_front
            ColorDialog1.ShowDialog()
            globalSettings.Default.pfeil_color3_front = ColorDialog1.Color
            pfeil_color3_front.BackColor = globalSettings.Default.pfeil_color3_front
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.pfeil_color3_front
            ColorDialog1.ShowDialog()
            customSettings.Default.pfeil_color3_front = ColorDialog1.Color
            pfeil_color3_front.BackColor = customSettings.Default.pfeil_color3_front
        End If
    End Sub

    ''' <summary>
    ''' The status colors use the same seed, show, store and mirror steps, here for
    ''' status_farbe_box.
    ''' </summary>
    Private Sub status_farbe_box_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles status_farbe_box.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.status_farbe_box
            ColorDialog1.ShowDialog()
            globalSettings.Default.status_farbe_box = ColorDialog1.Color
            status_farbe_box.BackColor = globalSettings.Default.status_farbe_box
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.status_farbe_box
            ColorDialog1.ShowDialog()
            customSettings.Default.status_farbe_box = ColorDialog1.Color
            status_farbe_box.BackColor = customSettings.Default.status_farbe_box
        End If
    End Sub

    ''' <summary>
    ''' Handles status_farbe_haken with the same flow; cancelling the dialog rewrites the unchanged
    ''' stored color.
    ''' </summary>
    Private Sub status_farbe_haken_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles status_farbe_haken.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.status_farbe_haken
            ColorDialog1.ShowDialog()
            globalSettings.Default.status_farbe_haken = ColorDialog1.Color
            status_farbe_haken.BackColor = globalSettings.Default.status_farbe_haken
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.status_farbe_haken
            ColorDialog1.ShowDialog()
            customSettings.Default.status_farbe_haken = ColorDialog1.Color
            status_farbe_haken.BackColor = customSettings.Default.status_farbe_haken
        End If
    End Sub

    ''' <summary>
    ''' Handles status_farbe_kreuz with the same flow, writing into whichever set the mode combo
    ''' selects at the moment of the click.
    ''' </summary>
    Private Sub status_farbe_kreuz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles status_farbe_kreuz.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.status_farbe_kreuz
            ColorDialog1.ShowDialog()
            globalSettings.Default.status_farbe_kreuz = ColorDialog1.Color
            status_farbe_kreuz.BackColor = globalSettings.Default.status_farbe_kreuz
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.status_farbe_kreuz
            ColorDialog1.ShowDialog()
            customSettings.Default.status_farbe_kreuz = ColorDialog1.Color
            status_farbe_kreuz.BackColor = customSettings.Default.status_farbe_kreuz
        End If
    End Sub

    ''' <summary>
    ''' Runs on every change of the control's Value, including changes made from code, so the
    ''' selected settings set tracks the control continuously instead of on confirmation. With
    ''' neither known mode selected, the control shows the new value but no set stores it.
    ''' </summary>
    Private Sub status_randdicke_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles status_randdicke.ValueChanged

        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.status_randdicke = status_randdicke.Value
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.status_randdicke = status_randdicke.Value
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when this radio gains its check and when it loses it to another
    ''' radio in its group, so this runs on both transitions and derives everything from
    ''' radio_ampel_system.Checked.
    ''' </summary>
    Private Sub radio_ampel_system_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radio_ampel_system.CheckedChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ' The Boolean from Checked is stored first; the layout changes below depend only on
            ' the radio and not on the stored value.
            globalSettings.Default.Switch_standardampel = radio_ampel_system.Checked
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.Switch_standardampel = radio_ampel_system.Checked
        End If
        ' When checked, the preview ampel_sel is given the built-in image
        ' My.Resources.Resource1.ampelgr_ve. Its final visibility is set on the line after this
        ' block from Checked, so that line decides the outcome.
        If radio_ampel_system.Checked Then
            ampel_sel.Image = My.Resources.Resource1.ampelgr_ve
        Else
            ampel_sel.Hide()
        End If
        ' From here on, every control gets the opposite visibility of ampel_sel. Checked shows the
        ' built-in preview and hides the path buttons, previews and path text boxes of the gr and
        ' ge rows along with GroupGr, GroupgGe and GroupR; unchecked reverses all of it.
        ampel_sel.Visible = radio_ampel_system.Checked
        GroupGr.Visible = Not radio_ampel_system.Checked
        btn_ChangeAmpelpfad_gr.Visible = Not radio_ampel_system.Checked
        pic_gr.Visible = Not radio_ampel_system.Checked
        ampelPfad_gr.Visible = Not radio_ampel_system.Checked
        btn_ChangeAmpelpfad_gr_ve.Visible = Not radio_ampel_system.Checked
        pic_gr_ve.Visible = Not radio_ampel_system.Checked
        ampelPfad_gr_ve.Visible = Not radio_ampel_system.Checked
        btn_ChangeAmpelpfad_gr_kl.Visible = Not radio_ampel_system.Checked
        pic_gr_kl.Visible = Not radio_ampel_system.Checked
        ampelPfad_gr_kl.Visible = Not radio_ampel_system.Checked
        GroupgGe.Visible = Not radio_ampel_system.Checked
        btn_ChangeAmpelpfad_ge.Visible = Not radio_ampel_system.Checked
        pic_ge.Visible = Not radio_ampel_system.Checked
        ampelPfad_ge.Visible = Not radio_ampel_system.Checked
        btn_ChangeAmpelpfad_ge_ve.Visible = Not radio_ampel_system.Checked
        pic_ge_ve.Visible = Not radio_ampel_system.Checked
        ampelPfad_ge_ve.Visible = Not radio_ampel_system.Checked
        btn_ChangeAmpelpfad_ge_kl.Visible = Not radio_ampel_system.Checked
        pic_ge_kl.Visible = Not radio_ampel_system.Checked
        ampelPfad_ge_kl.Visible = Not radio_ampel_system.Checked
        GroupR.Visible = Not radio_ampel_system.Checked
    End Sub

    ''' <summary>
    ''' A new OpenFileDialog is built on each click, so its Filter is set fresh every time and no
    ''' selection carries over from another button.
    ''' </summary>
    Private Sub btn_ChangeAmpelpfad_gr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ChangeAmpelpfad_gr.Click
        Dim OpenFileDialog1 As New OpenFileDialog
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ' Three filter entries, PNG, JPG and GIF, each list only their own extension; the
            ' first entry is the default, so only .png files show until the user switches.
            OpenFileDialog1.Filter = "PNG|*.png|JPG|*.jpg|GIF|*.gif"
            ' Any result other than OK, such as Cancel or closing the dialog, exits before
            ' anything is written, so the stored path, the text box and the preview stay as they
            ' were.
            If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            globalSettings.Default.ampelimagegr = OpenFileDialog1.FileName
            ' The text box is filled from the setting just written, so it shows exactly the stored
            ' path.
            ampelPfad_gr.Text = globalSettings.Default.ampelimagegr
            ' ImageLocation makes the PictureBox load the image from that path. The setting holds
            ' only the path string, so the preview depends on the file still being there.
            pic_gr.ImageLocation = OpenFileDialog1.FileName
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            OpenFileDialog1.Filter = "PNG|*.png|JPG|*.jpg|GIF|*.gif"
            If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            ' The custom branch repeats the filter, the OK check and the three assignments against
            ' customSettings.
            customSettings.Default.ampelimagegr = OpenFileDialog1.FileName
            ampelPfad_gr.Text = customSettings.Default.ampelimagegr
            pic_gr.ImageLocation = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Same dialog, filter, OK check and three assignments for the gr_ve image: setting
    ''' ampelimagegr_ve, text box ampelPfad_gr_ve, preview pic_gr_ve.
    ''' </summary>
    Private Sub btn_ChangeAmpelpfad_gr_ve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ChangeAmpelpfad_gr_ve.Click
        Dim OpenFileDialog1 As New OpenFileDialog
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            OpenFileDialog1.Filter = "PNG|*.png|JPG|*.jpg|GIF|*.gif"
            If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            globalSettings.Default.ampelimagegr_ve = OpenFileDialog1.FileName
            ampelPfad_gr_ve.Text = globalSettings.Default.ampelimagegr_ve
            pic_gr_ve.ImageLocation = OpenFileDialog1.FileName
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            OpenFileDialog1.Filter = "PNG|*.png|JPG|*.jpg|GIF|*.gif"
            If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            customSettings.Default.ampelimagegr_ve = OpenFileDialog1.FileName
            ampelPfad_gr_ve.Text = customSettings.Default.ampelimagegr_ve
            pic_gr_ve.ImageLocation = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Same flow for the gr_kl image, using ampelimagegr_kl, ampelPfad_gr_kl and pic_gr_kl.
    ''' </summary>
    Private Sub btn_ChangeAmpelpfad_gr_kl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ChangeAmpelpfad_gr_kl.Click
        Dim OpenFileDialog1 As New OpenFileDialog
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            OpenFileDialog1.Filter = "PNG|*.png|JPG|*.jpg|GIF|*.gif"
            If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            globalSettings.Default.ampelimagegr_kl = OpenFileDialog1.FileName
            ampelPfad_gr_kl.Text = globalSettings.Default.ampelimagegr_kl
            pic_gr_kl.ImageLocation = OpenFileDialog1.FileName
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            OpenFileDialog1.Filter = "PNG|*.png|JPG|*.jpg|GIF|*.gif"
            If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            customSettings.Default.ampelimagegr_kl = OpenFileDialog1.FileName
            ampelPfad_gr_kl.Text = customSettings.Default.ampelimagegr_kl
            pic_gr_kl.ImageLocation = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Same flow for the ge image, using ampelimagege, ampelPfad_ge and pic_ge. As in every path
    ''' handler, a cancelled dialog changes nothing.
    ''' </summary>
    Private Sub btn_ChangeAmpelpfad_ge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ChangeAmpelpfad_ge.Click
        Dim OpenFileDialog1 As New OpenFileDialog
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            OpenFileDialog1.Filter = "PNG|*.png|JPG|*.jpg|GIF|*.gif"
            If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            globalSettings.Default.ampelimagege = OpenFileDialog1.FileName
            ampelPfad_ge.Text = globalSettings.Default.ampelimagege
            pic_ge.ImageLocation = OpenFileDialog1.FileName
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            OpenFileDialog1.Filter = "PNG|*.png|JPG|*.jpg|GIF|*.gif"
            If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            customSettings.Default.ampelimagege = OpenFileDialog1.FileName
            ampelPfad_ge.Text = customSettings.Default.ampelimagege
            pic_ge.ImageLocation = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Same flow for the ge_ve image, using ampelimagege_ve, ampelPfad_ge_ve and pic_ge_ve.
    ''' </summary>
    Private Sub btn_ChangeAmpelpfad_ge_ve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ChangeAmpelpfad_ge_ve.Click
        Dim OpenFileDialog1 As New OpenFileDialog
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            OpenFileDialog1.Filter = "PNG|*.png|JPG|*.jpg|GIF|*.gif"
            If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            globalSettings.Default.ampelimagege_ve = OpenFileDialog1.FileName
            ampelPfad_ge_ve.Text = globalSettings.Default.ampelimagege_ve
            pic_ge_ve.ImageLocation = OpenFileDialog1.FileName
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            OpenFileDialog1.Filter = "PNG|*.png|JPG|*.jpg|GIF|*.gif"
            If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            customSettings.Default.ampelimagege_ve = OpenFileDialog1.FileName
            ampelPfad_ge_ve.Text = customSettings.Default.ampelimagege_ve
            pic_ge_ve.ImageLocation = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Same flow for the ge_kl image, using ampelimagege_kl, ampelPfad_ge_kl and pic_ge_kl.
    ''' </summary>
    Private Sub btn_ChangeAmpelpfad_ge_kl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ChangeAmpelpfad_ge_kl.Click
        Dim OpenFileDialog1 As New OpenFileDialog
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            OpenFileDialog1.Filter = "PNG|*.png|JPG|*.jpg|GIF|*.gif"
            If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            globalSettings.Default.ampelimagege_kl = OpenFileDialog1.FileName
            ampelPfad_ge_kl.Text = globalSettings.Default.ampelimagege_kl
            pic_ge_kl.ImageLocation = OpenFileDialog1.FileName
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            OpenFileDialog1.Filter = "PNG|*.png|JPG|*.jpg|GIF|*.gif"
            If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            customSettings.Default.ampelimagege_kl = OpenFileDialog1.FileName
            ampelPfad_ge_kl.Text = customSettings.Default.ampelimagege_kl
            pic_ge_kl.ImageLocation = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Same flow for the r image, using ampelimager, ampelPfad_r and pic_r.
    ''' </summary>
    Private Sub btn_ChangeAmpelpfad_r_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ChangeAmpelpfad_r.Click
        Dim OpenFileDialog1 As New OpenFileDialog
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            OpenFileDialog1.Filter = "PNG|*.png|JPG|*.jpg|GIF|*.gif"
            If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            globalSettings.Default.ampelimager = OpenFileDialog1.FileName
            ampelPfad_r.Text = globalSettings.Default.ampelimager
            pic_r.ImageLocation = OpenFileDialog1.FileName
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            OpenFileDialog1.Filter = "PNG|*.png|JPG|*.jpg|GIF|*.gif"
            If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            customSettings.Default.ampelimager = OpenFileDialog1.FileName
            ampelPfad_r.Text = customSettings.Default.ampelimager
            pic_r.ImageLocation = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Same flow for the r_ve image, using ampelimager_ve, ampelPfad_r_ve and pic_r_ve.
    ''' </summary>
    Private Sub btn_ChangeAmpelpfad_r_ve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ChangeAmpelpfad_r_ve.Click
        Dim OpenFileDialog1 As New OpenFileDialog
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            OpenFileDialog1.Filter = "PNG|*.png|JPG|*.jpg|GIF|*.gif"
            If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            globalSettings.Default.ampelimager_ve = OpenFileDialog1.FileName
            ampelPfad_r_ve.Text = globalSettings.Default.ampelimager_ve
            pic_r_ve.ImageLocation = OpenFileDialog1.FileName
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            OpenFileDialog1.Filter = "PNG|*.png|JPG|*.jpg|GIF|*.gif"
            If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            customSettings.Default.ampelimager_ve = OpenFileDialog1.FileName
            ampelPfad_r_ve.Text = customSettings.Default.ampelimager_ve
            pic_r_ve.ImageLocation = OpenFileDialog1.FileName
        End If

    End Sub

    ''' <summary>
    ''' Same flow for the r_kl image, using ampelimager_kl, ampelPfad_r_kl and pic_r_kl; the mode is
    ''' read before the dialog opens, so switching modes afterwards does not redirect the write.
    ''' </summary>
    Private Sub btn_ChangeAmpelpfad_r_kl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ChangeAmpelpfad_r_kl.Click
        Dim OpenFileDialog1 As New OpenFileDialog
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            OpenFileDialog1.Filter = "PNG|*.png|JPG|*.jpg|GIF|*.gif"
            If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            globalSettings.Default.ampelimager_kl = OpenFileDialog1.FileName
            ampelPfad_r_kl.Text = globalSettings.Default.ampelimager_kl
            pic_r_kl.ImageLocation = OpenFileDialog1.FileName
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            OpenFileDialog1.Filter = "PNG|*.png|JPG|*.jpg|GIF|*.gif"
            If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            customSettings.Default.ampelimager_kl = OpenFileDialog1.FileName
            ampelPfad_r_kl.Text = customSettings.Default.ampelimager_kl
            pic_r_kl.ImageLocation = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Stores the note's x position, then shows the room left on the right: slide master width
    ''' minus PostIt_x minus a fixed 105. With a width of 720 and PostIt_x of 600 the label reads 15
    ''' in black; at 650 it reads -35 in red.
    ''' </summary>
    Private Sub PostIt_x_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PostIt_x.ValueChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.PostIt_x = PostIt_x.Value
            ' Only Sprache values "DE" and "EN" set the text. With any other value the label keeps
            ' its old text, while its color is still updated below.
            If localSettings.Default.Sprache = "DE" Then
                ' Subtraction binds tighter than &, so the number is computed first and then
                ' appended to the prefix.
                lbl_notiz_rechts.Text = "Rechts: " & ppt.ActivePresentation.SlideMaster.Width() - globalSettings.Default.PostIt_x - 105
            End If
            If localSettings.Default.Sprache = "EN" Then
                lbl_notiz_rechts.Text = "Right: " & ppt.ActivePresentation.SlideMaster.Width() - globalSettings.Default.PostIt_x - 105
            End If
            ' The width is read from the active presentation at every check, so a presentation
            ' must be open whenever this value changes.
            If ppt.ActivePresentation.SlideMaster.Width() - globalSettings.Default.PostIt_x - 105 < 0 Then
                lbl_notiz_rechts.ForeColor = Drawing.Color.Red
            End If
            ' A result of exactly 0 means the note still fits, so the label turns black.
            If ppt.ActivePresentation.SlideMaster.Width() - globalSettings.Default.PostIt_x - 105 >= 0 Then
                lbl_notiz_rechts.ForeColor = Drawing.Color.Black
            End If
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ' The custom branch repeats the same calculation against
            ' customSettings.Default.PostIt_x, so the label always reflects the set that was just
            ' written.
            customSettings.Default.PostIt_x = PostIt_x.Value
            If localSettings.Default.Sprache = "DE" Then
                lbl_notiz_rechts.Text = "Rechts: " & ppt.ActivePresentation.SlideMaster.Width() - customSettings.Default.PostIt_x - 105
            End If
            If localSettings.Default.Sprache = "EN" Then
                lbl_notiz_rechts.Text = "Right: " & ppt.ActivePresentation.SlideMaster.Width() - customSettings.Default.PostIt_x - 105
            End If
            ' The two color tests cover every result: negative turns the label red, zero or
            ' positive turns it black.
            If ppt.ActivePresentation.SlideMaster.Width() - customSettings.Default.PostIt_x - 105 < 0 Then
                lbl_notiz_rechts.ForeColor = Drawing.Color.Red
            End If
            If ppt.ActivePresentation.SlideMaster.Width() - customSettings.Default.PostIt_x - 105 >= 0 Then
                lbl_notiz_rechts.ForeColor = Drawing.Color.Black
            End If
        End If

    End Sub

    ''' <summary>
    ''' Stores the note's y position, then shows the room left at the bottom: slide master height
    ''' minus PostIt_y minus a fixed 60. With a height of 540 and PostIt_y of 470 the label reads 10
    ''' in black; at 500 it reads -20 in red.
    ''' </summary>
    Private Sub PostIt_y_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PostIt_y.ValueChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.PostIt_y = PostIt_y.Value
            If localSettings.Default.Sprache = "DE" Then
                ' As for x, the number is computed before being appended, and only "DE" or "EN"
                ' changes the text.
                lbl_notiz_unten.Text = "Unten: " & ppt.ActivePresentation.SlideMaster.Height() - globalSettings.Default.PostIt_y - 60
            End If
            If localSettings.Default.Sprache = "EN" Then
                lbl_notiz_unten.Text = "Bottom: " & ppt.ActivePresentation.SlideMaster.Height() - globalSettings.Default.PostIt_y - 60
            End If
            ' Negative means the note would reach past the bottom edge, so the label turns red.
            If ppt.ActivePresentation.SlideMaster.Height() - globalSettings.Default.PostIt_y - 60 < 0 Then
                lbl_notiz_unten.ForeColor = Drawing.Color.Red
            End If
            ' A result of exactly 0 means the note still fits, so the label turns black.
            If ppt.ActivePresentation.SlideMaster.Height() - globalSettings.Default.PostIt_y - 60 >= 0 Then
                lbl_notiz_unten.ForeColor = Drawing.Color.Black
            End If
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ' The custom branch repeats the same calculation against
            ' customSettings.Default.PostIt_y.
            customSettings.Default.PostIt_y = PostIt_y.Value
            If localSettings.Default.Sprache = "DE" Then
                lbl_notiz_unten.Text = "Unten: " & ppt.ActivePresentation.SlideMaster.Height() - customSettings.Default.PostIt_y - 60
            End If
            If localSettings.Default.Sprache = "EN" Then
                lbl_notiz_unten.Text = "Bottom: " & ppt.ActivePresentation.SlideMaster.Height() - customSettings.Default.PostIt_y - 60
            End If
            ' As in the CD branch, the two tests together cover every result, so the label's color
            ' is always set.
            If ppt.ActivePresentation.SlideMaster.Height() - customSettings.Default.PostIt_y - 60 < 0 Then
                lbl_notiz_unten.ForeColor = Drawing.Color.Red
            End If
            If ppt.ActivePresentation.SlideMaster.Height() - customSettings.Default.PostIt_y - 60 >= 0 Then
                lbl_notiz_unten.ForeColor = Drawing.Color.Black
            End If

        End If

    End Sub


    ''' <summary>
    ''' This is bound to Cmb_optionsmodus through its Handles clause, not through its method name.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_optionsmodus.SelectedIndexChanged
        ' The selected item is appended to the title, giving for example "Admin - Custom
        ' settings"; with an unknown item the title still changes but no load routine runs.
        Text = "Admin - " & Cmb_optionsmodus.SelectedItem
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ' The mode is already switched when this runs. If Adminmenu_Load changes control
            ' values, the handlers in this file fire and write those values into the set that is
            ' now selected.
            Adminmenu_Load()
        End If

        If Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ' Works the same way for the custom set: Adminmenu_Load_custom runs only when "Custom
            ' settings" is selected.
            Adminmenu_Load_custom()
        End If
    End Sub

End Class
