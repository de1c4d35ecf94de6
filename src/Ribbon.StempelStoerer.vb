' Inserts one of two markers on the slide shown in the active PowerPoint window: a rounded
' rectangle showing today's date, or a rotated group of two lines around a white text label. Both
' callbacks first require licence_ok, an open presentation and a usable slide view. They then read
' colours and a font from the profile named by localSettings.setting_chosen. Each new shape is
' selected and then formatted through ppt.ActiveWindow.Selection, so every formatting step depends
' on the Select call before it. Every created shape, including the group, is tagged FCTShapeType,
' and errors during building jump to a label that shows a bilingual "standard view" message.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.PowerPoint
Imports Microsoft.Office.Tools.Ribbon
Imports System.Drawing

Partial Public Class Ribbon


#Region "Callbacks2"
    ''' <summary>
    ''' Takes the position and size from the chosen profile and sets the text to today's date. It
    ''' builds the shape, then overwrites nearly every text and shape format so that the stamp looks
    ''' the same whatever the slide's default style is.
    ''' </summary>
    Public Sub btn_Stempel_click(ByVal control As IRibbonControl)
        ' If the licence fails, ablaufinfo is called and nothing is created.
        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If

        ' Messages here and below appear only when Sprache is exactly "DE" or "EN"; for any other
        ' value the method exits silently.
        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("Please open a presentation.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            Exit Sub
        End If
        ' Only normal view continues; outline, slide sorter and notes views all go to the shared
        ' error message.
        If ppt.ActiveWindow.ViewType <> PpViewType.ppViewNormal Then
            GoTo errortext
        End If
        ' The active slide is probed with errors suppressed. Error handling is switched off again
        ' right after, so an exception in the profile code below, such as a theme read, goes to
        ' the caller rather than to errortext.
        On Error Resume Next 'Vermeindung eines Comerror bei Kontext 'Outline-/Sorter-/Notiz-Ansicht'
        If IsError(ActiveSlide.Shapes.Count) Then GoTo errortext
        On Error GoTo 0


        Dim obj As Object
        Dim t_font As String
        Dim text_ As String

        ' Defaults come from globalSettings; the font size of 18 is used only when setting_chosen
        ' matches none of the three profiles.
        Dim stempel_x As Short = globalSettings.Default.Stempel_x
        Dim stempel_y As Short = globalSettings.Default.Stempel_y
        Dim stempel_breit As Short = globalSettings.Default.Stempel_breit
        Dim stempel_hoch As Short = globalSettings.Default.Stempel_hoch
        ' Assigning a Date to a String uses the current culture's short date format, and because
        ' Today has a midnight time, only the date appears.
        text_ = Date.Today
        Dim stempel_color As Color = globalSettings.Default.stempel_color
        t_font = globalSettings.Default.font_standard.Name
        Dim stempel_font_color As Color = globalSettings.Default.stempel_font_color
        Dim stempel_fontsize As Integer = 18

        'SETTINGS PROFILES
        If localSettings.Default.setting_chosen = "CD" Then
            ' The "CD" profile repeats the global defaults and additionally takes the font size
            ' from globalSettings.
            stempel_x = globalSettings.Default.Stempel_x
            stempel_y = globalSettings.Default.Stempel_y
            stempel_breit = globalSettings.Default.Stempel_breit
            stempel_hoch = globalSettings.Default.Stempel_hoch
            text_ = Date.Today
            stempel_color = globalSettings.Default.stempel_color
            t_font = globalSettings.Default.font_standard.Name
            stempel_font_color = globalSettings.Default.stempel_font_color
            stempel_fontsize = globalSettings.Default.Stempel_fontsize

        ElseIf localSettings.Default.setting_chosen = "Custom" Then
            ' The "Custom" profile replaces every value, including position and size, with
            ' customSettings.
            stempel_x = customSettings.Default.Stempel_x
            stempel_y = customSettings.Default.Stempel_y
            stempel_breit = customSettings.Default.Stempel_breit
            stempel_hoch = customSettings.Default.Stempel_hoch
            text_ = Date.Today
            stempel_color = customSettings.Default.stempel_color
            t_font = customSettings.Default.font_standard.Name
            stempel_font_color = customSettings.Default.stempel_font_color
            stempel_fontsize = customSettings.Default.Stempel_fontsize

        ElseIf localSettings.Default.setting_chosen = "Present" Then
            ' The "Present" profile takes the colours and the Latin major font from the active
            ' presentation's slide master theme. Position and size keep the global values. FromOle
            ' turns the theme's OLE colour integer into a System.Drawing.Color.
            stempel_color = System.Drawing.ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent1).RGB)
            stempel_font_color = System.Drawing.ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeLight1).RGB)
            t_font = ppt.ActivePresentation.SlideMaster.Theme.ThemeFontScheme.MajorFont.Item(MsoFontLanguageIndex.msoThemeLatin).Name
            stempel_fontsize = globalSettings.Default.Stempel_fontsize
        End If
        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Keine Presentation geöffnet! Bitte Präsentation öffnen und erneut starten.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("No presentation found! Please open a presentation and restart.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            Exit Sub
        End If
        ' Notes page and slide sorter views fall through to the same error message as any other
        ' failure.
        If ppt.ActiveWindow.ViewType = PpViewType.ppViewNotesPage Then
            GoTo errortext
        End If
        If ppt.ActiveWindow.ViewType = PpViewType.ppViewSlideSorter Then
            GoTo errortext
        End If

        ' From here on, any COM error, including one raised by a single formatting property, ends
        ' at errortext with the view message.
        On Error GoTo errortext
        ' The shape goes onto the slide of the current selection, with position and size in
        ' points. Selecting it makes every later Selection call act on this new shape.
        obj = ppt.ActiveWindow.Selection.SlideRange.Shapes _
            .AddShape(MsoAutoShapeType.msoShapeRoundedRectangle, stempel_x, stempel_y, stempel_breit, stempel_hoch)
        obj.Select()

        ppt.ActiveWindow.Selection.ShapeRange.Tags.Add("FCTShapeType", "Stempel")

        ' The text must be set before the TextRange formatting below, because those calls format
        ' the existing characters.
        ppt.ActiveWindow.Selection.TextRange.Text = text_
        With ppt.ActiveWindow
            .Selection.TextRange.Paragraphs(-1, -1).ParagraphFormat.Alignment =
                PpParagraphAlignment.ppAlignLeft
            .Selection.TextRange.ParagraphFormat.LineRuleWithin = MsoTriState.msoTrue
            .Selection.TextRange.ParagraphFormat.SpaceWithin = 1
            .Selection.TextRange.ParagraphFormat.LineRuleBefore = MsoTriState.msoFalse
            .Selection.TextRange.ParagraphFormat.SpaceBefore = 0
            .Selection.TextRange.ParagraphFormat.LineRuleAfter = MsoTriState.msoFalse
            .Selection.TextRange.ParagraphFormat.SpaceAfter = 0
            .Selection.TextRange.ParagraphFormat.Alignment = PpParagraphAlignment.ppAlignLeft
            .Selection.TextRange.ParagraphFormat.BaseLineAlignment = PpBaselineAlignment.ppBaselineAlignAuto
            .Selection.TextRange.Font.Name = t_font
            .Selection.TextRange.Font.Bold = MsoTriState.msoTrue ' -1
            .Selection.TextRange.Font.Underline = MsoTriState.msoFalse
            .Selection.TextRange.Font.Italic = MsoTriState.msoFalse
            .Selection.TextRange.Font.Shadow = MsoTriState.msoFalse
            ' The scheme colour is overwritten on the next line, so the final text colour is
            ' stempel_font_color. ToOle produces the integer format that the RGB property expects.
            .Selection.TextRange.Font.Color.SchemeColor = PpColorSchemeIndex.ppBackground
            .Selection.TextRange.Font.Color.RGB = System.Drawing.ColorTranslator.ToOle(stempel_font_color)
            .Selection.TextRange.Font.Size = stempel_fontsize
            .Selection.TextRange.Font.Emboss = MsoTriState.msoFalse
            .Selection.TextRange.Font.BaselineOffset = 0
            ' The shadow switched on here is switched off again further down, so the finished
            ' stamp has no shadow.
            .Selection.ShapeRange.Shadow.Visible = MsoTriState.msoTrue
            .Selection.ShapeRange.Line.Visible = MsoTriState.msoFalse
            .Selection.ShapeRange.Fill.Visible = MsoTriState.msoTrue
            ' Fore and back colours are both set to the same value, and the later Fill.Solid call
            ' keeps the fill a single flat colour.
            .Selection.ShapeRange.Fill.ForeColor.RGB = System.Drawing.ColorTranslator.ToOle(stempel_color)
            .Selection.ShapeRange.Fill.BackColor.RGB = System.Drawing.ColorTranslator.ToOle(stempel_color)
            .Selection.ShapeRange.TextFrame.VerticalAnchor = MsoVerticalAnchor.msoAnchorMiddle
            ' Margins are in points and are equal on all four sides.
            .Selection.ShapeRange.TextFrame.MarginLeft = 2.834646
            .Selection.ShapeRange.TextFrame.MarginRight = 2.834646
            .Selection.ShapeRange.TextFrame.MarginTop = 2.834646
            .Selection.ShapeRange.TextFrame.MarginBottom = 2.834646
            .Selection.ShapeRange.TextFrame.HorizontalAnchor = MsoHorizontalAnchor.msoAnchorCenter
            .Selection.ShapeRange.TextFrame.VerticalAnchor = MsoVerticalAnchor.msoAnchorMiddle
            .Selection.TextRange.ParagraphFormat.Bullet.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
            .Selection.TextRange.ParagraphFormat.LineRuleWithin = Microsoft.Office.Core.MsoTriState.msoTrue
            .Selection.TextRange.ParagraphFormat.SpaceWithin = 1
            .Selection.ShapeRange.TextFrame.Ruler.Levels(1).LeftMargin = 0
            .Selection.ShapeRange.TextFrame.Ruler.Levels(1).FirstMargin = 0
            .Selection.ShapeRange.TextFrame2.ThreeD.Visible = MsoTriState.msoFalse
            .Selection.ShapeRange.Reflection.Type = Microsoft.Office.Core.MsoReflectionType.msoReflectionTypeNone
            .Selection.ShapeRange.Glow.Radius = 0
            .Selection.ShapeRange.Shadow.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
            .Selection.ShapeRange.TextFrame2.TextRange.Font.Glow.Radius = 0
            .Selection.ShapeRange.TextFrame2.TextRange.Font.DoubleStrikeThrough = Microsoft.Office.Core.MsoTriState.msoFalse
            .Selection.ShapeRange.TextFrame2.TextRange.Font.Reflection.Type = Microsoft.Office.Core.MsoReflectionType.msoReflectionTypeNone
            .Selection.ShapeRange.TextFrame2.TextRange.Font.StrikeThrough = Microsoft.Office.Core.MsoTriState.msoFalse
            .Selection.ShapeRange.TextFrame2.TextRange.Font.Strike = Microsoft.Office.Core.MsoTextStrike.msoNoStrike
            .Selection.ShapeRange.TextFrame2.TextRange.Font.Subscript = Microsoft.Office.Core.MsoTriState.msoFalse
            .Selection.ShapeRange.TextFrame2.TextRange.Font.Superscript = Microsoft.Office.Core.MsoTriState.msoFalse
            .Selection.ShapeRange.TextFrame2.TextRange.Font.UnderlineStyle = Microsoft.Office.Core.MsoTextUnderlineType.msoNoUnderline
            .Selection.ShapeRange.TextFrame2.TextRange.Font.Allcaps = Microsoft.Office.Core.MsoTriState.msoFalse
            .Selection.ShapeRange.TextFrame2.TextRange.Font.SoftEdgeFormat = Microsoft.Office.Core.MsoSoftEdgeType.msoSoftEdgeTypeNone
            .Selection.ShapeRange.TextFrame2.Orientation = Microsoft.Office.Core.MsoTextOrientation.msoTextOrientationHorizontal
            .Selection.ShapeRange.Fill.Solid()
            .Selection.ShapeRange.TextFrame2.TextRange.Font.Fill.Solid()
            .Selection.ShapeRange.TextFrame2.TextRange.Font.Shadow.Size = 0
        End With


        ' The successful path must leave here, otherwise it would run into the error message
        ' below.
        Exit Sub
' Reached from the view checks and from any error after the error handler is set; it shows nothing
' for languages other than DE and EN.
errortext:
        If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
        If localSettings.Default.Sprache = "EN" Then MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, TOOLBARNAME)
    End Sub 'Stempel

    ''' <summary>
    ''' The shapes are built in this order: two identical horizontal lines, then a white label of
    ''' the same width. The label is sent to the back, the lines are aligned to its top and bottom
    ''' edges, and all three are grouped and tilted by 40 degrees.
    ''' </summary>
    Public Sub btn_Stoerer_click(ByVal control As IRibbonControl)

        ' As in the stamp callback, a failed licence check only calls ablaufinfo.
        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If

        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("No presentation found!", MsgBoxStyle.Exclamation, TOOLBARNAME)
            Exit Sub
        End If


        ' The active slide is probed with errors suppressed; unlike the stamp callback, there is
        ' no explicit view-type check before it.
        On Error Resume Next 'Vermeindung eines Comerror bei Kontext 'Outline-/Sorter-/Notiz-Ansicht'
        If IsError(ActiveSlide.Shapes.Count) Then GoTo fehlertext
        On Error GoTo 0


        Dim obj As Object
        Dim obj_1 As Object
        Dim obj_Textfeld As Object
        Dim pos_ As Integer
        Dim pos_x_temp As Integer
        Dim text_ As String
        Dim textbreite_ As Integer
        Dim textHoehe_ As Integer
        Dim stoerer_color As System.Drawing.Color
        Dim t_font As String
        Dim obj_gruppe As Object

        ' The label defaults to the German text when Sprache is neither "DE" nor "EN".
        text_ = "STÖRER"
        If localSettings.Default.Sprache = "DE" Then text_ = "STÖRER"
        If localSettings.Default.Sprache = "EN" Then text_ = "DRAFT"

        ' The array has three slots (indexes 0 to 2) and is filled step by step for the align and
        ' group calls below.
        Dim Shapes(2) As String

        t_font = globalSettings.Default.font_standard.Name

        'SETTINGS PROFILES
        If localSettings.Default.setting_chosen = "CD" Then
            stoerer_color = globalSettings.Default.stoerer_farbe
            t_font = globalSettings.Default.font_standard.Name


        ElseIf localSettings.Default.setting_chosen = "Custom" Then
            stoerer_color = customSettings.Default.stoerer_farbe
            t_font = customSettings.Default.font_standard.Name

        ElseIf localSettings.Default.setting_chosen = "Present" Then
            stoerer_color = System.Drawing.ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent1).RGB)
            t_font = ppt.ActivePresentation.SlideMaster.Theme.ThemeFontScheme.MajorFont.Item(MsoFontLanguageIndex.msoThemeLatin).Name
        End If


        ' Every error from here to the end ends at fehlertext.
        On Error GoTo fehlertext
        ' The line starts with zero length at (550, 100) in points. Setting Width to 50 below then
        ' stretches it horizontally.
        obj = ppt.ActiveWindow.Selection.SlideRange.Shapes.AddLine(550, 100, 550, 100)
        obj.Select()

        ppt.ActiveWindow.Selection.ShapeRange.Tags.Add("FCTShapeType", "Stoerer")

        ppt.ActiveWindow.Selection.ShapeRange.Flip(MsoFlipCmd.msoFlipHorizontal)
        With ppt.ActiveWindow.Selection.ShapeRange
            .Line.ForeColor.RGB = System.Drawing.ColorTranslator.ToOle(stoerer_color)
            .Line.Visible = MsoTriState.msoTrue
        End With
        With ppt.ActiveWindow.Selection.ShapeRange
            .Line.Weight = 1.5
            .Width = 50
        End With

        ' The first line's top, left and width define the label box. The assignments convert the
        ' Single values to Integer, and the height is fixed at 20.
        pos_ = ppt.ActiveWindow.Selection.ShapeRange.Top
        pos_x_temp = ppt.ActiveWindow.Selection.ShapeRange.Left
        textbreite_ = ppt.ActiveWindow.Selection.ShapeRange.Width
        textHoehe_ = 20

        ' A second line is built exactly like the first and moved onto it; the bottom-align step
        ' below separates the two.
        obj_1 = ppt.ActiveWindow.Selection.SlideRange.Shapes.AddLine(550, 100, 550, 100)
        obj_1.Select()

        ppt.ActiveWindow.Selection.ShapeRange.Tags.Add("FCTShapeType", "Stoerer")

        ppt.ActiveWindow.Selection.ShapeRange.Flip(MsoFlipCmd.msoFlipHorizontal)
        ppt.ActiveWindow.Selection.ShapeRange.Line.ForeColor.RGB = System.Drawing.ColorTranslator.ToOle(stoerer_color)
        ppt.ActiveWindow.Selection.ShapeRange.Line.Visible = MsoTriState.msoTrue
        With ppt.ActiveWindow.Selection.ShapeRange
            .Line.Weight = 1.5
            .Width = 50
            .Left = obj.Left
            .Top = obj.Top
        End With


        'Textfeld mit Schrift
        obj_Textfeld = ppt.ActiveWindow.Selection.SlideRange.Shapes.AddShape(MsoAutoShapeType.msoShapeRectangle, pos_x_temp, pos_, textbreite_, textHoehe_)

        ' The label is a rectangle placed at the first line's left and top, with the same width
        ' and a height of 20. Selecting it sends the following formatting to this shape.
        obj_Textfeld.Select()

        ppt.ActiveWindow.Selection.ShapeRange.Tags.Add("FCTShapeType", "Stoerer")

        With ppt.ActiveWindow.Selection.ShapeRange
            .Fill.Transparency = 0
            .Height = textHoehe_
            .IncrementLeft(0)
            .Fill.Visible = MsoTriState.msoTrue
            .Fill.Solid()
            .Fill.ForeColor.RGB = 16777215 'Text-Hintergrund weiß
            .Fill.Transparency = 0
            .Line.Visible = MsoTriState.msoFalse
        End With

        ' The label text is centred, 12 points and bold, and uses the same colour as the lines.
        With ppt.ActiveWindow.Selection.TextRange
            .Text = text_
            .Paragraphs(-1, -1).ParagraphFormat.Alignment = PpParagraphAlignment.ppAlignCenter
            .ParagraphFormat.LineRuleWithin = MsoTriState.msoTrue
            .ParagraphFormat.SpaceWithin = 1
            .ParagraphFormat.LineRuleBefore = MsoTriState.msoFalse
            .ParagraphFormat.SpaceBefore = 0
            .ParagraphFormat.LineRuleAfter = MsoTriState.msoFalse
            .ParagraphFormat.SpaceAfter = 0
            With .Font
                .Name = t_font
                .Size = 12
                .Bold = MsoTriState.msoTrue
                .Color.RGB = System.Drawing.ColorTranslator.ToOle(stoerer_color)
            End With
        End With

        With ppt.ActiveWindow
            .Selection.ShapeRange.TextFrame.MarginLeft = 0
            .Selection.ShapeRange.TextFrame.MarginRight = 0
            .Selection.ShapeRange.TextFrame.MarginTop = 0
            .Selection.ShapeRange.TextFrame.MarginBottom = 0
            .Selection.TextRange.ParagraphFormat.Bullet.Visible = MsoTriState.msoFalse
            .Selection.TextRange.ParagraphFormat.LineRuleWithin = MsoTriState.msoTrue
            .Selection.TextRange.ParagraphFormat.SpaceWithin = 1
            .Selection.ShapeRange.TextFrame.Ruler.Levels(1).LeftMargin = 0
            .Selection.ShapeRange.TextFrame.Ruler.Levels(1).FirstMargin = 0
            .Selection.ShapeRange.TextFrame2.ThreeD.Visible = MsoTriState.msoFalse
            .Selection.ShapeRange.Reflection.Type = MsoReflectionType.msoReflectionTypeNone
            .Selection.ShapeRange.Glow.Radius = 0
            ' Text-to-fit shrinks the text instead of the shape. Width and height are then set
            ' again so that the label keeps the line width and the 20-point height.
            .Selection.ShapeRange.TextFrame2.AutoSize = MsoAutoSize.msoAutoSizeTextToFitShape
            .Selection.ShapeRange.Width = textbreite_
            .Selection.ShapeRange.Height = textHoehe_
            .Selection.ShapeRange.TextFrame2.TextRange.Font.Glow.Radius = 0
            .Selection.ShapeRange.TextFrame2.TextRange.Font.DoubleStrikeThrough = MsoTriState.msoFalse
            .Selection.ShapeRange.TextFrame2.TextRange.Font.Reflection.Type = MsoReflectionType.msoReflectionTypeNone
            .Selection.ShapeRange.TextFrame2.TextRange.Font.StrikeThrough = MsoTriState.msoFalse
            .Selection.ShapeRange.TextFrame2.TextRange.Font.Strike = MsoTextStrike.msoNoStrike
            .Selection.ShapeRange.TextFrame2.TextRange.Font.Subscript = MsoTriState.msoFalse
            .Selection.ShapeRange.TextFrame2.TextRange.Font.Superscript = MsoTriState.msoFalse
            .Selection.ShapeRange.TextFrame2.TextRange.Font.UnderlineStyle = MsoTextUnderlineType.msoNoUnderline
            .Selection.ShapeRange.TextFrame2.TextRange.Font.Allcaps = MsoTriState.msoFalse
            .Selection.ShapeRange.TextFrame2.TextRange.Font.SoftEdgeFormat = MsoSoftEdgeType.msoSoftEdgeTypeNone
            .Selection.ShapeRange.TextFrame2.Orientation = MsoTextOrientation.msoTextOrientationHorizontal
            .Selection.ShapeRange.TextFrame2.TextRange.Font.Fill.Solid()
            .Selection.ShapeRange.TextFrame2.TextRange.Font.Shadow.Visible = MsoTriState.msoFalse
            .Selection.ShapeRange.TextFrame2.TextRange.Font.Shadow.Size = 0
        End With

        ppt.ActiveWindow.Selection.ShapeRange.TextFrame.VerticalAnchor = MsoVerticalAnchor.msoAnchorMiddle
        ' Turning off word wrap keeps the label on a single line.
        ppt.ActiveWindow.Selection.ShapeRange.TextFrame.WordWrap = MsoTriState.msoFalse
        ' Sending the label to the back places it behind every shape on the slide, including both
        ' lines.
        ppt.ActiveWindow.Selection.ShapeRange.ZOrder(Microsoft.Office.Core.MsoZOrderCmd.msoSendToBack)

        ' The selection is cleared so that the next Select call picks exactly the named pair.
        ppt.ActiveWindow.Selection.Unselect()

        ' Aligning with msoFalse aligns the shapes to each other, not to the slide. The first line
        ' therefore sits on the label's top edge.
        Shapes(0) = obj_Textfeld.name
        Shapes(1) = obj.name

        ppt.ActiveWindow.View.Slide.shapeS.Range(New String() {Shapes(0), Shapes(1)}).Select()

        ppt.ActiveWindow.Selection.ShapeRange.Align(MsoAlignCmd.msoAlignTops, MsoTriState.msoFalse)

        ' With bottoms aligned, the label's bottom is the lowest: for example, with a top of 100
        ' and a height of 20 its bottom is at 120, so the zero-height second line moves to top
        ' 120.
        Shapes(1) = obj_1.name

        ppt.ActiveWindow.View.Slide.shapeS.Range(New String() {Shapes(0), Shapes(1)}).Select()

        ppt.ActiveWindow.Selection.ShapeRange.Align(MsoAlignCmd.msoAlignBottoms, MsoTriState.msoFalse)


        ' The array now holds the label, the second line and the first line, so all three are
        ' grouped.
        Shapes(2) = obj.name


        ' Group returns the new group. After it is selected, the rotation of 40 degrees turns the
        ' whole group, and the group gets its own tag besides those on its members.
        obj_gruppe = ppt.ActiveWindow.Selection.SlideRange.Shapes.Range(Shapes).Group()
        obj_gruppe.Select()
        ppt.ActiveWindow.Selection.ShapeRange.Rotation = 40
        ppt.ActiveWindow.Selection.ShapeRange.Tags.Add("FCTShapeType", "Stoerer")
        Exit Sub

' Shows the same bilingual view message as the stamp callback. Shapes created before the failing
' call are not removed.
fehlertext:
        If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
        If localSettings.Default.Sprache = "EN" Then MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, TOOLBARNAME)

    End Sub
#End Region

End Class
