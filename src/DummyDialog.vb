''' <summary>
''' Sets the dialog caption from the Sprache setting on load: German for "DE", English for "EN"; any
''' other value keeps the designer caption.
''' </summary>
Public Class DummyDialog
    Private Sub SchilderDialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Text der Form übersetzen
        If localSettings.Default.Sprache = "DE" Then
            Me.Text = "ZalriNo-Toolbar: " + "XXX einfügen"
        End If

        If localSettings.Default.Sprache = "EN" Then
            Me.Text = "ZalriNo-Toolbar: " + "Insert XXX"
        End If
    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
