' Handles the admin dialog's buttons and checkboxes for resetting settings, customer data,
' templates and libraries, and for closing the dialog. Handlers write directly into
' globalSettings.Default or customSettings.Default, so each edit takes effect in memory at once.
' Where both stores apply, the text selected in Cmb_optionsmodus decides which one is used.
' OK_Button then persists both stores with Save, while Cancel_Button calls Reload on both to drop
' the in-memory edits. Several handlers call Globals.ThisAddIn.neue_Presi after a change. A reset
' refreshes the form through the load routine for the active mode.
Partial Public Class Adminmenu
    ''' <summary>
    ''' Reset can only be clicked while this box is checked. Cursor and red text are set on every
    ''' toggle, and only the caption depends on the state.
    ''' </summary>
    Private Sub allow_reset_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles allow_reset.CheckedChanged
        btn_Reset.Enabled = allow_reset.Checked
        btn_Reset.Cursor = System.Windows.Forms.Cursors.Hand
        btn_Reset.ForeColor = Color.Red
        If (allow_reset.Checked = True) Then
            btn_Reset.Text = "Reset!"
        Else
            btn_Reset.Text = "<-- Reset"
        End If
    End Sub


    Private Sub btn_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Reset.Click
        ' Any language code other than DE or EN keeps this short fallback question.
        Dim lang As String = "Sure?"
        If localSettings.Default.Sprache = "DE" Then lang = "Sind Sie sicher, dass Sie die Einstellungen auf Auslieferungsstandard zurücksetzen wollen? Alle Anpassungen gehen verloren!"
        If localSettings.Default.Sprache = "EN" Then lang = "Are you sure you want to reset all settings to delivery standard? All adaptations will be lost!"
        Dim resetOpt As String = MsgBox(lang, MsgBoxStyle.YesNo, "ZalriNo-Toolbar")

        ' A reset needs both a Yes answer and a matching mode text. Answering No, or any other
        ' mode text, leaves every setting untouched.
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" And resetOpt = vbYes Then
            ' For this one preset value the global store is not reset. Instead the loaded flag is
            ' cleared and autosync is called. For any other preset, globalSettings returns to its
            ' defaults.
            If ThisAddIn.CorporatePreSet = "EON" Then
                localSettings.Default.CorporatePreSet_initally_loaded = False
                Globals.ThisAddIn.autosync()
            Else
                globalSettings.Default.Reset()
            End If
            ' neue_Presi and the CD loader run after either branch, so the form shows the restored
            ' values.
            Globals.ThisAddIn.neue_Presi()
            Adminmenu_Load()

        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" And resetOpt = vbYes Then
            ' Only the custom store is reset here, and Adminmenu_Load_custom refreshes the
            ' controls from it.
            customSettings.Default.Reset()
            Globals.ThisAddIn.neue_Presi()
            Adminmenu_Load_custom()
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Both stores are saved because the handlers in this dialog write into them directly while
        ' it is open. Without Save, a later Reload would discard those edits.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        globalSettings.Default.Save()
        customSettings.Default.Save()
        Me.Close()
        Dim RB_Ribbon As New Ribbon ' Das ist extrem dirty!!! ist aber notwendig, damit eine Adminmenu Einstellung, 
        ' wenn ein Raster geöffnet ist, auch aktualisiert wird. (Raster werden nicht mit eingespeichert, also bei 
        ' Öffnung einer vorhandenen Präsentation auch nicht, und müssen nach der Reload aktualisiert werden)...
        ' lahme Idee muss aber trotzdem sit... :(
        If ppt.ActivePresentation.Tags.Item("FC_raster") = "an" Then
            ' The grid refresh runs only when the active presentation carries the tag FC_raster
            ' with the value an.
            RB_Ribbon.Raster_update()
            RB_Ribbon.Raster_update()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' Reload replaces the in-memory values with the last saved ones. This undoes every change
        ' the handlers wrote since the last Save.
        globalSettings.Default.Reload()
        customSettings.Default.Reload()
        ' neue_Presi runs after the reload, so it works with the restored values.
        Globals.ThisAddIn.neue_Presi()
        Me.Close()
    End Sub

    Private Sub btn_change_Cutomer_ID_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_change_Cutomer_ID.Click
        Dim mytext As String
        If localSettings.Default.Sprache = "EN" Then mytext = "Please enter short corporate name:" Else mytext = "Bitte Kurzfirmennamen eingeben:"
        ' The input box is prefilled with the current ID. InputBox returns an empty string on
        ' cancel, so Kunde is never Nothing, and an empty result keeps the stored ID.
        Dim Kunde As String = InputBox(mytext, "ZalriNo-Toolbar", globalSettings.Default.Customer_ID)
        If Kunde <> "" Then globalSettings.Default.Customer_ID = Kunde
        ' Longer input is cut to its first 10 characters. For example, a 12-character name is
        ' stored without its last two characters.
        If Kunde.Length > 10 Then
            globalSettings.Default.Customer_ID = Kunde.Substring(0, 10)
        End If
        Label_Kunde.Text = globalSettings.Default.Customer_ID
    End Sub

    Private Sub btn_Change_Customer_Logo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Change_Customer_Logo.Click
        Dim FD5 As New OpenFileDialog
        FD5.Filter = "Bilder|*.png;*.jpg;*.gif"
        If FD5.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        ' Only the file path is stored, not the image itself. It always goes to the global store,
        ' whatever mode is selected.
        globalSettings.Default.Customer_logo = FD5.FileName
        pic_cust_logo.ImageLocation = FD5.FileName

        Globals.ThisAddIn.neue_Presi()
    End Sub

    Private Sub btn_change_template_path_de_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_change_template_path_de.Click
        Dim FD6 As New OpenFileDialog
        FD6.Filter = "PPT Presentation|*.pptx;*.potx"
        If FD6.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' The German template path is written to globalSettings regardless of the options mode.
        globalSettings.Default.template_de = FD6.FileName
        Vorlagenpfad_de.Text = globalSettings.Default.template_de
    End Sub

    Private Sub btn_change_template_path_en_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_change_template_path_en.Click
        Dim FD7 As New OpenFileDialog
        FD7.Filter = "PPT Presentation|*.pptx;*.potx"
        If FD7.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' Like the German path, the English template path always goes to globalSettings.
        globalSettings.Default.template_en = FD7.FileName
        Vorlagenpfad_en.Text = globalSettings.Default.template_en
    End Sub

    Private Sub chk_template_engl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_template_engl.CheckedChanged
        ' The mode text decides which store receives the flag. Unchecking also empties the stored
        ' English template path, so checking again needs a new file choice.
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.template_english_exists = chk_template_engl.Checked
            btn_change_template_path_en.Enabled = chk_template_engl.Checked
            Vorlagenpfad_en.Visible = chk_template_engl.Checked
            If chk_template_engl.Checked = False Then
                globalSettings.Default.template_en = ""
                Vorlagenpfad_en.Text = globalSettings.Default.template_en
            End If
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.template_english_exists = chk_template_engl.Checked
            btn_change_template_path_en.Enabled = chk_template_engl.Checked
            Vorlagenpfad_en.Visible = chk_template_engl.Checked
            If chk_template_engl.Checked = False Then
                customSettings.Default.template_en = ""
                Vorlagenpfad_en.Text = customSettings.Default.template_en
            End If
        End If
    End Sub

    Private Sub btn_change_lib_chart_path_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_change_lib_chart_path.Click
        Dim FD10 As New OpenFileDialog
        FD10.Filter = "PPT Presentation|*.pptx;*.potx"
        If FD10.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' The chart library path is stored only in globalSettings, whatever the mode.
        globalSettings.Default.library_chart = FD10.FileName
        bibo_chart_pfad.Text = globalSettings.Default.library_chart
    End Sub

    Private Sub chk_bibo_diagramm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_bibo_diagramm.CheckedChanged
        ' Same routing as the English template checkbox: unchecking empties the diagram library
        ' path in the store for the current mode.
        If Cmb_optionsmodus.SelectedItem = "Corporate Design (CD)" Then
            globalSettings.Default.library_diagram_exists = chk_bibo_diagramm.Checked
            btn_change_lib_diagram_path.Enabled = chk_bibo_diagramm.Checked
            bibo_diagr_pfad.Visible = chk_bibo_diagramm.Checked
            If chk_bibo_diagramm.Checked = False Then
                globalSettings.Default.library_diagram = ""
                bibo_diagr_pfad.Text = globalSettings.Default.library_diagram
            End If
        ElseIf Cmb_optionsmodus.SelectedItem = "Custom settings" Then
            customSettings.Default.library_diagram_exists = chk_bibo_diagramm.Checked
            btn_change_lib_diagram_path.Enabled = chk_bibo_diagramm.Checked
            bibo_diagr_pfad.Visible = chk_bibo_diagramm.Checked
            If chk_bibo_diagramm.Checked = False Then
                customSettings.Default.library_diagram = ""
                bibo_diagr_pfad.Text = customSettings.Default.library_diagram
            End If
        End If
    End Sub

End Class
