Imports System.IO

Partial Public NotInheritable Class AboutBox1

    ''' <summary>
    ''' Fills every label when the form loads. Text choices depend on the language setting ("DE" or
    ''' "EN"), the assembly trademark and the licence settings. Any other language value leaves the
    ''' language-dependent labels unchanged. The licence checks can end the method early, so
    ''' anything placed after them only runs for a stored, non-outdated licence.
    ''' </summary>
    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim pre_trademark As String
        ' A new PowerPoint application object is created here, and is used only to read its
        ' Version for the office_version label.
        Dim appPPT As New Microsoft.Office.Interop.PowerPoint.Application

        If My.Application.Info.Title <> "" Then
            Me.Text = My.Application.Info.Title
        Else
            Me.Text = IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        ' The chosen title gets an "Info" prefix, so a title of "Tool" becomes "Info Tool".
        Me.Text = String.Format("Info {0}", Me.Text)
        pre_trademark = ""
        ' The edition suffix comes from the assembly trademark. A trademark matching none of the
        ' four values leaves the suffix empty. For "Privat", the suffix depends on whether the
        ' trial period has expired, and the licence-reset button is hidden.
        If localSettings.Default.Sprache = "DE" Then
            If My.Application.Info.Trademark = "Test" Then pre_trademark = " (Testversion)"
            If My.Application.Info.Trademark = "Voll" Then pre_trademark = " (Vollversion)"
            If My.Application.Info.Trademark = "Student" Then pre_trademark = " (kostenlose Studentenversion)"
            If My.Application.Info.Trademark = "Privat" Then
                If ThisAddIn.Testzeitraum_abgelaufen Then
                    pre_trademark = " (Privatversion)"
                Else
                    pre_trademark = " (Testversion)"
                End If
                Button1.Visible = False
            End If
        End If
        If localSettings.Default.Sprache = "EN" Then
            If My.Application.Info.Trademark = "Test" Then pre_trademark = " (Test version)"
            If My.Application.Info.Trademark = "Voll" Then pre_trademark = " (Full version)"
            If My.Application.Info.Trademark = "Student" Then pre_trademark = " (Free student version)"
            If My.Application.Info.Trademark = "Privat" Then
                If ThisAddIn.Testzeitraum_abgelaufen Then
                    pre_trademark = " (Private version)"
                Else
                    pre_trademark = " (Test version)"
                End If
                Button1.Visible = False
            End If
        End If

        Me.LabelProductName.Text = My.Application.Info.ProductName & " " & pre_trademark
        Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        If localSettings.Default.Sprache = "DE" Then Me.LabelCompanyName.Text = "Lizensiert für " & My.Application.Info.CompanyName
        If localSettings.Default.Sprache = "EN" Then Me.LabelCompanyName.Text = "Licensed for " & My.Application.Info.CompanyName
        If localSettings.Default.Sprache = "DE" Then Me.user.Text = "Angemeldeter Nutzer: " & localSettings.Default.User
        If localSettings.Default.Sprache = "EN" Then Me.user.Text = "Registered user: " & localSettings.Default.User
        If localSettings.Default.Sprache = "DE" Then Me.office_version.Text = "PowerPoint-Version: " & appPPT.Version
        If localSettings.Default.Sprache = "EN" Then Me.office_version.Text = "PowerPoint version: " & appPPT.Version

        ' GetTotalMemory(True) forces a collection before measuring, and it is called separately
        ' on each line. The displayed number and the colour tests can therefore see slightly
        ' different values.
        If localSettings.Default.Sprache = "DE" Then Me.Mem_usage.Text = "Allokierter Speicher: " & GC.GetTotalMemory(True)
        If localSettings.Default.Sprache = "EN" Then Me.Mem_usage.Text = "Allocated memory: " & GC.GetTotalMemory(True)
        ' Above 10,000,000 bytes turns the label red and below turns it black. Exactly 10,000,000
        ' matches neither test and keeps the label's current colour.
        If GC.GetTotalMemory(True) > 10000000 Then Me.Mem_usage.ForeColor = Color.Red
        If GC.GetTotalMemory(True) < 10000000 Then Me.Mem_usage.ForeColor = Color.Black

        ' The assembly description serves as the home link text here and as the URL opened by
        ' Link_home_Click.
        Me.Link_home.Text = My.Application.Info.Description

        ' CDate(Nothing) is the default Date value, so this branch means no licence date is
        ' stored. A "fraud" marker shows the support message and stops, leaving the description
        ' link and button text untouched.
        If localSettings.Default.licencedate = CDate(Nothing) Then
            If localSettings.Default.user_licence = "fraud" Then
                If localSettings.Default.Sprache = "DE" Then TextBoxDescription.Text = "Es liegt en Lizenzproblem vor." & vbNewLine & vbNewLine & "Bitte kontakieren Sie unseren Support."
                If localSettings.Default.Sprache = "EN" Then TextBoxDescription.Text = "There is a licence problem." & vbNewLine & vbNewLine & "Please contact our support."
                Exit Sub
            End If

            ' Clearing user_licence in memory, without saving, makes the next check treat the
            ' licence as missing.
            localSettings.Default.user_licence = ""
            LabelCompanyName.Text = ""
        End If

        ' Both operands of Or are evaluated. A missing key or the fixed placeholder date leads to
        ' the outdated-version text for "Privat" builds and the no-key text otherwise. The method
        ' then stops, so the remaining-days text is never shown.
        If localSettings.Default.user_licence = "" Or localSettings.Default.licencedate = CDate("01.01.2013") Then
            If My.Application.Info.Trademark = "Privat" Then
                If localSettings.Default.Sprache = "DE" Then TextBoxDescription.Text = "Diese Version ist veraltet. Bitte laden Sie eine aktuelle Version von www.zalrino.example herunter oder klicken Sie hier."
                If localSettings.Default.Sprache = "EN" Then TextBoxDescription.Text = "This versin is out of date. Please download a new version from www.zalrino.example"
            Else
                If localSettings.Default.Sprache = "DE" Then TextBoxDescription.Text = "Es wurde kein gültiger Lizenzkey eingegeben."
                If localSettings.Default.Sprache = "EN" Then TextBoxDescription.Text = "No valid licence key entered."
            End If
            LabelCompanyName.Text = ""
            Exit Sub
        End If

        ' The current date is taken from the "heute" setting rather than the system clock.
        Dim now_date As Date = localSettings.Default.heute
        Dim days_left As TimeSpan = localSettings.Default.licencedate - now_date
        ' A negative span is clamped to zero. With licencedate 30 days after heute the text shows
        ' 30. With licencedate 5 days before heute, TotalDays is -5 and becomes 0.
        If days_left.TotalDays < 0 Then days_left = now_date - now_date

        If localSettings.Default.licencedate <> CDate(Nothing) Then
            ' The generic validity message is written first, and the edition-specific blocks below
            ' may then replace or extend it.
            If localSettings.Default.Sprache = "DE" Then TextBoxDescription.Text = "Diese Lizenz ist gültig bis " & CStr(localSettings.Default.licencedate) & vbNewLine & vbNewLine & days_left.Days.ToString & " Resttage verbleiben"
            If localSettings.Default.Sprache = "EN" Then TextBoxDescription.Text = "This licence is valid until " & CStr(localSettings.Default.licencedate) & vbNewLine & vbNewLine & days_left.Days.ToString & " days left"
            If localSettings.Default.Sprache = "DE" Then
                ' In German, Student and Privat builds replace the validity text entirely.
                If My.Application.Info.Trademark = "Student" Then TextBoxDescription.Text = "Kostenlose Studentenversion - eine gewerbliche Nutzung ist unzulässig"
                If My.Application.Info.Trademark = "Privat" Then
                    If ThisAddIn.Testzeitraum_abgelaufen Then
                        TextBoxDescription.Text = "Privatversion" & vbNewLine & vbNewLine & "Ihr zulässiger Testzeitraum zur gewerblichen Nutzung ist abgelaufen." & vbNewLine & "Eine gewerbliche Nutzung ist unzulässig."
                    Else
                        TextBoxDescription.Text = "Testversion" & vbNewLine & vbNewLine & "Die Nutzung zu Testzwecken ist 3 Monate lang für gewerbliche Nutzer zulässig. Danach ist lediglich die private Nutzung erlaubt."
                    End If
                End If
            End If
            If localSettings.Default.Sprache = "EN" Then
                ' In English, the Student notice is appended below the validity text. For Privat,
                ' the text is replaced just as in German.
                If My.Application.Info.Trademark = "Student" Then TextBoxDescription.Text = TextBoxDescription.Text & vbNewLine & vbNewLine & vbNewLine & "Free student version - any commercial usage is prohibited"
                If My.Application.Info.Trademark = "Privat" Then
                    If ThisAddIn.Testzeitraum_abgelaufen Then
                        TextBoxDescription.Text = "Private version" & vbNewLine & vbNewLine & "Your testing period for commercial use has expired." & vbNewLine & "Commercial use is illegitimate."
                    Else
                        TextBoxDescription.Text = "Test version" & vbNewLine & vbNewLine & "Your commercial testing period is 3 month." & vbNewLine & "Thereafter only private use is permitted."
                    End If
                End If
            End If
        End If

        ' A matching corporate preset hides the licence-reset button regardless of edition.
        If ThisAddIn.CorporatePreSet = "EON" Then
            Button1.Visible = False
        End If
        ' Only German gets a new caption. For other languages the button keeps the text it already
        ' has.
        If localSettings.Default.Sprache = "DE" Then Button1.Text = "Lizenz löschen"

    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Asks for confirmation before deleting the stored licence key, then hides the shared task
    ''' pane and closes the form.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim dr As String
        Dim Ribbon As Ribbon = New Ribbon
        dr = "Sure?"
        If localSettings.Default.Sprache = "DE" Then dr = "Sind Sie sicher, dass Sie den aktuellen Lizenzcode löschen wollen? Ohne Eingabe eines neuen gültigen Lizenzschlüssels ist die Toolbar nicht einsetzbar."
        If localSettings.Default.Sprache = "EN" Then dr = "Are you sure you want to reset the actual licence key? Without a new valid code the toolbar is not funtioning."
        dr = MsgBox(dr, MsgBoxStyle.YesNo, "ZalriNo-Toolbar")
        ' MsgBox returns 6 for Yes, and dr holds it as a string that is converted back for this
        ' comparison.
        If dr = 6 Then

            localSettings.Default.user_licence = ""
            ' Saving right after clearing persists the empty key before any later step can fail.
            localSettings.Default.Save()
            ' From here on, errors are ignored. A failure while touching the task pane therefore
            ' still lets the flag be set and the form close.
            On Error Resume Next
            If Globals.ThisAddIn.Aufgabenbereich_global.Visible = True Then
                Globals.ThisAddIn.Aufgabenbereich_global.Visible = False
            End If
            localSettings.Default.timer_update_schnell = True

            Me.Close()
        End If
    End Sub

    Private Sub Link_home_Click(sender As System.Object, e As System.EventArgs) Handles Link_home.Click
        Process.Start(My.Application.Info.Description)

    End Sub

    ''' <summary>
    ''' Clicking the description opens the home link only under the same condition that produced the
    ''' outdated-version text for "Privat" builds on load.
    ''' </summary>
    Private Sub TextBoxDescription_Click(sender As System.Object, e As System.EventArgs) Handles TextBoxDescription.Click
        If localSettings.Default.user_licence = "" Or localSettings.Default.licencedate = CDate("01.01.2013") Then
            If My.Application.Info.Trademark = "Privat" Then
                Process.Start(My.Application.Info.Description)
            End If
        End If
    End Sub

    Private Sub office_version_Click(sender As System.Object, e As System.EventArgs) Handles office_version.Click

    End Sub

End Class
