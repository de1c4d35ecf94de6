Imports System.Windows.Forms
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Module Globals_Ereignisklasse
Public ribboninstanz As Ribbon
End Module

''' <summary>
''' Receives PowerPoint events once Ereignisse_aktivieren assigns Appl. The three protected-view
''' handlers hand on to the add-in's protected-view routines.
''' </summary>
Partial Public Class Ereignisklasse
    Public WithEvents Appl As PowerPoint.Application


    Private Sub appl_protecteivewclose() Handles Appl.ProtectedViewWindowBeforeClose
        Globals.ThisAddIn.app_ProtectedViewWindowClose()
    End Sub

    Private Sub appl_protecteivewchange_hin() Handles Appl.ProtectedViewWindowOpen
        Globals.ThisAddIn.app_ProtectedViewWindowChange_hin()
    End Sub

    Private Sub appl_protecteivewchange_weg() Handles Appl.ProtectedViewWindowDeactivate
        Globals.ThisAddIn.app_ProtectedViewWindowChange_weg()
    End Sub

    ''' <summary>
    ''' Every window activation rebuilds the colour pane through neue_Presi and sets the proofing
    ''' language the presentation's tag FC_Sprache asks for.
    ''' </summary>
    Private Sub app_depresentationwindowactivat(Pres As PowerPoint.Presentation, wn As PowerPoint.DocumentWindow) Handles Appl.WindowActivate
        Call Globals.ThisAddIn.neue_Presi()
        Globals.ThisAddIn.Deactivated_SystemRechtschreibsprache()
    End Sub

End Class
