' Swaps theme colours in the current PowerPoint selection according to the new colours chosen for
' ten theme slots, which are held as the farbeN_neu names and farbwahlN values alongside PPT and
' laufindex. shapefarbe first runs the line and text colour passes, then compares the selected
' fill with the slots in a fixed order and replaces the first match. gruppenfarbe walks the items
' of the group at laufindex, selecting each in turn so that the selection-based methods act on
' that single item. It then sends lines and connectors to linienfarbe and fillable shapes to
' shapefarbe.
Imports System
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.Office.Core

Partial Public Class FarbSwitch
    Inherits System.Windows.Forms.Form


#Region "Farben austauschen"


    ''' <summary>
    ''' Nach Form, Text, Linie kann neue Farbe ausgewählt werden
    ''' </summary>
    Public Sub shapefarbe()

        ' Line and text colours are changed before the fill, so they are applied even when a fill
        ' slot below matches and leaves early with Exit Sub.
        linienfarbe()
        ' Whether the fill branch below uses ShapeRange or ChildShapeRange depends on whether
        ' Shapes(laufindex) on the slide is a group, not on the type of the selected item itself.
        textfarbe()

        ''''''' für Formen '''''''

        If PPT.ActiveWindow.Selection.SlideRange.Shapes(laufindex).Type <> Microsoft.Office.Core.MsoShapeType.msoGroup Then

            ' A slot is skipped when its new-colour string is empty or still equals the slot's own
            ' name, meaning no change was chosen for it; Text / Hintergrund - Hell 1 corresponds
            ' to Background1.
            If farbe1_neu <> "Text / Hintergrund - Hell 1" And farbe1_neu <> "" Then
                ' The fill is read from the current selection, so the caller must have selected
                ' the shape to be changed before calling.
                If PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorBackground1 Then
                    PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.ObjectThemeColor = farbwahl1
                    ' Leaving after the first swap keeps a later slot from matching the new
                    ' colour: if Hell 1 were set to Akzent 1 and Akzent 1 to Akzent 2, the shape
                    ' would otherwise go from Background1 to Accent1 and then on to Accent2.
                    Exit Sub
                End If
            End If
            ' Dunkel 1 corresponds to Text1; the slots are tested in the order Background1, Text1,
            ' Background2, Text2, Accent1 to Accent6.
            If farbe2_neu <> "Text / Hintergrund - Dunkel 1" And farbe2_neu <> "" Then
                If PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorText1 Then
                    PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.ObjectThemeColor = farbwahl2
                    Exit Sub
                End If
            End If
            ' Hell 2 corresponds to Background2 and is replaced with farbwahl3.
            If farbe3_neu <> "Text / Hintergrund - Hell 2" And farbe3_neu <> "" Then
                If PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorBackground2 Then
                    PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.ObjectThemeColor = farbwahl3
                    Exit Sub
                End If
            End If
            ' Dunkel 2 corresponds to Text2 and is replaced with farbwahl4.
            If farbe4_neu <> "Text / Hintergrund - Dunkel 2" And farbe4_neu <> "" Then
                If PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorText2 Then
                    PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.ObjectThemeColor = farbwahl4
                    Exit Sub
                End If
            End If
            ' Akzent 1 to Akzent 6 map to Accent1 to Accent6 and to farbwahl5 to farbwahl10, in
            ' that order.
            If farbe5_neu <> "Akzent 1" And farbe5_neu <> "" Then
                If PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorAccent1 Then
                    PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.ObjectThemeColor = farbwahl5
                    Exit Sub
                End If
            End If


            If farbe6_neu <> "Akzent 2" And farbe6_neu <> "" Then
                If PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorAccent2 Then
                    PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.ObjectThemeColor = farbwahl6
                    Exit Sub
                End If
            End If


            If farbe7_neu <> "Akzent 3" And farbe7_neu <> "" Then
                If PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorAccent3 Then
                    PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.ObjectThemeColor = farbwahl7
                    Exit Sub
                End If
            End If


            If farbe8_neu <> "Akzent 4" And farbe8_neu <> "" Then
                If PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorAccent4 Then
                    PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.ObjectThemeColor = farbwahl8
                    Exit Sub
                End If
            End If


            If farbe9_neu <> "Akzent 5" And farbe9_neu <> "" Then
                If PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorAccent5 Then
                    PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.ObjectThemeColor = farbwahl9
                    Exit Sub
                End If
            End If


            If farbe10_neu <> "Akzent 6" And farbe10_neu <> "" Then
                If PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorAccent6 Then
                    PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.ObjectThemeColor = farbwahl10
                    Exit Sub
                End If
            End If

        Else

            ''''''' für Gruppierte Formen '''''''
            If farbe1_neu <> "Text / Hintergrund - Hell 1" And farbe1_neu <> "" Then
                ' This branch runs when Shapes(laufindex) is a group, which is the case when
                ' gruppenfarbe has selected one item inside it, so the fill read and written here
                ' belongs to that child rather than to the whole group. The same first-match rule
                ' and slot order as above apply.
                If PPT.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorBackground1 Then
                    PPT.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.ObjectThemeColor = farbwahl1
                    Exit Sub
                End If
            End If
            If farbe2_neu <> "Text / Hintergrund - Dunkel 1" And farbe2_neu <> "" Then
                If PPT.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorText1 Then
                    PPT.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.ObjectThemeColor = farbwahl2
                    Exit Sub
                End If
            End If
            If farbe3_neu <> "Text / Hintergrund - Hell 2" And farbe3_neu <> "" Then
                If PPT.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorBackground2 Then
                    PPT.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.ObjectThemeColor = farbwahl3
                    Exit Sub
                End If
            End If
            If farbe4_neu <> "Text / Hintergrund - Dunkel 2" And farbe4_neu <> "" Then
                If PPT.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorText2 Then
                    PPT.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.ObjectThemeColor = farbwahl4
                    Exit Sub
                End If
            End If
            If farbe5_neu <> "Akzent 1" And farbe5_neu <> "" Then
                If PPT.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorAccent1 Then
                    PPT.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.ObjectThemeColor = farbwahl5
                    Exit Sub
                End If
            End If
            If farbe6_neu <> "Akzent 2" And farbe6_neu <> "" Then
                If PPT.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorAccent2 Then
                    PPT.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.ObjectThemeColor = farbwahl6
                    Exit Sub
                End If
            End If
            If farbe7_neu <> "Akzent 3" And farbe7_neu <> "" Then
                If PPT.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorAccent3 Then
                    PPT.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.ObjectThemeColor = farbwahl7
                    Exit Sub
                End If
            End If
            If farbe8_neu <> "Akzent 4" And farbe8_neu <> "" Then
                If PPT.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorAccent4 Then
                    PPT.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.ObjectThemeColor = farbwahl8
                    Exit Sub
                End If
            End If
            If farbe9_neu <> "Akzent 5" And farbe9_neu <> "" Then
                If PPT.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorAccent5 Then
                    PPT.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.ObjectThemeColor = farbwahl9
                    Exit Sub
                End If
            End If
            ' The last slot has no Exit Sub because the method ends after it anyway.
            If farbe10_neu <> "Akzent 6" And farbe10_neu <> "" Then
                If PPT.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorAccent6 Then
                    PPT.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.ObjectThemeColor = farbwahl10
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Nach Formen in Gruppen suchen und untersuchen welche Farbe sie haben, welcher Form sie angehören und die entsprechend den Einstellungen ändern
    ''' </summary>
    Public Sub gruppenfarbe()

        ' GroupItems is indexed from 1, so the counter runs from 1 up to Count inclusive; a group
        ' with three items is visited as 1, 2, 3.
        Dim Zahler As Integer
        For Zahler = 1 To PPT.ActiveWindow.Selection.SlideRange.Shapes(laufindex).GroupItems.Count

            ' Selecting the item makes it the Selection that linienfarbe, textfarbe and shapefarbe
            ' read and write. Without this step, those methods would act on whatever was selected
            ' before.
            PPT.ActiveWindow.Selection.SlideRange.Shapes(laufindex).GroupItems(Zahler).Select(MsoTriState.msoTrue)

            ' Lines and connectors only get the line colour pass. An item that is an AutoShape but
            ' also a connector is handled here alone, because the next test excludes connectors.
            If PPT.ActiveWindow.Selection.SlideRange.Shapes(laufindex).GroupItems(Zahler).Type = MsoShapeType.msoLine Or PPT.ActiveWindow.Selection.SlideRange.Shapes(laufindex).GroupItems(Zahler).Connector = MsoTriState.msoTrue Then
                Call linienfarbe()
            End If

            ' Non-connector AutoShapes, freeforms, text boxes and placeholders go through
            ' shapefarbe. Items of any other type, such as pictures, are left unchanged.
            If (PPT.ActiveWindow.Selection.SlideRange.Shapes(laufindex).GroupItems(Zahler).Type = MsoShapeType.msoAutoShape And Not PPT.ActiveWindow.Selection.SlideRange.Shapes(laufindex).GroupItems(Zahler).Connector = MsoTriState.msoTrue) Or PPT.ActiveWindow.Selection.SlideRange.Shapes(laufindex).GroupItems(Zahler).Type = MsoShapeType.msoFreeform Or PPT.ActiveWindow.Selection.SlideRange.Shapes(laufindex).GroupItems(Zahler).Type = MsoShapeType.msoTextBox Or PPT.ActiveWindow.Selection.SlideRange.Shapes(laufindex).GroupItems(Zahler).Type = MsoShapeType.msoPlaceholder Then
                ' shapefarbe also calls linienfarbe and textfarbe itself, so a fillable item gets
                ' all three passes. Because Shapes(laufindex) is the group, it takes the
                ' ChildShapeRange branch for the fill.
                Call shapefarbe()
            End If

        Next Zahler

    End Sub

#End Region


End Class
