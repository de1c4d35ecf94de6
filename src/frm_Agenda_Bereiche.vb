' Shows a dialog asking what agenda creation should be based on: the presentation's sections, or
' the agenda slide's text box with or without adjusting the sections. On load, it sets the
' captions from the Sprache setting and checks through PowerPoint interop whether the active
' presentation has any sections. Each button closes the dialog with OK, and only the form's
' caption records which choice was made.
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Public Class frm_Agenda_Bereiche

    Private Sub frm_Agenda_Bereiche_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This Application object is only used to reach the active presentation for the section
        ' count below.
        Dim ppt As New PowerPoint.Application
        ' Only DE and EN are handled, here and in every later block; any other Sprache value keeps
        ' the designer's texts.
        If localSettings.Default.Sprache = "DE" Then
            Me.Text = "ZalriNo-Toolbar: Agenda-Bereiche"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.Text = "ZalriNo-Toolbar: Agenda sections"
        End If

        If localSettings.Default.Sprache = "DE" Then
            Me.btn_Bereiche_fuehren.Text = "1.) Abschnitte führen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.btn_Bereiche_fuehren.Text = "1.) Sections lead"
        End If

        If localSettings.Default.Sprache = "DE" Then
            Me.btn_Agendatext_fuehrt.Text = "2.) Agendafolie führt"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.btn_Agendatext_fuehrt.Text = "2.) Agenda Text leads"
        End If

        If localSettings.Default.Sprache = "DE" Then
            Me.btn_Bereiche_ignorieren.Text = "3.) Abschnitte ignorieren"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.btn_Bereiche_ignorieren.Text = "3.) Sections are ignored"
        End If


        ' The first option works from existing sections, so a presentation with zero sections
        ' cannot choose it, while the other two options stay enabled.
        If ppt.ActivePresentation.SectionProperties.Count = 0 Then
            Me.btn_Bereiche_fuehren.Enabled = False
        Else
            Me.btn_Bereiche_fuehren.Enabled = True
        End If


        If localSettings.Default.Sprache = "DE" Then
            ' The numbers in this label match the button captions set above, so change them
            ' together.
            Label1.Text = "Worauf soll die Agendaerstellung basieren?" & vbNewLine & vbNewLine & "1.) Auf die Abschnitte der PowerPoint-Gliederung?" & vbNewLine & "    -> die AGENDA-FOLIEN werden entsprechend ANGEPASST." & vbNewLine & vbNewLine & vbNewLine & vbNewLine & "2.) Auf die Textbox der Agenda-Folie" & vbNewLine & "    -> die POWERPOINT-ABSCHNITTE werden entsprechend ANGEPASST." & vbNewLine & vbNewLine & vbNewLine & vbNewLine & "3.) Auf die Textbox der Agenda-Folie," & vbNewLine & "    -> die POWERPOINT-ABSCHNITTE werden NICHT ANGEPASST. "
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label1.Text = "What shall the agenda be based on?" & vbNewLine & vbNewLine & "1.) Use the PowerPoint sections as base." & vbNewLine & "    -> the AGENDA TEXT will be ADJUSTED accordingly." & vbNewLine & vbNewLine & vbNewLine & vbNewLine & "2.) Use the Agenda text as base." & vbNewLine & "    -> the POWERPOINT SECTIONS will be ADJUSTED accordingly." & vbNewLine & vbNewLine & vbNewLine & vbNewLine & "3.)  Use the Agenda text as base." & vbNewLine & "    -> the POWERPOINT SECTIONS will NOT be ADJUSTED."
        End If
    End Sub

    Private Sub btn_Bereiche_fuehren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Bereiche_fuehren.Click
        ' All three buttons return the same DialogResult, so this fixed German caption is the only
        ' thing that tells the choices apart after closing; it stays German in either language.
        Me.Text = "Abschnitte führen"
        Me.DialogResult = Windows.Forms.DialogResult.OK

        Me.Close()
    End Sub

    Private Sub btn_Agendatext_fuehrt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Agendatext_fuehrt.Click
        Me.Text = "Agendafolie führt"
        Me.DialogResult = Windows.Forms.DialogResult.OK

        Me.Close()
    End Sub

    Private Sub btn_Bereiche_ignorieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Bereiche_ignorieren.Click
        ' Each handler writes a different caption, and the three strings must stay distinct.
        Me.Text = "Abschnitte ignorieren"
        Me.DialogResult = Windows.Forms.DialogResult.OK

        Me.Close()
    End Sub
End Class
