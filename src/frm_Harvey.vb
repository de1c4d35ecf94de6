' Adds Harvey balls (an outlined circle with a filled arc wedge) to the selected PowerPoint slide,
' using choices made in this dialog. Load localizes the captions, sets the default choices and
' fills three colour swatches from one of three palettes. After that, the radio buttons, the
' swatch clicks and the spinner only write the four public fields. The OK handler reads those
' fields and, for each ball, adds a circle and an arc, formats both through the window selection,
' then groups and tags them. It then resets the controls and closes. Every formatting step goes
' through Selection, so each new shape must be selected before it is formatted.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core

Public Class frm_Harvey

    ''' <summary>
    ''' Ball type from 1 to 5, written by the five type radio handlers and read by the OK handler to
    ''' choose the wedge angle; 1 hides the wedge entirely.
    ''' </summary>
    Public choosenharveytype As Integer
    ''' <summary>
    ''' OLE integer colour for the circle's fill, in the form RGB() returns; every path that sets it
    ''' sets it to white.
    ''' </summary>
    Public choosenbackcolor As Integer
    ''' <summary>
    ''' OLE integer colour used for the circle's outline and text and for the wedge's line and fill,
    ''' copied from the swatch that is chosen.
    ''' </summary>
    Public choosenfrontcolor As Integer
    ''' <summary>
    ''' Number of balls to stack; 0 makes the OK loop run no times.
    ''' </summary>
    Public choosenquantity As Integer

    ''' <summary>
    ''' Created with the form and used only by Load to read theme colours; the OK handler declares
    ''' its own local instance with the same name.
    ''' </summary>
    Dim ppt As PowerPoint.Application = New PowerPoint.Application

    Private Sub frm_Harvey_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Captions change only for "DE" or "EN"; any other language value leaves the designer
        ' text.
        If localSettings.Default.Sprache = "DE" Then
            grp_Typ.Text = "Typ"
        End If
        If localSettings.Default.Sprache = "EN" Then
            grp_Typ.Text = "Type"
        End If
        If localSettings.Default.Sprache = "DE" Then
            grp_Farbe.Text = "Farbe"
        End If
        If localSettings.Default.Sprache = "EN" Then
            grp_Farbe.Text = "Color"
        End If
        If localSettings.Default.Sprache = "DE" Then
            grp_Anzahl.Text = "Anzahl"
        End If
        If localSettings.Default.Sprache = "EN" Then
            grp_Anzahl.Text = "Amount"
        End If

        ' These defaults correspond to btn_rad_50 and RadioButton1, the same controls the OK
        ' handler checks again before closing.
        choosenharveytype = 3
        choosenbackcolor = RGB(255, 255, 255)

        choosenquantity = 1

        Me.Text = "Harvey (" & localSettings.Default.setting_chosen & ")"
        ' Picks the palette for the three swatches; a setting other than these three leaves the
        ' swatches and the front colour as they were.
        If localSettings.Default.setting_chosen = "CD" Then
            choosenfrontcolor = ColorTranslator.ToOle(globalSettings.Default.harvey_color1)
            PictureBox1.BackColor = globalSettings.Default.harvey_color1
            PictureBox2.BackColor = globalSettings.Default.harvey_color2
            PictureBox3.BackColor = globalSettings.Default.harvey_color3
        ElseIf localSettings.Default.setting_chosen = "Custom" Then
            choosenfrontcolor = ColorTranslator.ToOle(customSettings.Default.harvey_color1)
            PictureBox1.BackColor = customSettings.Default.harvey_color1
            PictureBox2.BackColor = customSettings.Default.harvey_color2
            PictureBox3.BackColor = customSettings.Default.harvey_color3
        ElseIf localSettings.Default.setting_chosen = "Present" Then
            ' Reads accents 1 to 3 from the active presentation's slide master theme, so a
            ' presentation must be open when the form loads; FromOle turns PowerPoint's integer
            ' colour into a Color.
            PictureBox1.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent1).RGB)
            PictureBox2.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent2).RGB)
            PictureBox3.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(MsoThemeColorSchemeIndex.msoThemeAccent3).RGB)
            ' Set after the swatches because it is read back from PictureBox1.
            choosenfrontcolor = ColorTranslator.ToOle(PictureBox1.BackColor)
        End If

        ' Each handler returns focus here, so keyboard input keeps going to the quantity box.
        NumericUpDown1.Select()

    End Sub

    ''' <summary>
    ''' The type radios map 0, 25, 50, 75 and 100 to types 1 to 5; Checked is not tested, so the
    ''' handler also runs when the button is cleared.
    ''' </summary>
    Private Sub btn_rad_0_CheckedChanged(sender As Object, e As EventArgs) Handles btn_rad_0.CheckedChanged
        choosenharveytype = 1
        NumericUpDown1.Select()
    End Sub

    Private Sub btn_rad_25_CheckedChanged(sender As Object, e As EventArgs) Handles btn_rad_25.CheckedChanged
        choosenharveytype = 2
        NumericUpDown1.Select()
    End Sub

    Private Sub btn_rad_50_CheckedChanged(sender As Object, e As EventArgs) Handles btn_rad_50.CheckedChanged
        choosenharveytype = 3
        NumericUpDown1.Select()
    End Sub

    Private Sub btn_rad_75_CheckedChanged(sender As Object, e As EventArgs) Handles btn_rad_75.CheckedChanged
        choosenharveytype = 4
        NumericUpDown1.Select()
    End Sub

    Private Sub btn_rad_100_CheckedChanged(sender As Object, e As EventArgs) Handles btn_rad_100.CheckedChanged
        choosenharveytype = 5
        NumericUpDown1.Select()
    End Sub

    ''' <summary>
    ''' Takes the colour from the swatch's BackColor, so it follows whichever palette Load put
    ''' there.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        choosenbackcolor = RGB(255, 255, 255)
        choosenfrontcolor = ColorTranslator.ToOle(PictureBox1.BackColor)
        NumericUpDown1.Select()
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        choosenbackcolor = RGB(255, 255, 255)
        choosenfrontcolor = ColorTranslator.ToOle(PictureBox2.BackColor)
        NumericUpDown1.Select()
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        choosenbackcolor = RGB(255, 255, 255)
        choosenfrontcolor = ColorTranslator.ToOle(PictureBox3.BackColor)
        NumericUpDown1.Select()
    End Sub

    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
        ' Value is a Decimal and is converted implicitly into the Integer field.
        choosenquantity = NumericUpDown1.Value
        NumericUpDown1.Select()
    End Sub

    ''' <summary>
    ''' Builds the balls from the four fields, then restores the default choices and closes, except
    ''' when no presentation is open.
    ''' </summary>
    Private Sub btn_Harvey_OK_Click(sender As Object, e As EventArgs) Handles btn_Harvey_OK.Click

        Dim Harvey_circle As Object
        Dim Harvey_filledpart As Object
        Dim Harvey_total As Object

        ' This local instance hides the form-level field for the whole handler.
        Dim ppt As PowerPoint.Application = New PowerPoint.Application

        ' Balls are added only in normal view; any other view shows a message and still resets and
        ' closes the form.
        If ppt.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewNormal Then

            Dim myname(1) As String

            Dim pos_left As Short
            Dim pos_top As Short
            Dim pos_width As Short
            Dim pos_height As Short

            ' Sizes are in points; ball n sits 30 points below ball n-1, e.g. ball 3 has top 20 +
            ' 2 * 30 = 80, leaving a 6-point gap between 24-point balls.
            pos_left = 5
            pos_top = 20
            pos_width = 24
            pos_height = 24

            ' Oval for the ring and arc for the wedge; the four angles are the values written to
            ' the arc's second adjustment.
            Dim base_val As Integer = Microsoft.Office.Core.MsoAutoShapeType.msoShapeOval
            Dim base_val2 As Integer = Microsoft.Office.Core.MsoAutoShapeType.msoShapeArc
            Dim base_adj0 As Integer = 0
            Dim base_adj25 As Integer = 90
            Dim base_adj50 As Integer = 180
            Dim base_adj75 As Integer = 270
            Dim checkloop As Integer

            Dim is_all_empty As Boolean

            ' Exit Sub skips the reset and Me.Close, so the dialog stays open with its current
            ' choices.
            If ppt.Presentations.Count = 0 Then
                If localSettings.Default.Sprache = "DE" Then
                    MsgBox("Keine Presentation geöffnet! Bitte Präsentation öffnen und erneut starten.", 48, "ZalriNo-Toolbar")
                End If
                If localSettings.Default.Sprache = "EN" Then
                    MsgBox("No presentation found! Please open a presentation and restart.", 48, "ZalriNo-Toolbar")
                End If
                Exit Sub
            Else

                For checkloop = 1 To choosenquantity

                    ' Selecting the new circle right away makes every .Selection call below apply
                    ' to it alone.
                    Harvey_circle = ppt.ActiveWindow.Selection.SlideRange.Shapes.AddShape(base_val, pos_left, pos_top + ((checkloop - 1) * 30), pos_width, pos_height)
                    Harvey_circle.Select()
                    With ppt.ActiveWindow
                        ' Text in the ball is centred and bold at 16 points in the front colour;
                        ' zero margins and a middle anchor keep it in the middle of the small
                        ' circle.
                        .Selection.TextRange.Paragraphs(-1, -1).ParagraphFormat.Alignment = PowerPoint.PpParagraphAlignment.ppAlignCenter
                        .Selection.TextRange.ParagraphFormat.LineRuleWithin = MsoTriState.msoTrue
                        .Selection.TextRange.ParagraphFormat.SpaceWithin = 1
                        .Selection.TextRange.ParagraphFormat.LineRuleBefore = MsoTriState.msoFalse
                        .Selection.TextRange.ParagraphFormat.SpaceBefore = 0
                        .Selection.TextRange.ParagraphFormat.LineRuleAfter = MsoTriState.msoFalse
                        .Selection.TextRange.ParagraphFormat.SpaceAfter = 0
                        .Selection.TextRange.ParagraphFormat.Alignment = PowerPoint.PpParagraphAlignment.ppAlignCenter
                        .Selection.TextRange.ParagraphFormat.BaseLineAlignment = PowerPoint.PpBaselineAlignment.ppBaselineAlignAuto
                        'font
                        .Selection.TextRange.Font.Bold = MsoTriState.msoTrue
                        .Selection.TextRange.Font.Underline = MsoTriState.msoFalse
                        .Selection.TextRange.Font.Italic = MsoTriState.msoFalse
                        .Selection.TextRange.Font.Shadow = MsoTriState.msoFalse
                        .Selection.TextRange.Font.Color.SchemeColor = PowerPoint.PpColorSchemeIndex.ppBackground
                        .Selection.TextRange.Font.Color.RGB = choosenfrontcolor
                        .Selection.TextRange.Font.Size = 16
                        .Selection.TextRange.Font.Emboss = MsoTriState.msoFalse
                        .Selection.TextRange.Font.BaselineOffset = 0

                        'objekt

                        .Selection.ShapeRange.Line.Visible = MsoTriState.msoTrue
                        ' The outline takes the front colour while the fill takes
                        ' choosenbackcolor, so the circle reads as a ring around the wedge.
                        .Selection.ShapeRange.Line.ForeColor.RGB = choosenfrontcolor
                        .Selection.ShapeRange.Line.BackColor.RGB = 16777215
                        .Selection.ShapeRange.Line.Weight = 0.75
                        .Selection.ShapeRange.Fill.Visible = MsoTriState.msoTrue
                        .Selection.ShapeRange.Fill.ForeColor.RGB = choosenbackcolor
                        .Selection.ShapeRange.Fill.BackColor.RGB = 16777215
                        .Selection.ShapeRange.TextFrame.MarginLeft = 0
                        .Selection.ShapeRange.TextFrame.MarginRight = 0
                        .Selection.ShapeRange.TextFrame.MarginTop = 0
                        .Selection.ShapeRange.TextFrame.MarginBottom = 0
                        .Selection.ShapeRange.TextFrame.HorizontalAnchor = MsoHorizontalAnchor.msoAnchorNone
                        .Selection.ShapeRange.TextFrame.VerticalAnchor = MsoVerticalAnchor.msoAnchorMiddle
                        .Selection.ShapeRange.TextFrame.AutoSize = PowerPoint.PpAutoSize.ppAutoSizeNone
                        ' Size and position are applied again after the formatting, using the same
                        ' offset as AddShape.
                        .Selection.ShapeRange.Width = pos_width
                        .Selection.ShapeRange.Height = pos_height
                        .Selection.ShapeRange.Left = pos_left
                        .Selection.ShapeRange.Top = pos_top + ((checkloop - 1) * 30)
                        .Selection.ShapeRange.TextFrame.Ruler.Levels(1).LeftMargin = 0
                        .Selection.ShapeRange.TextFrame.Ruler.Levels(1).FirstMargin = 0
                        .Selection.ShapeRange.TextFrame2.ThreeD.Visible = MsoTriState.msoFalse
                        .Selection.ShapeRange.Reflection.Type = MsoReflectionType.msoReflectionTypeNone
                        .Selection.ShapeRange.Glow.Radius = 0
                        .Selection.ShapeRange.Fill.Solid()
                        .Selection.ShapeRange.TextFrame2.TextRange.Font.Fill.Solid()
                        .Selection.ShapeRange.TextFrame2.TextRange.Font.Shadow.Size = 0

                        myname(0) = ppt.ActiveWindow.Selection.SlideRange.Shapes(1).Name

                        ' Names are built from the time and the loop index; the name must be set
                        ' before the grouping step, because Shapes.Range finds shapes by name.
                        Harvey_circle.name = "FC_harvey_kreis" & TimeOfDay & checkloop

                        ' is_all_empty is local to this click and starts False, so only type 1
                        ' hides the wedge's line and fill.
                        If choosenharveytype = 1 Then
                            is_all_empty = True
                        End If

                        ' The wedge is an arc shape placed on the circle's whole box, so its
                        ' angles span the full ball. For a 24 by 24 ball this is the same left,
                        ' top, and 24 by 24.
                        Harvey_filledpart = ppt.ActiveWindow.Selection.SlideRange.Shapes.AddShape(base_val2, pos_left, pos_top + ((checkloop - 1) * 30), pos_width, pos_height)
                        'DO NOTHING ELSE BEFOREHAND!!!
                        Harvey_filledpart.Select()
                        With ppt.ActiveWindow
                            ' Types 2 to 5 set the arc's second adjustment to 0, 90, 180 and 270,
                            ' a 90-degree step per type; e.g. the default type 3 gets 90. Type 1
                            ' also gets 270, but its wedge is hidden.
                            If choosenharveytype = 1 Then
                                .Selection.ShapeRange.Adjustments.Item(2) = base_adj75
                            End If
                            If choosenharveytype = 2 Then
                                .Selection.ShapeRange.Adjustments.Item(2) = base_adj0
                            End If
                            If choosenharveytype = 3 Then
                                .Selection.ShapeRange.Adjustments.Item(2) = base_adj25
                            End If
                            If choosenharveytype = 4 Then
                                .Selection.ShapeRange.Adjustments.Item(2) = base_adj50
                            End If
                            If choosenharveytype = 5 Then
                                .Selection.ShapeRange.Adjustments.Item(2) = base_adj75
                            End If
                            'default settings
                            .Selection.TextRange.Paragraphs(-1, -1).ParagraphFormat.Alignment = PowerPoint.PpParagraphAlignment.ppAlignLeft
                            .Selection.TextRange.ParagraphFormat.LineRuleWithin = MsoTriState.msoTrue
                            .Selection.TextRange.ParagraphFormat.SpaceWithin = 1
                            .Selection.TextRange.ParagraphFormat.LineRuleBefore = MsoTriState.msoFalse
                            .Selection.TextRange.ParagraphFormat.SpaceBefore = 0
                            .Selection.TextRange.ParagraphFormat.LineRuleAfter = MsoTriState.msoFalse
                            .Selection.TextRange.ParagraphFormat.SpaceAfter = 0
                            .Selection.TextRange.ParagraphFormat.Alignment = PowerPoint.PpParagraphAlignment.ppAlignLeft
                            .Selection.TextRange.ParagraphFormat.BaseLineAlignment = PowerPoint.PpBaselineAlignment.ppBaselineAlignAuto
                            'font
                            .Selection.TextRange.Font.Bold = MsoTriState.msoFalse
                            .Selection.TextRange.Font.Underline = MsoTriState.msoFalse
                            .Selection.TextRange.Font.Italic = MsoTriState.msoFalse
                            .Selection.TextRange.Font.Shadow = MsoTriState.msoFalse
                            .Selection.TextRange.Font.Color.SchemeColor = PowerPoint.PpColorSchemeIndex.ppForeground
                            .Selection.TextRange.Font.Color.RGB = 0
                            .Selection.TextRange.Font.Size = 18
                            .Selection.TextRange.Font.Emboss = MsoTriState.msoFalse
                            .Selection.TextRange.Font.BaselineOffset = 0
                            'objekt
                            .Selection.ShapeRange.Shadow.Visible = MsoTriState.msoFalse
                            .Selection.ShapeRange.Line.ForeColor.RGB = choosenfrontcolor
                            ' Line and fill visibility both follow is_all_empty, so a type-1 ball
                            ' keeps the arc shape but draws nothing.
                            .Selection.ShapeRange.Line.Visible = Not is_all_empty
                            .Selection.ShapeRange.Fill.ForeColor.RGB = choosenfrontcolor
                            .Selection.ShapeRange.Fill.Visible = Not is_all_empty
                            .Selection.ShapeRange.TextFrame.MarginLeft = 0
                            .Selection.ShapeRange.TextFrame.MarginRight = 0
                            .Selection.ShapeRange.TextFrame.MarginTop = 0
                            .Selection.ShapeRange.TextFrame.MarginBottom = 0
                            .Selection.ShapeRange.TextFrame.HorizontalAnchor = MsoHorizontalAnchor.msoAnchorNone
                            .Selection.ShapeRange.TextFrame.VerticalAnchor = MsoVerticalAnchor.msoAnchorMiddle
                            .Selection.ShapeRange.TextFrame.AutoSize = PowerPoint.PpAutoSize.ppAutoSizeNone
                            .Selection.ShapeRange.TextFrame.Ruler.Levels(1).LeftMargin = 0
                            .Selection.ShapeRange.TextFrame.Ruler.Levels(1).FirstMargin = 0
                            .Selection.ShapeRange.TextFrame2.ThreeD.Visible = MsoTriState.msoFalse
                            .Selection.ShapeRange.Reflection.Type = MsoReflectionType.msoReflectionTypeNone
                            .Selection.ShapeRange.Glow.Radius = 0
                            .Selection.ShapeRange.Fill.Solid()
                            .Selection.ShapeRange.TextFrame2.TextRange.Font.Fill.Solid()
                            .Selection.ShapeRange.TextFrame2.TextRange.Font.Shadow.Size = 0
                        End With

                        ' Both names are passed to Shapes.Range so the circle and the wedge become
                        ' one group per ball.
                        myname(0) = Harvey_circle.name
                        myname(1) = Harvey_filledpart.name

                        ' The group is named per iteration and tagged FCTShapeType =
                        ' FC_Harveyball, which marks it as a Harvey ball on the slide.
                        Harvey_total = ppt.ActiveWindow.Selection.SlideRange.Shapes.Range(myname).Group
                        Harvey_total.name = "FC_harvey_total" & TimeOfDay & checkloop
                        Harvey_total.Tags.Add("FCTShapeType", "FC_Harveyball")
                        ' The wedge is renamed after grouping and stays a member of the group.
                        Harvey_filledpart.name = "FC_harvey_inhalt" & TimeOfDay & checkloop
                    End With
                Next
            End If
        Else
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte eine Folie in der Standardansicht auswählen.", 48, "ZalriNo-Toolbar")
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please select a slide in standard view.", 48, "ZalriNo-Toolbar")
            End If
        End If

        ' Setting these controls raises their change handlers when a value actually changes, which
        ' returns the fields to type 3, the first swatch's colour and a quantity of 1.
        btn_rad_50.Checked = True
        RadioButton1.Checked = True
        NumericUpDown1.Value = 1

        Me.Close()

    End Sub

    ''' <summary>
    ''' Clicking a swatch checks its radio button, whose handler then copies that swatch's colour
    ''' into choosenfrontcolor.
    ''' </summary>
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        RadioButton1.Checked = True
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs) Handles PictureBox2.Click
        RadioButton2.Checked = True
    End Sub

    Private Sub PictureBox3_Click(sender As Object, e As EventArgs) Handles PictureBox3.Click
        RadioButton3.Checked = True
    End Sub
End Class
