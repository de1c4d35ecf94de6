' Select and arrange (smart select, resize, equalise, fit, stack, swap, magic hat, layout grid),
' each through its ribbon callback on a presentation opened from a stand-in file.
Imports Xunit
Imports Microsoft.Office.Core
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Public Class AuswahlAnordnenTest

    ''' <summary>
    ''' Opens a stand-in file with two masters. Slide 1: two red rectangles of the same name, a blue
    ''' one, text boxes with black and red text, a green oval with red text, a red and a grey line and
    ''' a red connector glued at its begin to the first rectangle. Slide 2 (second master) is empty.
    ''' It replaces the blank presentation, so the next Starten() closes only one (closing two swallows
    ''' the next modal dialog under Mono).
    ''' </summary>
    Private Sub Oeffnen()
        ' The GUID in "N" format adds 32 hex digits with no hyphens, so the file name differs on
        ' every call and repeated or parallel runs never share a file.
        Dim datei = IO.Path.Combine(IO.Path.GetTempPath(), "auswahl_" & Guid.NewGuid().ToString("N") & ".xml")
        ' Two shapes carry the name "Rot", and the assertions expect the second one (left 200) to
        ' be read back as "Rot2". The connector's beginId points at id 2, the first "Rot". That is
        ' the glue the resize test checks. The second slide's design attribute puts it on the
        ' second master, so the grid test finds two masters.
        IO.File.WriteAllText(datei,
            "<Presentation slideWidth=""720"" slideHeight=""540""><Master name=""A""/><Master name=""B""/><Slide id=""256"">" &
            "<Shape id=""2"" name=""Rot"" type=""1"" autoShapeType=""1"" left=""10"" top=""10"" width=""100"" height=""40"" fill=""255""/>" &
            "<Shape id=""3"" name=""Rot"" type=""1"" autoShapeType=""1"" left=""200"" top=""100"" width=""60"" height=""90"" fill=""255""/>" &
            "<Shape id=""4"" name=""Blau"" type=""1"" autoShapeType=""1"" left=""400"" top=""300"" width=""50"" height=""50"" fill=""16711680""/>" &
            "<Shape id=""5"" name=""Text schwarz"" type=""17"" left=""10"" top=""400"" width=""200"" height=""30""><Text color=""0"">Hallo</Text></Shape>" &
            "<Shape id=""6"" name=""Text rot"" type=""17"" left=""300"" top=""400"" width=""200"" height=""30""><Text color=""255"">Welt</Text></Shape>" &
            "<Shape id=""7"" name=""Oval"" type=""1"" autoShapeType=""9"" left=""500"" top=""10"" width=""80"" height=""80"" fill=""65280""><Text color=""255"">O</Text></Shape>" &
            "<Shape id=""8"" name=""Linie rot"" type=""9"" left=""10"" top=""200"" width=""100"" height=""0"" line=""255""/>" &
            "<Shape id=""9"" name=""Linie grau"" type=""9"" left=""10"" top=""250"" width=""100"" height=""0"" line=""8421504""/>" &
            "<Shape id=""10"" name=""Verbinder"" type=""1"" autoShapeType=""-2"" left=""110"" top=""30"" width=""90"" height=""0"" connector=""-1"" beginId=""2"" beginSite=""4"" line=""255""/>" &
            "</Slide><Slide id=""257"" design=""2""/></Presentation>")
        ' Form, Waehlen, Gewaehlt and the ribbon callbacks all go through PPT.ActivePresentation
        ' or PPT.ActiveWindow, so the file opened next must become the active one.
        PPT.ActivePresentation.Close()
        PPT.Presentations.Open(datei)
        ' The file is deleted as soon as it is open; from then on the tests touch only the open
        ' presentation.
        IO.File.Delete(datei)
    End Sub

    ''' <summary>
    ''' With the duplicate names, the tests expect Form("Rot") to return the 100 × 40 rectangle at
    ''' left 10, the one the connector is glued to.
    ''' </summary>
    Private Function Form(name As String) As PowerPoint.Shape
        Return PPT.ActivePresentation.Slides(1).Shapes(name)
    End Function

    ''' <summary>
    ''' Select replaces any earlier selection by default, so each call leaves exactly the named
    ''' shapes selected, in the order given. Callbacks such as Breite and Zauberhut take their first
    ''' shape from that order.
    ''' </summary>
    Private Sub Waehlen(ParamArray namen As String())
        PPT.ActivePresentation.Slides(1).Shapes.Range(namen).Select()
    End Sub

    ''' <summary>Answers the next message box and returns its text (Mono's message box form keeps it in msgbox_text).</summary>
    Private Function Meldung() As List(Of String)
        ' The list is still empty when it is returned and is filled only when the dialog appears.
        ' Call Meldung before the click and read the list after it.
        Dim texte As New List(Of String)
        Antworten(Sub(f) texte.Add(Meldungstext(f)))
        Return texte
    End Function

    Private Function Gewaehlt() As String()
        ' The names are sorted so the assertions do not depend on the order in which a callback
        ' added shapes to the selection.
        Return PPT.ActiveWindow.Selection.ShapeRange.Cast(Of PowerPoint.Shape).Select(Function(f) f.Name).OrderBy(Function(n) n).ToArray()
    End Function

    <Fact>
    Public Sub Ohne_Auswahl_Texte_Formen_Linien_waehlen()
        Dim ribbon = Starten()
        Oeffnen()
        ' With nothing selected, every shape carrying text is chosen, whatever its text colour.
        ' The oval counts because it holds text.
        ribbon.btn_Textauswahl_Click(Knopf("btn_Textauswahl"))
        Assert.Equal({"Oval", "Text rot", "Text schwarz"}, Gewaehlt())
        ' The selection is cleared so the next callback sees an empty selection and does not take
        ' the one-shape-selected path tested below.
        PPT.ActiveWindow.Selection.Unselect()
        ' The expected set holds both rectangles, the oval and both text boxes, but neither line
        ' and not the connector.
        ribbon.btn_Shapes_Click(Knopf("btn_Shapes"))
        Assert.Equal({"Blau", "Oval", "Rot", "Rot2", "Text rot", "Text schwarz"}, Gewaehlt())
        PPT.ActiveWindow.Selection.Unselect()
        ' The connector is chosen together with the two lines.
        ribbon.btn_Linien_Click(Knopf("btn_Linien"))
        Assert.Equal({"Linie grau", "Linie rot", "Verbinder"}, Gewaehlt())
    End Sub

    <Fact>
    Public Sub Eine_Form_gewaehlt_gleiche_Farbe_waehlen()
        Dim ribbon = Starten()
        Oeffnen()
        Waehlen("Text rot")
        ' One text shape with red text is the pattern: the oval, with red text, is added, and the
        ' box with black text is left out.
        ribbon.btn_Textauswahl_Click(Knopf("btn_Textauswahl"))
        Assert.Equal({"Oval", "Text rot"}, Gewaehlt())
        Waehlen("Linie rot")
        ' The pattern is a red line, so the grey line drops out while the connector, also drawn in
        ' red, is taken.
        ribbon.btn_Linien_Click(Knopf("btn_Linien"))
        Assert.Equal({"Linie rot", "Verbinder"}, Gewaehlt())
    End Sub

    <Fact>
    Public Sub Formen_erst_gleiche_Fuellung_dann_gleicher_Typ()
        Dim ribbon = Starten()
        Oeffnen()
        Waehlen("Rot")
        ' The first click widens one rectangle to both shapes of the same fill.
        ribbon.btn_Shapes_Click(Knopf("btn_Shapes"))
        Assert.Equal({"Rot", "Rot2"}, Gewaehlt())
        ' A second click on the first click's result widens to the expected set: it adds Blau and
        ' both text boxes, but not the oval.
        ribbon.btn_Shapes_Click(Knopf("btn_Shapes"))
        Assert.Equal({"Blau", "Rot", "Rot2", "Text rot", "Text schwarz"}, Gewaehlt())
        ' A selection made by hand is no result of an earlier click.
        Waehlen("Rot", "Oval")
        Dim gesehen = Meldung()
        ' With two shapes chosen by hand, the callback only shows its prompt and leaves the
        ' selection as it was (checked just below).
        ribbon.btn_Shapes_Click(Knopf("btn_Shapes"))
        Assert.StartsWith("Bitte wählen Sie eine Form aus, um gleichfarbige zu selektieren.", Assert.Single(gesehen))
        Assert.Equal({"Oval", "Rot"}, Gewaehlt())
    End Sub

    <Fact>
    Public Sub Vergroessern_haelt_Verbinder_und_Verkleinern_nimmt_es_zurueck()
        Dim ribbon = Starten()
        Oeffnen()
        Waehlen("Rot", "Blau")
        ' Sizes and offsets grow by 5 % from the top-left shape. Rot's width goes 100 → 105 and
        ' Blau's height 50 → 52.5. Blau's left moves from 10 + (400 − 10) to 10 + 390 × 1.05 =
        ' 419.5.
        ribbon.btn_Vergroessern_Click(Knopf("btn_Vergroessern"))
        Assert.Equal(105.0F, Form("Rot").Width, 3)
        Assert.Equal(52.5F, Form("Blau").Height, 3)
        Assert.Equal(10 + 390 * 1.05F, Form("Blau").Left, 3)
        ' After the resize, the connector is still glued to the first "Rot", at the same
        ' connection site.
        Assert.Same(Form("Rot"), Form("Verbinder").ConnectorFormat.BeginConnectedShape)
        Assert.Equal(4, Form("Verbinder").ConnectorFormat.BeginConnectionSite)
        ' Shrinking must undo the growth exactly: 105 must return to 100 and 419.5 to 400, to
        ' three decimals. A plain factor of 0.95 would give 105 × 0.95 = 99.75, and this would
        ' fail.
        ribbon.btn_Verkleinern_Click(Knopf("btn_Verkleinern"))
        Assert.Equal(100.0F, Form("Rot").Width, 3)
        Assert.Equal(400.0F, Form("Blau").Left, 3)
    End Sub

    <Fact>
    Public Sub Breite_und_Groesse_der_ersten_Form()
        Dim ribbon = Starten()
        Oeffnen()
        Waehlen("Rot", "Blau")
        ' Blau, selected second, takes the width of Rot, selected first (100), and keeps its own
        ' height of 50.
        ribbon.btn_Breite_Click(Knopf("btn_Breite"))
        Assert.Equal(100.0F, Form("Blau").Width)
        Assert.Equal(50.0F, Form("Blau").Height)
        Waehlen("Blau", "Oval")
        ' Now Blau, 100 × 50, is first, so the oval takes both its width and its height.
        ribbon.btn_Groesse_Click(Knopf("btn_Groesse"))
        Assert.Equal(100.0F, Form("Oval").Width)
        Assert.Equal(50.0F, Form("Oval").Height)
    End Sub

    <Fact>
    Public Sub In_Folienbereich_einpassen()
        Dim ribbon = Starten()
        Oeffnen()
        ' Rot is made wider than the 720-point slide to reach the oversize case.
        Form("Rot").Width = 900
        Waehlen("Blau", "Rot")
        ribbon.btn_FitScreen_Click(Knopf("btn_FitScreen"))
        ' The profile's margins (CD): top 125, left/right 37, bottom 57 on a 720 × 540 slide.
        Assert.Equal({37.0F, 125.0F, 646.0F, 358.0F}, {Form("Blau").Left, Form("Blau").Top, Form("Blau").Width, Form("Blau").Height})
        ' Wider than the slide: the full slide width.
        Assert.Equal({0.0F, 720.0F, 40.0F}, {Form("Rot").Left, Form("Rot").Width, Form("Rot").Height})
    End Sub

    <Fact>
    Public Sub Stapeln_waagrecht_und_senkrecht()
        Dim ribbon = Starten()
        Oeffnen()
        Waehlen("Blau", "Rot")
        ' Blau is selected first, yet Rot stays put at 10 and Blau moves to 10 + 100 = 110. The
        ' order follows position, not selection order.
        ribbon.btn_Stapel_h_click(Knopf("btn_Stapel_h"))
        Assert.Equal({10.0F, 110.0F}, {Form("Rot").Left, Form("Blau").Left})
        ' Shapes that already touch get 5 points between them.
        ribbon.btn_Stapel_h_click(Knopf("btn_Stapel_h"))
        ' 10 + 100 + 5 = 115.
        Assert.Equal(115.0F, Form("Blau").Left)
        ribbon.btn_Stapel_v_click(Knopf("btn_Stapel_v"))
        ' Blau keeps its top of 300, and Rot is placed directly above it at 300 − 40 = 260. Its
        ' bottom meets Blau's top.
        Assert.Equal({300.0F, 260.0F}, {Form("Blau").Top, Form("Rot").Top})
    End Sub

    <Fact>
    Public Sub Zwei_Formen_tauschen()
        Dim ribbon = Starten()
        Oeffnen()
        Waehlen("Rot", "Blau")
        ribbon.btn_Tausch_Click(Knopf("btn_Tausch"))
        ' Each shape takes the other's left and top: Rot moves to Blau's old 400/300, and Blau
        ' moves to Rot's 10/10.
        Assert.Equal({400.0F, 300.0F, 10.0F, 10.0F}, {Form("Rot").Left, Form("Rot").Top, Form("Blau").Left, Form("Blau").Top})
    End Sub

    <Fact>
    Public Sub Zauberhut_uebertraegt_Anpassungen()
        Dim ribbon = Starten()
        ' No Oeffnen here: the shapes are added to the presentation left active by Starten.
        Dim folie = PPT.ActivePresentation.Slides(1)
        Dim a = folie.Shapes.AddShape(MsoAutoShapeType.msoShapeRoundedRectangle, 10, 10, 100, 40)
        Dim b = folie.Shapes.AddShape(MsoAutoShapeType.msoShapeRoundedRectangle, 200, 10, 100, 90)
        a.Adjustments(1) = 0.4
        folie.Shapes.Range(New Object() {a.Name, b.Name}).Select()
        ribbon.btn_Zauberhut_Click(Knopf("btn_Zauberhut"))
        ' The first selected shape is the source, so b takes a's first adjustment value of 0.4.
        Assert.Equal(0.4F, b.Adjustments(1))
    End Sub

    <Fact>
    Public Sub Raster_auf_jedem_Master_an_und_aus()
        Dim ribbon = Starten()
        Oeffnen()
        Dim designs = PPT.ActivePresentation.Designs
        ' Passing True switches the grid on.
        ribbon.tglbtn_Raster_Click(Knopf("tglbtn_Raster"), True)
        For d = 1 To 2
            Dim formen = designs(d).SlideMaster.Shapes
            ' Each master starts with no shapes, so all 22 shapes counted are grid lines.
            Assert.Equal(22, formen.Count)
            ' The guides sit on the profile's margins: top 125, bottom 540 − 57 = 483, right 720 −
            ' 37 = 683.
            Assert.Equal(125.0F, formen("FC_h_oben").Top)
            Assert.Equal(540 - 57.0F, formen("FC_h_unten").Top)
            Assert.Equal(720 - 37.0F, formen("FC_v_rechts").Left)
            Assert.Equal(MsoLineDashStyle.msoLineDash, formen("FC_v5").Line.DashStyle)
        Next
        ' The presentation tag records the on state. The pressed state checked next is expected to
        ' match it.
        Assert.Equal("an", PPT.ActivePresentation.Tags("FC_raster"))
        Assert.True(ribbon.getpressed(Knopf("tglbtn_Raster")))
        ribbon.tglbtn_Raster_Click(Knopf("tglbtn_Raster"), False)
        ' Switching off leaves both masters with no shapes, so every grid line has been removed.
        Assert.Equal({0, 0}, {designs(1).SlideMaster.Shapes.Count, designs(2).SlideMaster.Shapes.Count})
        Assert.False(ribbon.getpressed(Knopf("tglbtn_Raster")))
    End Sub

    <Fact>
    Public Sub Falsche_Auswahl_zeigt_ihren_Hinweis()
        Dim ribbon = Starten()
        Oeffnen()
        Dim gesehen = Meldung()
        ' With nothing selected, resizing shows only its hint.
        ribbon.btn_Vergroessern_Click(Knopf("btn_Vergroessern"))
        Assert.Equal("Bitte selektieren Sie mindestens ein Objekt!", Assert.Single(gesehen))
        Waehlen("Rot", "Blau", "Oval")
        gesehen = Meldung()
        ' Swapping needs exactly two shapes. Three give the hint and nothing moves (Rot stays at
        ' 10).
        ribbon.btn_Tausch_Click(Knopf("btn_Tausch"))
        Assert.Equal("Bitte markieren Sie 2 Objekte!", Assert.Single(gesehen))
        Assert.Equal(10.0F, Form("Rot").Left)
        ' Magic hat: shapes of another kind, a group.
        Dim rund = PPT.ActivePresentation.Slides(1).Shapes.AddShape(MsoAutoShapeType.msoShapeRoundedRectangle, 0, 0, 50, 50)
        Waehlen("Oval", rund.Name)
        gesehen = Meldung()
        ribbon.btn_Zauberhut_Click(Knopf("btn_Zauberhut"))
        Assert.Equal("Es können nur gleichartige Objekte vereinheitlicht werden!", Assert.Single(gesehen))
        Dim gruppe = PPT.ActivePresentation.Slides(1).Shapes.Range(New Object() {"Rot", "Blau"}).Group()
        ' A group plus one shape gives a hint of its own, different from the one for different
        ' kinds.
        PPT.ActivePresentation.Slides(1).Shapes.Range(New Object() {gruppe.Name, "Oval"}).Select()
        gesehen = Meldung()
        ribbon.btn_Zauberhut_Click(Knopf("btn_Zauberhut"))
        Assert.Equal("Gruppierungen können nicht vereinheitlicht werden.", Assert.Single(gesehen))
        Waehlen("Oval")
        gesehen = Meldung()
        ribbon.btn_Stapel_h_click(Knopf("btn_Stapel_h"))
        ' Stacking needs at least two shapes.
        Assert.Equal("Bitte markieren Sie mind. 2 Objekte!", Assert.Single(gesehen))
    End Sub

    <Fact>
    Public Sub Folienmaster_Ansicht_zeigt_Standardansicht_Hinweis()
        Dim ribbon = Starten()
        Oeffnen()
        PPT.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewSlideMaster
        For Each job As Action In {Sub() ribbon.btn_Textauswahl_Click(Knopf("btn_Textauswahl")), Sub() ribbon.btn_Shapes_Click(Knopf("btn_Shapes")),
                                   Sub() ribbon.btn_Linien_Click(Knopf("btn_Linien")), Sub() ribbon.btn_FitScreen_Click(Knopf("btn_FitScreen"))}
            ' Each handler answers a single message, so it is set up anew for every callback.
            Dim gesehen = Meldung()
            job()
            Assert.Equal("Bitte eine Folie in der Standardansicht auswählen.", Assert.Single(gesehen))
        Next
        ' The grid leaves other views silently.
        ribbon.tglbtn_Raster_Click(Knopf("tglbtn_Raster"), True)
        ' In master view the grid adds no line, and the on tag stays unset.
        Assert.Equal(0, PPT.ActivePresentation.SlideMaster.Shapes.Count)
        Assert.Equal("", PPT.ActivePresentation.Tags("FC_raster"))
    End Sub

End Class
