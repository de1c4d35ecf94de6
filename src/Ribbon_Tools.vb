' Ribbon button handlers that manage a presentation's agenda slides: rebuilding the agenda from
' its first slide, deleting every agenda slide, showing help text and choosing a marker shape.
' Each handler runs the same gate first: an optional debug message, a licence check, a silent exit
' when test_GeschAns_aktiv is set, then a check for an open presentation and a slide in normal
' view, with a jump to a shared Fehler1 message when the view check fails. Agenda slides are
' recognised by a non-empty FC_Agendaslide tag, the first one by the value "1", and the marker by
' the name or tag FC_Markierung. User messages are picked by the Sprache setting, with texts for
' DE and EN.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint
Imports Microsoft.Win32
Partial Public Class Ribbon
    Implements Microsoft.Office.Core.IRibbonExtensibility
#Region "Callbacks TOOL"
    ''' <summary>
    ''' Rebuilds the agenda in three steps. It keeps only the lowest-indexed agenda slide, pastes
    ''' copies of that slide where every other agenda slide stood, then calls
    ''' build_or_refresh_agenda. The control argument is not read.
    ''' </summary>
    Public Sub btn_renew_agenda_click(ByVal control As Microsoft.Office.Core.IRibbonControl)
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("btn_renew_agenda_click geladen")
        End If
        ' Both licence calls run, since VB's And does not short-circuit. The handler stops only
        ' when neither licence_ok nor the per-button check for this handler's name passes.
        If licence_ok() = False And licence_single_ok("btn_renew_agenda_click") = False Then
            ablaufinfo()
            Exit Sub
        End If
        ' When this setting is on, the button does nothing and shows no message.
        If localSettings.Default.test_GeschAns_aktiv = True Then
            Exit Sub
        End If
        If ppt.Presentations.Count = 0 Then 'Abbruch, wenn keine Presentation existiert
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Keine Presentation geöffnet!", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("No presentation found!", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
            End If
            Exit Sub
        End If
        ' Any view other than normal goes to the shared Fehler1 message at the end of the method.
        If ppt.ActiveWindow.ViewType <> PowerPoint.PpViewType.ppViewNormal Then 'Abbruch, wenn Ansicht nicht normal
            GoTo Fehler1
        End If
        ' The active-slide probe runs with errors suppressed. Error handling goes back to the
        ' default right after it, so errors in the slide work below are raised normally.
        On Error Resume Next
        If IsError(ActiveSlide().Shapes.Count) Then
            GoTo Fehler1
        End If
        On Error GoTo 0
        Dim i As Integer
        Dim existiert As Boolean = False
        'pruefen, ob agenda existiert
        For i = 1 To ppt.ActivePresentation.Slides.Count
            ' Any non-empty FC_Agendaslide tag marks an agenda slide, and one hit is enough to
            ' know an agenda exists.
            If ppt.ActivePresentation.Slides(i).Tags("FC_Agendaslide") <> "" Then 'agendaslide
                existiert = True
                Exit For
            End If
        Next
        If existiert = False Then 'wenn Agenda nicht vorhanden ist
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Keine Agenda vorhanden!", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("No agenda found!", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
            End If
            Exit Sub
        End If
        Dim frage_text As String = ""
        Dim frage As String
        If localSettings.Default.Sprache = "DE" Then
            frage_text = "Soll die komplette Agenda neu aufgebaut werden?"
        End If
        If localSettings.Default.Sprache = "EN" Then
            frage_text = "Should the agenda completely be reset?"
        End If
        ' Answering No cancels before anything is deleted.
        frage = MsgBox(frage_text, MsgBoxStyle.YesNo, TOOLBARNAME)
        'Antwort abfragen
        If frage = vbNo Then
            Exit Sub
        End If  'Ende Abbruch durch user
        'wenn vorhanden, dann alle anderen löschen
        Dim agenda_folien(1000) As Integer
        Dim j As Integer
        Dim anzahl As Integer = 0
        j = 0
        j = ppt.ActivePresentation.Slides.Count
        Do Until j < 1
            If ppt.ActivePresentation.Slides(j).Tags("FC_Agendaslide") <> "" Then 'agendaslide
                agenda_folien(anzahl) = ppt.ActivePresentation.Slides(j).SlideIndex
                anzahl = anzahl + 1
            End If
            j = j - 1
        Loop
        j = 0
        ' Deleting from the highest index down keeps the remaining stored indices valid, because
        ' removing a slide only shifts the slides after it. Example: agenda slides at 2, 5 and 9
        ' give the list 9, 5, 2 with anzahl 3, so slides 9 and 5 are deleted and slide 2 stays.
        ' With a single agenda slide, nothing is deleted.
        For j = 0 To anzahl - 2 'anzahl-2, damit die ERSTE Agendafolie bestehen bleibt!
            ppt.ActivePresentation.Slides(agenda_folien(j)).Delete()
        Next
        'erste Agendafolie kopieren und klonen 
        ppt.ActivePresentation.Slides(agenda_folien(anzahl - 1)).Copy()
        ' Pasting runs from the lowest former position upward, so each copy lands at the index its
        ' deleted slide had. Continuing the example, the copy goes to 5 first, which moves the
        ' slides that had shifted to 5 to 7 back to 6 to 8. The copy at 9 then restores the
        ' original layout.
        j = anzahl - 2
        Do Until j < 0
            ppt.ActivePresentation.Slides.Paste(agenda_folien(j))
            j = j - 1
        Loop
        ' The agenda content is then refreshed by build_or_refresh_agenda, working on the slide
        ' layout restored above.
        build_or_refresh_agenda() 'agenda neu aufbauen
        Exit Sub
' Reached from the view check or the active-slide probe.
Fehler1:
        If localSettings.Default.Sprache = "DE" Then
            MsgBox("Bitte eine Folie in der Standardansicht auswählen.", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
        End If
        If localSettings.Default.Sprache = "EN" Then
            MsgBox("Please select a slide in standard view.", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
        End If
    End Sub
    ''' <summary>
    ''' Removes every slide whose FC_Agendaslide tag is non-empty. It runs the same gate and asks
    ''' for the same kind of confirmation as the rebuild handler.
    ''' </summary>
    Public Sub btn_del_agenda_click(ByVal control As Microsoft.Office.Core.IRibbonControl)
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("btn_del_agenda_click geladen")
        End If
        If licence_ok() = False And licence_single_ok("btn_del_agenda_click") = False Then
            ablaufinfo()
            Exit Sub
        End If
        If localSettings.Default.test_GeschAns_aktiv = True Then
            Exit Sub
        End If
        If ppt.Presentations.Count = 0 Then 'Abbruch, wenn keine Presentation existiert
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Keine Presentation geöffnet!", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("No presentation found!", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
            End If
            Exit Sub
        End If
        If ppt.ActiveWindow.ViewType <> PowerPoint.PpViewType.ppViewNormal Then 'Abbruch, wenn Ansicht nicht normal
            GoTo Fehler1
        End If
        On Error Resume Next
        If IsError(ActiveSlide().Shapes.Count) Then
            GoTo Fehler1
        End If
        On Error GoTo 0
        Dim i As Integer
        Dim existiert As Boolean = False
        'pruefen, ob agenda existiert
        For i = 1 To ppt.ActivePresentation.Slides.Count
            If ppt.ActivePresentation.Slides(i).Tags("FC_Agendaslide") <> "" Then 'agendaslide
                existiert = True
                Exit For
            End If
        Next
        If existiert = False Then 'wenn Agenda nicht vorhanden ist
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Keine Agenda zum Löschen vorhanden!", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("No agenda found!", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
            End If
            Exit Sub
        End If
        Dim frage_text As String = ""
        Dim frage As String
        If localSettings.Default.Sprache = "DE" Then
            frage_text = "Soll die komplette Agenda wirklich gelöscht werden?"
        End If
        If localSettings.Default.Sprache = "EN" Then
            frage_text = "Should the agenda completely be removed?"
        End If
        ' A No answer leaves the presentation untouched.
        frage = MsgBox(frage_text, MsgBoxStyle.YesNo, TOOLBARNAME)
        'Antwort abfragen
        If frage = vbNo Then
            Exit Sub
        End If  'Ende Abbruch durch user
        ' Indices are collected backwards as in btn_renew_agenda_click, so the list runs from the
        ' highest slide index to the lowest.
        Dim agenda_folien(1000) As Integer
        Dim j As Integer
        Dim anzahl As Integer = 0
        j = 0
        j = ppt.ActivePresentation.Slides.Count
        Do Until j < 1
            If ppt.ActivePresentation.Slides(j).Tags("FC_Agendaslide") <> "" Then 'agendaslide
                agenda_folien(anzahl) = ppt.ActivePresentation.Slides(j).SlideIndex
                anzahl = anzahl + 1
            End If
            j = j - 1
        Loop
        j = 0
        ' Unlike the rebuild, the first agenda slide is included here. Going from the highest
        ' index down means each stored index still points at the right slide when its turn comes.
        ' Example: agenda slides 3 and 7 are deleted as 7, then 3.
        For j = 0 To anzahl - 1 'Alle Agendafolien löschen
            ppt.ActivePresentation.Slides(agenda_folien(j)).Delete()
        Next
        Exit Sub
Fehler1:
        If localSettings.Default.Sprache = "DE" Then
            MsgBox("Bitte eine Folie in der Standardansicht auswählen.", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
        End If
        If localSettings.Default.Sprache = "EN" Then
            MsgBox("Please select a slide in standard view.", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
        End If
    End Sub
    ''' <summary>
    ''' Shows a fixed help text about creating, editing, resetting, deleting and adapting the
    ''' agenda. It changes nothing in the presentation, yet it still needs an open presentation and
    ''' a slide in normal view.
    ''' </summary>
    Public Sub btn_agenda_hlp_click(ByVal control As Microsoft.Office.Core.IRibbonControl)
        Dim hlptext As String
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("btn_agenda_hlp_click geladen")
        End If
        If licence_ok() = False And licence_single_ok("btn_agenda_hlp_click") = False Then
            ablaufinfo()
            Exit Sub
        End If
        If localSettings.Default.test_GeschAns_aktiv = True Then
            Exit Sub
        End If
        If ppt.Presentations.Count = 0 Then 'Abbruch, wenn keine Presentation existiert
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Keine Presentation geöffnet!", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("No presentation found!", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
            End If
            Exit Sub
        End If
        If ppt.ActiveWindow.ViewType <> PowerPoint.PpViewType.ppViewNormal Then 'Abbruch, wenn Ansicht nicht normal
            GoTo Fehler1
        End If
        On Error Resume Next
        If IsError(ActiveSlide().Shapes.Count) Then
            GoTo Fehler1
        End If
        On Error GoTo 0
        ' The help text is built line by line for the chosen language. A single vbNewLine
        ' separates paragraphs and a double one separates sections.
        If localSettings.Default.Sprache = "DE" Then
            hlptext = "ERSTELLEN:"
            hlptext += vbNewLine + "Die Hauptfunktion Agenda einfügen/aktualisieren fügt eine Agenda-Masterfolie ein, wobei Sie die Quelle frei wählen können (Firmentemplate, eigene Folie, Standardtemplate)."
            hlptext += vbNewLine + "Geben Sie Ihre Agendapunkte auf dieser ein und löschen Sie überschüssige und starten Sie die Funktion erneut, um die weiteren Agendafolien automatisch zu erstellen."
            hlptext += vbNewLine + "Dabei wird der Inhalt der 1. Agendafolie für alle weiteren übernommen. Überschüssige Kapitelnummern werden ausgeblendet - löschen Sie diese also nicht, falls Sie später weitere Kapitel hinzufügen wollen. Die Formatierung des 1. Kapitels wird für das jeweils aktuelle Kapitel übernommen, die des 2. für alle anderen."
            hlptext += vbNewLine + vbNewLine + "BEARBEITEN:"
            hlptext += vbNewLine + "Wollen Sie die Agendapunkte bearbeiten, ändern Sie diese LEDIGLICH auf der ERSTEN Agendafolie und drücken erneut auf Agenda einfügen/aktualisieren. Dadurch werden die neuen Kapitelnamen auf die anderen Agendafolien übernommen und je nach Bedarf neue Agendafolien erstellt oder überschüssige entfernt."
            hlptext += vbNewLine + vbNewLine + "NEU AUFBAUEN / LÖSCHEN:"
            hlptext += vbNewLine + "Im Untermenü finden Sie die Funktion zum Neuaufbau der Agenda. Diese LÖSCHT alle Agendafolien bis auf die erste und baut die Agenda basierend auf der 1. Agendafolie komplett neu auf."
            hlptext += vbNewLine + "Die Löschfunktion entfernt ALLE Agendafolien aus der Präsentation."
            hlptext += vbNewLine + vbNewLine + "TEMPLATE ANPASSEN:"
            hlptext += vbNewLine + "In den erweiterten Agendafunktionen finden Sie Befehle zum Anpassen des Templates. So können Sie hier den Agendamarker definieren. Dieser kann EIN beliebiges Objekt sein, welches auf den Agendafolien das aktuelle Kapitel anzeigt."
            hlptext += vbNewLine + "Zudem können Sie die Kapitelnummern und deren Sichthbarkeit definieren. Kapitelnummern müssen aus Nummern bestehen, die über die Funktion Zahlen einfügen der ZalriNo-Toolbar eingefügt wurden und definieren die Position des jeweiligen Kapitels, an der der Agendamarker ausgerichtet wird."
        End If
        If localSettings.Default.Sprache = "EN" Then
            hlptext = "CREATE:"
            hlptext += vbNewLine + "The main function Insert / Update agenda inserts a master slide from the chosen source."
            hlptext += vbNewLine + "Please enter your agenda points there and start the function again to create the other agenda slides automatically."
            hlptext += vbNewLine + "Here the content of the 1. agenda slide will be used to set up all the other ones. The format of the 1. chapter will be used for the current chapter, while the format of the 2. chapter works as template for all other agenda slides."
            hlptext += vbNewLine + vbNewLine + "EDIT / UPDATE:"
            hlptext += vbNewLine + "To edit the agenda points, alter the text ONLY on the FIRST agenda slide an restart the function to update all the other agenda slides. If needed new agenda slides will be created or unecessary ones removed automatically."
            hlptext += vbNewLine + vbNewLine + "RESET / DELETE:"
            hlptext += vbNewLine + "In the sub menu you can find the function to reset the agenda. It DELETES all agenda slides but the first one and rebuilds the agenda based on the 1. agenda slide."
            hlptext += vbNewLine + "The Delete agenda function removes ALL agenda slides of the presentation."
            hlptext += vbNewLine + vbNewLine + "ADAPT TEMPLATE:"
            hlptext += vbNewLine + "At the advanced agenda options you can adapt the templates by defining the agenda marker. This can be any SINGLE object, which will highlight the actual chapter."
            hlptext += vbNewLine + "Here you can also define the chapter numbers and their visibilty. Chapter numbers need to be numbers created with the function Insert numbers of the ZalriNo-Toolbar and define the position of the corresponding chapter where the agenda marker will be aligned with."
        End If
        ' This dialog uses its own fixed title instead of TOOLBARNAME.
        MsgBox(hlptext, MsgBoxStyle.Information, "ZalriNo-Toolbar: Agenda")
        Exit Sub
Fehler1:
        If localSettings.Default.Sprache = "DE" Then
            MsgBox("Bitte eine Folie in der Standardansicht auswählen.", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
        End If
        If localSettings.Default.Sprache = "EN" Then
            MsgBox("Please select a slide in standard view.", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
        End If
    End Sub
    ''' <summary>
    ''' Turns the single selected shape on the first agenda slide into the agenda marker by naming
    ''' it FC_Markierung and adding an FC_Markierung tag. It refuses shapes that already are a
    ''' marker, agenda text or an agenda number. If the slide already holds a marker, it shows and
    ''' selects that one instead.
    ''' </summary>
    Public Sub btn_define_agenda_marker_click(ByVal control As Microsoft.Office.Core.IRibbonControl)
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("btn_define_agenda_marker geladen")
        End If
        If licence_ok() = False And licence_single_ok("btn_define_agenda_marker_click") = False Then
            ablaufinfo()
            Exit Sub
        End If
        If localSettings.Default.test_GeschAns_aktiv = True Then
            Exit Sub
        End If
        If ppt.Presentations.Count = 0 Then 'Abbruch, wenn keine Presentation existiert
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Keine Presentation geöffnet!", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("No presentation found!", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
            End If
            Exit Sub
        End If
        If ppt.ActiveWindow.ViewType <> PowerPoint.PpViewType.ppViewNormal Then 'Abbruch, wenn Ansicht nicht normal
            GoTo Fehler1
        End If
        On Error Resume Next
        If IsError(ActiveSlide().Shapes.Count) Then
            GoTo Fehler1
        End If
        On Error GoTo 0
        ' Reading ShapeRange raises an error when the selection holds no shapes, and that error is
        ' routed to label 2.
        On Error Resume Next
        'markieren, ob shape ausgewählt
        Dim auswahl_anzahl As Integer = ppt.ActiveWindow.Selection.ShapeRange.Count
        If Err.Number <> 0 Then
            GoTo 2 'oder gehe zu 2, falls shape nicht selektiert, 
        End If
        On Error GoTo 0
        ' Exactly one shape is needed; several shapes also lead to label 2.
        If ppt.ActiveWindow.Selection.ShapeRange.Count <> 1 Then
            GoTo 2 'oder gehe zu 2, falls zu viele shapes  ausgewählt
        End If 'nur ein Shape wird bearbeitet
        'prüfen, ob Shape = Markierungsobjekt
        If ppt.ActiveWindow.Selection.ShapeRange(1).Name = "FC_Markierung" Or ppt.ActiveWindow.Selection.ShapeRange(1).Tags("FC_Markierung") <> "" Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Das gewählte Objekt ist bereits ein Markierungsobjekt.", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("The current object is already a marker object.", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
            End If
            Exit Sub
        End If
        'prüfen, dass auscheidungsobjekte ausgeschlossen werden
        If ppt.ActiveWindow.Selection.ShapeRange(1).Tags("FC_AgendaItem") <> "" Then 'Agendatext
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Das Markierungsobjekt kann nicht der Agendatext sein.", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("The marker object cannot be the agenda text.", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
            End If
            Exit Sub
        End If
        If ppt.ActiveWindow.Selection.ShapeRange(1).Tags("FC_Nummer_Agenda") <> "" Then 'Agendanummer
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Das Markierungsobjekt kann keine Agendanummer sein.", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("The marker object cannot be an Agendanumber number.", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
            End If
            Exit Sub
        End If
        ' A chapter number is detected by a name starting with the nine characters FC_Nummer or by
        ' an FC_Nummer tag. Such a shape is still accepted as the marker, but its FC_Nummer tag is
        ' first removed and set again from the shape's current text.
        If Left(ppt.ActiveWindow.Selection.ShapeRange(1).Name, 9) = "FC_Nummer" Or ppt.ActiveWindow.Selection.ShapeRange(1).Tags("FC_Nummer") <> "" Then 'Kapitelnummer
            ppt.ActiveWindow.Selection.ShapeRange(1).Tags.Delete("FC_Nummer")
            ppt.ActiveWindow.Selection.ShapeRange(1).Tags.Add("FC_Nummer", ppt.ActiveWindow.Selection.ShapeRange(1).TextFrame.TextRange.Text)
        End If
        'Shape ist akzeptiert
        'prüfen ob aktuelle Folie 1. Agendafolie ist
        Dim i As Integer = 1
        Dim j As Integer = 1
        Dim aktueller_slide_ist_der_erste_agendaslide As Boolean = False
        ' The marker may only be defined on the slide whose FC_Agendaslide tag equals "1". Any
        ' other slide, later agenda slides included, goes to label 2.
        If ppt.ActivePresentation.Slides(ActiveSlide().SlideIndex).Tags("FC_Agendaslide") = "1" Then
            aktueller_slide_ist_der_erste_agendaslide = True
        End If
        If aktueller_slide_ist_der_erste_agendaslide = False Then
            GoTo 2
        End If 'Wenn Folie nicht der erste Agendaslide ist
        ' Looks through every shape on the slide, group members included, for an existing marker,
        ' and stops at the first one found instead of tagging the selection.
        For i = 1 To ppt.ActivePresentation.Slides(ActiveSlide().SlideIndex).Shapes.Count
            On Error Resume Next
            ' Reading GroupItems on a shape that is not a group raises an error. With Resume Next
            ' active, the Err.Number test below keeps such shapes out of the member loop.
            If ppt.ActivePresentation.Slides(ActiveSlide().SlideIndex).Shapes(i).GroupItems.Count > 0 Then 'gruppe!
                If Err.Number = 0 Then
                    For j = 1 To ppt.ActivePresentation.Slides(ActiveSlide().SlideIndex).Shapes(i).GroupItems.Count
                        If ppt.ActivePresentation.Slides(ActiveSlide().SlideIndex).Shapes(i).GroupItems(j).Name = "FC_Markierung" Or ppt.ActivePresentation.Slides(ActiveSlide().SlideIndex).Shapes(i).GroupItems(j).Tags("FC_Markierung") <> "" Then
                            'prüfen, dass nicht bereits ein Markierungsobjekt vorhanden ist
                            If localSettings.Default.Sprache = "DE" Then
                                MsgBox("Folie enthält bereits ein Markierungsobjekt. Dieses wird nun ausgewählt.", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
                            End If
                            If localSettings.Default.Sprache = "EN" Then
                                MsgBox("Slide alredy has a marker object, which will be selectd now.", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
                            End If
                            ' An existing marker may be hidden, so it is made visible before it is
                            ' selected for the user.
                            ppt.ActivePresentation.Slides(ActiveSlide().SlideIndex).Shapes(i).GroupItems(j).Visible = MsoTriState.msoTrue
                            ppt.ActivePresentation.Slides(ActiveSlide().SlideIndex).Shapes(i).GroupItems(j).Select(MsoTriState.msoTrue)
                            Exit Sub
                        End If
                    Next
                End If
            End If
            ' From here on any error jumps to label 2, so a failure while reading a top-level
            ' shape ends with the select-an-object message.
            On Error GoTo 2
            If ppt.ActivePresentation.Slides(ActiveSlide().SlideIndex).Shapes(i).Name = "FC_Markierung" Or ppt.ActivePresentation.Slides(ActiveSlide().SlideIndex).Shapes(i).Tags("FC_Markierung") <> "" Then
                'prüfen, dass nicht bereits ein Markierungsobjekt vorhanden ist
                If localSettings.Default.Sprache = "DE" Then
                    MsgBox("Folie enthält bereits ein Markierungsobjekt. Dieses wird nun ausgewählt.", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
                End If
                If localSettings.Default.Sprache = "EN" Then
                    MsgBox("Slide alredy has a marker object, which will be selectd now.", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
                End If
                ' A top-level marker is handled the same way as one inside a group: it is shown
                ' and selected, and the current selection stays untagged.
                ppt.ActivePresentation.Slides(ActiveSlide().SlideIndex).Shapes(i).Visible = MsoTriState.msoTrue
                ppt.ActivePresentation.Slides(ActiveSlide().SlideIndex).Shapes(i).Select(MsoTriState.msoTrue)
                Exit Sub
            End If
        Next i
        ' The selection is checked again before tagging. The new marker gets both the tag and the
        ' name that the checks above look for.
        If ppt.ActiveWindow.Selection.ShapeRange.Count = 1 Then
            ppt.ActiveWindow.Selection.ShapeRange(1).Tags.Add("FC_Markierung", "1")
            ppt.ActiveWindow.Selection.ShapeRange(1).Name = "FC_Markierung"
        Else
            GoTo 2
        End If
        Exit Sub
' Reached only from the view check or the active-slide probe. The Exit Sub after it keeps control
' from falling into label 2.
Fehler1:
        If localSettings.Default.Sprache = "DE" Then
            MsgBox("Bitte eine Folie in der Standardansicht auswählen.", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
        End If
        If localSettings.Default.Sprache = "EN" Then
            MsgBox("Please select a slide in standard view.", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
        End If
        Exit Sub
2:
        ' Label 2 handles every rejected selection: no shape, several shapes, a slide other than
        ' the first agenda slide, or an error during the shape scan.
        If localSettings.Default.Sprache = "DE" Then
            MsgBox("Bitte ein Objekt auf der 1. Agendafolie auswählen!", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
        End If
        If localSettings.Default.Sprache = "EN" Then
            MsgBox("Please select an object on the first agenda slide!", CType(MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, MsgBoxStyle), TOOLBARNAME)
        End If
    End Sub
#End Region
End Class
