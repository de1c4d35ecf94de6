' Ribbon click handlers for PowerPoint: one lines selected shapes up in a left-to-right row, one
' opens the add-in's position window, and one inserts a formatted note shape on the current slide.
' Each handler first calls licence_ok and hands off to ablaufinfo when it fails. It then requires
' an open presentation and a usable slide, otherwise showing a German or English message chosen by
' localSettings.Default.Sprache. The note handler works through the active window's selection: it
' selects each shape or text range it creates so that the following Selection calls format that
' object, which makes the order of the Select calls matter.
Imports System.Drawing
Imports Office = Microsoft.Office.Core
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Partial Public Class Ribbon
    Implements Microsoft.Office.Core.IRibbonExtensibility



    ''' <summary>
    ''' Lines up two or more selected shapes horizontally: sorts them by Left, leaves the leftmost
    ''' where it is and places each following shape against the right edge of its predecessor; Top
    ''' positions are not touched.
    ''' </summary>
    Public Sub btn_Stapel_h_click(ByVal control As Microsoft.Office.Core.IRibbonControl)

        ' Sum of the horizontal gaps between sorted neighbours; only whether it is zero is used,
        ' to choose the spacing.
        Dim abstand_erkundung As Integer

        If licence_ok() = False Then

            ablaufinfo()
            Exit Sub

        Else

            If ppt.Presentations.Count = 0 Then
                If localSettings.Default.Sprache = "DE" Then : MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
                If localSettings.Default.Sprache = "EN" Then : MsgBox("No presentation found!", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
                Exit Sub
            End If

            ' Errors are suppressed only for this probe of the active slide's shapes; when it
            ' reports an error, control jumps to the standard-view message at
            ' Stapel_normalansicht.
            On Error Resume Next
            If IsError(ActiveSlide.Shapes.Count()) Then GoTo Stapel_normalansicht 'wenn fehler


            On Error GoTo 0
            ' Shapes are stored from index 1 to match the 1-based ShapeRange, so slot 0 stays
            ' unused.
            Dim o(1000) As Object

            Dim ii As Integer
            Dim wert_austauschname
            Dim abstand_breite As Integer
            Dim breite As Integer
            Dim obere_kante As Integer
            Dim abstand_soll As Integer = 0


            ' Needs a shape selection with at least two shapes; a single shape or a text or slide
            ' selection ends with the same message.
            If (ppt.ActiveWindow.Selection.Type = PowerPoint.PpSelectionType.ppSelectionShapes) Then
                If ppt.ActiveWindow.Selection.ShapeRange.Count > 1 Then
                    For ii = 1 To ppt.ActiveWindow.Selection.ShapeRange.Count
                        o(ii) = ppt.ActiveWindow.Selection.ShapeRange(ii)
                    Next ii
                Else
                    If localSettings.Default.Sprache = "DE" Then : MsgBox("Bitte markieren Sie mind. 2 Objekte!", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
                    If localSettings.Default.Sprache = "EN" Then : MsgBox("Please select at least 2 objects", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
                    Exit Sub
                End If
            Else
                If localSettings.Default.Sprache = "DE" Then : MsgBox("Bitte markieren Sie mind. 2 Objekte!", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
                If localSettings.Default.Sprache = "EN" Then : MsgBox("Please select at least 2 objects", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
                Exit Sub
            End If

            ' Bubble sort on Left: Count - 1 passes of adjacent swaps are enough to order n shapes
            ' so that o(1) is the leftmost; equal Left values keep their selection order because
            ' only a strictly greater Left swaps.
            For j = 1 To ppt.ActiveWindow.Selection.ShapeRange.Count - 1
                For i = 1 To ppt.ActiveWindow.Selection.ShapeRange.Count - 1
                    If o(i).left > o(i + 1).left Then
                        wert_austauschname = o(i)
                        o(i) = o(i + 1)
                        o(i + 1) = wert_austauschname
                    End If
                Next i
            Next j

            ' Example: Left 0/Width 50, Left 60/Width 40, Left 120 gives gaps 10 and 20, so a sum
            ' of 30. Overlapping shapes add negative gaps, so the sum can also be zero when gaps
            ' and overlaps cancel out. Each result is rounded to a whole number on assignment to
            ' Integer.
            For i = 1 To ppt.ActiveWindow.Selection.ShapeRange.Count - 1
                abstand_erkundung = abstand_erkundung + o(i + 1).left - o(i).left - o(i).width
            Next i


            ' abstand_soll stays 0 for any non-zero sum, so the shapes are packed edge to edge;
            ' only a sum of exactly 0 gives 5-point spacing. With the example above, the shapes
            ' end up at Left 0, 50 and 90.
            If abstand_erkundung = 0 Then abstand_soll = 5 'wenn abstand nicht erkundbar
            ' Runs left to right, so each step reads the o(k).Left already set in the previous
            ' step; Width and Left are rounded to Integer before they are added.
            For k = 1 To ppt.ActiveWindow.Selection.ShapeRange.Count - 1
                breite = o(k).width
                obere_kante = o(k).left
                abstand_breite = obere_kante + breite
                o(k + 1).left = abstand_breite + abstand_soll
            Next k
            Exit Sub
' Reached only from the shape probe above.
Stapel_normalansicht:
            If localSettings.Default.Sprache = "DE" Then : MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
            If localSettings.Default.Sprache = "EN" Then : MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If

        End If

    End Sub

    ''' <summary>
    ''' Opens the add-in's position window through Globals.ThisAddIn.Positionsfenster once a
    ''' presentation is open and the active window shows a slide in normal view.
    ''' </summary>
    Public Sub position_dialog_click(ByVal control As Microsoft.Office.Core.IRibbonControl)
        If licence_ok() = False Then

            ablaufinfo()
            Exit Sub

        End If

        ' From here on a failing statement is skipped instead of raising, including inside the
        ' checks below.
        On Error Resume Next

        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then : MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
            If localSettings.Default.Sprache = "EN" Then : MsgBox("No presentation found!", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
            Exit Sub
        End If

        ' Any view other than normal goes straight to the message at F_normalansicht.
        If ppt.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewNormal Then
        Else : GoTo F_normalansicht : End If

        On Error Resume Next
        If IsError(ActiveSlide.Shapes.Count()) Then GoTo F_normalansicht
        On Error GoTo 0
        ' Errors stay suppressed for the call, so a failure while opening the window does not
        ' surface from this handler.
        On Error Resume Next
        Globals.ThisAddIn.Positionsfenster()
        Exit Sub
F_normalansicht:
        If localSettings.Default.Sprache = "DE" Then : MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
        If localSettings.Default.Sprache = "EN" Then : MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
    End Sub

    ''' <summary>
    ''' Adds a 105 x 60 point folded-corner note with the text Notiz or Note, tagged FCTShapeType =
    ''' Notiz, using the position, colour and font of the chosen settings set, then resets its text
    ''' and effect formatting.
    ''' </summary>
    Public Sub Notiz_click(ByVal control As Microsoft.Office.Core.IRibbonControl)

        If licence_ok() = False Then

            ablaufinfo()
            Exit Sub

        Else

            Dim postit_color As Color
            Dim Postit_x As Integer
            Dim Postit_y As Integer

            Dim txt_note As String = "Notiz" 'Standardtext für Cards
            ' When setting_chosen matches none of the branches below, the note keeps this global
            ' standard font, position 0,0 and the default Color value.
            Dim txt_fontname As String = globalSettings.Default.font_standard.Name

            'Anpassen gewählten Grundeinstellungen
            If localSettings.Default.setting_chosen = "CD" Then
                Postit_x = globalSettings.Default.PostIt_x
                Postit_y = globalSettings.Default.PostIt_y
                postit_color = globalSettings.Default.PostItColor
                txt_fontname = globalSettings.Default.font_standard.Name

            ElseIf localSettings.Default.setting_chosen = "Custom" Then

                Postit_x = customSettings.Default.PostIt_x
                Postit_y = customSettings.Default.PostIt_y
                postit_color = customSettings.Default.PostItColor
                txt_fontname = customSettings.Default.font_standard.Name

            ElseIf localSettings.Default.setting_chosen = "Present" AndAlso ppt.Presentations.Count > 0 Then

                ' Present takes the position from the global settings but the colour and font from
                ' the active presentation's theme: the Light 2 scheme colour and the Latin major
                ' font. Its Count > 0 guard is needed because the open-presentation check only
                ' comes after this block.
                Postit_x = globalSettings.Default.PostIt_x
                Postit_y = globalSettings.Default.PostIt_y
                postit_color = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Office.MsoThemeColorSchemeIndex.msoThemeLight2).RGB)
                txt_fontname = ppt.ActivePresentation.SlideMaster.Theme.ThemeFontScheme.MajorFont.Item(Office.MsoFontLanguageIndex.msoThemeLatin).Name

            End If


            'Falls noch keine Powerpoint geöffnet ist
            If ppt.Presentations.Count = 0 Then
                If localSettings.Default.Sprache = "DE" Then : MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
                If localSettings.Default.Sprache = "EN" Then : MsgBox("Please open a presentation.", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
                Exit Sub
            End If


            ' Languages other than DE and EN keep the German default text.
            If localSettings.Default.Sprache = "DE" Then
                txt_note = "Notiz" 'Standardtext für Cards
            End If

            If localSettings.Default.Sprache = "EN" Then
                txt_note = "Note" 'Standardtext für Cards
            End If

            ' Any view other than normal goes to the message at Notiz_normalansicht.
            If ppt.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewNormal Then
            Else : GoTo Notiz_normalansicht : End If

            ' Errors are suppressed only for the slide probe; everything after it raises normally.
            On Error Resume Next
            If IsError(ActiveSlide.Shapes.Count()) Then GoTo Notiz_normalansicht
            On Error GoTo 0

            ' Selecting the new shape makes the following Selection.ShapeRange calls apply to this
            ' shape.
            ppt.ActiveWindow.Selection.SlideRange.Shapes.AddShape(Office.MsoAutoShapeType.msoShapeFoldedCorner, Postit_x, Postit_y, 105, 60).Select(Office.MsoTriState.msoTrue) ' Select new shapes

            ppt.ActiveWindow.Selection.ShapeRange.Tags.Add("FCTShapeType", "Notiz")

            ' No autosize, so the shape keeps its 105 x 60 size instead of following its text.
            ppt.ActiveWindow.Selection.ShapeRange.TextFrame.AutoSize = PowerPoint.PpAutoSize.ppAutoSizeNone

            With ppt.ActiveWindow.Selection.ShapeRange

                ' ToOle turns the .NET colour into the OLE BGR integer that the RGB property
                ' takes.
                .Fill.ForeColor.RGB = ColorTranslator.ToOle(postit_color)
                .Fill.Visible = Office.MsoTriState.msoTrue
                .Fill.Solid()
                .Line.Weight = 1.0!
                .Line.ForeColor.RGB = RGB(150, 150, 150)
                .Line.BackColor.RGB = RGB(255, 255, 255)
            End With

            ' Selecting the text range and then an empty range at character 1 puts the cursor into
            ' the shape's text, so Selection.TextRange below refers to this shape.
            ppt.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Select()
            ppt.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Characters(1, 0).Select()

            With ppt.ActiveWindow.Selection.TextRange
                .Text = txt_note

                With .Font
                    .Name = txt_fontname
                    .Size = 12
                    .Bold = Office.MsoTriState.msoFalse
                    .Italic = Office.MsoTriState.msoFalse
                    .Underline = Office.MsoTriState.msoFalse
                    .Shadow = Office.MsoTriState.msoFalse
                    .Emboss = Office.MsoTriState.msoFalse
                    .BaselineOffset = 0
                    .AutoRotateNumbers = Office.MsoTriState.msoFalse
                    .Color.SchemeColor = PowerPoint.PpColorSchemeIndex.ppForeground
                End With

                With ppt.ActiveWindow.Selection.TextRange.ParagraphFormat
                    .LineRuleWithin = Office.MsoTriState.msoTrue
                    .SpaceWithin = 1
                    .LineRuleBefore = Office.MsoTriState.msoFalse
                    .SpaceBefore = 0
                    .LineRuleAfter = Office.MsoTriState.msoFalse
                    .SpaceAfter = 0
                End With

                With ppt.ActiveWindow.Selection.ShapeRange
                    .Fill.Transparency = 0
                    ' Margins of 2.83 pt and 5.66 pt are about 1 mm and 2 mm; the top gets the
                    ' larger margin.
                    .TextFrame.MarginLeft = 2.83
                    .TextFrame.MarginRight = 2.83
                    .TextFrame.MarginTop = 5.66
                    .TextFrame.MarginBottom = 2.83

                End With

                ' Autosize is switched off again and word wrap on, so the text wraps inside the
                ' fixed width rather than resizing the shape.
                ppt.ActiveWindow.Selection.ShapeRange.TextFrame.AutoSize = PowerPoint.PpAutoSize.ppAutoSizeNone
                ppt.ActiveWindow.Selection.ShapeRange.TextFrame.WordWrap = Office.MsoTriState.msoTrue
            End With 'ppt.ActiveWindow.Selection.TextRange

            ' Centres the new text, then reselects the whole text range so the formatting below
            ' covers all of it rather than the cursor position.
            ppt.ActiveWindow.Selection.TextRange.ParagraphFormat.Alignment = PowerPoint.PpParagraphAlignment.ppAlignCenter
            ppt.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Select()

            With ppt.ActiveWindow
                .Selection.TextRange.ParagraphFormat.Bullet.Visible = Office.MsoTriState.msoFalse
                .Selection.TextRange.ParagraphFormat.LineRuleWithin = Office.MsoTriState.msoTrue
                .Selection.TextRange.ParagraphFormat.SpaceWithin = 1
                ' Zero first-level ruler indents so the centred text is not shifted sideways.
                .Selection.ShapeRange.TextFrame.Ruler.Levels.Item(1).LeftMargin = 0
                .Selection.ShapeRange.TextFrame.Ruler.Levels.Item(1).FirstMargin = 0
                ' Switches off 3-D, reflection, glow, strike, sub- and superscript, underline,
                ' caps, soft edge and shadow on the shape and its text, and forces horizontal text
                ' and solid fills.
                .Selection.ShapeRange.TextFrame2.ThreeD.Visible = Office.MsoTriState.msoFalse
                .Selection.ShapeRange.Reflection.Type = Office.MsoReflectionType.msoReflectionTypeNone
                .Selection.ShapeRange.Glow.Radius = 0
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
                .Selection.ShapeRange.Fill.Solid()
                .Selection.ShapeRange.TextFrame2.TextRange.Font.Fill.Solid()
                .Selection.ShapeRange.TextFrame2.TextRange.Font.Shadow.Size = 0
            End With
            Exit Sub
' Reached from the view check and the slide probe above.
Notiz_normalansicht:
            If localSettings.Default.Sprache = "DE" Then : MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
            If localSettings.Default.Sprache = "EN" Then : MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, TOOLBARNAME) : End If
        End If

    End Sub


End Class
