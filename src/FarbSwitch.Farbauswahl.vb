' Lets the user reassign the ten theme colors of the active presentation's slide master. It shows
' the original swatches, a red marker on the selected swatch, and a preview of the new assignment.
' Initialisierung reads the master's Light1, Dark1, Light2, Dark2 and Accent1 to Accent6 colors
' into both the pres_Color swatches and the pres_Color_neu previews, so the two start identical.
' Clicking an original swatch stores its number 1 to 10 in the shared field auswahl and marks it
' red. Each ComboBox change looks up a label through FarbArrayFunction, stores it in that slot's
' farbeN_neu field, copies the named original swatch into the slot's preview and clears the
' selection. The reset button puts the combo boxes back to positions 0 through 9 and reruns
' Initialisierung.
Imports Microsoft.Office.Core

Partial Public Class FarbSwitch
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' All setup lives in Initialisierung, so the reset button can repeat exactly the same start
    ''' sequence.
    ''' </summary>
    Private Sub FarbSwitch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Initialisierung()
    End Sub
    ''' <summary>
    ''' Returns the form to its start state: no swatch marked, auswahl 0, whole-presentation scope,
    ''' and every swatch and preview reloaded from the current theme. The previews are overwritten
    ''' with the original colors, so any reassignment shown from earlier combo changes disappears
    ''' from them. The farbeN_neu fields and the combo selections are not touched here. Needs
    ''' PPT.ActivePresentation to be available, because every color and the label are read from it.
    ''' </summary>
    Sub Initialisierung()
        Auswahl_zurueck()

        ' Whole-presentation scope is the default after every initialisation, including each
        ' reset.
        radio_ganzePraese.Checked = True
        ' Foie-Master-Zusatz: Anfangs immer die normale Funktion setzen
        nur_diese_Foie = False

        ' Only Designs(1) is read, so with several designs the label names the first one. With
        ' three designs it would read "Master: <name> (1 von 3)". The colors below come from
        ' ActivePresentation.SlideMaster, not from a chosen design.
        lbl_Mastername.Text = "Master: " & PPT.ActivePresentation.Designs(1).Name & " (" & PPT.ActivePresentation.Designs(1).Index & " von " & PPT.ActivePresentation.Designs.Count & ")"

        ' Office returns theme colors as OLE color values with red in the low byte, so
        ' ColorTranslator.FromOle is needed to get the right System.Drawing.Color. Swatches 1 to
        ' 10 follow the order Light1, Dark1, Light2, Dark2, Accent1 to Accent6. The combo handlers
        ' depend on this order when they copy pres_Color1 to pres_Color10 by label.
        pres_Color1.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeLight1).RGB)
        pres_Color2.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeDark1).RGB)
        pres_Color3.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeLight2).RGB)
        pres_Color4.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeDark2).RGB)
        pres_Color5.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent1).RGB)
        pres_Color6.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent2).RGB)
        pres_Color7.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent3).RGB)
        pres_Color8.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent4).RGB)
        pres_Color9.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent5).RGB)
        pres_Color10.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent6).RGB)

        ' Swatches 11 to 20 receive the same ten theme colors in the same order. Right after
        ' initialisation, pres_Color(n+10) matches pres_Color(n).
        pres_Color11.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeLight1).RGB)
        pres_Color12.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeDark1).RGB)
        pres_Color13.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeLight2).RGB)
        pres_Color14.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeDark2).RGB)
        pres_Color15.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent1).RGB)
        pres_Color16.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent2).RGB)
        pres_Color17.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent3).RGB)
        pres_Color18.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent4).RGB)
        pres_Color19.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent5).RGB)
        pres_Color20.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent6).RGB)

        ' The previews start as an unchanged copy of the theme, which is the identity mapping.
        ' Combo changes later overwrite single previews.
        pres_Color1_neu.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeLight1).RGB)
        pres_Color2_neu.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeDark1).RGB)
        pres_Color3_neu.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeLight2).RGB)
        pres_Color4_neu.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeDark2).RGB)
        pres_Color5_neu.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent1).RGB)
        pres_Color6_neu.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent2).RGB)
        pres_Color7_neu.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent3).RGB)
        pres_Color8_neu.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent4).RGB)
        pres_Color9_neu.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent5).RGB)
        pres_Color10_neu.BackColor = System.Drawing.ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent6).RGB)
    End Sub
    ''' <summary>
    ''' Every swatch click handler follows the same order. auswahl_hin clears all markers first, so
    ''' at most one PictureBox is red. Then auswahl receives the swatch number, and only then is the
    ''' matching marker painted. auswahl runs from 1 to 10, and 0 means nothing is selected.
    ''' </summary>
    Private Sub pres_Color1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_Color1.Click ' wenn im Array 0 steht -> ist Color1 Hell 1
        auswahl_hin()
        auswahl = 1
        PictureBox1.BackColor = Color.Red
    End Sub
    Private Sub pres_Color2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_Color2.Click ' wenn im Array 1 steht -> ist Color2 Dunkel 1
        auswahl_hin()
        auswahl = 2
        PictureBox2.BackColor = Color.Red
    End Sub
    Private Sub pres_Color3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_Color3.Click ' wenn im Array 2 steht -> ist Color3 Hell 2
        auswahl_hin()
        auswahl = 3
        PictureBox3.BackColor = Color.Red
    End Sub
    Private Sub pres_Color4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_Color4.Click ' wenn im Array 3 steht -> ist Color4 Dunkel 2
        auswahl_hin()
        auswahl = 4
        PictureBox4.BackColor = Color.Red
    End Sub
    Private Sub pres_Color5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_Color5.Click ' wenn im Array 4 steht -> ist Color5 Akzent 1
        auswahl_hin()
        auswahl = 5
        PictureBox5.BackColor = Color.Red
    End Sub
    Private Sub pres_Color6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_Color6.Click ' wenn im Array 5 steht -> ist Color6 Akzent 2
        auswahl_hin()
        auswahl = 6
        PictureBox6.BackColor = Color.Red
    End Sub
    Private Sub pres_Color7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_Color7.Click ' wenn im Array 6 steht -> ist Color7 Akzent 3
        auswahl_hin()
        auswahl = 7
        PictureBox7.BackColor = Color.Red
    End Sub
    Private Sub pres_Color8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_Color8.Click ' wenn im Array 7 steht -> ist Color8 Akzent 4
        auswahl_hin()
        auswahl = 8
        PictureBox8.BackColor = Color.Red
    End Sub
    Private Sub pres_Color9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_Color9.Click ' wenn im Array 8 steht -> ist Color9 Akzent 5
        auswahl_hin()
        auswahl = 9
        PictureBox9.BackColor = Color.Red
    End Sub
    Private Sub pres_Color10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_Color10.Click ' wenn im Array 9 steht -> ist Color10 Akzent 6
        auswahl_hin()
        auswahl = 10
        ' PictureBox10 is the marker paired with pres_Color10, as each PictureBoxN pairs with
        ' pres_ColorN.
        PictureBox10.BackColor = Color.Red
    End Sub
    ''' <summary>
    ''' Unlike Auswahl_zurueck, this leaves auswahl unchanged, because the calling click handler
    ''' assigns the new number right afterwards. Called on its own, it would leave auswahl naming a
    ''' swatch that no longer shows a marker.
    ''' </summary>
    Public Sub auswahl_hin()
        'setzt alle Markierungen zurück, bevor die ausgewählte Farbe rot markiert wird
        PictureBox1.BackColor = Color.Transparent
        PictureBox2.BackColor = Color.Transparent
        PictureBox3.BackColor = Color.Transparent
        PictureBox4.BackColor = Color.Transparent
        PictureBox5.BackColor = Color.Transparent
        PictureBox6.BackColor = Color.Transparent
        PictureBox7.BackColor = Color.Transparent
        PictureBox8.BackColor = Color.Transparent
        PictureBox9.BackColor = Color.Transparent
        PictureBox10.BackColor = Color.Transparent
    End Sub
    ''' <summary>
    ''' Runs during initialisation and at the end of every combo change, so any reassignment cancels
    ''' a pending swatch selection.
    ''' </summary>
    Public Sub Auswahl_zurueck()
        'alle Markierungen transparent setzen und auswahl = 0 setzen
        PictureBox1.BackColor = Color.Transparent
        PictureBox2.BackColor = Color.Transparent
        PictureBox3.BackColor = Color.Transparent
        PictureBox4.BackColor = Color.Transparent
        PictureBox5.BackColor = Color.Transparent
        PictureBox6.BackColor = Color.Transparent
        PictureBox7.BackColor = Color.Transparent
        PictureBox8.BackColor = Color.Transparent
        PictureBox9.BackColor = Color.Transparent
        PictureBox10.BackColor = Color.Transparent
        auswahl = 0
    End Sub

    ''' <summary>
    ''' Restores combo box N to index N-1. Setting SelectedIndex raises SelectedIndexChanged only
    ''' when the index actually changes, so the combo handlers run only for boxes that were altered.
    ''' Initialisierung then reloads every swatch and preview from the theme, overriding whatever
    ''' those handlers painted, and resets selection and scope.
    ''' </summary>
    Private Sub btn_reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_reset.Click

        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 1
        ComboBox3.SelectedIndex = 2
        ComboBox4.SelectedIndex = 3
        ComboBox5.SelectedIndex = 4
        ComboBox6.SelectedIndex = 5
        ComboBox7.SelectedIndex = 6
        ComboBox8.SelectedIndex = 7
        ComboBox9.SelectedIndex = 8
        ComboBox10.SelectedIndex = 9
        ' Foie-Master-Zusatz
        Initialisierung()
    End Sub

    ''' <summary>
    ''' The ten If checks are independent rather than ElseIf, but the labels are all different, so
    ''' at most one matches. If FarbArrayFunction returns a string that matches none of them, the
    ''' preview keeps its previous color while farbe1_neu still holds the new string.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        'hier werden die Farben geändert
        farbe1_neu = FarbArrayFunction(ComboBox1.SelectedIndex)

        ' Labels map to swatches in theme order. Hell 1 maps to pres_Color1, Dunkel 1 to
        ' pres_Color2, Hell 2 to pres_Color3, Dunkel 2 to pres_Color4, and Akzent k to
        ' pres_Color(4+k). For example, Akzent 3 copies pres_Color7, which holds Accent3.
        If farbe1_neu = "Text / Hintergrund - Hell 1" Then pres_Color1_neu.BackColor = pres_Color1.BackColor
        If farbe1_neu = "Text / Hintergrund - Dunkel 1" Then pres_Color1_neu.BackColor = pres_Color2.BackColor
        If farbe1_neu = "Text / Hintergrund - Hell 2" Then pres_Color1_neu.BackColor = pres_Color3.BackColor
        If farbe1_neu = "Text / Hintergrund - Dunkel 2" Then pres_Color1_neu.BackColor = pres_Color4.BackColor
        If farbe1_neu = "Akzent 1" Then pres_Color1_neu.BackColor = pres_Color5.BackColor
        If farbe1_neu = "Akzent 2" Then pres_Color1_neu.BackColor = pres_Color6.BackColor
        If farbe1_neu = "Akzent 3" Then pres_Color1_neu.BackColor = pres_Color7.BackColor
        If farbe1_neu = "Akzent 4" Then pres_Color1_neu.BackColor = pres_Color8.BackColor
        If farbe1_neu = "Akzent 5" Then pres_Color1_neu.BackColor = pres_Color9.BackColor
        If farbe1_neu = "Akzent 6" Then pres_Color1_neu.BackColor = pres_Color10.BackColor
        ' Clears the swatch selection after the preview changes. This also runs for each change
        ' raised by btn_reset, before Initialisierung repaints everything.
        Auswahl_zurueck()

    End Sub

    ''' <summary>
    ''' Same lookup for slot 2, writing farbe2_neu and pres_Color2_neu. Choosing "Text / Hintergrund
    ''' - Dunkel 2" copies pres_Color4, the Dark2 theme color, into the preview.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        'hier werden die Farben geändert
        farbe2_neu = FarbArrayFunction(ComboBox2.SelectedIndex)

        If farbe2_neu = "Text / Hintergrund - Hell 1" Then pres_Color2_neu.BackColor = pres_Color1.BackColor
        If farbe2_neu = "Text / Hintergrund - Dunkel 1" Then pres_Color2_neu.BackColor = pres_Color2.BackColor
        If farbe2_neu = "Text / Hintergrund - Hell 2" Then pres_Color2_neu.BackColor = pres_Color3.BackColor
        If farbe2_neu = "Text / Hintergrund - Dunkel 2" Then pres_Color2_neu.BackColor = pres_Color4.BackColor
        If farbe2_neu = "Akzent 1" Then pres_Color2_neu.BackColor = pres_Color5.BackColor
        If farbe2_neu = "Akzent 2" Then pres_Color2_neu.BackColor = pres_Color6.BackColor
        If farbe2_neu = "Akzent 3" Then pres_Color2_neu.BackColor = pres_Color7.BackColor
        If farbe2_neu = "Akzent 4" Then pres_Color2_neu.BackColor = pres_Color8.BackColor
        If farbe2_neu = "Akzent 5" Then pres_Color2_neu.BackColor = pres_Color9.BackColor
        If farbe2_neu = "Akzent 6" Then pres_Color2_neu.BackColor = pres_Color10.BackColor
        Auswahl_zurueck()
    End Sub

    ''' <summary>
    ''' Slot 3 version. If farbe3_neu is "Akzent 2", pres_Color3_neu takes pres_Color6, the Accent2
    ''' color, in place of the Light2 color it showed after initialisation.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        'hier werden die Farben geändert
        farbe3_neu = FarbArrayFunction(ComboBox3.SelectedIndex)

        If farbe3_neu = "Text / Hintergrund - Hell 1" Then pres_Color3_neu.BackColor = pres_Color1.BackColor
        If farbe3_neu = "Text / Hintergrund - Dunkel 1" Then pres_Color3_neu.BackColor = pres_Color2.BackColor
        If farbe3_neu = "Text / Hintergrund - Hell 2" Then pres_Color3_neu.BackColor = pres_Color3.BackColor
        If farbe3_neu = "Text / Hintergrund - Dunkel 2" Then pres_Color3_neu.BackColor = pres_Color4.BackColor
        If farbe3_neu = "Akzent 1" Then pres_Color3_neu.BackColor = pres_Color5.BackColor
        If farbe3_neu = "Akzent 2" Then pres_Color3_neu.BackColor = pres_Color6.BackColor
        If farbe3_neu = "Akzent 3" Then pres_Color3_neu.BackColor = pres_Color7.BackColor
        If farbe3_neu = "Akzent 4" Then pres_Color3_neu.BackColor = pres_Color8.BackColor
        If farbe3_neu = "Akzent 5" Then pres_Color3_neu.BackColor = pres_Color9.BackColor
        If farbe3_neu = "Akzent 6" Then pres_Color3_neu.BackColor = pres_Color10.BackColor
        Auswahl_zurueck()

    End Sub

    ''' <summary>
    ''' Slot 4 version. Only farbe4_neu and the preview change here; this handler writes nothing
    ''' back to the presentation's theme.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        'hier werden die Farben geändert
        farbe4_neu = FarbArrayFunction(ComboBox4.SelectedIndex)

        If farbe4_neu = "Text / Hintergrund - Hell 1" Then pres_Color4_neu.BackColor = pres_Color1.BackColor
        If farbe4_neu = "Text / Hintergrund - Dunkel 1" Then pres_Color4_neu.BackColor = pres_Color2.BackColor
        If farbe4_neu = "Text / Hintergrund - Hell 2" Then pres_Color4_neu.BackColor = pres_Color3.BackColor
        If farbe4_neu = "Text / Hintergrund - Dunkel 2" Then pres_Color4_neu.BackColor = pres_Color4.BackColor
        If farbe4_neu = "Akzent 1" Then pres_Color4_neu.BackColor = pres_Color5.BackColor
        If farbe4_neu = "Akzent 2" Then pres_Color4_neu.BackColor = pres_Color6.BackColor
        If farbe4_neu = "Akzent 3" Then pres_Color4_neu.BackColor = pres_Color7.BackColor
        If farbe4_neu = "Akzent 4" Then pres_Color4_neu.BackColor = pres_Color8.BackColor
        If farbe4_neu = "Akzent 5" Then pres_Color4_neu.BackColor = pres_Color9.BackColor
        If farbe4_neu = "Akzent 6" Then pres_Color4_neu.BackColor = pres_Color10.BackColor
        ' Runs after the preview update, so the cleared selection follows the new mapping.
        Auswahl_zurueck()

    End Sub

End Class
