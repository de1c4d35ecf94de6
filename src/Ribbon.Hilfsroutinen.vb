' Provides helper routines for the PowerPoint ribbon: switching the active window to a slide in
' normal view, drawing a marker line over the selected shape, reading the Windows user name,
' detecting a repeated click on the same button, and forwarding presentation-close events. The
' view switch is shared and reaches PowerPoint through ThisAddIn.ribboninstanz, while the instance
' members use the class's ppt field. HitTwice keeps its state in localSettings.Default between
' calls, so consecutive calls depend on each other.
Imports Microsoft.Office.Core
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint
Partial Public Class Ribbon
    Implements Microsoft.Office.Core.IRibbonExtensibility

#Region "alt Ansicht_changeViewType_toslide "

    ''' <summary>
    ''' With Folie 0 the current slide is used, or slide 1 if its index cannot be read. Returns
    ''' "IO" on success, otherwise a message in the configured language.
    ''' </summary>
    Public Shared Function Ansicht_changeViewType_toslide(Optional ByVal Folie As Integer = 0) As String
        ' While the slide index is read, errors are ignored, so a window without a slide view does
        ' not stop the function.
        On Error Resume Next

        If Folie = 0 Then
            Select Case ThisAddIn.ribboninstanz.ppt.ActiveWindow.View.Slide.SlideIndex
                Case 0
                    Folie = 1
                Case Is >= 1
                    Folie = ThisAddIn.ribboninstanz.ppt.ActiveWindow.View.Slide.SlideIndex
                Case Else
                    Folie = 1
            End Select
        End If
        ' If the index read failed, Folie may still be 0 here, and this step guarantees that
        ' GotoSlide receives at least 1.
        If Folie = 0 Then
            Folie = 1
        End If
        ' From here any failure in GotoSlide or in setting the view type jumps to fehler instead
        ' of being ignored.
        On Error GoTo fehler
        ThisAddIn.ribboninstanz.ppt.ActiveWindow.View.GotoSlide(Folie)
        ThisAddIn.ribboninstanz.ppt.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewNormal
        Ansicht_changeViewType_toslide = "IO"
        Exit Function
fehler:
        ' With a Sprache value other than DE or EN, neither line assigns a value, so the function
        ' returns Nothing.
        If localSettings.Default.Sprache = "DE" Then Ansicht_changeViewType_toslide = "Bitte eine Folie in der Standardansicht auswählen."
        If localSettings.Default.Sprache = "EN" Then Ansicht_changeViewType_toslide = "Please select a slide in standard view."
    End Function


#End Region
#Region " Positionsangabe, GetName, HitTwice(string btn), Softpedia "
    Sub Positionsangabe()
        Dim name As String = ppt.ActiveWindow.Selection.ShapeRange.Name
        Dim links As String = CType(ppt.ActiveWindow.Selection.ShapeRange.Left, String)
        Dim oben As String = CType(ppt.ActiveWindow.Selection.ShapeRange.Top, String)
        Dim breite As String = CType(ppt.ActiveWindow.Selection.ShapeRange.Width, String)
        Dim höhe As String = CType(ppt.ActiveWindow.Selection.ShapeRange.Height, String)
        MsgBox("Objekt: " + name + " - " + links + " - " + oben + " - " + breite + " - " + höhe)
        Dim linie As PowerPoint.LineFormat
        ' The line runs diagonally from the selection's top-left to its bottom-right corner and is
        ' added to the slide master, so it appears on every slide that uses that master.
        linie = ppt.ActivePresentation.SlideMaster.Shapes.AddLine(links, oben, CSng(links) + CSng(breite), CSng(oben) + CSng(höhe)).Line
        linie.Weight = 0.5
        linie.DashStyle = MsoLineDashStyle.msoLineDash
        linie.Visible = MsoTriState.msoTrue
        linie.ForeColor.RGB = RGB(205, 205, 255)
        linie.BackColor.RGB = RGB(255, 255, 255)
    End Sub

    ''' <summary>
    ''' nSize passes the buffer length in characters, and the API updates it.
    ''' </summary>
    Public Declare Ansi Function GetUserName Lib "advapi32.dll" Alias "GetUserNameA" (ByVal lpBuffer As String, ByRef nSize As Integer) As Integer

    Public Function GetUserName() As String
        ' Returns the Windows user name
        Dim strbuffer As String
        strbuffer = New String(" ", 50)
        ' The API writes a null-terminated name into the 50-character buffer, and only the text
        ' before the first null is kept.
        ' Without advapi32 (outside Windows) the name comes from the environment.
        Try
            GetUserName(strbuffer, 50)
        Catch ex As DllNotFoundException
            Return Environment.UserName
        End Try
        GetUserName = strbuffer.Substring(0, strbuffer.IndexOf(ControlChars.NullChar))
    End Function

    Function HitTwice(ByVal btn As String) As Boolean
        ' Example: a call with "A" at 10:00:00.0 stores the name and time and returns False, and a
        ' second call with "A" at 10:00:01.5 clears the name and returns True because 1.5 s is
        ' under 2 s.
        If localSettings.Default.HitTwice_Btn = btn Then
            ' Clearing the name makes a third click start a new pair rather than count as a
            ' repeat.
            localSettings.Default.HitTwice_Btn = ""
            Dim difference As TimeSpan
            Dim test2 As TimeSpan
            test2 = Now.TimeOfDay
            difference = test2.Subtract(localSettings.Default.HitTwice_time)
            If difference.TotalSeconds < 2 Then
                Return True
            Else
                Return False
            End If
        Else
            ' A call with a different button replaces the stored name and time, so only two
            ' consecutive clicks on the same button count.
            localSettings.Default.HitTwice_time = TimeOfDay.TimeOfDay
            localSettings.Default.HitTwice_Btn = btn
            Return False
        End If
    End Function
#End Region
#Region "Zusatzmodule Zeugs aus btn_softpedia_click "


    Public Sub btn_softpedia_click(ByVal control As IRibbonControl)
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("btn_softpedia_click geladen")
        End If
        ' When licence_ok returns False, ablaufinfo runs and the handler stops before any
        ' presentation check.
        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If
        If localSettings.Default.test_GeschAns_aktiv = False Then
            ' When no presentation is open, a localized warning is shown with the toolbar name as
            ' its title.
            If ppt.Presentations.Count = 0 Then
                If localSettings.Default.Sprache = "DE" Then
                    MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
                If localSettings.Default.Sprache = "EN" Then
                    MsgBox("No presentation found!", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
                Exit Sub
            End If
            Dim i As Integer
            For i = 1 To 50
            Next
        End If
    End Sub


#End Region


#Region "reste von ANSCHAUUNGEN"
    Public Delegate Sub weiterEventHandler(ByRef wer As String)

    ''' <summary>
    ''' The handler leaves Cancel unchanged and only delegates to presentation_before_close.
    ''' </summary>
    Private Sub ppt_PresentationBeforeClose(Presentation As PowerPoint.Presentation, ByRef Cancel As Boolean)
        presentation_before_close()
    End Sub

    Private Sub ppt_PresentationCloseFinal(Presentation As PowerPoint.Presentation)
        presentation_close_final()

    End Sub

#End Region

End Class
