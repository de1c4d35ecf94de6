' Event handlers for a recoloring dialog over the active PowerPoint presentation. Changing combo
' boxes 5 to 10 turns the list position into a color-slot name through FarbArrayFunction, stores
' it in farbeN_neu and copies the matching swatch color from pres_Color1..pres_Color10 into the
' preview box pres_ColorN_neu. Clicking swatches pres_Color11..pres_Color20 sets the index of the
' combo box that auswahl points to, which runs those same handlers. The two radio buttons fill
' nur_diese_Foie, which btn_OK_Click reads to recolor either the currently selected slide range or
' every slide, one after the other. Folie_umfaerben and the routines it calls work through
' PPT.ActiveWindow.Selection, so a slide, and then a shape, must be selected before each step
' runs.
Imports Microsoft.Office.Core

Partial Public Class FarbSwitch
    Inherits System.Windows.Forms.Form

    '-- Variablen mit Kontextgültigkeit für alle Sub's --

    '************************************************************************************
    ' ComboBox für SolidFillFarbe5 wurde verändert
    '************************************************************************************
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        ' The position in the list decides the slot name. For example, index 6 gives "Akzent 3",
        ' and the checks below then copy pres_Color7's color into the preview. The index must lie
        ' in 0 to 10, because FarbArrayFunction indexes its array directly.
        farbe5_neu = FarbArrayFunction(ComboBox5.SelectedIndex)

        ' The ten checks are exclusive, so at most one assignment runs. A name at array position k
        ' copies from pres_Color(k+1). If the index was 10, the name is Nothing, no check matches,
        ' and the preview keeps its previous color.
        If farbe5_neu = "Text / Hintergrund - Hell 1" Then pres_Color5_neu.BackColor = pres_Color1.BackColor
        If farbe5_neu = "Text / Hintergrund - Dunkel 1" Then pres_Color5_neu.BackColor = pres_Color2.BackColor
        If farbe5_neu = "Text / Hintergrund - Hell 2" Then pres_Color5_neu.BackColor = pres_Color3.BackColor
        If farbe5_neu = "Text / Hintergrund - Dunkel 2" Then pres_Color5_neu.BackColor = pres_Color4.BackColor
        If farbe5_neu = "Akzent 1" Then pres_Color5_neu.BackColor = pres_Color5.BackColor
        If farbe5_neu = "Akzent 2" Then pres_Color5_neu.BackColor = pres_Color6.BackColor
        If farbe5_neu = "Akzent 3" Then pres_Color5_neu.BackColor = pres_Color7.BackColor
        If farbe5_neu = "Akzent 4" Then pres_Color5_neu.BackColor = pres_Color8.BackColor
        If farbe5_neu = "Akzent 5" Then pres_Color5_neu.BackColor = pres_Color9.BackColor
        If farbe5_neu = "Akzent 6" Then pres_Color5_neu.BackColor = pres_Color10.BackColor
        ' Runs after the preview update whether or not one of the checks matched.
        Auswahl_zurueck()
    End Sub

    '************************************************************************************
    ' ComboBox für SolidFillFarbe6 wurde verändert
    '************************************************************************************
    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        ' Same pattern as ComboBox5, but it writes farbe6_neu and pres_Color6_neu. For example,
        ' index 0 gives "Text / Hintergrund - Hell 1" and so pres_Color1's color.
        farbe6_neu = FarbArrayFunction(ComboBox6.SelectedIndex)

        ' Every check compares the full name, so the text here must match FarbArrayFunction's
        ' entries character for character, or that choice leaves the preview unchanged.
        If farbe6_neu = "Text / Hintergrund - Hell 1" Then pres_Color6_neu.BackColor = pres_Color1.BackColor
        If farbe6_neu = "Text / Hintergrund - Dunkel 1" Then pres_Color6_neu.BackColor = pres_Color2.BackColor
        If farbe6_neu = "Text / Hintergrund - Hell 2" Then pres_Color6_neu.BackColor = pres_Color3.BackColor
        If farbe6_neu = "Text / Hintergrund - Dunkel 2" Then pres_Color6_neu.BackColor = pres_Color4.BackColor
        If farbe6_neu = "Akzent 1" Then pres_Color6_neu.BackColor = pres_Color5.BackColor
        If farbe6_neu = "Akzent 2" Then pres_Color6_neu.BackColor = pres_Color6.BackColor
        If farbe6_neu = "Akzent 3" Then pres_Color6_neu.BackColor = pres_Color7.BackColor
        If farbe6_neu = "Akzent 4" Then pres_Color6_neu.BackColor = pres_Color8.BackColor
        If farbe6_neu = "Akzent 5" Then pres_Color6_neu.BackColor = pres_Color9.BackColor
        If farbe6_neu = "Akzent 6" Then pres_Color6_neu.BackColor = pres_Color10.BackColor
        Auswahl_zurueck()
    End Sub

    '************************************************************************************
    ' ComboBox für SolidFillFarbe7 wurde verändert
    '************************************************************************************
    Private Sub ComboBox7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox7.SelectedIndexChanged
        ' Fills farbe7_neu. For example, index 9 gives "Akzent 6", and pres_Color7_neu takes
        ' pres_Color10's color.
        farbe7_neu = FarbArrayFunction(ComboBox7.SelectedIndex)

        ' Order does not matter, because exactly one name matches any index from 0 to 9.
        If farbe7_neu = "Text / Hintergrund - Hell 1" Then pres_Color7_neu.BackColor = pres_Color1.BackColor
        If farbe7_neu = "Text / Hintergrund - Dunkel 1" Then pres_Color7_neu.BackColor = pres_Color2.BackColor
        If farbe7_neu = "Text / Hintergrund - Hell 2" Then pres_Color7_neu.BackColor = pres_Color3.BackColor
        If farbe7_neu = "Text / Hintergrund - Dunkel 2" Then pres_Color7_neu.BackColor = pres_Color4.BackColor
        If farbe7_neu = "Akzent 1" Then pres_Color7_neu.BackColor = pres_Color5.BackColor
        If farbe7_neu = "Akzent 2" Then pres_Color7_neu.BackColor = pres_Color6.BackColor
        If farbe7_neu = "Akzent 3" Then pres_Color7_neu.BackColor = pres_Color7.BackColor
        If farbe7_neu = "Akzent 4" Then pres_Color7_neu.BackColor = pres_Color8.BackColor
        If farbe7_neu = "Akzent 5" Then pres_Color7_neu.BackColor = pres_Color9.BackColor
        If farbe7_neu = "Akzent 6" Then pres_Color7_neu.BackColor = pres_Color10.BackColor

        Auswahl_zurueck()
    End Sub

    '************************************************************************************
    ' ComboBox für SolidFillFarbe8 wurde verändert
    '************************************************************************************
    Private Sub ComboBox8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox8.SelectedIndexChanged
        ' Fills farbe8_neu and its preview pres_Color8_neu. For example, index 3 gives "Text /
        ' Hintergrund - Dunkel 2", which copies pres_Color4.
        farbe8_neu = FarbArrayFunction(ComboBox8.SelectedIndex)

        If farbe8_neu = "Text / Hintergrund - Hell 1" Then pres_Color8_neu.BackColor = pres_Color1.BackColor
        If farbe8_neu = "Text / Hintergrund - Dunkel 1" Then pres_Color8_neu.BackColor = pres_Color2.BackColor
        If farbe8_neu = "Text / Hintergrund - Hell 2" Then pres_Color8_neu.BackColor = pres_Color3.BackColor
        If farbe8_neu = "Text / Hintergrund - Dunkel 2" Then pres_Color8_neu.BackColor = pres_Color4.BackColor
        If farbe8_neu = "Akzent 1" Then pres_Color8_neu.BackColor = pres_Color5.BackColor
        If farbe8_neu = "Akzent 2" Then pres_Color8_neu.BackColor = pres_Color6.BackColor
        If farbe8_neu = "Akzent 3" Then pres_Color8_neu.BackColor = pres_Color7.BackColor
        If farbe8_neu = "Akzent 4" Then pres_Color8_neu.BackColor = pres_Color8.BackColor
        If farbe8_neu = "Akzent 5" Then pres_Color8_neu.BackColor = pres_Color9.BackColor
        If farbe8_neu = "Akzent 6" Then pres_Color8_neu.BackColor = pres_Color10.BackColor
        Auswahl_zurueck()
    End Sub

    '************************************************************************************
    ' ComboBox für SolidFillFarbe9 wurde verändert
    '************************************************************************************
    Private Sub ComboBox9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox9.SelectedIndexChanged
        ' Fills farbe9_neu. For example, index 8 gives "Akzent 5", which copies pres_Color9 into
        ' pres_Color9_neu.
        farbe9_neu = FarbArrayFunction(ComboBox9.SelectedIndex)

        If farbe9_neu = "Text / Hintergrund - Hell 1" Then pres_Color9_neu.BackColor = pres_Color1.BackColor
        If farbe9_neu = "Text / Hintergrund - Dunkel 1" Then pres_Color9_neu.BackColor = pres_Color2.BackColor
        If farbe9_neu = "Text / Hintergrund - Hell 2" Then pres_Color9_neu.BackColor = pres_Color3.BackColor
        If farbe9_neu = "Text / Hintergrund - Dunkel 2" Then pres_Color9_neu.BackColor = pres_Color4.BackColor
        If farbe9_neu = "Akzent 1" Then pres_Color9_neu.BackColor = pres_Color5.BackColor
        If farbe9_neu = "Akzent 2" Then pres_Color9_neu.BackColor = pres_Color6.BackColor
        If farbe9_neu = "Akzent 3" Then pres_Color9_neu.BackColor = pres_Color7.BackColor
        If farbe9_neu = "Akzent 4" Then pres_Color9_neu.BackColor = pres_Color8.BackColor
        If farbe9_neu = "Akzent 5" Then pres_Color9_neu.BackColor = pres_Color9.BackColor
        If farbe9_neu = "Akzent 6" Then pres_Color9_neu.BackColor = pres_Color10.BackColor

        Auswahl_zurueck()
    End Sub

    '************************************************************************************
    ' ComboBox für SolidFillFarbe10 wurde verändert
    '************************************************************************************
    Private Sub ComboBox10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox10.SelectedIndexChanged
        ' Fills farbe10_neu and pres_Color10_neu. For example, index 2 gives "Text / Hintergrund -
        ' Hell 2", which copies pres_Color3.
        farbe10_neu = FarbArrayFunction(ComboBox10.SelectedIndex)

        If farbe10_neu = "Text / Hintergrund - Hell 1" Then pres_Color10_neu.BackColor = pres_Color1.BackColor
        If farbe10_neu = "Text / Hintergrund - Dunkel 1" Then pres_Color10_neu.BackColor = pres_Color2.BackColor
        If farbe10_neu = "Text / Hintergrund - Hell 2" Then pres_Color10_neu.BackColor = pres_Color3.BackColor
        If farbe10_neu = "Text / Hintergrund - Dunkel 2" Then pres_Color10_neu.BackColor = pres_Color4.BackColor
        If farbe10_neu = "Akzent 1" Then pres_Color10_neu.BackColor = pres_Color5.BackColor
        If farbe10_neu = "Akzent 2" Then pres_Color10_neu.BackColor = pres_Color6.BackColor
        If farbe10_neu = "Akzent 3" Then pres_Color10_neu.BackColor = pres_Color7.BackColor
        If farbe10_neu = "Akzent 4" Then pres_Color10_neu.BackColor = pres_Color8.BackColor
        If farbe10_neu = "Akzent 5" Then pres_Color10_neu.BackColor = pres_Color9.BackColor
        If farbe10_neu = "Akzent 6" Then pres_Color10_neu.BackColor = pres_Color10.BackColor
        ' Same closing call as the other combo handlers, so every selection path ends the same
        ' way.
        Auswahl_zurueck()
    End Sub

    '************************************************************************************
    ' Funktion zur Übersetzung der ComboBox-Wahl in die Farbdefinitionen
    '************************************************************************************
    Function FarbArrayFunction(ByVal wert As Integer)
        ' The array is rebuilt on every call. Its order fixes the mapping that every combo handler
        ' relies on: positions 0 to 3 are the text/background slots, 4 to 9 are the accents, and
        ' position 10 holds Nothing. The function declares no return type, so it returns Object.
        Dim FarbArray() As String = New String() {"Text / Hintergrund - Hell 1", "Text / Hintergrund - Dunkel 1", _
                                                  "Text / Hintergrund - Hell 2", "Text / Hintergrund - Dunkel 2", _
                                                  "Akzent 1", "Akzent 2", "Akzent 3", "Akzent 4", "Akzent 5", "Akzent 6", Nothing}

        ' Any index outside 0 to 10 raises IndexOutOfRangeException. That includes -1, which a
        ' ComboBox reports when nothing is selected.
        Return FarbArray(wert)
    End Function

    '***********************************************************************************
    ' Klick auf ein Farbfeld setzt die Auswahl der aktiven ComboBox
    '***********************************************************************************
    Private Sub pres_Color11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_Color11.Click
        ' auswahl names the combo box that a swatch click targets. Values outside 1 to 10 change
        ' nothing. Setting SelectedIndex raises SelectedIndexChanged only when the value actually
        ' changes, so clicking the swatch already chosen skips the combo handler. For example,
        ' pres_Color11 gives index 0, which gives "Text / Hintergrund - Hell 1".
        If auswahl = 1 Then ComboBox1.SelectedIndex = 0
        If auswahl = 2 Then ComboBox2.SelectedIndex = 0
        If auswahl = 3 Then ComboBox3.SelectedIndex = 0
        If auswahl = 4 Then ComboBox4.SelectedIndex = 0
        If auswahl = 5 Then ComboBox5.SelectedIndex = 0
        If auswahl = 6 Then ComboBox6.SelectedIndex = 0
        If auswahl = 7 Then ComboBox7.SelectedIndex = 0
        If auswahl = 8 Then ComboBox8.SelectedIndex = 0
        If auswahl = 9 Then ComboBox9.SelectedIndex = 0
        If auswahl = 10 Then ComboBox10.SelectedIndex = 0
        ' Runs even when no combo box was changed.
        Auswahl_zurueck()
    End Sub

    ''' <summary>
    ''' pres_Color12 selects index 1, so a combo handler shown here copies pres_Color2's color into
    ''' its preview.
    ''' </summary>
    Private Sub pres_Color12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_Color12.Click
        If auswahl = 1 Then ComboBox1.SelectedIndex = 1
        If auswahl = 2 Then ComboBox2.SelectedIndex = 1
        If auswahl = 3 Then ComboBox3.SelectedIndex = 1
        If auswahl = 4 Then ComboBox4.SelectedIndex = 1
        If auswahl = 5 Then ComboBox5.SelectedIndex = 1
        If auswahl = 6 Then ComboBox6.SelectedIndex = 1
        If auswahl = 7 Then ComboBox7.SelectedIndex = 1
        If auswahl = 8 Then ComboBox8.SelectedIndex = 1
        If auswahl = 9 Then ComboBox9.SelectedIndex = 1
        If auswahl = 10 Then ComboBox10.SelectedIndex = 1
        Auswahl_zurueck()
    End Sub

    ''' <summary>
    ''' pres_Color13 selects index 2, which is "Text / Hintergrund - Hell 2" and copies from
    ''' pres_Color3.
    ''' </summary>
    Private Sub pres_Color13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_Color13.Click
        If auswahl = 1 Then ComboBox1.SelectedIndex = 2
        If auswahl = 2 Then ComboBox2.SelectedIndex = 2
        If auswahl = 3 Then ComboBox3.SelectedIndex = 2
        If auswahl = 4 Then ComboBox4.SelectedIndex = 2
        If auswahl = 5 Then ComboBox5.SelectedIndex = 2
        If auswahl = 6 Then ComboBox6.SelectedIndex = 2
        If auswahl = 7 Then ComboBox7.SelectedIndex = 2
        If auswahl = 8 Then ComboBox8.SelectedIndex = 2
        If auswahl = 9 Then ComboBox9.SelectedIndex = 2
        If auswahl = 10 Then ComboBox10.SelectedIndex = 2
        Auswahl_zurueck()
    End Sub

    ''' <summary>
    ''' pres_Color14 selects index 3, which is "Text / Hintergrund - Dunkel 2" and copies from
    ''' pres_Color4.
    ''' </summary>
    Private Sub pres_Color14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_Color14.Click
        If auswahl = 1 Then ComboBox1.SelectedIndex = 3
        If auswahl = 2 Then ComboBox2.SelectedIndex = 3
        If auswahl = 3 Then ComboBox3.SelectedIndex = 3
        If auswahl = 4 Then ComboBox4.SelectedIndex = 3
        If auswahl = 5 Then ComboBox5.SelectedIndex = 3
        If auswahl = 6 Then ComboBox6.SelectedIndex = 3
        If auswahl = 7 Then ComboBox7.SelectedIndex = 3
        If auswahl = 8 Then ComboBox8.SelectedIndex = 3
        If auswahl = 9 Then ComboBox9.SelectedIndex = 3
        If auswahl = 10 Then ComboBox10.SelectedIndex = 3
        Auswahl_zurueck()
    End Sub

    ''' <summary>
    ''' pres_Color15 selects index 4, which is "Akzent 1". For example, with auswahl = 5,
    ''' ComboBox5_SelectedIndexChanged sets pres_Color5_neu to pres_Color5's color.
    ''' </summary>
    Private Sub pres_Color15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_Color15.Click
        If auswahl = 1 Then ComboBox1.SelectedIndex = 4
        If auswahl = 2 Then ComboBox2.SelectedIndex = 4
        If auswahl = 3 Then ComboBox3.SelectedIndex = 4
        If auswahl = 4 Then ComboBox4.SelectedIndex = 4
        If auswahl = 5 Then ComboBox5.SelectedIndex = 4
        If auswahl = 6 Then ComboBox6.SelectedIndex = 4
        If auswahl = 7 Then ComboBox7.SelectedIndex = 4
        If auswahl = 8 Then ComboBox8.SelectedIndex = 4
        If auswahl = 9 Then ComboBox9.SelectedIndex = 4
        If auswahl = 10 Then ComboBox10.SelectedIndex = 4
        Auswahl_zurueck()
    End Sub

    ''' <summary>
    ''' pres_Color16 selects index 5, which is "Akzent 2" and copies from pres_Color6.
    ''' </summary>
    Private Sub pres_Color16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_Color16.Click
        If auswahl = 1 Then ComboBox1.SelectedIndex = 5
        If auswahl = 2 Then ComboBox2.SelectedIndex = 5
        If auswahl = 3 Then ComboBox3.SelectedIndex = 5
        If auswahl = 4 Then ComboBox4.SelectedIndex = 5
        If auswahl = 5 Then ComboBox5.SelectedIndex = 5
        If auswahl = 6 Then ComboBox6.SelectedIndex = 5
        If auswahl = 7 Then ComboBox7.SelectedIndex = 5
        If auswahl = 8 Then ComboBox8.SelectedIndex = 5
        If auswahl = 9 Then ComboBox9.SelectedIndex = 5
        If auswahl = 10 Then ComboBox10.SelectedIndex = 5
        Auswahl_zurueck()
    End Sub

    ''' <summary>
    ''' pres_Color17 selects index 6, which is "Akzent 3" and copies from pres_Color7.
    ''' </summary>
    Private Sub pres_Color17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_Color17.Click
        If auswahl = 1 Then ComboBox1.SelectedIndex = 6
        If auswahl = 2 Then ComboBox2.SelectedIndex = 6
        If auswahl = 3 Then ComboBox3.SelectedIndex = 6
        If auswahl = 4 Then ComboBox4.SelectedIndex = 6
        If auswahl = 5 Then ComboBox5.SelectedIndex = 6
        If auswahl = 6 Then ComboBox6.SelectedIndex = 6
        If auswahl = 7 Then ComboBox7.SelectedIndex = 6
        If auswahl = 8 Then ComboBox8.SelectedIndex = 6
        If auswahl = 9 Then ComboBox9.SelectedIndex = 6
        If auswahl = 10 Then ComboBox10.SelectedIndex = 6
        Auswahl_zurueck()
    End Sub

    ''' <summary>
    ''' pres_Color18 selects index 7, which is "Akzent 4" and copies from pres_Color8.
    ''' </summary>
    Private Sub pres_Color18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_Color18.Click
        If auswahl = 1 Then ComboBox1.SelectedIndex = 7
        If auswahl = 2 Then ComboBox2.SelectedIndex = 7
        If auswahl = 3 Then ComboBox3.SelectedIndex = 7
        If auswahl = 4 Then ComboBox4.SelectedIndex = 7
        If auswahl = 5 Then ComboBox5.SelectedIndex = 7
        If auswahl = 6 Then ComboBox6.SelectedIndex = 7
        If auswahl = 7 Then ComboBox7.SelectedIndex = 7
        If auswahl = 8 Then ComboBox8.SelectedIndex = 7
        If auswahl = 9 Then ComboBox9.SelectedIndex = 7
        If auswahl = 10 Then ComboBox10.SelectedIndex = 7
        Auswahl_zurueck()
    End Sub

    ''' <summary>
    ''' pres_Color19 selects index 8, which is "Akzent 5" and copies from pres_Color9.
    ''' </summary>
    Private Sub pres_Color19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_Color19.Click
        If auswahl = 1 Then ComboBox1.SelectedIndex = 8
        If auswahl = 2 Then ComboBox2.SelectedIndex = 8
        If auswahl = 3 Then ComboBox3.SelectedIndex = 8
        If auswahl = 4 Then ComboBox4.SelectedIndex = 8
        If auswahl = 5 Then ComboBox5.SelectedIndex = 8
        If auswahl = 6 Then ComboBox6.SelectedIndex = 8
        If auswahl = 7 Then ComboBox7.SelectedIndex = 8
        If auswahl = 8 Then ComboBox8.SelectedIndex = 8
        If auswahl = 9 Then ComboBox9.SelectedIndex = 8
        If auswahl = 10 Then ComboBox10.SelectedIndex = 8
        Auswahl_zurueck()
    End Sub

    ''' <summary>
    ''' pres_Color20 selects index 9, the last real entry, "Akzent 6", which copies from
    ''' pres_Color10. No swatch selects index 10.
    ''' </summary>
    Private Sub pres_Color20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pres_Color20.Click
        If auswahl = 1 Then ComboBox1.SelectedIndex = 9
        If auswahl = 2 Then ComboBox2.SelectedIndex = 9
        If auswahl = 3 Then ComboBox3.SelectedIndex = 9
        If auswahl = 4 Then ComboBox4.SelectedIndex = 9
        If auswahl = 5 Then ComboBox5.SelectedIndex = 9
        If auswahl = 6 Then ComboBox6.SelectedIndex = 9
        If auswahl = 7 Then ComboBox7.SelectedIndex = 9
        If auswahl = 8 Then ComboBox8.SelectedIndex = 9
        If auswahl = 9 Then ComboBox9.SelectedIndex = 9
        If auswahl = 10 Then ComboBox10.SelectedIndex = 9
        Auswahl_zurueck()
    End Sub

    '***********************************************************************************
    '# Die beiden Optionen legen fest, ob nur die aktuelle Folie bearbeitet wird
    '***********************************************************************************
    Private Sub radio_ganzePraese_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radio_ganzePraese.CheckedChanged
        ' Each radio handler works out the flag from its own button, so whichever handler fires
        ' last decides the value. When the two buttons exclude each other, both give the same
        ' result: whole presentation means False, this slide means True.
        nur_diese_Foie = Not radio_ganzePraese.Checked
        Auswahl_zurueck()
    End Sub

    Private Sub radio_dieseFolie_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radio_dieseFolie.CheckedChanged
        ' Checking this button sets True. Unchecking it sets False.
        nur_diese_Foie = radio_dieseFolie.Checked
        Auswahl_zurueck()
    End Sub

    '**********************************************************************************
    ' Starten der Farbänderungen
    '***********************************************************************************
    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click
        ' Umsetzung der Farbwahl in Variable auf der Startseiter für den dialog
        FarbwahlSortierung()

        'Multiselect per Shift oder Strg geht bei großem Selektionsumfang extrem in die Knie
        'den Bezug zur aktuellen Slide verliert man, wenn die Selektion die erste Slide enthält
        'daher:
        ' Abarbeitung der Currentselection und Multiselection

        If nur_diese_Foie = True Then

            ' Works on whatever slide range the window selection currently holds; no slide is
            ' selected first.
            Folie_umfaerben()

            ' Closes the dialog and leaves, so the all-slides loop below never runs in
            ' single-slide mode.
            Me.Close()
            Exit Sub
        End If

        '******************************************************************************************************
        'Bearbeitung auf allen Folien der Präsentation
        '------------------------------------------------------------------------------------------------------
        For Each oSlide As Object In (PPT.ActivePresentation.Slides)
            ' Folie_umfaerben reads its slide from ActiveWindow.Selection.SlideRange, so selecting
            ' each slide here is what makes it the target. Without this line, every pass would
            ' recolor the same selection.
            oSlide.Select()
            Folie_umfaerben()
        Next

        ' ganzePraese
        If aktuell IsNot Nothing Then PPT.ActivePresentation.Slides(aktuell).Select()

        ' Closes the dialog after every slide has been processed and the earlier slide has been
        ' selected again, if aktuell was set.
        Me.Close()

    End Sub

    '**********************************************************************************
    ' Farbänderungen auf der ausgewählten Folie
    '***********************************************************************************
    Private Sub Folie_umfaerben()
        ' laufindex is a field, so it must be reset for every slide. Otherwise a second slide
        ' would start past the first shape.
        laufindex = 1

        ' The For Each runs once per shape on the selected slide, but oShape itself is never read.
        ' Instead laufindex tracks the same position, so shapes are addressed by index through the
        ' selection.
        For Each oShape In (PPT.ActiveWindow.Selection.SlideRange.Shapes)

            ' Passing True makes this shape the whole selection, so ShapeRange(1) in the tests
            ' below is the shape at laufindex.
            PPT.ActiveWindow.Selection.SlideRange.Shapes(laufindex).Select(True)
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' LINIEN UND CONNECTOR ++++ CONNECTOR ++++++++++++++++++++++++++++++++++++++++++++++++++++
            If PPT.ActiveWindow.Selection.ShapeRange(1).Type = Microsoft.Office.Core.MsoShapeType.msoLine Or PPT.ActiveWindow.Selection.ShapeRange(1).Connector = MsoTriState.msoTrue Then
                ' Straight lines and connectors of any kind land here. Because this test comes
                ' first, an autoshape that is a connector never reaches the shape branch. VB's Or
                ' evaluates both operands, so both properties are always read.
                linienfarbe()
                '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' SHAPES , FREEFORM, LINIEN , TEXTFELDER ++++++++++++++++++++++++++++++++++++++++++++++++
            ElseIf (PPT.ActiveWindow.Selection.SlideRange.Shapes(laufindex).Type = Microsoft.Office.Core.MsoShapeType.msoAutoShape _
                And Not PPT.ActiveWindow.Selection.SlideRange.Shapes(laufindex).Connector = MsoTriState.msoTrue) Or PPT.ActiveWindow.Selection.SlideRange.Shapes(laufindex).Type = Microsoft.Office.Core.MsoShapeType.msoFreeform _
                Or PPT.ActiveWindow.Selection.SlideRange.Shapes(laufindex).Type = Microsoft.Office.Core.MsoShapeType.msoTextBox Or PPT.ActiveWindow.Selection.SlideRange.Shapes(laufindex).Type = Microsoft.Office.Core.MsoShapeType.msoPlaceholder Then
                ' This branch comes before the table and chart tests. So any shape whose Type
                ' reports msoPlaceholder goes to shapefarbe, even if it holds a table or chart.
                shapefarbe()

                '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' GRUPPEN +++++++++ GRUPPEN +++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ElseIf PPT.ActiveWindow.Selection.ShapeRange(1).Type = Microsoft.Office.Core.MsoShapeType.msoGroup Then
                ' For group shapes; which members are recolored is left to gruppenfarbe.
                gruppenfarbe()

                '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' TABELLEN ++++++++++ TABELLEN +++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ElseIf PPT.ActiveWindow.Selection.ShapeRange(1).Type = Microsoft.Office.Core.MsoShapeType.msoTable Then

                'erste Zeile  muss "von Hand" formatiert werden, da diese in Powerpoint vom weiteren
                'Styl ausgenommen ist
                PPT.ActiveWindow.Selection.ShapeRange.Table.ApplyStyle("5C22544A-7EE6-4342-B048-85BDC9FD1C3A", False)

                ' Passing False as the second argument to ApplyStyle drops the table's existing
                ' formatting before the cell loop runs. The loop bounds are read once when the
                ' loop starts. For example, 3 columns by 2 rows gives six calls: (1,1), (1,2),
                ' (2,1), (2,2), (3,1), (3,2).
                For tabspalte As Integer = 1 To PPT.ActiveWindow.Selection.ShapeRange(1).Table.Columns.Count
                    For tabzeile As Integer = 1 To PPT.ActiveWindow.Selection.ShapeRange(1).Table.Rows.Count
                        ' The column comes first and the row second, which is the reverse of the
                        ' usual row-then-column order.
                        tabRahmenFarbe(tabspalte, tabzeile)
                    Next tabzeile
                Next tabspalte
                '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' DIAGRAMME ++++++ DIAGRAMME ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ElseIf PPT.ActiveWindow.Selection.ShapeRange(1).Type = Microsoft.Office.Core.MsoShapeType.msoChart Then

                ' Chart shapes go to diagrammfarbe as a whole; this routine does not walk series
                ' or points itself.
                diagrammfarbe()

                '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                ' SMARTART-GRAFIKEN ++SMARTART-GRAFIKEN +++++++++++++++++++++++++++++++++++++++++++++++
            ElseIf PPT.ActiveWindow.Selection.ShapeRange(1).Type = Microsoft.Office.Core.MsoShapeType.msoSmartArt Then
                ' SmartArt is the last type handled. Pictures, media and any other types fall
                ' through without a call, but they still advance the index.
                smartArtFarbe()

            End If
            ' Advancing on every pass, whether or not a branch ran, keeps laufindex equal to the
            ' For Each position, so each shape is selected exactly once.
            laufindex = laufindex + 1
        Next
    End Sub

End Class
