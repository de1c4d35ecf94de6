Partial Public NotInheritable Class SplashScreen1

    ''' <summary>
    ''' Fills the labels from assembly info on load; Version.Text is overwritten, so it must start
    ''' as a format string whose placeholders take the major and minor version numbers.
    ''' </summary>
    Private Sub SplashScreen1_Load(sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'ApplicationTitle erwartet begrenzten Text mit Titel des Setups
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ' With no title set, the assembly name is shown with any trailing dotted part removed.
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If

        'Die Version drucken.
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

        Copyright.Text = My.Application.Info.Copyright

    End Sub

End Class
