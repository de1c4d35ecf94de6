<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserControl_Position
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Me.oben_save = New System.Windows.Forms.PictureBox()
        Me.oben_load = New System.Windows.Forms.PictureBox()
        Me.links_load = New System.Windows.Forms.PictureBox()
        Me.links_save = New System.Windows.Forms.PictureBox()
        Me.rechts_load = New System.Windows.Forms.PictureBox()
        Me.rechts_save = New System.Windows.Forms.PictureBox()
        Me.unten_load = New System.Windows.Forms.PictureBox()
        Me.unten_save = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.lbl_oben = New System.Windows.Forms.Label()
        Me.lbl_unten = New System.Windows.Forms.Label()
        Me.lbl_links = New System.Windows.Forms.Label()
        Me.lbl_rechts = New System.Windows.Forms.Label()
        Me.save_all = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.oben_save, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.oben_load, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.links_load, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.links_save, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rechts_load, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rechts_save, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.unten_load, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.unten_save, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.save_all, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'oben_save
        '
        Me.oben_save.Image = My.Resources.Resource1.safe
        Me.oben_save.Location = New System.Drawing.Point(72, 3)
        Me.oben_save.Name = "oben_save"
        Me.oben_save.Size = New System.Drawing.Size(24, 24)
        Me.oben_save.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.oben_save.TabIndex = 2
        Me.oben_save.TabStop = False
        '
        'oben_load
        '
        Me.oben_load.Image = My.Resources.Resource1.position_load
        Me.oben_load.Location = New System.Drawing.Point(102, 3)
        Me.oben_load.Name = "oben_load"
        Me.oben_load.Size = New System.Drawing.Size(24, 24)
        Me.oben_load.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.oben_load.TabIndex = 3
        Me.oben_load.TabStop = False
        '
        'links_load
        '
        Me.links_load.Image = My.Resources.Resource1.position_load
        Me.links_load.Location = New System.Drawing.Point(12, 79)
        Me.links_load.Name = "links_load"
        Me.links_load.Size = New System.Drawing.Size(24, 24)
        Me.links_load.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.links_load.TabIndex = 6
        Me.links_load.TabStop = False
        '
        'links_save
        '
        Me.links_save.Image = My.Resources.Resource1.safe
        Me.links_save.Location = New System.Drawing.Point(12, 49)
        Me.links_save.Name = "links_save"
        Me.links_save.Size = New System.Drawing.Size(24, 24)
        Me.links_save.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.links_save.TabIndex = 5
        Me.links_save.TabStop = False
        '
        'rechts_load
        '
        Me.rechts_load.BackColor = System.Drawing.SystemColors.Control
        Me.rechts_load.Image = My.Resources.Resource1.position_load
        Me.rechts_load.Location = New System.Drawing.Point(155, 79)
        Me.rechts_load.Name = "rechts_load"
        Me.rechts_load.Size = New System.Drawing.Size(24, 24)
        Me.rechts_load.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.rechts_load.TabIndex = 8
        Me.rechts_load.TabStop = False
        '
        'rechts_save
        '
        Me.rechts_save.Image = My.Resources.Resource1.safe
        Me.rechts_save.Location = New System.Drawing.Point(155, 49)
        Me.rechts_save.Name = "rechts_save"
        Me.rechts_save.Size = New System.Drawing.Size(24, 24)
        Me.rechts_save.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.rechts_save.TabIndex = 7
        Me.rechts_save.TabStop = False
        '
        'unten_load
        '
        Me.unten_load.Image = My.Resources.Resource1.position_load
        Me.unten_load.Location = New System.Drawing.Point(102, 125)
        Me.unten_load.Name = "unten_load"
        Me.unten_load.Size = New System.Drawing.Size(24, 24)
        Me.unten_load.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.unten_load.TabIndex = 10
        Me.unten_load.TabStop = False
        '
        'unten_save
        '
        Me.unten_save.Image = My.Resources.Resource1.safe
        Me.unten_save.Location = New System.Drawing.Point(72, 125)
        Me.unten_save.Name = "unten_save"
        Me.unten_save.Size = New System.Drawing.Size(24, 24)
        Me.unten_save.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.unten_save.TabIndex = 9
        Me.unten_save.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.LightSkyBlue
        Me.PictureBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox9.Location = New System.Drawing.Point(42, 32)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(108, 87)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox9.TabIndex = 11
        Me.PictureBox9.TabStop = False
        '
        'lbl_oben
        '
        Me.lbl_oben.AutoSize = True
        Me.lbl_oben.BackColor = System.Drawing.Color.LightSkyBlue
        Me.lbl_oben.Location = New System.Drawing.Point(84, 34)
        Me.lbl_oben.Name = "lbl_oben"
        Me.lbl_oben.Size = New System.Drawing.Size(31, 13)
        Me.lbl_oben.TabIndex = 12
        Me.lbl_oben.Text = "oben"
        Me.lbl_oben.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_unten
        '
        Me.lbl_unten.AutoSize = True
        Me.lbl_unten.BackColor = System.Drawing.Color.LightSkyBlue
        Me.lbl_unten.Location = New System.Drawing.Point(84, 98)
        Me.lbl_unten.Name = "lbl_unten"
        Me.lbl_unten.Size = New System.Drawing.Size(34, 13)
        Me.lbl_unten.TabIndex = 13
        Me.lbl_unten.Text = "unten"
        Me.lbl_unten.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_links
        '
        Me.lbl_links.BackColor = System.Drawing.Color.LightSkyBlue
        Me.lbl_links.Location = New System.Drawing.Point(45, 67)
        Me.lbl_links.Name = "lbl_links"
        Me.lbl_links.Size = New System.Drawing.Size(34, 13)
        Me.lbl_links.TabIndex = 14
        Me.lbl_links.Text = "links"
        Me.lbl_links.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_rechts
        '
        Me.lbl_rechts.BackColor = System.Drawing.Color.LightSkyBlue
        Me.lbl_rechts.Location = New System.Drawing.Point(108, 67)
        Me.lbl_rechts.Margin = New System.Windows.Forms.Padding(0)
        Me.lbl_rechts.Name = "lbl_rechts"
        Me.lbl_rechts.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbl_rechts.Size = New System.Drawing.Size(38, 13)
        Me.lbl_rechts.TabIndex = 15
        Me.lbl_rechts.Text = "rechts"
        Me.lbl_rechts.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'save_all
        '
        Me.save_all.BackColor = System.Drawing.Color.LightSkyBlue
        Me.save_all.Image = My.Resources.Resource1.safe
        Me.save_all.Location = New System.Drawing.Point(84, 62)
        Me.save_all.Name = "save_all"
        Me.save_all.Size = New System.Drawing.Size(24, 24)
        Me.save_all.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.save_all.TabIndex = 16
        Me.save_all.TabStop = False
        '
        'UserControl_Position
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.save_all)
        Me.Controls.Add(Me.lbl_rechts)
        Me.Controls.Add(Me.lbl_links)
        Me.Controls.Add(Me.lbl_unten)
        Me.Controls.Add(Me.lbl_oben)
        Me.Controls.Add(Me.PictureBox9)
        Me.Controls.Add(Me.unten_load)
        Me.Controls.Add(Me.unten_save)
        Me.Controls.Add(Me.rechts_load)
        Me.Controls.Add(Me.rechts_save)
        Me.Controls.Add(Me.links_load)
        Me.Controls.Add(Me.links_save)
        Me.Controls.Add(Me.oben_load)
        Me.Controls.Add(Me.oben_save)
        Me.Location = New System.Drawing.Point(50, 20)
        Me.Name = "UserControl_Position"
        Me.Size = New System.Drawing.Size(200, 200)
        CType(Me.oben_save, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.oben_load, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.links_load, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.links_save, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rechts_load, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rechts_save, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.unten_load, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.unten_save, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.save_all, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents oben_save As System.Windows.Forms.PictureBox
    Friend WithEvents oben_load As System.Windows.Forms.PictureBox
    Friend WithEvents links_load As System.Windows.Forms.PictureBox
    Friend WithEvents links_save As System.Windows.Forms.PictureBox
    Friend WithEvents rechts_load As System.Windows.Forms.PictureBox
    Friend WithEvents rechts_save As System.Windows.Forms.PictureBox
    Friend WithEvents unten_load As System.Windows.Forms.PictureBox
    Friend WithEvents unten_save As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_oben As System.Windows.Forms.Label
    Friend WithEvents lbl_unten As System.Windows.Forms.Label
    Friend WithEvents lbl_links As System.Windows.Forms.Label
    Friend WithEvents lbl_rechts As System.Windows.Forms.Label
    Friend WithEvents save_all As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
