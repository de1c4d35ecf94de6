' Lets the user pick a background shape, one of three colour pairs, an arrow direction and a
' count, then draws that many arrow icons on the current slide in PowerPoint. Load sets the public
' choosen* fields to defaults and reads the colour pairs from one of three sources. The radio,
' picture-box, label and up-down handlers only overwrite those fields. btn_OK_Click then reads all
' of them to build the shapes. Each icon is a filled shape with a smaller arrow on top, grouped
' and tagged, and the icons are stacked vertically before the form closes.
Option Explicit On
Imports System.Resources
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint
Imports Office = Microsoft.Office.Core


Public Class frm_Pfeile
    ''' <summary>
    ''' Selection state shared between the handlers and btn_OK_Click. The shape and arrow fields
    ''' hold AutoShape type codes passed straight to AddShape. The two colour fields hold OLE colour
    ''' values from ColorTranslator.ToOle. choosenquantity is the number of icons drawn.
    ''' </summary>
    Public choosenshape As Integer, choosencolor As Integer, choosentextcolor As Integer, choosenquantity As Integer, choosenzeichen As Integer
    ''' <summary>
    ''' Font name and the three text and arrow colours paired with the three fill swatches. They are
    ''' filled once in Load from the active settings source and read later by the colour handlers
    ''' and btn_OK_Click.
    ''' </summary>
    Private schrift As String
    Private textfarbe1 As System.Drawing.Color, textfarbe2 As System.Drawing.Color, textfarbe3 As System.Drawing.Color
    ''' <summary>
    ''' This Application object is used only by Load, to read theme colours of the active
    ''' presentation for the "Present" source; btn_OK_Click creates its own.
    ''' </summary>
    Dim ppt As PowerPoint.Application = New PowerPoint.Application()


    ''' <summary>
    ''' Sets window and group captions from the language setting, applies defaults and loads the
    ''' three colour pairs. A language other than "DE" or "EN" leaves the designer captions
    ''' untouched.
    ''' </summary>
    Private Sub frm_Pfeile_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '-----------------------------------------
        'Fenstertitel je nach Sprache
        '-----------------------------------------
        If (localSettings.Default.Sprache = "DE") Then
            Me.Text = "Pfeile (" + localSettings.Default.setting_chosen + ")"
        End If
        If (localSettings.Default.Sprache = "EN") Then
            Me.Text = "Arrows (" + localSettings.Default.setting_chosen + ")"
        End If


        '-----------------------------------------
        'Beschriftung der Gruppen je nach Sprache
        '-----------------------------------------
        If (localSettings.Default.Sprache = "DE") Then
            grp_Form.Text = "Form"
        End If
        If (localSettings.Default.Sprache = "EN") Then
            grp_Form.Text = "Shape"
        End If
        If (localSettings.Default.Sprache = "DE") Then
            grp_Farbe.Text = "Farbe"
        End If
        If (localSettings.Default.Sprache = "EN") Then
            grp_Farbe.Text = "Color"
        End If
        If (localSettings.Default.Sprache = "DE") Then
            grp_Anzahl.Text = "Anzahl"
        End If
        If (localSettings.Default.Sprache = "EN") Then
            grp_Anzahl.Text = "Amount"
        End If
        If (localSettings.Default.Sprache = "DE") Then
            grp_Zeichen.Text = "Zeichen"
        End If
        If (localSettings.Default.Sprache = "EN") Then
            grp_Zeichen.Text = "Sign"
        End If

        '-----------------------------------------
        'Voreinstellungen
        '-----------------------------------------
        choosenshape = 9            'Form. siehe: msoAutoShapeTyp
        choosenquantity = 1         'Anzahl. Wert zwischen 1 und 15
        choosenzeichen = 34         'Pfeilart. siehe: msoAutoShapeTyp

        ' Checking these raises their CheckedChanged handlers, and rad_Farbe1's handler may run
        ' before the colours below are loaded. That is why choosencolor and choosentextcolor are
        ' assigned again after the colour block.
        Rad_Kreis.Checked = True
        rad_Pfeillinks.Checked = True
        rad_Farbe1.Checked = True

        ' ValueChanged fires only if the value actually changes; choosenquantity is already 1 from
        ' above, so both paths leave the same count.
        NumericUpDown1.Value = 1
        
        '-----------------------------------------
        'hier beinhaltet choosencolor auch choosencolor1-Farbe, da Radiobutton1.checked=true
        '-----------------------------------------
        If (localSettings.Default.setting_chosen = "CD") Then
            schrift = globalSettings.Default.font_standard.Name
            PictureBox7.BackColor = globalSettings.Default.pfeil_color1
            PictureBox6.BackColor = globalSettings.Default.pfeil_color2
            PictureBox8.BackColor = globalSettings.Default.pfeil_color3
            choosencolor = ColorTranslator.ToOle(globalSettings.Default.pfeil_color1)
            textfarbe1 = globalSettings.Default.pfeil_color1_front
            textfarbe2 = globalSettings.Default.pfeil_color2_front
            textfarbe3 = globalSettings.Default.pfeil_color3_front
        ElseIf (localSettings.Default.setting_chosen = "Custom") Then
            schrift = customSettings.Default.font_standard.Name
            PictureBox7.BackColor = customSettings.Default.pfeil_color1
            PictureBox6.BackColor = customSettings.Default.pfeil_color2
            PictureBox8.BackColor = customSettings.Default.pfeil_color3
            choosencolor = ColorTranslator.ToOle(customSettings.Default.pfeil_color1)
            textfarbe1 = customSettings.Default.pfeil_color1_front
            textfarbe2 = customSettings.Default.pfeil_color2_front
            textfarbe3 = customSettings.Default.pfeil_color3_front
        ElseIf (localSettings.Default.setting_chosen = "Present") Then
            schrift = globalSettings.Default.font_standard.Name
            PictureBox7.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent1).RGB)
            PictureBox6.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent2).RGB)
            PictureBox8.BackColor = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeAccent3).RGB)
            ' Converts the swatch colour back to an OLE value, so the default fill equals the
            ' colour the user sees for option 1.
            choosencolor = ColorTranslator.ToOle(PictureBox7.BackColor)
            textfarbe1 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeLight1).RGB)
            textfarbe2 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeDark1).RGB)
            textfarbe3 = ColorTranslator.FromOle(ppt.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(Microsoft.Office.Core.MsoThemeColorSchemeIndex.msoThemeLight2).RGB)
        End If
        ' Runs after every branch, so the default text colour always belongs to colour pair 1,
        ' whatever a radio handler computed earlier.
        choosentextcolor = ColorTranslator.ToOle(textfarbe1)
        
        ' Focus goes to the quantity field; every handler below does the same, so the user can
        ' type a count right after any click.
        NumericUpDown1.Select()
    End Sub

    '-----------------------------------------
    'Auswahl der Form
    '-----------------------------------------
    '
    Private Sub Rad_Kreis_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rad_Kreis.CheckedChanged
        choosenshape = 9
        NumericUpDown1.Select()
    End Sub

    Private Sub Rad_Quadrat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rad_Quadrat.CheckedChanged
        ' Under the "ESSAI" preset the code becomes 1, so the same button yields a different
        ' background shape there.
        choosenshape = 62
        If (ThisAddIn.CorporatePreSet = "ESSAI") Then
            choosenshape = 1
        End If
        NumericUpDown1.Select()
    End Sub

    '-----------------------------------------
    'Auswahl der Farbe
    '-----------------------------------------
    '
    Private Sub rad_Farbe1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Farbe1.CheckedChanged
        choosencolor = ColorTranslator.ToOle(PictureBox7.BackColor)
        choosentextcolor = ColorTranslator.ToOle(textfarbe1)
        NumericUpDown1.Select()
    End Sub

    Private Sub rad_Farbe2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Farbe2.CheckedChanged
        choosencolor = ColorTranslator.ToOle(PictureBox6.BackColor)
        choosentextcolor = ColorTranslator.ToOle(textfarbe2)
        NumericUpDown1.Select()
    End Sub

    Private Sub rad_Farbe3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Farbe3.CheckedChanged
        choosencolor = ColorTranslator.ToOle(PictureBox8.BackColor)
        choosentextcolor = ColorTranslator.ToOle(textfarbe3)
        NumericUpDown1.Select()
    End Sub


    '-----------------------------------------
    'Auswahl der Anzahl
    '-----------------------------------------
    '
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' This value is the upper bound of the drawing loop in btn_OK_Click, so a count of zero
        ' would draw nothing.
        choosenquantity = CInt(NumericUpDown1.Value)
        NumericUpDown1.Select()
    End Sub

    '-----------------------------------------
    'Auswahl des Pfeils
    '-----------------------------------------
    '
    Private Sub rad_Pfeillinks_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Pfeillinks.CheckedChanged
        choosenzeichen = 34
        NumericUpDown1.Select()
    End Sub

    Private Sub rad_Pfeiloben_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Pfeiloben.CheckedChanged
        choosenzeichen = 35
        NumericUpDown1.Select()
    End Sub

    Private Sub rad_Pfeilrechts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Pfeilrechts.CheckedChanged
        choosenzeichen = 33
        NumericUpDown1.Select()
    End Sub

    Private Sub rad_Pfeilunten_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Pfeilunten.CheckedChanged
        choosenzeichen = 36
        NumericUpDown1.Select()
    End Sub

    '-----------------------------------------
    'Steuerung durch anklicken der Piktogramme
    '-----------------------------------------
    '
    '
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        rad_Pfeillinks.Checked = True
    End Sub
    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        rad_Pfeiloben.Checked = True
    End Sub
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        rad_Pfeilrechts.Checked = True
    End Sub
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        rad_Pfeilunten.Checked = True
    End Sub

    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        rad_Farbe1.Checked = True
    End Sub
    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        rad_Farbe2.Checked = True
    End Sub
    Private Sub PictureBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        rad_Farbe3.Checked = True
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Rad_Kreis.Checked = True
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        Rad_Quadrat.Checked = True
    End Sub


    '-----------------------------------------
    'OK-Button mit der Auswertung, was erstellt werden soll
    '-----------------------------------------
    Private Sub btn_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_OK.Click
        ' Shapes are added to the slide range of this object's active-window selection.
        Dim local_ppt As PowerPoint.Application = New PowerPoint.Application()
        Dim strukturierepfeilform
        Dim pfeilform
        Dim strPath(1) As String
        ' Icon geometry in points: the background is 24x24 at left 5 with the first top at 20.
        ' Each further icon sits 30 lower, 24 high plus a 6 gap.
        Dim automaticleft As Short = 5
        Dim automatictop As Short = 20
        Dim automaticwidth As Short = 24
        Dim automaticheight As Short = 24

        '-----------------------------------------
        'Test, ob Normalansicht aktiv ist
        '-----------------------------------------
        If local_ppt.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewNormal Then

            '-----------------------------------------
            'Toolbar-Funktion des Forms
            '-----------------------------------------
            For i As Integer = 1 To choosenquantity
                ' AddShape receives the stored type code as it is, with the top advancing 30 per
                ' icon.
                strukturierepfeilform = local_ppt.ActiveWindow.Selection.SlideRange.Shapes.AddShape(choosenshape, automaticleft, automatictop + (i - 1) * (24 + 6), automaticwidth, automaticheight)
                ' Selecting the new shape makes it the target of every Selection call in the With
                ' block. Without this, whatever was selected before would be restyled.
                strukturierepfeilform.Select()
                With local_ppt.ActiveWindow
                    '***************************************
                    'Fomatieren der Form
                    '***************************************
                    '
                    .Selection.TextRange.Paragraphs(-1, -1).ParagraphFormat.Alignment = PowerPoint.PpParagraphAlignment.ppAlignCenter
                    '
                    ' set the line spacing = 100% of font size
                    .Selection.TextRange.ParagraphFormat.LineRuleWithin = Office.MsoTriState.msoTrue
                    .Selection.TextRange.ParagraphFormat.SpaceWithin = 1
                    '
                    'set 0pt space before
                    .Selection.TextRange.ParagraphFormat.LineRuleBefore = Office.MsoTriState.msoFalse
                    .Selection.TextRange.ParagraphFormat.SpaceBefore = 0
                    '
                    'set 0pt space after
                    .Selection.TextRange.ParagraphFormat.LineRuleAfter = Office.MsoTriState.msoFalse
                    .Selection.TextRange.ParagraphFormat.SpaceAfter = 0
                    '
                    'Fonteigenschaften
                    .Selection.TextRange.ParagraphFormat.Alignment = PowerPoint.PpParagraphAlignment.ppAlignCenter
                    .Selection.TextRange.ParagraphFormat.BaseLineAlignment = PowerPoint.PpBaselineAlignment.ppBaselineAlignAuto
                    .Selection.TextRange.Font.Bold = Office.MsoTriState.msoTrue
                    .Selection.TextRange.Font.Underline = Office.MsoTriState.msoFalse
                    .Selection.TextRange.Font.Italic = Office.MsoTriState.msoFalse
                    .Selection.TextRange.Font.Shadow = Office.MsoTriState.msoFalse
                    ' The RGB assignment a few lines below overwrites this scheme colour and sets
                    ' the final text colour.
                    .Selection.TextRange.Font.Color.SchemeColor = PowerPoint.PpColorSchemeIndex.ppBackground
                    .Selection.TextRange.Font.NameAscii = schrift
                    .Selection.TextRange.Font.NameOther = schrift
                    .Selection.TextRange.Font.Color.RGB = choosentextcolor
                    .Selection.TextRange.Font.Size = 16
                    .Selection.TextRange.Font.Emboss = Office.MsoTriState.msoFalse
                    .Selection.TextRange.Font.BaselineOffset = 0
                    '
                    'Sonstiges
                    .Selection.ShapeRange.Shadow.Visible = Office.MsoTriState.msoFalse
                    .Selection.ShapeRange.Line.Visible = Office.MsoTriState.msoTrue
                    ' Outline and fill both use choosencolor, so the background appears as one
                    ' solid colour.
                    .Selection.ShapeRange.Line.ForeColor.RGB = choosencolor
                    .Selection.ShapeRange.Line.BackColor.RGB = 16777215
                    .Selection.ShapeRange.Fill.Visible = Office.MsoTriState.msoTrue
                    .Selection.ShapeRange.Fill.ForeColor.RGB = choosencolor
                    .Selection.ShapeRange.Fill.BackColor.RGB = 16777215
                    .Selection.ShapeRange.TextFrame.MarginLeft = 0
                    .Selection.ShapeRange.TextFrame.MarginRight = 0
                    .Selection.ShapeRange.TextFrame.MarginTop = 0
                    .Selection.ShapeRange.TextFrame.MarginBottom = 0
                    .Selection.ShapeRange.TextFrame.HorizontalAnchor = Office.MsoHorizontalAnchor.msoAnchorNone
                    .Selection.ShapeRange.TextFrame.VerticalAnchor = Office.MsoVerticalAnchor.msoAnchorMiddle
                    .Selection.ShapeRange.TextFrame.AutoSize = PowerPoint.PpAutoSize.ppAutoSizeNone
                    ' Size and position are applied again after the text-frame settings, so the
                    ' final box is exactly 24x24 at the computed top.
                    .Selection.ShapeRange.Width = automaticwidth
                    .Selection.ShapeRange.Height = automaticheight
                    .Selection.ShapeRange.TextFrame.Ruler.Levels(1).LeftMargin = 0
                    .Selection.ShapeRange.TextFrame.Ruler.Levels(1).FirstMargin = 0
                    .Selection.ShapeRange.Left = automaticleft
                    .Selection.ShapeRange.Top = automatictop + (i - 1) * (24 + 6)
                    .Selection.ShapeRange.TextFrame2.ThreeD.Visible = Office.MsoTriState.msoFalse
                    .Selection.ShapeRange.Reflection.Type = Office.MsoReflectionType.msoReflectionTypeNone
                    .Selection.ShapeRange.Glow.Radius = 0
                    .Selection.ShapeRange.Fill.Solid()
                    .Selection.ShapeRange.TextFrame2.TextRange.Font.Fill.Solid()
                    .Selection.ShapeRange.TextFrame2.TextRange.Font.Shadow.Size = 0
                End With

                '***************************************
                'Einbinden der Pfeile mit der Form als Gruppe
                '***************************************
                '
                pfeilform = local_ppt.ActiveWindow.Selection.SlideRange.Shapes.AddShape(choosenzeichen, automaticleft + (automaticwidth / 6), automatictop + (i - 1) * (24 + 6) + (automaticheight / 6), automaticwidth * 2 / 3, automaticheight * 2 / 3)
                ' Selecting the arrow moves the Selection target off the background, which keeps
                ' the formatting it was given above.
                pfeilform.Select()
                With local_ppt.ActiveWindow
                    .Selection.TextRange.Paragraphs(-1, -1).ParagraphFormat.Alignment = PowerPoint.PpParagraphAlignment.ppAlignLeft
                    .Selection.TextRange.ParagraphFormat.LineRuleWithin = Office.MsoTriState.msoTrue
                    .Selection.TextRange.ParagraphFormat.SpaceWithin = 1
                    .Selection.TextRange.ParagraphFormat.LineRuleBefore = Office.MsoTriState.msoFalse
                    .Selection.TextRange.ParagraphFormat.SpaceBefore = 0
                    .Selection.TextRange.ParagraphFormat.LineRuleAfter = Office.MsoTriState.msoFalse
                    .Selection.TextRange.ParagraphFormat.SpaceAfter = 0
                    .Selection.TextRange.ParagraphFormat.Alignment = PowerPoint.PpParagraphAlignment.ppAlignLeft
                    .Selection.TextRange.ParagraphFormat.BaseLineAlignment = PowerPoint.PpBaselineAlignment.ppBaselineAlignAuto
                    .Selection.TextRange.Font.Bold = Office.MsoTriState.msoFalse
                    .Selection.TextRange.Font.Underline = Office.MsoTriState.msoFalse
                    .Selection.TextRange.Font.Italic = Office.MsoTriState.msoFalse
                    .Selection.TextRange.Font.Shadow = Office.MsoTriState.msoFalse
                    .Selection.TextRange.Font.Color.SchemeColor = PowerPoint.PpColorSchemeIndex.ppForeground
                    .Selection.TextRange.Font.NameAscii = schrift
                    .Selection.TextRange.Font.NameOther = schrift
                    ' As with the background, this RGB value replaces the scheme colour. The arrow
                    ' itself is coloured through its fill below.
                    .Selection.TextRange.Font.Color.RGB = 0
                    .Selection.TextRange.Font.Size = 18
                    .Selection.TextRange.Font.Emboss = Office.MsoTriState.msoFalse
                    .Selection.TextRange.Font.BaselineOffset = 0
                    .Selection.ShapeRange.Shadow.Visible = Office.MsoTriState.msoFalse
                    ' The arrow has no visible outline and is filled with the paired text colour,
                    ' so it contrasts with the background fill.
                    .Selection.ShapeRange.Line.Visible = Office.MsoTriState.msoFalse
                    .Selection.ShapeRange.Line.ForeColor.RGB = choosentextcolor
                    .Selection.ShapeRange.Line.BackColor.RGB = 16777215
                    .Selection.ShapeRange.Fill.Visible = Office.MsoTriState.msoTrue
                    .Selection.ShapeRange.Fill.ForeColor.RGB = choosentextcolor
                    .Selection.ShapeRange.Fill.BackColor.RGB = 16777215
                    .Selection.ShapeRange.TextFrame.MarginLeft = 0
                    .Selection.ShapeRange.TextFrame.MarginRight = 0
                    .Selection.ShapeRange.TextFrame.MarginTop = 0
                    .Selection.ShapeRange.TextFrame.MarginBottom = 0
                    .Selection.ShapeRange.TextFrame.HorizontalAnchor = Office.MsoHorizontalAnchor.msoAnchorNone
                    .Selection.ShapeRange.TextFrame.VerticalAnchor = Office.MsoVerticalAnchor.msoAnchorMiddle
                    .Selection.ShapeRange.TextFrame.AutoSize = PowerPoint.PpAutoSize.ppAutoSizeNone
                    .Selection.ShapeRange.Width = automaticwidth * 2 / 3
                    .Selection.ShapeRange.Height = automaticheight * 2 / 3
                    .Selection.ShapeRange.TextFrame.Ruler.Levels(1).LeftMargin = 0
                    .Selection.ShapeRange.TextFrame.Ruler.Levels(1).FirstMargin = 0
                    .Selection.ShapeRange.Left = automaticleft + (automaticwidth / 6)
                    .Selection.ShapeRange.Top = automatictop + (i - 1) * (24 + 6) + (automaticheight / 6)
                    .Selection.ShapeRange.TextFrame2.ThreeD.Visible = Office.MsoTriState.msoFalse
                    .Selection.ShapeRange.Reflection.Type = Office.MsoReflectionType.msoReflectionTypeNone
                    .Selection.ShapeRange.Glow.Radius = 0
                    .Selection.ShapeRange.Fill.Solid()
                    .Selection.ShapeRange.TextFrame2.TextRange.Font.Fill.Solid()
                    .Selection.ShapeRange.TextFrame2.TextRange.Font.Shadow.Size = 0
                End With
                ' Both shapes are collected by name through Shapes.Range and grouped, so the pair
                ' moves as one icon. The group gets a tag with key FCTShapeType and value
                ' FC_Pfeil.
                strPath(0) = strukturierepfeilform.name
                strPath(1) = pfeilform.name
                local_ppt.ActiveWindow.Selection.SlideRange.Shapes.Range(strPath).Group.Tags.Add("FCTShapeType", "FC_Pfeil")

            Next i

        Else

            '-----------------------------------------
            'Fehlermeldungen, falls geöffnetes PPT nicht in der normalform ist
            '-----------------------------------------
            If (localSettings.Default.Sprache = "DE") Then
                MsgBox("Bitte eine Folie in der Standardansicht auswählen.", vbExclamation, "ZalriNo-Toolbar")
            End If
            If (localSettings.Default.Sprache = "EN") Then
                MsgBox("Please select a slide in standard view.", vbExclamation, "ZalriNo-Toolbar")
            End If
        End If

        ' Closing runs on both paths, so the form never stays open after OK.
        Me.Close()
    End Sub

End Class
