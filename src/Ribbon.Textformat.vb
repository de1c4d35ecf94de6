' Ribbon button handlers that reformat PowerPoint content: one applies a complete standard text
' format to each selected shape, one applies a highlight style to the selected text, and one
' stacks the selected shapes vertically. Each handler first calls licence_ok, shows ablaufinfo and
' stops when that returns False, and then checks that a presentation is open. Format values come
' from the profile named by localSettings.setting_chosen: "CD" and "Present" read globalSettings,
' "Custom" reads customSettings, and "Present" also uses fixed numbers in the text format.
' Messages are shown in German or English according to localSettings.Sprache; for any other value
' no message appears.
Option Explicit On

Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports System.Drawing

Partial Public Class Ribbon

#Region "Callback-Methoden"

    ''' <summary>
    ''' Formats the selected shapes one at a time, because each pass selects a single shape and so
    ''' replaces the user's selection. The names are saved first, and the full selection is rebuilt
    ''' from them at the end. Errors while reading the selection or reselecting a shape jump to
    ''' FormError. Errors while formatting a shape jump to nicht_formatierbar. Either handler ends
    ''' the routine after its message, so shapes after a failing one are not processed.
    ''' </summary>
    Public Sub btn_TextFormat_Click(ByVal control As Microsoft.Office.Core.IRibbonControl)

        'Lizenzüberprüfung
        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If
        'Falls keine Präsentation geöffnet ist, soll eine Fehlermeldung erscheinen
        Dim ppt As New PowerPoint.Application

        ' Only an empty Presentations collection is caught here; a missing or non-text selection
        ' is reported later through the error handlers.
        If ppt.Presentations.Count = 0 Then

            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If

            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please open a presentation.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If

        Else
            'Falls markierte Objekte bei Ausführung des Makros auf Grund eines Fehlers keine spezifischen Eigenschaften besitzen  
            On Error GoTo FormError

            'Deklaration und Dimensionierung der Variablen
            Dim scount As Integer, ska As Integer, Ic As Integer, shapename(1000) As String
            Dim farbe_text As Drawing.Color
            Dim Schriftart As String, zeilenabstand As Integer, schriftgrösse As Integer, seitenrand As Double, hor_Ausr As String, ver_Ausr As String, Gr_anp As String

            ' These starting values remain in effect when setting_chosen matches none of the three
            ' profiles: the global font name, alignment code "1", anchor code "2", autosize code
            ' "0" and the custom standard colour.
            Schriftart = globalSettings.Default.font_standard.Name
            hor_Ausr = "1"
            ver_Ausr = "2"
            Gr_anp = "0"
            farbe_text = customSettings.Default.font_standard_color

            '---Option Einstellungen laden---
            If localSettings.Default.setting_chosen = "CD" Then
                Schriftart = globalSettings.Default.font_standard.Name
                schriftgrösse = globalSettings.Default.stdtxt_groesse
                zeilenabstand = globalSettings.Default.stdtxt_zeilenabstand
                seitenrand = globalSettings.Default.stdtxt_seitenrand
                ' The German option labels are turned into numeric codes, which become PowerPoint
                ' enum values when they are assigned later. Alignment uses 1 for left, 2 for
                ' centre and 3 for right. The vertical anchor uses 1 for top, 3 for middle and 4
                ' for bottom. Autosize uses 0 for none, 1 for shape to fit text and 2 for text to
                ' fit shape. For example, "Zentriert" gives "2", which becomes centre alignment. A
                ' label that matches no test leaves the code unchanged.
                If globalSettings.Default.stdtxt_Ausr_hor = "Links" Then
                    hor_Ausr = "1"
                End If
                If globalSettings.Default.stdtxt_Ausr_hor = "Rechts" Then
                    hor_Ausr = "3"
                End If
                If globalSettings.Default.stdtxt_Ausr_hor = "Zentriert" Then
                    hor_Ausr = "2"
                End If
                If globalSettings.Default.stdtxt_Ausr_ver = "Oben" Then
                    ver_Ausr = "1"
                End If
                If globalSettings.Default.stdtxt_Ausr_ver = "Mitte" Then
                    ver_Ausr = "3"
                End If
                If globalSettings.Default.stdtxt_Ausr_ver = "Unten" Then
                    ver_Ausr = "4"
                End If
                If globalSettings.Default.stdtxt_Gr_anp = "Keine" Then
                    Gr_anp = "0"
                End If
                If globalSettings.Default.stdtxt_Gr_anp = "Text verkleinern" Then
                    Gr_anp = "2"
                End If
                If globalSettings.Default.stdtxt_Gr_anp = "Textfeld vergrößern" Then
                    Gr_anp = "1"
                End If
                farbe_text = globalSettings.Default.font_standard_color
            ElseIf localSettings.Default.setting_chosen = "Custom" Then
                ' This branch mirrors the "CD" branch field for field, but it reads
                ' customSettings, so both blocks must be changed together.
                Schriftart = customSettings.Default.font_standard.Name
                schriftgrösse = customSettings.Default.stdtxt_groesse
                zeilenabstand = customSettings.Default.stdtxt_zeilenabstand
                seitenrand = customSettings.Default.stdtxt_seitenrand
                If customSettings.Default.stdtxt_Ausr_hor = "Links" Then
                    hor_Ausr = "1"
                End If
                If customSettings.Default.stdtxt_Ausr_hor = "Rechts" Then
                    hor_Ausr = "3"
                End If
                If customSettings.Default.stdtxt_Ausr_hor = "Zentriert" Then
                    hor_Ausr = "2"
                End If
                If customSettings.Default.stdtxt_Ausr_ver = "Oben" Then
                    ver_Ausr = "1"
                End If
                If customSettings.Default.stdtxt_Ausr_ver = "Mitte" Then
                    ver_Ausr = "3"
                End If
                If customSettings.Default.stdtxt_Ausr_ver = "Unten" Then
                    ver_Ausr = "4"
                End If
                If customSettings.Default.stdtxt_Gr_anp = "Keine" Then
                    Gr_anp = "0"
                End If
                If customSettings.Default.stdtxt_Gr_anp = "Text verkleinern" Then
                    Gr_anp = "2"
                End If
                If customSettings.Default.stdtxt_Gr_anp = "Textfeld vergrößern" Then
                    Gr_anp = "1"
                End If
                farbe_text = customSettings.Default.font_standard_color
            ElseIf localSettings.Default.setting_chosen = "Present" Then
                Schriftart = globalSettings.Default.font_standard.Name
                ' Fixed presentation values: 18 pt text, single line spacing, 7.2 pt margins on
                ' all sides (0.1 inch at 72 points per inch), left-aligned, anchored at the top,
                ' with the shape growing to fit its text.
                schriftgrösse = 18
                zeilenabstand = 1
                seitenrand = 7.2
                hor_Ausr = "1"
                ver_Ausr = "1"
                Gr_anp = "1"
                farbe_text = globalSettings.Default.font_standard_color
            End If

            'alle selektierten Namen speichern
            scount = ppt.ActiveWindow.Selection.ShapeRange.Count
            ' The names are stored from index 1 upward, so the 1000-entry array holds at most 1000
            ' selected shapes. A failure while reading ShapeRange goes to FormError.
            For ska = 1 To scount
                shapename(ska) = ppt.ActiveWindow.Selection.ShapeRange(ska).Name
            Next

            'Formatierungsvorgang
            For Ic = 1 To scount
                'zu jeden shapename die shapes mit dem aktuellen shapename selektieren
                ppt.ActiveWindow.Selection.SlideRange.Shapes.Range(shapename(Ic)).Select(MsoTriState.msoTrue)
                'Falls markierte Objekte bei Ausführung des Makros auf Grund eines Fehlers keine spezifischen Eigenschaften besitzen
                On Error GoTo nicht_formatierbar
                ' Each assignment acts on the single shape that is selected in this pass. Once one
                ' property raises an error, the remaining properties are skipped for this shape
                ' and for all later shapes.
                With ppt.ActiveWindow
                    ' Passing -1 for both start and length covers every paragraph in the text
                    ' range, so the alignment applies to the whole text body.
                    .Selection.TextRange.Paragraphs(-1, -1).ParagraphFormat.Alignment = hor_Ausr
                    ' With LineRuleWithin set, SpaceWithin counts in lines, so zeilenabstand 1
                    ' means single spacing. The Before and After rules are switched off, so their
                    ' 0 values are read as points.
                    .Selection.TextRange.ParagraphFormat.LineRuleWithin = MsoTriState.msoTrue
                    .Selection.TextRange.ParagraphFormat.SpaceWithin = zeilenabstand
                    .Selection.TextRange.ParagraphFormat.LineRuleBefore = MsoTriState.msoFalse
                    .Selection.TextRange.ParagraphFormat.SpaceBefore = 0
                    .Selection.TextRange.ParagraphFormat.LineRuleAfter = MsoTriState.msoFalse
                    .Selection.TextRange.ParagraphFormat.SpaceAfter = 0
                    .Selection.TextRange.Font.Bold = MsoTriState.msoFalse
                    .Selection.TextRange.Font.Underline = MsoTriState.msoFalse
                    .Selection.TextRange.Font.Italic = MsoTriState.msoFalse
                    .Selection.TextRange.Font.Shadow = MsoTriState.msoFalse
                    ' Both the ASCII and the other-script font names are set, so Latin and
                    ' non-Latin characters use the same font.
                    .Selection.TextRange.Font.NameAscii = Schriftart
                    .Selection.TextRange.Font.NameOther = Schriftart
                    ' ColorTranslator.ToOle converts the .NET Color into the OLE colour integer
                    ' that the RGB property expects.
                    .Selection.TextRange.Font.Color.RGB = ColorTranslator.ToOle(farbe_text)
                    .Selection.TextRange.Font.Size = schriftgrösse
                    .Selection.TextRange.Font.Emboss = MsoTriState.msoFalse
                    .Selection.TextRange.Font.BaselineOffset = 0
                    .Selection.ShapeRange.Shadow.Visible = MsoTriState.msoFalse
                    .Selection.ShapeRange.Line.Visible = MsoTriState.msoFalse
                    ' The same margin value, in points, is applied to all four sides of the text
                    ' frame.
                    .Selection.ShapeRange.TextFrame.MarginLeft = seitenrand
                    .Selection.ShapeRange.TextFrame.MarginRight = seitenrand
                    .Selection.ShapeRange.TextFrame.MarginTop = seitenrand
                    .Selection.ShapeRange.TextFrame.MarginBottom = seitenrand
                    ' The string codes chosen above are converted to MsoVerticalAnchor and
                    ' MsoAutoSize values when they are assigned here.
                    .Selection.ShapeRange.TextFrame2.VerticalAnchor = ver_Ausr
                    .Selection.ShapeRange.TextFrame2.AutoSize = Gr_anp
                    ' Setting both ruler margins of level 1 to zero removes any first-line or
                    ' hanging indent at the top outline level.
                    .Selection.ShapeRange.TextFrame.Ruler.Levels(1).LeftMargin = 0
                    .Selection.ShapeRange.TextFrame.Ruler.Levels(1).FirstMargin = 0
                    .Selection.ShapeRange.TextFrame2.ThreeD.Visible = MsoTriState.msoFalse
                    .Selection.ShapeRange.Reflection.Type = MsoReflectionType.msoReflectionTypeNone
                    .Selection.ShapeRange.Glow.Radius = 0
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
                    .Selection.ShapeRange.TextFrame2.TextRange.Font.Shadow.Visible = MsoTriState.msoFalse
                End With
                ' This restores the general handler, so a failure while reselecting the next shape
                ' reports a missing text object instead of an Office error.
                On Error GoTo FormError
            Next

            'enhaltende shapenames durchlaufen ob Titel dabei ist
            For Ic = 1 To scount
                ' This second pass reselects each formatted shape to check whether it is the slide
                ' title. The title then receives the separate title format instead of the body
                ' format.
                ppt.ActiveWindow.Selection.SlideRange.Shapes.Range(shapename(Ic)).Select(MsoTriState.msoTrue)
                ' HasTitle is tested first, so Shapes.Title is read only on slides that have a
                ' title placeholder.
                If ppt.ActiveWindow.Selection.SlideRange.Shapes.HasTitle Then

                    ' Shapes are compared by Id rather than by name, which identifies the title
                    ' shape directly.
                    If ppt.ActiveWindow.Selection.ShapeRange.Id = ppt.ActiveWindow.Selection.SlideRange.Shapes.Title.Id Then

                        If localSettings.Default.Sprache = "DE" Then
                            MsgBox("Formatierung vorgenommen. Titel wird auf Standard gesetzt.", MsgBoxStyle.Exclamation, TOOLBARNAME)

                        End If

                        If localSettings.Default.Sprache = "EN" Then
                            MsgBox("Formatting done. Title will be set to standard.", MsgBoxStyle.Exclamation, TOOLBARNAME)
                        End If

                        titelformat()
                        ' Der neu angelegte Titel trägt einen neuen Namen; unter ihm wird die Auswahl wiederhergestellt.
                        shapename(Ic) = ppt.ActiveWindow.Selection.SlideRange.Shapes.Title.Name
                    End If
                End If
            Next
            'gesamte selektion wieder herstellen
            Dim auswahl(scount - 1) As String
            ' The stored names are 1-based while Shapes.Range needs a zero-based array. With
            ' scount = 3, shapename(1..3) is copied into auswahl(0..2).
            Array.Copy(shapename, 1, auswahl, 0, scount)
            ' Passing an array of names to Range selects all of those shapes together. The user
            ' therefore ends up with the original selection, including the title under its current
            ' name.
            ppt.ActiveWindow.Selection.SlideRange.Shapes.Range(auswahl).Select(MsoTriState.msoTrue)
            Exit Sub
' This handler is reached when the selection cannot be read or a shape cannot be reselected. It is
' also reached by errors raised during the title pass.
FormError:
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte mindestens ein Textobjekt auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("No text selected! Please select at least one text object!", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            Exit Sub

            'Falls grössere Gruppierungen im Arbeitszeitraum enthalten sind
nicht_formatierbar:

            ' This handler is reached only when a property assignment inside the formatting block
            ' fails.
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Es ist ein interner Office-Fehler aufgetreten. Verwenden Sie keine Office2003-Obkjekte oder versuchen Sie, Grupppierungen dieser aufzulösen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Internal Office error. Please do not use Office2003 objects or try to ungroup these.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Applies the highlight style of the active profile to the selected text: bold, italic,
    ''' underline and colour. Notes Page and Slide Sorter views are skipped. Every path inside the
    ''' Else block that does not exit early falls through to the FormError message.
    ''' </summary>
    Public Sub btn_hervorheben_click(ByVal control As Microsoft.Office.Core.IRibbonControl)

        'Lizenzüberprüfung
        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If
        '---Einstellungen laden---
        Dim farbe_hervorheben As Drawing.Color
        Dim hervorheben_fett As Boolean
        Dim hervorheben_kursiv As Boolean
        Dim hervorheben_unterstrichen As Boolean

        ' The "Present" profile uses the same global highlight values as "CD". If no profile
        ' matches, the Booleans stay False and the colour stays empty.
        If localSettings.Default.setting_chosen = "CD" Then
            hervorheben_fett = globalSettings.Default.mark_format_bold
            hervorheben_kursiv = globalSettings.Default.mark_format_italic
            hervorheben_unterstrichen = globalSettings.Default.mark_format_underline
            farbe_hervorheben = globalSettings.Default.mark_color
        ElseIf localSettings.Default.setting_chosen = "Custom" Then
            hervorheben_fett = customSettings.Default.mark_format_bold
            hervorheben_kursiv = customSettings.Default.mark_format_italic
            hervorheben_unterstrichen = customSettings.Default.mark_format_underline
            farbe_hervorheben = customSettings.Default.mark_color
        ElseIf localSettings.Default.setting_chosen = "Present" Then
            hervorheben_fett = globalSettings.Default.mark_format_bold
            hervorheben_kursiv = globalSettings.Default.mark_format_italic
            hervorheben_unterstrichen = globalSettings.Default.mark_format_underline
            farbe_hervorheben = globalSettings.Default.mark_color
        End If


        'Falls keine Präsentaion geöffnet ist, soll eine Fehlermeldung erscheinen
        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte eine Präsentation öffnen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If

            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please open a presentation.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If

        Else
            'Bei der anzeige 2-Seiten anzeige macht das Makro sonst Probleme
            If ppt.ActiveWindow.ViewType <> PowerPoint.PpViewType.ppViewNotesPage Then

                ' In Notes Page or Slide Sorter view, nothing is formatted; control drops straight
                ' to the FormError message below.
                If ppt.ActiveWindow.ViewType <> PowerPoint.PpViewType.ppViewSlideSorter Then

                    'Falls markierte Objekte bei Ausführung des Makros auf Grund eines Fehlers keine spezifischen Eigenschaften besitzen
                    On Error GoTo FormError

                    ' An empty shape range skips the formatting and also ends at the FormError
                    ' message.
                    If ppt.ActiveWindow.Selection.ShapeRange.Count <> 0 Then

                        ' True is converted to -1 (msoTrue) and False to 0 (msoFalse) when it is
                        ' assigned to these MsoTriState properties. Because the change goes
                        ' through Selection.TextRange, only the text covered by the selection is
                        ' affected.
                        ppt.ActiveWindow.Selection.TextRange.Font.Bold = hervorheben_fett
                        ppt.ActiveWindow.Selection.TextRange.Font.Italic = hervorheben_kursiv
                        ppt.ActiveWindow.Selection.TextRange.Font.Underline = hervorheben_unterstrichen
                        ppt.ActiveWindow.Selection.TextRange.Font.Color.RGB = ColorTranslator.ToOle(farbe_hervorheben)

                        ' Exit Sub is needed here so that a successful run does not fall into the
                        ' FormError message.
                        Exit Sub
                    End If
                End If
            End If

' This label is reached by a jump from a runtime error or by falling through from an unsupported
' view or an empty selection.
FormError:
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte ein Textobjekt auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME)

            End If

            If localSettings.Default.Sprache = "EN" Then
                MsgBox("No text selected! Please select a text object!", MsgBoxStyle.Exclamation, TOOLBARNAME)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Stacks at least two selected shapes vertically. The shapes are sorted from the lowest on the
    ''' slide to the highest; then each shape is placed directly above the previous one, so the
    ''' lowest shape stays where it is. If the shapes already touch with no gap, a 5-point gap is
    ''' inserted instead.
    ''' </summary>
    Sub btn_Stapel_v_click(ByVal control As IRibbonControl)

        'Lizenzüberprüfung
        If licence_ok() = False Then
            ablaufinfo()
            Exit Sub
        End If

        If ppt.Presentations.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Keine Presentation geöffnet!", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If

            If localSettings.Default.Sprache = "EN" Then
                MsgBox("No presentation found!", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If

            Exit Sub
        End If
        '-----------------------------------------------------------------------
        '   Leere leere PPT Datei mit einer Präsentation (z.B. Titelfolie )
        '-----------------------------------------------------------------------

        On Error Resume Next
        ' On Error Resume Next makes a failing Shapes.Count access continue at the next statement
        ' instead of raising an error.
        If IsError(ActiveSlide.Shapes.Count) Then
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte eine Folie in der Standardansicht auswählen.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If

            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please select a slide in standard view.", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If

            Exit Sub
        End If
        '------------------------------------------------
        '   Ab hier kann das Makro normal ausgeführt werden       
        '------------------------------------------------
        On Error GoTo 0

        'Mehrfachselektion
        Dim tmpShapeRange() As Object
        Dim tmpShape As Object

        Dim m1 As Integer, m2 As Integer, mi3 As Integer, mi4 As Integer

        Dim GesamtSummeHoehe As Integer, schalter_Vorglied As Integer

        ' Slots from index 1 upward hold the selected shapes, matching the 1-based ShapeRange
        ' indexes; index 0 is unused.
        ReDim tmpShapeRange(1000)


        ' This is the vertical gap, in points, between stacked shapes. It stays 0 unless the check
        ' below finds the shapes already flush.
        schalter_Vorglied = 0

        ' Only a shape selection is accepted; a text or slide selection gets the same message as a
        ' selection that is too small.
        If ppt.ActiveWindow.Selection.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then

            'Mindestens 2 Objekte müssen markiert sein
            If ppt.ActiveWindow.Selection.ShapeRange.Count > 1 Then

                'Obige Deklaration nur in Objektauswahl zulässig
                For i As Integer = 1 To ppt.ActiveWindow.Selection.ShapeRange.Count
                    tmpShapeRange(i) = ppt.ActiveWindow.Selection.ShapeRange.Item(i)
                Next

            Else
                If localSettings.Default.Sprache = "DE" Then
                    MsgBox("Bitte markieren Sie mind. 2 Objekte!", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
                If localSettings.Default.Sprache = "EN" Then
                    MsgBox("Please select at least 2 objects", MsgBoxStyle.Exclamation, TOOLBARNAME)
                End If
                Exit Sub
            End If

        Else
            If localSettings.Default.Sprache = "DE" Then
                MsgBox("Bitte markieren Sie mind. 2 Objekte!", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            If localSettings.Default.Sprache = "EN" Then
                MsgBox("Please select at least 2 objects", MsgBoxStyle.Exclamation, TOOLBARNAME)
            End If
            Exit Sub
        End If
        '------------------------------------------------------------
        '   Sortierung der ausgewählten Objekte anhand der Top-Werte
        '   für eine richtige positionierung
        '------------------------------------------------------------
        For m1 = 1 To ppt.ActiveWindow.Selection.ShapeRange.Count - 1
            ' This bubble sort orders the shapes by descending Top, so index 1 is the lowest shape
            ' on the slide. For example, Tops 50, 100 and 20 end up in the order 100, 50, 20.
            For m2 = 1 To ppt.ActiveWindow.Selection.ShapeRange.Count - 1
                If tmpShapeRange(m2).top < tmpShapeRange(m2 + 1).top Then
                    tmpShape = tmpShapeRange(m2)
                    tmpShapeRange(m2) = tmpShapeRange(m2 + 1)
                    tmpShapeRange(m2 + 1) = tmpShape
                End If
            Next m2
        Next m1
        '------------------------------------------------------------
        '   Strecke der Textfelder
        '------------------------------------------------------------
        For mi3 = 1 To ppt.ActiveWindow.Selection.ShapeRange.Count - 1

            ' Each term is height(next) − top(current) + top(next), which is 0 when the next
            ' shape's bottom edge touches the current shape's top. For example, A at top 100 and B
            ' at top 50 with height 30 gives 30 − 100 + 50 = −20. These values are kept as
            ' Integer, so fractional point values are rounded.
            GesamtSummeHoehe = GesamtSummeHoehe + tmpShapeRange(mi3 + 1).height - tmpShapeRange(mi3).top + tmpShapeRange(mi3 + 1).top

        Next mi3

        ' A sum of 0 means the shapes are treated as already stacked, so another press adds a
        ' 5-point gap between them.
        If GesamtSummeHoehe = 0 Then
            schalter_Vorglied = 5
        End If
        '------------------------------------------------------------
        '   Textfelder anpassen
        '------------------------------------------------------------
        For mi4 = 1 To ppt.ActiveWindow.Selection.ShapeRange.Count - 1
            ' The reused loop variables hold the upper shape's height and the lower shape's top.
            ' With the lower shape at top 100 and the upper shape of height 30, the upper shape
            ' gets top 100 − 30 − gap: 70 on the first press and 65 once the gap is 5.
            m1 = tmpShapeRange(mi4 + 1).height
            m2 = tmpShapeRange(mi4).top
            mi3 = m2 - m1
            ' Each new position uses the Top that was just assigned to the previous shape, so the
            ' whole column builds upward from the lowest shape.
            tmpShapeRange(mi4 + 1).top = mi3 - schalter_Vorglied
        Next mi4

    End Sub

#End Region

End Class
