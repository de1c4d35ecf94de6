' Keeps the add-in's task panes and proofing language in step with PowerPoint's windows. The
' protected-view handlers record in localSettings test_GeschAns_aktiv whether a protected-view
' window is in front. neue_Presi, Deactivated_SystemRechtschreibsprache and the three pane
' builders read that flag: while it is True they hide a pane or do nothing. On each window
' activation Ereignisklasse calls neue_Presi, which rebuilds the colour pane and keeps its
' selected tab, and then the language routine. Each builder disposes and removes its old pane,
' makes a fresh control and pane, then docks, sizes and shows it.
Imports Microsoft.Office.Core
Partial Class ThisAddIn
    ''' <summary>
    ''' Called from the ProtectedViewWindowOpen handler. Setting the flag makes the pane and
    ''' language routines in this class stand back while the protected-view window is open.
    ''' </summary>
    Public Sub app_ProtectedViewWindowChange_hin()
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("Protected geladen")
        End If
        localSettings.Default.test_GeschAns_aktiv = True
        ' timer_update_schnell is set True on open, deactivate and close alike; only
        ' test_GeschAns_aktiv differs between the three handlers.
        localSettings.Default.timer_update_schnell = True
    End Sub

    ''' <summary>
    ''' Called on ProtectedViewWindowDeactivate. Clearing the flag lets the next WindowActivate
    ''' rebuild the colour pane and set the language again.
    ''' </summary>
    Public Sub app_ProtectedViewWindowChange_weg()
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("Protected deaktiviert")
        End If
        localSettings.Default.test_GeschAns_aktiv = False
        localSettings.Default.timer_update_schnell = True
    End Sub

    ''' <summary>
    ''' Called before a protected-view window closes. It clears the flag just as deactivation does,
    ''' so a close without a prior deactivate also re-enables the routines.
    ''' </summary>
    Public Sub app_ProtectedViewWindowClose()
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("Protected geschlossen")
        End If
        localSettings.Default.test_GeschAns_aktiv = False
        localSettings.Default.timer_update_schnell = True

    End Sub

    ''' <summary>
    ''' Runs right after neue_Presi on every WindowActivate. It needs a valid licence and no
    ''' protected view, and it reads the tag of the active presentation rather than the window
    ''' passed to the handler.
    ''' </summary>
    Public Sub Deactivated_SystemRechtschreibsprache()
        If Not ribboninstanz.licence_ok = False Then
            If Not localSettings.Default.test_GeschAns_aktiv = True Then
                ' Tag value to language: an empty tag restores the user's stored system language,
                ' "Deutsch" gives German and "Englisch" gives US English. Any other value leaves
                ' DefaultLanguageID as it is.
                If ppt.ActivePresentation.Tags("FC_Sprache") = "" Then
                    ppt.ActivePresentation.DefaultLanguageID = localSettings.Default.SystemRechtschreibsprache
                ElseIf ppt.ActivePresentation.Tags("FC_Sprache") = "Deutsch" Then
                    ppt.ActivePresentation.DefaultLanguageID = Microsoft.Office.Core.MsoLanguageID.msoLanguageIDGerman
                ElseIf ppt.ActivePresentation.Tags("FC_Sprache") = "Englisch" Then
                    ppt.ActivePresentation.DefaultLanguageID = Microsoft.Office.Core.MsoLanguageID.msoLanguageIDEnglishUS
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the position pane, or only hides it while protected view is active. With On Error
    ''' Resume Next, a failing statement is skipped, so on a first call with no old pane or control
    ''' the rebuild still goes ahead.
    ''' </summary>
    Public Sub Positionsfenster()
        If Not ribboninstanz.licence_ok = False Then
            On Error Resume Next
            If localSettings.Default.test_GeschAns_aktiv = True Then
                aufgabenbereich_position.Visible = False
            Else
                ' The old pane and control are disposed and removed before the new ones are made,
                ' so repeated calls do not add further panes to CustomTaskPanes. GC.Collect
                ' follows so the discarded objects are collected at once.
                aufgabenbereich_position.Dispose()
                Benutzersteuerelement_position.Dispose()
                Me.CustomTaskPanes.Remove(Benutzersteuerelement_position)
                Me.CustomTaskPanes.Remove(Aufgabenbereich_position_global)
                GC.Collect()

                ' The new pane is created hidden and is shown only after its dock restriction,
                ' floating position and 200 by 200 size are set, so it appears once in its final
                ' layout.
                Benutzersteuerelement_position = New UserControl_Position
                aufgabenbereich_position = Me.CustomTaskPanes.Add(Benutzersteuerelement_position, "Position")
                aufgabenbereich_position.Visible = False
                If localSettings.Default.debugmeldungen = True Then
                    MsgBox("Positionsfenster")
                End If
                ' The _global property returns the field just assigned, so these settings act on
                ' the pane created above.
                Globals.ThisAddIn.Aufgabenbereich_position_global.DockPositionRestrict = MsoCTPDockPositionRestrict.msoCTPDockPositionRestrictNoHorizontal

                Globals.ThisAddIn.Aufgabenbereich_position_global.DockPosition = MsoCTPDockPosition.msoCTPDockPositionFloating
                ' Bestimmung der Norm höhe und breite
                Globals.ThisAddIn.Aufgabenbereich_position_global.Height = 200
                Globals.ThisAddIn.Aufgabenbereich_position_global.Width = 200
                Globals.ThisAddIn.Aufgabenbereich_position_global.Visible = True

            End If


        End If
    End Sub

    ''' <summary>
    ''' Builds the CD-check pane the same way as the position pane, but docked left with a
    ''' version-dependent width instead of floating.
    ''' </summary>
    Public Sub CDCheckFenster()
        If Not ribboninstanz.licence_ok = False Then
            On Error Resume Next
            If localSettings.Default.test_GeschAns_aktiv = True Then
                aufgabenbereich_CDCecker.Visible = False
            Else
                aufgabenbereich_CDCecker.Dispose()
                Benutzersteuerelement_CDChecker.Dispose()
                Me.CustomTaskPanes.Remove(Benutzersteuerelement_CDChecker)
                Me.CustomTaskPanes.Remove(Aufgabenbereich_CDChecker_global)
                GC.Collect()

                Benutzersteuerelement_CDChecker = New UserControl_CD
                aufgabenbereich_CDCecker = Me.CustomTaskPanes.Add(Benutzersteuerelement_CDChecker, "CD-Check")
                aufgabenbereich_CDCecker.Visible = False
                If localSettings.Default.debugmeldungen = True Then
                    MsgBox("CDChecker")
                End If
                Globals.ThisAddIn.Aufgabenbereich_CDChecker_global.DockPositionRestrict = MsoCTPDockPositionRestrict.msoCTPDockPositionRestrictNoHorizontal
                Globals.ThisAddIn.Aufgabenbereich_CDChecker_global.DockPosition = MsoCTPDockPosition.msoCTPDockPositionLeft
                ' Width by ppt.Version: "12.0" and "14.0" give 175, while "15.0" and any other
                ' version string give 183.
                If ppt.Version = "14.0" Then
                    Globals.ThisAddIn.Aufgabenbereich_CDChecker_global.Width = 175
                ElseIf ppt.Version = "12.0" Then
                    Globals.ThisAddIn.Aufgabenbereich_CDChecker_global.Width = 175
                ElseIf ppt.Version = "15.0" Then
                    Globals.ThisAddIn.Aufgabenbereich_CDChecker_global.Width = 183
                Else
                    Globals.ThisAddIn.Aufgabenbereich_CDChecker_global.Width = 183
                End If
                Globals.ThisAddIn.Aufgabenbereich_CDChecker_global.Visible = True

            End If


        End If
    End Sub

    ''' <summary>
    ''' Unlike the other builders, this one also runs without the full licence when
    ''' licence_single_ok accepts "Datenfelderfenster"; it exits only when both checks fail.
    ''' </summary>
    Public Sub Datenfelderfenster()
        If ribboninstanz.licence_ok = False And ribboninstanz.licence_single_ok("Datenfelderfenster") = False Then Exit Sub
        On Error Resume Next
        If localSettings.Default.test_GeschAns_aktiv = True Then
            aufgabenbereich_Datenfelder.Visible = False
        Else
            aufgabenbereich_Datenfelder.Dispose()
            Benutzersteuerelement_Datenfelder.Dispose()
            Me.CustomTaskPanes.Remove(Benutzersteuerelement_Datenfelder)
            Me.CustomTaskPanes.Remove(Aufgabenbereich_Datenfelder_global)
            GC.Collect()

            Benutzersteuerelement_Datenfelder = New UserControl_Datenfelder
            aufgabenbereich_Datenfelder = Me.CustomTaskPanes.Add(Benutzersteuerelement_Datenfelder, "Datenfelder")
            aufgabenbereich_Datenfelder.Visible = False
            If localSettings.Default.debugmeldungen = True Then
                MsgBox("Datenfelder")
            End If
            Globals.ThisAddIn.Aufgabenbereich_Datenfelder_global.DockPositionRestrict = MsoCTPDockPositionRestrict.msoCTPDockPositionRestrictNoHorizontal
            Globals.ThisAddIn.Aufgabenbereich_Datenfelder_global.DockPosition = MsoCTPDockPosition.msoCTPDockPositionLeft
            If ppt.Version = "14.0" Then
                Globals.ThisAddIn.Aufgabenbereich_Datenfelder_global.Width = 175
            ElseIf ppt.Version = "12.0" Then
                Globals.ThisAddIn.Aufgabenbereich_Datenfelder_global.Width = 175
            ElseIf ppt.Version = "15.0" Then
                Globals.ThisAddIn.Aufgabenbereich_Datenfelder_global.Width = 183
            Else
                Globals.ThisAddIn.Aufgabenbereich_Datenfelder_global.Width = 183
            End If
            Globals.ThisAddIn.Aufgabenbereich_Datenfelder_global.Visible = True


        End If
    End Sub

    ''' <summary>
    ''' Called on every WindowActivate. Apart from the debug message it does nothing without a
    ''' licence or while protected view is active.
    ''' </summary>
    Public Sub neue_Presi()
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("Neue Präsi gestartet")
        End If
        If Not ribboninstanz.licence_ok = False Then

            If Not localSettings.Default.test_GeschAns_aktiv = True Then
                ' Any error while restoring the window state jumps to endit, so the colour pane is
                ' still rebuilt.
                On Error GoTo endit
                If localSettings.Default.debugmeldungen = True Then
                    MsgBox("aufgabenbereich.Visible")
                End If


                ' The saved window state is applied only when the just-closed flag is set and
                ' exactly one presentation is open, and the flag is then cleared so this happens
                ' once. A stored value of 2 is replaced by maximized.
                If localSettings.Default.preseentationJustClosed = True And ppt.Presentations.Count = 1 Then
                    If localSettings.Default.windowstatelastwindow <> 2 Then
                        ppt.ActivePresentation.Windows(1).WindowState = localSettings.Default.windowstatelastwindow
                    Else
                        ppt.ActivePresentation.Windows(1).WindowState = Microsoft.Office.Interop.PowerPoint.PpWindowState.ppWindowMaximized
                    End If
                    localSettings.Default.preseentationJustClosed = False
                End If

endit:
                Dim activetab As String
                ' The selected tab's name is read while the old Farbfenster still exists and is
                ' applied to the new one further down, so the user stays on the same tab across
                ' rebuilds.
                activetab = Benutzersteuerelement.TabControl1.SelectedTab.Name
                Me.aufgabenbereich.Dispose()
                Me.CustomTaskPanes.Remove(Me.aufgabenbereich)
                GC.Collect()

                Benutzersteuerelement = New Farbfenster

                aufgabenbereich = Me.CustomTaskPanes.Add(Benutzersteuerelement, farbname)

                Globals.ThisAddIn.Aufgabenbereich_global.DockPositionRestrict = MsoCTPDockPositionRestrict.msoCTPDockPositionRestrictNoHorizontal 'Noch testen, ob ein Dockposition restrict auch kein dock.Fullscreen erlaubt.


                If ppt.Version = "14.0" Then
                    Globals.ThisAddIn.Aufgabenbereich_global.Width = 175
                ElseIf ppt.Version = "12.0" Then
                    Globals.ThisAddIn.Aufgabenbereich_global.Width = 175
                ElseIf ppt.Version = "15.0" Then
                    Globals.ThisAddIn.Aufgabenbereich_global.Width = 183
                Else
                    Globals.ThisAddIn.Aufgabenbereich_global.Width = 183
                End If
                ' A newly added pane starts hidden, so this branch sets the visibility: with
                ' farbfenster_update set the pane is shown, otherwise farbfenster_switch chooses
                ' between shown and hidden.
                If Not (Me.aufgabenbereich.Visible = True) Then
                    If Not localSettings.Default.farbfenster_update Then
                        GC.Collect()
                        If localSettings.Default.farbfenster_switch Then
                            Me.aufgabenbereich.Visible = True
                        Else
                            Me.aufgabenbereich.Visible = False
                        End If

                    Else
                        Me.aufgabenbereich.Visible = True

                    End If

                End If
                ' The tab is found by name among TabControl1.Controls, and the name of the tab
                ' then selected is stored in setting_chosen.
                Benutzersteuerelement.TabControl1.SelectedTab = Benutzersteuerelement.TabControl1.Controls(activetab)
                localSettings.Default.setting_chosen = Benutzersteuerelement.TabControl1.SelectedTab.Name
            End If
        End If
    End Sub


    ''' <summary>
    ''' Empty body; calling it has no effect.
    ''' </summary>
    Public Sub aufgabenbereich_VisibleChanged()

    End Sub


End Class
