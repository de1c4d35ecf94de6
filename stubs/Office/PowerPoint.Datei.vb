' Stand-in for PowerPoint's presentations (Presentations, Presentation, Designs, Master, CustomLayouts,
' HeadersFooters, ExtraColors, SectionProperties, DocumentWindows) and Office's theme (OfficeTheme,
' ThemeColorScheme, ThemeFontScheme). Files are the stand-in's plain XML (see PowerPoint.Application.vb),
' whatever their extension.
Imports System.Globalization
Imports Microsoft.Office.Core

Namespace Microsoft.Office.Interop.PowerPoint

    Public Class PptPresentations
        Implements Presentations

        Public ReadOnly Property Count As Integer Implements Presentations.Count
            Get
                Return Sitzung.Praesentationen.Count
            End Get
        End Property

        ''' <summary>1-basierter Index, Name oder voller Pfad.</summary>
        Default Public ReadOnly Property Item(Index As Object) As Presentation Implements Presentations.Item
            Get
                If TypeOf Index Is String Then
                    Dim p = Sitzung.Praesentationen.FirstOrDefault(Function(x) String.Equals(x._Name, CStr(Index), StringComparison.OrdinalIgnoreCase) OrElse String.Equals(x._FullName, CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If p Is Nothing Then Throw Fehler("Presentations.Item : Integer out of range. " & CStr(Index) & " is not in the valid range.")
                    Return p
                End If
                If CInt(Index) < 1 OrElse CInt(Index) > Count Then Throw Fehler("Presentations.Item : Integer out of range.")
                Return Sitzung.Praesentationen(CInt(Index) - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Sitzung.Praesentationen.ToList().GetEnumerator()
        End Function

        ''' <summary>Neue leere Präsentation (ohne Folien, wie PowerPoint).</summary>
        Public Function Add(Optional WithWindow As MsoTriState = MsoTriState.msoTrue) As Presentation Implements Presentations.Add
            Dim nr = 1
            While Sitzung.Praesentationen.Any(Function(x) x._Name = "Präsentation" & nr) : nr += 1 : End While
            Dim p = PptPresentation.Leer("Präsentation" & nr, "")
            p.Saved = MsoTriState.msoTrue
            Sitzung.Aufnehmen(p, WithWindow <> MsoTriState.msoFalse)
            Return p
        End Function

        ''' <summary>Liest die XML-Datei des Stand-ins; eine schon offene Datei wird wie in PowerPoint nur aktiviert.</summary>
        Public Function Open(FileName As String, Optional [ReadOnly] As MsoTriState = MsoTriState.msoFalse, Optional Untitled As MsoTriState = MsoTriState.msoFalse, Optional WithWindow As MsoTriState = MsoTriState.msoTrue) As Presentation Implements Presentations.Open
            If Not IO.File.Exists(FileName) Then Throw Fehler("PowerPoint can't open the file " & FileName & ".")
            Dim voll = IO.Path.GetFullPath(FileName)
            Dim offen = Sitzung.Praesentationen.FirstOrDefault(Function(x) x._FullName = voll)
            If offen IsNot Nothing AndAlso Untitled = MsoTriState.msoFalse Then
                offen.Fenster?.Activate()
                Return offen
            End If
            Dim p = PptPresentation.Leer(IO.Path.GetFileName(voll), voll)
            Try
                Speicher.Lesen(p, XElement.Load(voll))
            Catch ex As Xml.XmlException
                Throw Fehler("PowerPoint can't read " & FileName & ".")
            End Try
            If Untitled <> MsoTriState.msoFalse Then p._FullName = "" : p._Name = "Präsentation" & (Sitzung.Praesentationen.Count + 1)
            p.Gespeichert = Speicher.Schreiben(p).ToString()
            Sitzung.Aufnehmen(p, WithWindow <> MsoTriState.msoFalse)
            Return p
        End Function
    End Class

    Public Class PptPresentation
        Implements Presentation
        Friend _Name As String = "", _FullName As String = ""
        Friend Gespeichert As String = ""
        Friend Sprache As MsoLanguageID = MsoLanguageID.msoLanguageIDGerman
        Friend Breite As Single = 720, Hoehe As Single = 540
        Friend Folien As New List(Of PptSlide)
        Friend Designs1 As New List(Of PptDesign)
        Friend TagL As New TagListe
        Friend Zusatzfarben As New List(Of Integer)
        Friend Abschnitte As New List(Of String)
        Friend Fenster As PptWindow
        Friend Standardform As PptShape
        Friend NaechsteFolienId As Integer = 256

        ''' <summary>Präsentation mit einem Design (Office-Design, Standardlayouts) und ohne Folien.</summary>
        Friend Shared Function Leer(name As String, voll As String) As PptPresentation
            Dim p As New PptPresentation With {._Name = name, ._FullName = voll}
            p.Designs1.Add(New PptDesign(p, "Office-Design"))
            p.Standardform = New PptShapes(p, Nothing).NeueForm(MsoShapeType.msoAutoShape, MsoAutoShapeType.msoShapeRectangle, 0, 0, 72, 72, True)
            p.Standardform.Einhaengen(p, Nothing)
            Return p
        End Function

        Public ReadOnly Property Name As String Implements Presentation.Name
            Get
                Return _Name
            End Get
        End Property

        Public ReadOnly Property FullName As String Implements Presentation.FullName
            Get
                Return If(_FullName = "", _Name, _FullName)
            End Get
        End Property

        Public ReadOnly Property Path As String Implements Presentation.Path
            Get
                Return If(_FullName = "", "", IO.Path.GetDirectoryName(_FullName))
            End Get
        End Property

        ''' <summary>Gespeichert heißt: der Inhalt gleicht dem zuletzt gelesenen oder geschriebenen.</summary>
        Public Property Saved As MsoTriState Implements Presentation.Saved
            Get
                Return Tri(Speicher.Schreiben(Me).ToString() = Gespeichert)
            End Get
            Set(value As MsoTriState)
                Gespeichert = If(value = MsoTriState.msoFalse, "", Speicher.Schreiben(Me).ToString())
            End Set
        End Property

        Public Property DefaultLanguageID As MsoLanguageID Implements Presentation.DefaultLanguageID
            Get
                Return Sprache
            End Get
            Set(value As MsoLanguageID)
                Sprache = value
            End Set
        End Property

        Public ReadOnly Property DefaultShape As Shape Implements Presentation.DefaultShape
            Get
                Return Standardform
            End Get
        End Property

        Public ReadOnly Property Designs As Designs Implements Presentation.Designs
            Get
                Return New PptDesigns(Designs1)
            End Get
        End Property

        Public ReadOnly Property ExtraColors As ExtraColors Implements Presentation.ExtraColors
            Get
                Return New PptExtraColors(Zusatzfarben)
            End Get
        End Property

        Public ReadOnly Property SectionProperties As SectionProperties Implements Presentation.SectionProperties
            Get
                Return New PptSections(Me)
            End Get
        End Property

        Public ReadOnly Property SlideMaster As Master Implements Presentation.SlideMaster
            Get
                Return Designs1(0).Master
            End Get
        End Property

        Public ReadOnly Property Slides As Slides Implements Presentation.Slides
            Get
                Return New PptSlides(Me)
            End Get
        End Property

        Public ReadOnly Property Tags As Tags Implements Presentation.Tags
            Get
                Return New PptTags(Function() New List(Of TagListe) From {TagL})
            End Get
        End Property

        Public ReadOnly Property Windows As DocumentWindows Implements Presentation.Windows
            Get
                Return New PptWindows(Fenster)
            End Get
        End Property

        Public Sub Close() Implements Presentation.Close
            If Application.RaisePresentationBeforeClose(Me) Then Exit Sub
            Application.RaisePresentationClose(Me)
            ' PresentationCloseFinal still counts the closing presentation among Presentations.
            Application.RaisePresentationCloseFinal(Me)
            Sitzung.Schliessen(Me)
        End Sub

        Public Sub Save() Implements Presentation.Save
            SaveCopyAs(FullName)
            Saved = MsoTriState.msoTrue
        End Sub

        ''' <summary>Wie SaveCopyAs, danach trägt die Präsentation den neuen Namen (außer beim PDF-Export).</summary>
        Public Sub SaveAs(FileName As String, Optional FileFormat As PpSaveAsFileType = PpSaveAsFileType.ppSaveAsDefault, Optional EmbedTrueTypeFonts As MsoTriState = MsoTriState.msoTriStateMixed) Implements Presentation.SaveAs
            Dim datei = Dateiname(FileName, FileFormat)
            SaveCopyAs(datei, FileFormat)
            If FileFormat = PpSaveAsFileType.ppSaveAsPDF Then Exit Sub
            _FullName = IO.Path.GetFullPath(datei) : _Name = IO.Path.GetFileName(_FullName)
            Saved = MsoTriState.msoTrue
        End Sub

        ''' <summary>Schreibt die XML-Datei; ohne Endung hängt es die des Dateityps an (.pptx, .ppt, .pdf).</summary>
        Public Sub SaveCopyAs(FileName As String, Optional FileFormat As PpSaveAsFileType = PpSaveAsFileType.ppSaveAsDefault, Optional EmbedTrueTypeFonts As MsoTriState = MsoTriState.msoTriStateMixed) Implements Presentation.SaveCopyAs
            If Application.RaisePresentationBeforeSave(Me) Then Exit Sub
            Speicher.Schreiben(Me).Save(Dateiname(FileName, FileFormat))
        End Sub

        Private Shared Function Dateiname(name As String, typ As PpSaveAsFileType) As String
            If IO.Path.GetExtension(name) <> "" Then Return name
            Select Case typ
                Case PpSaveAsFileType.ppSaveAsPDF : Return name & ".pdf"
                Case PpSaveAsFileType.ppSaveAsPresentation : Return name & ".ppt"
                Case Else : Return name & ".pptx"
            End Select
        End Function
    End Class

    Public Class PptWindows
        Implements DocumentWindows
        Private ReadOnly Liste As New List(Of PptWindow)

        ''' <summary>
        ''' Holds at most the presentation's single window, unlike PowerPoint, where a presentation
        ''' can have several document windows.
        ''' </summary>
        Friend Sub New(fenster As PptWindow)
            If fenster IsNot Nothing Then Liste.Add(fenster)
        End Sub

        Default Public ReadOnly Property Item(Index As Integer) As DocumentWindow Implements DocumentWindows.Item
            Get
                If Index < 1 OrElse Index > Liste.Count Then Throw Fehler("Windows.Item : Integer out of range.")
                Return Liste(Index - 1)
            End Get
        End Property
    End Class

    Public Class PptDesigns
        Implements Designs
        Private ReadOnly Liste As List(Of PptDesign)

        Friend Sub New(liste As List(Of PptDesign))
            Me.Liste = liste
        End Sub

        Public ReadOnly Property Count As Integer Implements Designs.Count
            Get
                Return Liste.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Design Implements Designs.Item
            Get
                ' A name that matches no design throws InvalidOperationException from First, and a
                ' number out of range throws ArgumentOutOfRangeException. PowerPoint raises a COM
                ' error in both cases.
                If TypeOf Index Is String Then Return Liste.First(Function(d) d._Name = CStr(Index))
                Return Liste(CInt(Index) - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Liste.ToList().GetEnumerator()
        End Function
    End Class

    Public Class PptDesign
        Implements Design
        Friend Praes As PptPresentation
        Friend _Name As String
        Friend Master As PptMaster

        Friend Sub New(praes As PptPresentation, name As String)
            Me.Praes = praes : _Name = name
            Master = New PptMaster(praes, name)
        End Sub

        Public ReadOnly Property Index As Integer Implements Design.Index
            Get
                Return Praes.Designs1.IndexOf(Me) + 1
            End Get
        End Property

        Public Property Name As String Implements Design.Name
            Get
                Return _Name
            End Get
            Set(value As String)
                _Name = value
            End Set
        End Property

        Public ReadOnly Property SlideMaster As Master Implements Design.SlideMaster
            Get
                Return Master
            End Get
        End Property
    End Class

    ''' <summary>Folienmaster mit seinen Layouts (zugleich die CustomLayouts-Sammlung) und seinem Design-Thema.</summary>
    Public Class PptMaster
        Implements Master, CustomLayouts
        Friend Praes As PptPresentation
        Friend _Name As String
        Friend Formen As PptShapes
        Friend Layouts As New List(Of PptCustomLayout)
        Friend Kopf As New PptHeadersFooters
        Friend Thema As New PptTheme

        Friend Shared ReadOnly Standardlayouts As String() = {"Titelfolie", "Titel und Inhalt", "Abschnittsüberschrift", "Zwei Inhalte", "Vergleich", "Nur Titel", "Leer", "Inhalt mit Überschrift", "Bild mit Überschrift", "Titel und vertikaler Text", "Vertikaler Titel und Text"}
        Friend Shared ReadOnly Layouttypen As PpSlideLayout() = {CType(1, PpSlideLayout), CType(2, PpSlideLayout), CType(33, PpSlideLayout), CType(29, PpSlideLayout), CType(34, PpSlideLayout), PpSlideLayout.ppLayoutTitleOnly, PpSlideLayout.ppLayoutBlank, CType(35, PpSlideLayout), CType(36, PpSlideLayout), CType(25, PpSlideLayout), CType(9, PpSlideLayout)}

        Friend Sub New(praes As PptPresentation, name As String)
            Me.Praes = praes : _Name = name
            Formen = New PptShapes(praes, Me)
            For i = 0 To Standardlayouts.Length - 1
                Layouts.Add(New PptCustomLayout(Me, Standardlayouts(i), Layouttypen(i)))
            Next
        End Sub

        Public ReadOnly Property CustomLayouts As CustomLayouts Implements Master.CustomLayouts
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property HeadersFooters As HeadersFooters Implements Master.HeadersFooters
            Get
                Return Kopf
            End Get
        End Property

        Public ReadOnly Property Height As Single Implements Master.Height
            Get
                Return Praes.Hoehe
            End Get
        End Property

        Public ReadOnly Property Width As Single Implements Master.Width
            Get
                Return Praes.Breite
            End Get
        End Property

        Public ReadOnly Property Shapes As Shapes Implements Master.Shapes
            Get
                Return Formen
            End Get
        End Property

        Public ReadOnly Property Theme As OfficeTheme Implements Master.Theme
            Get
                Return Thema
            End Get
        End Property

        Public ReadOnly Property Count As Integer Implements CustomLayouts.Count
            Get
                Return Layouts.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Integer) As CustomLayout Implements CustomLayouts.Item
            Get
                Return Layouts(Index - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Layouts.ToList().GetEnumerator()
        End Function
    End Class

    Public Class PptCustomLayout
        Implements CustomLayout
        Friend Master As PptMaster
        Friend _Name As String
        Friend Typ As PpSlideLayout
        Friend Formen As PptShapes
        Friend Kopf As New PptHeadersFooters

        Friend Sub New(master As PptMaster, name As String, typ As PpSlideLayout)
            Me.Master = master : _Name = name : Me.Typ = typ
            Formen = New PptShapes(master.Praes, Me)
        End Sub

        Public ReadOnly Property HeadersFooters As HeadersFooters Implements CustomLayout.HeadersFooters
            Get
                Return Kopf
            End Get
        End Property

        Public ReadOnly Property Shapes As Shapes Implements CustomLayout.Shapes
            Get
                Return Formen
            End Get
        End Property
    End Class

    Public Class PptHeaderFooter
        Implements HeaderFooter
        Private _Visible As MsoTriState
        ''' <summary>Die Folie, deren Foliennummer dies ist (gesetzt, sobald Slide.HeadersFooters sie reicht).</summary>
        Friend Folie As PptSlide

        ''' <summary>Bei der Foliennummer einer Folie legt Ein ihren Platzhalter an, Aus entfernt ihn.</summary>
        Public Property Visible As MsoTriState Implements HeaderFooter.Visible
            Get
                Return _Visible
            End Get
            Set(value As MsoTriState)
                _Visible = value
                If Folie IsNot Nothing Then Folie.Nummernplatzhalter(value <> MsoTriState.msoFalse)
            End Set
        End Property
        Public Property Text As String = "" Implements HeaderFooter.Text
    End Class

    Public Class PptHeadersFooters
        Implements HeadersFooters
        Friend Fuss As New PptHeaderFooter, Datum As New PptHeaderFooter, Nummer As New PptHeaderFooter
        Friend AufTitel As MsoTriState = MsoTriState.msoTrue

        Friend Function Kopie() As PptHeadersFooters
            Dim k As New PptHeadersFooters With {.AufTitel = AufTitel}
            For Each paar In {(Fuss, k.Fuss), (Datum, k.Datum), (Nummer, k.Nummer)}
                paar.Item2.Visible = paar.Item1.Visible : paar.Item2.Text = paar.Item1.Text
            Next
            Return k
        End Function

        Public ReadOnly Property DateAndTime As HeaderFooter Implements HeadersFooters.DateAndTime
            Get
                Return Datum
            End Get
        End Property

        Public ReadOnly Property Footer As HeaderFooter Implements HeadersFooters.Footer
            Get
                Return Fuss
            End Get
        End Property

        Public ReadOnly Property SlideNumber As HeaderFooter Implements HeadersFooters.SlideNumber
            Get
                Return Nummer
            End Get
        End Property

        Public Property DisplayOnTitleSlide As MsoTriState Implements HeadersFooters.DisplayOnTitleSlide
            Get
                Return AufTitel
            End Get
            Set(value As MsoTriState)
                AufTitel = value
            End Set
        End Property

        ''' <summary>Entfernt Kopf- und Fußzeilen der Folie.</summary>
        Public Sub Clear() Implements HeadersFooters.Clear
            For Each h In {Fuss, Datum, Nummer}
                h.Visible = MsoTriState.msoFalse : h.Text = ""
            Next
        End Sub
    End Class

    ''' <summary>Design-Thema: zwölf Farben (MsoThemeColorSchemeIndex) und zwei Schriften.</summary>
    Public Class PptTheme
        Implements OfficeTheme
        Friend Shared ReadOnly Standard As New PptTheme
        Friend Farben As Integer() = {Information.RGB(0, 0, 0), Information.RGB(255, 255, 255), Information.RGB(68, 84, 106), Information.RGB(231, 230, 230), Information.RGB(68, 114, 196), Information.RGB(237, 125, 49), Information.RGB(165, 165, 165), Information.RGB(255, 192, 0), Information.RGB(91, 155, 213), Information.RGB(112, 173, 71), Information.RGB(5, 99, 193), Information.RGB(149, 79, 114)}
        Friend Ueberschrift As String = "Calibri Light", Textschrift As String = "Calibri"
        Friend Name As String = "Office"

        ''' <summary>RGB zu einem MsoThemeColorIndex (Text1/Hintergrund1/Text2/Hintergrund2 = Dunkel1/Hell1/Dunkel2/Hell2).</summary>
        Friend Function Rgb(index As Integer) As Integer
            If index >= 13 AndAlso index <= 16 Then index -= 12
            Return If(index >= 1 AndAlso index <= 12, Farben(index - 1), 0)
        End Function

        Friend Function FarbenXml() As XElement
            Return New XElement("Theme", New XAttribute("name", Name), Farben.Select(Function(f, i) New XElement("Color", New XAttribute("index", i + 1), New XAttribute("rgb", f))))
        End Function

        Friend Sub FarbenLesen(x As XElement)
            If x.Attribute("name") IsNot Nothing Then Name = x.Attribute("name").Value
            For Each c In x.Elements("Color")
                Farben(CInt(c.Attribute("index").Value) - 1) = CInt(c.Attribute("rgb").Value)
            Next
        End Sub

        Public ReadOnly Property ThemeColorScheme As ThemeColorScheme Implements OfficeTheme.ThemeColorScheme
            Get
                Return New PptColorScheme(Me)
            End Get
        End Property

        Public ReadOnly Property ThemeFontScheme As ThemeFontScheme Implements OfficeTheme.ThemeFontScheme
            Get
                Return New PptFontScheme(Me)
            End Get
        End Property
    End Class

    ''' <summary>Farbschema; Save/Load schreiben und lesen eine Designfarben-Datei (Theme-Element des Stand-ins).</summary>
    Public Class PptColorScheme
        Implements ThemeColorScheme
        Private ReadOnly T As PptTheme

        Friend Sub New(thema As PptTheme)
            T = thema
        End Sub

        Public Function Colors(Index As MsoThemeColorSchemeIndex) As ThemeColor Implements ThemeColorScheme.Colors
            Return New PptThemeColor(T, Index)
        End Function

        Public Sub Load(FileName As String) Implements ThemeColorScheme.Load
            T.FarbenLesen(XElement.Load(FileName))
        End Sub

        Public Sub Save(FileName As String) Implements ThemeColorScheme.Save
            T.FarbenXml().Save(FileName)
        End Sub
    End Class

    Public Class PptThemeColor
        Implements ThemeColor
        Private ReadOnly T As PptTheme, I As Integer

        Friend Sub New(thema As PptTheme, index As Integer)
            T = thema : I = index
        End Sub

        Public Property RGB As Integer Implements ThemeColor.RGB
            Get
                Return T.Farben(I - 1)
            End Get
            Set(value As Integer)
                T.Farben(I - 1) = value
            End Set
        End Property
    End Class

    ''' <summary>Schriftschema: Überschrift (MajorFont) und Text; Save/Load über ein Fonts-Element.</summary>
    Public Class PptFontScheme
        Implements ThemeFontScheme, ThemeFonts, ThemeFont
        Private ReadOnly T As PptTheme

        Friend Sub New(thema As PptTheme)
            T = thema
        End Sub

        Public ReadOnly Property MajorFont As ThemeFonts Implements ThemeFontScheme.MajorFont
            Get
                Return Me
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As MsoFontLanguageIndex) As ThemeFont Implements ThemeFonts.Item
            Get
                ' Index is ignored, so every language index yields this same object, whose Name is
                ' the heading font. In PowerPoint the Latin, East Asian and complex-script fonts
                ' are separate.
                Return Me
            End Get
        End Property

        Public Property Name As String Implements ThemeFont.Name
            Get
                Return T.Ueberschrift
            End Get
            Set(value As String)
                T.Ueberschrift = value
            End Set
        End Property

        Public Sub Load(FileName As String) Implements ThemeFontScheme.Load
            Dim x = XElement.Load(FileName)
            T.Ueberschrift = x.Attribute("major").Value : T.Textschrift = x.Attribute("minor").Value
        End Sub

        Public Sub Save(FileName As String) Implements ThemeFontScheme.Save
            Call New XElement("Fonts", New XAttribute("major", T.Ueberschrift), New XAttribute("minor", T.Textschrift)).Save(FileName)
        End Sub
    End Class

    ''' <summary>Zusatzfarben der Präsentation: höchstens acht, die neueste zuletzt.</summary>
    Public Class PptExtraColors
        Implements ExtraColors
        Private ReadOnly Liste As List(Of Integer)

        Friend Sub New(liste As List(Of Integer))
            Me.Liste = liste
        End Sub

        Default Public ReadOnly Property Item(Index As Integer) As Integer Implements ExtraColors.Item
            Get
                If Index < 1 OrElse Index > Liste.Count Then Throw Fehler("ExtraColors.Item : Integer out of range.")
                Return Liste(Index - 1)
            End Get
        End Property

        Public Sub Add(Type As Integer) Implements ExtraColors.Add
            If Liste.Contains(Type) Then Exit Sub
            Liste.Add(Type)
            If Liste.Count > 8 Then Liste.RemoveAt(0)
        End Sub
    End Class

    ''' <summary>Abschnitte: eine Liste von Namen; jede Folie trägt den Index ihres Abschnitts.</summary>
    Public Class PptSections
        Implements SectionProperties
        Private ReadOnly P As PptPresentation

        Friend Sub New(praes As PptPresentation)
            P = praes
        End Sub

        Public ReadOnly Property Count As Integer Implements SectionProperties.Count
            Get
                Return P.Abschnitte.Count
            End Get
        End Property

        ''' <summary>Neuer Abschnitt ab der Folie bis zum Ende ihres Abschnitts; ohne Abschnitte entsteht davor "Standardabschnitt".</summary>
        Public Function AddBeforeSlide(SlideIndex As Integer, sectionName As String) As Integer Implements SectionProperties.AddBeforeSlide
            If P.Abschnitte.Count = 0 Then
                P.Abschnitte.Add(If(SlideIndex = 1, sectionName, "Standardabschnitt"))
                For Each f In P.Folien : f.Abschnitt = 1 : Next
                If SlideIndex = 1 Then Return 1
            End If
            Dim c = P.Folien(SlideIndex - 1).Abschnitt, n = c + 1
            P.Abschnitte.Insert(n - 1, sectionName)
            For Each f In P.Folien
                If f.Abschnitt > c Then
                    f.Abschnitt += 1
                ElseIf f.Abschnitt = c AndAlso f.SlideIndex >= SlideIndex Then
                    f.Abschnitt = n
                End If
            Next
            Return n
        End Function

        ''' <summary>Löscht den Abschnitt; seine Folien gehen mit oder in den vorigen (sonst nächsten) Abschnitt.</summary>
        Public Sub Delete(sectionIndex As Integer, deleteSlides As Boolean) Implements SectionProperties.Delete
            For Each f In P.Folien.ToList()
                If f.Abschnitt = sectionIndex AndAlso deleteSlides Then
                    f.Delete()
                ElseIf f.Abschnitt = sectionIndex Then
                    f.Abschnitt = Math.Max(1, sectionIndex - 1)
                ElseIf f.Abschnitt > sectionIndex Then
                    f.Abschnitt -= 1
                End If
            Next
            P.Abschnitte.RemoveAt(sectionIndex - 1)
            If P.Abschnitte.Count = 0 Then
                For Each f In P.Folien : f.Abschnitt = 0 : Next
            End If
        End Sub

        Public Function Name(sectionIndex As Integer) As String Implements SectionProperties.Name
            Return P.Abschnitte(sectionIndex - 1)
        End Function
    End Class

    ''' <summary>Die XML-Datei des Stand-ins (gemeinsames Format, siehe PowerPoint.Application.vb).</summary>
    Friend Module Speicher
        Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

        Private Function Zahl(v As Single) As String
            Return v.ToString("R", Inv)
        End Function

        Private Function Lies(x As XElement, name As String, vorgabe As Single) As Single
            Dim a = x.Attribute(name)
            Return If(a Is Nothing, vorgabe, Single.Parse(a.Value, Inv))
        End Function

        Private Function LiesText(x As XElement, name As String, vorgabe As String) As String
            Dim a = x.Attribute(name)
            Return If(a Is Nothing, vorgabe, a.Value)
        End Function

        Friend Function Schreiben(p As PptPresentation) As XElement
            Dim x As New XElement("Presentation", New XAttribute("slideWidth", Zahl(p.Breite)), New XAttribute("slideHeight", Zahl(p.Hoehe)), New XAttribute("language", CInt(p.Sprache)),
                TagsXml(p.TagL), p.Designs1(0).Master.Thema.FarbenXml(),
                New XElement("Fonts", New XAttribute("major", p.Designs1(0).Master.Thema.Ueberschrift), New XAttribute("minor", p.Designs1(0).Master.Thema.Textschrift)),
                New XElement("ExtraColors", p.Zusatzfarben.Select(Function(f) New XElement("Color", New XAttribute("rgb", f)))),
                New XElement("Sections", p.Abschnitte.Select(Function(s) New XElement("Section", New XAttribute("name", s)))))
            For Each d In p.Designs1
                Dim m = d.Master
                x.Add(New XElement("Master", New XAttribute("name", d._Name), m.Thema.FarbenXml(), KopfXml(m.Kopf), m.Formen.Liste.Select(Function(f, i) FormXml(f, i + 1)),
                    m.Layouts.Select(Function(l, i) New XElement("Layout", New XAttribute("name", l._Name), New XAttribute("index", i + 1), New XAttribute("type", CInt(l.Typ)), KopfXml(l.Kopf), l.Formen.Liste.Select(Function(f, j) FormXml(f, j + 1))))))
            Next
            For Each s In p.Folien
                x.Add(New XElement("Slide", New XAttribute("id", s._Id), New XAttribute("name", s._Name), New XAttribute("layout", CInt(s.LayoutTyp)), New XAttribute("layoutName", If(s.Layout1 Is Nothing, "", s.Layout1._Name)),
                    New XAttribute("design", s.Design1.Index), New XAttribute("hidden", If(s.Versteckt, -1, 0)), New XAttribute("section", s.Abschnitt),
                    TagsXml(s.TagL), KopfXml(s.Kopf), s.Formen.Liste.Select(Function(f, i) FormXml(f, i + 1))))
            Next
            Return x
        End Function

        Private Function TagsXml(t As TagListe) As XElement
            Return New XElement("Tags", t.Namen.Select(Function(n, i) New XElement("Tag", New XAttribute("name", n), New XAttribute("value", t.Werte(i)))))
        End Function

        Private Function KopfXml(k As PptHeadersFooters) As XElement
            Return New XElement("HeadersFooters", New XAttribute("footer", CInt(k.Fuss.Visible)), New XAttribute("footerText", k.Fuss.Text), New XAttribute("date", CInt(k.Datum.Visible)),
                                New XAttribute("slideNumber", CInt(k.Nummer.Visible)), New XAttribute("titleSlide", CInt(k.AufTitel)))
        End Function

        Private Function FarbAttribute(name As String, f As Farbe, t As PptTheme) As XAttribute()
            Return {New XAttribute(name, If(f.Thema <> 0, t.Rgb(f.Thema), f.Wert)), New XAttribute(name & "Theme", f.Thema)}
        End Function

        Private Function LinieXml(l As Linie, t As PptTheme, index As Integer) As XElement
            Return New XElement("Border", New XAttribute("index", index), FarbAttribute("rgb", l.Vorder, t), New XAttribute("visible", CInt(l.Sichtbar)), New XAttribute("weight", Zahl(l.Staerke)), New XAttribute("dash", CInt(l.Strich)))
        End Function

        Private Function SchriftAttribute(s As Schrift, t As PptTheme) As Object()
            Return {New XAttribute("fontName", s.Name), New XAttribute("fontSize", Zahl(s.Groesse)), New XAttribute("bold", CInt(s.Fett)), New XAttribute("italic", CInt(s.Kursiv)),
                    New XAttribute("underline", s.Unterstrich), FarbAttribute("color", s.Farbe, t), New XAttribute("language", CInt(s.Sprache)), New XAttribute("baseline", Zahl(s.Versatz)),
                    New XAttribute("action", s.Aktion(0)), New XAttribute("hyperlink", If(s.Unteradresse(0), ""))}
        End Function

        Private Function AbsatzAttribute(a As Absatz) As Object()
            Return {New XAttribute("alignment", CInt(a.Ausrichtung)), New XAttribute("indentLevel", a.Ebene), New XAttribute("spaceBefore", Zahl(a.AbstandVor)), New XAttribute("spaceAfter", Zahl(a.AbstandNach)),
                    New XAttribute("spaceWithin", Zahl(a.AbstandInnen)), New XAttribute("bullet", CInt(a.Aufzaehlung)), New XAttribute("bulletChar", a.Zeichen), New XAttribute("bulletPicture", a.Bild)}
        End Function

        Friend Function FormXml(f As PptShape, z As Integer) As XElement
            Dim t = f.Thema()
            Dim x As New XElement("Shape", New XAttribute("id", f._Id), New XAttribute("name", f._Name), New XAttribute("type", CInt(f.Typ)), New XAttribute("autoShapeType", CInt(f.Form)),
                New XAttribute("left", Zahl(f.Left)), New XAttribute("top", Zahl(f.Top)), New XAttribute("width", Zahl(f.Width)), New XAttribute("height", Zahl(f.Height)),
                New XAttribute("rotation", Zahl(f.Drehung)), New XAttribute("visible", CInt(f.Sichtbar)),
                FarbAttribute("fill", f.Fuell.Vorder, t), New XAttribute("fillVisible", CInt(f.Fuell.Sichtbar)), New XAttribute("fillTransparency", Zahl(f.Fuell.Transparenz)),
                FarbAttribute("line", f.Lin.Vorder, t), New XAttribute("lineVisible", CInt(f.Lin.Sichtbar)), New XAttribute("lineWeight", Zahl(f.Lin.Staerke)), New XAttribute("lineDash", CInt(f.Lin.Strich)),
                New XAttribute("shadow", CInt(f.Schatt.Sichtbar)), New XAttribute("hasText", CInt(f.HasTextFrame)), New XAttribute("placeholderType", f.Platzhalter), New XAttribute("zorder", z),
                New XAttribute("flipH", If(f.KippH, -1, 0)), New XAttribute("flipV", If(f.KippV, -1, 0)), New XAttribute("adjustments", String.Join(";", f.Anpassungen.Select(AddressOf Zahl))),
                New XAttribute("source", f.Quelle), New XAttribute("connector", If(f.Verbinder, -1, 0)))
            If f.Anfang IsNot Nothing Then x.Add(New XAttribute("beginId", f.Anfang._Id), New XAttribute("beginSite", f.AnfangStelle))
            If f.Ende IsNot Nothing Then x.Add(New XAttribute("endId", f.Ende._Id), New XAttribute("endSite", f.EndeStelle))
            If f.Rahmen IsNot Nothing Then
                Dim r = f.Rahmen, k = r.K
                x.Add(New XElement("Text", SchriftAttribute(k.An(0).S, t), New XAttribute("autoSize", CInt(r.Autom)), New XAttribute("wordWrap", CInt(r.Umbruch)),
                    New XAttribute("anchor", CInt(r.Waagrecht)), New XAttribute("vAnchor", CInt(r.Senkrecht)), New XAttribute("marginLeft", Zahl(r.RandL)), New XAttribute("marginRight", Zahl(r.RandR)),
                    New XAttribute("marginTop", Zahl(r.RandO)), New XAttribute("marginBottom", Zahl(r.RandU)), k.Text))
                Dim laeufe As New XElement("Runs"), s = 0
                For i = 1 To k.Text.Length
                    If i = k.Text.Length OrElse Not SchriftXml(k.Formate(i).S, t).Equals(SchriftXml(k.Formate(s).S, t)) Then
                        laeufe.Add(New XElement("Run", New XAttribute("start", s), New XAttribute("length", i - s), SchriftAttribute(k.Formate(s).S, t))) : s = i
                    End If
                Next
                x.Add(laeufe, New XElement("Pars", k.Abschnitte({ChrW(13)}).Select(Function(a, i) New XElement("Par", New XAttribute("index", i + 1), AbsatzAttribute(k.An(a(0)).A)))))
            End If
            If f.Tabelle IsNot Nothing Then
                x.Add(New XElement("Table", New XAttribute("rows", f.Tabelle.Zeilen), New XAttribute("cols", f.Tabelle.Spalten), New XAttribute("style", f.Tabelle.Stil),
                    f.Tabelle.Zellen.Select(Function(c) New XElement("Cell", New XAttribute("selected", If(c.Selected, -1, 0)), FormXml(c.Form, 0), c.Rand.Select(Function(l, i) LinieXml(l, t, i + 1))))))
            End If
            If f.Diagramm IsNot Nothing Then
                x.Add(New XElement("Chart", f.Diagramm.Reihen.Select(Function(r) New XElement("Series", r.Punkte.Select(Function(pu) New XElement("Point", New XAttribute("color", pu.Interior.Color)))))))
            End If
            x.Add(TagsXml(f.TagL), f.Kinder.Select(Function(k, i) FormXml(k, i + 1)))
            Return x
        End Function

        Private Function SchriftXml(s As Schrift, t As PptTheme) As String
            Return String.Join("|", SchriftAttribute(s, t).Cast(Of Object)().Select(Function(a) a.ToString()))
        End Function

        Friend Sub Lesen(p As PptPresentation, x As XElement)
            p.Breite = Lies(x, "slideWidth", 720) : p.Hoehe = Lies(x, "slideHeight", 540)
            p.Sprache = CType(Lies(x, "language", p.Sprache), MsoLanguageID)
            TagsLesen(p.TagL, x)
            Dim masters = x.Elements("Master").ToList()
            If masters.Count > 0 Then p.Designs1.Clear()
            For Each m In masters
                Dim d As New PptDesign(p, LiesText(m, "name", "Office-Design"))
                p.Designs1.Add(d)
                If m.Element("Theme") IsNot Nothing Then d.Master.Thema.FarbenLesen(m.Element("Theme"))
                KopfLesen(d.Master.Kopf, m)
                FormenLesen(d.Master.Formen, m)
                If m.Elements("Layout").Any() Then d.Master.Layouts.Clear()
                For Each l In m.Elements("Layout")
                    Dim name = LiesText(l, "name", "")
                    Dim i = Array.IndexOf(PptMaster.Standardlayouts, name)
                    Dim cl As New PptCustomLayout(d.Master, name, CType(Lies(l, "type", If(i < 0, 12, PptMaster.Layouttypen(Math.Max(i, 0)))), PpSlideLayout))
                    d.Master.Layouts.Add(cl)
                    KopfLesen(cl.Kopf, l)
                    FormenLesen(cl.Formen, l)
                Next
            Next
            If x.Element("Theme") IsNot Nothing Then
                For Each d In p.Designs1.Where(Function(dd, i) i = 0 OrElse masters(i).Element("Theme") Is Nothing)
                    d.Master.Thema.FarbenLesen(x.Element("Theme"))
                Next
            End If
            If x.Element("Fonts") IsNot Nothing Then
                p.Designs1(0).Master.Thema.Ueberschrift = LiesText(x.Element("Fonts"), "major", "Calibri Light")
                p.Designs1(0).Master.Thema.Textschrift = LiesText(x.Element("Fonts"), "minor", "Calibri")
            End If
            If x.Element("ExtraColors") IsNot Nothing Then p.Zusatzfarben.AddRange(x.Element("ExtraColors").Elements("Color").Select(Function(c) CInt(c.Attribute("rgb").Value)))
            If x.Element("Sections") IsNot Nothing Then p.Abschnitte.AddRange(x.Element("Sections").Elements("Section").Select(Function(s) s.Attribute("name").Value))
            For Each s In x.Elements("Slide")
                Dim design = p.Designs1(Math.Min(CInt(Lies(s, "design", 1)), p.Designs1.Count) - 1)
                Dim folie As New PptSlide(p, design, CInt(Lies(s, "id", p.NaechsteFolienId)))
                folie.LayoutTyp = CType(Lies(s, "layout", PpSlideLayout.ppLayoutBlank), PpSlideLayout)
                Dim lname = LiesText(s, "layoutName", "")
                folie.Layout1 = If(design.Master.Layouts.FirstOrDefault(Function(l) l._Name = lname), design.Master.Layouts.FirstOrDefault(Function(l) l.Typ = folie.LayoutTyp))
                folie._Name = LiesText(s, "name", folie._Name)
                folie.Versteckt = Lies(s, "hidden", 0) <> 0
                folie.Abschnitt = CInt(Lies(s, "section", If(p.Abschnitte.Count > 0, 1, 0)))
                TagsLesen(folie.TagL, s)
                KopfLesen(folie.Kopf, s)
                FormenLesen(folie.Formen, s)
                p.Folien.Add(folie)
            Next
        End Sub

        Private Sub TagsLesen(t As TagListe, x As XElement)
            If x.Element("Tags") Is Nothing Then Exit Sub
            For Each tag In x.Element("Tags").Elements("Tag")
                t.Namen.Add(UCase(tag.Attribute("name").Value)) : t.Werte.Add(LiesText(tag, "value", ""))
            Next
        End Sub

        Private Sub KopfLesen(k As PptHeadersFooters, x As XElement)
            Dim h = x.Element("HeadersFooters")
            If h Is Nothing Then Exit Sub
            k.Fuss.Visible = CType(Lies(h, "footer", 0), MsoTriState) : k.Fuss.Text = LiesText(h, "footerText", "")
            k.Datum.Visible = CType(Lies(h, "date", 0), MsoTriState) : k.Nummer.Visible = CType(Lies(h, "slideNumber", 0), MsoTriState)
            k.AufTitel = CType(Lies(h, "titleSlide", -1), MsoTriState)
        End Sub

        ''' <summary>Liest die Shape-Elemente; Verbinder finden ihre Enden danach über die Id.</summary>
        Private Sub FormenLesen(formen As PptShapes, x As XElement)
            Dim alle As New Dictionary(Of PptShape, XElement)
            For Each s In x.Elements("Shape")
                Dim f = FormLesen(s, formen.Praes, alle)
                f.Besitzer = formen.Liste
                f.Einhaengen(formen.Praes, formen.Traeger)
                formen.Liste.Add(f)
            Next
            For Each paar In alle.Where(Function(a) a.Key.Verbinder)
                Dim f = paar.Key, e = paar.Value
                f.Anfang = alle.Keys.FirstOrDefault(Function(a) a._Id = CInt(Lies(e, "beginId", 0)))
                f.Ende = alle.Keys.FirstOrDefault(Function(a) a._Id = CInt(Lies(e, "endId", 0)))
                f.AnfangStelle = CInt(Lies(e, "beginSite", 0)) : f.EndeStelle = CInt(Lies(e, "endSite", 0))
            Next
        End Sub

        Private Function FormLesen(x As XElement, p As PptPresentation, alle As Dictionary(Of PptShape, XElement)) As PptShape
            Dim typ = CType(Lies(x, "type", 1), MsoShapeType)
            Dim mitText = If(x.Attribute("hasText") Is Nothing, x.Element("Text") IsNot Nothing OrElse typ = MsoShapeType.msoAutoShape OrElse typ = MsoShapeType.msoTextBox OrElse typ = MsoShapeType.msoPlaceholder, Lies(x, "hasText", 0) <> 0)
            Dim f = New PptShapes(p, Nothing).NeueForm(typ, CType(Lies(x, "autoShapeType", 1), MsoAutoShapeType), Lies(x, "left", 0), Lies(x, "top", 0), Lies(x, "width", 100), Lies(x, "height", 100), mitText)
            f._Id = CInt(Lies(x, "id", alle.Count + 2)) : f._Name = LiesText(x, "name", "")
            f.Drehung = Lies(x, "rotation", 0) : f.Sichtbar = CType(Lies(x, "visible", -1), MsoTriState)
            FarbeLesen(f.Fuell.Vorder, x, "fill") : f.Fuell.Sichtbar = CType(Lies(x, "fillVisible", f.Fuell.Sichtbar), MsoTriState) : f.Fuell.Transparenz = Lies(x, "fillTransparency", 0)
            FarbeLesen(f.Lin.Vorder, x, "line") : f.Lin.Sichtbar = CType(Lies(x, "lineVisible", f.Lin.Sichtbar), MsoTriState)
            f.Lin.Staerke = Lies(x, "lineWeight", 0.75) : f.Lin.Strich = CType(Lies(x, "lineDash", 1), MsoLineDashStyle)
            f.Schatt.Sichtbar = CType(Lies(x, "shadow", 0), MsoTriState)
            f.Platzhalter = CInt(Lies(x, "placeholderType", 0))
            f.KippH = Lies(x, "flipH", 0) <> 0 : f.KippV = Lies(x, "flipV", 0) <> 0
            If x.Attribute("adjustments") IsNot Nothing Then f.Anpassungen = x.Attribute("adjustments").Value.Split({";"c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(a) Single.Parse(a, Inv)).ToList()
            f.Quelle = LiesText(x, "source", "")
            f.Verbinder = Lies(x, "connector", 0) <> 0
            Dim tx = x.Element("Text")
            If tx IsNot Nothing AndAlso f.Rahmen IsNot Nothing Then
                Dim r = f.Rahmen, k = r.K
                SchriftLesen(k.Ende.S, tx)
                k.Ersetzen(0, 0, tx.Value)
                r.Autom = CType(Lies(tx, "autoSize", r.Autom), MsoAutoSize) : r.Umbruch = CType(Lies(tx, "wordWrap", r.Umbruch), MsoTriState)
                r.Waagrecht = CType(Lies(tx, "anchor", r.Waagrecht), MsoHorizontalAnchor) : r.Senkrecht = CType(Lies(tx, "vAnchor", r.Senkrecht), MsoVerticalAnchor)
                r.RandL = Lies(tx, "marginLeft", r.RandL) : r.RandR = Lies(tx, "marginRight", r.RandR) : r.RandO = Lies(tx, "marginTop", r.RandO) : r.RandU = Lies(tx, "marginBottom", r.RandU)
                For Each lauf In x.Elements("Runs").Elements("Run")
                    For i = CInt(lauf.Attribute("start").Value) To CInt(lauf.Attribute("start").Value) + CInt(lauf.Attribute("length").Value) - 1
                        SchriftLesen(k.Formate(i).S, lauf)
                    Next
                Next
                Dim absaetze = k.Abschnitte({ChrW(13)})
                For Each par In x.Elements("Pars").Elements("Par")
                    Dim a = absaetze(CInt(par.Attribute("index").Value) - 1)
                    For Each z In k.Formate.GetRange(a(0), a(1)).Concat(If(a(0) + a(1) = k.Text.Length, {k.Ende}, {}))
                        AbsatzLesen(z.A, par)
                    Next
                Next
            End If
            Dim tab = x.Element("Table")
            If tab IsNot Nothing Then
                f.Tabelle = New PptTable(f, CInt(tab.Attribute("rows").Value), CInt(tab.Attribute("cols").Value)) With {.Stil = LiesText(tab, "style", "")}
                For Each paar In tab.Elements("Cell").Zip(f.Tabelle.Zellen, Function(e, c) (e, c))
                    paar.c.Form = FormLesen(paar.e.Element("Shape"), p, New Dictionary(Of PptShape, XElement))
                    paar.c.Selected = Lies(paar.e, "selected", 0) <> 0
                    For Each b In paar.e.Elements("Border")
                        Dim l = paar.c.Rand(CInt(b.Attribute("index").Value) - 1)
                        FarbeLesen(l.Vorder, b, "rgb") : l.Sichtbar = CType(Lies(b, "visible", 0), MsoTriState) : l.Staerke = Lies(b, "weight", 1) : l.Strich = CType(Lies(b, "dash", 1), MsoLineDashStyle)
                    Next
                Next
            End If
            If x.Element("Chart") IsNot Nothing Then
                f.Diagramm = New PptChart(f)
                f.Diagramm.Reihen.AddRange(x.Element("Chart").Elements("Series").Select(Function(r) New ChartSeries With {.Punkte = r.Elements("Point").Select(Function(pu) Punkt(CInt(Lies(pu, "color", 0)))).ToList()}))
            End If
            TagsLesen(f.TagL, x)
            For Each k In x.Elements("Shape")
                Dim kind = FormLesen(k, p, alle)
                kind.Gruppe = f : kind.Besitzer = f.Kinder
                f.Kinder.Add(kind)
            Next
            alle(f) = x
            Return f
        End Function

        Private Function Punkt(farbe As Integer) As ChartPoint
            Dim p As New ChartPoint
            p.Interior.Color = farbe
            Return p
        End Function

        Private Sub FarbeLesen(f As Farbe, x As XElement, name As String)
            If x.Attribute(name) IsNot Nothing Then f.Wert = CInt(x.Attribute(name).Value) : f.Thema = 0
            f.Thema = CInt(Lies(x, name & "Theme", f.Thema))
        End Sub

        Private Sub SchriftLesen(s As Schrift, x As XElement)
            s.Name = LiesText(x, "fontName", s.Name) : s.NameAscii = s.Name
            s.Groesse = Lies(x, "fontSize", s.Groesse)
            s.Fett = CType(Lies(x, "bold", s.Fett), MsoTriState) : s.Kursiv = CType(Lies(x, "italic", s.Kursiv), MsoTriState)
            s.Unterstrich = CInt(Lies(x, "underline", s.Unterstrich))
            If s.Unterstrich = -1 Then s.Unterstrich = 2
            FarbeLesen(s.Farbe, x, "color")
            s.Sprache = CType(Lies(x, "language", s.Sprache), MsoLanguageID) : s.Versatz = Lies(x, "baseline", s.Versatz)
            s.Aktion(0) = CInt(Lies(x, "action", s.Aktion(0))) : s.Unteradresse(0) = LiesText(x, "hyperlink", s.Unteradresse(0))
        End Sub

        Private Sub AbsatzLesen(a As Absatz, x As XElement)
            a.Ausrichtung = CType(Lies(x, "alignment", a.Ausrichtung), PpParagraphAlignment) : a.Ebene = CInt(Lies(x, "indentLevel", a.Ebene))
            a.AbstandVor = Lies(x, "spaceBefore", a.AbstandVor) : a.AbstandNach = Lies(x, "spaceAfter", a.AbstandNach) : a.AbstandInnen = Lies(x, "spaceWithin", a.AbstandInnen)
            a.Aufzaehlung = CType(Lies(x, "bullet", a.Aufzaehlung), MsoTriState) : a.Zeichen = CInt(Lies(x, "bulletChar", a.Zeichen)) : a.Bild = LiesText(x, "bulletPicture", a.Bild)
        End Sub
    End Module

End Namespace
