' The colour pane (Farbfenster) and the theme-colour switch (FarbSwitch) as the user reaches them
' from the ribbon: swatches, profile tabs, theme colours, colour pickers, custom profiles.
Imports Xunit
Imports Microsoft.Office.Core
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

''' <summary>
''' Tests the colour pane and the colour switch through PowerPoint's object model: each test acts on
''' the pane or answers the switch dialog, then reads colours back from shapes, the theme or the
''' settings. Colours are compared as OLE integers through ColorTranslator, because that is the form
''' PowerPoint's RGB properties use.
''' </summary>
Public Class FarbfensterTest

    ''' <summary>The colour pane on screen as the host shows it (its Load runs then).</summary>
    Private Function Farbfenster() As BrasaVio.Farbfenster
        ' The task pane's control is moved into a new Form and shown, which runs its Load. In
        ' WinForms, adding a control to a new Form removes it from the previous one, so repeated
        ' calls return the same control.
        Dim bereich = DirectCast(AddIn.Aufgabenbereich_global.Control, BrasaVio.Farbfenster)
        Dim fenster As New Form
        fenster.Controls.Add(bereich)
        fenster.Show()
        Return bereich
    End Function

    Private Sub Druecken(f As Form, text As String)
        ' The button caption must match the text exactly. First throws when no button matches,
        ' which fails the test.
        f.Controls.OfType(Of Button).First(Function(b) b.Text = text).PerformClick()
    End Sub

    Private Function Rechteck(Optional folie As Integer = 1) As PowerPoint.Shape
        ' Each call adds a 100 by 40 rectangle at position 10,10 on the given slide, which is
        ' slide 1 by default.
        Return PPT.ActivePresentation.Slides(folie).Shapes.AddShape(MsoAutoShapeType.msoShapeRectangle, 10, 10, 100, 40)
    End Function

    ''' <summary>Answers the colour switch: Akzent 1 becomes the swatch <paramref name="neu"/> picks, on this slide only or on all, OK.</summary>
    Private Function Akzent1_wechseln(neu As Func(Of BrasaVio.FarbSwitch, Control), Optional nurFolie As Boolean = False) As List(Of String)
        ' Clicking pres_Color5 selects the colour to replace, and the callback then picks the
        ' replacement from the same dialog. In the tests below, pres_Color16 yields Accent 2 and
        ' pres_Color17 yields Accent 3.
        Return Antworten(Sub(f)
                             Dim wechsel = DirectCast(f, BrasaVio.FarbSwitch)
                             ' Unless nurFolie is set, the dialog's own default scope is kept. The
                             ' whole-presentation test relies on that default.
                             If nurFolie Then wechsel.radio_dieseFolie.Checked = True
                             Klicken(wechsel.pres_Color5)
                             Klicken(neu(wechsel))
                             wechsel.btn_OK.PerformClick()
                         End Sub)
    End Function

    ''' <summary>Opens, in place of the fresh presentation, one whose single slide holds a 2×2 table, and returns the table's shape.</summary>
    Private Function Tabellenfolie() As PowerPoint.Shape
        Return Folie_mit("<Shape name=""Tabelle"" type=""19""><Table rows=""2"" cols=""2""/></Shape>")
    End Function

    ''' <summary>Opens, in place of the open presentation, a stand-in file of one slide with the given shape, and returns the shape.</summary>
    Private Function Folie_mit(form As String) As PowerPoint.Shape
        ' The current presentation is closed first, so the opened file becomes the active
        ' presentation the test works on.
        PPT.ActivePresentation.Close()
        ' The file always has the same name in the temp folder and is overwritten on every call.
        Dim datei = IO.Path.Combine(IO.Path.GetTempPath(), "farbfenster_folie.xml")
        IO.File.WriteAllText(datei, "<Presentation><Slide>" & form & "</Slide></Presentation>")
        ' The first shape of the only slide is the shape passed in as form.
        Return PPT.Presentations.Open(datei).Slides(1).Shapes(1)
    End Function

    Private Function Themenfarbe(index As MsoThemeColorSchemeIndex) As Integer
        Return PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(index).RGB
    End Function

    <Fact>
    Public Sub Farbfenster_faerbt_Auswahl_und_Reiter_setzen_Profil()
        Dim ribbon = Starten()
        ' The pane is hidden first, so the assertion shows that dialog_Farbe makes it visible.
        AddIn.Aufgabenbereich_global.Visible = False
        ribbon.dialog_Farbe_click(Knopf("dialog_Farbe"))
        Assert.True(AddIn.Aufgabenbereich_global.Visible)
        Dim pane = Farbfenster()
        Dim form = Rechteck()
        ' The text gives the font swatch a run to colour.
        form.TextFrame.TextRange.Text = "Hallo"
        form.Select()

        ' CD_shape swatches colour the fill, CD_rand the outline and CD_text the font. By number
        ' they all read the same settings: CD_rand3 uses color_CD_shape3 and CD_text2 uses
        ' color_CD_shape2.
        Klicken(pane.CD_shape7)
        Klicken(pane.CD_rand3)
        Klicken(pane.CD_text2)

        Assert.Equal(ColorTranslator.ToOle(BrasaVio.globalSettings.Default.color_CD_shape7), form.Fill.ForeColor.RGB)
        Assert.Equal(ColorTranslator.ToOle(BrasaVio.globalSettings.Default.color_CD_shape3), form.Line.ForeColor.RGB)
        Assert.Equal(ColorTranslator.ToOle(BrasaVio.globalSettings.Default.color_CD_shape2), form.TextFrame.TextRange.Font.Color.RGB)
        ' Selecting a tab writes its name into setting_chosen at once.
        pane.TabControl1.SelectedTab = pane.Custom
        Assert.Equal("Custom", BrasaVio.localSettings.Default.setting_chosen)
        pane.TabControl1.SelectedTab = pane.Present
        Assert.Equal("Present", BrasaVio.localSettings.Default.setting_chosen)
        Assert.False(pane.btn_add_schema.Enabled)
    End Sub

    <Fact>
    Public Sub Praesentationsfarben_fest_oder_als_Themenfarbe()
        Starten()
        Dim pane = Farbfenster()
        pane.TabControl1.SelectedTab = pane.Present
        ' On the Present tab, pres_shape6 shows the theme's Accent 2.
        Assert.Equal(ColorTranslator.FromOle(Themenfarbe(MsoThemeColorSchemeIndex.msoThemeAccent2)), pane.pres_shape6.BackColor)
        Dim fest = Rechteck(), flexibel = Rechteck()

        fest.Select()
        ' With fixed colours the shape gets a plain RGB copy, and with flexible colours it gets a
        ' theme reference. Changing Accent 2 to RGB(1,2,3) afterwards tells the two apart: only
        ' the flexible shape follows.
        pane.pres_rad_fix_colors.Checked = True
        Klicken(pane.pres_shape6)
        flexibel.Select()
        pane.pres_rad_flex_colors.Checked = True
        Klicken(pane.pres_shape6)
        PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent2).RGB = RGB(1, 2, 3)

        Assert.Equal(MsoThemeColorIndex.msoThemeColorAccent2, flexibel.Fill.ForeColor.ObjectThemeColor)
        Assert.Equal(RGB(1, 2, 3), flexibel.Fill.ForeColor.RGB)
        Assert.Equal(ColorTranslator.ToOle(pane.pres_shape6.BackColor), fest.Fill.ForeColor.RGB)
    End Sub

    <Fact>
    Public Sub Gruppenkind_und_gewaehlte_Tabellenzellen_allein_gefaerbt()
        Starten()
        Dim tabelle = Tabellenfolie()
        Dim pane = Farbfenster()
        Dim cd7 = ColorTranslator.ToOle(BrasaVio.globalSettings.Default.color_CD_shape7)

        Dim a = Rechteck(), b = Rechteck()
        ' Only the first item of the group is selected, so only that child may be recoloured, not
        ' its sibling b.
        Dim gruppe = PPT.ActivePresentation.Slides(1).Shapes.Range(New Object() {a.Name, b.Name}).Group()
        Dim vorher = b.Fill.ForeColor.RGB
        gruppe.GroupItems(1).Select()
        Klicken(pane.CD_shape7)
        Assert.Equal(cd7, a.Fill.ForeColor.RGB)
        Assert.Equal(vorher, b.Fill.ForeColor.RGB)

        tabelle.Select()
        ' Inside the selected table only cell 1,2 is marked, so cell 2,2 must keep its colour.
        DirectCast(tabelle.Table.Cell(1, 2), PowerPoint.PptCell).Selected = True
        vorher = tabelle.Table.Cell(2, 2).Shape.Fill.ForeColor.RGB
        Klicken(pane.CD_shape7)
        Assert.Equal(cd7, tabelle.Table.Cell(1, 2).Shape.Fill.ForeColor.RGB)
        Assert.Equal(vorher, tabelle.Table.Cell(2, 2).Shape.Fill.ForeColor.RGB)
    End Sub

    <Fact>
    Public Sub Palette_wird_Farbschema_der_Praesentation_nur_nach_Ja()
        Starten()
        Dim pane = Farbfenster()
        pane.TabControl1.SelectedTab = pane.CD
        Dim akzent = Themenfarbe(MsoThemeColorSchemeIndex.msoThemeAccent3)
        ' Answering No must leave the theme unchanged. Accent 3 is compared before and after the
        ' click.
        Antworten(Sub(f) Druecken(f, "No"))
        pane.btn_add_schema.PerformClick()
        Assert.Equal(akzent, Themenfarbe(MsoThemeColorSchemeIndex.msoThemeAccent3))

        ' After Yes, CD_shape7 becomes Accent 3, CD_shape2 becomes Dark 1 and the default shape
        ' fill becomes stdForm_farbe. The pane also switches to Present and stays visible.
        Dim gesehen = Antworten(Sub(f) Druecken(f, "Yes"))
        pane.btn_add_schema.PerformClick()

        Assert.Single(gesehen)
        Assert.Equal(ColorTranslator.ToOle(pane.CD_shape7.BackColor), Themenfarbe(MsoThemeColorSchemeIndex.msoThemeAccent3))
        Assert.Equal(ColorTranslator.ToOle(pane.CD_shape2.BackColor), Themenfarbe(MsoThemeColorSchemeIndex.msoThemeDark1))
        Assert.Equal(ColorTranslator.ToOle(BrasaVio.globalSettings.Default.stdForm_farbe), PPT.ActivePresentation.DefaultShape.Fill.ForeColor.RGB)
        Assert.Equal("Present", BrasaVio.localSettings.Default.setting_chosen)
        Assert.True(AddIn.Aufgabenbereich_global.Visible)
    End Sub

    <Fact>
    Public Sub Farbwaehler_merkt_Farbe_und_Pipetten_rufen_PowerPoint()
        Starten()
        Dim pane = Farbfenster()
        Dim quelle = Rechteck(), ziel = Rechteck()
        quelle.Fill.ForeColor.RGB = RGB(10, 20, 30)
        quelle.Select()
        ' pickColor_shape takes the selected fill, RGB(10,20,30), into colorPicked_shape and
        ' localSettings. Clicking colorPicked_shape then fills the newly selected shape with that
        ' colour.
        Klicken(pane.pickColor_shape)
        ziel.Select()
        Klicken(pane.colorPicked_shape)
        Assert.Equal(RGB(10, 20, 30), ziel.Fill.ForeColor.RGB)
        Assert.Equal(Color.FromArgb(10, 20, 30).ToArgb(), BrasaVio.localSettings.Default.colorPicked_shape.ToArgb())

        ' After a window activation, the pane's swatch is expected to show the stored picked
        ' colour.
        PowerPoint.Application.RaiseWindowActivate(PPT.ActivePresentation, PPT.ActiveWindow)
        Assert.Equal(Color.FromArgb(10, 20, 30).ToArgb(), Farbfenster().colorPicked_shape.BackColor.ToArgb())

        ' LetzterBefehl holds the name of the last command run. The pipette and NewColors are
        ' expected to run EyedropperFill and ThemeColorsCreateNew.
        Dim befehle = DirectCast(PPT.CommandBars, PowerPoint.PptCommandBars)
        Klicken(pane.Pipette_fill)
        Assert.Equal("EyedropperFill", befehle.LetzterBefehl)
        Klicken(pane.NewColors)
        Assert.Equal("ThemeColorsCreateNew", befehle.LetzterBefehl)
    End Sub

    <Fact>
    Public Sub Eigenes_Profil_laden_fuellt_Reiter_Andere()
        Starten()
        Dim pane = Farbfenster()
        Dim datei = IO.Path.Combine(IO.Path.GetTempPath(), "kunde.fcs")
        ' The profile holds only color_CD_shape1.
        IO.File.WriteAllText(datei, "<Einstellungen><color_CD_shape1>Color [A=255, R=10, G=20, B=30]</color_CD_shape1></Einstellungen>")
        pane.TabControl1.SelectedTab = pane.Custom
        Antworten(Sub(f)
                      ' The path is typed into the first empty combo box of the open dialog, and
                      ' then Open is pressed.
                      f.Controls.OfType(Of ComboBox).First(Function(c) c.Text = "").Text = datei
                      Druecken(f, "Open")
                  End Sub)

        pane.btn_Customsettings_laden.PerformClick()

        Assert.Equal(Color.FromArgb(10, 20, 30).ToArgb(), BrasaVio.customSettings.Default.color_CD_shape1.ToArgb())
        Assert.Equal(Color.FromArgb(10, 20, 30).ToArgb(), Farbfenster().CSTM_shape1.BackColor.ToArgb())
        ' This class has no Dispose, so the test resets customSettings itself.
        BrasaVio.customSettings.Default.Reset()
    End Sub

    <Fact>
    Public Sub Geschuetzte_Ansicht_und_abgelaufene_Lizenz()
        Dim ribbon = Starten()
        Dim pane = Farbfenster()
        pane.TabControl1.SelectedTab = pane.CD
        Dim akzent = Themenfarbe(MsoThemeColorSchemeIndex.msoThemeAccent3)
        ' With protected view marked active, btn_add_schema must change nothing and show one
        ' message. dialog_Farbe then hides the pane instead of showing it.
        BrasaVio.localSettings.Default.test_GeschAns_aktiv = True
        Dim gesehen = Antworten()
        pane.btn_add_schema.PerformClick()
        Assert.Equal(akzent, Themenfarbe(MsoThemeColorSchemeIndex.msoThemeAccent3))
        Assert.Single(gesehen)
        AddIn.Aufgabenbereich_global.Visible = True
        ribbon.dialog_Farbe_click(Knopf("dialog_Farbe"))
        Assert.False(AddIn.Aufgabenbereich_global.Visible)

        ' After restarting with AbgelaufenerSchluessel, btn_FarbSwitch is expected to show an Info
        ' message.
        ribbon = Starten(AbgelaufenerSchluessel)
        gesehen = Antworten()
        ribbon.btn_FarbSwitch_click(Knopf("btn_FarbSwitch"))
        Assert.StartsWith("Info", gesehen.Single())
    End Sub

    <Fact>
    Public Sub Farbwechsel_tauscht_Themenfarben_auf_der_Folie()
        Dim ribbon = Starten()
        Dim a = Rechteck(), b = Rechteck()
        a.Fill.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent1
        a.TextFrame.TextRange.Text = "Hallo"
        a.TextFrame.TextRange.Font.Color.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent1
        b.Fill.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent3
        ' On this slide only, Accent 1 becomes the swatch that yields Accent 2. The fill and font
        ' of a must move to Accent 2, while b on Accent 3 stays unchanged.
        Dim gesehen = Akzent1_wechseln(Function(w) w.pres_Color16, nurFolie:=True)

        ribbon.btn_FarbSwitch_click(Knopf("btn_FarbSwitch"))

        Assert.StartsWith("FarbSwitch|", gesehen.Single())
        ' The dialog text names the master by its theme and position, here 1 of 1.
        Assert.Contains("Master: Office-Design (1 von 1)", gesehen.Single())
        Assert.Equal(MsoThemeColorIndex.msoThemeColorAccent2, a.Fill.ForeColor.ObjectThemeColor)
        Assert.Equal(MsoThemeColorIndex.msoThemeColorAccent2, a.TextFrame.TextRange.Font.Color.ObjectThemeColor)
        Assert.Equal(MsoThemeColorIndex.msoThemeColorAccent3, b.Fill.ForeColor.ObjectThemeColor)
    End Sub

    <Fact>
    Public Sub Farbwechsel_auf_der_ganzen_Praesentation_kehrt_zur_Folie_zurueck()
        Dim ribbon = Starten()
        Dim p = PPT.ActivePresentation
        ' The two duplicates give three slides. Slide 2 is selected, so the test can check that
        ' the selection returns to it after the whole-presentation switch.
        p.Slides(1).Duplicate()
        p.Slides(1).Duplicate()
        Dim a = Rechteck(1), b = Rechteck(3)
        a.Fill.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent1
        b.Fill.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent1
        p.Slides(2).Select()
        Dim gesehen = Akzent1_wechseln(Function(w) w.pres_Color17)

        ribbon.btn_FarbSwitch_click(Knopf("btn_FarbSwitch"))

        Assert.StartsWith("FarbSwitch|", gesehen.Single())
        Assert.Equal(MsoThemeColorIndex.msoThemeColorAccent3, a.Fill.ForeColor.ObjectThemeColor)
        Assert.Equal(MsoThemeColorIndex.msoThemeColorAccent3, b.Fill.ForeColor.ObjectThemeColor)
        Assert.Equal(2, PPT.ActiveWindow.Selection.SlideRange.SlideIndex)
    End Sub

    <Fact>
    Public Sub Farbwechsel_tauscht_Themenfarben_der_Tabellenrahmen()
        Dim ribbon = Starten()
        Dim tabelle = Tabellenfolie().Table
        Dim oben = PowerPoint.PpBorderType.ppBorderTop, unten = PowerPoint.PpBorderType.ppBorderBottom
        ' The top borders of cells 1,1 and 2,2 use Accent 1 and the bottom border of 2,2 uses
        ' Accent 2. Only the Accent 1 borders may become Accent 3.
        tabelle.Cell(1, 1).Borders(oben).ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent1
        tabelle.Cell(2, 2).Borders(oben).ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent1
        tabelle.Cell(2, 2).Borders(unten).ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorAccent2
        Akzent1_wechseln(Function(w) w.pres_Color17, nurFolie:=True)

        ribbon.btn_FarbSwitch_click(Knopf("btn_FarbSwitch"))

        Assert.Equal(MsoThemeColorIndex.msoThemeColorAccent3, tabelle.Cell(1, 1).Borders(oben).ForeColor.ObjectThemeColor)
        Assert.Equal(MsoThemeColorIndex.msoThemeColorAccent3, tabelle.Cell(2, 2).Borders(oben).ForeColor.ObjectThemeColor)
        Assert.Equal(MsoThemeColorIndex.msoThemeColorAccent2, tabelle.Cell(2, 2).Borders(unten).ForeColor.ObjectThemeColor)
    End Sub

    <Fact>
    Public Sub Farbwechsel_faerbt_Diagrammpunkte_in_Themenfarbe_ohne_Zusatzlinie()
        Dim ribbon = Starten()
        ' A chart with one series of two points. After the switch, point 2 must use Accent 3 and
        ' the chart must hold no shapes, meaning no line was added.
        Dim diagramm = Folie_mit("<Shape name=""Diagramm"" type=""3""><Chart><Series><Point/><Point/></Series></Chart></Shape>").Chart
        Akzent1_wechseln(Function(w) w.pres_Color17, nurFolie:=True)

        ribbon.btn_FarbSwitch_click(Knopf("btn_FarbSwitch"))

        Assert.Equal(MsoThemeColorIndex.msoThemeColorAccent3, diagramm.SeriesCollection(1).Points(2).Format.Fill.ForeColor.ObjectThemeColor)
        Assert.Equal(0, diagramm.Shapes.Count)
    End Sub

End Class
