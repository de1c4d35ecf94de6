' Handlers in this part of the color panel pick, store and reuse colors. Reading the font color of
' the current selection fills a swatch and a setting, and clicking that swatch applies the color
' through TextFarbe. Each swatch's MouseDown records the swatch in chosenButton and its channels
' in chosenR, chosenG and chosenB. The ColorPickerOptions menu then shows those values and can add
' that color to the presentation's extra colors, so a MouseDown on a swatch must come before the
' menu is used. Other handlers assign a color scheme, load a .fcs settings file, or run built-in
' commands once a presentation is open.
Imports Microsoft.Win32
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core

Partial Public Class Farbfenster
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Set by each swatch's MouseDown handler; declared as Object, so the later BackColor read on
    ''' it is late bound.
    ''' </summary>
    Public chosenButton As Object


    Private Sub pickColor2_text_Click(sender As System.Object, e As System.EventArgs) Handles pickColor2_text.Click
        ' A failing property read skips only that statement, so the closing settings write still
        ' runs and stores whatever color the swatch holds.
        On Error Resume Next
        ' With more than one shape selected, nothing is read and the swatch keeps its color.
        If PPT.ActiveWindow.Selection.ShapeRange.Count > 1 Then
            Exit Sub
        End If

        ' For groups and SmartArt the color comes from the child shapes selected inside them. Or
        ' does not short-circuit, so both Type reads run.
        If PPT.ActiveWindow.Selection.ShapeRange.Item(1).Type = MsoShapeType.msoGroup Or PPT.ActiveWindow.Selection.ShapeRange.Item(1).Type = MsoShapeType.msoSmartArt Then
            colorPicked2_text.BackColor = ColorTranslator.FromOle(PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Color.RGB)
        ElseIf PPT.ActiveWindow.Selection.ShapeRange.HasTable = MsoTriState.msoTrue Then
            Dim o As Object
            ' Columns are the outer loop, so with several selected cells the last one in
            ' column-major order wins: with (1,2) and (2,1) selected, (2,1) is read first and
            ' (1,2) sets the final color.
            For j As Integer = 1 To PPT.ActiveWindow.Selection.ShapeRange.Table.Columns.Count
                For i As Integer = 1 To PPT.ActiveWindow.Selection.ShapeRange.Table.Rows.Count
                    o = PPT.ActiveWindow.Selection.ShapeRange.Table.Cell(i, j)
                    If o.selected Then
                        ' Office RGB values keep red in the low byte, the layout FromOle expects.
                        colorPicked2_text.BackColor = ColorTranslator.FromOle(CInt(o.Shape.TextFrame.TextRange.Font.Color.RGB))
                    End If
                Next
            Next

        Else
            colorPicked2_text.BackColor = ColorTranslator.FromOle(PPT.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Font.Color.RGB)
        End If
        ' Stores the picked color under the swatch's own name, so the two stay paired.
        localSettings.Default.colorPicked2_text = colorPicked2_text.BackColor

    End Sub
    Private Sub colorPicked2_text_Click(sender As System.Object, e As System.EventArgs) Handles colorPicked2_text.Click
        ' The color is handed over through the field farbe as well as the argument.
        farbe = colorPicked2_text.BackColor
        TextFarbe(farbe)
    End Sub

    Private Sub CSTM_rad_fix_colors_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CSTM_rad_fix_colors.CheckedChanged
    End Sub

    Private Sub CSTM_rad_flex_colors_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CSTM_rad_flex_colors.CheckedChanged

        ' Only DE and EN get a message; any other language value assigns the scheme silently.
        If CSTM_rad_flex_colors.Checked Then
            If localSettings.Default.Sprache = "DE" Then
                ' The selected tab's Name is used as the scheme name in the message.
                MsgBox("Um variable Farben zu nutzen, muss das Farbschema " & TabControl1.SelectedTab.Name & " der Präsentation zugewiesen werden.", MsgBoxStyle.Information, "ZalriNo-Toolbar")
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("To use variable colors, the color scheme " & TabControl1.SelectedTab.Name & " has to be assigned to the acive presentation.", MsgBoxStyle.Information, "ZalriNo-Toolbar")
            End If
            schema_zuweisen()
        End If
        ' The radio button acts as a one-shot action and always falls back to fixed colors. The
        ' re-entrant CheckedChanged raised here sees Checked False and skips the block, so there
        ' is no loop.
        CSTM_rad_flex_colors.Checked = False
        CSTM_rad_fix_colors.Checked = True

    End Sub

    Private Sub btn_add_schema_cstm_Click(sender As System.Object, e As System.EventArgs) Handles btn_add_schema_cstm.Click


        ' While protected view is flagged, the message is shown and dialog_Farbe_switch is called,
        ' but no scheme is assigned.
        If localSettings.Default.test_GeschAns_aktiv = True Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte geschützte Ansicht deaktivieren.", MsgBoxStyle.Information, "ZalriNo-Toolbar")
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please deactivate protected view.", MsgBoxStyle.Information, "ZalriNo-Toolbar")
            End If
            ribboninstanz.dialog_Farbe_switch()
            Exit Sub
        End If
        schema_zuweisen()

    End Sub

    Private Sub ctx_hilfe_Opening(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles ctx_hilfe.Opening

    End Sub

    Private Sub btn_Customsettings_laden_Click(sender As System.Object, e As System.EventArgs) Handles btn_Customsettings_laden.Click


        ' Same protected-view guard as the scheme button; nothing is loaded while the flag is set.
        If localSettings.Default.test_GeschAns_aktiv = True Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte geschützte Ansicht deaktivieren.", MsgBoxStyle.Information, "ZalriNo-Toolbar")
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please deactivate protected view.", MsgBoxStyle.Information, "ZalriNo-Toolbar")
            End If
            ribboninstanz.dialog_Farbe_switch()
            Exit Sub

        End If
        Dim dialog As New OpenFileDialog
        dialog.Filter = "FCS|*.fcs"
        ' Clearing FileName makes a cancelled dialog leave it empty, so the load below is skipped.
        dialog.FileName = ""
        dialog.ShowDialog()
        Dim file As String
        If dialog.FileName <> "" Then
            file = dialog.FileName
            ' The split is at the last backslash or slash. For C:\a\b.fcs the length is 10 and
            ' InStrRev gives 5.
            Dim filename As String = Globals.ThisAddIn.myright(file, file.Length - InStrRev(file.Replace("/", "\"), "\"))
            file = Globals.ThisAddIn.myleft(file, InStrRev(file.Replace("/", "\"), "\"))
            ' Environ reads the APPDATA environment variable; the folder set here ends in a
            ' backslash.
            localSettings.Default.Synczielpfad = Environ("APPDATA") & "\BrasaVio\"
            ' The folder and file name are joined again, so the full chosen path is passed.
            Globals.ThisAddIn.customsettings_laden(file & filename)
            ' customSettings is saved only after the load call returns.
            customSettings.Default.Save()
        End If

    End Sub

    Private Sub colorPicked_shape_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles colorPicked_shape.MouseDown
        ' The six MouseDown handlers fire on any mouse button and differ only in the swatch they
        ' record; the values stay until another swatch is pressed.
        chosenButton = colorPicked_shape
        chosenR = colorPicked_shape.BackColor.R
        chosenG = colorPicked_shape.BackColor.G
        chosenB = colorPicked_shape.BackColor.B
    End Sub

    Private Sub colorPicked2_shape_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles colorPicked2_shape.MouseDown
        chosenButton = colorPicked2_shape
        chosenR = colorPicked2_shape.BackColor.R
        chosenG = colorPicked2_shape.BackColor.G
        chosenB = colorPicked2_shape.BackColor.B
    End Sub

    Private Sub colorPicked_rand_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles colorPicked_rand.MouseDown
        chosenButton = colorPicked_rand
        chosenR = colorPicked_rand.BackColor.R
        chosenG = colorPicked_rand.BackColor.G
        chosenB = colorPicked_rand.BackColor.B
    End Sub

    Private Sub colorPicked2_rand_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles colorPicked2_rand.MouseDown
        chosenButton = colorPicked2_rand
        chosenR = colorPicked2_rand.BackColor.R
        chosenG = colorPicked2_rand.BackColor.G
        chosenB = colorPicked2_rand.BackColor.B
    End Sub

    Private Sub colorPicked_text_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles colorPicked_text.MouseDown
        chosenButton = colorPicked_text
        chosenR = colorPicked_text.BackColor.R
        chosenG = colorPicked_text.BackColor.G
        chosenB = colorPicked_text.BackColor.B
    End Sub

    Private Sub colorPicked2_text_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles colorPicked2_text.MouseDown
        chosenButton = colorPicked2_text
        chosenR = colorPicked2_text.BackColor.R
        chosenG = colorPicked2_text.BackColor.G
        chosenB = colorPicked2_text.BackColor.B
    End Sub

    Private Sub ColorPickerOptions_Opening(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles ColorPickerOptions.Opening
        ' For R 255, G 128, B 0 the first line reads "R: 255     G: 128     B: 0". Only item 0
        ' changes, and languages other than DE and EN leave its text as it was.
        If localSettings.Default.Sprache = "DE" Then ColorPickerOptions.Items.Item(0).Text = "R: " & chosenR & "     G: " & chosenG & "     B: " & chosenB & vbNewLine & "Der Präsentation hinzufügen."
        If localSettings.Default.Sprache = "EN" Then ColorPickerOptions.Items.Item(0).Text = "R: " & chosenR & "     G: " & chosenG & "     B: " & chosenB & vbNewLine & "Add to presentation."
    End Sub

    Private Sub ShowRGBToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ShowRGBToolStripMenuItem.Click
        ' Errors in any step are skipped, so the tab switch and radio update still run if adding
        ' the color fails.
        On Error Resume Next
        If PPT.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("No presentation found!", MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            End If
        Else
            ' ToOle turns the swatch color back into the Office RGB layout before it joins
            ' ExtraColors.
            PPT.ActivePresentation.ExtraColors.Add(ColorTranslator.ToOle(chosenButton.BackColor))
            Farbfenster_neu_laden()
            ' Controls looks the tab up by its name key "present".
            TabControl1.SelectedTab = TabControl1.Controls("present")
            rad_extracolors.Checked = True
        End If
    End Sub

    Private Sub NewColors_Click(sender As System.Object, e As System.EventArgs) Handles NewColors.Click
        If PPT.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("No presentation found!", MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            End If
        Else
            On Error Resume Next
            ' ExecuteMso runs the built-in command by its id; errors from it are ignored.
            PPT.CommandBars.ExecuteMso("ThemeColorsCreateNew")
        End If
    End Sub

    Private Sub Pipette_fill_Click(sender As System.Object, e As System.EventArgs) Handles Pipette_fill.Click
        If PPT.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("No presentation found!", MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            End If
        Else
            On Error Resume Next
            ' Version is compared as a string, so any other version value does nothing and shows
            ' no message.
            If PPT.Version = "15.0" Or PPT.Version = "16.0" Then PPT.CommandBars.ExecuteMso("EyedropperFill")
        End If

    End Sub

    Private Sub Pipette_outline_Click(sender As System.Object, e As System.EventArgs) Handles Pipette_outline.Click
        If PPT.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("No presentation found!", MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            End If
        Else
            On Error Resume Next
            ' Same version gate as the fill eyedropper, running the outline command instead.
            If PPT.Version = "15.0" Or PPT.Version = "16.0" Then PPT.CommandBars.ExecuteMso("EyedropperOutline")
        End If
    End Sub

    Private Sub Pipette_Text_Click(sender As System.Object, e As System.EventArgs) Handles Pipette_Text.Click
        If PPT.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("No presentation found!", MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            End If
        Else
            On Error Resume Next
            ' Same version gate, running the text-fill eyedropper command.
            If PPT.Version = "15.0" Or PPT.Version = "16.0" Then PPT.CommandBars.ExecuteMso("EyedropperFillText")
        End If
    End Sub

End Class
