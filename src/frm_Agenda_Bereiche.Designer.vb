<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Agenda_Bereiche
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_Agenda_Bereiche))
        Me.btn_Bereiche_fuehren = New System.Windows.Forms.Button()
        Me.btn_Agendatext_fuehrt = New System.Windows.Forms.Button()
        Me.btn_Bereiche_ignorieren = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btn_Bereiche_fuehren
        '
        Me.btn_Bereiche_fuehren.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Bereiche_fuehren.Location = New System.Drawing.Point(433, 28)
        Me.btn_Bereiche_fuehren.Name = "btn_Bereiche_fuehren"
        Me.btn_Bereiche_fuehren.Size = New System.Drawing.Size(137, 56)
        Me.btn_Bereiche_fuehren.TabIndex = 0
        Me.btn_Bereiche_fuehren.Text = "aBSCHNITT"
        Me.btn_Bereiche_fuehren.UseVisualStyleBackColor = True
        '
        'btn_Agendatext_fuehrt
        '
        Me.btn_Agendatext_fuehrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Agendatext_fuehrt.Location = New System.Drawing.Point(433, 90)
        Me.btn_Agendatext_fuehrt.Name = "btn_Agendatext_fuehrt"
        Me.btn_Agendatext_fuehrt.Size = New System.Drawing.Size(137, 56)
        Me.btn_Agendatext_fuehrt.TabIndex = 0
        Me.btn_Agendatext_fuehrt.Text = "fOLIE"
        Me.btn_Agendatext_fuehrt.UseVisualStyleBackColor = True
        '
        'btn_Bereiche_ignorieren
        '
        Me.btn_Bereiche_ignorieren.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Bereiche_ignorieren.Location = New System.Drawing.Point(433, 152)
        Me.btn_Bereiche_ignorieren.Name = "btn_Bereiche_ignorieren"
        Me.btn_Bereiche_ignorieren.Size = New System.Drawing.Size(137, 56)
        Me.btn_Bereiche_ignorieren.TabIndex = 0
        Me.btn_Bereiche_ignorieren.Text = "IGNORE"
        Me.btn_Bereiche_ignorieren.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(11, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Label1"
        '
        'frm_Agenda_Bereiche
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(575, 220)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_Bereiche_ignorieren)
        Me.Controls.Add(Me.btn_Agendatext_fuehrt)
        Me.Controls.Add(Me.btn_Bereiche_fuehren)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Agenda_Bereiche"
        Me.Text = "Form2"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Bereiche_fuehren As System.Windows.Forms.Button
    Friend WithEvents btn_Agendatext_fuehrt As System.Windows.Forms.Button
    Friend WithEvents btn_Bereiche_ignorieren As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
