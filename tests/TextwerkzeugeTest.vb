' The text jobs of the ribbon group "Text": standard text box, text format, highlight,
' bullets, line spacing, special characters, unformatted paste, merge/split, title and subtitle.
Imports Xunit
Imports Microsoft.Office.Core
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

''' <summary>
''' Each test calls Starten for a presentation with one blank slide. xUnit builds a new instance per
''' test and calls Dispose afterwards, so the message box timer of Meldung never outlives its test.
''' </summary>
Public Class TextwerkzeugeTest
    Implements IDisposable

    ''' <summary>
    ''' This is always the first slide of whichever presentation is active, so it still works after
    ''' Oeffnen swaps the presentation.
    ''' </summary>
    Private Shared Function Folie() As PowerPoint.Slide
        Return PPT.ActivePresentation.Slides(1)
    End Function

    Private Shared Function Textfeld(text As String, Optional top As Single = 10) As PowerPoint.Shape
        ' Each box is 200 wide at x = 10. Callers pass different tops so that boxes do not overlap
        ' and their vertical order can differ from their creation order.
        Dim s = Folie().Shapes.AddTextbox(MsoTextOrientation.msoTextOrientationHorizontal, 10, top, 200, 40)
        s.TextFrame.TextRange.Text = text
        Return s
    End Function

    Private Shared Sub Waehlen(ParamArray formen As PowerPoint.Shape())
        ' Shapes.Range takes names as an Object array, so each shape is passed by its name. The
        ' new selection replaces any earlier one.
        Folie().Shapes.Range(formen.Select(Function(f) CObj(f.Name)).ToArray()).Select()
    End Sub

    ''' <summary>
    ''' Opens a presentation of the stand-in's file format (e.g. with a table) in place of the blank one:
    ''' closing one of two presentations lets the add-in end the application's message loops.
    ''' </summary>
    Private Shared Sub Oeffnen(formen As String)
        Dim datei = IO.Path.GetTempFileName()
        ' The file holds one slide with the given shape markup. The blank presentation is closed
        ' before the file is opened, so at most one presentation is open at each step. Once open,
        ' the file is no longer needed and is deleted.
        IO.File.WriteAllText(datei, "<Presentation><Slide layout=""11"">" & formen & "</Slide></Presentation>")
        PPT.ActivePresentation.Close()
        PPT.Presentations.Open(datei)
        IO.File.Delete(datei)
    End Sub

    ''' <summary>Names each image the add-in takes from Resource1 (the resources share one placeholder picture).</summary>
    Private Class Bildnamen
        Inherits Resources.ResourceManager
        ''' <summary>
        ''' This is the manager the add-in had before. GetObject delegates to it and writes the
        ''' resource name into the image's Tag, so a test can tell which image getimage returned. A
        ''' resource that is not an Image makes the DirectCast throw.
        ''' </summary>
        Private ReadOnly Echt As Resources.ResourceManager
        Public Sub New(echt As Resources.ResourceManager)
            Me.Echt = echt
        End Sub
        Public Overrides Function GetObject(name As String, culture As Globalization.CultureInfo) As Object
            Dim bild = DirectCast(Echt.GetObject(name, culture), Drawing.Image)
            bild.Tag = name
            Return bild
        End Function
    End Class

    ''' <summary>
    ''' This holds the current Meldung timer so that the next call or Dispose can stop it.
    ''' </summary>
    Private Uhr As Timer

    ''' <summary>
    ''' Answers every message box (and no other dialog) from now until the next call or the end of the
    ''' test and returns their texts, which Mono's message box form keeps in msgbox_text.
    ''' </summary>
    Private Function Meldung() As List(Of String)
        Dim texte As New List(Of String)
        ' Disposing the previous timer leaves only one watcher answering boxes. The list returned
        ' belongs to this call alone.
        Uhr?.Dispose()
        Uhr = New Timer With {.Interval = 50}
        ' Every 50 ms the handler looks for a visible form of type MessageBoxForm, records its
        ' text and closes it, which lets the blocking job return. Unlike Antworten it keeps
        ' running after a hit, so a job that shows two boxes adds two entries, and Assert.Single
        ' then fails.
        AddHandler Uhr.Tick, Sub()
                                 Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso f.GetType().Name = "MessageBoxForm")
                                 If box Is Nothing Then Exit Sub
                                 texte.Add(Meldungstext(box))
                                 box.Close()
                             End Sub
        Uhr.Start()
        Return texte
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Stopping the timer here keeps one test's watcher from closing boxes in the next test.
        Uhr?.Dispose()
    End Sub

    ' ---- one test per job ----

    <Fact>
    Public Sub Standardtextfeld_mit_Profilformat()
        Dim ribbon = Starten()

        ' Nothing is selected, so the job creates a new text box. The job leaves that box
        ' selected, which is why the assertions read it back through the window selection rather
        ' than the slide.
        ribbon.btn_Textfeld_Click(Knopf("btn_Textfeld"))

        Dim s = PPT.ActiveWindow.Selection.ShapeRange(1)
        Assert.Equal(MsoShapeType.msoTextBox, s.Type)
        Assert.Equal({38.0F, 125.0F}, {s.Left, s.Top})
        Assert.Equal("Text", s.TextFrame.TextRange.Text)
        Assert.Equal(18.0F, s.TextFrame.TextRange.Font.Size)
        Assert.Equal(BrasaVio.globalSettings.Default.font_standard.Name, s.TextFrame.TextRange.Font.Name)
        Assert.Equal(Drawing.ColorTranslator.ToOle(Drawing.Color.Red), s.TextFrame.TextRange.Font.Color.RGB)
        Assert.Equal(7.0F, s.TextFrame.MarginLeft)
        Assert.Equal(MsoVerticalAnchor.msoAnchorTop, s.TextFrame2.VerticalAnchor)
        Assert.Equal(MsoAutoSize.msoAutoSizeShapeToFitText, s.TextFrame2.AutoSize)
        Assert.Equal(MsoTriState.msoFalse, s.Line.Visible)
    End Sub

    <Fact>
    Public Sub Standardformat_fuer_markierte_Texte_und_Titel()
        ' The title is set to 12 pt and the text box to bold Courier at 30 pt, so that each
        ' expected value differs from its starting value and the reset can be seen. Meldung starts
        ' before the click because the title path shows a modal box.
        Dim ribbon = Starten()
        Folie().Layout = PowerPoint.PpSlideLayout.ppLayoutTitleOnly
        Dim titel = Folie().Shapes.Title
        titel.TextFrame.TextRange.Text = "Überschrift"
        titel.TextFrame.TextRange.Font.Size = 12
        Dim s = Textfeld("Hallo")
        s.TextFrame.TextRange.Font.Bold = MsoTriState.msoTrue
        s.TextFrame.TextRange.Font.Size = 30
        s.TextFrame.TextRange.Font.Name = "Courier New"
        Waehlen(s, titel)
        Dim gesehen = Meldung()

        ribbon.btn_TextFormat_Click(Knopf("btn_TextFormat"))

        Assert.Equal(MsoTriState.msoFalse, s.TextFrame.TextRange.Font.Bold)
        Assert.Equal(18.0F, s.TextFrame.TextRange.Font.Size)
        Assert.Equal(BrasaVio.globalSettings.Default.font_standard.Name, s.TextFrame.TextRange.Font.Name)
        Assert.Equal(Drawing.ColorTranslator.ToOle(Drawing.Color.Red), s.TextFrame.TextRange.Font.Color.RGB)
        Assert.Equal(MsoAutoSize.msoAutoSizeShapeToFitText, s.TextFrame2.AutoSize)
        ' The title is rebuilt in the layout's format and keeps its text.
        Assert.Contains("Titel wird auf Standard gesetzt", Assert.Single(gesehen))
        ' NotSame proves the title shape was replaced, not edited. The new title takes the
        ' layout's 44 pt but keeps the old text.
        Assert.NotSame(titel, Folie().Shapes.Title)
        Assert.Equal("Überschrift", Folie().Shapes.Title.TextFrame.TextRange.Text)
        Assert.Equal(44.0F, Folie().Shapes.Title.TextFrame.TextRange.Font.Size)
    End Sub

    <Fact>
    Public Sub Hervorheben_des_markierten_Textes()
        Dim ribbon = Starten()
        Dim s = Textfeld("eins zwei")
        ' Characters is 1-based and "eins " takes five characters, so (6, 4) is "zwei". Only that
        ' word may turn bold and coloured, while characters 1 to 4 stay plain.
        s.TextFrame.TextRange.Characters(6, 4).Select()

        ribbon.btn_hervorheben_click(Knopf("btn_hervorheben"))

        Dim zwei = s.TextFrame.TextRange.Characters(6, 4).Font
        Assert.Equal(MsoTriState.msoTrue, zwei.Bold)
        Assert.Equal(Drawing.ColorTranslator.ToOle(Drawing.Color.FromArgb(155, 0, 20)), zwei.Color.RGB)
        Assert.Equal(MsoTriState.msoFalse, s.TextFrame.TextRange.Characters(1, 4).Font.Bold)
    End Sub

    <Fact>
    Public Sub Aufzaehlung_Ebene_1_auf_Textfeld()
        Dim ribbon = Starten()
        ' vbCr splits the text into two paragraphs, so Paragraphs(2) is "b", which shows the
        ' bullet reaches beyond the first paragraph. A first-line indent of -22.5 with a left
        ' indent of 22.5 is a hanging indent: the bullet sits at 0 and the text at 22.5.
        Dim s = Textfeld("a" & vbCr & "b")
        s.Select()

        ribbon.btn_aufzaehl1_click(Knopf("btn_aufzaehl1"))

        Dim absatz = s.TextFrame.TextRange.Paragraphs(2).ParagraphFormat
        Assert.Equal(MsoTriState.msoTrue, absatz.Bullet.Visible)
        Assert.Equal(AscW(":"c), absatz.Bullet.Character)
        Assert.Equal(Drawing.ColorTranslator.ToOle(Drawing.Color.FromArgb(155, 0, 20)), absatz.Bullet.Font.Color.RGB)
        Assert.Equal(-22.5F, s.TextFrame2.TextRange.ParagraphFormat.FirstLineIndent)
        Assert.Equal(22.5F, s.TextFrame2.TextRange.ParagraphFormat.LeftIndent)
    End Sub

    <Fact>
    Public Sub Zeilenabstand_setzen_und_aktive_Vorgabe_markieren()
        Dim ribbon = Starten()
        Dim s = Textfeld("a" & vbCr & "b")
        s.Select()
        ' The private resourceMan field of Resource1 is swapped by reflection so that every image
        ' carries its name. Finally sets the field back to Nothing, which makes the generated
        ' Resource1 build a fresh manager on its next use.
        Dim resourceMan = GetType(BrasaVio.My.Resources.Resource1).GetField("resourceMan", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
        resourceMan.SetValue(Nothing, New Bildnamen(BrasaVio.My.Resources.Resource1.ResourceManager))
        Try
            ribbon.btn_zeilenabstand_click(Knopf("btn_zeilenabstand_drei"))

            Assert.Equal(1.5F, s.TextFrame.TextRange.Paragraphs(2).ParagraphFormat.SpaceWithin)
            ' After "drei" is chosen, getimage is expected to mark that button status_done and
            ' another spacing button status_neutral. This shows the ribbon remembers the active
            ' setting.
            Assert.Equal("status_done", DirectCast(ribbon.getimage(Knopf("btn_zeilenabstand_drei")), Drawing.Image).Tag)
            Assert.Equal("status_neutral", DirectCast(ribbon.getimage(Knopf("btn_zeilenabstand_eins")), Drawing.Image).Tag)
        Finally
            resourceMan.SetValue(Nothing, Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub Sonderzeichen_an_der_Einfuegemarke()
        Dim ribbon = Starten()
        Dim s = Textfeld("100")
        ' Characters(4, 0) is an empty range after "100", which is the insertion point at the end.
        ' Antworten presses the € button of the dialog, and the character is expected at that
        ' mark.
        s.TextFrame.TextRange.Characters(4, 0).Select()
        Dim gesehen = Antworten(Sub(f) f.Controls.OfType(Of Button)().First(Function(b) b.Text = "€").PerformClick())

        ribbon.btn_Sonderclick(Knopf("btn_Sonderzeichen"))

        Assert.StartsWith("ZalriNo-Toolbar: Sonderzeichen", Assert.Single(gesehen))
        Assert.Equal("100€", s.TextFrame.TextRange.Text)
    End Sub

    <Fact>
    Public Sub Unformatiert_einfuegen_aus_der_Zwischenablage()
        Dim ribbon = Starten()
        Dim quelle = Textfeld("rot")
        ' The source text is coloured with RGB 255 and copied. The target caret is placed after
        ' "Wert: " (six characters, so position 7), so the pasted "rot" fills 7 to 9 and must not
        ' bring the 255 along.
        quelle.TextFrame.TextRange.Font.Color.RGB = 255
        quelle.Copy()
        Dim ziel = Textfeld("Wert: ", 100)
        ziel.TextFrame.TextRange.Characters(7, 0).Select()

        ribbon.btn_unformatiertEinfuegen_Click(Knopf("btn_unformatiertEinfuegen"))

        Assert.Equal("Wert: rot", ziel.TextFrame.TextRange.Text)
        Assert.NotEqual(255, ziel.TextFrame.TextRange.Characters(7, 3).Font.Color.RGB)
    End Sub

    <Fact>
    Public Sub Textfelder_zusammenfuehren()
        Dim ribbon = Starten()
        ' The empty box at top 160 is selected together with the others. The expected result joins
        ' only the three non-empty texts with vbCr into a and deletes every other selected box,
        ' leaving one shape on the slide.
        Dim a = Textfeld("eins")
        Dim b = Textfeld("zwei", 60)
        Dim leer = Textfeld("", 160)
        Dim c = Textfeld("drei", 110)
        Waehlen(a, b, leer, c)

        ribbon.btn_TextZusammen_Click(Knopf("btn_TextZusammen"))

        Assert.Equal("eins" & vbCr & "zwei" & vbCr & "drei", a.TextFrame.TextRange.Text)
        Assert.Equal(1, Folie().Shapes.Count)
    End Sub

    <Fact>
    Public Sub Textfeld_je_Absatz_aufteilen()
        Dim ribbon = Starten()
        Dim s = Textfeld("eins" & vbCr & "zwei")
        s.Select()

        ' The original box stays first in Shapes and one box per paragraph follows it. The second
        ' shape's position 285, 270 is the position the job is expected to choose.
        ribbon.btn_TextTrennen_Click(Knopf("btn_TextTrennen"))

        Dim texte = Folie().Shapes.Cast(Of PowerPoint.Shape)().Select(Function(f) f.TextFrame.TextRange.Text).ToList()
        Assert.Equal({"eins" & vbCr & "zwei", "eins", "zwei"}, texte)
        Assert.Equal({285.0F, 270.0F}, {Folie().Shapes(2).Left, Folie().Shapes(2).Top})
    End Sub

    <Fact>
    Public Sub Titel_zuruecksetzen_und_Untertitel_einfuegen()
        Dim ribbon = Starten()
        Folie().Layout = PowerPoint.PpSlideLayout.ppLayoutTitleOnly
        ' The title gets a small size, English language and a tag. Titelformat must restore 44 pt
        ' while keeping the text, the language and the tag. Sub_Titelformat then adds the subtitle
        ' as the last shape.
        With Folie().Shapes.Title
            .TextFrame.TextRange.Text = "Agenda"
            .TextFrame.TextRange.Font.Size = 10
            .TextFrame.TextRange.LanguageID = MsoLanguageID.msoLanguageIDEnglishUS
            .Tags.Add("FC_Datafield_Name", "Kapitel")
        End With

        ribbon.btn_Titelformat_Click(Knopf("btn_Titelformat"))
        ribbon.btn_Sub_Titelformat_Click(Knopf("btn_Sub_Titelformat"))

        Dim titel = Folie().Shapes.Title
        Assert.Equal({"Agenda", "44", "Kapitel"}, {titel.TextFrame.TextRange.Text, CStr(titel.TextFrame.TextRange.Font.Size), titel.Tags("FC_Datafield_Name")})
        Assert.Equal(MsoLanguageID.msoLanguageIDEnglishUS, titel.TextFrame.TextRange.LanguageID)
        Dim unter = Folie().Shapes(Folie().Shapes.Count)
        Assert.Equal("Subtitel", unter.TextFrame.TextRange.Text)
        ' The expected width, 720 - 37 - 37 = 646, leaves 37 on the right to match the left offset
        ' of 37.
        Assert.Equal({37.0F, 124.0F, 720.0F - 37 - 37}, {unter.Left, unter.Top, unter.Width})
        Assert.Equal(MsoTriState.msoTrue, unter.TextFrame.TextRange.Font.Bold)
        Assert.Equal(Drawing.ColorTranslator.ToOle(Drawing.Color.FromArgb(155, 0, 20)), unter.TextFrame.TextRange.Font.Color.RGB)
    End Sub

    ' ---- rules and error paths ----

    <Fact>
    Public Sub Profil_Present_zeigt_eingebautes_Textfeld()
        Dim ribbon = Starten()
        ' By default the custom button is shown and the built-in TextBoxInsert is hidden. Setting
        ' setting_chosen to "Present" swaps the two without a restart, so getvisible reads the
        ' setting on each call.
        Assert.Equal({True, False}, {ribbon.getvisible(Knopf("btn_Textfeld")), ribbon.getvisible(Knopf("TextBoxInsert"))})
        BrasaVio.localSettings.Default.setting_chosen = "Present"
        Assert.Equal({False, True}, {ribbon.getvisible(Knopf("btn_Textfeld")), ribbon.getvisible(Knopf("TextBoxInsert"))})
    End Sub

    <Fact>
    Public Sub Zusammenfuehren_und_Aufteilen_je_nach_Anzahl_markierter_Formen()
        Dim ribbon = Starten()
        ' The lambda asks getvisible again on every call, so each assertion sees the current
        ' selection: none selected shows only the dummy, one shape shows split, and two shapes
        ' show merge.
        Dim sichtbar = Function() {"btn_TextZusammen_dummy", "btn_TextZusammen", "btn_TextTrennen"}.Select(Function(id) ribbon.getvisible(Knopf(id))).ToArray()
        Assert.Equal({True, False, False}, sichtbar())
        Dim a = Textfeld("a")
        a.Select()
        Assert.Equal({False, False, True}, sichtbar())
        Waehlen(a, Textfeld("b", 60))
        Assert.Equal({False, True, False}, sichtbar())
    End Sub

    <Fact>
    Public Sub Ohne_Textobjekt_melden_die_Textjobs_und_aendern_nichts()
        Dim ribbon = Starten()
        ' Every job runs with nothing selected. Each must show exactly one box containing its
        ' text, and because Meldung restarts per job, each list holds only that job's boxes. At
        ' the end the slide must still have no shapes.
        Dim jobs As New List(Of (Meldung As String, Job As Action)) From {
            ("Bitte mindestens ein Textobjekt", Sub() ribbon.btn_TextFormat_Click(Knopf("btn_TextFormat"))),
            ("Bitte ein Textobjekt", Sub() ribbon.btn_hervorheben_click(Knopf("btn_hervorheben"))),
            ("Bitte ein Textobjekt", Sub() ribbon.btn_aufzaehl1_click(Knopf("btn_aufzaehl1"))),
            ("Bitte selektieren Sie mindestens ein Objekt", Sub() ribbon.btn_zeilenabstand_click(Knopf("btn_zeilenabstand_eins"))),
            ("Bitte kopieren Sie einen Text", Sub() ribbon.btn_unformatiertEinfuegen_Click(Knopf("btn_unformatiertEinfuegen"))),
            ("Bitte mind. 2 Objekte", Sub() ribbon.btn_TextZusammen_Click(Knopf("btn_TextZusammen"))),
            ("Bitte ein Objekt markieren", Sub() ribbon.btn_TextTrennen_Click(Knopf("btn_TextTrennen")))}
        For Each j In jobs
            Dim gesehen = Meldung()
            j.Job()
            Assert.Contains(j.Meldung, Assert.Single(gesehen))
        Next
        Assert.Equal(0, Folie().Shapes.Count)
    End Sub

    <Fact>
    Public Sub Sonderzeichen_ohne_Text_meldet_im_Dialog()
        Dim ribbon = Starten()
        ' The message box opens inside the Sonderzeichen dialog. So Meldung is started within the
        ' Antworten action while that dialog is open, and its timer closes the box that the €
        ' click raises. innen lives outside the lambda so the assertion can read it.
        Dim innen As List(Of String) = Nothing
        Antworten(Sub(f)
                      innen = Meldung()
                      f.Controls.OfType(Of Button)().First(Function(b) b.Text = "€").PerformClick()
                  End Sub)

        ribbon.btn_Sonderclick(Knopf("btn_Sonderzeichen"))

        Assert.Contains("Bitte einen Text oder ein Textobjekt markieren", Assert.Single(innen))
    End Sub

    <Fact>
    Public Sub Foliensortierung_und_leere_Folie()
        Dim ribbon = Starten()
        ' In slide sorter view the two clicks together must produce exactly one message and add no
        ' shape.
        PPT.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewSlideSorter
        Dim gesehen = Meldung()
        ribbon.btn_Textfeld_Click(Knopf("btn_Textfeld"))
        ribbon.btn_Titelformat_Click(Knopf("btn_Titelformat"))
        Assert.Contains("Bitte eine Folie in der Standardansicht", Assert.Single(gesehen))
        Assert.Equal(0, Folie().Shapes.Count)

        ' A blank slide gets the title-only layout and an empty title to check.
        PPT.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewNormal
        gesehen = Meldung()
        ' Back in normal view on the blank slide, the job is expected to report the missing title
        ' format, switch the layout to title only and leave the new title empty.
        ribbon.btn_Titelformat_Click(Knopf("btn_Titelformat"))
        Assert.Contains("Folie hat kein Titelformat", Assert.Single(gesehen))
        Assert.Equal(PowerPoint.PpSlideLayout.ppLayoutTitleOnly, Folie().Layout)
        Assert.Equal("", Folie().Shapes.Title.TextFrame.TextRange.Text)
    End Sub

    <Fact>
    Public Sub Aufzaehlung_Ebene_2_auf_Tabellen_und_Gruppen()
        Starten()
        Oeffnen("<Shape name=""Tab"" type=""19""><Table rows=""1"" cols=""2""><Cell><Shape><Text>a</Text></Shape></Cell>" &
                "<Cell selected=""-1""><Shape><Text>b</Text></Shape></Cell></Table></Shape>" &
                "<Shape name=""Gruppe"" type=""6""><Shape name=""g1"" type=""17""><Text>g1</Text></Shape><Shape name=""g2"" type=""17""><Text>g2</Text></Shape></Shape>")
        Dim ribbon = BrasaVio.ThisAddIn.ribboninstanz
        Dim tabelle = Folie().Shapes("Tab").Table
        ' This returns the bullet character, or "" when the bullet is hidden, so an untouched cell
        ' shows "".
        Dim zeichen = Function(s As PowerPoint.Shape) If(s.TextFrame.TextRange.ParagraphFormat.Bullet.Visible = MsoTriState.msoTrue, ChrW(s.TextFrame.TextRange.ParagraphFormat.Bullet.Character), "")

        ' A single table: only its selected cells.
        Folie().Shapes("Tab").Select()
        ribbon.btn_aufzaehl2_click(Knopf("btn_aufzaehl2"))
        Assert.Equal({"", "–"}, {zeichen(tabelle.Cell(1, 1).Shape), zeichen(tabelle.Cell(1, 2).Shape)})

        ' Several shapes: every cell and every shape of a group.
        Folie().Shapes.Range(New Object() {"Tab", "Gruppe"}).Select()
        ribbon.btn_aufzaehl2_click(Knopf("btn_aufzaehl2"))
        Dim gruppe = Folie().Shapes("Gruppe").GroupItems
        Assert.Equal({"–", "–", "–", "–"}, {zeichen(tabelle.Cell(1, 1).Shape), zeichen(tabelle.Cell(1, 2).Shape), zeichen(gruppe(1)), zeichen(gruppe(2))})
        ' Level two indents by 45, twice the 22.5 of level one.
        Assert.Equal(45.0F, gruppe(2).TextFrame2.TextRange.ParagraphFormat.LeftIndent)
    End Sub

    <Fact>
    Public Sub Zusammenfuehren_und_Aufteilen_lehnen_Tabellen_Gruppen_und_einzeilige_Texte_ab()
        Starten()
        Oeffnen("<Shape name=""Tab"" type=""19""><Table rows=""1"" cols=""1""><Cell><Shape><Text>t</Text></Shape></Cell></Table></Shape>" &
                "<Shape name=""Gruppe"" type=""6""><Shape name=""g1"" type=""17""><Text>g1</Text></Shape><Shape name=""g2"" type=""17""><Text>g2</Text></Shape></Shape>" &
                "<Shape name=""Eins"" type=""17""><Text>eine Zeile</Text></Shape>")
        Dim ribbon = BrasaVio.ThisAddIn.ribboninstanz
        ' Each case selects shapes, runs a job and expects one refusal. In the last case two
        ' shapes are selected, one of them a table, and the expected text is about the count.
        ' After all cases, the three shapes remain and the one-line text is unchanged.
        Dim faelle As New List(Of (Auswahl As Object(), Job As Action, Meldung As String)) From {
            ({"Tab", "Eins"}, Sub() ribbon.btn_TextZusammen_Click(Knopf("btn_TextZusammen")), "für Tabellen nicht zulässig"),
            ({"Eins", "Gruppe"}, Sub() ribbon.btn_TextZusammen_Click(Knopf("btn_TextZusammen")), "für Gruppierungen nicht zulässig"),
            ({"Gruppe"}, Sub() ribbon.btn_TextTrennen_Click(Knopf("btn_TextTrennen")), "für Gruppierungen nicht zulässig"),
            ({"Tab"}, Sub() ribbon.btn_TextTrennen_Click(Knopf("btn_TextTrennen")), "für Tabellen nicht zulässig"),
            ({"Eins"}, Sub() ribbon.btn_TextTrennen_Click(Knopf("btn_TextTrennen")), "mehr als einer Zeile"),
            ({"Eins", "Tab"}, Sub() ribbon.btn_TextTrennen_Click(Knopf("btn_TextTrennen")), "nur ein Objekt")}
        For Each fall In faelle
            Folie().Shapes.Range(fall.Auswahl).Select()
            Dim gesehen = Meldung()
            fall.Job()
            Assert.Contains(fall.Meldung, Assert.Single(gesehen))
        Next
        Assert.Equal(3, Folie().Shapes.Count)
        Assert.Equal("eine Zeile", Folie().Shapes("Eins").TextFrame.TextRange.Text)
    End Sub

    <Fact>
    Public Sub Aufteilen_im_Raster_beim_Vorgabeprofil_BRIRATOR()
        Dim ribbon = Starten()
        ' A 305 × 205 box at 100, 100 holds five paragraphs. AutoSize none keeps that size as the
        ' grid area.
        Dim s = Folie().Shapes.AddTextbox(MsoTextOrientation.msoTextOrientationHorizontal, 100, 100, 305, 205)
        s.TextFrame.TextRange.Text = "a" & vbCr & "b" & vbCr & "c" & vbCr & "d" & vbCr & "e"
        s.TextFrame.AutoSize = PowerPoint.PpAutoSize.ppAutoSizeNone
        s.Select()
        ' BRIRATOR makes split open a grid dialog. Finally resets the value to "" so later tests
        ' see the default profile.
        BrasaVio.ThisAddIn.CorporatePreSet = "BRIRATOR"
        Try
            ' Closed without OK: nothing is split.
            Dim gesehen = Antworten()
            ribbon.btn_TextTrennen_Click(Knopf("btn_TextTrennen"))
            Assert.Single(gesehen)
            Assert.Equal(1, Folie().Shapes.Count)

            gesehen = Antworten(Sub(f)
                                    ' With two rows and two columns chosen, Button1 confirms the
                                    ' dialog.
                                    DirectCast(f.Controls.Find("num_rows", True)(0), NumericUpDown).Value = 2
                                    DirectCast(f.Controls.Find("num_columns", True)(0), NumericUpDown).Value = 2
                                    DirectCast(f.Controls.Find("Button1", True)(0), Button).PerformClick()
                                End Sub)
            ribbon.btn_TextTrennen_Click(Knopf("btn_TextTrennen"))
            Assert.StartsWith("Aufteilen", Assert.Single(gesehen))
        Finally
            BrasaVio.ThisAddIn.CorporatePreSet = ""
        End Try

        ' Four cells for five paragraphs: the last cell takes the rest.
        Dim zellen = Folie().Shapes.Cast(Of PowerPoint.Shape)().Select(Function(f) $"{f.TextFrame.TextRange.Text}@{f.Left},{f.Top},{f.Width}").ToList()
        ' With a gap of 5, each column is (305 - 5) / 2 = 150 wide and the second starts at 100 +
        ' 150 + 5 = 255. Each row is (205 - 5) / 2 = 100 high and the second starts at 205. Five
        ' paragraphs go into four cells, so the last cell holds "d" and "e".
        Assert.Equal({"a@100,100,150", "b@255,100,150", "c@100,205,150", "d" & vbCr & "e@255,205,150"}, zellen)
    End Sub

End Class
