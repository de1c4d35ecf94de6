' File and presentation jobs (save/mail selected slides, templates, libraries, new/open/reveal,
' travel masters, file-name stamp, slide numbers, footers, proofing language).
Imports Xunit
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Public Class DateiTest

    ''' <summary>
    ''' The decks live in a small folder of their own, which the file dialogs list quickly.
    ''' </summary>
    Public Sub New()
        ' xUnit makes a new instance for each test, so this runs before every test.
        ' CreateDirectory does nothing when the folder already exists.
        IO.Directory.CreateDirectory("/tmp/dateitest")
    End Sub

    ''' <summary>Writes a stand-in file with the given slides (one named rectangle each) and opens it.</summary>
    Private Function Oeffnen(datei As String, ParamArray folien As String()) As PowerPoint.Presentation
        ' Each slide gets a name attribute and one rectangle of the same name, whose text is also
        ' that name. Later tests identify slides by these names. Presentations.Open reads this XML
        ' back whatever the extension.
        Dim x As New XElement("Presentation", folien.Select(Function(n) New XElement("Slide", New XAttribute("name", n),
            New XElement("Shape", New XAttribute("name", n), New XAttribute("type", 1), New XAttribute("autoShapeType", 1),
                New XAttribute("left", 10), New XAttribute("top", 10), New XAttribute("width", 50), New XAttribute("height", 50), New XElement("Text", n)))))
        x.Save(datei)
        Return PPT.Presentations.Open(datei)
    End Function

    ''' <summary>As Oeffnen, with a second master of only two layouts, which the last slide uses.</summary>
    Private Function Zwei_Master(datei As String, ParamArray folien As String()) As PowerPoint.Presentation
        ' The deck is written and opened through Oeffnen, then closed so the file can be edited on
        ' disk and opened again.
        Oeffnen(datei, folien).Close()
        Dim x = XElement.Load(datei)
        ' AddFirst puts both masters ahead of the slides. The first master is bare; the second is
        ' named and has two layouts.
        x.AddFirst(New XElement("Master"), New XElement("Master", New XAttribute("name", "Schmal"), New XElement("Layout", New XAttribute("name", "Titelfolie")), New XElement("Layout", New XAttribute("name", "Leer"))))
        ' Only the last slide is moved to the second master. The earlier slides stay on the first.
        x.Elements("Slide").Last().SetAttributeValue("design", 2)
        x.Save(datei)
        Return PPT.Presentations.Open(datei)
    End Function

    ''' <summary>Waits until Mono's file dialog has listed its folder (its listing thread must not outlive the dialog).</summary>
    Private Sub Gelistet(f As Form)
        Dim liste = f.Controls.OfType(Of ListView)().Single()
        Dim bis = Now.AddSeconds(1)
        ' DoEvents pumps messages so the dialog can fill its list. An empty folder never fills it,
        ' so the wait then runs the full second.
        Do While liste.Items.Count = 0 AndAlso Now < bis
            Application.DoEvents()
        Loop
    End Sub

    ''' <summary>Answers a file dialog: file name, type (1-based) and the Save/Open button.</summary>
    Private Function Datei(name As String, Optional typ As Integer = 1) As Action(Of Form)
        Return Sub(f)
                   Gelistet(f)
                   Dim boxen = f.Controls.OfType(Of ComboBox)().ToList()
                   ' The first combo box holds the file type. It is chosen by its zero-based
                   ' index, so typ 1 picks the first entry.
                   boxen(0).SelectedIndex = typ - 1
                   boxen(1).Text = name
                   ' First throws if the dialog has neither a "Save" nor an "Open" button.
                   f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save" OrElse b.Text = "Open").PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Answers the next message box (other modal forms pass by: they close themselves) with the given
    ''' button, or closes it, and returns its text (Mono draws the text, no control holds it).
    ''' </summary>
    Private Function Meldung(Optional taste As String = Nothing) As List(Of String)
        Dim texte As New List(Of String)
        ' A Tick timer only fires while a message loop runs, such as the one inside a modal
        ' message box. Polling every 50 ms finds the box without blocking the callback.
        Dim uhr As New Timer With {.Interval = 50}
        AddHandler uhr.Tick, Sub()
                                 ' Only a visible modal form of the message box type is matched.
                                 ' Other dialogs open at the time are ignored.
                                 Dim f = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Modal AndAlso x.Visible AndAlso x.GetType().Name = "MessageBoxForm")
                                 If f Is Nothing Then Exit Sub
                                 ' The timer stops at the first match, so each call handles one
                                 ' message. Tests expecting a second message must call Meldung
                                 ' again.
                                 uhr.Stop()
                                 ' The text is read before the box is closed or answered, while
                                 ' the form still exists.
                                 texte.Add(Meldungstext(f))
                                 If taste Is Nothing Then f.Close() Else f.Controls.OfType(Of Button)().First(Function(k) k.Text = taste).PerformClick()
                             End Sub
        uhr.Start()
        Return texte
    End Function

    <Fact>
    Public Sub Auswahl_speichern_behaelt_nur_markierte_Folien()
        Dim ribbon = Starten()
        Dim p = Oeffnen("/tmp/dateitest/deck.pptx", "A", "B", "C")
        ' Slides 1 and 3 are selected so the copy must skip one slide in the middle.
        PPT.SelectSlides({1, 3})
        ' An old result is removed first, so the file read below can only come from this click.
        IO.File.Delete("/tmp/dateitest/auswahl.pptx")
        Dim gesehen = Antworten(Datei("/tmp/dateitest/auswahl.pptx"))

        ribbon.btn_FSpeichern_Click(Knopf("btn_FSpeichern"))

        Assert.Single(gesehen)
        Dim kopie = XElement.Load("/tmp/dateitest/auswahl.pptx")
        Assert.Equal({"A", "C"}, kopie.Elements("Slide").Select(Function(s) CStr(s.Attribute("name"))))
        ' No tag elements in the copy: the marks used to pick the slides are not saved with it.
        Assert.Empty(kopie.Descendants("Tag"))
        Assert.Same(p, PPT.ActivePresentation)
        Assert.Equal(3, p.Slides.Count)
        ' The original stays active with all three slides, and its selection mark is cleared
        ' again.
        Assert.Equal("", p.Slides(1).Tags("FC_SelStatus"))
        Assert.False(IO.File.Exists("/tmp/deck_auswahl_20140301.pptx"))
    End Sub

    <Fact>
    Public Sub Auswahl_speichern_mit_englischem_Datumsformat()
        Dim kultur = Threading.Thread.CurrentThread.CurrentCulture
        ' Saving runs under en-US so that the date in the file name uses a different format.
        ' Finally restores the culture for later tests.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Try
            Dim ribbon = Starten()
            Oeffnen("/tmp/dateitest/englisch.pptx", "A", "B")
            PPT.SelectSlides({2})
            IO.File.Delete("/tmp/dateitest/auswahl_en.pptx")
            Antworten(Datei("/tmp/dateitest/auswahl_en.pptx"))

            ribbon.btn_FSpeichern_Click(Knopf("btn_FSpeichern"))

            Assert.Equal({"B"}, XElement.Load("/tmp/dateitest/auswahl_en.pptx").Elements("Slide").Select(Function(s) CStr(s.Attribute("name"))))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = kultur
        End Try
    End Sub

    <Fact>
    Public Sub Auswahl_per_Mail_zeigt_Mail_mit_gekuerzter_Anlage()
        Dim ribbon = Starten()
        Dim p = Oeffnen("/tmp/dateitest/mail.pptx", "A", "B", "C")
        PPT.SelectSlides({2})
        Dim gesichert As New List(Of String)
        ' Each save is recorded as name:slide count, and this is checked below.
        Dim h As PowerPoint.EApplication_PresentationBeforeSaveEventHandler =
            Sub(pr As PowerPoint.Presentation, ByRef abbruch As Boolean) gesichert.Add(pr.Name & ":" & pr.Slides.Count)
        AddHandler PPT.PresentationBeforeSave, h
        Dim gesehen = Antworten(Sub(f)
                                    Dim d = DirectCast(f, BrasaVio.Sendedialog)
                                    d.TextBox1.Text = "i5_Versand"
                                    ' The PDF option is chosen, and the attachment check below
                                    ' expects a .pdf.
                                    d.Radio_pdf.Checked = True
                                    d.OK_Button.PerformClick()
                                End Sub)
        Try
            ribbon.btn_FolienPerMail_Click(Knopf("btn_FolienPerMail"))
        Finally
            ' The handler is removed even on failure, so later tests' saves are not recorded.
            RemoveHandler PPT.PresentationBeforeSave, h
        End Try

        Assert.StartsWith("ZalriNo-Toolbar|", gesehen.Single())
        ' The mail window is the one open form tagged with a MailItem. Its first control's text
        ' lists the attachments.
        Dim fenster = Application.OpenForms.Cast(Of Form)().Single(Function(f) TypeOf f.Tag Is Microsoft.Office.Interop.Outlook.MailItem)
        Dim text = fenster.Controls(0).Text
        fenster.Close()
        Assert.Equal("i5_Versand", DirectCast(fenster.Tag, Microsoft.Office.Interop.Outlook.MailItem).Subject)
        Assert.Contains("Anlagen: i5_Versand.pdf", text)
        ' The original is saved once with 3 slides. Then a one-slide copy named after the subject
        ' is saved twice.
        Assert.Equal({"mail.pptx:3", "i5_Versand.pptx:1", "i5_Versand.pptx:1"}, gesichert)
        Assert.Same(p, PPT.ActivePresentation)
        Assert.Equal("", p.Slides(2).Tags("FC_SelStatus"))
        ' No file named after the subject is left behind in /tmp.
        Assert.Empty(IO.Directory.GetFiles("/tmp", "i5_Versand.*"))
    End Sub

    <Fact>
    Public Sub Vorlage_oeffnet_unbenannte_Kopie_und_holt_den_Tab()
        Dim ribbon = Starten()
        ' The template is written and closed at once. Only its path, stored in the settings, is
        ' used.
        Oeffnen("/tmp/dateitest/vorlage_en.potx", "Titel EN").Close()
        BrasaVio.globalSettings.Default.template_en = "/tmp/dateitest/vorlage_en.potx"

        ribbon.btn_Vorlage_click(Knopf("btn_Vorlage_en"))

        Assert.Equal(2, PPT.Presentations.Count)
        ' An empty Path means an untitled copy was opened, not the template file itself.
        Assert.Equal("", PPT.ActivePresentation.Path)
        Assert.Equal("Titel EN", PPT.ActivePresentation.Slides(1).Name)
        Assert.Equal("tab_Zalrino", Oberflaeche.AktiverTab)
    End Sub

    <Fact>
    Public Sub Bibliotheken_oeffnen_ihre_Datei_oder_melden_sie_fehlt()
        Dim ribbon = Starten()
        Oeffnen("/tmp/dateitest/diagramme.pptx", "D1", "D2").Close()
        BrasaVio.globalSettings.Default.library_diagram = "/tmp/dateitest/diagramme.pptx"
        BrasaVio.globalSettings.Default.library_flex = "/tmp/dateitest/fehlt.pptx"

        ribbon.btn_Bibo_Click(Knopf("btn_DiagrammBibo"))
        ' The library also opens as an untitled copy with both of its slides.
        Assert.Equal(2, PPT.ActivePresentation.Slides.Count)
        Assert.Equal("", PPT.ActivePresentation.Path)

        Dim gesehen = Meldung()
        ribbon.btn_Bibo_Click(Knopf("btn_flexBibo"))
        Assert.Contains("Bibliothek nicht gefunden.", gesehen.Single())
        ' A missing library opens nothing more: only the blank presentation and the diagram
        ' library remain.
        Assert.Equal(2, PPT.Presentations.Count)
    End Sub

    <Fact>
    Public Sub Neu_Oeffnen_und_Explorer()
        Dim ribbon = Starten()
        Oeffnen("/tmp/dateitest/offen.pptx", "O1").Close()

        ribbon.btn_neu_click(Knopf("btn_neu"))
        Assert.Equal(2, PPT.Presentations.Count)
        ' A new presentation opens with no slides.
        Assert.Equal(0, PPT.ActivePresentation.Slides.Count)

        ' The open dialog is answered with its second file type.
        Dim gesehen = Antworten(Datei("/tmp/dateitest/offen.pptx", 2))
        ribbon.btn_open_click(Knopf("btn_open"))
        Assert.Single(gesehen)
        Assert.Equal("/tmp/dateitest/offen.pptx", PPT.ActivePresentation.FullName)

        ' explorer.exe is not in the tests' folder (only in the host's): Process.Start fails into the job's own error message.
        gesehen = Meldung()
        ribbon.btn_explorer_click(Knopf("btn_explorer"))
        Assert.Equal({"Es ist keine Präsentation geöffnet."}, gesehen)
    End Sub

    <Fact>
    Public Sub Reisemodus_deckt_alle_Layouts_ab_und_wieder_auf()
        Dim ribbon = Starten()
        Dim p = Zwei_Master("/tmp/dateitest/reise.pptx", "A", "B")
        ' The layouts of both masters are collected first, so the second click can be checked
        ' against the same objects.
        Dim layouts = Enumerable.Range(1, 2).SelectMany(Function(d) p.Designs(d).SlideMaster.CustomLayouts.Cast(Of PowerPoint.CustomLayout)).ToList()

        ribbon.btn_travel_click(Knopf("btn_travel"))
        Assert.Equal("an", PPT.ActivePresentation.Tags("FC_Anonymized"))
        For Each l As PowerPoint.CustomLayout In layouts
            Dim f = l.Shapes("FC_Anonymizer")
            ' Every layout, including those of the second master, gets a white cover 719 points
            ' wide with no outline.
            Assert.Equal(719.0F, f.Width)
            Assert.Equal(RGB(255, 255, 255), f.Fill.ForeColor.RGB)
            Assert.Equal(Microsoft.Office.Core.MsoTriState.msoFalse, f.Line.Visible)
        Next

        ribbon.btn_travel_click(Knopf("btn_travel"))
        Assert.Equal("", PPT.ActivePresentation.Tags("FC_Anonymized"))
        ' The layouts start empty, so zero shapes means every cover has been removed.
        Assert.All(layouts.Cast(Of PowerPoint.CustomLayout), Sub(l) Assert.Equal(0, l.Shapes.Count))
    End Sub

    <Fact>
    Public Sub Dateinamenstempel_kommt_auf_den_Master_und_geht_wieder()
        Dim ribbon = Starten()
        Dim p = Oeffnen("/tmp/dateitest/stempel.pptx", "A")
        Dim master = p.SlideMaster

        ribbon.btn_dateiname_anzeigen_click(Knopf("btn_dateiname_anzeigen"))
        ' The stamp goes on the master, so it shows on every slide using it. It is found by its
        ' shape name.
        Dim stempel = master.Shapes("filenamestamp")
        Assert.Equal("stempel.pptx", stempel.TextFrame.TextRange.Text)
        Assert.Equal(270.0F, stempel.Rotation)
        Assert.Equal(6.0F, stempel.TextFrame.TextRange.Font.Size)

        ribbon.btn_dateiname_anzeigen_click(Knopf("btn_dateiname_anzeigen"))
        ' A second click removes the stamp, and the master is empty again.
        Assert.Equal(0, master.Shapes.Count)
    End Sub

    <Fact>
    Public Sub Seitenzahlen_mit_Gesamtzahl_auch_nach_neuer_Folie()
        Dim ribbon = Starten()
        Dim p = Zwei_Master("/tmp/dateitest/nummern.pptx", "A", "B")
        ' Single throws unless each slide has exactly one slide-number placeholder, so a missing
        ' or doubled number fails the test here.
        Dim nummern = Function() p.Slides.Cast(Of PowerPoint.Slide).Select(Function(f) f.Shapes.Cast(Of PowerPoint.Shape).Single(Function(s) s.Name.StartsWith("Foliennummernplatzhalter")).TextFrame.TextRange.Text)

        ribbon.btn_Seitenzahlen_anzeigen(Knopf("btn_Seitenzahlen_anzeigen"))
        Assert.Equal({"1 / 2", "2 / 2"}, nummern())
        ' Slide numbers are switched on for both masters, not only the first.
        Assert.All({1, 2}, Sub(d) Assert.Equal(Microsoft.Office.Core.MsoTriState.msoTrue, p.Designs(d).SlideMaster.HeadersFooters.SlideNumber.Visible))
        Assert.Equal("an", p.Tags("FC_totalnumber"))

        ' A new slide: selecting it raises SlideSelectionChanged, whose handler refreshes the totals.
        p.Slides(2).Duplicate()(1).Select()
        ' With three slides, every number is rewritten to the new total.
        Assert.Equal({"1 / 3", "2 / 3", "3 / 3"}, nummern())
        Assert.Equal("an", p.Tags("FC_totalnumber"))
    End Sub

    <Fact>
    Public Sub Fusszeilen_folgen_dem_Master()
        Dim ribbon = Starten()
        Dim p = Oeffnen("/tmp/dateitest/fuss.pptx", "A", "B")
        With p.SlideMaster.HeadersFooters
            .Footer.Visible = Microsoft.Office.Core.MsoTriState.msoTrue
            .Footer.Text = "Firma"
            .DateAndTime.Visible = Microsoft.Office.Core.MsoTriState.msoTrue
        End With
        ' Slide 2 gets its own footer text and its own slide number. The master has neither.
        p.Slides(2).HeadersFooters.Footer.Text = "Eigen"
        p.Slides(2).HeadersFooters.SlideNumber.Visible = Microsoft.Office.Core.MsoTriState.msoTrue

        ribbon.btn_fusszeile_ausrichten_click(Knopf("btn_fusszeile_ausrichten"))

        ' Slide 1 takes the master's footer text, while slide 2 keeps its own.
        Assert.Equal("Firma", p.Slides(1).HeadersFooters.Footer.Text)
        Assert.Equal("Eigen", p.Slides(2).HeadersFooters.Footer.Text)
        For Each k In {p.Slides(1).HeadersFooters, p.Slides(2).HeadersFooters, p.SlideMaster.CustomLayouts(3).HeadersFooters}
            Assert.Equal(Microsoft.Office.Core.MsoTriState.msoTrue, k.Footer.Visible)
            Assert.Equal(Microsoft.Office.Core.MsoTriState.msoTrue, k.DateAndTime.Visible)
            ' The slide number is off even on slide 2, where it had been switched on. Visibility
            ' follows the master, not the slide.
            Assert.Equal(Microsoft.Office.Core.MsoTriState.msoFalse, k.SlideNumber.Visible)
        Next
    End Sub

    <Fact>
    Public Sub Sprache_stellt_alle_Folien_und_auf_Wunsch_die_Vorgabe_um()
        Dim ribbon = Starten()
        Dim p = Oeffnen("/tmp/dateitest/sprache.pptx", "A", "B", "leer")
        ' The third slide loses its only shape, so it has no text to set a language on.
        p.Slides(3).Shapes(1).Delete()
        p.Slides(2).Select()
        ' The question is answered "Yes", which is what also changes the presentation's default
        ' language (checked below).
        Dim frage = Meldung("Yes")

        ribbon.btn_sprache_Click(Knopf("btn_englisch_UK"))

        ' The count of 3 includes the slide with no shapes.
        Assert.StartsWith("3 Folien wurden umgestellt auf Englisch(UK).", frage.Single())
        For Each folie In {p.Slides(1), p.Slides(2)}
            Assert.Equal(Microsoft.Office.Core.MsoLanguageID.msoLanguageIDEnglishUK, folie.Shapes(1).TextFrame.TextRange.LanguageID)
        Next
        Assert.Equal(Microsoft.Office.Core.MsoLanguageID.msoLanguageIDEnglishUK, p.DefaultLanguageID)
        ' Slide 2, selected before the click, is shown again afterwards.
        Assert.Equal(2, PPT.ActiveWindow.View.Slide.SlideIndex)
    End Sub

    <Fact>
    Public Sub Ohne_Folienauswahl_melden_Speichern_und_Mail()
        Dim ribbon = Starten()
        ' A shape is selected instead of slides, so neither job has slides to work on.
        PPT.ActivePresentation.Slides(1).Shapes.AddShape(Microsoft.Office.Core.MsoAutoShapeType.msoShapeRectangle, 1, 1, 9, 9).Select()

        Dim gesehen = Meldung()
        ribbon.btn_FSpeichern_Click(Knopf("btn_FSpeichern"))
        Assert.Equal({"Keine Folien markiert! Bitte markieren Sie mind. eine Folie, die gespeichert werden soll!"}, gesehen)

        gesehen = Meldung()
        ribbon.btn_FolienPerMail_Click(Knopf("btn_FolienPerMail"))
        Assert.Equal({"Keine Folien markiert! Bitte markieren Sie mind. eine Folie, die vesendet werden soll!"}, gesehen)
        ' Neither job opened a further presentation.
        Assert.Equal(1, PPT.Presentations.Count)
    End Sub

    <Fact>
    Public Sub Abbrechen_laesst_Praesentation_und_Temp_Ordner_wie_sie_waren()
        Dim ribbon = Starten()
        Dim p = Oeffnen("/tmp/dateitest/abbruch.pptx", "A", "B")
        PPT.SelectSlides({2})
        Dim hinweis As List(Of String) = Nothing
        Antworten(Sub(f)
                      Gelistet(f)
                      ' The save dialog is not answered. While it is open, the handler for the
                      ' next message box is set up, so the hint shown after the dialog is caught.
                      hinweis = Meldung()
                  End Sub)

        ribbon.btn_FSpeichern_Click(Knopf("btn_FSpeichern"))
        Assert.Equal({"Die Auswahl wurde nicht gespeichert!"}, hinweis)

        ' Cancelling the send dialog must end the job without a mail or copy.
        Dim gesehen = Antworten(Sub(f) DirectCast(f, BrasaVio.Sendedialog).Cancel_Button.PerformClick())
        ribbon.btn_FolienPerMail_Click(Knopf("btn_FolienPerMail"))
        Assert.Single(gesehen)

        Assert.Same(p, PPT.ActivePresentation)
        Assert.Equal(2, PPT.Presentations.Count)
        Assert.Equal("", p.Slides(2).Tags("FC_SelStatus"))
        ' No copy named after the deck is left in /tmp.
        Assert.Empty(IO.Directory.GetFiles("/tmp", "abbruch_*"))
    End Sub

    <Fact>
    Public Sub Ausserhalb_der_Normalansicht_melden_Nummern_Stempel_und_Sprache()
        Dim ribbon = Starten()
        ' The notes page view is outside the normal view, which the three jobs below require.
        PPT.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewNotesPage

        Dim gesehen = Meldung()
        ribbon.btn_Seitenzahlen_anzeigen(Knopf("btn_Seitenzahlen_anzeigen"))
        Assert.StartsWith("Die Gesamtseitenzahlenaktualisierung funktioniert in dieser Ansicht nicht.", gesehen.Single())

        gesehen = Meldung()
        ribbon.btn_sprache_Click(Knopf("btn_deutsch"))
        Assert.Equal({"Bitte eine Folie in der Standardansicht auswählen."}, gesehen)

        gesehen = Meldung()
        ribbon.btn_dateiname_anzeigen_click(Knopf("btn_dateiname_anzeigen"))
        Assert.Equal({"Bitte eine Folie in der Standardansicht auswählen."}, gesehen)
        ' The view is back to normal afterwards, and neither the stamp nor the totals tag was
        ' added.
        Assert.Equal(PowerPoint.PpViewType.ppViewNormal, PPT.ActiveWindow.ViewType)
        Assert.Equal(0, PPT.ActivePresentation.SlideMaster.Shapes.Count)
        Assert.Equal("", PPT.ActivePresentation.Tags("FC_totalnumber"))

        PPT.ActivePresentation.Close()
        gesehen = Meldung()
        ' With no presentation open at all, slide numbering gives a hint of its own.
        ribbon.btn_Seitenzahlen_anzeigen(Knopf("btn_Seitenzahlen_anzeigen"))
        Assert.Equal({"Keine Presentation geöffnet!"}, gesehen)
    End Sub

    <Fact>
    Public Sub Handbuch_ersetzt_eine_laengere_alte_Datei_ganz()
        Dim ribbon = Starten()
        ' The manual is expected at a temp path whose name carries the assembly's version.
        Dim datei = IO.Path.Combine(IO.Path.GetTempPath(), "ZalriNo-Toolbar_Manual_" & GetType(BrasaVio.Ribbon).Assembly.GetName().Version.ToString() & ".pdf")
        ' An older file of 10,000 bytes is placed first. The check below passes only if it is
        ' fully replaced, not just overwritten at its start.
        IO.File.WriteAllBytes(datei, New Byte(9999) {})
        ' A message box shown by the job is answered, so it cannot block the test.
        Dim gesehen = Meldung()

        ribbon.btn_handbuch_click(Knopf("btn_handbuch"))

        Assert.Equal(BrasaVio.My.Resources.Resource1.BrasaVio_Handbuch_v1, IO.File.ReadAllBytes(datei))
    End Sub
End Class
