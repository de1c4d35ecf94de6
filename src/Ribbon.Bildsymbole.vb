' Serves the ribbon callbacks of a PowerPoint add-in. Click handlers open the data field window,
' reset the stored licence key and switch the UI language, while getpressed, getimage and
' GetItemCount answer the ribbon's questions about toggle state, icon and gallery size by matching
' control.Id. The click handlers share a gate order: an optional debug message box, then a licence
' check that calls ablaufinfo and leaves when it fails. All handlers share state through
' localSettings.Default. The language toggle and the licence reset also set timer_update_schnell
' after changing settings. Several image and pressed results depend on the current selection or on
' settings, so they reflect whatever is true when the ribbon calls them.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports Microsoft.Office.Tools.Ribbon

Partial Public Class Ribbon

    ''' <summary>
    ''' Used as the title of the licence reset confirmation box, while the other messages in this
    ''' file use TOOLBARNAME.
    ''' </summary>
    Public Const TABNAME As String = "ZalriNo"

    ''' <summary>
    ''' Checks run in a fixed order: licence, test mode, an open presentation, normal view, then a
    ''' readable active slide. Only when every check passes does it open the data field window
    ''' through ThisAddIn.
    ''' </summary>
    Public Sub btn_datafieldexplorer_click(ByVal control As IRibbonControl)
        'Holt, über den entsprechenden Button, einmalig die DataFieldExplorer-Funktion aus dem Framework

        If localSettings.Default.debugmeldungen Then
            MsgBox("btn_create_field_click geladen")
        End If

        'Check Lizenz
        If licence_ok() = False And Not licence_single_ok(control.Id) Then
            ablaufinfo()
            Exit Sub
            'Validation check ongoing
        ElseIf localSettings.Default.test_GeschAns_aktiv = True Then
            ' While test_GeschAns_aktiv is True the click ends silently, with no message.
            Exit Sub
        End If

        'checkt vorher, ob eine Presentation geöffnet ist, da bei 0 geöffneten Presentations nicht auf aktive Folie zugegriffen werden kann
        If ppt.Presentations.Count = 0 Then
            ' With any language value other than DE or EN, no message is shown, but the sub still
            ' exits because no presentation is open.
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation, TOOLBARNAME)
            Else
                If localSettings.Default.Sprache = "EN" Then
                    MsgBox("No presentation found!", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
            End If
            ' A view other than normal matches the empty ElseIf branch that follows. Control then
            ' falls out of the If block to errvar and shows the standard view hint.
            Exit Sub

        ElseIf ppt.ActiveWindow.ViewType <> Microsoft.Office.Interop.PowerPoint.PpViewType.ppViewNormal Then
        Else
            'checkt vorher, ob eine Presentation geöffnet und anschließend, ob eine Shape(s) in der Presentation markiert ist
            On Error Resume Next
            ' Runs under Resume Next, so an error while reading ActiveSlide does not stop the sub.
            ' When the check is true, control jumps to the same hint as a wrong view type.
            If IsError(ActiveSlide.Shapes.Count) Then
                GoTo errvar
            End If
            ' Restores normal error handling before opening the window, so errors raised there are
            ' not silently skipped.
            On Error GoTo 0

            ' Exit Sub after this call keeps a successful open from falling through into the
            ' errvar messages below.
            Globals.ThisAddIn.Datenfelderfenster()
            Exit Sub
        End If

' Two paths reach this label: a view type other than normal, and the GoTo from the slide probe.
' Both show the same hint.
errvar:
        If localSettings.Default.Sprache = "DE" Then
            MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
        End If

        If localSettings.Default.Sprache = "EN" Then
            MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, TOOLBARNAME)
        End If

    End Sub

    ''' <summary>
    ''' Attaches to the running Excel instance and looks the name up in that instance's Workbooks. Any
    ''' lookup error is swallowed, so the result is True only when Item returns an object and
    ''' otherwise stays at the Boolean default, False.
    ''' </summary>
    Private Function WkbExists(ByVal sFile As String) As Boolean
        Dim objApp As Excel.Application
        Dim objWkb As Object

        On Error Resume Next
        ' The empty first argument attaches to an already running Excel instance. If none is
        ' running, objApp stays Nothing, the next line errors as well, and the result remains
        ' False.
        objApp = GetObject(, "Excel.Application")
        objWkb = objApp.Workbooks.Item(sFile)
        If Not objWkb Is Nothing Then WkbExists = True
        On Error GoTo 0

    End Function

    ''' <summary>
    ''' Asks for confirmation in the current language, with "Sure?" as the text for any other
    ''' language value. On Yes it clears and saves the stored licence key, hides the global task
    ''' pane and sets timer_update_schnell. On No it changes nothing.
    ''' </summary>
    Public Sub btn_Upgrade_single_click(ByVal control As Microsoft.Office.Core.IRibbonControl)
        If localSettings.Default.debugmeldungen Then
            MsgBox("btn_Upgrade_single_click geladen")
        End If

        If licence_ok() = False And Not licence_single_ok(control.Id) Then
            ablaufinfo()
            Exit Sub
        End If

        'Variablen für Muliti-language
        Dim str_test As String = "Sure?"

        If localSettings.Default.Sprache = "DE" Then
            str_test = "Sind Sie sicher, dass Sie den aktuellen Lizenzcode löschen wollen? Ohne Eingabe eines neuen gültigen Lizenzschlüssels ist dieses Tool nicht einsetzbar." & vbNewLine & vbNewLine & "Wenn Sie einen neuen Schlüssel zum Upgrade auf die komplette ZalriNo-Toolbar eingeben wollen drücken Sie auf 'Ja'!"
        End If

        If localSettings.Default.Sprache = "EN" Then
            str_test = "Are you sure you want to reset the actual licence key? Without a new valid code this tool is not funtioning."
        End If


        ' The MsgBoxResult is held in a String, so the test against vbYes relies on implicit
        ' conversion between the string and the numeric result.
        Dim antwort As String = MsgBox(str_test, MsgBoxStyle.YesNo, TABNAME)

        If antwort = vbYes Then
            ' The empty key is saved at once, so it is already persisted when the next licence
            ' check reads it.
            localSettings.Default.user_licence = ""
            localSettings.Default.Save()

            ' Resume Next stays active to the end of the sub, so a failure while reading or hiding
            ' Aufgabenbereich_global does not prevent timer_update_schnell from being set.
            On Error Resume Next
            If Globals.ThisAddIn.Aufgabenbereich_global.Visible = True Then
                Globals.ThisAddIn.Aufgabenbereich_global.Visible = False
            End If

            ' Set after Save, so this value is not part of the write above.
            localSettings.Default.timer_update_schnell = True

        Else
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Flips between the two languages: DE becomes EN, and every other value, EN, empty or unknown,
    ''' becomes DE. The result is saved before timer_update_schnell is set.
    ''' </summary>
    Public Sub btn_change_Sprache_single_click(control As IRibbonControl)

        If localSettings.Default.debugmeldungen Then
            MsgBox("btn_change_Sprache_single_click geladen")
        End If

        If licence_ok() = False And Not licence_single_ok(control.Id) Then
            ablaufinfo()
            Exit Sub
        End If


        If localSettings.Default.Sprache = "DE" Then
            localSettings.Default.Sprache = "EN"
        Else
            localSettings.Default.Sprache = "DE"
        End If

        localSettings.Default.Save()

        localSettings.Default.timer_update_schnell = True

        Exit Sub
    End Sub

    ''' <summary>
    ''' Returns a toggle state for each control. Test mode forces every control to unpressed.
    ''' tglBtn_Farbfenster always reports pressed, and Ids not listed report unpressed.
    ''' </summary>
    Public Function getpressed(control As IRibbonControl) As Boolean
        If localSettings.Default.test_GeschAns_aktiv Then
            getpressed = False
            Exit Function
        End If

        On Error Resume Next

        If control.Id = "tglBtn_Farbfenster" Then
            getpressed = True
        ElseIf control.Id = "tglbtn_Raster" Then
            ' The grid toggle reads its state from the presentation tag FC_raster, so the state
            ' travels with the active presentation, and only the value "an" counts as on.
            If ppt.ActivePresentation.Tags.Item("FC_raster") = "an" Then
                getpressed = True
            Else : getpressed = False
            End If
        ElseIf control.Id = "btn_AgendaLinksOn_single" Or control.Id = "btn_AgendaLinksOn" Then
            ' Both agenda link Ids mirror the same AgendaLinksOn setting, so they always show the
            ' same state.
            getpressed = localSettings.Default.AgendaLinksOn
        Else
            getpressed = False
        End If

    End Function

    ''' <summary>
    ''' Maps each control Id to an icon. Most Ids get a fixed resource. The agenda toggles and the
    ''' line spacing buttons get status_done or status_neutral depending on settings or the
    ''' selection. Any Id not listed gets the fallback Image1.
    ''' </summary>
    Public Function getimage(ByVal control As Microsoft.Office.Core.IRibbonControl) As System.Drawing.Image

        If control.Id = "grp_Links" Then
            getimage = My.Resources.Resource1.world
        ElseIf control.Id = "grp_Bilder" Then
            getimage = My.Resources.Resource1.pictures
        ElseIf control.Id = "mnu_Settings" Then
            getimage = My.Resources.Resource1.settings_new
        ElseIf control.Id = "btn_Settings" Then
            getimage = My.Resources.Resource1.settings_new
        ElseIf control.Id = "btn_cdcheck" Then
            getimage = My.Resources.Resource1.schwein
        ElseIf control.Id = "mnu_sprache" Then
            getimage = My.Resources.Resource1.sprache

        ElseIf control.Id = "btn_deutsch" Then
            getimage = My.Resources.Resource1.Germany
        ElseIf control.Id = "btn_englisch" Then
            getimage = My.Resources.Resource1.USA
        ElseIf control.Id = "btn_englisch_UK" Then
            getimage = My.Resources.Resource1.English


            'TOGGLE-SYMBOLS
        ElseIf control.Id = "btn_AgendaLinksOn_single" Or control.Id = "btn_AgendaLinksOn" Then
            'Macht den Button zum Toggle-Button wenn AgendaLinksOn = On
            If localSettings.Default.AgendaLinksOn = True Then
                ' status_done shows the setting as on, which makes a plain button look like a
                ' toggle. The TextInFront pair below follows the same rule with AgendaTextToFront.
                getimage = My.Resources.Resource1.status_done
            Else
                getimage = My.Resources.Resource1.status_neutral
            End If
        ElseIf control.Id = "btn_Agenda_TextInFront_single" Or control.Id = "btn_Agenda_TextInFront" Then
            'Macht den Button zum Toggle-Button wenn Agenda_TextInFront = True
            If localSettings.Default.AgendaTextToFront = True Then
                getimage = My.Resources.Resource1.status_done
            Else
                getimage = My.Resources.Resource1.status_neutral
            End If

        ElseIf control.Id = "dialog_Farbe" Then
            getimage = My.Resources.Resource1.colorpalette_old
        ElseIf control.Id = "position_dialog" Then
            getimage = My.Resources.Resource1.safe

        ElseIf control.Id = "btn_zeilenabstand_eins" Then
            ' Compares the selection's SpaceWithin with the configured spacing as strings. A
            ' setting_chosen of Custom uses customSettings, and CD or any other value uses
            ' globalSettings. Example: with Custom and customSettings.zeilenabstand_eins at 1.5, a
            ' selection with 1.5 gives "1.5" on both sides and so status_done. Any other spacing
            ' gives status_neutral.
            On Error Resume Next
            'Die Bildchen zeigen ein "ok" als grünes kleines F, um den momentan aktiven Zeilenabstand anzuzeigen
            If localSettings.Default.setting_chosen = "CD" Then
                If ppt.ActiveWindow.Selection.TextRange.ParagraphFormat.SpaceWithin.ToString <> globalSettings.Default.zeilenabstand_eins.ToString Then
                    getimage = My.Resources.Resource1.status_neutral
                Else
                    getimage = My.Resources.Resource1.status_done
                End If
            ElseIf localSettings.Default.setting_chosen = "Custom" Then
                If ppt.ActiveWindow.Selection.TextRange.ParagraphFormat.SpaceWithin.ToString <> customSettings.Default.zeilenabstand_eins.ToString Then
                    getimage = My.Resources.Resource1.status_neutral
                Else
                    getimage = My.Resources.Resource1.status_done
                End If
            Else
                If ppt.ActiveWindow.Selection.TextRange.ParagraphFormat.SpaceWithin.ToString <> globalSettings.Default.zeilenabstand_eins.ToString Then
                    getimage = My.Resources.Resource1.status_neutral
                Else
                    getimage = My.Resources.Resource1.status_done
                End If
            End If


        ElseIf control.Id = "btn_zeilenabstand_zwei" Then
            ' Follows the same rule as the first spacing button, against the zeilenabstand_zwei
            ' values.
            On Error Resume Next
            'Die Bildchen zeigen ein "ok" als grünes kleines F, um den momentan aktiven Zeilenabstand anzuzeigen
            If localSettings.Default.setting_chosen = "CD" Then
                If ppt.ActiveWindow.Selection.TextRange.ParagraphFormat.SpaceWithin.ToString <> globalSettings.Default.zeilenabstand_zwei.ToString Then
                    getimage = My.Resources.Resource1.status_neutral
                Else
                    getimage = My.Resources.Resource1.status_done
                End If
            ElseIf localSettings.Default.setting_chosen = "Custom" Then
                If ppt.ActiveWindow.Selection.TextRange.ParagraphFormat.SpaceWithin.ToString <> customSettings.Default.zeilenabstand_zwei.ToString Then
                    getimage = My.Resources.Resource1.status_neutral
                Else
                    getimage = My.Resources.Resource1.status_done
                End If
            Else
                If ppt.ActiveWindow.Selection.TextRange.ParagraphFormat.SpaceWithin.ToString <> globalSettings.Default.zeilenabstand_zwei.ToString Then
                    getimage = My.Resources.Resource1.status_neutral
                Else
                    getimage = My.Resources.Resource1.status_done
                End If
            End If

        ElseIf control.Id = "btn_zeilenabstand_drei" Then
            ' Follows the same rule again, against the zeilenabstand_drei values.
            On Error Resume Next
            'Die Bildchen zeigen ein "ok" als grünes kleines F, um den momentan aktiven Zeilenabstand anzuzeigen
            If localSettings.Default.setting_chosen = "CD" Then
                If ppt.ActiveWindow.Selection.TextRange.ParagraphFormat.SpaceWithin.ToString <> globalSettings.Default.zeilenabstand_drei.ToString Then
                    getimage = My.Resources.Resource1.status_neutral
                Else
                    getimage = My.Resources.Resource1.status_done
                End If
            ElseIf localSettings.Default.setting_chosen = "Custom" Then
                If ppt.ActiveWindow.Selection.TextRange.ParagraphFormat.SpaceWithin.ToString <> customSettings.Default.zeilenabstand_drei.ToString Then
                    getimage = My.Resources.Resource1.status_neutral
                Else
                    getimage = My.Resources.Resource1.status_done
                End If
            Else
                If ppt.ActiveWindow.Selection.TextRange.ParagraphFormat.SpaceWithin.ToString <> globalSettings.Default.zeilenabstand_drei.ToString Then
                    getimage = My.Resources.Resource1.status_neutral
                Else
                    getimage = My.Resources.Resource1.status_done
                End If
            End If

        ElseIf control.Id = "btn_Google" Then
            getimage = My.Resources.Resource1.google
        ElseIf control.Id = "btn_Wikipedia" Then
            getimage = My.Resources.Resource1.wikepedia
        ElseIf control.Id = "btn_leo" Then
            getimage = My.Resources.Resource1.leo_org
        ElseIf control.Id = "btn_Xing" Then
            getimage = My.Resources.Resource1.xing
        ElseIf control.Id = "btn_Linkedin" Then
            getimage = My.Resources.Resource1.linkedin
        ElseIf control.Id = "btn_Facebook" Then
            getimage = My.Resources.Resource1.facebook

        ElseIf control.Id = "btn_link_company1" Then
            getimage = My.Resources.Resource1.door
        ElseIf control.Id = "btn_link_company2" Then
            getimage = My.Resources.Resource1.safe
        ElseIf control.Id = "btn_link_company3" Then
            getimage = My.Resources.Resource1.geld
        ElseIf control.Id = "btn_link_indiv1" Then
            getimage = My.Resources.Resource1.wolke
        ElseIf control.Id = "btn_link_indiv2" Then
            getimage = My.Resources.Resource1.lampe
        ElseIf control.Id = "btn_link_indiv3" Then
            getimage = My.Resources.Resource1.schwein

        ElseIf control.Id = "btn_aufzaehl1" Then
            getimage = My.Resources.Resource1.Haupt_Aufzählungszeichen_Bild
        ElseIf control.Id = "btn_aufzaehl2" Then
            getimage = My.Resources.Resource1.Unter_Aufzählungszeichen_Bild
        ElseIf control.Id = "btn_Stapel_h" Then
            getimage = My.Resources.Resource1.stapel_h
        ElseIf control.Id = "btn_Stapel_v" Then
            getimage = My.Resources.Resource1.stapel_v
        ElseIf control.Id = "btn_Stoerer" Then
            getimage = My.Resources.Resource1.stoerer
        ElseIf control.Id = "btn_Hoehe" Then
            getimage = My.Resources.Resource1.hoehe1
        ElseIf control.Id = "btn_Breite" Then
            getimage = My.Resources.Resource1.breite
        ElseIf control.Id = "btn_Groesse" Then
            getimage = My.Resources.Resource1.breitehoehe
        ElseIf control.Id = "btn_Ampel" Or control.Id = "btn_Ampel_single" Then
            getimage = My.Resources.Resource1.ampel
        ElseIf control.Id = "btn_status" Then
            getimage = My.Resources.Resource1.Sonderzeichen
        ElseIf control.Id = "btn_Stempel" Then
            getimage = My.Resources.Resource1.Stempel
        ElseIf control.Id = "btn_Stempel_BRIRATOR" Then
            getimage = My.Resources.ES_Resource.ES_Stoerer
        ElseIf control.Id = "btn_Legende_BRIRATOR" Then
            getimage = My.Resources.ES_Resource.ES_Legende
        ElseIf control.Id = "btn_Pfeil_unten_BRIRATOR" Then
            getimage = My.Resources.ES_Resource.ES_Pfeil_unten
        ElseIf control.Id = "btn_Pfeil_rechts_BRIRATOR" Then
            getimage = My.Resources.ES_Resource.ES_Pfeil_rechts
        ElseIf control.Id = "btn_Kreis_BRIRATOR" Then
            getimage = My.Resources.ES_Resource.ES_Kreis
        ElseIf control.Id = "btn_Harvey" Or control.Id = "btn_Harvey_single" Then
            getimage = My.Resources.Resource1.harvey
        ElseIf control.Id = "btn_PlusMinus" Then
            getimage = My.Resources.Resource1.plusminus
        ElseIf control.Id = "btn_Pfeil" Then
            getimage = My.Resources.Resource1.pfeile
        ElseIf control.Id = "btn_Tausch" Then
            getimage = My.Resources.Resource1.tauschen
        ElseIf control.Id = "tglBtn_Farbfenster" Then
            getimage = My.Resources.Resource1.colorpalette_old
        ElseIf control.Id = "btn_Vergroessern" Then
            getimage = My.Resources.Resource1.plus
        ElseIf control.Id = "btn_Verkleinern" Then
            getimage = My.Resources.Resource1.minus
        ElseIf control.Id = "btn_TextZusammen" Then
            getimage = My.Resources.Resource1.zusammen
        ElseIf control.Id = "btn_TextZusammen_dummy" Then
            getimage = My.Resources.Resource1.zusammen
        ElseIf control.Id = "btn_Zauberhut" Then
            getimage = My.Resources.Resource1.Zauberhut
        ElseIf control.Id = "mnu_Galerien" Then
            getimage = My.Resources.Resource1.ZalriNo_ico

        ElseIf control.Id = "gal_Schilder" Then
            getimage = My.Resources.Resource1._Stop
        ElseIf control.Id = "gal_Karten" Then
            getimage = My.Resources.Resource1.world
        ElseIf control.Id = "gal_Flaggen" Then
            getimage = My.Resources.Resource1.Germany
        ElseIf control.Id = "gal_Stuff" Then
            ' Vorschau scales the picture to a 16 by 16 icon and disposes the resource bitmap.
            getimage = Vorschau(My.Resources.stuff.Lupe_FC, 16)

        ElseIf control.Id = "btn_Insert_Logo" Then
            getimage = My.Resources.Resource1.bank

        ElseIf control.Id = "btn_change_Sprache_single" Then
            ' Shows the flag of the language the button would switch to. While Sprache is DE it
            ' shows USA, and otherwise Germany, which matches the toggle in
            ' btn_change_Sprache_single_click.
            If localSettings.Default.Sprache = "DE" Then
                getimage = My.Resources.Resource1.USA
            Else
                getimage = My.Resources.Resource1.Germany
            End If

        Else : getimage = My.Resources.Resource1.Image1
            ' Only the fallback branch leaves here. Every matched branch reaches the Exit Function
            ' after End If.
            Exit Function

        End If

        Exit Function

    End Function

    ''' <summary>
    ''' Returns a fixed item count for each gallery. Any other Id returns the Integer default of 0,
    ''' which gives an empty gallery.
    ''' </summary>
    Public Function GetItemCount(ByVal control As Microsoft.Office.Core.IRibbonControl) As Integer

        If control.Id = "gal_Schilder" Then
            GetItemCount = 15

        ElseIf control.Id = "gal_Karten" Then
            GetItemCount = 4

        ElseIf control.Id = "gal_Flaggen" Then
            GetItemCount = 40

        ElseIf control.Id = "gal_Stuff" Then
            GetItemCount = 8
        End If


    End Function

End Class
