''' <summary>
''' A language-dependent dialog where the user clicks one of nine buttons, and the choice is
''' reported through the form's own Text property. Load sets the title and group box caption from
''' localSettings.Default.Sprache. Each click handler closes the form and then overwrites Text with
''' the clicked button's Name. Until a button is clicked, Text holds a caption rather than a choice.
''' </summary>
Public Class Ampeldialog

    Private Sub Ampeldialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any Sprache other than "DE" or "EN" keeps the German designer captions, and the title
        ' then lacks the "ZalriNo-Toolbar: " prefix.
        If localSettings.Default.Sprache = "DE" Then
            Me.Text = "ZalriNo-Toolbar: Ampel einfügen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.Text = "ZalriNo-Toolbar: Insert status light"
        End If
        ' The caption is tested separately from the title, but on the same Sprache value, so both
        ' strings always come from the same language.
        If localSettings.Default.Sprache = "DE" Then
            Me.GroupBox1.Text = "Ampel auswählen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.GroupBox1.Text = "Select status light"
        End If

    End Sub

    Private Sub ampelr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ampelr.Click
        Me.Close()
        ' Example: clicking ampelr leaves Text as "ampelr". The value is the control's designer
        ' Name, so renaming a button changes what this dialog yields.
        Me.Text = ampelr.Name
    End Sub

    Private Sub ampelge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ampelge.Click
        Me.Close()
        Me.Text = ampelge.Name
    End Sub

    Private Sub ampelgr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ampelgr.Click
        Me.Close()
        Me.Text = ampelgr.Name
    End Sub

    Private Sub ampelgr_ve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ampelgr_ve.Click
        Me.Close()
        Me.Text = ampelgr_ve.Name
    End Sub

    Private Sub ampelge_ve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ampelge_ve.Click
        Me.Close()
        Me.Text = ampelge_ve.Name
    End Sub

    Private Sub ampelr_ve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ampelr_ve.Click
        Me.Close()
        Me.Text = ampelr_ve.Name
    End Sub

    Private Sub ampelgr_kl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ampelgr_kl.Click
        Me.Close()
        Me.Text = ampelgr_kl.Name
    End Sub

    Private Sub ampelge_kl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ampelge_kl.Click
        Me.Close()
        Me.Text = ampelge_kl.Name
    End Sub

    Private Sub ampelr_kl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ampelr_kl.Click
        Me.Close()
        ' If the form is closed without a button click, Text keeps the title from Load or the
        ' designer.
        Me.Text = ampelr_kl.Name
    End Sub
End Class
