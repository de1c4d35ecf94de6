' Recolors the lines of the current PowerPoint selection from a panel of color buttons. The
' CD_rand buttons hand their own BackColor to RandFarbe through the shared field farbe. The
' pres_rand buttons first check which of two radio buttons is selected. They then either hand a
' theme color slot index to RandFarbe_theme_flex through farbe_theme, or hand their BackColor to
' RandFarbe just as the CD row does. The pres swatches and their pres_shape and pres_text previews
' are filled from the slide master's theme color scheme or from the presentation's ExtraColors,
' and that choice is written to a stored setting. Two further buttons hide the outline of the
' selected shapes and the borders of selected table cells.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.PowerPoint
Imports System.Runtime.InteropServices.Marshal
Partial Public Class Farbfenster
    Inherits System.Windows.Forms.UserControl

#Region "Buttonaktionen"

    ''' <summary>
    ''' Hides the outline of the selected shapes, or of the shapes selected inside a group, and
    ''' hides every border of the table cells that are selected in a selected table.
    ''' </summary>
    Private Sub randNO_Click(sender As Object, e As System.EventArgs) Handles CD_randNO.Click  'Linie Verstecken
        ' From here on each failing COM call is skipped and the next line runs, so an empty or
        ' unsuitable selection simply does nothing; the Err.Number test below depends on this
        ' mode.
        On Error Resume Next
        Dim PPT As PowerPoint.Application
        ' The local PPT hides the PPT used by update_schemcolors for the rest of this method, so
        ' everything below reads the ActiveWindow of this new Application object.
        PPT = New PowerPoint.Application
        ' ChildShapeRange is tried first so shapes picked inside a group are changed on their own;
        ' when it cannot be read for this selection, the error is left in Err and the next line
        ' hides the line of the whole ShapeRange instead.
        PPT.ActiveWindow.Selection.ChildShapeRange.Line.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
        If Err.Number <> 0 Then PPT.ActiveWindow.Selection.ShapeRange.Line.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
        ' Declared as Object, so Selected and Borders on a cell are resolved late, at run time.
        Dim cell As Object
        With PPT.ActiveWindow.Selection.ShapeRange
            ' The loop runs once per selected shape, and any error inside it, such as reading
            ' Table on a shape without one, is skipped by the error mode above.
            For i = 1 To PPT.ActiveWindow.Selection.ShapeRange.Count
                If .HasTable = MsoTriState.msoTrue Then        'Bei Tabellen
                    ' Columns are the outer loop and rows the inner one, while Cell takes (row,
                    ' column); for a 2 x 3 table the order is (1,1), (2,1), (1,2), (2,2), (1,3),
                    ' (2,3).
                    For j = 1 To .Table.Columns.Count
                        For k = 1 To .Table.Rows.Count
                            cell = PPT.ActiveWindow.Selection.ShapeRange.Table.Cell(k, j)
                            ' Only cells marked as selected inside the table are changed, so the
                            ' other cells of a selected table keep their borders.
                            If cell.Selected Then
                                With cell
                                    ' All six border types, including both diagonals, are switched
                                    ' off, so a selected cell ends with no visible line of its
                                    ' own.
                                    .Borders(PpBorderType.ppBorderBottom).Visible = MsoTriState.msoFalse
                                    .Borders(PpBorderType.ppBorderTop).Visible = MsoTriState.msoFalse
                                    .Borders(PpBorderType.ppBorderLeft).Visible = MsoTriState.msoFalse
                                    .Borders(PpBorderType.ppBorderRight).Visible = MsoTriState.msoFalse
                                    .Borders(PpBorderType.ppBorderDiagonalDown).Visible = MsoTriState.msoFalse
                                    .Borders(PpBorderType.ppBorderDiagonalUp).Visible = MsoTriState.msoFalse
                                End With
                            End If
                        Next
                    Next
                End If
            Next

        End With
    End Sub

    ''' <summary>
    ''' Each CD_rand handler passes its button's BackColor through the class field farbe, which must
    ''' be set before RandFarbe is called.
    ''' </summary>
    Private Sub CD_rand1_Click(sender As Object, e As System.EventArgs) Handles CD_rand1.Click      'Rand einfärben und Formenfarbe anpassen
        farbe = CD_rand1.BackColor
        Call RandFarbe(farbe)
    End Sub

    Private Sub CD_rand2_Click(sender As Object, e As System.EventArgs) Handles CD_rand2.Click      'Rand einfärben und Formenfarbe anpassen
        farbe = CD_rand2.BackColor
        Call RandFarbe(farbe)
    End Sub

    Private Sub CD_rand3_Click(sender As Object, e As System.EventArgs) Handles CD_rand3.Click      'Rand einfärben und Formenfarbe anpassen
        farbe = CD_rand3.BackColor
        Call RandFarbe(farbe)
    End Sub

    Private Sub CD_rand4_Click(sender As Object, e As System.EventArgs) Handles CD_rand4.Click      'Rand einfärben und Formenfarbe anpassen
        farbe = CD_rand4.BackColor
        Call RandFarbe(farbe)
    End Sub

    Private Sub CD_rand5_Click(sender As Object, e As System.EventArgs) Handles CD_rand5.Click      'Rand einfärben und Formenfarbe anpassen
        farbe = CD_rand5.BackColor
        Call RandFarbe(farbe)
    End Sub

    Private Sub CD_rand6_Click(sender As Object, e As System.EventArgs) Handles CD_rand6.Click      'Rand einfärben und Formenfarbe anpassen
        farbe = CD_rand6.BackColor
        Call RandFarbe(farbe)
    End Sub

    Private Sub CD_rand7_Click(sender As Object, e As System.EventArgs) Handles CD_rand7.Click      'Rand einfärben und Formenfarbe anpassen
        farbe = CD_rand7.BackColor
        Call RandFarbe(farbe)
    End Sub

    Private Sub CD_rand8_Click(sender As Object, e As System.EventArgs) Handles CD_rand8.Click      'Rand einfärben und Formenfarbe anpassen
        farbe = CD_rand8.BackColor
        Call RandFarbe(farbe)
    End Sub

    Private Sub CD_rand9_Click(sender As Object, e As System.EventArgs) Handles CD_rand9.Click      'Rand einfärben und Formenfarbe anpassen
        farbe = CD_rand9.BackColor
        Call RandFarbe(farbe)
    End Sub

    ''' <summary>
    ''' Every CD swatch needs its own handler with a Handles clause; a new button stays inert until
    ''' one is added in this form.
    ''' </summary>
    Private Sub CD_rand10_Click(sender As Object, e As System.EventArgs) Handles CD_rand10.Click    'Rand einfärben und Formenfarbe anpassen
        farbe = CD_rand10.BackColor
        Call RandFarbe(farbe)
    End Sub

#End Region


#Region "PPT-Buttonevents"
    ''' <summary>
    ''' Fills the ten pres_rand swatches from the slide master's theme, copies them to the
    ''' pres_shape previews and shows each color as text on the pres_text previews; it has to run
    ''' again whenever the active design changes.
    ''' </summary>
    Sub update_schemcolors()            'FOrmenhimtergrund der Presets mit Farben belegen, neu Laden nach Wechsel des actieven Designs
        ' A failing theme read is skipped, so that swatch keeps whatever BackColor it had before.
        On Error Resume Next
        ' The Office RGB value is an OLE color with red in the low byte, which FromOle decodes; a
        ' value of 255 becomes pure red (R 255, G 0, B 0).
        pres_rand1.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeLight1).RGB)
        ' When invertiert is True, the pairs swap: swatch 1 shows Dark1 and swatch 2 shows Light1,
        ' overwriting the value set on the line before.
        If invertiert = True Then pres_rand1.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeDark1).RGB)
        pres_rand2.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeDark1).RGB)
        If invertiert = True Then pres_rand2.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeLight1).RGB)
        ' Swatches 3 and 4 follow the same swap rule with Light2 and Dark2.
        pres_rand3.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeLight2).RGB)
        If invertiert = True Then pres_rand3.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeDark2).RGB)

        pres_rand4.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeDark2).RGB)

        If invertiert = True Then pres_rand4.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeLight2).RGB)

        ' The six accent colors fill swatches 5 to 10 in order and are never swapped by
        ' invertiert.
        pres_rand5.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent1).RGB)
        pres_rand6.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent2).RGB)
        pres_rand7.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent3).RGB)
        pres_rand8.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent4).RGB)
        pres_rand9.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent5).RGB)
        pres_rand10.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent6).RGB)

        ' The shape previews copy the swatches just set, so they show the same theme colors,
        ' including the inverted order.
        pres_shape1.BackColor = pres_rand1.BackColor
        pres_shape2.BackColor = pres_rand2.BackColor
        pres_shape3.BackColor = pres_rand3.BackColor
        pres_shape4.BackColor = pres_rand4.BackColor
        pres_shape5.BackColor = pres_rand5.BackColor
        pres_shape6.BackColor = pres_rand6.BackColor
        pres_shape7.BackColor = pres_rand7.BackColor
        pres_shape8.BackColor = pres_rand8.BackColor
        pres_shape9.BackColor = pres_rand9.BackColor
        pres_shape10.BackColor = pres_rand10.BackColor

        ' Every text preview is first reset to a white background, so a gray background from an
        ' earlier run does not remain.
        pres_text1.BackColor = Color.White
        pres_text2.BackColor = Color.White
        pres_text3.BackColor = Color.White
        pres_text4.BackColor = Color.White
        pres_text5.BackColor = Color.White
        pres_text6.BackColor = Color.White
        pres_text7.BackColor = Color.White
        pres_text8.BackColor = Color.White
        pres_text9.BackColor = Color.White
        pres_text10.BackColor = Color.White

        ' The text color takes the swatch color, and only when that color compares equal to
        ' Color.White is the background turned light gray so the text stays visible.
        pres_text1.ForeColor = pres_rand1.BackColor
        If pres_text1.ForeColor = Color.White Then pres_text1.BackColor = Color.LightGray
        pres_text2.ForeColor = pres_rand2.BackColor
        If pres_text2.ForeColor = Color.White Then pres_text2.BackColor = Color.LightGray
        pres_text3.ForeColor = pres_rand3.BackColor
        If pres_text3.ForeColor = Color.White Then pres_text3.BackColor = Color.LightGray
        pres_text4.ForeColor = pres_rand4.BackColor
        If pres_text4.ForeColor = Color.White Then pres_text4.BackColor = Color.LightGray
        pres_text5.ForeColor = pres_rand5.BackColor
        If pres_text5.ForeColor = Color.White Then pres_text5.BackColor = Color.LightGray
        pres_text6.ForeColor = pres_rand6.BackColor
        If pres_text6.ForeColor = Color.White Then pres_text6.BackColor = Color.LightGray
        pres_text7.ForeColor = pres_rand7.BackColor
        If pres_text7.ForeColor = Color.White Then pres_text7.BackColor = Color.LightGray
        pres_text8.ForeColor = pres_rand8.BackColor
        If pres_text8.ForeColor = Color.White Then pres_text8.BackColor = Color.LightGray
        pres_text9.ForeColor = pres_rand9.BackColor
        If pres_text9.ForeColor = Color.White Then pres_text9.BackColor = Color.LightGray
        pres_text10.ForeColor = pres_rand10.BackColor
        If pres_text10.ForeColor = Color.White Then pres_text10.BackColor = Color.LightGray

    End Sub

    ''' <summary>
    ''' Runs on both checking and unchecking, so update_schemcolors rewrites the swatches each time
    ''' this radio button changes state.
    ''' </summary>
    Public Sub rad_masterdesign_CheckedChanged(sender As Object, e As System.EventArgs) Handles rad_masterdesign.CheckedChanged

        update_schemcolors()

        ' Stores the radio state as a boolean; rad_extracolors writes the same setting with the
        ' opposite value, so both handlers keep it consistent.
        localSettings.Default.farbfenster_present_rad_masterdesign = rad_masterdesign.Checked
        ' Only re-enables the flexible theme option; disabling it and switching to fixed colors is
        ' done in rad_extracolors_CheckedChanged.
        If rad_masterdesign.Checked = True Then
            pres_rad_flex_colors.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Fills the swatches and previews from the presentation's ExtraColors list instead of the
    ''' theme, and forces fixed colors, because ExtraColors have no theme slot index to pass to
    ''' RandFarbe_theme_flex.
    ''' </summary>
    Private Sub rad_extracolors_CheckedChanged(sender As Object, e As System.EventArgs) Handles rad_extracolors.CheckedChanged
        ' When extra colors are chosen, the flexible option is disabled and cleared and the fixed
        ' option is checked, so later swatch clicks go to RandFarbe with the swatch's BackColor.
        If rad_extracolors.Checked = True Then pres_rad_flex_colors.Enabled = False
        If rad_extracolors.Checked = True Then pres_rad_flex_colors.Checked = False
        If rad_extracolors.Checked = True Then pres_rad_fix_colors.Checked = True

        ' The rest of the method runs on unchecking as well, where the setting is written as True.
        localSettings.Default.farbfenster_present_rad_masterdesign = Not rad_extracolors.Checked

        ' All swatches are reset to white before the error mode starts, so a slot that cannot be
        ' read afterwards stays white instead of keeping an old theme color.
        pres_rand1.BackColor = Color.White
        pres_rand2.BackColor = Color.White
        pres_rand3.BackColor = Color.White
        pres_rand4.BackColor = Color.White
        pres_rand5.BackColor = Color.White
        pres_rand6.BackColor = Color.White
        pres_rand7.BackColor = Color.White
        pres_rand8.BackColor = Color.White
        pres_rand9.BackColor = Color.White
        pres_rand10.BackColor = Color.White

        ' From here on, each ExtraColors read that fails, for instance for an index the
        ' presentation does not have, is skipped.
        On Error Resume Next

        ' ExtraColors is indexed from 1, so button n shows entry n.
        pres_rand1.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(1))

        pres_rand2.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(2))
        pres_rand3.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(3))
        pres_rand4.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(4))

        pres_rand5.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(5))
        pres_rand6.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(6))
        pres_rand7.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(7))
        pres_rand8.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(8))
        pres_rand9.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(9))
        pres_rand10.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(10))

        ' The shape previews get the same reset-to-white step, followed by the same per-slot
        ' reads.
        pres_shape1.BackColor = Color.White
        pres_shape2.BackColor = Color.White
        pres_shape3.BackColor = Color.White
        pres_shape4.BackColor = Color.White
        pres_shape5.BackColor = Color.White
        pres_shape6.BackColor = Color.White
        pres_shape7.BackColor = Color.White
        pres_shape8.BackColor = Color.White
        pres_shape9.BackColor = Color.White
        pres_shape10.BackColor = Color.White

        pres_shape1.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(1))
        pres_shape2.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(2))
        pres_shape3.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(3))
        pres_shape4.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(4))
        pres_shape5.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(5))
        pres_shape6.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(6))
        pres_shape7.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(7))
        pres_shape8.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(8))
        pres_shape9.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(9))
        pres_shape10.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(10))

        pres_text1.BackColor = Color.White
        pres_text2.BackColor = Color.White
        pres_text3.BackColor = Color.White
        pres_text4.BackColor = Color.White
        pres_text5.BackColor = Color.White
        pres_text6.BackColor = Color.White
        pres_text7.BackColor = Color.White
        pres_text8.BackColor = Color.White
        pres_text9.BackColor = Color.White
        pres_text10.BackColor = Color.White

        ' Setting the text color to Color.White first makes the later gray test act as a marker
        ' for slots that could not be read.
        pres_text1.ForeColor = Color.White
        pres_text2.ForeColor = Color.White
        pres_text3.ForeColor = Color.White
        pres_text4.ForeColor = Color.White
        pres_text5.ForeColor = Color.White
        pres_text6.ForeColor = Color.White
        pres_text7.ForeColor = Color.White
        pres_text8.ForeColor = Color.White
        pres_text9.ForeColor = Color.White
        pres_text10.ForeColor = Color.White

        ' If reading ExtraColors(3), say, fails, pres_text3 keeps Color.White from above, the test
        ' on the next line holds and its background becomes light gray.
        pres_text1.ForeColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(1))
        If pres_text1.ForeColor = Color.White Then pres_text1.BackColor = Color.LightGray
        pres_text2.ForeColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(2))
        If pres_text2.ForeColor = Color.White Then pres_text2.BackColor = Color.LightGray
        pres_text3.ForeColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(3))
        If pres_text3.ForeColor = Color.White Then pres_text3.BackColor = Color.LightGray
        pres_text4.ForeColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(4))
        If pres_text4.ForeColor = Color.White Then pres_text4.BackColor = Color.LightGray
        pres_text5.ForeColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(5))
        If pres_text5.ForeColor = Color.White Then pres_text5.BackColor = Color.LightGray
        pres_text6.ForeColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(6))
        If pres_text6.ForeColor = Color.White Then pres_text6.BackColor = Color.LightGray
        pres_text7.ForeColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(7))
        If pres_text7.ForeColor = Color.White Then pres_text7.BackColor = Color.LightGray
        pres_text8.ForeColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(8))
        If pres_text8.ForeColor = Color.White Then pres_text8.BackColor = Color.LightGray
        pres_text9.ForeColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(9))
        If pres_text9.ForeColor = Color.White Then pres_text9.BackColor = Color.LightGray
        pres_text10.ForeColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors(10))
        If pres_text10.ForeColor = Color.White Then pres_text10.BackColor = Color.LightGray

    End Sub

    ''' <summary>
    ''' Works the same way as randNO_Click, for the "no line" button of the pres row.
    ''' </summary>
    Private Sub pres_randNO_Click(sender As Object, e As System.EventArgs) Handles pres_randNO.Click     'Linie Verstecken
        ' Failing COM calls are skipped here as well, and the Err.Number test below relies on it.
        On Error Resume Next
        Dim PPT As PowerPoint.Application
        PPT = New PowerPoint.Application
        ' The grouped-shape range is tried first; when it fails, the line of the whole selection
        ' is hidden instead.
        PPT.ActiveWindow.Selection.ChildShapeRange.Line.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
        If Err.Number <> 0 Then PPT.ActiveWindow.Selection.ShapeRange.Line.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
        Dim cell As Object
        With PPT.ActiveWindow.Selection.ShapeRange
            For i = 1 To PPT.ActiveWindow.Selection.ShapeRange.Count
                If .HasTable = MsoTriState.msoTrue Then        'Bei Tabellen
                    ' The same column-then-row walk as in randNO_Click, with Cell taking the row
                    ' first.
                    For j = 1 To .Table.Columns.Count
                        For k = 1 To .Table.Rows.Count
                            cell = PPT.ActiveWindow.Selection.ShapeRange.Table.Cell(k, j)
                            If cell.Selected Then
                                With cell
                                    .Borders(PpBorderType.ppBorderBottom).Visible = MsoTriState.msoFalse
                                    .Borders(PpBorderType.ppBorderTop).Visible = MsoTriState.msoFalse
                                    .Borders(PpBorderType.ppBorderLeft).Visible = MsoTriState.msoFalse
                                    .Borders(PpBorderType.ppBorderRight).Visible = MsoTriState.msoFalse
                                    .Borders(PpBorderType.ppBorderDiagonalDown).Visible = MsoTriState.msoFalse
                                    .Borders(PpBorderType.ppBorderDiagonalUp).Visible = MsoTriState.msoFalse
                                End With
                            End If
                        Next
                    Next
                End If
            Next

        End With
    End Sub

    ''' <summary>
    ''' The radio buttons decide the path: flexible passes a theme slot index so the color is chosen
    ''' by theme position, fixed passes the swatch's RGB BackColor.
    ''' </summary>
    Private Sub pres_rand1_Click(sender As Object, e As System.EventArgs) Handles pres_rand1.Click    'Rand einfärben und Formenfarbe anpassen
        If pres_rad_flex_colors.Checked = True Then
            ' The slot index is fixed for each button and does not depend on invertiert; the order
            ' Background1, Text1, Background2, Text2 and then Accent1 to Accent6 follows the theme
            ' order update_schemcolors uses when invertiert is False.
            farbe_theme = MsoThemeColorIndex.msoThemeColorBackground1
            Call RandFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand1.BackColor
            Call RandFarbe(farbe)
        End If
    End Sub

    Private Sub pres_rand2_Click(sender As Object, e As System.EventArgs) Handles pres_rand2.Click    'Rand einfärben und Formenfarbe anpassen
        If pres_rad_flex_colors.Checked = True Then
            ' Button 2 maps to Text1, the same place Dark1 takes in update_schemcolors when
            ' invertiert is False.
            farbe_theme = MsoThemeColorIndex.msoThemeColorText1
            Call RandFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand2.BackColor
            Call RandFarbe(farbe)
        End If
    End Sub

    Private Sub pres_rand3_Click(sender As Object, e As System.EventArgs) Handles pres_rand3.Click    'Rand einfärben und Formenfarbe anpassen
        If pres_rad_flex_colors.Checked = True Then
            ' Button 3 maps to Background2, the place Light2 takes in update_schemcolors.
            farbe_theme = MsoThemeColorIndex.msoThemeColorBackground2
            Call RandFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand3.BackColor
            Call RandFarbe(farbe)
        End If
    End Sub


    Private Sub pres_rand4_Click(sender As Object, e As System.EventArgs) Handles pres_rand4.Click    'Rand einfärben und Formenfarbe anpassen
        If pres_rad_flex_colors.Checked = True Then
            ' Button 4 maps to Text2, the place Dark2 takes in update_schemcolors.
            farbe_theme = MsoThemeColorIndex.msoThemeColorText2
            Call RandFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand4.BackColor
            Call RandFarbe(farbe)
        End If
    End Sub

    Private Sub pres_rand5_Click(sender As Object, e As System.EventArgs) Handles pres_rand5.Click    'Rand einfärben und Formenfarbe anpassen
        If pres_rad_flex_colors.Checked = True Then
            ' Buttons 5 to 10 map to Accent1 to Accent6, matching the accent order
            ' update_schemcolors uses for the swatch colors.
            farbe_theme = MsoThemeColorIndex.msoThemeColorAccent1
            Call RandFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand5.BackColor
            Call RandFarbe(farbe)
        End If
    End Sub

    Private Sub pres_rand6_Click(sender As Object, e As System.EventArgs) Handles pres_rand6.Click    'Rand einfärben und Formenfarbe anpassen
        If pres_rad_flex_colors.Checked = True Then
            farbe_theme = MsoThemeColorIndex.msoThemeColorAccent2
            Call RandFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand6.BackColor
            Call RandFarbe(farbe)
        End If
    End Sub

    Private Sub pres_rand7_Click(sender As Object, e As System.EventArgs) Handles pres_rand7.Click    'Rand einfärben und Formenfarbe anpassen
        If pres_rad_flex_colors.Checked = True Then
            farbe_theme = MsoThemeColorIndex.msoThemeColorAccent3
            Call RandFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand7.BackColor
            Call RandFarbe(farbe)
        End If
    End Sub

    Private Sub pres_rand8_Click(sender As Object, e As System.EventArgs) Handles pres_rand8.Click    'Rand einfärben und Formenfarbe anpassen
        If pres_rad_flex_colors.Checked = True Then
            farbe_theme = MsoThemeColorIndex.msoThemeColorAccent4
            Call RandFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand8.BackColor
            Call RandFarbe(farbe)
        End If
    End Sub

    Private Sub pres_rand9_Click(sender As Object, e As System.EventArgs) Handles pres_rand9.Click    'Rand einfärben und Formenfarbe anpassen
        If pres_rad_flex_colors.Checked = True Then
            farbe_theme = MsoThemeColorIndex.msoThemeColorAccent5
            Call RandFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand9.BackColor
            Call RandFarbe(farbe)
        End If
    End Sub

    ''' <summary>
    ''' The last swatch follows the same two-way choice; adding a swatch needs a handler here as
    ''' well as a line in each fill method.
    ''' </summary>
    Private Sub pres_rand10_Click(sender As Object, e As System.EventArgs) Handles pres_rand10.Click  'Rand einfärben und Formenfarbe anpassen
        If pres_rad_flex_colors.Checked = True Then
            farbe_theme = MsoThemeColorIndex.msoThemeColorAccent6
            Call RandFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand10.BackColor
            Call RandFarbe(farbe)
        End If
    End Sub

#End Region


End Class
