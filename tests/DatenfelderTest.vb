' The data-field pane (job 55) as the host shows it: workbook link and sheet build, assigning a
' field, updating the slides from the workbook, removing a link, serial output.
Imports Xunit
Imports Microsoft.Office.Core
Imports Excel = Microsoft.Office.Interop.Excel
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Public Class DatenfelderTest
    Implements IDisposable

    ''' <summary>
    ''' Each test class instance gets its own folder, because the GUID in "N" format is 32 hex
    ''' digits with no hyphens. The constructor creates the folder, and Dispose removes it with
    ''' everything the test wrote there.
    ''' </summary>
    Private ReadOnly Ordner As String = IO.Path.Combine(IO.Path.GetTempPath(), "Datenfelder-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Host windows created by Bereich are kept here so that Dispose can release them after each
    ''' test.
    ''' </summary>
    Private ReadOnly Fenster As New List(Of Form)

    Public Sub New()
        IO.Directory.CreateDirectory(Ordner)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The forms are disposed first, then the folder is deleted recursively. The recursive
        ' delete also takes the workbooks, presentations and PDFs the tests saved.
        Fenster.ForEach(Sub(f) f.Dispose())
        IO.Directory.Delete(Ordner, True)
    End Sub

    ''' <summary>
    ''' A workbook with the sheet FC_Datafields: records Nord and Süd, fields Umsatz (its cells
    ''' filled green and blue), Status and Bild (the path of Nord.png beside it; the test that needs
    ''' the picture makes it).
    ''' </summary>
    Private Function Mappe(Optional umsatzNord As String = "100") As String
        ' The name is fixed: the file listings at the end of the PDF and save tests expect exactly
        ' Quelle.xlsx beside their own files.
        Dim pfad = IO.Path.Combine(Ordner, "Quelle.xlsx")
        Dim xl As New Excel.Application
        Dim wb = xl.Workbooks.Add()
        Dim blatt = wb.Worksheets(1)
        blatt.Name = "FC_Datafields"
        ' Row 0 holds the headers. Column A holds FC_Datafield_Name, left empty for data rows, and
        ' column B holds the record names. Example: werte(1)(2), the umsatzNord argument, lands in
        ' cell C2 because Excel cells are 1-based.
        Dim werte = {({"FC_Datafield_Name", "FC_Dataset_Name", "Umsatz", "Status", "Bild"}),
                     ({"", "Nord", umsatzNord, "grün", IO.Path.Combine(Ordner, "Nord.png")}),
                     ({"", "Süd", "200", "rot", ""})}
        For z = 0 To 2
            For s = 0 To 4
                blatt.Cells(z + 1, s + 1).Value = werte(z)(s)
            Next
        Next
        ' C2 is Nord's Umsatz and C3 is Süd's. VB's RGB packs red + green×256 + blue×65536, so
        ' green is 32768 and blue is 16711680. These are the fill values the "Datensatz ändern"
        ' loop expects back.
        blatt.Cells(2, 3).Interior.Color = RGB(0, 128, 0)
        blatt.Cells(3, 3).Interior.Color = RGB(0, 0, 255)
        wb.SaveAs(pfad)
        Return pfad
    End Function

    ''' <summary>The ribbon's data-field button, then the pane shown as the host shows it (its Load runs).</summary>
    Private Function Bereich(ribbon As BrasaVio.Ribbon) As BrasaVio.UserControl_Datenfelder
        ' The click handler is called directly. The pane's control is then read from the global
        ' task pane the handler leaves on AddIn.
        ribbon.btn_datafieldexplorer_click(Knopf("btn_datafieldexplorer"))
        Dim f As New Form
        ' Like the host's PowerPoint window: the add-in's Application.Exit() does not close it.
        AddHandler f.FormClosing, Sub(s, e) e.Cancel = e.CloseReason = CloseReason.ApplicationExitCall
        Fenster.Add(f)
        ' The control is placed on the form before Show, so showing the form is what first
        ' displays the pane.
        f.Controls.Add(AddIn.Aufgabenbereich_Datenfelder_global.Control)
        f.Show()
        Return AddIn.Aufgabenbereich_Datenfelder_global.Control
    End Function

    Private Shared Function Teil(Of T As Control)(c As Control, name As String) As T
        ' Find searches all descendants. With no control of that name, index 0 throws; with the
        ' wrong type, DirectCast throws. Either way a renamed control fails the test at once.
        Return DirectCast(c.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>A click on a button or picture of the pane.</summary>
    Private Shared Sub Klicken(c As Control, name As String)
        Testumgebung.Klicken(Teil(Of Control)(c, name))
    End Sub

    Private Shared Function Alle(c As Control) As IEnumerable(Of Control)
        ' The tree is flattened depth first, with each child followed by its own descendants. The
        ' starting control itself is not included.
        Return c.Controls.Cast(Of Control).SelectMany(Function(k) {k}.Concat(Alle(k)))
    End Function

    ''' <summary>
    ''' Answers every modal dialog in turn: the next action gets the form (dialogs beyond the list
    ''' are closed), and Gesehen keeps each dialog's title and texts (a message box's text is
    ''' drawn by Mono, not a control: read from its field).
    ''' </summary>
    Private Class Dialoge
        Implements IDisposable
        ''' <summary>
        ''' One entry per dialog, in the order the dialogs were found open: title, message text,
        ''' then every non-empty control text, joined by "|".
        ''' </summary>
        Public ReadOnly Gesehen As New List(Of String)
        Private ReadOnly Aktionen As Queue(Of Action(Of Form))
        ''' <summary>
        ''' A WinForms timer ticks through the message loop, so it keeps firing while a modal dialog
        ''' runs its own loop. That is how the test reaches dialogs that block the click it made.
        ''' </summary>
        Private ReadOnly Uhr As New Timer With {.Interval = 30}
        ''' <summary>
        ''' Remembers every dialog already handled, so a dialog still open on a later tick is
        ''' neither recorded nor answered twice.
        ''' </summary>
        Private ReadOnly Erledigt As New HashSet(Of Form)
        ''' <summary>
        ''' The flag makes a tick that arrives while a pass is still running return at once.
        ''' </summary>
        Private Laeuft As Boolean

        Public Sub New(ParamArray aktionen() As Action(Of Form))
            ' The actions are taken in argument order. A Nothing entry, as in the workbook-choice
            ' test, makes that dialog get no action, so it is only recorded and closed. With no
            ' arguments the queue is empty and every dialog is just closed.
            Me.Aktionen = New Queue(Of Action(Of Form))(aktionen)
            AddHandler Uhr.Tick, AddressOf Pruefen
            Uhr.Start()
        End Sub

        Private Sub Pruefen(sender As Object, e As EventArgs)
            If Laeuft Then Exit Sub
            Laeuft = True
            ' The list is a snapshot, because closing a form changes OpenForms while it is being
            ' walked.
            For Each f In Application.OpenForms.Cast(Of Form).ToList()
                ' Add returns False for a form already in Erledigt, so AndAlso skips dialogs seen
                ' on earlier ticks.
                If f.Modal AndAlso f.Visible AndAlso Erledigt.Add(f) Then
                    ' Example: the update message box yields "ZalriNo-Toolbar|3 von 3 Feldern
                    ' wurden aktualisiert.|OK". The OK button is its only control with text.
                    Gesehen.Add(f.Text & "|" & Meldungstext(f) & "|" & String.Join("|", Alle(f).Select(Function(k) k.Text).Where(Function(t) t <> "")))
                    Dim aktion = If(Aktionen.Count > 0, Aktionen.Dequeue(), Nothing)
                    If aktion IsNot Nothing Then aktion(f)
                    ' A dialog that the action already ended through a DialogResult is left alone.
                    ' A dialog that is still visible with no result is closed.
                    If f.Visible AndAlso f.DialogResult = DialogResult.None Then f.Close()
                End If
            Next
            Laeuft = False
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Stopping the timer ends the answering, so only dialogs opened inside the Using block
            ' are handled.
            Uhr.Dispose()
        End Sub
    End Class

    ''' <summary>For a dialog: the button with this text is pressed.</summary>
    Private Shared Function Knopf_druecken(text As String) As Action(Of Form)
        ' First throws if the dialog has no button with exactly this text. PerformClick raises the
        ' button's Click as a mouse click would.
        Return Sub(f) DirectCast(Alle(f).First(Function(k) TypeOf k Is Button AndAlso k.Text = text), Button).PerformClick()
    End Function

    ''' <summary>For the file dialog: the file name is typed in and Open pressed.</summary>
    Private Shared Function Datei_waehlen(pfad As String) As Action(Of Form)
        Return Sub(f)
                   ' The type check is exact, so ComboBox subclasses are passed over. The first
                   ' plain ComboBox whose text is still empty receives the path.
                   Alle(f).First(Function(k) k.GetType() Is GetType(ComboBox) AndAlso k.Text = "").Text = pfad
                   Knopf_druecken("Open")(f)
               End Sub
    End Function

    <Fact>
    Public Sub Fenster_waehlt_Mappe_und_baut_Blatt_FC_Datafields()
        Dim ribbon = Starten()
        Dim pfad = IO.Path.Combine(Ordner, "Leer.xlsx")
        Dim xl As New Excel.Application
        xl.Workbooks.Add().SaveAs(pfad)

        Dim bereich As BrasaVio.UserControl_Datenfelder
        ' Three dialogs are expected. The first, the no-data-source notice, is closed unanswered.
        ' The second, the file dialog, gets Leer.xlsx. The third, the structure message, finds the
        ' queue empty and is closed.
        Using d As New Dialoge(Nothing, Datei_waehlen(pfad))
            bereich = Me.Bereich(ribbon)
            Assert.Equal(3, d.Gesehen.Count)
            Assert.Contains("keine Datenquelle", d.Gesehen(0))
            Assert.Contains("Struktur wird initialisiert", d.Gesehen(2))
        End Using

        ' The chosen workbook is remembered in the same presentation tag that Verknuepft sets
        ' directly.
        Assert.Equal(pfad, PPT.ActivePresentation.Tags("FC_datasetSourceFile"))
        ' Leer.xlsx was saved empty, so these fields and records come from the sheet the pane
        ' built in it.
        Assert.Equal({"FC_Dataset_Name", "Gewinn", "Umsatz", "etc."}, Teil(Of ListBox)(bereich, "FC_Datafields").Items.Cast(Of String))
        Assert.Equal({"Bayern", "Sachsen", "Thüringen", "etc."}, Teil(Of ComboBox)(bereich, "CoBo_pickedLine_Text").Items.Cast(Of String))
        Assert.True(Teil(Of Button)(bereich, "btn_Serie").Enabled)
        Assert.Equal(MsoCTPDockPosition.msoCTPDockPositionLeft, AddIn.Aufgabenbereich_Datenfelder_global.DockPosition)
    End Sub

    ''' <summary>The pane on a presentation linked to the workbook (no dialogs on the way).</summary>
    Private Function Verknuepft(ribbon As BrasaVio.Ribbon, Optional pfad As String = Nothing) As BrasaVio.UserControl_Datenfelder
        ' The If operator evaluates Mappe() only when no path was passed. Each call without a path
        ' therefore writes Quelle.xlsx afresh.
        PPT.ActivePresentation.Tags.Add("FC_datasetSourceFile", If(pfad, Mappe()))
        Using d As New Dialoge()
            Verknuepft = Bereich(ribbon)
            ' A reachable workbook with the FC_Datafields sheet loads without any dialog.
            Assert.Empty(d.Gesehen)
        End Using
    End Function

    ''' <summary>Picks a record in the combo box, then a field in the list, as the user does.</summary>
    Private Shared Sub Waehlen(bereich As Control, datensatz As String, feld As String)
        ' Setting SelectedItem raises the same selection events a user's pick raises.
        Teil(Of ComboBox)(bereich, "CoBo_pickedLine_Text").SelectedItem = datensatz
        Teil(Of ListBox)(bereich, "FC_Datafields").SelectedItem = feld
    End Sub

    <Fact>
    Public Sub Zuweisen_verknuepft_Form_mit_Feld_und_Datensatz()
        Dim ribbon = Starten()
        Dim form = PPT.ActivePresentation.Slides(1).Shapes.AddShape(MsoAutoShapeType.msoShapeRectangle, 10, 10, 100, 40)
        Dim bereich = Verknuepft(ribbon)
        form.Select()
        Waehlen(bereich, "Süd", "Umsatz")

        Using d As New Dialoge()
            Klicken(bereich, "btn_zuweisen")
            Assert.Empty(d.Gesehen)
        End Using

        ' Süd is row 3 of the workbook, where Umsatz holds "200". The tags hold the field and
        ' record names, not the value.
        Assert.Equal("200", form.TextFrame.TextRange.Text)
        Assert.Equal("Umsatz", form.Tags("FC_Datafield_Name"))
        Assert.Equal("Süd", form.Tags("FC_Dataset_Name"))
    End Sub

    ''' <summary>A shape linked to a field and a record, as Zuweisen leaves it.</summary>
    Private Shared Sub Verlinken(form As PowerPoint.Shape, feld As String, datensatz As String)
        form.Tags.Add("FC_Datafield_Name", feld)
        form.Tags.Add("FC_Dataset_Name", datensatz)
    End Sub

    <Fact>
    Public Sub Aktualisieren_setzt_Text_Farbe_Bild_und_Ampel_aus_der_Mappe()
        Dim ribbon = Starten()
        Dim folie = PPT.ActivePresentation.Slides(1)
        Dim form = folie.Shapes.AddShape(MsoAutoShapeType.msoShapeRectangle, 10, 10, 100, 40)
        Verlinken(form, "Umsatz", "Nord")
        ' With the color tag True the fill should follow the cell. The starting fill 255 differs
        ' from the cell's 32768, so the change is visible.
        form.Tags.Add("FC_color_update", "True")
        form.Fill.ForeColor.RGB = 255
        Dim bild = IO.Path.Combine(Ordner, "Nord.png")
        Using b As New Bitmap(4, 4)
            b.Save(bild)
        End Using
        ' The picture is linked to Süd's Status, which is "rot". After the update the shape at
        ' this index is expected to be named ampelr and to carry the same tags.
        Dim ampel = folie.Shapes.AddPicture(bild, MsoTriState.msoFalse, MsoTriState.msoTrue, 300, 10, 20, 50)
        ampel.Name = "ampelgr"
        Verlinken(ampel, "Status", "Süd")
        ' The picture is linked to Nord's Bild cell, which holds the path of the Nord.png created
        ' just above.
        Dim foto = folie.Shapes.AddPicture(bild, MsoTriState.msoFalse, MsoTriState.msoTrue, 400, 100, 80, 60)
        foto.Name = "Foto"
        Verlinken(foto, "Bild", "Nord")
        ' Nord's Umsatz is 150 here, so the rectangle's new text comes from this workbook.
        Dim bereich = Verknuepft(ribbon, Mappe(umsatzNord:="150"))

        Using d As New Dialoge()
            Klicken(bereich, "btn_ppt_update")
            Assert.Equal({"ZalriNo-Toolbar|3 von 3 Feldern wurden aktualisiert.|OK"}, d.Gesehen)
        End Using

        Assert.Equal("150", form.TextFrame.TextRange.Text)
        Assert.Equal(RGB(0, 128, 0), form.Fill.ForeColor.RGB)
        ' The shape count stays 3, and the replaced pictures sit at indices 2 and 3 with their
        ' tags carried over.
        Assert.Equal(3, folie.Shapes.Count)
        Dim neu = folie.Shapes(2)
        Assert.Equal({"ampelr", "Status", "Süd"}, {neu.Name, neu.Tags("FC_Datafield_Name"), neu.Tags("FC_Dataset_Name")})
        neu = folie.Shapes(3)
        Assert.Equal({"Bild", "Nord"}, {neu.Tags("FC_Datafield_Name"), neu.Tags("FC_Dataset_Name")})
        Assert.NotEqual("Foto", neu.Name)
        ' The 400.0F literal makes the array Single, so it compares equal to PowerPoint's Single
        ' position properties.
        Assert.Equal({400.0F, 100, 80, 60}, {neu.Left, neu.Top, neu.Width, neu.Height})

        ' "Datensatz ändern" on the selected rectangle: the fill of each record's Umsatz cell.
        form.Select()
        ' Süd comes first, so the fill moves from the green left by the update to blue, and then
        ' back to green for Nord.
        For Each satz In {"Süd", "Nord"}
            Teil(Of ComboBox)(bereich, "CoBo_pickedLine_Text").SelectedItem = satz
            Using d As New Dialoge()
                Klicken(bereich, "btn_ppt_change_dataset")
            End Using
            Assert.Equal(If(satz = "Nord", RGB(0, 128, 0), RGB(0, 0, 255)), form.Fill.ForeColor.RGB)
        Next
    End Sub

    <Fact>
    Public Sub Loeschen_entfernt_die_Verknuepfung_der_Auswahl()
        Dim ribbon = Starten()
        Dim form = PPT.ActivePresentation.Slides(1).Shapes.AddShape(MsoAutoShapeType.msoShapeRectangle, 10, 10, 100, 40)
        Verlinken(form, "Umsatz", "Nord")
        ' The expected result has all three tags empty, because PowerPoint's Tags returns an empty
        ' string for a tag that was removed.
        form.Tags.Add("FC_color_update", "False")
        Dim bereich = Verknuepft(ribbon)
        form.Select()

        Klicken(bereich, "btn_delete")

        Assert.Equal({"", "", ""}, {form.Tags("FC_Datafield_Name"), form.Tags("FC_Dataset_Name"), form.Tags("FC_color_update")})
    End Sub

    <Fact>
    Public Sub Serie_in_neue_Folien_eine_je_Datensatz()
        Dim ribbon = Starten()
        ' The template shape is linked to Süd. The series is expected to give exactly two slides,
        ' Nord's then Süd's, each with its own record tag and value.
        Verlinken(PPT.ActivePresentation.Slides(1).Shapes.AddShape(MsoAutoShapeType.msoShapeRectangle, 10, 10, 100, 40), "Umsatz", "Süd")
        Dim bereich = Verknuepft(ribbon)

        ' The first dialog, the series choice, is answered with "Neue Folien". The second finds
        ' the queue empty and is closed.
        Using d As New Dialoge(Knopf_druecken("Neue Folien"))
            Klicken(bereich, "btn_Serie")
            Assert.Equal(2, d.Gesehen.Count)
            Assert.StartsWith("ZalriNo-Toolbar: Serie erstellen||", d.Gesehen(0))
            ' "|2|" is a control text in the series dialog that equals the record count of
            ' Quelle.xlsx.
            Assert.Contains("|2|", d.Gesehen(0))
        End Using

        Dim folien = PPT.ActivePresentation.Slides
        Assert.Equal(2, folien.Count)
        Assert.Equal({"Nord", "100"}, {folien(1).Shapes(1).Tags("FC_Dataset_Name"), folien(1).Shapes(1).TextFrame.TextRange.Text})
        Assert.Equal({"Süd", "200"}, {folien(2).Shapes(1).Tags("FC_Dataset_Name"), folien(2).Shapes(1).TextFrame.TextRange.Text})
    End Sub

    <Fact>
    Public Sub Serie_in_einzelne_PDF_Dateien_neben_der_Praesentation()
        Dim ribbon = Starten()
        Verlinken(PPT.ActivePresentation.Slides(1).Shapes.AddShape(MsoAutoShapeType.msoShapeRectangle, 10, 10, 100, 40), "Umsatz", "Nord")
        Dim bereich = Verknuepft(ribbon)
        Dim quelle = IO.Path.Combine(Ordner, "Bericht.pptx")
        ' The presentation is saved first, because the PDFs are named after it and written beside
        ' it.
        PPT.ActivePresentation.SaveAs(quelle)

        Using d As New Dialoge(Sub(f)
                                   ' Single throws unless the dialog has exactly one check box.
                                   ' Checking it and then choosing "Einzelne Dateien" is what
                                   ' leads to the PDFs asserted below.
                                   Alle(f).OfType(Of CheckBox).Single().Checked = True
                                   Knopf_druecken("Einzelne Dateien")(f)
                               End Sub)
            Klicken(bereich, "btn_Serie")
            Assert.Equal(2, d.Gesehen.Count)
            Assert.Contains("2 Präsentationen wurden unter " & Ordner & " gespeichert.", d.Gesehen(1))
        End Using

        ' The order is ordinal: "Bericht.pptx" sorts before "Bericht_Nord.pdf" because '.' (0x2E)
        ' is below '_' (0x5F). Nord.png is absent because this test never creates it.
        Assert.Equal({"Bericht.pptx", "Bericht_Nord.pdf", "Bericht_Süd.pdf", "Quelle.xlsx"}, IO.Directory.GetFiles(Ordner).Select(AddressOf IO.Path.GetFileName).OrderBy(Function(n) n, StringComparer.Ordinal))
        ' Only the source presentation is expected to remain open once the series is done.
        Assert.Equal({quelle}, PPT.Presentations.Cast(Of PowerPoint.Presentation).Select(Function(p) p.FullName))
        ' The Süd file is opened to check that its first shape holds Süd's Umsatz, 200.
        Dim sued = PPT.Presentations.Open(IO.Path.Combine(Ordner, "Bericht_Süd.pdf"))
        Assert.Equal("200", sued.Slides(1).Shapes(1).TextFrame.TextRange.Text)
        ' Closed while the pane's window stands: with one presentation left the add-in calls
        ' Application.Exit(), which without an open window would end the next test's dialog.
        sued.Close()
    End Sub

    ''' <summary>The ribbon button; what it showed, and whether a new pane came up.</summary>
    Private Shared Function Knopf_ohne_Fenster(ribbon As BrasaVio.Ribbon) As String
        ' The pane captured here lets Assert.Same show that the click built no new task pane.
        Dim vorher = AddIn.Aufgabenbereich_Datenfelder_global
        Using d As New Dialoge()
            ribbon.btn_datafieldexplorer_click(Knopf("btn_datafieldexplorer"))
            Assert.Same(vorher, AddIn.Aufgabenbereich_Datenfelder_global)
            ' Single requires that the click showed exactly one dialog, and its recorded text is
            ' returned.
            Return d.Gesehen.Single()
        End Using
    End Function

    <Fact>
    Public Sub Knopf_verlangt_Lizenz_Praesentation_und_Normalansicht()
        Assert.StartsWith("Info", Knopf_ohne_Fenster(Starten(AbgelaufenerSchluessel)))

        Dim ribbon = Starten()
        ' The slide sorter is not the normal view, so the click only shows a notice.
        PPT.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewSlideSorter
        Assert.Contains("Bitte eine Folie in der Standardansicht auswählen.", Knopf_ohne_Fenster(ribbon))

        ' With no presentation open, the same button reports that none is open.
        PPT.ActivePresentation.Close()
        Assert.Contains("Keine Presentation geöffnet!", Knopf_ohne_Fenster(ribbon))
    End Sub

    <Fact>
    Public Sub Unlesbare_oder_zu_grosse_Mappe_wird_nicht_geladen()
        Dim ribbon = Starten()
        Dim kaputt = IO.Path.Combine(Ordner, "Kaputt.xlsx")
        IO.File.WriteAllText(kaputt, "kein Excel")
        Dim bereich As BrasaVio.UserControl_Datenfelder
        ' A missing file and a text file with an .xlsx name both give the same notice and label
        ' text. Both leave the series button disabled.
        For Each datei In {IO.Path.Combine(Ordner, "Fehlt.xlsx"), kaputt}
            PPT.ActivePresentation.Tags.Add("FC_datasetSourceFile", datei)
            Using d As New Dialoge()
                bereich = Me.Bereich(ribbon)
                Assert.Contains("Excel-Datei nicht gefunden.", d.Gesehen.Single())
            End Using
            Assert.Equal("Quelle: " & datei & " konnte nicht geladen werden!", Teil(Of Label)(bereich, "lbl_quelldatei").Text)
            Assert.False(Teil(Of Button)(bereich, "btn_Serie").Enabled)
        Next

        ' 201 records × 101 fields: more than 20,000 values.
        Dim gross = IO.Path.Combine(Ordner, "Gross.xlsx")
        Dim wb = New Excel.Application().Workbooks.Add()
        Dim blatt = wb.Worksheets(1)
        blatt.Name = "FC_Datafields"
        ' Only three cells are written. Cell (1, 102) and cell (202, 2) still stretch the used
        ' range to 202 rows and 102 columns.
        blatt.Cells(1, 2).Value = "FC_Dataset_Name"
        blatt.Cells(1, 102).Value = "Feld101"
        blatt.Cells(202, 2).Value = "Satz201"
        wb.SaveAs(gross)
        PPT.ActivePresentation.Tags.Add("FC_datasetSourceFile", gross)
        Using d As New Dialoge()
            bereich = Me.Bereich(ribbon)
            Assert.Contains("Ladevorgang abgebrochen.", d.Gesehen.Single())
        End Using
        Assert.Equal(Color.Red, Teil(Of Label)(bereich, "lbl_quelldatei").ForeColor)
        Assert.Empty(Teil(Of ListBox)(bereich, "FC_Datafields").Items)
    End Sub

    <Fact>
    Public Sub Zuweisen_verlangt_genau_ein_Objekt_mit_Text()
        Dim ribbon = Starten()
        Dim formen = PPT.ActivePresentation.Slides(1).Shapes
        Dim a = formen.AddShape(MsoAutoShapeType.msoShapeRectangle, 10, 10, 100, 40)
        Dim b = formen.AddShape(MsoAutoShapeType.msoShapeRectangle, 200, 10, 100, 40)
        Dim linie = formen.AddLine(10, 100, 200, 100)
        Dim bereich = Verknuepft(ribbon)
        Waehlen(bereich, "Nord", "Umsatz")
        ' The lambda applies a selection, clicks Zuweisen, and returns the text of the single
        ' dialog this shows.
        Dim zuweisen = Function(auswahl As Action)
                           auswahl()
                           Using d As New Dialoge()
                               Klicken(bereich, "btn_zuweisen")
                               Return d.Gesehen.Single()
                           End Using
                       End Function

        Assert.Contains("Bitte ein Objekt", zuweisen(Sub() PPT.ActiveWindow.Selection.Unselect()))
        ' The two spaces in "1  Objekt" match the message exactly as written.
        Assert.Contains("Bitte nur 1  Objekt markieren.", zuweisen(Sub() formen.Range(New Object() {a.Name, b.Name}).Select()))
        Assert.Contains("Bitte 1 Objekt markieren, das einen Text enthalten kann.", zuweisen(Sub() linie.Select()))
        ' After all three refusals, no shape has a field tag.
        Assert.Equal({"", "", ""}, {a.Tags("FC_Datafield_Name"), b.Tags("FC_Datafield_Name"), linie.Tags("FC_Datafield_Name")})
    End Sub

    <Fact>
    Public Sub Aktualisieren_meldet_Felder_ohne_oder_mit_unbekanntem_Datensatz()
        Dim ribbon = Starten()
        Dim formen = PPT.ActivePresentation.Slides(1).Shapes
        ' This shape has a field but no record tag. The next shape names West, a record missing
        ' from the workbook. The third is valid, so only 1 of 3 is expected to update.
        Dim ohne = formen.AddShape(MsoAutoShapeType.msoShapeRectangle, 10, 10, 100, 40)
        ohne.Tags.Add("FC_Datafield_Name", "Umsatz")
        Dim fremd = formen.AddShape(MsoAutoShapeType.msoShapeRectangle, 200, 10, 100, 40)
        Verlinken(fremd, "Umsatz", "West")
        fremd.TextFrame.TextRange.Text = "alt"
        ' A field with a known record after it must not hide the note on the unknown one.
        Verlinken(formen.AddShape(MsoAutoShapeType.msoShapeRectangle, 400, 10, 100, 40), "Umsatz", "Nord")
        Dim bereich = Verknuepft(ribbon)

        Using d As New Dialoge()
            Klicken(bereich, "btn_ppt_update")
            Assert.Equal("ZalriNo-Toolbar|1 von 3 Feldern wurden aktualisiert." & vbCrLf & vbCrLf & "Nicht allen Datenfeldern war ein Datensatz zugewiesen." &
                         vbCrLf & vbCrLf & "Nicht alle Datensets wurden in der Exceldatei gefunden.|OK", d.Gesehen.Single())
        End Using
        ' The shape whose record is unknown keeps its old text.
        Assert.Equal("alt", fremd.TextFrame.TextRange.Text)
    End Sub

    <Fact>
    Public Sub Serie_in_Dateien_verlangt_gespeicherte_Praesentation()
        Dim ribbon = Starten()
        Verlinken(PPT.ActivePresentation.Slides(1).Shapes.AddShape(MsoAutoShapeType.msoShapeRectangle, 10, 10, 100, 40), "Umsatz", "Nord")
        Dim bereich = Verknuepft(ribbon)
        ' The first dialog is answered with "Einzelne Dateien" and the second with antwort. Index
        ' 1 of the returned list is therefore that second dialog's text.
        Dim serie = Function(antwort As Action(Of Form))
                        Using d As New Dialoge(Knopf_druecken("Einzelne Dateien"), antwort)
                            Klicken(bereich, "btn_Serie")
                            Return d.Gesehen
                        End Using
                    End Function

        ' With Nothing as the answer, the second dialog is only closed, and the unsaved
        ' presentation produces no files.
        Assert.Contains(" ist nicht gespeichert.", serie(Nothing)(1))
        PPT.ActivePresentation.SaveAs(IO.Path.Combine(Ordner, "Bericht.pptx"))
        ' Moving the shape after saving leaves the presentation with unsaved changes, so the
        ' series asks to save again.
        PPT.ActivePresentation.Slides(1).Shapes(1).Left = 50
        Assert.Contains(" muss gespeichert werden, um fortzufahren.", serie(Knopf_druecken("No"))(1))
        ' Answering No leaves the folder with only the saved presentation and the workbook, and no
        ' PDFs.
        Assert.Equal({"Bericht.pptx", "Quelle.xlsx"}, IO.Directory.GetFiles(Ordner).Select(AddressOf IO.Path.GetFileName).OrderBy(Function(n) n, StringComparer.Ordinal))
    End Sub

End Class
