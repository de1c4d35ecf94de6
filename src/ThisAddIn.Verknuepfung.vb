Partial Public Class ThisAddIn
    ''' <summary>
    ''' Shared; all forms see the same value of this flag.
    ''' </summary>
    Public Shared cboxauswahl_Link_global As Boolean 'wird durch klick auf var 1-3 gesetzt und druch die Farbsubfunktion selbst deaktiviert

End Class
