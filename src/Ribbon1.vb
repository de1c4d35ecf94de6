' Supplies Office with the ribbon's XML layout and keeps the ribbon interface passed to the load
' callback. GetCustomUI ignores the requested ribbon ID and always returns the same embedded
' resource text, found by a case-insensitive search of the assembly's manifest resource names.
Imports System.IO
Imports System.Xml
Imports Office = Microsoft.Office.Core

<Runtime.InteropServices.ComVisible(True)> _
Public Class Ribbon1
    Implements Office.IRibbonExtensibility
    Private ribbon As Office.IRibbonUI

    Public Function GetCustomUI(ByVal ribbonID As String) As String Implements Office.IRibbonExtensibility.GetCustomUI
        ' Returns Nothing if no embedded resource matches this name.
        Return GetResourceText("BrasaVio.Ribbon1.xml")
    End Function

#Region "Hilfsoptionen"

    Public Sub Ribbon_Load(ByVal ribbonUI As Office.IRibbonUI)
        ' Kept in the field; it stays Nothing until Office calls this load callback.
        ribbon = ribbonUI
    End Sub

    Private Shared Function GetResourceText(ByVal resourceName As String) As String
        Dim asm As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
        Dim resourceNames() As String = asm.GetManifestResourceNames()
        For i As Integer = 0 To resourceNames.Length - 1
            If String.Compare(resourceName, resourceNames(i), StringComparison.OrdinalIgnoreCase) = 0 Then
                Using resourceReader As StreamReader = New StreamReader(asm.GetManifestResourceStream(resourceNames(i)))
                    If resourceReader IsNot Nothing Then
                        Return resourceReader.ReadToEnd()
                    End If
                End Using
            End If
        Next
        Return Nothing
    End Function

#End Region

End Class
