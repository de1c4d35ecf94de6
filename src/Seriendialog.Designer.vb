<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Seriendialog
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
        Me.Lbl_Frage = New System.Windows.Forms.Label()
        Me.Lbl_Datensaetze = New System.Windows.Forms.Label()
        Me.Llb_Anz_Datensaetze = New System.Windows.Forms.Label()
        Me.Chk_PDF = New System.Windows.Forms.CheckBox()
        Me.Btn_Folien = New System.Windows.Forms.Button()
        Me.Btn_Dateien = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Lbl_Frage
        '
        Me.Lbl_Frage.AutoSize = True
        Me.Lbl_Frage.Location = New System.Drawing.Point(12, 9)
        Me.Lbl_Frage.Name = "Lbl_Frage"
        Me.Lbl_Frage.Size = New System.Drawing.Size(351, 13)
        Me.Lbl_Frage.TabIndex = 0
        Me.Lbl_Frage.Text = "Für jeden Datensatz eine neue Folie oder eine eigene Datei erstellen?"
        '
        'Lbl_Datensaetze
        '
        Me.Lbl_Datensaetze.AutoSize = True
        Me.Lbl_Datensaetze.Location = New System.Drawing.Point(12, 36)
        Me.Lbl_Datensaetze.Name = "Lbl_Datensaetze"
        Me.Lbl_Datensaetze.Size = New System.Drawing.Size(98, 13)
        Me.Lbl_Datensaetze.TabIndex = 1
        Me.Lbl_Datensaetze.Text = "Anzahl Datensätze:"
        '
        'Llb_Anz_Datensaetze
        '
        Me.Llb_Anz_Datensaetze.AutoSize = True
        Me.Llb_Anz_Datensaetze.Location = New System.Drawing.Point(130, 36)
        Me.Llb_Anz_Datensaetze.Name = "Llb_Anz_Datensaetze"
        Me.Llb_Anz_Datensaetze.Size = New System.Drawing.Size(13, 13)
        Me.Llb_Anz_Datensaetze.TabIndex = 2
        Me.Llb_Anz_Datensaetze.Text = "0"
        '
        'Chk_PDF
        '
        Me.Chk_PDF.AutoSize = True
        Me.Chk_PDF.Location = New System.Drawing.Point(15, 62)
        Me.Chk_PDF.Name = "Chk_PDF"
        Me.Chk_PDF.Size = New System.Drawing.Size(152, 17)
        Me.Chk_PDF.TabIndex = 3
        Me.Chk_PDF.Text = "Dateien als PDF speichern"
        Me.Chk_PDF.UseVisualStyleBackColor = True
        '
        'Btn_Folien
        '
        Me.Btn_Folien.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.Btn_Folien.Location = New System.Drawing.Point(15, 95)
        Me.Btn_Folien.Name = "Btn_Folien"
        Me.Btn_Folien.Size = New System.Drawing.Size(110, 23)
        Me.Btn_Folien.TabIndex = 4
        Me.Btn_Folien.Text = "Neue Folien"
        Me.Btn_Folien.UseVisualStyleBackColor = True
        '
        'Btn_Dateien
        '
        Me.Btn_Dateien.DialogResult = System.Windows.Forms.DialogResult.No
        Me.Btn_Dateien.Location = New System.Drawing.Point(131, 95)
        Me.Btn_Dateien.Name = "Btn_Dateien"
        Me.Btn_Dateien.Size = New System.Drawing.Size(110, 23)
        Me.Btn_Dateien.TabIndex = 5
        Me.Btn_Dateien.Text = "Einzelne Dateien"
        Me.Btn_Dateien.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(268, 95)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(95, 23)
        Me.Cancel_Button.TabIndex = 6
        Me.Cancel_Button.Text = "Abbrechen"
        Me.Cancel_Button.UseVisualStyleBackColor = True
        '
        'Seriendialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(375, 130)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.Btn_Dateien)
        Me.Controls.Add(Me.Btn_Folien)
        Me.Controls.Add(Me.Chk_PDF)
        Me.Controls.Add(Me.Llb_Anz_Datensaetze)
        Me.Controls.Add(Me.Lbl_Datensaetze)
        Me.Controls.Add(Me.Lbl_Frage)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Seriendialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Serie erstellen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbl_Frage As System.Windows.Forms.Label
    Friend WithEvents Lbl_Datensaetze As System.Windows.Forms.Label
    Friend WithEvents Llb_Anz_Datensaetze As System.Windows.Forms.Label
    Friend WithEvents Chk_PDF As System.Windows.Forms.CheckBox
    Friend WithEvents Btn_Folien As System.Windows.Forms.Button
    Friend WithEvents Btn_Dateien As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
