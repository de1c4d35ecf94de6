Partial Class Adminmenu
    Inherits System.Windows.Forms.Form

    Friend WithEvents stdtxt_seitenrand As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Sync As System.Windows.Forms.TabPage
    Friend WithEvents lbl_Syncfile_Save As System.Windows.Forms.Label
    Friend WithEvents btn_SyncSpeichern As System.Windows.Forms.Button
    Friend WithEvents tbx_Syncfile_save As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents change_Aufz1_zeichen As System.Windows.Forms.TextBox
    Friend WithEvents change_Aufz2_zeichen As System.Windows.Forms.TextBox
    Friend WithEvents lbl_abstand As System.Windows.Forms.Label
    Friend WithEvents lbl_unten As System.Windows.Forms.Label
    Friend WithEvents lbl_rechts As System.Windows.Forms.Label
    Friend WithEvents lbl_notiz_rechts As System.Windows.Forms.Label
    Friend WithEvents lbl_notiz_unten As System.Windows.Forms.Label
    Friend WithEvents LBL_NOTIZ_ABSTAND As System.Windows.Forms.Label
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents Dateiname_Abstand As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents rastergrenze_rechts As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents rastergrenze_links As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Dateiname_Abstand_l As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents stdtxt_farbe As System.Windows.Forms.PictureBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Stempel_fontsize As System.Windows.Forms.NumericUpDown
    Friend WithEvents stempel_color_font As System.Windows.Forms.PictureBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Aufz1_image_show As System.Windows.Forms.PictureBox
    Friend WithEvents Aufz1_image_check As System.Windows.Forms.CheckBox
    Friend WithEvents Aufz1_image_change As System.Windows.Forms.Button
    Friend WithEvents Aufz1_image_path As System.Windows.Forms.Label
    Friend WithEvents Aufz2_image_show As System.Windows.Forms.PictureBox
    Friend WithEvents Aufz2_image_check As System.Windows.Forms.CheckBox
    Friend WithEvents Aufz2_image_change As System.Windows.Forms.Button
    Friend WithEvents Aufz2_image_path As System.Windows.Forms.Label
    Friend WithEvents btn_getcolors As System.Windows.Forms.Button

End Class
