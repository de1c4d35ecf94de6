Partial Public Class ThisAddIn
    Public Shared cboxauswahl_Farbe_global As Boolean 'wird durch klick auf var 1-3 gesetzt und druch die Farbsubfunktion selbst deaktiviert
    Public Shared ControlPressed As Boolean 'Control muss global definiert werden, da es sonst nur innerhalb von Subroutinen abgefragt werden kann
    ''' <summary>
    ''' Shared like ControlPressed, so every handler reads the same key state.
    ''' </summary>
    Public Shared ShiftPressed As Boolean

End Class
