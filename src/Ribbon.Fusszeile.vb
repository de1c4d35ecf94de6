' Ribbon callbacks for a PowerPoint add-in: footer and slide-number tools, template, library and
' manual openers, a contact link, a task-pane toggle, a settings dialog and a shape-height tool.
' Most handlers first call licence_ok and, if it fails, show ablaufinfo instead of doing their
' work. User messages depend on localSettings.Default.Sprache, and only the values DE and EN
' produce any text. Seitenzahlen_aktualisieren and fusszeile_ausrichten share the presentation tag
' FC_totalnumber. The first sets the tag to "an" after appending " / total" to slide-number
' placeholders, and the second deletes it while reapplying master footer settings to layouts and
' slides.
Imports Microsoft.Office.Core
Imports System.Runtime.InteropServices

Partial Public Class Ribbon
    Implements IRibbonExtensibility

    ''' <summary>
    ''' Handlers use this to call Invalidate and ActivateTab("tab_Zalrino"), so it must be set
    ''' before any of them run.
    ''' </summary>
    Public ribbon As IRibbonUI


    ''' <summary>
    ''' Appends the total slide count to every slide-number placeholder. The FC_totalnumber tag
    ''' makes repeated calls alternate: a run that appends sets the tag to "an", and the next run
    ''' only realigns footers, which clears the tag, so the run after that appends again.
    ''' </summary>
    Sub Seitenzahlen_aktualisieren()

        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If

        Dim ppt As Microsoft.Office.Interop.PowerPoint.Application

        ' Every later call reads ActivePresentation and ActiveWindow through this object, so the
        ' result depends on whichever window is active when the button is pressed.
        ppt = New Microsoft.Office.Interop.PowerPoint.Application

        If ppt.Presentations.Count = 0 Then

            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("No presentation found!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)
            End If
            Exit Sub
        End If
        ' The count is stored before the view checks, so it is saved even when the method then
        ' stops with the view message.
        localSettings.Default.seitenzahl_gesamt = ppt.ActivePresentation.Slides.Count
        'Gesamtseitenzahl speichern

        'aktuelle Seitennummer aufzeichnen

        If (ppt.ActiveWindow.ViewType = Microsoft.Office.Interop.PowerPoint.PpViewType.ppViewHandoutMaster) Then
            ' Master, notes, outline, thumbnail and print-preview views all jump to the L1
            ' message. Only other views, such as normal or slide sorter, continue, because the
            ' loops below select slides and read shapes through ActiveWindow.Selection.
            GoTo L1
        End If
        If (ppt.ActiveWindow.ViewType = Microsoft.Office.Interop.PowerPoint.PpViewType.ppViewMasterThumbnails) Then
            GoTo L1
        End If
        If (ppt.ActiveWindow.ViewType = Microsoft.Office.Interop.PowerPoint.PpViewType.ppViewNotesMaster) Then
            GoTo L1
        End If
        If (ppt.ActiveWindow.ViewType = Microsoft.Office.Interop.PowerPoint.PpViewType.ppViewNotesPage) Then
            GoTo L1
        End If
        If (ppt.ActiveWindow.ViewType = Microsoft.Office.Interop.PowerPoint.PpViewType.ppViewOutline) Then
            GoTo L1
        End If
        If (ppt.ActiveWindow.ViewType = Microsoft.Office.Interop.PowerPoint.PpViewType.ppViewPrintPreview) Then
            GoTo L1
        End If
        If (ppt.ActiveWindow.ViewType = Microsoft.Office.Interop.PowerPoint.PpViewType.ppViewSlideMaster) Then
            GoTo L1
        End If
        If (ppt.ActiveWindow.ViewType = Microsoft.Office.Interop.PowerPoint.PpViewType.ppViewThumbnails) Then
            GoTo L1
        End If
        If (ppt.ActiveWindow.ViewType = Microsoft.Office.Interop.PowerPoint.PpViewType.ppViewTitleMaster) Then
            GoTo L1
        End If

        On Error GoTo L1

        Dim Seitennummer As Integer
        ' If no slide is active, the failed read is skipped and Seitennummer stays 0, which
        ' disables the reselection at the end.
        On Error Resume Next
        Seitennummer = ActiveSlide.SlideIndex
        On Error GoTo 0

        Dim i As Integer = 1, ii As Integer = 1

        Dim ausfall As Microsoft.Office.Core.MsoTriState

        ausfall = ppt.ActivePresentation.SlideMaster.HeadersFooters.SlideNumber.Visible

        ' If the master hides slide numbers, the tag is dropped, so the appending below runs again
        ' even if an earlier run had set it to "an".
        If ausfall = Microsoft.Office.Core.MsoTriState.msoFalse Then
            ppt.ActivePresentation.Tags.Delete("FC_totalnumber")
        End If

        'prüfen ob Seitenzahlen bereits aktualisiert wurden
        If ppt.ActivePresentation.Tags.Item("FC_totalnumber") = "an" Then
            ' Tag "an" means the suffix was already appended. The method realigns the footers,
            ' which deletes the tag, and returns without appending.
            fusszeile_ausrichten()
            Exit Sub
        End If

        If (ppt.ActivePresentation.Tags.Item("FC_totalnumber") = "update") Then
            ' Tag "update" realigns the footers first and then continues into the append loops.
            fusszeile_ausrichten()
        End If

        'Durchlauf für Alle Designs

        Dim designcount As Integer = ppt.ActivePresentation.Designs.Count

        For i = 1 To designcount

            ' From here on, any COM error inside the design and slide loops ends in the L1 view
            ' message.
            On Error GoTo L1
            ppt.ActivePresentation.Designs(i).SlideMaster.HeadersFooters.SlideNumber.Visible = Microsoft.Office.Core.MsoTriState.msoTrue
        Next i

            Dim slidecount As Integer = ppt.ActivePresentation.Slides.Count
            'für jede Folie eine Schleife durchlaufen
            For ii = 1 To slidecount
                'für jedes Element in Folie schleife durchlaufen

                ppt.ActivePresentation.Slides.Item(ii).Select()
                ' Each slide is selected first, because ActiveSlide and Selection.SlideRange are
                ' then used to reach it.
                ActiveSlide.HeadersFooters.SlideNumber.Visible = Microsoft.Office.Core.MsoTriState.msoTrue


                Dim Objectcount As Integer = ppt.ActiveWindow.Selection.SlideRange.Shapes.Count 'Anzahl der Objekte auf der Folie
                Dim ii2 As Integer = 1

                ' The shape names are read through the selection, while the text is written
                ' through Slides.Item(ii); both refer to the same slide after the Select above.
                For ii2 = 1 To Objectcount

                    'wenn Objektname = Name des Foliennummernplatzhalters, dann Gesamtzahl anhängen
                    If Left(ppt.ActiveWindow.Selection.SlideRange.Shapes.Item(ii2).Name, 24) = "Foliennummernplatzhalter" Then
                        ' Both names are exactly 24 characters, so a shape named "Slide Number
                        ' Placeholder 5" matches. In a 12-slide deck it gets " / 12" after its
                        ' existing text.
                        ppt.ActivePresentation.Slides.Item(ii).Shapes.Item(ii2).TextFrame.TextRange.InsertAfter(" / " & ppt.ActivePresentation.Slides.Count)
                    End If
                    If Left(ppt.ActiveWindow.Selection.SlideRange.Shapes.Item(ii2).Name, 24) = "Slide Number Placeholder" Then
                        ppt.ActivePresentation.Slides.Item(ii).Shapes.Item(ii2).TextFrame.TextRange.InsertAfter(" / " & ppt.ActivePresentation.Slides.Count)
                    End If

                Next ii2

            Next ii

        ' Marks the presentation so that the next call takes the "an" branch instead of appending
        ' a second suffix.
        ppt.ActivePresentation.Tags.Add("FC_totalnumber", "an")

        ' An Integer compared with Nothing is compared with 0, so this and the next check both
        ' return when no slide index was read.
        If Seitennummer = Nothing Then
            Exit Sub
        End If

        'alte Seitennummer wiederherstellen
        If Seitennummer = 0 Then 'Falls keine Folie markiert wurde keine nummer
            Exit Sub
        End If

        ' Reselects the slide that was active before the loop moved the selection to the last
        ' slide.
        ppt.ActivePresentation.Slides.Item(Seitennummer).Select()
        Exit Sub

' Reached from the view checks and from errors in the loops. Because every normal path ends with
' Exit Sub, nothing else falls into this message.
L1:

        If localSettings.Default.Sprache = "DE" Then
            MsgBox("Die Gesamtseitenzahlenaktualisierung funktioniert in dieser Ansicht nicht. Bitte zur Standardansicht wechseln und Funktion erneut aufrufen.", _
                   MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)
        End If
        If localSettings.Default.Sprache = "EN" Then
            MsgBox("Total page number update is not working in this view. Please switch to standard view and restart function.", _
                   MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)
        End If


    End Sub

  
    Sub btn_fusszeile_ausrichten_click(ByVal control As Microsoft.Office.Core.IRibbonControl)
        fusszeile_ausrichten()
    End Sub
  
    ''' <summary>
    ''' Copies the footer, slide-number, date and title-slide visibility of the first slide master
    ''' to every design's master, every custom layout and every slide. Each slide keeps its own
    ''' footer text.
    ''' </summary>
    Sub fusszeile_ausrichten()

        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If

        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("No presentation found!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)
            End If
            Exit Sub
        End If

        ' Only the notes-page view is refused here. Other views continue and rely on selecting
        ' slides below.
        If ppt.ActiveWindow.ViewType = Microsoft.Office.Interop.PowerPoint.PpViewType.ppViewNotesPage Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)
            End If
            Exit Sub
        End If


        ' Clearing the tag makes the next Seitenzahlen_aktualisieren call append the suffix again.
        ppt.ActivePresentation.Tags.Delete("FC_totalnumber")


        ' Not (x = False) turns the MsoTriState into a Boolean. msoFalse (0) gives False, and any
        ' other value, including msoTrue (-1) or msoMixed, gives True.
        Dim Merker_Slides As Boolean = Not (ppt.ActivePresentation.SlideMaster.HeadersFooters.Footer.Visible = False)
        Dim Merker_DateAndTime As Boolean = Not (ppt.ActivePresentation.SlideMaster.HeadersFooters.DateAndTime.Visible = False)
        Dim Merker_Page As Boolean = Not (ppt.ActivePresentation.SlideMaster.HeadersFooters.SlideNumber.Visible = False)
        Dim Merker_Title As Boolean = Not (ppt.ActivePresentation.SlideMaster.HeadersFooters.DisplayOnTitleSlide = False)
        
        Dim Merker_Text_Slides As String = ""
        Dim Merker_Text_Slides_Single As String
        Dim seitenzahl As Integer

        ' From here to the end, failing calls are skipped silently instead of stopping the loop.
        On Error Resume Next
        Dim d As Microsoft.Office.Interop.PowerPoint.Design
        For Each d In ppt.ActivePresentation.Designs
            With d.SlideMaster.HeadersFooters
                With .Footer
                    .Visible = Merker_Slides
                    ' This is overwritten for each design, so after the loop it holds the footer
                    ' text of the last design in Designs.
                    Merker_Text_Slides = .Text
                End With
                .SlideNumber.Visible = Merker_Page
                .DateAndTime.Visible = Merker_DateAndTime
                .DisplayOnTitleSlide = Merker_Title
            End With

            Dim c1 As Microsoft.Office.Interop.PowerPoint.CustomLayout
            ' Layouts receive only the visibility flags. Their footer text is left as it is.
            For Each c1 In d.SlideMaster.CustomLayouts
                On Error Resume Next
                With c1.HeadersFooters
                    With .Footer
                        .Visible = Merker_Slides
                    End With
                    .SlideNumber.Visible = Merker_Page
                    .DateAndTime.Visible = Merker_DateAndTime
                    .DisplayOnTitleSlide = Merker_Title
                End With
            Next
        Next


        'alle Folien durchlaufen
        Dim i As Integer
        ' Remembered so the same slide can be selected again after the loop.
        seitenzahl = ActiveSlide.SlideIndex
        For i = 1 To ppt.ActivePresentation.Slides.Count
            ppt.ActivePresentation.Slides.Item(i).Select()
            ' The slide's own footer text is saved before Clear, which would otherwise lose it.
            Merker_Text_Slides_Single = ActiveSlide.HeadersFooters.Footer.Text
            ActiveSlide.HeadersFooters.Clear()

            ' Assigning a Boolean to an MsoTriState gives -1 for True, which is msoTrue, and 0 for
            ' False, which is msoFalse.
            ActiveSlide.HeadersFooters.Footer.Visible = Merker_Slides
            ActiveSlide.HeadersFooters.SlideNumber.Visible = Merker_Page
            ActiveSlide.HeadersFooters.DateAndTime.Visible = Merker_DateAndTime
            ActiveSlide.HeadersFooters.DisplayOnTitleSlide = Merker_Title

            ' A slide with its own footer text keeps it. A slide whose footer was empty gets the
            ' last design master's text, so with masters "A" then "B" it receives "B".
            If Merker_Text_Slides_Single <> "" Then
                ActiveSlide.HeadersFooters.Footer.Text = Merker_Text_Slides_Single
            End If

            If Merker_Text_Slides_Single = "" Then
                ActiveSlide.HeadersFooters.Footer.Text = Merker_Text_Slides
            End If

        Next i

        ppt.ActivePresentation.Slides.Item(seitenzahl).Select()

    End Sub


    Sub btn_Settings_click(ByVal control As Microsoft.Office.Core.IRibbonControl)

        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If

        ' The dialog is modal, so the two calls below run only after it closes.
        dialoginstanz.ShowDialog()
        ' Invalidate makes Office re-query every ribbon callback, so controls reflect the settings
        ' just changed.
        ribbon.Invalidate()
        Globals.ThisAddIn.neue_Presi()

    End Sub

    Sub btn_info_click(ByVal control As Microsoft.Office.Core.IRibbonControl)
        ablaufinfo()
    End Sub

    ''' <summary>
    ''' Shared fallback for failed licence checks and for the info button. It shows a protected-view
    ''' hint while test_GeschAns_aktiv is set, and the about box otherwise.
    ''' </summary>
    Sub ablaufinfo()

        If localSettings.Default.test_GeschAns_aktiv = True Then

            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte geschützte Ansicht deaktivieren.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please deactivate protected view.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, TOOLBARNAME)
            End If
        Else
            Dim infoBox As New AboutBox1()

            infoBox.ShowDialog()

        End If
    End Sub

    Sub dialog_Farbe_click(ByVal control As Microsoft.Office.Core.IRibbonControl)

        dialog_Farbe_switch()

    End Sub

    ''' <summary>
    ''' Toggles the task pane. A visible pane is hidden. A hidden pane is opened through neue_Presi
    ''' with farbfenster_switch set. While protected view is flagged, the pane is only ever hidden.
    ''' </summary>
    Sub dialog_Farbe_switch()


        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If

        ' Errors from the task pane calls are ignored, so the button simply does nothing when the
        ' pane is unavailable.
        On Error Resume Next
        If localSettings.Default.test_GeschAns_aktiv = True Then
            Globals.ThisAddIn.Aufgabenbereich_global.Visible = False
            Exit Sub
        End If


        If Globals.ThisAddIn.Aufgabenbereich_global.Visible = True Then
            Globals.ThisAddIn.Aufgabenbereich_global.Visible = False
            Exit Sub
        End If

        If Globals.ThisAddIn.Aufgabenbereich_global.Visible = False Then
            ' farbfenster_switch is True only for the duration of the neue_Presi call and is reset
            ' immediately afterwards.
            localSettings.Default.farbfenster_switch = True
            Globals.ThisAddIn.neue_Presi()
            localSettings.Default.farbfenster_switch = False
        End If

        Exit Sub


    End Sub

    ''' <summary>
    ''' Öffnet FarbSwitch: tauscht die Themenfarben der Objekte auf der aktiven Folie gegen andere
    ''' Themenfarben der Präsentation.
    ''' </summary>
    Sub btn_FarbSwitch_click(ByVal control As Microsoft.Office.Core.IRibbonControl)
        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If
        ' Shown modally; the handler returns after the dialog is closed.
        Dim farbwechsel As New FarbSwitch
        farbwechsel.ShowDialog()
    End Sub


    Sub btn_Vorlage_click(ByVal control As Microsoft.Office.Core.IRibbonControl)

        If localSettings.Default.debugmeldungen = True Then
            MsgBox("btn_Vorlage_click gestartet")
        End If

        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If

        If localSettings.Default.debugmeldungen = True Then
            MsgBox("ProtectedView wurde überprüft!")
        End If


        Dim my_Vorlage As String

        On Error GoTo L0

        ' Only the id btn_Vorlage_en selects the English template; every other control id gets the
        ' German one.
        If control.Id = "btn_Vorlage_en" Then
            my_Vorlage = globalSettings.Default.template_en
        Else
            my_Vorlage = globalSettings.Default.template_de
        End If
        

        If localSettings.Default.debugmeldungen = True Then
            MsgBox("VorlagenName = " & my_Vorlage)
        End If

        On Error GoTo L0

        ' The arguments are ReadOnly, Untitled and WithWindow. The template therefore opens as an
        ' untitled read-only copy in its own window, so saving asks for a new name.
        ppt.Presentations.Open(my_Vorlage, MsoTriState.msoTrue, MsoTriState.msoTrue, MsoTriState.msoTrue)
        ribbon.ActivateTab("tab_Zalrino")
        Exit Sub

' Any error after the handler is set, including in ActivateTab, ends here and is reported as a
' missing template.
L0:
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("btn_Vorlage_click gestartet")
        End If

        If localSettings.Default.Sprache = "DE" Then
            MsgBox("Vorlagedatei nicht gefunden.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, TOOLBARNAME)
        End If
        If localSettings.Default.Sprache = "EN" Then
            MsgBox("Template file not found.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, TOOLBARNAME)
        End If
        Exit Sub
    End Sub


    Sub btn_handbuch_click(control As Microsoft.Office.Core.IRibbonControl)

        Dim dateiname As String

        If localSettings.Default.test_GeschAns_aktiv = True Then

            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte geschützte Ansicht deaktivieren.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please deactivate protected view.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, TOOLBARNAME)
            End If
        Else

            'temp_ordner erzeugen
            If System.IO.Directory.Exists(globalSettings.Default.TempOrdner) = False Then
                If IO.Directory.Exists(globalSettings.Default.TempOrdner) = False Then
                    IO.Directory.CreateDirectory(globalSettings.Default.TempOrdner)
                End If
            End If

            ' The application version is part of the name, so manuals from different add-in
            ' versions get separate temp files.
            dateiname = "ZalriNo-Toolbar_Manual_" + My.Application.Info.Version.ToString + ".pdf"

            ' Until the PDF has been written and started, every error jumps to the "already
            ' opened" message, including a failed delete of a file held by a viewer.
            On Error GoTo L1
            'prüfen ob Datei schon geöffnet ist
            If ppt.ActivePresentation.Name = dateiname Then
                GoTo L1
            End If


            Dim filename As String
            Dim fm2 As Integer
            ' FreeFile returns an unused file number for the FileOpen, FilePut and FileClose calls
            ' that follow.
            fm2 = FreeFile()
            filename = globalSettings.Default.TempOrdner + dateiname
            ' A binary open keeps the bytes of a longer file written before, so that file goes
            ' first; one still open in a viewer fails here and goes to L1.
            If IO.File.Exists(filename) Then IO.File.Delete(filename)

            ' The control id chooses between the two resource pairs, and Sprache chooses the
            ' language within a pair.
            If control.Id = "btn_handbuch_single" Then 'handbuch finden
                FileOpen(fm2, filename, OpenMode.Binary, , )
                If localSettings.Default.Sprache = "DE" Then
                    FilePut(fm2, My.Resources.Resource1.ZalriNo_Anleitung_Data_Link_v1)
                End If
                If localSettings.Default.Sprache = "EN" Then
                    FilePut(fm2, My.Resources.Resource1.ZalriNo_Anleitung_Data_Link_v1_en)
                End If
                FileClose(fm2)
                ' Process.Start on a PDF path opens it with the program Windows has registered for
                ' that file type.
                Process.Start(filename)
                ' From here, only a failing ActivateTab leads to the "not found" message.
                On Error GoTo L0
                ribbon.ActivateTab("tab_Zalrino")
                Exit Sub

            Else 'Anleitung finden
                FileOpen(fm2, filename, OpenMode.Binary, , )
                If localSettings.Default.Sprache = "DE" Then
                    FilePut(fm2, My.Resources.Resource1.BrasaVio_Handbuch_v1)
                End If
                If localSettings.Default.Sprache = "EN" Then
                    FilePut(fm2, My.Resources.Resource1.BrasaVio_Manual_v1_en)
                End If
                FileClose(fm2)
                Process.Start(filename)
                On Error GoTo L0
                ribbon.ActivateTab("tab_Zalrino")

                Exit Sub
            End If


L0:
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Handbuch nicht gefunden.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Manual file not found.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, TOOLBARNAME)
            End If

L1:
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Handbuch ist bereits geöffnet.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Manual already opened.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, TOOLBARNAME)
            End If

        End If
    End Sub


    Sub btn_kontakt_click(ByVal control As Microsoft.Office.Core.IRibbonControl)

        If localSettings.Default.debugmeldungen = True Then
            MsgBox("btn_kontakt_click geladen")
        End If


        On Error GoTo L0

        ' Opens the contact page in the default browser. If no handler can start, the error is
        ' caught and reported.
        Process.Start("http://www.vendor.example/kontakt/")
        Exit Sub
L0:
        
        If localSettings.Default.Sprache = "DE" Then
            MsgBox("URL nicht gefunden.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)
        End If
        If localSettings.Default.Sprache = "EN" Then
            MsgBox("URL not found", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)
        End If
        Exit Sub
    End Sub


    Sub btn_Bibo_Click(ByVal control As Microsoft.Office.Core.IRibbonControl)

        If localSettings.Default.debugmeldungen = True Then
            MsgBox("btn_Bibo_Click gestartet")
        End If

        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If

        ' An unknown control id leaves the placeholder "Leer", which is passed to Open as it
        ' stands. If that open fails, the handler reports a missing library.
        Dim my_bibliothek As String = "Leer"

        If control.Id = "btn_ChartBibo" Then
            my_bibliothek = globalSettings.Default.library_chart
        ElseIf control.Id = "btn_DiagrammBibo" Then
            my_bibliothek = globalSettings.Default.library_diagram
        ElseIf control.Id = "btn_flexBibo" Then
            my_bibliothek = globalSettings.Default.library_flex
        End If

        On Error GoTo L0
        ' Libraries open read-only and untitled with a window, the same way templates do.
        ppt.Presentations.Open(my_bibliothek, MsoTriState.msoTrue, MsoTriState.msoTrue, MsoTriState.msoTrue)
        ribbon.ActivateTab("tab_Zalrino")
        Exit Sub

L0:
        If localSettings.Default.Sprache = "DE" Then
            MsgBox("Bibliothek nicht gefunden.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, TOOLBARNAME)
        End If
        If localSettings.Default.Sprache = "EN" Then
            MsgBox("Library not found.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, TOOLBARNAME)
        End If
        Exit Sub

    End Sub

    Sub btn_Hoehe_Click(control As Microsoft.Office.Core.IRibbonControl)

        If localSettings.Default.debugmeldungen = True Then
            MsgBox("btn_Hoehe_Click gestartet")
        End If

        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If

        ' While protected view is flagged, this only hides the task pane and gives no message.
        If localSettings.Default.test_GeschAns_aktiv = True Then
            Globals.ThisAddIn.Aufgabenbereich_global.Visible = False
            Exit Sub
        End If

        If localSettings.Default.debugmeldungen = True Then
            MsgBox("ProtectedView wurde überprüft!")
        End If

        ' Any COM error from here on, such as having no active window, ends in the generic error
        ' message.
        On Error GoTo L1


        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please open a presentation.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            Exit Sub
        End If

        Dim iii As Integer

        With ppt.ActiveWindow.Selection
            If .Type = Microsoft.Office.Interop.PowerPoint.PpSelectionType.ppSelectionShapes Then
                If .ShapeRange.Count > 1 Then
                    ' Each shape after the first takes the height of ShapeRange(1). With heights
                    ' 50, 80 and 30, all three end up at 50. Width and position are not changed.
                    For iii = 2 To .ShapeRange.Count
                        .ShapeRange(iii).Height = .ShapeRange(1).Height
                    Next
                Else
                    ' This hint is German only, whatever Sprache is set to, and the same hint is
                    ' shown when the selection is not a set of shapes.
                    MsgBox("Bitte markieren Sie mindestens 2 Objekte", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
            Else
                MsgBox("Bitte markieren Sie mindestens 2 Objekte", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
        End With

        Exit Sub

L1:
        If localSettings.Default.Sprache = "DE" Then
            MsgBox("Es ist ein Fehler aufgetreten.", MsgBoxStyle.Exclamation, TOOLBARNAME)

        End If
        If localSettings.Default.Sprache = "EN" Then
            MsgBox("An Error has occured.", MsgBoxStyle.Exclamation, TOOLBARNAME)
        End If
        Exit Sub
    End Sub

End Class
