Imports Microsoft.Office.Core
Imports Microsoft.Office.Tools.Ribbon
Imports Microsoft.Office.Tools
Imports Microsoft.Win32
Imports Microsoft.Office.Interop
Imports Microsoft.VisualStudio.Tools.Applications.Runtime
Imports Microsoft.VisualStudio.Tools

<System.Diagnostics.DebuggerNonUserCode(), _
 System.CodeDom.Compiler.GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "14.0.0.0")> _
Partial Friend NotInheritable Class Globals
    Private Shared _factory As Microsoft.Office.Tools.Factory

    Private Sub New()
        MyBase.New
    End Sub

    Friend Shared Property ThisAddIn() As ThisAddIn
        Get
            Return _ThisAddIn
        End Get
        Set(ByVal value As ThisAddIn)
            If (_ThisAddIn Is Nothing) Then
                _ThisAddIn = value
                Return
            End If
            Throw New System.NotSupportedException
        End Set
    End Property

    Friend Shared Property Factory() As Microsoft.Office.Tools.Factory
        Get
            Return _factory
        End Get
        Set(ByVal value As Microsoft.Office.Tools.Factory)
            If (_factory Is Nothing) Then
                _factory = value
                Return
            End If
            Throw New System.NotSupportedException
        End Set
    End Property

    Friend Shared ReadOnly Property Ribbons() As ThisRibbonCollection
        Get
            If (_ThisRibbonCollection Is Nothing) Then
                _ThisRibbonCollection = New ThisRibbonCollection(_factory.GetRibbonFactory)
            End If
            Return _ThisRibbonCollection
        End Get
    End Property
End Class
