' Recolours the shape selected in the active PowerPoint window by theme colour slot, either as a
' chart or as a grouped SmartArt shape. A slot N counts as changed only when farbeN_neu is
' non-empty and differs from that slot's default label, such as "Akzent 1" for slot 5. The new
' theme colour for that slot is then read from farbwahlN. diagrammfarbe acts on the chart of the
' first selected shape. smartArtFarbe walks that shape's group items and passes each index to
' SmartArtLinien, and for items that are not lines or connectors also to SmartArtText and its own
' fill chain. All three read the farbe and farbwahl fields and the PPT field, so these must be set
' before any call.
Imports System.Runtime.InteropServices.Marshal
Imports Word = Microsoft.Office.Interop.Word
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Outlook

Partial Public Class FarbSwitch
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Every step reaches the chart through the first shape of the current selection, so the
    ''' selection must not be empty and that shape must hold a chart.
    ''' </summary>
    Public Sub diagrammfarbe()

        If farbe1_neu <> "Text / Hintergrund - Hell 1" And farbe1_neu <> "" Then
        End If
        If farbe2_neu <> "Text / Hintergrund - Dunkel 1" And farbe2_neu <> "" Then
        End If
        If farbe3_neu <> "Text / Hintergrund - Hell 2" And farbe3_neu <> "" Then
        End If
        If farbe4_neu <> "Text / Hintergrund - Dunkel 2" And farbe4_neu <> "" Then
        End If
        ' The Akzent 1 choice is tested here. The chart area, legend, walls and side wall take
        ' farbwahl6 to farbwahl9 only when those slots were chosen.
        If farbe5_neu <> "Akzent 1" And farbe5_neu <> "" Then
            ' The loop runs once per series, and the wall, chart area and legend colours inside it
            ' are written again on every pass with the same values. With zero series the body
            ' never runs, so even the back wall keeps its colour. Example: three series give three
            ' passes, and each pass recolours the walls and then only the points of series y.
            For y = 1 To PPT.ActiveWindow.Selection.ShapeRange(1).Chart.SeriesCollection().count Step 1
                ' In this branch the back wall fill and outline always take farbwahl5, whatever
                ' colour they had before.
                PPT.ActiveWindow.Selection.ShapeRange(1).Chart.BackWall.Format.Fill.ForeColor.ObjectThemeColor = farbwahl5
                PPT.ActiveWindow.Selection.ShapeRange(1).Chart.BackWall.Format.Line.ForeColor.ObjectThemeColor = farbwahl5
                If farbe6_neu <> "Akzent 2" And farbe6_neu <> "" Then
                    PPT.ActiveWindow.Selection.ShapeRange(1).Chart.ChartArea.Format.Fill.ForeColor.ObjectThemeColor = farbwahl6
                    PPT.ActiveWindow.Selection.ShapeRange(1).Chart.ChartArea.Format.Line.ForeColor.ObjectThemeColor = farbwahl6
                End If
                If farbe7_neu <> "Akzent 3" And farbe7_neu <> "" Then
                    PPT.ActiveWindow.Selection.ShapeRange(1).Chart.Legend.Format.Fill.ForeColor.ObjectThemeColor = farbwahl7
                    PPT.ActiveWindow.Selection.ShapeRange(1).Chart.Legend.Format.Line.ForeColor.ObjectThemeColor = farbwahl7
                End If
                If farbe8_neu <> "Akzent 4" And farbe8_neu <> "" Then
                    PPT.ActiveWindow.Selection.ShapeRange(1).Chart.Walls.Format.Fill.ForeColor.ObjectThemeColor = farbwahl8
                    PPT.ActiveWindow.Selection.ShapeRange(1).Chart.Walls.Format.Line.ForeColor.ObjectThemeColor = farbwahl8
                End If
                If farbe9_neu <> "Akzent 5" And farbe9_neu <> "" Then
                    PPT.ActiveWindow.Selection.ShapeRange(1).Chart.SideWall.Format.Fill.ForeColor.ObjectThemeColor = farbwahl9
                    PPT.ActiveWindow.Selection.ShapeRange(1).Chart.SideWall.Format.Line.ForeColor.ObjectThemeColor = farbwahl9
                End If

                ' Zeichne ein Objekt, damit Powerpoint die Schichtenvariable updated.
                PPT.ActiveWindow.Selection.ShapeRange(1).Chart.Shapes.AddLine(22, 22, 33, 33).Delete()

                ' The line added above is removed again at once, so the chart gains no lines.
                Dim series = PPT.ActiveWindow.Selection.ShapeRange(1).Chart.SeriesCollection(y)
                ' Every point of the series gets farbwahl5 without its old colour being checked,
                ' unlike the SmartArt code, which replaces a colour only where it matches the
                ' slot's old theme colour. A series with no points skips this loop.
                For z = 1 To series.points.count
                    series.Points(z).Format.Fill.ForeColor.ObjectThemeColor = farbwahl5
                Next
                ' Drops the local reference to the series object before the next series is
                ' fetched.
                series = Nothing
            Next
        End If
        If farbe6_neu <> "Akzent 2" And farbe6_neu <> "" Then
        End If
        If farbe7_neu <> "Akzent 3" And farbe7_neu <> "" Then
        End If
        If farbe8_neu <> "Akzent 4" And farbe8_neu <> "" Then
        End If
        If farbe9_neu <> "Akzent 5" And farbe9_neu <> "" Then
        End If
        If farbe10_neu <> "Akzent 6" And farbe10_neu <> "" Then
        End If
    End Sub

    ''' <summary>
    ''' Loops over the group items of the first selected shape by 1-based index and passes that
    ''' index, not the item, to the helpers, so they must read from the same selection.
    ''' </summary>
    Public Sub smartArtFarbe()

        For x As Integer = 1 To PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems.Count
            ' Or, not OrElse, so both Type and Connector are read for each item. Lines and
            ' connectors get only their outline recoloured; their text and fill are left alone.
            If PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Type = MsoShapeType.msoLine Or PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Connector = MsoTriState.msoTrue Then
                SmartArtLinien(x)
            Else
                SmartArtLinien(x)
                ' SmartArtText receives the same index, after the outline has been handled and
                ' before the fill.
                SmartArtText(x)
                ' This is an ElseIf chain, so each fill is replaced at most once, as lines are in
                ' SmartArtLinien. In the example there, a Hell 1 fill stays at Akzent 1. AndAlso means the
                ' fill colour is read only after a new colour was chosen for that slot.
                If farbe1_neu <> "Text / Hintergrund - Hell 1" And farbe1_neu <> "" AndAlso PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Fill.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorBackground1 Then
                    ' This branch is reached when slot 1 was changed and the fill is Background1.
                    ' Example: if farbe5_neu is "Akzent 3" and a fill is Accent1, the chain falls
                    ' through to the Accent1 branch and writes farbwahl5. If a fill is Accent2
                    ' while farbe6_neu is still "Akzent 2", no branch matches and the fill stays
                    ' as it is.
                    PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Fill.ForeColor.ObjectThemeColor = farbwahl1
                ElseIf farbe2_neu <> "Text / Hintergrund - Dunkel 1" And farbe2_neu <> "" AndAlso PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Fill.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorText1 Then
                    PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Fill.ForeColor.ObjectThemeColor = farbwahl2
                ElseIf farbe3_neu <> "Text / Hintergrund - Hell 2" And farbe3_neu <> "" AndAlso PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Fill.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorBackground2 Then
                    PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Fill.ForeColor.ObjectThemeColor = farbwahl3
                ElseIf farbe4_neu <> "Text / Hintergrund - Dunkel 2" And farbe4_neu <> "" AndAlso PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Fill.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorText2 Then
                    PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Fill.ForeColor.ObjectThemeColor = farbwahl4
                ElseIf farbe5_neu <> "Akzent 1" And farbe5_neu <> "" AndAlso PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Fill.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent1 Then
                    PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Fill.ForeColor.ObjectThemeColor = farbwahl5
                ElseIf farbe6_neu <> "Akzent 2" And farbe6_neu <> "" AndAlso PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Fill.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent2 Then
                    PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Fill.ForeColor.ObjectThemeColor = farbwahl6
                ElseIf farbe7_neu <> "Akzent 3" And farbe7_neu <> "" AndAlso PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Fill.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent3 Then
                    PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Fill.ForeColor.ObjectThemeColor = farbwahl7
                ElseIf farbe8_neu <> "Akzent 4" And farbe8_neu <> "" AndAlso PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Fill.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent4 Then
                    PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Fill.ForeColor.ObjectThemeColor = farbwahl8
                ElseIf farbe9_neu <> "Akzent 5" And farbe9_neu <> "" AndAlso PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Fill.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent5 Then
                    PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Fill.ForeColor.ObjectThemeColor = farbwahl9
                ElseIf farbe10_neu <> "Akzent 6" And farbe10_neu <> "" AndAlso PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Fill.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent6 Then
                    ' A fill whose theme colour matches none of the changed slots is left
                    ' unchanged.
                    PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Fill.ForeColor.ObjectThemeColor = farbwahl10
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' x is the 1-based group item index from smartArtFarbe. Because it has no declared type, it is
    ''' passed as an Object. Only the outline colour is read and written here.
    ''' </summary>
    Sub SmartArtLinien(ByVal x)
        ' Every check compares the colour the line had on entry, so a colour just written does not
        ' match a later check. If Hell 1 is switched to Akzent 1 and Akzent 1 to Akzent 2, a line that
        ' was Hell 1 ends up as Akzent 1.
        Dim altFarbe = PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Line.ForeColor.ObjectThemeColor
        ' Hell 1 maps to Background1, Dunkel 1 to Text1, Hell 2 to Background2 and Dunkel 2 to
        ' Text2, and Akzent 1 to 6 map to Accent1 to Accent6. The fill chain in smartArtFarbe uses
        ' the same pairing.
        If farbe1_neu <> "Text / Hintergrund - Hell 1" And farbe1_neu <> "" Then
            If altFarbe = MsoThemeColorIndex.msoThemeColorBackground1 Then
                PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Line.ForeColor.ObjectThemeColor = farbwahl1
            End If
        End If
        If farbe2_neu <> "Text / Hintergrund - Dunkel 1" And farbe2_neu <> "" Then
            If altFarbe = MsoThemeColorIndex.msoThemeColorText1 Then
                PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Line.ForeColor.ObjectThemeColor = farbwahl2
            End If
        End If
        If farbe3_neu <> "Text / Hintergrund - Hell 2" And farbe3_neu <> "" Then
            If altFarbe = MsoThemeColorIndex.msoThemeColorBackground2 Then
                PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Line.ForeColor.ObjectThemeColor = farbwahl3
            End If
        End If
        If farbe4_neu <> "Text / Hintergrund - Dunkel 2" And farbe4_neu <> "" Then
            If altFarbe = MsoThemeColorIndex.msoThemeColorText2 Then
                PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Line.ForeColor.ObjectThemeColor = farbwahl4
            End If
        End If
        If farbe5_neu <> "Akzent 1" And farbe5_neu <> "" Then
            If altFarbe = MsoThemeColorIndex.msoThemeColorAccent1 Then
                PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Line.ForeColor.ObjectThemeColor = farbwahl5
            End If
        End If
        If farbe6_neu <> "Akzent 2" And farbe6_neu <> "" Then
            If altFarbe = MsoThemeColorIndex.msoThemeColorAccent2 Then
                PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Line.ForeColor.ObjectThemeColor = farbwahl6
            End If
        End If
        If farbe7_neu <> "Akzent 3" And farbe7_neu <> "" Then
            If altFarbe = MsoThemeColorIndex.msoThemeColorAccent3 Then
                PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Line.ForeColor.ObjectThemeColor = farbwahl7
            End If
        End If
        If farbe8_neu <> "Akzent 4" And farbe8_neu <> "" Then
            If altFarbe = MsoThemeColorIndex.msoThemeColorAccent4 Then
                PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Line.ForeColor.ObjectThemeColor = farbwahl8
            End If
        End If
        If farbe9_neu <> "Akzent 5" And farbe9_neu <> "" Then
            If altFarbe = MsoThemeColorIndex.msoThemeColorAccent5 Then
                PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Line.ForeColor.ObjectThemeColor = farbwahl9
            End If
        End If
        ' altFarbe holds a single value and each check compares it with a different constant, so
        ' at most one of these ten blocks can match, and their order does not change the result.
        If farbe10_neu <> "Akzent 6" And farbe10_neu <> "" Then
            If altFarbe = MsoThemeColorIndex.msoThemeColorAccent6 Then
                PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).Line.ForeColor.ObjectThemeColor = farbwahl10
            End If
        End If
    End Sub

End Class
