Partial Public Class ThisAddIn
    Public Shared cboxauswahl_Numbering_global As Boolean 'wird durch klick auf var 1-3 gesetzt und druch die Farbsubfunktion selbst deaktiviert
    ''' <summary>
    ''' Shared, so one value applies to all pane instances.
    ''' </summary>
    Public Shared Numbering_Variation As Byte

End Class
