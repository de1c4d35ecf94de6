' Handles Ribbon clicks for PowerPoint. They set the proofing language on every slide's text and
' table cells, open configured links or search pages for the selected text, and toggle a file-name
' stamp on each design's slide master. Slide-number updates are passed on to
' Seitenzahlen_aktualisieren. Each public click handler that checks licence_ok calls ablaufinfo
' and does nothing else when it returns False. localSettings.Default.Sprache picks German ("DE")
' or English ("EN") messages; any other value shows no message. setting_chosen picks between
' globalSettings ("CD" or "Present") and customSettings ("Custom").
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports Office = Microsoft.Office.Core
Imports System.Security.Cryptography
Imports System.Xml.Serialization
Imports Microsoft.Win32


Partial Public Class Ribbon
    Implements Office.IRibbonExtensibility


#Region "Warteinstanz starten"
    ''' <summary>
    ''' When the language run completes, every slide in the active presentation has been selected
    ''' once. Text shapes and the selected cells of each table get the language mapped from the
    ''' button id. The user is then asked whether the presentation's default language should change
    ''' too. The slide that was active before the run is selected again at the end.
    ''' </summary>
    Public Sub btn_sprache_Click(ByVal control As Office.IRibbonControl)
        If licence_ok() = False Then
            ablaufinfo()
        Else


            Dim ppt As PowerPoint.Application
            ppt = New PowerPoint.Application()
            ppt.DisplayAlerts = PowerPoint.PpAlertLevel.ppAlertsNone

            ' With no presentation open, the handler stops here, before ActiveWindow is touched.
            If ppt.Presentations.Count = 0 Then
                If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                If localSettings.Default.Sprache = "EN" Then MsgBox("Please open a presentation.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                Exit Sub
            End If
            ' Slide sorter, notes and other non-normal views go straight to the "select a slide in
            ' standard view" message at label 1.
            If ppt.ActiveWindow.ViewType <> PowerPoint.PpViewType.ppViewNormal Then
                GoTo 1
            End If


            ' Reading ActiveSlide fails when no slide is selected, so the error is routed to label
            ' 1. On Error GoTo 0 then turns that routing off again for the rest of the run.
            On Error GoTo 1
            'Prüfe ob eine Folie ausgewählt ist
            Dim testzahl As Integer
            testzahl = ActiveSlide.Shapes.Count
            On Error GoTo 0


            Dim shape As PowerPoint.Shape
            Dim obj As Object
            ' Any control id other than the three below keeps the starting value "Deutsch", so the
            ' German language is the fallback.
            Dim sprache As String = "Deutsch"

            If control.Id = "btn_deutsch" Then
                sprache = "Deutsch"
            End If
            If control.Id = "btn_englisch" Then
                sprache = "Englisch"
            End If
            If control.Id = "btn_englisch_UK" Then
                sprache = "Englisch(UK)"
            End If
            If ppt.Presentations.Count = 0 Then
                If localSettings.Default.Sprache = "DE" Then MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation, TOOLBARNAME)
                If localSettings.Default.Sprache = "EN" Then MsgBox("No presentation found!", MsgBoxStyle.Exclamation, TOOLBARNAME)
                Exit Sub
            End If
            ' Saved because the loop selects every slide in turn; it is used to return to the
            ' user's slide afterwards.
            Dim slideindex As Integer = ActiveSlide.SlideIndex

            ' nummer1, nummer2 and nummer3 are written before each warteinstanz.ShowDialog so that
            ' code reading them sees the current slide. For example, with 10 slides, while slide 3
            ' is processed nummer1 is 3 (set as 2 + 1 after slide 2), nummer2 is 10 and nummer3 is
            ' slide 3's shape count.
            localSettings.Default.nummer1 = 1
            localSettings.Default.nummer2 = ppt.ActivePresentation.Slides.Count
            Dim i As Integer
            For i = 1 To ppt.ActivePresentation.Slides.Count
                ' ActiveSlide is read inside the loop, so the slide must be selected first for
                ' ActiveSlide to refer to slide i.
                ppt.ActivePresentation.Slides(i).Select()
                localSettings.Default.nummer3 = ActiveSlide.Shapes.Count
                warteinstanz.ShowDialog()
                For Each shape In ActiveSlide.Shapes
                    ' Shapes without a text frame raise an error on TextFrame; Resume Next ignores
                    ' it so the loop continues with the next shape.
                    On Error Resume Next
                    If sprache = "Deutsch" Then shape.TextFrame.TextRange.LanguageID = Office.MsoLanguageID.msoLanguageIDGerman
                    If sprache = "Englisch" Then shape.TextFrame.TextRange.LanguageID = Office.MsoLanguageID.msoLanguageIDEnglishUS
                    If sprache = "Englisch(UK)" Then shape.TextFrame.TextRange.LanguageID = Office.MsoLanguageID.msoLanguageIDEnglishUK

                    ' The shape is selected because the table code below reaches the table only
                    ' through ppt.ActiveWindow.Selection.
                    shape.Select(MsoTriState.msoTrue)


                    'Tabelle
                    On Error Resume Next

                    ' For a shape that is not a table, the Table access raises an error, which
                    ' Resume Next ignores.
                    Dim numCols As Integer = ppt.ActiveWindow.Selection.ShapeRange.Table.Columns.Count
                    Dim numRows As Integer = ppt.ActiveWindow.Selection.ShapeRange.Table.Rows.Count
                    Dim colNumber As Integer
                    Dim rowNumber As Integer

                    For colNumber = 1 To numCols
                        For rowNumber = 1 To numRows
                            ' Cell takes row then column. obj is late-bound, so Selected and Shape
                            ' are resolved at run time.
                            obj = ppt.ActiveWindow.Selection.ShapeRange.Table.Cell(rowNumber, colNumber)
                            ' Only cells whose Selected property is true get the new language;
                            ' other cells keep theirs.
                            If obj.Selected Then

                                If sprache = "Deutsch" Then
                                    obj.Shape.TextFrame.TextRange.LanguageID = Office.MsoLanguageID.msoLanguageIDGerman
                                End If
                                If sprache = "Englisch" Then
                                    obj.Shape.TextFrame.TextRange.LanguageID = Office.MsoLanguageID.msoLanguageIDEnglishUS
                                End If
                                If sprache = "Englisch(UK)" Then
                                    obj.Shape.TextFrame.TextRange.LanguageID = Office.MsoLanguageID.msoLanguageIDEnglishUK
                                End If
                            End If
                        Next
                    Next

                Next

                localSettings.Default.nummer1 = (i + 1)
            Next
            ' Selects the slide saved before the loop, so the user ends on the slide they started
            ' from.
            ppt.ActivePresentation.Slides(slideindex).Select()

            ' The starting value 7 equals MsgBoxResult.No. If Sprache is neither "DE" nor "EN", no
            ' question is shown and the default language stays unchanged.
            Dim answer As Integer = 7
            If localSettings.Default.Sprache = "DE" Then
                answer = MsgBox(ppt.ActivePresentation.Slides.Count & " Folien wurden umgestellt auf " & sprache & "." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Wollen Sie auch die Standard-Rechtschreibsprache auf " & sprache & " ändern?" & Chr(13) & Chr(10) & "Dies stellt auch alle neuen Objekte und Präsentationen um.", MsgBoxStyle.YesNo, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                answer = MsgBox(ppt.ActivePresentation.Slides.Count & " slides changed." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Do you want to change the standard spelling language as well?" & Chr(13) & Chr(10) & "This will affect all new objects and presentations.", MsgBoxStyle.YesNo, TOOLBARNAME)
            End If
            ' 6 is MsgBoxResult.Yes. Only then is DefaultLanguageID set, using the same mapping as
            ' the per-shape loop.
            If answer = 6 Then

                If sprache = "Deutsch" Then ppt.ActivePresentation.DefaultLanguageID = Office.MsoLanguageID.msoLanguageIDGerman
                If sprache = "Englisch" Then ppt.ActivePresentation.DefaultLanguageID = Office.MsoLanguageID.msoLanguageIDEnglishUS
                If sprache = "Englisch(UK)" Then ppt.ActivePresentation.DefaultLanguageID = Office.MsoLanguageID.msoLanguageIDEnglishUK

                Exit Sub
            End If
            If answer = 7 Then
                Exit Sub
            End If

            Exit Sub

1:

            ' Reached from the view check, from the slide check, or from an error raised while the
            ' On Error GoTo 1 at the top was active.
            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, TOOLBARNAME)

        End If
    End Sub

#End Region


    ''' <summary>
    ''' Sets the dialog label to "folie von total", for example "3 von 10". It shows that text in a
    ''' message box and then opens the Wartescreen modally. The ByRef arguments are only read, and
    ''' 35 is always returned.
    ''' </summary>
    Public Function warten(ByRef folie As Integer, ByRef total As Integer)


        Dim info As New Wartescreen()

        info.lbl_Staus.Text = folie & " von " & total

        MsgBox(info.lbl_Staus.Text)

        info.ShowDialog()

        Return 35

    End Function

    ''' <summary>
    ''' Opens the shared warteinstanz form modally.
    ''' </summary>
    Public Sub dd()
        warteinstanz.ShowDialog()
    End Sub

#Region "Linkinsert"
    ''' <summary>
    ''' Only the action whose id matches control.Id runs: company link, search with the selected
    ''' text, fixed site, or personal link. Any error from Process.Start, including an empty or
    ''' invalid target, jumps to fehler and shows "URL not found". Unlike the other handlers, this
    ''' one uses the class's ppt member instead of creating an Application locally.
    ''' </summary>
    Public Sub btn_Link_Click(ByVal control As Office.IRibbonControl)
        If licence_ok() = False Then
            ablaufinfo()
        Else

            On Error GoTo fehler

            'Links einfügen
            If localSettings.Default.setting_chosen = "CD" Then
                ' "CD" and "Present" both read the company links from globalSettings; a
                ' setting_chosen value outside the three listed opens no company link.
                If control.Id = "btn_link_company1" Then System.Diagnostics.Process.Start(globalSettings.Default.link_company1)
                If control.Id = "btn_link_company2" Then System.Diagnostics.Process.Start(globalSettings.Default.link_company2)
                If control.Id = "btn_link_company3" Then System.Diagnostics.Process.Start(globalSettings.Default.link_company3)
            ElseIf localSettings.Default.setting_chosen = "Custom" Then
                If control.Id = "btn_link_company1" Then System.Diagnostics.Process.Start(customSettings.Default.link_company1)
                If control.Id = "btn_link_company2" Then System.Diagnostics.Process.Start(customSettings.Default.link_company2)
                If control.Id = "btn_link_company3" Then System.Diagnostics.Process.Start(customSettings.Default.link_company3)
            ElseIf localSettings.Default.setting_chosen = "Present" Then
                If control.Id = "btn_link_company1" Then System.Diagnostics.Process.Start(globalSettings.Default.link_company1)
                If control.Id = "btn_link_company2" Then System.Diagnostics.Process.Start(globalSettings.Default.link_company2)
                If control.Id = "btn_link_company3" Then System.Diagnostics.Process.Start(globalSettings.Default.link_company3)
            End If

            Dim value_searchengine As String = ""
            ' Each of the three selection probes may fail, depending on what is selected, and
            ' Resume Next ignores the failure. If more than one probe succeeds, the last one
            ' decides value_searchengine. If none succeeds, the search is run with an empty query.
            On Error Resume Next
            If ppt.ActiveWindow.Selection.Type = PowerPoint.PpSelectionType.ppSelectionText Then
                value_searchengine = ppt.ActiveWindow.Selection.TextRange.Lines(1, -1).Text
            End If
            If ppt.ActiveWindow.Selection.ShapeRange.HasTextFrame = MsoTriState.msoTrue Then
                If ppt.ActiveWindow.Selection.TextRange.Lines(-1, -1).Count >= 1 Then
                    value_searchengine = ppt.ActiveWindow.Selection.TextRange.Lines(1, -1).Text
                End If
            End If
            If ppt.ActiveWindow.Selection.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
                If ppt.ActiveWindow.Selection.TextRange.Lines(-1, -1).Count >= 1 Then
                    value_searchengine = ppt.ActiveWindow.Selection.TextRange.Lines(1, -1).Text
                End If
            End If
            ' Error routing goes back to fehler so that a failing Process.Start below shows the
            ' message.
            On Error GoTo fehler
            ' The selected text is URL-encoded and appended to the address.
            If control.Id = "btn_Google" Then System.Diagnostics.Process.Start("http://www.google.de/#output=search&q=" & Uri.EscapeDataString(value_searchengine))
            If control.Id = "btn_Wikipedia" Then System.Diagnostics.Process.Start("http://de.wikipedia.org/wiki/" & Uri.EscapeDataString(value_searchengine))
            If control.Id = "btn_leo" Then System.Diagnostics.Process.Start("http://dict.leo.org/ende/index_de.html#/search=" & Uri.EscapeDataString(value_searchengine))
            If control.Id = "btn_Xing" Then System.Diagnostics.Process.Start("http://xing.de")
            If control.Id = "btn_Linkedin" Then System.Diagnostics.Process.Start("http://www.linkedin.de")
            If control.Id = "btn_Facebook" Then System.Diagnostics.Process.Start("http://www.facebook.de")


            ' Personal links come from localSettings regardless of setting_chosen.
            If control.Id = "btn_link_indiv1" Then
                System.Diagnostics.Process.Start(localSettings.Default.link_flex_indiv1)
            End If
            If control.Id = "btn_link_indiv2" Then
                System.Diagnostics.Process.Start(localSettings.Default.link_flex_indiv2)
            End If
            If control.Id = "btn_link_indiv3" Then
                System.Diagnostics.Process.Start(localSettings.Default.link_flex_indiv3)
            End If

            Exit Sub
fehler:
            If localSettings.Default.Sprache = "DE" Then MsgBox("URL nicht gefunden.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("URL not found.", MsgBoxStyle.Exclamation, TOOLBARNAME)

        End If
    End Sub

#End Region

#Region "Dateiname anzeigen"


    ''' <summary>
    ''' The file-name stamp works as a toggle on every design. If any master already has a shape
    ''' named "filenamestamp", every such shape is deleted and nothing is added. Otherwise a rotated
    ''' grey 6-pt textbox with the presentation name is added to each design's slide master. The
    ''' window then returns to normal view.
    ''' </summary>
    Public Sub btn_dateiname_anzeigen_click(ByVal control As Office.IRibbonControl)
        Dim breite As Integer
        Dim hoehe As Integer
        If licence_ok() = False Then
            ablaufinfo()
        Else


            Dim ppt As PowerPoint.Application
            ppt = New PowerPoint.Application()

            ' The globalSettings font is the default; it is overwritten below according to
            ' setting_chosen.
            Dim font_standard As String = globalSettings.Default.font_standard.Name
            If ppt.Presentations.Count = 0 Then
                If localSettings.Default.Sprache = "DE" Then MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation, TOOLBARNAME)
                If localSettings.Default.Sprache = "EN" Then MsgBox("No presentation found!", MsgBoxStyle.Exclamation, TOOLBARNAME)
                Exit Sub
            ElseIf ppt.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewNotesPage Then ' Seite
                GoTo 1
            ElseIf ppt.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewSlideSorter Then ' Sorter
                GoTo 1
            Else
                If localSettings.Default.setting_chosen = "CD" Then
                    font_standard = globalSettings.Default.font_standard.Name
                    ' breite is used as the vertical value and hoehe as the horizontal one. Double
                    ' results are rounded into Integer. Example: master height 540 and
                    ' Dateiname_Pos_y 20 give breite 520, so the box top is 520 − 235 = 285.
                    ' Dateiname_Pos_x 240 gives 240 − 221.25 = 18.75, which is stored as 19. If
                    ' setting_chosen matches none of the three values, both stay 0 and the top
                    ' becomes −235.
                    breite = (ppt.ActivePresentation.SlideMaster.Height) - globalSettings.Default.Dateiname_Pos_y
                    hoehe = globalSettings.Default.Dateiname_Pos_x - 221.25
                ElseIf localSettings.Default.setting_chosen = "Custom" Then
                    font_standard = customSettings.Default.font_standard.Name
                    breite = (ppt.ActivePresentation.SlideMaster.Height) - customSettings.Default.Dateiname_Pos_y
                    hoehe = customSettings.Default.Dateiname_Pos_x - 221.25
                ElseIf localSettings.Default.setting_chosen = "Present" Then
                    font_standard = globalSettings.Default.font_standard.Name
                    breite = (ppt.ActivePresentation.SlideMaster.Height) - globalSettings.Default.Dateiname_Pos_y
                    hoehe = globalSettings.Default.Dateiname_Pos_x - 221.25
                End If
                ' zähler is set to 1 if any design has a stamp and is never reset, so any
                ' existing stamp makes this click a pure removal for every design.
                ' Only when no design has a stamp is a new one added to each master.
                Dim zähler As Integer = 0
                Dim b As Integer
                For b = 1 To ppt.ActivePresentation.Designs.Count
                    On Error Resume Next
                    ppt.ActivePresentation.Designs(b).SlideMaster.Shapes("filenamestamp").Delete()
                    ' Err.Number is 0 only when the Delete succeeded, which means a stamp existed
                    ' on that design's master.
                    If Err.Number = 0 Then zähler = 1
                    On Error GoTo 0
                Next
                For b = 1 To ppt.ActivePresentation.Designs.Count
                    ' Errors while adding the textbox go to the message at label 1 and then fall
                    ' through to label 2.
                    On Error GoTo 1
                    If (zähler <> 1) Then

                        Dim shape As PowerPoint.Shape
                        shape = ppt.ActivePresentation.Designs(b).SlideMaster.Shapes.AddTextbox(Office.MsoTextOrientation.msoTextOrientationHorizontal, hoehe, breite - 235, 450, 40)
                        shape.Name = "filenamestamp"
                        shape.TextFrame.TextRange.Font.Size = 6
                        shape.TextFrame.TextRange.Font.Name = font_standard
                        shape.TextFrame.TextRange.Font.Color.RGB = RGB(155, 155, 155)
                        ' AutoSize is turned off before Width is set again and the box is rotated
                        ' by 270, so the box keeps the 450-point width.
                        shape.TextFrame.AutoSize = PowerPoint.PpAutoSize.ppAutoSizeNone
                        shape.Width = 450
                        shape.Rotation = 270
                        shape.TextFrame.TextRange.Text = ppt.ActivePresentation.Name

                        shape.TextFrame.TextRange.ParagraphFormat.Alignment = PowerPoint.PpParagraphAlignment.ppAlignLeft

                        shape.TextFrame.MarginLeft = 0
                        shape.TextFrame.MarginRight = 0
                        shape.TextFrame.MarginTop = 0
                        shape.TextFrame.MarginBottom = 0


                        shape.TextFrame.TextRange.ParagraphFormat.LineRuleWithin = Office.MsoTriState.msoTrue
                        shape.TextFrame.TextRange.ParagraphFormat.SpaceWithin = 1
                        shape = Nothing

                    End If
                Next
                ' Skips the error message after a successful add or removal.
                GoTo 2
            End If
1:
            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, TOOLBARNAME)

2:
            ' Runs after both success and error paths. When the version string is "12.0", the view
            ' is also switched to slide sorter and back.
            ppt.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewNormal
            If ppt.Version = "12.0" Then
                ppt.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewSlideSorter
                ppt.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewNormal
            End If

        End If
    End Sub

#End Region


    ''' <summary>
    ''' Acts only when localSettings.test_GeschAns_aktiv is False and the presentation tag
    ''' FC_totalnumber is "an". The tag is deleted and added again with the value "update" before
    ''' Seitenzahlen_aktualisieren is called, so that the value is already "update" while the call
    ''' runs.
    ''' </summary>
    Public Sub hdl_folie_eingefügt()
        If localSettings.Default.test_GeschAns_aktiv = False Then
            If ppt.ActivePresentation.Tags.Item("FC_totalnumber") = "an" Then
                ppt.ActivePresentation.Tags.Delete("FC_totalnumber")
                ppt.ActivePresentation.Tags.Add("FC_totalnumber", "update")
                Seitenzahlen_aktualisieren()
            End If
        End If
    End Sub



#Region "Foliennummer hinzufügen"

    ''' <summary>
    ''' Passes straight on to Seitenzahlen_aktualisieren; the control argument is not used.
    ''' </summary>
    Public Sub btn_Seitenzahlen_anzeigen(ByVal control As Office.IRibbonControl)
        Seitenzahlen_aktualisieren()

    End Sub


#End Region


End Class
