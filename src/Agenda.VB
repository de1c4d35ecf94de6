Public Class Agenda

    Private Sub Agenda_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        btn_OK.Enabled = True
        btn_cancel.Visible = True

        TabPage1.Select()
        TabControl1.SelectedIndex = "0"
        btn_OK.Select()

        PictureBox1.Visible = False
        ListBox1.Visible = False

        Dim Customer As String = ""
        If localSettings.Default.setting_chosen = "CD" Then Customer = " (" & globalSettings.Default.Customer_ID & ")"
        If localSettings.Default.setting_chosen = "Custom" Then Customer = " (" & customSettings.Default.Customer_ID & ")"
        If localSettings.Default.setting_chosen = "Present" Then Customer = " (" & globalSettings.Default.Customer_ID & ")"

        If localSettings.Default.Sprache = "DE" Then TabPage1.Text = "Firmen-Template"
        If localSettings.Default.Sprache = "EN" Then TabPage1.Text = "Company template"

        If localSettings.Default.Sprache = "DE" Then TabPage2.Text = "Neue Agendafolien erstellen"
        If localSettings.Default.Sprache = "EN" Then TabPage2.Text = "Create new agenda slides"

        If localSettings.Default.Sprache = "DE" Then Text = "ZalriNo-Toolbar: Agenda einfügen"
        If localSettings.Default.Sprache = "EN" Then Text = "ZalriNo-Toolbar: Insert agenda"

        If localSettings.Default.Sprache = "DE" Then btn_cancel.Text = "Abbrechen"
        If localSettings.Default.Sprache = "EN" Then btn_cancel.Text = "Cancel"

        If localSettings.Default.Sprache = "DE" Then grp_vorlage.Text = "Firmen-Template wählen"
        If localSettings.Default.Sprache = "EN" Then grp_vorlage.Text = "Choose company template"

        If localSettings.Default.Sprache = "DE" Then chk_DE_Vorlage.Text = "Deutsches Template" & Customer
        If localSettings.Default.Sprache = "EN" Then chk_DE_Vorlage.Text = "Use German template" & Customer

        If localSettings.Default.Sprache = "DE" Then chk_EN_Vorlage.Text = "Englisches Template" & Customer
        If localSettings.Default.Sprache = "EN" Then chk_EN_Vorlage.Text = "Use English template" & Customer

        If localSettings.Default.Sprache = "DE" Then grp_new.Text = "Neue Agendafolien erstellen"
        If localSettings.Default.Sprache = "EN" Then grp_new.Text = "Create new agenda slides"

        If localSettings.Default.Sprache = "DE" Then chk_new_standard.Text = "Agenda basierend auf Werkseinstellungen generieren"
        If localSettings.Default.Sprache = "EN" Then chk_new_standard.Text = "Generate an agenda based on factory settings"

        If localSettings.Default.Sprache = "DE" Then chk_new_own_slide.Text = "Aktuelle Folie als Vorlage für die Agenda verwenden"
        If localSettings.Default.Sprache = "EN" Then chk_new_own_slide.Text = "Use current slide as template for the agenda"

        If localSettings.Default.Sprache = "DE" Then lbl_descr.Text = "Fügt eine Agenda-Masterfolie ein. Geben Sie Ihre Agendapunkte auf dieser ein und starten Sie die Funktion erneut, um die weiteren Agendafolien automatsich zu erstellen."
        If localSettings.Default.Sprache = "EN" Then lbl_descr.Text = "Inserts an agenda master slide. Please enter your agenda points there and start the function again to create the other agenda slides automatically."

        If localSettings.Default.Sprache = "DE" Then lbl_templ.Text = ""
        If localSettings.Default.Sprache = "EN" Then lbl_templ.Text = ""

        If localSettings.Default.Sprache = "DE" Then
            ListBox1.Items(0) = "Normal"
            ListBox1.Items(1) = "Rot"
            ListBox1.Items(2) = "Einfach"
            ListBox1.Items(3) = "mit Zeiten"
        End If

        If localSettings.Default.Sprache = "EN" Then
            ListBox1.Items(0) = "Normal"
            ListBox1.Items(1) = "Red"
            ListBox1.Items(2) = "Simple"
            ListBox1.Items(3) = "with time"
        End If

        grp_vorlage.Enabled = True
        chk_DE_Vorlage.Enabled = True
        chk_EN_Vorlage.Enabled = True
        chk_DE_Vorlage.Checked = True
        chk_EN_Vorlage.Checked = False
        chk_new_standard.Checked = False
        chk_new_own_slide.Checked = False

        Dim get_sprache As String = ""

        If localSettings.Default.setting_chosen = "CD" Then
            If globalSettings.Default.template_english_exists = False Then
                get_sprache = "DE"
                chk_DE_Vorlage.Enabled = True
                chk_EN_Vorlage.Enabled = False
                chk_DE_Vorlage.Checked = True
                chk_EN_Vorlage.Checked = False
            End If
            If globalSettings.Default.template_de = "" Then
                chk_DE_Vorlage.Enabled = False
                chk_DE_Vorlage.Checked = False
            End If

        ElseIf localSettings.Default.setting_chosen = "Custom" Then
            If customSettings.Default.template_english_exists = False Then
                get_sprache = "DE"
                chk_DE_Vorlage.Enabled = True
                chk_EN_Vorlage.Enabled = False
                chk_DE_Vorlage.Checked = True
                chk_EN_Vorlage.Checked = False
            End If
            If customSettings.Default.template_de = "" Then
                chk_DE_Vorlage.Enabled = False
                chk_DE_Vorlage.Checked = False
            End If

        ElseIf localSettings.Default.setting_chosen = "Present" Then
            If globalSettings.Default.template_english_exists = False Then
                get_sprache = "DE"
                chk_DE_Vorlage.Enabled = True
                chk_EN_Vorlage.Enabled = False
                chk_DE_Vorlage.Checked = True
                chk_EN_Vorlage.Checked = False
            End If
            If globalSettings.Default.template_de = "" Then
                chk_DE_Vorlage.Enabled = False
                chk_DE_Vorlage.Checked = False
            End If
        End If

        If chk_EN_Vorlage.Enabled = True And chk_DE_Vorlage.Enabled = False Then chk_EN_Vorlage.Checked = True

        If chk_EN_Vorlage.Enabled = False And chk_DE_Vorlage.Enabled = False Then
            grp_vorlage.Enabled = False
            btn_OK.Enabled = False
        End If

        If get_sprache = "DE" Then
        ElseIf get_sprache = "EN" Then
        End If

    End Sub

    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click
        Me.Close()
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        btn_cancel.Text = "Nix"
        Me.Close()
    End Sub

    Private Sub chk_DE_Vorlage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_DE_Vorlage.CheckedChanged
        If chk_DE_Vorlage.Checked = True Then
            chk_new_standard.Checked = False
            chk_new_own_slide.Checked = False
            btn_OK.Enabled = True
        End If
    End Sub

    Private Sub chk_EN_Vorlage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_EN_Vorlage.CheckedChanged
        If chk_EN_Vorlage.Checked = True Then
            chk_new_standard.Checked = False
            chk_new_own_slide.Checked = False
            btn_OK.Enabled = True
        End If
    End Sub

    Private Sub chk_new_standard_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_new_standard.CheckedChanged

        If chk_new_standard.Checked = True Then
            btn_OK.Enabled = True

            chk_DE_Vorlage.Checked = False
            chk_EN_Vorlage.Checked = False

            PictureBox1.Visible = True
            ListBox1.Visible = True
            ListBox1.SelectedIndex = 0

            If localSettings.Default.Sprache = "DE" Then lbl_templ.Text = "Template wählen:"
            If localSettings.Default.Sprache = "EN" Then lbl_templ.Text = "Choose template:"

        Else
            PictureBox1.Visible = False
            ListBox1.Visible = False

            If localSettings.Default.Sprache = "DE" Then lbl_templ.Text = "Erstellt aus der aktuellen Folie eine Agenda-Masterfolie und die entsprechende Agenda. Dazu muss auf dieser das Agendatextfeld angewählt sein."
            If localSettings.Default.Sprache = "EN" Then lbl_templ.Text = "Creates based on the current slide an agenda master slide and the corresponding agenda. Therefore the agenda text must be selected."

        End If

    End Sub

    Private Sub chk_new_own_slide_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_new_own_slide.CheckedChanged

        If chk_new_own_slide.Checked = True Then

            btn_OK.Enabled = True
            chk_DE_Vorlage.Checked = False
            chk_EN_Vorlage.Checked = False

            If localSettings.Default.Sprache = "DE" Then lbl_templ.Text = "Erstellt aus der aktuellen Folie eine Agenda-Masterfolie und die entsprechende Agenda. Dazu muss auf dieser das Agendatextfeld angewählt sein."
            If localSettings.Default.Sprache = "EN" Then lbl_templ.Text = "Creates based on the current slide an agenda master slide and the corresponding agenda. Therefore the agenda text must be selected."

        End If
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        PictureBox1.Image = ImageList1.Images(ListBox1.SelectedIndex)
    End Sub

    Private Sub TabControl1_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting
        If TabControl1.SelectedIndex = "0" Then
            chk_new_standard.Checked = False
            chk_new_own_slide.Checked = False
            btn_OK.Enabled = False
        ElseIf TabControl1.SelectedIndex = "1" Then
            chk_DE_Vorlage.Checked = False
            chk_EN_Vorlage.Checked = False
            btn_OK.Enabled = False
        End If
    End Sub
End Class
