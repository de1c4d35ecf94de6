' Stand-in for the PowerPoint interop assembly (Microsoft.Office.Interop.PowerPoint): the object types as
' interfaces and the Pp* enums with PowerPoint's values. Only the members the add-in calls; the classes
' behind them are in PowerPoint.Application.vb, PowerPoint.Datei.vb, PowerPoint.Shapes.vb, PowerPoint.Text.vb.
Imports Microsoft.Office.Core

Namespace Microsoft.Office.Interop.PowerPoint

    Public Interface Presentations
        Inherits IEnumerable
        ReadOnly Property Count As Integer
        Default ReadOnly Property Item(Index As Object) As Presentation
        Function Add(Optional WithWindow As MsoTriState = MsoTriState.msoTrue) As Presentation
        Function Open(FileName As String, Optional [ReadOnly] As MsoTriState = MsoTriState.msoFalse, Optional Untitled As MsoTriState = MsoTriState.msoFalse, Optional WithWindow As MsoTriState = MsoTriState.msoTrue) As Presentation
    End Interface

    Public Interface Presentation
        ReadOnly Property Name As String
        ReadOnly Property FullName As String
        ReadOnly Property Path As String
        Property Saved As MsoTriState
        Property DefaultLanguageID As MsoLanguageID
        ReadOnly Property DefaultShape As Shape
        ReadOnly Property Designs As Designs
        ReadOnly Property ExtraColors As ExtraColors
        ReadOnly Property SectionProperties As SectionProperties
        ReadOnly Property SlideMaster As Master
        ReadOnly Property Slides As Slides
        ReadOnly Property Tags As Tags
        ReadOnly Property Windows As DocumentWindows
        Sub Close()
        Sub Save()
        Sub SaveAs(FileName As String, Optional FileFormat As PpSaveAsFileType = PpSaveAsFileType.ppSaveAsDefault, Optional EmbedTrueTypeFonts As MsoTriState = MsoTriState.msoTriStateMixed)
        Sub SaveCopyAs(FileName As String, Optional FileFormat As PpSaveAsFileType = PpSaveAsFileType.ppSaveAsDefault, Optional EmbedTrueTypeFonts As MsoTriState = MsoTriState.msoTriStateMixed)
    End Interface

    Public Interface DocumentWindows
        Default ReadOnly Property Item(Index As Integer) As DocumentWindow
    End Interface

    Public Interface DocumentWindow
        ReadOnly Property Presentation As Presentation
        ReadOnly Property Selection As Selection
        ReadOnly Property View As View
        Property ViewType As PpViewType
        Property WindowState As PpWindowState
        Sub Activate()
    End Interface

    Public Interface View
        ReadOnly Property Slide As Slide
        Sub GotoSlide(Index As Integer)
        Sub Paste()
    End Interface

    Public Interface Selection
        ReadOnly Property Type As PpSelectionType
        ReadOnly Property ShapeRange As ShapeRange
        ReadOnly Property SlideRange As SlideRange
        ReadOnly Property TextRange As TextRange
        ReadOnly Property TextRange2 As TextRange2
        ReadOnly Property HasChildShapeRange As Boolean
        ReadOnly Property ChildShapeRange As ShapeRange
        Sub Unselect()
    End Interface

    Public Interface ProtectedViewWindow
        ReadOnly Property Active As MsoTriState
    End Interface

    ''' <summary>
    ''' Declares no members here, while PowerPoint's SlideShowWindow exposes View, Presentation,
    ''' Active and more, so code that reaches into a slide show window does not compile against this
    ''' stub.
    ''' </summary>
    Public Interface SlideShowWindow
    End Interface

    Public Interface Master
        ReadOnly Property CustomLayouts As CustomLayouts
        ReadOnly Property HeadersFooters As HeadersFooters
        ReadOnly Property Height As Single
        ReadOnly Property Width As Single
        ReadOnly Property Shapes As Shapes
        ReadOnly Property Theme As OfficeTheme
    End Interface

    Public Interface Designs
        Inherits IEnumerable
        ReadOnly Property Count As Integer
        Default ReadOnly Property Item(Index As Object) As Design
    End Interface

    Public Interface Design
        ReadOnly Property Index As Integer
        Property Name As String
        ReadOnly Property SlideMaster As Master
    End Interface

    Public Interface CustomLayouts
        Inherits IEnumerable
        ReadOnly Property Count As Integer
        Default ReadOnly Property Item(Index As Integer) As CustomLayout
    End Interface

    Public Interface CustomLayout
        ReadOnly Property HeadersFooters As HeadersFooters
        ReadOnly Property Shapes As Shapes
    End Interface

    Public Interface HeadersFooters
        ReadOnly Property DateAndTime As HeaderFooter
        ReadOnly Property Footer As HeaderFooter
        ReadOnly Property SlideNumber As HeaderFooter
        Property DisplayOnTitleSlide As MsoTriState
        Sub Clear()
    End Interface

    Public Interface HeaderFooter
        Property Visible As MsoTriState
        Property Text As String
    End Interface

    Public Interface ExtraColors
        Default ReadOnly Property Item(Index As Integer) As Integer
        Sub Add(Type As Integer)
    End Interface

    Public Interface SectionProperties
        ReadOnly Property Count As Integer
        Function AddBeforeSlide(SlideIndex As Integer, sectionName As String) As Integer
        Sub Delete(sectionIndex As Integer, deleteSlides As Boolean)
        Function Name(sectionIndex As Integer) As String
    End Interface

    Public Interface Tags
        ReadOnly Property Count As Integer
        Default ReadOnly Property Item(Name As String) As String
        Sub Add(Name As String, Value As String)
        Sub Delete(Name As String)
        Function Name(Index As Integer) As String
        Function Value(Index As Integer) As String
    End Interface

    Public Interface Slides
        Inherits IEnumerable
        ReadOnly Property Count As Integer
        Default ReadOnly Property Item(Index As Object) As Slide
        Function Paste(Optional Index As Integer = -1) As SlideRange
    End Interface

    Public Interface Slide
        Property Name As String
        ReadOnly Property SlideID As Integer
        ReadOnly Property SlideIndex As Integer
        ReadOnly Property SlideNumber As Integer
        ReadOnly Property sectionIndex As Integer
        Property Layout As PpSlideLayout
        ReadOnly Property Shapes As Shapes
        ReadOnly Property Tags As Tags
        ReadOnly Property HeadersFooters As HeadersFooters
        Sub Copy()
        Sub Delete()
        Function Duplicate() As SlideRange
        Sub MoveToSectionStart(toSection As Integer)
        Sub [Select]()
    End Interface

    Public Interface SlideRange
        ReadOnly Property Count As Integer
        Default ReadOnly Property Item(Index As Object) As Slide
        Property Layout As PpSlideLayout
        ReadOnly Property Shapes As Shapes
        ReadOnly Property SlideIndex As Integer
        ReadOnly Property SlideNumber As Integer
    End Interface

    Public Interface Shapes
        Inherits IEnumerable
        ReadOnly Property Count As Integer
        Default ReadOnly Property Item(Index As Object) As Shape
        ReadOnly Property HasTitle As MsoTriState
        ReadOnly Property Title As Shape
        ReadOnly Property Placeholders As Placeholders
        Function AddShape(Type As MsoAutoShapeType, Left As Single, Top As Single, Width As Single, Height As Single) As Shape
        Function AddTextbox(Orientation As MsoTextOrientation, Left As Single, Top As Single, Width As Single, Height As Single) As Shape
        Function AddLabel(Orientation As MsoTextOrientation, Left As Single, Top As Single, Width As Single, Height As Single) As Shape
        Function AddLine(BeginX As Single, BeginY As Single, EndX As Single, EndY As Single) As Shape
        Function AddPicture(FileName As String, LinkToFile As MsoTriState, SaveWithDocument As MsoTriState, Left As Single, Top As Single, Optional Width As Single = -1, Optional Height As Single = -1) As Shape
        Function AddTitle() As Shape
        Function Paste() As ShapeRange
        Function Range(Optional Index As Object = Nothing) As ShapeRange
    End Interface

    Public Interface GroupShapes
        Inherits IEnumerable
        ReadOnly Property Count As Integer
        Default ReadOnly Property Item(Index As Object) As Shape
    End Interface

    Public Interface Placeholders
        ReadOnly Property Count As Integer
        Default ReadOnly Property Item(Index As Object) As Shape
    End Interface

    ''' <summary>
    ''' Has no ActionSettings member here, unlike PowerPoint's Shape, which offers one entry per
    ''' mouse activation, so click actions on a shape are only reachable through late binding on an
    ''' Object variable.
    ''' </summary>
    Public Interface Shape
        Property Name As String
        ReadOnly Property Id As Integer
        ReadOnly Property Type As MsoShapeType
        Property AutoShapeType As MsoAutoShapeType
        Property Left As Single
        Property Top As Single
        Property Width As Single
        Property Height As Single
        Property Rotation As Single
        Property Visible As MsoTriState
        ReadOnly Property Fill As FillFormat
        ReadOnly Property Line As LineFormat
        ReadOnly Property Shadow As ShadowFormat
        ReadOnly Property Glow As GlowFormat
        ReadOnly Property Reflection As ReflectionFormat
        ReadOnly Property HasTextFrame As MsoTriState
        ReadOnly Property TextFrame As TextFrame
        ReadOnly Property TextFrame2 As TextFrame2
        ReadOnly Property Tags As Tags
        ReadOnly Property GroupItems As GroupShapes
        ReadOnly Property HasTable As MsoTriState
        ReadOnly Property Table As Table
        ReadOnly Property HasChart As MsoTriState
        ReadOnly Property Chart As Chart
        ReadOnly Property Adjustments As Adjustments
        ReadOnly Property Connector As MsoTriState
        ReadOnly Property ConnectorFormat As ConnectorFormat
        ReadOnly Property LinkFormat As LinkFormat
        Sub Copy()
        Sub Delete()
        Sub [Select](Optional Replace As MsoTriState = MsoTriState.msoTrue)
        Sub ZOrder(ZOrderCmd As MsoZOrderCmd)
    End Interface

    Public Interface ShapeRange
        Inherits IEnumerable
        ReadOnly Property Count As Integer
        Default ReadOnly Property Item(Index As Object) As Shape
        Property Name As String
        ReadOnly Property Id As Integer
        ReadOnly Property Type As MsoShapeType
        Property AutoShapeType As MsoAutoShapeType
        Property Left As Single
        Property Top As Single
        Property Width As Single
        Property Height As Single
        Property Rotation As Single
        ReadOnly Property Fill As FillFormat
        ReadOnly Property Line As LineFormat
        ReadOnly Property Shadow As ShadowFormat
        ReadOnly Property Glow As GlowFormat
        ReadOnly Property Reflection As ReflectionFormat
        ReadOnly Property HasTextFrame As MsoTriState
        ReadOnly Property TextFrame As TextFrame
        ReadOnly Property TextFrame2 As TextFrame2
        ReadOnly Property Tags As Tags
        ReadOnly Property GroupItems As GroupShapes
        ReadOnly Property HasTable As MsoTriState
        ReadOnly Property Table As Table
        ReadOnly Property HasChart As MsoTriState
        ReadOnly Property Adjustments As Adjustments
        Sub Copy()
        Sub Delete()
        Sub [Select](Optional Replace As MsoTriState = MsoTriState.msoTrue)
        Sub ZOrder(ZOrderCmd As MsoZOrderCmd)
        Sub Align(AlignCmd As MsoAlignCmd, RelativeTo As MsoTriState)
        Sub Flip(FlipCmd As MsoFlipCmd)
        Sub IncrementLeft(Increment As Single)
        Function Group() As Shape
    End Interface

    Public Interface FillFormat
        ReadOnly Property ForeColor As ColorFormat
        ReadOnly Property BackColor As ColorFormat
        Property Visible As MsoTriState
        Property Transparency As Single
        Sub Solid()
    End Interface

    Public Interface LineFormat
        ReadOnly Property ForeColor As ColorFormat
        ReadOnly Property BackColor As ColorFormat
        Property Visible As MsoTriState
        Property Weight As Single
        Property DashStyle As MsoLineDashStyle
    End Interface

    Public Interface ColorFormat
        Property RGB As Integer
        Property ObjectThemeColor As MsoThemeColorIndex
        Property SchemeColor As PpColorSchemeIndex
    End Interface

    Public Interface ShadowFormat
        ReadOnly Property ForeColor As ColorFormat
        Property Visible As MsoTriState
    End Interface

    Public Interface Adjustments
        ReadOnly Property Count As Integer
        Default Property Item(Index As Integer) As Single
    End Interface

    Public Interface ConnectorFormat
        ReadOnly Property BeginConnected As MsoTriState
        ReadOnly Property BeginConnectedShape As Shape
        ReadOnly Property BeginConnectionSite As Integer
        ReadOnly Property EndConnected As MsoTriState
        ReadOnly Property EndConnectedShape As Shape
        ReadOnly Property EndConnectionSite As Integer
        Sub BeginConnect(ConnectedShape As Shape, ConnectionSite As Integer)
        Sub EndConnect(ConnectedShape As Shape, ConnectionSite As Integer)
        Sub BeginDisconnect()
        Sub EndDisconnect()
    End Interface

    Public Interface LinkFormat
        Property SourceFullName As String
        Sub Update()
    End Interface

    ''' <summary>
    ''' BackWall, ChartArea, Legend, SideWall and Walls are typed Object here, whereas PowerPoint's
    ''' Chart returns its own ChartArea, Legend and Walls types, so member calls on them are
    ''' late-bound against this stub and go unchecked when compiling.
    ''' </summary>
    Public Interface Chart
        ReadOnly Property BackWall As Object
        ReadOnly Property ChartArea As Object
        ReadOnly Property Legend As Object
        ReadOnly Property SideWall As Object
        ReadOnly Property Walls As Object
        ReadOnly Property Shapes As Shapes
        Function SeriesCollection(Optional Index As Object = Nothing) As Object
    End Interface

    Public Interface Table
        ReadOnly Property Rows As Rows
        ReadOnly Property Columns As Columns
        Function Cell(Row As Integer, Column As Integer) As Cell
        Sub ApplyStyle(Optional StyleID As String = "", Optional SaveFormatting As Boolean = False)
    End Interface

    Public Interface Rows
        ReadOnly Property Count As Integer
        Default ReadOnly Property Item(Index As Integer) As Row
    End Interface

    Public Interface Row
        ReadOnly Property Cells As CellRange
    End Interface

    Public Interface Columns
        ReadOnly Property Count As Integer
        Default ReadOnly Property Item(Index As Integer) As Column
    End Interface

    Public Interface Column
        ReadOnly Property Cells As CellRange
    End Interface

    Public Interface CellRange
        ReadOnly Property Count As Integer
        Default ReadOnly Property Item(Index As Integer) As Cell
        ReadOnly Property Borders As Borders
    End Interface

    Public Interface Cell
        ReadOnly Property Shape As Shape
        ReadOnly Property Selected As Boolean
        ReadOnly Property Borders As Borders
    End Interface

    Public Interface Borders
        Default ReadOnly Property Item(BorderType As PpBorderType) As LineFormat
    End Interface

    Public Interface TextFrame
        ReadOnly Property TextRange As TextRange
        ReadOnly Property HasText As MsoTriState
        Property AutoSize As PpAutoSize
        Property WordWrap As MsoTriState
        Property HorizontalAnchor As MsoHorizontalAnchor
        Property VerticalAnchor As MsoVerticalAnchor
        Property MarginLeft As Single
        Property MarginRight As Single
        Property MarginTop As Single
        Property MarginBottom As Single
        ReadOnly Property Ruler As Ruler
    End Interface

    Public Interface Ruler
        ReadOnly Property Levels As RulerLevels
    End Interface

    Public Interface RulerLevels
        Default ReadOnly Property Item(Index As Integer) As RulerLevel
    End Interface

    Public Interface RulerLevel
        Property FirstMargin As Single
        Property LeftMargin As Single
    End Interface

    ''' <summary>
    ''' Declares no ActionSettings, unlike PowerPoint's TextRange, so a hyperlink on a text run can
    ''' only be reached by holding the range in an Object variable and calling ActionSettings
    ''' late-bound, as the agenda tests do when they read SubAddress.
    ''' </summary>
    Public Interface TextRange
        Property Text As String
        ReadOnly Property Length As Integer
        ReadOnly Property Count As Integer
        ReadOnly Property Font As Font
        ReadOnly Property ParagraphFormat As ParagraphFormat
        Property IndentLevel As Integer
        Property LanguageID As MsoLanguageID
        Function Characters(Optional Start As Integer = -1, Optional Length As Integer = -1) As TextRange
        Function Paragraphs(Optional Start As Integer = -1, Optional Length As Integer = -1) As TextRange
        Function Lines(Optional Start As Integer = -1, Optional Length As Integer = -1) As TextRange
        Function TrimText() As TextRange
        Function InsertAfter(Optional NewText As String = "") As TextRange
        Function InsertSymbol(FontName As String, CharNumber As Integer, Optional Unicode As MsoTriState = MsoTriState.msoFalse) As TextRange
        Function PasteSpecial(Optional DataType As PpPasteDataType = PpPasteDataType.ppPasteDefault) As TextRange
        Sub Delete()
        Sub [Select]()
    End Interface

    Public Interface Font
        Property Name As String
        Property NameAscii As String
        Property NameOther As String
        Property Size As Single
        Property Bold As MsoTriState
        Property Italic As MsoTriState
        Property Underline As MsoTriState
        Property Shadow As MsoTriState
        Property Emboss As MsoTriState
        Property BaselineOffset As Single
        Property AutoRotateNumbers As MsoTriState
        ReadOnly Property Color As ColorFormat
    End Interface

    Public Interface ParagraphFormat
        Property Alignment As PpParagraphAlignment
        Property BaseLineAlignment As PpBaselineAlignment
        ReadOnly Property Bullet As BulletFormat
        Property LineRuleAfter As MsoTriState
        Property LineRuleBefore As MsoTriState
        Property LineRuleWithin As MsoTriState
        Property SpaceAfter As Single
        Property SpaceBefore As Single
        Property SpaceWithin As Single
    End Interface

    Public Interface BulletFormat
        Property Visible As MsoTriState
        Property Character As Integer
        ReadOnly Property Font As Font
        Sub Picture(Picture As String)
    End Interface

    Public Enum PpActionType
        ppActionHyperlink = 7
    End Enum

    Public Enum PpAlertLevel
        ppAlertsNone = 1
        ppAlertsAll = 2
    End Enum

    Public Enum PpAutoSize
        ppAutoSizeNone = 0
        ppAutoSizeShapeToFitText = 1
    End Enum

    Public Enum PpBaselineAlignment
        ppBaselineAlignCenter = 3
        ppBaselineAlignAuto = 5
    End Enum

    Public Enum PpBorderType
        ppBorderTop = 1
        ppBorderLeft = 2
        ppBorderBottom = 3
        ppBorderRight = 4
        ppBorderDiagonalDown = 5
        ppBorderDiagonalUp = 6
    End Enum

    Public Enum PpColorSchemeIndex
        ppBackground = 1
        ppForeground = 2
    End Enum

    Public Enum PpMouseActivation
        ppMouseClick = 1
    End Enum

    Public Enum PpParagraphAlignment
        ppAlignLeft = 1
        ppAlignCenter = 2
        ppAlignRight = 3
    End Enum

    Public Enum PpPasteDataType
        ppPasteDefault = 0
        ppPasteText = 7
    End Enum

    Public Enum PpSaveAsFileType
        ppSaveAsPresentation = 1
        ppSaveAsDefault = 11
        ppSaveAsOpenXMLPresentation = 24
        ppSaveAsPDF = 32
    End Enum

    Public Enum PpSelectionType
        ppSelectionNone = 0
        ppSelectionSlides = 1
        ppSelectionShapes = 2
        ppSelectionText = 3
    End Enum

    ''' <summary>
    ''' Names only two layouts, while PowerPoint's PpSlideLayout also has ppLayoutTitle,
    ''' ppLayoutText and many others; any other layout read through Slide.Layout or
    ''' SlideRange.Layout shows up here as a bare number with no name.
    ''' </summary>
    Public Enum PpSlideLayout
        ppLayoutTitleOnly = 11
        ppLayoutBlank = 12
    End Enum

    Public Enum PpViewType
        ppViewSlide = 1
        ppViewSlideMaster = 2
        ppViewNotesPage = 3
        ppViewHandoutMaster = 4
        ppViewNotesMaster = 5
        ppViewOutline = 6
        ppViewSlideSorter = 7
        ppViewTitleMaster = 8
        ppViewNormal = 9
        ppViewPrintPreview = 10
        ppViewThumbnails = 11
        ppViewMasterThumbnails = 12
    End Enum

    Public Enum PpWindowState
        ppWindowNormal = 1
        ppWindowMinimized = 2
        ppWindowMaximized = 3
    End Enum

End Namespace
