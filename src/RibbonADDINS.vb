' Builds or refreshes a PowerPoint agenda that uses one slide per agenda item, each showing the
' same agenda text with the current item highlighted. Agenda slides are found by the slide tag
' FC_Agendaslide, which is renumbered 1..n on each refresh, and the text shape by the shape tag
' FC_AgendaItem. The agenda shape on the first tagged slide is copied to the clipboard and pasted
' onto every agenda slide. When no tagged slide exists, the new-agenda path inserts a slide from a
' template or from the embedded resource, or tags the user's selected text shape and jumps back to
' the build step. A refresh adds or deletes slides to match the item count, can link each item to
' its slide, reapplies highlight formatting, places a marker shape, and can rebuild or reorder
' sections.
Imports System.IO
Imports System.Drawing.Text
Imports System.Runtime.Serialization.Formatters.Binary

Imports Microsoft.Office.Interop.PowerPoint
Imports Microsoft.Office.Core
Imports System.Drawing
Imports System.Net.Mail

Imports System.Drawing.Imaging
Imports Microsoft.Office.Tools.Ribbon

Imports System.Runtime.InteropServices
Imports Microsoft.Win32

Imports Microsoft.Office.Interop.PowerPoint.PpSlideLayout
Imports System.Windows.Forms

Partial Public Class Ribbon

    ''' <summary>
    ''' Entry point for the agenda button. It checks the licence, the open presentation and Normal
    ''' view, then either refreshes an existing agenda from agenda_aufbauen or creates a new one
    ''' from neue_agenda. Control moves between blocks with GoTo. Each error label at the end shows
    ''' a German or English message and ends the call.
    ''' </summary>
    Sub build_or_refresh_agenda()


        ' Paragraph counter for the hyperlink loop over the pasted agenda shape.
        Dim common_loop As Object

        If localSettings.Default.debugmeldungen = True Then MsgBox("btn_agenda_click geladen")
        ' The run continues when either the general licence or the single-feature licence for this
        ' button is valid. Only when both checks fail is ablaufinfo called and the run ended.
        If licence_ok() = False And licence_single_ok("btn_agenda_click") = False Then
            ablaufinfo()
            Exit Sub
        End If

        ' When the ribbon button test setting is on, the method returns before touching any
        ' presentation.
        If localSettings.Default.test_GeschAns_aktiv = True Then ' Ribbon-Button-Test
            Exit Sub
        End If

        ' Messages exist only for the languages DE and EN. With any other Sprache value the method
        ' still exits, but shows no message.
        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Keine Presentation geöffnet!", vbExclamation, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("No presentation found!", vbExclamation, TOOLBARNAME)
            End If
            Exit Sub
        End If

        ' Agenda editing needs Normal view. Any other view goes to the message at fehler_normal.
        If ppt.ActiveWindow.ViewType <> PpViewType.ppViewNormal Then
            GoTo fehler_normal
        End If

        ' Probes the active slide while errors are suppressed. If the slide cannot be reached, the
        ' same Normal-view message is shown. Default error handling is restored right after.
        On Error Resume Next
        If IsError(ActiveSlide.Shapes.Count) Then
            GoTo fehler_normal
        End If
        On Error GoTo 0

' Re-entry point. The own-slide branch of neue_agenda jumps back here after tagging the selected
' shape, so a brand-new agenda is built by the same refresh code.
agenda_aufbauen:

        Dim i As Integer = 1
        Dim anzahlabschnitte_working As Integer
        Dim ausrichtung_landscape As Boolean = False


        ' ##################################
        ' prüfen, ob bereits agenda vorhanden


        Dim Position1 As Integer
        ' Holds agenda paragraph texts indexed by agenda number from 1. It is filled only in the
        ' 'Agendafolie führt' mode and later passed to insertSections.
        Dim section_name(300) As Object
        Dim kein_bereich As Boolean
        Dim variable1 As Object
        Dim zaehler1 As Integer
        Dim zaehler2 As Integer
        Dim zaehler3 As Integer
        Dim zaehler4 As Integer
        Dim zaehler_folien_mit_existierender_agenda As Integer
        Dim zaehler_folien_mit_existierender_agenda_first_slide_index As Integer
        Dim Datenfeld2(300) As Integer
        ' First maps each agenda number to the index of the slide carrying it, for hyperlinks. It
        ' is later resized to hold SlideIDs in agenda order for the section moves.
        Dim Datenfeld4(2000) As Integer
        Dim zaehler_anzahl_agendapunkte_in_dieser_folie As Integer
        Dim anzahl_alte_agendapunkte As Integer
        Dim AgendaGefunden As Boolean = False
        Dim anzahl_slides_ohneagenda_multiplizieren As Integer
        Dim anzahl_slides_zu_loeschen As Integer
        ' Collects the slide indices of surplus agenda slides, in descending order, for deletion.
        Dim Datenfeld3(1000) As Integer
        Dim PastedObject As Object

        kein_bereich = False


        'erstmal suchen, ob es eine agenda-slide gibt

        For i = 1 To ppt.ActivePresentation.Slides.Count
            ' The loop stops at the first tagged slide, so i keeps that slide's index. The shape
            ' loop below reads the agenda text from that slide.
            If ppt.ActivePresentation.Slides(i).Tags("FC_Agendaslide") <> "" Then
                AgendaGefunden = True
                Exit For
            End If
        Next i

        If AgendaGefunden = False Then
            GoTo neue_agenda
        End If


        zaehler_folien_mit_existierender_agenda = 0   'im Anschluss werden alle Folien mit einer bestehender Agenda gezählt (leider können vor der Agenda keine Folien eingefügt werden, da die Agenda dann nicht mehr richtig funktioniert
        zaehler2 = 0
        zaehler3 = 0
        ' Counts all tagged slides and leaves zaehler3 at the index of the last one. That slide is
        ' the one duplicated later when items are added.
        For zaehler2 = 1 To ppt.ActivePresentation.Slides.Count
            If ppt.ActivePresentation.Slides(zaehler2).Tags("FC_Agendaslide") <> "" Then
                zaehler_folien_mit_existierender_agenda = zaehler_folien_mit_existierender_agenda + 1
                zaehler3 = ppt.ActivePresentation.Slides(zaehler2).SlideIndex
            End If
        Next zaehler2


        ' ##################################
        ' Verknüpfungen testen und erneuern

        Dim contains_validation_status As Boolean
        contains_validation_status = False
        zaehler1 = 0
        zaehler2 = 0
        zaehler_anzahl_agendapunkte_in_dieser_folie = 1
        ' zaehler4 holds the number of sections. With zero sections, the section-driven rewrite
        ' below is skipped.
        zaehler4 = ppt.ActivePresentation.SectionProperties.Count
        ReDim section_name(300)
        anzahl_alte_agendapunkte = 0
        ' Set to the agenda slide's section index in 'Abschnitte führen' mode and stays 0
        ' otherwise. It serves as the offset s both for naming items and for moving slides to
        ' section starts.
        Dim first_slide_index_of_existing_agendapoints_in_the_selected_bereich As Integer = 0
        Dim zielwert As Integer

        ' Only the first shape tagged FC_AgendaItem on the first agenda slide is processed; the
        ' Exit For below leaves the loop after it.
        For zaehler2 = 1 To ppt.ActivePresentation.Slides(i).Shapes.Count
            If ppt.ActivePresentation.Slides(i).Shapes(zaehler2).Tags("FC_AgendaItem") <> "" Then

                ' Paragraphs(-1) covers the whole text, so Count gives the number of agenda items.
                ' An empty text ends the run without changes.
                zaehler_anzahl_agendapunkte_in_dieser_folie = ppt.ActivePresentation.Slides(i).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(-1).Count
                If zaehler_anzahl_agendapunkte_in_dieser_folie = 0 Then
                    Exit Sub
                End If

                ' After the dialog closes, its Text selects the mode. 'Abschnitte führen' rewrites
                ' the agenda from section names. 'Agendafolie führt' uses the agenda text as the
                ' source for new sections.
                Agenda_Bereiche_instanz.ShowDialog()
                If Agenda_Bereiche_instanz.DialogResult = vbAbort Or Agenda_Bereiche_instanz.DialogResult = vbCancel Then Exit Sub ' Ich beende alle weiteren Aktivitäten, so dass auch die agenda nicht eingefügt wird. inzwischen über Absturz aufgeklärt worden, dass vbAbort ein Laufzeitfehler verursacht.
                If zaehler4 > 0 Then ' nur, wenn überhaupt Abschnitte vorhanden sind
                    Position1 = ppt.ActivePresentation.Slides(i).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(1, -1).Text.Length - 1
                    variable1 = Left(ppt.ActivePresentation.Slides(i).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(1, -1).Text, Position1)

                    On Error Resume Next
                    If Math.Min(zaehler4, zaehler_anzahl_agendapunkte_in_dieser_folie) > 1 Then
                        Position1 = ppt.ActivePresentation.Slides(i).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(2, -1).Text.Length - 1
                        variable1 = Left(ppt.ActivePresentation.Slides(i).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(2, -1).Text, Position1)
                    End If

                    If Math.Min(zaehler4, zaehler_anzahl_agendapunkte_in_dieser_folie) > 2 Then
                        Position1 = ppt.ActivePresentation.Slides(i).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(3, -1).Text.Length - 1
                        variable1 = Left(ppt.ActivePresentation.Slides(i).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(3, -1).Text, Position1)
                    End If
                    On Error GoTo 0

                    ' Sections lead: the agenda gets one item per section, from the agenda slide's
                    ' own section to the last. Example: 5 sections with the agenda slide in
                    ' section 2 give 5 - 2 + 1 = 4 items, named after sections 2 to 5.
                    If Agenda_Bereiche_instanz.Text = "Abschnitte führen" Then
                        first_slide_index_of_existing_agendapoints_in_the_selected_bereich = ppt.ActivePresentation.Slides(i).sectionIndex
                        'ggfs. Abschnitts-Überschriften neu anlegen (wenn die notwendigen Einträge nicht vorhenden sind)
                        anzahl_alte_agendapunkte = zaehler4 - first_slide_index_of_existing_agendapoints_in_the_selected_bereich + 1
                        ' Deletes the last paragraph n - 2 times, so the rewrite starts from the
                        ' first two existing, already formatted paragraphs.
                        For zaehler1 = 3 To zaehler_anzahl_agendapunkte_in_dieser_folie
                            ppt.ActivePresentation.Slides(i).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(ppt.ActivePresentation.Slides(i).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(-1).Count, -1).Delete()
                        Next zaehler1
                        ' Writes section names into paragraphs 1 up to the new item count. A
                        ' paragraph break is inserted after each name except the last, so the next
                        ' name gets its own paragraph. Iterations beyond the item count match
                        ' neither condition and change nothing.
                        For zaehler1 = 1 To zaehler4 + first_slide_index_of_existing_agendapoints_in_the_selected_bereich - 1
                            If zaehler1 <= (zaehler4 - first_slide_index_of_existing_agendapoints_in_the_selected_bereich + 1) Then
                                'nur den Text von Punkt zaehler1 ersetzen (Absatzmarke und Format bleiben); der letzte Name ersetzt zugleich die übrigen alten Punkte
                                If zaehler1 < anzahl_alte_agendapunkte Then ppt.ActivePresentation.Slides(i).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(zaehler1, -1).TrimText.Text = ppt.ActivePresentation.SectionProperties.Name(Math.Max(zaehler1 + first_slide_index_of_existing_agendapoints_in_the_selected_bereich - 1, 1)) Else ppt.ActivePresentation.Slides(i).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(zaehler1, zaehler_anzahl_agendapunkte_in_dieser_folie).Text = ppt.ActivePresentation.SectionProperties.Name(Math.Max(zaehler1 + first_slide_index_of_existing_agendapoints_in_the_selected_bereich - 1, 1))
                            End If
                            If zaehler1 < (zaehler4 - first_slide_index_of_existing_agendapoints_in_the_selected_bereich + 1) Then
                                ppt.ActivePresentation.Slides(i).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(zaehler1, -1).InsertAfter(vbCr)
                            End If
                        Next zaehler1

                        'überzählige Folien löschen (wenn die notwendigen Einträge nicht vorhenden sind)
                        zaehler_anzahl_agendapunkte_in_dieser_folie = ppt.ActivePresentation.Slides(i).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(-1).Count
                        ' Deletes trailing paragraphs until exactly anzahl_alte_agendapunkte
                        ' remain. That number then becomes the item count used for duplicating and
                        ' deleting slides.
                        For zaehler1 = 1 To zaehler_anzahl_agendapunkte_in_dieser_folie - anzahl_alte_agendapunkte
                            ppt.ActivePresentation.Slides(i).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(ppt.ActivePresentation.Slides(i).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(-1).Count, -1).Delete()
                        Next zaehler1

                        zaehler_anzahl_agendapunkte_in_dieser_folie = anzahl_alte_agendapunkte


                    End If
                End If

                ' Agenda slide leads: each paragraph's text is stored by position in section_name.
                ' The trailing paragraph mark is stripped from every paragraph except the last.
                ' These texts are used for the section rebuild after the slides are updated.
                If Agenda_Bereiche_instanz.Text = "Agendafolie führt" Then

                    ' This flag later triggers deleting and recreating all sections.
                    contains_validation_status = True

                    If contains_validation_status = True Then
                        For zaehler1 = 1 To ppt.ActivePresentation.Slides(i).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(-1).Count
                            If zaehler1 < ppt.ActivePresentation.Slides(i).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(-1).Count Then
                                section_name(zaehler1) = Left(ppt.ActivePresentation.Slides(i).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(zaehler1, -1).Text, ppt.ActivePresentation.Slides(i).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(zaehler1, -1).Length - 1)
                            Else

                                section_name(zaehler1) = ppt.ActivePresentation.Slides(i).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(zaehler1, -1).Text
                            End If
                        Next zaehler1
                    End If
                End If

                ' The agenda shape goes to the clipboard. Each agenda slide later has its own
                ' agenda shape replaced by this copy, so all slides show the same text.
                ppt.ActivePresentation.Slides(i).Shapes(zaehler2).Copy()
                Exit For ' aus der FOR-schleife mit zaehler2 aussteigen

            End If


        Next zaehler2

agendendefinitionen_bleiben_im_ppt:


        'ggfs. soviele Folien duplizieren wie Agendapunkte vorhanden
        zaehler1 = 0
        ' Adds as many copies of the last agenda slide as there are items beyond the existing
        ' agenda slides. Example: 3 agenda slides and 5 items give 2 duplicates.
        If zaehler_folien_mit_existierender_agenda < zaehler_anzahl_agendapunkte_in_dieser_folie Then
            anzahl_slides_ohneagenda_multiplizieren = zaehler_anzahl_agendapunkte_in_dieser_folie - zaehler_folien_mit_existierender_agenda
            For zaehler1 = 1 To anzahl_slides_ohneagenda_multiplizieren
                ppt.ActivePresentation.Slides(zaehler3).Duplicate()
            Next zaehler1
        End If

        ' Agendafolien neu durchnummerieren
        Dim agendafolien_nummer As Integer = 0
        ' Renumbers every tagged slide in slide order as 1..k. Tag numbers then match item
        ' positions, whatever duplicates or gaps existed before.
        For zaehler4 = 1 To ppt.ActivePresentation.Slides.Count
            If ppt.ActivePresentation.Slides(zaehler4).Tags("FC_Agendaslide") <> "" Then
                agendafolien_nummer = agendafolien_nummer + 1
                ppt.ActivePresentation.Slides(zaehler4).Tags.Delete("FC_Agendaslide")
                ppt.ActivePresentation.Slides(zaehler4).Tags.Add("FC_Agendaslide", CStr(agendafolien_nummer))
            End If
        Next zaehler4

        'ggfs. soviele Agendafolien löschen wie Agendapunkte entfernt werden müssen

        zaehler1 = 0
        Dim zaehler_anzahl_agendafolien_alt As Integer
        Dim zaehler_anzahl_agendafolien_alt_first_slide_index As Integer

        zaehler_anzahl_agendafolien_alt = 0
        zaehler_anzahl_agendafolien_alt_first_slide_index = 0

        ReDim Datenfeld3(1000)
        ' When there are more agenda slides than items, the slides numbered above the item count
        ' are collected. Walking from the last slide backwards stores their indices in descending
        ' order. Deleting in that order never shifts an index that is still to be used. Example: 6
        ' agenda slides and 4 items remove the slides tagged 6 and 5, with 6 first.
        If zaehler_folien_mit_existierender_agenda > zaehler_anzahl_agendapunkte_in_dieser_folie Then
            zaehler_anzahl_agendafolien_alt_first_slide_index = ppt.ActivePresentation.Slides.Count
            While (zaehler_anzahl_agendafolien_alt_first_slide_index >= 1)
                If ppt.ActivePresentation.Slides(zaehler_anzahl_agendafolien_alt_first_slide_index).Tags("FC_Agendaslide") <> "" Then
                    If ppt.ActivePresentation.Slides(zaehler_anzahl_agendafolien_alt_first_slide_index).Tags("FC_Agendaslide") > zaehler_anzahl_agendapunkte_in_dieser_folie Then
                        Datenfeld3(zaehler_anzahl_agendafolien_alt) = ppt.ActivePresentation.Slides(zaehler_anzahl_agendafolien_alt_first_slide_index).SlideIndex
                        zaehler_anzahl_agendafolien_alt = zaehler_anzahl_agendafolien_alt + 1
                    End If
                End If
                zaehler_anzahl_agendafolien_alt_first_slide_index = zaehler_anzahl_agendafolien_alt_first_slide_index - 1
            End While
        End If

        zaehler_anzahl_agendafolien_alt_first_slide_index = 0

        For zaehler_anzahl_agendafolien_alt_first_slide_index = 0 To zaehler_anzahl_agendafolien_alt - 1

            ppt.ActivePresentation.Slides(Datenfeld3(zaehler_anzahl_agendafolien_alt_first_slide_index)).Delete()

        Next zaehler_anzahl_agendafolien_alt_first_slide_index


        ' Verknüpfungen ersetzen
        zaehler1 = 0
        zaehler2 = 0
        zaehler_folien_mit_existierender_agenda_first_slide_index = 0
        Dim zaehler_agendaslides_mit_index_bis_zu As Integer = 0
        ReDim Datenfeld4(2000)
        zielwert = 0

        ' With links on, Datenfeld4 maps each agenda number to the index of its slide. These
        ' indices are used below as hyperlink targets.
        If localSettings.Default.AgendaLinksOn Then
            zielwert = ppt.ActivePresentation.Slides.Count
            For zaehler1 = 1 To zielwert
                If ppt.ActivePresentation.Slides(zaehler1).Tags("FC_Agendaslide") <> "" Then
                    ' Stops the run once an agenda slide numbered 1999 has been recorded, before a
                    ' higher number could pass the array bound of 2000.
                    If Datenfeld4(1999) <> 0 Then
                        If localSettings.Default.Sprache = "DE" Then
                            MsgBox("Zu viele Folien!", vbCritical, TOOLBARNAME) ' Ein Array wird nicht unendlich groß.
                        End If
                        If localSettings.Default.Sprache = "EN" Then
                            MsgBox("Too many slides!", vbCritical, TOOLBARNAME) ' Ein Array wird nicht unendlich groß.
                        End If
                        Exit Sub
                    End If
                    Datenfeld4(CInt(ppt.ActivePresentation.Slides(zaehler1).Tags("FC_Agendaslide"))) = zaehler1
                End If
            Next zaehler1
        End If

        ' The slide count is read once. This loop deletes and pastes shapes but never adds or
        ' removes slides.
        zielwert = ppt.ActivePresentation.Slides.Count
        For zaehler1 = 1 To zielwert
            ' For each agenda slide, the position marker is hidden and the clipboard copy of the
            ' agenda text replaces the slide's agenda shape. Formatting, number shapes and the
            ' marker are then updated.
            If ppt.ActivePresentation.Slides(zaehler1).Tags("FC_Agendaslide") <> "" Then
                'erstmal Markierung verstecken, danach oberen bereich verduplizieren.
                On Error Resume Next
                ' A slide without a FC_Markierung shape is passed over through Resume Next.
                ppt.ActivePresentation.Slides(zaehler1).Shapes("FC_Markierung").Visible = MsoTriState.msoFalse
                On Error GoTo 0
                For zaehler2 = 1 To ppt.ActivePresentation.Slides(zaehler1).Shapes.Count


                    If ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).Tags("FC_AgendaItem") <> "" Then
                        ' Alerts are suppressed before shapes are deleted and pasted.
                        ppt.DisplayAlerts = 0
                        ' For a placeholder, the placeholder count is noted first. If deleting the
                        ' shape does not lower that count, the last placeholder is deleted as
                        ' well.
                        If ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).Type = MsoShapeType.msoPlaceholder Then
                            Dim z1 As Integer = ppt.ActivePresentation.Slides(zaehler1).Shapes.Placeholders.Count '(muss auf einem anderen Slidelayout als deutsch funktionieren)

                            ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).Delete()

                            If ppt.ActivePresentation.Slides(zaehler1).Shapes.Placeholders.Count = z1 Then ppt.ActivePresentation.Slides(zaehler1).Shapes.Placeholders(ppt.ActivePresentation.Slides(zaehler1).Shapes.Placeholders.Count).Delete()

                        Else
                            ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).Delete()
                        End If

                        ' Paste returns the new shape range, which the following calls use
                        ' late-bound through this Object.
                        PastedObject = ppt.ActivePresentation.Slides(zaehler1).Shapes.Paste()
                        ' Several z-order calls follow. The AgendaTextToFront setting is applied
                        ' last, so it decides the final order.
                        PastedObject.ZOrder(MsoZOrderCmd.msoSendToBack)
                        If ThisAddIn.CorporatePreSet = "BRIRATOR" Then PastedObject.ZOrder(MsoZOrderCmd.msoBringToFront)

                        If Left(My.Application.Info.CompanyName, 8) = "dalvodex" Then
                            PastedObject.ZOrder(MsoZOrderCmd.msoBringToFront)
                        End If

                        If localSettings.Default.AgendaTextToFront = True Then
                            PastedObject.ZOrder(MsoZOrderCmd.msoBringToFront)
                        Else
                            PastedObject.ZOrder(MsoZOrderCmd.msoSendToBack)
                        End If

                        ' Each paragraph p links on click to the slide whose agenda number is p,
                        ' using that slide's index as sub-address. Example: if the slide tagged 2
                        ' is slide 7, paragraph 2 links to 7. With links off, any hyperlink on the
                        ' paragraph is deleted.
                        For common_loop = 1 To PastedObject.TextFrame.TextRange.Paragraphs.Count
                            If localSettings.Default.AgendaLinksOn Then
                                PastedObject.TextFrame.TextRange.Paragraphs(common_loop).ActionSettings.Item(PpMouseActivation.ppMouseClick).Action = PpActionType.ppActionHyperlink
                                PastedObject.TextFrame.TextRange.Paragraphs(common_loop).ActionSettings.Item(PpMouseActivation.ppMouseClick).Hyperlink.SubAddress = Datenfeld4(common_loop)
                            Else
                                PastedObject.TextFrame.TextRange.Paragraphs(common_loop).ActionSettings.Item(PpMouseActivation.ppMouseClick).Hyperlink.Delete()

                            End If
                        Next common_loop

                        Exit For ' da im Einzelfall auch andere FC-Tags vorkommen können, aber dies FC_AgendaItem von großer Bedeutung ist., um Agenda-Punkte und das Duplizieren zu bearbeiten
                    End If
                Next zaehler2

                ' Agendapunkt-Text formatieren
                For zaehler2 = 1 To ppt.ActivePresentation.Slides(zaehler1).Shapes.Count
                    ' Paragraph 1 of the pasted copy supplies the highlight style and paragraph 2
                    ' the normal style. The copy comes from the slide renumbered as agenda slide
                    ' 1, where item 1 is current. Two paragraphs are read here.
                    If ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).Tags("FC_AgendaItem") <> "" Then
                        Dim Farbe1, Farbe2 As System.Drawing.Color
                        Dim italic1, italic2, underline1, underline2, bold1, bold2 As Boolean
                        ' ColorTranslator converts PowerPoint's OLE color value into a
                        ' System.Drawing.Color and back, so the captured colours can be reapplied.
                        Farbe1 = ColorTranslator.FromOle(ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(1, -1).Font.Color.RGB)
                        Farbe2 = ColorTranslator.FromOle(ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(2, -1).Font.Color.RGB)
                        italic1 = ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(1, -1).Font.Italic
                        italic2 = ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(2, -1).Font.Italic
                        underline1 = ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(1, -1).Font.Underline
                        underline2 = ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(2, -1).Font.Underline
                        bold1 = ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(1, -1).Font.Bold
                        bold2 = ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(2, -1).Font.Bold

                        Dim zielwert2 As Integer

                        zielwert2 = zaehler_anzahl_agendapunkte_in_dieser_folie
                        ' The paragraph whose number equals the slide's tag gets the highlight
                        ' style; every other paragraph gets the normal style. Example: on the
                        ' slide tagged 3, paragraph 3 takes paragraph 1's look and all others take
                        ' paragraph 2's.
                        For zaehler4 = 1 To zielwert2
                            If ppt.ActivePresentation.Slides(zaehler1).Tags("FC_Agendaslide") = zaehler4 Then ' Ansprache hier über Tags, da bei kopierten slides der Sectionconut manipuliert wird.
                                ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(zaehler4, -1).Font.Bold = bold1
                                ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(zaehler4, -1).Font.Color.RGB = ColorTranslator.ToOle(Farbe1)
                                ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(zaehler4, -1).Font.Italic = italic1
                                ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(zaehler4, -1).Font.Underline = underline1
                            Else
                                ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(zaehler4, -1).Font.Bold = bold2
                                ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(zaehler4, -1).Font.Color.RGB = ColorTranslator.ToOle(Farbe2)
                                ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(zaehler4, -1).Font.Italic = italic2
                                ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).TextFrame.TextRange.Paragraphs(zaehler4, -1).Font.Underline = underline2
                            End If
                        Next zaehler4
                    End If

                    'FC_Nummer_Agenda

                    On Error Resume Next
                    ' Number shapes are recognised by name or by tag. Errors in this block, such
                    ' as a slide without a marker shape, are skipped.
                    If ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).Name = "FC_Nummer_Agenda" Or ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).Tags("FC_Nummer_Agenda") <> "" Then
                        Dim Folien_nummer As Integer
                        ' The tag holds the agenda number that the shape stands for.
                        Folien_nummer = ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).Tags("FC_Nummer_Agenda")

                        ' Number shapes for items beyond the current count are hidden. Otherwise
                        ' they are shown again only when the currently active slide, not the slide
                        ' in this loop, carries the FC_Nummer_Agenda_visible tag.
                        If Folien_nummer > zaehler_anzahl_agendapunkte_in_dieser_folie Then
                            ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).Visible = MsoTriState.msoFalse
                        Else
                            If ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Tags("FC_Nummer_Agenda_visible") Then ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).Visible = MsoTriState.msoTrue

                        End If


                        ' The number shape whose text equals this slide's agenda number marks the
                        ' current item, and the marker is centred vertically on it. Example: a
                        ' shape with Top 100 and Height 40 and a marker of Height 20 give a marker
                        ' Top of 100 + 20 - 10 = 110.
                        If ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).TextFrame.TextRange.Text = ppt.ActivePresentation.Slides(zaehler1).Tags("FC_Agendaslide") Then

                            ppt.ActivePresentation.Slides(zaehler1).Shapes("FC_Markierung").Top = ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).Top + ppt.ActivePresentation.Slides(zaehler1).Shapes(zaehler2).Height / 2 - ppt.ActivePresentation.Slides(zaehler1).Shapes("FC_Markierung").Height / 2
                            ppt.ActivePresentation.Slides(zaehler1).Shapes("FC_Markierung").Visible = MsoTriState.msoTrue

                            ' A marker tagged FC_Nummer also displays the agenda number and is
                            ' brought to the front.
                            If ppt.ActivePresentation.Slides(zaehler1).Shapes("FC_Markierung").Tags("FC_Nummer") <> "" Then
                                ppt.ActivePresentation.Slides(zaehler1).Shapes("FC_Markierung").ZOrder(MsoZOrderCmd.msoBringToFront)
                                ppt.ActivePresentation.Slides(zaehler1).Shapes("FC_Markierung").TextFrame.TextRange.Text = ppt.ActivePresentation.Slides(zaehler1).Tags("FC_Agendaslide")
                            End If
                        End If
                    End If

                    On Error GoTo 0 ' weitermachen, wenn Fehler


                Next zaehler2

            End If
        Next zaehler1

        ' Rückmeldung über aktualisierte, hinzugefügte und gelöschte Folien
        Dim meldung As String = ""
        ' The updated count is the previous agenda slides minus the deleted ones, reported only
        ' when there was more than one slide. The added count is the items minus the previous
        ' slides. Example: 3 slides and 5 items report 3 updated and 2 added. 6 slides and 4 items
        ' report 4 updated and 2 deleted.
        If localSettings.Default.Sprache = "DE" Then
            If zaehler_folien_mit_existierender_agenda - 1 > 0 Then
                meldung = CStr(zaehler_folien_mit_existierender_agenda - zaehler_anzahl_agendafolien_alt) & " Folie(n) wurden aktualisiert." & vbCrLf & vbCrLf
            End If
            If zaehler_anzahl_agendapunkte_in_dieser_folie - zaehler_folien_mit_existierender_agenda > 0 Then
                meldung = meldung & CStr(zaehler_anzahl_agendapunkte_in_dieser_folie - zaehler_folien_mit_existierender_agenda) & " Folie(n) wurden hinzugefügt." & vbCrLf & vbCrLf
            End If
            If zaehler_anzahl_agendafolien_alt > 0 Then
                meldung = meldung & CStr(zaehler_anzahl_agendafolien_alt) & " Folie(n) wurden glöscht."
            End If
        End If
        If localSettings.Default.Sprache = "EN" Then
            If zaehler_folien_mit_existierender_agenda - 1 > 0 Then
                meldung = CStr(zaehler_folien_mit_existierender_agenda - zaehler_anzahl_agendafolien_alt) & " Slide(s) have been updated." & vbCrLf & vbCrLf
            End If
            If zaehler_anzahl_agendapunkte_in_dieser_folie - zaehler_folien_mit_existierender_agenda > 0 Then
                meldung = meldung & CStr(zaehler_anzahl_agendapunkte_in_dieser_folie - zaehler_folien_mit_existierender_agenda) & " Slide(s) have been added." & vbCrLf & vbCrLf
            End If
            If zaehler_anzahl_agendafolien_alt > 0 Then
                meldung = meldung & CStr(zaehler_anzahl_agendafolien_alt) & " Slide(s) have been deleted."
            End If
        End If
        If meldung <> "" Then
            MsgBox(meldung, vbInformation, TOOLBARNAME)
        End If

        If agendainstanz.chk_new_own_slide.Checked Then
        End If

        ' Abschnitte anhand der Agendapunkte neu anlegen
        If contains_validation_status Then
            ' Sections are deleted from last to first. Passing False deletes only the sections and
            ' keeps their slides.
            If ppt.ActivePresentation.SectionProperties.Count > 0 Then
                For zaehler2 = ppt.ActivePresentation.SectionProperties.Count To 1 Step -1
                    ppt.ActivePresentation.SectionProperties.Delete(zaehler2, False)
                Next zaehler2
            End If

            ' insertSections is called with each agenda slide's index and the stored paragraph
            ' text that matches its agenda number.
            For zaehler1 = 1 To ppt.ActivePresentation.Slides.Count
                If ppt.ActivePresentation.Slides(zaehler1).Tags("FC_Agendaslide") <> "" Then
                    insertSections(zaehler1, section_name(CInt(ppt.ActivePresentation.Slides(zaehler1).Tags("FC_Agendaslide"))))
                End If
            Next zaehler1
        End If

        'alle agendafolien an den Anfang ihres Abschnitts ziehen

        ReDim Datenfeld4(50)
        zaehler2 = 0

        ' SlideIDs are stored instead of indices because moving slides changes their indices.
        ' After the resize, entries 1 to 50 are indexed by agenda number.
        For zaehler4 = 1 To ppt.ActivePresentation.Slides.Count
            If ppt.ActivePresentation.Slides(zaehler4).Tags("FC_Agendaslide") <> "" Then
                zaehler2 = zaehler2 + 1
                Datenfeld4(zaehler2) = ppt.ActivePresentation.Slides(zaehler4).SlideID

            End If
        Next zaehler4


        ' The agenda slide with number k moves to the start of section k + s - 1, where s is the
        ' agenda slide's original section. anzahl_alte_agendapunkte is only set in 'Abschnitte
        ' führen' mode; otherwise it stays 0 and no slide moves. Example: with s = 2, agenda slide
        ' 1 goes to section 2 and slide 3 to section 4.
        For zaehler4 = ppt.ActivePresentation.Slides.Count To 1 Step -1


            For zaehler1 = anzahl_alte_agendapunkte To 1 Step -1
                If Datenfeld4(zaehler1) = ppt.ActivePresentation.Slides(zaehler4).SlideID Then ' passendes agendaslidearray finden
                    ppt.ActivePresentation.Slides(zaehler4).MoveToSectionStart(zaehler1 + first_slide_index_of_existing_agendapoints_in_the_selected_bereich - 1)
                    ppt.ActivePresentation.Slides(zaehler4).Select()
                End If
            Next zaehler1

        Next zaehler4

        Exit Sub

' New agenda: the dialog chooses between a slide from the configured template, one of the embedded
' agenda slides, or the user's own selected text shape.
neue_agenda:

        Dim loop_template_name As String = ""
        Dim common_start As Integer = 0
        agendainstanz.ShowDialog()


        ' The run ends here when the dialog's cancel button caption holds this value.
        If agendainstanz.btn_cancel.Text = "Nix" Then Exit Sub

        ' When both boxes are checked, EN wins because it is tested last.
        If agendainstanz.chk_DE_Vorlage.Checked = True Then loop_template_name = "DE"
        If agendainstanz.chk_EN_Vorlage.Checked = True Then loop_template_name = "EN"

        Dim loop_path As String = ""

        ' ersetzen durch hart codierte Folie vor Agendafolie
        If localSettings.Default.setting_chosen = "CD" Then
            ' The CD and Present settings read template paths from globalSettings, and Custom
            ' reads them from customSettings. Any other setting leaves the path empty, which leads
            ' on to the embedded or own-slide options.
            If loop_template_name = "DE" Then loop_path = globalSettings.Default.template_de
            If loop_template_name = "EN" Then loop_path = globalSettings.Default.template_en
        ElseIf localSettings.Default.setting_chosen = "Custom" Then
            If loop_template_name = "DE" Then loop_path = customSettings.Default.template_de
            If loop_template_name = "EN" Then loop_path = customSettings.Default.template_en

        ElseIf localSettings.Default.setting_chosen = "Present" Then

            If loop_template_name = "DE" Then loop_path = globalSettings.Default.template_de
            If loop_template_name = "EN" Then loop_path = globalSettings.Default.template_en

        End If


        ' Without a language choice, no template is used.
        If loop_template_name = "" Then
            loop_path = ""
        End If

        'als zuletzt kommt wieder die suche/anforderung der Agendafolie

        Dim agendafolienposition As Integer = ActiveSlide.SlideIndex
        Dim agendafolienodernicht_vonvorlage As Boolean
        agendafolienodernicht_vonvorlage = False


        ' Vorlagefang

        If loop_path <> "" Then

            Dim common_i As Integer
            Dim common_j As Integer

            ppt.DisplayAlerts = 0
            ' Any error while opening or searching the template jumps to the template-not-found
            ' message.
            On Error GoTo kein_vorlagefolie
            ' Opens the template read-only and without a window.
            ppt.Presentations.Open(loop_path, MsoTriState.msoTrue, MsoTriState.msoFalse, MsoTriState.msoFalse)
            agendafolienodernicht_vonvorlage = False

            common_j = 1

            ' Zu Suchende Folie finden.
            For common_i = 1 To ppt.Presentations(loop_path).Slides.Count

                ' Looks for the first template slide tagged '1'. It is accepted only if one of its
                ' shapes is tagged FC_AgendaItem '1'.
                If ppt.Presentations(loop_path).Slides(common_i).Tags("FC_Agendaslide") = "1" Then

                    For common_j = 1 To ppt.Presentations(loop_path).Slides(common_i).Shapes.Count
                        If ppt.Presentations(loop_path).Slides(common_i).Shapes(common_j).Tags("FC_AgendaItem") = "1" Then agendafolienodernicht_vonvorlage = True
                    Next common_j

                    common_start = common_i
                    Exit For
                End If
            Next common_i
            ' Suchend beendet

            If common_start = 0 Or agendafolienodernicht_vonvorlage = False Then GoTo kein_vorlagefolie

            ' The template slide is copied, the template closed, and the copy pasted right after
            ' the current slide and selected. The method then ends; a later call takes the refresh
            ' path once it finds the tagged slide.
            ppt.Presentations(loop_path).Slides(common_start).Copy()
            ppt.Presentations(loop_path).Close()
            ppt.ActivePresentation.Slides.Paste(agendafolienposition + 1)
            ppt.ActivePresentation.Slides(agendafolienposition + 1).Select() ' neue, ganz rechts eingefügte Folie auswählen
            On Error Resume Next 'Bugfix, ohne Clipboard geht es nicht
            GC.Collect()
            My.Computer.Clipboard.Clear()
            Exit Sub
        Else
            If agendainstanz.chk_new_standard.Checked Then

                ' The temp name ends with the last character of the current date-time text, so the
                ' name varies with the clock.
                Dim tempFileName As String = "tempFile" & Right(Date.Now, 1)
                Dim common_ordner_presentationsname As String = ppt.ActivePresentation.FullName
                agendafolienposition = ActiveSlide.SlideIndex

                ' Creates the temp folder if needed. TempOrdner is joined to the file name
                ' directly, so it has to end with a path separator.
                If Directory.Exists(globalSettings.Default.TempOrdner) Then
                ElseIf Not Directory.Exists(globalSettings.Default.TempOrdner) Then
                    Directory.CreateDirectory(globalSettings.Default.TempOrdner)
                End If

                If File.Exists(globalSettings.Default.TempOrdner & tempFileName) Then
                    File.Delete(globalSettings.Default.TempOrdner & tempFileName)
                End If

                ppt.DisplayAlerts = 0

                Dim gotiki1 As Integer

                gotiki1 = FreeFile()

                ' Writes the embedded agenda presentation bytes to the temp file so that
                ' PowerPoint can open it by path.
                FileOpen(gotiki1, globalSettings.Default.TempOrdner & tempFileName, OpenMode.Binary)
                FilePut(gotiki1, My.Resources.stuff.Agenda)
                FileClose(gotiki1)

                ppt.Presentations.Open(globalSettings.Default.TempOrdner & tempFileName, MsoTriState.msoTrue, MsoTriState.msoFalse, MsoTriState.msoFalse)

                ' List box positions map one-to-one to slides in the embedded file: entry 0 is
                ' slide 1.
                ppt.Presentations(globalSettings.Default.TempOrdner & tempFileName).Slides(agendainstanz.ListBox1.SelectedIndex + 1).Copy()
                ppt.Presentations(globalSettings.Default.TempOrdner & tempFileName).Close()
                ppt.ActivePresentation.Slides.Paste(agendafolienposition + 1)
                ppt.ActivePresentation.Slides(agendafolienposition + 1).Select() ' neue, ganz rechts eingefügte Folie auswählen
                ' The temp file is deleted only after the file is closed and the slide has been
                ' pasted.
                File.Delete(globalSettings.Default.TempOrdner & tempFileName)

                On Error Resume Next ' Wichtig, nach paste immer das Clipboard clearen!
                GC.Collect()
                My.Computer.Clipboard.Clear()
                Exit Sub
            ElseIf agendainstanz.chk_new_own_slide.Checked Then


                ' Own slide: the user's selected text shape becomes the agenda source. The view
                ' and the selection are checked first.
                On Error GoTo fehler_normal
                If ppt.ActiveWindow.ViewType <> PpViewType.ppViewNormal Then
                    GoTo fehler_normal_2
                End If

                On Error Resume Next
                If IsError(ppt.ActiveWindow.Selection.SlideRange.Shapes.Count) Then
                    GoTo fehler_normal_2
                End If
                On Error GoTo fehler_normal_2

                ' At least one shape must be selected.
                If ppt.ActiveWindow.Selection.SlideRange.Shapes.Count = 0 Then
                    GoTo fehler_objekt
                End If

                ' The first selected shape must be an AutoShape, a text box or a placeholder, with
                ' a text frame that holds some text.
                If ppt.ActiveWindow.Selection.ShapeRange(1).Type = MsoShapeType.msoAutoShape Or ppt.ActiveWindow.Selection.ShapeRange(1).Type = MsoShapeType.msoTextBox Or ppt.ActiveWindow.Selection.ShapeRange(1).Type = MsoShapeType.msoPlaceholder Then
                    If ppt.ActiveWindow.Selection.ShapeRange(1).HasTextFrame Then
                        If ppt.ActiveWindow.Selection.ShapeRange(1).TextFrame.TextRange.Text = "" Then
                            GoTo fehler_objekt
                        End If

                        Dim common_duplizieren As Integer

                        agendafolienposition = ActiveSlide.SlideIndex

                        ' Tags the current slide as agenda slide 1 and the shape as its agenda
                        ' item. These are the tags the refresh path searches for.
                        ppt.ActivePresentation.Slides(agendafolienposition).Tags.Add("FC_Agendaslide", 1)

                        zaehler_anzahl_agendapunkte_in_dieser_folie = ppt.ActiveWindow.Selection.ShapeRange(1).TextFrame.TextRange.Paragraphs(-1).Count
                        ppt.ActiveWindow.Selection.ShapeRange(1).Tags.Add("FC_AgendaItem", 1)


                        ' Duplicates the slide once per further paragraph, so together with the
                        ' original there are as many slides as items. Example: 4 paragraphs give 3
                        ' duplicates.
                        For common_duplizieren = 1 To zaehler_anzahl_agendapunkte_in_dieser_folie - 1
                            ppt.ActivePresentation.Slides(agendafolienposition).Duplicate()
                        Next common_duplizieren

                    Else

                        GoTo fehler_objekt

                    End If
                Else

                    GoTo fehler_objekt

                End If

                ' neue Agenda gleich aufbauen
                GoTo agenda_aufbauen
            End If
        End If

        ' Reached when there is no template path and neither new-agenda option is checked. Nothing
        ' is inserted in that case.
        Exit Sub

' Shared message for a missing or unsuitable selected shape. fehler_normal_2 also lands here for
' view and selection errors in the own-slide branch.
fehler_normal_2:
fehler_objekt:

        If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte ein Objekt, dass den Agenda-Text enthält, auswählen.", vbExclamation, TOOLBARNAME)
        If localSettings.Default.Sprache = "EN" Then MsgBox("Please select an object containing the agenda text.", vbExclamation, TOOLBARNAME)

        Exit Sub

' Message shown for a view other than Normal or for an active slide that cannot be reached.
fehler_normal:

        If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Folie in der Standardansicht auswählen.", vbExclamation, TOOLBARNAME)
        If localSettings.Default.Sprache = "EN" Then MsgBox("Please select a slide in standard view.", vbExclamation, TOOLBARNAME)
        Exit Sub

' Reached on errors while opening or searching the template, or when the template has no suitable
' agenda slide. End Sub follows directly, so no Exit Sub is needed.
kein_vorlagefolie:

        If localSettings.Default.Sprache = "DE" Then MsgBox("Agendafolie nicht gefunden. Bitte überprüfen Sie die Adminsitratoreinstellungen.", vbCritical, TOOLBARNAME)
        If localSettings.Default.Sprache = "EN" Then MsgBox("Agenda silde not found. Please verify admin options.", vbCritical, TOOLBARNAME)

    End Sub

End Class
