''' <summary>
''' The fields behind Globals.ThisAddIn and Globals.Ribbons, as VSTO generates them.
''' </summary>
Partial Friend NotInheritable Class Globals
    Private Shared _ThisAddIn As ThisAddIn
    Private Shared _ThisRibbonCollection As ThisRibbonCollection
End Class

''' <summary>
''' The collection of designer ribbons. The add-in's ribbon comes from XML (class Ribbon), so
''' it holds none.
''' </summary>
Partial Friend NotInheritable Class ThisRibbonCollection
    Friend Sub New(ByVal factory As Microsoft.Office.Tools.Ribbon.RibbonFactory)
    End Sub
End Class
