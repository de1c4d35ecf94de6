''' <summary>
''' Sonderzeichen-Dialog: jeder Zeichen-Button fügt seine Beschriftung in den markierten Text ein.
''' Der Dialog bleibt offen, bis "Schließen" geklickt wird.
''' </summary>
Public Class frm_Sonderzeichen

    Private Sub frm_Sonderzeichen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Bei anderen Sprache-Werten bleiben die deutschen Designer-Texte.
        If localSettings.Default.Sprache = "DE" Then
            Me.Text = "ZalriNo-Toolbar: Sonderzeichen"
            Me.btn_Schliessen.Text = "Schließen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.Text = "ZalriNo-Toolbar: Special characters"
            Me.btn_Schliessen.Text = "Close"
        End If
    End Sub

    ''' <summary>
    ''' Gemeinsamer Handler aller Zeichen-Buttons; eingefügt wird die Beschriftung des geklickten
    ''' Buttons hinter dem markierten Text bzw. an der Einfügemarke.
    ''' </summary>
    Private Sub btn_Zeichen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Zeichen01.Click, btn_Zeichen02.Click, btn_Zeichen03.Click, btn_Zeichen04.Click, btn_Zeichen05.Click, btn_Zeichen06.Click, btn_Zeichen07.Click, btn_Zeichen08.Click, btn_Zeichen09.Click, btn_Zeichen10.Click, btn_Zeichen11.Click, btn_Zeichen12.Click, btn_Zeichen13.Click, btn_Zeichen14.Click, btn_Zeichen15.Click, btn_Zeichen16.Click, btn_Zeichen17.Click, btn_Zeichen18.Click, btn_Zeichen19.Click, btn_Zeichen20.Click, btn_Zeichen21.Click, btn_Zeichen22.Click, btn_Zeichen23.Click, btn_Zeichen24.Click
        Dim ppt As Microsoft.Office.Interop.PowerPoint.Application = New Microsoft.Office.Interop.PowerPoint.Application

        ' Ohne markierten Text oder markiertes Textobjekt hat die Markierung keinen TextRange.
        On Error GoTo KEINTEXT
        ' Das eingefügte Zeichen wird markiert, damit das nächste Zeichen dahinter folgt.
        ppt.ActiveWindow.Selection.TextRange.InsertAfter(CType(sender, Button).Text).Select()
        Exit Sub

KEINTEXT:
        If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte einen Text oder ein Textobjekt markieren.", vbExclamation, "ZalriNo-Toolbar")
        If localSettings.Default.Sprache = "EN" Then MsgBox("Please select a text or a text object.", vbExclamation, "ZalriNo-Toolbar")
    End Sub

End Class
