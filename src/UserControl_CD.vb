' Scans the active PowerPoint presentation for shapes whose font, text color, fill color or line
' color is outside the corporate-design values held in globalSettings, and lists each finding in
' lbx_CDFehler. The user can then jump to a flagged shape and recolor it. CDCHECK walks every
' slide, shape and group child and passes each one to the four check_ methods, which write entries
' of the form "(slide) type - name- ID: id". Selecting an entry parses that text back into a slide
' number, a shape ID and an error type, selects the shape in PowerPoint, and shows the matching
' color swatches or font choices. The Adjust button applies SelectedColor or SelectedFont to the
' current PowerPoint selection and then removes the entry, so the entry text is the only link
' between a finding and its shape.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core

Public Class UserControl_CD
    ''' <summary>
    ''' Every read and edit in the class goes through this application object: ActivePresentation
    ''' for scanning, and ActiveWindow.Selection for applying colors and fonts.
    ''' </summary>
    Private PPT As New PowerPoint.Application
    ''' <summary>
    ''' Color the Adjust button applies; set in Load and afterwards only by
    ''' CDColor_Selection_Change, from the BackColor of the chosen swatch.
    ''' </summary>
    Dim SelectedColor As Color
    ''' <summary>
    ''' Font whose name the Adjust button applies to font errors; it follows the rad_Font radio
    ''' buttons.
    ''' </summary>
    Dim SelectedFont As Drawing.Font
    ''' <summary>
    ''' Swatch the user last clicked. When a new entry is selected and this swatch is still visible,
    ''' it is chosen again; otherwise swatch 1 is chosen. It is typed Object, so its Visible
    ''' property is read late-bound.
    ''' </summary>
    Dim lastSelectedcolorobject As Object
    ''' <summary>
    ''' Sets every caption with two independent Ifs on the Sprache setting, so any value other than
    ''' DE or EN leaves the designer text. It ticks all four check categories, fills the ten
    ''' swatches from the palette settings, and hides the swatches, the marker and the font choices
    ''' until an entry is selected.
    ''' </summary>
    Private Sub UserControl_CD_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        If localSettings.Default.Sprache = "DE" Then lbl_Headline.Text = "Gefundene CD-Fehler:"
        If localSettings.Default.Sprache = "EN" Then lbl_Headline.Text = "Found CD-Errors:"
        lbl_Headline.Visible = False

        If localSettings.Default.Sprache = "DE" Then btn_anpassen.Text = "Anpassen"
        If localSettings.Default.Sprache = "EN" Then btn_anpassen.Text = "Adjust"

        If localSettings.Default.Sprache = "DE" Then btn_Ignorieren.Text = "Ignorieren"
        If localSettings.Default.Sprache = "EN" Then btn_Ignorieren.Text = "Ignore"

        If localSettings.Default.Sprache = "DE" Then chk_Schriftart.Text = "Schriftart"
        If localSettings.Default.Sprache = "EN" Then chk_Schriftart.Text = "Fonttype"
        chk_Schriftart.Checked = True

        If localSettings.Default.Sprache = "DE" Then chk_Schriftfarbe.Text = "Schriftfarbe"
        If localSettings.Default.Sprache = "EN" Then chk_Schriftfarbe.Text = "Fontcolor"
        chk_Schriftfarbe.Checked = True

        If localSettings.Default.Sprache = "DE" Then chk_Fuellfarbe.Text = "Füllfarbe"
        If localSettings.Default.Sprache = "EN" Then chk_Fuellfarbe.Text = "Fillcolor"
        chk_Fuellfarbe.Checked = True

        If localSettings.Default.Sprache = "DE" Then chk_Linienfarbe.Text = "Linienfarbe"
        If localSettings.Default.Sprache = "EN" Then chk_Linienfarbe.Text = "Linecolor"
        chk_Linienfarbe.Checked = True

        ' The ten swatches mirror color_CD_shape1 to color_CD_shape10, the same palette every
        ' check method accepts.
        pic_CDColor1.BackColor = globalSettings.Default.color_CD_shape1
        pic_CDColor2.BackColor = globalSettings.Default.color_CD_shape2
        pic_CDColor3.BackColor = globalSettings.Default.color_CD_shape3
        pic_CDColor4.BackColor = globalSettings.Default.color_CD_shape4
        pic_CDColor5.BackColor = globalSettings.Default.color_CD_shape5
        pic_CDColor6.BackColor = globalSettings.Default.color_CD_shape6
        pic_CDColor7.BackColor = globalSettings.Default.color_CD_shape7
        pic_CDColor8.BackColor = globalSettings.Default.color_CD_shape8
        pic_CDColor9.BackColor = globalSettings.Default.color_CD_shape9
        pic_CDColor10.BackColor = globalSettings.Default.color_CD_shape10
        ' Swatch 1 starts as the choice, so SelectedColor and lastSelectedcolorobject are set
        ' before the first click.
        SelectedColor = pic_CDColor1.BackColor
        lastSelectedcolorobject = pic_CDColor1

        pic_CDColor1.Visible = False
        pic_CDColor2.Visible = False
        pic_CDColor3.Visible = False
        pic_CDColor4.Visible = False
        pic_CDColor5.Visible = False
        pic_CDColor6.Visible = False
        pic_CDColor7.Visible = False
        pic_CDColor8.Visible = False
        pic_CDColor9.Visible = False
        pic_CDColor10.Visible = False
        pic_CDColor_Marker.Visible = False

        ' The two fonts offered are the same two names check_Schriftart accepts, each shown in its
        ' own typeface.
        rad_Font1.Text = globalSettings.Default.font_standard.Name
        rad_Font2.Text = globalSettings.Default.Sub_Unterschrift_Schriftart.Name

        rad_Font1.Checked = True
        SelectedFont = globalSettings.Default.font_standard

        rad_Font1.Font = globalSettings.Default.font_standard
        rad_Font2.Font = globalSettings.Default.Sub_Unterschrift_Schriftart

        rad_Font1.Visible = False
        rad_Font2.Visible = False

        ' Adjust and Ignore act on the selected entry, so they stay disabled until the list has a
        ' selection.
        btn_anpassen.Enabled = False
        btn_Ignorieren.Enabled = False
    End Sub


    ''' <summary>
    ''' Rebuilds the finding list from scratch. Slides and shapes are indexed from 1, as PowerPoint
    ''' collections require. Each enabled category can add its own entry, so one shape can appear up
    ''' to four times. Top-level shapes are passed as (slide, shape) and group children as (slide,
    ''' group, child); this is how the check methods tell the two cases apart.
    ''' </summary>
    Public Sub CDCHECK()
        Dim AnzahlFolien As Integer

        ' Because the list is cleared first, entries the user ignored earlier reappear if the
        ' shape is still noncompliant.
        lbx_CDFehler.Items.Clear()

        AnzahlFolien = PPT.ActivePresentation.Slides.Count

        ' The slide count and each shape count are read once before their loops; the checks only
        ' read the presentation, so the counts stay valid during the scan.
        For i As Integer = 1 To AnzahlFolien
            Dim AnzahlElemente As Integer : AnzahlElemente = PPT.ActivePresentation.Slides(i).Shapes.Count
            For j As Integer = 1 To AnzahlElemente
                ' Hidden shapes and tables are not examined by any check.
                If PPT.ActiveWindow.Presentation.Slides(i).Shapes(j).Visible = MsoTriState.msoFalse Then Continue For
                If PPT.ActiveWindow.Presentation.Slides(i).Shapes(j).HasTable = MsoTriState.msoTrue Then Continue For

                'Gruppen
                If PPT.ActiveWindow.Presentation.Slides(i).Shapes(j).Type <> MsoShapeType.msoGroup Then
                    ' A non-group shape is checked directly, and groupChildID stays at its default
                    ' of 0.
                    If chk_Schriftart.Checked = True Then check_Schriftart(i, j)
                    If chk_Schriftfarbe.Checked = True Then check_Schriftfarbe(i, j)
                    If chk_Fuellfarbe.Checked = True Then check_Fuellfarbe(i, j)
                    If chk_Linienfarbe.Checked = True Then check_Linienfarbe(i, j)
                Else
                    ' For a group, only its children are checked, never the group shape itself.
                    Dim AnzahlGruppenElemente As Integer : AnzahlGruppenElemente = PPT.ActivePresentation.Slides(i).Shapes(j).GroupItems.Count
                    For k As Integer = 1 To AnzahlGruppenElemente
                        ' Hidden children are skipped, just like hidden top-level shapes.
                        If PPT.ActivePresentation.Slides(i).Shapes(j).GroupItems(k).Visible = MsoTriState.msoFalse Then Continue For

                        If chk_Schriftart.Checked = True Then check_Schriftart(i, j, k)
                        If chk_Schriftfarbe.Checked = True Then check_Schriftfarbe(i, j, k)
                        If chk_Fuellfarbe.Checked = True Then check_Fuellfarbe(i, j, k)
                        If chk_Linienfarbe.Checked = True Then check_Linienfarbe(i, j, k)
                    Next
                End If
            Next
        Next

        ' A fresh list has no selection, so the action buttons are disabled until the user picks
        ' an entry.
        btn_anpassen.Enabled = False
        btn_Ignorieren.Enabled = False

        ' An empty result shows a message in the user's language; otherwise the headline above the
        ' list is shown. The headline is hidden again when the last entry is removed.
        If lbx_CDFehler.Items.Count = 0 Then
            If localSettings.Default.Sprache = "DE" Then MsgBox("Es wurden keine Objekte gefunden, die nicht den Corporate Design Vorschriften entsprechen.", MsgBoxStyle.Information, "ZalriNo-Toolbar")
            If localSettings.Default.Sprache = "EN" Then MsgBox("No objects were found which do not comply to Corporate Design settings.", MsgBoxStyle.Information, "ZalriNo-Toolbar")
        Else
            lbl_Headline.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Flags a shape whose text font name equals neither font_standard nor
    ''' Sub_Unterschrift_Schriftart; shapes without a text frame are never flagged. groupChildID 0,
    ''' the Integer value of Nothing, means the top-level shape. Any value from 1 up addresses that
    ''' child of the group, and this cannot clash because CDCHECK counts children from 1.
    ''' </summary>
    Private Sub check_Schriftart(ByVal slide_nr As Integer, ByVal shape_nr As Integer, Optional ByVal groupChildID As Integer = Nothing)
        ' ckb becomes True as soon as any allowed value matches. FontArt is the error code written
        ' into the entry, here always 1.
        Dim FontName As String, ckb = False
        Dim FontArt As Integer = 1

        ' Integer Nothing is 0, so this tests for the top-level case.
        If groupChildID = Nothing Then
            If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).HasTextFrame <> MsoTriState.msoFalse Then

                ' Only the font name is compared, so differences in size or style are never
                ' reported.
                FontName = PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).TextFrame.TextRange.Font.Name
                ckb = False
                ' The two Ifs are independent, so matching either allowed name is enough.
                If FontName = globalSettings.Default.font_standard.Name Then ckb = True
                If FontName = globalSettings.Default.Sub_Unterschrift_Schriftart.Name Then ckb = True

                If ckb = False Then
                    ' Shape_Selektieren and Meldungstyp_aktuell parse this layout back, so
                    ' changing its spaces or separators breaks both. Example: slide 3, shape
                    ' "Title 1" with ID 7, in EN, gives "(3) Fonttype - Title 1- ID: 7".
                    lbx_CDFehler.Items.Add("(" & slide_nr & ") " & errortype_tostring(FontArt) & " - " & PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Name & "- ID: " & PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Id)
                End If

            End If
        Else
            ' Same test on a group child. The entry carries the child's own Name and ID, which is
            ' what Shape_Selektieren searches the group items for.
            If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).HasTextFrame <> MsoTriState.msoFalse Then

                FontName = PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).TextFrame.TextRange.Font.Name
                ckb = False
                If FontName = globalSettings.Default.font_standard.Name Then ckb = True
                If FontName = globalSettings.Default.Sub_Unterschrift_Schriftart.Name Then ckb = True

                If ckb = False Then
                    lbx_CDFehler.Items.Add("(" & slide_nr & ") " & errortype_tostring(FontArt) & " - " & PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).Name & "- ID: " & PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).Id)

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Flags text whose color is in none of the allowed sets. A shape's FCTShapeType tag adds its
    ''' own allowed colors and switches the error code (7 Stoerer, 9 Stempel, 11 Status_Haken, 12
    ''' Status_Kreuz, 13 FC_Nummer), so the picker later offers those colors. The ten palette colors
    ''' and font_standard_color are accepted for every shape, tagged or not.
    ''' </summary>
    Private Sub check_Schriftfarbe(ByVal slide_nr As Integer, ByVal shape_nr As Integer, Optional ByVal groupChildID As Integer = Nothing)
        ' FontColor is the text range's RGB integer, turned into a Color by
        ' ColorTranslator.FromOle so it can be compared with the settings.
        Dim FontColor As Color, ckb = False
        Dim FontArt As Integer = 2

        If groupChildID = Nothing Then
            If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).HasTextFrame <> MsoTriState.msoFalse Then
                'Standard-Textfarben
                'Stoerer
                'Stempel
                'Status_Haken
                'Status_Kreuz
                'Nummerfarbe

                FontColor = ColorTranslator.FromOle(PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).TextFrame.TextRange.Font.Color.RGB)
                ckb = False

                ' A shape has a single tag value, so at most one of these tag blocks runs.
                ' Example: tag "Stempel" with a color equal to neither stempel_font_color nor any
                ' palette color leaves ckb False and FontArt 9, giving a Stamp_textcolor entry in
                ' EN. If the color equals color_CD_shape2, it passes despite the tag.
                If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Tags("FCTShapeType") = "Stoerer" Then
                    If FontColor = globalSettings.Default.stoerer_farbe Then ckb = True
                    FontArt = 7
                End If

                If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Tags("FCTShapeType") = "Stempel" Then
                    If FontColor = globalSettings.Default.stempel_font_color Then ckb = True
                    FontArt = 9
                End If

                If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Tags("FCTShapeType") = "Status_Haken" Then
                    If FontColor = globalSettings.Default.status_farbe_haken Then ckb = True
                    FontArt = 11
                End If

                If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Tags("FCTShapeType") = "Status_Kreuz" Then
                    If FontColor = globalSettings.Default.status_farbe_kreuz Then ckb = True
                    FontArt = 12
                End If

                If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Tags("FCTShapeType") = "FC_Nummer" Then
                    If FontColor = globalSettings.Default.number_color1_front Then ckb = True
                    If FontColor = globalSettings.Default.number_color2_front Then ckb = True
                    If FontColor = globalSettings.Default.number_color3_front Then ckb = True
                    FontArt = 13
                End If

                ' These general checks run after the tag blocks and can only set ckb to True. They
                ' widen what passes and never undo an earlier match.
                If FontColor = Color.Empty Then ckb = True
                If FontColor = globalSettings.Default.color_CD_shape1 Then ckb = True
                If FontColor = globalSettings.Default.color_CD_shape2 Then ckb = True
                If FontColor = globalSettings.Default.color_CD_shape3 Then ckb = True
                If FontColor = globalSettings.Default.color_CD_shape4 Then ckb = True
                If FontColor = globalSettings.Default.color_CD_shape5 Then ckb = True
                If FontColor = globalSettings.Default.color_CD_shape6 Then ckb = True
                If FontColor = globalSettings.Default.color_CD_shape7 Then ckb = True
                If FontColor = globalSettings.Default.color_CD_shape8 Then ckb = True
                If FontColor = globalSettings.Default.color_CD_shape9 Then ckb = True
                If FontColor = globalSettings.Default.color_CD_shape10 Then ckb = True
                If FontColor = globalSettings.Default.font_standard_color Then ckb = True

                ' FontArt stays 2 unless a tag block changed it.
                If ckb = False Then
                    lbx_CDFehler.Items.Add("(" & slide_nr & ") " & errortype_tostring(FontArt) & " - " & PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Name & "- ID: " & PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Id)

                End If
            End If
        Else
            ' Group-child branch with the same rules; the tag is read from the child, not from the
            ' group.
            If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).HasTextFrame <> MsoTriState.msoFalse Then
                FontColor = ColorTranslator.FromOle(PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).TextFrame.TextRange.Font.Color.RGB)
                ckb = False

                If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).Tags("FCTShapeType") = "Stoerer" Then
                    If FontColor = globalSettings.Default.stoerer_farbe Then ckb = True
                    FontArt = 7
                End If

                If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).Tags("FCTShapeType") = "Stempel" Then
                    If FontColor = globalSettings.Default.stempel_font_color Then ckb = True
                    FontArt = 9
                End If

                If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).Tags("FCTShapeType") = "Status_Haken" Then
                    If FontColor = globalSettings.Default.status_farbe_haken Then ckb = True
                    FontArt = 11
                End If

                If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).Tags("FCTShapeType") = "Status_Kreuz" Then
                    If FontColor = globalSettings.Default.status_farbe_kreuz Then ckb = True
                    FontArt = 12
                End If

                If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).Tags("FCTShapeType") = "FC_Nummer" Then
                    If FontColor = globalSettings.Default.number_color1_front Then ckb = True
                    If FontColor = globalSettings.Default.number_color2_front Then ckb = True
                    If FontColor = globalSettings.Default.number_color3_front Then ckb = True
                    FontArt = 13
                End If

                If FontColor = Color.Empty Then ckb = True
                If FontColor = globalSettings.Default.color_CD_shape1 Then ckb = True
                If FontColor = globalSettings.Default.color_CD_shape2 Then ckb = True
                If FontColor = globalSettings.Default.color_CD_shape3 Then ckb = True
                If FontColor = globalSettings.Default.color_CD_shape4 Then ckb = True
                If FontColor = globalSettings.Default.color_CD_shape5 Then ckb = True
                If FontColor = globalSettings.Default.color_CD_shape6 Then ckb = True
                If FontColor = globalSettings.Default.color_CD_shape7 Then ckb = True
                If FontColor = globalSettings.Default.color_CD_shape8 Then ckb = True
                If FontColor = globalSettings.Default.color_CD_shape9 Then ckb = True
                If FontColor = globalSettings.Default.color_CD_shape10 Then ckb = True
                If FontColor = globalSettings.Default.font_standard_color Then ckb = True

                If ckb = False Then
                    lbx_CDFehler.Items.Add("(" & slide_nr & ") " & errortype_tostring(FontArt) & " - " & PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).Name & "- ID: " & PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).Id)

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Flags fills outside the allowed colors. It skips shape types that Typ_Negativliste_Shape
    ''' excludes and shapes whose fill is not visible. Tag overrides: Notiz allows PostItColor (code
    ''' 5), Stempel allows stempel_color (8), FC_Nummer allows number_color1 to 3 (14), and Stoerer
    ''' allows only white (16). The ten palette colors pass for all shapes.
    ''' </summary>
    Private Sub check_Fuellfarbe(ByVal slide_nr As Integer, ByVal shape_nr As Integer, Optional ByVal groupChildID As Integer = Nothing)
        ' FillColor starts as Color.Empty; every path that reaches the comparisons assigns it
        ' first.
        Dim FillColor As Color = Color.Empty, ckb = False
        Dim FontArt As Integer = 3

        ' Turns off any active error handler, so a COM error while reading a fill propagates to
        ' CDCHECK.
        On Error GoTo 0
        If groupChildID = Nothing Then
            ' AndAlso short-circuits, so the type exclusion is tested before Fill is read.
            If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Visible = True AndAlso Typ_Negativliste_Shape(PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr)) = False AndAlso PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Fill.Visible = MsoTriState.msoTrue Then
                FillColor = ColorTranslator.FromOle(PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Fill.ForeColor.RGB)
                ckb = False


                ' Notiz shapes accept PostItColor; the palette below is still accepted as well.
                If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Tags("FCTShapeType") = "Notiz" Then
                    If FillColor = globalSettings.Default.PostItColor Then ckb = True
                    FontArt = 5
                End If

                If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Tags("FCTShapeType") = "Stempel" Then
                    If FillColor = globalSettings.Default.stempel_color Then ckb = True
                    FontArt = 8
                End If

                If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Tags("FCTShapeType") = "FC_Nummer" Then
                    If FillColor = globalSettings.Default.number_color1 Then ckb = True
                    If FillColor = globalSettings.Default.number_color2 Then ckb = True
                    If FillColor = globalSettings.Default.number_color3 Then ckb = True
                    FontArt = 14

                End If

                ' Besides the palette, Stoerer fills accept only white. Error code 16 later offers
                ' a single white swatch.
                If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Tags("FCTShapeType") = "Stoerer" Then
                    If FillColor = Color.White Then ckb = True
                    FontArt = 16
                End If

                ' Color.Empty passes too. Any other color is an error unless the palette or a tag
                ' block matched.
                If FillColor = Color.Empty Then ckb = True
                If FillColor = globalSettings.Default.color_CD_shape1 Then ckb = True
                If FillColor = globalSettings.Default.color_CD_shape2 Then ckb = True
                If FillColor = globalSettings.Default.color_CD_shape3 Then ckb = True
                If FillColor = globalSettings.Default.color_CD_shape4 Then ckb = True
                If FillColor = globalSettings.Default.color_CD_shape5 Then ckb = True
                If FillColor = globalSettings.Default.color_CD_shape6 Then ckb = True
                If FillColor = globalSettings.Default.color_CD_shape7 Then ckb = True
                If FillColor = globalSettings.Default.color_CD_shape8 Then ckb = True
                If FillColor = globalSettings.Default.color_CD_shape9 Then ckb = True
                If FillColor = globalSettings.Default.color_CD_shape10 Then ckb = True

                If ckb = False Then
                    lbx_CDFehler.Items.Add("(" & slide_nr & ") " & errortype_tostring(FontArt) & " - " & PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Name & "- ID: " & PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Id)

                End If
            End If
        Else
            ' Group children get the same visibility and type tests as top-level shapes.
            If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).Visible = True AndAlso Typ_Negativliste_Shape(PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID)) = False Then
                ' A child with no visible fill of its own is judged by the group's fill. If
                ' neither fill is visible, there is nothing to check and the method returns.
                If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).Fill.Visible = MsoTriState.msoTrue Then
                    FillColor = ColorTranslator.FromOle(PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).Fill.ForeColor.RGB)
                ElseIf PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Fill.Visible = MsoTriState.msoTrue Then
                    FillColor = ColorTranslator.FromOle(PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Fill.ForeColor.RGB)
                Else : Exit Sub
                End If

                ' From here on the rules match the top-level branch, with tags read from the
                ' child.
                ckb = False

                If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).Tags("FCTShapeType") = "Notiz" Then
                    If FillColor = globalSettings.Default.PostItColor Then ckb = True
                    FontArt = 5
                End If

                If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).Tags("FCTShapeType") = "Stempel" Then
                    If FillColor = globalSettings.Default.stempel_color Then ckb = True
                    FontArt = 8
                End If
                If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).Tags("FCTShapeType") = "FC_Nummer" Then
                    If FillColor = globalSettings.Default.number_color1 Then ckb = True
                    If FillColor = globalSettings.Default.number_color2 Then ckb = True
                    If FillColor = globalSettings.Default.number_color3 Then ckb = True
                    FontArt = 14
                End If

                If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).Tags("FCTShapeType") = "Stoerer" Then
                    If FillColor = Color.White Then ckb = True
                    FontArt = 16
                End If

                If FillColor = Color.Empty Then ckb = True
                If FillColor = globalSettings.Default.color_CD_shape1 Then ckb = True
                If FillColor = globalSettings.Default.color_CD_shape2 Then ckb = True
                If FillColor = globalSettings.Default.color_CD_shape3 Then ckb = True
                If FillColor = globalSettings.Default.color_CD_shape4 Then ckb = True
                If FillColor = globalSettings.Default.color_CD_shape5 Then ckb = True
                If FillColor = globalSettings.Default.color_CD_shape6 Then ckb = True
                If FillColor = globalSettings.Default.color_CD_shape7 Then ckb = True
                If FillColor = globalSettings.Default.color_CD_shape8 Then ckb = True
                If FillColor = globalSettings.Default.color_CD_shape9 Then ckb = True
                If FillColor = globalSettings.Default.color_CD_shape10 Then ckb = True

                If ckb = False Then
                    lbx_CDFehler.Items.Add("(" & slide_nr & ") " & errortype_tostring(FontArt) & " - " & PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).Name & "- ID: " & PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).Id)

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Flags visible outlines outside the allowed colors. Unlike the fill check, it has no type
    ''' exclusion list, so lines and connectors are checked too. Tag overrides: Stoerer allows
    ''' stoerer_farbe (6), Status_Kasten allows status_farbe_box (10), and FC_Nummer allows
    ''' number_color1 to 3 (15). Palette colors pass for all shapes.
    ''' </summary>
    Private Sub check_Linienfarbe(ByVal slide_nr As Integer, ByVal shape_nr As Integer, Optional ByVal groupChildID As Integer = Nothing)
        Dim LineColor As Color, ckb = False
        Dim FontArt As Integer = 4

        If groupChildID = Nothing Then
            ' Any Line.Visible value other than msoFalse counts, so mixed states are checked as
            ' visible.
            If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Line.Visible <> MsoTriState.msoFalse Then
                LineColor = ColorTranslator.FromOle(PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Line.ForeColor.RGB)
                ckb = False

                If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Tags("FCTShapeType") = "Stoerer" Then
                    If LineColor = globalSettings.Default.stoerer_farbe Then ckb = True
                    FontArt = 6
                End If

                If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Tags("FCTShapeType") = "Status_Kasten" Then
                    If LineColor = globalSettings.Default.status_farbe_box Then ckb = True
                    FontArt = 10
                End If

                If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Tags("FCTShapeType") = "FC_Nummer" Then
                    If LineColor = globalSettings.Default.number_color1 Then ckb = True
                    If LineColor = globalSettings.Default.number_color2 Then ckb = True
                    If LineColor = globalSettings.Default.number_color3 Then ckb = True
                    FontArt = 15
                End If

                ' font_standard_color is not accepted here, unlike in the text color check.
                If LineColor = Color.Empty Then ckb = True
                If LineColor = globalSettings.Default.color_CD_shape1 Then ckb = True
                If LineColor = globalSettings.Default.color_CD_shape2 Then ckb = True
                If LineColor = globalSettings.Default.color_CD_shape3 Then ckb = True
                If LineColor = globalSettings.Default.color_CD_shape4 Then ckb = True
                If LineColor = globalSettings.Default.color_CD_shape5 Then ckb = True
                If LineColor = globalSettings.Default.color_CD_shape6 Then ckb = True
                If LineColor = globalSettings.Default.color_CD_shape7 Then ckb = True
                If LineColor = globalSettings.Default.color_CD_shape8 Then ckb = True
                If LineColor = globalSettings.Default.color_CD_shape9 Then ckb = True
                If LineColor = globalSettings.Default.color_CD_shape10 Then ckb = True

                If ckb = False Then
                    lbx_CDFehler.Items.Add("(" & slide_nr & ") " & errortype_tostring(FontArt) & " - " & PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Name & "- ID: " & PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).Id)

                End If
            End If
        Else

            ' For a group child, only the child's own line is read; there is no fallback to the
            ' group as in the fill check.
            If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).Line.Visible <> MsoTriState.msoFalse Then
                LineColor = ColorTranslator.FromOle(PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).Line.ForeColor.RGB)
                ckb = False

                If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).Tags("FCTShapeType") = "Stoerer" Then
                    If LineColor = globalSettings.Default.stoerer_farbe Then ckb = True
                    FontArt = 6
                End If

                If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).Tags("FCTShapeType") = "Status_Kasten" Then
                    If LineColor = globalSettings.Default.status_farbe_box Then ckb = True
                    FontArt = 10
                End If

                If PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).Tags("FCTShapeType") = "FC_Nummer" Then
                    If LineColor = globalSettings.Default.number_color1 Then ckb = True
                    If LineColor = globalSettings.Default.number_color2 Then ckb = True
                    If LineColor = globalSettings.Default.number_color3 Then ckb = True
                    FontArt = 15
                End If

                If LineColor = Color.Empty Then ckb = True
                If LineColor = globalSettings.Default.color_CD_shape1 Then ckb = True
                If LineColor = globalSettings.Default.color_CD_shape2 Then ckb = True
                If LineColor = globalSettings.Default.color_CD_shape3 Then ckb = True
                If LineColor = globalSettings.Default.color_CD_shape4 Then ckb = True
                If LineColor = globalSettings.Default.color_CD_shape5 Then ckb = True
                If LineColor = globalSettings.Default.color_CD_shape6 Then ckb = True
                If LineColor = globalSettings.Default.color_CD_shape7 Then ckb = True
                If LineColor = globalSettings.Default.color_CD_shape8 Then ckb = True
                If LineColor = globalSettings.Default.color_CD_shape9 Then ckb = True
                If LineColor = globalSettings.Default.color_CD_shape10 Then ckb = True

                If ckb = False Then
                    lbx_CDFehler.Items.Add("(" & slide_nr & ") " & errortype_tostring(FontArt) & " - " & PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).Name & "- ID: " & PPT.ActivePresentation.Slides(slide_nr).Shapes(shape_nr).GroupItems(groupChildID).Id)

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on every selection change, including those made in code by aktueller_Eintrag_entfernen
    ''' and by Clear in CDCHECK. It first selects the flagged shape in PowerPoint, then shows the
    ''' choices for the entry's error code: fonts for 1, the ten palette swatches for 2 to 4, one
    ''' fixed swatch for the single-color tag codes, and three number swatches for 13 to 15.
    ''' </summary>
    Private Sub lbx_CDFehler_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbx_CDFehler.SelectedIndexChanged
        ' Called before the -1 check because Shape_Selektieren guards itself; with no selection it
        ' does nothing.
        Shape_Selektieren()

        ' With no entry selected, the buttons keep their state and no picker changes.
        If lbx_CDFehler.SelectedIndex = -1 Then
            Exit Sub
        End If

        btn_anpassen.Enabled = True
        btn_Ignorieren.Enabled = True

        ' The type text is read from the entry and mapped back to a code. An unknown text maps to
        ' 0, matches no case, and leaves the previous pickers on screen.
        Select Case errortype_tointeger(Meldungstyp_aktuell())
            Case 1
                'schriftart_anzeigen
                pic_CDColor1.Visible = False
                pic_CDColor2.Visible = False
                pic_CDColor3.Visible = False
                pic_CDColor4.Visible = False
                pic_CDColor5.Visible = False
                pic_CDColor6.Visible = False
                pic_CDColor7.Visible = False
                pic_CDColor8.Visible = False
                pic_CDColor9.Visible = False
                pic_CDColor10.Visible = False
                pic_CDColor_Marker.Visible = False

                rad_Font1.Text = globalSettings.Default.font_standard.Name
                rad_Font2.Text = globalSettings.Default.Sub_Unterschrift_Schriftart.Name

                rad_Font1.Font = globalSettings.Default.font_standard
                rad_Font2.Font = globalSettings.Default.Sub_Unterschrift_Schriftart

                rad_Font1.Visible = True
                rad_Font2.Visible = True
                Exit Sub
            ' Swatch colors are reassigned here because the single-color and number cases
            ' overwrite swatches 1 to 3.
            Case 2, 3, 4
                'schriftfarbe, füllfarbe, linienfarbe anzeigen
                pic_CDColor1.BackColor = globalSettings.Default.color_CD_shape1
                pic_CDColor2.BackColor = globalSettings.Default.color_CD_shape2
                pic_CDColor3.BackColor = globalSettings.Default.color_CD_shape3
                pic_CDColor4.BackColor = globalSettings.Default.color_CD_shape4
                pic_CDColor5.BackColor = globalSettings.Default.color_CD_shape5
                pic_CDColor6.BackColor = globalSettings.Default.color_CD_shape6
                pic_CDColor7.BackColor = globalSettings.Default.color_CD_shape7
                pic_CDColor8.BackColor = globalSettings.Default.color_CD_shape8
                pic_CDColor9.BackColor = globalSettings.Default.color_CD_shape9
                pic_CDColor10.BackColor = globalSettings.Default.color_CD_shape10
                pic_CDColor1.Visible = True
                pic_CDColor2.Visible = True
                pic_CDColor3.Visible = True
                pic_CDColor4.Visible = True
                pic_CDColor5.Visible = True
                pic_CDColor6.Visible = True
                pic_CDColor7.Visible = True
                pic_CDColor8.Visible = True
                pic_CDColor9.Visible = True
                pic_CDColor10.Visible = True
                pic_CDColor_Marker.Visible = True

                rad_Font1.Visible = False
                rad_Font2.Visible = False

                ' Keeps the user's previous swatch when it is still offered. Example: swatch 5 was
                ' chosen for a fill error, then a Stamp error is selected. Swatch 5 is now hidden,
                ' so swatch 1 is chosen instead, and SelectedColor becomes its BackColor.
                If lastSelectedcolorobject.visible = True Then
                    CDColor_Selection_Change(lastSelectedcolorobject)
                Else
                    CDColor_Selection_Change(pic_CDColor1)
                End If

            ' Each of these codes has one fixed allowed color, shown in swatch 1 only. Codes 6 and
            ' 7 share stoerer_farbe for line and text.
            Case 5, 6, 7, 8, 9, 10, 11, 12, 16
                'Notizfarbe, Stöererlinie, Störerschrift, Stempelfarbe, Status_Kasten, Status_Haken, Status_Kreuz anzeigen
                Select Case errortype_tointeger(Meldungstyp_aktuell())
                    Case 5
                        pic_CDColor1.BackColor = globalSettings.Default.PostItColor
                    Case 6, 7
                        pic_CDColor1.BackColor = globalSettings.Default.stoerer_farbe
                    Case 8
                        pic_CDColor1.BackColor = globalSettings.Default.stempel_color
                    Case 9
                        pic_CDColor1.BackColor = globalSettings.Default.stempel_font_color
                    Case 10
                        pic_CDColor1.BackColor = globalSettings.Default.status_farbe_box
                    Case 11
                        pic_CDColor1.BackColor = globalSettings.Default.status_farbe_haken
                    Case 12
                        pic_CDColor1.BackColor = globalSettings.Default.status_farbe_kreuz
                    Case 16
                        ' White, matching the only fill color the Stoerer check accepts besides
                        ' the palette.
                        pic_CDColor1.BackColor = Color.FromArgb(255, 255, 255)
                End Select
                pic_CDColor1.Visible = True
                pic_CDColor2.Visible = False
                pic_CDColor3.Visible = False
                pic_CDColor4.Visible = False
                pic_CDColor5.Visible = False
                pic_CDColor6.Visible = False
                pic_CDColor7.Visible = False
                pic_CDColor8.Visible = False
                pic_CDColor9.Visible = False
                pic_CDColor10.Visible = False
                pic_CDColor_Marker.Visible = True

                rad_Font1.Visible = False
                rad_Font2.Visible = False
                If lastSelectedcolorobject.visible = True Then
                    CDColor_Selection_Change(lastSelectedcolorobject)
                Else
                    CDColor_Selection_Change(pic_CDColor1)
                End If

            ' Number entries offer three colors: the _front set for text (13) and the plain set
            ' for fill and line (14, 15). These are the same sets check_Schriftfarbe,
            ' check_Fuellfarbe and check_Linienfarbe accept.
            Case 13, 14, 15
                Select Case errortype_tointeger(Meldungstyp_aktuell())
                    Case 13 'Nummer-Textfarbe
                        pic_CDColor1.BackColor = globalSettings.Default.number_color1_front
                        pic_CDColor2.BackColor = globalSettings.Default.number_color2_front
                        pic_CDColor3.BackColor = globalSettings.Default.number_color3_front
                    Case 14, 15 'Nummer-Linienfarbe Nummer-Füllfarbe
                        pic_CDColor1.BackColor = globalSettings.Default.number_color1
                        pic_CDColor2.BackColor = globalSettings.Default.number_color2
                        pic_CDColor3.BackColor = globalSettings.Default.number_color3
                End Select
                pic_CDColor1.Visible = True
                pic_CDColor2.Visible = True
                pic_CDColor3.Visible = True
                pic_CDColor4.Visible = False
                pic_CDColor5.Visible = False
                pic_CDColor6.Visible = False
                pic_CDColor7.Visible = False
                pic_CDColor8.Visible = False
                pic_CDColor9.Visible = False
                pic_CDColor10.Visible = False
                pic_CDColor_Marker.Visible = True

                rad_Font1.Visible = False
                rad_Font2.Visible = False
                If lastSelectedcolorobject.visible = True Then
                    CDColor_Selection_Change(lastSelectedcolorobject)
                Else : CDColor_Selection_Change(pic_CDColor1)
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Selects in PowerPoint the shape named by the current entry, so that the Adjust helpers,
    ''' which act on ActiveWindow.Selection, hit that object. The slide number is taken from between
    ''' "(" and ")", and the shape ID from after the last "- ID: ". The slide is then searched for a
    ''' top-level shape or group child with that ID.
    ''' </summary>
    Private Sub Shape_Selektieren()
        If lbx_CDFehler.SelectedIndex = -1 Then Exit Sub

        ' Example: for "(12) Fontcolor - Title 1- ID: 7", ")" is at position 4, so Mid from 2 with
        ' length 2 gives 12.
        Dim s As Integer = CInt(Mid(lbx_CDFehler.SelectedItem, 2, InStr(CStr(lbx_CDFehler.SelectedItem), ")") - 2))
        ' The same entry is 31 characters long and its last "- ID: " starts at 25, so Right takes
        ' 31 - 25 - 5 = 1 character, giving 7. InStrRev lets a shape name that contains "- ID: "
        ' still yield the trailing ID.
        Dim sh As Integer = CInt(Strings.Right(lbx_CDFehler.SelectedItem, Len(lbx_CDFehler.SelectedItem) - InStrRev(CStr(lbx_CDFehler.SelectedItem), "- ID: ") - 5))
        ' Ribbon.Ansicht_check_OK(s) must return "IO" before anything is selected. Any other
        ' result is shown as the message text and nothing is selected; it is called a second time
        ' to obtain that text.
        If Ribbon.Ansicht_check_OK(s) <> "IO" Then MsgBox(Ribbon.Ansicht_check_OK(s), MsgBoxStyle.Exclamation, "ZalriNo-Toolbar") : Exit Sub
        PPT.ActivePresentation.Slides(s).Select()

        Dim AnzahlElemente As Integer = PPT.ActivePresentation.Slides(s).Shapes.Count
        ' Exit For inside the group loop leaves only the child loop, so the outer loop carries on
        ' through the remaining shapes.
        For j As Integer = 1 To AnzahlElemente
            If PPT.ActivePresentation.Slides(s).Shapes(j).Type = MsoShapeType.msoGroup Then
                Dim AnzahlGruppenElemente As Integer = PPT.ActivePresentation.Slides(s).Shapes(j).GroupItems.Count
                For k As Integer = 1 To AnzahlGruppenElemente
                    ' Group children are matched by their own ID, the value the check methods
                    ' write for children.
                    If PPT.ActivePresentation.Slides(s).Shapes(j).GroupItems(k).Id = sh Then
                        PPT.ActivePresentation.Slides(s).Shapes(j).GroupItems(k).Select(MsoTriState.msoTrue)
                        Exit For
                    End If
                Next
            Else
                If PPT.ActivePresentation.Slides(s).Shapes(j).Id = sh Then
                    PPT.ActivePresentation.Slides(s).Shapes(j).Select(MsoTriState.msoTrue)
                    Exit For
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns the type text between the first ") " and the first " - " of the selected entry.
    ''' Example: in "(12) Fontcolor - Title 1- ID: 7", ") " is at 4 and " - " at 15, so Mid from 6
    ''' for 15 - 4 - 2 = 9 characters gives "Fontcolor". Type labels must therefore not contain " -
    ''' "; the hyphenated German labels have no spaces around the hyphen.
    ''' </summary>
    Private Function Meldungstyp_aktuell() As String
        Dim meldungstyp As String
        meldungstyp = Mid(lbx_CDFehler.SelectedItem, InStr(CStr(lbx_CDFehler.SelectedItem), ") ") + 2, InStr(CStr(lbx_CDFehler.SelectedItem), " - ") - InStr(CStr(lbx_CDFehler.SelectedItem), ") ") - 2)
        Return meldungstyp
    End Function

    ''' <summary>
    ''' Marks one swatch as chosen: all borders are reset to single, the chosen swatch is drawn 3D,
    ''' the marker is moved to it, and its BackColor becomes SelectedColor.
    ''' </summary>
    Private Sub CDColor_Selection_Change(ByVal CDColorobject As PictureBox)
        pic_CDColor1.BorderStyle = BorderStyle.FixedSingle
        pic_CDColor2.BorderStyle = BorderStyle.FixedSingle
        pic_CDColor3.BorderStyle = BorderStyle.FixedSingle
        pic_CDColor4.BorderStyle = BorderStyle.FixedSingle
        pic_CDColor5.BorderStyle = BorderStyle.FixedSingle
        pic_CDColor6.BorderStyle = BorderStyle.FixedSingle
        pic_CDColor7.BorderStyle = BorderStyle.FixedSingle
        pic_CDColor8.BorderStyle = BorderStyle.FixedSingle
        pic_CDColor9.BorderStyle = BorderStyle.FixedSingle
        pic_CDColor10.BorderStyle = BorderStyle.FixedSingle

        CDColorobject.BorderStyle = BorderStyle.Fixed3D
        ' The marker is placed 2 pixels above and left of the chosen swatch.
        pic_CDColor_Marker.Left = CDColorobject.Left - 2
        pic_CDColor_Marker.Top = CDColorobject.Top - 2
        SelectedColor = CDColorobject.BackColor

    End Sub

    ''' <summary>
    ''' Only rad_Font1's CheckedChanged is handled. When both radio buttons share a container,
    ''' checking rad_Font2 unchecks rad_Font1 and fires this handler too. With neither button
    ''' checked, font_standard is used.
    ''' </summary>
    Private Sub CDFont_Selection_Change() Handles rad_Font1.CheckedChanged
        If rad_Font1.Checked = True Then
            SelectedFont = globalSettings.Default.font_standard
        ElseIf rad_Font2.Checked = True Then
            SelectedFont = globalSettings.Default.Sub_Unterschrift_Schriftart
        Else : SelectedFont = globalSettings.Default.font_standard
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all ten swatches and the marker; sender is the box that was clicked.
    ''' </summary>
    Private Sub pic_CDColor_Click(sender As System.Object, e As System.EventArgs) Handles pic_CDColor_Marker.Click, pic_CDColor9.Click, pic_CDColor8.Click, pic_CDColor7.Click, pic_CDColor6.Click, pic_CDColor5.Click, pic_CDColor4.Click, pic_CDColor3.Click, pic_CDColor2.Click, pic_CDColor10.Click, pic_CDColor1.Click
        ' The marker is not a color choice, so clicking it changes nothing.
        If sender Is pic_CDColor_Marker Then Exit Sub
        lastSelectedcolorobject = sender
        CDColor_Selection_Change(sender)
    End Sub

    ''' <summary>
    ''' Ignoring only removes the entry from the list and leaves the presentation untouched. The
    ''' view check runs first, with 0 as the slide argument.
    ''' </summary>
    Private Sub btn_Ignorieren_Click(sender As System.Object, e As System.EventArgs) Handles btn_Ignorieren.Click
        If Ribbon.Ansicht_check_OK(0) <> "IO" Then MsgBox(Ribbon.Ansicht_check_OK(0), MsgBoxStyle.Exclamation, "ZalriNo-Toolbar") : Exit Sub
        aktueller_Eintrag_entfernen()
    End Sub

    ''' <summary>
    ''' Maps the entry's code to one of four actions on the PowerPoint selection: font (1), text
    ''' color (2, 7, 9, 11, 12, 13), fill (3, 5, 8, 14, 16) or line (4, 6, 10, 15).
    ''' Shape_Selektieren runs before each action so the flagged shape is the selection. Afterwards
    ''' the entry is removed in every case, including an unknown code.
    ''' </summary>
    Private Sub btn_anpassen_Click(sender As System.Object, e As System.EventArgs) Handles btn_anpassen.Click
        'Funktion zum Bearbeiten
        If Ribbon.Ansicht_check_OK(0) <> "IO" Then MsgBox(Ribbon.Ansicht_check_OK(0), MsgBoxStyle.Exclamation, "ZalriNo-Toolbar") : Exit Sub
        If errortype_tointeger(Meldungstyp_aktuell()) = 1 Then
            Shape_Selektieren()
            Schriftart(SelectedFont)
        ElseIf errortype_tointeger(Meldungstyp_aktuell()) = 2 Then
            Shape_Selektieren()
            TextFarbe(SelectedColor)

        ElseIf errortype_tointeger(Meldungstyp_aktuell()) = 3 Then
            Shape_Selektieren()
            ShapeFarbe(SelectedColor)
        ElseIf errortype_tointeger(Meldungstyp_aktuell()) = 4 Then
            Shape_Selektieren()
            Linienfarbe(SelectedColor)
        ElseIf errortype_tointeger(Meldungstyp_aktuell()) = 5 Then
            Shape_Selektieren()
            ShapeFarbe(SelectedColor)

        ElseIf errortype_tointeger(Meldungstyp_aktuell()) = 6 Then
            Shape_Selektieren()
            Linienfarbe(SelectedColor)
        ElseIf errortype_tointeger(Meldungstyp_aktuell()) = 7 Then
            Shape_Selektieren()
            TextFarbe(SelectedColor)
        ElseIf errortype_tointeger(Meldungstyp_aktuell()) = 8 Then
            Shape_Selektieren()
            ShapeFarbe(SelectedColor)

        ElseIf errortype_tointeger(Meldungstyp_aktuell()) = 9 Then
            Shape_Selektieren()
            TextFarbe(SelectedColor)

        ElseIf errortype_tointeger(Meldungstyp_aktuell()) = 10 Then
            Shape_Selektieren()
            Linienfarbe(SelectedColor)
        ElseIf errortype_tointeger(Meldungstyp_aktuell()) = 11 Then
            Shape_Selektieren()
            TextFarbe(SelectedColor)
        ElseIf errortype_tointeger(Meldungstyp_aktuell()) = 12 Then
            Shape_Selektieren()
            TextFarbe(SelectedColor)

        ElseIf errortype_tointeger(Meldungstyp_aktuell()) = 13 Then
            Shape_Selektieren()
            TextFarbe(SelectedColor)

        ElseIf errortype_tointeger(Meldungstyp_aktuell()) = 14 Then
            Shape_Selektieren()
            ShapeFarbe(SelectedColor)

        ElseIf errortype_tointeger(Meldungstyp_aktuell()) = 15 Then
            Shape_Selektieren()
            Linienfarbe(SelectedColor)
        ElseIf errortype_tointeger(Meldungstyp_aktuell()) = 16 Then
            Shape_Selektieren()
            ShapeFarbe(SelectedColor)

        Else
            If localSettings.Default.Sprache = "DE" Then MsgBox("Keinen Eintrag gefunden " & Meldungstyp_aktuell())
            If localSettings.Default.Sprache = "EN" Then MsgBox("No entries found " & Meldungstyp_aktuell())
        End If
        ' Removing the entry moves the list selection, and through SelectedIndexChanged that
        ' selects the next flagged shape in PowerPoint.
        aktueller_Eintrag_entfernen()
    End Sub

    ''' <summary>
    ''' A manual scan always uses the current state of the four category checkboxes.
    ''' </summary>
    Private Sub btn_CDCheck_Click(sender As System.Object, e As System.EventArgs) Handles btn_CDCheck.Click
        CDCHECK()
    End Sub

    ''' <summary>
    ''' Removes the selected entry after moving the selection to a neighbour, so the user can keep
    ''' working down the list. Option 1: a later entry exists, so the next one is selected. Option
    ''' 2: the entry is the last of several, so the previous one is selected. Option 3: it is the
    ''' only entry, so the selection is cleared, the buttons are disabled and the headline is
    ''' hidden. Example: 5 entries with index 4 selected gives option 2; index 3 is selected and
    ''' index 4 removed.
    ''' </summary>
    Private Sub aktueller_Eintrag_entfernen()
        Dim selectedIndex As Integer = lbx_CDFehler.SelectedIndex
        Dim avAnz As Integer = lbx_CDFehler.Items.Count
        Dim Option_nr As Integer = 0

        ' With avAnz 0, no option is set and the Select does nothing.
        If avAnz > 1 And avAnz > selectedIndex + 1 Then Option_nr = 1
        If avAnz > 1 And avAnz = selectedIndex + 1 Then Option_nr = 2
        If avAnz = 1 Then Option_nr = 3

        Select Case Option_nr
            Case 1
                'Markierung erhöhen
                lbx_CDFehler.SelectedIndex = selectedIndex + 1
                ' The newly selected next entry shifts down to the old index once this one is
                ' gone.
                lbx_CDFehler.Items.Remove(lbx_CDFehler.Items(selectedIndex))
            Case 2
                'Markierung verringern
                lbx_CDFehler.SelectedIndex = selectedIndex - 1
                ' The previous entry keeps its index after the removal.
                lbx_CDFehler.Items.Remove(lbx_CDFehler.Items(selectedIndex))
            Case 3
                'Markierung entfernen
                lbx_CDFehler.SelectedIndex = -1
                lbx_CDFehler.Items.Remove(lbx_CDFehler.Items(selectedIndex))
                btn_anpassen.Enabled = False
                btn_Ignorieren.Enabled = False

                lbl_Headline.Visible = False
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Turns an error code from 1 to 16 into the label written into entries, in German or English
    ''' according to Sprache. Each label needs a match in errortype_tointeger for entries to be
    ''' parsed back. A code outside 1 to 16 gives a generic label, and a Sprache other than DE or EN
    ''' keeps the initial German text; both map back to 0.
    ''' </summary>
    Function errortype_tostring(ByVal typ As Integer) As String
        Dim errortyp As String = "Unbekannter Fehler"

        Select Case typ
            Case 1
                If localSettings.Default.Sprache = "DE" Then errortyp = "Schriftart"
                If localSettings.Default.Sprache = "EN" Then errortyp = "Fonttype"
            Case 2
                If localSettings.Default.Sprache = "DE" Then errortyp = "Schriftfarbe"
                If localSettings.Default.Sprache = "EN" Then errortyp = "Fontcolor"
            Case 3
                If localSettings.Default.Sprache = "DE" Then errortyp = "Füllfarbe"
                If localSettings.Default.Sprache = "EN" Then errortyp = "Fillcolor"
            Case 4
                If localSettings.Default.Sprache = "DE" Then errortyp = "Linienfarbe"
                If localSettings.Default.Sprache = "EN" Then errortyp = "Linecolor"
            Case 5
                If localSettings.Default.Sprache = "DE" Then errortyp = "Notizfarbe"
                If localSettings.Default.Sprache = "EN" Then errortyp = "Notecolor"
            Case 6
                If localSettings.Default.Sprache = "DE" Then errortyp = "Störer-Linienfarbe"
                If localSettings.Default.Sprache = "EN" Then errortyp = "Disruptor_linecolor"
            Case 7
                If localSettings.Default.Sprache = "DE" Then errortyp = "Störer-Textfarbe"
                If localSettings.Default.Sprache = "EN" Then errortyp = "Disruptor_textcolor"
            Case 8
                If localSettings.Default.Sprache = "DE" Then errortyp = "Stempel-Füllfarbe"
                If localSettings.Default.Sprache = "EN" Then errortyp = "Stamp_fillcolor"
            Case 9
                If localSettings.Default.Sprache = "DE" Then errortyp = "Stempel-Textfarbe"
                If localSettings.Default.Sprache = "EN" Then errortyp = "Stamp_textcolor"
            Case 10
                If localSettings.Default.Sprache = "DE" Then errortyp = "Status_Kastenfarbe"
                If localSettings.Default.Sprache = "EN" Then errortyp = "Status_boxcolor"
            Case 11
                If localSettings.Default.Sprache = "DE" Then errortyp = "Status_Hakenfarbe"
                If localSettings.Default.Sprache = "EN" Then errortyp = "Status_checkcolor"
            Case 12
                If localSettings.Default.Sprache = "DE" Then errortyp = "Status_Kreuzfarbe"
                If localSettings.Default.Sprache = "EN" Then errortyp = "Status_uncheckcolor"
            Case 13
                If localSettings.Default.Sprache = "DE" Then errortyp = "Nummer-Textfarbe"
                If localSettings.Default.Sprache = "EN" Then errortyp = "Number_textcolor"
            Case 14
                If localSettings.Default.Sprache = "DE" Then errortyp = "Nummer-Füllfarbe"
                If localSettings.Default.Sprache = "EN" Then errortyp = "Number_fillcolor"
            Case 15
                If localSettings.Default.Sprache = "DE" Then errortyp = "Nummer-Linienfarbe"
                If localSettings.Default.Sprache = "EN" Then errortyp = "Number_linecolor"
            Case 16
                If localSettings.Default.Sprache = "DE" Then errortyp = "Störer-Füllfarbe"
                If localSettings.Default.Sprache = "EN" Then errortyp = "Disruptor_fillcolor"
            Case Else
                If localSettings.Default.Sprache = "DE" Then errortyp = "Fehler"
                If localSettings.Default.Sprache = "EN" Then errortyp = "Unidentified Error"
        End Select
        Return errortyp
    End Function

    ''' <summary>
    ''' Inverse of errortype_tostring. It accepts both German and English labels, so entries written
    ''' before a language switch still map to their codes. Example: "Stamp_textcolor" and
    ''' "Stempel-Textfarbe" both give 9.
    ''' </summary>
    Function errortype_tointeger(ByVal typ As String) As Integer
        Dim errortyp As Integer = Nothing

        Select Case typ
            Case "Schriftart", "Fonttype"
                errortyp = 1
            Case "Schriftfarbe", "Fontcolor"
                errortyp = 2
            Case "Füllfarbe", "Fillcolor"
                errortyp = 3
            Case "Linienfarbe", "Linecolor"
                errortyp = 4
            Case "Notizfarbe", "Notecolor"
                errortyp = 5
            Case "Störer-Linienfarbe", "Disruptor_linecolor"
                errortyp = 6
            Case "Störer-Textfarbe", "Disruptor_textcolor"
                errortyp = 7
            Case "Stempel-Füllfarbe", "Stamp_fillcolor"
                errortyp = 8
            Case "Stempel-Textfarbe", "Stamp_textcolor"
                errortyp = 9
            Case "Status_Kastenfarbe", "Status_boxcolor"
                errortyp = 10
            Case "Status_Hakenfarbe", "Status_checkcolor"
                errortyp = 11
            Case "Status_Kreuzfarbe", "Status_uncheckcolor"
                errortyp = 12
            Case "Nummer-Textfarbe", "Number_textcolor"
                errortyp = 13
            Case "Nummer-Füllfarbe", "Number_fillcolor"
                errortyp = 14
            Case "Nummer-Linienfarbe", "Number_linecolor"
                errortyp = 15
            Case "Störer-Füllfarbe", "Disruptor_fillcolor"
                errortyp = 16
            ' Nothing is 0 for an Integer, a value no label uses.
            Case Else 'unknown typ
                errortyp = Nothing
        End Select
        Return errortyp
    End Function

    ''' <summary>
    ''' Sets the font name of the current PowerPoint selection; only the name is taken from the Font
    ''' argument. A group child selection is reached through ChildShapeRange. When that raises an
    ''' error, On Error Resume Next records it in Err and the selection's TextRange is used instead.
    ''' </summary>
    Private Sub Schriftart(ByVal Art As Drawing.Font)
        On Error Resume Next
        PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Name = Art.Name

        If Err.Number <> 0 Then
            PPT.ActiveWindow.Selection.TextRange.Font.Name = Art.Name
        End If

    End Sub

    ''' <summary>
    ''' Sets text color with the same two-step approach; the Color is converted back to PowerPoint's
    ''' RGB integer with ColorTranslator.ToOle. When the selected shape is a table, TabellenTexte
    ''' also sets the text of the selected cells.
    ''' </summary>
    Private Sub TextFarbe(ByVal Farbe As Drawing.Color)
        On Error Resume Next

        PPT.ActiveWindow.Selection.ChildShapeRange.TextFrame.TextRange.Font.Color.RGB = ColorTranslator.ToOle(Farbe)
        If Err.Number <> 0 Then
            PPT.ActiveWindow.Selection.TextRange.Font.Color.RGB = ColorTranslator.ToOle(Farbe)
        End If
        ' HasTable is read on the whole selection's ShapeRange after the text color has already
        ' been attempted.
        With PPT.ActiveWindow.Selection.ShapeRange

            If .HasTable = MsoTriState.msoTrue Then

                TabellenTexte(Farbe)

            End If

        End With
    End Sub

    ''' <summary>
    ''' Visits every cell of the selected table, column by column, and recolors the text only in
    ''' cells PowerPoint reports as selected.
    ''' </summary>
    Sub TabellenTexte(ByVal farbe As Drawing.Color)
        Dim Zelle As Object

        With PPT.ActiveWindow.Selection.ShapeRange

            For i As Integer = 1 To PPT.ActiveWindow.Selection.ShapeRange.Count

                If .HasTable = MsoTriState.msoTrue Then

                    For Spalte As Integer = 1 To .Table.Columns.Count

                        For Zeile As Integer = 1 To .Table.Rows.Count

                            ' Cell takes (row, column), and both indexes start at 1.
                            Zelle = PPT.ActiveWindow.Selection.ShapeRange.Table.Cell(Zeile, Spalte)

                            ' Selected is read late-bound on the Object cell.
                            If Zelle.Selected = True Then
                                Zelle.Shape.TextFrame.TextRange.Font.Color.RGB = ColorTranslator.ToOle(farbe)
                            End If
                        Next Zeile

                    Next Spalte

                End If
            Next i
        End With
    End Sub

    ''' <summary>
    ''' Colors the fill of the selection. Tables go to TabellenShape. For other shapes the fill is
    ''' made visible first, so a shape without a fill shows the new color. The change is tried on
    ''' ChildShapeRange and repeated on ShapeRange if that raised an error.
    ''' </summary>
    Private Sub ShapeFarbe(ByVal Farbe As Drawing.Color)
        On Error Resume Next
        With PPT.ActiveWindow.Selection.ShapeRange

            If .HasTable = MsoTriState.msoTrue Then

                TabellenShape(Farbe)

            Else
                ' Ausnahmen

                PPT.ActiveWindow.Selection.ChildShapeRange.Fill.Visible = MsoTriState.msoTrue
                PPT.ActiveWindow.Selection.ChildShapeRange.Fill.ForeColor.RGB = ColorTranslator.ToOle(Farbe)

                ' Err.Number stays set after a failed ChildShapeRange assignment, even if later
                ' lines succeed.
                If Err.Number <> 0 Then
                    PPT.ActiveWindow.Selection.ShapeRange.Fill.Visible = MsoTriState.msoTrue
                    PPT.ActiveWindow.Selection.ShapeRange.Fill.ForeColor.RGB = ColorTranslator.ToOle(Farbe)
                End If

                With .Type

                End With
            End If

        End With
    End Sub

    ''' <summary>
    ''' Same cell walk as TabellenTexte, but it sets the fill color of the selected cells.
    ''' </summary>
    Sub TabellenShape(ByVal farbe As Drawing.Color)
        Dim Zelle As Object

        With PPT.ActiveWindow.Selection.ShapeRange

            For i As Integer = 1 To PPT.ActiveWindow.Selection.ShapeRange.Count

                If .HasTable = MsoTriState.msoTrue Then

                    For Spalte As Integer = 1 To .Table.Columns.Count

                        For Zeile As Integer = 1 To .Table.Rows.Count

                            Zelle = PPT.ActiveWindow.Selection.ShapeRange.Table.Cell(Zeile, Spalte)

                            If Zelle.Selected = True Then
                                Zelle.Shape.Fill.ForeColor.RGB = ColorTranslator.ToOle(farbe)
                            End If
                        Next Zeile

                    Next Spalte

                End If
            Next i
        End With
    End Sub

    ''' <summary>
    ''' Makes the line visible and colors it, on ChildShapeRange first and on ShapeRange if that
    ''' raised an error. For tables, TabellenRand then colors the borders of the selected cells.
    ''' </summary>
    Private Sub Linienfarbe(ByVal Farbe As Drawing.Color)
        On Error Resume Next

        PPT.ActiveWindow.Selection.ChildShapeRange.Line.Visible = MsoTriState.msoTrue
        PPT.ActiveWindow.Selection.ChildShapeRange.Line.ForeColor.RGB = ColorTranslator.ToOle(Farbe)
        If Err.Number <> 0 Then
            PPT.ActiveWindow.Selection.ShapeRange.Line.Visible = MsoTriState.msoTrue
            PPT.ActiveWindow.Selection.ShapeRange.Line.ForeColor.RGB = ColorTranslator.ToOle(Farbe)
        End If

        With PPT.ActiveWindow.Selection.ShapeRange

            If .HasTable = MsoTriState.msoTrue Then
                TabellenRand(Farbe)

            End If

        End With
    End Sub

    ''' <summary>
    ''' Colors all six borders of each selected cell, including both diagonals, using the same cell
    ''' walk as TabellenTexte.
    ''' </summary>
    Sub TabellenRand(ByVal farbe As Drawing.Color)
        Dim Zelle As Object

        With PPT.ActiveWindow.Selection.ShapeRange

            For i As Integer = 1 To PPT.ActiveWindow.Selection.ShapeRange.Count

                If .HasTable = MsoTriState.msoTrue Then

                    For Spalte As Integer = 1 To .Table.Columns.Count

                        For Zeile As Integer = 1 To .Table.Rows.Count

                            Zelle = PPT.ActiveWindow.Selection.ShapeRange.Table.Cell(Zeile, Spalte)

                            If Zelle.Selected = True Then

                                With Zelle
                                    .Borders(PowerPoint.PpBorderType.ppBorderBottom).ForeColor.RGB = ColorTranslator.ToOle(farbe)
                                    .Borders(PowerPoint.PpBorderType.ppBorderTop).ForeColor.RGB = ColorTranslator.ToOle(farbe)
                                    .Borders(PowerPoint.PpBorderType.ppBorderLeft).ForeColor.RGB = ColorTranslator.ToOle(farbe)
                                    .Borders(PowerPoint.PpBorderType.ppBorderRight).ForeColor.RGB = ColorTranslator.ToOle(farbe)
                                    .Borders(PowerPoint.PpBorderType.ppBorderDiagonalDown).ForeColor.RGB = ColorTranslator.ToOle(farbe)
                                    .Borders(PowerPoint.PpBorderType.ppBorderDiagonalUp).ForeColor.RGB = ColorTranslator.ToOle(farbe)
                                End With

                            End If
                        Next Zeile

                    Next Spalte

                End If
            Next i
        End With
    End Sub

    ''' <summary>
    ''' Returns True for lines, connectors, charts, diagrams and SmartArt, which check_Fuellfarbe
    ''' skips. The argument is late-bound, so both top-level shapes and group items can be passed.
    ''' Or evaluates every condition, so Connector is read even for a line.
    ''' </summary>
    Function Typ_Negativliste_Shape(ByVal Testobjekt As Object) As Boolean
        If Testobjekt.Type = MsoShapeType.msoLine Or Testobjekt.Connector = MsoTriState.msoTrue Or Testobjekt.type = MsoShapeType.msoChart Or Testobjekt.type = MsoShapeType.msoDiagram Or Testobjekt.type = MsoShapeType.msoSmartArt Then
            Return True
        Else : Return False
        End If
    End Function

    ''' <summary>
    ''' Returns "IO" when the window is in normal view, the selection's slide range yields a shape
    ''' count, and the selection is not a slide selection. Any other case, and any error raised
    ''' while the first handler is active, goes to the label. There the function tries to switch to
    ''' normal view on Folie and returns the result of that attempt. Folie defaults to 0.
    ''' </summary>
    Function Ansicht_check_OK(Optional ByVal Folie As Integer = Nothing) As String
        On Error GoTo fehlerbehandlung
        Ansicht_check_OK = Nothing

        ' Any view other than normal goes straight to the repair path.
        If PPT.ActiveWindow.ViewType <> PowerPoint.PpViewType.ppViewNormal Then GoTo fehlerbehandlung
        On Error Resume Next

        If IsError(PPT.ActiveWindow.Selection.SlideRange.Shapes.Count) Then GoTo fehlerbehandlung '-2147188160 =-> Bei Vergrößerung werden anscheinend nur Folien erkannt
        On Error GoTo 0

        ' A slide selection also goes to the repair path.
        If PPT.ActiveWindow.Selection.Type = PowerPoint.PpSelectionType.ppSelectionSlides Then GoTo fehlerbehandlung
        Return "IO"

' Reached by GoTo or by an error; the function returns whatever Ansicht_changeViewType_toslide
' returns, "IO" or a message.
fehlerbehandlung:
        Ansicht_check_OK = Ansicht_changeViewType_toslide(Folie)

    End Function

    ''' <summary>
    ''' Moves the active window to slide Folie and sets normal view. It returns "IO", or a localized
    ''' request to select a slide if either step fails. Folie 0, the default, means the slide
    ''' currently shown, or slide 1 when its index is 0.
    ''' </summary>
    Function Ansicht_changeViewType_toslide(Optional ByVal Folie As Integer = Nothing) As String
        On Error Resume Next

        ' Case Nothing matches 0, the Integer value of Nothing. Example: Folie 0 with slide 4 in
        ' view becomes 4; with a SlideIndex of 0 it becomes 1.
        Select Case Folie
            Case Nothing
                Select Case PPT.ActiveWindow.View.Slide.SlideIndex
                    Case 0
                        Folie = 1
                    Case Is >= 1
                        Folie = PPT.ActiveWindow.View.Slide.SlideIndex
                    Case Else

                        Folie = 1
                End Select
        End Select

        ' Slide indexes start at 1, so 1 is the lowest slide GotoSlide can take.
        If Folie = 0 Then Folie = 1

        ' From here on, an error jumps to the message instead of being skipped.
        On Error GoTo fehlerbehandlung
        PPT.ActiveWindow.View.GotoSlide(Folie)
        PPT.ActiveWindow.ViewType = PowerPoint.PpViewType.ppViewNormal
        Return "IO"

fehlerbehandlung:
        ' With a Sprache other than DE or EN, neither Return runs and no message is set.
        If localSettings.Default.Sprache = "DE" Then Return "Bitte eine Folie in der Standardansicht auswählen."
        If localSettings.Default.Sprache = "EN" Then Return "Please select a slide in standard view."

    End Function
End Class
