' Handles the color buttons of the Farbfenster control, turning clicks into calls on ShapeFarbe,
' TextFarbe, RandFarbe and the theme variants of the first two. The ten pres_shape and ten
' pres_text buttons pick either a theme color index or the BackColor of a matching pres_rand
' swatch, depending on which pres radio button is checked, and pass it through the shared farbe or
' farbe_theme field. The pickColor handlers read a fill, line or font color from the current
' PowerPoint selection into a swatch and save it in My.Settings; clicking that swatch later
' applies the saved color. The handlers that touch the selection directly run under On Error
' Resume Next, so a failing COM call skips ahead instead of raising.
Imports office = Microsoft.Office.Core
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Partial Public Class Farbfenster
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Hides the fill of the current selection, working in three layers: selected table cells, then
    ''' child shapes selected inside a group or SmartArt, then the whole shape range as a fallback.
    ''' </summary>
    Private Sub pres_shape_NO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_shape_NO.Click

        '------------------ErrProof------------------------------------------------
        On Error Resume Next
        '--------------------------------------------------------------------------
        Dim PPT As New PowerPoint.Application
        '------------------------------------------
        Dim oShape As Object

        ' The range is read once and reused inside the loop, so every pass of the outer loop works
        ' on this same range object.
        Dim shprange = PPT.ActiveWindow.Selection.ShapeRange

        For i = 1 To PPT.ActiveWindow.Selection.ShapeRange.Count

            ' HasTable is asked of the whole range, so the cell loop only runs when the range
            ' reports a table.
            If shprange.HasTable = Microsoft.Office.Core.MsoTriState.msoTrue Then

                ' Cells are visited column by column through every row, and only those with
                ' Selected set are changed, so a partial cell selection leaves the other cells'
                ' fills intact.
                For c = 1 To shprange.Table.Columns.Count
                    For r = 1 To shprange.Table.Rows.Count
                        oShape = PPT.ActiveWindow.Selection.ShapeRange.Table.Cell(r, c)
                        If oShape.Selected Then
                            ' A cell's fill is reached through its Shape, because the cell object
                            ' carries no Fill of its own.
                            oShape.Shape.Fill.Visible = False

                        End If
                    Next
                Next
            End If
        Next
        ' Drops the reference to the range before the later steps read the selection again.
        shprange = Nothing

        '-------------------------------------------------------------------------
        PPT.ActiveWindow.Selection.ChildShapeRange.Fill.Visible = Microsoft.Office.Core.MsoTriState.msoFalse

        ' Because On Error Resume Next never clears Err, any error raised earlier in this handler
        ' also leads here, as well as a failure of the ChildShapeRange step when no child shapes
        ' are selected. In that case the fill of the whole selected range is hidden instead.
        If Err.Number <> 0 Then
            PPT.ActiveWindow.Selection.ShapeRange.Fill.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
        End If


    End Sub
    ''' <summary>
    ''' Applies color slot 1 to shape fills. In flex mode it passes the theme index Background1, so
    ''' the fill follows the presentation's theme; in fixed mode it passes the current BackColor of
    ''' swatch pres_rand1. If neither radio button is checked, nothing happens. Slots 2 to 10 follow
    ''' the same pattern with their own index and swatch.
    ''' </summary>
    Private Sub pres_shape1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_shape1.Click
        If pres_rad_flex_colors.Checked = True Then
            farbe_theme = office.MsoThemeColorIndex.msoThemeColorBackground1
            ShapeFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand1.BackColor
            ShapeFarbe(farbe)
        End If
    End Sub
    ''' <summary>
    ''' Slot 2 pairs the theme index Text1 with swatch pres_rand2.
    ''' </summary>
    Private Sub pres_shape2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_shape2.Click
        If pres_rad_flex_colors.Checked = True Then
            farbe_theme = office.MsoThemeColorIndex.msoThemeColorText1
            ShapeFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand2.BackColor
            ShapeFarbe(farbe)
        End If
    End Sub
    ''' <summary>
    ''' Slot 3 pairs Background2 with pres_rand3.
    ''' </summary>
    Private Sub pres_shape3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_shape3.Click
        If pres_rad_flex_colors.Checked = True Then
            farbe_theme = office.MsoThemeColorIndex.msoThemeColorBackground2
            ShapeFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand3.BackColor
            ShapeFarbe(farbe)
        End If
    End Sub
    ''' <summary>
    ''' Slot 4 pairs Text2 with pres_rand4; from slot 5 on, the slots map to Accent1 through Accent6
    ''' in order.
    ''' </summary>
    Private Sub pres_shape4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_shape4.Click
        If pres_rad_flex_colors.Checked = True Then
            farbe_theme = office.MsoThemeColorIndex.msoThemeColorText2
            ShapeFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand4.BackColor
            ShapeFarbe(farbe)
        End If
    End Sub
    Private Sub pres_shape5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_shape5.Click
        If pres_rad_flex_colors.Checked = True Then
            farbe_theme = office.MsoThemeColorIndex.msoThemeColorAccent1
            ShapeFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand5.BackColor
            ShapeFarbe(farbe)
        End If
    End Sub
    ''' <summary>
    ''' Slot 6: Accent2 or pres_rand6.
    ''' </summary>
    Private Sub pres_shape6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_shape6.Click
        If pres_rad_flex_colors.Checked = True Then
            farbe_theme = office.MsoThemeColorIndex.msoThemeColorAccent2
            ShapeFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand6.BackColor
            ShapeFarbe(farbe)
        End If
    End Sub
    Private Sub pres_shape7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_shape7.Click
        If pres_rad_flex_colors.Checked = True Then
            farbe_theme = office.MsoThemeColorIndex.msoThemeColorAccent3
            ShapeFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand7.BackColor
            ShapeFarbe(farbe)
        End If
    End Sub
    ''' <summary>
    ''' Slot 8: Accent4 or pres_rand8.
    ''' </summary>
    Private Sub pres_shape8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_shape8.Click
        If pres_rad_flex_colors.Checked = True Then
            farbe_theme = office.MsoThemeColorIndex.msoThemeColorAccent4
            ShapeFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand8.BackColor
            ShapeFarbe(farbe)
        End If
    End Sub
    Private Sub pres_shape9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_shape9.Click
        If pres_rad_flex_colors.Checked = True Then
            farbe_theme = office.MsoThemeColorIndex.msoThemeColorAccent5
            ShapeFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand9.BackColor
            ShapeFarbe(farbe)
        End If
    End Sub
    ''' <summary>
    ''' Slot 10, the last, pairs Accent6 with pres_rand10.
    ''' </summary>
    Private Sub pres_shape10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_shape10.Click
        If pres_rad_flex_colors.Checked = True Then
            farbe_theme = office.MsoThemeColorIndex.msoThemeColorAccent6
            ShapeFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand10.BackColor
            ShapeFarbe(farbe)
        End If
    End Sub
    ''' <summary>
    ''' Text counterpart of slot 1. It uses the same theme index and swatch as pres_shape1_Click but
    ''' routes the color to TextFarbe or TextFarbe_theme_flex, so the shape and text rows stay
    ''' aligned slot for slot.
    ''' </summary>
    Private Sub pres_text1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_text1.Click
        If pres_rad_flex_colors.Checked = True Then
            farbe_theme = office.MsoThemeColorIndex.msoThemeColorBackground1
            TextFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand1.BackColor
            TextFarbe(farbe)
        End If
    End Sub
    Private Sub pres_text2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_text2.Click
        If pres_rad_flex_colors.Checked = True Then
            farbe_theme = office.MsoThemeColorIndex.msoThemeColorText1
            TextFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand2.BackColor
            TextFarbe(farbe)
        End If
    End Sub
    Private Sub pres_text3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_text3.Click
        If pres_rad_flex_colors.Checked = True Then
            farbe_theme = office.MsoThemeColorIndex.msoThemeColorBackground2
            TextFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand3.BackColor
            TextFarbe(farbe)
        End If
    End Sub
    ''' <summary>
    ''' Text slot 4: Text2 or pres_rand4.
    ''' </summary>
    Private Sub pres_text4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_text4.Click
        If pres_rad_flex_colors.Checked = True Then
            farbe_theme = office.MsoThemeColorIndex.msoThemeColorText2
            TextFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand4.BackColor
            TextFarbe(farbe)
        End If
    End Sub
    Private Sub pres_text5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_text5.Click
        If pres_rad_flex_colors.Checked = True Then
            farbe_theme = office.MsoThemeColorIndex.msoThemeColorAccent1
            TextFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand5.BackColor
            TextFarbe(farbe)
        End If
    End Sub
    Private Sub pres_text6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_text6.Click
        If pres_rad_flex_colors.Checked = True Then
            farbe_theme = office.MsoThemeColorIndex.msoThemeColorAccent2
            TextFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand6.BackColor
            TextFarbe(farbe)
        End If
    End Sub
    ''' <summary>
    ''' Text slot 7: Accent3 or pres_rand7.
    ''' </summary>
    Private Sub pres_text7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_text7.Click
        If pres_rad_flex_colors.Checked = True Then
            farbe_theme = office.MsoThemeColorIndex.msoThemeColorAccent3
            TextFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand7.BackColor
            TextFarbe(farbe)
        End If
    End Sub
    Private Sub pres_text8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_text8.Click
        If pres_rad_flex_colors.Checked = True Then
            farbe_theme = office.MsoThemeColorIndex.msoThemeColorAccent4
            TextFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand8.BackColor
            TextFarbe(farbe)
        End If
    End Sub
    Private Sub pres_text9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_text9.Click
        If pres_rad_flex_colors.Checked = True Then
            farbe_theme = office.MsoThemeColorIndex.msoThemeColorAccent5
            TextFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand9.BackColor
            TextFarbe(farbe)
        End If
    End Sub
    ''' <summary>
    ''' Text slot 10: Accent6 or pres_rand10.
    ''' </summary>
    Private Sub pres_text10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_text10.Click
        If pres_rad_flex_colors.Checked = True Then
            farbe_theme = office.MsoThemeColorIndex.msoThemeColorAccent6
            TextFarbe_theme_flex(farbe_theme)
        ElseIf pres_rad_fix_colors.Checked = True Then
            farbe = pres_rand10.BackColor
            TextFarbe(farbe)
        End If
    End Sub
    ''' <summary>
    ''' The flex option never stays selected and acts as a trigger. When it becomes checked, a
    ''' notice names the selected tab's Name as the scheme to assign. The notice is in German or
    ''' English depending on My.Settings.Sprache, and no notice appears for any other value.
    ''' schema_zuweisen is then called, and the control falls back to fixed colors.
    ''' </summary>
    Private Sub CD_rad_flex_colors_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CD_rad_flex_colors.CheckedChanged
        If CD_rad_flex_colors.Checked = True Then
            If My.Settings.Sprache = "DE" Then MsgBox("Um variable Farben zu nutzen, muss das Farbschema " & TabControl1.SelectedTab.Name & " der Präsentation zugewiesen werden.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "ZalriNo-Toolbar")
            If My.Settings.Sprache = "EN" Then MsgBox("To use variable colors, the color scheme " & TabControl1.SelectedTab.Name & " has to be assigned to the acive presentation.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "ZalriNo-Toolbar")
            schema_zuweisen()
        End If
        ' Unchecking here raises CheckedChanged again; on that nested call Checked is False, so
        ' the notice and schema_zuweisen are skipped and only the reset to fixed runs.
        CD_rad_flex_colors.Checked = False
        CD_rad_fix_colors.Checked = True
    End Sub
    ''' <summary>
    ''' Runs on every change of the check state, in either direction, and always stores True.
    ''' </summary>
    Private Sub CD_rad_fix_colors_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CD_rad_fix_colors.CheckedChanged
        My.Settings.farbfenster_CD_rad_fix_colors = True
    End Sub
    ''' <summary>
    ''' The pres pair keeps its choice in one setting: any change of the flex button stores False,
    ''' and any change of the fixed button stores True.
    ''' </summary>
    Private Sub pres_rad_flex_colors_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_rad_flex_colors.CheckedChanged
        My.Settings.farbfenster_pres_rad_fix_colors = False
    End Sub
    Private Sub pres_rad_fix_colors_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_rad_fix_colors.CheckedChanged
        My.Settings.farbfenster_pres_rad_fix_colors = True
    End Sub

    ''' <summary>
    ''' Reads the fill color of a single selected shape into the first shape swatch. A selection of
    ''' more than one shape is ignored.
    ''' </summary>
    Private Sub pickColor_shape_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickColor_shape.Click
        '------------------ErrProof------------------------------------------------
        On Error Resume Next
        '--------------------------------------------------------------------------

        If PPT.ActiveWindow.Selection.ShapeRange.Count > 1 Then Exit Sub

        ' For a group or SmartArt, the color comes from the child shapes selected inside it rather
        ' than from the outer shape.
        If PPT.ActiveWindow.Selection.ShapeRange.Item(1).Type = office.MsoShapeType.msoGroup Or PPT.ActiveWindow.Selection.ShapeRange.Item(1).Type = office.MsoShapeType.msoSmartArt Then

            ' ColorTranslator.FromOle turns the OLE color integer that PowerPoint returns into a
            ' .NET Color for the swatch.
            colorPicked_shape.BackColor = ColorTranslator.FromOle(PPT.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.RGB)

        ElseIf PPT.ActiveWindow.Selection.ShapeRange.HasTable = Microsoft.Office.Core.MsoTriState.msoTrue Then

            Dim r, c As Integer
            Dim oShape As Object

            ' Every selected cell overwrites the swatch in column-major order, so the last one
            ' visited wins. For example, with cells (1,1) and (2,3) selected, column 3 is visited
            ' last and the swatch shows the fill of (2,3).
            For c = 1 To PPT.ActiveWindow.Selection.ShapeRange.Table.Columns.Count
                For r = 1 To PPT.ActiveWindow.Selection.ShapeRange.Table.Rows.Count
                    oShape = PPT.ActiveWindow.Selection.ShapeRange.Table.Cell(r, c)
                    If oShape.selected Then
                        colorPicked_shape.BackColor = ColorTranslator.FromOle(oShape.Shape.Fill.ForeColor.RGB)

                    End If
                Next
            Next

        Else : colorPicked_shape.BackColor = ColorTranslator.FromOle(PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.RGB)

        End If

        ' The swatch color is saved even when a read above failed, in which case the swatch's
        ' previous color is saved again.
        My.Settings.colorPicked_shape = colorPicked_shape.BackColor

    End Sub
    ''' <summary>
    ''' Applies whatever color the first shape swatch currently shows to the selection's fill
    ''' through ShapeFarbe, independent of the flex or fixed radio buttons.
    ''' </summary>
    Private Sub colorPicked_shape_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles colorPicked_shape.Click

        farbe = colorPicked_shape.BackColor
        ShapeFarbe(farbe)

    End Sub
    ''' <summary>
    ''' Same reading as pickColor_shape_Click but into the second shape swatch and its own setting,
    ''' giving two independent fill slots.
    ''' </summary>
    Private Sub pickColor2_shape_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickColor2_shape.Click
        '------------------ErrProof------------------------------------------------
        On Error Resume Next
        '--------------------------------------------------------------------------

        If PPT.ActiveWindow.Selection.ShapeRange.Count > 1 Then Exit Sub

        If PPT.ActiveWindow.Selection.ShapeRange.Item(1).Type = office.MsoShapeType.msoGroup Or PPT.ActiveWindow.Selection.ShapeRange.Item(1).Type = office.MsoShapeType.msoSmartArt Then

            colorPicked2_shape.BackColor = ColorTranslator.FromOle(PPT.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.RGB)

        ElseIf PPT.ActiveWindow.Selection.ShapeRange.HasTable = Microsoft.Office.Core.MsoTriState.msoTrue Then

            Dim r, c As Integer
            Dim oShape As Object

            For c = 1 To PPT.ActiveWindow.Selection.ShapeRange.Table.Columns.Count
                For r = 1 To PPT.ActiveWindow.Selection.ShapeRange.Table.Rows.Count
                    oShape = PPT.ActiveWindow.Selection.ShapeRange.Table.Cell(r, c)
                    If oShape.selected Then
                        colorPicked2_shape.BackColor = ColorTranslator.FromOle(oShape.Shape.Fill.ForeColor.RGB)

                    End If
                Next
            Next
        Else : colorPicked2_shape.BackColor = ColorTranslator.FromOle(PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.RGB)
        End If

        ' Kept separate from colorPicked_shape in the settings, so the two slots do not overwrite
        ' each other.
        My.Settings.colorPicked2_shape = colorPicked2_shape.BackColor


    End Sub
    ''' <summary>
    ''' Applies the second shape swatch through ShapeFarbe.
    ''' </summary>
    Private Sub colorPicked2_shape_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles colorPicked2_shape.Click

        farbe = colorPicked2_shape.BackColor
        ShapeFarbe(farbe)

    End Sub
    ''' <summary>
    ''' Reads an outline color into the first border swatch, following the same single-selection,
    ''' group, table and plain-shape cases as the fill picker, but from Line instead of Fill.
    ''' </summary>
    Private Sub pickColor_rand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickColor_rand.Click
        '------------------ErrProof------------------------------------------------
        On Error Resume Next
        '--------------------------------------------------------------------------
        If PPT.ActiveWindow.Selection.ShapeRange.Count > 1 Then Exit Sub

        If PPT.ActiveWindow.Selection.ShapeRange.Item(1).Type = office.MsoShapeType.msoGroup Or PPT.ActiveWindow.Selection.ShapeRange.Item(1).Type = office.MsoShapeType.msoSmartArt Then

            colorPicked_rand.BackColor = ColorTranslator.FromOle(PPT.ActiveWindow.Selection.ChildShapeRange.Line.ForeColor.RGB)

        ElseIf PPT.ActiveWindow.Selection.ShapeRange.HasTable = Microsoft.Office.Core.MsoTriState.msoTrue Then

            Dim r, c As Integer
            Dim oShape As Object

            For c = 1 To PPT.ActiveWindow.Selection.ShapeRange.Table.Columns.Count
                For r = 1 To PPT.ActiveWindow.Selection.ShapeRange.Table.Rows.Count
                    oShape = PPT.ActiveWindow.Selection.ShapeRange.Table.Cell(r, c)
                    If oShape.selected Then
                        With oShape
                            ' A table cell has no single line color, so a cell counts only when
                            ' its bottom and top borders share one color. For example, a cell with
                            ' a red bottom border and a black top border is skipped, and the
                            ' swatch keeps its earlier color.
                            If .Borders(Microsoft.Office.Interop.PowerPoint.PpBorderType.ppBorderBottom).ForeColor.RGB = .Borders(Microsoft.Office.Interop.PowerPoint.PpBorderType.ppBorderTop).ForeColor.RGB Then
                                colorPicked_rand.BackColor = ColorTranslator.FromOle(.Borders(Microsoft.Office.Interop.PowerPoint.PpBorderType.ppBorderBottom).ForeColor.RGB)
                            End If
                        End With
                    End If
                Next
            Next

        Else : colorPicked_rand.BackColor = ColorTranslator.FromOle(PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.RGB)

        End If


        ' Saved under the first border slot.
        My.Settings.colorPicked_rand = colorPicked_rand.BackColor

    End Sub
    ''' <summary>
    ''' Applies the first border swatch to outlines through RandFarbe.
    ''' </summary>
    Private Sub colorPicked_rand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles colorPicked_rand.Click

        farbe = colorPicked_rand.BackColor
        RandFarbe(farbe)

    End Sub
    ''' <summary>
    ''' Second border slot; the logic matches pickColor_rand_Click but writes to colorPicked2_rand
    ''' and its setting.
    ''' </summary>
    Private Sub pickColor2_rand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickColor2_rand.Click
        '------------------ErrProof------------------------------------------------
        On Error Resume Next
        '--------------------------------------------------------------------------
        If PPT.ActiveWindow.Selection.ShapeRange.Count > 1 Then Exit Sub

        If PPT.ActiveWindow.Selection.ShapeRange.Item(1).Type = office.MsoShapeType.msoGroup Or PPT.ActiveWindow.Selection.ShapeRange.Item(1).Type = office.MsoShapeType.msoSmartArt Then

            colorPicked2_rand.BackColor = ColorTranslator.FromOle(PPT.ActiveWindow.Selection.ChildShapeRange.Line.ForeColor.RGB)

        ElseIf PPT.ActiveWindow.Selection.ShapeRange.HasTable = Microsoft.Office.Core.MsoTriState.msoTrue Then

            Dim r, c As Integer
            Dim oShape As Object

            For c = 1 To PPT.ActiveWindow.Selection.ShapeRange.Table.Columns.Count
                For r = 1 To PPT.ActiveWindow.Selection.ShapeRange.Table.Rows.Count
                    oShape = PPT.ActiveWindow.Selection.ShapeRange.Table.Cell(r, c)
                    If oShape.selected Then
                        With oShape
                            ' Same rule as the first border picker: only the bottom border's color
                            ' is taken, and only when it matches the top border's color.
                            If .Borders(Microsoft.Office.Interop.PowerPoint.PpBorderType.ppBorderBottom).ForeColor.RGB = .Borders(Microsoft.Office.Interop.PowerPoint.PpBorderType.ppBorderTop).ForeColor.RGB Then
                                colorPicked2_rand.BackColor = ColorTranslator.FromOle(.Borders(Microsoft.Office.Interop.PowerPoint.PpBorderType.ppBorderBottom).ForeColor.RGB)

                            End If
                        End With
                    End If
                Next
            Next

        Else : colorPicked2_rand.BackColor = ColorTranslator.FromOle(PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.RGB)
        End If

        ' Saved under the second border slot.
        My.Settings.colorPicked2_rand = colorPicked2_rand.BackColor


    End Sub
    ''' <summary>
    ''' Applies the second border swatch through RandFarbe.
    ''' </summary>
    Private Sub colorPicked2_rand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles colorPicked2_rand.Click

        farbe = colorPicked2_rand.BackColor
        RandFarbe(farbe)

    End Sub
    ''' <summary>
    ''' Reads the font color of the selection's text range into the text swatch, with the same
    ''' single-selection, group, table and plain-shape cases as the fill picker.
    ''' </summary>
    Private Sub pickColor_text_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pickColor_text.Click
        '------------------ErrProof------------------------------------------------
        On Error Resume Next
        '--------------------------------------------------------------------------
        If PPT.ActiveWindow.Selection.ShapeRange.Count > 1 Then Exit Sub

        If PPT.ActiveWindow.Selection.ShapeRange.Item(1).Type = office.MsoShapeType.msoGroup Or PPT.ActiveWindow.Selection.ShapeRange.Item(1).Type = office.MsoShapeType.msoSmartArt Then

            colorPicked_text.BackColor = ColorTranslator.FromOle(PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Color.RGB)

        ElseIf PPT.ActiveWindow.Selection.ShapeRange.HasTable = Microsoft.Office.Core.MsoTriState.msoTrue Then

            Dim r, c As Integer
            Dim oShape As Object

            For c = 1 To PPT.ActiveWindow.Selection.ShapeRange.Table.Columns.Count
                For r = 1 To PPT.ActiveWindow.Selection.ShapeRange.Table.Rows.Count
                    oShape = PPT.ActiveWindow.Selection.ShapeRange.Table.Cell(r, c)
                    If oShape.selected Then
                        ' In a table, the font color is read from the text frame of the cell's
                        ' Shape; as with fills, the last selected cell in column-major order wins.
                        colorPicked_text.BackColor = ColorTranslator.FromOle(oShape.Shape.TextFrame.TextRange.Font.Color.RGB)

                    End If
                Next
            Next
        Else : colorPicked_text.BackColor = ColorTranslator.FromOle(PPT.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Font.Color.RGB)
        End If


        ' Only one text swatch exists, so this setting is the single saved text color.
        My.Settings.colorPicked_text = colorPicked_text.BackColor


    End Sub
    ''' <summary>
    ''' Applies the text swatch to the selection's font color through TextFarbe.
    ''' </summary>
    Private Sub colorPicked_text_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles colorPicked_text.Click

        farbe = colorPicked_text.BackColor
        TextFarbe(farbe)

    End Sub



End Class
