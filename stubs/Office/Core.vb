' Stand-in for the Office shared library (Microsoft.Office.Core, office.dll): the ribbon interfaces,
' the text/theme interfaces (TextFrame2, Font2, OfficeTheme, ...) and the Mso* enums with the values
' Office gives them. Only the members the add-in calls. The classes behind the interfaces are in
' PowerPoint*.vb (PowerPoint's model), the ribbon objects come from the host program.
Namespace Microsoft.Office.Core

    ''' <summary>
    ''' Only declarations live here: interfaces with no code behind them, and enums listing part of
    ''' Office's members, so an Office value not listed still converts to the enum type as a plain
    ''' number instead of failing.
    ''' </summary>
    Public Interface IRibbonExtensibility
        Function GetCustomUI(RibbonID As String) As String
    End Interface

    Public Interface IRibbonControl
        ReadOnly Property Id As String
        ReadOnly Property Tag As String
    End Interface

    Public Interface IRibbonUI
        Sub Invalidate()
        Sub InvalidateControl(ControlID As String)
        Sub ActivateTab(ControlID As String)
        Sub ActivateTabMso(ControlID As String)
    End Interface

    Public Interface CommandBar
    End Interface

    Public Interface CommandBars
        Sub ExecuteMso(idMso As String)
    End Interface

    Public Interface FillFormat
        Sub Solid()
    End Interface

    Public Interface GlowFormat
        Property Radius As Single
    End Interface

    Public Interface ReflectionFormat
        Property Type As MsoReflectionType
    End Interface

    Public Interface ShadowFormat
        Property Size As Single
        Property Visible As MsoTriState
    End Interface

    Public Interface ThreeDFormat
        Property Visible As MsoTriState
    End Interface

    Public Interface Font2
        Property Allcaps As MsoTriState
        Property DoubleStrikeThrough As MsoTriState
        ReadOnly Property Fill As FillFormat
        ReadOnly Property Glow As GlowFormat
        ReadOnly Property Reflection As ReflectionFormat
        ReadOnly Property Shadow As ShadowFormat
        Property SoftEdgeFormat As MsoSoftEdgeType
        Property Strike As MsoTextStrike
        Property StrikeThrough As MsoTriState
        Property Subscript As MsoTriState
        Property Superscript As MsoTriState
        Property UnderlineStyle As MsoTextUnderlineType
    End Interface

    Public Interface ParagraphFormat2
        Property FirstLineIndent As Single
        Property LeftIndent As Single
    End Interface

    Public Interface TextRange2
        ReadOnly Property Font As Font2
        ReadOnly Property ParagraphFormat As ParagraphFormat2
    End Interface

    Public Interface TextFrame2
        Property AutoSize As MsoAutoSize
        Property Orientation As MsoTextOrientation
        ReadOnly Property TextRange As TextRange2
        ReadOnly Property ThreeD As ThreeDFormat
        Property VerticalAnchor As MsoVerticalAnchor
        Property WordWrap As MsoTriState
    End Interface

    Public Interface ThemeColor
        Property RGB As Integer
    End Interface

    Public Interface ThemeColorScheme
        Function Colors(Index As MsoThemeColorSchemeIndex) As ThemeColor
        Sub Load(FileName As String)
        Sub Save(FileName As String)
    End Interface

    Public Interface ThemeFont
        Property Name As String
    End Interface

    Public Interface ThemeFonts
        Default ReadOnly Property Item(Index As MsoFontLanguageIndex) As ThemeFont
    End Interface

    Public Interface ThemeFontScheme
        ReadOnly Property MajorFont As ThemeFonts
        Sub Load(FileName As String)
        Sub Save(FileName As String)
    End Interface

    Public Interface OfficeTheme
        ReadOnly Property ThemeColorScheme As ThemeColorScheme
        ReadOnly Property ThemeFontScheme As ThemeFontScheme
    End Interface

    Public Enum MsoTriState
        msoTrue = -1
        msoFalse = 0
        msoTriStateMixed = -2
    End Enum

    Public Enum MsoAlignCmd
        msoAlignTops = 3
        msoAlignBottoms = 5
    End Enum

    Public Enum MsoAutoShapeType
        msoShapeRectangle = 1
        msoShapeRoundedRectangle = 5
        msoShapeOval = 9
        msoShapeFoldedCorner = 16
        msoShapeHeart = 21
        msoShapeArc = 25
    End Enum

    Public Enum MsoAutoSize
        msoAutoSizeNone = 0
        msoAutoSizeShapeToFitText = 1
        msoAutoSizeTextToFitShape = 2
    End Enum

    Public Enum MsoCTPDockPosition
        msoCTPDockPositionLeft = 0
        msoCTPDockPositionTop = 1
        msoCTPDockPositionRight = 2
        msoCTPDockPositionBottom = 3
        msoCTPDockPositionFloating = 4
    End Enum

    Public Enum MsoCTPDockPositionRestrict
        msoCTPDockPositionRestrictNone = 0
        msoCTPDockPositionRestrictNoChange = 1
        msoCTPDockPositionRestrictNoHorizontal = 2
        msoCTPDockPositionRestrictNoVertical = 3
    End Enum

    Public Enum MsoFlipCmd
        msoFlipHorizontal = 0
        msoFlipVertical = 1
    End Enum

    Public Enum MsoFontLanguageIndex
        msoThemeLatin = 1
    End Enum

    Public Enum MsoHorizontalAnchor
        msoAnchorNone = 1
        msoAnchorCenter = 2
    End Enum

    Public Enum MsoLanguageID
        msoLanguageIDMixed = -2
        msoLanguageIDGerman = 1031
        msoLanguageIDEnglishUS = 1033
        msoLanguageIDEnglishUK = 2057
    End Enum

    Public Enum MsoLineDashStyle
        msoLineSolid = 1
        msoLineDash = 4
    End Enum

    Public Enum MsoParagraphAlignment
        msoAlignParagraphLeft = 1
    End Enum

    Public Enum MsoReflectionType
        msoReflectionTypeNone = 0
    End Enum

    Public Enum MsoShapeType
        msoAutoShape = 1
        msoChart = 3
        msoFreeform = 5
        msoGroup = 6
        msoLine = 9
        msoPicture = 13
        msoPlaceholder = 14
        msoTextBox = 17
        msoTable = 19
        msoDiagram = 21
        msoSmartArt = 24
    End Enum

    Public Enum MsoSoftEdgeType
        msoSoftEdgeTypeNone = 0
    End Enum

    Public Enum MsoTextOrientation
        msoTextOrientationHorizontal = 1
    End Enum

    Public Enum MsoTextStrike
        msoNoStrike = 0
    End Enum

    Public Enum MsoTextUnderlineType
        msoNoUnderline = 0
    End Enum

    Public Enum MsoThemeColorIndex
        msoNotThemeColor = 0
        msoThemeColorDark1 = 1
        msoThemeColorLight1 = 2
        msoThemeColorDark2 = 3
        msoThemeColorLight2 = 4
        msoThemeColorAccent1 = 5
        msoThemeColorAccent2 = 6
        msoThemeColorAccent3 = 7
        msoThemeColorAccent4 = 8
        msoThemeColorAccent5 = 9
        msoThemeColorAccent6 = 10
        msoThemeColorText1 = 13
        msoThemeColorBackground1 = 14
        msoThemeColorText2 = 15
        msoThemeColorBackground2 = 16
    End Enum

    Public Enum MsoThemeColorSchemeIndex
        msoThemeDark1 = 1
        msoThemeLight1 = 2
        msoThemeDark2 = 3
        msoThemeLight2 = 4
        msoThemeAccent1 = 5
        msoThemeAccent2 = 6
        msoThemeAccent3 = 7
        msoThemeAccent4 = 8
        msoThemeAccent5 = 9
        msoThemeAccent6 = 10
        msoThemeHyperlink = 11
        msoThemeFollowedHyperlink = 12
    End Enum

    Public Enum MsoVerticalAnchor
        msoAnchorTop = 1
        msoAnchorTopBaseline = 2
        msoAnchorMiddle = 3
        msoAnchorBottom = 4
    End Enum

    Public Enum MsoZOrderCmd
        msoBringToFront = 0
        msoSendToBack = 1
        msoBringForward = 2
        msoSendBackward = 3
    End Enum

End Namespace
