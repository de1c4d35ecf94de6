' Insert-object jobs: date stamp, Störer, post-it, status box, Harvey balls, number markers,
' plus/minus, arrows, traffic light, company logo and the picture galleries, each through its ribbon
' callback as the host calls it.
Imports Xunit
Imports Microsoft.Office.Core
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

''' <summary>
''' Each test starts the ribbon, calls an insert callback as the host would, and inspects the shapes
''' on slide 1. Dialogs are either closed unanswered through Meldungen, which records only titles,
''' or answered through Antworten with an action on the typed form.
''' </summary>
Public Class ObjekteEinfuegenTest

    ''' <summary>Runs a job and closes every dialog it shows; returns their titles.</summary>
    Private Shared Function Meldungen(job As Action) As List(Of String)
        Dim gesehen As New List(Of String)
        Dim uhr As New Timer With {.Interval = 50}
        ' Each tick closes the first modal, visible form it finds and records its title without
        ' pressing any button.
        AddHandler uhr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms
                                     If f.Modal AndAlso f.Visible Then
                                         gesehen.Add(f.Text)
                                         f.Close()
                                         Exit For
                                     End If
                                 Next
                             End Sub
        uhr.Start()
        ' Unlike Dialoge, this timer is bound to the job. Finally stops it even when the job
        ' throws, so it cannot close a dialog of a later test.
        Try
            job()
        Finally
            uhr.Stop()
        End Try
        Return gesehen
    End Function

    Private Shared Function Formen(Optional typ As String = Nothing) As List(Of PowerPoint.Shape)
        Dim liste As New List(Of PowerPoint.Shape)
        ' Only slide 1 is read. With typ Nothing every shape counts; otherwise only shapes whose
        ' FCTShapeType tag equals typ.
        For Each f As PowerPoint.Shape In PPT.ActivePresentation.Slides(1).Shapes
            If typ Is Nothing OrElse f.Tags("FCTShapeType") = typ Then liste.Add(f)
        Next
        Return liste
    End Function

    <Fact>
    Public Sub Stempel_setzt_Datum_in_Kasten()
        Dim ribbon = Starten()
        ' An empty title list shows that the job ran without any dialog.
        Assert.Empty(Meldungen(Sub() ribbon.btn_Stempel_click(Knopf("btn_Stempel"))))
        Dim stempel = Assert.Single(Formen("Stempel"))
        Assert.Equal(MsoAutoShapeType.msoShapeRoundedRectangle, stempel.AutoShapeType)
        Assert.Equal("01.03.2014", stempel.TextFrame.TextRange.Text)
        ' ToOle turns the setting into the same integer form that PowerPoint keeps in
        ' Fill.ForeColor.RGB.
        Assert.Equal(ColorTranslator.ToOle(BrasaVio.globalSettings.Default.stempel_color), stempel.Fill.ForeColor.RGB)
    End Sub

    <Fact>
    Public Sub Stoerer_gruppiert_und_dreht()
        Dim ribbon = Starten()
        Assert.Empty(Meldungen(Sub() ribbon.btn_Stoerer_click(Knopf("btn_Stoerer"))))
        Dim gruppe = Assert.Single(Formen())
        Assert.Equal("Stoerer", gruppe.Tags("FCTShapeType"))
        ' The group is the only top-level shape, and it carries the tag itself.
        Assert.Equal(3, gruppe.GroupItems.Count)
        Assert.Equal(40.0F, gruppe.Rotation)
        Assert.Equal("STÖRER", gruppe.GroupItems(1).TextFrame.TextRange.Text)
    End Sub

    <Fact>
    Public Sub Notiz_legt_Postit_an()
        Dim ribbon = Starten()
        Assert.Empty(Meldungen(Sub() ribbon.Notiz_click(Knopf("btn_Notiz"))))
        Dim notiz = Assert.Single(Formen("Notiz"))
        Assert.Equal(MsoAutoShapeType.msoShapeFoldedCorner, notiz.AutoShapeType)
        Assert.Equal("Notiz", notiz.TextFrame.TextRange.Text)
        Assert.Equal({105.0F, 60.0F}, {notiz.Width, notiz.Height})
    End Sub

    <Fact>
    Public Sub Status_wechselt_neutral_erledigt_offen()
        Dim ribbon = Starten()
        Dim typen As New List(Of String)
        Assert.Empty(Meldungen(Sub()
                                   ' Single after each click shows that the status shape is
                                   ' replaced, never added to. The fourth state equals the first,
                                   ' so the cycle has three states.
                                   For i = 1 To 4
                                       ribbon.btn_status_Click(Knopf("btn_status"))
                                       typen.Add(Assert.Single(Formen()).Tags("FCTShapeType"))
                                   Next
                               End Sub))
        Assert.Equal({"Status_Kasten", "FC_Status_Haken", "FC_Status_Kreuz", "Status_Kasten"}, typen)
    End Sub

    <Fact>
    Public Sub Harvey_baut_Baelle_und_schaltet_gewaehlten_weiter()
        Dim ribbon = Starten()
        Dim gesehen = Antworten(Sub(f)
                                    Dim h = DirectCast(f, BrasaVio.frm_Harvey)
                                    ' Two balls are requested through the numeric field before OK
                                    ' is pressed.
                                    h.NumericUpDown1.Value = 2
                                    h.btn_Harvey_OK.PerformClick()
                                End Sub)
        ribbon.btn_Harvey_click(Knopf("btn_Harvey"))
        Assert.Single(gesehen)
        Dim baelle = Formen("FC_Harveyball")
        Assert.Equal(2, baelle.Count)
        Dim segment = baelle(0).GroupItems(2)
        ' Selecting a ball and clicking again raises the segment's second adjustment by 30, from
        ' 90 to 120.
        Assert.Equal(90.0F, segment.Adjustments(2))
        baelle(0).Select()
        ribbon.btn_Harvey_click(Knopf("btn_Harvey"))
        Assert.Equal(120.0F, segment.Adjustments(2))
    End Sub

    <Fact>
    Public Sub Nummern_bauen_Marken_und_zaehlen_hoch()
        Dim ribbon = Starten()
        Dim gesehen = Antworten(Sub(f)
                                    Dim n = DirectCast(f, BrasaVio.frm_Numbers)
                                    n.NumericUpDown1.Value = 3
                                    n.btn_Numbers_OK.PerformClick()
                                End Sub)
        ribbon.btn_Numbers_click(Knopf("btn_Numbers"))
        Assert.Single(gesehen)
        Dim marken = Formen("FC_Nummer")
        ' Markers are numbered in insertion order. The selected third marker then goes from 3 to 4
        ' in both its text and its FC_Nummer tag.
        Assert.Equal({"1", "2", "3"}, marken.Select(Function(m) m.TextFrame.TextRange.Text))
        marken(2).Select()
        ribbon.btn_Numbers_click(Knopf("btn_Numbers"))
        Assert.Equal("4", marken(2).TextFrame.TextRange.Text)
        Assert.Equal("4", marken(2).Tags("FC_Nummer"))
    End Sub

    <Fact>
    Public Sub PlusMinus_gruppiert_Zeichen()
        Dim ribbon = Starten()
        Dim gesehen = Antworten(Sub(f)
                                    Dim d = DirectCast(f, BrasaVio.frm_PlusMinus)
                                    d.rad_Plus.Checked = True
                                    d.btn_OK.PerformClick()
                                End Sub)
        ribbon.btn_PlusMinusclick(Knopf("btn_PlusMinus"))
        Assert.Single(gesehen)
        Dim gruppe = Assert.Single(Formen("FC_Plusminus"))
        Assert.Equal(CType(163, MsoAutoShapeType), gruppe.GroupItems(2).AutoShapeType)
    End Sub

    <Fact>
    Public Sub Pfeile_gruppiert_Pfeil()
        Dim ribbon = Starten()
        Dim gesehen = Antworten(Sub(f)
                                    Dim d = DirectCast(f, BrasaVio.frm_Pfeile)
                                    d.rad_Pfeilrechts.Checked = True
                                    d.btn_OK.PerformClick()
                                End Sub)
        ribbon.btn_Pfeilclick(Knopf("btn_Pfeil"))
        Assert.Single(gesehen)
        Dim gruppe = Assert.Single(Formen("FC_Pfeil"))
        Assert.Equal(CType(33, MsoAutoShapeType), gruppe.GroupItems(2).AutoShapeType)
    End Sub

    <Fact>
    Public Sub Ampel_fuegt_ein_und_schaltet_weiter()
        Dim ribbon = Starten()
        ' The dialog is answered by clicking its ampelgr control, and the inserted picture takes
        ' that name.
        Dim gesehen = Antworten(Sub(f) Klicken(DirectCast(f, BrasaVio.Ampeldialog).ampelgr))
        ribbon.btn_Ampel_click(Knopf("btn_Ampel"))
        Assert.Single(gesehen)
        Dim ampel = Assert.Single(Formen("FC_Ampel"))
        Assert.Equal("ampelgr", ampel.Name)
        Assert.Equal(MsoShapeType.msoPicture, ampel.Type)
        Dim namen As New List(Of String)
        Assert.Empty(Meldungen(Sub()
                                   ' Three further clicks with no dialog step through three names
                                   ' and end where they started, each replacing the one shape.
                                   For i = 1 To 3
                                       ribbon.btn_Ampel_click(Knopf("btn_Ampel"))
                                       namen.Add(Assert.Single(Formen("FC_Ampel")).Name)
                                   Next
                               End Sub))
        Assert.Equal({"ampelge", "ampelr", "ampelgr"}, namen)
        ' No image file is left at that temp path afterwards.
        Assert.False(IO.File.Exists("/tmp/tempfile"))
    End Sub

    <Fact>
    Public Sub Logo_aus_Einstellungen()
        Dim ribbon = Starten()
        ' A 30 by 20 PNG in a fresh temp file serves as the logo. Finally clears the setting and
        ' deletes the file even when an assert fails.
        Dim datei = IO.Path.GetTempFileName()
        Using bild As New Bitmap(30, 20)
            bild.Save(datei, Imaging.ImageFormat.Png)
        End Using
        BrasaVio.globalSettings.Default.Customer_logo = datei
        Try
            Assert.Empty(Meldungen(Sub() ribbon.btn_Insert_Logo_Click(Knopf("btn_Insert_Logo"))))
        Finally
            BrasaVio.globalSettings.Default.Customer_logo = ""
            IO.File.Delete(datei)
        End Try
        Dim logo = Assert.Single(Formen())
        Assert.Equal(MsoShapeType.msoPicture, logo.Type)
        ' The logo is placed at 22, 22 and keeps the bitmap's 30 by 20 size.
        Assert.Equal({22.0F, 22.0F, 30.0F, 20.0F}, {logo.Left, logo.Top, logo.Width, logo.Height})
    End Sub

    <Fact>
    Public Sub Galerien_fuegen_jedes_Element_ein()
        Dim ribbon = Starten()
        Dim ids = {"gal_Schilder", "gal_Karten", "gal_Flaggen", "gal_Stuff"}
        ' With the Nolimit button, these counts give 15 + 4 + 40 + 8 + 1 = 68 shapes, as asserted
        ' below.
        Assert.Equal({15, 4, 40, 8}, ids.Select(Function(g) ribbon.GetItemCount(Knopf(g))))
        Assert.Empty(Meldungen(Sub()
                                   For Each g In ids
                                       For i = 0 To ribbon.GetItemCount(Knopf(g)) - 1
                                           Assert.NotNull(ribbon.GetItemImage(Knopf(g), i))
                                           ' Every index is inserted once in gallery order, so
                                           ' shapes follow it: 0–14 signs, 15–18 maps, 19–58
                                           ' flags, 59–66 the last gallery, and 67 the Nolimit
                                           ' graphic.
                                           ribbon.galleryOnAction(Knopf(g), "", i)
                                       Next
                                   Next
                                   ribbon.btn_Insertgrafic_Click(Knopf("btn_Nolimit"))
                               End Sub))
        Dim namen = Formen().Select(Function(f) f.Name).ToList()
        Assert.Equal(68, namen.Count)
        ' Skip(12).Take(7) spans the last three signs and all four maps. Skip(60).Take(7) is the
        ' last gallery's second to eighth items.
        Assert.Equal({"Citysign", "Citysign2", "Citysign3", "Weltkarte", "Europakarte", "Deutschlandkarte", "Deutschland mit Städten"}, namen.Skip(12).Take(7))
        Assert.Equal({"Idee", "Aha", "Pin", "Störer", "Fazit", "Pfeil rechts", "Pfeil unten"}, namen.Skip(60).Take(7))
        ' Index 19 is the first flag, a 46 by 31 picture.
        Dim flagge = Formen()(19)
        Assert.Equal({MsoShapeType.msoPicture, 46.0F, 31.0F}, {flagge.Type, flagge.Width, flagge.Height})
        Assert.Equal({40.0F, 40.0F}, {Formen().Last().Width, Formen().Last().Height})
        ' No template presentation stays open after all the inserts.
        Assert.Equal(1, PPT.Presentations.Count)
    End Sub

    <Fact>
    Public Sub Harvey_voller_Ball_wird_leer_und_wieder_gefuellt()
        Dim ribbon = Starten()
        Antworten(Sub(f)
                      Dim h = DirectCast(f, BrasaVio.frm_Harvey)
                      h.btn_rad_100.Checked = True
                      h.btn_Harvey_OK.PerformClick()
                  End Sub)
        ribbon.btn_Harvey_click(Knopf("btn_Harvey"))
        Dim ball = Assert.Single(Formen("FC_Harveyball"))
        Dim segment = ball.GroupItems(2)
        ' MsoTriState is -1 for true and 0 for false, so CSng makes Fill.Visible comparable in one
        ' array. A full ball has adjustment -90 with the segment filled.
        Assert.Equal({-90.0F, -1}, {segment.Adjustments(2), CSng(segment.Fill.Visible)})
        ball.Select()
        ' From full, one click empties the ball by hiding the fill at the same adjustment. The
        ' next click shows the fill again at -60, 30 further on.
        ribbon.btn_Harvey_click(Knopf("btn_Harvey"))
        Assert.Equal({-90.0F, 0}, {segment.Adjustments(2), CSng(segment.Fill.Visible)})
        ribbon.btn_Harvey_click(Knopf("btn_Harvey"))
        Assert.Equal({-60.0F, -1}, {segment.Adjustments(2), CSng(segment.Fill.Visible)})
    End Sub

    <Fact>
    Public Sub Harvey_Segment_liegt_auf_dem_ganzen_Kreis()
        Dim ribbon = Starten()
        Antworten(Sub(f) DirectCast(f, BrasaVio.frm_Harvey).btn_Harvey_OK.PerformClick())
        ribbon.btn_Harvey_click(Knopf("btn_Harvey"))
        Dim ball = Assert.Single(Formen("FC_Harveyball"))
        Dim kreis = ball.GroupItems(1), segment = ball.GroupItems(2)
        ' The segment shares the circle's bounds exactly.
        Assert.Equal({kreis.Left, kreis.Top, kreis.Width, kreis.Height}, {segment.Left, segment.Top, segment.Width, segment.Height})
    End Sub

    <Fact>
    Public Sub Ampel_in_Gruppe_abgelehnt_Datenfeld_bleibt_Abbruch_fuegt_nichts_ein()
        Dim ribbon = Starten()
        Dim folie = PPT.ActivePresentation.Slides(1)
        ' With nothing selected the job asks through a dialog; Meldungen closes it unanswered, and
        ' nothing is inserted.
        Assert.Equal({"ZalriNo-Toolbar: Ampel einfügen"}, Meldungen(Sub() ribbon.btn_Ampel_click(Knopf("btn_Ampel"))))
        Assert.Empty(Formen())
        Antworten(Sub(f) Klicken(DirectCast(f, BrasaVio.Ampeldialog).ampelr_kl))
        ribbon.btn_Ampel_click(Knopf("btn_Ampel"))
        Dim ampel = Assert.Single(Formen("FC_Ampel"))
        Assert.Equal({18.0F, 18.0F}, {ampel.Width, ampel.Height})
        ' Data-field tags added by hand must survive the next click, which replaces the light.
        ampel.Tags.Add("FC_Datafield_Name", "Status")
        ampel.Tags.Add("FC_Dataset_Name", "Projekt")
        Assert.Empty(Meldungen(Sub() ribbon.btn_Ampel_click(Knopf("btn_Ampel"))))
        ampel = Assert.Single(Formen("FC_Ampel"))
        Assert.Equal({"ampelgr_kl", "Status", "Projekt"}, {ampel.Name, ampel.Tags("FC_Datafield_Name"), ampel.Tags("FC_Dataset_Name")})
        ' The light is grouped with a new rectangle and selected inside the group. The job then
        ' refuses with a message and leaves the name unchanged.
        Dim gruppe = folie.Shapes.Range(New Object() {ampel.Name, folie.Shapes.AddShape(MsoAutoShapeType.msoShapeRectangle, 0, 0, 10, 10).Name}).Group()
        gruppe.GroupItems(1).Select()
        Assert.Equal({"ZalriNo-Toolbar"}, Meldungen(Sub() ribbon.btn_Ampel_click(Knopf("btn_Ampel"))))
        Assert.Equal("ampelgr_kl", gruppe.GroupItems(1).Name)
    End Sub

    <Fact>
    Public Sub Nummern_mehrere_gewaehlt_nur_Marken_zaehlen()
        Dim ribbon = Starten()
        Dim folie = PPT.ActivePresentation.Slides(1)
        Dim marke = folie.Shapes.AddShape(MsoAutoShapeType.msoShapeOval, 0, 0, 24, 24)
        marke.TextFrame.TextRange.Text = "7"
        marke.Tags.Add("FC_Nummer", "7")
        ' This shape is named FC_Nummer but lacks the tag, and the rectangle below has a number
        ' text. Neither changes, so only the FC_Nummer tag marks a marker.
        Dim text = folie.Shapes.AddShape(MsoAutoShapeType.msoShapeOval, 0, 30, 24, 24)
        text.TextFrame.TextRange.Text = "x"
        text.Name = "FC_Nummer"
        Dim andere = folie.Shapes.AddShape(MsoAutoShapeType.msoShapeRectangle, 0, 60, 24, 24)
        andere.TextFrame.TextRange.Text = "5"
        folie.Shapes.Range(New Object() {marke.Name, text.Name, andere.Name}).Select()
        ' All three shapes are selected together, and only the tagged one goes from 7 to 8.
        Assert.Empty(Meldungen(Sub() ribbon.btn_Numbers_click(Knopf("btn_Numbers"))))
        Assert.Equal({"8", "x", "5"}, {marke.TextFrame.TextRange.Text, text.TextFrame.TextRange.Text, andere.TextFrame.TextRange.Text})
        Assert.Equal("8", marke.Tags("FC_Nummer"))
    End Sub

    <Fact>
    Public Sub Ohne_Normalansicht_meldet_jeder_Job_und_fuegt_nichts_ein()
        Dim ribbon = Starten()
        ' In slide sorter view, each job must show exactly one message, titled with the toolbar
        ' name alone, and add no shape.
        PPT.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewSlideSorter
        Dim jobs As New List(Of Action) From {
            Sub() ribbon.btn_Stempel_click(Knopf("btn_Stempel")),
            Sub() ribbon.Notiz_click(Knopf("btn_Notiz")),
            Sub() ribbon.btn_status_Click(Knopf("btn_status")),
            Sub() ribbon.btn_Ampel_click(Knopf("btn_Ampel")),
            Sub() ribbon.btn_Insert_Logo_Click(Knopf("btn_Insert_Logo")),
            Sub() ribbon.btn_Insertgrafic_Click(Knopf("btn_Stop")),
            Sub() ribbon.Insertfromppt("Karten", "Welt")}
        For Each job In jobs
            Assert.Equal({"ZalriNo-Toolbar"}, Meldungen(job))
        Next
        Assert.Empty(Formen())
        ' Insertfromppt also leaves no extra presentation open in this view.
        Assert.Equal(1, PPT.Presentations.Count)
    End Sub

    <Fact>
    Public Sub Einfuegen_aus_Vorlage_laesst_Warnungen_an()
        Dim ribbon = Starten()
        ' The alert level is set before the insert from a template and must be the same
        ' afterwards.
        PPT.DisplayAlerts = PowerPoint.PpAlertLevel.ppAlertsAll
        Assert.Empty(Meldungen(Sub() ribbon.Insertfromppt("Karten", "Welt")))
        Assert.Single(Formen())
        Assert.Equal(PowerPoint.PpAlertLevel.ppAlertsAll, PPT.DisplayAlerts)
    End Sub

    <Fact>
    Public Sub Logo_fehlt_meldet()
        Dim ribbon = Starten()
        ' The logo path does not exist; the job reports this with one message and inserts nothing.
        BrasaVio.globalSettings.Default.Customer_logo = "/tmp/kein_logo.png"
        Try
            Assert.Equal({"ZalriNo-Toolbar"}, Meldungen(Sub() ribbon.btn_Insert_Logo_Click(Knopf("btn_Insert_Logo"))))
        Finally
            BrasaVio.globalSettings.Default.Customer_logo = ""
        End Try
        Assert.Empty(Formen())
    End Sub

    <Fact>
    Public Sub Abgelaufene_Lizenz_zeigt_Info_statt_einzufuegen()
        Dim ribbon = Starten(AbgelaufenerSchluessel)
        ' With an expired key, each of these jobs, including two gallery items, shows one dialog
        ' titled Info and inserts nothing.
        For Each job In New List(Of Action) From {
                Sub() ribbon.btn_Harvey_click(Knopf("btn_Harvey_single")),
                Sub() ribbon.btn_Ampel_click(Knopf("btn_Ampel_single")),
                Sub() ribbon.btn_status_Click(Knopf("btn_status")),
                Sub() ribbon.galleryOnAction(Knopf("gal_Karten"), "", 1),
                Sub() ribbon.galleryOnAction(Knopf("gal_Flaggen"), "", 0)}
            Dim gesehen = Meldungen(job)
            Assert.Single(gesehen)
            Assert.StartsWith("Info", gesehen(0))
        Next
        Assert.Empty(Formen())
    End Sub

End Class
