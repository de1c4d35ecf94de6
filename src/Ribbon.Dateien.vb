Imports System.Runtime.InteropServices
Imports VB = Microsoft.VisualBasic
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint
Imports Microsoft.Office.Interop.PowerPoint
Imports Microsoft.Office.Core

<ComVisible(True)> _
Partial Public Class Ribbon
    Implements Microsoft.Office.Core.IRibbonExtensibility

    'hier legst du deine Variablen und deine Instanzen an, um sie dann aufzurufen


    Public nummer As Integer = 1

    Dim ppt As PowerPoint.Application = New PowerPoint.Application
    Dim Testlizenzinstanz As Testlizenz_Dialog = New Testlizenz_Dialog
    Private agendainstanz As New Agenda
    Private Agenda_Bereiche_instanz As New frm_Agenda_Bereiche
    Public dialoginstanz As New Settingsdialog
    Public ampelinstanz As New Ampeldialog
    Private sendeinstanz As New Sendedialog
    Private harveyinstanz As frm_Harvey = New frm_Harvey
    Private numberinstanz As frm_Numbers = New frm_Numbers
    Private plusminusinstanz As frm_PlusMinus = New frm_PlusMinus
    Private pfeilinstanz As frm_Pfeile = New frm_Pfeile
    Private sonderinstanz As frm_Sonderzeichen = New frm_Sonderzeichen

    'Die weiter-Pop-Up-lizenzen
    Public Event weiter As weiterEventHandler

    Private warteinstanz As New Wartescreen

    Public WithEvents timer_update As New Windows.Forms.Timer

    ''' <summary>
    ''' Each tick either serves a pending fast request or advances the counter, and the counter
    ''' triggers update on a fixed period. A pending fast request calls update at once, and that
    ''' tick is not counted. The counter starts at 0, so the first periodic update comes on tick
    ''' 500. After that it restarts at 1, so later updates come every 499 ticks. With debug messages
    ''' on, the period is 10000 instead of 500.
    ''' </summary>
    Public Sub TimerEventProcessor(ByVal myObject As Object, _
  ByVal myEventArgs As EventArgs) _
  Handles timer_update.Tick

        If localSettings.Default.timer_update_schnell = True Then
            'hier soll nur einmal geupdated und dann wieder auf 1 gestellt werden 
            localSettings.Default.timer_update_schnell = False
            update()
        ElseIf localSettings.Default.timer_update_schnell = False Then
            zaehler_timer += 1
        End If

        ' The period is counted in timer ticks, not milliseconds, so the real interval depends on
        ' the timer's Interval.
        Dim zeit As Integer = 500
        If localSettings.Default.debugmeldungen = True Then
            zeit = 10000
        End If
        ' This is an exact equality test. The counter is reset to 1, not 0, after each periodic
        ' update.
        If zaehler_timer = zeit Then
            zaehler_timer = 1
            update()
        End If
        ' The fast flag is cleared at the end of every tick. This includes a value set while
        ' update ran above.
        localSettings.Default.timer_update_schnell = False

    End Sub

    ''' <summary>
    ''' This is the tick counter read and reset by TimerEventProcessor. As an Integer field it
    ''' starts at 0.
    ''' </summary>
    Dim zaehler_timer As Integer

    ''' <summary>
    ''' A VB array declared with upper bound 1000 has 1001 slots, indexed 0 to 1000.
    ''' </summary>
    Public getroffene_auswahl(1000) As String

    Public ES_aufteilen As New frm_ES_aufteilen


#Region "Ribbon-Callbacks"
    ''' <summary>
    ''' GetCustomUI picks which embedded ribbon XML resource PowerPoint loads. The corporate preset
    ''' wins over any version. Otherwise the version string selects the layout: "12.0" gives the
    ''' 2007 file, "14.0" the base file, "15.0" the 2013 file and "16.0" the 2016 file. Any other
    ''' string falls back to the 2013 layout.
    ''' </summary>
    Public Function GetCustomUI(ByVal ribbonID As String) As String Implements Microsoft.Office.Core.IRibbonExtensibility.GetCustomUI

        If localSettings.Default.debugmeldungen = True Then
            VB.MsgBox("Lädt Ribbon für PowerPoint-Version: " & ppt.Version)
        End If

        If ThisAddIn.CorporatePreSet = "BRIRATOR" Then
            Return GetResourceText("BrasaVio.Ribbon_BRIRATOR_2013.xml")
        Else
            If ppt.Version = "14.0" Then
                Return GetResourceText("BrasaVio.Ribbon.xml")
            Else
                If ppt.Version = "12.0" Then
                    Return GetResourceText("BrasaVio.Ribbon_2007.xml")
                Else
                    If ppt.Version = "15.0" Then
                        Return GetResourceText("BrasaVio.Ribbon_2013.xml")
                    Else
                        If ppt.Version = "16.0" Then
                            Return GetResourceText("BrasaVio.Ribbon_2016.xml")
                        Else
                            ' Unknown versions reuse the 2013 layout. For example, "17.0" loads
                            ' Ribbon_2013.xml.
                            Return GetResourceText("BrasaVio.Ribbon_2013.xml")
                        End If
                    End If
                End If
            End If
        End If

    End Function

    Sub TEMPLATE_MACRO(ByVal control As IRibbonControl)

        If localSettings.Default.debugmeldungen = True Then
            VB.MsgBox("TEMPLATE_MACRO geladen")
        End If

        ' Every ribbon action here first checks the licence. On failure, ablaufinfo shows either
        ' the protected-view hint or the about box.
        If licence_ok() = False Then
            ablaufinfo()
        Else

            ' In protected view the macro ends without any message.
            If localSettings.Default.test_GeschAns_aktiv = True Then
            ElseIf ppt.Presentations.Count = 0 Then
                If localSettings.Default.Sprache = "DE" Then
                    VB.MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
                If localSettings.Default.Sprache = "EN" Then
                    VB.MsgBox("No presentation found!", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
            Else
                ' A view other than normal skips the slide probe and drops to the message below.
                If ppt.ActiveWindow.ViewType <> PpViewType.ppViewNormal Then
                Else
                    On Error Resume Next
                    ' Under Resume Next, reading the active slide's shape count acts as a probe
                    ' for an active slide. The error handler is switched off again only on the
                    ' branch that goes on to the settings checks.
                    If IsError(ActiveSlide.Shapes.Count) = True Then
                    Else
                        On Error GoTo 0
                        If localSettings.Default.setting_chosen = "CD" Then
                        ElseIf localSettings.Default.setting_chosen = "Custom" Then
                        ElseIf localSettings.Default.setting_chosen = "Present" Then

                        End If
                        Exit Sub
                    End If
                End If
                ' This is reached only when the view is not normal or the slide probe did not lead
                ' into the settings branch.
                If localSettings.Default.Sprache = "DE" Then
                    VB.MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
                If localSettings.Default.Sprache = "EN" Then
                    VB.MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Test_Lizenz_berechnung shows the trial dialog modally when no check.sys file exists in
    ''' APPDATA. It then reads the file's text if the file is there. If the stored licence is not
    ''' valid, it builds a key from that text and stores it. It then re-checks the licence to either
    ''' show the task pane or hide it.
    ''' </summary>
    Public Sub Test_Lizenz_berechnung()

        If localSettings.Default.debugmeldungen = True Then
            VB.MsgBox("testlizenzberechnung geladen")
        End If

        ' Any error ends the method silently at Setninfo.
        On Error GoTo Setninfo

        If Not System.IO.File.Exists(Environ("APPDATA") & "\check.sys") Then
            Testlizenzinstanz.ShowDialog()
        End If


        Dim lizenz_id As String = ""

        ' The file is checked again after the dialog returns, so the key is read only if the file
        ' exists at that point.
        If System.IO.File.Exists(Environ("APPDATA") & "\check.sys") Then
            lizenz_id = System.IO.File.ReadAllText(Environ("APPDATA") & "\check.sys")
        End If

        If licence_ok() = False Then

            Dim text As String = ""

            Dim i As Integer
            ' The key keeps the characters at even positions 2 to 50 and inserts a dash before
            ' positions 11, 22, 31 and 42. That gives five groups of five characters: 2-10, 12-20,
            ' 22-30, 32-40 and 42-50, 29 characters in all. Mid returns "" past the end of a
            ' shorter text.
            For i = 1 To 51 Step 1
                If i = 11 Or i = 22 Or i = 31 Or i = 42 Then
                    text = text & "-"
                End If
                If (i Mod 2) = 0 Then
                    text = text & VB.Mid(lizenz_id, i, 1)
                End If
            Next
            localSettings.Default.user_licence = text
            ' Invalidate makes the ribbon re-query its callbacks, so the controls reflect the new
            ' key.
            ribbon.Invalidate()

            ' licence_ok is evaluated again here, against the key just stored.
            If licence_ok() = True Then
                Process.Start("http://www.vendor.example/powerpoint-toolbar/download-testversion/danke")
                Globals.ThisAddIn.Aufgabenbereich_global.Visible = True
            Else
                ' The expiry message appears only if a licence file exists or a free test licence
                ' was downloaded before. The pane is hidden in either case.
                If System.IO.File.Exists(Environ("APPDATA") & "\check.sys") Or localSettings.Default.freetestlicencedownloaded = True Then
                    If localSettings.Default.Sprache = "DE" Then
                        VB.MsgBox("Ihre Testversion ist abgelaufen oder nicht aktiviert.", MsgBoxStyle.Information, TOOLBARNAME)
                    End If
                    If localSettings.Default.Sprache = "EN" Then
                        VB.MsgBox("Your testversion has expired or is not activated.", MsgBoxStyle.Information, TOOLBARNAME)
                    End If
                End If

                Globals.ThisAddIn.Aufgabenbereich_global.Visible = False

            End If

        End If

Setninfo:

    End Sub

    ''' <summary>
    ''' Student_Lizenz_abruf runs only while the licence is invalid. It downloads a key file to
    ''' C:\temp\system.fc and builds a key from it with the same even-position and dash scheme as
    ''' the trial key. It stores that key and deletes the file. An empty download shows the support
    ''' message. Download or read failures go to Fehler.
    ''' </summary>
    Public Sub Student_Lizenz_abruf()

        If localSettings.Default.debugmeldungen = True Then
            VB.MsgBox("Studiabruf geladen")
        End If

        ' The stale file is removed first, because DownloadFile without the overwrite argument
        ' refuses an existing target.
        If System.IO.File.Exists("C:\temp\system.fc") Then
            System.IO.File.Delete("C:\temp\system.fc")
        End If

        On Error GoTo Fehler

        If licence_ok() = False Then


            My.Computer.Network.DownloadFile("http://www.vendor.example/Downloads/Lizenzkey_student_online.txt", "C:\temp\system.fc")

            Dim lizenz_id As String = My.Computer.FileSystem.ReadAllText("C:\temp\system.fc")

            Dim text As String = ""

            ' Empty downloaded text skips the loop, so text stays "" and the support branch below
            ' runs.
            If lizenz_id.ToString <> "" Then
                Dim i As Integer
                For i = 1 To 51 Step 1
                    If i = 11 Or i = 22 Or i = 31 Or i = 42 Then
                        text = text & "-"
                    End If
                    If (i Mod 2) = 0 Then
                        text = text & VB.Mid(lizenz_id.ToString, i, 1)
                    End If
                Next
            End If

            ' The key is stored even when it is empty.
            localSettings.Default.user_licence = text
            System.IO.File.Delete("C:\temp\system.fc")

            If text = "" Then
                If localSettings.Default.Sprache = "DE" Then
                    VB.MsgBox("Die Lizenz wurde nicht bereitgestellt. Bitte kontaktieren Sie unseren Support.", MsgBoxStyle.Exclamation)
                End If
                If localSettings.Default.Sprache = "EN" Then
                    VB.MsgBox("The licence was not provided. Please contact our support.", MsgBoxStyle.Exclamation)
                End If
                Process.Start("http://www.vendor.example/kontakt/")
            Else
                ribbon.Invalidate()
            End If
        End If
        ' This exit keeps the normal path from falling into the error messages at Fehler.
        Exit Sub
Fehler:
        If localSettings.Default.Sprache = "DE" Then
            VB.MsgBox("Die Lizenz konnte nicht abgerufen werden. Stellen Sie sicher, dass Sie mit dem Internewt verbunden sind.", MsgBoxStyle.Critical)
        End If
        If localSettings.Default.Sprache = "EN" Then
            VB.MsgBox("Licence not found - please make sure you are connencted to the internet.", MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>
    ''' A count of 1 means the presentation about to close is the last one. In that case the ribbon
    ''' is switched to the Home tab.
    ''' </summary>
    Sub presentation_before_close()

        If localSettings.Default.debugmeldungen = True Then
            VB.MsgBox("presentation_before_close")
        End If


        If ppt.Presentations.Count = 1 Then
            ribbon.ActivateTabMso("TabHome")

            If localSettings.Default.debugmeldungen = True Then
                VB.MsgBox("presentation_before_close letzte Präse")
            End If
        End If
    End Sub

    ''' <summary>
    ''' presentation_close_final acts only when the last presentation is closing. It records that
    ''' presentation's first window state and a just-closed flag. It saves the settings and runs the
    ''' configuration backup. It then ends the Windows Forms application unless nocompleteshutdown
    ''' is set.
    ''' </summary>
    Sub presentation_close_final()

        If localSettings.Default.debugmeldungen = True Then
            VB.MsgBox("presentation_closefinal")
        End If

        If ppt.Presentations.Count = 1 Then

            If localSettings.Default.debugmeldungen = True Then
                VB.MsgBox("presentation_closefinal letzte Präse")
            End If

            localSettings.Default.windowstatelastwindow = ppt.ActivePresentation.Windows(1).WindowState
            localSettings.Default.preseentationJustClosed = True
            ' Save has to run before Application.Exit, so the window state and flag are persisted.
            localSettings.Default.Save()
            ThisAddIn.config_backup()

            If localSettings.Default.nocompleteshutdown = False Then
                Windows.Forms.Application.Exit()
            End If

        End If
    End Sub

    ''' <summary>
    ''' update refreshes the ribbon and probes protected view, but only in versions "14.0" and
    ''' "15.0". When the protected-view flag is set, it hides both task panes. The
    ''' TimerEventProcessor calls it periodically and on fast requests.
    ''' </summary>
    Public Sub update()

        If localSettings.Default.debugmeldungen = True Then
            VB.MsgBox("update")

        End If

        If localSettings.Default.user_licence = "" Then
            ribbon.Invalidate()
        End If


        If ppt.Version = "14.0" Or ppt.Version = "15.0" Then
            ' If the probe raises, control lands on Fehler with a non-empty error description, and
            ' the flag is cleared. On success the code falls through to the same label with no
            ' error, so the flag set above stays true. Other versions leave the flag as it was.
            On Error GoTo Fehler
            If ppt.ActiveProtectedViewWindow.Active = MsoTriState.msoTrue Then
                localSettings.Default.test_GeschAns_aktiv = True
            End If
Fehler:
            If VB.Err.Description <> "" Then
                localSettings.Default.test_GeschAns_aktiv = False
            End If
        End If

        ' From here on, failures while touching the ribbon or the panes are skipped.
        On Error Resume Next

        ' Both branches invalidate the ribbon. Only protected view also hides the colour pane and
        ' the position pane.
        If localSettings.Default.test_GeschAns_aktiv = True Then
            ribbon.Invalidate()
            Globals.ThisAddIn.Aufgabenbereich_global.Visible = False
            Globals.ThisAddIn.Aufgabenbereich_position_global.Visible = False
        End If

        If localSettings.Default.test_GeschAns_aktiv = False Then
            ribbon.Invalidate()
        End If

    End Sub

    ''' <summary>
    ''' btn_travel_click toggles a white cover shape named FC_Anonymizer on every custom layout of
    ''' every design. The presentation tag FC_Anonymized = "an" records that the cover is present. A
    ''' click with the tag set removes the shapes and the tag. A click without it adds both.
    ''' </summary>
    Public Sub btn_travel_click(ByVal control As IRibbonControl)

        If licence_ok() = False Then
            ablaufinfo()
        Else
            If ppt.Presentations.Count = 0 Then
                If localSettings.Default.Sprache = "DE" Then
                    VB.MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
                If localSettings.Default.Sprache = "EN" Then
                    VB.MsgBox("No presentation found!", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
            Else
                On Error Resume Next
                If IsError(ActiveSlide.Shapes.Count) = True Then
                    If localSettings.Default.Sprache = "DE" Then
                        VB.MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                    End If
                    If localSettings.Default.Sprache = "EN" Then
                        VB.MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                    End If
                Else
                    On Error GoTo 0

                    Dim neueform As New Object

                    ' The tag decides the direction of the toggle, so adding and removing must
                    ' keep it in step with the shapes.
                    If ppt.ActivePresentation.Tags.Item("FC_Anonymized") = "an" Then

                        Dim designNr As Integer
                        For designNr = 1 To ppt.ActivePresentation.Designs.Count Step 1
                            Dim layoutNr As Integer
                            For layoutNr = 1 To ppt.ActivePresentation.Designs(designNr).SlideMaster.CustomLayouts.Count
                                ' Any failure from here on jumps to Weiter at the very end, which
                                ' ends the method without a message.
                                On Error GoTo Weiter

                                ppt.ActivePresentation.Designs(designNr).SlideMaster.CustomLayouts(layoutNr).Shapes("FC_Anonymizer").Delete()
                                ppt.ActivePresentation.Tags.Delete("FC_Anonymized")
                                On Error GoTo 0
                            Next
                        Next
                        ppt.ActivePresentation.Tags.Delete("FC_Anonymized")

                        ' In version "12.0", the view is switched to slide sorter and back to
                        ' normal after the layouts change.
                        If ppt.Version = "12.0" Then
                            ppt.ActiveWindow.ViewType = PpViewType.ppViewSlideSorter
                            ppt.ActiveWindow.ViewType = PpViewType.ppViewNormal
                        End If

                        Exit Sub
                    End If

                    Dim i As Integer
                    For i = 1 To ppt.ActivePresentation.Designs.Count Step 1
                        Dim b As Integer
                        For b = 1 To ppt.ActivePresentation.Designs(i).SlideMaster.CustomLayouts.Count
                            ' The rectangle starts at (1,1) and is 1 point smaller than the first
                            ' master in each direction. For example, a 960 by 540 master gives a
                            ' 959 by 539 rectangle whose right and bottom edges sit at 960 and
                            ' 540.
                            neueform = ppt.ActivePresentation.Designs(i).SlideMaster.CustomLayouts(b).Shapes.AddShape(MsoAutoShapeType.msoShapeRectangle, 1, 1, ppt.ActivePresentation.SlideMaster.Width - 1, ppt.ActivePresentation.SlideMaster.Height - 1)
                            neueform.Fill.forecolor.RGB = VB.RGB(255, 255, 255)
                            neueform.line.visible = False
                            ' The removal branch finds the shapes by this exact name.
                            neueform.name = "FC_Anonymizer"
                        Next
                    Next

                    ' Setting the tag makes the next click take the removal branch.
                    ppt.ActivePresentation.Tags.Add("FC_Anonymized", "an")

                    If ppt.Version = "12.0" Then
                        ppt.ActiveWindow.ViewType = PpViewType.ppViewSlideSorter
                        ppt.ActiveWindow.ViewType = PpViewType.ppViewNormal
                    End If

                    Exit Sub
                End If
            End If
        End If
Weiter:
    End Sub

    Public Sub btn_neu_click(ByVal control As IRibbonControl)
        If licence_ok() = False Then
            ablaufinfo()
        Else
            ' The new presentation is added and the add-in's tab is brought to the front.
            ppt.Presentations.Add()
            ribbon.ActivateTab("tab_Zalrino")
        End If
    End Sub

    Public Sub btn_open_click(ByVal control As IRibbonControl)
        If licence_ok() = False Then
            ablaufinfo()
        Else
            Dim oDlg As New Windows.Forms.OpenFileDialog
            With oDlg
                .Filter = "alle Dateien|*.*|PPT Presentation|*.pptx; *.ppt|PPT Vorlage|*.potx"
                ' FilterIndex is 1-based, so 2 preselects the PPT Presentation filter.
                .FilterIndex = 2
                .Multiselect = False
                .CheckFileExists = True
            End With
            oDlg.ShowDialog()

            Dim header As String = oDlg.FileName
            ' Cancelling the dialog leaves FileName empty, so nothing is opened.
            If header <> "" Then
                ' The flags are ReadOnly false, Untitled false and WithWindow true, so the chosen
                ' file opens for editing.
                ppt.Presentations.Open(header, MsoTriState.msoFalse, MsoTriState.msoFalse, MsoTriState.msoTrue)
                ribbon.ActivateTab("tab_Zalrino")
            End If

        End If

    End Sub

    Public Sub btn_explorer_click(ByVal control As IRibbonControl)

        If localSettings.Default.debugmeldungen = True Then
            VB.MsgBox("btn_explorer_click geladen")
        End If

        If licence_ok() = False Then
            ablaufinfo()
        ElseIf localSettings.Default.test_GeschAns_aktiv = True Then
            If localSettings.Default.Sprache = "DE" Then
                VB.MsgBox("Bitte geschützte Ansicht deaktivieren.", MsgBoxStyle.Information, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                VB.MsgBox("Please deactivate protected view.", MsgBoxStyle.Information, TOOLBARNAME)
            End If
        Else

            ' Without an open presentation, reading ActivePresentation fails and jumps to the
            ' message at FehlerMD.
            On Error GoTo FehlerMD
            Dim pStart As New System.Diagnostics.ProcessStartInfo

            Dim DateiPfad As String = ppt.ActivePresentation.FullName

            ' The /e,/select, arguments make Explorer open the folder with the file highlighted.
            ' An empty FullName starts Explorer with no arguments.
            If DateiPfad <> "" Then
                pStart.Arguments = "/e,/select," & DateiPfad & ""
            End If

            pStart.FileName = "explorer.exe"
            Process.Start(pStart)
            ' This exit keeps a successful start from falling into the error messages.
            Exit Sub

FehlerMD:
            If localSettings.Default.Sprache = "DE" Then
                VB.MsgBox("Es ist keine Präsentation geöffnet.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                VB.MsgBox("No presentation found.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
        End If
    End Sub

#End Region

End Class
