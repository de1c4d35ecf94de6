' Stand-in for PowerPoint's shapes (Shape, ShapeRange, Shapes, GroupShapes, Placeholders) with their formats
' (Fill, Line, Color, Shadow, Glow, Reflection, ThreeD), Tags, Adjustments, connectors, links, tables and charts.
' Format objects are views: they read the first target and write all (a ShapeRange acts on every shape).
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Core

Namespace Microsoft.Office.Interop.PowerPoint

    Friend Module Hilfen
        Friend Function Fehler(text As String) As COMException
            Return New COMException(text, &H80048240)
        End Function

        Friend Function Tri(wert As Boolean) As MsoTriState
            Return If(wert, MsoTriState.msoTrue, MsoTriState.msoFalse)
        End Function

        Friend Function Alle(Of T, U)(liste As IEnumerable(Of T), teil As Func(Of T, U)) As Func(Of List(Of U))
            Return Function() liste.Select(teil).ToList()
        End Function
    End Module

    ''' <summary>Eine Farbe: RGB-Wert, Designfarbe (MsoThemeColorIndex) oder Schemafarbe.</summary>
    Friend Class Farbe
        Public Wert, Thema, Schema As Integer

        Public Function Kopie() As Farbe
            Return DirectCast(MemberwiseClone(), Farbe)
        End Function
    End Class

    ''' <summary>Füllung; Linie und Schatten bauen darauf auf.</summary>
    Friend Class Fuellung
        Public Vorder As New Farbe, Hinter As New Farbe
        Public Sichtbar As MsoTriState = MsoTriState.msoTrue
        Public Transparenz As Single

        Public Function Kopie() As Fuellung
            Dim k = DirectCast(MemberwiseClone(), Fuellung)
            k.Vorder = Vorder.Kopie()
            k.Hinter = Hinter.Kopie()
            Return k
        End Function
    End Class

    Friend Class Linie
        Inherits Fuellung
        Public Staerke As Single = 0.75
        Public Strich As MsoLineDashStyle = MsoLineDashStyle.msoLineSolid
    End Class

    Friend Class Schatten
        Inherits Fuellung
        Public Groesse As Single

        Public Sub New()
            Sichtbar = MsoTriState.msoFalse
        End Sub
    End Class

    Friend Class Effekte
        Public Leuchten As Single
        Public Spiegelung As MsoReflectionType
        Public DreiD As MsoTriState

        Public Function Kopie() As Effekte
            Return DirectCast(MemberwiseClone(), Effekte)
        End Function
    End Class

    Public Class PptColor
        Implements ColorFormat
        Private ReadOnly Ziele As Func(Of List(Of Farbe)), Thema As Func(Of PptTheme)

        Friend Sub New(ziele As Func(Of List(Of Farbe)), thema As Func(Of PptTheme))
            Me.Ziele = ziele
            Me.Thema = thema
        End Sub

        Public Property RGB As Integer Implements ColorFormat.RGB
            Get
                Dim f = Ziele()(0)
                Return If(f.Thema <> 0, Thema().Rgb(f.Thema), f.Wert)
            End Get
            Set(value As Integer)
                For Each f In Ziele()
                    f.Wert = value : f.Thema = 0 : f.Schema = 0
                Next
            End Set
        End Property

        Public Property ObjectThemeColor As MsoThemeColorIndex Implements ColorFormat.ObjectThemeColor
            Get
                Return CType(Ziele()(0).Thema, MsoThemeColorIndex)
            End Get
            Set(value As MsoThemeColorIndex)
                For Each f In Ziele()
                    f.Thema = value : f.Schema = 0 : f.Wert = Thema().Rgb(value)
                Next
            End Set
        End Property

        ''' <summary>Schemafarben alter Art: Hintergrund = Hintergrund 1, Vordergrund = Text 1, Rest Akzente.</summary>
        Public Property SchemeColor As PpColorSchemeIndex Implements ColorFormat.SchemeColor
            Get
                Return CType(Ziele()(0).Schema, PpColorSchemeIndex)
            End Get
            Set(value As PpColorSchemeIndex)
                Dim index = {0, 14, 13, 15, 15, 5, 6, 7, 8}(value)
                For Each f In Ziele()
                    f.Thema = index : f.Schema = value : f.Wert = Thema().Rgb(index)
                Next
            End Set
        End Property
    End Class

    ''' <summary>Füllung von Formen (PowerPoint) und von Text (Office, Font2.Fill).</summary>
    Public Class PptFill
        Implements FillFormat, Core.FillFormat
        Private ReadOnly Ziele As Func(Of List(Of Fuellung)), Thema As Func(Of PptTheme)

        Friend Sub New(ziele As Func(Of List(Of Fuellung)), thema As Func(Of PptTheme))
            Me.Ziele = ziele
            Me.Thema = thema
        End Sub

        Public ReadOnly Property ForeColor As ColorFormat Implements FillFormat.ForeColor
            Get
                Return New PptColor(Alle(Ziele(), Function(z) z.Vorder), Thema)
            End Get
        End Property

        Public ReadOnly Property BackColor As ColorFormat Implements FillFormat.BackColor
            Get
                Return New PptColor(Alle(Ziele(), Function(z) z.Hinter), Thema)
            End Get
        End Property

        Public Property Visible As MsoTriState Implements FillFormat.Visible
            Get
                Return Ziele()(0).Sichtbar
            End Get
            Set(value As MsoTriState)
                For Each z In Ziele() : z.Sichtbar = value : Next
            End Set
        End Property

        Public Property Transparency As Single Implements FillFormat.Transparency
            Get
                Return Ziele()(0).Transparenz
            End Get
            Set(value As Single)
                For Each z In Ziele() : z.Transparenz = value : Next
            End Set
        End Property

        ''' <summary>
        ''' Only makes the fill visible. This stub has no fill type, so nothing switches a gradient,
        ''' pattern or picture fill to solid the way PowerPoint's Solid does.
        ''' </summary>
        Public Sub Solid() Implements FillFormat.Solid, Core.FillFormat.Solid
            Visible = MsoTriState.msoTrue
        End Sub
    End Class

    Public Class PptLine
        Implements LineFormat
        Private ReadOnly Ziele As Func(Of List(Of Linie)), Thema As Func(Of PptTheme)

        Friend Sub New(ziele As Func(Of List(Of Linie)), thema As Func(Of PptTheme))
            Me.Ziele = ziele
            Me.Thema = thema
        End Sub

        Public ReadOnly Property ForeColor As ColorFormat Implements LineFormat.ForeColor
            Get
                Return New PptColor(Alle(Ziele(), Function(z) z.Vorder), Thema)
            End Get
        End Property

        Public ReadOnly Property BackColor As ColorFormat Implements LineFormat.BackColor
            Get
                Return New PptColor(Alle(Ziele(), Function(z) z.Hinter), Thema)
            End Get
        End Property

        Public Property Visible As MsoTriState Implements LineFormat.Visible
            Get
                Return Ziele()(0).Sichtbar
            End Get
            Set(value As MsoTriState)
                For Each z In Ziele() : z.Sichtbar = value : Next
            End Set
        End Property

        Public Property Weight As Single Implements LineFormat.Weight
            Get
                Return Ziele()(0).Staerke
            End Get
            Set(value As Single)
                For Each z In Ziele() : z.Staerke = value : Next
            End Set
        End Property

        Public Property DashStyle As MsoLineDashStyle Implements LineFormat.DashStyle
            Get
                Return Ziele()(0).Strich
            End Get
            Set(value As MsoLineDashStyle)
                For Each z In Ziele() : z.Strich = value : Next
            End Set
        End Property
    End Class

    ''' <summary>Schatten von Formen (PowerPoint) und von Text (Office).</summary>
    Public Class PptShadow
        Implements ShadowFormat, Core.ShadowFormat
        Private ReadOnly Ziele As Func(Of List(Of Schatten)), Thema As Func(Of PptTheme)

        Friend Sub New(ziele As Func(Of List(Of Schatten)), thema As Func(Of PptTheme))
            Me.Ziele = ziele
            Me.Thema = thema
        End Sub

        Public ReadOnly Property ForeColor As ColorFormat Implements ShadowFormat.ForeColor
            Get
                Return New PptColor(Alle(Ziele(), Function(z) z.Vorder), Thema)
            End Get
        End Property

        Public Property Visible As MsoTriState Implements ShadowFormat.Visible, Core.ShadowFormat.Visible
            Get
                Return Ziele()(0).Sichtbar
            End Get
            Set(value As MsoTriState)
                For Each z In Ziele() : z.Sichtbar = value : Next
            End Set
        End Property

        Public Property Size As Single Implements Core.ShadowFormat.Size
            Get
                Return Ziele()(0).Groesse
            End Get
            Set(value As Single)
                For Each z In Ziele() : z.Groesse = value : Next
            End Set
        End Property
    End Class

    ''' <summary>Leuchten, Spiegelung und 3D in einem: jede Office-Schnittstelle sieht ihren Teil.</summary>
    Public Class PptEffect
        Implements GlowFormat, ReflectionFormat, ThreeDFormat
        Private ReadOnly Ziele As Func(Of List(Of Effekte))

        Friend Sub New(ziele As Func(Of List(Of Effekte)))
            Me.Ziele = ziele
        End Sub

        Public Property Radius As Single Implements GlowFormat.Radius
            Get
                Return Ziele()(0).Leuchten
            End Get
            Set(value As Single)
                For Each z In Ziele() : z.Leuchten = value : Next
            End Set
        End Property

        Public Property Type As MsoReflectionType Implements ReflectionFormat.Type
            Get
                Return Ziele()(0).Spiegelung
            End Get
            Set(value As MsoReflectionType)
                For Each z In Ziele() : z.Spiegelung = value : Next
            End Set
        End Property

        Public Property Visible As MsoTriState Implements ThreeDFormat.Visible
            Get
                Return Ziele()(0).DreiD
            End Get
            Set(value As MsoTriState)
                For Each z In Ziele() : z.DreiD = value : Next
            End Set
        End Property
    End Class

    ''' <summary>Tags einer Präsentation, Folie oder Form; Namen werden wie in PowerPoint großgeschrieben.</summary>
    Friend Class TagListe
        Public ReadOnly Namen As New List(Of String), Werte As New List(Of String)

        Public Function Kopie() As TagListe
            Dim k As New TagListe
            k.Namen.AddRange(Namen) : k.Werte.AddRange(Werte)
            Return k
        End Function
    End Class

    Public Class PptTags
        Implements Tags
        Private ReadOnly Ziele As Func(Of List(Of TagListe))

        Friend Sub New(ziele As Func(Of List(Of TagListe)))
            Me.Ziele = ziele
        End Sub

        Public ReadOnly Property Count As Integer Implements Tags.Count
            Get
                Return Ziele()(0).Namen.Count
            End Get
        End Property

        ''' <summary>Ein fehlender Tag liefert "".</summary>
        Default Public ReadOnly Property Item(Name As String) As String Implements Tags.Item
            Get
                Dim t = Ziele()(0)
                Dim i = t.Namen.IndexOf(UCase(Name))
                Return If(i < 0, "", t.Werte(i))
            End Get
        End Property

        Public Sub Add(Name As String, Value As String) Implements Tags.Add
            For Each t In Ziele()
                Dim i = t.Namen.IndexOf(UCase(Name))
                If i < 0 Then
                    t.Namen.Add(UCase(Name)) : t.Werte.Add(Value)
                Else
                    t.Werte(i) = Value
                End If
            Next
        End Sub

        Public Sub Delete(Name As String) Implements Tags.Delete
            For Each t In Ziele()
                Dim i = t.Namen.IndexOf(UCase(Name))
                If i >= 0 Then t.Namen.RemoveAt(i) : t.Werte.RemoveAt(i)
            Next
        End Sub

        Public Function Name(Index As Integer) As String Implements Tags.Name
            Return Ziele()(0).Namen(Index - 1)
        End Function

        ''' <summary>
        ''' An index outside 1 to Count fails with the List's ArgumentOutOfRangeException rather
        ''' than a COMException.
        ''' </summary>
        Public Function Value(Index As Integer) As String Implements Tags.Value
            Return Ziele()(0).Werte(Index - 1)
        End Function
    End Class

    Public Class PptAdjustments
        Implements Adjustments
        Private ReadOnly Ziele As Func(Of List(Of List(Of Single)))
        ''' <summary>Bogen: seine Anpassungen sind Winkel, die PowerPoint zwischen -180 und 180 Grad hält (270 wird -90).</summary>
        Friend Winkel As Boolean

        Friend Sub New(ziele As Func(Of List(Of List(Of Single))))
            Me.Ziele = ziele
        End Sub

        Public ReadOnly Property Count As Integer Implements Adjustments.Count
            Get
                Return Ziele()(0).Count
            End Get
        End Property

        Default Public Property Item(Index As Integer) As Single Implements Adjustments.Item
            Get
                Dim a = Ziele()(0)
                If Index < 1 OrElse Index > a.Count Then Throw Fehler("The index into the specified collection is out of bounds.")
                Return a(Index - 1)
            End Get
            Set(value As Single)
                For Each a In Ziele()
                    If Index < 1 OrElse Index > a.Count Then Throw Fehler("The index into the specified collection is out of bounds.")
                    a(Index - 1) = If(Winkel, ((value + 180) Mod 360 + 360) Mod 360 - 180, value)
                Next
            End Set
        End Property
    End Class

    Public Class PptConnector
        Implements ConnectorFormat
        Private ReadOnly F As PptShape

        Friend Sub New(form As PptShape)
            F = form
        End Sub

        Public ReadOnly Property BeginConnected As MsoTriState Implements ConnectorFormat.BeginConnected
            Get
                Return Tri(F.Anfang IsNot Nothing)
            End Get
        End Property

        Public ReadOnly Property BeginConnectedShape As Shape Implements ConnectorFormat.BeginConnectedShape
            Get
                Return F.Anfang
            End Get
        End Property

        Public ReadOnly Property BeginConnectionSite As Integer Implements ConnectorFormat.BeginConnectionSite
            Get
                Return F.AnfangStelle
            End Get
        End Property

        Public ReadOnly Property EndConnected As MsoTriState Implements ConnectorFormat.EndConnected
            Get
                Return Tri(F.Ende IsNot Nothing)
            End Get
        End Property

        Public ReadOnly Property EndConnectedShape As Shape Implements ConnectorFormat.EndConnectedShape
            Get
                Return F.Ende
            End Get
        End Property

        Public ReadOnly Property EndConnectionSite As Integer Implements ConnectorFormat.EndConnectionSite
            Get
                Return F.EndeStelle
            End Get
        End Property

        ''' <summary>
        ''' Only records the shape and the site number. The connector's Left, Top, Width and Height
        ''' are not moved to the connection site, as they would be in PowerPoint.
        ''' </summary>
        Public Sub BeginConnect(ConnectedShape As Shape, ConnectionSite As Integer) Implements ConnectorFormat.BeginConnect
            F.Anfang = DirectCast(ConnectedShape, PptShape) : F.AnfangStelle = ConnectionSite
        End Sub

        ''' <summary>
        ''' Like BeginConnect, this only records the shape and site and leaves the connector's
        ''' geometry as it is.
        ''' </summary>
        Public Sub EndConnect(ConnectedShape As Shape, ConnectionSite As Integer) Implements ConnectorFormat.EndConnect
            F.Ende = DirectCast(ConnectedShape, PptShape) : F.EndeStelle = ConnectionSite
        End Sub

        Public Sub BeginDisconnect() Implements ConnectorFormat.BeginDisconnect
            F.Anfang = Nothing : F.AnfangStelle = 0
        End Sub

        Public Sub EndDisconnect() Implements ConnectorFormat.EndDisconnect
            F.Ende = Nothing : F.EndeStelle = 0
        End Sub
    End Class

    ''' <summary>Verknüpfung eines OLE-Objekts; Update holt nichts (PowerPoints eigene Arbeit).</summary>
    Public Class PptLinkFormat
        Implements LinkFormat
        Private ReadOnly F As PptShape

        Friend Sub New(form As PptShape)
            F = form
        End Sub

        Public Property SourceFullName As String Implements LinkFormat.SourceFullName
            Get
                Return F.Quelle
            End Get
            Set(value As String)
                F.Quelle = value
            End Set
        End Property

        Public Sub Update() Implements LinkFormat.Update
        End Sub
    End Class

    ''' <summary>Eine Form: Zustand und Schnittstelle in einem; Gruppen halten ihre Kinder.</summary>
    Public Class PptShape
        Implements Shape
        Friend Praes As PptPresentation
        Friend Traeger As Object
        Friend Besitzer As List(Of PptShape)
        Friend Gruppe As PptShape
        Friend _Id As Integer
        Friend _Name As String = ""
        Friend Typ As MsoShapeType = MsoShapeType.msoAutoShape
        Friend Form As MsoAutoShapeType = MsoAutoShapeType.msoShapeRectangle
        Friend L, T, B, H, Drehung As Single
        Friend Sichtbar As MsoTriState = MsoTriState.msoTrue
        Friend Fuell As New Fuellung, Lin As New Linie, Schatt As New Schatten, Eff As New Effekte
        Friend Rahmen As PptTextFrame
        Friend TagL As New TagListe
        Friend Kinder As New List(Of PptShape)
        Friend Tabelle As PptTable
        Friend Diagramm As PptChart
        Friend Anpassungen As New List(Of Single)
        Friend Verbinder As Boolean
        Friend Anfang, Ende As PptShape
        Friend AnfangStelle, EndeStelle As Integer
        Friend Platzhalter As Integer
        Friend Quelle As String = ""
        Friend KippH, KippV As Boolean

        Friend Function Thema() As PptTheme
            Return If(Praes Is Nothing, PptTheme.Standard, Praes.Designs1(0).Master.Thema)
        End Function

        ''' <summary>Die Form selbst oder, bei Gruppen, alle Kinder (Formate einer Gruppe gelten für die Kinder).</summary>
        Friend Function Blaetter() As List(Of PptShape)
            If Typ <> MsoShapeType.msoGroup Then Return New List(Of PptShape) From {Me}
            Return Kinder.SelectMany(Function(k) k.Blaetter()).ToList()
        End Function

        Friend Function Kopie() As PptShape
            Dim k = DirectCast(MemberwiseClone(), PptShape)
            k.Fuell = Fuell.Kopie() : k.Lin = DirectCast(Lin.Kopie(), Linie) : k.Schatt = DirectCast(Schatt.Kopie(), Schatten)
            k.Eff = Eff.Kopie() : k.TagL = TagL.Kopie() : k.Anpassungen = New List(Of Single)(Anpassungen)
            If Rahmen IsNot Nothing Then k.Rahmen = Rahmen.Kopie(k)
            If Tabelle IsNot Nothing Then k.Tabelle = Tabelle.Kopie(k)
            k.Kinder = Kinder.Select(Function(c) c.Kopie()).ToList()
            For Each c In k.Kinder
                c.Gruppe = k : c.Besitzer = k.Kinder
            Next
            Return k
        End Function

        ''' <summary>Setzt Präsentation und Träger (Folie, Layout, Master) für die Form und ihre Kinder.</summary>
        Friend Sub Einhaengen(p As PptPresentation, traeger As Object)
            Praes = p : Me.Traeger = traeger
            For Each k In Kinder : k.Einhaengen(p, traeger) : Next
            If Tabelle IsNot Nothing Then
                For Each z In Tabelle.Zellen : z.Form.Einhaengen(p, traeger) : Next
            End If
        End Sub

        Public Property Name As String Implements Shape.Name
            Get
                Return _Name
            End Get
            Set(value As String)
                _Name = value
            End Set
        End Property

        Public ReadOnly Property Id As Integer Implements Shape.Id
            Get
                Return _Id
            End Get
        End Property

        Public ReadOnly Property Type As MsoShapeType Implements Shape.Type
            Get
                Return Typ
            End Get
        End Property

        Public Property AutoShapeType As MsoAutoShapeType Implements Shape.AutoShapeType
            Get
                Return Form
            End Get
            Set(value As MsoAutoShapeType)
                Form = value
                Anpassungen = StandardAnpassungen(value)
            End Set
        End Property

        Friend Shared Function StandardAnpassungen(form As MsoAutoShapeType) As List(Of Single)
            Select Case form
                Case MsoAutoShapeType.msoShapeRoundedRectangle, MsoAutoShapeType.msoShapeFoldedCorner
                    Return New List(Of Single) From {0.16667!}
                Case MsoAutoShapeType.msoShapeArc
                    Return New List(Of Single) From {-90, 0}
                Case Else
                    Return New List(Of Single)
            End Select
        End Function

        ''' <summary>Gruppen: Lage und Größe aus den Kindern; Setzen verschiebt bzw. streckt die Kinder.</summary>
        Public Property Left As Single Implements Shape.Left
            Get
                If Typ = MsoShapeType.msoGroup AndAlso Kinder.Count > 0 Then Return Kinder.Min(Function(k) k.Left)
                Return L
            End Get
            Set(value As Single)
                If Typ = MsoShapeType.msoGroup AndAlso Kinder.Count > 0 Then
                    Dim d = value - Left
                    For Each k In Kinder : k.Left += d : Next
                Else
                    L = value
                End If
            End Set
        End Property

        Public Property Top As Single Implements Shape.Top
            Get
                If Typ = MsoShapeType.msoGroup AndAlso Kinder.Count > 0 Then Return Kinder.Min(Function(k) k.Top)
                Return T
            End Get
            Set(value As Single)
                If Typ = MsoShapeType.msoGroup AndAlso Kinder.Count > 0 Then
                    Dim d = value - Top
                    For Each k In Kinder : k.Top += d : Next
                Else
                    T = value
                End If
            End Set
        End Property

        ''' <summary>Bei AutoSize "Form an Text anpassen" rechnet die Form Breite (ohne Umbruch) und Höhe aus dem Text.</summary>
        Public Property Width As Single Implements Shape.Width
            Get
                If Typ = MsoShapeType.msoGroup AndAlso Kinder.Count > 0 Then Return Kinder.Max(Function(k) k.Left + k.Width) - Left
                If Rahmen IsNot Nothing AndAlso Rahmen.Autom = PpAutoSize.ppAutoSizeShapeToFitText AndAlso Rahmen.Umbruch = MsoTriState.msoFalse Then Return Rahmen.TextBreite()
                Return B
            End Get
            Set(value As Single)
                If Typ = MsoShapeType.msoGroup AndAlso Kinder.Count > 0 Then
                    Dim x = Left, f = value / Width
                    For Each k In Kinder
                        k.Left = x + (k.Left - x) * f : k.Width = k.Width * f
                    Next
                Else
                    B = value
                End If
            End Set
        End Property

        Public Property Height As Single Implements Shape.Height
            Get
                If Typ = MsoShapeType.msoGroup AndAlso Kinder.Count > 0 Then Return Kinder.Max(Function(k) k.Top + k.Height) - Top
                If Rahmen IsNot Nothing AndAlso Rahmen.Autom = PpAutoSize.ppAutoSizeShapeToFitText Then Return Rahmen.TextHoehe()
                Return H
            End Get
            Set(value As Single)
                If Typ = MsoShapeType.msoGroup AndAlso Kinder.Count > 0 Then
                    Dim y = Top, f = value / Height
                    For Each k In Kinder
                        k.Top = y + (k.Top - y) * f : k.Height = k.Height * f
                    Next
                Else
                    H = value
                End If
            End Set
        End Property

        Public Property Rotation As Single Implements Shape.Rotation
            Get
                Return Drehung
            End Get
            Set(value As Single)
                Drehung = ((value Mod 360) + 360) Mod 360
            End Set
        End Property

        Public Property Visible As MsoTriState Implements Shape.Visible
            Get
                Return Sichtbar
            End Get
            Set(value As MsoTriState)
                Sichtbar = value
            End Set
        End Property

        Public ReadOnly Property Fill As FillFormat Implements Shape.Fill
            Get
                Return New PptFill(Alle(Blaetter(), Function(f) f.Fuell), AddressOf Thema)
            End Get
        End Property

        Public ReadOnly Property Line As LineFormat Implements Shape.Line
            Get
                Return New PptLine(Alle(Blaetter(), Function(f) f.Lin), AddressOf Thema)
            End Get
        End Property

        Public ReadOnly Property Shadow As ShadowFormat Implements Shape.Shadow
            Get
                Return New PptShadow(Alle(Blaetter(), Function(f) f.Schatt), AddressOf Thema)
            End Get
        End Property

        Public ReadOnly Property Glow As GlowFormat Implements Shape.Glow
            Get
                Return New PptEffect(Alle(Blaetter(), Function(f) f.Eff))
            End Get
        End Property

        Public ReadOnly Property Reflection As ReflectionFormat Implements Shape.Reflection
            Get
                Return New PptEffect(Alle(Blaetter(), Function(f) f.Eff))
            End Get
        End Property

        Public ReadOnly Property HasTextFrame As MsoTriState Implements Shape.HasTextFrame
            Get
                Return Tri(Rahmen IsNot Nothing)
            End Get
        End Property

        Public ReadOnly Property TextFrame As TextFrame Implements Shape.TextFrame
            Get
                If Rahmen Is Nothing Then Throw Fehler("This type of shape cannot have text.")
                Return Rahmen
            End Get
        End Property

        Public ReadOnly Property TextFrame2 As TextFrame2 Implements Shape.TextFrame2
            Get
                If Rahmen Is Nothing Then Throw Fehler("This type of shape cannot have text.")
                Return New PptTextFrame2(Rahmen)
            End Get
        End Property

        Public ReadOnly Property Tags As Tags Implements Shape.Tags
            Get
                Return New PptTags(Function() New List(Of TagListe) From {TagL})
            End Get
        End Property

        Public ReadOnly Property GroupItems As GroupShapes Implements Shape.GroupItems
            Get
                If Typ <> MsoShapeType.msoGroup Then Throw Fehler("This member can only be accessed for a group.")
                Return New PptShapeRange(Kinder)
            End Get
        End Property

        Public ReadOnly Property HasTable As MsoTriState Implements Shape.HasTable
            Get
                Return Tri(Tabelle IsNot Nothing)
            End Get
        End Property

        Public ReadOnly Property Table As Table Implements Shape.Table
            Get
                If Tabelle Is Nothing Then Throw Fehler("This member can only be accessed for a table.")
                Return Tabelle
            End Get
        End Property

        Public ReadOnly Property HasChart As MsoTriState Implements Shape.HasChart
            Get
                Return Tri(Diagramm IsNot Nothing)
            End Get
        End Property

        Public ReadOnly Property Chart As Chart Implements Shape.Chart
            Get
                If Diagramm Is Nothing Then Throw Fehler("This member can only be accessed for a chart.")
                Return Diagramm
            End Get
        End Property

        Public ReadOnly Property Adjustments As Adjustments Implements Shape.Adjustments
            Get
                Return New PptAdjustments(Function() New List(Of List(Of Single)) From {Anpassungen}) With {.Winkel = Form = MsoAutoShapeType.msoShapeArc}
            End Get
        End Property

        Public ReadOnly Property Connector As MsoTriState Implements Shape.Connector
            Get
                Return Tri(Verbinder)
            End Get
        End Property

        Public ReadOnly Property ConnectorFormat As ConnectorFormat Implements Shape.ConnectorFormat
            Get
                If Not Verbinder Then Throw Fehler("This member can only be accessed for a connector.")
                Return New PptConnector(Me)
            End Get
        End Property

        Public ReadOnly Property LinkFormat As LinkFormat Implements Shape.LinkFormat
            Get
                ' Always returns a link view, even for a shape that is not linked. PowerPoint
                ' raises an error when LinkFormat is read on a shape that is not a linked object.
                Return New PptLinkFormat(Me)
            End Get
        End Property

        Public Sub Copy() Implements Shape.Copy
            Sitzung.Kopieren({Me})
        End Sub

        Public Sub Delete() Implements Shape.Delete
            Besitzer.Remove(Me)
            Sitzung.Entfernt(Me)
        End Sub

        Public Sub [Select](Optional Replace As MsoTriState = MsoTriState.msoTrue) Implements Shape.Select
            Sitzung.FormenWaehlen({Me}, Replace <> MsoTriState.msoFalse)
        End Sub

        Public Sub ZOrder(ZOrderCmd As MsoZOrderCmd) Implements Shape.ZOrder
            Dim i = Besitzer.IndexOf(Me)
            Dim ziel = i
            Select Case ZOrderCmd
                Case MsoZOrderCmd.msoBringToFront : ziel = Besitzer.Count - 1
                Case MsoZOrderCmd.msoSendToBack : ziel = 0
                Case MsoZOrderCmd.msoBringForward : ziel = Math.Min(i + 1, Besitzer.Count - 1)
                Case MsoZOrderCmd.msoSendBackward : ziel = Math.Max(i - 1, 0)
            End Select
            Besitzer.RemoveAt(i)
            Besitzer.Insert(ziel, Me)
        End Sub
    End Class

    ''' <summary>Mehrere Formen (Auswahl, Range, GroupItems, Placeholders). Als Shape gelesen gilt die erste, geschrieben alle.</summary>
    Public Class PptShapeRange
        Implements ShapeRange, Shape, GroupShapes, Placeholders
        Friend ReadOnly Formen As List(Of PptShape)

        Friend Sub New(formen As IEnumerable(Of PptShape))
            Me.Formen = formen.ToList()
        End Sub

        Private ReadOnly Property Erste As PptShape
            Get
                If Formen.Count = 0 Then Throw Fehler("The index into the specified collection is out of bounds.")
                Return Formen(0)
            End Get
        End Property

        Private Function Blaetter() As List(Of PptShape)
            Return Formen.SelectMany(Function(f) f.Blaetter()).ToList()
        End Function

        Public ReadOnly Property Count As Integer Implements ShapeRange.Count, GroupShapes.Count, Placeholders.Count
            Get
                Return Formen.Count
            End Get
        End Property

        ''' <summary>1-basierter Index oder Name.</summary>
        Default Public ReadOnly Property Item(Index As Object) As Shape Implements ShapeRange.Item, GroupShapes.Item, Placeholders.Item
            Get
                Return PptShapes.Suchen(Formen, Index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Formen.ToList().GetEnumerator()
        End Function

        Public Property Name As String Implements ShapeRange.Name, Shape.Name
            Get
                Return Erste.Name
            End Get
            Set(value As String)
                For Each f In Formen : f.Name = value : Next
            End Set
        End Property

        Public ReadOnly Property Id As Integer Implements ShapeRange.Id, Shape.Id
            Get
                Return Erste.Id
            End Get
        End Property

        Public ReadOnly Property Type As MsoShapeType Implements ShapeRange.Type, Shape.Type
            Get
                Return Erste.Type
            End Get
        End Property

        Public Property AutoShapeType As MsoAutoShapeType Implements ShapeRange.AutoShapeType, Shape.AutoShapeType
            Get
                Return Erste.AutoShapeType
            End Get
            Set(value As MsoAutoShapeType)
                For Each f In Formen : f.AutoShapeType = value : Next
            End Set
        End Property

        Public Property Left As Single Implements ShapeRange.Left, Shape.Left
            Get
                Return Erste.Left
            End Get
            Set(value As Single)
                For Each f In Formen : f.Left = value : Next
            End Set
        End Property

        Public Property Top As Single Implements ShapeRange.Top, Shape.Top
            Get
                Return Erste.Top
            End Get
            Set(value As Single)
                For Each f In Formen : f.Top = value : Next
            End Set
        End Property

        Public Property Width As Single Implements ShapeRange.Width, Shape.Width
            Get
                Return Erste.Width
            End Get
            Set(value As Single)
                For Each f In Formen : f.Width = value : Next
            End Set
        End Property

        Public Property Height As Single Implements ShapeRange.Height, Shape.Height
            Get
                Return Erste.Height
            End Get
            Set(value As Single)
                For Each f In Formen : f.Height = value : Next
            End Set
        End Property

        Public Property Rotation As Single Implements ShapeRange.Rotation, Shape.Rotation
            Get
                Return Erste.Rotation
            End Get
            Set(value As Single)
                For Each f In Formen : f.Rotation = value : Next
            End Set
        End Property

        Public Property Visible As MsoTriState Implements Shape.Visible
            Get
                Return Erste.Visible
            End Get
            Set(value As MsoTriState)
                For Each f In Formen : f.Visible = value : Next
            End Set
        End Property

        Public ReadOnly Property Fill As FillFormat Implements ShapeRange.Fill, Shape.Fill
            Get
                Return New PptFill(Alle(Blaetter(), Function(f) f.Fuell), AddressOf Erste.Thema)
            End Get
        End Property

        Public ReadOnly Property Line As LineFormat Implements ShapeRange.Line, Shape.Line
            Get
                Return New PptLine(Alle(Blaetter(), Function(f) f.Lin), AddressOf Erste.Thema)
            End Get
        End Property

        Public ReadOnly Property Shadow As ShadowFormat Implements ShapeRange.Shadow, Shape.Shadow
            Get
                Return New PptShadow(Alle(Blaetter(), Function(f) f.Schatt), AddressOf Erste.Thema)
            End Get
        End Property

        Public ReadOnly Property Glow As GlowFormat Implements ShapeRange.Glow, Shape.Glow
            Get
                Return New PptEffect(Alle(Blaetter(), Function(f) f.Eff))
            End Get
        End Property

        Public ReadOnly Property Reflection As ReflectionFormat Implements ShapeRange.Reflection, Shape.Reflection
            Get
                Return New PptEffect(Alle(Blaetter(), Function(f) f.Eff))
            End Get
        End Property

        Public ReadOnly Property HasTextFrame As MsoTriState Implements ShapeRange.HasTextFrame, Shape.HasTextFrame
            Get
                Return Erste.HasTextFrame
            End Get
        End Property

        Public ReadOnly Property TextFrame As TextFrame Implements ShapeRange.TextFrame, Shape.TextFrame
            Get
                Return Erste.TextFrame
            End Get
        End Property

        Public ReadOnly Property TextFrame2 As TextFrame2 Implements ShapeRange.TextFrame2, Shape.TextFrame2
            Get
                Return Erste.TextFrame2
            End Get
        End Property

        Public ReadOnly Property Tags As Tags Implements ShapeRange.Tags, Shape.Tags
            Get
                Return New PptTags(Alle(Formen, Function(f) f.TagL))
            End Get
        End Property

        Public ReadOnly Property GroupItems As GroupShapes Implements ShapeRange.GroupItems, Shape.GroupItems
            Get
                Return Erste.GroupItems
            End Get
        End Property

        Public ReadOnly Property HasTable As MsoTriState Implements ShapeRange.HasTable, Shape.HasTable
            Get
                Return Erste.HasTable
            End Get
        End Property

        Public ReadOnly Property Table As Table Implements ShapeRange.Table, Shape.Table
            Get
                Return Erste.Table
            End Get
        End Property

        Public ReadOnly Property HasChart As MsoTriState Implements ShapeRange.HasChart, Shape.HasChart
            Get
                Return Erste.HasChart
            End Get
        End Property

        Public ReadOnly Property Chart As Chart Implements Shape.Chart
            Get
                Return Erste.Chart
            End Get
        End Property

        Public ReadOnly Property Adjustments As Adjustments Implements ShapeRange.Adjustments, Shape.Adjustments
            Get
                Return New PptAdjustments(Alle(Formen, Function(f) f.Anpassungen)) With {.Winkel = Formen.All(Function(f) f.Form = MsoAutoShapeType.msoShapeArc)}
            End Get
        End Property

        Public ReadOnly Property Connector As MsoTriState Implements Shape.Connector
            Get
                Return Erste.Connector
            End Get
        End Property

        Public ReadOnly Property ConnectorFormat As ConnectorFormat Implements Shape.ConnectorFormat
            Get
                Return Erste.ConnectorFormat
            End Get
        End Property

        Public ReadOnly Property LinkFormat As LinkFormat Implements Shape.LinkFormat
            Get
                Return Erste.LinkFormat
            End Get
        End Property

        Public Sub Copy() Implements ShapeRange.Copy, Shape.Copy
            Sitzung.Kopieren(Formen)
        End Sub

        Public Sub Delete() Implements ShapeRange.Delete, Shape.Delete
            For Each f In Formen : f.Delete() : Next
        End Sub

        Public Sub [Select](Optional Replace As MsoTriState = MsoTriState.msoTrue) Implements ShapeRange.Select, Shape.Select
            Sitzung.FormenWaehlen(Formen, Replace <> MsoTriState.msoFalse)
        End Sub

        Public Sub ZOrder(ZOrderCmd As MsoZOrderCmd) Implements ShapeRange.ZOrder, Shape.ZOrder
            For Each f In Formen : f.ZOrder(ZOrderCmd) : Next
        End Sub

        ''' <summary>Oben/unten bündig, zueinander oder zur Folie.</summary>
        Public Sub Align(AlignCmd As MsoAlignCmd, RelativeTo As MsoTriState) Implements ShapeRange.Align
            ' Only msoAlignTops and msoAlignBottoms change anything. Every other MsoAlignCmd, such
            ' as lefts, centers, rights or middles, leaves the shapes where they are, whereas
            ' PowerPoint aligns them.
            Dim folie = RelativeTo <> MsoTriState.msoFalse
            For Each f In Formen.ToList()
                If AlignCmd = MsoAlignCmd.msoAlignTops Then
                    f.Top = If(folie, 0, Formen.Min(Function(x) x.Top))
                ElseIf AlignCmd = MsoAlignCmd.msoAlignBottoms Then
                    f.Top = If(folie, Erste.Praes.Hoehe, Formen.Max(Function(x) x.Top + x.Height)) - f.Height
                End If
            Next
        End Sub

        Public Sub Flip(FlipCmd As MsoFlipCmd) Implements ShapeRange.Flip
            For Each f In Formen
                If FlipCmd = MsoFlipCmd.msoFlipHorizontal Then f.KippH = Not f.KippH Else f.KippV = Not f.KippV
            Next
        End Sub

        Public Sub IncrementLeft(Increment As Single) Implements ShapeRange.IncrementLeft
            For Each f In Formen : f.Left += Increment : Next
        End Sub

        ''' <summary>Fasst die Formen zu einer neuen Gruppe an der Stelle der obersten zusammen.</summary>
        Public Function Group() As Shape Implements ShapeRange.Group
            Dim liste = Erste.Besitzer
            Dim g As New PptShape With {.Typ = MsoShapeType.msoGroup, .Form = CType(-2, MsoAutoShapeType), .Besitzer = liste}
            g.Einhaengen(Erste.Praes, Erste.Traeger)
            g._Id = PptShapes.NeueId(liste, g.Traeger)
            g._Name = "Gruppieren " & (g._Id - 1)
            Dim stelle = Formen.Max(Function(f) liste.IndexOf(f))
            liste.Insert(stelle + 1, g)
            For Each f In liste.Where(Function(x) Formen.Contains(x)).ToList()
                liste.Remove(f)
                g.Kinder.Add(f)
                f.Gruppe = g : f.Besitzer = g.Kinder
            Next
            Return g
        End Function
    End Class

    ''' <summary>Formen einer Folie, eines Layouts, eines Masters oder eines Diagramms.</summary>
    Public Class PptShapes
        Implements Shapes
        Friend ReadOnly Liste As New List(Of PptShape)
        Friend ReadOnly Traeger As Object
        Friend Praes As PptPresentation

        Friend Sub New(praes As PptPresentation, traeger As Object)
            Me.Praes = praes
            Me.Traeger = traeger
        End Sub

        Friend Shared Function Suchen(liste As List(Of PptShape), Index As Object) As PptShape
            If TypeOf Index Is String Then
                Dim f = liste.FirstOrDefault(Function(x) String.Equals(x.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                If f Is Nothing Then Throw Fehler("Item " & CStr(Index) & " not found in the Shapes collection.")
                Return f
            End If
            Dim i = CInt(Index)
            If i < 1 OrElse i > liste.Count Then Throw Fehler("The index into the specified collection is out of bounds.")
            Return liste(i - 1)
        End Function

        ''' <summary>Nächste freie Id auf dem Träger (PowerPoint zählt je Folie).</summary>
        Friend Shared Function NeueId(liste As List(Of PptShape), traeger As Object) As Integer
            Dim alle = If(TypeOf traeger Is PptSlide, DirectCast(traeger, PptSlide).Formen.Liste, liste)
            Dim ids = alle.SelectMany(Function(f) f.Blaetter().Concat({f})).Select(Function(f) f._Id)
            Return Math.Max(1, If(ids.Any(), ids.Max(), 1)) + 1
        End Function

        Friend Function Hinzufuegen(f As PptShape, grundname As String) As PptShape
            f._Id = NeueId(Liste, Traeger)
            If grundname <> "" Then f._Name = grundname & " " & (f._Id - 1)
            f.Besitzer = Liste
            f.Einhaengen(Praes, Traeger)
            Liste.Add(f)
            Return f
        End Function

        ''' <summary>Neue Form mit PowerPoints Standardformat: Autoformen farbig gefüllt mit hellem Text, Textfelder ohne Füllung und Linie.</summary>
        Friend Function NeueForm(typ As MsoShapeType, form As MsoAutoShapeType, l As Single, t As Single, b As Single, h As Single, mitText As Boolean) As PptShape
            Dim f As New PptShape With {.Typ = typ, .Form = form, .L = l, .T = t, .B = b, .H = h, .Anpassungen = PptShape.StandardAnpassungen(form)}
            f.Fuell.Vorder.Thema = MsoThemeColorIndex.msoThemeColorAccent1
            f.Lin.Vorder.Thema = MsoThemeColorIndex.msoThemeColorAccent1
            If mitText Then f.Rahmen = New PptTextFrame(f)
            If typ = MsoShapeType.msoAutoShape Then
                f.Rahmen.K.Ende.S.Farbe.Thema = MsoThemeColorIndex.msoThemeColorBackground1
                f.Rahmen.K.Ende.A.Ausrichtung = PpParagraphAlignment.ppAlignCenter
                f.Rahmen.Senkrecht = MsoVerticalAnchor.msoAnchorMiddle
            Else
                f.Fuell.Sichtbar = MsoTriState.msoFalse
                f.Lin.Sichtbar = Tri(typ = MsoShapeType.msoLine)
                f.Lin.Vorder.Thema = MsoThemeColorIndex.msoThemeColorText1
            End If
            Return f
        End Function

        Private Shared Function Grundname(form As MsoAutoShapeType) As String
            Select Case form
                Case MsoAutoShapeType.msoShapeRectangle : Return "Rechteck"
                Case MsoAutoShapeType.msoShapeRoundedRectangle : Return "Abgerundetes Rechteck"
                Case MsoAutoShapeType.msoShapeOval : Return "Ellipse"
                Case MsoAutoShapeType.msoShapeFoldedCorner : Return "Gefaltete Ecke"
                Case MsoAutoShapeType.msoShapeHeart : Return "Herz"
                Case MsoAutoShapeType.msoShapeArc : Return "Bogen"
                Case Else : Return "Form"
            End Select
        End Function

        Public ReadOnly Property Count As Integer Implements Shapes.Count
            Get
                Return Liste.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Shape Implements Shapes.Item
            Get
                Return Suchen(Liste, Index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Liste.ToList().GetEnumerator()
        End Function

        Private Function Titel() As PptShape
            Return Liste.FirstOrDefault(Function(f) f.Platzhalter = 1 OrElse f.Platzhalter = 3)
        End Function

        Public ReadOnly Property HasTitle As MsoTriState Implements Shapes.HasTitle
            Get
                Return Tri(Titel() IsNot Nothing)
            End Get
        End Property

        Public ReadOnly Property Title As Shape Implements Shapes.Title
            Get
                If Titel() Is Nothing Then Throw Fehler("Shapes (unknown member) : Invalid request. This slide has no title.")
                Return Titel()
            End Get
        End Property

        Public ReadOnly Property Placeholders As Placeholders Implements Shapes.Placeholders
            Get
                Return New PptShapeRange(Liste.Where(Function(f) f.Typ = MsoShapeType.msoPlaceholder))
            End Get
        End Property

        ''' <summary>Füllung und Linie kommen von der Standardform der Präsentation (DefaultShape).</summary>
        Public Function AddShape(Type As MsoAutoShapeType, Left As Single, Top As Single, Width As Single, Height As Single) As Shape Implements Shapes.AddShape
            Dim f = NeueForm(MsoShapeType.msoAutoShape, Type, Left, Top, Width, Height, True)
            If Praes IsNot Nothing Then f.Fuell = Praes.Standardform.Fuell.Kopie() : f.Lin = DirectCast(Praes.Standardform.Lin.Kopie(), Linie)
            Return Hinzufuegen(f, Grundname(Type))
        End Function

        ''' <summary>
        ''' Orientation is ignored, so the text direction always stays horizontal. PowerPoint
        ''' applies it to the new text box.
        ''' </summary>
        Public Function AddTextbox(Orientation As MsoTextOrientation, Left As Single, Top As Single, Width As Single, Height As Single) As Shape Implements Shapes.AddTextbox
            Dim f = NeueForm(MsoShapeType.msoTextBox, MsoAutoShapeType.msoShapeRectangle, Left, Top, Width, Height, True)
            f.Rahmen.Autom = PpAutoSize.ppAutoSizeShapeToFitText
            Return Hinzufuegen(f, "Textfeld")
        End Function

        ''' <summary>Wie ein Textfeld, aber ohne Umbruch: die Breite folgt dem Text.</summary>
        Public Function AddLabel(Orientation As MsoTextOrientation, Left As Single, Top As Single, Width As Single, Height As Single) As Shape Implements Shapes.AddLabel
            Dim f = NeueForm(MsoShapeType.msoTextBox, MsoAutoShapeType.msoShapeRectangle, Left, Top, Width, Height, True)
            f.Rahmen.Autom = PpAutoSize.ppAutoSizeShapeToFitText
            f.Rahmen.Umbruch = MsoTriState.msoFalse
            Return Hinzufuegen(f, "Textfeld")
        End Function

        Public Function AddLine(BeginX As Single, BeginY As Single, EndX As Single, EndY As Single) As Shape Implements Shapes.AddLine
            Dim f = NeueForm(MsoShapeType.msoLine, CType(-2, MsoAutoShapeType), Math.Min(BeginX, EndX), Math.Min(BeginY, EndY), Math.Abs(EndX - BeginX), Math.Abs(EndY - BeginY), False)
            f.KippH = EndX < BeginX : f.KippV = EndY < BeginY
            Return Hinzufuegen(f, "Gerader Verbinder")
        End Function

        ''' <summary>Bild aus einer Datei; ohne Angabe von Breite/Höhe nimmt es die Pixelmaße des Bildes (72 dpi).</summary>
        Public Function AddPicture(FileName As String, LinkToFile As MsoTriState, SaveWithDocument As MsoTriState, Left As Single, Top As Single, Optional Width As Single = -1, Optional Height As Single = -1) As Shape Implements Shapes.AddPicture
            If Not IO.File.Exists(FileName) Then Throw Fehler("The specified file wasn't found.")
            If Width < 0 OrElse Height < 0 Then
                Using bild = Image.FromFile(FileName)
                    If Width < 0 Then Width = bild.Width
                    If Height < 0 Then Height = bild.Height
                End Using
            End If
            Dim f = NeueForm(MsoShapeType.msoPicture, MsoAutoShapeType.msoShapeRectangle, Left, Top, Width, Height, False)
            f.Lin.Sichtbar = MsoTriState.msoFalse
            f.Quelle = FileName
            Return Hinzufuegen(f, "Grafik")
        End Function

        Public Function AddTitle() As Shape Implements Shapes.AddTitle
            If Titel() IsNot Nothing Then Throw Fehler("Shapes.AddTitle : Invalid request. This slide already has a title.")
            If TypeOf Traeger Is PptSlide AndAlso DirectCast(Traeger, PptSlide).LayoutTyp = PpSlideLayout.ppLayoutBlank Then Throw Fehler("Shapes.AddTitle : Invalid request. The slide's layout has no title.")
            Dim f = NeueForm(MsoShapeType.msoPlaceholder, MsoAutoShapeType.msoShapeRectangle, 36, 30, Praes.Breite - 72, 60, True)
            f.Fuell.Sichtbar = MsoTriState.msoFalse
            f.Lin.Sichtbar = MsoTriState.msoFalse
            f.Platzhalter = 1
            f.Rahmen.K.Ende.S.Groesse = 44
            f = Hinzufuegen(f, "Titel")
            Liste.Remove(f) : Liste.Insert(0, f)
            Return f
        End Function

        ''' <summary>Fügt Kopien der Formen aus der Zwischenablage ein.</summary>
        Public Function Paste() As ShapeRange Implements Shapes.Paste
            If Sitzung.AblageFormen.Count = 0 Then Throw Fehler("Shapes.Paste : Invalid request. Clipboard is empty or contains data which may not be pasted here.")
            Return New PptShapeRange(Sitzung.AblageFormen.Select(Function(f) Hinzufuegen(f.Kopie(), "")))
        End Function

        ''' <summary>Index, Name oder Feld von Indizes/Namen (ein leerer Eintrag ist wie in PowerPoint ein Fehler); ohne Angabe alle Formen.</summary>
        Public Function Range(Optional Index As Object = Nothing) As ShapeRange Implements Shapes.Range
            If Index Is Nothing Then Return New PptShapeRange(Liste)
            If TypeOf Index Is Array Then
                Return New PptShapeRange(DirectCast(Index, Array).Cast(Of Object)().Select(Function(i) Suchen(Liste, i)))
            End If
            Return New PptShapeRange({Suchen(Liste, Index)})
        End Function
    End Class

    ''' <summary>Tabelle: Zellen zeilenweise, jede mit eigener Form (Füllung, Text) und sechs Rahmenlinien.</summary>
    Public Class PptTable
        Implements Table, Rows, Columns
        Friend Zeilen, Spalten As Integer
        Friend Zellen As New List(Of PptCell)
        Friend Stil As String = ""
        Friend Form As PptShape

        Friend Sub New(form As PptShape, zeilen As Integer, spalten As Integer)
            Me.Form = form : Me.Zeilen = zeilen : Me.Spalten = spalten
            For i = 1 To zeilen * spalten
                Dim z As New PptShape With {.Typ = MsoShapeType.msoAutoShape, .Rahmen = Nothing}
                z.Rahmen = New PptTextFrame(z)
                z.Fuell.Vorder.Thema = MsoThemeColorIndex.msoThemeColorAccent1
                z.Lin.Sichtbar = MsoTriState.msoFalse
                Zellen.Add(New PptCell(z) With {.Tabelle = Me})
            Next
        End Sub

        Friend Function Kopie(form As PptShape) As PptTable
            Dim k = DirectCast(MemberwiseClone(), PptTable)
            k.Form = form
            k.Zellen = Zellen.Select(Function(z) z.Kopie()).ToList()
            For Each z In k.Zellen : z.Tabelle = k : Next
            Return k
        End Function

        Public ReadOnly Property Rows As Rows Implements Table.Rows
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property Columns As Columns Implements Table.Columns
            Get
                Return Me
            End Get
        End Property

        Public Function Cell(Row As Integer, Column As Integer) As Cell Implements Table.Cell
            If Row < 1 OrElse Row > Zeilen OrElse Column < 1 OrElse Column > Spalten Then Throw Fehler("The index into the specified collection is out of bounds.")
            Return Zellen((Row - 1) * Spalten + Column - 1)
        End Function

        ''' <summary>
        ''' Only stores the style id; cell fills, borders and fonts stay unchanged here, whereas
        ''' PowerPoint reformats the whole table when a style is applied.
        ''' </summary>
        Public Sub ApplyStyle(Optional StyleID As String = "", Optional SaveFormatting As Boolean = False) Implements Table.ApplyStyle
            Stil = StyleID
        End Sub

        Private ReadOnly Property ZeilenAnzahl As Integer Implements Rows.Count
            Get
                Return Zeilen
            End Get
        End Property

        Private ReadOnly Property SpaltenAnzahl As Integer Implements Columns.Count
            Get
                Return Spalten
            End Get
        End Property

        Private ReadOnly Property Zeile(Index As Integer) As Row Implements Rows.Item
            Get
                Return New PptCellRange(Enumerable.Range(1, Spalten).Select(Function(c) DirectCast(Cell(Index, c), PptCell)))
            End Get
        End Property

        Private ReadOnly Property Spalte(Index As Integer) As Column Implements Columns.Item
            Get
                Return New PptCellRange(Enumerable.Range(1, Zeilen).Select(Function(r) DirectCast(Cell(r, Index), PptCell)))
            End Get
        End Property
    End Class

    ''' <summary>Zellen einer Zeile oder Spalte (Row, Column und CellRange in einem).</summary>
    Public Class PptCellRange
        Implements CellRange, Row, Column
        Private ReadOnly Liste As List(Of PptCell)

        Friend Sub New(zellen As IEnumerable(Of PptCell))
            Liste = zellen.ToList()
        End Sub

        Public ReadOnly Property Cells As CellRange Implements Row.Cells, Column.Cells
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property Count As Integer Implements CellRange.Count
            Get
                Return Liste.Count
            End Get
        End Property

        ''' <summary>
        ''' An index outside 1 to Count fails here with the List's ArgumentOutOfRangeException, not
        ''' with the COMException that PowerPoint raises for a collection index out of bounds.
        ''' </summary>
        Default Public ReadOnly Property Item(Index As Integer) As Cell Implements CellRange.Item
            Get
                Return Liste(Index - 1)
            End Get
        End Property

        Public ReadOnly Property Borders As Borders Implements CellRange.Borders
            Get
                Return New PptBorders(Liste)
            End Get
        End Property
    End Class

    Public Class PptCell
        Implements Cell
        Friend Form As PptShape
        Friend Tabelle As PptTable
        Friend Rand As Linie() = Enumerable.Range(0, 6).Select(Function(i) New Linie With {.Sichtbar = MsoTriState.msoFalse}).ToArray()

        ''' <summary>Ob die Zelle markiert ist; der Host setzt es, wenn der Benutzer Zellen wählt.</summary>
        Public Property Selected As Boolean Implements Cell.Selected

        Friend Sub New(form As PptShape)
            Me.Form = form
        End Sub

        Friend Function Kopie() As PptCell
            Return New PptCell(Form.Kopie()) With {.Rand = Rand.Select(Function(r) DirectCast(r.Kopie(), Linie)).ToArray()}
        End Function

        Public ReadOnly Property Shape As Shape Implements Cell.Shape
            Get
                Return Form
            End Get
        End Property

        Public ReadOnly Property Borders As Borders Implements Cell.Borders
            Get
                Return New PptBorders({Me})
            End Get
        End Property

        ''' <summary>Markiert nur diese Zelle und wählt die Tabelle.</summary>
        Public Sub [Select]()
            For Each z In Tabelle.Zellen : z.Selected = z Is Me : Next
            Tabelle.Form.Select()
        End Sub
    End Class

    Public Class PptBorders
        Implements Borders
        Private ReadOnly Zellen As List(Of PptCell)

        Friend Sub New(zellen As IEnumerable(Of PptCell))
            Me.Zellen = zellen.ToList()
        End Sub

        Default Public ReadOnly Property Item(BorderType As PpBorderType) As LineFormat Implements Borders.Item
            Get
                Return New PptLine(Alle(Zellen, Function(z) z.Rand(BorderType - 1)), AddressOf Zellen(0).Form.Thema)
            End Get
        End Property
    End Class

    ''' <summary>Diagramm: nur die Teile, deren Format der Code setzt; Reihen und Punkte zählt die Datei vor.</summary>
    Public Class PptChart
        Implements Chart
        Friend Teile As New Dictionary(Of String, ChartPart)
        Friend Reihen As New List(Of ChartSeries)
        Friend Formen As PptShapes

        Friend Sub New(form As PptShape)
            For Each n In {"BackWall", "ChartArea", "Legend", "SideWall", "Walls"}
                Teile(n) = New ChartPart()
            Next
            Formen = New PptShapes(form.Praes, Me)
        End Sub

        Public ReadOnly Property BackWall As Object Implements Chart.BackWall
            Get
                Return Teile("BackWall")
            End Get
        End Property

        Public ReadOnly Property ChartArea As Object Implements Chart.ChartArea
            Get
                Return Teile("ChartArea")
            End Get
        End Property

        Public ReadOnly Property Legend As Object Implements Chart.Legend
            Get
                Return Teile("Legend")
            End Get
        End Property

        Public ReadOnly Property SideWall As Object Implements Chart.SideWall
            Get
                Return Teile("SideWall")
            End Get
        End Property

        Public ReadOnly Property Walls As Object Implements Chart.Walls
            Get
                Return Teile("Walls")
            End Get
        End Property

        Public ReadOnly Property Shapes As Shapes Implements Chart.Shapes
            Get
                Return Formen
            End Get
        End Property

        ''' <summary>Ohne Index die Sammlung (Count), sonst die Reihe.</summary>
        Public Function SeriesCollection(Optional Index As Object = Nothing) As Object Implements Chart.SeriesCollection
            ' The returned ChartList offers only Count, while PowerPoint's SeriesCollection also
            ' supports indexing and adding series.
            If Index Is Nothing Then Return New ChartList(Reihen.Cast(Of Object))
            ' An index outside the list fails with ArgumentOutOfRangeException, not a COMException
            ' as in PowerPoint.
            Return Reihen(CInt(Index) - 1)
        End Function
    End Class

    Public Class ChartPart
        ''' <summary>Füllung und Linie des Diagrammteils (eine Form ohne Folie trägt sie).</summary>
        Public ReadOnly Property Format As New PptShape
    End Class

    Public Class ChartList
        Private ReadOnly Liste As List(Of Object)

        Friend Sub New(liste As IEnumerable(Of Object))
            Me.Liste = liste.ToList()
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Liste.Count
            End Get
        End Property
    End Class

    Public Class ChartSeries
        Friend Punkte As New List(Of ChartPoint)

        Public Function Points(Optional Index As Object = Nothing) As Object
            ' As with SeriesCollection, the returned list offers only Count.
            If Index Is Nothing Then Return New ChartList(Punkte)
            ' An index outside the list fails with the List's exception, not a COMException.
            Return Punkte(CInt(Index) - 1)
        End Function
    End Class

    Public Class ChartPoint
        ''' <summary>Füllung und Linie des Punkts (eine Form ohne Folie trägt sie); Interior ist dieselbe Füllung.</summary>
        Public ReadOnly Property Format As New PptShape

        Public ReadOnly Property Interior As ChartInterior
            Get
                Return New ChartInterior(Format)
            End Get
        End Property
    End Class

    Public Class ChartInterior
        Private ReadOnly Punkt As PptShape

        Friend Sub New(punkt As PptShape)
            Me.Punkt = punkt
        End Sub

        Public Property Color As Integer
            Get
                Return Punkt.Fill.ForeColor.RGB
            End Get
            Set(value As Integer)
                Punkt.Fill.ForeColor.RGB = value
            End Set
        End Property
    End Class

End Namespace
