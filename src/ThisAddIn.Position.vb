Partial Public Class ThisAddIn
    ''' <summary>
    ''' Shared; every pane instance reads and writes this one value.
    ''' </summary>
    Public Shared cboxauswahl_Position_global As Boolean 'wird durch klick auf var 1-3 gesetzt und druch die Farbsubfunktion selbst deaktiviert

End Class
