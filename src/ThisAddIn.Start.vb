Partial Public Class ThisAddIn

#Region "Ribbon, Voreinstellung und Aufgabenbereiche"
    ''' <summary>
    ''' The one Ribbon of the add-in: Office loads it through CreateRibbonExtensibilityObject, and
    ''' the panes, forms and routines reach it here.
    ''' </summary>
    Public Shared ribboninstanz As Ribbon
    ''' <summary>
    ''' Corporate preset of a customer build ("ALVAVEL", "BRIRATOR", "EON", "ESSAI"). Empty in the
    ''' standard build.
    ''' </summary>
    Public Shared CorporatePreSet As String = ""

    Private aufgabenbereich As Microsoft.Office.Tools.CustomTaskPane
    Private aufgabenbereich_position As Microsoft.Office.Tools.CustomTaskPane
    Private aufgabenbereich_Datenfelder As Microsoft.Office.Tools.CustomTaskPane
    Private aufgabenbereich_CDCecker As Microsoft.Office.Tools.CustomTaskPane
    Private Benutzersteuerelement As Farbfenster
    Private Benutzersteuerelement_position As UserControl_Position
    Private Benutzersteuerelement_Datenfelder As UserControl_Datenfelder
    Private Benutzersteuerelement_CDChecker As UserControl_CD
    ''' <summary>
    ''' Title of the colour pane.
    ''' </summary>
    Private farbname As String = "Farben"
#End Region

#Region "Startup"
    ''' <summary>
    ''' Runs when PowerPoint has loaded the add-in, and again after a licence key was entered:
    ''' activates the events, shows the start logo, synchronises the settings, creates the colour
    ''' pane that neue_Presi rebuilds, reminds of the licence and starts the update timer.
    ''' </summary>
    Public Sub ThisAddIn_Startup() Handles Me.Startup
        If ribboninstanz Is Nothing Then ribboninstanz = New Ribbon()
        Ereignisse_aktivieren()

        Dim logo As New PopUp
        logo.Show()

        autosync()

        If Benutzersteuerelement Is Nothing Then
            Benutzersteuerelement = New Farbfenster
            aufgabenbereich = Me.CustomTaskPanes.Add(Benutzersteuerelement, farbname)
        End If
        neue_Presi()

        ribboninstanz.lizenzerinnerung()
        ribboninstanz.timer_update.Start()
    End Sub
#End Region

End Class
