' Refreshes every swatch, label and option of the colour window from stored settings and from the
' open PowerPoint presentation. It reads the corporate palette from globalSettings, the
' presentation palette from the active slide master theme or its extra colours, the custom palette
' from customSettings, and the two colour pickers from localSettings. The German or English
' captions follow the Sprache setting. Presentation swatches depend on the invertiert flag, which
' is worked out first by probing the active slide with two throwaway shapes. From the On Error
' Resume Next onward, any failing Office or settings call is skipped, and the affected control
' keeps its earlier look.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Core.MsoTriState
Imports Microsoft.Office.Core.MsoThemeColorSchemeIndex
Imports Microsoft.Office.Core.MsoThemeColorIndex
Imports System.Drawing.Color


Partial Public Class Farbfenster
    Inherits UserControl

    ''' <summary>
    ''' Rebuilds the whole control state in a fixed order: corporate tab, presentation tab, custom
    ''' tab, then pickers. It can be run again at any time to refresh the swatches. invertiert is
    ''' not declared here, so the value computed below outlives this call and is visible to the rest
    ''' of the class.
    ''' </summary>
    Private Sub Farbfenster_neu_laden()

        ' The debug message box blocks until it is dismissed, so it only appears when the
        ' debugmeldungen setting is on.
        If localSettings.Default.debugmeldungen Then
            MsgBox("Farbfenster_Load gestartet")
        End If

        Hilfe.Image = My.Resources.Resource1.Zauberhut

        ' Only "DE" renames these two tabs. Any other Sprache value keeps the captions set in the
        ' designer.
        If localSettings.Default.Sprache = "DE" Then
            TabControl1.TabPages.Item("Present").Text = "Präsentation"
        End If
        If localSettings.Default.Sprache = "DE" Then
            TabControl1.TabPages.Item("Custom").Text = "Andere"
        End If

        ' Eigene Institution

        On Error Resume Next
        ' Everything from here to the end of the method runs under On Error Resume Next. If the
        ' logo path is empty or cannot be loaded, the picture box is left unchanged and loading
        ' continues.
        CD_Logo.ImageLocation = globalSettings.Default.Customer_logo

        ' The fixed-colour choice is restored from the saved setting. The flexible option is then
        ' disabled, so this tab can only be used in fixed mode.
        CD_rad_fix_colors.Checked = localSettings.Default.farbfenster_CD_rad_fix_colors
        CD_rad_flex_colors.Enabled = False
        ' Persists localSettings after the corporate tab is set up. A second save follows once the
        ' presentation radio buttons are restored.
        localSettings.Default.Save()

        ' CorporateDesign - Farbschema
        CD_shape1.BackColor = globalSettings.Default.color_CD_shape1
        ' The ten corporate colours come straight from globalSettings, slot n to CD_shape n.
        CD_shape2.BackColor = globalSettings.Default.color_CD_shape2
        CD_shape3.BackColor = globalSettings.Default.color_CD_shape3
        CD_shape4.BackColor = globalSettings.Default.color_CD_shape4
        CD_shape5.BackColor = globalSettings.Default.color_CD_shape5
        CD_shape6.BackColor = globalSettings.Default.color_CD_shape6
        CD_shape7.BackColor = globalSettings.Default.color_CD_shape7
        CD_shape8.BackColor = globalSettings.Default.color_CD_shape8
        CD_shape9.BackColor = globalSettings.Default.color_CD_shape9
        CD_shape10.BackColor = globalSettings.Default.color_CD_shape10
        ' RGB(255,255,255) is converted through FromOle, so the "no colour" swatch and its outline
        ' partner always show white.
        CD_shapeNO.BackColor = ColorTranslator.FromOle(RGB(255, 255, 255))
        CD_randNO.BackColor = CD_shapeNO.BackColor

        ' Each outline swatch mirrors its fill swatch. They only start out different when the user
        ' later picks separate colours.
        CD_rand1.BackColor = CD_shape1.BackColor
        CD_rand2.BackColor = CD_shape2.BackColor
        CD_rand3.BackColor = CD_shape3.BackColor
        CD_rand4.BackColor = CD_shape4.BackColor
        CD_rand5.BackColor = CD_shape5.BackColor
        CD_rand6.BackColor = CD_shape6.BackColor
        CD_rand7.BackColor = CD_shape7.BackColor
        CD_rand8.BackColor = CD_shape8.BackColor
        CD_rand9.BackColor = CD_shape9.BackColor
        CD_rand10.BackColor = CD_shape10.BackColor

        ' Each text sample is drawn in its palette colour. When that colour equals WHITE, the
        ' label background turns LightGray so the text stays readable. Unlike the presentation and
        ' custom tabs, these labels are not first reset to WHITE. A label whose colour is not
        ' white keeps whatever background it already had.
        CD_text1.ForeColor = CD_shape1.BackColor
        ' WHITE and LightGray resolve to System.Drawing.Color members through the Imports
        ' System.Drawing.Color line. VB's case insensitivity lets WHITE bind to Color.White.
        If CD_text1.ForeColor = WHITE Then
            CD_text1.BackColor = LightGray
        End If
        CD_text2.ForeColor = CD_shape2.BackColor
        If CD_text2.ForeColor = WHITE Then
            CD_text2.BackColor = LightGray
        End If
        CD_text3.ForeColor = CD_shape3.BackColor
        If CD_text3.ForeColor = WHITE Then
            CD_text3.BackColor = LightGray
        End If
        CD_text4.ForeColor = CD_shape4.BackColor
        If CD_text4.ForeColor = WHITE Then
            CD_text4.BackColor = LightGray
        End If
        CD_text5.ForeColor = CD_shape5.BackColor
        If CD_text5.ForeColor = WHITE Then
            CD_text5.BackColor = LightGray
        End If
        CD_text6.ForeColor = CD_shape6.BackColor
        If CD_text6.ForeColor = WHITE Then
            CD_text6.BackColor = LightGray
        End If
        CD_text7.ForeColor = CD_shape7.BackColor
        If CD_text7.ForeColor = WHITE Then
            CD_text7.BackColor = LightGray
        End If
        CD_text8.ForeColor = CD_shape8.BackColor
        If CD_text8.ForeColor = WHITE Then
            CD_text8.BackColor = LightGray
        End If
        CD_text9.ForeColor = CD_shape9.BackColor
        If CD_text9.ForeColor = WHITE Then
            CD_text9.BackColor = LightGray
        End If
        CD_text10.ForeColor = CD_shape10.BackColor
        If CD_text10.ForeColor = WHITE Then
            CD_text10.BackColor = LightGray
        End If

        ' Only "DE" and "EN" are handled. Any other Sprache value leaves the button caption as
        ' designed.
        If localSettings.Default.Sprache = "DE" Then
            btn_add_schema.Text = "Zuweisen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_add_schema.Text = "Assign"
        End If

        If localSettings.Default.Sprache = "DE" Then
            GroupBox3.Text = "Farbeigenschaft"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox3.Text = "Color property"
        End If
        ' Presentation
        rad_masterdesign.Checked = localSettings.Default.farbfenster_present_rad_masterdesign
        ' Both radio pairs are derived from a single Boolean each, so exactly one button of each
        ' pair ends up checked.
        rad_extracolors.Checked = Not (localSettings.Default.farbfenster_present_rad_masterdesign)

        pres_rad_fix_colors.Checked = localSettings.Default.farbfenster_pres_rad_fix_colors
        pres_rad_flex_colors.Checked = Not localSettings.Default.farbfenster_pres_rad_fix_colors
        localSettings.Default.Save()


        ' Reset first, so the flag is False whenever no presentation is open.
        invertiert = False
        If PPT.Presentations.Count > 0 Then


            ' Two small heart shapes are added to the current selection's slide purely as probes.
            ' If the selection has no slide range, AddShape fails and the variable stays Nothing.
            ' The Nothing checks below then fall through to invertiert = False.
            Dim Form_layout As Object = PPT.ActiveWindow.Selection.SlideRange.Shapes.AddShape(MsoAutoShapeType.msoShapeHeart, 12, 12, 12, 12)
            Dim Form_layout_xyz As Object = PPT.ActiveWindow.Selection.SlideRange.Shapes.AddShape(MsoAutoShapeType.msoShapeHeart, 22, 22, 22, 22)
            ' One probe is filled with the theme's Background1 colour and the other with the
            ' scheme's Dark1 slot. Reading back .RGB gives the colours the slide actually resolves
            ' them to.
            Form_layout.Fill.ForeColor.ObjectThemeColor = MsoThemeColorIndex.msoThemeColorBackground1
            Form_layout_xyz.Fill.ForeColor.ObjectThemeColor = MsoThemeColorSchemeIndex.msoThemeDark1
            Dim farbfill_orgin As Integer = Form_layout.Fill.ForeColor.RGB
            Dim farbfill_xyz As Integer = Form_layout_xyz.Fill.ForeColor.RGB
            ' If Background1 resolves to the same RGB as Dark1, the slide maps its background onto
            ' the dark theme colour. Example: a master whose background uses Dark1 = black yields
            ' equal values, so invertiert becomes True. AndAlso stops the comparison when either
            ' probe was never created.
            If Form_layout IsNot Nothing AndAlso Form_layout_xyz IsNot Nothing AndAlso Form_layout.Fill.ForeColor.RGB = Form_layout_xyz.Fill.ForeColor.RGB Then
                invertiert = True
            Else
                invertiert = False
            End If

            ' The probes are removed straight away so the user's slide is left as it was. If
            ' creation failed, these calls error and are skipped.
            Form_layout.delete
            Form_layout_xyz.delete

            ' With no slides there is nothing to probe against, so the inversion result is
            ' discarded.
            If PPT.ActivePresentation.Slides.Count = 0 Then
                invertiert = False
            End If


        Else
            invertiert = False
        End If

        ' If no presentation is open, ActivePresentation raises an error. The error handler skips
        ' each of these assignments, so the presentation swatches keep their previous colours.
        pres_rand1.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(msoThemeLight1).RGB)
        ' When inverted, the light/dark pairs are swapped so the swatches match how the slide
        ' shows them. Example: invertiert = True makes pres_rand1 show Dark1 and pres_rand2 show
        ' Light1. Slots 3 and 4 swap Light2 and Dark2 in the same way. The accents in slots 5 to
        ' 10 are never swapped.
        If invertiert Then
            pres_rand1.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(msoThemeDark1).RGB)
        End If
        pres_rand2.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(msoThemeDark1).RGB)
        If invertiert Then
            pres_rand2.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(msoThemeLight1).RGB)
        End If
        pres_rand3.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(msoThemeLight2).RGB)
        If invertiert Then
            pres_rand3.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(msoThemeDark2).RGB)
        End If
        pres_rand4.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(msoThemeDark2).RGB)
        If invertiert Then
            pres_rand4.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(msoThemeLight2).RGB)
        End If
        pres_rand5.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(msoThemeAccent1).RGB)
        pres_rand6.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(msoThemeAccent2).RGB)
        pres_rand7.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(msoThemeAccent3).RGB)
        pres_rand8.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(msoThemeAccent4).RGB)
        pres_rand9.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(msoThemeAccent5).RGB)
        pres_rand10.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.SlideMaster.Theme.ThemeColorScheme.Colors(msoThemeAccent6).RGB)
        ' Fill swatches copy the outline swatches, so the swap above also applies to them.
        pres_shape1.BackColor = pres_rand1.BackColor
        pres_shape2.BackColor = pres_rand2.BackColor
        pres_shape3.BackColor = pres_rand3.BackColor
        pres_shape4.BackColor = pres_rand4.BackColor
        pres_shape5.BackColor = pres_rand5.BackColor
        pres_shape6.BackColor = pres_rand6.BackColor
        pres_shape7.BackColor = pres_rand7.BackColor
        pres_shape8.BackColor = pres_rand8.BackColor
        pres_shape9.BackColor = pres_rand9.BackColor
        pres_shape10.BackColor = pres_rand10.BackColor
        ' The background is reset to WHITE before the check. This way a label that was grey on an
        ' earlier load returns to white when its colour is no longer white.
        pres_text1.ForeColor = pres_rand1.BackColor
        pres_text1.BackColor = WHITE
        If pres_text1.ForeColor = WHITE Then
            pres_text1.BackColor = LightGray
        End If
        pres_text2.ForeColor = pres_rand2.BackColor
        pres_text2.BackColor = WHITE
        If pres_text2.ForeColor = WHITE Then
            pres_text2.BackColor = LightGray
        End If
        pres_text3.ForeColor = pres_rand3.BackColor
        pres_text3.BackColor = WHITE
        If pres_text3.ForeColor = WHITE Then
            pres_text3.BackColor = LightGray
        End If
        pres_text4.ForeColor = pres_rand4.BackColor
        pres_text4.BackColor = WHITE
        If pres_text4.ForeColor = WHITE Then
            pres_text4.BackColor = LightGray
        End If
        pres_text5.ForeColor = pres_rand5.BackColor
        pres_text5.BackColor = WHITE
        If pres_text5.ForeColor = WHITE Then
            pres_text5.BackColor = LightGray
        End If
        pres_text6.ForeColor = pres_rand6.BackColor
        pres_text6.BackColor = WHITE
        If pres_text6.ForeColor = WHITE Then
            pres_text6.BackColor = LightGray
        End If
        pres_text7.ForeColor = pres_rand7.BackColor
        pres_text7.BackColor = WHITE
        If pres_text7.ForeColor = WHITE Then
            pres_text7.BackColor = LightGray
        End If
        pres_text8.ForeColor = pres_rand8.BackColor
        pres_text8.BackColor = WHITE
        If pres_text8.ForeColor = WHITE Then
            pres_text8.BackColor = LightGray
        End If
        pres_text9.ForeColor = pres_rand9.BackColor
        pres_text9.BackColor = WHITE
        If pres_text9.ForeColor = WHITE Then
            pres_text9.BackColor = LightGray
        End If
        pres_text10.ForeColor = pres_rand10.BackColor
        pres_text10.BackColor = WHITE
        If pres_text10.ForeColor = WHITE Then
            pres_text10.BackColor = LightGray
        End If

        ' In extra-colours mode, flexible colouring is switched off and the fixed option is forced
        ' on.
        If rad_extracolors.Checked Then
            If rad_extracolors.Checked Then
                pres_rad_flex_colors.Enabled = False
            End If
            If rad_extracolors.Checked Then
                pres_rad_flex_colors.Checked = False
            End If
            If rad_extracolors.Checked Then
                pres_rad_fix_colors.Checked = True
            End If


            ' The radio state is written back to the setting as its inverse. It is not saved here,
            ' so it stays in memory unless some later Save call persists it.
            localSettings.Default.farbfenster_present_rad_masterdesign = Not (rad_extracolors.Checked)
            ' Every swatch is first set to WHITE. Any extra colour index the presentation cannot
            ' supply then fails under Resume Next, and that swatch stays white. Example: with
            ' three extra colours, any of indices 4 to 10 that cannot be read stay white.
            pres_rand1.BackColor = WHITE
            pres_rand2.BackColor = WHITE
            pres_rand3.BackColor = WHITE
            pres_rand4.BackColor = WHITE
            pres_rand5.BackColor = WHITE
            pres_rand6.BackColor = WHITE
            pres_rand7.BackColor = WHITE
            pres_rand8.BackColor = WHITE
            pres_rand9.BackColor = WHITE
            pres_rand10.BackColor = WHITE
            ' Re-states error skipping for the extra-colour reads. It was already in effect from
            ' the earlier statement.
            On Error Resume Next
            pres_rand1.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(1))
            pres_rand2.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(2))
            pres_rand3.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(3))
            pres_rand4.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(4))
            pres_rand5.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(5))
            pres_rand6.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(6))
            pres_rand7.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(7))
            pres_rand8.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(8))
            pres_rand9.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(9))
            pres_rand10.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(10))
            ' Fill swatches get the same white-first, then extra-colour pattern, so unfilled slots
            ' show white.
            pres_shape1.BackColor = WHITE
            pres_shape2.BackColor = WHITE
            pres_shape3.BackColor = WHITE
            pres_shape4.BackColor = WHITE
            pres_shape5.BackColor = WHITE
            pres_shape6.BackColor = WHITE
            pres_shape7.BackColor = WHITE
            pres_shape8.BackColor = WHITE
            pres_shape9.BackColor = WHITE
            pres_shape10.BackColor = WHITE

            pres_shape1.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(1))
            pres_shape2.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(2))
            pres_shape3.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(3))
            pres_shape4.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(4))
            pres_shape5.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(5))
            pres_shape6.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(6))
            pres_shape7.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(7))
            pres_shape8.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(8))
            pres_shape9.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(9))
            pres_shape10.BackColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(10))
            ' Both background and foreground are preset to WHITE. If reading extra colour n fails,
            ' ForeColor stays WHITE. The following check then gives that label a LightGray
            ' background, so an empty slot shows as a grey label.
            pres_text1.BackColor = WHITE
            pres_text2.BackColor = WHITE
            pres_text3.BackColor = WHITE
            pres_text4.BackColor = WHITE
            pres_text5.BackColor = WHITE
            pres_text6.BackColor = WHITE
            pres_text7.BackColor = WHITE
            pres_text8.BackColor = WHITE
            pres_text9.BackColor = WHITE
            pres_text10.BackColor = WHITE
            pres_text1.ForeColor = WHITE
            pres_text2.ForeColor = WHITE
            pres_text3.ForeColor = WHITE
            pres_text4.ForeColor = WHITE
            pres_text5.ForeColor = WHITE
            pres_text6.ForeColor = WHITE
            pres_text7.ForeColor = WHITE
            pres_text8.ForeColor = WHITE
            pres_text9.ForeColor = WHITE
            pres_text10.ForeColor = WHITE
            pres_text1.ForeColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(1))
            If pres_text1.ForeColor = WHITE Then
                pres_text1.BackColor = LightGray
            End If
            pres_text2.ForeColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(2))
            If pres_text2.ForeColor = WHITE Then
                pres_text2.BackColor = LightGray
            End If
            pres_text3.ForeColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(3))
            If pres_text3.ForeColor = WHITE Then
                pres_text3.BackColor = LightGray
            End If
            pres_text4.ForeColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(4))
            If pres_text4.ForeColor = WHITE Then
                pres_text4.BackColor = LightGray
            End If
            pres_text5.ForeColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(5))
            If pres_text5.ForeColor = WHITE Then
                pres_text5.BackColor = LightGray
            End If
            pres_text6.ForeColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(6))
            If pres_text6.ForeColor = WHITE Then
                pres_text6.BackColor = LightGray
            End If
            pres_text7.ForeColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(7))
            If pres_text7.ForeColor = WHITE Then
                pres_text7.BackColor = LightGray
            End If
            pres_text8.ForeColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(8))
            If pres_text8.ForeColor = WHITE Then
                pres_text8.BackColor = LightGray
            End If
            pres_text9.ForeColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(9))
            If pres_text9.ForeColor = WHITE Then
                pres_text9.BackColor = LightGray
            End If
            pres_text10.ForeColor = ColorTranslator.FromOle(PPT.ActivePresentation.ExtraColors.Item(10))
            If pres_text10.ForeColor = WHITE Then
                pres_text10.BackColor = LightGray
            End If
        End If


        ' The presentation tab's group captions depend on Sprache like the others. Values other
        ' than "DE" or "EN" keep the designer text.
        If localSettings.Default.Sprache = "DE" Then
            GroupBox1.Text = "Farbeigenschaft"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox1.Text = "Color property"
        End If
        If localSettings.Default.Sprache = "DE" Then
            GroupBox2.Text = "Quelle"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox2.Text = "Source"
        End If

        ' Custom
        CSTM_rad_fix_colors.Checked = localSettings.Default.farbfenster_CSTM_rad_fix_colors
        ' As on the corporate tab, the custom tab only allows fixed colours.
        CSTM_rad_flex_colors.Enabled = False
        ' The custom palette reads customSettings properties named like the corporate ones. The
        ' values come from customSettings, not globalSettings.
        CSTM_shape1.BackColor = customSettings.Default.color_CD_shape1
        CSTM_shape2.BackColor = customSettings.Default.color_CD_shape2
        CSTM_shape3.BackColor = customSettings.Default.color_CD_shape3
        CSTM_shape4.BackColor = customSettings.Default.color_CD_shape4
        CSTM_shape5.BackColor = customSettings.Default.color_CD_shape5
        CSTM_shape6.BackColor = customSettings.Default.color_CD_shape6
        CSTM_shape7.BackColor = customSettings.Default.color_CD_shape7
        CSTM_shape8.BackColor = customSettings.Default.color_CD_shape8
        CSTM_shape9.BackColor = customSettings.Default.color_CD_shape9
        CSTM_shape10.BackColor = customSettings.Default.color_CD_shape10
        ' CSTM_shapeNO is not assigned in this method. Its outline partner copies whatever colour
        ' that swatch already holds.
        CSTM_randNO.BackColor = CSTM_shapeNO.BackColor

        CSTM_rand1.BackColor = CSTM_shape1.BackColor
        CSTM_rand2.BackColor = CSTM_shape2.BackColor
        CSTM_rand3.BackColor = CSTM_shape3.BackColor
        CSTM_rand4.BackColor = CSTM_shape4.BackColor
        CSTM_rand5.BackColor = CSTM_shape5.BackColor
        CSTM_rand6.BackColor = CSTM_shape6.BackColor
        CSTM_rand7.BackColor = CSTM_shape7.BackColor
        CSTM_rand8.BackColor = CSTM_shape8.BackColor
        CSTM_rand9.BackColor = CSTM_shape9.BackColor
        CSTM_rand10.BackColor = CSTM_shape10.BackColor
        ' Each custom text sample gets the same treatment as on the presentation tab: palette
        ' colour as text, white background, LightGray when the text colour equals WHITE.
        CSTM_text1.ForeColor = CSTM_shape1.BackColor
        CSTM_text1.BackColor = WHITE
        If CSTM_text1.ForeColor = WHITE Then
            CSTM_text1.BackColor = LightGray
        End If
        CSTM_text2.ForeColor = CSTM_shape2.BackColor
        CSTM_text2.BackColor = WHITE
        If CSTM_text2.ForeColor = WHITE Then
            CSTM_text2.BackColor = LightGray
        End If
        CSTM_text3.ForeColor = CSTM_shape3.BackColor
        CSTM_text3.BackColor = WHITE
        If CSTM_text3.ForeColor = WHITE Then
            CSTM_text3.BackColor = LightGray
        End If
        CSTM_text4.ForeColor = CSTM_shape4.BackColor
        CSTM_text4.BackColor = WHITE
        If CSTM_text4.ForeColor = WHITE Then
            CSTM_text4.BackColor = LightGray
        End If
        CSTM_text5.ForeColor = CSTM_shape5.BackColor
        CSTM_text5.BackColor = WHITE
        If CSTM_text5.ForeColor = WHITE Then
            CSTM_text5.BackColor = LightGray
        End If
        CSTM_text6.ForeColor = CSTM_shape6.BackColor
        CSTM_text6.BackColor = WHITE
        If CSTM_text6.ForeColor = WHITE Then
            CSTM_text6.BackColor = LightGray
        End If
        CSTM_text7.ForeColor = CSTM_shape7.BackColor
        CSTM_text7.BackColor = WHITE
        If CSTM_text7.ForeColor = WHITE Then
            CSTM_text7.BackColor = LightGray
        End If
        CSTM_text8.ForeColor = CSTM_shape8.BackColor
        CSTM_text8.BackColor = WHITE
        If CSTM_text8.ForeColor = WHITE Then
            CSTM_text8.BackColor = LightGray
        End If
        CSTM_text9.ForeColor = CSTM_shape9.BackColor
        CSTM_text9.BackColor = WHITE
        If CSTM_text9.ForeColor = WHITE Then
            CSTM_text9.BackColor = LightGray
        End If
        CSTM_text10.ForeColor = CSTM_shape10.BackColor
        CSTM_text10.BackColor = WHITE
        If CSTM_text10.ForeColor = WHITE Then
            CSTM_text10.BackColor = LightGray
        End If

        If localSettings.Default.Sprache = "DE" Then
            btn_add_schema_cstm.Text = "Zuweisen"
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_add_schema_cstm.Text = "Assign"
        End If
        If localSettings.Default.Sprache = "DE" Then
            btn_Customsettings_laden.Text = "Laden..."
        End If
        If localSettings.Default.Sprache = "EN" Then
            btn_Customsettings_laden.Text = "Load..."
        End If
        If localSettings.Default.Sprache = "DE" Then
            GroupBox4.Text = "Farbeigenschaft"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox4.Text = "Color property"
        End If
        colorPicked_shape.BackColor = localSettings.Default.colorPicked_shape
        colorPicked_rand.BackColor = localSettings.Default.colorPicked_rand
        colorPicked_text.BackColor = localSettings.Default.colorPicked_text


        If localSettings.Default.Sprache = "DE" Then
            GroupBox5.Text = "Farbwähler I"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox5.Text = "ColorPicker I"
        End If


        ' Picker II has its own three stored colours, independent of picker I.
        colorPicked2_shape.BackColor = localSettings.Default.colorPicked2_shape
        colorPicked2_rand.BackColor = localSettings.Default.colorPicked2_rand
        colorPicked2_text.BackColor = localSettings.Default.colorPicked2_text
        If localSettings.Default.Sprache = "DE" Then
            GroupBox6.Text = "Farbwähler II"
        End If
        If localSettings.Default.Sprache = "EN" Then
            GroupBox6.Text = "ColorPicker II"
        End If
        ' The eyedropper buttons are shown only when PowerPoint reports version string "15.0" or
        ' "16.0". Any other value, including one that cannot be read, hides all three.
        If PPT.Version = "15.0" Or PPT.Version = "16.0" Then
            Pipette_fill.Visible = True
            Pipette_outline.Visible = True
            Pipette_Text.Visible = True
        Else
            Pipette_fill.Visible = False
            Pipette_outline.Visible = False
            Pipette_Text.Visible = False
        End If

    End Sub
End Class
