' Declares two shared string fields on ThisAddIn, Customfarbname and PPTsearch.
Partial Public Class ThisAddIn
#Region "Namensfelder"
    Public Shared Customfarbname As String
    Public Shared PPTsearch As String
#End Region
End Class
