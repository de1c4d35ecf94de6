Partial Public Class Change_Passwort
    ''' <summary>
    ''' Accepts the old password if it equals the stored AdminPWD, AdminPWD2 or a fixed literal;
    ''' only AdminPWD is ever overwritten, so AdminPWD2 and the literal keep working after a change.
    ''' </summary>
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        ' This is a shortcut for the literal or AdminPWD2 with matching new entries; if the new
        ' entries differ, control falls to the ElseIf, which shows the mismatch message rather
        ' than "wrong password".
        If (pwd_alt.Text = "MASTER_PASSWORD_PLACEHOLDER" Or pwd_alt.Text = My.Settings.AdminPWD2) And pwd_neu.Text = pwd_neu2.Text Then
            My.Settings.AdminPWD = pwd_neu.Text
            ' Save writes the new password to the user settings so it survives a restart.
            My.Settings.Save()
            ' Messages exist only for DE and EN; with any other Sprache value the change is still
            ' saved and the form closes without a message.
            If My.Settings.Sprache = "DE" Then
                MsgBox("Passwortfür Ihren Rechner geändert.", MsgBoxStyle.Information, "ZalriNo-Toolbar")
            End If
            If My.Settings.Sprache = "EN" Then
                MsgBox("Password changed for your computer.", MsgBoxStyle.Information, "ZalriNo-Toolbar")
            End If
            Me.Close()
        ElseIf pwd_alt.Text = My.Settings.AdminPWD Or pwd_alt.Text = "MASTER_PASSWORD_PLACEHOLDER" Or pwd_alt.Text = My.Settings.AdminPWD2 Then
            If pwd_neu.Text = pwd_neu2.Text Then
                My.Settings.AdminPWD = pwd_neu.Text
                My.Settings.Save()
                If My.Settings.Sprache = "DE" Then
                    MsgBox("Passwortfür Ihren Rechner geändert.", MsgBoxStyle.Information, "ZalriNo-Toolbar")
                End If
                If My.Settings.Sprache = "EN" Then
                    MsgBox("Password changed for your computer.", MsgBoxStyle.Information, "ZalriNo-Toolbar")
                End If
                Me.Close()
            Else
                If My.Settings.Sprache = "DE" Then
                    MsgBox("Die beiden Passwörter stimmen nicht überein.", MsgBoxStyle.Critical, "ZalriNo-Toolbar")
                End If
                If My.Settings.Sprache = "EN" Then
                    MsgBox("New passwords do not match.", MsgBoxStyle.Critical, "ZalriNo-Toolbar")
                End If
                ' All three fields are emptied and focus returns to the old-password box, so the
                ' whole entry must be retyped.
                pwd_alt.Clear()
                pwd_neu.Clear()
                pwd_neu2.Clear()
                pwd_alt.Select()
            End If
        Else
            If My.Settings.Sprache = "DE" Then
                MsgBox("Falsches Passwort.", MsgBoxStyle.Critical, "ZalriNo-Toolbar")
            End If
            If My.Settings.Sprache = "EN" Then
                MsgBox("Wrong Password.", MsgBoxStyle.Critical, "ZalriNo-Toolbar")
            End If
            pwd_alt.Clear()
            pwd_neu.Clear()
            pwd_neu2.Clear()
            pwd_alt.Select()
        End If
    End Sub

    ''' <summary>
    ''' Closes without touching the settings.
    ''' </summary>
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    Private Sub Change_Passwort_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pwd_alt.Select()
        ' Captions switch only for DE and EN; any other value keeps the designer texts.
        If My.Settings.Sprache = "DE" Then
            Me.Text = "Passwort ändern"
        End If
        If My.Settings.Sprache = "EN" Then
            Me.Text = "Change password"
        End If
        If My.Settings.Sprache = "DE" Then
            Me.UsernameLabel.Text = "Altes Kennwort"
        End If
        If My.Settings.Sprache = "EN" Then
            Me.UsernameLabel.Text = "Old password"
        End If
        If My.Settings.Sprache = "DE" Then
            Me.PasswordLabel.Text = "Neues Kennwort"
        End If
        If My.Settings.Sprache = "EN" Then
            Me.PasswordLabel.Text = "New password"
        End If
        If My.Settings.Sprache = "DE" Then
            Me.Label1.Text = "Neues Kennwort wiederholen"
        End If
        If My.Settings.Sprache = "EN" Then
            Me.Label1.Text = "Repeat new password"
        End If
    End Sub

End Class
