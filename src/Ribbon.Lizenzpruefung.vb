' Decides which PowerPoint ribbon controls are visible and enabled, based on the licence state,
' the localSettings flag test_GeschAns_aktiv and how many shapes are selected. It also handles
' licence key entry and expiry reminders. licence_ok maps the stored key, through a function
' picked by the assembly's Trademark edition, to a timespan. It adds that to a fixed launch date
' and writes today and the end date into localSettings, which lizenzerinnerung then reads.
' licence_single_ok unlocks fixed lists of control IDs for two particular keys.
' licence_input_click stores the typed key and calls ribbon.Invalidate so PowerPoint re-queries
' getvisible and getenabled.
Imports Office = Microsoft.Office.Core
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint


Partial Public Class Ribbon
    Implements Office.IRibbonExtensibility

    '_________________form modul_______________


    Public Function getvisible(ByVal control As Office.IRibbonControl) As Boolean
        ' grp_Ablauf follows its own rule: it is shown only when neither a full licence nor a
        ' single-version key (checked through its "Single_Versions" entry) is valid, and the flag
        ' checks below do not apply to it.
        If control.Id = "grp_Ablauf" Then
            If licence_ok() Then
                getvisible = False
            Else
                If licence_single_ok("Single_Versions") Then
                    getvisible = False
                Else
                    getvisible = True
                End If

            End If

        Else
            ' grp_testversion is hidden in every state.
            If control.Id = "grp_testversion" Then
                getvisible = False
                Exit Function
            End If
            ' grp_protected is the only group shown while test_GeschAns_aktiv is set; the Else
            ' branch hides every other control ID in that state, before any licence check.
            If control.Id = "grp_protected" Then
                If localSettings.Default.test_GeschAns_aktiv = True Then
                    getvisible = True
                Else
                    getvisible = False
                End If
                Exit Function
            Else
                If localSettings.Default.test_GeschAns_aktiv = True Then
                    getvisible = False
                    Exit Function
                End If
            End If
            ' Without a valid full licence, every remaining control is hidden; single-version keys
            ' do not count here.
            If licence_ok() = True Then
                If control.Id = "grp_Tabelle" Then
                    getvisible = localSettings.Default.tabelle
                    Exit Function
                End If
                If control.Id = "grp_Links" Then
                    getvisible = localSettings.Default.links
                    Exit Function
                End If
                If control.Id = "btn_Vorlage_en" Then
                    getvisible = globalSettings.Default.template_english_exists
                    Exit Function
                End If
                If control.Id = "TextBoxInsert" Then
                    ' TextBoxInsert and btn_Textfeld are mutually exclusive: exactly one of them
                    ' is visible, depending on whether setting_chosen equals "Present".
                    If localSettings.Default.setting_chosen = "Present" Then
                        getvisible = True
                    Else
                        getvisible = False
                    End If
                    Exit Function
                End If
                If control.Id = "btn_Textfeld" Then
                    If localSettings.Default.setting_chosen <> "Present" Then
                        getvisible = True
                    Else
                        getvisible = False
                    End If
                    Exit Function
                End If
                If control.Id = "btn_TextZusammen_dummy" Then
                    ' The dummy, merge and split buttons take turns by selection size. With 0
                    ' shapes (or no readable shape selection) only the dummy shows. With 1 shape
                    ' only btn_TextTrennen shows. With 3 shapes only btn_TextZusammen shows.
                    getvisible = Not anz_sel_shapes_between(1, 10000000)
                    Exit Function
                End If
                If control.Id = "btn_TextZusammen" Then
                    getvisible = anz_sel_shapes_between(2, 1000000000)
                    Exit Function
                End If
                If control.Id = "btn_TextTrennen" Then
                    getvisible = anz_sel_shapes_between(1, 1)
                    Exit Function
                End If
                ' Any other ID is visible by default once licensed and not in test_GeschAns_aktiv
                ' mode.
                getvisible = True
            Else
                getvisible = False
                Exit Function
            End If
        End If

    End Function

    ''' <summary>
    ''' Uses the opposite default to getvisible: an ID not listed here ends up disabled.
    ''' </summary>
    Public Function getenabled(ByVal control As Office.IRibbonControl) As Boolean

        ' With no open presentation, every control is disabled before any licence or selection
        ' check.
        If ppt.Presentations.Count = 0 Then
            getenabled = False
        Else
            ' Only the full licence is checked; a single-version key alone leaves every control
            ' disabled here.
            If licence_ok() = True Then
                If control.Id = "btn_FSpeichern" Then
                    ' This and the similar checks below switch the control off while
                    ' test_GeschAns_aktiv is set.
                    getenabled = Not localSettings.Default.test_GeschAns_aktiv
                    Exit Function
                End If
                If control.Id = "btn_FolienPerMail" Then
                    getenabled = Not localSettings.Default.test_GeschAns_aktiv
                    Exit Function
                End If

                If control.Id = "btn_DiagrammBibo" Then
                    ' The library buttons depend on global settings that record whether the
                    ' diagram and flex libraries exist.
                    getenabled = globalSettings.Default.library_diagram_exists
                    Exit Function
                End If
                If control.Id = "btn_flexBibo" Then
                    getenabled = globalSettings.Default.library_flex_exists
                    Exit Function
                End If
                If control.Id = "btn_deutsch" Then
                    getenabled = Not localSettings.Default.test_GeschAns_aktiv
                    Exit Function
                End If
                If control.Id = "btn_englisch" Then
                    getenabled = Not localSettings.Default.test_GeschAns_aktiv
                    Exit Function
                End If
                If control.Id = "btn_englisch_UK" Then
                    getenabled = Not localSettings.Default.test_GeschAns_aktiv
                    Exit Function
                End If
                If control.Id = "btn_fusszeile_ausrichten" Then
                    getenabled = Not localSettings.Default.test_GeschAns_aktiv
                    Exit Function
                End If
                If control.Id = "btn_dateiname_anzeigen" Then
                    getenabled = Not localSettings.Default.test_GeschAns_aktiv
                    Exit Function
                End If
                If control.Id = "btn_Seitenzahlen_anzeigen" Then
                    getenabled = Not localSettings.Default.test_GeschAns_aktiv
                    Exit Function
                End If
                If control.Id = "btn_travel" Then
                    getenabled = Not localSettings.Default.test_GeschAns_aktiv
                    Exit Function
                End If
                If control.Id = "btn_Settings" Then
                    getenabled = Not localSettings.Default.test_GeschAns_aktiv
                    Exit Function
                End If
                If control.Id = "btn_cdcheck" Then
                    getenabled = Not localSettings.Default.test_GeschAns_aktiv
                    Exit Function
                End If


                If control.Id = "btn_aufzaehl1" Then
                    ' Selection-based buttons: a lower bound of 1 needs at least one selected
                    ' shape, and 2 needs at least two. The large upper bound effectively means no
                    ' upper limit.
                    getenabled = anz_sel_shapes_between(1, 1000000000)
                    Exit Function
                End If
                If control.Id = "btn_aufzaehl2" Then
                    getenabled = anz_sel_shapes_between(1, 1000000000)
                    Exit Function
                End If
                If control.Id = "btn_hervorheben" Then
                    getenabled = anz_sel_shapes_between(1, 1000000000)
                    Exit Function
                End If
                If control.Id = "btn_TextFormat" Then
                    getenabled = anz_sel_shapes_between(1, 1000000000)
                    Exit Function
                End If
                If control.Id = "btn_Sonderzeichen" Then
                    getenabled = Not localSettings.Default.test_GeschAns_aktiv
                    Exit Function
                End If
                If control.Id = "btn_unformatiertEinfuegen" Then
                    ' Pasting unformatted text needs exactly one selected shape.
                    getenabled = anz_sel_shapes_between(1, 1)
                    Exit Function
                End If
                If control.Id = "mnu_Zeilenabstand" Then
                    getenabled = anz_sel_shapes_between(1, 1000000000)
                    Exit Function
                End If
                If control.Id = "btn_Vergroessern" Then
                    getenabled = anz_sel_shapes_between(1, 1000000000)
                    Exit Function
                End If
                If control.Id = "btn_Verkleinern" Then
                    getenabled = anz_sel_shapes_between(1, 1000000000)
                    Exit Function
                End If
                If control.Id = "btn_Hoehe" Then
                    getenabled = anz_sel_shapes_between(2, 1000000000)
                    Exit Function
                End If
                If control.Id = "btn_Breite" Then
                    getenabled = anz_sel_shapes_between(2, 1000000000)
                    Exit Function
                End If
                If control.Id = "btn_Groesse" Then
                    getenabled = anz_sel_shapes_between(2, 1000000000)
                    Exit Function
                End If
                If control.Id = "btn_FitScreen" Then
                    getenabled = anz_sel_shapes_between(1, 1000000000)
                    Exit Function
                End If
                If control.Id = "btn_Stapel_h" Then
                    getenabled = anz_sel_shapes_between(2, 1000000000)
                    Exit Function
                End If
                If control.Id = "btn_Stapel_v" Then
                    getenabled = anz_sel_shapes_between(2, 1000000000)
                    Exit Function
                End If
                If control.Id = "btn_Tausch" Then
                    ' Swapping needs exactly two shapes: with 3 selected, 3 <= 2 fails and the
                    ' button is disabled.
                    getenabled = anz_sel_shapes_between(2, 2)
                    Exit Function
                End If
                If control.Id = "btn_Zauberhut" Then
                    getenabled = anz_sel_shapes_between(2, 1000000000)
                    Exit Function
                End If
                If control.Id = "gal_Schilder" Then
                    getenabled = Not localSettings.Default.test_GeschAns_aktiv
                    Exit Function
                End If
                If control.Id = "gal_Karten" Then
                    getenabled = Not localSettings.Default.test_GeschAns_aktiv
                    Exit Function
                End If
                If control.Id = "gal_Flaggen" Then
                    getenabled = Not localSettings.Default.test_GeschAns_aktiv
                    Exit Function
                End If
                If control.Id = "gal_Stuff" Then
                    getenabled = Not localSettings.Default.test_GeschAns_aktiv
                    Exit Function
                End If

                ' Unlisted IDs are disabled even when the licence is valid.
                getenabled = False
                Exit Function
            Else
                getenabled = False
                Exit Function
            End If
        End If
    End Function


    ''' <summary>
    ''' Returns True when the active window's shape selection count lies within min..max inclusive.
    ''' If reading Selection.ShapeRange raises an error, On Error jumps to L0 and the function
    ''' returns its unassigned default, False. The same happens when the count is below min (the
    ''' Exit Function path).
    ''' </summary>
    Public Function anz_sel_shapes_between(ByVal min As Integer, ByVal max As Integer) As Boolean
        On Error GoTo L0
        If Me.ppt.ActiveWindow.Selection.ShapeRange.Count >= min Then
            If Me.ppt.ActiveWindow.Selection.ShapeRange.Count <= max Then
                Return True
            Else
                Return False
            End If
        Else
            ' The return value was never set, so this exit yields False.
            Exit Function
        End If
        Exit Function
L0:
        Exit Function

    End Function


    ''' <summary>
    ''' Runs Test_Lizenz_berechnung only when test_GeschAns_aktiv is off and Fraudchecker_active is
    ''' on; otherwise the click does nothing beyond the optional debug message.
    ''' </summary>
    Public Sub btn_testversion_click(ByVal control As Office.IRibbonControl)
        If localSettings.Default.debugmeldungen Then MsgBox("Testversionsscreen gestartet")

        If Not localSettings.Default.test_GeschAns_aktiv Then
            If localSettings.Default.Fraudchecker_active Then
                Test_Lizenz_berechnung()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows a welcome prompt when no key is stored, then an expiry warning when the licence end
    ''' date is close. It does nothing while test_GeschAns_aktiv is set.
    ''' </summary>
    Public Sub lizenzerinnerung()
        If localSettings.Default.debugmeldungen Then MsgBox("Lizenzerinnerung gestartet")
        If Not localSettings.Default.test_GeschAns_aktiv Then
            If localSettings.Default.user_licence = "" Then
                ' Test and Student editions skip the welcome prompt. The DE message is bilingual,
                ' and a Sprache other than DE or EN shows nothing.
                If Not (My.Application.Info.Trademark = "Test" Or My.Application.Info.Trademark = "Student") Then
                    If localSettings.Default.Sprache = "DE" Then MsgBox("Hallo " & GetUserName() & "," & vbNewLine & "herzlich Willkommen bei der ZalriNo-Toolbar." & vbNewLine & "Bitte geben Sie den Lizenzkey oben in die Toolbar ein." & vbNewLine & vbNewLine & vbNewLine & "Hello " & GetUserName() & vbNewLine & "A warm welcome to the ZalriNo toolbar." & vbNewLine & "Please enter your licence key in the toolbar above." & vbNewLine & vbNewLine & "You can use the options menu to change the language to English afterwards.", MsgBoxStyle.Information, TOOLBARNAME)
                    If localSettings.Default.Sprache = "EN" Then MsgBox("Hello " & GetUserName() & "," & vbNewLine & "a warm welcome to the ZalriNo toolbar." & vbNewLine & "Please enter your licence key in the toolbar above.", MsgBoxStyle.Information, TOOLBARNAME)
                End If
            End If
            ' licence_ok refreshes localSettings heute and licencedate, and the lines below read
            ' both of them, so this call must come first.
            If licence_ok() = True Then

                Dim testenddatum As Date = "1.2.2013"
                Dim Startdatum As Date = "1.1.2013"

                ' The warning threshold is the span between the two literal dates. For example, if
                ' that span is 31 days and the end date is 10 days away, 10 < 31 holds and the
                ' message reports 10 days.
                Dim testlaufzeit As TimeSpan = testenddatum - Startdatum
                Dim licence_timespan_ As TimeSpan = localSettings.Default.licencedate - localSettings.Default.heute

                If localSettings.Default.licencedate - localSettings.Default.heute < testlaufzeit Then
                    If localSettings.Default.heute - localSettings.Default.heute < testlaufzeit Then

                        ' The Privat edition words the warning as the version becoming outdated;
                        ' all other editions say the licence expires.
                        If My.Application.Info.Trademark = "Privat" Then
                            If localSettings.Default.Sprache = "DE" Then
                                MsgBox("Achtung!" & vbNewLine & "Diese Version der ZalriNo-Toolbar veraltet in " & licence_timespan_.TotalDays.ToString & " Tagen." & vbNewLine & "Bitte laden Sie eine aktuelle Version der Zalrino-Toolbar herunter!", MsgBoxStyle.Exclamation, TOOLBARNAME)
                            End If
                            If localSettings.Default.Sprache = "EN" Then
                                MsgBox("Warning!" & vbNewLine & "This version of the ZalriNo expires in " & licence_timespan_.TotalDays.ToString & " days." & vbNewLine & "Please download a new version of the ZalriNo-Toolbar!", MsgBoxStyle.Exclamation, TOOLBARNAME)
                            End If
                        Else
                            If localSettings.Default.Sprache = "DE" Then MsgBox("Achtung!" & vbNewLine & "Ihre Lizenz für die ZalriNo-Toolbar läuft in " & licence_timespan_.TotalDays.ToString & " Tagen ab.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                            If localSettings.Default.Sprache = "EN" Then MsgBox("Warning!" & vbNewLine & "Your licence for the ZalriNo toolbar turns invalid in " & licence_timespan_.TotalDays.ToString & " days.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The typed text is saved as the licence key immediately, before validation, so licence_ok and
    ''' licence_single_ok below evaluate it.
    ''' </summary>
    Public Sub licence_input_click(ByVal control As Office.IRibbonControl, ByRef text As String)
        localSettings.Default.user_licence = text

        ' The text "reset1" opens a second prompt for a reset code. On the reset path the stored
        ' key stays "reset1".
        If text = "reset1" Then
            Dim reset As String = ""

            If localSettings.Default.Sprache = "DE" Then reset = InputBox("Bitte Code eingeben.", TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then reset = InputBox("Please enter code.", TOOLBARNAME)
            ' If the prompt returns empty (cancelled, or Sprache is neither DE nor EN), execution
            ' falls through to the normal licence check below.
            If reset <> "" Then
                Dim tag, monat, jahr As String
                Dim einTag As TimeSpan = TimeSpan.FromDays(1)
                ' Day and month are zero-padded to two digits (the 5th becomes "05"), and the year
                ' is Today.Year. The expected code joins day, month, the fixed middle text and the
                ' year.
                If Today.Day < 10 Then
                    tag = "0" & Today.Day

                Else
                    tag = Today.Day
                End If

                If Today.Month < 10 Then
                    monat = "0" & Today.Month
                Else
                    monat = Today.Month
                End If

                jahr = Today.Year
                If reset = tag & monat & "-RESET-CODE-PLACEHOLDER-" & jahr Then
                    If localSettings.Default.Sprache = "DE" Then MsgBox("Reset erfolgreich!", MsgBoxStyle.Information, TOOLBARNAME)
                    If localSettings.Default.Sprache = "EN" Then MsgBox("Reset successful!", MsgBoxStyle.Information, TOOLBARNAME)
                    ' A valid code sets the stored gestern to the day before today and persists
                    ' the settings right away.
                    localSettings.Default.gestern = Today - einTag
                    localSettings.Default.Save()
                Else
                    If localSettings.Default.Sprache = "DE" Then MsgBox("Code ungültig!", MsgBoxStyle.Critical, TOOLBARNAME)
                    If localSettings.Default.Sprache = "EN" Then MsgBox("Code invalid!", MsgBoxStyle.Critical, TOOLBARNAME)
                    Exit Sub
                End If

                ' Invalidate makes PowerPoint call getvisible and getenabled again. The task pane
                ' is then shown.
                ribbon.Invalidate()

                Globals.ThisAddIn.Aufgabenbereich_global.Visible = True
                Exit Sub
            End If
        End If

        ' The key is accepted if it is a valid full licence or one of the single-version keys.
        If (licence_ok() = True Or licence_single_ok("Single_Versions")) Then

            ' The key stays cleared while the terms dialog is open. It is stored again only if the
            ' dialog leaves OKButton.Tag set to "gut"; otherwise it remains empty.
            localSettings.Default.user_licence = ""

            Dim frmLizenz As New Lizenzbedingungen

            ' The update timer is paused during the modal dialog and restarted only after the
            ' ribbon refresh and the re-run of ThisAddIn_Startup with the new key.
            Me.timer_update.Stop()
            frmLizenz.ShowDialog()

            If frmLizenz.OKButton.Tag = "gut" Then
                localSettings.Default.user_licence = text
            Else
                localSettings.Default.user_licence = ""


            End If
            ribbon.Invalidate()
            Globals.ThisAddIn.ThisAddIn_Startup()
            Me.timer_update.Start()

        Else
            ' On this path the rejected key remains stored from the first line of the method; only
            ' the message and a ribbon refresh follow.
            If licence_ok() = False Then
                If localSettings.Default.Sprache = "DE" Then MsgBox("Lizenz ungültig!", MsgBoxStyle.Critical, TOOLBARNAME)
                If localSettings.Default.Sprache = "EN" Then MsgBox("Licence invalid!", MsgBoxStyle.Critical, TOOLBARNAME)
                ribbon.Invalidate()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Supplies the licence_input box's text: "Key" for that control, and an empty string for any
    ''' other. The function has no declared type, so it returns Object.
    ''' </summary>
    Public Function gettext(ByVal control As Office.IRibbonControl)

        If control.Id = "licence_input" Then
            gettext = "Key"
        Else
            gettext = ""
        End If
    End Function


    ''' <summary>
    ''' Ribbon callback that passes the control's own Id to licence_single_ok.
    ''' </summary>
    Public Function check_licence_single(ByVal control As Office.IRibbonControl) As Boolean
        Return licence_single_ok(control.Id)
    End Function

    ''' <summary>
    ''' Grants access to individual control IDs only in the "Voll" edition. Each of the two fixed
    ''' keys unlocks its own list of IDs, and any other key or ID returns False. Both lists include
    ''' "Single_Versions", which getvisible uses to hide grp_Ablauf.
    ''' </summary>
    Public Function licence_single_ok(ByVal identifier As String) As Boolean
        If My.Application.Info.Trademark <> "Voll" Then Return False
        If localSettings.Default.user_licence = "LICENCE-KEY-PLACEHOLDER-1" Then 'DatenfelderFenster(), Ampel , Harvey
            If identifier = "btn_datafieldexplorer_single" Then Return True
            If identifier = "Datenfelderfenster" Then Return True
            If identifier = "separator_xls_single_1" Then Return True
            If identifier = "btn_Ampel_single" Then Return True
            If identifier = "Ampel" Then Return True
            If identifier = "separator_xls_single_2" Then Return True
            If identifier = "btn_Harvey_single" Then Return True
            If identifier = "Harvey" Then Return True
            If identifier = "separator_xls_single_3" Then Return True
            If identifier = "Single_Versions" Then Return True

            If identifier = "mnu_help_single" Then Return True
            If identifier = "btn_handbuch_single" Then Return True
            If identifier = "btn_kontakt_single" Then Return True
            If identifier = "btn_Upgrade_single" Then Return True
            If identifier = "btn_change_Sprache_single" Then Return True

            If identifier = "lbl_Lic_single" Then Return True
            If identifier = "lbl_Lic_single2" Then Return True

            Return False
        End If

        ' The second key unlocks the agenda-related IDs plus the shared help, contact, upgrade and
        ' language entries.
        If localSettings.Default.user_licence = "LICENCE-KEY-PLACEHOLDER-2" Then
            If identifier = "spb_agenda_single" Then Return True

            If identifier = "btn_agenda_single" Then Return True
            If identifier = "btn_agenda_click" Then Return True
            If identifier = "mnu_agenda_single" Then Return True
            If identifier = "btn_renew_agenda_single" Then Return True
            If identifier = "btn_renew_agenda_click" Then Return True
            If identifier = "btn_del_agenda_single" Then Return True
            If identifier = "btn_del_agenda_click" Then Return True

            If identifier = "btn_agenda_hlp_single" Then Return True
            If identifier = "btn_agenda_hlp_click" Then Return True
            If identifier = "mnu_agenda_adv_single" Then Return True

            If identifier = "btn_define_agenda_marker_single" Then Return True
            If identifier = "btn_define_agenda_marker_click" Then Return True
            If identifier = "btn_define_agenda_Nummer_single" Then Return True
            If identifier = "btn_define_agenda_Nummer_click" Then Return True

            If identifier = "btn_Show_agenda_Nummer_single" Then Return True
            If identifier = "btn_Show_agenda_Nummer_click" Then Return True
            If identifier = "btn_Hide_agenda_Nummer_single" Then Return True
            If identifier = "btn_Show_agenda_Nummer_click" Then Return True

            If identifier = "btn_AgendaLinksOn_single" Then Return True
            If identifier = "btn_AgendaLinksOn_click" Then Return True


            If identifier = "Single_Versions" Then Return True

            If identifier = "mnu_help_single" Then Return True

            If identifier = "btn_agenda_hlp_single2" Then Return True


            If identifier = "btn_kontakt_single" Then Return True
            If identifier = "btn_Upgrade_single" Then Return True
            If identifier = "btn_change_Sprache_single" Then Return True

            If identifier = "btn_Agenda_TextInFront_click" Then Return True
            If identifier = "btn_Agenda_TextInFront_single" Then Return True

            Return False
        End If
        Return False
    End Function


    ''' <summary>
    ''' Ribbon callback form of licence_ok; the control argument is ignored.
    ''' </summary>
    Public Function check_licence(ByVal control As Office.IRibbonControl) As Boolean
        Return licence_ok()

    End Function

    ''' <summary>
    ''' Returns True while today is on or before the licence end date. It has no declared return
    ''' type, so the Boolean comes back as Object.
    ''' </summary>
    Public Function licence_ok()

        ' An empty key returns False before heute or licencedate are touched, so both keep their
        ' previous stored values.
        If localSettings.Default.user_licence = "" Then
            Return False
        End If
        Dim today_ As Date = Date.Today
        ' Today is stored so that lizenzerinnerung can compute the remaining days.
        localSettings.Default.heute = today_


        Dim launchdate As Date = "01.01.2013"
        Dim testdate As Date = "01.01.2013"

        Dim licence_timespan As TimeSpan
        ' The edition from the assembly's Trademark picks the key-to-timespan function. If no
        ' edition matches, the timespan stays zero and the end date equals the launch date.
        If My.Application.Info.Trademark = "Voll" Then

            licence_timespan = licencedates(localSettings.Default.user_licence)

        End If
        If My.Application.Info.Trademark = "Test" Then

            licence_timespan = licencedates_Test(localSettings.Default.user_licence)

        End If
        If My.Application.Info.Trademark = "Student" Then

            licence_timespan = licencedates_student(localSettings.Default.user_licence)

        End If
        If My.Application.Info.Trademark = "Privat" Then

            licence_timespan = licencedates_privat(localSettings.Default.user_licence)

        End If
        ' The end date is the launch date plus the key's timespan; for a 400-day span, the licence
        ' runs until 400 days after launch. The end date is stored in localSettings.licencedate.
        Dim ende_licence As Date = launchdate + licence_timespan
        localSettings.Default.licencedate = ende_licence

        ' The comparison is inclusive, so the licence is still valid on the end date itself.
        If Date.Compare(ende_licence, today_) >= 0 Then

            Return True
        Else

            ' This branch covers every date after the end date, so together with the first branch
            ' every outcome returns a value.
            If Date.Compare(ende_licence, today_) < 0 Then

                Return False

            End If

        End If


    End Function


End Class
