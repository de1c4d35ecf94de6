<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_ES_aufteilen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_ES_aufteilen))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lbl_hor = New System.Windows.Forms.Label()
        Me.lbl_vert = New System.Windows.Forms.Label()
        Me.num_columns = New System.Windows.Forms.NumericUpDown()
        Me.num_rows = New System.Windows.Forms.NumericUpDown()
        Me.lbl_choose = New System.Windows.Forms.Label()
        CType(Me.num_columns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.num_rows, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(74, 120)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "OK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lbl_hor
        '
        Me.lbl_hor.AutoSize = True
        Me.lbl_hor.Location = New System.Drawing.Point(23, 48)
        Me.lbl_hor.Name = "lbl_hor"
        Me.lbl_hor.Size = New System.Drawing.Size(54, 13)
        Me.lbl_hor.TabIndex = 1
        Me.lbl_hor.Text = "Horizontal"
        '
        'lbl_vert
        '
        Me.lbl_vert.AutoSize = True
        Me.lbl_vert.Location = New System.Drawing.Point(23, 87)
        Me.lbl_vert.Name = "lbl_vert"
        Me.lbl_vert.Size = New System.Drawing.Size(42, 13)
        Me.lbl_vert.TabIndex = 2
        Me.lbl_vert.Text = "Vertikal"
        '
        'num_columns
        '
        Me.num_columns.Location = New System.Drawing.Point(156, 46)
        Me.num_columns.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.num_columns.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.num_columns.Name = "num_columns"
        Me.num_columns.Size = New System.Drawing.Size(36, 20)
        Me.num_columns.TabIndex = 3
        Me.num_columns.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'num_rows
        '
        Me.num_rows.Location = New System.Drawing.Point(156, 85)
        Me.num_rows.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.num_rows.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.num_rows.Name = "num_rows"
        Me.num_rows.Size = New System.Drawing.Size(36, 20)
        Me.num_rows.TabIndex = 4
        Me.num_rows.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'lbl_choose
        '
        Me.lbl_choose.AutoSize = True
        Me.lbl_choose.Location = New System.Drawing.Point(13, 13)
        Me.lbl_choose.Name = "lbl_choose"
        Me.lbl_choose.Size = New System.Drawing.Size(26, 13)
        Me.lbl_choose.TabIndex = 5
        Me.lbl_choose.Text = "Wie"
        '
        'frm_ES_aufteilen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(213, 155)
        Me.Controls.Add(Me.lbl_choose)
        Me.Controls.Add(Me.num_rows)
        Me.Controls.Add(Me.num_columns)
        Me.Controls.Add(Me.lbl_vert)
        Me.Controls.Add(Me.lbl_hor)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm_ES_aufteilen"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frm_ES_aufteilen"
        Me.TopMost = True
        CType(Me.num_columns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.num_rows, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lbl_hor As System.Windows.Forms.Label
    Friend WithEvents lbl_vert As System.Windows.Forms.Label
    Friend WithEvents num_columns As System.Windows.Forms.NumericUpDown
    Friend WithEvents num_rows As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_choose As System.Windows.Forms.Label
End Class
