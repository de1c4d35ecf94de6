Imports Office = Microsoft.Office.Core
Imports System.IO
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.PowerPoint
Imports Microsoft.office.core
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

''' <summary>
''' Bildschirmformular zum Anzeigen der Lizenzbedingungen.
''' </summary>
Partial Public NotInheritable Class Lizenzbedingungen
    ''' <summary>
    ''' Fills the dialog from the assembly info and puts OK in its not-accepted state; OK only
    ''' becomes usable after the checkbox is ticked.
    ''' </summary>
    Private Sub AboutBox3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Fenstertitel festlegen.
        Dim aboutfenstertitel As String
        ' An empty title falls back to the assembly file name without extension.
        If (My.Application.Info.Title <> "") Then
            aboutfenstertitel = My.Application.Info.Title
        Else
            aboutfenstertitel = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("Info {0}", aboutfenstertitel)

        ' Allgemeine Informationen zur Assembly in "Info" festlegen.
        '  Mit der Assembly verwandte Informationen werden im Assembly-Manifest festgelegt.
        '  Die Manifestdateneigenschaften können über das Menü "PROJEKT" -> "<Projektname> Eigenschaften..." ->
        '  Registerkarte "Manifest" festgelegt werden.
        '  "OK"-Dialogfeld:
        '       - Die Titelbezeichnung in mixedCase (Groß-/Kleinschr. gemischt) wird auf die Bezeichnung der Application-Eigenschaft
        '         festgelegt die über die Namespaceklasse "Info" erfolgt.
        '       - Produktname wird auf Bezeichnung festgelegt, die auf die Eigenschaft ProductName
        '         der Application-Klasse zurückgreift.
        '       - Copyrightname wird angezeigt, wird auf die Eigenschaft "Copyright" der Application-Klasse festgelegt.
        '       - CompanyName wird auf die Bezeichnung festgelegt, die auf die Eigenschaft CompanyName 
        '         festgelegt wird die über die Namespaceklasse "Info" erfolgt.
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = My.Application.Info.Copyright
        ' Only "DE" and "EN" are handled; any other language value leaves the designer text
        ' "Firmenname" in this label.
        If localSettings.Default.Sprache = "DE" Then
            Me.LabelCompanyName.Text = "Lizensiert für " & My.Application.Info.CompanyName
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.LabelCompanyName.Text = "Licensed for " & My.Application.Info.CompanyName
        End If
        ' Replaces the license text that the designer loaded from the form resources.
        Dim licencetext As String = My.Resources.Resource1.Lizenzbedingungen
        Me.TextBoxDescription.Text = licencetext

        If localSettings.Default.Sprache = "DE" Then
            Me.chk_accept.Text = "Ich akzeptiere diese Nutzungsbedingungen." & vbNewLine & "I accept these usage conditions."
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.chk_accept.Text = "I accept these usage conditions."
        End If
        ' The Tag records the outcome: "schlecht" until OK is clicked, and only the OK click sets
        ' "gut".
        OKButton.Tag = "schlecht"
        OKButton.Enabled = False
        OKButton.Visible = True
    End Sub


    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        ' The designer gives OK the DialogResult OK, so ShowDialog also returns OK.
        OKButton.Tag = "gut"
        Me.Close()
    End Sub

    Private Sub chk_accept_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chk_accept.CheckedChanged
        ' Unticking disables OK again, so acceptance must still hold when OK is pressed.
        OKButton.Enabled = chk_accept.Checked
    End Sub

    Private Sub btn_abbr_Click(sender As System.Object, e As System.EventArgs) Handles btn_abbr.Click
        ' This button is the form's CancelButton, so Escape also lands here and the Tag goes back
        ' to "schlecht".
        OKButton.Tag = "schlecht"
        OKButton.Enabled = False
        Me.Close()
    End Sub


End Class
