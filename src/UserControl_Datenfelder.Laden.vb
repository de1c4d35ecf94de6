' Sets up the data-field pane when it loads and links it to Excel workbooks through COM. Loading
' sets a limit on data fields, localizes every caption, clears the load-error state and refreshes
' the Excel data. Serial printing is enabled only if the source-file label did not turn red.
' XLS_Connect puts an Excel instance in the shared FC_EXC, which oExcel_Connect_file needs in
' order to find or open a workbook into FC_Datei. A failed load is reported by a red
' lbl_quelldatei, and XLS_Disconnect drops both shared references.
Imports microsoft.office.interop.excel
Imports microsoft.office.core
Imports microsoft.office.interop
Imports system
Imports microsoft.Office.Interop.PowerPoint
Imports System.IO

Partial Public Class UserControl_Datenfelder
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Runs once when the control loads and fills its captions before any Excel data is read, so
    ''' the help and button texts are in place even if the load fails.
    ''' </summary>
    Private Sub UserControl_Datenfelder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The limit works out to 5000 data fields.
        MaximaleAnzahl_Datenfelder = 1000 * 5
        Dim pres As PowerPoint.Presentation
        Dim objPPT As PowerPoint.Application
        objPPT = New PowerPoint.Application

        ' Each caption is set by a pair of checks on Sprache, one for "DE" and one for "EN". Any
        ' other value leaves the caption text from the designer.
        If localSettings.Default.Sprache = "DE" Then
            TabControl1.TabPages(2).Text = "Hilfe"
        End If
        If localSettings.Default.Sprache = "EN" Then
            TabControl1.TabPages(2).Text = "Help"
        End If
        If localSettings.Default.Sprache = "DE" Then
            lbl_help.Text = "Laden Sie zuerst eine Excel-Datei über den Button Datei auswählen." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Wählen Sie dann ein Text-Objekt aus, dass verlinkt werden soll und wählen das gewünschte Datenfeld und den Datensatz aus." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Weisen Sie die Verlinkung zu durch den Button Zuweisen."
        End If
        If localSettings.Default.Sprache = "EN" Then
            lbl_help.Text = "First load an excel sheet using the Choose file button." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Select a text-containing object you wish to establish a link to and choose a datafield and a dataset." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "The Assign button establishes the link."
        End If
        If localSettings.Default.Sprache = "DE" Then
            lbl_help_PPT.Text = "Wählen Sie ein Feld in der Liste der verlinkten Objekte aus, um dies auf der Folie anzuzeigen." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Zur Aktualisierung der Felderwerte drücken Sie Werte aktualisieren und zum Ändern Datensatz ändern." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Löschen einer Verlinkung erfolgt durch Anklicken des Objektes auf der Folie und den Papierkorbbutton."
        End If
        If localSettings.Default.Sprache = "EN" Then
            lbl_help_PPT.Text = "Select a field in the list of linked objects to select it on the slide." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Use the actualize button to update all linked objects." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Clicking the waste bin button will remove the link of a selected object."
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label1.Text = "Verfügbare Datenfelder"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label1.Text = "Available data fields"
        End If

        If localSettings.Default.Sprache = "DE" Then
            Label2.Text = "Inhalt"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label2.Text = "Content"
        End If

        If localSettings.Default.Sprache = "DE" Then
            Label7.Text = "Datensatz"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label7.Text = "Dataset"
        End If


        If localSettings.Default.Sprache = "DE" Then
            btn_refresh_excel_data.Text = "Neu laden"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_refresh_excel_data.Text = "Refresh"
        End If

        If localSettings.Default.Sprache = "DE" Then
            btn_zuweisen.Text = "Zuweisen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_zuweisen.Text = "Assign"
        End If
        If localSettings.Default.Sprache = "DE" Then
            btn_Datei_aussuchen.Text = "Datei ändern"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_Datei_aussuchen.Text = "Change file"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label3.Text = "Verlinkte Datenfelder"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label3.Text = "Linked datafields"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label4.Text = "Reiter Excel"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label4.Text = "Tab Excel"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label5.Text = "Reiter PPT"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label5.Text = "Tab PPT"
        End If
        If localSettings.Default.Sprache = "DE" Then
            Label6.Text = "Zuzuweisender Datensatz"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Label6.Text = "Applicable dataset"
        End If
        If localSettings.Default.Sprache = "DE" Then
            btn_ppt_change_dataset.Text = "Datensatz ändern"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_ppt_change_dataset.Text = "Change dataset"
        End If
        If localSettings.Default.Sprache = "DE" Then
            chk_Auswahl.Text = "Auswahl"
        End If
        If localSettings.Default.Sprache = "EN" Then
            chk_Auswahl.Text = "Selection"
        End If
        If localSettings.Default.Sprache = "DE" Then
            chk_pres.Text = "Alle"
        End If
        If localSettings.Default.Sprache = "EN" Then
            chk_pres.Text = "All"
        End If
        If localSettings.Default.Sprache = "DE" Then
            chk_folie.Text = "Folie"
        End If
        If localSettings.Default.Sprache = "EN" Then
            chk_folie.Text = "Slide"
        End If
        If localSettings.Default.Sprache = "DE" Then
            chk_Farbe.Text = "Farbe"
        End If
        If localSettings.Default.Sprache = "EN" Then
            chk_Farbe.Text = "Color"
        End If
        If localSettings.Default.Sprache = "DE" Then
            btn_Serie.Text = "Seriendruck"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_Serie.Text = "Serial printing"
        End If

        ' The load-error flag is reset before the refresh below, so it only reflects this load.
        ladefehler_da = False

        lbl_warnung.Visible = False

        ' The refresh runs after the captions are set, because the label texts it may change are
        ' already localized.
        update_Excel_data()
        ' Red is the color oExcel_Connect_file gives lbl_quelldatei when a workbook cannot be
        ' opened. In that case btn_Serie is left as it was; otherwise it is enabled.
        If lbl_quelldatei.ForeColor = System.Drawing.Color.Red Then
        Else
            btn_Serie.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Returns True unless the code at L1 runs, which shows a localized message and returns False.
    ''' </summary>
    Private Function XLS_Connect() As Boolean
        XLS_Connect = True
        On Error GoTo L0
        ' GetObject with no path attaches to an Excel instance that is already running. It raises
        ' an error if none is running, and that error sends control to L0.
        FC_EXC = GetObject(, "Excel.Application")
        bExcelVorhanden = True
        On Error GoTo 0
        Exit Function
L0:
        On Error GoTo L1
        If FC_EXC Is Nothing Then
            ' Excel is only started when FC_EXC holds no reference yet, so an instance obtained
            ' earlier is reused.
            FC_EXC = CreateObject("Excel.Application")
        End If
        bExcelVorhanden = False
        ' Resume Next continues after the GetObject call that failed, so the function leaves
        ' through the normal exit and returns True.
        Resume Next
L1:
        If localSettings.Default.Sprache = "DE" Then
            MsgBox("Excel nicht gefunden.", vbCritical, "ZalriNo-Toolbar")
        End If
        If localSettings.Default.Sprache = "EN" Then
            MsgBox("Excel not found", vbCritical, "ZalriNo-Toolbar")
        End If

        XLS_Connect = False
        Exit Function
    End Function

    ''' <summary>
    ''' FC_EXC must already be set by XLS_Connect. The function first reuses a workbook that is
    ''' already open under the same full path, then falls back to opening the file. It returns False
    ''' and marks the source label on failure.
    ''' </summary>
    Private Function oExcel_Connect_file(filename) As Boolean
        oExcel_Connect_file = True
        Dim Index As Integer

        ' If nothing matches, the loop ends with Index one past the count. For example, with 2
        ' workbooks open and no match, Index is 3; with none open, Index is 1. In both cases the
        ' lookup below raises an error and goes to L0.
        For Index = 1 To FC_EXC.Workbooks.Count
            ' FullName is compared as an exact string with the given path, so a path spelled
            ' differently for the same file does not count as a match.
            If FC_EXC.Workbooks(Index).FullName = filename Then Exit For
        Next

        On Error GoTo L0
        ' When a match was found, the loop exited early and Index still points at the matching
        ' workbook.
        FC_Datei = FC_EXC.Workbooks(Index)
        On Error GoTo 0
        Exit Function
L0:
        ' From here on, an error from Workbooks.Open goes to L1, which reports the load failure.
        ' The file name already in lbl_quelldatei is kept and the failure note is appended to it.
        ' Resume leaves the handler first; an error inside an active handler would not reach L1.
        Resume L0_oeffnen
L0_oeffnen:
        On Error GoTo L1

        ' A path that does not exist is reported at L1 like a failed open.
        If My.Computer.FileSystem.FileExists(filename) Then
            ' The opened workbook becomes the shared FC_Datei that the rest of the control reads
            ' from.
            FC_Datei = FC_EXC.Workbooks.Open(filename)
        Else
            GoTo L1
        End If

        Exit Function
L1:

        If localSettings.Default.Sprache = "DE" Then
            MsgBox("Excel-Datei nicht gefunden.", vbCritical, "ZalriNo-Toolbar")
        End If
        If localSettings.Default.Sprache = "EN" Then
            MsgBox("Excel file not found", vbCritical, "ZalriNo-Toolbar")
        End If


        If localSettings.Default.Sprache = "DE" Then
            ' The note is appended to whatever the label holds, so the file name shown before the
            ' failure stays visible.
            lbl_quelldatei.Text = lbl_quelldatei.Text & " konnte nicht geladen werden!"
        End If
        If localSettings.Default.Sprache = "EN" Then
            lbl_quelldatei.Text = lbl_quelldatei.Text & " could not be loaded!"
        End If
        ' Load reads this color to decide whether serial printing may be enabled.
        lbl_quelldatei.ForeColor = System.Drawing.Color.Red

        oExcel_Connect_file = False
        Exit Function

    End Function

    ''' <summary>
    ''' On Error Resume Next makes every step below ignore its own failure, so the sub never raises
    ''' an error to its caller.
    ''' </summary>
    Private Sub XLS_Disconnect()
        On Error Resume Next
        FC_Datei = Nothing
        FC_EXC = Nothing
        ' The shared fields are cleared first; the collection then lets the runtime finalize
        ' wrappers that nothing references any more.
        GC.Collect()
        System.Runtime.InteropServices.Marshal.ReleaseComObject(FC_Datei)
        System.Runtime.InteropServices.Marshal.ReleaseComObject(FC_EXC)
        System.Runtime.InteropServices.Marshal.FinalReleaseComObject(FC_Datei)
        System.Runtime.InteropServices.Marshal.FinalReleaseComObject(FC_EXC)


    End Sub
End Class
