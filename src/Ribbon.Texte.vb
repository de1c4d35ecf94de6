Partial Public Class Ribbon

    ''' <summary>
    ''' Texttabelle der Ribbon-Steuerelemente: Id -> Spalten (Id, Label DE, Screen DE, Super DE,
    ''' Label EN, Screen EN, Super EN). Wird beim ersten Aufruf von languagetext einmal gelesen.
    ''' </summary>
    Private Shared ribbontexte As Dictionary(Of String, String())

    ''' <summary>
    ''' Liefert den Text zur Id eines Steuerelements aus der eingebetteten Tabelle Ribbontexte.txt.
    ''' art ist "Label", "Screen" oder "Super"; Sprache "EN" wählt die englischen Spalten, jede
    ''' andere die deutschen. Eine unbekannte Id liefert "".
    ''' </summary>
    Public Function languagetext(ByVal id As String, ByVal art As String) As String
        If ribbontexte Is Nothing Then
            Dim tabelle As New Dictionary(Of String, String())
            For Each zeile As String In GetResourceText("BrasaVio.Ribbontexte.txt").Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
                Dim felder() As String = zeile.Split(ControlChars.Tab)
                tabelle(felder(0)) = felder
            Next
            ribbontexte = tabelle
        End If

        Dim spalten() As String = Nothing
        If Not ribbontexte.TryGetValue(id, spalten) Then Return ""

        'Spalte 1-3 deutsch, 4-6 englisch
        Dim spalte As Integer = Array.IndexOf(New String() {"Label", "Screen", "Super"}, art) + 1
        If localSettings.Default.Sprache = "EN" Then spalte += 3
        Return spalten(spalte)
    End Function

End Class
