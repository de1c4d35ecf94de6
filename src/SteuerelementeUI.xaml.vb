' Colour panel for a PowerPoint add-in that applies palette colours to whatever is selected in the
' active window. Shape fills and outlines take either an RGB colour (converted with
' ColorTranslator.ToOle) or a theme colour index. Fill and outline changes are tried first on the
' child shapes selected inside a group, and fall back to the whole selection if that raises an
' error. When the selection is a table, only its selected cells get the new fill or borders.
' Switching tabs checks the protected-view setting, warns once about presentations with several
' designs, and records the chosen tab in localSettings.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.PowerPoint

Partial Public Class Farbfenster
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Test helper that shows the fill theme colour, the outline theme colour and the shape type of
    ''' the selection in three message boxes; with On Error Resume Next, any box whose lookup fails
    ''' is skipped.
    ''' </summary>
    Private Sub Btn_info_Click(sender As Object, e As EventArgs) Handles Btn_info.Click
        On Error Resume Next
        On Error Resume Next
        'Für Testzwecke
        MsgBox("Füll-Farbindex aktuelles Objekt: " & PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.ObjectThemeColor)
        MsgBox("Füll-Farbindex RAND aktuelles Objekt: " & PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.ObjectThemeColor)
        MsgBox("Art aktuelles Objekt: " & PPT.ActiveWindow.Selection.ShapeRange.Type)
    End Sub

    ''' <summary>
    ''' Runs before a tab change completes, and every decision reads TabControl1.SelectedTab by name
    ''' ("Present", "CD", "Custom").
    ''' </summary>
    Private Sub TabControl1_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles TabControl1.Selecting
        'protected mode oder normal mode
        Dim modus_protected As Boolean = localSettings.Default.test_GeschAns_aktiv
        ' In protected mode, no tab logic runs; only a message is shown and
        ' ribboninstanz.dialog_Farbe_switch is called. The message appears only for Sprache "DE"
        ' or "EN"; any other value shows nothing but still makes that call.
        If modus_protected = True Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte geschützte Ansicht deaktivieren.", vbInformation + vbOKOnly, "ZalriNo-Toolbar")
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please deactivate protected view.", vbInformation + vbOKOnly, "ZalriNo-Toolbar")
            End If
            ribboninstanz.dialog_Farbe_switch()
        Else

            ''Warnung bei mehr als einem Master
            On Error GoTo 0
            ' The Count check comes first because reading ActivePresentation with no presentation
            ' open raises an error.
            If PPT.Presentations.Count > 0 Then
                If PPT.ActivePresentation.Designs.Count > 1 Then
                    If TabControl1.SelectedTab.Name = "Present" Then
                        ' Warning_2_masters_given makes the multi-design notice appear once; after
                        ' the flag is set, later selections of "Present" stay silent.
                        If localSettings.Default.Warning_2_masters_given = False Then
                            If localSettings.Default.Sprache = "DE" Then
                                MsgBox("Diese Präsentation hat " & PPT.ActivePresentation.Designs.Count & " Master. Es werden die Farben des Hauptmasters gewählt.", vbInformation + vbOKOnly, "ZalriNo-Toolbar")
                            End If
                            If localSettings.Default.Sprache = "EN" Then
                                MsgBox("This presentation has " & PPT.ActivePresentation.Designs.Count & " Masters. The colors of the main master will be selected.", vbInformation + vbOKOnly, "ZalriNo-Toolbar")
                            End If
                            localSettings.Default.Warning_2_masters_given = True
                        End If
                    End If
                End If
            End If

            'Schema-Button in farbthema-tab freigeben oder nicht
            If TabControl1.SelectedTab.Name = "Present" Then
                ' The schema button is disabled on the "Present" tab and enabled on every other
                ' tab.
                btn_add_schema.Enabled = False
            Else
                btn_add_schema.Enabled = True
            End If

            ' Das abgerufene Tab soll beim Start des Fensters und beim Wechsel der Sprache markiert werden 
            If TabControl1.SelectedTab.Name = "Present" Then
                ' A tab name other than the three listed leaves setting_chosen unchanged.
                localSettings.Default.setting_chosen = "Present"
            ElseIf TabControl1.SelectedTab.Name = "CD" Then
                localSettings.Default.setting_chosen = "CD"
            ElseIf TabControl1.SelectedTab.Name = "Custom" Then
                localSettings.Default.setting_chosen = "Custom"
            End If
            ' Only set on the normal (non-protected) path.
            localSettings.Default.timer_update_schnell = True
        End If
    End Sub

    ''' <summary>
    ''' Applies a theme colour as the fill. A selection containing a table is passed to
    ''' TabellenShape_theme_flex so that only the selected cells change; otherwise the fill is made
    ''' visible and then recoloured.
    ''' </summary>
    Sub ShapeFarbe_theme_flex(ByVal Farbe As MsoThemeColorIndex)
        On Error Resume Next
        ' PowerPoint runs as a single instance, so New connects to the running application whose
        ' active window holds the selection.
        Dim PPT As New Microsoft.Office.Interop.PowerPoint.Application
        Dim ausgewählt_range As ShapeRange = PPT.ActiveWindow.Selection.ShapeRange
        If ausgewählt_range.HasTable = True Then
            TabellenShape_theme_flex(Farbe)
        Else
            ausgewählt_range = Nothing
            'Füllfarbe
            PPT.ActiveWindow.Selection.ChildShapeRange.Fill.Visible = MsoTriState.msoTrue
            PPT.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.ObjectThemeColor = Farbe
            If Err.Number <> 0 Then
                PPT.ActiveWindow.Selection.ShapeRange.Fill.Visible = MsoTriState.msoTrue
                PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.ObjectThemeColor = Farbe
            End If

        End If
    End Sub

    ''' <summary>
    ''' RGB counterpart of ShapeFarbe_theme_flex with the same table and group fallback. ToOle gives
    ''' the BGR integer PowerPoint expects, so pure red (255,0,0) becomes 255 and pure blue
    ''' (0,0,255) becomes 16711680.
    ''' </summary>
    Sub ShapeFarbe(ByVal Farbe As Color)
        On Error Resume Next
        Dim PPT As New Microsoft.Office.Interop.PowerPoint.Application
        Dim ausgewählt_range As ShapeRange = PPT.ActiveWindow.Selection.ShapeRange
        If ausgewählt_range.HasTable = True Then
            TabellenShape(Farbe)
        Else
            ausgewählt_range = Nothing
            'Füllfarbe
            PPT.ActiveWindow.Selection.ChildShapeRange.Fill.Visible = MsoTriState.msoTrue
            PPT.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.RGB = ColorTranslator.ToOle(Farbe)

            If Err.Number <> 0 Then
                PPT.ActiveWindow.Selection.ShapeRange.Fill.Visible = MsoTriState.msoTrue
                PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.RGB = ColorTranslator.ToOle(Farbe)
            End If
            Dim Autoform As Integer = PPT.ActiveWindow.Selection.ShapeRange.Type
        End If

    End Sub

    ''' <summary>
    ''' Has no error handler of its own; an error raised here goes to the caller's On Error Resume
    ''' Next, which continues after the call. The outer loop runs once for each shape in the
    ''' selection, and each pass walks every cell column by column.
    ''' </summary>
    Sub TabellenShape_theme_flex(ByVal farbe As MsoThemeColorIndex)
        Dim PPT As New Microsoft.Office.Interop.PowerPoint.Application
        Dim zelle
        Dim ausgewählt_range As ShapeRange = PPT.ActiveWindow.Selection.ShapeRange
        For s = 1 To PPT.ActiveWindow.Selection.ShapeRange.Count
            If ausgewählt_range.HasTable = True Then
                For col = 1 To ausgewählt_range.Table.Columns.Count
                    For row = 1 To ausgewählt_range.Table.Rows.Count
                        zelle = PPT.ActiveWindow.Selection.ShapeRange.Table.Cell(row, col)
                        ' Only selected cells change. In a 3x2 table where the user selected two
                        ' cells, exactly those two get the theme fill.
                        If zelle.Selected Then
                            zelle.Shape.Fill.ForeColor.ObjectThemeColor = farbe
                        End If
                    Next
                Next
            End If
        Next
        ausgewählt_range = Nothing
    End Sub

    ''' <summary>
    ''' RGB version of TabellenShape_theme_flex. Cells are reached through Table.Cell(row, col) and
    ''' only the selected ones are filled.
    ''' </summary>
    Sub TabellenShape(ByVal farbe As Color)
        Dim PPT As New Microsoft.Office.Interop.PowerPoint.Application
        Dim zelle

        Dim ausgewählt_range As ShapeRange = PPT.ActiveWindow.Selection.ShapeRange
        For s = 1 To PPT.ActiveWindow.Selection.ShapeRange.Count
            If ausgewählt_range.HasTable = True Then
                For col = 1 To ausgewählt_range.Table.Columns.Count
                    For row = 1 To ausgewählt_range.Table.Rows.Count
                        zelle = PPT.ActiveWindow.Selection.ShapeRange.Table.Cell(row, col)
                        If zelle.Selected Then
                            zelle.Shape.Fill.ForeColor.RGB = System.Drawing.ColorTranslator.ToOle(farbe)
                        End If
                    Next
                Next
            End If
        Next
        ausgewählt_range = Nothing
    End Sub

    ''' <summary>
    ''' Removes fill rather than colouring. The selected table cells are hidden first, then the fill
    ''' of the grouped child shapes, or of the whole selection if that raises an error.
    ''' </summary>
    Private Sub CD_shapeNO_Click(sender As Object, e As EventArgs) Handles CD_shapeNO.Click
        On Error Resume Next
        Dim PPT As New Microsoft.Office.Interop.PowerPoint.Application
        Dim zelle
        Dim ausgewählt_range As ShapeRange = PPT.ActiveWindow.Selection.ShapeRange
        For s = 1 To PPT.ActiveWindow.Selection.ShapeRange.Count
            ' With a non-table selection, the table pass does nothing and execution goes straight
            ' to hiding the shape fill below.
            If ausgewählt_range.HasTable = True Then
                For col = 1 To ausgewählt_range.Table.Columns.Count
                    For row = 1 To ausgewählt_range.Table.Rows.Count
                        zelle = PPT.ActiveWindow.Selection.ShapeRange.Table.Cell(row, col)
                        If zelle.Selected Then
                            With zelle
                                .Shape.Fill.Visible = False
                            End With
                        End If
                    Next
                Next
            End If
        Next
        ausgewählt_range = Nothing
        'Füllfarbe
        PPT.ActiveWindow.Selection.ChildShapeRange.Fill.Visible = MsoTriState.msoFalse
        If Err.Number <> 0 Then
            PPT.ActiveWindow.Selection.ShapeRange.Fill.Visible = MsoTriState.msoFalse
        End If
    End Sub

    ''' <summary>
    ''' Each palette tile hands its own BackColor to ShapeFarbe through the farbe field, so changing
    ''' a tile's BackColor changes what it applies. The handlers for CD_shape2 through CD_shape10
    ''' follow the same pattern.
    ''' </summary>
    Private Sub CD_shape1_Click(sender As Object, e As EventArgs) Handles CD_shape1.Click
        farbe = CD_shape1.BackColor
        ShapeFarbe(farbe)
    End Sub

    Private Sub CD_shape2_Click(sender As Object, e As EventArgs) Handles CD_shape2.Click
        farbe = CD_shape2.BackColor
        ShapeFarbe(farbe)
    End Sub

    Private Sub CD_shape3_Click(sender As Object, e As EventArgs) Handles CD_shape3.Click
        farbe = CD_shape3.BackColor
        ShapeFarbe(farbe)

    End Sub

    Private Sub CD_shape4_Click(sender As Object, e As EventArgs) Handles CD_shape4.Click
        farbe = CD_shape4.BackColor
        ShapeFarbe(farbe)

    End Sub

    Private Sub CD_shape5_Click(sender As Object, e As EventArgs) Handles CD_shape5.Click
        farbe = CD_shape5.BackColor
        ShapeFarbe(farbe)

    End Sub

    Private Sub CD_shape6_Click(sender As Object, e As EventArgs) Handles CD_shape6.Click
        farbe = CD_shape6.BackColor
        ShapeFarbe(farbe)
    End Sub

    Private Sub CD_shape7_Click(sender As Object, e As EventArgs) Handles CD_shape7.Click
        farbe = CD_shape7.BackColor
        ShapeFarbe(farbe)
    End Sub

    Private Sub CD_shape8_Click(sender As Object, e As EventArgs) Handles CD_shape8.Click
        farbe = CD_shape8.BackColor
        ShapeFarbe(farbe)
    End Sub

    Private Sub CD_shape9_Click(sender As Object, e As EventArgs) Handles CD_shape9.Click
        farbe = CD_shape9.BackColor
        ShapeFarbe(farbe)

    End Sub

    Private Sub CD_shape10_Click(sender As Object, e As EventArgs) Handles CD_shape10.Click
        farbe = CD_shape10.BackColor
        ShapeFarbe(farbe)
    End Sub

    ''' <summary>
    ''' Outline colour in RGB. The line is made visible and coloured on the grouped children, or on
    ''' the whole selection if that raises an error. After that, a table selection also gets its
    ''' selected cell borders recoloured.
    ''' </summary>
    Private Sub RandFarbe(ByVal Farbe As Color)
        On Error Resume Next
        Dim PPT As New Microsoft.Office.Interop.PowerPoint.Application
        'Randfarbe
        PPT.ActiveWindow.Selection.ChildShapeRange.Line.Visible = MsoTriState.msoTrue
        PPT.ActiveWindow.Selection.ChildShapeRange.Line.ForeColor.RGB = ColorTranslator.ToOle(Farbe)

        If Err.Number <> 0 Then
            PPT.ActiveWindow.Selection.ShapeRange.Line.Visible = MsoTriState.msoTrue
            PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.RGB = ColorTranslator.ToOle(Farbe)
        End If

        ' The table check runs after the outline step, so a table shape gets both a coloured frame
        ' line and coloured cell borders.
        Dim ausgewählt_range As ShapeRange = PPT.ActiveWindow.Selection.ShapeRange
        If ausgewählt_range.HasTable = True Then
            TabellenRand(Farbe)
        End If
        ausgewählt_range = Nothing
    End Sub

    ''' <summary>
    ''' Theme-colour counterpart of RandFarbe with the same order: shape outline first, then
    ''' selected cell borders for tables.
    ''' </summary>
    Private Sub RandFarbe_theme_flex(ByVal Farbe As MsoThemeColorIndex)
        On Error Resume Next
        Dim PPT As New Microsoft.Office.Interop.PowerPoint.Application
        PPT.ActiveWindow.Selection.ChildShapeRange.Line.Visible = MsoTriState.msoTrue
        PPT.ActiveWindow.Selection.ChildShapeRange.Line.ForeColor.ObjectThemeColor = Farbe
        If Err.Number <> 0 Then
            PPT.ActiveWindow.Selection.ShapeRange.Line.Visible = MsoTriState.msoTrue
            PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.ObjectThemeColor = Farbe
        End If

        Dim ausgewählt_range As ShapeRange = PPT.ActiveWindow.Selection.ShapeRange
        If ausgewählt_range.HasTable = True Then
            TabellenRand_theme_flex(Farbe)
        End If
        ausgewählt_range = Nothing
    End Sub

    ''' <summary>
    ''' Colours all six border types of each selected cell, including both diagonals. The borders'
    ''' visibility is not changed here, only their colour.
    ''' </summary>
    Sub TabellenRand(ByVal farbe As Color)
        Dim PPT As New Microsoft.Office.Interop.PowerPoint.Application
        Dim zelle
        Dim ausgewählt_range As ShapeRange = PPT.ActiveWindow.Selection.ShapeRange
        For s = 1 To PPT.ActiveWindow.Selection.ShapeRange.Count
            If ausgewählt_range.HasTable = True Then
                For col = 1 To ausgewählt_range.Table.Columns.Count
                    For row = 1 To ausgewählt_range.Table.Rows.Count
                        zelle = PPT.ActiveWindow.Selection.ShapeRange.Table.Cell(row, col)
                        If zelle.Selected Then
                            '' Gleichmässige Struktur 1
                            With zelle
                                .Borders(PpBorderType.ppBorderBottom).ForeColor.RGB = ColorTranslator.ToOle(farbe)
                                .Borders(PpBorderType.ppBorderTop).ForeColor.RGB = ColorTranslator.ToOle(farbe)
                                .Borders(PpBorderType.ppBorderLeft).ForeColor.RGB = ColorTranslator.ToOle(farbe)
                                .Borders(PpBorderType.ppBorderRight).ForeColor.RGB = ColorTranslator.ToOle(farbe)
                                .Borders(PpBorderType.ppBorderDiagonalDown).ForeColor.RGB = ColorTranslator.ToOle(farbe)
                                .Borders(PpBorderType.ppBorderDiagonalUp).ForeColor.RGB = ColorTranslator.ToOle(farbe)
                            End With
                        End If
                    Next
                Next
            End If
        Next
        ausgewählt_range = Nothing
    End Sub

    ''' <summary>
    ''' Sets the same six borders per selected cell to a theme colour index instead of an RGB value.
    ''' Errors raised here go to RandFarbe_theme_flex's On Error Resume Next.
    ''' </summary>
    Sub TabellenRand_theme_flex(ByVal farbe As MsoThemeColorIndex)
        Dim PPT As New Microsoft.Office.Interop.PowerPoint.Application
        Dim zelle
        Dim ausgewählt_range As ShapeRange = PPT.ActiveWindow.Selection.ShapeRange
        For s = 1 To PPT.ActiveWindow.Selection.ShapeRange.Count
            If ausgewählt_range.HasTable = True Then
                For col = 1 To ausgewählt_range.Table.Columns.Count
                    For row = 1 To ausgewählt_range.Table.Rows.Count
                        zelle = PPT.ActiveWindow.Selection.ShapeRange.Table.Cell(row, col)
                        If zelle.Selected Then
                            '' Gleichmässige Struktur 1
                            With zelle
                                .Borders(PpBorderType.ppBorderBottom).ForeColor.ObjectThemeColor = farbe
                                .Borders(PpBorderType.ppBorderTop).ForeColor.ObjectThemeColor = farbe
                                .Borders(PpBorderType.ppBorderLeft).ForeColor.ObjectThemeColor = farbe
                                .Borders(PpBorderType.ppBorderRight).ForeColor.ObjectThemeColor = farbe
                                .Borders(PpBorderType.ppBorderDiagonalDown).ForeColor.ObjectThemeColor = farbe
                                .Borders(PpBorderType.ppBorderDiagonalUp).ForeColor.ObjectThemeColor = farbe
                            End With
                        End If
                    Next
                Next
            End If
        Next
        ausgewählt_range = Nothing
    End Sub
End Class
