' Connects the add-in to PowerPoint's events, backs up the per-user configuration file and reports
' whether the test period has run out. Ereignisse_aktivieren hands Application to Ereignisse so
' the Handles clauses in Ereignisklasse begin to fire. config_backup and Testzeitraum_abgelaufen
' are shared and work on their own. The debug boxes appear only when localSettings debugmeldungen
' is True.
Partial Class ThisAddIn
    Public Shared Testversion_aktiv As Boolean 'immer auf false stellen für live 
    Public Shared Teststring As String


    Public Sub Ereignisse_aktivieren()
        ' Assigning the WithEvents field Appl is what attaches Ereignisklasse's handlers; until
        ' this runs, no window or protected-view event reaches the add-in.
        Ereignisse.Appl = Application

        If localSettings.Default.debugmeldungen = True Then
            MsgBox("Ereignisse aktiviert")
        End If

    End Sub 'AddIn Ebene aktivieren


    Public Shared Sub config_backup()

        If localSettings.Default.debugmeldungen = True Then
            MsgBox("config_backup")
        End If
        Dim config = Configuration.ConfigurationManager.OpenExeConfiguration(Configuration.ConfigurationUserLevel.PerUserRoamingAndLocal)
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("config-Filepath: " & config.FilePath)
        End If

        If Not System.IO.Directory.Exists(Environ("APPDATA") & "\BrasaVio\") Then
            System.IO.Directory.CreateDirectory(Environ("APPDATA") & "\BrasaVio\")
        End If

        If System.IO.File.Exists(config.FilePath) Then
            'file exists
            If localSettings.Default.debugmeldungen = True Then
                MsgBox("config-Filepath gefunden.")
            End If
            If localSettings.Default.debugmeldungen = True Then
                MsgBox("Backup-Pfad:" & Environ("APPDATA") & "\BrasaVio\config.bak")
            End If
            ' File.Copy without an overwrite flag fails when the target exists, so the old backup
            ' is deleted first and only the latest copy is kept.
            If System.IO.File.Exists(Environ("APPDATA") & "\BrasaVio\config.bak") Then
                System.IO.File.Delete(Environ("APPDATA") & "\BrasaVio\config.bak")
            End If
            System.IO.File.Copy(config.filepath, Environ("APPDATA") & "\BrasaVio\config.bak")

        Else
            'file doesn't exist
            If localSettings.Default.debugmeldungen = True Then
                MsgBox("WARNUNG! config-Filepath nicht gefunden.")
            End If
        End If


    End Sub

    Public Shared Function Testzeitraum_abgelaufen() As Boolean

        ' Example, with a stored value that has no time of day: for installation day D the result
        ' is False through D + 91 and True from D + 92 on, because the sum must be strictly later
        ' than today.
        If localSettings.Default.Installationszeitpunkt_Datum + TimeSpan.FromDays(92) > DateTime.Today Then
            Testzeitraum_abgelaufen = False
        Else
            Testzeitraum_abgelaufen = True
        End If

    End Function

End Class
