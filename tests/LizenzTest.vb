' Licence key, About box, trial, single versions and language, driven from the ribbon.
Imports Xunit

''' <summary>
''' Each test starts the ribbon through Starten and registers the answers for the dialogs it expects
''' before it calls the ribbon callback. It then checks the stored settings and what the dialogs
''' showed. Dialog returns at once, and its list fills while the callback's modal dialogs run.
''' </summary>
Public Class LizenzTest
    Inherits Dialogtests

    <Fact>
    Public Sub Lizenzkey_eingeben_und_Bedingungen_annehmen()
        ' Starten is given an empty key here, so the key typed below is the first one the ribbon
        ' holds.
        Dim ribbon = Starten("")
        ' The counter is read before the call; the last assertion only needs it to have grown, not
        ' by any set amount.
        Dim vorher = Oberflaeche.Invalidiert
        ' The terms dialog is answered in one handler: its acceptance box is ticked first, then OK
        ' is pressed.
        Dim gesehen = Dialog(Sub(f)
                                 DirectCast(Teil(f, "chk_accept"), CheckBox).Checked = True
                                 Klick(f, "OKButton")
                             End Sub)

        ribbon.licence_input_click(Knopf("licence_input"), GueltigerSchluessel)

        ' Single also proves that exactly one dialog appeared. Each entry is the title, a bar,
        ' then the texts, so StartsWith checks the title.
        Assert.StartsWith("Info", gesehen.Single())
        Assert.Equal(GueltigerSchluessel, BrasaVio.localSettings.Default.user_licence)
        Assert.True(Oberflaeche.Invalidiert > vorher)
        Assert.True(ribbon.timer_update.Enabled)
    End Sub

    <Fact>
    Public Sub Info_zeigt_Lizenzende_und_loescht_die_Lizenz()
        Dim ribbon = Starten()
        Dim frage As List(Of String) = Nothing
        ' The answer to the delete question is registered before Button1 is pressed, since the
        ' question appears while that click runs. The info dialog is already open at that moment,
        ' so the inner Dialog skips it and takes the question.
        Dim gesehen = Dialog(Sub(f)
                                 frage = Dialog(Sub(m) Klick(m, DialogResult.Yes))
                                 Klick(f, "Button1")
                             End Sub)

        ribbon.btn_info_click(Knopf("btn_info"))

        Assert.Contains("Diese Lizenz ist gültig bis 01.06.2014", gesehen.Single())
        Assert.Contains("Lizenzcode löschen", frage.Single())
        Assert.Equal("", BrasaVio.localSettings.Default.user_licence)
        Assert.False(AddIn.Aufgabenbereich_global.Visible)
        Assert.True(BrasaVio.localSettings.Default.timer_update_schnell)
    End Sub

    <Fact>
    Public Sub Info_mit_gueltiger_Lizenz_im_Optionsmenue()
        Dim ribbon = Starten()
        Dim xml = XDocument.Parse(ribbon.GetCustomUI("Microsoft.PowerPoint.Presentation"))
        ' Both Single calls throw unless the settings menu and its info entry each occur exactly
        ' once in the ribbon XML.
        Dim menue = xml.Descendants().Single(Function(e) CStr(e.Attribute("id")) = "mnu_Settings")
        Dim info = menue.Elements().Single(Function(e) CStr(e.Attribute("onAction")) = "btn_info_click")

        Assert.False(ribbon.getvisible(Knopf("grp_Ablauf")))
        ' The parent's visibility is asked with the id read from the XML rather than a fixed name.
        Assert.True(ribbon.getvisible(Knopf(CStr(menue.Parent.Attribute("id")))))
        Assert.Equal("Info", ribbon.getlabel(Knopf(CStr(info.Attribute("id")))))
    End Sub

    <Fact>
    Public Sub Testversion_aktivieren_schreibt_check_sys_und_setzt_den_Schluessel()
        Dim ribbon = Starten("")
        ' The path joins the APPDATA folder and the file name with a slash.
        Dim check = Environ("APPDATA") & "/check.sys"
        ' File.Delete does not throw for an absent file, and deleting first means the comparison
        ' below reads only what this click writes.
        IO.File.Delete(check)
        ' With this flag off, the last test in this class sees the click leave the key empty.
        BrasaVio.localSettings.Default.Fraudchecker_active = True
        ' check.sys holds the key's characters at even positions, as Test_Lizenz_berechnung reads them.
        BrasaVio.localSettings.Default.internal36 = String.Concat(GueltigerSchluessel.Replace("-", "").Select(Function(z) "x" & z))
        ' The outer handler answers the trial dialog: it first registers the terms dialog's
        ' answer, then switches the language and presses Button1. The recorded title is the German
        ' one, because an entry is taken when a dialog is first seen, before the flag click
        ' renames it.
        Dim gesehen = Dialog(Sub(f)
                                 Dialog(Sub(l)
                                            DirectCast(Teil(l, "chk_accept"), CheckBox).Checked = True
                                            Klick(l, "OKButton")
                                        End Sub)
                                 ' The flag switches the language, as in the settings dialog.
                                 Klicken(Teil(f, "btn_translate"))
                                 Assert.Equal("ZalriNo-Toolbar (test version)", f.Text)
                                 Klick(f, "Button1")
                             End Sub)

        ribbon.btn_testversion_click(Knopf("btn_testversion"))

        Assert.StartsWith("ZalriNo-Toolbar (Testversion)", gesehen.Single())
        ' The file must hold exactly the prepared internal36 text; for a key "AB-C" that text and
        ' the file would both be "xAxBxC".
        Assert.Equal(BrasaVio.localSettings.Default.internal36, IO.File.ReadAllText(check))
        Assert.True(BrasaVio.localSettings.Default.freetestlicencedownloaded)
        Assert.Equal(GueltigerSchluessel, BrasaVio.localSettings.Default.user_licence)
        ' The language switched inside the dialog is still set in the settings after the dialog
        ' closes.
        Assert.Equal("EN", BrasaVio.localSettings.Default.Sprache)
    End Sub

    <Fact>
    Public Sub Einzelversion_Schluessel_loeschen()
        Dim ribbon = Starten("LICENCE-KEY-PLACEHOLDER-1")
        ' The upgrade question is answered with Yes, and that answer leads to the cleared key
        ' below.
        Dim gesehen = Dialog(Sub(m) Klick(m, DialogResult.Yes))

        ribbon.btn_Upgrade_single_click(Knopf("btn_Upgrade_single"))

        Assert.Contains("Upgrade", gesehen.Single())
        Assert.Equal("", BrasaVio.localSettings.Default.user_licence)
        Assert.True(BrasaVio.localSettings.Default.timer_update_schnell)
    End Sub

    <Fact>
    Public Sub Einzelversion_Sprache_wechseln()
        Dim ribbon = Starten("LICENCE-KEY-PLACEHOLDER-2")

        ' Each click toggles the stored language, so two clicks return to the start; the asserts
        ' require a German start.
        ribbon.btn_change_Sprache_single_click(Knopf("btn_change_Sprache_single"))
        Assert.Equal("EN", BrasaVio.localSettings.Default.Sprache)
        ribbon.btn_change_Sprache_single_click(Knopf("btn_change_Sprache_single"))
        Assert.Equal("DE", BrasaVio.localSettings.Default.Sprache)
    End Sub

    <Fact>
    Public Sub Lizenzpruefung_Schluessel_und_Einzelversionen()
        ' Without an argument, Starten yields a ribbon whose key passes licence_ok, as the first
        ' asserts require.
        Dim ribbon = Starten()
        Assert.True(ribbon.licence_ok())
        Assert.False(ribbon.getvisible(Knopf("grp_Ablauf")))
        Assert.False(ribbon.getvisible(Knopf("grp_testversion")))

        ' An expired key and a well-formed but invalid one both fail the check and show the expiry
        ' group. The setting is changed directly, and each call reads it again.
        For Each schluessel In {AbgelaufenerSchluessel, "ABCDE-FGHIJ-KLMNO-PQRST-UVWXY"}
            BrasaVio.localSettings.Default.user_licence = schluessel
            Assert.False(ribbon.licence_ok())
            Assert.True(ribbon.getvisible(Knopf("grp_Ablauf")))
        Next

        ' A single-version key fails the full check but keeps the expiry group hidden. It unlocks
        ' only its own single button: key 1 the traffic light, key 2 the agenda.
        BrasaVio.localSettings.Default.user_licence = "LICENCE-KEY-PLACEHOLDER-1"
        Assert.False(ribbon.licence_ok())
        Assert.False(ribbon.getvisible(Knopf("grp_Ablauf")))
        Assert.True(ribbon.check_licence_single(Knopf("btn_Ampel_single")))
        Assert.False(ribbon.check_licence_single(Knopf("btn_agenda_single")))
        BrasaVio.localSettings.Default.user_licence = "LICENCE-KEY-PLACEHOLDER-2"
        Assert.True(ribbon.check_licence_single(Knopf("btn_agenda_single")))
        Assert.False(ribbon.check_licence_single(Knopf("btn_Ampel_single")))
    End Sub

    <Fact>
    Public Sub Fehlgeschlagene_Pruefung_zeigt_Info_oder_Hinweis()
        Dim ribbon = Starten(AbgelaufenerSchluessel)
        ' Dialog without an action only closes the dialog, so only its text is checked.
        Dim gesehen = Dialog()
        ribbon.btn_Settings_click(Knopf("btn_Settings"))
        Assert.Contains("gültig bis 01.09.2013", gesehen.Single())
        Assert.Contains("0 Resttage verbleiben", gesehen.Single())

        ' A malformed key makes the language button show the missing-key notice and leaves the
        ' language unchanged.
        BrasaVio.localSettings.Default.user_licence = "ABCDE-FGHIJ-KLMNO-PQRST-UVWXY"
        gesehen = Dialog()
        ribbon.btn_change_Sprache_single_click(Knopf("btn_change_Sprache_single"))
        Assert.Contains("Es wurde kein gültiger Lizenzkey eingegeben.", gesehen.Single())
        Assert.Equal("DE", BrasaVio.localSettings.Default.Sprache)

        ' With this test flag set, the upgrade button shows the protected-view notice.
        BrasaVio.localSettings.Default.test_GeschAns_aktiv = True
        gesehen = Dialog()
        ribbon.btn_Upgrade_single_click(Knopf("btn_Upgrade_single"))
        Assert.Contains("Bitte geschützte Ansicht deaktivieren.", gesehen.Single())
    End Sub

    <Fact>
    Public Sub Lizenzeingabe_ungueltig_abgelehnt_und_Reset()
        Dim ribbon = Starten("")
        Dim gesehen = Dialog()
        ' An expired key typed into the input is rejected with a message.
        ribbon.licence_input_click(Knopf("licence_input"), AbgelaufenerSchluessel)
        Assert.Contains("Lizenz ungültig!", gesehen.Single())

        ' Two dialogs are answered in order: the info dialog is cancelled through btn_abbr, and
        ' the welcome message after it is closed unanswered. The cancel keeps the key unset, as
        ' the last assert here shows.
        gesehen = Dialoge(Sub(f) Klick(f, "btn_abbr"), Nothing)
        ribbon.licence_input_click(Knopf("licence_input"), GueltigerSchluessel)
        Assert.StartsWith("Info", gesehen(0))
        Assert.Contains("herzlich Willkommen", gesehen(1))
        Assert.Equal("", BrasaVio.localSettings.Default.user_licence)

        Dim meldung As List(Of String) = Nothing
        ' The code dialog's handler registers the next dialog before pressing OK, since the result
        ' message appears while that click is still running. The text box is the only one on the
        ' form.
        gesehen = Dialog(Sub(f)
                             meldung = Dialog()
                             f.Controls.OfType(Of TextBox)().Single().Text = "0103-RESET-CODE-PLACEHOLDER-2014"
                             Klick(f, DialogResult.OK)
                         End Sub)
        ' The input "reset1" is not stored as a key; it opens the reset-code dialog.
        ribbon.licence_input_click(Knopf("licence_input"), "reset1")
        Assert.Contains("Bitte Code eingeben.", gesehen.Single())
        Assert.Contains("Reset erfolgreich!", meldung.Single())
        ' A valid code moves the stored gestern value to the asserted day.
        Assert.Equal(#2/28/2014#, BrasaVio.localSettings.Default.gestern)

        gesehen = Dialog(Sub(f)
                             meldung = Dialog()
                             f.Controls.OfType(Of TextBox)().Single().Text = "falsch"
                             Klick(f, DialogResult.OK)
                         End Sub)
        ribbon.licence_input_click(Knopf("licence_input"), "reset1")
        Assert.Contains("Code ungültig!", meldung.Single())
    End Sub

    <Fact>
    Public Sub Testversion_nur_mit_Fraudchecker_und_abgelaufen()
        Dim ribbon = Starten("")
        Dim check = Environ("APPDATA") & "/check.sys"
        ' check.sys is present with plain text, and with the fraud checker off the click sets no
        ' key.
        IO.File.WriteAllText(check, "abgelaufen")
        ribbon.btn_testversion_click(Knopf("btn_testversion"))
        Assert.Equal("", BrasaVio.localSettings.Default.user_licence)

        BrasaVio.localSettings.Default.Fraudchecker_active = True
        ' The pane is made visible first so that the assertion below can see the click hide it.
        AddIn.Aufgabenbereich_global.Visible = True
        Dim gesehen = Dialog()
        ribbon.btn_testversion_click(Knopf("btn_testversion"))
        Assert.Contains("Ihre Testversion ist abgelaufen oder nicht aktiviert.", gesehen.Single())
        Assert.False(AddIn.Aufgabenbereich_global.Visible)
        ' The file is removed so that later tests reading or writing check.sys start without it.
        IO.File.Delete(check)
    End Sub

End Class

''' <summary>
''' Dialogs of the licence and settings tests: nested modal dialogs, each answered by its own timer. A base class,
''' so that its names go before like-named helpers of other test files.
''' </summary>
Public MustInherit Class Dialogtests
    ''' <summary>
    ''' Answers the next modal dialog that is not open yet when this is called (so a dialog can
    ''' answer one it opens itself): the action gets the form, then the form is closed if the
    ''' action left it open. Returns the title and texts (the message of a message box) it saw.
    ''' </summary>
    Protected Shared Function Dialog(Optional aktion As Action(Of Form) = Nothing) As List(Of String)
        ' The single action is passed as a one-element array, so exactly one dialog is answered;
        ' with Nothing, that dialog is just closed.
        Return Dialoge(aktion)
    End Function

    ''' <summary>Answers the next dialogs one after the other, each with its action (Nothing: close it).</summary>
    Protected Shared Function Dialoge(ParamArray aktionen As Action(Of Form)()) As List(Of String)
        Dim gesehen As New List(Of String)
        ' Forms in this snapshot are never answered. Dialogs handled later are added to it, so
        ' each dialog is handled only once.
        Dim offen = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.Visible).ToList()
        ' A Windows Forms timer ticks through the message loop that a modal dialog runs. Its
        ' handler therefore runs on the UI thread while the callback waits inside that dialog.
        Dim uhr As New Timer With {.Interval = 50}
        Dim ticks = 0
        AddHandler uhr.Tick, Sub()
                                 ' A dialog that never comes must not be answered in a later test.
                                 ticks += 1
                                 ' 200 ticks of 50 ms give up after about ten seconds.
                                 If ticks > 200 Then uhr.Stop()
                                 ' The loop walks the open forms from the end of the collection
                                 ' and handles at most one new dialog per tick, leaving any others
                                 ' to later ticks.
                                 For Each f As Form In Application.OpenForms.Cast(Of Form)().Reverse()
                                     If f.Modal AndAlso f.Visible AndAlso Not offen.Contains(f) Then
                                         offen.Add(f)
                                         ' The entry is taken before the action runs, so it shows
                                         ' the dialog as it first appeared, for example
                                         ' "Title|Text|OK".
                                         gesehen.Add(f.Text & "|" & Inhalt(f))
                                         ' The timer stops before the action runs, so the last
                                         ' dialog ends it even if its action sits in a nested
                                         ' modal loop. With two actions, the second new dialog
                                         ' stops the timer and gets action 2.
                                         If gesehen.Count = aktionen.Length Then uhr.Stop()
                                         If aktionen(gesehen.Count - 1) IsNot Nothing Then aktionen(gesehen.Count - 1)(f)
                                         ' Closing only a still-visible form covers both actions
                                         ' that closed the form through a button and Nothing
                                         ' actions.
                                         If f.Visible Then f.Close()
                                         Exit For
                                     End If
                                 Next
                             End Sub
        uhr.Start()
        Return gesehen
    End Function

    ''' <summary>
    ''' Collects the message text when Meldungstext returns one, then each child's text followed by
    ''' its own subtree, joined with bars. Empty texts and empty subtrees add nothing, so a form
    ''' with a label "A" and a button "OK" gives "A|OK".
    ''' </summary>
    Private Shared Function Inhalt(c As Control) As String
        Dim liste As New List(Of String)
        If Meldungstext(c) IsNot Nothing Then liste.Add(Meldungstext(c))
        For Each k As Control In c.Controls
            If k.Text <> "" Then liste.Add(k.Text)
            Dim tiefer = Inhalt(k)
            If tiefer <> "" Then liste.Add(tiefer)
        Next
        Return String.Join("|", liste)
    End Function

    ''' <summary>The control of that name on the form.</summary>
    Protected Shared Function Teil(f As Form, name As String) As Control
        ' Find searches all nested containers, and Single fails the test when the name is missing
        ' or found twice.
        Return f.Controls.Find(name, True).Single()
    End Function

    ''' <summary>
    ''' Clicks the button of that name (first showing the tab page it is on, as a user would), or
    ''' the message box button with that result.
    ''' </summary>
    Protected Shared Sub Klick(f As Form, name As String)
        Dim knopf = Teil(f, name)
        Dim seite = knopf.Parent
        ' Climbs the parent chain to the tab page holding the button, if there is one.
        Do Until seite Is Nothing OrElse TypeOf seite Is TabPage
            seite = seite.Parent
        Loop
        ' PerformClick only clicks a button that can be selected, and a button on a hidden tab
        ' page cannot be, so its page is brought to the front first.
        If seite IsNot Nothing Then DirectCast(seite.Parent, TabControl).SelectedTab = DirectCast(seite, TabPage)
        DirectCast(knopf, Button).PerformClick()
    End Sub

    ''' <summary>
    ''' Picks the path in a file dialog as a user does here (Mono's dialogs give it with "/") and
    ''' presses Open or Save.
    ''' </summary>
    Protected Shared Sub Datei(f As Form, pfad As String)
        f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = pfad
        f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open" OrElse b.Text = "Save").PerformClick()
    End Sub

    ''' <summary>The path with backslashes, as the add-in builds its paths.</summary>
    Protected Shared Function Win(pfad As String) As String
        Return pfad.Replace("/", "\")
    End Function

    Protected Shared Sub Klick(f As Form, ergebnis As DialogResult)
        ' Buttons are matched by their DialogResult or by a text equal to the result's name, such
        ' as "Yes". First fails the test when neither matches.
        f.Controls.OfType(Of Button)().First(Function(b) b.DialogResult = ergebnis OrElse b.Text = ergebnis.ToString()).PerformClick()
    End Sub
End Class
