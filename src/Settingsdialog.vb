' A PowerPoint add-in settings dialog. On load it sets its captions to German or English from the
' stored language code and fills each control from localSettings.Default. Each control's change
' handler writes its value back into localSettings.Default as soon as it changes, so edits stay in
' memory until OK saves them and calls ThisAddIn.config_backup. The sync-file button is the
' exception: it splits the chosen path into folder and file name, reloads global settings and
' saves globalSettings at once.
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Public Class Settingsdialog

    Private _right As String
    Private _left As String

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Captions are chosen by comparing Sprache with exactly "DE" and "EN". Any other value leaves
    ''' the designer's text in place and leaves both language radio buttons unchecked.
    ''' </summary>
    Private Sub Settingsdialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Sprache einstellen
        If localSettings.Default.Sprache = "DE" Then Me.Text = "Einstellungen"
        If localSettings.Default.Sprache = "EN" Then Me.Text = "Settings"
        If localSettings.Default.Sprache = "DE" Then
            Me.GroupBox1.Text = "Gruppen"
        End If

        If localSettings.Default.Sprache = "EN" Then
            Me.GroupBox1.Text = "Groups"
        End If

        If localSettings.Default.Sprache = "DE" Then
            Me.chkbox_Tabelle.Text = "Tabelle"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.chkbox_Tabelle.Text = "Table"
        End If


        If localSettings.Default.Sprache = "DE" Then
            Me.Sprache.Text = "Sprache"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.Sprache.Text = "Language"
        End If


        If localSettings.Default.Sprache = "DE" Then
            Me.DE.Text = "Deutsch"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.DE.Text = "German"
        End If


        If localSettings.Default.Sprache = "DE" Then
            Me.EN.Text = "Englisch"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.EN.Text = "English"
        End If


        If localSettings.Default.Sprache = "DE" Then
            Me.grpbox_Links.Text = "Persönliche Links"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.grpbox_Links.Text = "Personal links"
        End If

        If localSettings.Default.Sprache = "DE" Then
            Me.GroupBox2.Text = "Fenster"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.GroupBox2.Text = "Windows"
        End If


        If localSettings.Default.Sprache = "DE" Then
            Me.chk_farbfenster_immer.Text = "Farbfenster immer öffnen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.chk_farbfenster_immer.Text = "Keep design window" & vbNewLine & "always open"
        End If

        If localSettings.Default.Sprache = "DE" Then
            Me.chk_Taskinbackground.Text = "PowerPoint zum" & vbNewLine & "schnelleren Neustart" & vbNewLine & "im Speicher belassen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.chk_Taskinbackground.Text = "Keep PowerPoint" & vbNewLine & "in menory" & vbNewLine & "for faster restart"
        End If

        If localSettings.Default.Sprache = "DE" Then
            Me.Label4.Text = "Aktuelles Synchfile:"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.Label4.Text = "Current Synchfile:"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Me.ckb_autosync.Text = "Automatisch synchronisieren"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.ckb_autosync.Text = "Synchronize automatically"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Me.btn_Syncfile_wählen.Text = "Syncfile laden"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.btn_Syncfile_wählen.Text = "Load Syncfile "
        End If

        If localSettings.Default.Sprache = "DE" Then
            Me.btn_Adminoptions.Text = "Admin Optionen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.btn_Adminoptions.Text = "Admin options"
        End If


        ' The PowerPoint.Application is created only to read its Version string, which is compared
        ' further down.
        Dim objApplicationClass As New PowerPoint.Application
        ' Assigning Checked or Text here raises the matching change handlers below. They write the
        ' value just read back into the same setting, so loading the form leaves the stored
        ' settings as they were.
        Me.chkbox_Tabelle.Checked = localSettings.Default.tabelle
        Me.CheckBox_Links.Checked = localSettings.Default.links
        ' Keeps the links group visibility in step with the checkbox, as
        ' CheckBox_Links_CheckedChanged does for later changes.
        Me.grpbox_Links.Visible = Me.CheckBox_Links.Checked
        Me.Link1.Text = localSettings.Default.link_flex_indiv1
        Me.Link2.Text = localSettings.Default.link_flex_indiv2
        Me.Link3.Text = localSettings.Default.link_flex_indiv3
        If localSettings.Default.Sprache = "DE" Then
            Me.DE.Checked = True
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.EN.Checked = True
        End If
        Me.chk_farbfenster_immer.Checked = localSettings.Default.farbfenster_update

        Me.chk_Taskinbackground.Checked = localSettings.Default.nocompleteshutdown
        ' The text box shows folder and file name joined directly. The sync-file handler stores
        ' Syncpfad and Syncfilename from one split path, so joining them rebuilds the chosen path.
        Me.tbx_Syncpfad.Text = localSettings.Default.Syncpfad & localSettings.Default.Syncfilename
        Me.ckb_autosync.Checked = localSettings.Default.Autosync

        ' Version "14.0" or "15.0" shows the background option and "12.0" hides it. Any other
        ' version keeps the designer's Visible setting.
        If objApplicationClass.Version = "14.0" Then
            Me.chk_Taskinbackground.Visible = True
        ElseIf objApplicationClass.Version = "12.0" Then
            Me.chk_Taskinbackground.Visible = False
        ElseIf objApplicationClass.Version = "15.0" Then
            Me.chk_Taskinbackground.Visible = True

        End If

    End Sub
    ''' <summary>
    ''' The handlers have already copied every edit into localSettings.Default. This persists them,
    ''' and Save runs before config_backup is called.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        localSettings.Default.Save()
        ThisAddIn.config_backup()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub CheckBchkbox_Tabelle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkbox_Tabelle.CheckedChanged
        localSettings.Default.tabelle = Me.chkbox_Tabelle.Checked

    End Sub

    Private Sub CheckBox_Links_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_Links.CheckedChanged
        localSettings.Default.links = Me.CheckBox_Links.Checked
        Me.grpbox_Links.Visible = Me.CheckBox_Links.Checked

    End Sub

    ''' <summary>
    ''' Opens Change_PWD modally. Using disposes it once ShowDialog returns.
    ''' </summary>
    Private Sub btn_Adminoptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Adminoptions.Click
        Using dlg As Change_PWD = New Change_PWD
            dlg.ShowDialog()
        End Using

    End Sub

    ''' <summary>
    ''' In WinForms, CheckedChanged fires both when a radio button becomes checked and when it
    ''' becomes unchecked. The captions only follow the new language the next time Load runs.
    ''' </summary>
    Private Sub DE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DE.CheckedChanged
        localSettings.Default.Sprache = "DE"
    End Sub

    ''' <summary>
    ''' Same as DE_CheckedChanged, for the English radio button.
    ''' </summary>
    Private Sub EN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EN.CheckedChanged
        localSettings.Default.Sprache = "EN"
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' The link text boxes write on every keystroke. Nothing reaches disk until OK calls Save.
    ''' </summary>
    Private Sub Link1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Link1.TextChanged
        localSettings.Default.link_flex_indiv1 = Me.Link1.Text
    End Sub

    Private Sub Link2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Link2.TextChanged
        localSettings.Default.link_flex_indiv2 = Me.Link2.Text

    End Sub

    Private Sub Link3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Link3.TextChanged
        localSettings.Default.link_flex_indiv3 = Me.Link3.Text
    End Sub

    Private Sub chk_farbfenster_immer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_farbfenster_immer.CheckedChanged
        localSettings.Default.farbfenster_update = Me.chk_farbfenster_immer.Checked
    End Sub

    ''' <summary>
    ''' The ShowDialog result is not checked. Because FileName is reset to "" first, a cancelled
    ''' dialog leaves it empty and the If block is skipped.
    ''' </summary>
    Private Sub btn_Syncfile_wählen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Syncfile_wählen.Click
        Dim syncfile As New OpenFileDialog
        syncfile.Filter = "FCS|*.fcs"
        syncfile.FileName = ""

        syncfile.ShowDialog()
        If syncfile.FileName <> "" Then
            Dim Dateiname As String
            Dim erg As String
            Dim erg2 As String
            Dateiname = syncfile.FileName
            ' Backslashes replace slashes only for locating the last separator, so paths using
            ' either kind split correctly. The original Dateiname is what gets cut. For
            ' "C:\Sync\a.fcs" (length 13), InStrRev gives 8. myright therefore receives 13 - 8 = 5
            ' and myleft receives 8, which splits the path at the separator.
            erg = Globals.ThisAddIn.myright(Dateiname, Dateiname.Length - InStrRev(Dateiname.Replace("/", "\"), "\"))
            erg2 = Globals.ThisAddIn.myleft(Dateiname, InStrRev(Dateiname.Replace("/", "\"), "\"))
            localSettings.Default.Syncfilename = erg
            Me.tbx_Syncpfad.Text = Dateiname
            localSettings.Default.Syncpfad = erg2
            ' The target path is fixed to a subfolder of the user's APPDATA folder, whatever file
            ' was chosen.
            localSettings.Default.Synczielpfad = Environ("APPDATA") & "\BrasaVio\"
            ' Global settings are reloaded from the newly chosen sync file and saved straight
            ' away. The local path settings above are still only in memory until OK.
            Globals.ThisAddIn.globalsettings_laden()
            globalSettings.Default.Save()
        End If

    End Sub

    Private Sub ckb_autosync_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckb_autosync.CheckedChanged
        localSettings.Default.Autosync = Me.ckb_autosync.Checked
    End Sub

    Private Sub chk_Taskinbackground_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Taskinbackground.CheckedChanged
        localSettings.Default.nocompleteshutdown = Me.chk_Taskinbackground.Checked

    End Sub

    ''' <summary>
    ''' Click is raised after the checkbox has toggled, so the warning appears only when the user
    ''' turns the option on. With a Sprache other than "DE" or "EN", no message is shown.
    ''' </summary>
    Private Sub chk_Taskinbackground_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_Taskinbackground.Click
        If Me.chk_Taskinbackground.Checked = True Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Diese Option kann zu Problemen mit anderen Add-Ins führen! (z.B. Verlust von benutzerdefinierten Einstellungen!)")
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("This option might cause problems with other Add-Ins! (e.g. Loss of user-specific settings!)")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The body matches btn_Syncfile_wählen_Click, but it has no Handles clause, so nothing in this
    ''' class connects it to a control event.
    ''' </summary>
    Private Sub btn_SyncFile_Wählen_sharepoint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim syncfile As New OpenFileDialog
        syncfile.Filter = "FCS|*.fcs"
        syncfile.FileName = ""

        syncfile.ShowDialog()
        If syncfile.FileName <> "" Then
            Dim Dateiname As String
            Dim erg As String
            Dim erg2 As String
            Dateiname = syncfile.FileName
            erg = Globals.ThisAddIn.myright(Dateiname, Dateiname.Length - InStrRev(Dateiname.Replace("/", "\"), "\"))
            erg2 = Globals.ThisAddIn.myleft(Dateiname, InStrRev(Dateiname.Replace("/", "\"), "\"))
            localSettings.Default.Syncfilename = erg
            Me.tbx_Syncpfad.Text = Dateiname
            localSettings.Default.Syncpfad = erg2
            localSettings.Default.Synczielpfad = Environ("APPDATA") & "\BrasaVio\"
            Globals.ThisAddIn.globalsettings_laden()
            globalSettings.Default.Save()
        End If
    End Sub
End Class
