' Shows the trial-licence welcome dialog in German or English, following the Sprache setting, and
' lets the user switch language, open the support page, or accept the licence terms. Load and the
' translate button both end in refresh_all, which rewrites the captions for the current language.
' OK clears user_licence, shows the Lizenzbedingungen dialog modally, then reads its OKButton.Tag
' to either record the trial or mark the licence as canceled.
Imports System.IO

Public Class Testlizenz_Dialog

    Private Sub Download_Dialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Bilder der Sprache anpassen
        If localSettings.Default.Sprache = "DE" Then
            ' The flag shows the language a click would switch to, so German shows the USA flag.
            btn_translate.BackgroundImage = My.Resources.Flaggen.usa
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_translate.BackgroundImage = My.Resources.Flaggen.deutschland
        End If
        'Allgemein setup
        refresh_all()
    End Sub

    ''' <summary>
    ''' A Sprache other than "DE" or "EN" leaves all texts unchanged, while Button1 is re-enabled on
    ''' every call.
    ''' </summary>
    Public Sub refresh_all()
        'Dialog titel setzen
        If localSettings.Default.Sprache = "DE" Then
            Me.Text = "ZalriNo-Toolbar (Testversion)"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.Text = "ZalriNo-Toolbar (test version)"
        End If

        'Labels und Buttons setzen
        If localSettings.Default.Sprache = "DE" Then
            Titelgruss.Text = "Herzlich willkommen zur Testversion der ZalriNo-Toolbar!"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Titelgruss.Text = "A warm welcome to the trial version of the ZalriNo-Toolbar!"
        End If

        Me.Button1.Enabled = True
        If localSettings.Default.Sprache = "DE" Then
            Me.Button1.Text = "OK"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.Button1.Text = "OK"
        End If

        If localSettings.Default.Sprache = "DE" Then
            btn_support.Text = "Support kontaktieren"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_support.Text = "Contact Support"
        End If

        If localSettings.Default.Sprache = "DE" Then
            Label1.Text = "Drücken Sie OK um die Nutzungsbedingungen zu lesen und Ihre kostenlose Testverion zu aktivieren"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label1.Text = "Press OK to read the user terms and to activate your free trial version."
        End If

    End Sub

    ' Beim Klicken auf den OK Button die Lizenzbedingungen öffnen
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        localSettings.Default.user_licence = "" 'Settings Variable zurücksetzen
        Dim dia As New Lizenzbedingungen()
        ' ShowDialog blocks until the terms dialog closes, so the Tag check below sees its final
        ' state.
        dia.ShowDialog()

        ' A Tag of "gut" counts as accepted; any other value, including Nothing, falls to the
        ' canceled branch.
        If dia.OKButton.Tag = "gut" Then 'Wenn akzeptiert

            'Testlizenz speichern
            If localSettings.Default.freetestlicencedownloaded = False Then

                'Fraudchecker abbrechen
                If localSettings.Default.Fraudchecker_active = True Then
                    File.WriteAllText(Environ("APPDATA") + "\check.sys", localSettings.Default.internal36)
                End If

                localSettings.Default.freetestlicencedownloaded = True
                localSettings.Default.Save()
            End If
        Else
            ' Declining leaves this value; accepting keeps the empty string set before the dialog
            ' opened.
            localSettings.Default.user_licence = "canceled"
        End If

    End Sub

    ' Sprache umstellen
    Private Sub btn_translate_Click(sender As Object, e As EventArgs) Handles btn_translate.Click
        If localSettings.Default.Sprache = "DE" Then
            localSettings.Default.Sprache = "EN"
            btn_translate.BackgroundImage = My.Resources.Flaggen.deutschland
        Else
            ' An unknown language value is left alone, but refresh_all still runs.
            If localSettings.Default.Sprache = "EN" Then
                localSettings.Default.Sprache = "DE"
                btn_translate.BackgroundImage = My.Resources.Flaggen.usa
            End If
        End If
        refresh_all()
    End Sub

    ' Support kontaktieren
    Private Sub btn_support_Click(sender As Object, e As EventArgs) Handles btn_support.Click
        System.Diagnostics.Process.Start("http://www.zalrino.example/kontakt/")
    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
    End Sub
End Class
