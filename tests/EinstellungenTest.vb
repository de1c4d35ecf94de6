' Settings dialog, admin menu and settings sync, driven from the ribbon.
Imports Xunit

''' <summary>
''' Tests the settings dialog opened from the ribbon's settings button, the password-guarded admin
''' menu behind it, and loading and exporting sync files into the add-in's settings sets. The tests
''' change globalSettings and customSettings, so Dispose resets both after every test.
''' </summary>
Public Class EinstellungenTest
    Inherits Dialogtests
    Implements IDisposable

    ''' <summary>Starten resets only localSettings: these tests leave the other two sets at their defaults.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit creates one instance per test and calls Dispose when that test ends, so these
        ' resets run after every test in the class.
        BrasaVio.globalSettings.Default.Reset()
        BrasaVio.customSettings.Default.Reset()
    End Sub

    <Fact>
    Public Sub Einstellungen_schreiben_speichern_und_sichern()
        ' Drives the settings dialog from the ribbon, then checks three things: each changed field
        ' reached localSettings in storage, the earlier user.config was copied to config.bak, and
        ' the ribbon was refreshed.
        Dim ribbon = Starten()
        Dim bak = Environ("APPDATA") & "/BrasaVio/config.bak"
        ' A leftover backup from an earlier run could make the config.bak assertion pass without
        ' the dialog writing it, so any old copy is removed first.
        If IO.File.Exists(bak) Then IO.File.Delete(bak)
        ' Mono's settings provider keeps user.config elsewhere than the path that config_backup gets
        ' from Mono's configuration manager for the add-in (on Windows both are one file): one is put there.
        Dim config = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "BrasaVio_evidencehere",
                                     GetType(BrasaVio.Ribbon).Assembly.GetName().Version.ToString(), "user.config")
        ' CreateDirectory does nothing when the folder exists, so reruns work. WriteAllText
        ' overwrites any earlier file, which gives the backup a known content to compare against.
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(config))
        IO.File.WriteAllText(config, "<configuration />")
        ' The counter is read before the click, so the assertion further down checks that it grew
        ' rather than checking a fixed value.
        Dim vorher = Oberflaeche.Invalidiert
        ' The handler for the settings form is set up before the ribbon click that opens the form.
        ' The returned list is expected to hold one entry starting with Einstellungen.
        Dim gesehen = Dialog(Sub(f)
                                 DirectCast(Teil(f, "chkbox_Tabelle"), CheckBox).Checked = False
                                 DirectCast(Teil(f, "CheckBox_Links"), CheckBox).Checked = False
                                 Teil(f, "Link2").Text = "https://example.org"
                                 ' Choosing the EN radio button is expected to store the string EN
                                 ' in Sprache.
                                 DirectCast(Teil(f, "EN"), RadioButton).Checked = True
                                 DirectCast(Teil(f, "chk_farbfenster_immer"), CheckBox).Checked = False
                                 DirectCast(Teil(f, "chk_Taskinbackground"), CheckBox).Checked = True
                                 DirectCast(Teil(f, "ckb_autosync"), CheckBox).Checked = True
                                 ' OK comes last, after every field has been set, so the save sees
                                 ' all the changes.
                                 Klick(f, "OK_Button")
                             End Sub)

        ribbon.btn_Settings_click(Knopf("btn_Settings"))

        Assert.StartsWith("Einstellungen", gesehen.Single())
        Dim s = BrasaVio.localSettings.Default
        ' Reload rereads the stored values, so the assertions check what was persisted and not
        ' only the in-memory object.
        s.Reload()
        Assert.False(s.tabelle)
        Assert.False(s.links)
        Assert.Equal("https://example.org", s.link_flex_indiv2)
        Assert.Equal("EN", s.Sprache)
        Assert.False(s.farbfenster_update)
        Assert.True(s.nocompleteshutdown)
        Assert.True(s.Autosync)
        ' The backup must equal the minimal configuration written above, which shows that
        ' config.bak was copied from that user.config.
        Assert.Equal("<configuration />", IO.File.ReadAllText(bak))
        Assert.True(Oberflaeche.Invalidiert > vorher)
        ' With the table checkbox cleared, the ribbon's grp_Tabelle group is expected to be
        ' hidden.
        Assert.False(ribbon.getvisible(Knopf("grp_Tabelle")))
    End Sub

    <Fact>
    Public Sub Adminmenu_CD_und_Custom_einstellen_und_OK()
        Dim ribbon = Starten()
        Dim praesentation = PPT.ActivePresentation
        ' Tagging the presentation with FC_raster before the dialogs open makes the admin menu's
        ' OK take the redraw path that is checked at the end.
        praesentation.Tags.Add("FC_raster", "an")
        ' Accent 1 is read as PowerPoint's OLE colour integer. btn_getcolors is expected to copy
        ' it into color_CD_shape5, which is compared after ColorTranslator.FromOle.
        Dim akzent1 = praesentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent1).RGB
        ' A known logo value lets the test see that cancelling the file picker leaves the stored
        ' logo unchanged.
        BrasaVio.globalSettings.Default.Customer_logo = "logo.png"
        Dim admin As List(Of String) = Nothing
        Dim kennwort As List(Of String) = Nothing
        ' The handlers nest in the order the dialogs open: settings form, password prompt, admin
        ' menu, and inside the admin menu the logo file picker. Each inner handler is set up
        ' before the click that opens its dialog.
        Dialog(Sub(einstellungen)
                   kennwort = Dialog(Sub(pwd)
                                         admin = Dialog(Sub(a)
                                                            Dialog(Sub(d) Klick(d, DialogResult.Cancel))
                                                            Klick(a, "btn_Change_Customer_Logo")
                                                            ' The value 100 is expected later in two places: in
                                                            ' rasterabstand_oben, and as the Top of the master
                                                            ' shape FC_h_oben.
                                                            DirectCast(Teil(a, "NumericUpDown1"), NumericUpDown).Value = 100
                                                            ' With the options mode on Custom settings,
                                                            ' btn_getcolors is expected to write into
                                                            ' customSettings, as the color_CD_shape5 assertion
                                                            ' requires.
                                                            DirectCast(Teil(a, "Cmb_optionsmodus"), ComboBox).SelectedItem = "Custom settings"
                                                            Klick(a, "btn_getcolors")
                                                            Klick(a, "OK_Button")
                                                        End Sub)
                                         ' The password Test is accepted here. The password test
                                         ' below shows it is still accepted after AdminPWD has
                                         ' been changed.
                                         Teil(pwd, "PasswordTextBox").Text = "Test"
                                         Klick(pwd, "OK")
                                     End Sub)
                   Klick(einstellungen, "btn_Adminoptions")
                   Klick(einstellungen, "OK_Button")
               End Sub)

        ribbon.btn_Settings_click(Knopf("btn_Settings"))

        ' Each captured list must hold exactly one entry, meaning one password prompt and one
        ' admin menu were shown.
        Assert.StartsWith("Admin Menü", kennwort.Single())
        Assert.StartsWith("Admin - Corporate Design (CD)", admin.Single())
        ' Both sets are reloaded from storage, so the assertions prove that the admin OK saved the
        ' values.
        BrasaVio.globalSettings.Default.Reload()
        BrasaVio.customSettings.Default.Reload()
        Assert.Equal(100, BrasaVio.globalSettings.Default.rasterabstand_oben)
        ' The cancelled logo picker keeps the stored logo.
        Assert.Equal("logo.png", BrasaVio.globalSettings.Default.Customer_logo)
        Assert.Equal(ColorTranslator.FromOle(akzent1), BrasaVio.customSettings.Default.color_CD_shape5)
        ' OK redraws an open grid with the new values: removed, then drawn again.
        Assert.Equal("an", praesentation.Tags("FC_raster"))
        ' The value 100.0F is the NumericUpDown value of 100, read back as the Single Top position
        ' of the grid's upper line.
        Assert.Equal(100.0F, praesentation.SlideMaster.Shapes("FC_h_oben").Top)
    End Sub

    <Fact>
    Public Sub Syncfile_laden_liest_Einstellungen_und_Dateien_nach_APPDATA()
        Dim ribbon = Starten()
        ' Syncdatei writes APPDATA/sync/Probe.fcs with a logo.png beside it. The file-picker
        ' handler below answers with that path.
        Dim fcs = Syncdatei("sync", "Probe")
        Dim gesehen = Dialog(Sub(f)
                                 ' The nested handler answers the picker that btn_Syncfile_wählen
                                 ' opens, so it must exist before that click.
                                 Dialog(Sub(d) Datei(d, fcs))
                                 Klick(f, "btn_Syncfile_wählen")
                                 Klick(f, "OK_Button")
                             End Sub)

        ribbon.btn_Settings_click(Knopf("btn_Settings"))

        ' Assert.Equal compares strings exactly. Syncpfad must therefore keep the forward slashes
        ' of the picked path, while the copy target is built with backslashes.
        Dim ziel = Environ("APPDATA") & "\BrasaVio\"
        Assert.Equal(Environ("APPDATA") & "/sync/", BrasaVio.localSettings.Default.Syncpfad)
        ' The picked path is split in two: the folder goes into Syncpfad and the file name,
        ' Probe.fcs, into Syncfilename.
        Assert.Equal("Probe.fcs", BrasaVio.localSettings.Default.Syncfilename)
        Assert.True(IO.File.Exists(ziel & "Probe.fcs"))
        Dim g = BrasaVio.globalSettings.Default
        Assert.Equal("Probe", g.Customer_ID)
        ' The stored text Color [A=255, R=10, G=20, B=30] must parse back to this colour. ToArgb
        ' compares only the channel values, because Color equality also compares how the colour
        ' was named.
        Assert.Equal(Color.FromArgb(10, 20, 30).ToArgb(), g.color_CD_shape1.ToArgb())
        Assert.True(g.library_flex_exists)
        ' The logo is copied into a folder named after the sync file, Probe plus Files, and
        ' Customer_logo is rewritten to point at that copy, whose content png is checked next.
        Assert.Equal(ziel & "ProbeFiles\logo.png", g.Customer_logo)
        Assert.Equal("png", IO.File.ReadAllText(g.Customer_logo))
        ' Settings that the file lacks keep their defaults.
        Assert.Equal(":", g.Aufz_haupt_zeichen)
        Assert.False(g.Aufz_haupt_imageSwitch)
    End Sub

    <Fact>
    Public Sub Autosync_und_Custom_Settings_laden()
        Starten()
        ' No preset in this build: Autosync alone makes autosync load the sync file.
        BrasaVio.localSettings.Default.Autosync = True
        ' After Starten, Syncpfad and Syncfilename are at their reset values, so autosync is
        ' expected to show one message about the sync file.
        Dim gesehen = Dialog()
        AddIn.autosync()
        Assert.Contains("Synchronistationsdatei", gesehen.Single())

        Dim fcs = Syncdatei("auto", "Firma")
        BrasaVio.localSettings.Default.Syncpfad = Win(Environ("APPDATA") & "/auto/")
        BrasaVio.localSettings.Default.Syncfilename = "Firma.fcs"
        AddIn.autosync()
        ' With a valid folder and file name, a second autosync loads Firma.fcs into
        ' globalSettings.
        Assert.Equal("Firma", BrasaVio.globalSettings.Default.Customer_ID)

        ' customsettings_laden takes the file path directly and fills customSettings. The logo is
        ' copied to FirmaFiles under the add-in's APPDATA folder.
        AddIn.customsettings_laden(fcs)
        Assert.Equal("Firma", BrasaVio.customSettings.Default.Customer_ID)
        Assert.Equal(Environ("APPDATA") & "\BrasaVio\FirmaFiles\logo.png", BrasaVio.customSettings.Default.Customer_logo)

        ' With the file name pointing at a missing file, globalsettings_laden is expected to
        ' report it once and keep Customer_ID at Firma, the value loaded before.
        BrasaVio.localSettings.Default.Syncfilename = "fehlt.fcs"
        gesehen = Dialog()
        AddIn.globalsettings_laden()
        Assert.Contains("Settings nicht gefunden", gesehen.Single())
        Assert.Equal("Firma", BrasaVio.globalSettings.Default.Customer_ID)
    End Sub

    <Fact>
    Public Sub Adminmenu_exportiert_fcs_mit_Dateien_und_setzt_zurueck()
        Starten()
        ' The export folder and the logo exist before the admin menu runs, because Customer_logo
        ' points at that file and the export copies it.
        Dim ordner = Environ("APPDATA") & "/export/"
        IO.Directory.CreateDirectory(ordner)
        IO.File.WriteAllText(ordner & "logo.png", "png")
        Dim meldungen As List(Of String) = Nothing
        Dim frage As List(Of String) = Nothing
        ' The handlers follow the order of the dialogs: the admin menu, the save-file picker, the
        ' two messages after saving, and the reset confirmation.
        Dialog(Sub(a)
                   BrasaVio.globalSettings.Default.Customer_ID = "Export"
                   BrasaVio.globalSettings.Default.Customer_logo = Win(ordner & "logo.png")
                   Dialog(Sub(d)
                              ' Dialoge(Nothing, Nothing) collects the texts of the next two
                              ' message boxes. The first is expected to warn that the file does
                              ' not suit every template, and the second to confirm the save.
                              meldungen = Dialoge(Nothing, Nothing)
                              Datei(d, ordner & "cd.fcs")
                          End Sub)
                   Klick(a, "btn_SyncSpeichern")
                   ' allow_reset is checked before btn_Reset is clicked, and the confirmation that
                   ' follows is answered Yes.
                   DirectCast(Teil(a, "allow_reset"), CheckBox).Checked = True
                   frage = Dialog(Sub(m) Klick(m, DialogResult.Yes))
                   Klick(a, "btn_Reset")
               End Sub)

        Call New BrasaVio.Adminmenu().ShowDialog()

        Assert.Contains("nicht für alle Vorlagen", meldungen(0))
        Assert.Contains("Einstellungen gespeichert!", meldungen(1))
        Dim export = XDocument.Load(ordner & "cd.fcs").Root
        Assert.Equal("Export", export.Element("Customer_ID").Value)
        ' Exported files go into a folder next to the export, named cd plus Files. Customer_logo
        ' in the XML points at the copied file.
        Assert.True(IO.File.Exists(ordner & "cdFiles/logo.png"))
        Assert.Equal("png", IO.File.ReadAllText(export.Element("Customer_logo").Value))
        Assert.Contains("Auslieferungsstandard", frage.Single())
        ' After the confirmed reset, Customer_ID holds Firma instead of Export.
        Assert.Equal("Firma", BrasaVio.globalSettings.Default.Customer_ID)
    End Sub

    <Fact>
    Public Sub Kennwort_aendern_pruefen_und_Sondercodes()
        Starten()
        Dim meldung As List(Of String) = Nothing
        ' The outer handler answers the password prompt, whose btn_change_pwd opens the change
        ' form. The inner handler fills that form with the old password and a matching new one.
        Dialog(Sub(p)
                   Dialog(Sub(c)
                              ' The value #Test# is accepted as the old password here, yet
                              ' Eingeben refuses it at the prompt further down.
                              Teil(c, "pwd_alt").Text = "#Test#"
                              Teil(c, "pwd_neu").Text = "geheim"
                              Teil(c, "pwd_neu2").Text = "geheim"
                              meldung = Dialog()
                              Klick(c, "OK")
                          End Sub)
                   Klick(p, "btn_change_pwd")
               End Sub)
        Call New BrasaVio.Change_PWD().ShowDialog()
        Assert.Contains("geändert", meldung.Single())
        BrasaVio.localSettings.Default.Reload()
        ' Reload confirms that the new password was saved to storage, not just set in memory.
        Assert.Equal("geheim", BrasaVio.localSettings.Default.AdminPWD)

        ' Both the new password and Test must open the admin menu.
        For Each kennwort In {"geheim", "Test"}
            Dim admin = Eingeben(kennwort)
            Assert.StartsWith("Admin - Corporate Design (CD)", admin.Single())
        Next
        Assert.Contains("Falsches Passwort.", Eingeben("#Test#").Single())
        Assert.Contains("Falsches Passwort.", Eingeben("inhouse1").Single())
        ' The code debug1 does not open the admin menu. It reports that debugging started and
        ' turns debugmeldungen on, which the test switches back off right away.
        Assert.Contains("Debugging gestartet", Eingeben("debug1").Single())
        Assert.True(BrasaVio.localSettings.Default.debugmeldungen)
        BrasaVio.localSettings.Default.debugmeldungen = False
        ' The flag is set first so that initialload1 can be seen clearing it. The message for this
        ' code asks for a restart.
        BrasaVio.localSettings.Default.CorporatePreSet_initally_loaded = True
        Assert.Contains("neu starten", Eingeben("initialload1").Single())
        Assert.False(BrasaVio.localSettings.Default.CorporatePreSet_initally_loaded)
    End Sub

    ''' <summary>Enters the password in the admin prompt; returns the dialog that follows.</summary>
    Private Function Eingeben(kennwort As String) As List(Of String)
        ' The inner handler is set up before OK, so it catches whichever dialog the OK opens: the
        ' admin menu or a message.
        Dim danach As List(Of String) = Nothing
        Dialog(Sub(p)
                   Teil(p, "PasswordTextBox").Text = kennwort
                   danach = Dialog()
                   Klick(p, "OK")
               End Sub)
        Call New BrasaVio.Change_PWD().ShowDialog()
        Return danach
    End Function

    ''' <summary>A sync file as the admin menu writes it, with a logo beside it.</summary>
    Private Function Syncdatei(ordner As String, name As String) As String
        ' The folder path ends in a forward slash. Only the Customer_logo element passes through
        ' Win.
        Dim pfad = Environ("APPDATA") & "/" & ordner & "/"
        IO.Directory.CreateDirectory(pfad)
        IO.File.WriteAllText(pfad & "logo.png", "png")
        ' The root is Einstellungen with one element per setting. The colour is written in
        ' Color.ToString form and the flag as True, and settings not listed keep their defaults
        ' when the file is loaded.
        Call New XElement("Einstellungen",
                          New XElement("Customer_ID", name),
                          New XElement("Customer_logo", Win(pfad & "logo.png")),
                          New XElement("color_CD_shape1", "Color [A=255, R=10, G=20, B=30]"),
                          New XElement("library_flex_exists", "True")).Save(pfad & name & ".fcs")
        Return pfad & name & ".fcs"
    End Function

End Class
