' Runs Farbfenster_neu_laden when the control's Load event fires, before the control is first
' shown.
Imports Microsoft.Office.Interop
Imports Microsoft.Win32

Partial Public Class Farbfenster
    Inherits System.Windows.Forms.UserControl

    Private Sub Farbfenster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Farbfenster_neu_laden()
    End Sub

End Class
