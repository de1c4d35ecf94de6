' Stand-in for PowerPoint itself (Microsoft.Office.Interop.PowerPoint.Application): the one running application
' with its presentations, document windows, selection, clipboard, command bars and events.
'
' What the host program and tests call:
' - New Application: every instance attaches to the same running application (shared state and events).
'   Application.Reset() closes everything and forgets all event handlers (a fresh start for a test).
'   app.NewPresentation() adds a presentation with a window and one blank slide (what the user gets at start).
'   Presentations.Open(file) / Presentation.SaveAs/SaveCopyAs/Save read and write the file format below.
' - Selection: Shape.Select(), ShapeRange.Select(), Slide.Select(), app.SelectSlides({1, 3}), TextRange.Select(),
'   Selection.Unselect(), View.GotoSlide(i); table cells: PptCell.Selected = True (or Cell.Select()).
'   Each raises WindowSelectionChange (slides also SlideSelectionChanged); the host need not raise them again.
' - Events: handlers attached on any instance reach all (Custom Events on shared lists). The model raises
'   WindowSelectionChange, SlideSelectionChanged, WindowActivate, PresentationBeforeSave, PresentationBeforeClose,
'   PresentationClose and PresentationCloseFinal itself (Window.Activate raises WindowActivate); the host raises any
'   other event with Application.Raise<Event>(...).
' - Protected view: app.OpenProtectedView(file) / app.CloseProtectedView() set ActiveProtectedViewWindow (Nothing
'   otherwise); the host raises ProtectedViewWindowOpen/Activate/BeforeClose (without argument: that window).
' - CommandBars.ExecuteMso(id) does nothing visible; DirectCast(app.CommandBars, PptCommandBars).LetzterBefehl holds the id.
'
' File format (plain XML, UTF-8, any extension; a PDF type writes the same content):
'   <Presentation slideWidth="720" slideHeight="540"> <Tags><Tag name value/></Tags>
'     <Theme name><Color index="1..12" rgb="R + G*256 + B*65536"/></Theme> <Fonts major minor/> <ExtraColors/> <Sections/>
'     <Master name> <Theme/>? <HeadersFooters/> <Shape/>* <Layout name index type><Shape/>*</Layout>* </Master>*
'     <Slide id name layout layoutName design hidden section> <Tags/> <HeadersFooters/> <Shape/>* </Slide>*
'   <Shape id name type autoShapeType left top width height rotation visible fill fillTheme fillVisible line lineTheme
'          lineVisible lineWeight lineDash hasText placeholderType zorder ...> <Text fontName fontSize bold italic
'          underline color ...>Absatz 1&#13;Absatz 2</Text> <Runs/> <Pars/> <Table/> <Chart/> <Tags/> <Shape/>* </Shape>
'   Missing attributes take PowerPoint's defaults for the shape type.
Imports Microsoft.Office.Core

Namespace Microsoft.Office.Interop.PowerPoint

    Public Delegate Sub EApplication_WindowActivateEventHandler(Pres As Presentation, Wn As DocumentWindow)
    Public Delegate Sub EApplication_WindowSelectionChangeEventHandler(Sel As Selection)
    Public Delegate Sub EApplication_PresentationCloseEventHandler(Pres As Presentation)
    Public Delegate Sub EApplication_PresentationBeforeCloseEventHandler(Pres As Presentation, ByRef Cancel As Boolean)
    Public Delegate Sub EApplication_PresentationCloseFinalEventHandler(Pres As Presentation)
    Public Delegate Sub EApplication_PresentationBeforeSaveEventHandler(Pres As Presentation, ByRef Cancel As Boolean)
    Public Delegate Sub EApplication_PresentationNewSlideEventHandler(Sld As Slide)
    Public Delegate Sub EApplication_SlideSelectionChangedEventHandler(SldRange As SlideRange)
    Public Delegate Sub EApplication_ColorSchemeChangedEventHandler(SldRange As SlideRange)
    Public Delegate Sub EApplication_SlideShowBeginEventHandler(Wn As SlideShowWindow)
    Public Delegate Sub EApplication_ProtectedViewWindowOpenEventHandler(PvWindow As ProtectedViewWindow)
    Public Delegate Sub EApplication_ProtectedViewWindowActivateEventHandler(PvWindow As ProtectedViewWindow)
    Public Delegate Sub EApplication_ProtectedViewWindowDeactivateEventHandler(PvWindow As ProtectedViewWindow)
    Public Delegate Sub EApplication_ProtectedViewWindowBeforeCloseEventHandler(PvWindow As ProtectedViewWindow, ByRef Cancel As Boolean)

    ''' <summary>Zustand der laufenden Anwendung: Präsentationen, aktives Fenster, Zwischenablage.</summary>
    Friend Module Sitzung
        Friend ReadOnly Praesentationen As New List(Of PptPresentation)
        Friend Aktiv As PptWindow
        ''' <summary>
        ''' Copied shapes, slides and text stay only in these lists inside the process. PowerPoint
        ''' puts copies on the Windows clipboard, but here nothing reaches it, so
        ''' System.Windows.Forms.Clipboard and other programs see none of it.
        ''' </summary>
        Friend AblageFormen As New List(Of PptShape)
        Friend AblageFolien As New List(Of PptSlide)
        Friend AblageText As String = ""
        Friend Schutz As PptProtectedViewWindow
        Friend ReadOnly Befehle As New PptCommandBars
        Friend Warnungen As PpAlertLevel = PpAlertLevel.ppAlertsAll
        Friend ReadOnly Empfaenger As New Dictionary(Of Type, List(Of [Delegate]))

        Friend Sub Aufnehmen(p As PptPresentation, mitFenster As Boolean)
            Praesentationen.Add(p)
            If Not mitFenster Then Exit Sub
            p.Fenster = New PptWindow(p)
            p.Fenster.Activate()
        End Sub

        Friend Sub Schliessen(p As PptPresentation)
            Praesentationen.Remove(p)
            If Aktiv IsNot p.Fenster Then Exit Sub
            Aktiv = Nothing
            Dim naechste = Praesentationen.LastOrDefault(Function(x) x.Fenster IsNot Nothing)
            If naechste IsNot Nothing Then naechste.Fenster.Activate()
        End Sub

        Friend Sub Kopieren(formen As IEnumerable(Of PptShape))
            AblageFormen = formen.Select(Function(f) f.Kopie()).ToList()
            AblageFolien.Clear()
            AblageText = String.Join(vbCr, formen.Where(Function(f) f.Rahmen IsNot Nothing).Select(Function(f) f.Rahmen.K.Text))
        End Sub

        Friend Sub FolienKopieren(folien As IEnumerable(Of PptSlide))
            AblageFolien = folien.Select(Function(f)
                                             Dim id = f.Praes.NaechsteFolienId
                                             Dim k = f.Kopie(f.Praes)
                                             f.Praes.NaechsteFolienId = id
                                             Return k
                                         End Function).ToList()
            AblageFormen.Clear()
            AblageText = ""
        End Sub

        ''' <summary>Gelöschte Formen und Folien verlassen die Auswahl.</summary>
        Friend Sub Entfernt(o As Object)
            For Each p In Praesentationen.Where(Function(x) x.Fenster IsNot Nothing)
                Dim a = p.Fenster.Auswahl
                a.Formen.Remove(TryCast(o, PptShape)) : a.Folien.Remove(TryCast(o, PptSlide))
                If a.Text IsNot Nothing AndAlso a.Text.R.Form Is o Then a.Text = Nothing
                If (a.Typ = PpSelectionType.ppSelectionShapes AndAlso a.Formen.Count = 0) OrElse (a.Typ = PpSelectionType.ppSelectionSlides AndAlso a.Folien.Count = 0) OrElse (a.Typ = PpSelectionType.ppSelectionText AndAlso a.Text Is Nothing) Then a.Typ = PpSelectionType.ppSelectionNone
            Next
        End Sub

        Private Function FensterVon(p As PptPresentation) As PptWindow
            If p Is Nothing OrElse p.Fenster Is Nothing Then Throw Fehler("Invalid request. To select a shape, its view must be active.")
            Return p.Fenster
        End Function

        Private Function Oberste(f As PptShape) As PptShape
            Return If(f.Gruppe Is Nothing, f, Oberste(f.Gruppe))
        End Function

        ''' <summary>Wählt Formen (ersetzen oder hinzufügen); die Ansicht wechselt zu ihrer Folie.</summary>
        Friend Sub FormenWaehlen(formen As IEnumerable(Of PptShape), ersetzen As Boolean)
            Dim liste = formen.ToList()
            Dim w = FensterVon(liste(0).Praes)
            Dim folie = TryCast(Oberste(liste(0)).Traeger, PptSlide)
            If folie IsNot Nothing Then w.Folie = folie
            If Not ersetzen AndAlso w.Auswahl.Typ = PpSelectionType.ppSelectionShapes Then liste = w.Auswahl.Formen.Union(liste).ToList()
            w.Auswahl.Setzen(PpSelectionType.ppSelectionShapes, liste, {}, Nothing)
        End Sub

        Friend Sub FolienWaehlen(folien As IEnumerable(Of PptSlide))
            Dim liste = folien.ToList()
            Dim w = FensterVon(liste(0).Praes)
            w.Folie = liste(0)
            w.Auswahl.Setzen(PpSelectionType.ppSelectionSlides, {}, liste, Nothing)
            Application.RaiseSlideSelectionChanged(New PptSlideRange(liste))
        End Sub

        Friend Sub TextWaehlen(bereich As PptTextRange)
            Dim form = bereich.R.Form
            Dim w = FensterVon(form.Praes)
            Dim folie = TryCast(Oberste(form).Traeger, PptSlide)
            If folie IsNot Nothing Then w.Folie = folie
            w.Auswahl.Setzen(PpSelectionType.ppSelectionText, {form}, {}, bereich)
        End Sub

        Friend Function Oberste(formen As IEnumerable(Of PptShape)) As List(Of PptShape)
            Return formen.Select(Function(f) Oberste(f)).Distinct().ToList()
        End Function
    End Module

    ''' <summary>PowerPoint: jede Instanz hängt an derselben laufenden Anwendung.</summary>
    Public Class Application

        Public ReadOnly Property Version As String
            Get
                ' This is a fixed string, whereas PowerPoint reports the version of the
                ' installation that is running.
                Return "16.0"
            End Get
        End Property

        Public ReadOnly Property Presentations As Presentations
            Get
                Return New PptPresentations
            End Get
        End Property

        Public ReadOnly Property ActivePresentation As Presentation
            Get
                If Sitzung.Aktiv Is Nothing Then Throw Fehler("Application.ActivePresentation : Invalid request. There is no active presentation.")
                Return Sitzung.Aktiv.Praes
            End Get
        End Property

        Public ReadOnly Property ActiveWindow As DocumentWindow
            Get
                If Sitzung.Aktiv Is Nothing Then Throw Fehler("Application.ActiveWindow : Invalid request. There is no currently active document window.")
                Return Sitzung.Aktiv
            End Get
        End Property

        Public ReadOnly Property ActiveProtectedViewWindow As ProtectedViewWindow
            Get
                Return Sitzung.Schutz
            End Get
        End Property

        Public ReadOnly Property CommandBars As CommandBars
            Get
                Return Sitzung.Befehle
            End Get
        End Property

        Public Property DisplayAlerts As PpAlertLevel
            Get
                Return Sitzung.Warnungen
            End Get
            Set(value As PpAlertLevel)
                Sitzung.Warnungen = value
            End Set
        End Property

        ''' <summary>Für den Host: neue Präsentation mit Fenster und einer leeren Folie, die in der Ansicht steht.</summary>
        Public Function NewPresentation() As Presentation
            Dim p = DirectCast(Presentations.Add(), PptPresentation)
            Dim folie As New PptSlide(p, p.Designs1(0), p.NaechsteFolienId)
            p.Folien.Add(folie)
            p.Fenster.Folie = folie
            p.Saved = MsoTriState.msoTrue
            Return p
        End Function

        ''' <summary>Für den Host: wählt Folien der aktiven Präsentation (1-basiert); die Ansicht geht zur ersten.</summary>
        Public Sub SelectSlides(indices As Integer())
            Sitzung.FolienWaehlen(indices.Select(Function(i) Sitzung.Aktiv.Praes.Folien(i - 1)))
        End Sub

        ''' <summary>Für Host und Tests: schließt alles ohne Ereignisse und vergisst alle Ereignisempfänger.</summary>
        Public Shared Sub Reset()
            Sitzung.Praesentationen.Clear()
            Sitzung.Aktiv = Nothing : Sitzung.Schutz = Nothing
            Sitzung.AblageFormen.Clear() : Sitzung.AblageFolien.Clear() : Sitzung.AblageText = ""
            Sitzung.Befehle.LetzterBefehl = "" : Sitzung.Warnungen = PpAlertLevel.ppAlertsAll
            Sitzung.Empfaenger.Clear()
        End Sub

        ''' <summary>Für den Host: eine Datei ist in der geschützten Ansicht offen (ActiveProtectedViewWindow); die Ereignisse löst der Host aus.</summary>
        Public Sub OpenProtectedView(Optional fileName As String = "")
            Sitzung.Schutz = New PptProtectedViewWindow With {.FullName = fileName}
        End Sub

        Public Sub CloseProtectedView()
            Sitzung.Schutz = Nothing
        End Sub

        Private Shared Sub Anmelden(d As [Delegate])
            If d Is Nothing Then Exit Sub
            If Not Sitzung.Empfaenger.ContainsKey(d.GetType()) Then Sitzung.Empfaenger(d.GetType()) = New List(Of [Delegate])
            Sitzung.Empfaenger(d.GetType()).Add(d)
        End Sub

        Private Shared Sub Abmelden(d As [Delegate])
            If d IsNot Nothing AndAlso Sitzung.Empfaenger.ContainsKey(d.GetType()) Then Sitzung.Empfaenger(d.GetType()).Remove(d)
        End Sub

        Private Shared Function Liste(Of T As Class)() As T()
            If Not Sitzung.Empfaenger.ContainsKey(GetType(T)) Then Return {}
            Return Sitzung.Empfaenger(GetType(T)).Cast(Of T)().ToArray()
        End Function

        Public Custom Event WindowActivate As EApplication_WindowActivateEventHandler
            AddHandler(value As EApplication_WindowActivateEventHandler)
                Anmelden(value)
            End AddHandler
            RemoveHandler(value As EApplication_WindowActivateEventHandler)
                Abmelden(value)
            End RemoveHandler
            RaiseEvent(Pres As Presentation, Wn As DocumentWindow)
                RaiseWindowActivate(Pres, Wn)
            End RaiseEvent
        End Event

        Public Custom Event WindowSelectionChange As EApplication_WindowSelectionChangeEventHandler
            AddHandler(value As EApplication_WindowSelectionChangeEventHandler)
                Anmelden(value)
            End AddHandler
            RemoveHandler(value As EApplication_WindowSelectionChangeEventHandler)
                Abmelden(value)
            End RemoveHandler
            RaiseEvent(Sel As Selection)
                RaiseWindowSelectionChange(Sel)
            End RaiseEvent
        End Event

        Public Custom Event PresentationClose As EApplication_PresentationCloseEventHandler
            AddHandler(value As EApplication_PresentationCloseEventHandler)
                Anmelden(value)
            End AddHandler
            RemoveHandler(value As EApplication_PresentationCloseEventHandler)
                Abmelden(value)
            End RemoveHandler
            RaiseEvent(Pres As Presentation)
                RaisePresentationClose(Pres)
            End RaiseEvent
        End Event

        Public Custom Event PresentationBeforeClose As EApplication_PresentationBeforeCloseEventHandler
            AddHandler(value As EApplication_PresentationBeforeCloseEventHandler)
                Anmelden(value)
            End AddHandler
            RemoveHandler(value As EApplication_PresentationBeforeCloseEventHandler)
                Abmelden(value)
            End RemoveHandler
            RaiseEvent(Pres As Presentation, ByRef Cancel As Boolean)
                Cancel = RaisePresentationBeforeClose(Pres)
            End RaiseEvent
        End Event

        Public Custom Event PresentationCloseFinal As EApplication_PresentationCloseFinalEventHandler
            AddHandler(value As EApplication_PresentationCloseFinalEventHandler)
                Anmelden(value)
            End AddHandler
            RemoveHandler(value As EApplication_PresentationCloseFinalEventHandler)
                Abmelden(value)
            End RemoveHandler
            RaiseEvent(Pres As Presentation)
                RaisePresentationCloseFinal(Pres)
            End RaiseEvent
        End Event

        Public Custom Event PresentationBeforeSave As EApplication_PresentationBeforeSaveEventHandler
            AddHandler(value As EApplication_PresentationBeforeSaveEventHandler)
                Anmelden(value)
            End AddHandler
            RemoveHandler(value As EApplication_PresentationBeforeSaveEventHandler)
                Abmelden(value)
            End RemoveHandler
            RaiseEvent(Pres As Presentation, ByRef Cancel As Boolean)
                Cancel = RaisePresentationBeforeSave(Pres)
            End RaiseEvent
        End Event

        Public Custom Event PresentationNewSlide As EApplication_PresentationNewSlideEventHandler
            AddHandler(value As EApplication_PresentationNewSlideEventHandler)
                Anmelden(value)
            End AddHandler
            RemoveHandler(value As EApplication_PresentationNewSlideEventHandler)
                Abmelden(value)
            End RemoveHandler
            RaiseEvent(Sld As Slide)
                RaisePresentationNewSlide(Sld)
            End RaiseEvent
        End Event

        Public Custom Event SlideSelectionChanged As EApplication_SlideSelectionChangedEventHandler
            AddHandler(value As EApplication_SlideSelectionChangedEventHandler)
                Anmelden(value)
            End AddHandler
            RemoveHandler(value As EApplication_SlideSelectionChangedEventHandler)
                Abmelden(value)
            End RemoveHandler
            RaiseEvent(SldRange As SlideRange)
                RaiseSlideSelectionChanged(SldRange)
            End RaiseEvent
        End Event

        Public Custom Event ColorSchemeChanged As EApplication_ColorSchemeChangedEventHandler
            AddHandler(value As EApplication_ColorSchemeChangedEventHandler)
                Anmelden(value)
            End AddHandler
            RemoveHandler(value As EApplication_ColorSchemeChangedEventHandler)
                Abmelden(value)
            End RemoveHandler
            RaiseEvent(SldRange As SlideRange)
                RaiseColorSchemeChanged(SldRange)
            End RaiseEvent
        End Event

        Public Custom Event SlideShowBegin As EApplication_SlideShowBeginEventHandler
            AddHandler(value As EApplication_SlideShowBeginEventHandler)
                Anmelden(value)
            End AddHandler
            RemoveHandler(value As EApplication_SlideShowBeginEventHandler)
                Abmelden(value)
            End RemoveHandler
            RaiseEvent(Wn As SlideShowWindow)
                RaiseSlideShowBegin(Wn)
            End RaiseEvent
        End Event

        Public Custom Event ProtectedViewWindowOpen As EApplication_ProtectedViewWindowOpenEventHandler
            AddHandler(value As EApplication_ProtectedViewWindowOpenEventHandler)
                Anmelden(value)
            End AddHandler
            RemoveHandler(value As EApplication_ProtectedViewWindowOpenEventHandler)
                Abmelden(value)
            End RemoveHandler
            RaiseEvent(PvWindow As ProtectedViewWindow)
                RaiseProtectedViewWindowOpen(PvWindow)
            End RaiseEvent
        End Event

        Public Custom Event ProtectedViewWindowActivate As EApplication_ProtectedViewWindowActivateEventHandler
            AddHandler(value As EApplication_ProtectedViewWindowActivateEventHandler)
                Anmelden(value)
            End AddHandler
            RemoveHandler(value As EApplication_ProtectedViewWindowActivateEventHandler)
                Abmelden(value)
            End RemoveHandler
            RaiseEvent(PvWindow As ProtectedViewWindow)
                RaiseProtectedViewWindowActivate(PvWindow)
            End RaiseEvent
        End Event

        Public Custom Event ProtectedViewWindowDeactivate As EApplication_ProtectedViewWindowDeactivateEventHandler
            AddHandler(value As EApplication_ProtectedViewWindowDeactivateEventHandler)
                Anmelden(value)
            End AddHandler
            RemoveHandler(value As EApplication_ProtectedViewWindowDeactivateEventHandler)
                Abmelden(value)
            End RemoveHandler
            RaiseEvent(PvWindow As ProtectedViewWindow)
                RaiseProtectedViewWindowDeactivate(PvWindow)
            End RaiseEvent
        End Event

        Public Custom Event ProtectedViewWindowBeforeClose As EApplication_ProtectedViewWindowBeforeCloseEventHandler
            AddHandler(value As EApplication_ProtectedViewWindowBeforeCloseEventHandler)
                Anmelden(value)
            End AddHandler
            RemoveHandler(value As EApplication_ProtectedViewWindowBeforeCloseEventHandler)
                Abmelden(value)
            End RemoveHandler
            RaiseEvent(PvWindow As ProtectedViewWindow, ByRef Cancel As Boolean)
                Cancel = RaiseProtectedViewWindowBeforeClose(PvWindow)
            End RaiseEvent
        End Event

        Public Shared Sub RaiseWindowActivate(Pres As Presentation, Wn As DocumentWindow)
            For Each h In Liste(Of EApplication_WindowActivateEventHandler)() : h(Pres, Wn) : Next
        End Sub

        Public Shared Sub RaiseWindowSelectionChange(Sel As Selection)
            For Each h In Liste(Of EApplication_WindowSelectionChangeEventHandler)() : h(Sel) : Next
        End Sub

        Public Shared Sub RaisePresentationClose(Pres As Presentation)
            For Each h In Liste(Of EApplication_PresentationCloseEventHandler)() : h(Pres) : Next
        End Sub

        ''' <summary>Liefert True, wenn ein Empfänger das Schließen abbricht.</summary>
        Public Shared Function RaisePresentationBeforeClose(Pres As Presentation) As Boolean
            Dim Cancel As Boolean
            For Each h In Liste(Of EApplication_PresentationBeforeCloseEventHandler)() : h(Pres, Cancel) : Next
            Return Cancel
        End Function

        Public Shared Sub RaisePresentationCloseFinal(Pres As Presentation)
            For Each h In Liste(Of EApplication_PresentationCloseFinalEventHandler)() : h(Pres) : Next
        End Sub

        ''' <summary>Liefert True, wenn ein Empfänger das Speichern abbricht.</summary>
        Public Shared Function RaisePresentationBeforeSave(Pres As Presentation) As Boolean
            Dim Cancel As Boolean
            For Each h In Liste(Of EApplication_PresentationBeforeSaveEventHandler)() : h(Pres, Cancel) : Next
            Return Cancel
        End Function

        Public Shared Sub RaisePresentationNewSlide(Sld As Slide)
            For Each h In Liste(Of EApplication_PresentationNewSlideEventHandler)() : h(Sld) : Next
        End Sub

        Public Shared Sub RaiseSlideSelectionChanged(SldRange As SlideRange)
            For Each h In Liste(Of EApplication_SlideSelectionChangedEventHandler)() : h(SldRange) : Next
        End Sub

        Public Shared Sub RaiseColorSchemeChanged(SldRange As SlideRange)
            For Each h In Liste(Of EApplication_ColorSchemeChangedEventHandler)() : h(SldRange) : Next
        End Sub

        Public Shared Sub RaiseSlideShowBegin(Wn As SlideShowWindow)
            For Each h In Liste(Of EApplication_SlideShowBeginEventHandler)() : h(Wn) : Next
        End Sub

        ''' <summary>Ohne Fenster: das geöffnete der geschützten Ansicht.</summary>
        Public Shared Sub RaiseProtectedViewWindowOpen(Optional PvWindow As ProtectedViewWindow = Nothing)
            For Each h In Liste(Of EApplication_ProtectedViewWindowOpenEventHandler)() : h(If(PvWindow, Sitzung.Schutz)) : Next
        End Sub

        ''' <summary>Ohne Fenster: das geöffnete der geschützten Ansicht.</summary>
        Public Shared Sub RaiseProtectedViewWindowActivate(Optional PvWindow As ProtectedViewWindow = Nothing)
            For Each h In Liste(Of EApplication_ProtectedViewWindowActivateEventHandler)() : h(If(PvWindow, Sitzung.Schutz)) : Next
        End Sub

        ''' <summary>Ohne Fenster: das geöffnete der geschützten Ansicht.</summary>
        Public Shared Sub RaiseProtectedViewWindowDeactivate(Optional PvWindow As ProtectedViewWindow = Nothing)
            For Each h In Liste(Of EApplication_ProtectedViewWindowDeactivateEventHandler)() : h(If(PvWindow, Sitzung.Schutz)) : Next
        End Sub

        Public Shared Function RaiseProtectedViewWindowBeforeClose(Optional PvWindow As ProtectedViewWindow = Nothing) As Boolean
            Dim Cancel As Boolean
            For Each h In Liste(Of EApplication_ProtectedViewWindowBeforeCloseEventHandler)() : h(If(PvWindow, Sitzung.Schutz), Cancel) : Next
            Return Cancel
        End Function
    End Class

    ''' <summary>Dokumentfenster mit seiner Ansicht (View) und Auswahl; Folie ist die Folie in der Ansicht.</summary>
    Public Class PptWindow
        Implements DocumentWindow, View
        Friend Praes As PptPresentation
        Friend Auswahl As PptSelection
        Friend Folie As PptSlide
        Friend Ansicht As PpViewType = PpViewType.ppViewNormal
        Friend Zustand As PpWindowState = PpWindowState.ppWindowMaximized

        Friend Sub New(praes As PptPresentation)
            Me.Praes = praes
            Auswahl = New PptSelection(Me)
        End Sub

        ''' <summary>Die Folie in der Ansicht; ist sie weg, die erste.</summary>
        Friend Function AktuelleFolie() As PptSlide
            If Folie Is Nothing OrElse Not Praes.Folien.Contains(Folie) Then Folie = Praes.Folien.FirstOrDefault()
            Return Folie
        End Function

        Public ReadOnly Property Presentation As Presentation Implements DocumentWindow.Presentation
            Get
                Return Praes
            End Get
        End Property

        Public ReadOnly Property Selection As Selection Implements DocumentWindow.Selection
            Get
                Return Auswahl
            End Get
        End Property

        Public ReadOnly Property View As View Implements DocumentWindow.View
            Get
                Return Me
            End Get
        End Property

        Public Property ViewType As PpViewType Implements DocumentWindow.ViewType
            Get
                Return Ansicht
            End Get
            Set(value As PpViewType)
                ' The value is only stored and nothing else changes, whereas PowerPoint switches
                ' the window to the requested view.
                Ansicht = value
            End Set
        End Property

        Public Property WindowState As PpWindowState Implements DocumentWindow.WindowState
            Get
                Return Zustand
            End Get
            Set(value As PpWindowState)
                ' The value is only stored because this stub has no real window, whereas
                ' PowerPoint minimizes, maximizes or restores its window.
                Zustand = value
            End Set
        End Property

        Public Sub Activate() Implements DocumentWindow.Activate
            Sitzung.Aktiv = Me
            Application.RaiseWindowActivate(Praes, Me)
        End Sub

        Public ReadOnly Property Slide As Slide Implements View.Slide
            Get
                If AktuelleFolie() Is Nothing Then Throw Fehler("View.Slide : Invalid request. No slide is currently in view.")
                Return Folie
            End Get
        End Property

        Public Sub GotoSlide(Index As Integer) Implements View.GotoSlide
            ' An index outside 1 to the slide count fails here with the list's
            ' ArgumentOutOfRangeException. In PowerPoint the caller gets a COMException through
            ' interop instead.
            Folie = Praes.Folien(Index - 1)
            Auswahl.Setzen(PpSelectionType.ppSelectionNone, {}, {}, Nothing)
            Application.RaiseSlideSelectionChanged(New PptSlideRange({Folie}))
        End Sub

        ''' <summary>Formen aus der Zwischenablage auf die Folie der Ansicht, Folien dahinter; das Eingefügte wird gewählt.</summary>
        Public Sub Paste() Implements View.Paste
            If Sitzung.AblageFolien.Count > 0 Then
                Dim neu = DirectCast(Praes.Slides.Paste(If(AktuelleFolie() Is Nothing, -1, Folie.SlideIndex + 1)), PptSlideRange)
                Sitzung.FolienWaehlen(neu.Folien)
            Else
                Dim neu = DirectCast(Slide.Shapes.Paste(), PptShapeRange)
                Sitzung.FormenWaehlen(neu.Formen, True)
            End If
        End Sub
    End Class

    Public Class PptSelection
        Implements Selection
        Friend ReadOnly W As PptWindow
        Friend Typ As PpSelectionType = PpSelectionType.ppSelectionNone
        Friend Formen As New List(Of PptShape)
        Friend Folien As New List(Of PptSlide)
        Friend Text As PptTextRange

        Friend Sub New(fenster As PptWindow)
            W = fenster
        End Sub

        Friend Sub Setzen(typ As PpSelectionType, formen As IEnumerable(Of PptShape), folien As IEnumerable(Of PptSlide), text As PptTextRange)
            Me.Typ = typ : Me.Formen = formen.ToList() : Me.Folien = folien.ToList() : Me.Text = text
            Application.RaiseWindowSelectionChange(Me)
        End Sub

        Private Function Nichts() As Exception
            Return Fehler("Selection (unknown member) : Invalid request. Nothing appropriate is currently selected.")
        End Function

        Public ReadOnly Property Type As PpSelectionType Implements Selection.Type
            Get
                Return Typ
            End Get
        End Property

        ''' <summary>Die gewählten Formen; bei Kindern einer Gruppe die Gruppe.</summary>
        Public ReadOnly Property ShapeRange As ShapeRange Implements Selection.ShapeRange
            Get
                If Typ <> PpSelectionType.ppSelectionShapes AndAlso Typ <> PpSelectionType.ppSelectionText Then Throw Nichts()
                Return New PptShapeRange(Sitzung.Oberste(Formen))
            End Get
        End Property

        Public ReadOnly Property HasChildShapeRange As Boolean Implements Selection.HasChildShapeRange
            Get
                Return Typ = PpSelectionType.ppSelectionShapes AndAlso Formen.Any(Function(f) f.Gruppe IsNot Nothing)
            End Get
        End Property

        Public ReadOnly Property ChildShapeRange As ShapeRange Implements Selection.ChildShapeRange
            Get
                If Not HasChildShapeRange Then Throw Nichts()
                Return New PptShapeRange(Formen.Where(Function(f) f.Gruppe IsNot Nothing))
            End Get
        End Property

        ''' <summary>Gewählte Folien, sonst die Folie der Ansicht.</summary>
        Public ReadOnly Property SlideRange As SlideRange Implements Selection.SlideRange
            Get
                If Typ = PpSelectionType.ppSelectionSlides Then Return New PptSlideRange(Folien)
                If W.AktuelleFolie() Is Nothing Then Throw Nichts()
                Return New PptSlideRange({W.Folie})
            End Get
        End Property

        ''' <summary>Markierter Text oder der ganze Text der gewählten Formen.</summary>
        Public ReadOnly Property TextRange As TextRange Implements Selection.TextRange
            Get
                If Typ = PpSelectionType.ppSelectionText Then Return Text
                Dim mitText = If(Typ = PpSelectionType.ppSelectionShapes, Formen.SelectMany(Function(f) f.Blaetter()).Where(Function(f) f.Rahmen IsNot Nothing).ToList(), New List(Of PptShape))
                If mitText.Count = 0 Then Throw Nichts()
                Dim bereich = DirectCast(mitText(0).Rahmen.TextRange, PptTextRange)
                bereich.Weitere = mitText.Skip(1).Select(Function(f) DirectCast(f.Rahmen.TextRange, PptTextRange)).ToList()
                Return bereich
            End Get
        End Property

        Public ReadOnly Property TextRange2 As TextRange2 Implements Selection.TextRange2
            Get
                Return New PptTextRange2(DirectCast(TextRange, PptTextRange))
            End Get
        End Property

        Public Sub Unselect() Implements Selection.Unselect
            Setzen(PpSelectionType.ppSelectionNone, {}, {}, Nothing)
        End Sub
    End Class

    ''' <summary>ExecuteMso führt nichts aus (PowerPoints eigene Befehle); LetzterBefehl hält die Id fest.</summary>
    Public Class PptCommandBars
        Implements CommandBars
        Public Property LetzterBefehl As String = ""

        Public Sub ExecuteMso(idMso As String) Implements CommandBars.ExecuteMso
            LetzterBefehl = idMso
        End Sub
    End Class

    Public Class PptProtectedViewWindow
        Implements ProtectedViewWindow
        ''' <summary>Die Datei in der geschützten Ansicht.</summary>
        Public Property FullName As String = ""

        Public ReadOnly Property Active As MsoTriState Implements ProtectedViewWindow.Active
            Get
                Return Tri(Sitzung.Schutz Is Me)
            End Get
        End Property
    End Class

End Namespace
