' Saves only the slides selected in the active PowerPoint presentation as a new file, from a
' ribbon button click. The handler first checks the licence, that a presentation is open and that
' slides are selected. It then marks the selected slides with a tag and saves a full copy to the
' temp folder. It opens that copy and deletes every untagged slide. The user picks the target name
' and format in a save dialog, and the handler writes a copy of the trimmed presentation there.
' Finally it closes the trimmed copy, clears the tags from the source slides and deletes the temp
' file.
Imports System
Imports Microsoft.Office.Core
Imports Microsoft.VisualStudio.Tools.Applications.Runtime
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint
Imports Office = Microsoft.Office.Core

Partial Public Class Ribbon

    ''' <summary>
    ''' Title of every message box the handler shows.
    ''' </summary>
    Public Const TOOLBARNAME As String = "ZalriNo-Toolbar"


    'Dereferenzierung Office Applikationen
    Private control As Microsoft.Office.Core.IRibbonControl

    'Speichern der aktuellen Auswahl
    Public Sub btn_FSpeichern_Click(ByVal control As Microsoft.Office.Core.IRibbonControl)

        ' When the licence check fails, ablaufinfo is shown and nothing is saved.
        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If

        Dim AktuellerPfad As String
        Dim AktuellerDateiname As String
        Dim SaveDialog As New SaveFileDialog

        Dim k As Integer
        Dim S As Integer

        Dim PPTNAME As String
        Dim bla As String

        Dim MySelection As String

        ' Messages appear only when Sprache is exactly "DE" or "EN"; any other setting leaves the
        ' user with no feedback at all.
        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Keine Presentation geöffnet!", vbExclamation, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("No presentation found!", vbExclamation, TOOLBARNAME)
            End If
        Else
            ' Only a slide selection is accepted, because SlideRange below must list whole slides;
            ' a text or shape selection stops here.
            If ppt.ActiveWindow.Selection.Type <> PowerPoint.PpSelectionType.ppSelectionSlides Then
                If localSettings.Default.Sprache = "DE" Then
                    MsgBox("Keine Folien markiert! Bitte markieren Sie mind. eine Folie, die gespeichert werden soll!", vbExclamation, TOOLBARNAME)
                End If
                If localSettings.Default.Sprache = "EN" Then
                    MsgBox("No sildes selected! Please select at least one slide in order to save it!", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
            Else
                ' Language-dependent suffix for the default name; the macro and legacy branches
                ' further down always use "_Auswahl_" instead.
                MySelection = "_auswahl_"
                If (localSettings.Default.Sprache = "EN") Then
                    MySelection = "_selection_"
                End If

                ' Errors while building the name are skipped, so a failed Left call leaves
                ' AktuellerDateiname empty for the check below.
                On Error Resume Next
                ' Builds name + suffix + yyyymmdd + original extension. The date part is today's
                ' date, e.g. 5 March 2024 gives 20240305. If the name has no dot, Left
                ' gets -1 and fails, so the name stays empty for the fallback below.
                AktuellerDateiname = Left(ppt.ActivePresentation.Name, InStrRev(ppt.ActivePresentation.Name, ".", , vbTextCompare) - 1) & MySelection & Date.Today.ToString("yyyyMMdd") & Right(ppt.ActivePresentation.Name, Len(ppt.ActivePresentation.Name) - InStrRev(ppt.ActivePresentation.Name, ".", , vbTextCompare) + 1)

                ' Restores normal error handling so later COM failures are no longer hidden.
                On Error GoTo 0
                AktuellerPfad = ppt.ActivePresentation.Path

                ' Fallback when the name had no dot: "Deck" with EN on 5 March 2024 becomes
                ' "Deck_selection_20240305.pptx".
                If (AktuellerDateiname = "") Then
                    AktuellerDateiname = ppt.ActivePresentation.Name & MySelection & Date.Today.ToString("yyyyMMdd") & ".pptx"
                End If

                ' An empty path means the presentation has no folder yet, so the dialog starts at
                ' the root of drive C.
                If AktuellerPfad = "" Then
                    AktuellerPfad = "C:"
                End If

                ' Extension including its dot, e.g. "Deck.pptm" gives ".pptm". With no dot
                ' InStrRev returns 0, so Right asks for Len+1 characters and returns the whole
                ' name.
                PPTNAME = Right(ppt.ActivePresentation.Name, Len(ppt.ActivePresentation.Name) - InStrRev(ppt.ActivePresentation.Name, ".") + 1)
                bla = 1
                If PPTNAME = ".pptx" Then
                    bla = 1
                End If
                If PPTNAME = ".pptm" Then
                    bla = 2
                End If
                If PPTNAME = ".ppt" Then
                    bla = 3
                End If
                If PPTNAME = ".pdf" Then
                    bla = 4
                End If
                If PPTNAME = ".xps" Then
                    bla = 5
                End If
                If PPTNAME = ".potx" Then
                    bla = 6
                End If
                If PPTNAME = ".potm" Then
                    bla = 7
                End If
                If PPTNAME = ".pot" Then
                    bla = 8
                End If
                If PPTNAME = ".thmx" Then
                    bla = 9
                End If
                If PPTNAME = ".ppsx" Then
                    bla = 10
                End If

                If PPTNAME = ".ppsm" Then
                    bla = 11
                End If


                If PPTNAME = ".pps" Then
                    bla = 12
                End If


                If PPTNAME = ".ppam" Then
                    bla = 13
                End If

                If PPTNAME = ".ppa" Then
                    bla = 14
                End If
                If PPTNAME = ".xml" Then
                    bla = 15
                End If
                If PPTNAME = ".mhtml" Then
                    bla = 16
                End If

                If PPTNAME = ".htm" Then
                    bla = 17
                End If

                If PPTNAME = ".html" Then
                    bla = 17
                End If


                'Löschen von bereits existierenden Tags    
                For S = 1 To ppt.ActivePresentation.Slides.Count
                    ' Removes markers left over from an earlier run, so that afterwards only the
                    ' current selection carries the tag.
                    If ppt.ActivePresentation.Slides.Item(S).Tags("FC_SelStatus") = "FC_aktiv" Then
                        ppt.ActivePresentation.Slides.Item(S).Tags.Delete("FC_SelStatus")
                    End If
                Next S

                ' The tag is stored with each slide, so the temp copy saved below still shows
                ' which slides were selected.
                For k = 1 To ppt.ActiveWindow.Selection.SlideRange.Count
                    ppt.ActiveWindow.Selection.SlideRange.Item(k).Tags.Add("FC_SelStatus", "FC_aktiv")
                Next k

                ' Macro-enabled, template, add-in and legacy sources are renamed to .pptx. For
                ' example "Deck.pptm" on 5 March 2024 becomes "Deck_Auswahl_20240305.pptx".
                If PPTNAME = ".pptm" Then
                    AktuellerDateiname = Left(ppt.ActivePresentation.Name, InStrRev(ppt.ActivePresentation.Name, ".", , vbTextCompare) - 1) & "_Auswahl_" & Date.Today.ToString("yyyyMMdd") & ".pptx"
                End If

                If PPTNAME = ".potm" Then
                    AktuellerDateiname = Left(ppt.ActivePresentation.Name, InStrRev(ppt.ActivePresentation.Name, ".", , vbTextCompare) - 1) & "_Auswahl_" & Date.Today.ToString("yyyyMMdd") & ".pptx"
                End If


                If PPTNAME = ".ppsm" Then
                    AktuellerDateiname = Left(ppt.ActivePresentation.Name, InStrRev(ppt.ActivePresentation.Name, ".", , vbTextCompare) - 1) & "_Auswahl_" & Date.Today.ToString("yyyyMMdd") & ".pptx"
                End If


                If PPTNAME = ".pptm" Then
                    AktuellerDateiname = Left(ppt.ActivePresentation.Name, InStrRev(ppt.ActivePresentation.Name, ".", , vbTextCompare) - 1) & "_Auswahl_" & Date.Today.ToString("yyyyMMdd") & ".pptx"
                End If


                If PPTNAME = ".ppam" Then
                    AktuellerDateiname = Left(ppt.ActivePresentation.Name, InStrRev(ppt.ActivePresentation.Name, ".", , vbTextCompare) - 1) & "_Auswahl_" & Date.Today.ToString("yyyyMMdd") & ".pptx"
                End If

                If PPTNAME = ".ppa" Then
                    AktuellerDateiname = Left(ppt.ActivePresentation.Name, InStrRev(ppt.ActivePresentation.Name, ".", , vbTextCompare) - 1) & "_Auswahl_" & Date.Today.ToString("yyyyMMdd") & ".pptx"
                End If


                If PPTNAME = ".ppt" Then
                    AktuellerDateiname = Left(ppt.ActivePresentation.Name, InStrRev(ppt.ActivePresentation.Name, ".", , vbTextCompare) - 1) & "_Auswahl_" & Date.Today.ToString("yyyyMMdd") & ".pptx"
                End If

                ' The folder setting is joined to the file name without a separator, so TempOrdner
                ' must end with a backslash.
                ppt.ActivePresentation.SaveCopyAs(globalSettings.Default.TempOrdner & AktuellerDateiname, PowerPoint.PpSaveAsFileType.ppSaveAsDefault, Office.MsoTriState.msoTriStateMixed)

                ' Opening the copy with a window makes it the active presentation. Every
                ' ActivePresentation call from here until it is closed works on the copy, not on
                ' the source.
                ppt.Presentations.Open(FileName:=globalSettings.Default.TempOrdner & AktuellerDateiname, WithWindow:=Office.MsoTriState.msoTrue)

                ' Runs backwards because deleting slide S shifts all later slides down by one.
                ' Going from the end keeps the slides still to be checked at their indices.
                For S = ppt.ActivePresentation.Slides.Count To 1 Step -1
                    If ppt.ActivePresentation.Slides.Item(S).Tags("FC_SelStatus") <> "FC_aktiv" Then

                        ppt.ActivePresentation.Slides.Item(S).Delete()

                    Else
                        ' Kept slides lose the marker, so the exported file carries no selection
                        ' tag.
                        ppt.ActivePresentation.Slides.Item(S).Tags.Delete("FC_SelStatus")

                    End If
                Next S

                On Error Resume Next

                'Speicherort Auswahl & Endtastatur betätigen
                On Error GoTo 0
                With SaveDialog
                    Dim boolCancel As Boolean
                    ' FilterIndex is 1-based and follows this order: 1 is pptx, 2 is the 97-2003
                    ' format, 3 is PDF.
                    .Filter = "PPT Presentation|*.pptx|PPT Presentation '97-2003|*.ppt|PDF Presentation|*.pdf"
                    .InitialDirectory = AktuellerPfad
                    ' Proposes the generated name in the source presentation's folder.
                    .FileName = AktuellerPfad & "\" & AktuellerDateiname
                    If (localSettings.Default.Sprache = "DE") Then
                        .Title = "Bitte wählen Sie Speicherort- und Name."
                    End If
                    If (localSettings.Default.Sprache = "EN") Then
                        .Title = "Please choose place and filename for saving."
                    End If


                    boolCancel = False
                    'Ausgabe der Auswahlbox
                    If (.ShowDialog() = DialogResult.Cancel) Then
                        boolCancel = True
                    End If

                    'Speicherung durchführen, vorausgesetzt, ein Pfad wurde im Ausgabedialog ausgewählt:
                    If (Not .FileName = "" And Not boolCancel) Then

                        ' Save errors do not abort the handler. They are caught here and reported
                        ' from Err below, so the temp copy is still closed.
                        On Error Resume Next
                        ' The format comes only from the chosen filter; the extension the user
                        ' types is passed to SaveCopyAs unchanged.
                        If .FilterIndex = 1 Then

                            ppt.ActivePresentation.SaveCopyAs(.FileName, PowerPoint.PpSaveAsFileType.ppSaveAsDefault, Office.MsoTriState.msoTriStateMixed)
                        End If
                        If .FilterIndex = 2 Then
                            ppt.ActivePresentation.SaveCopyAs(.FileName, PowerPoint.PpSaveAsFileType.ppSaveAsPresentation, Office.MsoTriState.msoTriStateMixed)
                        End If
                        If .FilterIndex = 3 Then
                            ppt.ActivePresentation.SaveCopyAs(.FileName, PowerPoint.PpSaveAsFileType.ppSaveAsPDF, Office.MsoTriState.msoTriStateMixed)
                        End If
                        If Err.Number <> 0 Then
                            MsgBox(Err.Description, vbExclamation, TOOLBARNAME)
                        End If
                        On Error GoTo 0
                        ' Closing the trimmed copy hands ActivePresentation back to the previously
                        ' active window, which the tag cleanup below expects to be the source.
                        ppt.ActivePresentation.Close()

                    Else
                        'Speicherung abgebrochen
                        If (localSettings.Default.Sprache = "DE") Then
                            MsgBox("Die Auswahl wurde nicht gespeichert!", vbExclamation, TOOLBARNAME)
                        End If
                        If (localSettings.Default.Sprache = "EN") Then
                            MsgBox("Your selection has not been saved!", vbExclamation, TOOLBARNAME)
                        End If

                        ' The copy is also closed on cancel, so the cleanup and temp deletion run
                        ' on both paths.
                        ppt.ActivePresentation.Close()
                    End If
                End With

                'Sämtliche Tags wieder löschen
                For S = 1 To ppt.ActivePresentation.Slides.Count

                    ' Removes the markers added before the copy was made, so the source
                    ' presentation is left without them.
                    If ppt.ActivePresentation.Slides.Item(S).Tags("FC_SelStatus") = "FC_aktiv" Then

                        ppt.ActivePresentation.Slides.Item(S).Tags.Delete("FC_SelStatus")

                    End If
                Next S

                ' If the temp file cannot be deleted, control jumps to the end label without any
                ' message.
                On Error GoTo Fehler

                'Kopie Temp-Datei löschen
                File.Delete(globalSettings.Default.TempOrdner & AktuellerDateiname)

            End If

        End If
' Common exit target for the error jump above.
Fehler:
    End Sub

End Class
