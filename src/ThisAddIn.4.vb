Partial Public Class ThisAddIn
    ''' <summary>
    ''' Office calls this to obtain the ribbon, and each call returns a new Ribbon.
    ''' </summary>
    Protected Overrides Function CreateRibbonExtensibilityObject() As Microsoft.Office.Core.IRibbonExtensibility
        Return New Ribbon()
    End Function

End Class
