<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Agenda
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Agenda))
        Me.btn_OK = New System.Windows.Forms.Button()
        Me.chk_DE_Vorlage = New System.Windows.Forms.RadioButton()
        Me.chk_EN_Vorlage = New System.Windows.Forms.RadioButton()
        Me.grp_vorlage = New System.Windows.Forms.GroupBox()
        Me.btn_cancel = New System.Windows.Forms.Button()
        Me.grp_new = New System.Windows.Forms.GroupBox()
        Me.chk_new_standard = New System.Windows.Forms.RadioButton()
        Me.chk_new_own_slide = New System.Windows.Forms.RadioButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.lbl_descr = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lbl_templ = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.grp_vorlage.SuspendLayout()
        Me.grp_new.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_OK
        '
        Me.btn_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_OK.Location = New System.Drawing.Point(280, 468)
        Me.btn_OK.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(112, 34)
        Me.btn_OK.TabIndex = 0
        Me.btn_OK.Text = "OK"
        Me.btn_OK.UseVisualStyleBackColor = True
        '
        'chk_DE_Vorlage
        '
        Me.chk_DE_Vorlage.AutoSize = True
        Me.chk_DE_Vorlage.Location = New System.Drawing.Point(9, 28)
        Me.chk_DE_Vorlage.Margin = New System.Windows.Forms.Padding(4)
        Me.chk_DE_Vorlage.Name = "chk_DE_Vorlage"
        Me.chk_DE_Vorlage.Size = New System.Drawing.Size(116, 24)
        Me.chk_DE_Vorlage.TabIndex = 1
        Me.chk_DE_Vorlage.TabStop = True
        Me.chk_DE_Vorlage.Text = "DE Vorlage"
        Me.chk_DE_Vorlage.UseVisualStyleBackColor = True
        '
        'chk_EN_Vorlage
        '
        Me.chk_EN_Vorlage.AutoSize = True
        Me.chk_EN_Vorlage.Location = New System.Drawing.Point(9, 63)
        Me.chk_EN_Vorlage.Margin = New System.Windows.Forms.Padding(4)
        Me.chk_EN_Vorlage.Name = "chk_EN_Vorlage"
        Me.chk_EN_Vorlage.Size = New System.Drawing.Size(115, 24)
        Me.chk_EN_Vorlage.TabIndex = 2
        Me.chk_EN_Vorlage.TabStop = True
        Me.chk_EN_Vorlage.Text = "EN Vorlage"
        Me.chk_EN_Vorlage.UseVisualStyleBackColor = True
        '
        'grp_vorlage
        '
        Me.grp_vorlage.Controls.Add(Me.chk_DE_Vorlage)
        Me.grp_vorlage.Controls.Add(Me.chk_EN_Vorlage)
        Me.grp_vorlage.Location = New System.Drawing.Point(9, 9)
        Me.grp_vorlage.Margin = New System.Windows.Forms.Padding(4)
        Me.grp_vorlage.Name = "grp_vorlage"
        Me.grp_vorlage.Padding = New System.Windows.Forms.Padding(4)
        Me.grp_vorlage.Size = New System.Drawing.Size(462, 112)
        Me.grp_vorlage.TabIndex = 3
        Me.grp_vorlage.TabStop = False
        Me.grp_vorlage.Text = "from Template"
        '
        'btn_cancel
        '
        Me.btn_cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_cancel.Location = New System.Drawing.Point(402, 468)
        Me.btn_cancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(112, 34)
        Me.btn_cancel.TabIndex = 4
        Me.btn_cancel.Text = "Cancel"
        Me.btn_cancel.UseVisualStyleBackColor = True
        '
        'grp_new
        '
        Me.grp_new.Controls.Add(Me.chk_new_standard)
        Me.grp_new.Controls.Add(Me.chk_new_own_slide)
        Me.grp_new.Location = New System.Drawing.Point(9, 9)
        Me.grp_new.Margin = New System.Windows.Forms.Padding(4)
        Me.grp_new.Name = "grp_new"
        Me.grp_new.Padding = New System.Windows.Forms.Padding(4)
        Me.grp_new.Size = New System.Drawing.Size(462, 112)
        Me.grp_new.TabIndex = 5
        Me.grp_new.TabStop = False
        Me.grp_new.Text = "new"
        '
        'chk_new_standard
        '
        Me.chk_new_standard.AutoSize = True
        Me.chk_new_standard.Location = New System.Drawing.Point(9, 63)
        Me.chk_new_standard.Margin = New System.Windows.Forms.Padding(4)
        Me.chk_new_standard.Name = "chk_new_standard"
        Me.chk_new_standard.Size = New System.Drawing.Size(97, 24)
        Me.chk_new_standard.TabIndex = 1
        Me.chk_new_standard.TabStop = True
        Me.chk_new_standard.Text = "standard"
        Me.chk_new_standard.UseVisualStyleBackColor = True
        '
        'chk_new_own_slide
        '
        Me.chk_new_own_slide.AutoSize = True
        Me.chk_new_own_slide.Location = New System.Drawing.Point(9, 28)
        Me.chk_new_own_slide.Margin = New System.Windows.Forms.Padding(4)
        Me.chk_new_own_slide.Name = "chk_new_own_slide"
        Me.chk_new_own_slide.Size = New System.Drawing.Size(99, 24)
        Me.chk_new_own_slide.TabIndex = 2
        Me.chk_new_own_slide.TabStop = True
        Me.chk_new_own_slide.Text = "own slide"
        Me.chk_new_own_slide.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(18, 18)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(496, 430)
        Me.TabControl1.TabIndex = 3
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.lbl_descr)
        Me.TabPage1.Controls.Add(Me.grp_vorlage)
        Me.TabPage1.Location = New System.Drawing.Point(4, 29)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(488, 397)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Firma"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'lbl_descr
        '
        Me.lbl_descr.AutoSize = True
        Me.lbl_descr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_descr.Location = New System.Drawing.Point(10, 132)
        Me.lbl_descr.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_descr.MaximumSize = New System.Drawing.Size(450, 0)
        Me.lbl_descr.Name = "lbl_descr"
        Me.lbl_descr.Size = New System.Drawing.Size(112, 20)
        Me.lbl_descr.TabIndex = 4
        Me.lbl_descr.Text = "Beschreibung"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.lbl_templ)
        Me.TabPage2.Controls.Add(Me.ListBox1)
        Me.TabPage2.Controls.Add(Me.grp_new)
        Me.TabPage2.Controls.Add(Me.PictureBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 29)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(488, 397)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Neu"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lbl_templ
        '
        Me.lbl_templ.AutoSize = True
        Me.lbl_templ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_templ.Location = New System.Drawing.Point(18, 132)
        Me.lbl_templ.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_templ.MaximumSize = New System.Drawing.Size(450, 0)
        Me.lbl_templ.Name = "lbl_templ"
        Me.lbl_templ.Size = New System.Drawing.Size(78, 20)
        Me.lbl_templ.TabIndex = 7
        Me.lbl_templ.Text = "Template"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 20
        Me.ListBox1.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.ListBox1.Location = New System.Drawing.Point(18, 165)
        Me.ListBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(127, 64)
        Me.ListBox1.TabIndex = 6
        '
        'PictureBox1
        '
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(195, 165)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(275, 203)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Agenda1.png")
        Me.ImageList1.Images.SetKeyName(1, "Agenda2.png")
        Me.ImageList1.Images.SetKeyName(2, "Agenda3.png")
        Me.ImageList1.Images.SetKeyName(3, "Agenda4.png")
        '
        'Agenda
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScrollMargin = New System.Drawing.Size(5, 5)
        Me.AutoScrollMinSize = New System.Drawing.Size(5, 5)
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton = Me.btn_cancel
        Me.ClientSize = New System.Drawing.Size(538, 520)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.btn_OK)
        Me.Controls.Add(Me.TabControl1)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(560, 575)
        Me.Name = "Agenda"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agenda"
        Me.grp_vorlage.ResumeLayout(False)
        Me.grp_vorlage.PerformLayout()
        Me.grp_new.ResumeLayout(False)
        Me.grp_new.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_OK As System.Windows.Forms.Button
    Friend WithEvents chk_DE_Vorlage As System.Windows.Forms.RadioButton
    Friend WithEvents chk_EN_Vorlage As System.Windows.Forms.RadioButton
    Friend WithEvents grp_vorlage As System.Windows.Forms.GroupBox
    Friend WithEvents btn_cancel As System.Windows.Forms.Button
    Friend WithEvents grp_new As System.Windows.Forms.GroupBox
    Friend WithEvents chk_new_standard As System.Windows.Forms.RadioButton
    Friend WithEvents chk_new_own_slide As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lbl_templ As System.Windows.Forms.Label
    Friend WithEvents lbl_descr As System.Windows.Forms.Label
End Class
