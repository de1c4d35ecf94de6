Partial Class UserControl_Datenfelder
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Excel As System.Windows.Forms.TabPage
    Friend WithEvents PPT As System.Windows.Forms.TabPage
    Friend WithEvents FC_Datafields As System.Windows.Forms.ListBox
    Friend WithEvents content As System.Windows.Forms.ListBox
    Friend WithEvents Auspraegung As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn_zuweisen As System.Windows.Forms.Button
    Friend WithEvents Hilfe_refresh_excel As System.Windows.Forms.Label
    Friend WithEvents btn_Datei_aussuchen As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lbl_quelldatei As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Linked_Shapes As System.Windows.Forms.ListBox
    Friend WithEvents FC_Datafileds_Linked As System.Windows.Forms.ListBox
    Friend WithEvents Hilfe As System.Windows.Forms.TabPage
    Friend WithEvents lbl_help As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn_refresh_excel_data As System.Windows.Forms.PictureBox
    Friend WithEvents btn_delete As System.Windows.Forms.PictureBox
    Friend WithEvents Hilfe_delete As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbl_help_PPT As System.Windows.Forms.Label
    Friend WithEvents no_pickeLine As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbl_Datensatz As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lbl_warnung As System.Windows.Forms.Label
    Friend WithEvents CoBo_pickedLine_Text As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Linked_Datasets As System.Windows.Forms.ListBox
    Friend WithEvents txt_Dataset As System.Windows.Forms.TextBox
    Friend WithEvents chk_folie As System.Windows.Forms.RadioButton
    Friend WithEvents chk_pres As System.Windows.Forms.RadioButton
    Friend WithEvents chk_Auswahl As System.Windows.Forms.RadioButton
    Friend WithEvents btn_ppt_change_dataset As System.Windows.Forms.Button
    Friend WithEvents btn_ppt_update As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents linked_colors As System.Windows.Forms.ListBox
    Friend WithEvents Sel_color As System.Windows.Forms.PictureBox
    Friend WithEvents chk_Farbe As System.Windows.Forms.CheckBox
    Friend WithEvents Hilfe_ppt_update As System.Windows.Forms.Label
    Friend WithEvents btn_Serie As System.Windows.Forms.Button
    Public WithEvents Appl As Microsoft.Office.Interop.PowerPoint.Application

End Class
