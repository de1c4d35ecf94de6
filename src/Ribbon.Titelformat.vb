' Ribbon handlers for two title-related slide actions in PowerPoint, both gated by the same
' licence check. titelformat rebuilds the active slide's title from its layout placeholder,
' keeping the text, language and data-field tag. Sub_Titelformat adds a formatted subtitle text
' box below the title, using font, position and margin grid values from the settings profile that
' localSettings selects. Both show messages only in German or English, depending on
' localSettings.Default.Sprache. Both require an open presentation and a slide in normal editing
' view.
Imports BrasaVio.clsTextSettings
Imports BrasaVio.clsFontSettings
Imports BrasaVio.clsImageSettings
Imports BrasaVio.clsTableSettings
Imports BrasaVio.clsShapeSettings
Imports BrasaVio.clsChartSettings
Imports BrasaVio.clsDataField
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports Office = Microsoft.Office.Core
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Imports BrasaVio.localSettings
Imports BrasaVio.globalSettings
Imports BrasaVio.customSettings


Partial Public Class Ribbon

    ''' <summary>
    ''' Resets a slide's title to the master layout's formatting by deleting the title shape and
    ''' recreating it from the placeholder, then restoring the saved content.
    ''' </summary>
    Public Sub titelformat()
        ' When the licence check fails, ablaufinfo is shown and nothing on the slide is touched.
        If licence_ok() = False Then
            Call ablaufinfo()
            Return
        End If

        Dim oApp As PowerPoint.Application
        oApp = New PowerPoint.Application

        Dim TitelText As String
        Dim TitelSprache As String
        Dim DatenFeldName As String = ""
        ' Every later step works on ActiveWindow, so an empty Presentations collection must stop
        ' the method here.
        If oApp.Presentations.Count = 0 Then
            ' Messages appear only for the language codes "DE" and "EN"; any other Sprache value
            ' exits silently.
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please open a presentation.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            Exit Sub
        End If

        ' Notes page and slide sorter views have no single editable slide selection, so both jump
        ' to the "standard view" message.
        If oApp.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewNotesPage Then
            GoTo std_ansicht
        ElseIf oApp.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewSlideSorter Then
            GoTo std_ansicht
        Else
            ' Error trapping is switched off only around this probe of the active slide, so an
            ' unreachable slide does not raise an exception at this point.
            On Error Resume Next
            If IsError(ActiveSlide.Shapes.Count) Then GoTo std_ansicht
            On Error GoTo 0
            ' A blank layout has no title placeholder to rebuild from. The slide is switched to
            ' Title Only and the method exits, so the user can check the new title and run the
            ' command again.
            If oApp.ActiveWindow.Selection.SlideRange.Layout = PowerPoint.PpSlideLayout.ppLayoutBlank Then
                oApp.ActiveWindow.Selection.SlideRange.Layout = PowerPoint.PpSlideLayout.ppLayoutTitleOnly
                If localSettings.Default.Sprache = "DE" Then
                    MsgBox("Folie hat kein Titelformat. Format wird angepasst. Bitte Titel überprüfen!", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
                If localSettings.Default.Sprache = "EN" Then
                    MsgBox("Slide has no title! Format will be adapted. Please check title.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If

                Exit Sub
            End If

            ' HasTitle is an MsoTriState: msoTrue is -1 and msoFalse is 0. CInt(-1) is nonzero and
            ' counts as True.
            If CInt(oApp.ActiveWindow.Selection.SlideRange.Shapes.HasTitle) Then
                ' The data-field tag is read before the title is deleted, because tags belong to
                ' the shape and would be lost with it.
                If Not oApp.ActiveWindow.Selection.SlideRange.Shapes.Title.Tags("FC_Datafield_Name") = "" Then
                    DatenFeldName = oApp.ActiveWindow.Selection.SlideRange.Shapes.Title.Tags("FC_Datafield_Name")
                End If
                TitelText = oApp.ActiveWindow.Selection.SlideRange.Shapes.Title.TextFrame.TextRange.Text
                ' The title is selected so that the Delete through Selection.ShapeRange below
                ' removes exactly this shape. Its language is read first, while it still exists.
                oApp.ActiveWindow.Selection.SlideRange.Shapes.Title.Select(Office.MsoTriState.msoTrue)
                TitelSprache = oApp.ActiveWindow.Selection.SlideRange.Shapes.Title.TextFrame.TextRange.LanguageID
                oApp.ActiveWindow.Selection.ShapeRange.Delete()
                On Error Resume Next
                ' AddTitle recreates the title from the layout placeholder, so the new shape takes
                ' the master's position and font. Errors are suppressed for this call only.
                oApp.ActiveWindow.Selection.SlideRange.Shapes.AddTitle()
                On Error GoTo 0
                oApp.ActiveWindow.Selection.SlideRange.Shapes.Title.TextFrame.TextRange.Text = TitelText
                ' A title that mixes languages reports msoLanguageIDMixed, which is not a single
                ' language that can be assigned back, so the language is restored only when it is
                ' uniform.
                If TitelSprache <> Office.MsoLanguageID.msoLanguageIDMixed Then
                    oApp.ActiveWindow.Selection.SlideRange.Shapes.Title.TextFrame.TextRange.LanguageID = TitelSprache
                End If

                ' The tag is re-added only when the old title carried a non-empty value, so
                ' untagged titles stay untagged.
                If Not DatenFeldName = "" Then
                    oApp.ActiveWindow.Selection.SlideRange.Shapes.Title.Tags.Add("FC_Datafield_Name", DatenFeldName)
                End If
            Else
                ' With no title on the slide, AddTitle fails when the layout has no title
                ' placeholder; that failure is routed to the titelError message.
                On Error GoTo titelError
                oApp.ActiveWindow.Selection.SlideRange.Shapes.AddTitle()
                On Error GoTo 0
            End If
            Exit Sub
        End If
std_ansicht:
        If localSettings.Default.Sprache = "DE" Then
            MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, TOOLBARNAME)
        End If
        If localSettings.Default.Sprache = "EN" Then
            MsgBox("Please select a slide in standard view.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, TOOLBARNAME)
        End If
        Exit Sub
titelError:
        If localSettings.Default.Sprache = "DE" Then
            MsgBox("Master hat keinen Titel.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, TOOLBARNAME)
        End If
        If localSettings.Default.Sprache = "EN" Then
            MsgBox("Master ha no title.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, TOOLBARNAME)
        End If

    End Sub

    ' Unterschrift einfügen
    Public Sub btn_Sub_Titelformat_Click(control As Office.IRibbonControl)
        ' Ribbon callback; all the logic is in Sub_Titelformat so it can also be called without a
        ' ribbon control.
        Call Sub_Titelformat()
    End Sub
    ''' <summary>
    ''' Inserts a subtitle label with the placeholder text "Subtitel", placed and styled from the
    ''' active settings profile.
    ''' </summary>
    Public Sub Sub_Titelformat()
        If licence_ok() = False Then
            Call ablaufinfo()
            Return
        End If
        Dim bFett As Boolean
        Dim bKursiv As Boolean
        Dim Top As Integer
        Dim Left As Integer
        Dim width As Integer
        Dim fontsize As Integer
        Dim fontcolor As Color

        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please open a presentation.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            Exit Sub
        End If
        ' Only normal view continues; every other view falls through to the std_ansicht message.
        If ppt.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewNormal Then
            On Error Resume Next
            If IsError(ActiveSlide.Shapes.Count) Then GoTo std_ansicht
            On Error GoTo 0

            ' The font name starts from the global profile, so it already has a value before the
            ' profile branches run.
            Dim fontname As String = globalSettings.Default.Sub_Unterschrift_Schriftart.Name
            Dim text As String = "Subtitel"

            ' "CD" and "Present" both read globalSettings and "Custom" reads customSettings. For
            ' any other value, Top, Left, width and fontsize stay 0, bFett and bKursiv stay False,
            ' and fontcolor stays empty.
            If localSettings.Default.setting_chosen = "CD" Then
                Top = globalSettings.Default.Sub_Unterschrift_oben
                Left = globalSettings.Default.rasterrand_links
                ' The width spans the master slide between the left and right grid margins. For
                ' example, a 960-point master with margins of 40 and 40 gives 960 - 40 - 40 = 880.
                width = ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.rasterrand_rechts - globalSettings.Default.rasterrand_links
                bFett = globalSettings.Default.Sub_Unterschrift_Fett
                bKursiv = globalSettings.Default.Sub_Unterschrift_Kursiv
                fontname = globalSettings.Default.Sub_Unterschrift_Schriftart.Name
                fontsize = globalSettings.Default.Sub_Unterschrift_Schriftgröße
                fontcolor = globalSettings.Default.Sub_Unterschrift_Schriftfarbe
            ElseIf localSettings.Default.setting_chosen = "Custom" Then
                Top = customSettings.Default.Sub_Unterschrift_oben
                Left = customSettings.Default.rasterrand_links
                width = ppt.ActivePresentation.SlideMaster.Width - customSettings.Default.rasterrand_rechts - customSettings.Default.rasterrand_links
                bFett = customSettings.Default.Sub_Unterschrift_Fett
                bKursiv = customSettings.Default.Sub_Unterschrift_Kursiv
                fontname = customSettings.Default.Sub_Unterschrift_Schriftart.Name
                fontsize = customSettings.Default.Sub_Unterschrift_Schriftgröße
                fontcolor = customSettings.Default.Sub_Unterschrift_Schriftfarbe
            ElseIf localSettings.Default.setting_chosen = "Present" Then
                Top = globalSettings.Default.Sub_Unterschrift_oben
                Left = globalSettings.Default.rasterrand_links
                width = ppt.ActivePresentation.SlideMaster.Width - globalSettings.Default.rasterrand_rechts - globalSettings.Default.rasterrand_links
                bFett = globalSettings.Default.Sub_Unterschrift_Fett
                bKursiv = globalSettings.Default.Sub_Unterschrift_Kursiv
                fontname = globalSettings.Default.Sub_Unterschrift_Schriftart.Name
                fontsize = globalSettings.Default.Sub_Unterschrift_Schriftgröße
                fontcolor = globalSettings.Default.Sub_Unterschrift_Schriftfarbe
            End If

            Dim shp As Object

            If ppt.Presentations.Count = 0 Then
                If localSettings.Default.Sprache = "DE" Then
                    MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
                If localSettings.Default.Sprache = "EN" Then
                    MsgBox("Please open a presentation.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
                Return

            Else


                If ppt.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewNotesPage Then
                    GoTo std_ansicht2
                ElseIf ppt.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewSlideSorter Then
                    GoTo std_ansicht2
                Else
                    ' From here on, any failure while adding or formatting the label jumps to
                    ' std_ansicht2, which shows the standard-view message.
                    On Error GoTo std_ansicht2
                    ' AddLabel creates a horizontal text box at the configured left and top
                    ' positions, the computed width and a height of 29 points; AutoSize below is
                    ' turned off.
                    shp = ppt.ActiveWindow.Selection.SlideRange.Shapes.AddLabel(Office.MsoTextOrientation.msoTextOrientationHorizontal, Left, Top, width, 29)
                    ' Selecting the new shape lets every following statement format it through
                    ' ActiveWindow.Selection rather than through shp.
                    shp.Select()
                    ppt.ActiveWindow.Selection.ShapeRange.TextFrame.WordWrap = Office.MsoTriState.msoTrue
                    With ppt.ActiveWindow
                        ' AutoSize is turned off so the box keeps the configured width and height.
                        .Selection.ShapeRange.TextFrame.AutoSize = PowerPoint.PpAutoSize.ppAutoSizeNone
                        .Selection.TextRange.Text = text
                        .Selection.TextRange.Paragraphs(-1, -1).ParagraphFormat.Alignment = PowerPoint.PpParagraphAlignment.ppAlignLeft
                        ' Single line spacing with zero space before and after keeps the
                        ' subtitle's vertical position at exactly the configured top value.
                        .Selection.TextRange.ParagraphFormat.LineRuleWithin = Office.MsoTriState.msoTrue
                        .Selection.TextRange.ParagraphFormat.SpaceWithin = 1
                        .Selection.TextRange.ParagraphFormat.LineRuleBefore = Office.MsoTriState.msoTrue
                        .Selection.TextRange.ParagraphFormat.SpaceBefore = 0
                        .Selection.TextRange.ParagraphFormat.LineRuleAfter = Office.MsoTriState.msoFalse
                        .Selection.TextRange.ParagraphFormat.SpaceAfter = 0
                        .Selection.TextRange.ParagraphFormat.Alignment = PowerPoint.PpParagraphAlignment.ppAlignLeft
                        .Selection.TextRange.ParagraphFormat.BaseLineAlignment = PowerPoint.PpBaselineAlignment.ppBaselineAlignAuto

                        .Selection.TextRange.Font.Bold = bFett
                        .Selection.TextRange.Font.Underline = Office.MsoTriState.msoFalse
                        .Selection.TextRange.Font.Italic = bKursiv
                        .Selection.TextRange.Font.Shadow = Office.MsoTriState.msoFalse
                        ' The scheme color is set first and then overridden by the RGB value
                        ' below, so the configured color is the one that remains.
                        .Selection.TextRange.Font.Color.SchemeColor = PowerPoint.PpColorSchemeIndex.ppForeground
                        .Selection.TextRange.Font.Name = fontname
                        ' ColorTranslator.ToOle turns the System.Drawing.Color into the BGR
                        ' integer that PowerPoint expects. For example, pure red (255, 0, 0)
                        ' becomes 255 (0x0000FF).
                        .Selection.TextRange.Font.Color.RGB = ColorTranslator.ToOle(fontcolor)
                        .Selection.TextRange.Font.Size = fontsize
                        .Selection.TextRange.Font.Emboss = Office.MsoTriState.msoFalse
                        .Selection.TextRange.Font.BaselineOffset = 0

                        ' Shadow, outline and fill are hidden so that only the text is visible.
                        .Selection.ShapeRange.Shadow.Visible = Office.MsoTriState.msoFalse
                        .Selection.ShapeRange.Line.Visible = Office.MsoTriState.msoFalse
                        .Selection.ShapeRange.Fill.Visible = Office.MsoTriState.msoFalse

                        ' These insets equal 0.1 inch left and right and 0.05 inch top and bottom,
                        ' at 72 points per inch.
                        .Selection.ShapeRange.TextFrame.MarginLeft = 7.2
                        .Selection.ShapeRange.TextFrame.MarginRight = 7.2
                        .Selection.ShapeRange.TextFrame.MarginTop = 3.6
                        .Selection.ShapeRange.TextFrame.MarginBottom = 3.6

                        .Selection.ShapeRange.TextFrame.HorizontalAnchor = Office.MsoHorizontalAnchor.msoAnchorNone
                        ' Middle anchoring centres the text vertically inside the 29-point-high
                        ' box.
                        .Selection.ShapeRange.TextFrame.VerticalAnchor = Office.MsoVerticalAnchor.msoAnchorMiddle

                        ' The effects below are only reachable through TextFrame2 (the newer
                        ' Office text model), so they are reset there to give the subtitle plain
                        ' text.
                        .Selection.ShapeRange.TextFrame2.TextRange.Font.Glow.Radius = 0
                        .Selection.ShapeRange.TextFrame2.TextRange.Font.DoubleStrikeThrough = Office.MsoTriState.msoFalse
                        .Selection.ShapeRange.TextFrame2.TextRange.Font.Reflection.Type = Office.MsoReflectionType.msoReflectionTypeNone
                        .Selection.ShapeRange.TextFrame2.TextRange.Font.StrikeThrough = Office.MsoTriState.msoFalse
                        .Selection.ShapeRange.TextFrame2.TextRange.Font.Strike = Office.MsoTextStrike.msoNoStrike
                        .Selection.ShapeRange.TextFrame2.TextRange.Font.Subscript = Office.MsoTriState.msoFalse
                        .Selection.ShapeRange.TextFrame2.TextRange.Font.Superscript = Office.MsoTriState.msoFalse
                        .Selection.ShapeRange.TextFrame2.TextRange.Font.UnderlineStyle = Office.MsoTextUnderlineType.msoNoUnderline
                        .Selection.ShapeRange.TextFrame2.TextRange.Font.Allcaps = Office.MsoTriState.msoFalse
                        .Selection.ShapeRange.TextFrame2.TextRange.Font.SoftEdgeFormat = Office.MsoSoftEdgeType.msoSoftEdgeTypeNone
                        .Selection.ShapeRange.TextFrame2.Orientation = Office.MsoTextOrientation.msoTextOrientationHorizontal
                    End With
                End If
            End If
            Exit Sub
        End If
std_ansicht:
        If localSettings.Default.Sprache = "DE" Then
            MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, TOOLBARNAME)
        End If
        If localSettings.Default.Sprache = "EN" Then
            MsgBox("Please select a slide in standard view.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, TOOLBARNAME)
        End If
        Exit Sub
' Reached when the view is not normal or any step of creating and formatting the label fails; only
' "DE" and "EN" produce a message.
std_ansicht2:
        If localSettings.Default.Sprache = "DE" Then
            MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, TOOLBARNAME)
        End If
        If localSettings.Default.Sprache = "EN" Then
            MsgBox("Please select a slide in standard view.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, TOOLBARNAME)
        End If
    End Sub

End Class
