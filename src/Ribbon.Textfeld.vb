' Adds a preformatted text box to the selected slide when a ribbon button is clicked. The click
' handler first checks the licence, that a presentation is open, that the window is in normal view
' and that a slide can be reached. If any check fails it stops, sometimes with a German or English
' message. It then takes font, size, line spacing, margin, alignments, autosize and colour from
' global settings, custom settings or fixed "Present" values, depending on
' localSettings.setting_chosen. Finally it inserts a box with placeholder text, selects it, and
' formats it entirely through the active window's selection.
Option Explicit On
Imports Microsoft.Office.Core
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint
Imports System.Drawing

Partial Public Class Ribbon
    Implements IRibbonExtensibility

#Region "Neues Textfeld erstellen"
#Disable Warning BC41999 ' Die Function "Sub" scheint ein Ereignishandler zu sein. Fügen Sie ggf. die Handles- oder Implements-Klausel hinzu.
    Sub btn_Textfeld_Click(control As Microsoft.Office.Core.IRibbonControl)
#Enable Warning BC41999 ' Die Function "Sub" scheint ein Ereignishandler zu sein. Fügen Sie ggf. die Handles- oder Implements-Klausel hinzu.

        ' When licence_ok returns False, ablaufinfo is called and the handler ends before
        ' PowerPoint is touched.
        If licence_ok() = False Then ablaufinfo() : Exit Sub

        ' Messages exist only for the language codes "DE" and "EN"; any other Sprache value leaves
        ' the handler silently.
        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Keine Presentation geöffnet!", vbExclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("No presentation found!", vbExclamation, TOOLBARNAME)
            Exit Sub
        End If

        ' Any view other than normal ends the handler without a message, because the box is later
        ' added through Selection.SlideRange.
        If ppt.ActiveWindow.ViewType <> PowerPoint.PpViewType.ppViewNormal Then Exit Sub
        ' Errors raised while probing ActiveSlide() are suppressed here; On Error GoTo 0 below
        ' restores normal exception behaviour, so failures during insertion and formatting are
        ' raised rather than skipped.
        On Error Resume Next
        If IsError(ActiveSlide().Shapes.Count) Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Bitte eine Folie in der Standardansicht auswählen.", vbExclamation, TOOLBARNAME)
            If localSettings.Default.Sprache = "EN" Then MsgBox("Please select a slide in standard view.", vbExclamation, TOOLBARNAME)
            Exit Sub
        End If
        On Error GoTo 0


        'einstellungen / Variablen
        Dim Shape_x1 'als Objekt
        ' Position and size are in points and stored as Short, so only whole-point values are
        ' used.
        Dim Shape_x1_width As Short
        Dim Shape_x1_height As Short
        Dim Shape_x1_top As Short
        Dim Shape_x1_left As Short

        ' These initial values remain in effect when setting_chosen matches none of the three
        ' branches below, so FontSize, line spacing and margin then stay 0.
        Dim FontName As String = globalSettings.Default.font_standard.Name
        Dim FontSize As Integer
        'Ausrichtungen (hor/ver)
        Dim FontAus_hor As String = MsoParagraphAlignment.msoAlignParagraphLeft
        Dim FontAus_ver As String = MsoVerticalAnchor.msoAnchorTopBaseline
        Dim Enr_Autosize As String = MsoAutoSize.msoAutoSizeNone
        Dim Absatz_Zeilenabstand As Integer
        Dim Rand_Links_Rechts_Oben_Unten As Double
        Dim Schriftfarbe As System.Drawing.Color = Color.Black

        If localSettings.Default.setting_chosen = "CD" Then
            'Schrift _Gruppe
            FontName = globalSettings.Default.font_standard.Name
            FontSize = globalSettings.Default.stdtxt_groesse
            'Absatz _Gruppe
            Absatz_Zeilenabstand = globalSettings.Default.stdtxt_zeilenabstand
            'Ausrichtungen (hor/ver)
            Rand_Links_Rechts_Oben_Unten = globalSettings.Default.stdtxt_seitenrand
            'hor
            If globalSettings.Default.stdtxt_Ausr_hor = "Links" Then FontAus_hor = PowerPoint.PpParagraphAlignment.ppAlignLeft
            ' The setting labels are matched as exact German strings; a value other than Links,
            ' Rechts or Zentriert keeps the left alignment set above.
            If globalSettings.Default.stdtxt_Ausr_hor = "Rechts" Then FontAus_hor = PowerPoint.PpParagraphAlignment.ppAlignRight
            If globalSettings.Default.stdtxt_Ausr_hor = "Zentriert" Then FontAus_hor = PowerPoint.PpParagraphAlignment.ppAlignCenter

            'ver
            If globalSettings.Default.stdtxt_Ausr_ver = "Oben" Then FontAus_ver = MsoVerticalAnchor.msoAnchorTop
            ' Oben, Mitte and Unten map to top, middle and bottom; anything else keeps
            ' msoAnchorTopBaseline.
            If globalSettings.Default.stdtxt_Ausr_ver = "Mitte" Then FontAus_ver = MsoVerticalAnchor.msoAnchorMiddle
            If globalSettings.Default.stdtxt_Ausr_ver = "Unten" Then FontAus_ver = MsoVerticalAnchor.msoAnchorBottom
            'Größe_anpassen
            If globalSettings.Default.stdtxt_Gr_anp = "Keine" Then Enr_Autosize = MsoAutoSize.msoAutoSizeNone
            ' Keine keeps the box fixed, Text verkleinern shrinks text to fit the box, and
            ' Textfeld vergrößern grows the box to fit the text; an unknown label keeps
            ' msoAutoSizeNone.
            If globalSettings.Default.stdtxt_Gr_anp = "Text verkleinern" Then Enr_Autosize = MsoAutoSize.msoAutoSizeTextToFitShape
            If globalSettings.Default.stdtxt_Gr_anp = "Textfeld vergrößern" Then Enr_Autosize = MsoAutoSize.msoAutoSizeShapeToFitText
            'Schriftfarbe
            Schriftfarbe = globalSettings.Default.font_standard_color
        ElseIf localSettings.Default.setting_chosen = "Custom" Then
            'Schrift _Gruppe
            FontName = customSettings.Default.font_standard.Name
            ' The Custom profile reads the same fields as the CD branch, but from customSettings.
            FontSize = customSettings.Default.stdtxt_groesse
            'Absatz _Gruppe
            Absatz_Zeilenabstand = customSettings.Default.stdtxt_zeilenabstand
            'Ausrichtungen (hor/ver)
            Rand_Links_Rechts_Oben_Unten = customSettings.Default.stdtxt_seitenrand
            'hor
            If customSettings.Default.stdtxt_Ausr_hor = "Links" Then FontAus_hor = PowerPoint.PpParagraphAlignment.ppAlignLeft
            If customSettings.Default.stdtxt_Ausr_hor = "Rechts" Then FontAus_hor = PowerPoint.PpParagraphAlignment.ppAlignRight
            If customSettings.Default.stdtxt_Ausr_hor = "Zentriert" Then FontAus_hor = PowerPoint.PpParagraphAlignment.ppAlignCenter
            'ver
            If customSettings.Default.stdtxt_Ausr_ver = "Oben" Then FontAus_ver = MsoVerticalAnchor.msoAnchorTop
            If customSettings.Default.stdtxt_Ausr_ver = "Mitte" Then FontAus_ver = MsoVerticalAnchor.msoAnchorMiddle
            If customSettings.Default.stdtxt_Ausr_ver = "Unten" Then FontAus_ver = MsoVerticalAnchor.msoAnchorBottom
            'Größe_anpassen
            If customSettings.Default.stdtxt_Gr_anp = "Keine" Then Enr_Autosize = MsoAutoSize.msoAutoSizeNone
            If customSettings.Default.stdtxt_Gr_anp = "Text verkleinern" Then Enr_Autosize = MsoAutoSize.msoAutoSizeTextToFitShape
            If customSettings.Default.stdtxt_Gr_anp = "Textfeld vergrößern" Then Enr_Autosize = MsoAutoSize.msoAutoSizeShapeToFitText
            'schriftfarbe
            Schriftfarbe = customSettings.Default.font_standard_color
        ElseIf localSettings.Default.setting_chosen = "Present" Then
            'Schrift _Gruppe
            FontName = globalSettings.Default.font_standard.Name
            ' The Present profile ignores stored settings and uses 18 pt, single spacing, a 7.2 pt
            ' (0.1 inch) margin, left and top alignment, a box that grows with its text, and black
            ' text.
            FontSize = 18
            'Absatz _Gruppe
            Absatz_Zeilenabstand = 1
            'Ausrichtungen (hor/ver)
            Rand_Links_Rechts_Oben_Unten = 7.2
            'hor
            FontAus_hor = PowerPoint.PpParagraphAlignment.ppAlignLeft

            'ver
            FontAus_ver = MsoVerticalAnchor.msoAnchorTop
            'Größe_anpassen
            Enr_Autosize = MsoAutoSize.msoAutoSizeShapeToFitText
            'schriftfarbe
            Schriftfarbe = Color.Black
        End If
        'welcher text soll eingefügt werden??
        Dim inhalt_x As String = "Text"

        ' The box starts 38 pt from the left and 125 pt from the top, at 200 by 100 pt; with
        ' shape-to-fit autosize, PowerPoint adjusts the height to the text.
        Shape_x1_left = 38
        Shape_x1_top = 125
        Shape_x1_width = 200
        Shape_x1_height = 100

        ' The box goes onto the slide range of the current selection, which is why normal view was
        ' required.
        Shape_x1 = ppt.ActiveWindow.Selection.SlideRange.Shapes.AddTextbox(MsoTextOrientation.msoTextOrientationHorizontal, Shape_x1_left, Shape_x1_top, Shape_x1_width, Shape_x1_height)
        ' Selecting the new box is required because every later step writes to Selection; without
        ' it, the formatting would apply to whatever was selected before.
        Shape_x1.Select()
        'text einfügen
        ppt.ActiveWindow.Selection.TextRange.Text = inhalt_x

        With ppt.ActiveWindow
            'Schrift
            .Selection.TextRange.Paragraphs(-1, -1).ParagraphFormat.Alignment = FontAus_hor 'FontAusrichtung hier angepasst
            'Absatz
            .Selection.TextRange.ParagraphFormat.LineRuleWithin = MsoTriState.msoTrue 'Zeilenabstand wird als Mehrfachzeile festgehaltet 
            ' LineRuleWithin = True makes SpaceWithin count in lines, so 1 means single spacing;
            ' before and after are switched to points and set to zero.
            .Selection.TextRange.ParagraphFormat.SpaceWithin = Absatz_Zeilenabstand
            .Selection.TextRange.ParagraphFormat.LineRuleBefore = MsoTriState.msoFalse
            .Selection.TextRange.ParagraphFormat.SpaceBefore = 0
            .Selection.TextRange.ParagraphFormat.LineRuleAfter = MsoTriState.msoFalse
            .Selection.TextRange.ParagraphFormat.SpaceAfter = 0

            'Schriftart
            .Selection.TextRange.Font.Bold = MsoTriState.msoFalse
            .Selection.TextRange.Font.Underline = MsoTriState.msoFalse
            .Selection.TextRange.Font.Italic = MsoTriState.msoFalse
            .Selection.TextRange.Font.Shadow = MsoTriState.msoFalse
            ' The scheme colour is set first and then overridden by the RGB assignment below.
            .Selection.TextRange.Font.Color.SchemeColor = PowerPoint.PpColorSchemeIndex.ppForeground 'Farbe Text= Schriftfarbe "default"
            ' Both the Latin and the Asian font slots get the same font, so mixed scripts render
            ' alike.
            .Selection.TextRange.Font.NameAscii = FontName  'Schriftart lateinisch
            .Selection.TextRange.Font.NameOther = FontName  'Schriftart Asiatisch
            ' ColorTranslator.ToOle produces the BGR-ordered OLE value that the RGB property
            ' expects; for example, Color.Red becomes 255 and Color.Black becomes 0.
            .Selection.TextRange.Font.Color.RGB = ColorTranslator.ToOle(Schriftfarbe)
            .Selection.TextRange.Font.Size = FontSize 'Schriftgröße
            .Selection.TextRange.Font.Emboss = MsoTriState.msoFalse
            .Selection.TextRange.Font.BaselineOffset = 0

            ' With no shadow, outline or fill, the box is transparent and shows only its text.
            .Selection.ShapeRange.Shadow.Visible = MsoTriState.msoFalse
            .Selection.ShapeRange.Line.Visible = MsoTriState.msoFalse 'Randeinstellung der Form auf keine "Default" gesetzt
            .Selection.ShapeRange.Fill.Visible = MsoTriState.msoFalse 'Formeneinstellung auf keine Form ("default")

            'Textfeld
            .Selection.ShapeRange.TextFrame.MarginLeft = Rand_Links_Rechts_Oben_Unten 'Textfeld Rand links
            ' One value is used for all four inner margins.
            .Selection.ShapeRange.TextFrame.MarginRight = Rand_Links_Rechts_Oben_Unten 'Textfeld Rand rechts
            .Selection.ShapeRange.TextFrame.MarginTop = Rand_Links_Rechts_Oben_Unten   'Textfeld Rand oben
            .Selection.ShapeRange.TextFrame.MarginBottom = Rand_Links_Rechts_Oben_Unten 'Textfeld Rand unten
            ' TextFrame2 is used here because its VerticalAnchor and AutoSize take the Mso enum
            ' values held in FontAus_ver and Enr_Autosize.
            .Selection.ShapeRange.TextFrame2.VerticalAnchor = FontAus_ver 'Textfeld Ausrichtung gewählt
            .Selection.ShapeRange.TextFrame2.AutoSize = Enr_Autosize
            ' Zeroing the first ruler level's left and first-line margins removes any indent
            ' inherited from the default text style.
            .Selection.ShapeRange.TextFrame.Ruler.Levels(1).LeftMargin = 0
            .Selection.ShapeRange.TextFrame.Ruler.Levels(1).FirstMargin = 0
            'Formeffekte
            .Selection.ShapeRange.TextFrame2.ThreeD.Visible = MsoTriState.msoFalse
            .Selection.ShapeRange.Reflection.Type = MsoReflectionType.msoReflectionTypeNone
            .Selection.ShapeRange.Glow.Radius = 0
            .Selection.ShapeRange.TextFrame2.TextRange.Font.Glow.Radius = 0


            ' The remaining text effects are reset through TextFrame2, which exposes font
            ' properties that the older TextRange.Font does not.
            .Selection.ShapeRange.TextFrame2.TextRange.Font.DoubleStrikeThrough = MsoTriState.msoFalse
            .Selection.ShapeRange.TextFrame2.TextRange.Font.Reflection.Type = MsoReflectionType.msoReflectionTypeNone
            .Selection.ShapeRange.TextFrame2.TextRange.Font.StrikeThrough = MsoTriState.msoFalse
            .Selection.ShapeRange.TextFrame2.TextRange.Font.Strike = MsoTextStrike.msoNoStrike
            .Selection.ShapeRange.TextFrame2.TextRange.Font.Subscript = MsoTriState.msoFalse
            .Selection.ShapeRange.TextFrame2.TextRange.Font.Superscript = MsoTriState.msoFalse
            .Selection.ShapeRange.TextFrame2.TextRange.Font.UnderlineStyle = MsoTextUnderlineType.msoNoUnderline
            .Selection.ShapeRange.TextFrame2.TextRange.Font.Allcaps = MsoTriState.msoFalse
            .Selection.ShapeRange.TextFrame2.TextRange.Font.SoftEdgeFormat = MsoSoftEdgeType.msoSoftEdgeTypeNone
            ' Horizontal orientation is set again on TextFrame2 to match the orientation passed to
            ' AddTextbox.
            .Selection.ShapeRange.TextFrame2.Orientation = MsoTextOrientation.msoTextOrientationHorizontal


        End With
    End Sub

#End Region

End Class
