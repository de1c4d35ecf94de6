' Adds status boxes to the active slide and handles the ribbon buttons for Harvey boxes and
' numbering. status_insert draws a bordered rectangle. Except for "status_neut", it puts a
' Wingdings symbol in a text box over that rectangle and groups the two shapes. It tags the group
' so later code can recognise it. The two button handlers change recognised shapes in the current
' selection in place, and open a dialog only when nothing in the selection matches. Every entry
' point checks, in this order, that a licence is valid, that a presentation is open and that a
' slide in normal view is active, before it touches the selection.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports System.Drawing

Partial Public Class Ribbon
    Implements Microsoft.Office.Core.IRibbonExtensibility



#Region "Statuspunkt einfügen"
    ''' <summary>
    ''' Draws a status element at (links, oben) with width breit and height hoch. "status_neut"
    ''' produces only the rectangle, "status_open" produces the Kreuz variant, and any other value
    ''' of statusart produces the Haken variant. Every later step acts on
    ''' ppt.ActiveWindow.Selection, so each new shape is selected before it is formatted.
    ''' </summary>
    Public Sub status_insert(ByVal statusart As String, ByVal links As Integer, ByVal oben As Integer, ByVal hoch As Integer, ByVal breit As Integer)
        Dim farbe As Color
        Dim dicke As Decimal

        ' Without a licence the sub shows the expiry info and returns before anything is created.
        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If

        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("No presentation found!", MsgBoxStyle.Exclamation, TOOLBARNAME)
            Exit Sub
        End If


        ' Errors are suppressed while the active slide is probed. If reading
        ' ActiveSlide.Shapes.Count fails, Resume Next continues into the If body, so the message
        ' is shown and the sub exits. Normal error handling is restored afterwards.
        On Error Resume Next
        If IsError(ActiveSlide.Shapes.Count) Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            Exit Sub
        End If
        On Error GoTo 0

        Dim statusSchriftgröße As Integer
        Dim statusWingding As Integer
        Dim statusWingdingSchrift As String
        Dim statusGruppe
        Dim statusNamen(1) As String

        Dim Kasten
        Dim statusText
        Dim statusKreuz

        ' The font size of 24 and the border weight of 2 are defaults. For "CD" and "Custom" the
        ' border weight is replaced by the stored setting.
        ReDim statusNamen(1)
        statusSchriftgröße = 24
        dicke = 2


        'Farbe
        If localSettings.Default.setting_chosen = "CD" Then
            ' Border colour and weight depend on setting_chosen: "CD" reads globalSettings,
            ' "Custom" reads customSettings, and "Present" takes the theme's Dark1 colour with a
            ' fixed weight of 2. For any other value, farbe keeps its default and dicke stays 2.
            farbe = globalSettings.Default.status_farbe_box
            dicke = globalSettings.Default.status_randdicke
        ElseIf localSettings.Default.setting_chosen = "Custom" Then
            farbe = customSettings.Default.status_farbe_box
            dicke = customSettings.Default.status_randdicke
        ElseIf localSettings.Default.setting_chosen = "Present" Then
            ' The theme colour's RGB is an OLE colour integer, so FromOle turns it into a
            ' System.Drawing.Color. ToOle turns it back into an OLE colour when the border is set.
            farbe = System.Drawing.ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeDark1).RGB)
            dicke = 2
        End If

        ' AddShape takes left, top, width, height, so breit is the width and hoch is the height of
        ' the rectangle.
        Kasten = ppt.ActiveWindow.Selection.SlideRange.Shapes.AddShape(MsoAutoShapeType.msoShapeRectangle, links, oben, breit, hoch)
        ' Selecting the rectangle makes it the target of the Selection-based tagging and
        ' formatting that follow.
        Kasten.select()
        ppt.ActiveWindow.Selection.ShapeRange.Tags.Add("FCTShapeType", "Status_Kasten")

        ' Gives the rectangle a solid white fill and the chosen border. It zeroes all text
        ' margins, centres any text both ways and switches off 3D, reflection, glow, strike,
        ' underline, caps, soft edges and shadow, so inherited default styles do not show.
        With ppt.ActiveWindow.Selection.ShapeRange(1)
            .TextFrame.AutoSize = PowerPoint.PpAutoSize.ppAutoSizeNone
            .Fill.ForeColor.RGB = RGB(255, 255, 255)
            .Line.ForeColor.RGB = ColorTranslator.ToOle(farbe)
            .Line.Weight = CSng(dicke)
            .TextFrame.MarginLeft = 0
            .TextFrame.MarginRight = 0
            .TextFrame.MarginTop = 0
            .TextFrame.MarginBottom = 0
            .TextFrame.HorizontalAnchor = Microsoft.Office.Core.MsoHorizontalAnchor.msoAnchorCenter
            .TextFrame.VerticalAnchor = Microsoft.Office.Core.MsoVerticalAnchor.msoAnchorMiddle
            .TextFrame.Ruler.Levels.Item(1).LeftMargin = 0
            .TextFrame.Ruler.Levels.Item(1).FirstMargin = 0
            .TextFrame2.ThreeD.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
            .Reflection.Type = Microsoft.Office.Core.MsoReflectionType.msoReflectionTypeNone
            .Reflection.Type = Microsoft.Office.Core.MsoReflectionType.msoReflectionTypeNone
            .Glow.Radius = 0
            .TextFrame2.TextRange.Font.Glow.Radius = 0
            .TextFrame2.TextRange.Font.DoubleStrikeThrough = Microsoft.Office.Core.MsoTriState.msoFalse
            .TextFrame2.TextRange.Font.Reflection.Type = Microsoft.Office.Core.MsoReflectionType.msoReflectionTypeNone
            .TextFrame2.TextRange.Font.StrikeThrough = Microsoft.Office.Core.MsoTriState.msoFalse
            .TextFrame2.TextRange.Font.Strike = Microsoft.Office.Core.MsoTextStrike.msoNoStrike
            .TextFrame2.TextRange.Font.Subscript = Microsoft.Office.Core.MsoTriState.msoFalse
            .TextFrame2.TextRange.Font.Superscript = Microsoft.Office.Core.MsoTriState.msoFalse
            .TextFrame2.TextRange.Font.UnderlineStyle = Microsoft.Office.Core.MsoTextUnderlineType.msoNoUnderline
            .TextFrame2.TextRange.Font.Allcaps = Microsoft.Office.Core.MsoTriState.msoFalse
            .TextFrame2.TextRange.Font.SoftEdgeFormat = Microsoft.Office.Core.MsoSoftEdgeType.msoSoftEdgeTypeNone
            .TextFrame2.Orientation = Microsoft.Office.Core.MsoTextOrientation.msoTextOrientationHorizontal
            .Fill.Solid()
            .TextFrame2.TextRange.Font.Fill.Solid()
            .TextFrame2.TextRange.Font.Shadow.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
            .TextFrame2.TextRange.Font.Shadow.Size = 0.0!
        End With

        ' The time-of-day suffix gives the rectangle its own name, which is later used to address
        ' it in Shapes.Range when the group is built.
        Kasten.name = statusart & TimeOfDay
        ' The neutral variant stops here: the rectangle stays alone and ungrouped, and it is left
        ' selected.
        If statusart = "status_neut" Then
            Kasten.select()
            Exit Sub
        End If


        ' Every statusart other than "status_open" takes this branch, which adds the Haken symbol
        ' and returns before the Kreuz branch.
        If statusart <> "status_open" Then

            'Hakensetting
            statusWingding = 252
            statusWingdingSchrift = "Wingdings"

            'Farbe
            If localSettings.Default.setting_chosen = "CD" Then
                ' For "Present" the symbol colour comes from globalSettings, although the
                ' rectangle border above used the theme colour.
                farbe = globalSettings.Default.status_farbe_haken
            ElseIf localSettings.Default.setting_chosen = "Custom" Then
                farbe = customSettings.Default.status_farbe_haken
            ElseIf localSettings.Default.setting_chosen = "Present" Then
                farbe = globalSettings.Default.status_farbe_haken
            End If

            'Haken einfügen in Textbox
            statusText = ppt.ActiveWindow.Selection.SlideRange.Shapes.AddTextbox(Microsoft.Office.Core.MsoTextOrientation.msoTextOrientationHorizontal, links, oben, hoch, breit)
            statusText.Select()

            ' The tag marks the text box on its own, apart from the group tag set later.
            ppt.ActiveWindow.Selection.ShapeRange.Tags.Add("FCTShapeType", "Status_Haken")

            With ppt.ActiveWindow.Selection.ShapeRange

                ' Font size, a 1 pt left and 2 pt top margin, no autosize and centred anchoring
                ' place the symbol in the middle of the box, which is the same size as the
                ' rectangle. The effect reset matches the one used for the rectangle.
                .TextFrame.TextRange.Font.Size = statusSchriftgröße
                .TextFrame.MarginLeft = 1
                .TextFrame.MarginRight = 0
                .TextFrame.MarginTop = 2
                .TextFrame.MarginBottom = 0
                .TextFrame.AutoSize = PowerPoint.PpAutoSize.ppAutoSizeNone
                .TextFrame.HorizontalAnchor = Microsoft.Office.Core.MsoHorizontalAnchor.msoAnchorCenter
                .TextFrame.VerticalAnchor = Microsoft.Office.Core.MsoVerticalAnchor.msoAnchorMiddle
                .TextFrame.Ruler.Levels.Item(1).LeftMargin = 0
                .TextFrame.Ruler.Levels.Item(1).FirstMargin = 0
                .TextFrame2.ThreeD.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
                .Reflection.Type = Microsoft.Office.Core.MsoReflectionType.msoReflectionTypeNone
                .Reflection.Type = Microsoft.Office.Core.MsoReflectionType.msoReflectionTypeNone
                .Glow.Radius = 0
                .TextFrame2.TextRange.Font.Glow.Radius = 0
                .TextFrame2.TextRange.Font.DoubleStrikeThrough = Microsoft.Office.Core.MsoTriState.msoFalse
                .TextFrame2.TextRange.Font.Reflection.Type = Microsoft.Office.Core.MsoReflectionType.msoReflectionTypeNone
                .TextFrame2.TextRange.Font.StrikeThrough = Microsoft.Office.Core.MsoTriState.msoFalse
                .TextFrame2.TextRange.Font.Strike = Microsoft.Office.Core.MsoTextStrike.msoNoStrike
                .TextFrame2.TextRange.Font.Subscript = Microsoft.Office.Core.MsoTriState.msoFalse
                .TextFrame2.TextRange.Font.Superscript = Microsoft.Office.Core.MsoTriState.msoFalse
                .TextFrame2.TextRange.Font.UnderlineStyle = Microsoft.Office.Core.MsoTextUnderlineType.msoNoUnderline
                .TextFrame2.TextRange.Font.Allcaps = Microsoft.Office.Core.MsoTriState.msoFalse
                .TextFrame2.TextRange.Font.SoftEdgeFormat = Microsoft.Office.Core.MsoSoftEdgeType.msoSoftEdgeTypeNone
                .TextFrame2.Orientation = Microsoft.Office.Core.MsoTextOrientation.msoTextOrientationHorizontal
                .TextFrame2.TextRange.Font.Fill.Solid()
                .TextFrame2.TextRange.Font.Shadow.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
                .TextFrame2.TextRange.Font.Shadow.Size = 0.0!
            End With
            ' Characters(1, 0) is an empty insertion point at the start. Colouring the selection
            ' there and then calling InsertSymbol gives the inserted symbol that colour. msoTrue
            ' passes the character as Unicode.
            ppt.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Characters(1, 0).Select()
            ppt.ActiveWindow.Selection.TextRange.Font.Color.RGB = System.Drawing.ColorTranslator.ToOle(farbe)
            ppt.ActiveWindow.Selection.TextRange.InsertSymbol(statusWingdingSchrift, statusWingding, Microsoft.Office.Core.MsoTriState.msoTrue)

            ' Because autosize is off, width and height are set explicitly so the text box covers
            ' exactly the rectangle's area.
            ppt.ActiveWindow.Selection.ShapeRange(1).width = breit
            ppt.ActiveWindow.Selection.ShapeRange(1).height = hoch

            ' Both shapes are collected by name: the text box first, then the rectangle.
            ' Shapes.Range(array).Group then joins them into one shape.
            statusNamen(0) = statusText.name
            statusNamen(1) = Kasten.name

            statusGruppe = ppt.ActiveWindow.Selection.SlideRange.Shapes.Range(statusNamen).Group
            statusGruppe.select()
            ' The group takes statusart as its name, without the time suffix. Its tag tells later
            ' code that this is a grouped Haken status.
            statusGruppe.name = statusart

            statusGruppe.tags.add("FCTShapeType", "FC_Status_Haken")
            ' Returning here keeps the Kreuz branch below from adding a second symbol.
            Exit Sub
        End If


        'Kreuzsetting
        statusWingding = 251
        statusWingdingSchrift = "Wingdings"

        'Farbe
        If localSettings.Default.setting_chosen = "CD" Then
            farbe = globalSettings.Default.status_farbe_kreuz
        ElseIf localSettings.Default.setting_chosen = "Custom" Then
            farbe = customSettings.Default.status_farbe_kreuz
        ElseIf localSettings.Default.setting_chosen = "Present" Then
            ' As with the Haken branch, "Present" uses the global Kreuz colour, not a theme
            ' colour.
            farbe = globalSettings.Default.status_farbe_kreuz
        End If

        'Kreuz einfügen in Textbox
        statusKreuz = ppt.ActiveWindow.Selection.SlideRange.Shapes.AddTextbox(Microsoft.Office.Core.MsoTextOrientation.msoTextOrientationHorizontal, links, oben, hoch, breit)
        statusKreuz.Select()

        ppt.ActiveWindow.Selection.ShapeRange.Tags.Add("FCTShapeType", "Status_Kreuz")

        With ppt.ActiveWindow.Selection.ShapeRange

            .TextFrame.TextRange.Font.Size = statusSchriftgröße
            ' Left margin 0 and top margin 1 differ from the Haken box (1 and 2) to centre this
            ' symbol.
            .TextFrame.MarginLeft = 0
            .TextFrame.MarginRight = 0
            .TextFrame.MarginTop = 1
            .TextFrame.MarginBottom = 0
            .TextFrame.AutoSize = PowerPoint.PpAutoSize.ppAutoSizeNone
            .TextFrame.HorizontalAnchor = Microsoft.Office.Core.MsoHorizontalAnchor.msoAnchorCenter
            .TextFrame.VerticalAnchor = Microsoft.Office.Core.MsoVerticalAnchor.msoAnchorMiddle
            .TextFrame.Ruler.Levels.Item(1).LeftMargin = 0
            .TextFrame.Ruler.Levels.Item(1).FirstMargin = 0
            .TextFrame2.ThreeD.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
            .Reflection.Type = Microsoft.Office.Core.MsoReflectionType.msoReflectionTypeNone
            .Reflection.Type = Microsoft.Office.Core.MsoReflectionType.msoReflectionTypeNone
            .Glow.Radius = 0
            .TextFrame2.TextRange.Font.Glow.Radius = 0
            .TextFrame2.TextRange.Font.DoubleStrikeThrough = Microsoft.Office.Core.MsoTriState.msoFalse
            .TextFrame2.TextRange.Font.Reflection.Type = Microsoft.Office.Core.MsoReflectionType.msoReflectionTypeNone
            .TextFrame2.TextRange.Font.StrikeThrough = Microsoft.Office.Core.MsoTriState.msoFalse
            .TextFrame2.TextRange.Font.Strike = Microsoft.Office.Core.MsoTextStrike.msoNoStrike
            .TextFrame2.TextRange.Font.Subscript = Microsoft.Office.Core.MsoTriState.msoFalse
            .TextFrame2.TextRange.Font.Superscript = Microsoft.Office.Core.MsoTriState.msoFalse
            .TextFrame2.TextRange.Font.UnderlineStyle = Microsoft.Office.Core.MsoTextUnderlineType.msoNoUnderline
            .TextFrame2.TextRange.Font.Allcaps = Microsoft.Office.Core.MsoTriState.msoFalse
            .TextFrame2.TextRange.Font.SoftEdgeFormat = Microsoft.Office.Core.MsoSoftEdgeType.msoSoftEdgeTypeNone
            .TextFrame2.Orientation = Microsoft.Office.Core.MsoTextOrientation.msoTextOrientationHorizontal
            .TextFrame2.TextRange.Font.Fill.Solid()
            .TextFrame2.TextRange.Font.Shadow.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
            .TextFrame2.TextRange.Font.Shadow.Size = 0.0!
        End With
        ' The colour is applied at an empty insertion point before the symbol goes in, so the
        ' symbol takes that colour.
        ppt.ActiveWindow.Selection.ShapeRange.TextFrame.TextRange.Characters(1, 0).Select()
        ppt.ActiveWindow.Selection.TextRange.Font.Color.RGB = System.Drawing.ColorTranslator.ToOle(farbe)
        ppt.ActiveWindow.Selection.TextRange.InsertSymbol(statusWingdingSchrift, statusWingding, Microsoft.Office.Core.MsoTriState.msoTrue)

        ppt.ActiveWindow.Selection.ShapeRange(1).width = breit
        ppt.ActiveWindow.Selection.ShapeRange(1).height = hoch

        ' Text box first, rectangle second. The group is then named after statusart and tagged as
        ' a grouped Kreuz status.
        statusNamen(0) = statusKreuz.name
        statusNamen(1) = Kasten.name

        statusGruppe = ppt.ActiveWindow.Selection.SlideRange.Shapes.Range(statusNamen).Group
        statusGruppe.select()
        statusGruppe.name = statusart

        statusGruppe.tags.add("FCTShapeType", "FC_Status_Kreuz")

    End Sub

#End Region

#Region "Harvey Kästen"

    ''' <summary>
    ''' Entry is allowed with either the full licence or the single "Harvey" licence. Only when both
    ''' checks fail does the sub show the expiry info and stop.
    ''' </summary>
    Public Sub btn_Harvey_click(ByVal control As Microsoft.Office.Core.IRibbonControl)

        If licence_ok() = False And licence_single_ok("Harvey") = False Then
            ablaufinfo()
            Exit Sub
        End If

        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("Please open a presentation.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            Exit Sub
        End If


        On Error Resume Next
        ' The same probe as in status_insert: a failed shape count falls into the If body, shows
        ' the message and returns.
        If IsError(ActiveSlide.Shapes.Count) Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            Exit Sub
        End If
        On Error GoTo 0

        Dim i As Integer
        Dim chk As Boolean = False

        ' A non-empty shape selection is searched for Harvey groups, which are shapes whose name
        ' starts with "FC_harvey_total". Each match is stepped one stage and the dialog is
        ' skipped. A non-shape selection always opens the dialog, and an empty shape selection
        ' does nothing.
        With ppt.ActiveWindow.Selection
            If .Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
                If .ShapeRange.Count <> 0 Then
                    For i = 1 To ppt.ActiveWindow.Selection.ShapeRange.Count
                        ' Errors stay suppressed inside the loop, so a matched shape without
                        ' GroupItems or adjustments is passed over without stopping the loop.
                        On Error Resume Next
                        If Left(ppt.ActiveWindow.Selection.ShapeRange(i).Name, 15) = "FC_harvey_total" Then

                            ' The second group item's Adjustments(2) is advanced by 30 per click
                            ' with its fill shown. At -90 the fill toggles: visible turns hidden
                            ' without moving, and hidden turns visible and moves on. For example
                            ' -150 gives -120, then -90, then the fill is hidden at -90, then the
                            ' next click shows it at -60.
                            If ppt.ActiveWindow.Selection.ShapeRange(i).GroupItems(2).Adjustments(2) <> -90 Then
                                ppt.ActiveWindow.Selection.ShapeRange(i).GroupItems(2).Shadow.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
                                ppt.ActiveWindow.Selection.ShapeRange(i).GroupItems(2).Fill.Visible = Microsoft.Office.Core.MsoTriState.msoTrue
                                ppt.ActiveWindow.Selection.ShapeRange(i).GroupItems(2).Adjustments(2) = ppt.ActiveWindow.Selection.ShapeRange(i).GroupItems(2).Adjustments(2) + 30
                            ElseIf ppt.ActiveWindow.Selection.ShapeRange(i).GroupItems(2).Adjustments(2) = -90 Then
                                ' Fill.Visible equal to 0 is msoFalse, meaning the fill is
                                ' currently hidden.
                                If ppt.ActiveWindow.Selection.ShapeRange(i).GroupItems(2).Fill.Visible = 0 Then
                                    ppt.ActiveWindow.Selection.ShapeRange(i).GroupItems(2).Shadow.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
                                    ppt.ActiveWindow.Selection.ShapeRange(i).GroupItems(2).Fill.Visible = Microsoft.Office.Core.MsoTriState.msoTrue
                                    ppt.ActiveWindow.Selection.ShapeRange(i).GroupItems(2).Adjustments(2) = ppt.ActiveWindow.Selection.ShapeRange(i).GroupItems(2).Adjustments(2) + 30
                                Else
                                    ppt.ActiveWindow.Selection.ShapeRange(i).GroupItems(2).Shadow.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
                                    ppt.ActiveWindow.Selection.ShapeRange(i).GroupItems(2).Fill.Visible = Microsoft.Office.Core.MsoTriState.msoFalse
                                End If
                            End If
                            ' Marks that at least one Harvey group was changed, so the dialog is
                            ' not opened afterwards.
                            chk = True
                        End If
                    Next

                    If chk = True Then
                        Exit Sub
                    End If

                    ' The shapes were selected but none was a Harvey group, so the dialog opens to
                    ' create a new one.
                    harveyinstanz.ShowDialog()
                End If
            Else
                harveyinstanz.ShowDialog()
            End If
        End With

    End Sub


#End Region

#Region "Nummerierung"

    ''' <summary>
    ''' Number shapes in the selection are incremented in place. If none is found, the numbering
    ''' dialog opens. Unlike the Harvey button, only the full licence is accepted here.
    ''' </summary>
    Public Sub btn_Numbers_click(ByVal control As Microsoft.Office.Core.IRibbonControl)

        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If


        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("Please open a presentation.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            Exit Sub
        End If


        On Error Resume Next
        If IsError(ActiveSlide.Shapes.Count) Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            Exit Sub
        End If
        On Error GoTo 0

        Dim hzch As Integer = 0
        Dim chk As Boolean = False

        With ppt.ActiveWindow.Selection
            If .Type = PowerPoint.PpSelectionType.ppSelectionShapes Then
                ' A single selected shape counts as a number if its name starts with "FC_Nummer"
                ' or it has a non-empty "FC_Nummer" tag.
                If .ShapeRange.Count = 1 Then
                    If Left(ppt.ActiveWindow.Selection.ShapeRange(1).Name, 9) = "FC_Nummer" Or ppt.ActiveWindow.Selection.ShapeRange(1).Tags("FC_Nummer") <> "" Then
                        On Error Resume Next
                        ' The text is parsed with CDbl, increased by one and written back: "9"
                        ' becomes "10". If the text is not numeric, the assignment fails under
                        ' Resume Next and the text stays as it was.
                        ppt.ActiveWindow.Selection.ShapeRange(1).TextFrame.TextRange.Text = CDbl(ppt.ActiveWindow.Selection.ShapeRange(1).TextFrame.TextRange.Text) + 1
                        ' The tag is kept equal to the displayed text, so it always carries the
                        ' current number. After a failed parse it is synced to the unchanged text.
                        If ppt.ActiveWindow.Selection.ShapeRange(1).Tags("FC_Nummer") <> ppt.ActiveWindow.Selection.ShapeRange(1).TextFrame.TextRange.Text Then
                            ppt.ActiveWindow.Selection.ShapeRange(1).Tags.Add("FC_Nummer", ppt.ActiveWindow.Selection.ShapeRange(1).TextFrame.TextRange.Text)
                        End If
                        Exit Sub
                    End If
                    ' A single shape that is not a number shape opens the dialog.
                    numberinstanz.ShowDialog()
                Else
                    ' With zero or several shapes selected, every number shape is incremented on
                    ' its own and others are left alone. A selection of zero shapes runs no
                    ' iterations and so reaches the dialog.
                    For hzch = 1 To ppt.ActiveWindow.Selection.ShapeRange.Count
                        On Error Resume Next
                        If Left(ppt.ActiveWindow.Selection.ShapeRange(hzch).Name, 9) = "FC_Nummer" Or ppt.ActiveWindow.Selection.ShapeRange(hzch).Tags("FC_Nummer") <> "" Then
                            ppt.ActiveWindow.Selection.ShapeRange(hzch).TextFrame.TextRange.Text = CDbl(ppt.ActiveWindow.Selection.ShapeRange(hzch).TextFrame.TextRange.Text) + 1
                            If ppt.ActiveWindow.Selection.ShapeRange(hzch).Tags("FC_Nummer") <> ppt.ActiveWindow.Selection.ShapeRange(hzch).TextFrame.TextRange.Text Then
                                ppt.ActiveWindow.Selection.ShapeRange(hzch).Tags.Add("FC_Nummer", ppt.ActiveWindow.Selection.ShapeRange(hzch).TextFrame.TextRange.Text)
                            End If
                            chk = True
                        End If
                    Next
                    ' The dialog opens only when none of the selected shapes was a number shape.
                    If chk = True Then
                        Exit Sub
                    End If
                    numberinstanz.ShowDialog()
                End If
            Else
                ' A selection that is not shapes, such as text or slides, always opens the
                ' numbering dialog.
                numberinstanz.ShowDialog()
            End If
        End With


    End Sub

#End Region


End Class
