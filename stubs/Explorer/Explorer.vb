' Stand-in for Windows Explorer (explorer.exe) as the add-in starts it: "explorer.exe /e,/select,<file>"
' shows the file's folder with the file selected (without /select, the folder given). The add-in passes
' the path unquoted, so a path with spaces arrives as several arguments: they are joined again.
' A plain window that lists the folder's subfolders and files; Mono starts it from the host's folder.
Friend Module Explorer

    <STAThread>
    Sub Main(args As String())
        Dim pfad = String.Join(" ", args)
        If pfad.StartsWith("/e,") Then pfad = pfad.Substring(3)
        Dim auswahl = pfad.StartsWith("/select,")
        If auswahl Then pfad = pfad.Substring(8)
        pfad = IO.Path.GetFullPath(If(pfad = "", Environment.GetFolderPath(Environment.SpecialFolder.Personal), pfad))
        Dim ordner = If(auswahl, IO.Path.GetDirectoryName(pfad), pfad)
        Dim liste As New ListView With {.Dock = DockStyle.Fill, .View = View.List, .HideSelection = False}
        For Each eintrag In IO.Directory.GetDirectories(ordner).OrderBy(Function(n) n).Concat(IO.Directory.GetFiles(ordner).OrderBy(Function(n) n))
            liste.Items.Add(New ListViewItem(IO.Path.GetFileName(eintrag)) With {.Selected = eintrag = pfad})
        Next
        Dim fenster As New Form With {.Text = ordner, .Size = New Size(640, 400)}
        fenster.Controls.Add(liste)
        Application.Run(fenster)
    End Sub

End Module
