' Shows a dialog that adds numbered badges to the current PowerPoint slide. Load localises the
' captions and sets the defaults: the first shape option, the first colour and a quantity of 1. It
' also reads the font and three colours from one of three settings sources. The radio buttons,
' picture boxes, labels and up-down control then update the shared fields choosenshape,
' choosencolor, choosentextcolor and choosenquantity. The OK handler reads those fields and
' schrift, adds that many formatted and tagged shapes through the active window's selection, and
' closes the form. Load has to run before OK, because only Load fills schrift and the starting
' colours.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core

Public Class frm_Numbers

    ''' <summary>
    ''' Font name that OK applies to both ASCII and other text. Only Load assigns it, so it stays
    ''' Nothing when setting_chosen matches none of the three branches there.
    ''' </summary>
    Dim schrift As String
    ''' <summary>
    ''' Load and RadioButton6 use this field to read the active presentation's theme. The OK handler
    ''' declares its own local instance instead.
    ''' </summary>
    Private ppt As New PowerPoint.Application
    ''' <summary>
    ''' The colour fields hold OLE colour integers, either from ColorTranslator.ToOle or taken
    ''' directly from a theme colour's RGB property. That is the form PowerPoint's RGB properties
    ''' accept in OK.
    ''' </summary>
    Public choosenshape, choosencolor, choosentextcolor, choosenquantity As Integer

    Private Sub frm_Numbers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only "DE" and "EN" are handled. Any other language value leaves the captions as set in
        ' the designer.
        If localSettings.Default.Sprache = "DE" Then
            Me.Text = "Zahlen" & " (" & localSettings.Default.setting_chosen & ")"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.Text = "Numbers" & " (" & localSettings.Default.setting_chosen & ")"
        End If
        If localSettings.Default.Sprache = "DE" Then
            grp_Form.Text = "Form"
        End If
        If localSettings.Default.Sprache = "EN" Then
            grp_Form.Text = "Shape"
        End If
        If localSettings.Default.Sprache = "DE" Then
            grp_farbe.Text = "Farbe"
        End If
        If localSettings.Default.Sprache = "EN" Then
            grp_farbe.Text = "Color"
        End If
        If localSettings.Default.Sprache = "DE" Then
            grp_Anzahl.Text = "Anzahl"
        End If
        If localSettings.Default.Sprache = "EN" Then
            grp_Anzahl.Text = "Amount"
        End If

        ' The field is set directly as well as through Rad_Kreis, because checking a button that
        ' is already checked raises no CheckedChanged.
        choosenshape = 9
        ' Checking RadioButton6 here can run its handler before the branches below paint
        ' PictureBox1. Each branch therefore assigns choosencolor and choosentextcolor itself.
        RadioButton6.Checked = True
        Rad_Kreis.Checked = True

        choosenquantity = 1
        ' Assigning Value raises ValueChanged only when the value differs, so the field is set
        ' first.
        NumericUpDown1.Value = choosenquantity

        ' If setting_chosen is none of these three values, both colour fields stay at their
        ' Integer default of 0.
        If localSettings.Default.setting_chosen = "CD" Then
            schrift = globalSettings.Default.font_standard.Name
            choosencolor = ColorTranslator.ToOle(globalSettings.Default.number_color1)
            choosentextcolor = ColorTranslator.ToOle(globalSettings.Default.number_color1_front)
            PictureBox1.BackColor = globalSettings.Default.number_color1
            PictureBox2.BackColor = globalSettings.Default.number_color2
            PictureBox3.BackColor = globalSettings.Default.number_color3
        ElseIf localSettings.Default.setting_chosen = "Custom" Then
            schrift = customSettings.Default.font_standard.Name
            choosencolor = ColorTranslator.ToOle(customSettings.Default.number_color1)
            choosentextcolor = ColorTranslator.ToOle(customSettings.Default.number_color1_front)
            PictureBox1.BackColor = customSettings.Default.number_color1
            PictureBox2.BackColor = customSettings.Default.number_color2
            PictureBox3.BackColor = customSettings.Default.number_color3
        ElseIf localSettings.Default.setting_chosen = "Present" Then
            ' MajorFont(1) gives the theme's major font. Accents 1 to 3 fill the boxes, with
            ' FromOle converting the theme's RGB values into .NET colours.
            schrift = ppt.ActivePresentation.SlideMaster.Theme.ThemeFontScheme.MajorFont(1).Name
            PictureBox1.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent1).RGB)
            PictureBox2.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent2).RGB)
            PictureBox3.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent3).RGB)
            ' The fill colour is derived only after PictureBox1 has been painted, so it matches
            ' the first box. The text colour is taken as the raw Light1 RGB value, which is
            ' already an OLE integer.
            choosencolor = ColorTranslator.ToOle(PictureBox1.BackColor)
            choosentextcolor = ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeLight1).RGB
        End If
        ' Focus moves to the quantity box, as it does after every other choice on the form.
        NumericUpDown1.Select()
    End Sub

    Private Sub Rad_Kreis_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rad_Kreis.CheckedChanged
        ' The handler does not test Checked, so it also runs when this button becomes unchecked.
        choosenshape = 9
    End Sub

    Private Sub Rad_Quadrat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rad_Quadrat.CheckedChanged
        ' A BRIRATOR corporate preset replaces the type for the square option with 1.
        choosenshape = 62
        If ThisAddIn.CorporatePreSet = "BRIRATOR" Then
            choosenshape = 1
        End If
        NumericUpDown1.Select()
    End Sub

    Private Sub RadioButton6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.CheckedChanged
        ' The fill colour always comes from the first box, whichever source painted it.
        choosencolor = ColorTranslator.ToOle(PictureBox1.BackColor)
        ' The text colour follows the chosen setting, as in Load.
        If localSettings.Default.setting_chosen = "Custom" Then
            choosentextcolor = ColorTranslator.ToOle(customSettings.Default.number_color1_front)
        ElseIf localSettings.Default.setting_chosen = "Present" Then
            choosentextcolor = ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeLight1).RGB
        Else
            choosentextcolor = ColorTranslator.ToOle(globalSettings.Default.number_color1_front)
        End If
        NumericUpDown1.Select()
    End Sub

    Private Sub RadioButton5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.CheckedChanged
        choosencolor = ColorTranslator.ToOle(PictureBox2.BackColor)
        ' Unlike RadioButton6, this handler always reads the text colour from globalSettings,
        ' whatever setting_chosen is. RadioButton4 does the same.
        choosentextcolor = ColorTranslator.ToOle(globalSettings.Default.number_color2_front)
        NumericUpDown1.Select()
    End Sub

    Private Sub RadioButton4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        choosencolor = ColorTranslator.ToOle(PictureBox3.BackColor)
        choosentextcolor = ColorTranslator.ToOle(globalSettings.Default.number_color3_front)
        NumericUpDown1.Select()
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' The Decimal Value is converted implicitly to Integer. This count sets how many badges OK
        ' adds.
        choosenquantity = NumericUpDown1.Value
    End Sub

    Private Sub btn_Numbers_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Numbers_OK.Click

        'Dokument-Fenster
        Dim ppt As New PowerPoint.Application
        ' Declared as Object, so the name and tags calls below are late-bound and resolved at run
        ' time.
        Dim oShape As Object
        ' These values are in points. They set the badge position, the spacing and the size of 24
        ' by 24.
        Dim TopPos As Short = 5
        Dim LeftOrig As Short = 20
        Dim maxwidth As Short = 24
        Dim maxheight As Short = 24

        'Test ob normale Ansicht aktiv ist
        If ppt.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewNormal Then
            'Test ob eine Präsi offen ist
            If ppt.Presentations.Count = 0 Then

                ' Exit Sub skips Me.Close, so in this case the form stays open.
                If (localSettings.Default.Sprache = "DE") Then
                    MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
                End If
                If (localSettings.Default.Sprache = "EN") Then
                    MsgBox("No presentation found!", MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
                End If
                Exit Sub

            Else

                ' AddShape takes type, left, top, width and height, so every badge sits at left 5
                ' with top 20 + (i - 1) * 30. For three badges the tops are 20, 50 and 80, which
                ' leaves 6 points between 24-point shapes. A quantity of 0 adds nothing, but the
                ' form still closes.
                For i = 1 To choosenquantity
                    oShape = ppt.ActiveWindow.Selection.SlideRange.Shapes.AddShape(choosenshape, TopPos, LeftOrig + (i - 1) * 30, maxwidth, maxheight)
                    ' Selecting the new shape is required because all the formatting below goes
                    ' through ActiveWindow.Selection. Without this step it would change whatever
                    ' was selected before.
                    oShape.Select()

                    With ppt.ActiveWindow

                        .Selection.ShapeRange.TextFrame.AutoSize = PowerPoint.PpAutoSize.ppAutoSizeNone
                        ' The loop counter is converted to text, so the badges read 1 through n.
                        .Selection.TextRange.Text = i
                        .Selection.TextRange.ParagraphFormat.Bullet.Visible = MsoTriState.msoFalse
                        .Selection.TextRange.ParagraphFormat.LineRuleWithin = MsoTriState.msoTrue
                        .Selection.TextRange.ParagraphFormat.SpaceWithin = 1.0#
                        .Selection.TextRange.ParagraphFormat.LineRuleBefore = MsoTriState.msoFalse
                        .Selection.TextRange.ParagraphFormat.SpaceBefore = 0.0#
                        .Selection.TextRange.ParagraphFormat.LineRuleAfter = MsoTriState.msoFalse
                        .Selection.TextRange.ParagraphFormat.SpaceAfter = 0.0#
                        .Selection.TextRange.ParagraphFormat.Alignment = PowerPoint.PpParagraphAlignment.ppAlignCenter
                        .Selection.TextRange.ParagraphFormat.BaseLineAlignment = PowerPoint.PpBaselineAlignment.ppBaselineAlignCenter
                        .Selection.TextRange.Paragraphs(-1, -1).IndentLevel = 1
                        .Selection.TextRange.IndentLevel = 1
                        .Selection.TextRange.Font.Bold = MsoTriState.msoTrue
                        .Selection.TextRange.Font.Underline = MsoTriState.msoFalse
                        .Selection.TextRange.Font.Italic = MsoTriState.msoFalse
                        .Selection.TextRange.Font.Shadow = MsoTriState.msoFalse
                        ' The RGB assignment further down replaces this scheme colour, so the
                        ' final text colour is choosentextcolor.
                        .Selection.TextRange.Font.Color.SchemeColor = PowerPoint.PpColorSchemeIndex.ppBackground
                        .Selection.TextRange.Font.NameAscii = schrift
                        .Selection.TextRange.Font.NameOther = schrift
                        .Selection.TextRange.Font.Color.RGB = choosentextcolor
                        .Selection.TextRange.Font.Size = 16.0#
                        .Selection.TextRange.Font.BaselineOffset = 0.0#

                        .Selection.ShapeRange.Shadow.Visible = MsoTriState.msoFalse
                        .Selection.ShapeRange.Line.Visible = MsoTriState.msoTrue
                        ' Outline and fill use the same colour, so the border does not show as a
                        ' separate edge.
                        .Selection.ShapeRange.Line.ForeColor.RGB = choosencolor
                        ' 16777215 is &HFFFFFF, with all three colour bytes full. The back colours
                        ' matter only for non-solid fills, and Fill.Solid below makes the fill
                        ' solid.
                        .Selection.ShapeRange.Line.BackColor.RGB = 16777215
                        .Selection.ShapeRange.Line.Weight = 1.0#
                        .Selection.ShapeRange.Fill.Visible = MsoTriState.msoTrue
                        .Selection.ShapeRange.Fill.ForeColor.RGB = choosencolor
                        .Selection.ShapeRange.Fill.BackColor.RGB = 16777215

                        .Selection.ShapeRange.TextFrame.MarginLeft = 0.0#
                        .Selection.ShapeRange.TextFrame.MarginRight = 0.0#
                        .Selection.ShapeRange.TextFrame.MarginTop = 0.0#
                        .Selection.ShapeRange.TextFrame.MarginBottom = 0.0#
                        .Selection.ShapeRange.TextFrame.HorizontalAnchor = MsoHorizontalAnchor.msoAnchorCenter
                        .Selection.ShapeRange.TextFrame.VerticalAnchor = MsoVerticalAnchor.msoAnchorMiddle
                        .Selection.ShapeRange.TextFrame.AutoSize = PowerPoint.PpAutoSize.ppAutoSizeNone
                        ' Width and height are set again after the text, margins and anchors,
                        ' which keeps each badge at 24 by 24 points.
                        .Selection.ShapeRange.Width = maxwidth
                        .Selection.ShapeRange.Height = maxheight
                        .Selection.ShapeRange.TextFrame.Ruler.Levels(1).LeftMargin = 0.0#
                        .Selection.ShapeRange.TextFrame.Ruler.Levels(1).FirstMargin = 0.0#
                        .Selection.ShapeRange.TextFrame2.ThreeD.Visible = MsoTriState.msoFalse
                        .Selection.ShapeRange.Reflection.Type = MsoReflectionType.msoReflectionTypeNone
                        .Selection.ShapeRange.Glow.Radius = 0.0#
                        .Selection.ShapeRange.TextFrame2.TextRange.Font.Glow.Radius = 0.0#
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
                        ' With wrapping off, a number of two or more digits stays on one line
                        ' inside the fixed width.
                        .Selection.ShapeRange.TextFrame2.WordWrap = MsoTriState.msoFalse
                        .Selection.ShapeRange.Fill.Solid()
                        .Selection.ShapeRange.TextFrame2.TextRange.Font.Fill.Solid()
                        .Selection.ShapeRange.TextFrame2.TextRange.Font.Shadow.Visible = MsoTriState.msoFalse
                        .Selection.ShapeRange.TextFrame2.TextRange.Font.Shadow.Size = 0.0#
                        ' Every badge gets the same name. The FC_Nummer tag holds the badge's own
                        ' number, and FCTShapeType records the kind of shape, so the badges can be
                        ' told apart by their tags.
                        oShape.name = "FC_Nummer"
                        oShape.tags.add("FC_Nummer", i)
                        oShape.Tags.Add("FCTShapeType", "FC_Nummer")

                    End With

                Next
            End If
        Else
            ' When the view is not normal, only a message is shown, and control then reaches
            ' Me.Close.
            If (localSettings.Default.Sprache = "DE") Then
                MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            End If
            If (localSettings.Default.Sprache = "EN") Then
                MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            End If
        End If

        ' This line is reached both after the badges are added and after the wrong-view message.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clicking a colour swatch checks its radio button, and that button's handler sets the
    ''' colours. Clicking a box that is already checked changes nothing.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        RadioButton6.Checked = True
        NumericUpDown1.Select()
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        RadioButton5.Checked = True
        NumericUpDown1.Select()
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        RadioButton4.Checked = True
        NumericUpDown1.Select()
    End Sub

    ''' <summary>
    ''' The two labels act as clickable captions for the shape radio buttons.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Rad_Kreis.Checked = True
        NumericUpDown1.Select()
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        Rad_Quadrat.Checked = True
        NumericUpDown1.Select()
    End Sub
End Class
