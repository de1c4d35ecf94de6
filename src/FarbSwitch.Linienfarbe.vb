' Rewrites the theme colour of the lines of the selected PowerPoint shapes according to a
' ten-entry mapping chosen in the form's combo boxes. FarbwahlSortierung turns each combo box's
' selected index into a theme colour index and stores it in farbwahl1 to farbwahl10. linienfarbe
' then compares the current line colour of the selection with ten fixed source theme colours and
' gives the first match the corresponding farbwahl value. FarbwahlSortierung therefore has to run
' before linienfarbe. linienfarbe reads laufindex and the farbe1_neu to farbe10_neu texts without
' assigning them, so their values come from other members of the form.
Imports Microsoft.Office.Core
Imports PPT = Microsoft.Office.Interop.PowerPoint

Partial Public Class FarbSwitch
    Inherits System.Windows.Forms.Form

    'Application-Objekt für das Formular

    'Zeilennummer um später über das Array der Farbwerte zu laufen

    'Farbzuordnung neu
    Sub FarbwahlSortierung()
        ' The default is the one-based list position, which lines up with MsoThemeColorIndex for
        ' the accent entries: SelectedIndex 4 gives 5, msoThemeColorAccent1, and SelectedIndex 9
        ' gives 10, msoThemeColorAccent6. With no item selected, SelectedIndex is -1 and the
        ' stored value is 0.
        farbwahl1 = ComboBox1.SelectedIndex + 1
        ' The first four positions are overwritten because their one-based numbers would be the
        ' Dark/Light theme slots 1 to 4. They map instead to Background1, Text1, Background2 and
        ' Text2, the same colours linienfarbe tests in its first four rules. For example,
        ' SelectedIndex 1 first gives 2, and the next line replaces it with msoThemeColorText1.
        If ComboBox1.SelectedIndex + 1 = 1 Then farbwahl1 = MsoThemeColorIndex.msoThemeColorBackground1
        If ComboBox1.SelectedIndex + 1 = 2 Then farbwahl1 = MsoThemeColorIndex.msoThemeColorText1
        If ComboBox1.SelectedIndex + 1 = 3 Then farbwahl1 = MsoThemeColorIndex.msoThemeColorBackground2
        If ComboBox1.SelectedIndex + 1 = 4 Then farbwahl1 = MsoThemeColorIndex.msoThemeColorText2
        ' The second box is converted with exactly the same rule, so equal indices in different
        ' boxes always give equal colours.
        farbwahl2 = ComboBox2.SelectedIndex + 1
        If ComboBox2.SelectedIndex + 1 = 1 Then farbwahl2 = MsoThemeColorIndex.msoThemeColorBackground1
        If ComboBox2.SelectedIndex + 1 = 2 Then farbwahl2 = MsoThemeColorIndex.msoThemeColorText1
        If ComboBox2.SelectedIndex + 1 = 3 Then farbwahl2 = MsoThemeColorIndex.msoThemeColorBackground2
        If ComboBox2.SelectedIndex + 1 = 4 Then farbwahl2 = MsoThemeColorIndex.msoThemeColorText2
        farbwahl3 = ComboBox3.SelectedIndex + 1
        If ComboBox3.SelectedIndex + 1 = 1 Then farbwahl3 = MsoThemeColorIndex.msoThemeColorBackground1
        If ComboBox3.SelectedIndex + 1 = 2 Then farbwahl3 = MsoThemeColorIndex.msoThemeColorText1
        If ComboBox3.SelectedIndex + 1 = 3 Then farbwahl3 = MsoThemeColorIndex.msoThemeColorBackground2
        If ComboBox3.SelectedIndex + 1 = 4 Then farbwahl3 = MsoThemeColorIndex.msoThemeColorText2
        farbwahl4 = ComboBox4.SelectedIndex + 1
        If ComboBox4.SelectedIndex + 1 = 1 Then farbwahl4 = MsoThemeColorIndex.msoThemeColorBackground1
        If ComboBox4.SelectedIndex + 1 = 2 Then farbwahl4 = MsoThemeColorIndex.msoThemeColorText1
        If ComboBox4.SelectedIndex + 1 = 3 Then farbwahl4 = MsoThemeColorIndex.msoThemeColorBackground2
        If ComboBox4.SelectedIndex + 1 = 4 Then farbwahl4 = MsoThemeColorIndex.msoThemeColorText2
        ' From here on the same table applies, for example SelectedIndex 7 in any box yields 8,
        ' msoThemeColorAccent4.
        farbwahl5 = ComboBox5.SelectedIndex + 1
        If ComboBox5.SelectedIndex + 1 = 1 Then farbwahl5 = MsoThemeColorIndex.msoThemeColorBackground1
        If ComboBox5.SelectedIndex + 1 = 2 Then farbwahl5 = MsoThemeColorIndex.msoThemeColorText1
        If ComboBox5.SelectedIndex + 1 = 3 Then farbwahl5 = MsoThemeColorIndex.msoThemeColorBackground2
        If ComboBox5.SelectedIndex + 1 = 4 Then farbwahl5 = MsoThemeColorIndex.msoThemeColorText2
        farbwahl6 = ComboBox6.SelectedIndex + 1
        If ComboBox6.SelectedIndex + 1 = 1 Then farbwahl6 = MsoThemeColorIndex.msoThemeColorBackground1
        If ComboBox6.SelectedIndex + 1 = 2 Then farbwahl6 = MsoThemeColorIndex.msoThemeColorText1
        If ComboBox6.SelectedIndex + 1 = 3 Then farbwahl6 = MsoThemeColorIndex.msoThemeColorBackground2
        If ComboBox6.SelectedIndex + 1 = 4 Then farbwahl6 = MsoThemeColorIndex.msoThemeColorText2
        farbwahl7 = ComboBox7.SelectedIndex + 1
        If ComboBox7.SelectedIndex + 1 = 1 Then farbwahl7 = MsoThemeColorIndex.msoThemeColorBackground1
        If ComboBox7.SelectedIndex + 1 = 2 Then farbwahl7 = MsoThemeColorIndex.msoThemeColorText1
        If ComboBox7.SelectedIndex + 1 = 3 Then farbwahl7 = MsoThemeColorIndex.msoThemeColorBackground2
        If ComboBox7.SelectedIndex + 1 = 4 Then farbwahl7 = MsoThemeColorIndex.msoThemeColorText2
        farbwahl8 = ComboBox8.SelectedIndex + 1
        If ComboBox8.SelectedIndex + 1 = 1 Then farbwahl8 = MsoThemeColorIndex.msoThemeColorBackground1
        If ComboBox8.SelectedIndex + 1 = 2 Then farbwahl8 = MsoThemeColorIndex.msoThemeColorText1
        If ComboBox8.SelectedIndex + 1 = 3 Then farbwahl8 = MsoThemeColorIndex.msoThemeColorBackground2
        If ComboBox8.SelectedIndex + 1 = 4 Then farbwahl8 = MsoThemeColorIndex.msoThemeColorText2
        farbwahl9 = ComboBox9.SelectedIndex + 1
        If ComboBox9.SelectedIndex + 1 = 1 Then farbwahl9 = MsoThemeColorIndex.msoThemeColorBackground1
        If ComboBox9.SelectedIndex + 1 = 2 Then farbwahl9 = MsoThemeColorIndex.msoThemeColorText1
        If ComboBox9.SelectedIndex + 1 = 3 Then farbwahl9 = MsoThemeColorIndex.msoThemeColorBackground2
        If ComboBox9.SelectedIndex + 1 = 4 Then farbwahl9 = MsoThemeColorIndex.msoThemeColorText2
        ' The tenth box fills farbwahl10, which linienfarbe writes over lines currently coloured
        ' msoThemeColorAccent6.
        farbwahl10 = ComboBox10.SelectedIndex + 1
        If ComboBox10.SelectedIndex + 1 = 1 Then farbwahl10 = MsoThemeColorIndex.msoThemeColorBackground1
        If ComboBox10.SelectedIndex + 1 = 2 Then farbwahl10 = MsoThemeColorIndex.msoThemeColorText1
        If ComboBox10.SelectedIndex + 1 = 3 Then farbwahl10 = MsoThemeColorIndex.msoThemeColorBackground2
        If ComboBox10.SelectedIndex + 1 = 4 Then farbwahl10 = MsoThemeColorIndex.msoThemeColorText2

    End Sub

    '-----------------------------------------------------------------------------------------------------------------------------------------------------------------------
    'Themenfarben der selektierten Objekte (Linien)

    Sub linienfarbe()

        ' This tests the slide shape at position laufindex, not the selection itself. If that
        ' shape is a group, the rules work on ChildShapeRange, the shapes picked inside the group.
        ' Otherwise they work on the ShapeRange of the selection. laufindex must point to an
        ' existing shape of the slide range, or the Shapes call raises an error.
        If PPT.ActiveWindow.Selection.SlideRange.Shapes(laufindex).Type = MsoShapeType.msoGroup Then

            'Abgleich des Eintrags aus der Matrix mit der Farbe der Selektion
            If farbe1_neu <> "Text / Hintergrund - Hell 1" And farbe1_neu <> "" AndAlso PPT.ActiveWindow.Selection.ChildShapeRange.Line.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorBackground1 Then
                ' The rules form an ElseIf chain, so at most one is applied per call. A colour
                ' just changed by an earlier rule is not matched again by a later rule in the same
                ' call. The child shapes are tested against the same theme colours as the shapes
                ' below.
                PPT.ActiveWindow.Selection.ChildShapeRange.Line.ForeColor.ObjectThemeColor = farbwahl1

            ElseIf farbe2_neu <> "Text / Hintergrund - Dunkel 1" And farbe2_neu <> "" AndAlso PPT.ActiveWindow.Selection.ChildShapeRange.Line.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorText1 Then
                ' Each condition evaluates both string tests with And and reads the line colour
                ' through COM only if they pass, because AndAlso short-circuits. A rule is skipped
                ' when its farbe_neu text is empty or equals the label of the colour that rule
                ' tests, so choosing the same colour changes nothing.
                PPT.ActiveWindow.Selection.ChildShapeRange.Line.ForeColor.ObjectThemeColor = farbwahl2
            ElseIf farbe3_neu <> "Text / Hintergrund - Hell 2" And farbe3_neu <> "" AndAlso PPT.ActiveWindow.Selection.ChildShapeRange.Line.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorBackground2 Then
                ' For example, if farbe3_neu is non-empty and not the Hell 2 label and the lines
                ' are Background2, they receive farbwahl3, the value FarbwahlSortierung derived
                ' from ComboBox3.
                PPT.ActiveWindow.Selection.ChildShapeRange.Line.ForeColor.ObjectThemeColor = farbwahl3
            ElseIf farbe4_neu <> "Text / Hintergrund - Dunkel 2" And farbe4_neu <> "" AndAlso PPT.ActiveWindow.Selection.ChildShapeRange.Line.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorText2 Then
                PPT.ActiveWindow.Selection.ChildShapeRange.Line.ForeColor.ObjectThemeColor = farbwahl4
            ElseIf farbe5_neu <> "Akzent 1" And farbe5_neu <> "" AndAlso PPT.ActiveWindow.Selection.ChildShapeRange.Line.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent1 Then
                ' From here the source colours are the six accents, but the target can be any of
                ' the ten mapped colours, so an accent line may also become a text or background
                ' colour.
                PPT.ActiveWindow.Selection.ChildShapeRange.Line.ForeColor.ObjectThemeColor = farbwahl5
            ElseIf farbe6_neu <> "Akzent 2" And farbe6_neu <> "" AndAlso PPT.ActiveWindow.Selection.ChildShapeRange.Line.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent2 Then
                PPT.ActiveWindow.Selection.ChildShapeRange.Line.ForeColor.ObjectThemeColor = farbwahl6
            ElseIf farbe7_neu <> "Akzent 3" And farbe7_neu <> "" AndAlso PPT.ActiveWindow.Selection.ChildShapeRange.Line.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent3 Then
                PPT.ActiveWindow.Selection.ChildShapeRange.Line.ForeColor.ObjectThemeColor = farbwahl7
            ElseIf farbe8_neu <> "Akzent 4" And farbe8_neu <> "" AndAlso PPT.ActiveWindow.Selection.ChildShapeRange.Line.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent4 Then

                ' Assigning ObjectThemeColor on the range sets the line colour of all shapes in it
                ' at once, not of one shape at a time.
                PPT.ActiveWindow.Selection.ChildShapeRange.Line.ForeColor.ObjectThemeColor = farbwahl8
            ElseIf farbe9_neu <> "Akzent 5" And farbe9_neu <> "" AndAlso PPT.ActiveWindow.Selection.ChildShapeRange.Line.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent5 Then
                PPT.ActiveWindow.Selection.ChildShapeRange.Line.ForeColor.ObjectThemeColor = farbwahl9
            ElseIf farbe10_neu <> "Akzent 6" And farbe10_neu <> "" AndAlso PPT.ActiveWindow.Selection.ChildShapeRange.Line.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent6 Then

                ' This is the last rule. If none of the ten conditions holds, the lines keep their
                ' colour and the method returns without changes.
                PPT.ActiveWindow.Selection.ChildShapeRange.Line.ForeColor.ObjectThemeColor = farbwahl10
            End If


        Else
            'Abgleich des Eintrags aus der Matrix mit der Farbe der Selektion
            If farbe1_neu <> "Text / Hintergrund - Hell 1" And farbe1_neu <> "" AndAlso PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorBackground1 Then
                ' This is the same rule set as the group branch, applied to the ShapeRange of the
                ' selection. The two branches must be kept in step when a label, source colour or
                ' target changes.
                PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.ObjectThemeColor = farbwahl1

            ElseIf farbe2_neu <> "Text / Hintergrund - Dunkel 1" And farbe2_neu <> "" AndAlso PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorText1 Then
                PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.ObjectThemeColor = farbwahl2
            ElseIf farbe3_neu <> "Text / Hintergrund - Hell 2" And farbe3_neu <> "" AndAlso PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorBackground2 Then
                PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.ObjectThemeColor = farbwahl3
            ElseIf farbe4_neu <> "Text / Hintergrund - Dunkel 2" And farbe4_neu <> "" AndAlso PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorText2 Then
                PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.ObjectThemeColor = farbwahl4
            ElseIf farbe5_neu <> "Akzent 1" And farbe5_neu <> "" AndAlso PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent1 Then
                ' The accent rules start here. SelectedIndex values 4 to 9 in FarbwahlSortierung
                ' supply accent targets 5 to 10.
                PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.ObjectThemeColor = farbwahl5
            ElseIf farbe6_neu <> "Akzent 2" And farbe6_neu <> "" AndAlso PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent2 Then
                PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.ObjectThemeColor = farbwahl6
            ElseIf farbe7_neu <> "Akzent 3" And farbe7_neu <> "" AndAlso PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent3 Then
                ' Example: with farbe7_neu set to another label, lines in msoThemeColorAccent3
                ' take farbwahl7, and no later rule is checked in this call.
                PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.ObjectThemeColor = farbwahl7
            ElseIf farbe8_neu <> "Akzent 4" And farbe8_neu <> "" AndAlso PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent4 Then
                PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.ObjectThemeColor = farbwahl8
            ElseIf farbe9_neu <> "Akzent 5" And farbe9_neu <> "" AndAlso PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent5 Then
                PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.ObjectThemeColor = farbwahl9
            ElseIf farbe10_neu <> "Akzent 6" And farbe10_neu <> "" AndAlso PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent6 Then
                ' A blank farbe10_neu, or one equal to the Akzent 6 label, disables this rule and
                ' leaves Accent6 lines unchanged.
                PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.ObjectThemeColor = farbwahl10
            End If

        End If

    End Sub


End Class
