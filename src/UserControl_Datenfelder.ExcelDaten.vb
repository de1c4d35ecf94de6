Imports System.IO
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.PowerPoint
Imports stdole
Imports System.Runtime.InteropServices

Partial Public Class UserControl_Datenfelder
    Inherits System.Windows.Forms.UserControl

    <DllImport("user32.dll")>
    Private Shared Function GetWindowThreadProcessId(ByVal hWnd As IntPtr, ByRef lpdwProcessId As Integer) As Integer
    End Function

    ''' <summary>
    ''' Loads field names, records and cell colours from the linked workbook, refreshes the tagged
    ''' linked charts and fills the record picker. The source path comes from the presentation tag,
    ''' or from choose_file when the tag is empty.
    ''' </summary>
    Sub update_Excel_data()

        Dim Doppelt As Boolean

        Dim app As Microsoft.Office.Interop.PowerPoint.Application
        app = New Microsoft.Office.Interop.PowerPoint.Application

        FC_Blatt = Nothing
        global_Anzahl_diagram = 0

        ' An empty tag means no source is linked to this presentation yet.
        If app.ActivePresentation.Tags("FC_datasetSourceFile") = "" Then

            If localSettings.Default.Sprache = "DE" Then MsgBox("Es ist keine Datenquelle mit dieser Präsentation verknüpft." & vbNewLine & "Bitte wählen sie eine aus.", MsgBoxStyle.Information, Title:="ZalriNo-Toolbar")
            If localSettings.Default.Sprache = "EN" Then MsgBox("The is no datasource linked to this presentation." & vbNewLine & " Please choose a file.", MsgBoxStyle.Information, Title:="ZalriNo-Toolbar")

            choose_file()

        Else
            FC_Exceldatei_mitPfad = app.ActivePresentation.Tags("FC_datasetSourceFile").ToString

        End If

        If localSettings.Default.Sprache = "DE" Then lbl_quelldatei.Text = "Quelle: " & FC_Exceldatei_mitPfad
        If localSettings.Default.Sprache = "EN" Then lbl_quelldatei.Text = "Source: " & FC_Exceldatei_mitPfad

        Dim datei_path As String
        datei_path = FC_Exceldatei_mitPfad

        Dim var_path As String
        ' Path and name are split at the last backslash or slash. Example: "C:\Daten\Quelle.xlsx"
        ' gives "C:\Daten\" and "Quelle.xlsx", so the owner file is "C:\Daten\~$Quelle.xlsx".
        ' Without either the folder is empty and the name is the whole string.
        var_path = Microsoft.VisualBasic.Strings.Left(datei_path, InStrRev(datei_path.Replace("/", "\"), "\"))

        Dim datei_name As String

        datei_name = Microsoft.VisualBasic.Strings.Right(datei_path, Len(datei_path) - InStrRev(datei_path.Replace("/", "\"), "\"))

        Dim var_name As String
        var_name = var_path & "~$" & datei_name

        ' Excel keeps a "~$" owner file next to a workbook while it is open, so its presence means
        ' the source was already open before this load; Doppelt then keeps the workbook open at
        ' the end.
        If My.Computer.FileSystem.FileExists(var_name) Then Doppelt = True

        'prüfen ob Datei schon geöffnet ist


        If XLS_Connect() = False Then Exit Sub


        ' Prüfen ob Datei geöffnet ist
        If oExcel_Connect_file(datei_path) = False Then Exit Sub

        ' A missing FC_Datafields sheet raises error 9, and the handler at L1 builds the sheet.
        ' Other error numbers are told apart there.
        On Error GoTo L1

        'Excel-Blatt und Mappe festlegen, mit dem/der gearbeitet werden soll
        FC_Blatt = FC_Datei.Worksheets("FC_Datafields")

        FC_Blatt.Activate()

        ' From here on, errors no longer jump to L1.
        On Error GoTo 0

        Dim spalte As Integer
        Dim zeile As Integer


        Dim Unten_rechts_X As Integer
        Dim Unten_rechts_y As Integer

        Dim Double_names_dataNames As Boolean = False

        ' Cell A4 carries the chosen record name into the sheet, which the linked charts read
        ' from.
        Dim area As Microsoft.Office.Interop.Excel.Range = FC_Blatt.Cells(4, 1)

        area.Value = Datenbank(no_pickeLine.Value, 1)
        ' Frees this range's COM reference right away rather than waiting for garbage collection.
        If Marshal.IsComObject(area) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(area)


        'Abmessungen durch Berechnen bestimmen zur Geschwindigkeitserhöhung
        Unten_rechts_y = FC_Blatt.Cells(FC_Blatt.Rows.Count, 2).End(Microsoft.Office.Interop.Excel.XlDirection.xlUp).Row() - 1
        Unten_rechts_X = FC_Blatt.Cells(1, FC_Blatt.Columns.Count).End(Microsoft.Office.Interop.Excel.XlDirection.xlToLeft).column() - 1

        ' The limit is records times fields. Example: 100 records x 120 fields = 12000 only warns;
        ' 100 x 250 = 25000 aborts through L3 before anything is read.
        If Unten_rechts_X * Unten_rechts_y > 10000 Then
            If Unten_rechts_X * Unten_rechts_y > 20000 Then
                If localSettings.Default.Sprache = "DE" Then MsgBox("Ladevorgang abgebrochen." & vbNewLine & vbNewLine & "Die Datei " & datei_path & " enthält " & CStr(Unten_rechts_X * Unten_rechts_y) & " Daten." & vbNewLine & vbNewLine & "Versuchen Sie weniger als 20.000 Datenfelder zu benutzen.", MsgBoxStyle.Critical, Title:="ZalriNo-Toolbar")
                If localSettings.Default.Sprache = "EN" Then MsgBox("Loading canceled." & vbNewLine & vbNewLine & "The file " & datei_path & " contains " & CStr(Unten_rechts_X * Unten_rechts_y) & " dates." & vbNewLine & vbNewLine & " Please try a file with less than 20.000 data fields.", MsgBoxStyle.Critical, Title:="ZalriNo-Toolbar")
                GoTo L3
            Else
                If localSettings.Default.Sprache = "DE" Then MsgBox("Die Datei " & datei_path & " enthält " & CStr(Unten_rechts_X * Unten_rechts_y) & " Daten." & vbNewLine & vbNewLine & "Der Ladevorgang könnte mehrere Minuten benötigen.", MsgBoxStyle.Information, Title:="ZalriNo-Toolbar")
                If localSettings.Default.Sprache = "EN" Then MsgBox("The file " & datei_path & " contains " & CStr(Unten_rechts_X * Unten_rechts_y) & " dates." & vbNewLine & vbNewLine & "Loading could take several minutes.", MsgBoxStyle.Information, Title:="ZalriNo-Toolbar")
            End If
        End If

        'Maximum Value in Datensatzauswahl setzen
        no_pickeLine.Maximum = Math.Max(1, Unten_rechts_y)

        ' Pulls the picker back into range when the newly loaded source has fewer records than the
        ' old one.
        If no_pickeLine.Value > Unten_rechts_y Then 'Rücksetzen, wenn ein neuer Datensatz mit weniger Datensätzen geladen wird.
            no_pickeLine.Value = Math.Max(1, Unten_rechts_y)
        End If

        'Abfrage, ob Unten_rechts_Y =0.... kein Datensatz vorhanden
        If (Unten_rechts_y = 0 Or Unten_rechts_X = 0) Then
            GoTo L2
        End If

        Dim Counter_DoubleNames, Counter_NoNames As Integer
        Counter_NoNames = 0
        Counter_DoubleNames = 0

        Dim Dateninhalt As String
        For spalte = 1 To Unten_rechts_X Step 1
            Dateninhalt = FC_Blatt.Cells(1, spalte + 1).text
            ' While the list is still empty, a column with an empty header is skipped entirely and
            ' its cells are not read. Once the list holds a name, empty headers become NoName1,
            ' NoName2, and so on.
            If FC_Datafields.Items.Count Then 'prüfen ob ListBox etwas enthält
                'Prüfen ob ListBox schon Name enthält
                Double_names_dataNames = False
                For i = 1 To FC_Datafields.Items.Count Step 1
                    If Dateninhalt = FC_Datafields.Items(i - 1) Then
                        If localSettings.Default.Sprache = "DE" Then MsgBox("Datenfeld " & Dateninhalt & " mehrfach vorhanden." & vbNewLine & "Bitte eindeutige Namen zuordnen!.", MsgBoxStyle.Critical, Title:="ZalriNo-Toolbar")
                        If localSettings.Default.Sprache = "EN" Then MsgBox("Data field " & Dateninhalt & " has multiple entries." & vbNewLine & "Please use unique names.", MsgBoxStyle.Critical, Title:="ZalriNo-Toolbar")
                        Double_names_dataNames = True
                    End If
                Next i
                If Double_names_dataNames = False Then
                    If Dateninhalt = "" Then
                        Counter_NoNames = Counter_NoNames + 1
                        FC_Datafields.Items.Add("NoName" & CStr(Counter_NoNames))
                    Else
                        FC_Datafields.Items.Add(Dateninhalt)
                    End If
                Else
                    'Durchzählen, wenn Excel-Datei mehrfach Dateinamen beinhaltet
                    Counter_DoubleNames = Counter_DoubleNames + 1
                    'Datenfeld mit Dateinamen aber durchnummeriert
                    FC_Datafields.Items.Add(Dateninhalt & CStr(Counter_DoubleNames))
                End If
                For zeile = 1 To Unten_rechts_y Step 1
                    ' Cell (zeile+1, spalte+1) is stored at (zeile, list position), so index 1 is the
                    ' first record and first listed field. Text is the formatted display string, not the
                    ' raw value, and FromOle turns Excel's OLE colour integer into a Color.
                    Datenbank(zeile, FC_Datafields.Items.Count) = FC_Blatt.Cells(zeile + 1, spalte + 1).text
                    Datenbank_color(zeile, FC_Datafields.Items.Count) = System.Drawing.ColorTranslator.FromOle(FC_Blatt.Cells(zeile + 1, spalte + 1).Interior.Color)
                Next zeile
            ElseIf Dateninhalt <> "" Then 'Daten in LiStBox eingeben, wenn noch kein Namen in ListBox enthalten ist.
                FC_Datafields.Items.Add(Dateninhalt)
                For zeile = 1 To Unten_rechts_y Step 1
                    Datenbank(zeile, FC_Datafields.Items.Count) = FC_Blatt.Cells(zeile + 1, spalte + 1).text
                    Datenbank_color(zeile, FC_Datafields.Items.Count) = System.Drawing.ColorTranslator.FromOle(FC_Blatt.Cells(zeile + 1, spalte + 1).Interior.Color)
                Next zeile
            End If
        Next spalte

        'Diagramme mit Verknüpfung zu dieser Exceldatei finden und mit Datensatznamen beschriften

        Dim content_lange As Integer = FC_Datafields.Items.Count

        'Content mit Werten füllen
        For i = 1 To content_lange Step 1
            'Content mit Werten füllen
            content.Items.Add(Datenbank(no_pickeLine.Value, i))
            linked_colors.Items.Add(Datenbank_color(no_pickeLine.Value, i))
        Next i

        'Wahl der DatensatznumberID zuweisen
        lbl_Datensatz.Text = Datenbank(no_pickeLine.Value, 1)

        ' Resets the red colour that L3 leaves after a failed load.
        lbl_quelldatei.ForeColor = System.Drawing.Color.Black

        'Beschriften aller Diagramme des aktuellen Viewers.
        For i_slide = 1 To app.ActivePresentation.Slides.Count Step 1
            For i_shape = 1 To app.ActivePresentation.Slides(i_slide).Shapes.Count Step 1

                If app.ActivePresentation.Slides(i_slide).Shapes(i_shape).HasChart Then
                    'wenn ein Diagramm existiert
                    On Error Resume Next
                    Err.Clear()
                    Dim chart_source As String = app.ActivePresentation.Slides(i_slide).Shapes(i_shape).LinkFormat.SourceFullName
                    If Err.Number = 0 Then
                        If chart_source = app.ActivePresentation.Tags("FC_datasetSourceFile").ToString Then
                            ' An untagged chart only gets the combo box text written to A4. It is
                            ' neither refreshed nor counted.
                            If app.ActivePresentation.Slides(i_slide).Shapes(i_shape).Tags("FC_Dataset_Name") = "" Then 'Wenn Diagramm keinen Datennamen enthält

                                'Wenn Grafik nicht eine Datensatzgekoppelte Grafik ist, d.h. nicht mit Tag hinterlegt (HINWEIS nur wichtig um Nummer der Diagramme zu zählen)
                                FC_Blatt.Cells(4, 1).value = CoBo_pickedLine_Text.Text ' Beschriften von Diagrammen, wo keine Datensätze vorhanden sind
                            Else
                                'Wenn Grafik eine Datensatzgekoppelte Grafik ist, d.h. mit Tag hinterlegt (HINWEIS nur wichtig um Nummer der Diagramme zu zählen)
                                FC_Blatt.Cells(4, 1).value = app.ActivePresentation.Slides(i_slide).Shapes(i_shape).Tags("FC_Dataset_Name")
                                app.ActivePresentation.Slides(i_slide).Shapes(i_shape).LinkFormat.Update()
                                global_Anzahl_diagram = global_Anzahl_diagram + 1
                            End If
                        End If
                    End If
                    ' Turn off Resume Next so later errors are not silently ignored.
                    On Error GoTo 0
                End If
                If app.ActivePresentation.Slides(i_slide).Shapes(i_shape).Type = MsoShapeType.msoGroup Then
                    Dim i_content As Integer
                    For i_content = 1 To app.ActivePresentation.Slides(i_slide).Shapes(i_shape).GroupItems.Count
                        If app.ActivePresentation.Slides(i_slide).Shapes(i_shape).GroupItems(i_content).HasChart Then
                            'wenn ein Diagramm existiert
                            On Error Resume Next
                            Err.Clear()
                            Dim chart_source As String = app.ActivePresentation.Slides(i_slide).Shapes(i_shape).GroupItems(i_content).LinkFormat.SourceFullName
                            If Err.Number = 0 Then
                                If chart_source = app.ActivePresentation.Tags("FC_datasetSourceFile").ToString Then
                                    If app.ActivePresentation.Slides(i_slide).Shapes(i_shape).GroupItems(i_content).Tags("FC_Dataset_Name") = "" Then 'Wenn Diagramm keinen Datennamen enthält

                                        'Wenn Grafik nicht eine Datensatzgekoppelte Grafik ist, d.h. nicht mit Tag hinterlegt (HINWEIS nur wichtig um Nummer der Diagramme zu zählen)
                                        FC_Blatt.Cells(4, 1).value = CoBo_pickedLine_Text.Text ' Beschriften von Diagrammen, wo keine Datensätze vorhanden sind
                                    Else
                                        'Wenn Grafik eine Datensatzgekoppelte Grafik ist, d.h. mit Tag hinterlegt (HINWEIS nur wichtig um Nummer der Diagramme zu zählen)
                                        FC_Blatt.Cells(4, 1).value = app.ActivePresentation.Slides(i_slide).Shapes(i_shape).GroupItems(i_content).Tags("FC_Dataset_Name")
                                        app.ActivePresentation.Slides(i_slide).Shapes(i_shape).GroupItems(i_content).LinkFormat.Update()
                                        global_Anzahl_diagram = global_Anzahl_diagram + 1
                                    End If
                                End If
                            End If
                            On Error GoTo 0
                        End If
                    Next i_content
                End If

            Next i_shape
        Next i_slide


        'Excel-Fenster wieder schließen, falls es mit ZalriNo geöffnet wurde
        If Doppelt = True Then

            XLS_Disconnect()

        Else
            ' The workbook is closed without saving, so the A4 values written for the charts are
            ' not kept in the file.
            FC_Datei.Close(SaveChanges:=False)

            If FC_EXC.Workbooks.Count = 0 Then
                Dim excel_pid As Integer = 0
                If Process.GetProcessesByName("EXCEL").Length > 0 Then GetWindowThreadProcessId(New IntPtr(FC_EXC.Hwnd), excel_pid)
                FC_EXC.Quit()

                ' Suchen aller Prozesse unter diesem Namen
                For Each proc As Process In Process.GetProcessesByName("EXCEL")
                    ' Beenden Sie nur den Prozess dieser Excel-Instanz,
                    ' aber denken Sie daran, dass Prozesse für andere Benutzer nicht 
                    ' freigegeben werden können!
                    If proc.ProcessName = "EXCEL" AndAlso proc.Id = excel_pid Then
                        proc.Kill()
                    End If
                Next proc
            End If
            XLS_Disconnect()
        End If


        Dim zeile_i As Integer

        ' The picker is rebuilt from record 1 up to the maximum, so old names from an earlier
        ' source are dropped first.
        CoBo_pickedLine_Text.Items.Clear()


        'Combobox mit Datensatznamen füllen
        For zeile_i = 1 To no_pickeLine.Maximum
            'Combobox mit Datensatznamen füllen
            CoBo_pickedLine_Text.Items.Add(Datenbank(zeile_i, 1).ToString)
        Next zeile_i
        'Sichtbaren Datensatznamen updaten
        CoBo_pickedLine_Text.SelectedItem = Datenbank(no_pickeLine.Value, 1)

        ' Leaves before the error and message labels below, which are only reached by jumps.
        Exit Sub

L1:
        If Err.Number = 9 Then
            '_________________________________________________________________________________________________________________________
            'Datei ist geöffnet, jedoch nicht optimal aufgebaut!
            '_________________________________________________________________________________________________________________________
            sheet_aufbauen(datei_path)

        ElseIf Err.Number = -2147417848 Then
            '_________________________________________________________________________________________________________________________
            'Datei ist geöffnet und optimal aufgebaut!........alle Daten löschen
            '_________________________________________________________________________________________________________________________
            XLS_Disconnect()


            'lösche alten Tabelleninhalt
            delete_table_contents_Excel()

        Else
            MsgBox(Err.Description, MsgBoxStyle.Critical, Title:="ZalriNo-Toolbar")
        End If
        Exit Sub



L2:     If localSettings.Default.Sprache = "DE" Then MsgBox("Datei enthält keine Datensätze. Bitte Datensätze einfügen.", MsgBoxStyle.Information, Title:="ZalriNo-Toolbar")
        If localSettings.Default.Sprache = "EN" Then MsgBox("File has no datasets. Please enter datasets", MsgBoxStyle.Information, Title:="ZalriNo-Toolbar")
        Exit Sub

L3:     If localSettings.Default.Sprache = "DE" Then lbl_quelldatei.Text = lbl_quelldatei.Text & " konnte nicht geladen werden!"
        If localSettings.Default.Sprache = "EN" Then lbl_quelldatei.Text = lbl_quelldatei.Text & " could not be loaded!"
        lbl_quelldatei.ForeColor = System.Drawing.Color.Red
        Exit Sub

    End Sub


End Class
