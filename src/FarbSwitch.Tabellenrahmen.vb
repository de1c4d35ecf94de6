' Recolours the border lines of one cell in the table selected in the active PowerPoint window by
' swapping theme colours. For each border it handles, the code compares the border's theme colour
' with ten theme slots in a fixed order, from background 1 and text 1 through accent 6. The first
' slot that matches is replaced by the colour held in the matching farbwahl field. A slot takes
' part only while its farbe…_neu field is non-empty and differs from the slot's own display name,
' so a slot left unchanged is skipped.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports System.Windows.Forms
Imports Microsoft.Office.Interop.Excel
Imports Formatvorlagen_Pool

Partial Public Class FarbSwitch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' i is the column and j the row, both 1-based, as the call Cell(j, i) shows. The current
    ''' selection must be a shape range holding a table.
    ''' </summary>
    Sub tabRahmenFarbe(i, j)
        'Nur ergänzt workaround für Edgeborder

        Dim Zelle As Object
        ' The cell is fetched once and reused by all ten slot checks in every pass.
        Zelle = PPT.ActiveWindow.Selection.ShapeRange.Table.Cell(j, i)

        Dim border As Integer
        border = 1
        Dim rahmen As Integer
        rahmen = 1
        ' The six passes map to PowerPoint border indices. Passes 1, 5 and 6 use 1 (top), pass 2
        ' uses 2 (left), pass 3 uses 3 (bottom) and pass 4 uses 4 (right). Bottom and right are
        ' taken only on the last row or last column, so an inner line is reached through the top
        ' or left border of the neighbouring cell.
        For rahmen = 1 To 6 '(Zelf GANZ links/oben/unten/rechts/horizonatle/vertikale Linien, Farben splitten zu kompliziert?!

            If rahmen = 1 Then '(Dh. Alle Fälle kontrollieren, die nicht links/rechts/oben/unten/horizont-linien/vertikale Linie sind) 
                border = 1
            End If
            If rahmen = 2 Then
                border = 2
            End If


            ' Example: in a table with 3 rows, j = 3 gives border 3, while j = 1 gives 0 and the
            ' pass is skipped at the border test below.
            If rahmen = 3 And j = PPT.ActiveWindow.Selection.ShapeRange.Table.Rows.Count Then
                border = 3
            ElseIf rahmen = 3 And j <> PPT.ActiveWindow.Selection.ShapeRange.Table.Rows.Count Then
                border = 0
            End If
            ' Same rule for the right edge: only cells in the last column get border 4, and every
            ' other cell gets 0.
            If rahmen = 4 And i = PPT.ActiveWindow.Selection.ShapeRange.Table.Columns.Count Then
                border = 4
            ElseIf rahmen = 4 And i <> PPT.ActiveWindow.Selection.ShapeRange.Table.Columns.Count Then
                border = 0
            End If

            ' Passes 5 and 6 revisit the top border, so a colour written in pass 1 is checked
            ' against the slots once more.
            If rahmen = 5 Then
                border = 1
            End If
            If rahmen = 6 Then
                border = 1
            End If

            ' A border value of 0 marks an inner bottom or right edge, and nothing is read or
            ' written for it.
            If border <> 0 Then
                Dim ColorTextHintergrundHell1Zelle

                ' Each block tests the border against the slot's original theme colour. On a match
                ' it writes the replacement and jumps to the label. As a result, at most one slot
                ' is applied per pass, and a colour just written is not remapped by a later slot
                ' in the same pass.
                If farbe1_neu <> "Text / Hintergrund - Hell 1" And farbe1_neu <> "" Then
                    ColorTextHintergrundHell1Zelle = Zelle

                    If ColorTextHintergrundHell1Zelle.Borders(border).ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorBackground1 Then


                        ColorTextHintergrundHell1Zelle.Borders(border).ForeColor.ObjectThemeColor = farbwahl1
                        GoTo MarkierterBereich
                    End If
                    ColorTextHintergrundHell1Zelle = Nothing
                End If

                If farbe2_neu <> "Text / Hintergrund - Dunkel 1" And farbe2_neu <> "" Then
                    Dim ColorTextHintergrunddunkel1Zelle
                    ColorTextHintergrunddunkel1Zelle = Zelle
                    If ColorTextHintergrunddunkel1Zelle.Borders(border).ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorText1 Then


                        ColorTextHintergrunddunkel1Zelle.Borders(border).ForeColor.ObjectThemeColor = farbwahl2
                        GoTo MarkierterBereich
                    End If
                    ColorTextHintergrunddunkel1Zelle = Nothing
                End If

                If farbe3_neu <> "Text / Hintergrund - Hell 2" And farbe3_neu <> "" Then
                    Dim ColorTextHintergrundHell2Zelle
                    ColorTextHintergrundHell2Zelle = Zelle
                    If ColorTextHintergrundHell2Zelle.Borders(border).ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorBackground2 Then


                        ColorTextHintergrundHell2Zelle.Borders(border).ForeColor.ObjectThemeColor = farbwahl3
                        GoTo MarkierterBereich
                    End If
                    ColorTextHintergrundHell2Zelle = Nothing
                End If

                If farbe4_neu <> "Text / Hintergrund - Dunkel 2" And farbe4_neu <> "" Then
                    Dim ColorTextHintergrundDunkel2Zelle
                    ColorTextHintergrundDunkel2Zelle = Zelle
                    If ColorTextHintergrundDunkel2Zelle.Borders(border).ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorText2 Then


                        ColorTextHintergrundDunkel2Zelle.Borders(border).ForeColor.ObjectThemeColor = farbwahl4
                        GoTo MarkierterBereich
                    End If
                    ColorTextHintergrundDunkel2Zelle = Nothing
                End If

                ' The accent slots follow the same pattern, comparing against the display names
                ' Akzent 1 to Akzent 6.
                If farbe5_neu <> "Akzent 1" And farbe5_neu <> "" Then
                    Dim ColorAkzent1
                    ColorAkzent1 = Zelle
                    If ColorAkzent1.Borders(border).ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorAccent1 Then


                        ColorAkzent1.Borders(border).ForeColor.ObjectThemeColor = farbwahl5
                        GoTo MarkierterBereich
                    End If
                    ColorAkzent1 = Nothing
                End If

                If farbe6_neu <> "Akzent 2" And farbe6_neu <> "" Then
                    Dim ColorAkzent2
                    ColorAkzent2 = Zelle
                    If ColorAkzent2.Borders(border).ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorAccent2 Then
                        ColorAkzent2.Borders(border).ForeColor.ObjectThemeColor = farbwahl6
                        GoTo MarkierterBereich
                    End If
                    ColorAkzent2 = Nothing
                End If

                If farbe7_neu <> "Akzent 3" And farbe7_neu <> "" Then
                    Dim ColorAkzent3
                    ColorAkzent3 = Zelle
                    If ColorAkzent3.Borders(border).ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorAccent3 Then
                        ColorAkzent3.Borders(border).ForeColor.ObjectThemeColor = farbwahl7
                        GoTo MarkierterBereich
                    End If
                    ColorAkzent3 = Nothing
                End If

                If farbe8_neu <> "Akzent 4" And farbe8_neu <> "" Then
                    Dim ColorAkzent4
                    ColorAkzent4 = Zelle
                    If ColorAkzent4.Borders(border).ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorAccent4 Then
                        ColorAkzent4.Borders(border).ForeColor.ObjectThemeColor = farbwahl8
                        GoTo MarkierterBereich
                    End If
                    ColorAkzent4 = Nothing
                End If

                If farbe9_neu <> "Akzent 5" And farbe9_neu <> "" Then
                    Dim ColorAkzent5
                    ColorAkzent5 = Zelle
                    If ColorAkzent5.Borders(border).ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorAccent5 Then
                        ColorAkzent5.Borders(border).ForeColor.ObjectThemeColor = farbwahl9
                        GoTo MarkierterBereich
                    End If
                    ColorAkzent5 = Nothing
                End If

                ' The last slot needs no jump, because the label follows directly after it.
                If farbe10_neu <> "Akzent 6" And farbe10_neu <> "" Then
                    Dim ColorAkzent6
                    ColorAkzent6 = Zelle
                    If ColorAkzent6.Borders(border).ForeColor.ObjectThemeColor = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorAccent6 Then
                        ColorAkzent6.Borders(border).ForeColor.ObjectThemeColor = farbwahl10
                    Else
                        ColorAkzent6 = Nothing
                    End If
                End If
' This jump target ends the current pass, and the loop continues with the next border index.
MarkierterBereich:
            End If
        Next rahmen
    End Sub


End Class
