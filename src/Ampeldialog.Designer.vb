<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ampeldialog
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ampeldialog))
        Me.ampelgr = New System.Windows.Forms.PictureBox()
        Me.ampelge = New System.Windows.Forms.PictureBox()
        Me.ampelr = New System.Windows.Forms.PictureBox()
        Me.ampelgr_ve = New System.Windows.Forms.PictureBox()
        Me.ampelge_ve = New System.Windows.Forms.PictureBox()
        Me.ampelr_ve = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ampelr_kl = New System.Windows.Forms.PictureBox()
        Me.ampelge_kl = New System.Windows.Forms.PictureBox()
        Me.ampelgr_kl = New System.Windows.Forms.PictureBox()
        CType(Me.ampelgr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ampelge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ampelr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ampelgr_ve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ampelge_ve, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ampelr_ve, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ampelr_kl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ampelge_kl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ampelgr_kl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ampelgr
        '
        Me.ampelgr.Image = My.Resources.Resource1.ampelgr
        Me.ampelgr.Location = New System.Drawing.Point(15, 35)
        Me.ampelgr.Name = "ampelgr"
        Me.ampelgr.Size = New System.Drawing.Size(21, 54)
        Me.ampelgr.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ampelgr.TabIndex = 1
        Me.ampelgr.TabStop = False
        '
        'ampelge
        '
        Me.ampelge.Image = My.Resources.Resource1.ampelge
        Me.ampelge.Location = New System.Drawing.Point(84, 35)
        Me.ampelge.Name = "ampelge"
        Me.ampelge.Size = New System.Drawing.Size(21, 54)
        Me.ampelge.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ampelge.TabIndex = 2
        Me.ampelge.TabStop = False
        '
        'ampelr
        '
        Me.ampelr.Image = My.Resources.Resource1.ampelr
        Me.ampelr.Location = New System.Drawing.Point(156, 35)
        Me.ampelr.Name = "ampelr"
        Me.ampelr.Size = New System.Drawing.Size(21, 54)
        Me.ampelr.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ampelr.TabIndex = 3
        Me.ampelr.TabStop = False
        '
        'ampelgr_ve
        '
        Me.ampelgr_ve.Image = My.Resources.Resource1.ampelgr_ve
        Me.ampelgr_ve.Location = New System.Drawing.Point(15, 103)
        Me.ampelgr_ve.Name = "ampelgr_ve"
        Me.ampelgr_ve.Size = New System.Drawing.Size(54, 21)
        Me.ampelgr_ve.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ampelgr_ve.TabIndex = 4
        Me.ampelgr_ve.TabStop = False
        '
        'ampelge_ve
        '
        Me.ampelge_ve.Image = My.Resources.Resource1.ampelge_ve
        Me.ampelge_ve.Location = New System.Drawing.Point(84, 103)
        Me.ampelge_ve.Name = "ampelge_ve"
        Me.ampelge_ve.Size = New System.Drawing.Size(54, 21)
        Me.ampelge_ve.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ampelge_ve.TabIndex = 5
        Me.ampelge_ve.TabStop = False
        '
        'ampelr_ve
        '
        Me.ampelr_ve.Image = My.Resources.Resource1.ampelr_ve
        Me.ampelr_ve.Location = New System.Drawing.Point(156, 103)
        Me.ampelr_ve.Name = "ampelr_ve"
        Me.ampelr_ve.Size = New System.Drawing.Size(54, 21)
        Me.ampelr_ve.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ampelr_ve.TabIndex = 6
        Me.ampelr_ve.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ampelr_kl)
        Me.GroupBox1.Controls.Add(Me.ampelge_kl)
        Me.GroupBox1.Controls.Add(Me.ampelgr_kl)
        Me.GroupBox1.Controls.Add(Me.ampelr_ve)
        Me.GroupBox1.Controls.Add(Me.ampelr)
        Me.GroupBox1.Controls.Add(Me.ampelge_ve)
        Me.GroupBox1.Controls.Add(Me.ampelgr)
        Me.GroupBox1.Controls.Add(Me.ampelgr_ve)
        Me.GroupBox1.Controls.Add(Me.ampelge)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(228, 147)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ampel auswählen"
        '
        'ampelr_kl
        '
        Me.ampelr_kl.Image = My.Resources.Resource1.ampelr_kl
        Me.ampelr_kl.Location = New System.Drawing.Point(189, 68)
        Me.ampelr_kl.Name = "ampelr_kl"
        Me.ampelr_kl.Size = New System.Drawing.Size(21, 21)
        Me.ampelr_kl.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ampelr_kl.TabIndex = 9
        Me.ampelr_kl.TabStop = False
        '
        'ampelge_kl
        '
        Me.ampelge_kl.Image = My.Resources.Resource1.ampelge_kl
        Me.ampelge_kl.Location = New System.Drawing.Point(117, 68)
        Me.ampelge_kl.Name = "ampelge_kl"
        Me.ampelge_kl.Size = New System.Drawing.Size(21, 21)
        Me.ampelge_kl.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ampelge_kl.TabIndex = 8
        Me.ampelge_kl.TabStop = False
        '
        'ampelgr_kl
        '
        Me.ampelgr_kl.Image = My.Resources.Resource1.ampelgr_kl
        Me.ampelgr_kl.Location = New System.Drawing.Point(48, 68)
        Me.ampelgr_kl.Name = "ampelgr_kl"
        Me.ampelgr_kl.Size = New System.Drawing.Size(21, 21)
        Me.ampelgr_kl.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ampelgr_kl.TabIndex = 7
        Me.ampelgr_kl.TabStop = False
        '
        'Ampeldialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(250, 171)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(750, 150)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Ampeldialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ampel einfügen"
        CType(Me.ampelgr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ampelge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ampelr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ampelgr_ve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ampelge_ve, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ampelr_ve, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.ampelr_kl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ampelge_kl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ampelgr_kl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ampelgr As System.Windows.Forms.PictureBox
    Friend WithEvents ampelge As System.Windows.Forms.PictureBox
    Friend WithEvents ampelr As System.Windows.Forms.PictureBox
    Friend WithEvents ampelgr_ve As System.Windows.Forms.PictureBox
    Friend WithEvents ampelge_ve As System.Windows.Forms.PictureBox
    Friend WithEvents ampelr_ve As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ampelr_kl As System.Windows.Forms.PictureBox
    Friend WithEvents ampelge_kl As System.Windows.Forms.PictureBox
    Friend WithEvents ampelgr_kl As System.Windows.Forms.PictureBox
End Class
