' Ribbon callbacks for agenda numbering in PowerPoint: one handler marks selected number shapes on
' an agenda slide as agenda numbers, another shows or hides those marks, and two toggle user
' settings. Shapes and slides are recognised by name or by tags (FC_Agendaslide, FC_Nummer,
' FC_Nummer_Agenda, FC_Nummer_Agenda_visible), so the marks written by the define handler are what
' the show/hide handler later finds. Both slide handlers run the same guards in order: license,
' test mode, open presentation, normal view, a readable active slide, then an FC_Agendaslide tag
' equal to "1". Failures go to an Err_Ausgabe label that asks for the first agenda slide. Messages
' appear only when Sprache is "DE" or "EN".
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Imports System.IO.IsolatedStorage
Imports System.Security.Cryptography
Imports System.Timers

Partial Public Class Ribbon
    Implements IRibbonExtensibility


#Region " ZalriNo --> Agenda "
    ''' <summary>
    ''' First checks the selection: every shape must be a number shape and none may be a marker. It
    ''' refreshes each shape's FC_Nummer tag with its current text, then tags and renames all
    ''' selected shapes as FC_Nummer_Agenda and optionally hides them. Agenda numbers already on the
    ''' slide only produce an information message; the selection is still marked.
    ''' </summary>
    Sub btn_define_agenda_Nummer_click(ByVal control As IRibbonControl)
        If localSettings.Default.debugmeldungen = True Then MsgBox("btn_define_agenda_Nummer_click geladen")
        ' The handler stops only when both the general and the per-button license checks fail; And
        ' evaluates both calls either way.
        If licence_ok() = False And Not licence_single_ok("btn_define_agenda_Nummer_click") Then ablaufinfo() : Exit Sub
        ' In test mode the button does nothing and shows no message.
        If localSettings.Default.test_GeschAns_aktiv Then Exit Sub
        'Prüfen, ob eine PowerPoint-Presentation geöffnet ist
        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("No presentation found!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)
            Exit Sub
        End If

        'Prüfen, ob die Presentation in der Normalansicht geöffnet ist

        If ppt.ActiveWindow.ViewType <> PowerPoint.PpViewType.ppViewNormal Then
            ' Outside normal view the click is ignored without a message.
            Exit Sub
        End If

        On Error Resume Next
        If IsError(ActiveSlide.Shapes.Count) = True Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)
            Exit Sub
        End If
        On Error GoTo Err_Ausgabe

        Dim i As Integer
        Dim i_gruppe As Integer
        Dim p As Integer


        ' Running On Error Resume Next clears Err, so the check below sees only an error raised
        ' while reading the selection count.
        On Error Resume Next
        p = ppt.ActiveWindow.Selection.ShapeRange.Count
        If Err.Number <> Nothing Then
            GoTo Err_Ausgabe
        End If
        On Error GoTo Err_Ausgabe

        'Überprüfung if FC_Markierung bereits vorhanden
        If ppt.ActiveWindow.Selection.ShapeRange.Count = 0 Then
            ' An empty selection is treated like a wrong selection and shows the Err_Ausgabe
            ' prompt.
            GoTo Err_Ausgabe
        End If

        ' Tags are rewritten shape by shape during this loop. If the third of three shapes fails
        ' the check, the first two already carry refreshed FC_Nummer tags when the handler exits.
        For i = 1 To ppt.ActiveWindow.Selection.ShapeRange.Count
            If (ppt.ActiveWindow.Selection.ShapeRange.Item(i).Name = "FC_Markierung") Or (ppt.ActiveWindow.Selection.ShapeRange.Item(i).Tags("FC_Markierung") <> "") Then
                If localSettings.Default.Sprache = "DE" Then MsgBox("Ein gewähltes Objekt ist ein Markierungsobjekt. Bitte entfernen Sie dieses aus der Auswahl.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)
                If localSettings.Default.Sprache = "EN" Then MsgBox("One of the current objects is a marker object. Please deselect it.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)
                Exit Sub
            End If

            ' A shape counts as a number if its name starts with FC_Nummer (a name like
            ' FC_Nummer_Agenda also qualifies) or if it carries an FC_Nummer tag.
            If (Left(ppt.ActiveWindow.Selection.ShapeRange.Item(i).Name, 9) = "FC_Nummer") Or (ppt.ActiveWindow.Selection.ShapeRange.Item(i).Tags("FC_Nummer") <> "") Then
                ' Deleting before adding replaces the stored value with the shape's current text.
                ppt.ActiveWindow.Selection.ShapeRange.Item(i).Tags.Delete("FC_Nummer")
                ppt.ActiveWindow.Selection.ShapeRange.Item(i).Tags.Add("FC_Nummer", ppt.ActiveWindow.Selection.ShapeRange.Item(i).TextFrame.TextRange.Text)
            Else
                If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte wählen Sie nur Nummern aus. Diese können Sie über ZalriNo --> Form --> Zahlen einfügen.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)
                If localSettings.Default.Sprache = "EN" Then MsgBox("TPlease selct only numbers. These you can insert by using the Numbers function under ZalriNo --> Shape --> Numbers", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)
                Exit Sub
            End If


        Next


        'Überprüfung ob bereits agenda-nummern vorhanden

        On Error GoTo Err_Ausgabe

        i = 1
        i_gruppe = 1
        Dim agendaslidevorhanden As Boolean = False

        ' Only slides tagged FC_Agendaslide = "1" are accepted; any other value or a missing tag
        ' leads to Err_Ausgabe.
        If ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Tags.Item("FC_Agendaslide") = "1" Then agendaslidevorhanden = True


        If agendaslidevorhanden = False Then
            GoTo Err_Ausgabe
        Else
            For i = 1 To ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Shapes.Count
                On Error Resume Next
                ' GroupItems.Count raises an error for shapes that are not groups. Under Resume
                ' Next execution carries on, so the Err.Number test below decides whether group
                ' members are scanned. The Resume Next at the start of each pass clears the error
                ' left by the previous shape.
                If ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Shapes.Item(i).GroupItems.Count > 0 Then
                    If Err.Number = 0 Then
                        For i_gruppe = 1 To ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Shapes.Item(i).GroupItems.Count
                            If (ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Shapes.Item(i).GroupItems.Item(i_gruppe).Name = "FC_Nummer_Agenda") Or (ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Shapes.Item(i).GroupItems.Item(i_gruppe).Tags("FC_Nummer_Agenda") <> "") Then
                                If localSettings.Default.Sprache = "DE" Then MsgBox("Folie enthält bereits Agendanummern.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, TOOLBARNAME)
                                If localSettings.Default.Sprache = "EN" Then MsgBox("Slide alredy has agenda numbers.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, TOOLBARNAME)
                                ' One marked member is enough; the jump skips the rest of the scan
                                ' but still goes on to mark the selection.
                                GoTo weiter
                            End If
                        Next

                    End If
                End If


                On Error GoTo Err_Ausgabe

                ' A top-level shape counts as an existing agenda number by name or by tag, so
                ' selected shapes marked in an earlier run also match here.
                If (ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Shapes.Item(i).Name = "FC_Nummer_Agenda") Or (ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Shapes.Item(i).Tags("FC_Nummer_Agenda") <> "") Then
                    If localSettings.Default.Sprache = "DE" Then MsgBox("Folie enthält bereits Agendanummern.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, TOOLBARNAME)
                    If localSettings.Default.Sprache = "EN" Then MsgBox("Slide alredy has agendanumbers.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, TOOLBARNAME)
                    ' Exit For falls through to weiter, which gives the same outcome as the GoTo
                    ' in the group case.
                    Exit For
                End If
            Next
        End If

weiter:
        Dim Such_zeichen As String = ""
        If localSettings.Default.Sprache = "DE" Then Such_zeichen = "Agendanummern gesetzt." & vbNewLine & "Sollen die Agendanummern auf den Folien sichtbar sein?"
        If localSettings.Default.Sprache = "EN" Then Such_zeichen = "Agenda numbers set." & vbNewLine & "Should the agenda numbers be visible on the sildes?"
        ' The selection was already checked to be non-empty, so this block normally runs and ends
        ' with Exit Sub before Err_Ausgabe.
        If ppt.ActiveWindow.Selection.ShapeRange.Count > 0 Then
            For i = 1 To ppt.ActiveWindow.Selection.ShapeRange.Count
                ' The show/hide handler matches shapes by this tag or by the name set next, so
                ' either one is enough to find them later. Every selected shape gets the same
                ' name.
                ppt.ActiveWindow.Selection.ShapeRange.Item(i).Tags.Add("FC_Nummer_Agenda", ppt.ActiveWindow.Selection.ShapeRange.Item(i).TextFrame.TextRange.Text)
                ppt.ActiveWindow.Selection.ShapeRange.Item(i).Name = "FC_Nummer_Agenda"
            Next
            On Error GoTo Err_Ausgabe
            Dim answer As String = MsgBox(Such_zeichen, MsgBoxStyle.YesNo, TOOLBARNAME)

            ' Choosing No hides the new agenda numbers and records the hidden state on the slide;
            ' Yes leaves them visible and sets no tag.
            If answer = vbNo Then
                For Each form In ppt.ActiveWindow.Selection.ShapeRange
                    form.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
                Next

                ' The Boolean is stored as the tag's text. The show/hide handler sets the same tag
                ' on hide and deletes it on show.
                ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Tags.Add("FC_Nummer_Agenda_visible", False)
            End If

            Exit Sub
        End If

' Reached by the explicit jumps (failed or empty selection read, slide not tagged as an agenda
' slide) and by any runtime error while On Error GoTo is active.
Err_Ausgabe:

        If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte Objekte auf der 1. Agendafolie auswählen!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)
        If localSettings.Default.Sprache = "EN" Then MsgBox("Please select objects on the first agenda slide!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)

    End Sub

    ''' <summary>
    ''' Serves four ribbon buttons: the control Id selects hide (btn_Hide_agenda_Nummer or its
    ''' _single variant) or show (btn_Show_agenda_Nummer or its _single variant). Any other Id
    ''' passes the checks and the scan but changes nothing. Only shapes on the active slide are
    ''' touched.
    ''' </summary>
    Sub btn_Show_agenda_Nummer_click(ByVal control As IRibbonControl)
        If localSettings.Default.debugmeldungen = True Then MsgBox("btn_Show_agenda_Nummer_click geladen")
        If licence_ok() = False And Not licence_single_ok("btn_Show_agenda_Nummer_click") Then ablaufinfo() : Exit Sub
        If localSettings.Default.test_GeschAns_aktiv Then Exit Sub
        'Prüfen, ob eine PowerPoint-Presentation geöffnet ist
        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("No presentation found!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)
            Exit Sub
        End If

        'Prüfen, ob die Presentation in der Normalansicht geöffnet ist

        If ppt.ActiveWindow.ViewType <> PowerPoint.PpViewType.ppViewNormal Then
            Exit Sub
        End If

        On Error Resume Next
        If IsError(ActiveSlide.Shapes.Count) = True Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)
            Exit Sub
        End If
        On Error GoTo Err_Ausgabe

        Dim i As Integer
        Dim i_gruppe As Integer
        i = 1
        i_gruppe = 1
        Dim agendaslidevorhanden As Boolean = False

        ' Same agenda-slide requirement as in the define handler; a slide without FC_Agendaslide =
        ' "1" gets the Err_Ausgabe prompt.
        If ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Tags.Item("FC_Agendaslide") = "1" Then agendaslidevorhanden = True

        If agendaslidevorhanden = False Then
            GoTo Err_Ausgabe
        Else
            For i = 1 To ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Shapes.Count

                On Error Resume Next
                ' As in the define handler, a non-group shape raises an error here that Resume
                ' Next swallows, and the Err.Number check keeps it out of the member loop.
                If ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Shapes.Item(i).GroupItems.Count > 0 Then

                    If Err.Number = 0 Then

                        For i_gruppe = 1 To ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Shapes.Item(i).GroupItems.Count
                            If (ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Shapes.Item(i).GroupItems.Item(i_gruppe).Name = "FC_Nummer_Agenda") Or (ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Shapes.Item(i).GroupItems.Item(i_gruppe).Tags("FC_Nummer_Agenda") <> "") Then
                                ' Every marked member is switched, not just the first one, and the
                                ' slide tag is rewritten once for each match.
                                If (control.Id = "btn_Hide_agenda_Nummer") Or (control.Id = "btn_Hide_agenda_Nummer_single") Then
                                    ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Tags.Add("FC_Nummer_Agenda_visible", False)
                                    ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Shapes.Item(i).GroupItems.Item(i_gruppe).Visible = Microsoft.Office.Core.MsoTriState.msoFalse
                                ElseIf (control.Id = "btn_Show_agenda_Nummer") Or (control.Id = "btn_Show_agenda_Nummer_single") Then
                                    ' Showing removes the slide tag instead of storing True, so
                                    ' the visible state is recognised by the tag being absent.
                                    ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Tags.Delete("FC_Nummer_Agenda_visible")
                                    ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Shapes.Item(i).GroupItems.Item(i_gruppe).Visible = Microsoft.Office.Core.MsoTriState.msoTrue
                                End If
                            End If

                        Next
                    End If
                End If

                On Error GoTo Err_Ausgabe

                ' Top-level shapes are checked after the group scan, so a slide with both grouped
                ' and ungrouped agenda numbers has all of them switched.
                If (ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Shapes.Item(i).Name = "FC_Nummer_Agenda") Or (ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Shapes.Item(i).Tags("FC_Nummer_Agenda") <> "") Then
                    If (control.Id = "btn_Hide_agenda_Nummer") Or (control.Id = "btn_Hide_agenda_Nummer_single") Then
                        ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Tags.Add("FC_Nummer_Agenda_visible", False)
                        ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Shapes.Item(i).Visible = Microsoft.Office.Core.MsoTriState.msoFalse
                    ElseIf (control.Id = "btn_Show_agenda_Nummer") Or (control.Id = "btn_Show_agenda_Nummer_single") Then
                        ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Tags.Delete("FC_Nummer_Agenda_visible")
                        ppt.ActivePresentation.Slides(ActiveSlide.SlideIndex).Shapes.Item(i).Visible = Microsoft.Office.Core.MsoTriState.msoTrue
                    End If
                End If

            Next
        End If

        ' Exit Sub keeps a successful run from falling into the error prompt.
        Exit Sub

Err_Ausgabe:

        If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte 1. Agendafolie auswählen!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)
        If localSettings.Default.Sprache = "EN" Then MsgBox("Please select first agenda slide!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, TOOLBARNAME)
    End Sub

    ''' <summary>
    ''' Flips the AgendaLinksOn setting. Invalidate makes the ribbon query its callbacks again, so
    ''' the toggle state reflects the new value.
    ''' </summary>
    Sub btn_AgendaLinksOn_click(ByVal control As IRibbonControl)
        If localSettings.Default.debugmeldungen = True Then MsgBox("btn_AgendaLinksOn_click geladen")
        If licence_ok() = False And Not licence_single_ok("btn_AgendaLinksOn_click") Then ablaufinfo() : Exit Sub
        If localSettings.Default.AgendaLinksOn Then
            localSettings.Default.AgendaLinksOn = False
        Else
            localSettings.Default.AgendaLinksOn = True
        End If
        ribbon.Invalidate()
    End Sub
    ''' <summary>
    ''' Uses the same flip-and-invalidate pattern as the links toggle, applied to AgendaTextToFront.
    ''' </summary>
    Sub btn_Agenda_TextInFront_click(ByVal control As IRibbonControl)
        If localSettings.Default.debugmeldungen = True Then MsgBox("btn_Agenda_TextInFront_click geladen")
        If licence_ok() = False And Not licence_single_ok("btn_Agenda_TextInFront_click") Then ablaufinfo() : Exit Sub
        If localSettings.Default.AgendaTextToFront Then
            localSettings.Default.AgendaTextToFront = False
        Else
            localSettings.Default.AgendaTextToFront = True
        End If
        ribbon.Invalidate()
    End Sub

#End Region


End Class
