' Implements the click handlers of the color window that recolor the current PowerPoint selection
' and apply a swatch set as the presentation's theme colors. Text swatches pass their ForeColor to
' TextFarbe, which colors text in the selected shapes and then in any selected table cells through
' TabellenTexte. Fill and line swatches pass their BackColor on to ShapeFarbe and RandFarbe, and
' the two NO buttons hide fill or line on shapes and selected table cells. Each handler first
' stores the picked color in the farbe member. schema_zuweisen writes the ten swatch colors of the
' active tab into the slide master's color scheme, brackets that work with dialog_Farbe_switch
' calls, and restores the alert and farbfenster_update settings in a Finally block.
Imports VB = Microsoft.VisualBasic
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Partial Public Class Farbfenster
    Inherits System.Windows.Forms.UserControl

#Region "EVENTS Change Farben text"
    ''' <summary>
    ''' Sets a fixed RGB text color on the selection. It first tries the shapes selected inside a
    ''' group, then falls back to the plain text selection, and then also colors selected table
    ''' cells if the selection holds a table.
    ''' </summary>
    Private Sub TextFarbe(ByVal Farbe As Drawing.Color)
        Dim PPT As PowerPoint.Application
        PPT = New PowerPoint.Application
        ' On Error Resume Next also clears Err, so the Err.Number check below only sees a failure
        ' from the ChildShapeRange assignment. The handler stays active for the whole method.
        On Error Resume Next
        ' ChildShapeRange raises an error when nothing is selected inside a group, and that error
        ' leads to the fallback below. ToOle gives the BGR-ordered integer the RGB property takes:
        ' pure red (255,0,0) becomes 255, and pure blue (0,0,255) becomes 16711680.
        PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Color.RGB = ColorTranslator.ToOle(Farbe)
        If Err.Number <> 0 Then
            ' This fallback covers text selected directly in a shape or placeholder.
            PPT.ActiveWindow.Selection.TextRange.Font.Color.RGB = ColorTranslator.ToOle(Farbe)
        End If
        ' The table check runs whichever branch above took effect, and under Resume Next it is
        ' skipped quietly when the selection has no ShapeRange.
        Dim tmprange As PowerPoint.ShapeRange
        tmprange = PPT.ActiveWindow.Selection.ShapeRange
        If tmprange.HasTable = Microsoft.Office.Core.MsoTriState.msoTrue Then
            ' TabellenTexte has no handler of its own, so an error inside it lands in this
            ' method's Resume Next: its loops stop and execution continues on the next line here.
            TabellenTexte(Farbe)
        End If
        tmprange = Nothing
    End Sub


    ''' <summary>
    ''' Does the same as TextFarbe, but assigns a theme color index instead of a fixed RGB value.
    ''' Text colored this way keeps following the slide master's color scheme, so schema_zuweisen
    ''' can later change it.
    ''' </summary>
    Private Sub TextFarbe_theme_flex(ByVal Farbe As Microsoft.Office.Core.MsoThemeColorIndex)
        Dim PPT As PowerPoint.Application
        PPT = New PowerPoint.Application
        On Error Resume Next
        ' ObjectThemeColor stores the slot, not the current color of that slot.
        PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = Farbe
        If Err.Number <> 0 Then
            PPT.ActiveWindow.Selection.TextRange.Font.Color.ObjectThemeColor = Farbe
        End If
        Dim tmprange As PowerPoint.ShapeRange
        tmprange = PPT.ActiveWindow.Selection.ShapeRange
        If tmprange.HasTable = Microsoft.Office.Core.MsoTriState.msoTrue Then
            TabellenTexte_theme_flex(Farbe)
        End If
        tmprange = Nothing
    End Sub

    ''' <summary>
    ''' Gives every selected cell of the selected table a theme text color. Cells that exist but are
    ''' not selected keep their color.
    ''' </summary>
    Public Sub TabellenTexte_theme_flex(ByVal farbe As Microsoft.Office.Core.MsoThemeColorIndex)
        Dim PPT As PowerPoint.Application
        PPT = New PowerPoint.Application
        Dim L_cell_content
        Dim tmprange As PowerPoint.ShapeRange
        tmprange = PPT.ActiveWindow.Selection.ShapeRange
        ' The outer loop runs once per shape in the selection. Its body reads tmprange and the
        ' selection's table, not the j-th shape.
        For j = 1 To PPT.ActiveWindow.Selection.ShapeRange.Count
            If tmprange.HasTable = Microsoft.Office.Core.MsoTriState.msoTrue Then
                ' Columns are the outer loop and rows the inner one, because Cell takes the row
                ' first and the column second.
                For i As Integer = 1 To tmprange.Table.Columns.Count
                    For k As Integer = 1 To tmprange.Table.Rows.Count
                        ' Cell(k, i) is row k, column i. In a 3-row by 2-column table, all 6 cells
                        ' are visited, and only those whose Selected is true are changed.
                        L_cell_content = PPT.ActiveWindow.Selection.ShapeRange.Table.Cell(k, i)
                        ' L_cell_content is untyped, so Selected and Shape are resolved late, at
                        ' run time.
                        If L_cell_content.Selected Then
                            L_cell_content.Shape.TextFrame.TextRange.Font.Color.ObjectThemeColor = farbe
                        End If
                    Next
                Next
            End If
        Next
        tmprange = Nothing
    End Sub


    ''' <summary>
    ''' Works like TabellenTexte_theme_flex, with a fixed RGB color converted through
    ''' ColorTranslator.ToOle for each selected cell.
    ''' </summary>
    Public Sub TabellenTexte(ByVal farbe As Drawing.Color)
        Dim PPT As PowerPoint.Application
        PPT = New PowerPoint.Application
        Dim L_cell_content
        Dim tmprange As PowerPoint.ShapeRange
        tmprange = PPT.ActiveWindow.Selection.ShapeRange
        For j = 1 To PPT.ActiveWindow.Selection.ShapeRange.Count
            If tmprange.HasTable = Microsoft.Office.Core.MsoTriState.msoTrue Then
                For i As Integer = 1 To tmprange.Table.Columns.Count
                    For k As Integer = 1 To tmprange.Table.Rows.Count
                        ' Rows come from k and columns from i, so the selection test covers the
                        ' whole grid of the table.
                        L_cell_content = PPT.ActiveWindow.Selection.ShapeRange.Table.Cell(k, i)
                        If L_cell_content.Selected Then
                            L_cell_content.Shape.TextFrame.TextRange.Font.Color.RGB = ColorTranslator.ToOle(farbe)
                        End If
                    Next
                Next
            End If
        Next
        tmprange = Nothing
    End Sub

    ''' <summary>
    ''' Each CD text swatch sends its own ForeColor, not its BackColor, to TextFarbe, so the text
    ''' color is whatever the label is drawn in.
    ''' </summary>
    Private Sub CD_text1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CD_text1.Click
        farbe = CD_text1.ForeColor : TextFarbe(farbe)
    End Sub
    Private Sub CD_text2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CD_text2.Click
        farbe = CD_text2.ForeColor : TextFarbe(farbe)
    End Sub
    Private Sub CD_text3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CD_text3.Click
        farbe = CD_text3.ForeColor : TextFarbe(farbe)
    End Sub
    Private Sub CD_text4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CD_text4.Click
        farbe = CD_text4.ForeColor : TextFarbe(farbe)
    End Sub
    Private Sub CD_text5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CD_text5.Click
        farbe = CD_text5.ForeColor : TextFarbe(farbe)
    End Sub
    Private Sub CD_text6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CD_text6.Click
        farbe = CD_text6.ForeColor : TextFarbe(farbe)
    End Sub
    Private Sub CD_text7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CD_text7.Click
        farbe = CD_text7.ForeColor : TextFarbe(farbe)
    End Sub
    Private Sub CD_text8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CD_text8.Click
        farbe = CD_text8.ForeColor : TextFarbe(farbe)
    End Sub
    Private Sub CD_text9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CD_text9.Click
        farbe = CD_text9.ForeColor : TextFarbe(farbe)
    End Sub
    Private Sub CD_text10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CD_text10.Click
        farbe = CD_text10.ForeColor : TextFarbe(farbe)
    End Sub
    ''' <summary>
    ''' The fill swatches use BackColor and hand the color to ShapeFarbe.
    ''' </summary>
    Private Sub CSTM_shape1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_shape1.Click
        farbe = CSTM_shape1.BackColor : ShapeFarbe(farbe)
    End Sub
    Private Sub CSTM_shape2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_shape2.Click
        farbe = CSTM_shape2.BackColor : ShapeFarbe(farbe)
    End Sub
    Private Sub CSTM_shape3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_shape3.Click
        farbe = CSTM_shape3.BackColor : ShapeFarbe(farbe)
    End Sub
    Private Sub CSTM_shape4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_shape4.Click
        farbe = CSTM_shape4.BackColor : ShapeFarbe(farbe)
    End Sub
    Private Sub CSTM_shape5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_shape5.Click
        farbe = CSTM_shape5.BackColor : ShapeFarbe(farbe)
    End Sub
    Private Sub CSTM_shape6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_shape6.Click
        farbe = CSTM_shape6.BackColor : ShapeFarbe(farbe)
    End Sub
    Private Sub CSTM_shape7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_shape7.Click
        farbe = CSTM_shape7.BackColor : ShapeFarbe(farbe)
    End Sub
    Private Sub CSTM_shape8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_shape8.Click
        farbe = CSTM_shape8.BackColor : ShapeFarbe(farbe)
    End Sub
    Private Sub CSTM_shape9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_shape9.Click
        farbe = CSTM_shape9.BackColor : ShapeFarbe(farbe)
    End Sub
    Private Sub CSTM_shape10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_shape10.Click
        farbe = CSTM_shape10.BackColor : ShapeFarbe(farbe)
    End Sub
    ''' <summary>
    ''' Removes the fill: first from the selected table cells, then from the selected shapes. The
    ''' error handler is turned on before any COM access, so a missing selection or table only skips
    ''' steps.
    ''' </summary>
    Private Sub CSTM_shapeNO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_shapeNO.Click
        On Error Resume Next
        Dim PPT As PowerPoint.Application
        PPT = New PowerPoint.Application
        Dim L_cell_content
        Dim tmprange As PowerPoint.ShapeRange
        tmprange = PPT.ActiveWindow.Selection.ShapeRange
        ' An error raised inside this loop also stays in Err, because nothing clears Err before
        ' the check after the loop.
        For j = 1 To PPT.ActiveWindow.Selection.ShapeRange.Count
            If tmprange.HasTable = Microsoft.Office.Core.MsoTriState.msoTrue Then
                For i As Integer = 1 To tmprange.Table.Columns.Count
                    For k As Integer = 1 To tmprange.Table.Rows.Count
                        L_cell_content = PPT.ActiveWindow.Selection.ShapeRange.Table.Cell(k, i)
                        If L_cell_content.Selected Then
                            With L_cell_content
                                ' False converts to 0, which matches msoFalse for the Visible
                                ' property.
                                .Shape.Fill.Visible = False
                            End With
                        End If
                    Next
                Next
            End If
        Next
        tmprange = Nothing
        ' If any earlier step or this ChildShapeRange call failed, Err.Number is non-zero, and the
        ' same fill change is then made on the top-level ShapeRange.
        PPT.ActiveWindow.Selection.ChildShapeRange.Fill.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
        If Err.Number <> 0 Then
            PPT.ActiveWindow.Selection.ShapeRange.Fill.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
        End If
    End Sub
    ''' <summary>
    ''' The line swatches send BackColor to RandFarbe.
    ''' </summary>
    Private Sub CSTM_rand1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_rand1.Click
        farbe = CSTM_rand1.BackColor : RandFarbe(farbe)
    End Sub
    Private Sub CSTM_rand2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_rand2.Click
        farbe = CSTM_rand2.BackColor : RandFarbe(farbe)
    End Sub
    Private Sub CSTM_rand3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_rand3.Click
        farbe = CSTM_rand3.BackColor : RandFarbe(farbe)
    End Sub
    Private Sub CSTM_rand4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_rand4.Click
        farbe = CSTM_rand4.BackColor : RandFarbe(farbe)
    End Sub
    Private Sub CSTM_rand5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_rand5.Click
        farbe = CSTM_rand5.BackColor : RandFarbe(farbe)
    End Sub
    Private Sub CSTM_rand6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_rand6.Click
        farbe = CSTM_rand6.BackColor : RandFarbe(farbe)
    End Sub
    Private Sub CSTM_rand7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_rand7.Click
        farbe = CSTM_rand7.BackColor : RandFarbe(farbe)
    End Sub
    Private Sub CSTM_rand8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_rand8.Click
        farbe = CSTM_rand8.BackColor : RandFarbe(farbe)
    End Sub
    Private Sub CSTM_rand9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_rand9.Click
        farbe = CSTM_rand9.BackColor : RandFarbe(farbe)
    End Sub
    Private Sub CSTM_rand10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_rand10.Click
        farbe = CSTM_rand10.BackColor : RandFarbe(farbe)
    End Sub
    ''' <summary>
    ''' Hides the outline of the selected shapes, then every border of the selected table cells. The
    ''' order is the reverse of CSTM_shapeNO, and the shape step runs before the table loop.
    ''' </summary>
    Private Sub CSTM_randNO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_randNO.Click
        On Error Resume Next
        Dim PPT As PowerPoint.Application
        PPT = New PowerPoint.Application
        ' Falls back to the top-level ShapeRange when the selection holds no child shapes inside a
        ' group.
        PPT.ActiveWindow.Selection.ChildShapeRange.Line.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
        If Err.Number <> 0 Then
            PPT.ActiveWindow.Selection.ShapeRange.Line.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
        End If

        Dim L_cell_content
        Dim tmprange As PowerPoint.ShapeRange
        tmprange = PPT.ActiveWindow.Selection.ShapeRange
        For j = 1 To PPT.ActiveWindow.Selection.ShapeRange.Count
            If tmprange.HasTable = Microsoft.Office.Core.MsoTriState.msoTrue Then
                For i As Integer = 1 To tmprange.Table.Columns.Count
                    For k As Integer = 1 To tmprange.Table.Rows.Count
                        L_cell_content = PPT.ActiveWindow.Selection.ShapeRange.Table.Cell(k, i)
                        If L_cell_content.Selected Then
                            With L_cell_content
                                ' All six border types are hidden, the two diagonals included, so
                                ' a selected cell keeps no visible line at all.
                                .Borders(PowerPoint.PpBorderType.ppBorderBottom).Visible = Microsoft.Office.Core.MsoTriState.msoFalse
                                .Borders(PowerPoint.PpBorderType.ppBorderTop).Visible = Microsoft.Office.Core.MsoTriState.msoFalse
                                .Borders(PowerPoint.PpBorderType.ppBorderLeft).Visible = Microsoft.Office.Core.MsoTriState.msoFalse
                                .Borders(PowerPoint.PpBorderType.ppBorderRight).Visible = Microsoft.Office.Core.MsoTriState.msoFalse
                                .Borders(PowerPoint.PpBorderType.ppBorderDiagonalDown).Visible = Microsoft.Office.Core.MsoTriState.msoFalse
                                .Borders(PowerPoint.PpBorderType.ppBorderDiagonalUp).Visible = Microsoft.Office.Core.MsoTriState.msoFalse
                            End With
                        End If
                    Next
                Next
            End If
        Next
        tmprange = Nothing
    End Sub

    ''' <summary>
    ''' The custom text swatches take the same path as the CD ones, sending ForeColor to TextFarbe.
    ''' </summary>
    Private Sub CSTM_text1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_text1.Click
        farbe = CSTM_text1.ForeColor : TextFarbe(farbe)
    End Sub

    Private Sub CSTM_text2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_text2.Click
        farbe = CSTM_text2.ForeColor : TextFarbe(farbe)
    End Sub

    Private Sub CSTM_text3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_text3.Click
        farbe = CSTM_text3.ForeColor : TextFarbe(farbe)
    End Sub

    Private Sub CSTM_text4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_text4.Click
        farbe = CSTM_text4.ForeColor : TextFarbe(farbe)
    End Sub

    Private Sub CSTM_text5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_text5.Click
        farbe = CSTM_text5.ForeColor : TextFarbe(farbe)
    End Sub

    Private Sub CSTM_text6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_text6.Click
        farbe = CSTM_text6.ForeColor : TextFarbe(farbe)
    End Sub

    Private Sub CSTM_text7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_text7.Click
        farbe = CSTM_text7.ForeColor : TextFarbe(farbe)
    End Sub

    Private Sub CSTM_text8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_text8.Click
        farbe = CSTM_text8.ForeColor : TextFarbe(farbe)
    End Sub

    Private Sub CSTM_text9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_text9.Click
        farbe = CSTM_text9.ForeColor : TextFarbe(farbe)
    End Sub

    Private Sub CSTM_text10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSTM_text10.Click
        farbe = CSTM_text10.ForeColor : TextFarbe(farbe)
    End Sub
#End Region


    ''' <summary>
    ''' When the test setting test_GeschAns_aktiv is on, the user is asked to turn off protected
    ''' view and no scheme is applied. Otherwise the call goes on to schema_zuweisen.
    ''' </summary>
    Private Sub btn_add_schema_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_add_schema.Click
        If localSettings.Default.test_GeschAns_aktiv Then 'Testcode Geschützte Ansicht
            ' A message is shown only for the language codes DE and EN. Any other code shows
            ' nothing, but the method still exits.
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte geschützte Ansicht deaktivieren.", MsgBoxStyle.Information, "ZalriNo-Toolbar") 'Testcode Geschützte Ansicht
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please deactivate protected view.", MsgBoxStyle.Information, "ZalriNo-Toolbar") 'Testcode Geschützte Ansicht
            End If
            ' dialog_Farbe_switch is still called before the early exit, as it is in
            ' schema_zuweisen's Finally block.
            ribboninstanz.dialog_Farbe_switch()
            Exit Sub
        End If
        schema_zuweisen()
    End Sub
    ''' <summary>
    ''' Applies the ten swatches of the selected tab, CD or Custom, as the slide master's theme
    ''' colors, sets the default shape format, switches the window to the present tab, and forces
    ''' PowerPoint to pick up the new scheme. The Try block starts only after the user confirms.
    ''' </summary>
    Sub schema_zuweisen()
        ' The prompt names the tab by its Name property. Answering No exits before alerts or
        ' settings are touched.
        If MsgBox("Sind Sie sicher, dass Sie das gewählte Farbschema " & TabControl1.SelectedTab.Name & " der Präsentation zuweisen wollen? Das aktuelle Farbschema geht dabei verloren.", MsgBoxStyle.YesNo, "ZalriNo-Toolbar") = MsgBoxResult.No Then Exit Sub
        ' The value is saved before the Try block, so the Finally block restores the value the
        ' user had, not the False set below.
        Dim tmp_farbfenster_update = localSettings.Default.farbfenster_update
        ' Alerts stay off until the end of the method; the Finally block turns them back on.
        PPT.DisplayAlerts = False
        Try
            ' This call happens once before the theme is written and once more in the Finally
            ' block.
            ribboninstanz.dialog_Farbe_switch()
            ' The setting is held False while the theme is rewritten and is put back in the Finally
            ' block, also when an error occurs.
            localSettings.Default.farbfenster_update = False
            ' Swatches 1 to 4 go to Light1, Dark1, Light2 and Dark2 in that order, and swatches 5
            ' to 10 go to Accent1 to Accent6. A tab name other than CD or Custom writes no colors,
            ' but the rest of the method still runs.
            If TabControl1.SelectedTab.Name = "CD" Then
                PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeLight1).RGB = ColorTranslator.ToOle(CD_shape1.BackColor)
                PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeDark1).RGB = ColorTranslator.ToOle(CD_shape2.BackColor)
                PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeLight2).RGB = ColorTranslator.ToOle(CD_shape3.BackColor)
                PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeDark2).RGB = ColorTranslator.ToOle(CD_shape4.BackColor)
                PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent1).RGB = ColorTranslator.ToOle(CD_shape5.BackColor)
                PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent2).RGB = ColorTranslator.ToOle(CD_shape6.BackColor)
                PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent3).RGB = ColorTranslator.ToOle(CD_shape7.BackColor)
                PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent4).RGB = ColorTranslator.ToOle(CD_shape8.BackColor)
                PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent5).RGB = ColorTranslator.ToOle(CD_shape9.BackColor)
                PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent6).RGB = ColorTranslator.ToOle(CD_shape10.BackColor)

                ' The default shape takes its fill color, line color and line weight from
                ' globalSettings for the CD scheme.
                PPT.ActivePresentation.DefaultShape.Fill.ForeColor.RGB = ColorTranslator.ToOle(globalSettings.Default.stdForm_farbe)
                PPT.ActivePresentation.DefaultShape.Line.ForeColor.RGB = ColorTranslator.ToOle(globalSettings.Default.stdform_randfarbe)
                PPT.ActivePresentation.DefaultShape.Line.Weight = globalSettings.Default.stdform_randdicke


            ElseIf TabControl1.SelectedTab.Name = "Custom" Then
                ' This uses the same slot order as the CD branch, read from the CSTM swatches.
                PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeLight1).RGB = ColorTranslator.ToOle(CSTM_shape1.BackColor)
                PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeDark1).RGB = ColorTranslator.ToOle(CSTM_shape2.BackColor)
                PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeLight2).RGB = ColorTranslator.ToOle(CSTM_shape3.BackColor)
                PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeDark2).RGB = ColorTranslator.ToOle(CSTM_shape4.BackColor)
                PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent1).RGB = ColorTranslator.ToOle(CSTM_shape5.BackColor)
                PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent2).RGB = ColorTranslator.ToOle(CSTM_shape6.BackColor)
                PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent3).RGB = ColorTranslator.ToOle(CSTM_shape7.BackColor)
                PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent4).RGB = ColorTranslator.ToOle(CSTM_shape8.BackColor)
                PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent5).RGB = ColorTranslator.ToOle(CSTM_shape9.BackColor)
                PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent6).RGB = ColorTranslator.ToOle(CSTM_shape10.BackColor)

                ' For the Custom scheme the default shape takes its settings from customSettings
                ' instead of globalSettings.
                PPT.ActivePresentation.DefaultShape.Fill.ForeColor.RGB = ColorTranslator.ToOle(customSettings.Default.stdForm_farbe)
                PPT.ActivePresentation.DefaultShape.Line.ForeColor.RGB = ColorTranslator.ToOle(customSettings.Default.stdform_randfarbe)
                PPT.ActivePresentation.DefaultShape.Line.Weight = customSettings.Default.stdform_randdicke
            End If
            ' Switches to the tab found under the control key present, and checks the options that
            ' show master-design flex colors there.
            TabControl1.SelectedTab = TabControl1.Controls("present") 'presentTab
            rad_masterdesign.Checked = True
            pres_rad_flex_colors.Checked = True


            'Sammlung verschiedener Workarounds, um die Änderung der Theme basierenden Formatierungen erkennen zu können
            PPT.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewSlide
            ' Switching the view to slide and back to normal makes the window redraw with the new
            ' theme colors.
            PPT.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewNormal
            ' The color scheme is written to the temp folder and loaded back right away, so the
            ' master re-reads its own colors.
            PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Save(globalSettings.Default.TempOrdner & "tmpcolorscheme")
            PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Load(globalSettings.Default.TempOrdner & "tmpcolorscheme")
            ' The font scheme goes through the same file name, which overwrites the color scheme
            ' file after it has already been loaded back.
            PPT.ActivePresentation.SlideMaster.Theme.ThemeFontScheme.Save(globalSettings.Default.TempOrdner & "tmpcolorscheme")
            PPT.ActivePresentation.SlideMaster.Theme.ThemeFontScheme.Load(globalSettings.Default.TempOrdner & "tmpcolorscheme")
            'Ende Sammlung Workarounds

        Finally
            ' Runs whether the theme update succeeded or threw an error, so the setting, the
            ' ribbon state and the alerts are always put back.
            localSettings.Default.farbfenster_update = tmp_farbfenster_update
            ribboninstanz.dialog_Farbe_switch() 'Aktualisiert Symbole im Ribbon und Themefarben und verlängert Wiedervorlagezeit
            PPT.DisplayAlerts = True
        End Try

    End Sub


    ''' <summary>
    ''' Clicking help only replaces the button's image with the Zauberhut resource.
    ''' </summary>
    Private Sub Hilfe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Hilfe.Click
        Hilfe.Image = My.Resources.Resource1.Zauberhut
    End Sub

End Class
