' Stand-in for PowerPoint's slides (Slides, Slide, SlideRange): shapes, tags, layout, design, headers/footers,
' section, copy/paste through the stand-in's clipboard, duplicate, delete, select.
Imports Microsoft.Office.Core

Namespace Microsoft.Office.Interop.PowerPoint

    Public Class PptSlides
        Implements Slides
        Private ReadOnly P As PptPresentation

        Friend Sub New(praes As PptPresentation)
            P = praes
        End Sub

        Public ReadOnly Property Count As Integer Implements Slides.Count
            Get
                Return P.Folien.Count
            End Get
        End Property

        ''' <summary>1-basierter Index oder Folienname.</summary>
        Default Public ReadOnly Property Item(Index As Object) As Slide Implements Slides.Item
            Get
                If TypeOf Index Is String Then
                    Dim f = P.Folien.FirstOrDefault(Function(x) x._Name = CStr(Index))
                    If f Is Nothing Then Throw Fehler("Item " & CStr(Index) & " not found in the Slides collection.")
                    Return f
                End If
                If CInt(Index) < 1 OrElse CInt(Index) > P.Folien.Count Then Throw Fehler("Slides.Item : Integer out of range. " & CInt(Index) & " is not in the valid range of 1 to " & P.Folien.Count & ".")
                Return P.Folien(CInt(Index) - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return P.Folien.ToList().GetEnumerator()
        End Function

        ''' <summary>Fügt Kopien der Folien aus der Zwischenablage vor Index ein (ohne Index am Ende).</summary>
        Public Function Paste(Optional Index As Integer = -1) As SlideRange Implements Slides.Paste
            If Sitzung.AblageFolien.Count = 0 Then Throw Fehler("Slides.Paste : Invalid request. Clipboard is empty or contains data which may not be pasted here.")
            Dim stelle = If(Index < 1, P.Folien.Count + 1, Math.Min(Index, P.Folien.Count + 1))
            Dim neu As New List(Of PptSlide)
            For Each f In Sitzung.AblageFolien
                Dim k = f.Kopie(P)
                P.Folien.Insert(stelle - 1 + neu.Count, k)
                k.Abschnitt = If(P.Abschnitte.Count = 0, 0, If(stelle + neu.Count > 1, P.Folien(stelle + neu.Count - 2).Abschnitt, 1))
                neu.Add(k)
            Next
            Return New PptSlideRange(neu)
        End Function
    End Class

    Public Class PptSlide
        Implements Slide
        Friend Praes As PptPresentation
        Friend _Id As Integer
        Friend _Name As String
        Friend Formen As PptShapes
        Friend TagL As New TagListe
        Friend Kopf As New PptHeadersFooters
        Friend Design1 As PptDesign
        Friend Layout1 As PptCustomLayout
        Friend LayoutTyp As PpSlideLayout = PpSlideLayout.ppLayoutBlank
        Friend Versteckt As Boolean
        Friend Abschnitt As Integer

        Friend Sub New(praes As PptPresentation, design As PptDesign, id As Integer)
            Me.Praes = praes : Design1 = design : _Id = id : _Name = "Folie" & id
            praes.NaechsteFolienId = Math.Max(praes.NaechsteFolienId, id + 1)
            Formen = New PptShapes(praes, Me)
            Layout1 = design.Master.Layouts.FirstOrDefault(Function(l) l.Typ = LayoutTyp)
        End Sub

        ''' <summary>Kopie mit neuer Id für die Präsentation ziel (Formen, Tags, Kopf- und Fußzeilen).</summary>
        Friend Function Kopie(ziel As PptPresentation) As PptSlide
            Dim k As New PptSlide(ziel, If(ziel Is Praes, Design1, ziel.Designs1(0)), ziel.NaechsteFolienId) With {.LayoutTyp = LayoutTyp, .Versteckt = Versteckt, .TagL = TagL.Kopie(), .Kopf = Kopf.Kopie(), .Abschnitt = Abschnitt}
            k.Layout1 = If(k.Design1.Master.Layouts.FirstOrDefault(Function(l) Layout1 IsNot Nothing AndAlso l._Name = Layout1._Name), Layout1)
            For Each f In Formen.Liste
                Dim kf = f.Kopie()
                kf.Besitzer = k.Formen.Liste
                kf.Einhaengen(ziel, k)
                k.Formen.Liste.Add(kf)
            Next
            Return k
        End Function

        Public Property Name As String Implements Slide.Name
            Get
                Return _Name
            End Get
            Set(value As String)
                _Name = value
            End Set
        End Property

        Public ReadOnly Property SlideID As Integer Implements Slide.SlideID
            Get
                Return _Id
            End Get
        End Property

        Public ReadOnly Property SlideIndex As Integer Implements Slide.SlideIndex
            Get
                Return Praes.Folien.IndexOf(Me) + 1
            End Get
        End Property

        Public ReadOnly Property SlideNumber As Integer Implements Slide.SlideNumber
            Get
                ' In this stub SlideNumber is just the position in the presentation, whereas in
                ' PowerPoint it also reflects PageSetup.FirstSlideNumber; with FirstSlideNumber 5,
                ' the first slide reports 5 there but 1 here.
                Return SlideIndex
            End Get
        End Property

        Public ReadOnly Property sectionIndex As Integer Implements Slide.sectionIndex
            Get
                Return Abschnitt
            End Get
        End Property

        ''' <summary>Ein Layout mit Titel gibt einer Folie ohne Titel einen Titelplatzhalter.</summary>
        Public Property Layout As PpSlideLayout Implements Slide.Layout
            Get
                Return LayoutTyp
            End Get
            Set(value As PpSlideLayout)
                LayoutTyp = value
                Layout1 = If(Design1.Master.Layouts.FirstOrDefault(Function(l) l.Typ = value), Layout1)
                If value <> PpSlideLayout.ppLayoutBlank AndAlso Formen.HasTitle = MsoTriState.msoFalse Then Formen.AddTitle()
            End Set
        End Property

        Public ReadOnly Property Shapes As Shapes Implements Slide.Shapes
            Get
                Return Formen
            End Get
        End Property

        Public ReadOnly Property Tags As Tags Implements Slide.Tags
            Get
                Return New PptTags(Function() New List(Of TagListe) From {TagL})
            End Get
        End Property

        Public ReadOnly Property HeadersFooters As HeadersFooters Implements Slide.HeadersFooters
            Get
                Kopf.Nummer.Folie = Me
                Return Kopf
            End Get
        End Property

        Public Sub Copy() Implements Slide.Copy
            Sitzung.FolienKopieren({Me})
        End Sub

        Public Sub Delete() Implements Slide.Delete
            Praes.Folien.Remove(Me)
            Sitzung.Entfernt(Me)
        End Sub

        ''' <summary>Kopie direkt hinter der Folie.</summary>
        Public Function Duplicate() As SlideRange Implements Slide.Duplicate
            Dim k = Kopie(Praes)
            Praes.Folien.Insert(SlideIndex, k)
            Return New PptSlideRange({k})
        End Function

        ''' <summary>Verschiebt die Folie an den Anfang des Abschnitts.</summary>
        Public Sub MoveToSectionStart(toSection As Integer) Implements Slide.MoveToSectionStart
            Praes.Folien.Remove(Me)
            Dim stelle = Praes.Folien.FindIndex(Function(f) f.Abschnitt >= toSection)
            Praes.Folien.Insert(If(stelle < 0, Praes.Folien.Count, stelle), Me)
            Abschnitt = toSection
        End Sub

        Public Sub [Select]() Implements Slide.Select
            Sitzung.FolienWaehlen({Me})
        End Sub

        ''' <summary>Foliennummer ein: die Folie bekommt, wenn sie keinen hat, einen Platzhalter mit ihrer Nummer; aus: er wird entfernt.</summary>
        Friend Sub Nummernplatzhalter(zeigen As Boolean)
            Dim da = Formen.Liste.Where(Function(f) f.Platzhalter = 13).ToList()
            If Not zeigen Then da.ForEach(Sub(f) f.Delete())
            If Not zeigen OrElse da.Count > 0 Then Exit Sub
            Dim n = Formen.NeueForm(MsoShapeType.msoPlaceholder, MsoAutoShapeType.msoShapeRectangle, Praes.Breite - 192, Praes.Hoehe - 40, 168, 28, True)
            n.Fuell.Sichtbar = MsoTriState.msoFalse : n.Lin.Sichtbar = MsoTriState.msoFalse : n.Platzhalter = 13
            Formen.Hinzufuegen(n, "Foliennummernplatzhalter").TextFrame.TextRange.Text = CStr(SlideNumber)
        End Sub
    End Class

    Public Class PptSlideRange
        Implements SlideRange
        Friend ReadOnly Folien As List(Of PptSlide)

        Friend Sub New(folien As IEnumerable(Of PptSlide))
            Me.Folien = folien.ToList()
        End Sub

        Public ReadOnly Property Count As Integer Implements SlideRange.Count
            Get
                Return Folien.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Slide Implements SlideRange.Item
            Get
                ' A missing name (or, below, an index outside 1 to Count) ends in a plain .NET
                ' exception from First or the list indexer, whereas PowerPoint raises a COM error
                ' with an "out of range" or "not found" message, as PptSlides.Item above imitates.
                If TypeOf Index Is String Then Return Folien.First(Function(f) f._Name = CStr(Index))
                Return Folien(CInt(Index) - 1)
            End Get
        End Property

        Public Property Layout As PpSlideLayout Implements SlideRange.Layout
            Get
                Return Folien(0).Layout
            End Get
            Set(value As PpSlideLayout)
                For Each f In Folien : f.Layout = value : Next
            End Set
        End Property

        Public ReadOnly Property Shapes As Shapes Implements SlideRange.Shapes
            Get
                Return Folien(0).Shapes
            End Get
        End Property

        Public ReadOnly Property SlideIndex As Integer Implements SlideRange.SlideIndex
            Get
                Return Folien(0).SlideIndex
            End Get
        End Property

        Public ReadOnly Property SlideNumber As Integer Implements SlideRange.SlideNumber
            Get
                Return Folien(0).SlideNumber
            End Get
        End Property
    End Class

End Namespace
