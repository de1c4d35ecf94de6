''' <summary>
''' Auswahl der Serienausgabe: "Neue Folien" gibt DialogResult.Yes (eine Folie je Datensatz),
''' "Einzelne Dateien" gibt DialogResult.No (eine Datei je Datensatz, mit Chk_PDF als PDF),
''' "Abbrechen" gibt DialogResult.Cancel. Die Buttons setzen das Ergebnis über ihre
''' DialogResult-Eigenschaft im Designer. Llb_Anz_Datensaetze füllt der Aufrufer vor ShowDialog.
''' </summary>
Public Class Seriendialog

    Private Sub Seriendialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Bei anderen Sprache-Werten bleiben die deutschen Designer-Texte.
        If localSettings.Default.Sprache = "DE" Then
            Me.Text = "ZalriNo-Toolbar: Serie erstellen"
            Lbl_Frage.Text = "Für jeden Datensatz eine neue Folie oder eine eigene Datei erstellen?"
            Lbl_Datensaetze.Text = "Anzahl Datensätze:"
            Chk_PDF.Text = "Dateien als PDF speichern"
            Btn_Folien.Text = "Neue Folien"
            Btn_Dateien.Text = "Einzelne Dateien"
            Cancel_Button.Text = "Abbrechen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.Text = "ZalriNo-Toolbar: Create series"
            Lbl_Frage.Text = "Create a new slide or a separate file for each record?"
            Lbl_Datensaetze.Text = "Number of records:"
            Chk_PDF.Text = "Save files as PDF"
            Btn_Folien.Text = "New slides"
            Btn_Dateien.Text = "Separate files"
            Cancel_Button.Text = "Cancel"
        End If
    End Sub

End Class
