' Event handlers for the admin form copy each edited control value into one of two settings
' stores. Cmb_optionsmodus chooses the store: "Corporate Design (CD)" writes to globalSettings and
' "Custom settings" writes to customSettings; any other selection writes nothing. After storing a
' value, the four stamp geometry handlers read the selected store back. They measure it against
' the active presentation's slide master and show the space left below and to the right of the
' stamp in lbl_unten and lbl_rechts. The color buttons go through the shared ColorDialog1. These
' handlers need a presentation open in ppt.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.PowerPoint
Imports Microsoft.Win32
'Ergänzung Imports-Anweisung


Partial Public Class Adminmenu
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Stores the stamp's x position as Int32, then refreshes both space labels from the selected
    ''' store. The other three geometry values come from the store, not from their controls, so the
    ''' labels match what is saved for the current mode. Convert.ToInt32 on the Decimal control
    ''' value rounds half to even: 10.5 becomes 10 and 11.5 becomes 12.
    ''' </summary>
    Private Sub Stempel_x_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stempel_x.ValueChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.Stempel_x = Convert.ToInt32(Stempel_x.Value)
            ' The label text is only set when Sprache is exactly "DE" or "EN". For any other value
            ' the text keeps its old content, but the color lines below still run. Example: master
            ' height 540, y 400, stamp height 100 gives "Unten: 40" or "Bottom: 40".
            If localSettings.Default.Sprache = "DE" Then lbl_unten.Text = "Unten: " & ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.Stempel_y - globalSettings.Default.Stempel_hoch
            If localSettings.Default.Sprache = "EN" Then lbl_unten.Text = "Bottom: " & ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.Stempel_y - globalSettings.Default.Stempel_hoch
            ' The right-hand space is slide width minus x minus stamp width. Example: width 960, x
            ' 700, stamp width 200 gives "Rechts: 60" or "Right: 60".
            If localSettings.Default.Sprache = "DE" Then lbl_rechts.Text = "Rechts: " & ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.Stempel_x - globalSettings.Default.Stempel_breit
            If localSettings.Default.Sprache = "EN" Then lbl_rechts.Text = "Right: " & ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.Stempel_x - globalSettings.Default.Stempel_breit
            ' A remaining space of exactly zero means the stamp fits, so the label is shown in
            ' black. Example: height 540, y 500, stamp height 60 gives -20 and turns
            ' red. With y 480 it gives 0 and turns black.
            If ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.Stempel_y - globalSettings.Default.Stempel_hoch < 0 Then lbl_unten.ForeColor = Drawing.Color.Red
            ' This condition is the exact complement of the one above, so each call leaves the
            ' bottom label either red or black, never unchanged.
            If ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.Stempel_y - globalSettings.Default.Stempel_hoch >= 0 Then lbl_unten.ForeColor = Drawing.Color.Black
            ' The right label follows the same rule as the bottom one. Example: width 960, x 760,
            ' stamp width 200 gives 0 and turns black. Raising the stamp width to 201 gives -1 and
            ' turns red.
            If ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.Stempel_x - globalSettings.Default.Stempel_breit < 0 Then lbl_rechts.ForeColor = Drawing.Color.Red
            If ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.Stempel_x - globalSettings.Default.Stempel_breit >= 0 Then lbl_rechts.ForeColor = Drawing.Color.Black
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ' This branch mirrors the CD branch, but every value is read from and written to
            ' customSettings. The same control positions can therefore show different remaining
            ' space in the two modes.
            customSettings.Default.Stempel_x = Convert.ToInt32(Stempel_x.Value)
            If localSettings.Default.Sprache = "DE" Then lbl_unten.Text = "Unten: " & ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.Stempel_y - customSettings.Default.Stempel_hoch
            If localSettings.Default.Sprache = "EN" Then lbl_unten.Text = "Bottom: " & ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.Stempel_y - customSettings.Default.Stempel_hoch
            If localSettings.Default.Sprache = "DE" Then lbl_rechts.Text = "Rechts: " & ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.Stempel_x - customSettings.Default.Stempel_breit
            If localSettings.Default.Sprache = "EN" Then lbl_rechts.Text = "Right: " & ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.Stempel_x - customSettings.Default.Stempel_breit
            If ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.Stempel_y - customSettings.Default.Stempel_hoch < 0 Then lbl_unten.ForeColor = Drawing.Color.Red
            If ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.Stempel_y - customSettings.Default.Stempel_hoch >= 0 Then lbl_unten.ForeColor = Drawing.Color.Black
            If ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.Stempel_x - customSettings.Default.Stempel_breit < 0 Then lbl_rechts.ForeColor = Drawing.Color.Red
            If ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.Stempel_x - customSettings.Default.Stempel_breit >= 0 Then lbl_rechts.ForeColor = Drawing.Color.Black
        End If
    End Sub
    ''' <summary>
    ''' Only y enters the bottom formula, but both labels are rebuilt. That keeps them consistent
    ''' with the current mode, including when the mode itself has just changed.
    ''' </summary>
    Private Sub Stempel_y_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stempel_y.ValueChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ' Stores y as Int32 before computing, because the label formulas read y back from the
            ' store rather than from the control.
            globalSettings.Default.Stempel_y = Convert.ToInt32(Stempel_y.Value)
            If localSettings.Default.Sprache = "DE" Then lbl_unten.Text = "Unten: " & ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.Stempel_y - globalSettings.Default.Stempel_hoch
            If localSettings.Default.Sprache = "EN" Then lbl_unten.Text = "Bottom: " & ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.Stempel_y - globalSettings.Default.Stempel_hoch
            If localSettings.Default.Sprache = "DE" Then lbl_rechts.Text = "Rechts: " & ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.Stempel_x - globalSettings.Default.Stempel_breit
            If localSettings.Default.Sprache = "EN" Then lbl_rechts.Text = "Right: " & ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.Stempel_x - globalSettings.Default.Stempel_breit
            If ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.Stempel_y - globalSettings.Default.Stempel_hoch < 0 Then lbl_unten.ForeColor = Drawing.Color.Red
            If ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.Stempel_y - globalSettings.Default.Stempel_hoch >= 0 Then lbl_unten.ForeColor = Drawing.Color.Black
            If ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.Stempel_x - globalSettings.Default.Stempel_breit < 0 Then lbl_rechts.ForeColor = Drawing.Color.Red
            If ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.Stempel_x - globalSettings.Default.Stempel_breit >= 0 Then lbl_rechts.ForeColor = Drawing.Color.Black
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ' Custom mode writes y into customSettings, and the labels below then use the custom
            ' x, width and height.
            customSettings.Default.Stempel_y = Convert.ToInt32(Stempel_y.Value)
            If localSettings.Default.Sprache = "DE" Then lbl_unten.Text = "Unten: " & ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.Stempel_y - customSettings.Default.Stempel_hoch
            If localSettings.Default.Sprache = "EN" Then lbl_unten.Text = "Bottom: " & ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.Stempel_y - customSettings.Default.Stempel_hoch
            If localSettings.Default.Sprache = "DE" Then lbl_rechts.Text = "Rechts: " & ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.Stempel_x - customSettings.Default.Stempel_breit
            If localSettings.Default.Sprache = "EN" Then lbl_rechts.Text = "Right: " & ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.Stempel_x - customSettings.Default.Stempel_breit
            If ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.Stempel_y - customSettings.Default.Stempel_hoch < 0 Then lbl_unten.ForeColor = Drawing.Color.Red
            If ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.Stempel_y - customSettings.Default.Stempel_hoch >= 0 Then lbl_unten.ForeColor = Drawing.Color.Black
            If ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.Stempel_x - customSettings.Default.Stempel_breit < 0 Then lbl_rechts.ForeColor = Drawing.Color.Red
            If ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.Stempel_x - customSettings.Default.Stempel_breit >= 0 Then lbl_rechts.ForeColor = Drawing.Color.Black
        End If
    End Sub
    ''' <summary>
    ''' Stamp width enters only the right-hand formula. Example: width 960, x 600, new width 400
    ''' gives "Right: -40" in red.
    ''' </summary>
    Private Sub Stempel_breit_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stempel_breit.ValueChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ' Width is stored first so the recomputation below already sees the new value.
            globalSettings.Default.Stempel_breit = Convert.ToInt32(Stempel_breit.Value)
            If localSettings.Default.Sprache = "DE" Then lbl_unten.Text = "Unten: " & ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.Stempel_y - globalSettings.Default.Stempel_hoch
            If localSettings.Default.Sprache = "EN" Then lbl_unten.Text = "Bottom: " & ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.Stempel_y - globalSettings.Default.Stempel_hoch
            If localSettings.Default.Sprache = "DE" Then lbl_rechts.Text = "Rechts: " & ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.Stempel_x - globalSettings.Default.Stempel_breit
            If localSettings.Default.Sprache = "EN" Then lbl_rechts.Text = "Right: " & ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.Stempel_x - globalSettings.Default.Stempel_breit
            If ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.Stempel_y - globalSettings.Default.Stempel_hoch < 0 Then lbl_unten.ForeColor = Drawing.Color.Red
            If ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.Stempel_y - globalSettings.Default.Stempel_hoch >= 0 Then lbl_unten.ForeColor = Drawing.Color.Black
            If ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.Stempel_x - globalSettings.Default.Stempel_breit < 0 Then lbl_rechts.ForeColor = Drawing.Color.Red
            If ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.Stempel_x - globalSettings.Default.Stempel_breit >= 0 Then lbl_rechts.ForeColor = Drawing.Color.Black
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ' Custom mode stores the width in customSettings and recomputes both labels from that
            ' store.
            customSettings.Default.Stempel_breit = Convert.ToInt32(Stempel_breit.Value)
            If localSettings.Default.Sprache = "DE" Then lbl_unten.Text = "Unten: " & ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.Stempel_y - customSettings.Default.Stempel_hoch
            If localSettings.Default.Sprache = "EN" Then lbl_unten.Text = "Bottom: " & ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.Stempel_y - customSettings.Default.Stempel_hoch
            If localSettings.Default.Sprache = "DE" Then lbl_rechts.Text = "Rechts: " & ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.Stempel_x - customSettings.Default.Stempel_breit
            If localSettings.Default.Sprache = "EN" Then lbl_rechts.Text = "Right: " & ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.Stempel_x - customSettings.Default.Stempel_breit
            If ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.Stempel_y - customSettings.Default.Stempel_hoch < 0 Then lbl_unten.ForeColor = Drawing.Color.Red
            If ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.Stempel_y - customSettings.Default.Stempel_hoch >= 0 Then lbl_unten.ForeColor = Drawing.Color.Black
            If ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.Stempel_x - customSettings.Default.Stempel_breit < 0 Then lbl_rechts.ForeColor = Drawing.Color.Red
            If ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.Stempel_x - customSettings.Default.Stempel_breit >= 0 Then lbl_rechts.ForeColor = Drawing.Color.Black
        End If
    End Sub
    ''' <summary>
    ''' Stamp height enters only the bottom formula. Example: height 540, y 450, new height 100
    ''' gives -10 and turns lbl_unten red.
    ''' </summary>
    Private Sub Stempel_hoch_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stempel_hoch.ValueChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ' Height is stored before the labels are computed, because they read it back from
            ' globalSettings.
            globalSettings.Default.Stempel_hoch = Convert.ToInt32(Stempel_hoch.Value)
            If localSettings.Default.Sprache = "DE" Then lbl_unten.Text = "Unten: " & ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.Stempel_y - globalSettings.Default.Stempel_hoch
            If localSettings.Default.Sprache = "EN" Then lbl_unten.Text = "Bottom: " & ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.Stempel_y - globalSettings.Default.Stempel_hoch
            If localSettings.Default.Sprache = "DE" Then lbl_rechts.Text = "Rechts: " & ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.Stempel_x - globalSettings.Default.Stempel_breit
            If localSettings.Default.Sprache = "EN" Then lbl_rechts.Text = "Right: " & ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.Stempel_x - globalSettings.Default.Stempel_breit
            If ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.Stempel_y - globalSettings.Default.Stempel_hoch < 0 Then lbl_unten.ForeColor = Drawing.Color.Red
            If ppt.ActivePresentation.SlideMaster.Height - globalSettings.Default.Stempel_y - globalSettings.Default.Stempel_hoch >= 0 Then lbl_unten.ForeColor = Drawing.Color.Black
            If ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.Stempel_x - globalSettings.Default.Stempel_breit < 0 Then lbl_rechts.ForeColor = Drawing.Color.Red
            If ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.Stempel_x - globalSettings.Default.Stempel_breit >= 0 Then lbl_rechts.ForeColor = Drawing.Color.Black
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ' Custom mode stores the height in customSettings and recomputes the labels from
            ' custom values only.
            customSettings.Default.Stempel_hoch = Convert.ToInt32(Stempel_hoch.Value)
            If localSettings.Default.Sprache = "DE" Then lbl_unten.Text = "Unten: " & ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.Stempel_y - customSettings.Default.Stempel_hoch
            If localSettings.Default.Sprache = "EN" Then lbl_unten.Text = "Bottom: " & ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.Stempel_y - customSettings.Default.Stempel_hoch
            If localSettings.Default.Sprache = "DE" Then lbl_rechts.Text = "Rechts: " & ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.Stempel_x - customSettings.Default.Stempel_breit
            If localSettings.Default.Sprache = "EN" Then lbl_rechts.Text = "Right: " & ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.Stempel_x - customSettings.Default.Stempel_breit
            If ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.Stempel_y - customSettings.Default.Stempel_hoch < 0 Then lbl_unten.ForeColor = Drawing.Color.Red
            If ppt.ActivePresentation.SlideMaster.Height - customSettings.Default.Stempel_y - customSettings.Default.Stempel_hoch >= 0 Then lbl_unten.ForeColor = Drawing.Color.Black
            If ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.Stempel_x - customSettings.Default.Stempel_breit < 0 Then lbl_rechts.ForeColor = Drawing.Color.Red
            If ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.Stempel_x - customSettings.Default.Stempel_breit >= 0 Then lbl_rechts.ForeColor = Drawing.Color.Black
        End If
    End Sub
    ''' <summary>
    ''' Font size does not affect stamp geometry, so no labels are refreshed. CInt and
    ''' Convert.ToInt32 both round a Decimal half to even, so the two branches store the same
    ''' integer.
    ''' </summary>
    Private Sub Stempel_fontsize_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Stempel_fontsize.ValueChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.Stempel_fontsize = CInt(Stempel_fontsize.Value)
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.Stempel_fontsize = Convert.ToInt32(Stempel_fontsize.Value)
        End If
    End Sub

    ''' <summary>
    ''' TextChanged fires on every edit, so the selected store always holds the box's current text.
    ''' That includes an empty string when the box is cleared.
    ''' </summary>
    Private Sub Link1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Link1.TextChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.link_company1 = Link1.Text
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.link_company1 = Link1.Text
        End If
    End Sub
    ''' <summary>
    ''' This handler follows the same per-edit storing pattern as the first link field, but for the
    ''' second link setting.
    ''' </summary>
    Private Sub Link2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Link2.TextChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.link_company2 = Link2.Text
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.link_company2 = Link2.Text
        End If
    End Sub
    ''' <summary>
    ''' This handler works the same way for the third link setting.
    ''' </summary>
    Private Sub Link3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Link3.TextChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.link_company3 = Link3.Text
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.link_company3 = Link3.Text
        End If
    End Sub
    ''' <summary>
    ''' The dialog is preloaded with the stored color, so it opens on the current value. Its result
    ''' is not checked. After Cancel, ColorDialog1.Color still holds the preloaded color, so writing
    ''' it back leaves the setting as it was.
    ''' </summary>
    Private Sub stdform_color_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles stdform_color.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.stdForm_farbe
            ColorDialog1.ShowDialog()
            globalSettings.Default.stdForm_farbe = ColorDialog1.Color
            ' The button's background mirrors the stored color as a visible swatch.
            stdform_color.BackColor = ColorDialog1.Color
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ' Custom mode preloads and writes back customSettings, so the two modes keep separate
            ' fill colors.
            ColorDialog1.Color = customSettings.Default.stdForm_farbe
            ColorDialog1.ShowDialog()
            customSettings.Default.stdForm_farbe = ColorDialog1.Color
            stdform_color.BackColor = ColorDialog1.Color
        End If
    End Sub
    ''' <summary>
    ''' This uses the same shared ColorDialog1 as the fill color button, but for the border color.
    ''' Each branch preloads from its own store before showing the dialog.
    ''' </summary>
    Private Sub stdform_randfarbe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles stdform_randfarbe.Click
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            ColorDialog1.Color = globalSettings.Default.stdform_randfarbe
            ColorDialog1.ShowDialog()
            globalSettings.Default.stdform_randfarbe = ColorDialog1.Color
            stdform_randfarbe.BackColor = ColorDialog1.Color
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            ' The custom branch stores the border color in customSettings and updates the button
            ' swatch the same way.
            ColorDialog1.Color = customSettings.Default.stdform_randfarbe
            ColorDialog1.ShowDialog()
            customSettings.Default.stdform_randfarbe = ColorDialog1.Color
            stdform_randfarbe.BackColor = ColorDialog1.Color
        End If

    End Sub
    ''' <summary>
    ''' The border thickness is assigned straight from the control's Decimal Value, with no explicit
    ''' conversion, unlike the neighboring handlers.
    ''' </summary>
    Private Sub stdform_randdicke_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stdform_randdicke.ValueChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.stdform_randdicke = stdform_randdicke.Value
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.stdform_randdicke = stdform_randdicke.Value
        End If
    End Sub

    ''' <summary>
    ''' Text size is stored as Int32 and rounded half to even, so the store holds only whole sizes.
    ''' </summary>
    Private Sub stdtxt_groesse_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stdtxt_groesse.ValueChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.stdtxt_groesse = Convert.ToInt32(stdtxt_groesse.Value)
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.stdtxt_groesse = Convert.ToInt32(stdtxt_groesse.Value)
        End If
    End Sub
    ''' <summary>
    ''' Line spacing is stored as Double, so fractional steps from the control, such as 1.5, are
    ''' kept.
    ''' </summary>
    Private Sub stdtxt_zeilenabstand_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stdtxt_zeilenabstand.ValueChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.stdtxt_zeilenabstand = Convert.ToDouble(stdtxt_zeilenabstand.Value)
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.stdtxt_zeilenabstand = Convert.ToDouble(stdtxt_zeilenabstand.Value)
        End If
    End Sub
    ''' <summary>
    ''' The side margin is stored as Double and keeps any decimal places the control allows.
    ''' </summary>
    Private Sub stdtxt_seitenrand_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stdtxt_seitenrand.ValueChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.stdtxt_seitenrand = Convert.ToDouble(stdtxt_seitenrand.Value)
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.stdtxt_seitenrand = Convert.ToDouble(stdtxt_seitenrand.Value)
        End If
    End Sub
    ''' <summary>
    ''' Stores the selected list entry's text rather than its index. Whatever code reads
    ''' stdtxt_Ausr_hor sees the same wording as the list item.
    ''' </summary>
    Private Sub stdtxt_Ausr_hor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stdtxt_Ausr_hor.SelectedIndexChanged
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            'Schaltet die Einstellungen der Textausrichtung
            globalSettings.Default.stdtxt_Ausr_hor = CStr(stdtxt_Ausr_hor.SelectedItem)
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            'Schaltet die Einstellungen der Textausrichtung
            customSettings.Default.stdtxt_Ausr_hor = CStr(stdtxt_Ausr_hor.SelectedItem)
        End If


    End Sub


End Class
