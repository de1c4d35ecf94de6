<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Testlizenz_Dialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Testlizenz_Dialog))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_support = New System.Windows.Forms.Button()
        Me.btn_translate = New System.Windows.Forms.PictureBox()
        Me.Titelgruss = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.btn_translate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(159, 12)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(123, 38)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Menu
        Me.Panel1.Controls.Add(Me.btn_support)
        Me.Panel1.Controls.Add(Me.btn_translate)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Location = New System.Drawing.Point(-4, 286)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(442, 58)
        Me.Panel1.TabIndex = 7
        '
        'btn_support
        '
        Me.btn_support.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btn_support.BackColor = System.Drawing.SystemColors.Control
        Me.btn_support.Location = New System.Drawing.Point(352, 12)
        Me.btn_support.Name = "btn_support"
        Me.btn_support.Size = New System.Drawing.Size(75, 38)
        Me.btn_support.TabIndex = 4
        Me.btn_support.Text = "Support"
        Me.btn_support.UseVisualStyleBackColor = False
        '
        'btn_translate
        '
        Me.btn_translate.Location = New System.Drawing.Point(16, 17)
        Me.btn_translate.Name = "btn_translate"
        Me.btn_translate.Size = New System.Drawing.Size(43, 28)
        Me.btn_translate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.btn_translate.TabIndex = 3
        Me.btn_translate.TabStop = False
        '
        'Titelgruss
        '
        Me.Titelgruss.AutoSize = True
        Me.Titelgruss.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Titelgruss.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Titelgruss.Location = New System.Drawing.Point(27, 91)
        Me.Titelgruss.MaximumSize = New System.Drawing.Size(370, 60)
        Me.Titelgruss.MinimumSize = New System.Drawing.Size(370, 30)
        Me.Titelgruss.Name = "Titelgruss"
        Me.Titelgruss.Size = New System.Drawing.Size(370, 30)
        Me.Titelgruss.TabIndex = 10
        Me.Titelgruss.Text = "Titelgruss"
        Me.Titelgruss.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resource1.ZalriNo_Logo
        Me.PictureBox1.Location = New System.Drawing.Point(12, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(145, 52)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(27, 154)
        Me.Label1.MaximumSize = New System.Drawing.Size(370, 0)
        Me.Label1.MinimumSize = New System.Drawing.Size(370, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(370, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Label1"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Testlizenz_Dialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(435, 343)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Titelgruss)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Testlizenz_Dialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ZalriNo-Toolbar"
        Me.Panel1.ResumeLayout(False)
        CType(Me.btn_translate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Titelgruss As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btn_translate As System.Windows.Forms.PictureBox
    Friend WithEvents btn_support As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
