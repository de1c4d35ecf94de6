' Handles the admin form's controls for library presentation paths, the flexible library name, ten
' colour swatches, the standard font and the highlight (mark) format, and writes each choice
' straight into a settings store. Most handlers branch on the text of Cmb_optionsmodus. "Corporate
' Design (CD)" targets globalSettings.Default and "Custom settings" targets
' customSettings.Default. Most handlers store nothing for any other text, but the flexible library
' path falls back to globalSettings. The diagram path and the flexible library name always go to
' globalSettings, whatever the mode. After each store update the value is mirrored into its
' control (label text, swatch BackColor, label font), and colour edits and the theme import then
' call Globals.ThisAddIn.neue_Presi, which font and mark handlers never call.
Partial Public Class Adminmenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lets the user pick a .pptx or .potx file as the library diagram and ignores the options
    ''' mode, so the path always lands in globalSettings.
    ''' </summary>
    Private Sub btn_change_lib_diagram_path_Click(sender As Object, e As EventArgs) Handles btn_change_lib_diagram_path.Click
        Dim dialog As New OpenFileDialog()
        dialog.Filter = "PPT Presentation|*.pptx;*.potx"
        ' Cancel or closing the dialog exits here, before anything is written, so the stored path
        ' and the label keep their old value.
        If dialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

        globalSettings.Default.library_diagram = dialog.FileName

        ' The label is filled from the setting just written, so it always shows the stored path
        ' rather than a separate copy.
        bibo_diagr_pfad.Text = globalSettings.Default.library_diagram
    End Sub

    ''' <summary>
    ''' Turns the flexible library on or off in the store of the current mode and shows or hides its
    ''' path, name and text controls to match.
    ''' </summary>
    Private Sub chk_bibo_flex_CheckedChanged(sender As Object, e As EventArgs) Handles chk_bibo_flex.CheckedChanged

        ' Both branches do the same UI work and differ only in the store. With any other mode text
        ' the tick changes, but nothing is stored and no control is shown, hidden or enabled.
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ' CheckedChanged also fires when code sets Checked, so such an assignment writes the
            ' flag to the store and toggles the controls just like a click does.
            globalSettings.Default.library_flex_exists = chk_bibo_flex.Checked
            ' The path and name buttons are usable only while the option is on, so no path or name
            ' can be chosen for a switched-off library.
            btn_change_lib_flex_path.Enabled = chk_bibo_flex.Checked
            btn_change_lib_flex_name.Enabled = chk_bibo_flex.Checked
            bibo_flex_pfad.Visible = chk_bibo_flex.Checked
            bibo_flex_name.Visible = chk_bibo_flex.Checked
            txt_flexibibo.Visible = chk_bibo_flex.Checked
            ' Unchecking discards the stored path and blanks the label, so switching the option
            ' back on needs a new file through btn_change_lib_flex_path. The library name setting
            ' is left as it is.
            If chk_bibo_flex.Checked = False Then
                globalSettings.Default.library_flex = ""
                bibo_flex_pfad.Text = globalSettings.Default.library_flex
            End If
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ' The custom branch repeats the same steps against customSettings, so the two modes
            ' keep their own on/off flag and path.
            customSettings.Default.library_flex_exists = chk_bibo_flex.Checked
            btn_change_lib_flex_path.Enabled = chk_bibo_flex.Checked
            btn_change_lib_flex_name.Enabled = chk_bibo_flex.Checked
            bibo_flex_pfad.Visible = chk_bibo_flex.Checked
            bibo_flex_name.Visible = chk_bibo_flex.Checked
            txt_flexibibo.Visible = chk_bibo_flex.Checked

            ' Only the custom store's path is emptied here, and the global path stays as it was.
            If chk_bibo_flex.Checked = False Then
                customSettings.Default.library_flex = ""
                bibo_flex_pfad.Text = customSettings.Default.library_flex
            End If


        End If


    End Sub

    ''' <summary>
    ''' Picks the flexible library file (.pptx or .potx) and stores its full path in the store of
    ''' the current mode.
    ''' </summary>
    Private Sub btn_change_lib_flex_path_Click(sender As Object, e As EventArgs) Handles btn_change_lib_flex_path.Click

        Dim dialog As New OpenFileDialog()
        dialog.Filter = "PPT Presentation|*.pptx;*.potx"
        ' Only an OK result goes on, and anything else leaves both stores and the label unchanged.
        If dialog.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub

        ' Stored in the settings of the selected mode.
        If Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.library_flex = dialog.FileName
            bibo_flex_pfad.Text = customSettings.Default.library_flex
        Else
            ' Any mode text other than "Custom settings" lands here, not just the CD entry, so the
            ' global store is the fallback for this path.
            globalSettings.Default.library_flex = dialog.FileName
            bibo_flex_pfad.Text = globalSettings.Default.library_flex
        End If
    End Sub

    ''' <summary>
    ''' Asks for the display name of the flexible library and stores it.
    ''' </summary>
    Private Sub btn_change_lib_flex_name_Click(sender As Object, e As EventArgs) Handles btn_change_lib_flex_name.Click
        Dim Input As String
        Dim InputText As String

        ' The prompt is English only when localSettings.Default.Sprache is exactly "EN". Any other
        ' value, including an unset one, gives the German prompt.
        If localSettings.Default.Sprache = "EN" Then
            Input = "Please enter a name for the library:"
        Else
            Input = "Bitte Namen eingeben:"
        End If

        ' The stored name is prefilled as the default answer, and the title argument is skipped,
        ' so InputBox uses its default caption.
        InputText = InputBox(Input, , globalSettings.Default.library_flex_name_de)

        ' InputBox returns an empty string both on Cancel and when the field is cleared, so either
        ' case keeps the stored name. For example, with "Lib A" stored, pressing Cancel sets
        ' InputText back to "Lib A".
        If InputText = "" Then
            InputText = globalSettings.Default.library_flex_name_de
        End If

        bibo_flex_name.Text = InputText
        ' The name is always written to globalSettings.library_flex_name_de, in every options
        ' mode, and it is taken from the label, so label and setting hold the same text.
        globalSettings.Default.library_flex_name_de = bibo_flex_name.Text

    End Sub

    '#################################################################'
    ' Anfang Farbpicker '
    '#################################################################'
    Private Sub CD_shape1_Click(sender As Object, e As EventArgs) Handles CD_shape1.Click
        ' Edits swatch 1. The dialog opens preset to the stored colour of the current mode, and
        ' its result is stored, painted on the swatch and followed by neue_Presi. The other nine
        ' swatch handlers are separate copies of this flow, so a change to it must be made in each
        ' of them.
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.color_CD_shape1
            ' The dialog result is not checked. On Cancel the ColorDialog keeps the preset colour,
            ' so the same value is written back and neue_Presi still runs.
            ColorDialog1.ShowDialog()
            globalSettings.Default.color_CD_shape1 = ColorDialog1.Color
            CD_shape1.BackColor = ColorDialog1.Color
            ' neue_Presi runs only after the store and the swatch hold the new colour. With any
            ' other mode text neither branch runs and it is not called.
            Globals.ThisAddIn.neue_Presi()
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.color_CD_shape1
            ColorDialog1.ShowDialog()
            customSettings.Default.color_CD_shape1 = ColorDialog1.Color
            CD_shape1.BackColor = ColorDialog1.Color
            Globals.ThisAddIn.neue_Presi()
        End If
    End Sub

    ''' <summary>
    ''' Swatch 2 follows the same flow on color_CD_shape2, and Cancel again writes back the preset
    ''' colour.
    ''' </summary>
    Private Sub CD_shape2_Click(sender As Object, e As EventArgs) Handles CD_shape2.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then

            ColorDialog1.Color = globalSettings.Default.color_CD_shape2
            ColorDialog1.ShowDialog()
            globalSettings.Default.color_CD_shape2 = ColorDialog1.Color
            CD_shape2.BackColor = ColorDialog1.Color
            Globals.ThisAddIn.neue_Presi()
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.color_CD_shape2
            ColorDialog1.ShowDialog()
            customSettings.Default.color_CD_shape2 = ColorDialog1.Color
            CD_shape2.BackColor = ColorDialog1.Color
            Globals.ThisAddIn.neue_Presi()
        End If
    End Sub

    ''' <summary>
    ''' Swatch 3 follows the same flow on color_CD_shape3, and the theme import can overwrite
    ''' whatever is picked here.
    ''' </summary>
    Private Sub CD_shape3_Click(sender As Object, e As EventArgs) Handles CD_shape3.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.color_CD_shape3
            ColorDialog1.ShowDialog()
            globalSettings.Default.color_CD_shape3 = ColorDialog1.Color
            CD_shape3.BackColor = ColorDialog1.Color
            Globals.ThisAddIn.neue_Presi()
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.color_CD_shape3
            ColorDialog1.ShowDialog()
            customSettings.Default.color_CD_shape3 = ColorDialog1.Color
            CD_shape3.BackColor = ColorDialog1.Color
            Globals.ThisAddIn.neue_Presi()
        End If
    End Sub

    ''' <summary>
    ''' Swatch 4 follows the same per-mode flow on color_CD_shape4.
    ''' </summary>
    Private Sub CD_shape4_Click(sender As Object, e As EventArgs) Handles CD_shape4.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.color_CD_shape4
            ColorDialog1.ShowDialog()
            globalSettings.Default.color_CD_shape4 = ColorDialog1.Color
            CD_shape4.BackColor = ColorDialog1.Color
            Globals.ThisAddIn.neue_Presi()
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.color_CD_shape4
            ColorDialog1.ShowDialog()
            customSettings.Default.color_CD_shape4 = ColorDialog1.Color
            CD_shape4.BackColor = ColorDialog1.Color
            Globals.ThisAddIn.neue_Presi()
        End If
    End Sub

    ''' <summary>
    ''' Swatch 5 follows the same per-mode flow on color_CD_shape5.
    ''' </summary>
    Private Sub CD_shape5_Click(sender As Object, e As EventArgs) Handles CD_shape5.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.color_CD_shape5
            ColorDialog1.ShowDialog()
            globalSettings.Default.color_CD_shape5 = ColorDialog1.Color
            CD_shape5.BackColor = ColorDialog1.Color
            Globals.ThisAddIn.neue_Presi()
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.color_CD_shape5
            ColorDialog1.ShowDialog()
            customSettings.Default.color_CD_shape5 = ColorDialog1.Color
            CD_shape5.BackColor = ColorDialog1.Color
            Globals.ThisAddIn.neue_Presi()
        End If
    End Sub

    ''' <summary>
    ''' Swatch 6 follows the same per-mode flow on color_CD_shape6.
    ''' </summary>
    Private Sub CD_shape6_Click(sender As Object, e As EventArgs) Handles CD_shape6.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.color_CD_shape6
            ColorDialog1.ShowDialog()
            globalSettings.Default.color_CD_shape6 = ColorDialog1.Color
            CD_shape6.BackColor = ColorDialog1.Color
            Globals.ThisAddIn.neue_Presi()
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.color_CD_shape6
            ColorDialog1.ShowDialog()
            customSettings.Default.color_CD_shape6 = ColorDialog1.Color
            CD_shape6.BackColor = ColorDialog1.Color
            Globals.ThisAddIn.neue_Presi()
        End If
    End Sub

    ''' <summary>
    ''' Swatch 7 follows the same per-mode flow on color_CD_shape7.
    ''' </summary>
    Private Sub CD_shape7_Click(sender As Object, e As EventArgs) Handles CD_shape7.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.color_CD_shape7
            ColorDialog1.ShowDialog()
            globalSettings.Default.color_CD_shape7 = ColorDialog1.Color
            CD_shape7.BackColor = ColorDialog1.Color
            Globals.ThisAddIn.neue_Presi()
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.color_CD_shape7
            ColorDialog1.ShowDialog()
            customSettings.Default.color_CD_shape7 = ColorDialog1.Color
            CD_shape7.BackColor = ColorDialog1.Color
            Globals.ThisAddIn.neue_Presi()
        End If
    End Sub

    ''' <summary>
    ''' Swatch 8 follows the same per-mode flow on color_CD_shape8.
    ''' </summary>
    Private Sub CD_shape8_Click(sender As Object, e As EventArgs) Handles CD_shape8.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.color_CD_shape8
            ColorDialog1.ShowDialog()
            globalSettings.Default.color_CD_shape8 = ColorDialog1.Color
            CD_shape8.BackColor = ColorDialog1.Color
            Globals.ThisAddIn.neue_Presi()
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.color_CD_shape8
            ColorDialog1.ShowDialog()
            customSettings.Default.color_CD_shape8 = ColorDialog1.Color
            CD_shape8.BackColor = ColorDialog1.Color
            Globals.ThisAddIn.neue_Presi()
        End If
    End Sub

    ''' <summary>
    ''' Swatch 9 follows the same per-mode flow on color_CD_shape9.
    ''' </summary>
    Private Sub CD_shape9_Click(sender As Object, e As EventArgs) Handles CD_shape9.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.color_CD_shape9
            ColorDialog1.ShowDialog()
            globalSettings.Default.color_CD_shape9 = ColorDialog1.Color
            CD_shape9.BackColor = ColorDialog1.Color
            Globals.ThisAddIn.neue_Presi()
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.color_CD_shape9
            ColorDialog1.ShowDialog()
            customSettings.Default.color_CD_shape9 = ColorDialog1.Color
            CD_shape9.BackColor = ColorDialog1.Color
            Globals.ThisAddIn.neue_Presi()
        End If
    End Sub

    ''' <summary>
    ''' Swatch 10 follows the same per-mode flow on color_CD_shape10.
    ''' </summary>
    Private Sub CD_shape10_Click(sender As Object, e As EventArgs) Handles CD_shape10.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.color_CD_shape10
            ColorDialog1.ShowDialog()
            globalSettings.Default.color_CD_shape10 = ColorDialog1.Color
            CD_shape10.BackColor = ColorDialog1.Color
            Globals.ThisAddIn.neue_Presi()
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.color_CD_shape10
            ColorDialog1.ShowDialog()
            customSettings.Default.color_CD_shape10 = ColorDialog1.Color
            CD_shape10.BackColor = ColorDialog1.Color
            Globals.ThisAddIn.neue_Presi()
        End If
    End Sub


    ''' <summary>
    ''' Copies the slide master theme of the active presentation into the ten swatches of the
    ''' selected store, in this order: 1 Light1, 2 Dark1, 3 Light2, 4 Dark2, 5 to 10 Accent1 to
    ''' Accent6. The lookups throw if no presentation is open. A failure partway
    ''' leaves the slots before it already updated and skips neue_Presi.
    ''' </summary>
    Private Sub btn_getcolors_Click(sender As Object, e As EventArgs) Handles btn_getcolors.Click

        ' Each slot walks the COM chain from ppt.ActivePresentation twice, once for the store and
        ' once for the swatch. Both reads come from the same theme, so the stored colour and the
        ' painted colour match.
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then

            ' Office returns RGB as an OLE colour with red in the low byte, and
            ' ColorTranslator.FromOle turns it into a Color. For example, 255 (&H0000FF) gives
            ' pure red, not blue.
            globalSettings.Default.color_CD_shape1 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeLight1).RGB)
            CD_shape1.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeLight1).RGB)

            globalSettings.Default.color_CD_shape2 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeDark1).RGB)
            CD_shape2.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeDark1).RGB)

            globalSettings.Default.color_CD_shape3 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeLight2).RGB)
            CD_shape3.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeLight2).RGB)

            globalSettings.Default.color_CD_shape4 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeDark2).RGB)
            CD_shape4.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeDark2).RGB)

            globalSettings.Default.color_CD_shape5 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent1).RGB)
            CD_shape5.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent1).RGB)

            globalSettings.Default.color_CD_shape6 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent2).RGB)
            CD_shape6.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent2).RGB)

            globalSettings.Default.color_CD_shape7 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent3).RGB)
            CD_shape7.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent3).RGB)

            globalSettings.Default.color_CD_shape8 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent4).RGB)
            CD_shape8.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent4).RGB)

            globalSettings.Default.color_CD_shape9 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent5).RGB)
            CD_shape9.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent5).RGB)

            globalSettings.Default.color_CD_shape10 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent6).RGB)
            CD_shape10.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent6).RGB)

        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ' This is the same slot mapping as the CD branch, written to customSettings, and the
            ' global colours stay as they were.
            customSettings.Default.color_CD_shape1 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeLight1).RGB)
            CD_shape1.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeLight1).RGB)

            customSettings.Default.color_CD_shape2 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeDark1).RGB)
            CD_shape2.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeDark1).RGB)

            customSettings.Default.color_CD_shape3 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeLight2).RGB)
            CD_shape3.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeLight2).RGB)

            customSettings.Default.color_CD_shape4 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeDark2).RGB)
            CD_shape4.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeDark2).RGB)

            customSettings.Default.color_CD_shape5 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent1).RGB)
            CD_shape5.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent1).RGB)

            customSettings.Default.color_CD_shape6 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent2).RGB)
            CD_shape6.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent2).RGB)

            customSettings.Default.color_CD_shape7 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent3).RGB)
            CD_shape7.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent3).RGB)

            customSettings.Default.color_CD_shape8 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent4).RGB)
            CD_shape8.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent4).RGB)

            customSettings.Default.color_CD_shape9 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent5).RGB)
            CD_shape9.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent5).RGB)

            customSettings.Default.color_CD_shape10 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent6).RGB)
            CD_shape10.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent6).RGB)


        End If

        ' neue_Presi runs after either branch and also when the mode text matches neither. In that
        ' case nothing was read or stored before it.
        Globals.ThisAddIn.neue_Presi()


    End Sub

    ''' <summary>
    ''' Chooses the standard font for the current mode. The dialog hides colour and effect options,
    ''' requires an existing font and offers only size 12.
    ''' </summary>
    Private Sub btn_change_std_schriftart_Click(sender As Object, e As EventArgs) Handles btn_change_std_schriftart.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ' The dialog is preset with the stored font and its result is not checked, so Cancel
            ' returns that same font and the store keeps its value.
            FontDialog1.Font = globalSettings.Default.font_standard
            FontDialog1.ShowColor = False
            FontDialog1.ShowEffects = False
            FontDialog1.FontMustExist = True
            ' Setting MinSize and MaxSize both to 12 limits the size choices in the dialog to 12
            ' points.
            FontDialog1.MinSize = 12
            FontDialog1.MaxSize = 12
            FontDialog1.AllowScriptChange = True
            FontDialog1.ShowDialog()
            globalSettings.Default.font_standard = FontDialog1.Font
            lbl_schriftart_std.Text = globalSettings.Default.font_standard.Name
            ' The label shows the font name drawn in that font, as a preview of the stored choice.
            lbl_schriftart_std.Font = globalSettings.Default.font_standard
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ' The custom branch sets up the dialog exactly like the CD branch, and only the store
            ' read and written differs.
            FontDialog1.Font = customSettings.Default.font_standard
            FontDialog1.ShowColor = False
            FontDialog1.ShowEffects = False
            FontDialog1.FontMustExist = True
            FontDialog1.MinSize = 12
            FontDialog1.MaxSize = 12
            FontDialog1.AllowScriptChange = True
            FontDialog1.ShowDialog()
            customSettings.Default.font_standard = FontDialog1.Font
            lbl_schriftart_std.Text = customSettings.Default.font_standard.Name
            lbl_schriftart_std.Font = customSettings.Default.font_standard
        End If


    End Sub

    ''' <summary>
    ''' Sets the highlight colour of the current mode. Unlike the swatches it does not call
    ''' neue_Presi, and Cancel writes the preset colour back unchanged.
    ''' </summary>
    Private Sub markierColor_Click(sender As Object, e As EventArgs) Handles markierColor.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.mark_color
            ColorDialog1.ShowDialog()

            globalSettings.Default.mark_color = ColorDialog1.Color
            markierColor.BackColor = ColorDialog1.Color
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ColorDialog1.Color = customSettings.Default.mark_color
            ColorDialog1.ShowDialog()

            customSettings.Default.mark_color = ColorDialog1.Color
            markierColor.BackColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Stores the bold flag of the highlight format in the store of the current mode. With any
    ''' other mode text the tick is not saved, and because code that sets Checked also fires this
    ''' handler, such an assignment writes through as well.
    ''' </summary>
    Private Sub chk_mark_format_bold_CheckedChanged(sender As Object, e As EventArgs) Handles chk_mark_format_bold.CheckedChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.mark_format_bold = chk_mark_format_bold.Checked
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.mark_format_bold = chk_mark_format_bold.Checked
        End If
    End Sub

    ''' <summary>
    ''' The italic flag is written per mode in the same way, and no preview or neue_Presi call
    ''' follows.
    ''' </summary>
    Private Sub chk_mark_format_italic_CheckedChanged(sender As Object, e As EventArgs) Handles chk_mark_format_italic.CheckedChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.mark_format_italic = chk_mark_format_italic.Checked
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.mark_format_italic = chk_mark_format_italic.Checked
        End If
    End Sub

    ''' <summary>
    ''' The underline flag is written per mode in the same way. Like the bold and italic handlers,
    ''' it updates only the store and no other control.
    ''' </summary>
    Private Sub chk_mark_format_underline_CheckedChanged(sender As Object, e As EventArgs) Handles chk_mark_format_underline.CheckedChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.mark_format_underline = chk_mark_format_underline.Checked
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.mark_format_underline = chk_mark_format_underline.Checked
        End If
    End Sub

End Class
