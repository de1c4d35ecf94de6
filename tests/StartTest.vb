' The start as the host runs it: add-in, start-up, ribbon, and a first ribbon job.
Imports Xunit
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Public Class StartTest

    <Fact>
    Public Sub Hoehe_angleichen_ueber_den_Ribbon()
        ' Starten hands back the ribbon on a fresh blank slide. The two rectangles differ only in
        ' height (40 and 90), so after the click on the selection, b is expected to take a's 40.
        Dim ribbon = Starten()
        Dim folie = PPT.ActivePresentation.Slides(1)
        Dim a = folie.Shapes.AddShape(Microsoft.Office.Core.MsoAutoShapeType.msoShapeRectangle, 10, 10, 100, 40)
        Dim b = folie.Shapes.AddShape(Microsoft.Office.Core.MsoAutoShapeType.msoShapeRectangle, 200, 10, 100, 90)
        folie.Shapes.Range(New Object() {a.Name, b.Name}).Select()

        ribbon.btn_Hoehe_Click(Knopf("btn_Hoehe"))

        Assert.Equal(40.0F, b.Height)
    End Sub

    <Fact>
    Public Sub Startup_setzt_Ribbon_und_legt_Farbfenster_an()
        Dim ribbon = Starten()
        ' RequestRibbon and the shared ribboninstanz must be one object, and that ribbon must hold
        ' the RibbonOberflaeche that the AddIn property passed to Ribbon_Load.
        Assert.Same(AddIn.RequestRibbon(), BrasaVio.ThisAddIn.ribboninstanz)
        Assert.Same(Oberflaeche, ribbon.ribbon)
        Assert.NotNull(AddIn.Aufgabenbereich_global)
        Assert.IsType(Of BrasaVio.Farbfenster)(AddIn.Aufgabenbereich_global.Control)
        Assert.True(ribbon.timer_update.Enabled)
    End Sub

    <Fact>
    Public Sub Ribbon_XML_ruft_nur_vorhandene_Callbacks()
        Dim xml = XDocument.Parse(Starten().GetCustomUI("Microsoft.PowerPoint.Presentation"))
        ' Every on* and get* attribute except getHelperText names a callback, so each value must
        ' be a public method of BrasaVio.Ribbon; a failure message shows the attribute and its
        ' value.
        Dim attribute = xml.Descendants().Attributes().Where(Function(a) a.Name.LocalName.StartsWith("on") OrElse
                                                                  (a.Name.LocalName.StartsWith("get") AndAlso a.Name.LocalName <> "getHelperText"))
        Assert.NotEmpty(attribute)
        For Each a In attribute
            Assert.True(GetType(BrasaVio.Ribbon).GetMethod(a.Value) IsNot Nothing, a.Name.LocalName & "=" & a.Value)
        Next
        Assert.Contains(xml.Descendants(), Function(e) CStr(e.Attribute("id")) = "tab_Zalrino")
    End Sub

    <Fact>
    Public Sub Fensterwechsel_baut_Farbfenster_neu()
        Starten()
        Dim vorher = AddIn.Aufgabenbereich_global
        ' Activating a window must build a new colour pane object, whose visibility follows
        ' farbfenster_update Or farbfenster_switch.
        PowerPoint.Application.RaiseWindowActivate(PPT.ActivePresentation, PPT.ActiveWindow)
        Assert.NotSame(vorher, AddIn.Aufgabenbereich_global)
        Assert.True(AddIn.Aufgabenbereich_global.Visible = (BrasaVio.localSettings.Default.farbfenster_update Or BrasaVio.localSettings.Default.farbfenster_switch))
    End Sub

    <Fact>
    Public Sub Abgelaufener_Schluessel_zeigt_AboutBox()
        Dim ribbon = Starten(AbgelaufenerSchluessel)
        ' Antworten must start before the click, because the modal dialog blocks the click until
        ' the timer closes it; with the expired key exactly one dialog starting with "Info" is
        ' expected.
        Dim gesehen = Antworten()
        ribbon.btn_Hoehe_Click(Knopf("btn_Hoehe"))
        Assert.Single(gesehen)
        Assert.StartsWith("Info", gesehen(0))
    End Sub

End Class
