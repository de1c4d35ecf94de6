<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sendedialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sendedialog))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Lbl_send = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Radio_pptx = New System.Windows.Forms.RadioButton
        Me.Radio_pdf = New System.Windows.Forms.RadioButton
        Me.Radio_ppt = New System.Windows.Forms.RadioButton
        Me.Lbl_typ = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(127, 145)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Abbrechen"
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Lbl_send
        '
        Me.Lbl_send.AutoSize = True
        Me.Lbl_send.Location = New System.Drawing.Point(12, 9)
        Me.Lbl_send.Name = "Lbl_send"
        Me.Lbl_send.Size = New System.Drawing.Size(177, 13)
        Me.Lbl_send.TabIndex = 1
        Me.Lbl_send.Text = "Bitte geben Sie den Dateinamen ein"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(15, 40)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(219, 20)
        Me.TextBox1.TabIndex = 2
        '
        'Radio_pptx
        '
        Me.Radio_pptx.AutoSize = True
        Me.Radio_pptx.Location = New System.Drawing.Point(15, 66)
        Me.Radio_pptx.Name = "Radio_pptx"
        Me.Radio_pptx.Size = New System.Drawing.Size(48, 17)
        Me.Radio_pptx.TabIndex = 3
        Me.Radio_pptx.TabStop = True
        Me.Radio_pptx.Text = ".pptx"
        Me.Radio_pptx.UseVisualStyleBackColor = True
        '
        'Radio_pdf
        '
        Me.Radio_pdf.AutoSize = True
        Me.Radio_pdf.Location = New System.Drawing.Point(15, 90)
        Me.Radio_pdf.Name = "Radio_pdf"
        Me.Radio_pdf.Size = New System.Drawing.Size(43, 17)
        Me.Radio_pdf.TabIndex = 4
        Me.Radio_pdf.TabStop = True
        Me.Radio_pdf.Text = ".pdf"
        Me.Radio_pdf.UseVisualStyleBackColor = True
        '
        'Radio_ppt
        '
        Me.Radio_ppt.AutoSize = True
        Me.Radio_ppt.Location = New System.Drawing.Point(15, 114)
        Me.Radio_ppt.Name = "Radio_ppt"
        Me.Radio_ppt.Size = New System.Drawing.Size(43, 17)
        Me.Radio_ppt.TabIndex = 5
        Me.Radio_ppt.TabStop = True
        Me.Radio_ppt.Text = ".ppt"
        Me.Radio_ppt.UseVisualStyleBackColor = True
        '
        'Lbl_typ
        '
        Me.Lbl_typ.AutoSize = True
        Me.Lbl_typ.Location = New System.Drawing.Point(240, 43)
        Me.Lbl_typ.Name = "Lbl_typ"
        Me.Lbl_typ.Size = New System.Drawing.Size(30, 13)
        Me.Lbl_typ.TabIndex = 6
        Me.Lbl_typ.Text = ".pptx"
        '
        'Sendedialog
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(285, 186)
        Me.Controls.Add(Me.Lbl_typ)
        Me.Controls.Add(Me.Radio_ppt)
        Me.Controls.Add(Me.Radio_pdf)
        Me.Controls.Add(Me.Radio_pptx)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Lbl_send)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Sendedialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dateiname"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Lbl_send As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Radio_pptx As System.Windows.Forms.RadioButton
    Friend WithEvents Radio_pdf As System.Windows.Forms.RadioButton
    Friend WithEvents Radio_ppt As System.Windows.Forms.RadioButton
    Friend WithEvents Lbl_typ As System.Windows.Forms.Label

End Class
