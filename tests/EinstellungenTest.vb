' Issue 4: settings dialog, admin menu and settings sync, driven from the ribbon.
Imports Xunit

Public Class EinstellungenTest

    <Fact>
    Public Sub Einstellungen_schreiben_speichern_und_sichern()
        Dim ribbon = Starten()
        Dim bak = Environ("APPDATA") & "/BrasaVio/config.bak"
        If IO.File.Exists(bak) Then IO.File.Delete(bak)
        ' Mono's settings provider keeps user.config elsewhere than the path that config_backup gets
        ' from Mono's configuration manager for the add-in (on Windows both are one file): one is put there.
        Dim config = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "BrasaVio_evidencehere",
                                     GetType(BrasaVio.Ribbon).Assembly.GetName().Version.ToString(), "user.config")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(config))
        IO.File.WriteAllText(config, "<configuration />")
        Dim vorher = Oberflaeche.Invalidiert
        Dim gesehen = Dialog(Sub(f)
                                 DirectCast(Teil(f, "chkbox_Tabelle"), CheckBox).Checked = False
                                 DirectCast(Teil(f, "CheckBox_Links"), CheckBox).Checked = False
                                 Teil(f, "Link2").Text = "https://example.org"
                                 DirectCast(Teil(f, "EN"), RadioButton).Checked = True
                                 DirectCast(Teil(f, "chk_farbfenster_immer"), CheckBox).Checked = False
                                 DirectCast(Teil(f, "chk_Taskinbackground"), CheckBox).Checked = True
                                 DirectCast(Teil(f, "ckb_autosync"), CheckBox).Checked = True
                                 Klick(f, "OK_Button")
                             End Sub)

        ribbon.btn_Settings_click(Knopf("btn_Settings"))

        Assert.StartsWith("Einstellungen", gesehen.Single())
        Dim s = BrasaVio.localSettings.Default
        s.Reload()
        Assert.False(s.tabelle)
        Assert.False(s.links)
        Assert.Equal("https://example.org", s.link_flex_indiv2)
        Assert.Equal("EN", s.Sprache)
        Assert.False(s.farbfenster_update)
        Assert.True(s.nocompleteshutdown)
        Assert.True(s.Autosync)
        Assert.Equal("<configuration />", IO.File.ReadAllText(bak))
        Assert.True(Oberflaeche.Invalidiert > vorher)
        Assert.False(ribbon.getvisible(Knopf("grp_Tabelle")))
    End Sub

End Class
