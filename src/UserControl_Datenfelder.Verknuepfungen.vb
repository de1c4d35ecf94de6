' Links shapes in the open PowerPoint presentation to data fields, and lets the user choose the
' Excel source workbook. Three list boxes are kept at the same positions: FC_Datafileds_Linked
' holds the visible labels, Linked_Shapes holds "slide-ID" keys and Linked_Datasets holds dataset
' names. All three are rebuilt by scanning every slide's shape tags. Clicking an entry selects its
' shape in PowerPoint, and PPT_FolienSelektion_geändert selects the entry that matches the current
' PowerPoint selection. On the gradations tab, update_content_table fills content and
' linked_colors from a row of Datenbank and Datenbank_color.
Imports System
Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.PowerPoint
Imports Microsoft.Office.Tools.Ribbon
Imports microsoft.VisualBasic

Partial Public Class UserControl_Datenfelder
    Inherits System.Windows.Forms.UserControl

    'Excel-Tab

    'PPT-Tab 

    'Gradations-Tab


#Region "EXCEL"

    ''' <summary>
    ''' The label text is picked by the Sprache setting; for any value other than DE or EN the label
    ''' keeps whatever text it already had.
    ''' </summary>
    Private Sub hilfe_refresh_excel_data_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_refresh_excel_data.MouseHover

        Hilfe_refresh_excel.Visible = True

        If localSettings.Default.Sprache = "DE" Then
            Hilfe_refresh_excel.Text = "Lädt die Datenfelder neu aus der Excel-Datei."
        End If

        If localSettings.Default.Sprache = "EN" Then
            Hilfe_refresh_excel.Text = "Reloads the datafields from Excel file."
        End If
    End Sub

    Private Sub ende_hilfe_refresh_excel_data_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_refresh_excel_data.MouseLeave
        Hilfe_refresh_excel.Visible = False
    End Sub

    ''' <summary>
    ''' The old Excel connection is dropped and the Excel table is emptied, so no fields from the
    ''' previously chosen workbook remain; btn_zuweisen is disabled so nothing is assigned from the
    ''' empty table.
    ''' </summary>
    Private Sub btn_Datei_aussuchen_Click(sender As Object, e As EventArgs) Handles btn_Datei_aussuchen.Click
        '------------------------Auswahl der Datei-----------------------

        choose_file()


        XLS_Disconnect()
        delete_table_contents_Excel()

        btn_zuweisen.Enabled = False
    End Sub

    ''' <summary>
    ''' The chosen path is kept in FC_Exceldatei_mitPfad and also written to the presentation as the
    ''' FC_datasetSourceFile tag, so the source travels with the presentation. If the dialog is
    ''' cancelled, FileName stays "" because it is reset first, and that empty path disables
    ''' btn_Serie.
    ''' </summary>
    Private Sub choose_file()

        Dim appPPT_open_file As Microsoft.Office.Interop.PowerPoint.Application
        ' PowerPoint runs as a single instance, so a new Application object here reaches the
        ' presentation the user already has open.
        appPPT_open_file = New Microsoft.Office.Interop.PowerPoint.Application

        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Excel-Dateien|*.xlsx;*.xls;*xlsm"

        OpenFileDialog1.ShowDialog()

        FC_Exceldatei_mitPfad = OpenFileDialog1.FileName

        appPPT_open_file.ActivePresentation.Tags.Add("FC_datasetSourceFile", FC_Exceldatei_mitPfad)


        'wenn keine Datei ausgewählt wurde ...
        If FC_Exceldatei_mitPfad = "" Then
            btn_Serie.Enabled = False
        Else
            btn_Serie.Enabled = True

        End If
    End Sub



#End Region

#Region "PPT"

    ''' <summary>
    ''' Selecting fires before the tab is shown. The PPT tab therefore opens on a freshly rebuilt
    ''' list, and the Excel tab opens with an emptied table.
    ''' </summary>
    Private Sub TabControl1_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting

        If e.TabPage.Name = "PPT" Then

            updatePPT_List()

        End If
        If e.TabPage.Name = "Excel" Then

            delete_table_contents_Excel()

        End If
    End Sub

    ''' <summary>
    ''' Each tagged shape adds exactly one entry to all three lists, so index n in
    ''' FC_Datafileds_Linked always pairs with Linked_Shapes(n) and Linked_Datasets(n). A shape that
    ''' has a field tag but no FC_Dataset_Name tag gets the current CoBo_pickedLine_Text as its
    ''' dataset tag, and that tag is written into the presentation.
    ''' </summary>
    Private Sub updatePPT_List()


        Dim i, k As Integer

        Dim temp_index As Integer
        Dim appPPT_updateList As Microsoft.Office.Interop.PowerPoint.Application
        appPPT_updateList = New Microsoft.Office.Interop.PowerPoint.Application

        ' The scroll position is saved before clearing and restored after refilling, so a rebuild
        ' does not jump the list back to the top.
        temp_index = FC_Datafileds_Linked.TopIndex()

        '-----------Löschen der PPT-Liste-------------------

        FC_Datafileds_Linked.Enabled = False
        FC_Datafileds_Linked.ClearSelected()

        Me.delete_table_contents_PPT()


        For slide_counter = 1 To appPPT_updateList.ActivePresentation.Slides.Count

            For shape_counter = 1 To appPPT_updateList.ActivePresentation.Slides(slide_counter).Shapes.Count

                '----------Shapes verlinkt? (3 Fälle: Gruppe, Balance, Fortschritt) Dann in die Liste mit der gefundenen Datenfeldbezeichnung
                ' aufnehmen UND im Dataset hinterlegen (welches auch immer mgl ist, da Dataset dem Benutzer eh wichtig ist und er sich leicht daran erinnert)

                '----------------Gruppierung ---------------


                If appPPT_updateList.ActivePresentation.Slides(slide_counter).Shapes(shape_counter).Type = MsoShapeType.msoGroup Then

                    ' Members of a group are scanned one by one, because a single group can hold
                    ' several linked fields.
                    For shape_inGroup_counter = 1 To appPPT_updateList.ActivePresentation.Slides(slide_counter).Shapes(shape_counter).GroupItems.Count

                        ' PowerPoint's Tags.Item returns an empty string for a tag that is not
                        ' present, so "" means "not linked".
                        If appPPT_updateList.ActivePresentation.Slides(slide_counter).Shapes(shape_counter).GroupItems(shape_inGroup_counter).Tags.Item("FC_Datafield_Name") <> "" Then

                            'Zusammenstellung der Liste:
                            FC_Datafileds_Linked.Items.Add("(" & slide_counter & ") " & appPPT_updateList.ActivePresentation.Slides(slide_counter).Shapes(shape_counter).GroupItems(shape_inGroup_counter).Tags.Item("FC_Datafield_Name"))
                            Linked_Shapes.Items.Add(slide_counter & "-" & appPPT_updateList.ActivePresentation.Slides(slide_counter).Shapes(shape_counter).GroupItems(shape_inGroup_counter).Id) 'Shape-ID des Shapes, das gefunden wurde wird aufgenommen, sodass Select problemlos funktioniert.

                            If appPPT_updateList.ActivePresentation.Slides(slide_counter).Shapes(shape_counter).GroupItems(shape_inGroup_counter).Tags.Item("FC_Dataset_Name") = "" Then
                                appPPT_updateList.ActivePresentation.Slides(slide_counter).Shapes(shape_counter).GroupItems(shape_inGroup_counter).Tags.Add("FC_Dataset_Name", Me.CoBo_pickedLine_Text.Text)
                            End If

                            Linked_Datasets.Items.Add(appPPT_updateList.ActivePresentation.Slides(slide_counter).Shapes(shape_counter).GroupItems(shape_inGroup_counter).Tags.Item("FC_Dataset_Name"))
                        End If

                        ' Members carrying SubHarvey tags are listed with their own field and
                        ' dataset tags, unless the first 15 characters of the group's name are
                        ' FC_harvey_total. These members do not receive a default dataset tag.
                        If appPPT_updateList.ActivePresentation.Slides(slide_counter).Shapes(shape_counter).GroupItems(shape_inGroup_counter).Tags.Item("FC_Datafield_Name_SubHarvey") <> "" Then
                            If Strings.Left(appPPT_updateList.ActivePresentation.Slides(slide_counter).Shapes(shape_counter).Name, 15) <> "FC_harvey_total" Then

                                FC_Datafileds_Linked.Items.Add("(" & slide_counter & ") " & appPPT_updateList.ActivePresentation.Slides(slide_counter).Shapes(shape_counter).GroupItems(shape_inGroup_counter).Tags.Item("FC_Datafield_Name_SubHarvey"))

                                Linked_Shapes.Items.Add(slide_counter & "-" & appPPT_updateList.ActivePresentation.Slides(slide_counter).Shapes(shape_counter).GroupItems(shape_inGroup_counter).Id) 'Shape-ID des Shapes, das gefunden wurde wird aufgenommen, sodass Select problemlos funktioniert.
                                Linked_Datasets.Items.Add(appPPT_updateList.ActivePresentation.Slides(slide_counter).Shapes(shape_counter).GroupItems(shape_inGroup_counter).Tags.Item("FC_Dataset_Name_SubHarvey"))
                            End If
                        End If
                    Next

                End If

                '-----------------Einzelne Shapes --------------

                If appPPT_updateList.ActivePresentation.Slides(slide_counter).Shapes(shape_counter).Tags.Item("FC_Datafield_Name") <> "" Then

                    ' The label is "(" + slide number + ") " + field name, for example "(3) "
                    ' followed by the tag text. A group that carries a field tag itself is listed
                    ' here, after its members.
                    FC_Datafileds_Linked.Items.Add("(" & slide_counter & ") " & appPPT_updateList.ActivePresentation.Slides(slide_counter).Shapes(shape_counter).Tags.Item("FC_Datafield_Name"))
                    Linked_Shapes.Items.Add(slide_counter & "-" & appPPT_updateList.ActivePresentation.Slides(slide_counter).Shapes(shape_counter).Id) 'Shape-ID des Shapes, das gefunden wurde wird aufgenommen, sodass Select problemlos funktioniert.

                    If appPPT_updateList.ActivePresentation.Slides(slide_counter).Shapes(shape_counter).Tags.Item("FC_Dataset_Name") = "" Then
                        appPPT_updateList.ActivePresentation.Slides(slide_counter).Shapes(shape_counter).Tags.Add("FC_Dataset_Name", Me.CoBo_pickedLine_Text.Text)
                    End If

                    Linked_Datasets.Items.Add(appPPT_updateList.ActivePresentation.Slides(slide_counter).Shapes(shape_counter).Tags.Item("FC_Dataset_Name"))
                End If

                ' The count is checked after each top-level shape. Once it exceeds
                ' MaximaleAnzahl_Datenfelder, the warning is shown and the scan ends. A group adds
                ' all its members first, so with a limit of 50 and 49 entries, a group holding 3
                ' linked members leaves 52 entries.
                If Linked_Shapes.Items.Count > MaximaleAnzahl_Datenfelder Then
                    lbl_warnung.Visible = True
                    If localSettings.Default.Sprache = "DE" Then lbl_warnung.Text = "Präsentation enthält zu viele verlinkte Objekte. Es werden nur die ersten " & MaximaleAnzahl_Datenfelder & " angezeigt."
                    If localSettings.Default.Sprache = "EN" Then lbl_warnung.Text = "Presentation contains too many linked objects. Only the first " & MaximaleAnzahl_Datenfelder & " will be displayed."
                    GoTo Liste_fertig
                Else
                    lbl_warnung.Visible = False
                End If

            Next
        Next

        On Error Resume Next
' The normal end of the loops and the early stop both arrive here, so the scroll position is
' restored and the list re-enabled in both cases.
Liste_fertig:

        FC_Datafileds_Linked.TopIndex = temp_index
        FC_Datafileds_Linked.Enabled = True

    End Sub

    ''' <summary>
    ''' The item count is read once when each loop starts, and item 0 is removed that many times,
    ''' which empties the list; an empty list skips its loop.
    ''' </summary>
    Public Sub delete_table_contents_PPT()

        Dim i As Integer


        FC_Datafileds_Linked.ClearSelected()

        '-----------Löschen der PPT-Liste-------------------

        For i = 0 To (FC_Datafileds_Linked.Items.Count - 1)
            FC_Datafileds_Linked.Items.Remove(FC_Datafileds_Linked.Items.Item(0))

        Next


        For i = 0 To (Linked_Datasets.Items.Count - 1)
            Linked_Datasets.Items.Remove(Linked_Datasets.Items.Item(0))
        Next

        For i = 0 To (Linked_Shapes.Items.Count - 1)
            Linked_Shapes.Items.Remove(Linked_Shapes.Items.Item(0))
        Next


    End Sub

    ''' <summary>
    ''' Ansicht_check_OK must return "IO" before anything runs; any other value it returns is shown
    ''' as the message. The selected index is then used to read the key and the dataset from the
    ''' parallel lists.
    ''' </summary>
    Private Sub FC_Datafileds_Linked_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FC_Datafileds_Linked.MouseClick

        Dim appPP_hovering As Microsoft.Office.Interop.PowerPoint.Application
        appPP_hovering = New Microsoft.Office.Interop.PowerPoint.Application

        On Error GoTo error_handler

        If Ansicht_check_OK() <> "IO" Then
            MsgBox(Ansicht_check_OK(), vbExclamation, "ZalriNo-Toolbar")
            Exit Sub
        End If

        If FC_Datafileds_Linked.SelectedIndex = -1 Then
            Exit Sub
        End If

        Dim linked_shape_temp As String
        Dim slideNr, shapeID As Integer

        Dim index As Integer

        index = FC_Datafileds_Linked.SelectedIndex


        linked_shape_temp = Linked_Shapes.Items.Item(index) 'liefert z.B.: 4-7

        ' The key is split at its last hyphen: for "4-7" the slide is 4 and the shape ID is 7.
        ' Multiplying by 1 forces a numeric conversion of the text.
        slideNr = Strings.Left(linked_shape_temp, InStrRev(linked_shape_temp, "-") - 1)
        shapeID = Strings.Right(linked_shape_temp, Len(linked_shape_temp) - InStrRev(linked_shape_temp, "-")) * 1

        Me.txt_Dataset.Text = Linked_Datasets.Items.Item(FC_Datafileds_Linked.SelectedIndex)

        ' The slide is selected first, so the following shape selection happens on that slide.
        appPP_hovering.ActivePresentation.Slides(slideNr).Select()

        Dim i, k, Counter_GruppenEintraege As Integer

        For i = 1 To appPP_hovering.ActiveWindow.Presentation.Slides(slideNr).Shapes.Count

            ' If the selection is still of slide type after selecting the slide, the method leaves
            ' without selecting any shape.
            If appPP_hovering.ActiveWindow.Selection.Type = PpSelectionType.ppSelectionSlides Then
                Exit Sub
            Else

                ' A top-level shape with the ID is selected directly. Otherwise, group members are
                ' searched, so a member linked inside a group is selected on its own. msoTrue
                ' replaces the current selection.
                If appPP_hovering.ActiveWindow.Presentation.Slides(slideNr).Shapes(i).Id = shapeID Then 'shapeID von Linked_Shapes hat Format SlideNr.-ID! 
                    'gruppieren nicht notwendig
                    appPP_hovering.ActiveWindow.Presentation.Slides(slideNr).Shapes(i).Select(MsoTriState.msoTrue)

                ElseIf appPP_hovering.ActiveWindow.Presentation.Slides(slideNr).Shapes(i).Type = MsoShapeType.msoGroup Then

                    Counter_GruppenEintraege = appPP_hovering.ActivePresentation.Slides(slideNr).Shapes(i).GroupItems.Count

                    For k = 1 To Counter_GruppenEintraege
                        If appPP_hovering.ActivePresentation.Slides(slideNr).Shapes(i).GroupItems(k).Id = shapeID Then 'shapeID von Linked_Shapes hat Format SlideNr-ID! 
                            appPP_hovering.ActivePresentation.Slides(slideNr).Shapes(i).GroupItems(k).Select(MsoTriState.msoTrue)
                        End If
                    Next

                End If
            End If
        Next

        Exit Sub

' Any runtime error in the click handler ends here, with a localized request to select a slide in
' standard view.
error_handler:
        If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Folie in der Standardansicht auswählen.", vbExclamation, "ZalriNo-Toolbar")
        If localSettings.Default.Sprache = "EN" Then MsgBox("Please select a slide in standard view.", vbExclamation, "ZalriNo-Toolbar")
        Exit Sub
    End Sub

    Private Sub FC_Datafileds_Linked_mouse_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FC_Datafileds_Linked.MouseEnter

        ' Moving into the list rebuilds it, so edits made in PowerPoint since the last rebuild
        ' show up without switching tabs.
        updatePPT_List()

        Exit Sub
    End Sub

    Private Sub FC_Datafileds_Linked_mouse_leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FC_Datafileds_Linked.MouseLeave
        ' Leaving the list clears the selected entry and the dataset box; errors here are ignored.
        On Error Resume Next
        Me.FC_Datafileds_Linked.SelectedIndex = -1
        Me.txt_Dataset.Text = ""
        Exit Sub
    End Sub

    ''' <summary>
    ''' Builds the same "slide-ID" key format that updatePPT_List stores, and selects the matching
    ''' list entry. Only the first shape of the selection is checked, and only when it carries
    ''' FC_Datafield_Name, so members picked inside a group are not matched. When no shapes are
    ''' selected, reading ShapeRange raises an error and the method exits quietly through
    ''' errmessage.
    ''' </summary>
    Public Sub PPT_FolienSelektion_geändert()

        Dim aktShape As Microsoft.Office.Interop.PowerPoint.Shape

        Dim appPPT_huevr As Microsoft.Office.Interop.PowerPoint.Application
        appPPT_huevr = New Microsoft.Office.Interop.PowerPoint.Application

        Dim selectedListItem As String

        On Error GoTo errmessage

        If appPPT_huevr.ActiveWindow.Selection.ShapeRange.Count = 1 Then
            ' Error trapping is switched off after the count check, so later errors reach the
            ' caller instead of being swallowed.
            On Error GoTo 0
            Dim slideIndex As Integer
            Dim aktID As Integer

            slideIndex = appPPT_huevr.ActiveWindow.Selection.SlideRange.SlideIndex
            aktID = appPPT_huevr.ActiveWindow.Selection.ShapeRange(1).Id
            selectedListItem = slideIndex & "-" & aktID

            Dim indexZ As Integer
            indexZ = 0

            If appPPT_huevr.ActiveWindow.Selection.ShapeRange(1).Tags.Item("FC_Datafield_Name") <> "" Then

                ' The loop always runs to the end, so if two entries have the same key, the last
                ' one stays selected.
                For indexZ = 1 To Linked_Shapes.Items.Count
                    If Linked_Shapes.Items.Item(indexZ - 1) = selectedListItem Then
                        Me.FC_Datafileds_Linked.SelectedIndex = indexZ - 1
                    End If
                Next
            End If
        End If


errmessage:
        Exit Sub

    End Sub

    Private Sub FC_Datafileds_Linked_SelectedIndexChanged_1(sender As Object, e As EventArgs)

    End Sub

#End Region

#Region "Gradations-TAB"

    ''' <summary>
    ''' Looks up Datasetname's position in CoBo_pickedLine_Text, then always clears content and
    ''' linked_colors. Only when the name is found does it refill them, from row position+1 of
    ''' Datenbank and Datenbank_color, with one entry per item in FC_Datafields. For example, a name
    ''' at index 2 with 4 fields reads Datenbank(3,1) through Datenbank(3,4). The return value is
    ''' whether the name was found.
    ''' </summary>
    Public Function update_content_table(ByRef Datasetname As String) As Boolean
        'Datasetname = Name des Datasets, welches angezeigt werden soll und ggf. wurde grade das Neu bzw. geönderte Set erstellt
        '                   auf Basis dessen ergeben sich die gefuellten Felder auf dem GradationsTab
        'liefert true, falls Datasetname als Set existiert.
        'liefert false, falls Datasetname als Set nicht existiert.
        'liefert false, falls Datasetname zwar existiert (z.B. TestDefault), das aktive Part aber nicht aktiv schaltbar ist oder kein aktives PPTPart ist.

        Dim datasetname_exists As Boolean = False
        Dim Counter_temp As Integer = 0

        'sucht das eben erstelle/ geänderte DataSet in der verfuegbaren Liste und sammelt den Index des Dataset
        For Counter_temp = 0 To (Me.CoBo_pickedLine_Text.Items.Count - 1)
            If Datasetname = Me.CoBo_pickedLine_Text.Items(Counter_temp) Then
                datasetname_exists = True
                Exit For
            End If
        Next

        'entfernt ALLE Menupunkte aus der Content-Tabelle
        For i = 0 To (Me.content.Items.Count - 1)
            ' Both lists are emptied using content's count, so linked_colors must hold at least as
            ' many items as content.
            Me.content.Items.Remove(Me.content.Items.Item(0)) 'entfernt ALLE Menupunkte aus der Content-Tabelle
            Me.linked_colors.Items.Remove(Me.linked_colors.Items.Item(0))
        Next i

        If datasetname_exists = True Then

            'Damit diese geanderte dataset- Liste auch im Gradations-Reiter verfuegbar ist, wird die Combobox hier stets geupdated.
            For i = 0 To (Me.FC_Datafields.Items.Count - 1)

                ' Counter_temp still holds the matching index, because Exit For left the search
                ' loop at that point.
                Me.content.Items.Add(Me.Datenbank(Counter_temp + 1, i + 1)) 'fuellt Content-Tabelle mit den Eintraegen des entsprechenden Sets
                Me.linked_colors.Items.Add(Me.Datenbank_color(Counter_temp + 1, i + 1)) 'fuellt die Color-Eintraege
            Next i


        End If
        Return datasetname_exists
    End Function

    Private Sub btn_ppt_update_Click(sender As Object, e As EventArgs) Handles btn_ppt_update.Click
        ' The button delegates to ppt_update, passing True.
        ppt_update(True)
    End Sub


#End Region

End Class
