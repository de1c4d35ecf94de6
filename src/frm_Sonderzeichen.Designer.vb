<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Sonderzeichen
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
        Me.btn_Zeichen01 = New System.Windows.Forms.Button()
        Me.btn_Zeichen02 = New System.Windows.Forms.Button()
        Me.btn_Zeichen03 = New System.Windows.Forms.Button()
        Me.btn_Zeichen04 = New System.Windows.Forms.Button()
        Me.btn_Zeichen05 = New System.Windows.Forms.Button()
        Me.btn_Zeichen06 = New System.Windows.Forms.Button()
        Me.btn_Zeichen07 = New System.Windows.Forms.Button()
        Me.btn_Zeichen08 = New System.Windows.Forms.Button()
        Me.btn_Zeichen09 = New System.Windows.Forms.Button()
        Me.btn_Zeichen10 = New System.Windows.Forms.Button()
        Me.btn_Zeichen11 = New System.Windows.Forms.Button()
        Me.btn_Zeichen12 = New System.Windows.Forms.Button()
        Me.btn_Zeichen13 = New System.Windows.Forms.Button()
        Me.btn_Zeichen14 = New System.Windows.Forms.Button()
        Me.btn_Zeichen15 = New System.Windows.Forms.Button()
        Me.btn_Zeichen16 = New System.Windows.Forms.Button()
        Me.btn_Zeichen17 = New System.Windows.Forms.Button()
        Me.btn_Zeichen18 = New System.Windows.Forms.Button()
        Me.btn_Zeichen19 = New System.Windows.Forms.Button()
        Me.btn_Zeichen20 = New System.Windows.Forms.Button()
        Me.btn_Zeichen21 = New System.Windows.Forms.Button()
        Me.btn_Zeichen22 = New System.Windows.Forms.Button()
        Me.btn_Zeichen23 = New System.Windows.Forms.Button()
        Me.btn_Zeichen24 = New System.Windows.Forms.Button()
        Me.btn_Schliessen = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btn_Zeichen01
        '
        Me.btn_Zeichen01.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Zeichen01.Location = New System.Drawing.Point(12, 12)
        Me.btn_Zeichen01.Name = "btn_Zeichen01"
        Me.btn_Zeichen01.Size = New System.Drawing.Size(32, 32)
        Me.btn_Zeichen01.TabIndex = 0
        Me.btn_Zeichen01.Text = "→"
        Me.btn_Zeichen01.UseVisualStyleBackColor = True
        '
        'btn_Zeichen02
        '
        Me.btn_Zeichen02.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Zeichen02.Location = New System.Drawing.Point(48, 12)
        Me.btn_Zeichen02.Name = "btn_Zeichen02"
        Me.btn_Zeichen02.Size = New System.Drawing.Size(32, 32)
        Me.btn_Zeichen02.TabIndex = 1
        Me.btn_Zeichen02.Text = "←"
        Me.btn_Zeichen02.UseVisualStyleBackColor = True
        '
        'btn_Zeichen03
        '
        Me.btn_Zeichen03.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Zeichen03.Location = New System.Drawing.Point(84, 12)
        Me.btn_Zeichen03.Name = "btn_Zeichen03"
        Me.btn_Zeichen03.Size = New System.Drawing.Size(32, 32)
        Me.btn_Zeichen03.TabIndex = 2
        Me.btn_Zeichen03.Text = "↑"
        Me.btn_Zeichen03.UseVisualStyleBackColor = True
        '
        'btn_Zeichen04
        '
        Me.btn_Zeichen04.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Zeichen04.Location = New System.Drawing.Point(120, 12)
        Me.btn_Zeichen04.Name = "btn_Zeichen04"
        Me.btn_Zeichen04.Size = New System.Drawing.Size(32, 32)
        Me.btn_Zeichen04.TabIndex = 3
        Me.btn_Zeichen04.Text = "↓"
        Me.btn_Zeichen04.UseVisualStyleBackColor = True
        '
        'btn_Zeichen05
        '
        Me.btn_Zeichen05.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Zeichen05.Location = New System.Drawing.Point(156, 12)
        Me.btn_Zeichen05.Name = "btn_Zeichen05"
        Me.btn_Zeichen05.Size = New System.Drawing.Size(32, 32)
        Me.btn_Zeichen05.TabIndex = 4
        Me.btn_Zeichen05.Text = "•"
        Me.btn_Zeichen05.UseVisualStyleBackColor = True
        '
        'btn_Zeichen06
        '
        Me.btn_Zeichen06.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Zeichen06.Location = New System.Drawing.Point(192, 12)
        Me.btn_Zeichen06.Name = "btn_Zeichen06"
        Me.btn_Zeichen06.Size = New System.Drawing.Size(32, 32)
        Me.btn_Zeichen06.TabIndex = 5
        Me.btn_Zeichen06.Text = "✓"
        Me.btn_Zeichen06.UseVisualStyleBackColor = True
        '
        'btn_Zeichen07
        '
        Me.btn_Zeichen07.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Zeichen07.Location = New System.Drawing.Point(12, 48)
        Me.btn_Zeichen07.Name = "btn_Zeichen07"
        Me.btn_Zeichen07.Size = New System.Drawing.Size(32, 32)
        Me.btn_Zeichen07.TabIndex = 6
        Me.btn_Zeichen07.Text = "✗"
        Me.btn_Zeichen07.UseVisualStyleBackColor = True
        '
        'btn_Zeichen08
        '
        Me.btn_Zeichen08.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Zeichen08.Location = New System.Drawing.Point(48, 48)
        Me.btn_Zeichen08.Name = "btn_Zeichen08"
        Me.btn_Zeichen08.Size = New System.Drawing.Size(32, 32)
        Me.btn_Zeichen08.TabIndex = 7
        Me.btn_Zeichen08.Text = "€"
        Me.btn_Zeichen08.UseVisualStyleBackColor = True
        '
        'btn_Zeichen09
        '
        Me.btn_Zeichen09.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Zeichen09.Location = New System.Drawing.Point(84, 48)
        Me.btn_Zeichen09.Name = "btn_Zeichen09"
        Me.btn_Zeichen09.Size = New System.Drawing.Size(32, 32)
        Me.btn_Zeichen09.TabIndex = 8
        Me.btn_Zeichen09.Text = "©"
        Me.btn_Zeichen09.UseVisualStyleBackColor = True
        '
        'btn_Zeichen10
        '
        Me.btn_Zeichen10.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Zeichen10.Location = New System.Drawing.Point(120, 48)
        Me.btn_Zeichen10.Name = "btn_Zeichen10"
        Me.btn_Zeichen10.Size = New System.Drawing.Size(32, 32)
        Me.btn_Zeichen10.TabIndex = 9
        Me.btn_Zeichen10.Text = "®"
        Me.btn_Zeichen10.UseVisualStyleBackColor = True
        '
        'btn_Zeichen11
        '
        Me.btn_Zeichen11.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Zeichen11.Location = New System.Drawing.Point(156, 48)
        Me.btn_Zeichen11.Name = "btn_Zeichen11"
        Me.btn_Zeichen11.Size = New System.Drawing.Size(32, 32)
        Me.btn_Zeichen11.TabIndex = 10
        Me.btn_Zeichen11.Text = "™"
        Me.btn_Zeichen11.UseVisualStyleBackColor = True
        '
        'btn_Zeichen12
        '
        Me.btn_Zeichen12.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Zeichen12.Location = New System.Drawing.Point(192, 48)
        Me.btn_Zeichen12.Name = "btn_Zeichen12"
        Me.btn_Zeichen12.Size = New System.Drawing.Size(32, 32)
        Me.btn_Zeichen12.TabIndex = 11
        Me.btn_Zeichen12.Text = "§"
        Me.btn_Zeichen12.UseVisualStyleBackColor = True
        '
        'btn_Zeichen13
        '
        Me.btn_Zeichen13.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Zeichen13.Location = New System.Drawing.Point(12, 84)
        Me.btn_Zeichen13.Name = "btn_Zeichen13"
        Me.btn_Zeichen13.Size = New System.Drawing.Size(32, 32)
        Me.btn_Zeichen13.TabIndex = 12
        Me.btn_Zeichen13.Text = "°"
        Me.btn_Zeichen13.UseVisualStyleBackColor = True
        '
        'btn_Zeichen14
        '
        Me.btn_Zeichen14.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Zeichen14.Location = New System.Drawing.Point(48, 84)
        Me.btn_Zeichen14.Name = "btn_Zeichen14"
        Me.btn_Zeichen14.Size = New System.Drawing.Size(32, 32)
        Me.btn_Zeichen14.TabIndex = 13
        Me.btn_Zeichen14.Text = "±"
        Me.btn_Zeichen14.UseVisualStyleBackColor = True
        '
        'btn_Zeichen15
        '
        Me.btn_Zeichen15.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Zeichen15.Location = New System.Drawing.Point(84, 84)
        Me.btn_Zeichen15.Name = "btn_Zeichen15"
        Me.btn_Zeichen15.Size = New System.Drawing.Size(32, 32)
        Me.btn_Zeichen15.TabIndex = 14
        Me.btn_Zeichen15.Text = "×"
        Me.btn_Zeichen15.UseVisualStyleBackColor = True
        '
        'btn_Zeichen16
        '
        Me.btn_Zeichen16.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Zeichen16.Location = New System.Drawing.Point(120, 84)
        Me.btn_Zeichen16.Name = "btn_Zeichen16"
        Me.btn_Zeichen16.Size = New System.Drawing.Size(32, 32)
        Me.btn_Zeichen16.TabIndex = 15
        Me.btn_Zeichen16.Text = "÷"
        Me.btn_Zeichen16.UseVisualStyleBackColor = True
        '
        'btn_Zeichen17
        '
        Me.btn_Zeichen17.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Zeichen17.Location = New System.Drawing.Point(156, 84)
        Me.btn_Zeichen17.Name = "btn_Zeichen17"
        Me.btn_Zeichen17.Size = New System.Drawing.Size(32, 32)
        Me.btn_Zeichen17.TabIndex = 16
        Me.btn_Zeichen17.Text = "≤"
        Me.btn_Zeichen17.UseVisualStyleBackColor = True
        '
        'btn_Zeichen18
        '
        Me.btn_Zeichen18.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Zeichen18.Location = New System.Drawing.Point(192, 84)
        Me.btn_Zeichen18.Name = "btn_Zeichen18"
        Me.btn_Zeichen18.Size = New System.Drawing.Size(32, 32)
        Me.btn_Zeichen18.TabIndex = 17
        Me.btn_Zeichen18.Text = "≥"
        Me.btn_Zeichen18.UseVisualStyleBackColor = True
        '
        'btn_Zeichen19
        '
        Me.btn_Zeichen19.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Zeichen19.Location = New System.Drawing.Point(12, 120)
        Me.btn_Zeichen19.Name = "btn_Zeichen19"
        Me.btn_Zeichen19.Size = New System.Drawing.Size(32, 32)
        Me.btn_Zeichen19.TabIndex = 18
        Me.btn_Zeichen19.Text = "≠"
        Me.btn_Zeichen19.UseVisualStyleBackColor = True
        '
        'btn_Zeichen20
        '
        Me.btn_Zeichen20.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Zeichen20.Location = New System.Drawing.Point(48, 120)
        Me.btn_Zeichen20.Name = "btn_Zeichen20"
        Me.btn_Zeichen20.Size = New System.Drawing.Size(32, 32)
        Me.btn_Zeichen20.TabIndex = 19
        Me.btn_Zeichen20.Text = "≈"
        Me.btn_Zeichen20.UseVisualStyleBackColor = True
        '
        'btn_Zeichen21
        '
        Me.btn_Zeichen21.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Zeichen21.Location = New System.Drawing.Point(84, 120)
        Me.btn_Zeichen21.Name = "btn_Zeichen21"
        Me.btn_Zeichen21.Size = New System.Drawing.Size(32, 32)
        Me.btn_Zeichen21.TabIndex = 20
        Me.btn_Zeichen21.Text = "∞"
        Me.btn_Zeichen21.UseVisualStyleBackColor = True
        '
        'btn_Zeichen22
        '
        Me.btn_Zeichen22.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Zeichen22.Location = New System.Drawing.Point(120, 120)
        Me.btn_Zeichen22.Name = "btn_Zeichen22"
        Me.btn_Zeichen22.Size = New System.Drawing.Size(32, 32)
        Me.btn_Zeichen22.TabIndex = 21
        Me.btn_Zeichen22.Text = "Ø"
        Me.btn_Zeichen22.UseVisualStyleBackColor = True
        '
        'btn_Zeichen23
        '
        Me.btn_Zeichen23.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Zeichen23.Location = New System.Drawing.Point(156, 120)
        Me.btn_Zeichen23.Name = "btn_Zeichen23"
        Me.btn_Zeichen23.Size = New System.Drawing.Size(32, 32)
        Me.btn_Zeichen23.TabIndex = 22
        Me.btn_Zeichen23.Text = "…"
        Me.btn_Zeichen23.UseVisualStyleBackColor = True
        '
        'btn_Zeichen24
        '
        Me.btn_Zeichen24.Font = New System.Drawing.Font("Segoe UI Symbol", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Zeichen24.Location = New System.Drawing.Point(192, 120)
        Me.btn_Zeichen24.Name = "btn_Zeichen24"
        Me.btn_Zeichen24.Size = New System.Drawing.Size(32, 32)
        Me.btn_Zeichen24.TabIndex = 23
        Me.btn_Zeichen24.Text = "–"
        Me.btn_Zeichen24.UseVisualStyleBackColor = True
        '
        'btn_Schliessen
        '
        Me.btn_Schliessen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_Schliessen.Location = New System.Drawing.Point(149, 160)
        Me.btn_Schliessen.Name = "btn_Schliessen"
        Me.btn_Schliessen.Size = New System.Drawing.Size(75, 25)
        Me.btn_Schliessen.TabIndex = 24
        Me.btn_Schliessen.Text = "Schließen"
        Me.btn_Schliessen.UseVisualStyleBackColor = True
        '
        'frm_Sonderzeichen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_Schliessen
        Me.ClientSize = New System.Drawing.Size(236, 197)
        Me.Controls.Add(Me.btn_Schliessen)
        Me.Controls.Add(Me.btn_Zeichen24)
        Me.Controls.Add(Me.btn_Zeichen23)
        Me.Controls.Add(Me.btn_Zeichen22)
        Me.Controls.Add(Me.btn_Zeichen21)
        Me.Controls.Add(Me.btn_Zeichen20)
        Me.Controls.Add(Me.btn_Zeichen19)
        Me.Controls.Add(Me.btn_Zeichen18)
        Me.Controls.Add(Me.btn_Zeichen17)
        Me.Controls.Add(Me.btn_Zeichen16)
        Me.Controls.Add(Me.btn_Zeichen15)
        Me.Controls.Add(Me.btn_Zeichen14)
        Me.Controls.Add(Me.btn_Zeichen13)
        Me.Controls.Add(Me.btn_Zeichen12)
        Me.Controls.Add(Me.btn_Zeichen11)
        Me.Controls.Add(Me.btn_Zeichen10)
        Me.Controls.Add(Me.btn_Zeichen09)
        Me.Controls.Add(Me.btn_Zeichen08)
        Me.Controls.Add(Me.btn_Zeichen07)
        Me.Controls.Add(Me.btn_Zeichen06)
        Me.Controls.Add(Me.btn_Zeichen05)
        Me.Controls.Add(Me.btn_Zeichen04)
        Me.Controls.Add(Me.btn_Zeichen03)
        Me.Controls.Add(Me.btn_Zeichen02)
        Me.Controls.Add(Me.btn_Zeichen01)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(750, 150)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_Sonderzeichen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Sonderzeichen"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_Zeichen01 As System.Windows.Forms.Button
    Friend WithEvents btn_Zeichen02 As System.Windows.Forms.Button
    Friend WithEvents btn_Zeichen03 As System.Windows.Forms.Button
    Friend WithEvents btn_Zeichen04 As System.Windows.Forms.Button
    Friend WithEvents btn_Zeichen05 As System.Windows.Forms.Button
    Friend WithEvents btn_Zeichen06 As System.Windows.Forms.Button
    Friend WithEvents btn_Zeichen07 As System.Windows.Forms.Button
    Friend WithEvents btn_Zeichen08 As System.Windows.Forms.Button
    Friend WithEvents btn_Zeichen09 As System.Windows.Forms.Button
    Friend WithEvents btn_Zeichen10 As System.Windows.Forms.Button
    Friend WithEvents btn_Zeichen11 As System.Windows.Forms.Button
    Friend WithEvents btn_Zeichen12 As System.Windows.Forms.Button
    Friend WithEvents btn_Zeichen13 As System.Windows.Forms.Button
    Friend WithEvents btn_Zeichen14 As System.Windows.Forms.Button
    Friend WithEvents btn_Zeichen15 As System.Windows.Forms.Button
    Friend WithEvents btn_Zeichen16 As System.Windows.Forms.Button
    Friend WithEvents btn_Zeichen17 As System.Windows.Forms.Button
    Friend WithEvents btn_Zeichen18 As System.Windows.Forms.Button
    Friend WithEvents btn_Zeichen19 As System.Windows.Forms.Button
    Friend WithEvents btn_Zeichen20 As System.Windows.Forms.Button
    Friend WithEvents btn_Zeichen21 As System.Windows.Forms.Button
    Friend WithEvents btn_Zeichen22 As System.Windows.Forms.Button
    Friend WithEvents btn_Zeichen23 As System.Windows.Forms.Button
    Friend WithEvents btn_Zeichen24 As System.Windows.Forms.Button
    Friend WithEvents btn_Schliessen As System.Windows.Forms.Button
End Class
