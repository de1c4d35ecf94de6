' The position pane and the CD-check pane as the user opens them from the ribbon.
Imports Xunit
Imports Microsoft.Office.Core
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

''' <summary>
''' Shapes are added to the slides, and each pane is opened through its ribbon button. Anzeigen then
''' hosts the pane in a form, and its controls are clicked as a user would.
''' </summary>
Public Class PositionUndCDTest

    ''' <summary>The pane's control on screen as the host shows it (its Load runs then).</summary>
    Private Function Anzeigen(Of T As UserControl)(bereich As Microsoft.Office.Tools.CustomTaskPane) As T
        Dim fenster As New Form
        ' Adding the pane's control to a shown form lets its Load run. DirectCast fails if the
        ' control is of another type.
        fenster.Controls.Add(bereich.Control)
        fenster.Show()
        Return DirectCast(bereich.Control, T)
    End Function

    Private Function Form(links As Single, oben As Single, breite As Single, hoehe As Single, Optional folie As Integer = 1) As PowerPoint.Shape
        ' The slide index folie counts from 1, like PowerPoint's Slides collection.
        Return PPT.ActivePresentation.Slides(folie).Shapes.AddShape(MsoAutoShapeType.msoShapeRectangle, links, oben, breite, hoehe)
    End Function

    ''' <summary>A rectangle in the corporate font without outline, filled with the given colour.</summary>
    Private Function CDForm(fuellung As Color, Optional folie As Integer = 1) As PowerPoint.Shape
        Dim f = Form(10, 10, 50, 50, folie)
        f.Fill.ForeColor.RGB = ColorTranslator.ToOle(fuellung)
        f.Line.Visible = MsoTriState.msoFalse
        f.TextFrame.TextRange.Font.Name = BrasaVio.globalSettings.Default.font_standard.Name
        Return f
    End Function

    <Fact>
    Public Sub Positionsfenster_uebertraegt_Kanten_auf_die_Auswahl()
        Dim ribbon = Starten()
        Dim folie = PPT.ActivePresentation.Slides(1)
        ' Shape a spans 100 to 300 horizontally and 50 to 130 vertically.
        Dim a = Form(100, 50, 200, 80), b = Form(10, 300, 120, 30), c = Form(400, 200, 60, 60)
        ribbon.position_dialog_click(Knopf("position_dialog"))
        Dim bereich = AddIn.Aufgabenbereich_position_global
        Assert.True(bereich.Visible)
        Assert.Equal(MsoCTPDockPosition.msoCTPDockPositionFloating, bereich.DockPosition)
        Dim pos = Anzeigen(Of BrasaVio.UserControl_Position)(bereich)

        a.Select()
        Klicken(pos.save_all)
        folie.Shapes.Range(New Object() {b.Name, c.Name}).Select()
        ' The saved right edge 300 and bottom 130 are applied to b and c. b (120 by 30) moves to
        ' left 180, top 100; c (60 by 60) moves to left 240, top 70.
        Klicken(pos.rechts_load)
        Klicken(pos.unten_load)

        Assert.Equal("300", pos.lbl_rechts.Text)
        Assert.Equal({180.0F, 100.0F, 240.0F, 70.0F}, {b.Left, b.Top, c.Left, c.Top})
    End Sub

    <Fact>
    Public Sub Position_speichert_nur_von_einer_Form_und_braucht_Normalansicht()
        Dim ribbon = Starten()
        Dim a = Form(100, 50, 200, 80), b = Form(10, 300, 120, 30)
        ribbon.position_dialog_click(Knopf("position_dialog"))
        Dim pos = Anzeigen(Of BrasaVio.UserControl_Position)(AddIn.Aufgabenbereich_position_global)
        a.Select()
        ' Top 50 and left 100 are saved from a alone.
        Klicken(pos.oben_save)
        Klicken(pos.links_save)
        PPT.ActivePresentation.Slides(1).Shapes.Range(New Object() {a.Name, b.Name}).Select()
        ' With two shapes selected the save is ignored, so the stored top stays 50.
        Klicken(pos.oben_save)
        Assert.Equal(50.0, BrasaVio.localSettings.Default.Position_save_h)
        b.Select()
        Klicken(pos.oben_load)
        Klicken(pos.links_load)
        Assert.Equal({100.0F, 50.0F}, {b.Left, b.Top})

        Dim text = ""
        Dim vorher = AddIn.Aufgabenbereich_position_global
        PPT.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewSlideSorter
        ' Antworten records the message text. Assert.Same then shows that the pane is not
        ' recreated when the view is wrong.
        Antworten(Sub(f) text = Meldungstext(f))
        ribbon.position_dialog_click(Knopf("position_dialog"))
        Assert.Equal("Bitte eine Folie in der Standardansicht auswählen.", text)
        Assert.Same(vorher, AddIn.Aufgabenbereich_position_global)
        ' With no presentation open, the same button gives a different message.
        PPT.ActivePresentation.Close()
        Antworten(Sub(f) text = Meldungstext(f))
        ribbon.position_dialog_click(Knopf("position_dialog"))
        Assert.Equal("Keine Presentation geöffnet!", text)
    End Sub

    <Fact>
    Public Sub CD_Check_findet_waehlt_passt_an_und_ignoriert()
        Dim ribbon = Starten()
        ' Duplicating slide 1 gives a slide 2 for the two shapes placed there.
        PPT.ActivePresentation.Slides(1).Duplicate()
        Dim gut = CDForm(BrasaVio.globalSettings.Default.color_CD_shape7, 2)
        Dim falsch = CDForm(Color.FromArgb(1, 2, 3), 2)
        Dim auchFalsch = CDForm(Color.FromArgb(4, 5, 6))
        ribbon.btn_cdcheck_click(Knopf("btn_cdcheck"))
        Dim bereich = AddIn.Aufgabenbereich_CDChecker_global
        Assert.True(bereich.Visible)
        Assert.Equal(MsoCTPDockPosition.msoCTPDockPositionLeft, bereich.DockPosition)
        Dim cd = Anzeigen(Of BrasaVio.UserControl_CD)(bereich)

        cd.btn_CDCheck.PerformClick()
        ' Entries are numbered by slide, and slide 1 comes first; the shape in CD colour 7 is not
        ' listed.
        Assert.Equal({"(1) Füllfarbe - " & auchFalsch.Name & "- ID: " & auchFalsch.Id, "(2) Füllfarbe - " & falsch.Name & "- ID: " & falsch.Id}, cd.lbx_CDFehler.Items.Cast(Of String)())
        ' Selecting an entry selects its shape and goes to that shape's slide.
        cd.lbx_CDFehler.SelectedIndex = 1
        Assert.Equal(falsch.Name, PPT.ActiveWindow.Selection.ShapeRange(1).Name)
        Assert.Equal(2, PPT.ActiveWindow.View.Slide.SlideIndex)
        ' Picking colour 7 and pressing adjust recolours the selected entry's shape and drops it
        ' from the list. Ignore then drops the rest without recolouring.
        Klicken(cd.pic_CDColor7)
        cd.btn_anpassen.PerformClick()

        Assert.Equal(ColorTranslator.ToOle(BrasaVio.globalSettings.Default.color_CD_shape7), falsch.Fill.ForeColor.RGB)
        Assert.Single(cd.lbx_CDFehler.Items)
        cd.btn_Ignorieren.PerformClick()
        Assert.Empty(cd.lbx_CDFehler.Items)
        Assert.Equal(RGB(4, 5, 6), auchFalsch.Fill.ForeColor.RGB)
    End Sub

    <Fact>
    Public Sub CD_Check_Regeln_fuer_Marken_Gruppen_und_Verborgenes()
        Dim ribbon = Starten()
        ' A Stempel-tagged shape is judged against stempel_color, so the first one passes and the
        ' second is listed under its own heading.
        Dim stempel = CDForm(BrasaVio.globalSettings.Default.stempel_color)
        stempel.Tags.Add("FCTShapeType", "Stempel")
        Dim falscherStempel = CDForm(Color.FromArgb(7, 8, 9))
        falscherStempel.Tags.Add("FCTShapeType", "Stempel")
        Dim verborgen = CDForm(Color.FromArgb(1, 2, 3))
        ' Hidden shapes are skipped, but group members are checked. The white shapes raise no fill
        ' entry.
        verborgen.Visible = MsoTriState.msoFalse
        Dim kind = CDForm(Color.FromArgb(1, 2, 3))
        Dim gruppe = PPT.ActivePresentation.Slides(1).Shapes.Range(New Object() {kind.Name, CDForm(Color.White).Name}).Group()
        Dim schrift = CDForm(Color.White)
        ' A foreign font is listed as a font entry.
        schrift.TextFrame.TextRange.Font.Name = "Courier New"
        ribbon.btn_cdcheck_click(Knopf("btn_cdcheck"))
        Dim cd = Anzeigen(Of BrasaVio.UserControl_CD)(AddIn.Aufgabenbereich_CDChecker_global)

        cd.btn_CDCheck.PerformClick()

        Assert.Equal({"(1) Stempel-Füllfarbe - " & falscherStempel.Name & "- ID: " & falscherStempel.Id,
                      "(1) Füllfarbe - " & kind.Name & "- ID: " & kind.Id,
                      "(1) Schriftart - " & schrift.Name & "- ID: " & schrift.Id}, cd.lbx_CDFehler.Items.Cast(Of String)())
        ' With both checks switched off, nothing is listed and a message reports that no objects
        ' were found.
        cd.chk_Schriftart.Checked = False
        cd.chk_Fuellfarbe.Checked = False
        Dim text = ""
        Antworten(Sub(f) text = Meldungstext(f))
        cd.btn_CDCheck.PerformClick()
        Assert.Empty(cd.lbx_CDFehler.Items)
        Assert.StartsWith("Es wurden keine Objekte gefunden", text)
    End Sub

    <Fact>
    Public Sub CD_Check_braucht_Normalansicht_und_Lizenz()
        Dim ribbon = Starten()
        Dim vorher = AddIn.Aufgabenbereich_CDChecker_global
        PPT.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewSlideSorter
        Dim text = ""
        Antworten(Sub(f) text = Meldungstext(f))
        ribbon.btn_cdcheck_click(Knopf("btn_cdcheck"))
        Assert.Equal("Bitte eine Folie in der Standardansicht auswählen.", text)
        Assert.Same(vorher, AddIn.Aufgabenbereich_CDChecker_global)

        ' After a restart with an expired key, both the CD check and the position pane show an
        ' Info dialog.
        ribbon = Starten(AbgelaufenerSchluessel)
        Dim gesehen = Antworten()
        ribbon.btn_cdcheck_click(Knopf("btn_cdcheck"))
        Assert.StartsWith("Info", gesehen.Single())
        gesehen = Antworten()
        ribbon.position_dialog_click(Knopf("position_dialog"))
        Assert.StartsWith("Info", gesehen.Single())
    End Sub

End Class
