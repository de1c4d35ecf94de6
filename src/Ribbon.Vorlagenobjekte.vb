' Inserts a prepared shape from one of several embedded template presentations into the slide the
' user is working on, and supplies localized texts to ribbon controls. Insertfromppt writes the
' chosen resource bytes to a file in the configured temp folder and opens that file without a
' window. It copies one shape addressed by fixed slide and shape positions, closes the file,
' pastes into the original slide and deletes the file. PowerPoint alerts are switched off for the
' operation and put back to their previous level on each path that leaves after that point. The
' three ribbon callbacks pass the control's Id together with a text kind to languagetext and
' return its answer.
Imports System
Imports System.Linq
Imports System.Text
Imports Microsoft.Office
Imports Microsoft.Office.Core
Imports Microsoft.Win32
Imports System.IO
Imports System.Xml.XPath
Imports System.Windows.Forms
Imports R = BrasaVio.My.Resources
Imports App = Microsoft.Office.Interop.PowerPoint.Application
Imports Office = Microsoft.Office.Core
Imports System.IO.Path
Imports System.Xml.Serialization

Imports RE = System.Text.RegularExpressions.Regex
Imports System.Runtime.InteropServices
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Partial Public Class Ribbon
    Implements Microsoft.Office.Core.IRibbonExtensibility


    ''' <summary>
    ''' quelle selects which embedded presentation is written out (Karten, Schilder, Menschen,
    ''' BB_Stuff or ES-forms, anything else falls back to Karten), and PPTObjekt_Name selects which
    ''' shape is copied from it. The two are checked independently, so the caller must pair a name
    ''' with the resource that has a shape at that name's slide and shape index.
    ''' </summary>
    Public Sub Insertfromppt(ByVal quelle As String, ByVal PPTObjekt_Name As String)

        ' A diagnostic message box appears only when the debug setting is on; it has no influence
        ' on the insert itself.
        If localSettings.Default.debugmeldungen Then
            MsgBox("btn_Stop_Click geladen")
        End If

        ' When the licence check fails, ablaufinfo is called instead and nothing is inserted or
        ' written to disk.
        If licence_ok() = False Then '----------------LICENCE CHECK---------------
            ablaufinfo()
            '   '----------------LICENCE CHECK---------------

        Else



            ' While test_GeschAns_aktiv is set the method returns silently, before any
            ' presentation, file or alert level is touched.
            If localSettings.Default.test_GeschAns_aktiv = True Then
                Exit Sub

            ElseIf ppt.Presentations.Count = 0 Then

                ' Feedback exists only for the language codes DE and EN; with any other Sprache
                ' value this branch ends the method with no message at all.
                If localSettings.Default.Sprache = "DE" Then
                    MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If

                If localSettings.Default.Sprache = "EN" Then
                    MsgBox("No presentation found!", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
            Else

                ' Declared here so the fehler2 cleanup can use the same temp file name that was
                ' built inside the normal-view block.
                Dim neuerName As String
                ' The current alert level is kept so it can be written back; each exit below,
                ' including both error handlers and the unknown-name branch, restores it from this
                ' value.
                Dim alteAlerts As PowerPoint.PpAlertLevel = ppt.DisplayAlerts


                ' Only the normal editing view is accepted. In any other view this block is
                ' skipped and execution falls through into the fehler label, which asks the user
                ' to select a slide in standard view and restores alerts.
                If ppt.ActiveWindow.ViewType = Microsoft.Office.Interop.PowerPoint.PpViewType.ppViewNormal Then


                    ' The active slide is read with errors suppressed; the GoTo leads to the
                    ' standard-view message under fehler.
                    On Error Resume Next
                    If IsError(ActiveSlide.Shapes.Count) = True Then
                        GoTo fehler
                    End If

                    ' Default error behavior is restored before the file work starts, so failures
                    ' in preparing the folder are not silently skipped.
                    On Error GoTo 0


                    ' The temp name is tempFile plus the last character of the current date and
                    ' time as text, with no extension; for a time string ending in 10:42:37 it
                    ' becomes tempFile7. The name therefore varies between runs but can repeat.
                    neuerName = "tempFile" + Right(Date.Now, 1)


                    Dim orgName As String
                    Dim orgSlide As Integer

                    ' The user's presentation and slide are captured before the temp presentation
                    ' is opened, so the paste later addresses that deck by full name and that
                    ' slide by index rather than whatever is active at that moment.
                    orgName = ppt.ActivePresentation.FullName
                    orgSlide = ActiveSlide.SlideIndex


                    ' gespeicherten reinkopiren
                    '*************

                    If System.IO.Directory.Exists(globalSettings.Default.TempOrdner) = True Then

                    ElseIf System.IO.Directory.Exists(globalSettings.Default.TempOrdner) = False Then
                        ' TempOrdner is created when missing. The file path is formed by plain
                        ' concatenation, so the setting must end with a path separator: C:\Temp\
                        ' plus tempFile7 gives C:\Temp\tempFile7.
                        System.IO.Directory.CreateDirectory(globalSettings.Default.TempOrdner)
                    End If

                    ' A leftover file with the same name is removed first; FileOpen in Binary mode
                    ' does not truncate an existing file, so a shorter resource written over a
                    ' longer old file would otherwise keep stale trailing bytes.
                    If File.Exists(globalSettings.Default.TempOrdner + neuerName) Then
                        File.Delete(globalSettings.Default.TempOrdner + neuerName)
                    End If




                    ' Alerts are suppressed so opening and closing the temp presentation raises no
                    ' prompts; from here until the file is closed, any error jumps to fehler.
                    ppt.DisplayAlerts = False
                    On Error GoTo fehler
                    ' FreeFile returns an unused number for the legacy VB file functions; the same
                    ' number has to reach FilePut and FileClose.
                    Dim myFileNo As Integer = FreeFile()
                    FileOpen(myFileNo, globalSettings.Default.TempOrdner + neuerName, OpenMode.Binary)


                    ' The embedded resource matching quelle becomes the file's content; the
                    ' comparisons are exact string matches against the listed names.
                    If quelle = "Karten" Then
                        FilePut(myFileNo, R.stuff.Karten)
                    Else
                        If quelle = "Schilder" Then
                            FilePut(myFileNo, R.stuff.Schilder)
                        Else
                            If quelle = "Menschen" Then
                                FilePut(myFileNo, R.stuff.Menschen)

                            Else
                                If quelle = "BB_Stuff" Then
                                    FilePut(myFileNo, R.stuff.BB_Stuff)
                                Else

                                    If quelle = "ES-forms" Then
                                        ' ES-forms is the only source taken from ES_Resource; the
                                        ' other names all come from the stuff resources.
                                        FilePut(myFileNo, R.ES_Resource.ES_forms)

                                    Else
                                        ' Fallback for any quelle value not listed above, so an
                                        ' unknown source still produces a file to open.
                                        FilePut(myFileNo, R.stuff.Karten)
                                    End If

                                End If

                            End If

                        End If

                    End If


                    ' The file is closed before PowerPoint opens it, so the written bytes are
                    ' complete on disk and the handle is released.
                    FileClose(myFileNo)


                    ' From here on errors go to fehler2, which also closes the temp presentation
                    ' and deletes the file, since both may exist at this point.
                    On Error GoTo fehler2


                    '-------------------- einfügen ganz neu - von golem inspitert

                    If PPTObjekt_Name = "Citysign" Then
                        ' Every name opens the temp file the same way (ReadOnly true, Untitled
                        ' false, WithWindow false) and then copies one shape by fixed slide and
                        ' shape index; Citysign takes slide 1, shape 2.
                        ppt.Presentations.Open((globalSettings.Default.TempOrdner + neuerName),
                                               Core.MsoTriState.msoTrue,
                                               Core.MsoTriState.msoFalse,
                                               Core.MsoTriState.msoFalse)
                        ' The opened presentation is found again in the Presentations collection
                        ' by the same full path string that was used to open it.
                        ppt.Presentations(globalSettings.Default.TempOrdner + neuerName).Slides(1).Shapes(2).Copy()

                    Else
                        ' Citysign2 and Citysign3 read shapes 3 and 4 of the same first slide, so
                        ' the three Citysign variants depend on the shape order of that one slide.
                        If PPTObjekt_Name = "Citysign2" Then
                            ppt.Presentations.Open((globalSettings.Default.TempOrdner + neuerName),
                                               Core.MsoTriState.msoTrue,
                                               Core.MsoTriState.msoFalse,
                                               Core.MsoTriState.msoFalse)
                            ppt.Presentations(globalSettings.Default.TempOrdner + neuerName).Slides(1).Shapes(3).Copy()
                        Else
                            If PPTObjekt_Name = "Citysign3" Then
                                ppt.Presentations.Open((globalSettings.Default.TempOrdner + neuerName),
                                               Core.MsoTriState.msoTrue,
                                               Core.MsoTriState.msoFalse,
                                               Core.MsoTriState.msoFalse)
                                ppt.Presentations(globalSettings.Default.TempOrdner + neuerName).Slides(1).Shapes(4).Copy()
                            Else


                                ' Welt, Europa, Deutschland and Deutschland_City differ by slide:
                                ' 1, 2, 3 and 4, each with shape 3 except Deutschland_City with
                                ' shape 4. Reordering slides or shapes in the resource changes
                                ' which object is copied.
                                If PPTObjekt_Name = "Welt" Then
                                    ppt.Presentations.Open((globalSettings.Default.TempOrdner + neuerName),
                                               Core.MsoTriState.msoTrue,
                                               Core.MsoTriState.msoFalse,
                                               Core.MsoTriState.msoFalse)
                                    ppt.Presentations(globalSettings.Default.TempOrdner + neuerName).Slides(1).Shapes(3).Copy()
                                Else


                                    If PPTObjekt_Name = "Europa" Then
                                        ppt.Presentations.Open((globalSettings.Default.TempOrdner + neuerName),
                                               Core.MsoTriState.msoTrue,
                                               Core.MsoTriState.msoFalse,
                                               Core.MsoTriState.msoFalse)
                                        ppt.Presentations(globalSettings.Default.TempOrdner + neuerName).Slides(2).Shapes(3).Copy()
                                    Else

                                        If PPTObjekt_Name = "Deutschland" Then
                                            ppt.Presentations.Open((globalSettings.Default.TempOrdner + neuerName),
                                               Core.MsoTriState.msoTrue,
                                               Core.MsoTriState.msoFalse,
                                               Core.MsoTriState.msoFalse)
                                            ppt.Presentations(globalSettings.Default.TempOrdner + neuerName).Slides(3).Shapes(3).Copy()
                                        Else

                                            If PPTObjekt_Name = "Deutschland_City" Then
                                                ppt.Presentations.Open((globalSettings.Default.TempOrdner + neuerName),
                                               Core.MsoTriState.msoTrue,
                                               Core.MsoTriState.msoFalse,
                                               Core.MsoTriState.msoFalse)
                                                ppt.Presentations(globalSettings.Default.TempOrdner + neuerName).Slides(4).Shapes(4).Copy()
                                            Else

                                                ' Idee, aha, Conclusion and Disruptor all read from
                                                ' slide 1, at shape positions 3, 2, 3 and 4.
                                                If PPTObjekt_Name = "Idee" Then
                                                    ppt.Presentations.Open((globalSettings.Default.TempOrdner + neuerName),
                                               Core.MsoTriState.msoTrue,
                                               Core.MsoTriState.msoFalse,
                                               Core.MsoTriState.msoFalse)
                                                    ppt.Presentations(globalSettings.Default.TempOrdner + neuerName).Slides(1).Shapes(3).Copy()
                                                Else


                                                    If PPTObjekt_Name = "aha" Then
                                                        ppt.Presentations.Open((globalSettings.Default.TempOrdner + neuerName),
                                               Core.MsoTriState.msoTrue,
                                               Core.MsoTriState.msoFalse,
                                               Core.MsoTriState.msoFalse)
                                                        ppt.Presentations(globalSettings.Default.TempOrdner + neuerName).Slides(1).Shapes(2).Copy()
                                                    Else

                                                        ' PIN reads slide 5, shape 4; the presentation
                                                        ' written for quelle needs at least five slides,
                                                        ' otherwise the copy raises an error that is handled
                                                        ' by fehler2.
                                                        If PPTObjekt_Name = "PIN" Then
                                                            ppt.Presentations.Open((globalSettings.Default.TempOrdner + neuerName),
                                               Core.MsoTriState.msoTrue,
                                               Core.MsoTriState.msoFalse,
                                               Core.MsoTriState.msoFalse)
                                                            ppt.Presentations(globalSettings.Default.TempOrdner + neuerName).Slides(5).Shapes(4).Copy()
                                                        Else


                                                            If PPTObjekt_Name = "Conclusion" Then
                                                                ppt.Presentations.Open((globalSettings.Default.TempOrdner + neuerName),
                                               Core.MsoTriState.msoTrue,
                                               Core.MsoTriState.msoFalse,
                                               Core.MsoTriState.msoFalse)
                                                                ppt.Presentations(globalSettings.Default.TempOrdner + neuerName).Slides(1).Shapes(3).Copy()

                                                            Else


                                                                If PPTObjekt_Name = "Disruptor" Then
                                                                    ppt.Presentations.Open((globalSettings.Default.TempOrdner + neuerName),
                                               Core.MsoTriState.msoTrue,
                                               Core.MsoTriState.msoFalse,
                                               Core.MsoTriState.msoFalse)
                                                                    ppt.Presentations(globalSettings.Default.TempOrdner + neuerName).Slides(1).Shapes(4).Copy()

                                                                Else


                                                                    ' right and down read slide 1, shapes 2 and 1.
                                                                    If PPTObjekt_Name = "right" Then
                                                                        ppt.Presentations.Open((globalSettings.Default.TempOrdner + neuerName),
                                               Core.MsoTriState.msoTrue,
                                               Core.MsoTriState.msoFalse,
                                               Core.MsoTriState.msoFalse)
                                                                        ppt.Presentations(globalSettings.Default.TempOrdner + neuerName).Slides(1).Shapes(2).Copy()
                                                                    Else


                                                                        If PPTObjekt_Name = "down" Then
                                                                            ppt.Presentations.Open((globalSettings.Default.TempOrdner + neuerName),
                                               Core.MsoTriState.msoTrue,
                                               Core.MsoTriState.msoFalse,
                                               Core.MsoTriState.msoFalse)
                                                                            ppt.Presentations(globalSettings.Default.TempOrdner + neuerName).Slides(1).Shapes(1).Copy()
                                                                        Else

                                                                            ' The ES_ names read from slide 1 at shape positions
                                                                            ' up to 10; ES_Kreis and ES_tabelle both address
                                                                            ' shape 10 of that slide.
                                                                            If PPTObjekt_Name = "ES_Kreis" Then
                                                                                ppt.Presentations.Open((globalSettings.Default.TempOrdner + neuerName),
                                               Core.MsoTriState.msoTrue,
                                               Core.MsoTriState.msoFalse,
                                               Core.MsoTriState.msoFalse)
                                                                                ppt.Presentations(globalSettings.Default.TempOrdner + neuerName).Slides(1).Shapes(10).Copy()


                                                                            Else
                                                                                If PPTObjekt_Name = "ES_Legende" Then
                                                                                    ppt.Presentations.Open((globalSettings.Default.TempOrdner + neuerName),
                                               Core.MsoTriState.msoTrue,
                                               Core.MsoTriState.msoFalse,
                                               Core.MsoTriState.msoFalse)
                                                                                    ppt.Presentations(globalSettings.Default.TempOrdner + neuerName).Slides(1).Shapes(1).Copy()

                                                                                Else

                                                                                    If PPTObjekt_Name = "ES_Pfeil_rechts" Then
                                                                                        ppt.Presentations.Open((globalSettings.Default.TempOrdner + neuerName),
                                               Core.MsoTriState.msoTrue,
                                               Core.MsoTriState.msoFalse,
                                               Core.MsoTriState.msoFalse)
                                                                                        ppt.Presentations(globalSettings.Default.TempOrdner + neuerName).Slides(1).Shapes(2).Copy()

                                                                                    Else

                                                                                        If PPTObjekt_Name = "ES_Pfeil_unten" Then
                                                                                            ppt.Presentations.Open((globalSettings.Default.TempOrdner + neuerName),
                                               Core.MsoTriState.msoTrue,
                                               Core.MsoTriState.msoFalse,
                                               Core.MsoTriState.msoFalse)
                                                                                            ppt.Presentations(globalSettings.Default.TempOrdner + neuerName).Slides(1).Shapes(3).Copy()
                                                                                        Else


                                                                                            ' ES_Stoerer, ES_Textfeld and ES_fussnote take
                                                                                            ' shapes 8, 6 and 7 of slide 1.
                                                                                            If PPTObjekt_Name = "ES_Stoerer" Then
                                                                                                ppt.Presentations.Open((globalSettings.Default.TempOrdner + neuerName),
                                                       Core.MsoTriState.msoTrue,
                                                       Core.MsoTriState.msoFalse,
                                                       Core.MsoTriState.msoFalse)
                                                                                                ppt.Presentations(globalSettings.Default.TempOrdner + neuerName).Slides(1).Shapes(8).Copy()
                                                                                            Else


                                                                                                If PPTObjekt_Name = "ES_Textfeld" Then
                                                                                                    ppt.Presentations.Open((globalSettings.Default.TempOrdner + neuerName),
                                                       Core.MsoTriState.msoTrue,
                                                       Core.MsoTriState.msoFalse,
                                                       Core.MsoTriState.msoFalse)
                                                                                                    ppt.Presentations(globalSettings.Default.TempOrdner + neuerName).Slides(1).Shapes(6).Copy()
                                                                                                Else

                                                                                                    If PPTObjekt_Name = "ES_fussnote" Then
                                                                                                        ppt.Presentations.Open((globalSettings.Default.TempOrdner + neuerName),
                                                       Core.MsoTriState.msoTrue,
                                                       Core.MsoTriState.msoFalse,
                                                       Core.MsoTriState.msoFalse)
                                                                                                        ppt.Presentations(globalSettings.Default.TempOrdner + neuerName).Slides(1).Shapes(7).Copy()
                                                                                                    Else

                                                                                                        If PPTObjekt_Name = "ES_tabelle" Then
                                                                                                            ppt.Presentations.Open((globalSettings.Default.TempOrdner + neuerName),
                                                       Core.MsoTriState.msoTrue,
                                                       Core.MsoTriState.msoFalse,
                                                       Core.MsoTriState.msoFalse)
                                                                                                            ppt.Presentations(globalSettings.Default.TempOrdner + neuerName).Slides(1).Shapes(10).Copy()
                                                                                                        Else
                                                                                                            ' An unrecognized object name ends here with alerts
                                                                                                            ' restored. The temp file has already been written
                                                                                                            ' and stays in TempOrdner until a later call that
                                                                                                            ' builds the same name deletes it first.
                                                                                                            ppt.DisplayAlerts = alteAlerts
                                                                                                            Exit Sub
                                                                                                        End If

                                                                                                    End If

                                                                                                End If

                                                                                            End If

                                                                                        End If
                                                                                    End If

                                                                                End If

                                                                            End If
                                                                        End If
                                                                    End If


                                                                End If

                                                            End If

                                                        End If

                                                    End If

                                                End If
                                            End If

                                        End If
                                    End If
                                End If
                            End If


                        End If

                    End If

                    ' The temp presentation is closed before pasting; the copied shape remains on
                    ' the clipboard, and Shapes.Paste places it on the slide recorded at the
                    ' start.
                    ppt.Presentations(globalSettings.Default.TempOrdner + neuerName).Close()
                    ppt.Presentations(orgName).Slides(orgSlide).Shapes.Paste()

                    ' The file can only be deleted after PowerPoint has closed it.
                    System.IO.File.Delete(globalSettings.Default.TempOrdner + neuerName)
                    ppt.DisplayAlerts = alteAlerts
                    Exit Sub

                End If

' Reached by the GoTo after probing the active slide, by falling out of the normal-view check, or
' by any error raised between the alert change and FileClose.
fehler:
                If localSettings.Default.Sprache = "DE" Then
                    MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
                If localSettings.Default.Sprache = "EN" Then
                    MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
                ' No temp presentation is open on these paths, so only the alert level needs
                ' restoring.
                ppt.DisplayAlerts = alteAlerts
                Exit Sub
' Handler for failures while opening the temp file, copying the shape or pasting it into the
' user's slide.
fehler2:
                If localSettings.Default.Sprache = "DE" Then
                    MsgBox("Es ist ein Fehler aufgetreten. Bitte versuchen Sie, die Präsentation zu speichern.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
                If localSettings.Default.Sprache = "EN" Then
                    MsgBox("Something went wrong. Please try to save the presentation.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
                ' Cleanup runs with errors ignored, because depending on where the failure
                ' happened the temp presentation may not be open or the file may not exist.
                On Error Resume Next
                ppt.Presentations(globalSettings.Default.TempOrdner + neuerName).Close()
                System.IO.File.Delete(globalSettings.Default.TempOrdner + neuerName)
                ' Alerts are restored last so the close above runs without prompts.
                ppt.DisplayAlerts = alteAlerts

            End If
        End If
    End Sub
    ''' <summary>
    ''' Ribbon callback for a control's label: the control's Id is passed with the kind Label to
    ''' languagetext, and its result is returned unchanged.
    ''' </summary>
    Public Function getlabel(control As Microsoft.Office.Core.IRibbonControl) As String
        Dim working_button As String
        working_button = control.Id

        'Suchfunktion durch Liste

        getlabel = languagetext(working_button, "Label")

    End Function
    ''' <summary>
    ''' Same lookup as getlabel, but with the kind Screen.
    ''' </summary>
    Public Function languageScreen(control As Microsoft.Office.Core.IRibbonControl) As String
        Dim working_button As String
        working_button = control.Id

        'Suchfunktion durch Liste

        languageScreen = languagetext(working_button, "Screen")

    End Function
    ''' <summary>
    ''' Same lookup as getlabel, but with the kind Super.
    ''' </summary>
    Public Function languageSuper(control As Microsoft.Office.Core.IRibbonControl) As String
        Dim working_button As String
        working_button = control.Id

        'Suchfunktion durch Liste

        languageSuper = languagetext(working_button, "Super")

    End Function
End Class
