''' <summary>
''' A password prompt that acts on whatever is typed. Two fixed codes toggle debug messages or
''' re-arm the corporate preset's initial load, either stored admin password opens the admin menu
''' modally, and anything else shows a localized error. Load sets captions from the Sprache setting
''' and, for certain builds, shows the admin password in a label.
''' </summary>
Public Class Change_PWD

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click


        ' The checks run in this order and each match exits, so a fixed code wins over a stored
        ' password with the same text.
        If PasswordTextBox.Text = "debug1" Then


            ' Exactly one branch runs, because the setting is Boolean. The message box comes after
            ' Close, so it appears once this form has gone.
            If localSettings.Default.debugmeldungen = True Then
                localSettings.Default.debugmeldungen = False
                Me.Close()
                MsgBox("Debugging beendet")
            ElseIf localSettings.Default.debugmeldungen = False Then
                localSettings.Default.debugmeldungen = True
                Me.Close()
                MsgBox("Debugging gestartet")
            End If

            Exit Sub
        End If

        If PasswordTextBox.Text = "initialload1" Then


                ' Setting the flag to False makes the preset load again, which only takes effect
                ' after PowerPoint restarts.
                localSettings.Default.CorporatePreSet_initally_loaded = False
                Me.Close()
                MsgBox("CorporatePreSet_Initialload aktiviert - Bitte Powerpoint neu starten!")

                Exit Sub
            End If

        ' AdminPWD2 is tested before AdminPWD, but both open the same admin menu. It is disposed
        ' after ShowDialog returns, because a modally shown form is not disposed on close.
        If PasswordTextBox.Text = localSettings.Default.AdminPWD2 Then

            Dim Adminmenu As New Adminmenu
            Me.Close()
            Adminmenu.ShowDialog()
            Adminmenu.Dispose()

            Exit Sub
        End If

        If PasswordTextBox.Text = localSettings.Default.AdminPWD Then

            Dim Adminmenu As New Adminmenu
            Me.Close()
            Adminmenu.ShowDialog()
            Adminmenu.Dispose()

            Exit Sub
        End If

        ' Only "DE" and "EN" get a message; any other Sprache value just clears the box.
        If localSettings.Default.Sprache = "DE" Then
            MsgBox("Falsches Passwort.", vbCritical, "ZalriNo-Toolbar")
        End If

        If localSettings.Default.Sprache = "EN" Then
            MsgBox("Wrong Password.", vbCritical, "ZalriNo-Toolbar")

        End If

        ' Clearing and refocusing lets the user retype at once.
        Me.PasswordTextBox.Clear()
        Me.PasswordTextBox.Select()

    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub


    Private Sub btn_change_pwd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_change_pwd.Click
        ' This form closes before the password-change dialog opens modally.
        Dim ch = New Change_Passwort
        Me.Close()
        ch.ShowDialog()


    End Sub
    Private Sub Change_PWD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' For a Sprache other than DE or EN, the designer captions stay.
        If localSettings.Default.Sprache = "DE" Then Me.Text = "Admin Menü"
        If localSettings.Default.Sprache = "EN" Then Me.Text = "Admin menu"
        If localSettings.Default.Sprache = "DE" Then PasswordLabel.Text = "Kennwort eingeben:"
        If localSettings.Default.Sprache = "EN" Then PasswordLabel.Text = "Enter password:"


        If localSettings.Default.Sprache = "DE" Then btn_change_pwd.Text = "Kennwort ändern"
        If localSettings.Default.Sprache = "EN" Then btn_change_pwd.Text = "Change password"

        ' The password label appears only for builds whose trademark is "Test" or "Privat".
        If My.Application.Info.Trademark = "Test" Or My.Application.Info.Trademark = "Privat" Then


            lbl_test_pwd.Visible = True
            If localSettings.Default.Sprache = "DE" Then lbl_test_pwd.Text = "Kennwort für diese Version:" & vbCrLf & localSettings.Default.AdminPWD
            If localSettings.Default.Sprache = "EN" Then lbl_test_pwd.Text = "Password for this version:" & vbCrLf & localSettings.Default.AdminPWD
            ' An empty password replaces the label text, which would otherwise end in a blank
            ' line.
            If localSettings.Default.AdminPWD = "" Then
                If localSettings.Default.Sprache = "DE" Then lbl_test_pwd.Text = "Kennwort für diese Version ist leer."
                If localSettings.Default.Sprache = "EN" Then lbl_test_pwd.Text = "Password for this version is empty."
                Exit Sub
            End If


        ElseIf ThisAddIn.CorporatePreSet = "EON" Then
            lbl_test_pwd.Visible = True
            If localSettings.Default.Sprache = "DE" Then lbl_test_pwd.Text = "Kennwort für diese Version:" & vbCrLf & localSettings.Default.AdminPWD
            If localSettings.Default.Sprache = "EN" Then lbl_test_pwd.Text = "Password for this version:" & vbCrLf & localSettings.Default.AdminPWD
            If localSettings.Default.AdminPWD = "" Then
                If localSettings.Default.Sprache = "DE" Then lbl_test_pwd.Text = "Kennwort für diese Version ist leer."
                If localSettings.Default.Sprache = "EN" Then lbl_test_pwd.Text = "Password for this version is empty."
                Exit Sub
            End If

        Else
            lbl_test_pwd.Visible = False
        End If


    End Sub


End Class
