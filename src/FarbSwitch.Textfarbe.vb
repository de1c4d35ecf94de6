Imports System.Drawing.Text
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Partial Public Class FarbSwitch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recolours the text of the current selection. Slots are tested in a fixed order: Light 1,
    ''' Dark 1, Light 2, Dark 2, then Accent 1 to 6. The first slot whose source colour matches
    ''' wins, and the rest are not looked at.
    ''' </summary>
    Public Sub textfarbe()
        ' The group test reads the shape at laufindex on the slide, not the selection itself, so
        ' laufindex must point at the shape that is selected.
        If PPT.ActiveWindow.Selection.SlideRange.Shapes.Item(laufindex).Type <> MsoShapeType.msoGroup Then
            ' Skip this slot when the pick is empty or is the same colour it would replace.
            If farbe1_neu <> "Text / Hintergrund - Hell 1" And farbe1_neu <> "" Then
                ' HasTextFrame and HasText are checked first, so the font is read only from shapes
                ' that actually hold text.
                If PPT.ActiveWindow.Selection.ShapeRange.HasTextFrame Then
                    ' HasText is tested on its own because a shape can carry a text frame that
                    ' holds no characters. Such a shape fails here and falls through to the next
                    ' slot. Every later slot repeats the same two checks, and the method ends
                    ' without a change.
                    If PPT.ActiveWindow.Selection.ShapeRange.TextFrame.HasText Then
                        ' The colour is read for the whole text range, so this matches only when
                        ' the range as a whole reports this theme colour.
                        If PPT.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorBackground1 Then
                            ' Writes to the whole text range, so every run in the shape takes the
                            ' new colour.
                            PPT.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl1
                            ' Leaving here keeps each call to a single change. For example, Dark 1
                            ' text mapped to Accent 1 would otherwise be caught again by the
                            ' Accent 1 slot below and, if that slot is set, moved on to farbwahl5.
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' Each slot repeats the same pattern. The name in this test, the source theme colour
            ' below and the farbwahl field written must stay paired, or text is matched against
            ' one colour and given another slot's pick.
            If farbe2_neu <> "Text / Hintergrund - Dunkel 1" And farbe2_neu <> "" Then
                ' Dark 1 is paired with msoThemeColorText1 and farbwahl2. Example: farbe2_neu
                ' holds "Akzent 2" and the text is Text1. Slot 1 fails its colour test, this slot
                ' matches, and the text takes whatever farbwahl2 holds.
                If PPT.ActiveWindow.Selection.ShapeRange.HasTextFrame Then
                    If PPT.ActiveWindow.Selection.ShapeRange.TextFrame.HasText Then
                        ' Each theme colour is tested by exactly one slot in each branch. So when
                        ' slot 1 is switched off by an empty pick or by "Text / Hintergrund - Hell
                        ' 1", Light 1 text passes every test and is left as it is.
                        If PPT.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorText1 Then
                            PPT.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl2
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' Light 2 is paired with msoThemeColorBackground2 and farbwahl3. Switching this slot
            ' off leaves Light 2 text untouched, whatever the other nine slots hold.
            If farbe3_neu <> "Text / Hintergrund - Hell 2" And farbe3_neu <> "" Then
                If PPT.ActiveWindow.Selection.ShapeRange.HasTextFrame Then
                    If PPT.ActiveWindow.Selection.ShapeRange.TextFrame.HasText Then
                        ' This point is reached only when slots 1 and 2 were skipped or did not
                        ' match. Nothing has been written yet, so a failure here still leaves the
                        ' text exactly as it was.
                        If PPT.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorBackground2 Then
                            PPT.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl3
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' Dark 2 is paired with msoThemeColorText2 and farbwahl4. It is the last of the four
            ' text and background slots before the accents.
            If farbe4_neu <> "Text / Hintergrund - Dunkel 2" And farbe4_neu <> "" Then
                If PPT.ActiveWindow.Selection.ShapeRange.HasTextFrame Then
                    If PPT.ActiveWindow.Selection.ShapeRange.TextFrame.HasText Then
                        ' Each read goes through PPT.ActiveWindow.Selection again rather than a
                        ' stored reference. Since nothing is written before a match, every slot in
                        ' one call sees the same colour.
                        If PPT.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorText2 Then
                            PPT.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl4
                            Exit Sub
                        End If
                    End If
                End If
            End If

            ' The accent slots compare against "Akzent 1" to "Akzent 6". They pair in order with
            ' msoThemeColorAccent1 to Accent6 and with farbwahl5 to farbwahl10, so the accent
            ' number is always four below the field number.
            If farbe5_neu <> "Akzent 1" And farbe5_neu <> "" Then
                If PPT.ActiveWindow.Selection.ShapeRange.HasTextFrame Then
                    If PPT.ActiveWindow.Selection.ShapeRange.TextFrame.HasText Then
                        ' Example: suppose farbe5_neu holds "Akzent 3", farbwahl5 holds the
                        ' matching Accent 3 index, and the text is Accent 1. Slots 1 to 4 fail
                        ' their colour tests, this slot matches and the text becomes Accent 3. The
                        ' Accent 3 slot below is not reached in this call.
                        If PPT.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent1 Then
                            PPT.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl5
                            ' The exit stops only this call. A second call on the same selection
                            ' starts again at slot 1, so text just moved to Accent 3 is then
                            ' caught by the Accent 3 slot if that slot is set.
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' Accent 2 slot: farbe6_neu, msoThemeColorAccent2 and farbwahl6 belong together.
            If farbe6_neu <> "Akzent 2" And farbe6_neu <> "" Then
                If PPT.ActiveWindow.Selection.ShapeRange.HasTextFrame Then
                    If PPT.ActiveWindow.Selection.ShapeRange.TextFrame.HasText Then
                        If PPT.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent2 Then
                            PPT.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl6
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' Accent 3 slot: farbe7_neu, msoThemeColorAccent3 and farbwahl7. The name test looks
            ' only at the string. Any non-empty name other than "Akzent 3" lets the write go ahead
            ' with whatever farbwahl7 holds.
            If farbe7_neu <> "Akzent 3" And farbe7_neu <> "" Then
                If PPT.ActiveWindow.Selection.ShapeRange.HasTextFrame Then
                    If PPT.ActiveWindow.Selection.ShapeRange.TextFrame.HasText Then
                        If PPT.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent3 Then
                            PPT.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl7
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' Accent 4 slot. The checks are nested If blocks rather than one combined condition,
            ' so TextFrame is never read on a shape without a text frame. The And operator used on
            ' the name test evaluates both sides and would not give that guarantee.
            If farbe8_neu <> "Akzent 4" And farbe8_neu <> "" Then
                If PPT.ActiveWindow.Selection.ShapeRange.HasTextFrame Then
                    If PPT.ActiveWindow.Selection.ShapeRange.TextFrame.HasText Then
                        If PPT.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent4 Then
                            PPT.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl8
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' Accent 5 slot: farbe9_neu, msoThemeColorAccent5 and farbwahl9.
            If farbe9_neu <> "Akzent 5" And farbe9_neu <> "" Then
                If PPT.ActiveWindow.Selection.ShapeRange.HasTextFrame Then
                    If PPT.ActiveWindow.Selection.ShapeRange.TextFrame.HasText Then
                        ' Example: if part of the text is Accent 5 and part is Accent 6, the range
                        ' does not report Accent 5 as a whole. In that case neither this slot nor
                        ' the next one matches.
                        If PPT.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent5 Then
                            PPT.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl9
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' Accent 6 is the last slot of the plain branch. If it does not match, control leaves
            ' the branch and the method returns with the text unchanged.
            If farbe10_neu <> "Akzent 6" And farbe10_neu <> "" Then
                If PPT.ActiveWindow.Selection.ShapeRange.HasTextFrame Then
                    If PPT.ActiveWindow.Selection.ShapeRange.TextFrame.HasText Then
                        If PPT.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent6 Then
                            PPT.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl10
                            Exit Sub
                        End If
                    End If
                End If
            End If
        Else
            ' Same ten slots in the same order, applied through ChildShapeRange to the shapes
            ' selected inside the group.
            If farbe1_neu <> "Text / Hintergrund - Hell 1" And farbe1_neu <> "" Then
                ' This branch expects shapes inside the group to be selected, since every read and
                ' write here goes through ChildShapeRange rather than ShapeRange.
                If PPT.ActiveWindow.Selection.ChildShapeRange.HasTextFrame Then
                    ' As at the top level, a child shape with a text frame but no text drops
                    ' through all ten slots without a change.
                    If PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.HasText Then
                        ' As in the plain branch, the whole text range of the child selection must
                        ' report this single theme colour to match.
                        If PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorBackground1 Then
                            ' The write goes to the child selection only, so shapes in the group
                            ' that are not selected keep their text colour.
                            PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl1
                            ' Same early exit as above, so only the first matching slot recolours
                            ' the grouped text.
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' The pairing is the same as in the plain branch: Dark 1, msoThemeColorText1 and
            ' farbwahl2. A change to one slot's name, theme colour or field must be made in both
            ' branches, or grouped and ungrouped text are recoloured differently.
            If farbe2_neu <> "Text / Hintergrund - Dunkel 1" And farbe2_neu <> "" Then
                If PPT.ActiveWindow.Selection.ChildShapeRange.HasTextFrame Then
                    If PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.HasText Then
                        ' Slot 1 has already failed or been skipped at this point, so Light 1 text
                        ' inside the group never reaches a write here.
                        If PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorText1 Then
                            PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl2
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' Light 2 slot for grouped text: farbe3_neu, msoThemeColorBackground2 and farbwahl3.
            If farbe3_neu <> "Text / Hintergrund - Hell 2" And farbe3_neu <> "" Then
                If PPT.ActiveWindow.Selection.ChildShapeRange.HasTextFrame Then
                    If PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.HasText Then
                        If PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorBackground2 Then
                            PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl3
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' Dark 2 slot for grouped text, the last of the text and background slots in this
            ' branch.
            If farbe4_neu <> "Text / Hintergrund - Dunkel 2" And farbe4_neu <> "" Then
                If PPT.ActiveWindow.Selection.ChildShapeRange.HasTextFrame Then
                    If PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.HasText Then
                        If PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorText2 Then
                            PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl4
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' The accents in the group branch keep the same offset as above: farbe5_neu to
            ' farbe10_neu test Accent 1 to Accent 6 and write farbwahl5 to farbwahl10.
            If farbe5_neu <> "Akzent 1" And farbe5_neu <> "" Then
                If PPT.ActiveWindow.Selection.ChildShapeRange.HasTextFrame Then
                    If PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.HasText Then
                        If PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent1 Then
                            ' Example: a selected child shape whose text is Accent 1, with
                            ' farbe5_neu set to another name, is written with farbwahl5. Slots 6
                            ' to 10 are then not examined.
                            PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl5
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' Accent 2 slot for grouped text: farbe6_neu, msoThemeColorAccent2 and farbwahl6.
            If farbe6_neu <> "Akzent 2" And farbe6_neu <> "" Then
                If PPT.ActiveWindow.Selection.ChildShapeRange.HasTextFrame Then
                    If PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.HasText Then
                        If PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent2 Then
                            PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl6
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' Accent 3 slot for grouped text: farbe7_neu, msoThemeColorAccent3 and farbwahl7.
            If farbe7_neu <> "Akzent 3" And farbe7_neu <> "" Then
                If PPT.ActiveWindow.Selection.ChildShapeRange.HasTextFrame Then
                    If PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.HasText Then
                        If PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent3 Then
                            PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl7
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' Accent 4 slot for grouped text: farbe8_neu, msoThemeColorAccent4 and farbwahl8.
            If farbe8_neu <> "Akzent 4" And farbe8_neu <> "" Then
                If PPT.ActiveWindow.Selection.ChildShapeRange.HasTextFrame Then
                    If PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.HasText Then
                        If PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent4 Then
                            PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl8
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' Accent 5 slot for grouped text: farbe9_neu, msoThemeColorAccent5 and farbwahl9.
            If farbe9_neu <> "Akzent 5" And farbe9_neu <> "" Then
                If PPT.ActiveWindow.Selection.ChildShapeRange.HasTextFrame Then
                    If PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.HasText Then
                        If PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent5 Then
                            PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl9
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' Accent 6 is the last slot of the group branch. Falling through here ends the method
            ' with the grouped text unchanged.
            If farbe10_neu <> "Akzent 6" And farbe10_neu <> "" Then
                If PPT.ActiveWindow.Selection.ChildShapeRange.HasTextFrame Then
                    If PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.HasText Then
                        If PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent6 Then
                            PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Color.ObjectThemeColor = farbwahl10
                            ' As in the plain branch, the exit stops only this call. Calling again
                            ' on the same child selection can move the new colour on through
                            ' another slot.
                            Exit Sub
                        End If
                    End If
                End If
            End If

        End If

    End Sub
End Class
