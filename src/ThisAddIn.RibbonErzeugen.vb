Partial Public Class ThisAddIn
    ''' <summary>
    ''' Office calls this to obtain the ribbon: the one Ribbon in ribboninstanz, created here if
    ''' startup has not created it yet.
    ''' </summary>
    Protected Overrides Function CreateRibbonExtensibilityObject() As Microsoft.Office.Core.IRibbonExtensibility
        If ribboninstanz Is Nothing Then ribboninstanz = New Ribbon()
        Return ribboninstanz
    End Function

End Class
