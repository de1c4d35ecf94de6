' Links the single object selected in the active PowerPoint window to the data field chosen in
' this control, and reloads the control's lists from Excel. The button handler runs a chain of
' selection checks. Each failed check shows a German or English message picked by
' My.Settings.Sprache and exits. It then branches on the kind of shape: charts only get tags,
' pictures named "ampel" go to ThisAddIn.ribboninstanz.Ampel, other pictures are replaced from a
' file path through grafik_Change, text shapes receive the value as text, and Harvey-ball groups
' get a pie angle. Every shape that gets linked receives the FC_Datafield_Name and FC_Dataset_Name
' tags. The refresh handlers empty FC_Datafields, content and linked_colors, call
' update_Excel_data and restore the earlier selection.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports System.Drawing.Imaging


Partial Public Class UserControl_Datenfelder
    Inherits System.Windows.Forms.UserControl

    Private Sub btn_zuweisen_Click(sender As Object, e As EventArgs) Handles btn_zuweisen.Click

        Dim PowerPoint_instanz As PowerPoint.Application

        ' PowerPoint runs as a single instance, so New attaches to the running application, and
        ' ActiveWindow below is the user's own window.
        PowerPoint_instanz = New PowerPoint.Application

        ' Ansicht_check_OK returns "IO" when the view is usable. Any other string it returns is
        ' shown as the warning text, so it is called a second time for the message.
        If Ansicht_check_OK() <> "IO" Then

            MsgBox(Ansicht_check_OK(), MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            Exit Sub
        End If

        ' With Resume Next, an error while evaluating the If condition (for example when nothing
        ' is selected) continues into the If body. Err.Number is therefore checked inside before
        ' treating the selection as SmartArt.
        On Error Resume Next

        ' A placeholder shape that has group items is taken to be SmartArt.
        If PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.Type = MsoShapeType.msoPlaceholder And PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.GroupItems.Count > 0 Then

            If Err.Number = 0 Then

                ' Every message below is shown only when Sprache is "DE" or "EN". Any other value
                ' shows nothing but still exits.
                If My.Settings.Sprache = "DE" Then

                    MsgBox("SmartArts können hier nicht verknüpft werden. ", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ZalriNo-Toolbar")
                End If

                If My.Settings.Sprache = "EN" Then

                    MsgBox("SmartArts cannot be linked here. ", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "ZalriNo-Toolbar")
                End If
                Exit Sub
            End If
        End If

        ' Clearing Err and the handler keeps an error swallowed above from leaking into the checks
        ' that follow.
        Err.Clear()
        On Error GoTo 0


        ' From here until the Resume Next further down, any runtime error, such as a selection
        ' with no ShapeRange or a view without a slide, jumps to the Folie message at the end.
        On Error GoTo Folie

        If PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.Count = 0 Then

            If My.Settings.Sprache = "DE" Then

                MsgBox("Bitte ein Objekt markieren.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            End If

            If My.Settings.Sprache = "EN" Then

                MsgBox("Please select an object.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            End If
            Exit Sub
        End If

        ' Only a plain shape selection is accepted. A text selection inside a shape
        ' (ppSelectionText) is rejected, which is what the "not the text itself" hint refers to.
        If PowerPoint_instanz.ActiveWindow.Selection.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then

        Else

            If My.Settings.Sprache = "DE" Then

                MsgBox("Bitte 1 Objekt markieren, das einen Text enthalten kann. (Auch nicht den Text selbst.)", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            End If

            If My.Settings.Sprache = "EN" Then

                MsgBox("Please select 1 object, which may contain text. (Also not the text itsself.)", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            End If

            Exit Sub

        End If

        If PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.Count > 1 Then

            If My.Settings.Sprache = "DE" Then

                MsgBox("Bitte nur 1  Objekt markieren.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")

            End If

            If My.Settings.Sprache = "EN" Then

                MsgBox("Please select only 1 object.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            End If

            Exit Sub

        End If

        ' Tables are refused before any tag is written, so a table never carries the link tags.
        If PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.HasTable Then

            If My.Settings.Sprache = "DE" Then

                MsgBox("Tabellen können hier nicht verknüpft werden." & vbNewLine & "Bitte nutzen Sie die Verlinkung von Excel-Tabellen. (Einfügen --> Inhalte einfügen --> Verknüpfung einfügen --> MS Excel Arbeitsmappenobjekt) von der PowerPoint-Zwischenablage.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            End If

            If My.Settings.Sprache = "EN" Then

                MsgBox("Tables cannot be linked here." & vbNewLine & "Please use the according insert Excel function of PowwerPoint.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            End If

            Exit Sub

        End If


        ' Charts only receive the two tags. No value is written into the chart, and the message
        ' says the dataset name is what counts, not the data field.
        If PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.HasChart Then

            PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.Tags.Add("FC_Datafield_Name", Datafield_Name)
            ' The dataset name is read from column 1 of Datenbank at the row given by
            ' no_pickeLine.Value, the same expression used for every FC_Dataset_Name tag below.
            PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.Tags.Add("FC_Dataset_Name", Datenbank(no_pickeLine.Value, 1))

            If My.Settings.Sprache = "DE" Then

                MsgBox("Datenset " & Datenbank(no_pickeLine.Value, 1) & " wurde dem Chart zugewiesen. Nutzen Sie das Feld A4 in der Excel-Datei um diesen Datensatz variabel zu verknüpfen." & vbNewLine & "Das verlinkte Datenfeld " & Datafield_Name & " wird hierbei ignoriert!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            End If

            If My.Settings.Sprache = "EN" Then

                MsgBox("Dataset " & Datenbank(no_pickeLine.Value, 1) & " was linked. Use the cell A4 in the Excel file to linkthis set dynamically." & vbNewLine & "The linked datanfield " & Datafield_Name & " will be ignored here!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            End If

            Exit Sub
        End If

        ' Ampel_name is used only in the status-light picture branch further down. Any value other
        ' than the six listed words maps to "ampelr", including "" and "3"; for example "yellow"
        ' gives "ampelge".
        Dim Ampel_name As String

        If Datafield_value = "1" Or Datafield_value = "grün" Or Datafield_value = "green" Then

            Ampel_name = "ampelgr"

        ElseIf Datafield_value = "2" Or Datafield_value = "gelb" Or Datafield_value = "yellow" Then

            Ampel_name = "ampelge"

        ElseIf Datafield_value = "3" Or Datafield_value = "rot" Or Datafield_value = "red" Then
            Ampel_name = "ampelr"

        ElseIf Datafield_value = "" Then
            Ampel_name = "ampelr"
        Else

            Ampel_name = "ampelr"
        End If

        ' Resume Next replaces the Folie handler here. From now on, errors in the checks and
        ' writes below skip to the next statement instead of showing the Folie message.
        On Error Resume Next
        ' HasChildShapeRange is True when the selection is a shape inside a group. Status lights,
        ' Harvey-ball parts and pictures inside groups are refused. Other grouped shapes fall
        ' through to the text handling below.
        If PowerPoint_instanz.ActiveWindow.Selection.HasChildShapeRange = True Then

            If PowerPoint_instanz.ActiveWindow.Selection.ChildShapeRange.Count <> 1 Then


                If My.Settings.Sprache = "DE" Then


                    MsgBox("Bitte nur 1  Objekt markieren.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
                End If

                If My.Settings.Sprache = "EN" Then


                    MsgBox("Please select only 1 object.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
                End If

                Exit Sub

            End If

            'Zweite Gruppierungsebenen für Ampelgruppierungen 

            If Strings.Left(PowerPoint_instanz.ActiveWindow.Selection.ChildShapeRange.Name, 5) = "ampel" Then

                If My.Settings.Sprache = "DE" Then


                    MsgBox("Bitte eine Ampel außerhalb einer Gruppierung wählen.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")


                End If

                If My.Settings.Sprache = "EN" Then

                    MsgBox("Please select a status light which is not located within a group.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
                End If
                Exit Sub

            End If


            ' Names starting with FC_harvey_inhalt or FC_harvey_kreis mark the inner parts of a
            ' Harvey ball. Only the whole FC_harvey_total group is accepted further down.
            If Strings.Left(PowerPoint_instanz.ActiveWindow.Selection.ChildShapeRange.Name, 16) = "FC_harvey_inhalt" Or Strings.Left(PowerPoint_instanz.ActiveWindow.Selection.ChildShapeRange.Name, 15) = "FC_harvey_kreis" Then

                If My.Settings.Sprache = "DE" Then


                    MsgBox("Bitte einen kompletten Harveyball, welcher sich nicht in einer anderen Gruppe befindet, wählen.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")

                End If

                If My.Settings.Sprache = "EN" Then

                    MsgBox("Please select a complete Harveyball which is not located within a group.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
                End If
                Exit Sub

            End If

            ' 13 is msoPicture in MsoShapeType.
            If PowerPoint_instanz.ActiveWindow.Selection.ChildShapeRange.Type = 13 And Strings.Left(PowerPoint_instanz.ActiveWindow.Selection.ChildShapeRange.Name, 5) <> "ampel" Then

                If My.Settings.Sprache = "DE" Then


                    MsgBox("Bitte eine Grafik außerhalb einer Gruppierung wählen.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")

                End If

                If My.Settings.Sprache = "EN" Then

                    MsgBox("Please select a picture which is not located within a group.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
                End If
                Exit Sub

            End If

        Else

            ' Top-level picture: a name starting with "ampel" is handed to the Ampel routine. Any
            ' other picture is replaced with the image file named by the data value.
            If PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.Type = 13 Then


                If Strings.Left(PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.Name, 5) = "ampel" Then

                    PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.Tags.Add("FC_Datafield_Name", Datafield_Name)
                    PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.Tags.Add("FC_Dataset_Name", Datenbank(no_pickeLine.Value, 1))

                    ' Ampel receives the slide index and the shape's position in the slide's
                    ' Shapes collection, not the shape itself. The loop finds that position by
                    ' matching the selected shape's Id.
                    Dim slide_index As Integer = PowerPoint_instanz.ActiveWindow.Selection.SlideRange.SlideIndex
                    Dim id_orgshape As Integer = PowerPoint_instanz.ActiveWindow.Selection.ShapeRange(1).Id
                    Dim row As Integer
                    For k = 1 To PowerPoint_instanz.ActiveWindow.Selection.SlideRange.Shapes.Count

                        If PowerPoint_instanz.ActiveWindow.Selection.SlideRange.Shapes(k).Id = id_orgshape Then

                            row = k

                            Exit For

                        End If
                    Next k

                    ' The empty last argument is passed as shown. Ampel_name picks the light
                    ' colour derived from Datafield_value above.
                    ThisAddIn.ribboninstanz.Ampel(Ampel_name, slide_index, row, "")

                    ' The shape at the last index of the slide's Shapes collection, where
                    ' PowerPoint puts newly added shapes, is selected afterwards and its
                    ' FC_Shape_updated tag removed.
                    PowerPoint_instanz.ActiveWindow.Selection.SlideRange.Shapes(PowerPoint_instanz.ActiveWindow.Selection.SlideRange.Shapes.Count).Select(MsoTriState.msoTrue)
                    PowerPoint_instanz.ActiveWindow.Selection.SlideRange.Shapes(PowerPoint_instanz.ActiveWindow.Selection.SlideRange.Shapes.Count).Tags.Delete("FC_Shape_updated")

                    Exit Sub

                End If

                ' For ordinary pictures the data value is used as a file path. For example,
                ' "C:\img\logo.png" is replaced only if that file exists.
                Dim Bild_path As String = Datafield_value


                If IO.File.Exists(Bild_path) Then

                    PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.Tags.Add("FC_Datafield_Name", Datafield_Name)
                    PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.Tags.Add("FC_Dataset_Name", Datenbank(no_pickeLine.Value, 1))

                    ' The slide index is found by looking up the current view's slide by name in
                    ' ActivePresentation.Slides and is passed with the selected shape to
                    ' grafik_Change.
                    grafik_Change(Bild_path, PowerPoint_instanz.ActiveWindow.Selection.ShapeRange(1), PowerPoint_instanz.ActivePresentation.Slides(PowerPoint_instanz.ActiveWindow.View.Slide.name).SlideIndex)

                    ' As with status lights, the last shape in the collection is reselected and
                    ' its FC_Shape_updated tag deleted after the picture has been replaced.
                    PowerPoint_instanz.ActiveWindow.Selection.SlideRange.Shapes(PowerPoint_instanz.ActiveWindow.Selection.SlideRange.Shapes.Count).Select(MsoTriState.msoTrue)

                    PowerPoint_instanz.ActiveWindow.Selection.SlideRange.Shapes(PowerPoint_instanz.ActiveWindow.Selection.SlideRange.Shapes.Count).Tags.Delete("FC_Shape_updated")


                Else

                    ' An empty path is swapped for a readable note, so the message does not end
                    ' with a blank line.
                    If Bild_path = "" Then

                        If My.Settings.Sprache = "DE" Then

                            Bild_path = "Kein Pfad hinterlegt."
                        End If

                        If My.Settings.Sprache = "EN" Then

                            Bild_path = "No path given."
                        End If
                    End If

                    If My.Settings.Sprache = "DE" Then


                        MsgBox("Grafik nicht gefunden. Bitte überprüfen Sie den folgenden Pfad:" & vbNewLine & Bild_path, MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")

                    End If

                    If My.Settings.Sprache = "EN" Then

                        MsgBox("Picture not found. Please check the following path:" & vbNewLine & Bild_path, MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
                    End If


                End If


                ' Every top-level picture ends here, whether it was replaced or not, so pictures
                ' never reach the text handling below.
                Exit Sub

            End If

        End If

        ' Typ_Positivliste_Shape must accept the shape and Typ_Negativliste_Shape must not. Only
        ' then is the shape treated as one that can hold the value.
        If Typ_Positivliste_Shape(PowerPoint_instanz.ActiveWindow.Selection.ShapeRange) = True Then

            If Typ_Negativliste_Shape(PowerPoint_instanz.ActiveWindow.Selection.ShapeRange) = False Then

                Dim item_value As String

                On Error Resume Next

                ' A shape inside a group is checked again on its own: exactly one child, passing
                ' the same two lists, before its text is set.
                If PowerPoint_instanz.ActiveWindow.Selection.HasChildShapeRange = True Then

                    If PowerPoint_instanz.ActiveWindow.Selection.ChildShapeRange.Count <> 1 Then

                        If My.Settings.Sprache = "DE" Then

                            MsgBox("Bitte nur 1  Objekt markieren.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
                        End If

                        If My.Settings.Sprache = "EN" Then
                            MsgBox("Please select only 1 object.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
                        End If

                        Exit Sub

                    End If


                    If Typ_Positivliste_Shape(PowerPoint_instanz.ActiveWindow.Selection.ChildShapeRange) = True Then

                        If Typ_Negativliste_Shape(PowerPoint_instanz.ActiveWindow.Selection.ChildShapeRange) = False Then

                            item_value = Datafield_value

                            PowerPoint_instanz.ActiveWindow.Selection.ChildShapeRange.Tags.Add("FC_Datafield_Name", Datafield_Name)

                            ' The data value replaces the whole text of the shape. Any earlier
                            ' text and its per-run formatting are overwritten.
                            PowerPoint_instanz.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Text = item_value
                            PowerPoint_instanz.ActiveWindow.Selection.ChildShapeRange.Tags.Add("FC_Dataset_Name", Datenbank(no_pickeLine.Value, 1))

                            ' The checkbox state is stored as a tag. The Boolean is converted to
                            ' the text "True" or "False" when passed as the tag value.
                            PowerPoint_instanz.ActiveWindow.Selection.ChildShapeRange.Tags.Add("FC_color_update", chk_Farbe.Checked)

                            If chk_Farbe.Checked = True Then

                                ' linked_colors is indexed in step with FC_Datafields, so the
                                ' colour at the selected field's index is used.
                                ' ColorTranslator.ToOle turns the .NET Color into the integer
                                ' PowerPoint expects.
                                PowerPoint_instanz.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.RGB = ColorTranslator.ToOle(linked_colors.Items.Item(FC_Datafields.SelectedIndex))

                            End If

                        Else

                            If My.Settings.Sprache = "DE" Then

                                MsgBox("Bitte 1 Objekt markieren, das einen Text enthalten kann.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
                            End If

                            If My.Settings.Sprache = "EN" Then
                                MsgBox("Please select 1 object, which may contain text.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
                            End If
                        End If
                    Else

                        If My.Settings.Sprache = "DE" Then

                            MsgBox("Bitte 1 Objekt markieren, das einen Text enthalten kann.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")

                        End If

                        If My.Settings.Sprache = "EN" Then
                            MsgBox("Please select 1 object, which may contain text.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
                        End If

                    End If

                Else
                    ' 6 is msoGroup. A top-level shape that is not a group gets the same treatment
                    ' as a child shape above.
                    If PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.Type <> 6 Then

                        item_value = Datafield_value

                        PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.Tags.Add("FC_Datafield_Name", Datafield_Name)

                        PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Text = item_value
                        PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.Tags.Add("FC_Dataset_Name", Datenbank(no_pickeLine.Value, 1))

                        PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.Tags.Add("FC_color_update", chk_Farbe.Checked)

                        If chk_Farbe.Checked = True Then

                            PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.RGB = ColorTranslator.ToOle(linked_colors.Items.Item(FC_Datafields.SelectedIndex))

                        End If

                    Else
                        ' Handler off: in the Harvey-ball branch an error is no longer swallowed
                        ' and goes to the caller.
                        On Error GoTo 0

                        ' Only groups whose name starts with FC_harvey_total are accepted. The
                        ' code expects item 1 to be the outline and item 2 the pie part whose
                        ' angle shows the value.
                        If Strings.Left(PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.Name, 15) = "FC_harvey_total" Then

                            PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.Tags.Add("FC_Datafield_Name", Datafield_Name)
                            PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.Tags.Add("FC_Dataset_Name", Datenbank(no_pickeLine.Value, 1))

                            ' The pie part carries its own SubHarvey copies of the two tags in
                            ' addition to the group's tags.
                            PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.GroupItems(2).Tags.Add("FC_Datafield_Name_SubHarvey", Datafield_Name)
                            PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.GroupItems(2).Tags.Add("FC_Dataset_Name_SubHarvey", Datenbank(no_pickeLine.Value, 1))

                            Dim Prozent As Double = 0


                            ' Only values ending in "%" are read; anything else leaves Prozent at
                            ' 0. Val stops at the first character it cannot parse, so "75%" gives
                            ' 75, then 0.75. A decimal comma is read as a point, so "12,5%"
                            ' gives 12.5.
                            If Strings.Right(Datafield_value, 1) = "%" Then

                                Prozent = Val(Strings.Replace(Datafield_value, ",", "."))
                                Prozent = Prozent / 100

                            End If

                            ' The fraction is clamped and turned into degrees: 0.75 gives 270, 1.2
                            ' gives 360, and -0.05 (from "-5%") gives 0.
                            If Prozent > 1 Then

                                Prozent = 360

                            ElseIf Prozent < 0 Then
                                Prozent = 0

                            Else

                                Prozent = Prozent * 360

                            End If


                            'Align the subharvey to the begin position in the total harvey --> to 270
                            PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.GroupItems(2).Adjustments.Item(2) = 270

                            ' The angle is first reset to 270 and then advanced by Prozent. For
                            ' "75%" this gives 270 + 270 = 540; for "25%" it gives 270 + 90 = 360.
                            PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.GroupItems(2).Adjustments.Item(2) = PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.GroupItems(2).Adjustments.Item(2) + Prozent

                            PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.Tags.Add("FC_color_update", chk_Farbe.Checked)

                            If chk_Farbe.Checked = True Then

                                ' With colour update on, the outline line and the pie's fill and
                                ' line all take the same colour from linked_colors.
                                PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.GroupItems(1).Line.ForeColor.RGB = ColorTranslator.ToOle(linked_colors.Items.Item(FC_Datafields.SelectedIndex))

                                PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.GroupItems(2).Fill.ForeColor.RGB = ColorTranslator.ToOle(linked_colors.Items.Item(FC_Datafields.SelectedIndex))
                                PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.GroupItems(2).Line.ForeColor.RGB = ColorTranslator.ToOle(linked_colors.Items.Item(FC_Datafields.SelectedIndex))

                            End If

                            ' At 0 degrees the pie part is hidden instead of drawn with no area.
                            ' Any other value turns the fill visible again.
                            If Prozent = 0 Then

                                PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.GroupItems(2).Fill.Visible = MsoTriState.msoFalse

                            Else
                                'In case it was turned off by a direct manmade turn off
                                PowerPoint_instanz.ActiveWindow.Selection.ShapeRange.GroupItems(2).Fill.Visible = MsoTriState.msoTrue

                            End If

                        Else


                            ' Any other group selected as a whole is refused, since only a single
                            ' shape inside it can be linked.
                            If My.Settings.Sprache = "DE" Then

                                MsgBox("Bitte keine komplette Gruppe markieren.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
                            End If

                            If My.Settings.Sprache = "EN" Then

                                MsgBox("Please select no entire group.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
                            End If

                        End If


                    End If

                End If
                ' The Folie handler is re-armed here, but Exit Sub follows at once.
                On Error GoTo Folie

                Exit Sub

            Else

                If My.Settings.Sprache = "DE" Then


                    MsgBox("Bitte 1 Objekt markieren, das einen Text enthalten kann.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
                End If

                If My.Settings.Sprache = "EN" Then

                    MsgBox("Please select 1 object, which may contain text.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
                End If


                Exit Sub


            End If

        Else

            If My.Settings.Sprache = "DE" Then

                MsgBox("Bitte 1 Objekt markieren, das einen Text enthalten kann.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            End If

            If My.Settings.Sprache = "EN" Then

                MsgBox("Please select 1 object, which may contain text.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            End If

            Exit Sub

        End If


' Every path above ends in Exit Sub, so this label is reached only through the On Error GoTo Folie
' jump.
Folie:

        'Handling if no object is selected (beside the slide selection)

        If My.Settings.Sprache = "DE" Then

            MsgBox("Bitte ein Objekt auf einer Folie in der Standardansicht auswählen.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
        End If

        If My.Settings.Sprache = "EN" Then

            MsgBox("Please select an object on a slide in standard view.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
        End If

        Exit Sub

    End Sub

    ''' <summary>
    ''' Calls the same reload as the button handler at the end.
    ''' </summary>
    Private Sub refresh_excel_data_Click(sender As Object, e As EventArgs)

        delete_table_contents_Excel()

    End Sub

    ''' <summary>
    ''' The three lists are emptied, then update_Excel_data refills them, and finally the previous
    ''' field is selected again.
    ''' </summary>
    Sub delete_table_contents_Excel()

        ' The selected item is saved before the lists are cleared, because clearing removes the
        ' selection.
        Dim old_selection As String = FC_Datafields.SelectedItem

        FC_Datafields.ClearSelected()

        ' The For bound is read once, so removing item 0 Count times empties the list; with three
        ' items, k runs 0 to 2 and each pass drops the current first entry.
        For k = 0 To FC_Datafields.Items.Count - 1

            FC_Datafields.Items.Remove(FC_Datafields.Items(0))

        Next k

        ' content and linked_colors are emptied in lockstep, one colour per content entry. This
        ' relies on linked_colors holding at least as many items as content.
        For k = 0 To content.Items.Count - 1

            content.Items.Remove(content.Items(0))
            linked_colors.Items.Remove(linked_colors.Items(0))

        Next k

        Auspraegung.Text = ""

        Call update_Excel_data()


        ' The selection is restored by value, not by index, so the same entry is selected again
        ' even if its position changes after the reload.
        FC_Datafields.SelectedItem = old_selection


    End Sub

    ''' <summary>
    ''' Delegates to delete_table_contents_Excel, the same as refresh_excel_data_Click.
    ''' </summary>
    Private Sub btn_refresh_excel_data_Click(sender As Object, e As EventArgs) Handles btn_refresh_excel_data.Click
        delete_table_contents_Excel()
    End Sub
End Class
