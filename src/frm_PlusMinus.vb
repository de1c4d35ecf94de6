' A dialog where the user picks a base shape, one of three colors, a sign shape and a count, and
' then inserts that many grouped pairs on the current PowerPoint slide. Load translates the group
' captions, sets defaults and fills three color swatches plus three matching text colors from one
' of three sources named by a setting. The radio button and click handlers only update the public
' choosen fields, which hold AutoShape type codes and OLE color integers ready for the interop
' calls. btn_OK_Click reads those fields, formats each new shape through the window selection,
' groups and tags each pair, and closes the form.
Imports Microsoft.Office.Core
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Public Class frm_PlusMinus
    ''' <summary>
    ''' AutoShape type passed as the first argument of AddShape for the base shape of each pair; set
    ''' by Load and by the Rad_Kreis and Rad_Quadrat handlers.
    ''' </summary>
    Public choosenshape As Integer
    ''' <summary>
    ''' OLE color integer from ColorTranslator.ToOle, used for the base shape's fill and line and
    ''' for the sign shape's fill back color.
    ''' </summary>
    Public choosencolor As Integer
    ''' <summary>
    ''' OLE color integer for the base shape's text and the sign shape's fill foreground; the
    ''' rad_Farbe handlers always set it together with choosencolor.
    ''' </summary>
    Public choosentextcolor As Integer
    ''' <summary>
    ''' Number of pairs btn_OK_Click inserts, copied from NumericUpDown1.
    ''' </summary>
    Public choosenquantity As Integer
    ''' <summary>
    ''' AutoShape type for the second shape of each pair, set by the four sign radio handlers.
    ''' </summary>
    Public choosenzeichen As Integer
    ''' <summary>
    ''' Text colors paired with the swatches: textfarbe1 goes with PictureBox5, textfarbe2 with
    ''' PictureBox4 and textfarbe3 with PictureBox3.
    ''' </summary>
    Dim textfarbe1 As Color
    Dim textfarbe2 As Color
    Dim textfarbe3 As Color


    ''' <summary>
    ''' Application object used by Load to read theme colors when the "Present" source is chosen.
    ''' </summary>
    Dim ppt As New PowerPoint.Application


    Private Sub frm_Numbers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Captions are set only for "DE" or "EN"; any other language value leaves the group box
        ' texts unchanged.
        If localSettings.Default.Sprache = "DE" Then
            Me.grp_Form.Text = "Form"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.grp_Form.Text = "Shape"
        End If

        If localSettings.Default.Sprache = "DE" Then
            Me.grp_Farbe.Text = "Farbe"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.grp_Farbe.Text = "Color"
        End If

        If localSettings.Default.Sprache = "DE" Then
            Me.grp_Anzahl.Text = "Anzahl"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.grp_Anzahl.Text = "Amount"
        End If

        If localSettings.Default.Sprache = "DE" Then
            Me.grp_Zeichen.Text = "Zeichen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            Me.grp_Zeichen.Text = "Sign"
        End If

        ' Defaults are assigned directly because setting Checked below raises CheckedChanged only
        ' when the button's state actually changes, so the handlers alone cannot be relied on to
        ' initialize these fields.
        Me.choosenshape = 9
        Me.choosenquantity = 1
        Me.choosenzeichen = 164

        Me.Rad_Kreis.Checked = True
        Me.rad_Minus.Checked = True
        Me.rad_Farbe1.Checked = True

        ' ValueChanged fires only on a change, and choosenquantity already holds the same 1 from
        ' above.
        Me.NumericUpDown1.Value = 1

        ' The title shows which color source is active.
        Me.Text = "Plus / Minus (" & localSettings.Default.setting_chosen & ")"

        ' Each source fills the three swatches and the three text colors. If setting_chosen
        ' matches none of them, the swatches and textfarbe fields keep their prior values and
        ' choosencolor is not assigned here.
        If localSettings.Default.setting_chosen = "CD" Then
            Me.PictureBox5.BackColor = globalSettings.Default.plusminus_color1
            Me.PictureBox4.BackColor = globalSettings.Default.plusminus_color2
            Me.PictureBox3.BackColor = globalSettings.Default.plusminus_color3

            ' Recomputed after the swatches are filled because the rad_Farbe1 check above, if it
            ' raised its handler, read PictureBox5 before it held the configured color.
            choosencolor = System.Drawing.ColorTranslator.ToOle(PictureBox5.BackColor)

            textfarbe1 = globalSettings.Default.plusminus_color1_front
            textfarbe2 = globalSettings.Default.plusminus_color2_front
            textfarbe3 = globalSettings.Default.plusminus_color3_front

        ElseIf localSettings.Default.setting_chosen = "Custom" Then
            Me.PictureBox5.BackColor = customSettings.Default.plusminus_color1
            Me.PictureBox4.BackColor = customSettings.Default.plusminus_color2
            Me.PictureBox3.BackColor = customSettings.Default.plusminus_color3

            choosencolor = System.Drawing.ColorTranslator.ToOle(PictureBox5.BackColor)

            textfarbe1 = customSettings.Default.plusminus_color1_front
            textfarbe2 = customSettings.Default.plusminus_color2_front
            textfarbe3 = customSettings.Default.plusminus_color3_front

        ElseIf localSettings.Default.setting_chosen = "Present" Then
            ' Reads accents 1 to 3 of the active presentation's slide master theme, so this branch
            ' needs an open presentation; the RGB value is an OLE-format integer, converted with
            ' FromOle for the swatch.
            Me.PictureBox5.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent1).RGB)
            Me.PictureBox4.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent2).RGB)
            Me.PictureBox3.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent3).RGB)

            choosencolor = System.Drawing.ColorTranslator.ToOle(PictureBox5.BackColor)

            ' Text colors come from the theme's Light1, Dark1 and Light2 slots, in that order, for
            ' swatches one to three.
            textfarbe1 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeLight1).RGB)
            textfarbe2 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeDark1).RGB)
            textfarbe3 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeLight2).RGB)
        End If

        ' Like choosencolor, derived after the source switch so that it matches swatch one, the
        ' default selection.
        choosentextcolor = ColorTranslator.ToOle(textfarbe1)

        Me.NumericUpDown1.Select()
    End Sub

    ''' <summary>
    ''' One shape type is used normally and another when the add-in's CorporatePreSet equals
    ''' "ESSAI"; the later assignment wins.
    ''' </summary>
    Private Sub Rad_Quadrat_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rad_Quadrat.CheckedChanged
        Me.choosenshape = 62
        If (ThisAddIn.CorporatePreSet = "ESSAI") Then
            Me.choosenshape = 1
        End If
        Me.NumericUpDown1.Select()
    End Sub

    Private Sub Rad_Kreis_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rad_Kreis.CheckedChanged
        Me.choosenshape = 9
        Me.NumericUpDown1.Select()
    End Sub

    ''' <summary>
    ''' Each color handler copies one swatch's back color and its paired text color into the public
    ''' fields as OLE integers, so both always change together, then returns focus to the count box.
    ''' </summary>
    Private Sub rad_Farbe1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Farbe1.CheckedChanged
        Me.choosencolor = System.Drawing.ColorTranslator.ToOle(Me.PictureBox5.BackColor)
        Me.choosentextcolor = System.Drawing.ColorTranslator.ToOle(Me.textfarbe1)
        Me.NumericUpDown1.Select()
    End Sub

    Private Sub rad_Farbe2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Farbe2.CheckedChanged
        Me.choosencolor = System.Drawing.ColorTranslator.ToOle(Me.PictureBox4.BackColor)
        Me.choosentextcolor = System.Drawing.ColorTranslator.ToOle(Me.textfarbe2)
        Me.NumericUpDown1.Select()
    End Sub

    Private Sub rad_Farbe3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Farbe3.CheckedChanged
        Me.choosencolor = System.Drawing.ColorTranslator.ToOle(Me.PictureBox3.BackColor)
        Me.choosentextcolor = System.Drawing.ColorTranslator.ToOle(Me.textfarbe3)
        Me.NumericUpDown1.Select()
    End Sub

    ''' <summary>
    ''' Each sign handler stores the AutoShape type for the shape placed on top of the base shape;
    ''' the number goes straight to AddShape.
    ''' </summary>
    Private Sub rad_Minus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Minus.CheckedChanged
        Me.choosenzeichen = 164
        Me.NumericUpDown1.Select()
    End Sub

    Private Sub rad_Plus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Plus.CheckedChanged
        Me.choosenzeichen = 163
        Me.NumericUpDown1.Select()
    End Sub

    Private Sub rad_Mal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Mal.CheckedChanged
        Me.choosenzeichen = 165
        Me.NumericUpDown1.Select()
    End Sub

    Private Sub rad_Geteilt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Geteilt.CheckedChanged
        Me.choosenzeichen = 166
        Me.NumericUpDown1.Select()
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' CInt converts the Decimal value by rounding to the nearest integer with ties to even,
        ' e.g. 2.5 gives 2.
        Me.choosenquantity = CInt(Me.NumericUpDown1.Value)
        Me.NumericUpDown1.Select()
    End Sub

    ''' <summary>
    ''' Inserts choosenquantity pairs on the selected slide. Each pair is a base shape and a sign
    ''' shape with identical geometry, and every property is set through ActiveWindow.Selection, so
    ''' each new shape must be selected first. With a count of zero the loop body never runs.
    ''' </summary>
    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click
        Dim ppt As New PowerPoint.Application
        Dim shapeA, shapeB As Object
        Dim lastPos As Short
        Dim lastTop As Short
        Dim lastWidth As Short
        Dim lastHeight As Short
        ' Two-element array (upper bound 1) holding the names of the current pair's shapes for
        ' Shapes.Range; it is overwritten on each iteration.
        Dim gruppierung() As String = New String(1) {}

        ' Geometry in points: every pair sits at left 5 with a 24 by 24 size, and pair i has top
        ' 20 + (i - 1) * 30. For example, 3 pairs give tops 20, 50 and 80, leaving 6 points
        ' between pairs.
        lastPos = 5
        lastTop = 20
        lastWidth = 24
        lastHeight = 24

        ' Insertion works through the slide selection of the normal view; any other view shows a
        ' message instead.
        If ppt.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewNormal Then

            For i As Integer = 1 To Me.choosenquantity
                shapeA = ppt.ActiveWindow.Selection.SlideRange.Shapes.AddShape(Me.choosenshape, lastPos, lastTop + (i - 1) * 30, lastWidth, lastHeight)
                ' Selecting makes the new shape the target of every Selection call in the With
                ' block; without it the formatting would land on whatever was selected before.
                shapeA.Select()
                With ppt.ActiveWindow
                    'Ausrichtung setzen
                    .Selection.TextRange.Paragraphs(-1, -1).ParagraphFormat.Alignment = PowerPoint.PpParagraphAlignment.ppAlignCenter
                    'Zeilen- und Absatzabstand
                    .Selection.TextRange.ParagraphFormat.LineRuleWithin = MsoTriState.msoTrue
                    .Selection.TextRange.ParagraphFormat.SpaceWithin = 1
                    .Selection.TextRange.ParagraphFormat.LineRuleBefore = MsoTriState.msoFalse
                    .Selection.TextRange.ParagraphFormat.SpaceBefore = 0
                    .Selection.TextRange.ParagraphFormat.LineRuleAfter = MsoTriState.msoFalse
                    .Selection.TextRange.ParagraphFormat.SpaceAfter = 0
                    .Selection.TextRange.ParagraphFormat.Alignment = PowerPoint.PpParagraphAlignment.ppAlignCenter
                    .Selection.TextRange.ParagraphFormat.BaseLineAlignment = PowerPoint.PpBaselineAlignment.ppBaselineAlignAuto
                    'Schriftart einstellen
                    .Selection.TextRange.Font.Bold = MsoTriState.msoTrue
                    .Selection.TextRange.Font.Underline = MsoTriState.msoFalse
                    .Selection.TextRange.Font.Italic = MsoTriState.msoFalse
                    .Selection.TextRange.Font.Shadow = MsoTriState.msoFalse
                    ' The scheme color is set first and then replaced by the RGB value, so the
                    ' final text color is choosentextcolor.
                    .Selection.TextRange.Font.Color.SchemeColor = PowerPoint.PpColorSchemeIndex.ppBackground
                    .Selection.TextRange.Font.Color.RGB = Me.choosentextcolor
                    .Selection.TextRange.Font.Size = 16
                    .Selection.TextRange.Font.Emboss = MsoTriState.msoFalse
                    .Selection.TextRange.Font.BaselineOffset = 0
                    .Selection.ShapeRange.Shadow.Visible = MsoTriState.msoFalse
                    ' The base shape is filled and outlined in choosencolor, with the outline
                    ' hidden.
                    .Selection.ShapeRange.Line.ForeColor.RGB = Me.choosencolor
                    .Selection.ShapeRange.Line.BackColor.RGB = Me.choosencolor
                    .Selection.ShapeRange.Line.Weight = 1
                    .Selection.ShapeRange.Line.Visible = MsoTriState.msoFalse
                    .Selection.ShapeRange.Fill.Visible = MsoTriState.msoTrue
                    .Selection.ShapeRange.Fill.ForeColor.RGB = Me.choosencolor
                    .Selection.ShapeRange.Fill.BackColor.RGB = Me.choosencolor
                    .Selection.ShapeRange.TextFrame.MarginLeft = 0
                    .Selection.ShapeRange.TextFrame.MarginRight = 0
                    .Selection.ShapeRange.TextFrame.MarginTop = 0
                    .Selection.ShapeRange.TextFrame.MarginBottom = 0
                    .Selection.ShapeRange.TextFrame.HorizontalAnchor = MsoHorizontalAnchor.msoAnchorNone
                    .Selection.ShapeRange.TextFrame.VerticalAnchor = MsoVerticalAnchor.msoAnchorMiddle
                    .Selection.ShapeRange.TextFrame.AutoSize = PowerPoint.PpAutoSize.ppAutoSizeNone
                    .Selection.ShapeRange.TextFrame.Ruler.Levels.Item(1).LeftMargin = 0
                    .Selection.ShapeRange.TextFrame.Ruler.Levels.Item(1).FirstMargin = 0

                    ' Geometry is written again after the text frame settings, repeating the
                    ' values given to AddShape.
                    .Selection.ShapeRange.Width = lastWidth
                    .Selection.ShapeRange.Height = lastHeight
                    .Selection.ShapeRange.Left = lastPos
                    .Selection.ShapeRange.Top = lastTop + (i - 1) * 30

                    .Selection.ShapeRange.TextFrame2.ThreeD.Visible = MsoTriState.msoFalse
                    .Selection.ShapeRange.Reflection.Type = MsoReflectionType.msoReflectionTypeNone
                    .Selection.ShapeRange.Glow.Radius = 0

                    .Selection.ShapeRange.Fill.Solid()
                    .Selection.ShapeRange.TextFrame2.TextRange.Font.Fill.Solid()
                    .Selection.ShapeRange.TextFrame2.TextRange.Font.Shadow.Size = 0

                End With

                ' The sign shape gets the same left, top and size as the base shape, so it lies
                ' exactly over it and is added after it.
                shapeB = ppt.ActiveWindow.Selection.SlideRange.Shapes.AddShape(Me.choosenzeichen, lastPos, lastTop + (i - 1) * 30, lastWidth, lastHeight)
                shapeB.Select()
                With ppt.ActiveWindow
                    'Ausrichtung setzen
                    .Selection.TextRange.Paragraphs(-1, -1).ParagraphFormat.Alignment = PowerPoint.PpParagraphAlignment.ppAlignLeft
                    'Zeilen- und Absatzabstand
                    .Selection.TextRange.ParagraphFormat.LineRuleWithin = MsoTriState.msoTrue
                    .Selection.TextRange.ParagraphFormat.SpaceWithin = 1
                    .Selection.TextRange.ParagraphFormat.LineRuleBefore = MsoTriState.msoFalse
                    .Selection.TextRange.ParagraphFormat.SpaceBefore = 0
                    .Selection.TextRange.ParagraphFormat.LineRuleAfter = MsoTriState.msoFalse
                    .Selection.TextRange.ParagraphFormat.SpaceAfter = 0
                    .Selection.TextRange.ParagraphFormat.Alignment = PowerPoint.PpParagraphAlignment.ppAlignLeft
                    .Selection.TextRange.ParagraphFormat.BaseLineAlignment = PowerPoint.PpBaselineAlignment.ppBaselineAlignAuto
                    'Schriftart einstellen
                    .Selection.TextRange.Font.Bold = MsoTriState.msoFalse
                    .Selection.TextRange.Font.Underline = MsoTriState.msoFalse
                    .Selection.TextRange.Font.Italic = MsoTriState.msoFalse
                    .Selection.TextRange.Font.Shadow = MsoTriState.msoFalse
                    ' The sign shape's own text is set to black at size 18; what the user sees of
                    ' the sign comes from its fill below.
                    .Selection.TextRange.Font.Color.SchemeColor = PowerPoint.PpColorSchemeIndex.ppForeground
                    .Selection.TextRange.Font.Color.RGB = 0
                    .Selection.TextRange.Font.Size = 18
                    .Selection.TextRange.Font.Emboss = MsoTriState.msoFalse
                    .Selection.TextRange.Font.BaselineOffset = 0
                    .Selection.ShapeRange.Shadow.Visible = MsoTriState.msoFalse
                    .Selection.ShapeRange.Line.ForeColor.RGB = Me.choosentextcolor
                    .Selection.ShapeRange.Line.BackColor.RGB = Me.choosencolor
                    .Selection.ShapeRange.Line.Weight = 1
                    .Selection.ShapeRange.Line.Visible = MsoTriState.msoFalse
                    .Selection.ShapeRange.Fill.Visible = MsoTriState.msoTrue
                    ' The sign is filled with choosentextcolor, the same color used for the base
                    ' shape's text, while its fill back color is the base color.
                    .Selection.ShapeRange.Fill.ForeColor.RGB = Me.choosentextcolor
                    .Selection.ShapeRange.Fill.BackColor.RGB = Me.choosencolor
                    .Selection.ShapeRange.TextFrame.MarginLeft = 0
                    .Selection.ShapeRange.TextFrame.MarginRight = 0
                    .Selection.ShapeRange.TextFrame.MarginTop = 0
                    .Selection.ShapeRange.TextFrame.MarginBottom = 0
                    .Selection.ShapeRange.TextFrame.HorizontalAnchor = MsoHorizontalAnchor.msoAnchorNone
                    .Selection.ShapeRange.TextFrame.VerticalAnchor = MsoVerticalAnchor.msoAnchorMiddle
                    .Selection.ShapeRange.TextFrame.AutoSize = PowerPoint.PpAutoSize.ppAutoSizeNone
                    .Selection.ShapeRange.TextFrame.Ruler.Levels.Item(1).LeftMargin = 0
                    .Selection.ShapeRange.TextFrame.Ruler.Levels.Item(1).FirstMargin = 0

                    .Selection.ShapeRange.Width = lastWidth
                    .Selection.ShapeRange.Height = lastHeight
                    .Selection.ShapeRange.Left = lastPos
                    .Selection.ShapeRange.Top = lastTop + (i - 1) * 30

                    .Selection.ShapeRange.TextFrame2.ThreeD.Visible = MsoTriState.msoFalse
                    .Selection.ShapeRange.Reflection.Type = MsoReflectionType.msoReflectionTypeNone
                    .Selection.ShapeRange.Glow.Radius = 0

                    .Selection.ShapeRange.Fill.Solid()
                    .Selection.ShapeRange.TextFrame2.TextRange.Font.Fill.Solid()
                    .Selection.ShapeRange.TextFrame2.TextRange.Font.Shadow.Size = 0

                End With

                ' Names are read only after both shapes exist. Range with the string array takes
                ' both, and Group returns the new group shape, which then receives the tag key and
                ' value.
                gruppierung(0) = shapeA.name
                gruppierung(1) = shapeB.name
                ppt.ActiveWindow.Selection.SlideRange.Shapes.Range(gruppierung).Group().Tags.Add("FCTShapeType", "FC_Plusminus")

            Next

        Else
            ' Only "DE" and "EN" produce a message; for any other language value nothing is shown.
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, "ZalriNo-Toolbar")
            End If
        End If
        ' The form closes in both branches, whether or not shapes were inserted.
        Me.Close()

    End Sub


    ''' <summary>
    ''' Clicking a swatch checks its radio button, which runs the matching color handler if the
    ''' state changes.
    ''' </summary>
    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Me.rad_Farbe1.Checked = True
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Me.rad_Farbe2.Checked = True
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Me.rad_Farbe3.Checked = True
    End Sub

    ''' <summary>
    ''' The labels next to the shape options check the matching shape radio button.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Me.Rad_Kreis.Checked = True
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        Me.Rad_Quadrat.Checked = True
    End Sub


    ''' <summary>
    ''' The sign pictures check the matching sign radio button, which then sets choosenzeichen
    ''' through its handler.
    ''' </summary>
    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Me.rad_Minus.Checked = True
    End Sub

    Private Sub PictureBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        Me.rad_Plus.Checked = True
    End Sub

    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        Me.rad_Plus.Checked = True
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.rad_Mal.Checked = True
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Me.rad_Geteilt.Checked = True
    End Sub
End Class
