' Ribbon button handlers that send the selected slides by mail, open a check window, build the
' agenda, plus a helper that adds a section. The mail handler works in a fixed order: it checks
' the licence and the slide selection, asks for a file name in the `sendeinstanz` dialog, and
' marks the selected slides with the tag `FC_SelStatus`. It then saves a copy to `TempOrdner`,
' reopens that copy, deletes every unmarked slide and saves again in the chosen format. Finally it
' attaches the result to a new Outlook mail and deletes the temporary files. The tag is the only
' link between the selection in the original and the slides kept in the copy.
Imports Microsoft.Office.Interop.PowerPoint
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports System.Windows.Forms.DialogResult
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.IO
Imports Office = Microsoft.Office.Core

Partial Public Class Ribbon
    Implements IRibbonExtensibility


#Region "EMAIL"


    ''' <summary>
    ''' Stops at the first failed precondition: the licence, an open presentation, then slides (not
    ''' shapes or text) selected in the active window.
    ''' </summary>
    Sub btn_FolienPerMail_Click(ByVal control As Office.IRibbonControl)
        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If


        Dim myOlApp As Outlook.Application = New Outlook.Application
        Dim myApp As PowerPoint.Application = New PowerPoint.Application

        If myApp.Presentations.Count = 0 Then

            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("No presentation found!", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            Exit Sub
        End If

        If myApp.ActiveWindow.Selection.Type <> PowerPoint.PpSelectionType.ppSelectionSlides Then

            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Keine Folien markiert! Bitte markieren Sie mind. eine Folie, die vesendet werden soll!", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("No sildes selected! Please select at least one slide in order to send it!", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            Exit Sub
        End If

        Dim myMailItem As Outlook.MailItem
        Dim oFolienname As String = ""
        Dim Omarkierungstext As String = "_Auswahl_"
        Dim Mailtext As String = ""

        On Error Resume Next
        ' Strips the extension, so "Quartal.pptx" gives "Quartal". Without a dot, InStrRev returns
        ' 0, Left gets -1 and raises an error. Resume Next suppresses it and leaves the name
        ' empty, so the next check falls back to the full name.
        oFolienname = Left(myApp.ActivePresentation.Name, InStrRev(myApp.ActivePresentation.Name, ".") - 1)

        If oFolienname = "" Then
            oFolienname = myApp.ActivePresentation.Name
        End If

        ' The suffix depends on the language setting. With a value other than DE or EN it stays
        ' "_Auswahl_". For example, "Quartal" in EN gives "Quartal_Selection" as the proposed file
        ' name and later the mail subject.
        If localSettings.Default.Sprache = "DE" Then
            Omarkierungstext = "_Auswahl"
        End If

        If localSettings.Default.Sprache = "EN" Then
            Omarkierungstext = "_Selection"
        End If


        On Error GoTo 0
        Mailtext = oFolienname + Omarkierungstext
        Mailtext = Mailtext
        If localSettings.Default.debugmeldungen = True Then
            MsgBox(Mailtext)
        End If



        ' The user may edit the proposed name. `Lbl_typ` on the same dialog supplies the extension
        ' that picks every save format below.
        sendeinstanz.TextBox1.Text = Mailtext
        sendeinstanz.ShowDialog()

        If sendeinstanz.DialogResult = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        Mailtext = sendeinstanz.TextBox1.Text
        ' Removes marks left from an earlier run, so only the current selection carries the tag
        ' when the copy is saved.
        For i = 1 To myApp.ActivePresentation.Slides.Count
            If myApp.ActivePresentation.Slides(i).Tags("FC_SelStatus") = "FC_aktiv" Then
                myApp.ActivePresentation.Slides(i).Tags.Delete("FC_SelStatus")
            End If
        Next


        ' Tags are saved with the presentation, so the marked slides can still be recognised in
        ' the reopened copy.
        For i = 1 To myApp.ActiveWindow.Selection.SlideRange.Count
            myApp.ActiveWindow.Selection.SlideRange.Item(i).Tags.Add("FC_SelStatus", "FC_aktiv")
        Next

        ' The path has no extension, so PowerPoint adds the one for the save format. For ".pdf"
        ' this first copy is saved in the default format, so a presentation file exists to trim.
        If sendeinstanz.Lbl_typ.Text = ".pptx" Then
            myApp.ActivePresentation.SaveCopyAs(globalSettings.Default.TempOrdner & Mailtext, PpSaveAsFileType.ppSaveAsOpenXMLPresentation, MsoTriState.msoTriStateMixed)
        End If

        If sendeinstanz.Lbl_typ.Text = ".pdf" Then
            myApp.ActivePresentation.SaveCopyAs(globalSettings.Default.TempOrdner & Mailtext, PpSaveAsFileType.ppSaveAsDefault, MsoTriState.msoTriStateMixed)
        End If

        If sendeinstanz.Lbl_typ.Text = ".ppt" Then
            myApp.ActivePresentation.SaveCopyAs(globalSettings.Default.TempOrdner & Mailtext, PpSaveAsFileType.ppSaveAsPresentation, MsoTriState.msoTriStateMixed)
        End If


        If localSettings.Default.debugmeldungen = True Then
            MsgBox("Saveordner: " & globalSettings.Default.TempOrdner)
        End If
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("Filetype: " & sendeinstanz.Lbl_typ.Text)
        End If

        ' Finds the copy by trying each presentation extension in turn. The first file found is
        ' opened with a window, so it becomes the active presentation for the steps after
        ' `weiter`.
        If System.IO.File.Exists(globalSettings.Default.TempOrdner & Mailtext & ".pptx") = True Then
            If localSettings.Default.debugmeldungen = True Then
                MsgBox("pptx-gefunden")
            End If
            myApp.Presentations.Open(globalSettings.Default.TempOrdner & Mailtext & ".pptx", WithWindow:=Microsoft.Office.Core.MsoTriState.msoTrue)
            GoTo weiter
        End If
        If System.IO.File.Exists(globalSettings.Default.TempOrdner & Mailtext & ".ppt") = True Then
            If localSettings.Default.debugmeldungen = True Then
                MsgBox("ppt-gefunden")
            End If
            myApp.Presentations.Open(globalSettings.Default.TempOrdner & Mailtext & ".ppt", WithWindow:=Microsoft.Office.Core.MsoTriState.msoTrue)
            GoTo weiter
        End If

        If System.IO.File.Exists(globalSettings.Default.TempOrdner & Mailtext & ".pptm") = True Then
            If localSettings.Default.debugmeldungen = True Then
                MsgBox("pptm-gefunden")
            End If
            myApp.Presentations.Open(globalSettings.Default.TempOrdner & Mailtext & ".pptm", WithWindow:=Microsoft.Office.Core.MsoTriState.msoTrue)
            GoTo weiter
        End If


        ' Reached only when no copy with a `.pptx`, `.ppt` or `.pptm` extension exists, so nothing
        ' is mailed.
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("Keine Datei gefunden")
        End If

        If localSettings.Default.Sprache = "DE" Then
            MsgBox("Dieser Vorgang ist für diesen Dateityp nicht möglich")
        End If
        If localSettings.Default.Sprache = "EN" Then
            MsgBox("Not possible for this filetype")
        End If
        Exit Sub


weiter:


        ' Counts down because deleting a slide shifts the indices of the slides after it. Kept
        ' slides lose their tag, so the mailed file carries no marker.
        For i = myApp.ActivePresentation.Slides.Count To 1 Step -1
            If myApp.ActivePresentation.Slides(i).Tags("FC_SelStatus") <> "FC_aktiv" Then
                myApp.ActivePresentation.Slides(i).Delete()
            Else
                myApp.ActivePresentation.Slides(i).Tags.Delete("FC_SelStatus")
            End If
        Next
On Error Resume Next

On Error GoTo 0

        ' Writes the trimmed copy in the chosen format under the same base name. For ".pdf" this
        ' exports a PDF next to the presentation copy.
        If sendeinstanz.Lbl_typ.Text = ".pptx" Then
            myApp.ActivePresentation.SaveCopyAs(globalSettings.Default.TempOrdner & Mailtext, PpSaveAsFileType.ppSaveAsOpenXMLPresentation, MsoTriState.msoTriStateMixed)

        End If

        If sendeinstanz.Lbl_typ.Text = ".pdf" Then
            myApp.ActivePresentation.SaveCopyAs(globalSettings.Default.TempOrdner & Mailtext, PpSaveAsFileType.ppSaveAsPDF, MsoTriState.msoTriStateMixed)
        End If

        If sendeinstanz.Lbl_typ.Text = ".ppt" Then
            myApp.ActivePresentation.SaveCopyAs(globalSettings.Default.TempOrdner & Mailtext, PpSaveAsFileType.ppSaveAsPresentation, MsoTriState.msoTriStateMixed)

        End If
        ' Saves and closes the reopened copy. Later `ActivePresentation` calls refer to whichever
        ' presentation is active after it closes.
        myApp.ActivePresentation.Save()
        myApp.ActivePresentation.Close()


        myMailItem = myOlApp.CreateItem(Outlook.OlItemType.olMailItem)
        With myMailItem
            .To = ""
            .CC = ""
            .BCC = ""
            .Subject = Mailtext
            ' The attachment path is base name plus `Lbl_typ`, which matches the file written just
            ' above. The mail is only displayed, not sent, so the user fills in the recipients.
            .Attachments.Add(globalSettings.Default.TempOrdner & Mailtext & sendeinstanz.Lbl_typ.Text)
            .Body = ""
            .Display()

        End With

        ' Clears the selection tag from the presentation that is active again, so no marker stays
        ' in it.
        For i = 1 To myApp.ActivePresentation.Slides.Count
            If myApp.ActivePresentation.Slides(i).Tags("FC_SelStatus") = "FC_aktiv" Then
                myApp.ActivePresentation.Slides(i).Tags.Delete("FC_SelStatus")
            End If
        Next


        ' Deletes the attachment file, then every other extension this handler may have produced,
        ' including the intermediate presentation copy.
        System.IO.File.Delete(globalSettings.Default.TempOrdner & Mailtext & sendeinstanz.Lbl_typ.Text)
        If System.IO.File.Exists(globalSettings.Default.TempOrdner & Mailtext & ".pptx") = True Then
            System.IO.File.Delete(globalSettings.Default.TempOrdner & Mailtext & ".pptx")

        End If
        If System.IO.File.Exists(globalSettings.Default.TempOrdner & Mailtext & ".ppt") = True Then
            System.IO.File.Delete(globalSettings.Default.TempOrdner & Mailtext & ".ppt")

        End If

        If System.IO.File.Exists(globalSettings.Default.TempOrdner & Mailtext & ".pdf") = True Then
            System.IO.File.Delete(globalSettings.Default.TempOrdner & Mailtext & ".pdf")

        End If
        If System.IO.File.Exists(globalSettings.Default.TempOrdner & Mailtext & ".pptm") = True Then
            System.IO.File.Delete(globalSettings.Default.TempOrdner & Mailtext & ".pptm")

        End If
        Exit Sub


    End Sub

#End Region

    ''' <summary>
    ''' Opens the check window only when `test_GeschAns_aktiv` is false, a presentation is open and
    ''' the active window is in normal view with a slide reachable.
    ''' </summary>
    Sub btn_cdcheck_click(ByVal control As Office.IRibbonControl)
        If localSettings.Default.debugmeldungen = True Then
            MsgBox("btn_cdcheck_click geladen")
        End If
        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If

        If localSettings.Default.test_GeschAns_aktiv = True Then
            Exit Sub
        Else

            If ppt.Presentations.Count = 0 Then

                If localSettings.Default.Sprache = "DE" Then
                    MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
                If localSettings.Default.Sprache = "EN" Then
                    MsgBox("No presentation found!", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
                Exit Sub
            End If

            If ppt.ActiveWindow.ViewType <> PowerPoint.PpViewType.ppViewNormal Then
                GoTo error1
            End If

            ' Reading the active slide's shapes runs under Resume Next, so a failing access does
            ' not leave the handler. An error result sends it to the `error1` message.
            On Error Resume Next
            If IsError(ActiveSlide().Shapes.Count) = True Then
                GoTo error1
            End If
            On Error GoTo 0

            ' Whatever `setting_chosen` holds, control reaches `weiter1`, because the CD and
            ' Present branches are empty.
            If localSettings.Default.setting_chosen = "CD" Then

            End If

            If localSettings.Default.setting_chosen = "Custom" Then
                GoTo weiter1
            End If
            If localSettings.Default.setting_chosen = "Present" Then
            End If
weiter1:

            Globals.ThisAddIn.CDCheckFenster()
            Exit Sub

' Shared message for a non-normal view or no readable active slide.
error1:
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
        End If
    End Sub

    Sub btn_agenda_click(ByVal control As Office.IRibbonControl)
        build_or_refresh_agenda()
    End Sub


    ''' <summary>
    ''' Starts a new section named `AbschnittName` at the slide at position `Foliennummer`. That
    ''' slide and the slides after it, up to the next section, belong to the new section.
    ''' </summary>
    Private Sub insertSections(ByVal Foliennummer As Integer, ByVal AbschnittName As String)
        ppt.ActivePresentation.SectionProperties.AddBeforeSlide(ppt.ActivePresentation.Slides(Foliennummer).SlideIndex, AbschnittName)
    End Sub

End Class
