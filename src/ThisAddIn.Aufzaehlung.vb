Partial Public Class ThisAddIn
    Public Shared cboxauswahl_Aufzaehlung_global As Boolean 'wird durch klick auf var 1-3 gesetzt und druch die Farbsubfunktion selbst deaktiviert
    ''' <summary>
    ''' Shared, so every pane and form sees the same selection.
    ''' </summary>
    Public Shared Aufzaehlung_Variation As Byte
    Public Shared Teil_Aufzaehlung As String

End Class
