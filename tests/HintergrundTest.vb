' Background jobs: the update timer, protected view, window activation and closing.
Imports Xunit
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

''' <summary>
''' Tests the ribbon timer, the protected-view events, closing the last presentation and window
''' activation, each driven by raising PowerPoint application events directly.
''' </summary>
Public Class HintergrundTest

    <Fact>
    Public Sub Schneller_Timertick_aktualisiert_den_Ribbon_einmal()
        Dim ribbon = Starten()
        Dim vorher = Oberflaeche.Invalidiert
        BrasaVio.localSettings.Default.timer_update_schnell = True
        ' With the fast-update flag set, one tick refreshes the ribbon and clears the flag. A
        ' second tick with the flag off refreshes nothing.
        ribbon.TimerEventProcessor(Nothing, EventArgs.Empty)
        Assert.True(Oberflaeche.Invalidiert > vorher)
        Assert.False(BrasaVio.localSettings.Default.timer_update_schnell)
        vorher = Oberflaeche.Invalidiert
        ribbon.TimerEventProcessor(Nothing, EventArgs.Empty)
        Assert.Equal(vorher, Oberflaeche.Invalidiert)
    End Sub

    <Fact>
    Public Sub Geschuetzte_Ansicht_zeigt_nur_grp_protected_und_blendet_Bereiche_aus()
        Dim ribbon = Starten()
        PPT.OpenProtectedView()
        PowerPoint.Application.RaiseProtectedViewWindowOpen()
        PowerPoint.Application.RaiseProtectedViewWindowActivate()
        Try
            Assert.True(BrasaVio.localSettings.Default.test_GeschAns_aktiv)
            Assert.True(ribbon.getvisible(Knopf("grp_protected")))
            Assert.False(ribbon.getvisible(Knopf("grp_Datei")))
            ' While protected view is active, update() hides the task pane.
            ribbon.update()
            Assert.False(AddIn.Aufgabenbereich_global.Visible)
        Finally
            PowerPoint.Application.RaiseProtectedViewWindowBeforeClose()
            PPT.CloseProtectedView()
        End Try
        Assert.False(BrasaVio.localSettings.Default.test_GeschAns_aktiv)
        Assert.False(ribbon.getvisible(Knopf("grp_protected")))
        Assert.True(ribbon.getvisible(Knopf("grp_Datei")))
    End Sub

    <Fact>
    Public Sub Schliessen_der_letzten_Praesentation_sichert_den_Fensterzustand()
        Starten()
        BrasaVio.localSettings.Default.nocompleteshutdown = True
        ' The window is minimised before closing, so the stored window state can be checked as
        ' that enum's integer value.
        PPT.ActiveWindow.WindowState = PowerPoint.PpWindowState.ppWindowMinimized
        PPT.ActivePresentation.Close()
        Assert.Equal("TabHome", Oberflaeche.AktiverTab)
        Assert.True(BrasaVio.localSettings.Default.preseentationJustClosed)
        Assert.Equal(CInt(PowerPoint.PpWindowState.ppWindowMinimized), BrasaVio.localSettings.Default.windowstatelastwindow)
    End Sub

    <Fact>
    Public Sub Fensterwechsel_setzt_Sprache_aus_dem_Tag_FC_Sprache()
        Starten()
        ' The tag value Englisch is expected to set the presentation's language to US English when
        ' a window is activated.
        PPT.ActivePresentation.Tags.Add("FC_Sprache", "Englisch")
        PowerPoint.Application.RaiseWindowActivate(PPT.ActivePresentation, PPT.ActiveWindow)
        Assert.Equal(Microsoft.Office.Core.MsoLanguageID.msoLanguageIDEnglishUS, PPT.ActivePresentation.DefaultLanguageID)
    End Sub

End Class
