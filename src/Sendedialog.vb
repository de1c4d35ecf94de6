''' <summary>
''' Prompts for a file name and type: the radio buttons set the extension shown in Lbl_typ, and the
''' dialog closes with OK only once a name is entered, or with Cancel. Load localizes the prompt,
''' preselects pptx and focuses the text box, which each handler focuses again.
''' </summary>
Public Class Sendedialog

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' An empty name keeps the dialog open and puts focus back on the box instead of closing.
        If TextBox1.Text = "" Then
            TextBox1.Select()
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Sendedialog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "ZalriNo-Toolbar"
        ' Any language value other than DE or EN leaves the label's designer text unchanged.
        If localSettings.Default.Sprache = "DE" Then
            Lbl_send.Text = "Bitte geben Sie den Dateinamen ein"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Lbl_send.Text = "Please enter filename"
        End If
        ' Checking pptx raises its CheckedChanged handler, so Lbl_typ starts as .pptx.
        Radio_pptx.Checked = True
        TextBox1.Select()
    End Sub

    Private Sub Radio_pptx_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_pptx.CheckedChanged
        Lbl_typ.Text = ".pptx"
        TextBox1.Select()
    End Sub

    Private Sub Radio_pdf_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_pdf.CheckedChanged
        Lbl_typ.Text = ".pdf"
        TextBox1.Select()
    End Sub

    Private Sub Radio_ppt_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_ppt.CheckedChanged
        Lbl_typ.Text = ".ppt"
        TextBox1.Select()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' OK stays enabled only while the box holds text; the empty check in the OK handler still
        ' covers clicks made before any typing.
        If TextBox1.Text = "" Then
            OK_Button.Enabled = False
        Else
            OK_Button.Enabled = True
        End If
    End Sub
End Class
