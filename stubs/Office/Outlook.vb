' Stand-in for Outlook's object model (Microsoft.Office.Interop.Outlook): the mail item that the
' add-in fills with recipients, subject, body and attachments. MailItem.Display shows the mail in a
' plain WinForms window (Tag = the MailItem); nothing is sent. Only the members the add-in calls.
Namespace Microsoft.Office.Interop.Outlook

    Public Enum OlItemType
        olMailItem = 0
    End Enum

    Public Class Application
        ''' <summary>A new, empty mail (olMailItem is the only type the add-in asks for).</summary>
        Public Function CreateItem(ItemType As OlItemType) As Object
            Return New MailItem
        End Function
    End Class

    Public Class Attachments
        Friend ReadOnly Dateien As New List(Of String)

        Public Sub Add(Source As Object)
            Dateien.Add(CStr(Source))
        End Sub
    End Class

    Public Class MailItem
        Public Property [To] As String = ""
        Public Property CC As String = ""
        Public Property BCC As String = ""
        Public Property Subject As String = ""
        Public Property Body As String = ""
        Public ReadOnly Property Attachments As New Attachments

        ''' <summary>Shows the mail in a window: non-modal, or modal when Modal is True.</summary>
        Public Sub Display(Optional Modal As Object = False)
            Dim fenster As New Form With {.Text = Subject, .Tag = Me, .Width = 500, .Height = 400}
            fenster.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Vertical, .Dock = DockStyle.Fill,
                .Text = "An: " & [To] & vbCrLf & "Cc: " & CC & vbCrLf & "Bcc: " & BCC & vbCrLf & "Betreff: " & Subject & vbCrLf &
                        "Anlagen: " & String.Join("; ", Attachments.Dateien.Select(Function(d) IO.Path.GetFileName(d))) & vbCrLf & vbCrLf & Body})
            If CBool(Modal) Then fenster.ShowDialog() Else fenster.Show()
        End Sub
    End Class

End Namespace
