' Holds the add-in's shared working fields and exposes its four task panes through read-only
' properties. Each property returns the current field, so after a pane routine rebuilds a pane,
' callers going through the property reach the new pane.
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint
Partial Public Class ThisAddIn

#Region "Variables"

    Public Shared Fehlermeldung As String
    Public ppt As New PowerPoint.Application
    Public Shared umwSlide As PowerPoint.Slide
    Public Shared shape As PowerPoint.Shape
    ''' <summary>
    ''' Ereignisse_aktivieren later sets this instance's Appl. It is created together with the
    ''' add-in, so the handler object already exists when the events are wired.
    ''' </summary>
    Public Ereignisse As New Ereignisklasse

#End Region

#Region "Public calls: Aufgabenbereich_global und Aufgabenbereich_Position_global"

    Public ReadOnly Property Aufgabenbereich_global As Microsoft.Office.Tools.CustomTaskPane
        Get
            Return Me.aufgabenbereich
        End Get
    End Property

    Public ReadOnly Property Aufgabenbereich_position_global As Microsoft.Office.Tools.CustomTaskPane
        Get
            Return Me.aufgabenbereich_position
        End Get
    End Property

    Public ReadOnly Property Aufgabenbereich_Datenfelder_global As Microsoft.Office.Tools.CustomTaskPane
        Get
            Return Me.aufgabenbereich_Datenfelder
        End Get
    End Property

    Public ReadOnly Property Aufgabenbereich_CDChecker_global As Microsoft.Office.Tools.CustomTaskPane
        Get
            Return Me.aufgabenbereich_CDCecker
        End Get
    End Property

#End Region
    '_________________________________________________________________________________________________________

End Class
