Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.PowerPoint
Imports Microsoft.Office.Interop

Partial Public Class FarbSwitch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' x indexes GroupItems of the first selected shape. The selection must hold at least one shape
    ''' with group items, or the COM calls fail.
    ''' </summary>
    Sub SmartArtText(ByVal x)
        ' The two nested Ifs make sure TextFrame is read only for a group item that has one.
        ' HasTextFrame returns msoTrue (-1) or msoFalse (0), which If treats as True and False.
        If PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).HasTextFrame Then
            ' A text frame with no text is left as it is, and no message box appears for it.
            If PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).TextFrame.HasText Then
                ' Shows the colour before any replacement.
                MsgBox(PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).TextFrame.TextRange.Font.Color.ObjectThemeColor)

                ' Every check compares the colour the text had on entry, so a colour just written
                ' does not match a later check. If farbwahl1 is Dark 1 (Text1), text that started
                ' as Light 1 ends up as Dark 1.
                Dim altFarbe = PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).TextFrame.TextRange.Font.Color.ObjectThemeColor
                ' farbwahl1 to farbwahl10 are filled by FarbwahlSortierung, so it must run before
                ' this method, as btn_OK_Click does. Each rule is skipped when its label is empty
                ' or names the source colour itself.
                If farbe1_neu <> "Text / Hintergrund - Hell 1" And farbe1_neu <> "" Then
                    If altFarbe = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorBackground1 Then PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl1
                End If

                ' These are separate Ifs, not an ElseIf chain, yet at most one write happens,
                ' because altFarbe can equal only one of the ten theme indexes.
                If farbe2_neu <> "Text / Hintergrund - Dunkel 1" And farbe2_neu <> "" Then
                    If altFarbe = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorText1 Then PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl2
                End If

                ' Background 2 is value 16 here. FarbwahlSortierung maps the third dropdown entry
                ' to this same value, so label and index stay in step.
                If farbe3_neu <> "Text / Hintergrund - Hell 2" And farbe3_neu <> "" Then
                    If altFarbe = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorBackground2 Then PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl3
                End If

                If farbe4_neu <> "Text / Hintergrund - Dunkel 2" And farbe4_neu <> "" Then
                    If altFarbe = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorText2 Then PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl4
                End If

                If farbe5_neu <> "Akzent 1" And farbe5_neu <> "" Then
                    If altFarbe = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorAccent1 Then PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl5
                End If

                If farbe6_neu <> "Akzent 2" And farbe6_neu <> "" Then
                    If altFarbe = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorAccent2 Then PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl6
                End If

                ' Example: text in Accent 3 with ComboBox7 on "Akzent 1" (index 4) gives farbwahl7
                ' = 4 + 1 = 5, which is msoThemeColorAccent1, so the text turns Accent 1.
                If farbe7_neu <> "Akzent 3" And farbe7_neu <> "" Then
                    If altFarbe = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorAccent3 Then PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl7
                End If

                If farbe8_neu <> "Akzent 4" And farbe8_neu <> "" Then
                    If altFarbe = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorAccent4 Then PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl8
                End If

                If farbe9_neu <> "Akzent 5" And farbe9_neu <> "" Then
                    If altFarbe = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorAccent5 Then PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl9
                End If

                ' An altFarbe matching none of the ten tested values, such as msoNotThemeColor or
                ' msoThemeColorMixed, leaves the text unchanged.
                If farbe10_neu <> "Akzent 6" And farbe10_neu <> "" Then
                    If altFarbe = Microsoft.Office.Core.MsoThemeColorIndex.msoThemeColorAccent6 Then PPT.ActiveWindow.Selection.ShapeRange(1).GroupItems(x).TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl10
                End If
            End If
        End If
    End Sub

End Class
