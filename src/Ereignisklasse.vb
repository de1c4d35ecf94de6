' Reacts to PowerPoint application events raised through Appl. Each handler can first show a
' message box when the debugmeldungen setting is on, and then either sets shared localSettings
' flags or hands off to the Ribbon instance or ThisAddIn. Selection changes and closing a
' presentation set timer_update_schnell. Slide selection changes call the ribbon's slide handler
' when the slide count differs from seitenzahl_gesamt and licence_ok is set. Colour scheme changes
' call neue_Presi under the same licence condition.
Imports Office = Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.PowerPoint
Imports Microsoft.office.core
Imports System.Drawing.Imaging
Imports System.ComponentModel

Partial Public Class Ereignisklasse
    Dim PPT As PowerPoint.Application = New PowerPoint.Application
    Dim ribboninstanz_ereignis As New Ribbon()
    Dim farbfenster_ereignis As New Farbfenster
    Public ribbonUI As Office.IRibbonUI
    Private Sub Appl_SlideShowBegin(ByVal Wn As PowerPoint.SlideShowWindow) Handles Appl.SlideShowBegin


    End Sub
    Private Sub ppApp_WindowSelectionChange(sel As PowerPoint.Selection) Handles Appl.WindowSelectionChange
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("Selection geändert")
        End If
        ' Protected view is only checked for the version strings 14.0 and 15.0; any other version
        ' leaves test_GeschAns_aktiv untouched.
        If PPT.Version = "14.0" Or PPT.Version = "15.0" Then
            On Error GoTo L0
            If PPT.ActiveProtectedViewWindow.Active = Office.MsoTriState.msoTrue Then
                localSettings.Default.test_GeschAns_aktiv = True
            End If
' If reading the protected-view window raises an error, control jumps here with a non-empty error
' description and the flag is cleared. If that window exists but is not active, the flag keeps its
' previous value.
L0:
            If Err.Description <> "" Then
                localSettings.Default.test_GeschAns_aktiv = False
            End If
        End If
        ' HDL für Farbschemawechsel
        localSettings.Default.timer_update_schnell = True
    End Sub

    Private Sub ppApp_WindowClosed(sel As PowerPoint.Presentation) Handles Appl.PresentationClose
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("Präsentation geschlossen")
        End If
        ' HDL für Farbschemawechsel
        localSettings.Default.timer_update_schnell = True
    End Sub
    Private Sub Pres_saved(ByVal Wn As PowerPoint.Presentation, ByRef canc As Boolean) Handles Appl.PresentationBeforeSave

    End Sub
    Private Sub ppApp_folie_hinzugefügt(ByVal folie As PowerPoint.Slide) Handles Appl.PresentationNewSlide
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("Folie dazu")
        End If
    End Sub
    Private Sub ppApp_folie_ausgewählt(ByVal folie As PowerPoint.SlideRange) Handles Appl.SlideSelectionChanged
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("Folie gewechselt")
        End If
        ' For example, if seitenzahl_gesamt is 5 and the active presentation now has 6 slides, the
        ' ribbon handler runs when licensed. Equal counts skip it.
        If localSettings.Default.seitenzahl_gesamt <> PPT.ActivePresentation.Slides.Count Then
            If ribboninstanz_ereignis.licence_ok = True Then
                ribboninstanz_ereignis.hdl_folie_eingefügt()
            End If
        End If
    End Sub
    Private Sub ppApp_farbschemawechsel(ByVal design As PowerPoint.SlideRange) Handles Appl.ColorSchemeChanged
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("Farbschema geändert")
        End If
        ' HDL für Farbschemawechsel
        If ribboninstanz_ereignis.licence_ok = True Then
            Globals.ThisAddIn.neue_Presi()
        End If
    End Sub

End Class
