' Links PowerPoint shapes to records of the data table held by this control, and produces record
' series from them: either as duplicated slides in one presentation or as one saved file
' (optionally PDF) per record. The record chosen in no_pickeLine drives everything. Its
' ValueChanged handler refills the content and linked_colors lists from Datenbank and
' Datenbank_color, and ppt_change_dataset_einzel writes the record's first column into the
' FC_Dataset_Name tag of linked shapes. btn_Serie_Click steps that record from 1 to
' no_pickeLine.Maximum, restamps shapes on each pass and then calls ppt_update. Links live in
' shape tags (FC_Datafield_Name, FC_Dataset_Name, FC_color_update, and the SubHarvey pair on
' member 2 of FC_harvey_total groups), which btn_delete_Click strips again.
Imports System
Imports Microsoft.VisualBasic
Imports System.Windows
Imports System.Windows.Forms
Imports System.IO
Imports Microsoft.Office
Imports Microsoft.Office.Core

Imports PowerPoint = Microsoft.Office.Interop.PowerPoint


Partial Public Class UserControl_Datenfelder
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Stamps shape i on slide j with the current record's first-column value. A shape with its own
    ''' FC_Datafield_Name tag is stamped directly; an untagged group has its tagged members stamped
    ''' instead, all of them when k is 0 or only member k otherwise. Untagged non-group shapes are
    ''' left unchanged. Example: with no_pickeLine at 4, each stamped shape gets FC_Dataset_Name =
    ''' Datenbank(4, 1).
    ''' </summary>
    Public Sub ppt_change_dataset_einzel(ByVal j As Integer, ByVal i As Integer, Optional ByVal k As Integer = 0)
        Dim ppApp As PowerPoint.Application
        ppApp = New PowerPoint.Application
        If ppApp.ActivePresentation.Slides(j).Shapes(i).Tags("FC_Datafield_Name") = "" Then
            If ppApp.ActivePresentation.Slides(j).Shapes(i).Type = Microsoft.Office.Core.MsoShapeType.msoGroup Then
                ' k = 0 means walk every member; k is then reused as the 1-based member counter
                ' running from 1 to ShapeCount.
                If k = 0 Then
                    Dim ShapeCount As Integer = ppApp.ActivePresentation.Slides(j).Shapes(i).GroupItems.Count
                    k = 1
                    Do Until k > ShapeCount

                        If ppApp.ActivePresentation.Slides(j).Shapes(i).GroupItems(k).Tags("FC_Datafield_Name") <> "" Then
                            ppApp.ActivePresentation.Slides(j).Shapes(i).GroupItems(k).Tags.Add("FC_Dataset_Name", Datenbank(no_pickeLine.Value, 1))
                        End If
                        If ppApp.ActivePresentation.Slides(j).Shapes(i).GroupItems(k).Tags("FC_Datafield_Name_SubHarvey") <> "" Then
                        End If

                        k += 1
                    Loop
                Else
                    ' A non-zero k addresses one member directly and must lie within 1 to
                    ' GroupItems.Count, or the indexer fails.
                    If ppApp.ActivePresentation.Slides(j).Shapes(i).GroupItems(k).Tags("FC_Datafield_Name") <> "" Then
                        ppApp.ActivePresentation.Slides(j).Shapes(i).GroupItems(k).Tags.Add("FC_Dataset_Name", Datenbank(no_pickeLine.Value, 1))
                    End If
                    If ppApp.ActivePresentation.Slides(j).Shapes(i).GroupItems(k).Tags("FC_Datafield_Name_SubHarvey") <> "" Then
                    End If
                End If
            End If
        Else
            ppApp.ActivePresentation.Slides(j).Shapes(i).Tags.Add("FC_Dataset_Name", Datenbank(no_pickeLine.Value, 1))
            ' Harvey-ball groups are recognised by a 15-character name prefix; their second member
            ' carries the separate SubHarvey dataset tag, so a name such as FC_harvey_total_2
            ' qualifies.
            If Microsoft.VisualBasic.Left(ppApp.ActivePresentation.Slides(j).Shapes(i).Name, 15) = "FC_harvey_total" Then
                ppApp.ActivePresentation.Slides(j).Shapes(i).GroupItems.Item(2).Tags.Add("FC_Dataset_Name_SubHarvey", Datenbank(no_pickeLine.Value, 1))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the data link from exactly one selected shape, or from one child selected inside a
    ''' group. Any runtime error jumps to the exit label and ends the handler without a message.
    ''' </summary>
    Private Sub btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete.Click
        Dim ppApp As PowerPoint.Application
        ppApp = New PowerPoint.Application

        'On einaktiv; Just in case when the user enters something in the content-Field of an unlinked Object
        On Error GoTo exit_btn_delete_Click
        ' Zero or several selected shapes are refused with a localized hint and no tag is changed.
        If ppApp.ActiveWindow.Selection.ShapeRange.Count <> 1 Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte 1  Objekt markieren, desssen  Verlinkung gelöscht werden soll.", MsgBoxStyle.MsgBoxSetForeground + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            If localSettings.Default.Sprache = "EN" Then MsgBox("Please select 1 object, whose linkage shall be removed.", MsgBoxStyle.MsgBoxSetForeground + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
        Else
            If ppApp.ActiveWindow.Selection.ShapeRange.Type = Microsoft.Office.Core.MsoShapeType.msoGroup Then
                If ppApp.ActiveWindow.Selection.HasChildShapeRange = True Then
                    ' Inside a group only a single child may be picked; several children end the
                    ' handler before any tag is touched.
                    If ppApp.ActiveWindow.Selection.ChildShapeRange.Count <> 1 Then
                        If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte 1  Objekt markieren, desssen  Verlinkung gelöscht werden soll.", MsgBoxStyle.MsgBoxSetForeground + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
                        If localSettings.Default.Sprache = "EN" Then MsgBox("Please select 1 object, whose linkage shall be removed.", MsgBoxStyle.MsgBoxSetForeground + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
                        Exit Sub
                    Else
                        ' These three tags are removed from the child before the Harvey check, so
                        ' a child belonging to a Harvey ball loses them even when the warning
                        ' below follows and the rest is skipped.
                        ppApp.ActiveWindow.Selection.ChildShapeRange.Tags.Delete("FC_Datafield_Name")
                        ppApp.ActiveWindow.Selection.ChildShapeRange.Tags.Delete("FC_Dataset_Name")
                        ppApp.ActiveWindow.Selection.ChildShapeRange.Tags.Delete("FC_color_update")
                        If ppApp.ActiveWindow.Selection.ChildShapeRange.Tags("FC_Datafield_Name_SubHarvey") <> "" Then
                            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte einen kompletten Harveyball, welcher sich nicht in einer anderen Gruppe befindet, wählen.", MsgBoxStyle.MsgBoxSetForeground + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
                            If localSettings.Default.Sprache = "EN" Then MsgBox("Please select a complete Harveyball which is not located within a group.", MsgBoxStyle.MsgBoxSetForeground + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' Reached for plain shapes, for groups without a child selection, and for a single
            ' child that passed the Harvey check; in that last case the enclosing group's own tags
            ' are removed too.
            ppApp.ActiveWindow.Selection.ShapeRange.Item(1).Tags.Delete("FC_Datafield_Name")
            ppApp.ActiveWindow.Selection.ShapeRange.Item(1).Tags.Delete("FC_Dataset_Name")
            ppApp.ActiveWindow.Selection.ShapeRange.Item(1).Tags.Delete("FC_color_update")
            ' For a whole Harvey ball both SubHarvey tags on its second member are removed as
            ' well, mirroring what ppt_change_dataset_einzel sets.
            If Microsoft.VisualBasic.Left(ppApp.ActiveWindow.Selection.ShapeRange.Name, 15) = "FC_harvey_total" Then
                ppApp.ActiveWindow.Selection.ShapeRange.GroupItems.Item(2).Tags.Delete("FC_Datafield_Name_SubHarvey")
                ppApp.ActiveWindow.Selection.ShapeRange.GroupItems.Item(2).Tags.Delete("FC_Dataset_Name_SubHarvey")
            End If
            ' Only this success path refreshes the list; every refusal path returns before it.
            updatePPT_List()
        End If
exit_btn_delete_Click:
    End Sub

    ''' <summary>
    ''' With a language setting other than DE or EN the label becomes visible but keeps its previous
    ''' text.
    ''' </summary>
    Private Sub hilfe_btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete.MouseHover
        Hilfe_delete.Visible = True
        If localSettings.Default.Sprache = "DE" Then Hilfe_delete.Text = "Löscht die Verknüpfung des aktuellen Objektes in Powerpoint."
        If localSettings.Default.Sprache = "EN" Then Hilfe_delete.Text = "Deletes the link of the current object in PowerPoint."
    End Sub

    Private Sub ende_hilfe_btn_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_delete.MouseLeave
        Hilfe_delete.Visible = False
    End Sub

    Private Sub FC_Datafileds_Linked_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FC_Datafileds_Linked.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Late-bound test on any object with a Type property: True for auto shapes, text boxes,
    ''' placeholders, freeforms and groups. Or, not OrElse, so every comparison is evaluated.
    ''' </summary>
    Public Function Typ_Positivliste_Shape(ByVal Testobjekt) As Boolean
        If Testobjekt.Type = Microsoft.Office.Core.MsoShapeType.msoAutoShape _
                    Or Testobjekt.Type = Microsoft.Office.Core.MsoShapeType.msoTextBox _
                    Or Testobjekt.Type = Microsoft.Office.Core.MsoShapeType.msoPlaceholder _
                    Or Testobjekt.Type = Microsoft.Office.Core.MsoShapeType.msoFreeform _
                    Or Testobjekt.Type = Microsoft.Office.Core.MsoShapeType.msoGroup Then '1 '17 '14 '5 '6
            Typ_Positivliste_Shape = True
        Else
            Typ_Positivliste_Shape = False
        End If
    End Function

    ''' <summary>
    ''' True for lines, pictures, charts, diagrams, SmartArt and connectors. Connector is read on
    ''' every call, so the argument must expose it as well as Type.
    ''' </summary>
    Public Function Typ_Negativliste_Shape(ByVal Testobjekt) As Boolean
        If Testobjekt.Type = Microsoft.Office.Core.MsoShapeType.msoLine _
                    Or Testobjekt.Type = Microsoft.Office.Core.MsoShapeType.msoPicture _
                    Or Testobjekt.Connector = Microsoft.Office.Core.MsoTriState.msoTrue _
                    Or Testobjekt.type = Microsoft.Office.Core.MsoShapeType.msoChart _
                    Or Testobjekt.type = Microsoft.Office.Core.MsoShapeType.msoDiagram _
                    Or Testobjekt.type = Microsoft.Office.Core.MsoShapeType.msoSmartArt Then
            Typ_Negativliste_Shape = True
        Else
            Typ_Negativliste_Shape = False
        End If

    End Function

    ''' <summary>
    ''' Returns "IO" when the active window is in normal view and the selection's slide range can be
    ''' read; otherwise it returns the localized hint text, which callers can show directly. With a
    ''' language other than DE or EN the failure path returns Nothing.
    ''' </summary>
    Public Function Ansicht_check_OK() As String
        Dim ppApp As PowerPoint.Application
        ppApp = New PowerPoint.Application
        ' A failure reading the window or its view jumps to errr and yields the hint instead of an
        ' exception.
        On Error GoTo errr 'Error Handlerrr
        If ppApp.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewNormal Then
            On Error Resume Next
            If Not IsError(ppApp.ActiveWindow.Selection.SlideRange.Shapes.Count) Then
                On Error GoTo 0
                Ansicht_check_OK = "IO"
                Exit Function
            End If
        End If
' Also reached by falling through when the view is not normal, so that case returns the same hint.
errr:
        If localSettings.Default.Sprache = "DE" Then
            Ansicht_check_OK = "Bitte eine Folie in der Standardansicht auswählen."
        End If
        If localSettings.Default.Sprache = "EN" Then
            Ansicht_check_OK = "Please select a slide in standard view."
        End If
    End Function

    ''' <summary>
    ''' Reloads the column values of the newly chosen record. The column count is taken from how
    ''' many entries content held before the refresh, so both lists keep their length: with 5
    ''' entries and record 3, content becomes Datenbank(3,1) to Datenbank(3,5) and linked_colors the
    ''' matching Datenbank_color values. An empty list stays empty.
    ''' </summary>
    Private Sub no_pickeLine_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles no_pickeLine.ValueChanged

        lbl_Datensatz.Text = Datenbank(no_pickeLine.Value, 1)
        Dim Anzahl_DB_Spalten As Integer
        Anzahl_DB_Spalten = content.Items.Count

        Dim i As Integer
        ' Always removes entry 0, once per original entry, emptying both lists in step;
        ' linked_colors must hold at least as many entries as content.
        For i = 0 To content.Items.Count - 1
            content.Items.Remove(content.Items(0))
            linked_colors.Items.Remove(linked_colors.Items(0))
        Next
        For i = 1 To Anzahl_DB_Spalten
            content.Items.Add(Datenbank(no_pickeLine.Value, i))
            linked_colors.Items.Add(Datenbank_color(no_pickeLine.Value, i))
        Next

        ' content and linked_colors share indexes with FC_Datafields, so the selected data field
        ' picks its value and color for the new record. Without a selection the previous
        ' Auspraegung text is kept and copied to Datafield_value.
        If FC_Datafields.SelectedIndex <> -1 Then
            Auspraegung.Text = content.Items(FC_Datafields.SelectedIndex)
            Sel_color.BackColor = linked_colors.Items(FC_Datafields.SelectedIndex)
        End If
        Datafield_value = Auspraegung.Text

    End Sub

    ''' <summary>
    ''' Maps the 0-based combo index to the 1-based record number, e.g. index 0 selects record 1;
    ''' setting Value raises ValueChanged, which reloads the lists. An out-of-range value such as 0
    ''' from index -1 makes NumericUpDown throw, and Resume Next swallows that.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CoBo_pickedLine_Text.SelectedIndexChanged
        Debug.Print(System.Reflection.MethodBase.GetCurrentMethod.Name)
        On Error Resume Next
        no_pickeLine.Value = CoBo_pickedLine_Text.SelectedIndex + 1
    End Sub

    Private Sub Hilfe_ppt_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ppt_update.MouseHover
        Hilfe_ppt_update.Visible = True
        If localSettings.Default.Sprache = "DE" Then Hilfe_ppt_update.Text = "Aktualisiert die Verknüpfungen."
        If localSettings.Default.Sprache = "EN" Then Hilfe_ppt_update.Text = "Updates the linked objects."
    End Sub

    Private Sub ende_Hilfe_ppt_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ppt_update.MouseLeave
        Hilfe_ppt_update.Visible = False
    End Sub

    Private Sub Linked_Shapes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Linked_Shapes.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Replaces picture grafik on slide folie with the file at newpfad, embedded rather than
    ''' linked, at the same left, top, width and height. Its data-field and dataset tags are carried
    ''' over and FC_Shape_updated is set to "True". If the file is missing nothing changes;
    ''' otherwise the caller's grafik refers to a deleted shape afterwards.
    ''' </summary>
    Public Sub grafik_Change(ByRef newpfad As String, ByRef grafik As PowerPoint.Shape, ByRef folie As Integer)

        Dim ppApp As PowerPoint.Application
        ppApp = New PowerPoint.Application
        Dim dHeight As Double 'parameters of the current image
        Dim dWidth As Double
        Dim dTop As Double
        Dim dLeft As Double
        dHeight = grafik.Height
        dWidth = grafik.Width
        dTop = grafik.Top
        dLeft = grafik.Left
        Dim datenfeld As String
        datenfeld = ""
        Dim dbname As String
        dbname = ""
        ' The tags are read only when a data field is linked; otherwise both are written to the
        ' new picture as empty strings.
        If grafik.Tags("FC_Datafield_Name") <> "" Then
            datenfeld = grafik.Tags("FC_Datafield_Name")
            dbname = grafik.Tags("FC_Dataset_Name")
        End If
        If System.IO.File.Exists(newpfad) = True Then
            Dim grafik2 As PowerPoint.Shape
            ' Geometry and tags were copied into locals beforehand because the old shape is
            ' deleted right after this.
            grafik2 = ppApp.ActivePresentation.Slides(folie).Shapes.AddPicture(newpfad, MsoTriState.msoFalse, MsoTriState.msoTrue, dLeft, dTop, dWidth, dHeight) 'attach parameters of current image to new image
            grafik.Delete()

            grafik2.Tags.Add("FC_Datafield_Name", datenfeld)
            grafik2.Tags.Add("FC_Dataset_Name", dbname)
            grafik2.Tags.Add("FC_Shape_updated", "True")

        End If

    End Sub

    Private Sub UserControl_Datenfelder_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
    End Sub

    ''' <summary>
    ''' Runs the series output chosen in Seriendialog. Yes fills duplicated slides in the current
    ''' presentation, No writes one file per record, and any other result does nothing. The record
    ''' count shown and used is no_pickeLine.Maximum.
    ''' </summary>
    Private Sub btn_Serie_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Serie.Click
        Dim Dialog_Serie As New Seriendialog
        Dim ppApp As PowerPoint.Application
        ppApp = New PowerPoint.Application

        Dim j As Integer
        Dim l As Integer
        Dim i As Integer
        Dim Ausgangsdatei_name As String = ""
        Dim Ausgangsdatei_ext As String = ""

        ' Errors are suppressed only for the slide check; On Error GoTo 0 below restores normal
        ' exceptions.
        On Error Resume Next
        If IsError(ppApp.ActivePresentation.Slides(ppApp.ActiveWindow.View.Slide.Name).Shapes.Count) Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.MsgBoxSetForeground + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            If localSettings.Default.Sprache = "EN" Then MsgBox("Please select a slide in standard view.", MsgBoxStyle.MsgBoxSetForeground + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            Exit Sub
        End If
        On Error GoTo 0

        Dialog_Serie.Llb_Anz_Datensaetze.Text = no_pickeLine.Maximum
        Dialog_Serie.ShowDialog()

        '--> Ersetzungen innerhalb einer Präsentation in neue Folien

        If Dialog_Serie.DialogResult = DialogResult.Yes Then
            ' Slide mode: j starts at the current slide's index, and that slide receives record 1
            ' first.
            j = ppApp.ActivePresentation.Slides(ppApp.ActiveWindow.View.Slide.Name).SlideIndex
            no_pickeLine.Value = 1
            For i = 1 To ppApp.ActivePresentation.Slides(j).Shapes.Count
                ppt_change_dataset_einzel(j, i)
            Next
            ' Each pass duplicates slide j, whose copy lands at j + 1, and stamps the copy with
            ' record l; j then advances, so the next copy is made from the slide just stamped.
            ' Example: from slide 3 with 3 records, slide 3 gets record 1, slide 4 record 2 and
            ' slide 5 record 3.
            For l = 2 To no_pickeLine.Maximum
                ppApp.ActivePresentation.Slides(j).Duplicate()
                no_pickeLine.Value = l
                For i = 1 To ppApp.ActivePresentation.Slides(j + 1).Shapes.Count
                    ppt_change_dataset_einzel(j + 1, i)
                Next
                j += 1

            Next

            ppt_update(True)

        ElseIf Dialog_Serie.DialogResult = DialogResult.No Then
            'Ersetzung in einzelne Dateien

            Dim File_Type As String = ""
            If Dialog_Serie.Chk_PDF.Checked = True Then
                File_Type = "PDF"
            End If

            Dim ppt_path As String = ppApp.ActivePresentation.FullName

            ' An unsaved presentation has an empty Path, and the output names are derived from its
            ' full name, so the run is refused.
            If ppApp.ActivePresentation.Path = "" Then

                If localSettings.Default.Sprache = "DE" Then
                    MsgBox(ppApp.ActivePresentation.FullName & " ist nicht gespeichert. Bitte speichern Sie die Datei ab, um fortzufahren.", MsgBoxStyle.MsgBoxSetForeground + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
                End If
                If localSettings.Default.Sprache = "EN" Then
                    MsgBox(ppApp.ActivePresentation.FullName & " is not saved. Please save it to continue.", MsgBoxStyle.MsgBoxSetForeground + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
                End If
                Exit Sub
            End If

            ' Pending changes must be saved first, because the output copies and the reopened
            ' source both come from the file on disk; answering No cancels the run.
            If ppApp.ActivePresentation.Saved = 0 Then
                Dim msg_var As String = ""
                If localSettings.Default.Sprache = "DE" Then
                    msg_var = ppApp.ActivePresentation.FullName & " muss gespeichert werden, um fortzufahren." & vbNewLine & vbNewLine & "Jetzt speichern?"
                End If
                If localSettings.Default.Sprache = "EN" Then
                    msg_var = ppApp.ActivePresentation.FullName & " must be saved to continue." & vbNewLine & vbNewLine & "Save now?"
                End If
                Dim result As MsgBoxResult
                result = MsgBox(msg_var, MsgBoxStyle.YesNo, "ZalriNo-Toolbar")
                If result = MsgBoxResult.Yes Then
                    ppApp.ActivePresentation.Save()
                Else
                    Exit Sub
                End If
            End If

            For l = 1 To no_pickeLine.Maximum
                ' The extension runs from the last dot onward. For C:\Docs\Report.pptx (length 19,
                ' last dot at 15) the lengths passed are 19 + 1 - 15 = 5 and 19 - 5 = 14, i.e. the
                ' dot with four letters and the path before it.
                Ausgangsdatei_ext = Globals.ThisAddIn.myright(ppt_path, ppt_path.Length + 1 - InStrRev(ppt_path, "."))
                Ausgangsdatei_name = Globals.ThisAddIn.myleft(ppt_path, ppt_path.Length - Ausgangsdatei_ext.Length)

                On Error GoTo fehlermelden

                ' The copy for record l is written from the current state before restamping; a
                ' failure jumps to fehlermelden. Records sharing a first-column value produce the
                ' same file name.
                ppApp.ActivePresentation.SaveCopyAs(Ausgangsdatei_name & "_" & Datenbank(l, 1) & Ausgangsdatei_ext, PowerPoint.PpSaveAsFileType.ppSaveAsDefault, Microsoft.Office.Core.MsoTriState.msoTriStateMixed)
                On Error GoTo 0


                ' Setting the record reloads the lists; then every shape on every slide is
                ' restamped before ppt_update(False) is called.
                no_pickeLine.Value = l
                For j = 1 To ppApp.ActivePresentation.Slides.Count
                    For i = 1 To ppApp.ActivePresentation.Slides(j).Shapes.Count
                        ppt_change_dataset_einzel(j, i)
                    Next
                Next
                ppt_update(False)

                ' PDF mode saves the PDF under the name without extension and deletes the copy
                ' made above, leaving a PDF for each record.
                If File_Type = "PDF" Then
                    On Error GoTo fehlermelden_pdf
                    ppApp.ActivePresentation.SaveAs(Ausgangsdatei_name & "_" & Datenbank(l, 1), PowerPoint.PpSaveAsFileType.ppSaveAsPDF, Microsoft.Office.Core.MsoTriState.msoTriStateMixed)
                    System.IO.File.Delete(Ausgangsdatei_name & "_" & Datenbank(l, 1) & Ausgangsdatei_ext)
                    On Error GoTo 0
                Else
                    ' Otherwise the restamped presentation is saved over that copy; the active
                    ' presentation is then the output file, so the next record starts from it.
                    ppApp.ActivePresentation.SaveAs(Ausgangsdatei_name & "_" & Datenbank(l, 1) & Ausgangsdatei_ext, PowerPoint.PpSaveAsFileType.ppSaveAsDefault, Microsoft.Office.Core.MsoTriState.msoTriStateMixed)
                End If
            Next

            Dim Ausgangsdatei As PowerPoint.Presentation
            Ausgangsdatei = ppApp.ActivePresentation
            ' The source opens before the last output is closed, so the user ends up back in the
            ' source file as it was saved before the loop. A PDF export leaves the source itself
            ' active, and opening it again would only return it, so it stays open as it is.
            If File_Type <> "PDF" Then
                ppApp.Presentations.Open(ppt_path, MsoTriState.msoFalse, MsoTriState.msoFalse, MsoTriState.msoTrue)
                Ausgangsdatei.Close()
            End If

            Globals.ThisAddIn.Datenfelderfenster()

            ' The folder reported is that of whichever presentation is active now, which is the
            ' reopened source in non-PDF mode.
            If localSettings.Default.Sprache = "DE" Then MsgBox(no_pickeLine.Maximum & " Präsentationen wurden unter " & (ppApp.ActivePresentation.Path) & " gespeichert.", MsgBoxStyle.MsgBoxSetForeground + MsgBoxStyle.Information, "ZalriNo-Toolbar")
            If localSettings.Default.Sprache = "EN" Then MsgBox(no_pickeLine.Maximum & " Presentations have been saved at " & (ppApp.ActivePresentation.Path), MsgBoxStyle.MsgBoxSetForeground + MsgBoxStyle.Information, "ZalriNo-Toolbar")

        End If
        ' Keeps the normal path out of the two error handlers below.
        Exit Sub
' Reached from a failing PDF save or copy delete; l still holds the current record, so the message
' names its file. The remaining records are skipped and the source is not reopened.
fehlermelden_pdf:
        If localSettings.Default.Sprache = "DE" Then
            MsgBox(Ausgangsdatei_name & "_" & Datenbank(l, 1) & ".pdf konnte nicht gespeichert werden." & vbNewLine & "Bitte stellen Sie sicher, dass Sie Schreibrechte auf den aktuellen Ordner der Präsentation haben und daß keine PDF-Datei mit dem gleichen Namen geöffnet ist.", MsgBoxStyle.MsgBoxSetForeground + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
        End If
        If localSettings.Default.Sprache = "EN" Then
            MsgBox(Ausgangsdatei_name & "_" & Datenbank(l, 1) & ".pdf could not be saved. Please make sure you have writing access to the current folder of the presentation and there is no currently open PDF-File with the same name.", MsgBoxStyle.MsgBoxSetForeground + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
        End If
        Exit Sub

' Reached from a failing SaveCopyAs; as above, processing stops at record l.
fehlermelden:
        If localSettings.Default.Sprache = "DE" Then
            MsgBox(Ausgangsdatei_name & "_" & Datenbank(l, 1) & Ausgangsdatei_ext & " konnte nicht gespeichert werden. Bitte stellen Sie sicher, dass Sie Schreibrechte auf den aktuellen Ordner der Präsentation haben und daß keine Powerpoint-Datei mit dem gleichen Namen geöffnet ist.", MsgBoxStyle.MsgBoxSetForeground + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
        End If
        If localSettings.Default.Sprache = "EN" Then
            MsgBox(Ausgangsdatei_name & "_" & Datenbank(l, 1) & Ausgangsdatei_ext & " could not be saved. Please make sure you have writing access to the current folder of the presentation and there is no currently open Powerpoint-File with the same name.", MsgBoxStyle.MsgBoxSetForeground + MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
        End If
        Exit Sub
    End Sub

End Class
