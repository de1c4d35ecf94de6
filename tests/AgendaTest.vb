' Agenda jobs: create/update, rebuild, delete, help, template tools and options, each
' through its ribbon callback, plus the rules and error paths they rest on.
Imports Xunit
Imports Microsoft.Office.Core
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

''' <summary>
''' xUnit builds a new instance for each test and calls Dispose after it, which stops every dialog
''' timer the test started, so no timer goes on answering dialogs that a later test opens.
''' </summary>
Public Class AgendaTest
    Implements IDisposable

    ''' <summary>
    ''' Holds every timer Dialoge has created, so that Dispose can stop all of them and not only the
    ''' newest.
    ''' </summary>
    Private ReadOnly Uhren As New List(Of Timer)

    ''' <summary>
    ''' The ribbon on a fresh presentation.
    ''' </summary>
    Private Function Bereit(Optional schluessel As String = GueltigerSchluessel) As BrasaVio.Ribbon
        Return Starten(schluessel)
    End Function

    ''' <summary>
    ''' Answers the coming modal dialogs in order, one action each (Nothing closes it), and returns
    ''' what each showed: title and message or control texts. Dialogs beyond the actions are closed
    ''' and listed too, until the next call or the end of the test.
    ''' </summary>
    Private Function Dialoge(ParamArray aktionen() As Action(Of Form)) As List(Of String)
        ' Calling Dialoge(Nothing) hands Nothing to the ParamArray as the whole array, so it is
        ' replaced by a one-element array: one dialog, which gets closed. Dialoge(Nothing,
        ' Nothing, Nothing, Nothing) instead yields four Nothing entries, one for each of four
        ' dialogs.
        If aktionen Is Nothing Then aktionen = {Nothing}
        Dim gesehen As New List(Of String)
        Dim offen As New HashSet(Of Form)
        ' Stops the timers of earlier calls first, so only one tick handler at a time picks up
        ' dialogs; two handlers with different action lists would each answer the same form.
        Dispose()
        ' A Windows Forms timer ticks through the UI message loop, and a modal dialog keeps that
        ' loop running, so these ticks fire while the ribbon callback is still blocked inside
        ' ShowDialog.
        Dim uhr As New Timer With {.Interval = 30}
        Uhren.Add(uhr)
        AddHandler uhr.Tick, Sub()
                                 ' Drops forms that are no longer visible from the set; the set
                                 ' exists so that a dialog that is still open, or still closing,
                                 ' is not recorded and answered again on the next tick.
                                 offen.RemoveWhere(Function(x) Not x.Visible)
                                 For Each f As Form In Application.OpenForms
                                     If f.Modal AndAlso f.Visible AndAlso Not offen.Contains(f) Then
                                         ' The number of dialogs seen so far picks the action: the
                                         ' first dialog gets aktionen(0), the second aktionen(1),
                                         ' and any dialog past the end of the array gets Nothing
                                         ' and is closed.
                                         Dim aktion = If(gesehen.Count < aktionen.Length, aktionen(gesehen.Count), Nothing)
                                         ' Each entry is the title, a bar, then the message text,
                                         ' or all control texts joined by bars when Meldungstext
                                         ' returns Nothing, for example "title|Keine Agenda
                                         ' vorhanden!".
                                         gesehen.Add(f.Text & "|" & If(Meldungstext(f), String.Join("|", Texte(f))))
                                         offen.Add(f)
                                         Try
                                             If aktion Is Nothing Then f.Close() Else aktion(f)
                                         Catch ex As Exception
                                             ' A failing action, such as a button text that First
                                             ' cannot find, is recorded in the dialog's entry and
                                             ' the form is closed anyway, so the modal loop ends
                                             ' and the test fails on its assertions and does not
                                             ' hang.
                                             gesehen(gesehen.Count - 1) &= "|" & ex.Message
                                             f.Close()
                                         End Try
                                         ' Handles at most one dialog per tick, so dialogs are
                                         ' recorded in the order they appear and each list index
                                         ' lines up with its action.
                                         Exit For
                                     End If
                                 Next
                             End Sub
        uhr.Start()
        ' Returns the live list, which fills only while the next ribbon call runs; tests read it
        ' after that call has returned.
        Return gesehen
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each u In Uhren : u.Stop() : Next
    End Sub

    ''' <summary>Presses the message box button with this text (Mono's message box: Yes/No).</summary>
    Private Shared Sub Knopf_mit(f As Form, text As String)
        ' Removes the ampersand mnemonic markers before comparing, so a button shown as "&Yes"
        ' matches "Yes". If there is no such button, First throws and Dialoge adds that message to
        ' the entry.
        f.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = text).PerformClick()
    End Sub

    Private Shared ReadOnly Ja As Action(Of Form) = Sub(f) Knopf_mit(f, "Yes")
    Private Shared ReadOnly Nein As Action(Of Form) = Sub(f) Knopf_mit(f, "No")
    ''' <summary>
    ''' These three actions press the choices of the sections dialog: ignore the sections, let the
    ''' agenda text lead, or let the sections lead.
    ''' </summary>
    Private Shared ReadOnly Ignorieren As Action(Of Form) = Sub(f) DirectCast(f, BrasaVio.frm_Agenda_Bereiche).btn_Bereiche_ignorieren.PerformClick()
    Private Shared ReadOnly Agendatext_fuehrt As Action(Of Form) = Sub(f) DirectCast(f, BrasaVio.frm_Agenda_Bereiche).btn_Agendatext_fuehrt.PerformClick()
    Private Shared ReadOnly Abschnitte_fuehren As Action(Of Form) = Sub(f) DirectCast(f, BrasaVio.frm_Agenda_Bereiche).btn_Bereiche_fuehren.PerformClick()

    ''' <summary>Agenda dialog: "new" tab, factory sample number <paramref name="muster"/> (0-based), OK.</summary>
    Private Shared Function Werksvorlage(muster As Integer) As Action(Of Form)
        Return Sub(f)
                   Dim a = DirectCast(f, BrasaVio.Agenda)
                   a.TabControl1.SelectedIndex = 1
                   a.chk_new_standard.Checked = True
                   a.ListBox1.SelectedIndex = muster
                   a.btn_OK.PerformClick()
               End Sub
    End Function

    Private Shared Function Agendatext(folie As PowerPoint.Slide) As PowerPoint.TextRange
        ' The agenda items live in the shape named "Agendapunkte", one paragraph per item.
        Return folie.Shapes("Agendapunkte").TextFrame.TextRange
    End Function

    Private Shared Function Agendanummern() As String()
        ' Yields the FC_Agendaslide tag of each slide in slide order, with "" for slides that do
        ' not carry it; for example {"", "1", "2"} means a plain first slide followed by agenda
        ' slides 1 and 2.
        Return PPT.ActivePresentation.Slides.Cast(Of PowerPoint.Slide)().Select(Function(s) s.Tags("FC_Agendaslide")).ToArray()
    End Function

    ''' <summary>Slide 1 blank, slides 2-5 the agenda of the first factory sample (4 items).</summary>
    Private Sub Vier_Agendafolien(ribbon As BrasaVio.Ribbon)
        ' The first click builds a single agenda slide after the blank one. The second, with the
        ' sections dialog ignored and the result message closed, adds one slide for each remaining
        ' item, which gives four agenda slides in all.
        Dialoge(Werksvorlage(0))
        ribbon.btn_agenda_click(Knopf("btn_agenda"))
        Dialoge(Ignorieren, Nothing)
        ribbon.btn_agenda_click(Knopf("btn_agenda"))
    End Sub

    ' ---- one test per job ----

    <Fact>
    Public Sub Agenda_einfuegen_und_aktualisieren()
        Dim ribbon = Bereit()
        Dim p = PPT.ActivePresentation
        Dialoge(Werksvorlage(0))
        ribbon.btn_agenda_click(Knopf("btn_agenda"))
        Assert.Equal({"", "1"}, Agendanummern())
        ' 255 is pure red in Office's RGB encoding, where red sits in the low byte; coloring the
        ' first paragraph marks how the current item is highlighted.
        Agendatext(p.Slides(2)).Paragraphs(1, -1).Font.Color.RGB = 255

        Dim gesehen = Dialoge(Ignorieren, Nothing)
        ribbon.btn_agenda_click(Knopf("btn_agenda"))

        ' Index 1 is the result message after the sections dialog: four items with one slide
        ' already there means 3 slides added.
        Assert.Contains("3 Folie(n) wurden hinzugefügt.", gesehen(1))
        Assert.Equal({"", "1", "2", "3", "4"}, Agendanummern())
        Dim dritte = p.Slides(4)
        ' On the third agenda slide the red highlight has moved from item 1 to item 3, while item
        ' 1 falls back to 0.
        Assert.Equal(255, Agendatext(dritte).Paragraphs(3, -1).Font.Color.RGB)
        Assert.Equal(0, Agendatext(dritte).Paragraphs(1, -1).Font.Color.RGB)
        Dim marke = dritte.Shapes("FC_Markierung")
        Assert.Equal(MsoTriState.msoTrue, marke.Visible)
        ' The marker is expected at 238, the three given numbers summed as written, and its text
        ' carries the slide's item number.
        Assert.Equal(242 + 18 - 22, marke.Top)
        Assert.Equal("3", marke.TextFrame.TextRange.Text)
    End Sub

    <Fact>
    Public Sub Agenda_neu_aufbauen()
        Dim ribbon = Bereit()
        Vier_Agendafolien(ribbon)
        Dim p = PPT.ActivePresentation
        ' Slide 2, the first agenda slide, acts as the model: a shape added there must reach every
        ' agenda slide, and a title deleted on slide 4 must come back when the agenda is rebuilt.
        p.Slides(2).Shapes.AddShape(MsoAutoShapeType.msoShapeRectangle, 10, 10, 20, 20).Name = "Neu"
        p.Slides(4).Shapes("Titel 1").Delete()

        ' Yes confirms the rebuild question, Ignorieren answers the sections dialog, and Nothing
        ' closes the closing message.
        Dim gesehen = Dialoge(Ja, Ignorieren, Nothing)
        ribbon.btn_renew_agenda_click(Knopf("btn_renew_agenda"))

        Assert.Equal("ZalriNo-Toolbar|Soll die komplette Agenda neu aufgebaut werden?", gesehen(0))
        Assert.Equal({"", "1", "2", "3", "4"}, Agendanummern())
        For i = 2 To 5
            ' Each rebuilt slide has 8 shapes, the added "Neu" among them, so slide 4 is a full
            ' copy of slide 2 again.
            Assert.Equal(8, p.Slides(i).Shapes.Count)
            Assert.Equal("Neu", p.Slides(i).Shapes("Neu").Name)
        Next
    End Sub

    <Fact>
    Public Sub Agenda_loeschen()
        Dim ribbon = Bereit()
        Vier_Agendafolien(ribbon)

        Dim gesehen = Dialoge(Ja)
        ribbon.btn_del_agenda_click(Knopf("btn_del_agenda"))

        Assert.Equal("ZalriNo-Toolbar|Soll die komplette Agenda wirklich gelöscht werden?", gesehen(0))
        ' Only the blank first slide remains; every agenda slide has been removed.
        Assert.Equal({""}, Agendanummern())
    End Sub

    <Fact>
    Public Sub Agenda_Hilfe()
        Dim ribbon = Bereit()
        Dim gesehen = Dialoge(Nothing)
        ribbon.btn_agenda_hlp_click(Knopf("btn_agenda_hlp"))
        ' Single also requires that exactly one dialog appeared: the help text, whose title ends
        ' in ": Agenda".
        Assert.StartsWith("ZalriNo-Toolbar: Agenda|ERSTELLEN:", gesehen.Single())
        Assert.Contains("TEMPLATE ANPASSEN:", gesehen(0))
    End Sub

    <Fact>
    Public Sub Agenda_Vorlage_Marker_und_Nummern_festlegen()
        Dim ribbon = Bereit()
        Dialoge(Werksvorlage(2))
        ribbon.btn_agenda_click(Knopf("btn_agenda"))
        Dim folie = PPT.ActivePresentation.Slides(2)
        Dim kreis = folie.Shapes.AddShape(MsoAutoShapeType.msoShapeOval, 10, 100, 40, 40)
        Dim nummern As New List(Of PowerPoint.Shape)
        For i = 1 To 2
            nummern.Add(folie.Shapes.AddShape(MsoAutoShapeType.msoShapeOval, 60, 60 * i, 30, 30))
            nummern(i - 1).Name = "FC_Nummer " & i
            nummern(i - 1).TextFrame.TextRange.Text = CStr(i)
        Next

        kreis.Select()
        ' Turns the selected circle into the marker: it is renamed FC_Markierung and tagged "1".
        ribbon.btn_define_agenda_marker_click(Knopf("btn_define_agenda_marker"))
        Assert.Equal("FC_Markierung", kreis.Name)
        Assert.Equal("1", kreis.Tags("FC_Markierung"))

        folie.Shapes.Range(New Object() {nummern(0).Name, nummern(1).Name}).Select()
        ' Nein answers the question in the confirmation; afterwards both shapes carry the shared
        ' name, their own number as tag, are hidden, and the slide records the hidden state as
        ' "False".
        Dim gesehen = Dialoge(Nein)
        ribbon.btn_define_agenda_Nummer_click(Knopf("btn_define_agenda_Nummer"))
        Assert.StartsWith("ZalriNo-Toolbar|Agendanummern gesetzt.", gesehen.Single())
        Assert.All(nummern, Sub(n) Assert.Equal("FC_Nummer_Agenda", n.Name))
        Assert.Equal({"1", "2"}, nummern.Select(Function(n) n.Tags("FC_Nummer_Agenda")))
        Assert.All(nummern, Sub(n) Assert.Equal(MsoTriState.msoFalse, n.Visible))
        Assert.Equal("False", folie.Tags("FC_Nummer_Agenda_visible"))

        ' Showing sets both shapes visible and clears the slide tag to ""; the same callback
        ' called with the hide button's id hides them again, so the callback acts on the id of the
        ' pressed control.
        ribbon.btn_Show_agenda_Nummer_click(Knopf("btn_Show_agenda_Nummer"))
        Assert.All(nummern, Sub(n) Assert.Equal(MsoTriState.msoTrue, n.Visible))
        Assert.Equal("", folie.Tags("FC_Nummer_Agenda_visible"))
        ribbon.btn_Show_agenda_Nummer_click(Knopf("btn_Hide_agenda_Nummer"))
        Assert.All(nummern, Sub(n) Assert.Equal(MsoTriState.msoFalse, n.Visible))
    End Sub

    <Fact>
    Public Sub Agenda_Optionen_umschalten()
        Dim ribbon = Bereit()
        ' Oberflaeche.Invalidiert counts ribbon refreshes; two option clicks must add exactly two.
        Dim vorher = Oberflaeche.Invalidiert
        ribbon.btn_AgendaLinksOn_click(Knopf("btn_AgendaLinksOn"))
        ribbon.btn_Agenda_TextInFront_click(Knopf("btn_Agenda_TextInFront"))
        Assert.True(BrasaVio.localSettings.Default.AgendaLinksOn)
        Assert.True(BrasaVio.localSettings.Default.AgendaTextToFront)
        Assert.True(ribbon.getpressed(Knopf("btn_AgendaLinksOn")))
        Assert.Equal(vorher + 2, Oberflaeche.Invalidiert)
        ' Clicking through the _single control flips the same setting, which was on, back to off.
        ribbon.btn_AgendaLinksOn_click(Knopf("btn_AgendaLinksOn_single"))
        Assert.False(BrasaVio.localSettings.Default.AgendaLinksOn)
    End Sub

    ' ---- rules, branches and error paths ----

    <Fact>
    Public Sub Lizenz_abgelaufen_zeigt_Info_Agenda_Einzelschluessel_reicht()
        ' With an expired key the help button shows only a dialog whose title begins with "Info",
        ' not the help text.
        Dim ribbon = Bereit(AbgelaufenerSchluessel)
        Dim gesehen = Dialoge(Nothing)
        ribbon.btn_agenda_hlp_click(Knopf("btn_agenda_hlp"))
        Assert.StartsWith("Info", gesehen.Single())

        ' With this key the help reached through the _single control still shows the agenda help.
        ribbon = Bereit("LICENCE-KEY-PLACEHOLDER-2")
        gesehen = Dialoge(Nothing)
        ribbon.btn_agenda_hlp_click(Knopf("btn_agenda_hlp_single"))
        Assert.StartsWith("ZalriNo-Toolbar: Agenda|", gesehen.Single())
    End Sub

    <Fact>
    Public Sub Ohne_Agenda_oder_ausserhalb_der_Normalansicht_nur_Hinweise()
        Dim ribbon = Bereit()
        ' Four closing actions for four hints, one per call, in the order asserted below; the last
        ' call runs in slide sorter view, where the agenda needs the normal view.
        Dim gesehen = Dialoge(Nothing, Nothing, Nothing, Nothing)
        ribbon.btn_renew_agenda_click(Knopf("btn_renew_agenda"))
        ribbon.btn_del_agenda_click(Knopf("btn_del_agenda"))
        ribbon.btn_define_agenda_marker_click(Knopf("btn_define_agenda_marker"))
        PPT.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewSlideSorter
        ribbon.btn_agenda_click(Knopf("btn_agenda"))
        Assert.Equal({"ZalriNo-Toolbar|Keine Agenda vorhanden!",
                      "ZalriNo-Toolbar|Keine Agenda zum Löschen vorhanden!",
                      "ZalriNo-Toolbar|Bitte ein Objekt auf der 1. Agendafolie auswählen!",
                      "ZalriNo-Toolbar|Bitte eine Folie in der Standardansicht auswählen."}, gesehen)
        ' None of the four calls has added a slide.
        Assert.Equal(1, PPT.ActivePresentation.Slides.Count)
    End Sub

    <Fact>
    Public Sub Abbrechen_aendert_nichts()
        Dim ribbon = Bereit()
        ' Cancel leaves no agenda tag on any slide.
        Dialoge(Sub(f) DirectCast(f, BrasaVio.Agenda).btn_cancel.PerformClick())
        ribbon.btn_agenda_click(Knopf("btn_agenda"))
        Assert.Equal({""}, Agendanummern())

        Vier_Agendafolien(ribbon)
        ' Nein on the delete question keeps the agenda, and closing the agenda dialog without OK
        ' changes no slide either.
        Dialoge(Nein)
        ribbon.btn_del_agenda_click(Knopf("btn_del_agenda"))
        Dialoge(Nothing)
        ribbon.btn_agenda_click(Knopf("btn_agenda"))
        Assert.Equal({"", "1", "2", "3", "4"}, Agendanummern())
    End Sub

    <Fact>
    Public Sub Eigene_Folie_braucht_gewaehlten_Agendatext_Platzhalter_behaelt_Titel()
        Dim ribbon = Bereit()
        ' Chooses the "own slide" option on the second tab, which takes its agenda text from the
        ' selected shape.
        Dim eigene As Action(Of Form) = Sub(f)
                                            Dim a = DirectCast(f, BrasaVio.Agenda)
                                            a.TabControl1.SelectedIndex = 1
                                            a.chk_new_own_slide.Checked = True
                                            a.btn_OK.PerformClick()
                                        End Sub
        Dim gesehen = Dialoge(eigene, Nothing)
        ribbon.btn_agenda_click(Knopf("btn_agenda"))
        ' Nothing is selected, so the second dialog is the hint asking for the shape that holds
        ' the agenda text.
        Assert.Equal("ZalriNo-Toolbar|Bitte ein Objekt, dass den Agenda-Text enthält, auswählen.", gesehen(1))

        Dim datei = IO.Path.Combine(IO.Path.GetTempPath(), "EigeneAgenda.xml")
        ' &#13; puts carriage returns, PowerPoint's paragraph separator, into the content shape,
        ' so it holds three items: Start, Mitte and Ende.
        IO.File.WriteAllText(datei, "<Presentation><Slide layout=""2""><Shape name=""Titel 1"" type=""14"" placeholderType=""1""><Text>Agenda</Text></Shape>" &
                                    "<Shape name=""Inhalt 2"" type=""14"" placeholderType=""2""><Text>Start&#13;Mitte&#13;Ende</Text></Shape></Slide></Presentation>")
        ' The opened presentation becomes the active one, and its content shape is selected as the
        ' source of the agenda text.
        PPT.Presentations.Open(datei).Slides(1).Shapes("Inhalt 2").Select()
        Dialoge(eigene, Ignorieren, Nothing)
        ribbon.btn_agenda_click(Knopf("btn_agenda"))
        ' The three items give three agenda slides and no blank slide in front.
        Assert.Equal({"1", "2", "3"}, Agendanummern())
        For Each folie As PowerPoint.Slide In PPT.ActivePresentation.Slides
            ' Each slide keeps just the title and the content shape, so the layout's shapes are
            ' reused and none is added.
            Assert.Equal({"Titel 1", "Inhalt 2"}, folie.Shapes.Cast(Of PowerPoint.Shape)().Select(Function(f) f.Name).OrderByDescending(Function(n) n))
            Assert.Equal("1", folie.Shapes("Inhalt 2").Tags("FC_AgendaItem"))
        Next
    End Sub

    <Fact>
    Public Sub Firmenvorlage_liefert_erste_Agendafolie_sonst_Hinweis()
        Dim ribbon = Bereit()
        Dim vorlage = IO.Path.Combine(IO.Path.GetTempPath(), "Agendavorlage.xml")
        ' Writes the add-in's own agenda resource to a temporary file and points the German
        ' template setting at it.
        IO.File.WriteAllBytes(vorlage, BrasaVio.My.Resources.stuff.Agenda)
        Try
            BrasaVio.globalSettings.Default.template_de = vorlage
            Dim gesehen = Dialoge(Sub(f) DirectCast(f, BrasaVio.Agenda).btn_OK.PerformClick())
            ribbon.btn_agenda_click(Knopf("btn_agenda"))
            ' The agenda dialog, confirmed on its first tab, lists the company German template
            ' among its texts.
            Assert.Contains("Deutsches Template (Firma)", gesehen.Single())
            Assert.Equal({"", "1"}, Agendanummern())
            Assert.Equal(4210752, PPT.ActivePresentation.Slides(2).Shapes("FC_Markierung").Fill.ForeColor.RGB)
            ' The template file has been closed again after its slide was taken over; only the
            ' working presentation stays open.
            Assert.Equal(1, PPT.Presentations.Count)

            BrasaVio.globalSettings.Default.template_de = IO.Path.Combine(IO.Path.GetTempPath(), "fehlt.xml")
            gesehen = Dialoge(Sub(f) DirectCast(f, BrasaVio.Agenda).btn_OK.PerformClick(), Nothing)
            PPT.ActivePresentation.Slides(1).Select()
            ' Removing the tag makes slide 2 no longer an agenda slide, so the button starts a new
            ' agenda from the missing template file and shows the hint asked for.
            PPT.ActivePresentation.Slides(2).Tags.Delete("FC_Agendaslide")
            ribbon.btn_agenda_click(Knopf("btn_agenda"))
            Assert.Equal("ZalriNo-Toolbar|Agendafolie nicht gefunden. Bitte überprüfen Sie die Adminsitratoreinstellungen.", gesehen(1))
        Finally
            ' Clears the path even when an assertion fails, so later tests do not pick up the
            ' template.
            BrasaVio.globalSettings.Default.template_de = ""
        End Try
    End Sub

    <Fact>
    Public Sub Agendatext_fuehrt_Abschnitte_und_kuerzt_die_Agenda()
        Dim ribbon = Bereit()
        Vier_Agendafolien(ribbon)
        Dim p = PPT.ActivePresentation
        ' Cuts the agenda text from four items down to two.
        Agendatext(p.Slides(2)).Text = "Start" & vbCr & "Ziel"

        Dim gesehen = Dialoge(Agendatext_fuehrt, Nothing)
        ribbon.btn_agenda_click(Knopf("btn_agenda"))

        ' Letting the text lead keeps one slide for each of the two items, so 2 of the 4 slides
        ' are deleted.
        Assert.Contains("2 Folie(n) wurden glöscht.", gesehen(1))
        Assert.Equal({"", "1", "2"}, Agendanummern())
        ' Three sections: the two named after the items start at slides 2 and 3, and the first
        ' slide stays in a section of its own ahead of them.
        Assert.Equal(3, p.SectionProperties.Count)
        Assert.Equal({"Start", "Ziel"}, {p.SectionProperties.Name(p.Slides(2).sectionIndex), p.SectionProperties.Name(p.Slides(3).sectionIndex)})
        Assert.Equal(MsoTriState.msoFalse, p.Slides(3).Shapes("FC_Nummer_Agenda 3").Visible)
    End Sub
    <Fact>
    Public Sub Abschnitte_fuehren_setzen_je_Abschnitt_eine_Agendafolie_an_den_Anfang()
        Dim ribbon = Bereit()
        Dim p = PPT.ActivePresentation
        Dialoge(Werksvorlage(0))
        ribbon.btn_agenda_click(Knopf("btn_agenda"))
        Agendatext(p.Slides(2)).Paragraphs(1, -1).Font.Color.RGB = 255
        ' Pastes copies of the blank slide at positions 3 and 4, then starts sections at slides 2,
        ' 3 and 4, so each section opens with one slide and only the first holds an agenda.
        p.Slides(1).Copy()
        p.Slides.Paste(3)
        p.Slides.Paste(4)
        p.SectionProperties.AddBeforeSlide(2, "Einführung")
        p.SectionProperties.AddBeforeSlide(3, "Analyse")
        p.SectionProperties.AddBeforeSlide(4, "Fazit")
        p.Slides(2).Select()

        Dim gesehen = Dialoge(Abschnitte_fuehren, Nothing)
        ribbon.btn_agenda_click(Knopf("btn_agenda"))

        ' Worked result: slide 2 stays the agenda of Einführung, and new agenda slides open
        ' Analyse (slide 3) and Fazit (slide 5). The blank slides move to 4 and 6, which gives
        ' section indexes 1, 2, 3, 3, 4, 4.
        Assert.Equal({"", "1", "2", "", "3", ""}, Agendanummern())
        Assert.Equal({1, 2, 3, 3, 4, 4}, p.Slides.Cast(Of PowerPoint.Slide)().Select(Function(s) s.sectionIndex))
        ' Each agenda slide lists exactly the section names, no old item merged into one, and
        ' highlights its own item only.
        Dim folien = {2, 3, 5}
        For n = 1 To 3
            Dim t = Agendatext(p.Slides(folien(n - 1)))
            Assert.Equal("Einführung" & vbCr & "Analyse" & vbCr & "Fazit", t.Text)
            Assert.Equal(Enumerable.Range(1, 3).Select(Function(k) If(k = n, 255, 0)), Enumerable.Range(1, 3).Select(Function(k) t.Paragraphs(k, -1).Font.Color.RGB))
        Next
    End Sub

    <Fact>
    Public Sub Leerer_Agendatext_beendet_Abschnitte_fuehren_ohne_Aenderung()
        Dim ribbon = Bereit()
        Dim p = PPT.ActivePresentation
        Dialoge(Werksvorlage(0))
        ribbon.btn_agenda_click(Knopf("btn_agenda"))
        ' An empty agenda text together with one section set up for the sections-lead path.
        Agendatext(p.Slides(2)).Text = ""
        p.SectionProperties.AddBeforeSlide(2, "Einführung")
        p.Slides(2).Select()

        Dim gesehen = Dialoge(Abschnitte_fuehren)
        ribbon.btn_agenda_click(Knopf("btn_agenda"))

        ' No modal dialog at all may appear, the tags stay as they were, and the text stays empty.
        Assert.Empty(gesehen)
        Assert.Equal({"", "1"}, Agendanummern())
        Assert.Equal("", Agendatext(p.Slides(2)).Text)
    End Sub

    <Fact>
    Public Sub Links_und_Text_vorn_wirken_beim_Aufbau()
        Dim ribbon = Bereit()
        ' Both options are switched on before the four agenda slides are built, so they act during
        ' the build.
        BrasaVio.localSettings.Default.AgendaLinksOn = True
        BrasaVio.localSettings.Default.AgendaTextToFront = True
        Vier_Agendafolien(ribbon)
        ' The links stay in the saved file.
        Dim datei = IO.Path.Combine(IO.Path.GetTempPath(), "AgendaLinks.xml")
        PPT.ActivePresentation.SaveAs(datei)
        Dim dritte = PPT.Presentations.Open(datei).Slides(4)
        ' Held As Object so that ActionSettings is resolved late-bound at run time; item 2 on
        ' slide 4 must link to slide 3.
        Dim absatz As Object = Agendatext(dritte).Paragraphs(2, -1)
        Assert.Equal("3", absatz.ActionSettings(PowerPoint.PpMouseActivation.ppMouseClick).Hyperlink.SubAddress)
        Assert.Equal("Titel 1", dritte.Shapes(1).Name)
        ' Shapes are indexed from back to front, so the agenda text must end up second from the
        ' top, with only the last shape above it, while the title stays at the back.
        Assert.Equal("Agendapunkte", dritte.Shapes(dritte.Shapes.Count - 1).Name)
    End Sub
End Class
