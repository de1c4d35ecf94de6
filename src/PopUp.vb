''' <summary>
''' Splash form shown at program start. On load it sets the window title, picks a display duration
''' and an edition text from the assembly trademark, and shows a license line in German or English
''' based on the language setting. A timer counts ticks in field x and hides the form once the count
''' equals wartezeit. Clicking the images, the loading label or the form hides it early and stops
''' the timer.
''' </summary>
Public NotInheritable Class PopUp

    ' Die Klasse "PopUp" regelt die Anzeige des Logos beim Programmstart
    Private x As Integer
    Dim wartezeit As Integer
    Public fullyLoaded As Boolean
    Private Sub PopUp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Set up the dialog text at runtime according to the application's assembly information.  

        ' Anwendungstitel
        Dim ApplicationTitle As String
        ' If the assembly info has no title, the assembly name without its extension is used
        ' instead.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        ' Dialogtext formatieren: Ausgabe erfolgt in Form "Info Produkt X"
        Me.Text = String.Format("Info {0}", ApplicationTitle)
        ' Timer aktualisieren
        Me.Timer1.Start()
        ' Default tick count. It is kept when the trademark matches none of the four editions
        ' checked below.
        wartezeit = 15

        If My.Application.Info.Trademark = "Test" Then wartezeit = 15
        If My.Application.Info.Trademark = "Voll" Then wartezeit = 15
        If My.Application.Info.Trademark = "Student" Then wartezeit = 25
        If My.Application.Info.Trademark = "Privat" Then wartezeit = 25

        ' Versionsbezeichnung anzeigen
        If localSettings.Default.Sprache = "DE" Then
            If My.Application.Info.Trademark = "Test" Then Label2.Text = "(Testversion)"
            If My.Application.Info.Trademark = "Voll" Then Label2.Text = "(Vollversion)"
            If My.Application.Info.Trademark = "Student" Then Label2.Text = "(kostenlose Studentenversion)" & vbCrLf & vbCrLf & "Eine gewerbliche Nutzung ist unzulässig."
            If My.Application.Info.Trademark = "Privat" Then
                If ThisAddIn.Testzeitraum_abgelaufen = True Then
                    Label2.Text = "(Privatversion)" & vbCrLf & vbCrLf & "Ihr zulässiger Testzeitraum zur gewerblichen Nutzung ist abgelaufen." & vbCrLf & "Eine gewerbliche Nutzung ist unzulässig."
                Else
                    Label2.Text = "(Testversion)" & vbCrLf & vbCrLf & "Die Nutzung zu Testzwecken ist 3 Monate lang für gewerbliche Nutzer zulässig. Danach ist lediglich die private Nutzung erlaubt."
                    ' Overrides the 25 ticks set for "Privat" above. The override applies only
                    ' while the test period is running and only when the language is DE or EN.
                    ' Example: Privat, not expired, DE gives 30 ticks; Privat with language "FR"
                    ' stays at 25.
                    wartezeit = 30
                End If
            End If
        End If

        ' The language checks are separate Ifs. Any language other than DE or EN leaves Label2 and
        ' lbl_Load with their designer text.
        If localSettings.Default.Sprache = "EN" Then
            If My.Application.Info.Trademark = "Test" Then Label2.Text = "(Test version)"
            If My.Application.Info.Trademark = "Voll" Then Label2.Text = "(Full version)"
            If My.Application.Info.Trademark = "Student" Then Label2.Text = "(Free student version)" & vbCrLf & vbCrLf & "Any commercial usage is prohibited"
            If My.Application.Info.Trademark = "Privat" Then
                If ThisAddIn.Testzeitraum_abgelaufen = True Then
                    Label2.Text = "(private use only)" & vbCrLf & vbCrLf & "Your testing period for commercial use has expired." & vbCrLf & "Commercial use is illegitimate."
                Else
                    Label2.Text = "(use for testing)" & vbCrLf & vbCrLf & "Your commercial testing period is 3 month." & vbCrLf & "Thereafter only private use is permitted."
                    wartezeit = 30
                End If
            End If
        End If

        ' Lizenzname anzeigen
        If localSettings.Default.user_licence = "" Then
            Me.LabelCompanyName.Text = ""
        Else
            ' The shown name comes from the assembly company name, not from the stored
            ' user_licence value, which only decides whether a line is shown.
            If localSettings.Default.Sprache = "DE" Then Me.LabelCompanyName.Text = "Lizensiert für " & My.Application.Info.CompanyName
            If localSettings.Default.Sprache = "EN" Then Me.LabelCompanyName.Text = "Licensed for " & My.Application.Info.CompanyName
        End If
        If localSettings.Default.Sprache = "DE" Then Me.lbl_Load.Text = "Initialisiere..."
        If localSettings.Default.Sprache = "EN" Then Me.lbl_Load.Text = "Initializing..."

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' TimerScript
        x = x + 1
        ' The test is for equality and x is never reset. Example: wartezeit 25 hides the form on
        ' the 25th tick.
        If x = wartezeit Then
            Me.Hide()
            Timer1.Stop()
        End If
    End Sub

    ''' <summary>
    ''' Stopping the timer here keeps later ticks from changing x or hiding the form again.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click, PictureBox2.Click, lbl_Load.Click, Me.Click
        Me.Hide()
        Timer1.Stop()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub LabelCompanyName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCompanyName.Click

    End Sub

End Class
