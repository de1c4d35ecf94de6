' Ribbon button handlers that change text in the active PowerPoint window: one sets paragraph line
' spacing from three presets, one merges the text of several selected shapes into the first, and
' one splits a shape's paragraphs into separate shapes. Every handler except the title-format one
' first calls licence_ok and stops with ablaufinfo on failure. Each of those also checks that a
' presentation is open, and shows its messages in German or English depending on
' localSettings.Default.Sprache, so a Sprache value other than DE or EN shows no message but still
' exits. The split handler hands over to aufteilen_BRIRATOR when ThisAddIn.CorporatePreSet is
' BRIRATOR; that routine reads its grid size from the ES_aufteilen dialog.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.PowerPoint

Partial Public Class Ribbon
    Implements Microsoft.Office.Core.IRibbonExtensibility

#Region "ToolbarBtnClick"

    ''' <summary>
    ''' Picks a spacing value from the button id and the active settings source, then writes it to
    ''' SpaceWithin on the selected text or on every text shape in the selection, including the
    ''' members of selected groups; notes page and slide sorter views, and any error before the
    ''' loop, end at the select-an-object message.
    ''' </summary>
    Shadows Sub btn_zeilenabstand_click(ByVal control As Microsoft.Office.Core.IRibbonControl)
        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If
        ' Presentations.Count and ActiveWindow are read through this object, so its Presentations
        ' count decides whether anything can be changed.
        Dim ppt As New PowerPoint.Application
        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If

            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please open a presentation.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If

            Exit Sub
        End If

        ' key: Notizseite? zeige Meldung
        If ppt.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewNotesPage Then
            ' Jumps into the Else block of the selection-type check below, so the notes page only
            ' shows the message and exits.
            GoTo label_einfuegen
        End If

        ' key: Foliensortierung? keine Anpassung

        If ppt.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewSlideSorter Then
            GoTo label_einfuegen
        End If

        ' From here on, any runtime error, such as reading a selection that does not exist, lands
        ' on the same select-an-object message instead of raising.
        On Error GoTo label_einfuegen
        'zeilenabstand
        Dim zeilenabstand As String
        ' Stays at 1 when neither the settings source nor the button id matches a branch below;
        ' the String is converted back to a number when assigned to SpaceWithin.
        zeilenabstand = 1

        ' CD and Present both read globalSettings and only Custom reads customSettings; for
        ' example Custom with btn_zeilenabstand_zwei takes
        ' customSettings.Default.zeilenabstand_zwei.
        If localSettings.Default.setting_chosen = "CD" Then
            If control.Id = "btn_zeilenabstand_eins" Then
                zeilenabstand = globalSettings.Default.zeilenabstand_eins
            End If
            If control.Id = "btn_zeilenabstand_zwei" Then
                zeilenabstand = globalSettings.Default.zeilenabstand_zwei
            End If
            If control.Id = "btn_zeilenabstand_drei" Then
                zeilenabstand = globalSettings.Default.zeilenabstand_drei
            End If
        ElseIf localSettings.Default.setting_chosen = "Custom" Then
            If control.Id = "btn_zeilenabstand_eins" Then
                zeilenabstand = customSettings.Default.zeilenabstand_eins
            End If
            If control.Id = "btn_zeilenabstand_zwei" Then
                zeilenabstand = customSettings.Default.zeilenabstand_zwei
            End If
            If control.Id = "btn_zeilenabstand_drei" Then
                zeilenabstand = customSettings.Default.zeilenabstand_drei
            End If
        ElseIf localSettings.Default.setting_chosen = "Present" Then
            If control.Id = "btn_zeilenabstand_eins" Then
                zeilenabstand = globalSettings.Default.zeilenabstand_eins
            End If
            If control.Id = "btn_zeilenabstand_zwei" Then
                zeilenabstand = globalSettings.Default.zeilenabstand_zwei
            End If
            If control.Id = "btn_zeilenabstand_drei" Then
                zeilenabstand = globalSettings.Default.zeilenabstand_drei
            End If
        End If


        ' The empty Then branch means text and shape selections fall through to the loop; every
        ' other selection type reaches the label and exits.
        If ppt.ActiveWindow.Selection.Type = PowerPoint.PpSelectionType.ppSelectionText Or ppt.ActiveWindow.Selection.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then

        Else
label_einfuegen:
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte selektieren Sie mindestens ein Objekt!", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If

            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please select an object!", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            Exit Sub
        End If

        ' A text selection also has a ShapeRange holding the shape that owns the text, so the loop
        ' runs for that case as well.
        For Each selected_shape In ppt.ActiveWindow.Selection.ShapeRange
            If selected_shape.HasTextFrame = True Then
                ' Selected text keeps its own range; a shape selection sets each shape's text.
                If ppt.ActiveWindow.Selection.Type = PowerPoint.PpSelectionType.ppSelectionText Then
                    ppt.ActiveWindow.Selection.TextRange.ParagraphFormat.SpaceWithin = zeilenabstand
                Else
                    selected_shape.TextFrame.TextRange.ParagraphFormat.SpaceWithin = zeilenabstand
                End If
            End If


            ' GroupItems raises an error for a shape that is not a group; Resume Next skips it and
            ' stays in effect for the rest of the loop.
            On Error Resume Next
            For Each item In selected_shape.GroupItems
                If item.HasTextFrame = True Then
                    item.TextFrame.TextRange.ParagraphFormat.SpaceWithin = zeilenabstand
                End If
            Next
        Next

        'timer-routine wird hierüber geschaltet
        localSettings.Default.timer_update_schnell = True

    End Sub

    ''' <summary>
    ''' Requires a shape selection of at least two shapes with no tables or groups, and a text frame
    ''' on the first one. Each later shape's text is appended to the first shape as a new paragraph
    ''' and then cleared, the first shape is auto-sized to its text, and finally the later text
    ''' shapes are deleted.
    ''' </summary>
    Shadows Sub btn_TextZusammen_Click(ByVal control As Microsoft.Office.Core.IRibbonControl)
        Dim i, j, k, m As Integer

        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If
        Dim ppt As New PowerPoint.Application
        If ppt.Presentations.Count = 0 Then

            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If

            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please open a presentation.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If

            Exit Sub
        End If

        With ppt.ActiveWindow.Selection
            If .Type <> PowerPoint.PpSelectionType.ppSelectionShapes Then

                If localSettings.Default.Sprache = "DE" Then
                    MsgBox("Bitte mind. 2 Objekte markieren, die zusammengeführt werden sollen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If

                If localSettings.Default.Sprache = "EN" Then
                    MsgBox("Please select at least 2 objects to be merged.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If

                Exit Sub
            End If

            'Nur eigentliche Shapes sollen weiter verarbeitet werden. Keine Tabellen etc.
            If .ShapeRange.Count > 1 Then
                ' Every selected shape is checked before anything is changed, so one table or
                ' group stops the merge with nothing modified.
                For Each shape_tocheck In ppt.ActiveWindow.Selection.ShapeRange

                    If shape_tocheck.HasTable Then

                        If localSettings.Default.Sprache = "DE" Then
                            MsgBox("Diese Funktion ist für Tabellen nicht zulässig.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                        End If

                        If localSettings.Default.Sprache = "EN" Then
                            MsgBox("This function is not valid for tables.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                        End If

                        Exit Sub
                    End If


                    On Error Resume Next
                    ' If GroupItems fails because the shape is not a group, Err.Number is non-zero
                    ' and the message is skipped; only a real group reaches it.
                    If shape_tocheck.GroupItems.Count > 0 Then
                        If Err.Number = 0 Then
                            If localSettings.Default.Sprache = "DE" Then
                                MsgBox("Diese Funktion ist für Gruppierungen nicht zulässig.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                            End If

                            If localSettings.Default.Sprache = "EN" Then
                                MsgBox("This function is not valid for groups.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                            End If

                            Exit Sub
                        End If
                    End If
                    ' Restores normal error raising after each shape's group test.
                    On Error GoTo 0

                Next
                On Error GoTo 0
            Else
                If localSettings.Default.Sprache = "DE" Then
                    MsgBox("Bitte mind. 2 Objekte markieren, die zusammengeführt werden sollen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If

                If localSettings.Default.Sprache = "EN" Then
                    MsgBox("Please select at least 2 objects to be merged.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If

                Exit Sub
            End If

            'Steht der Curser in einem Textfeld des ersten Objektes
            If .ShapeRange.Item(1).HasTextFrame Then

                Dim intShapeCount As Integer
                ' Taken once before the loop; clearing text removes no shape, so the count stays
                ' valid while appending.
                intShapeCount = .ShapeRange.Count

                'Text in einer Zeile aneinandertexten
                i = 2
                While i <= intShapeCount

                    'nur Objekte abhandeln, welche ein Textfeld enthalten
                    If .ShapeRange.Item(i).HasTextFrame Then

                        'Textmenge des z. Text. eingelesen
                        m = ppt.ActiveWindow.Selection.ShapeRange.Item(i).TextFrame.TextRange.Characters(-1, -1).Count

                        ' An empty box adds nothing; it is deleted with the others below.
                        If m > 0 Then

                            'String speichern und am Ende der Zielzeile anfügen
                            Dim strTexttoappend As String
                            ' Characters(1, m) copies exactly the m characters counted above;
                            ' Characters(-1, -1) covers the whole text, since -1 is the default
                            ' for both arguments.
                            strTexttoappend = ppt.ActiveWindow.Selection.ShapeRange.Item(i).TextFrame.TextRange.Characters(1, m).Text
                            ' The line break starts a new paragraph, so each merged text ends up
                            ' on its own line below the earlier ones.
                            ppt.ActiveWindow.Selection.ShapeRange.Item(1).TextFrame.TextRange.Characters(-1, -1).InsertAfter(vbCrLf)
                            ' k is the length after the break was added, so position k+1 is just
                            ' past the end; writing m characters there appends the saved text.
                            ' With 5 characters plus the break counted in k, the text starts at
                            ' k+1.
                            k = ppt.ActiveWindow.Selection.ShapeRange.Item(1).TextFrame.TextRange.Characters(-1, -1).Count
                            ppt.ActiveWindow.Selection.ShapeRange.Item(1).TextFrame.TextRange.Characters(k + 1, m).Text = strTexttoappend
                        End If

                        'Objekt aus Quellzeile löschen 
                        ppt.ActiveWindow.Selection.ShapeRange.Item(i).TextFrame.TextRange.Delete()
                    End If

                    i = i + 1
                End While

                'Textfelder vergrößern
                ppt.ActiveWindow.Selection.ShapeRange.Item(1).TextFrame.AutoSize = PpAutoSize.ppAutoSizeShapeToFitText

                'Gruppen löschen, falls vorhanden
                i = .ShapeRange.Count
                ' i walks down from the highest index while j counts intShapeCount - 1 steps, so
                ' with 4 shapes items 4, 3 and 2 are visited. No index still to be visited sits
                ' above a deleted one, and shapes without a text frame are left in place.
                j = 2  'Das erste Element NIE löschen
                While j <= intShapeCount
                    If .ShapeRange.Item(i).HasTextFrame Then
                        ppt.ActiveWindow.Selection.ShapeRange.Item(i).Delete()
                    End If
                    i = i - 1
                    j = j + 1
                End While


            Else

                If localSettings.Default.Sprache = "DE" Then
                    MsgBox("Zumindest das erste markierte Objekt muss ein Textfeld enthalten!", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If

                If localSettings.Default.Sprache = "EN" Then
                    MsgBox("At least zhe first selected object must have a text field.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Needs exactly one selected shape that is neither a table nor a group. Without the BRIRATOR
    ''' preset, a shape with n paragraphs gets n pasted copies, each keeping only one paragraph,
    ''' while the original stays on the slide.
    ''' </summary>
    Shadows Sub btn_TextTrennen_Click(ByVal control As Microsoft.Office.Core.IRibbonControl)
        Dim original, copy As PowerPoint.Shape
        Dim l, m As Integer

        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If

        Dim ppt As New PowerPoint.Application
        Dim slide1 As PowerPoint.Slide
        slide1 = ActiveSlide()

        'Existieren Präsentationen?
        If ppt.Presentations.Count = 0 Then

            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If

            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please open a presentation.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If

            Exit Sub
        End If

        ' With nothing selected, ShapeRange.Item(1) raises an error that is skipped, so original
        ' stays Nothing and the message below is shown.
        On Error Resume Next
        original = ppt.ActiveWindow.Selection.ShapeRange.Item(1)

        If original Is Nothing Then

            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte ein Objekt markieren, das aufgeteilt werden soll.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If

            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please select an object to be divided.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If

            Exit Sub
        End If

        On Error GoTo 0
        If ppt.ActiveWindow.Selection.ShapeRange.Count > 1 Then

            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte nur ein Objekt markieren, das aufgeteilt werden soll.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If

            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please select only one object to be divided.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            Exit Sub
        End If
        For Each shape_tocheck In ppt.ActiveWindow.Selection.ShapeRange

            If shape_tocheck.HasTable Then
                If localSettings.Default.Sprache = "DE" Then
                    MsgBox("Diese Funktion ist für Tabellen nicht zulässig.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If

                If localSettings.Default.Sprache = "EN" Then
                    MsgBox("This function is not valid for tables.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If

                Exit Sub
            End If

            On Error Resume Next
            If shape_tocheck.GroupItems.Count > 0 Then
                If Err.Number = 0 Then

                    If localSettings.Default.Sprache = "DE" Then
                        MsgBox("Diese Funktion ist für Gruppierungen nicht zulässig.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                    End If

                    If localSettings.Default.Sprache = "EN" Then
                        MsgBox("This function is not valid for groups.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                    End If
                    Exit Sub
                End If
            End If
            On Error GoTo 0

        Next


        ' Under this preset, the grid split replaces the paragraph split below entirely.
        If ThisAddIn.CorporatePreSet = "BRIRATOR" Then
            aufteilen_BRIRATOR()
            Exit Sub
        End If

        If original.HasTextFrame Then
            ' Empty text ends the handler without any message.
            If original.TextFrame.TextRange.Text = "" Then
                Exit Sub
            End If
            If original.TextFrame.TextRange.Paragraphs.Count <> 1 Then
                For l = 1 To original.TextFrame.TextRange.Paragraphs.Count
                    original.Copy()
                    ppt.ActiveWindow.View.Paste()
                    ' The pasted copy is taken as the slide's last shape.
                    copy = slide1.Shapes(slide1.Shapes.Count)
                    ' Paragraphs are visited from last to first, so deleting one does not renumber
                    ' those still to be visited. With 3 paragraphs and l = 2, paragraph 3 is
                    ' deleted, paragraph 2 has its last character removed, and paragraph 1 is
                    ' deleted.
                    For m = original.TextFrame.TextRange.Paragraphs.Count To 1 Step -1
                        If m <> l Then
                            ' Each copy is offset by its paragraph number: l = 1 lands at left
                            ' 285, top 270, and l = 2 at left 290, top 290.
                            copy.Left = 280 + l * 5
                            copy.Top = 250 + l * 20
                            copy.TextFrame.TextRange.Paragraphs(m, -1).Delete()
                            copy.TextFrame.AutoSize = PpAutoSize.ppAutoSizeShapeToFitText
                        End If
                        ' The last paragraph is skipped here because no paragraph follows it, so
                        ' there is no trailing character to remove.
                        If m = l And m <> original.TextFrame.TextRange.Paragraphs.Count Then
                            ' The deletion goes through the window selection, so the selection
                            ' moves into the copy's text.
                            copy.TextFrame.TextRange.Paragraphs(m, -1).Characters(copy.TextFrame.TextRange.Paragraphs(m, -1).Characters.Count, 1).Select()
                            ppt.ActiveWindow.Selection.TextRange.Delete()
                        End If
                    Next
                Next
            Else
                If localSettings.Default.Sprache = "DE" Then
                    MsgBox("Bitte ein Objekt mit mehr als einer Zeile markieren, das aufgeteilt werden soll.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If

                If localSettings.Default.Sprache = "EN" Then
                    MsgBox("Please select an object with more than one text line to be divided.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cuts the selected shape into a num_rows by num_columns grid of copies that fill its original
    ''' bounds with 5 point gaps. The cells are filled row by row with consecutive paragraphs of the
    ''' source text, and the source shape is deleted at the end.
    ''' </summary>
    Sub aufteilen_BRIRATOR()
        Dim quell_shape As PowerPoint.Shape
        Dim slide1 As PowerPoint.Slide
        Dim i As Decimal
        Dim selection_height As Double
        Dim selection_width As Double
        Dim selection_top As Double
        Dim selection_left As Double
        Dim distance As Integer = 5
        Dim shape_actual As PowerPoint.Shape
        Dim textcounter As Integer = 0

        slide1 = ActiveSlide()


        ' Size and position are read before any copy is pasted, so every cell is laid out against
        ' the original bounds.
        quell_shape = ppt.ActiveWindow.Selection.ShapeRange.Item(1)
        selection_height = ppt.ActiveWindow.Selection.ShapeRange.Item(1).Height
        selection_width = ppt.ActiveWindow.Selection.ShapeRange.Item(1).Width
        selection_top = ppt.ActiveWindow.Selection.ShapeRange.Item(1).Top
        selection_left = ppt.ActiveWindow.Selection.ShapeRange.Item(1).Left

        ' The dialog is modal, so num_rows and num_columns hold the user's choice when the loops
        ' start. Closing it without OK splits nothing.
        If ES_aufteilen.ShowDialog() <> DialogResult.OK Then Exit Sub

        For i = 1 To ES_aufteilen.num_rows.Value
            For z = 1 To ES_aufteilen.num_columns.Value

                quell_shape.Copy()
                ppt.ActiveWindow.View.Paste()
                shape_actual = slide1.Shapes(slide1.Shapes.Count)

                ' The gaps are subtracted before dividing. A 300 point width with 3 columns gives
                ' (300 - 2 * 5) / 3, about 96.67 points per cell.
                shape_actual.Width = (selection_width - ((ES_aufteilen.num_columns.Value - 1) * distance)) / ES_aufteilen.num_columns.Value
                shape_actual.Height = (selection_height - ((ES_aufteilen.num_rows.Value - 1) * distance)) / ES_aufteilen.num_rows.Value

                ' For the same example, column 3 starts at left + 10 + 193.33, so its right edge
                ' meets the original right edge at left + 300.
                shape_actual.Left = selection_left + ((z - 1) * distance) + (((z - 1) * shape_actual.Width))
                shape_actual.Top = selection_top + ((i - 1) * distance) + (((i - 1) * shape_actual.Height))

                ' The counter runs row by row, so in a 2 by 2 grid the top row gets paragraphs 1
                ' and 2 and the bottom row gets 3 and 4.
                textcounter = textcounter + 1

                If quell_shape.HasTextFrame Then

                    shape_actual.TextFrame.TextRange.Text = quell_shape.TextFrame.TextRange.Paragraphs(textcounter, -1).Text

                    ' Every cell except the one holding the final source paragraph has its last
                    ' character deleted through the selection, so only the last paragraph keeps
                    ' its own ending.
                    If textcounter <> quell_shape.TextFrame.TextRange.Paragraphs(-1, -1).Count Then
                        shape_actual.TextFrame.TextRange.Paragraphs(1, -1).Characters(shape_actual.TextFrame.TextRange.Paragraphs(1, -1).Characters(-1, -1).Count, 1).Select()
                        ppt.ActiveWindow.Selection.TextRange.Delete()
                    End If

                End If

            Next
        Next

        ' Paragraphs beyond the last cell go into it, so no text is lost with the source shape.
        If quell_shape.HasTextFrame And textcounter < quell_shape.TextFrame.TextRange.Paragraphs(-1, -1).Count Then
            ' After the loops textcounter equals rows times columns. With 6 paragraphs in a 2 by 2
            ' grid, paragraphs 5 and 6 are appended to cell 4 after a paragraph break.
            shape_actual.TextFrame.TextRange.InsertAfter(vbCr & quell_shape.TextFrame.TextRange.Paragraphs(textcounter + 1, quell_shape.TextFrame.TextRange.Paragraphs(-1, -1).Count - textcounter).Text)
        End If

        'alte leere Shape löschen
        quell_shape.Select()
        quell_shape.Delete()

    End Sub
    Shadows Sub btn_Titelformat_Click(ByVal control As Microsoft.Office.Core.IRibbonControl)
        ' Runs HitTwice with the button id before titelformat, with no licence or presentation
        ' check in this handler.
        HitTwice(control.Id)
        titelformat()

    End Sub






#End Region

End Class
