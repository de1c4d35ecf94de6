' Test helpers: the add-in loaded once per run as the host loads it, a fresh presentation per test,
' the licence key of the faked date, and answers to modal dialogs.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Tools
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Public Module Testumgebung
    ''' <summary>Listed key, valid until 1.6.2014; the test command fakes 1.3.2014.</summary>
    Public Const GueltigerSchluessel As String = "T0DNQ-L1r2L-x81hB-ZnGa9-9WpW9"
    ''' <summary>Listed key, expired on 1.9.2013.</summary>
    Public Const AbgelaufenerSchluessel As String = "PPHt9-WnNNw-244YD-31Tbi-G9q91"

    Private _addIn As BrasaVio.ThisAddIn
    Public Oberflaeche As New RibbonOberflaeche

    ''' <summary>The add-in as the host starts it: Startup, then the ribbon and its onLoad.</summary>
    Public ReadOnly Property AddIn As BrasaVio.ThisAddIn
        Get
            If _addIn Is Nothing Then
                BrasaVio.localSettings.Default.user_licence = GueltigerSchluessel
                Call New PowerPoint.Application().NewPresentation()
                _addIn = New BrasaVio.ThisAddIn(New Factory(), Nothing)
                _addIn.RunStartup()
                DirectCast(_addIn.RequestRibbon(), BrasaVio.Ribbon).Ribbon_Load(Oberflaeche)
            End If
            Return _addIn
        End Get
    End Property

    ''' <summary>
    ''' The add-in's ribbon on a fresh presentation with one blank slide, the given key, German
    ''' messages and default settings, except that closing the last presentation does not end
    ''' the application (nocompleteshutdown).
    ''' </summary>
    Public Function Starten(Optional schluessel As String = GueltigerSchluessel) As BrasaVio.Ribbon
        Dim unused = AddIn
        Dim ppt As New PowerPoint.Application
        ' Closing the last presentation would end the application (presentation_close_final).
        BrasaVio.localSettings.Default.nocompleteshutdown = True
        Do While ppt.Presentations.Count > 0
            ppt.Presentations(1).Close()
        Loop
        BrasaVio.localSettings.Default.Reset()
        BrasaVio.localSettings.Default.nocompleteshutdown = True
        BrasaVio.localSettings.Default.user_licence = schluessel
        ' c:\temp\ is no folder here; Mono reads no .config in the tests' AppDomain.
        BrasaVio.globalSettings.Default("TempOrdner") = IO.Path.GetTempPath()
        BrasaVio.customSettings.Default("TempOrdner") = IO.Path.GetTempPath()
        ' The colour pane keeps its tab, the profile, across presentations: each test starts on CD.
        DirectCast(AddIn.Aufgabenbereich_global.Control, BrasaVio.Farbfenster).TabControl1.SelectedIndex = 0
        ppt.NewPresentation()
        Return BrasaVio.ThisAddIn.ribboninstanz
    End Function

    Public ReadOnly Property PPT As PowerPoint.Application
        Get
            Return New PowerPoint.Application
        End Get
    End Property

    ''' <summary>A ribbon control as Office hands it to a callback.</summary>
    Public Function Knopf(id As String, Optional tag As String = "") As IRibbonControl
        Return New RibbonKnopf With {.Id = id, .Tag = tag}
    End Function

    ''' <summary>
    ''' Answers the next modal dialog (message box or form) once it is shown: the action gets the
    ''' form, then the form is closed if the action left it open. Returns the texts it saw.
    ''' </summary>
    Public Function Antworten(Optional aktion As Action(Of Form) = Nothing) As List(Of String)
        Dim gesehen As New List(Of String)
        Dim uhr As New Timer With {.Interval = 50}
        Dim bis = Now.AddSeconds(10)
        AddHandler uhr.Tick, Sub()
                                 If Now > bis Then uhr.Stop()
                                 For Each f As Form In Application.OpenForms
                                     If f.Modal AndAlso f.Visible Then
                                         uhr.Stop()
                                         Dim meldung = Meldungstext(f)
                                         gesehen.Add(f.Text & "|" & If(meldung Is Nothing, "", meldung & "|") & String.Join("|", Texte(f)))
                                         If aktion IsNot Nothing Then aktion(f)
                                         If f.Visible Then f.Close()
                                         Exit For
                                     End If
                                 Next
                             End Sub
        uhr.Start()
        Return gesehen
    End Function

    ''' <summary>
    ''' The text of a message box, which Mono draws itself and keeps in msgbox_text; Nothing for
    ''' any other form.
    ''' </summary>
    Public Function Meldungstext(f As Control) As String
        Dim feld = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(feld Is Nothing, Nothing, CStr(feld.GetValue(f)))
    End Function

    ''' <summary>A click on a control as the user makes it (picture boxes have no PerformClick).</summary>
    Public Sub Klicken(c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>The texts of a form's controls, nested ones included.</summary>
    Public Function Texte(c As Control) As IEnumerable(Of String)
        Dim liste As New List(Of String)
        For Each k As Control In c.Controls
            If k.Text <> "" Then liste.Add(k.Text)
            liste.AddRange(Texte(k))
        Next
        Return liste
    End Function

    Public Class RibbonKnopf
        Implements IRibbonControl
        Public Property Id As String Implements IRibbonControl.Id
        Public Property Tag As String Implements IRibbonControl.Tag
    End Class

    ''' <summary>Counts the refresh requests of the add-in, as Office's ribbon would receive them.</summary>
    Public Class RibbonOberflaeche
        Implements IRibbonUI
        Public Invalidiert As Integer
        Public AktiverTab As String
        Public Sub Invalidate() Implements IRibbonUI.Invalidate
            Invalidiert += 1
        End Sub
        Public Sub InvalidateControl(ControlID As String) Implements IRibbonUI.InvalidateControl
            Invalidiert += 1
        End Sub
        Public Sub ActivateTab(ControlID As String) Implements IRibbonUI.ActivateTab
            AktiverTab = ControlID
        End Sub
        Public Sub ActivateTabMso(ControlID As String) Implements IRibbonUI.ActivateTabMso
            AktiverTab = ControlID
        End Sub
    End Class
End Module
