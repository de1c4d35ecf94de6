<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Settingsdialog
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Settingsdialog))
        Me.chkbox_Tabelle = New System.Windows.Forms.CheckBox
        Me.OK_Button = New System.Windows.Forms.Button
        Me.CheckBox_Links = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btn_Adminoptions = New System.Windows.Forms.Button
        Me.Sprache = New System.Windows.Forms.GroupBox
        Me.EN = New System.Windows.Forms.RadioButton
        Me.DE = New System.Windows.Forms.RadioButton
        Me.grpbox_Links = New System.Windows.Forms.GroupBox
        Me.Link3 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Link2 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Link1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chk_Taskinbackground = New System.Windows.Forms.CheckBox
        Me.chk_farbfenster_immer = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbx_Syncpfad = New System.Windows.Forms.Label
        Me.ckb_autosync = New System.Windows.Forms.CheckBox
        Me.btn_Syncfile_wählen = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.Sprache.SuspendLayout()
        Me.grpbox_Links.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkbox_Tabelle
        '
        Me.chkbox_Tabelle.AutoSize = True
        Me.chkbox_Tabelle.Location = New System.Drawing.Point(16, 27)
        Me.chkbox_Tabelle.Name = "chkbox_Tabelle"
        Me.chkbox_Tabelle.Size = New System.Drawing.Size(61, 17)
        Me.chkbox_Tabelle.TabIndex = 1
        Me.chkbox_Tabelle.Text = "Tabelle"
        Me.chkbox_Tabelle.UseVisualStyleBackColor = True
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(350, 341)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'CheckBox_Links
        '
        Me.CheckBox_Links.AutoSize = True
        Me.CheckBox_Links.Location = New System.Drawing.Point(94, 27)
        Me.CheckBox_Links.Name = "CheckBox_Links"
        Me.CheckBox_Links.Size = New System.Drawing.Size(51, 17)
        Me.CheckBox_Links.TabIndex = 2
        Me.CheckBox_Links.Text = "Links"
        Me.CheckBox_Links.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkbox_Tabelle)
        Me.GroupBox1.Controls.Add(Me.CheckBox_Links)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(233, 62)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Gruppen"
        '
        'btn_Adminoptions
        '
        Me.btn_Adminoptions.Location = New System.Drawing.Point(24, 341)
        Me.btn_Adminoptions.Name = "btn_Adminoptions"
        Me.btn_Adminoptions.Size = New System.Drawing.Size(100, 23)
        Me.btn_Adminoptions.TabIndex = 5
        Me.btn_Adminoptions.Text = "Admin Optionen"
        Me.btn_Adminoptions.UseVisualStyleBackColor = True
        '
        'Sprache
        '
        Me.Sprache.Controls.Add(Me.EN)
        Me.Sprache.Controls.Add(Me.DE)
        Me.Sprache.Location = New System.Drawing.Point(251, 13)
        Me.Sprache.Name = "Sprache"
        Me.Sprache.Size = New System.Drawing.Size(168, 62)
        Me.Sprache.TabIndex = 7
        Me.Sprache.TabStop = False
        Me.Sprache.Text = "Sprache"
        '
        'EN
        '
        Me.EN.AutoSize = True
        Me.EN.Location = New System.Drawing.Point(97, 26)
        Me.EN.Name = "EN"
        Me.EN.Size = New System.Drawing.Size(65, 17)
        Me.EN.TabIndex = 1
        Me.EN.TabStop = True
        Me.EN.Text = "Englisch"
        Me.EN.UseVisualStyleBackColor = True
        '
        'DE
        '
        Me.DE.AutoSize = True
        Me.DE.Location = New System.Drawing.Point(16, 26)
        Me.DE.Name = "DE"
        Me.DE.Size = New System.Drawing.Size(65, 17)
        Me.DE.TabIndex = 0
        Me.DE.TabStop = True
        Me.DE.Text = "Deutsch"
        Me.DE.UseVisualStyleBackColor = True
        '
        'grpbox_Links
        '
        Me.grpbox_Links.Controls.Add(Me.Link3)
        Me.grpbox_Links.Controls.Add(Me.Label3)
        Me.grpbox_Links.Controls.Add(Me.Link2)
        Me.grpbox_Links.Controls.Add(Me.Label2)
        Me.grpbox_Links.Controls.Add(Me.Link1)
        Me.grpbox_Links.Controls.Add(Me.Label1)
        Me.grpbox_Links.Location = New System.Drawing.Point(12, 81)
        Me.grpbox_Links.Name = "grpbox_Links"
        Me.grpbox_Links.Size = New System.Drawing.Size(233, 117)
        Me.grpbox_Links.TabIndex = 8
        Me.grpbox_Links.TabStop = False
        Me.grpbox_Links.Text = "Persönliche Links"
        Me.grpbox_Links.Visible = False
        '
        'Link3
        '
        Me.Link3.Location = New System.Drawing.Point(94, 82)
        Me.Link3.Name = "Link3"
        Me.Link3.Size = New System.Drawing.Size(133, 20)
        Me.Link3.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Link 6"
        '
        'Link2
        '
        Me.Link2.Location = New System.Drawing.Point(94, 56)
        Me.Link2.Name = "Link2"
        Me.Link2.Size = New System.Drawing.Size(133, 20)
        Me.Link2.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Link 5"
        '
        'Link1
        '
        Me.Link1.Location = New System.Drawing.Point(94, 29)
        Me.Link1.Name = "Link1"
        Me.Link1.Size = New System.Drawing.Size(133, 20)
        Me.Link1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Link 4"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chk_Taskinbackground)
        Me.GroupBox2.Controls.Add(Me.chk_farbfenster_immer)
        Me.GroupBox2.Location = New System.Drawing.Point(251, 81)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(167, 117)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Fenster"
        '
        'chk_Taskinbackground
        '
        Me.chk_Taskinbackground.AutoSize = True
        Me.chk_Taskinbackground.Location = New System.Drawing.Point(11, 70)
        Me.chk_Taskinbackground.MaximumSize = New System.Drawing.Size(142, 0)
        Me.chk_Taskinbackground.Name = "chk_Taskinbackground"
        Me.chk_Taskinbackground.Size = New System.Drawing.Size(127, 17)
        Me.chk_Taskinbackground.TabIndex = 2
        Me.chk_Taskinbackground.Text = "nocompleteshutdown"
        Me.chk_Taskinbackground.UseVisualStyleBackColor = True
        '
        'chk_farbfenster_immer
        '
        Me.chk_farbfenster_immer.AutoSize = True
        Me.chk_farbfenster_immer.Location = New System.Drawing.Point(11, 30)
        Me.chk_farbfenster_immer.MaximumSize = New System.Drawing.Size(155, 0)
        Me.chk_farbfenster_immer.Name = "chk_farbfenster_immer"
        Me.chk_farbfenster_immer.Size = New System.Drawing.Size(142, 17)
        Me.chk_farbfenster_immer.TabIndex = 1
        Me.chk_farbfenster_immer.Text = "Farbfenster immer öffnen"
        Me.chk_farbfenster_immer.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.tbx_Syncpfad)
        Me.GroupBox3.Controls.Add(Me.ckb_autosync)
        Me.GroupBox3.Controls.Add(Me.btn_Syncfile_wählen)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 204)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(405, 127)
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Corporate Design"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 13)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Aktuelles Synchfile:"
        '
        'tbx_Syncpfad
        '
        Me.tbx_Syncpfad.AutoSize = True
        Me.tbx_Syncpfad.Location = New System.Drawing.Point(118, 27)
        Me.tbx_Syncpfad.MaximumSize = New System.Drawing.Size(250, 0)
        Me.tbx_Syncpfad.Name = "tbx_Syncpfad"
        Me.tbx_Syncpfad.Size = New System.Drawing.Size(105, 13)
        Me.tbx_Syncpfad.TabIndex = 16
        Me.tbx_Syncpfad.Text = "c:\temp\Zalrino"
        '
        'ckb_autosync
        '
        Me.ckb_autosync.AutoSize = True
        Me.ckb_autosync.Location = New System.Drawing.Point(16, 62)
        Me.ckb_autosync.Name = "ckb_autosync"
        Me.ckb_autosync.Size = New System.Drawing.Size(160, 17)
        Me.ckb_autosync.TabIndex = 15
        Me.ckb_autosync.Text = "Automatisch synchronisieren"
        Me.ckb_autosync.UseVisualStyleBackColor = True
        '
        'btn_Syncfile_wählen
        '
        Me.btn_Syncfile_wählen.Location = New System.Drawing.Point(12, 94)
        Me.btn_Syncfile_wählen.Name = "btn_Syncfile_wählen"
        Me.btn_Syncfile_wählen.Size = New System.Drawing.Size(91, 23)
        Me.btn_Syncfile_wählen.TabIndex = 14
        Me.btn_Syncfile_wählen.Text = "Syncfile laden"
        Me.btn_Syncfile_wählen.UseVisualStyleBackColor = True
        '
        'Settingsdialog
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(432, 376)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.grpbox_Links)
        Me.Controls.Add(Me.Sprache)
        Me.Controls.Add(Me.btn_Adminoptions)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.OK_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Settingsdialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Einstellungen"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Sprache.ResumeLayout(False)
        Me.Sprache.PerformLayout()
        Me.grpbox_Links.ResumeLayout(False)
        Me.grpbox_Links.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkbox_Tabelle As System.Windows.Forms.CheckBox
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents CheckBox_Links As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btn_Adminoptions As System.Windows.Forms.Button
    Friend WithEvents Sprache As System.Windows.Forms.GroupBox
    Friend WithEvents EN As System.Windows.Forms.RadioButton
    Friend WithEvents DE As System.Windows.Forms.RadioButton
    Friend WithEvents grpbox_Links As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Link1 As System.Windows.Forms.TextBox
    Friend WithEvents Link3 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Link2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chk_farbfenster_immer As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ckb_autosync As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Syncfile_wählen As System.Windows.Forms.Button
    Friend WithEvents tbx_Syncpfad As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chk_Taskinbackground As System.Windows.Forms.CheckBox
End Class
