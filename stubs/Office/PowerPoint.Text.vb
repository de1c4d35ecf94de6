' Stand-in for PowerPoint's text (TextFrame, TextRange, Font, ParagraphFormat, BulletFormat, Ruler, ActionSettings)
' and Office's TextFrame2/TextRange2/Font2/ParagraphFormat2 on the same text. Every character carries its own
' font and paragraph format; what PowerPoint measures (lines, autofit) is estimated from text length and size.
Imports Microsoft.Office.Core

Namespace Microsoft.Office.Interop.PowerPoint

    Friend Class Schrift
        Public Name As String = "Calibri", NameAscii As String = "Calibri", NameOther As String = "Calibri"
        Public Groesse As Single = 18
        Public Fett, Kursiv, Relief, AutoDrehen, Grossbuchstaben As MsoTriState
        Public Versatz As Single
        Public Unterstrich, Streichung, WeicheKante As Integer
        Public Sprache As MsoLanguageID = MsoLanguageID.msoLanguageIDGerman
        Public Farbe As New Farbe
        Public TextFuellung As New Fuellung
        Public Schatt As New Schatten, Eff As New Effekte
        Public Aktion(1) As Integer, Unteradresse(1) As String

        Public Sub New()
            TextFuellung.Vorder = Farbe
        End Sub

        Public Function Kopie() As Schrift
            Dim k = DirectCast(MemberwiseClone(), Schrift)
            k.Farbe = Farbe.Kopie() : k.TextFuellung = TextFuellung.Kopie() : k.TextFuellung.Vorder = k.Farbe
            k.Schatt = DirectCast(Schatt.Kopie(), Schatten) : k.Eff = Eff.Kopie()
            k.Aktion = DirectCast(Aktion.Clone(), Integer()) : k.Unteradresse = DirectCast(Unteradresse.Clone(), String())
            Return k
        End Function
    End Class

    Friend Class Absatz
        Public Ausrichtung As PpParagraphAlignment = PpParagraphAlignment.ppAlignLeft
        Public Grundlinie As PpBaselineAlignment = PpBaselineAlignment.ppBaselineAlignAuto
        Public RegelVor, RegelNach, RegelInnen As MsoTriState
        Public AbstandVor, AbstandNach As Single, AbstandInnen As Single = 1
        Public Ebene As Integer = 1
        Public ErsteZeile, Einzug As Single
        Public Aufzaehlung As MsoTriState
        Public Zeichen As Integer = 8226
        Public AufzSchrift As New Schrift
        Public Bild As String = ""

        Public Sub New()
            RegelVor = MsoTriState.msoTrue : RegelNach = MsoTriState.msoTrue : RegelInnen = MsoTriState.msoTrue
        End Sub

        Public Function Kopie() As Absatz
            Dim k = DirectCast(MemberwiseClone(), Absatz)
            k.AufzSchrift = AufzSchrift.Kopie()
            Return k
        End Function
    End Class

    ''' <summary>Format eines Zeichens: Schrift und Absatzformat seines Absatzes.</summary>
    Friend Class Zeichen
        Public S As New Schrift, A As New Absatz

        Public Function Kopie() As Zeichen
            Return New Zeichen With {.S = S.Kopie(), .A = A.Kopie()}
        End Function
    End Class

    ''' <summary>Text mit einem Format je Zeichen; Ende ist das Format der Endmarke (gilt für leeren und angehängten Text).</summary>
    Friend Class TextKoerper
        Public Text As String = ""
        Public Formate As New List(Of Zeichen)
        Public Ende As New Zeichen

        Public Function An(p As Integer) As Zeichen
            Return If(p < Formate.Count, Formate(p), Ende)
        End Function

        ''' <summary>Eingefügter Text übernimmt das Format des ersetzten oder des vorangehenden Zeichens;
        ''' vbCrLf und vbLf werden wie in PowerPoint zu Absatzmarken. Liefert die eingefügte Länge.</summary>
        Public Function Ersetzen(s As Integer, l As Integer, neu As String) As Integer
            neu = neu.Replace(vbCrLf, vbCr).Replace(vbLf, vbCr)
            Dim vorlage = If(l > 0 OrElse s = 0 OrElse (s < Text.Length AndAlso Text(s - 1) = vbCr), An(s), Formate(s - 1))
            Text = Text.Remove(s, l).Insert(s, neu)
            Formate.RemoveRange(s, l)
            Formate.InsertRange(s, neu.Select(Function(c) vorlage.Kopie()))
            Return neu.Length
        End Function

        ''' <summary>Absätze (bzw. Zeilen) als {Anfang, Länge samt Trennzeichen}.</summary>
        Public Function Abschnitte(trenner As Char()) As List(Of Integer())
            Dim liste As New List(Of Integer()), p = 0
            For i = 0 To Text.Length - 1
                If trenner.Contains(Text(i)) Then liste.Add({p, i - p + 1}) : p = i + 1
            Next
            liste.Add({p, Text.Length - p})
            Return liste
        End Function

        Public Function Kopie() As TextKoerper
            Return New TextKoerper With {.Text = Text, .Formate = Formate.Select(Function(z) z.Kopie()).ToList(), .Ende = Ende.Kopie()}
        End Function
    End Class

    Public Class PptRulerLevel
        Implements RulerLevel
        Public Property FirstMargin As Single Implements RulerLevel.FirstMargin
        Public Property LeftMargin As Single Implements RulerLevel.LeftMargin
    End Class

    ''' <summary>Textrahmen einer Form; zugleich ihr Lineal (Ruler, RulerLevels).</summary>
    Public Class PptTextFrame
        Implements TextFrame, Ruler, RulerLevels
        Friend Form As PptShape
        Friend K As New TextKoerper
        Friend Autom As MsoAutoSize = MsoAutoSize.msoAutoSizeNone
        Friend Umbruch As MsoTriState = MsoTriState.msoTrue
        Friend Waagrecht As MsoHorizontalAnchor = MsoHorizontalAnchor.msoAnchorNone
        Friend Senkrecht As MsoVerticalAnchor = MsoVerticalAnchor.msoAnchorTop
        Friend Richtung As MsoTextOrientation = MsoTextOrientation.msoTextOrientationHorizontal
        Friend RandL As Single = 7.2, RandR As Single = 7.2, RandO As Single = 3.6, RandU As Single = 3.6
        Friend Eff As New Effekte
        Friend Ebenen As PptRulerLevel() = Enumerable.Range(0, 5).Select(Function(i) New PptRulerLevel).ToArray()

        Friend Sub New(form As PptShape)
            Me.Form = form
        End Sub

        Friend Function Kopie(form As PptShape) As PptTextFrame
            Dim neu = DirectCast(MemberwiseClone(), PptTextFrame)
            neu.Form = form : neu.K = K.Kopie() : neu.Eff = Eff.Kopie()
            neu.Ebenen = Ebenen.Select(Function(e) New PptRulerLevel With {.FirstMargin = e.FirstMargin, .LeftMargin = e.LeftMargin}).ToArray()
            Return neu
        End Function

        ''' <summary>Geschätzte Texthöhe: je Zeile 1,2 × Schriftgröße, Zeichenbreite halbe Schriftgröße.</summary>
        Friend Function TextHoehe() As Single
            Dim h = RandO + RandU
            For Each a In K.Abschnitte({ChrW(13)})
                Dim g = K.An(a(0)).S.Groesse
                Dim nutz = Math.Max(1, Form.B - RandL - RandR)
                Dim zeilen = K.Text.Substring(a(0), a(1)).TrimEnd(ChrW(13)).Split(ChrW(11)).Sum(Function(z) If(Umbruch = MsoTriState.msoFalse, 1, Math.Max(1, CInt(Math.Ceiling(z.Length * g * 0.5 / nutz)))))
                h += zeilen * g * 1.2!
            Next
            Return h
        End Function

        Friend Function TextBreite() As Single
            Return RandL + RandR + K.Abschnitte({ChrW(13), ChrW(11)}).Max(Function(a) K.Text.Substring(a(0), a(1)).TrimEnd(ChrW(13), ChrW(11)).Length * K.An(a(0)).S.Groesse * 0.5!)
        End Function

        Public ReadOnly Property TextRange As TextRange Implements TextFrame.TextRange
            Get
                Return New PptTextRange(Me, 0, 0, " "c, True)
            End Get
        End Property

        Public ReadOnly Property HasText As MsoTriState Implements TextFrame.HasText
            Get
                Return Tri(K.Text.Length > 0)
            End Get
        End Property

        Public Property AutoSize As PpAutoSize Implements TextFrame.AutoSize
            Get
                Return CType(Autom, PpAutoSize)
            End Get
            Set(value As PpAutoSize)
                Autom = CType(value, MsoAutoSize)
            End Set
        End Property

        Public Property WordWrap As MsoTriState Implements TextFrame.WordWrap
            Get
                Return Umbruch
            End Get
            Set(value As MsoTriState)
                Umbruch = value
            End Set
        End Property

        Public Property HorizontalAnchor As MsoHorizontalAnchor Implements TextFrame.HorizontalAnchor
            Get
                Return Waagrecht
            End Get
            Set(value As MsoHorizontalAnchor)
                Waagrecht = value
            End Set
        End Property

        Public Property VerticalAnchor As MsoVerticalAnchor Implements TextFrame.VerticalAnchor
            Get
                Return Senkrecht
            End Get
            Set(value As MsoVerticalAnchor)
                Senkrecht = value
            End Set
        End Property

        Public Property MarginLeft As Single Implements TextFrame.MarginLeft
            Get
                Return RandL
            End Get
            Set(value As Single)
                RandL = value
            End Set
        End Property

        Public Property MarginRight As Single Implements TextFrame.MarginRight
            Get
                Return RandR
            End Get
            Set(value As Single)
                RandR = value
            End Set
        End Property

        Public Property MarginTop As Single Implements TextFrame.MarginTop
            Get
                Return RandO
            End Get
            Set(value As Single)
                RandO = value
            End Set
        End Property

        Public Property MarginBottom As Single Implements TextFrame.MarginBottom
            Get
                Return RandU
            End Get
            Set(value As Single)
                RandU = value
            End Set
        End Property

        Public ReadOnly Property Ruler As Ruler Implements TextFrame.Ruler
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property Levels As RulerLevels Implements Ruler.Levels
            Get
                Return Me
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Integer) As RulerLevel Implements RulerLevels.Item
            Get
                Return Ebenen(Index - 1)
            End Get
        End Property
    End Class

    ''' <summary>Office-Sicht (TextFrame2) auf denselben Textrahmen.</summary>
    Public Class PptTextFrame2
        Implements TextFrame2
        Private ReadOnly R As PptTextFrame

        Friend Sub New(rahmen As PptTextFrame)
            R = rahmen
        End Sub

        Public Property AutoSize As MsoAutoSize Implements TextFrame2.AutoSize
            Get
                Return R.Autom
            End Get
            Set(value As MsoAutoSize)
                R.Autom = value
            End Set
        End Property

        Public Property Orientation As MsoTextOrientation Implements TextFrame2.Orientation
            Get
                Return R.Richtung
            End Get
            Set(value As MsoTextOrientation)
                R.Richtung = value
            End Set
        End Property

        Public ReadOnly Property TextRange As TextRange2 Implements TextFrame2.TextRange
            Get
                Return New PptTextRange2(New PptTextRange(R, 0, 0, " "c, True))
            End Get
        End Property

        Public ReadOnly Property ThreeD As ThreeDFormat Implements TextFrame2.ThreeD
            Get
                Return New PptEffect(Function() New List(Of Effekte) From {R.Eff})
            End Get
        End Property

        Public Property VerticalAnchor As MsoVerticalAnchor Implements TextFrame2.VerticalAnchor
            Get
                Return R.Senkrecht
            End Get
            Set(value As MsoVerticalAnchor)
                R.Senkrecht = value
            End Set
        End Property

        Public Property WordWrap As MsoTriState Implements TextFrame2.WordWrap
            Get
                Return R.Umbruch
            End Get
            Set(value As MsoTriState)
                R.Umbruch = value
            End Set
        End Property
    End Class

    ''' <summary>Textbereich: Anfang/Länge im Text eines Rahmens; ein ganzer Bereich wächst mit dem Text.
    ''' Weitere: die übrigen Formen einer Auswahl mehrerer Formen (Formate gelten für alle).</summary>
    Public Class PptTextRange
        Implements TextRange
        Friend ReadOnly R As PptTextFrame
        Friend ReadOnly Start As Integer
        Private _Laenge As Integer
        Private ReadOnly Ganz As Boolean
        Private ReadOnly Einheit As Char
        Friend Weitere As New List(Of PptTextRange)

        Friend Sub New(rahmen As PptTextFrame, start As Integer, laenge As Integer, Optional einheit As Char = " "c, Optional ganz As Boolean = False)
            R = rahmen : Me.Start = start : _Laenge = laenge : Me.Einheit = einheit : Me.Ganz = ganz
        End Sub

        Private ReadOnly Property K As TextKoerper
            Get
                Return R.K
            End Get
        End Property

        Friend ReadOnly Property Laenge As Integer
            Get
                Return If(Ganz, K.Text.Length, _Laenge)
            End Get
        End Property

        ''' <summary>Formate der Zeichen im Bereich (leer: das Zeichen an der Stelle; bis zum Ende: auch die Endmarke).</summary>
        Friend Function ZeichenListe() As List(Of Zeichen)
            Dim z = If(Laenge = 0, New List(Of Zeichen) From {K.An(Start)}, K.Formate.GetRange(Start, Laenge))
            If Laenge > 0 AndAlso Start + Laenge >= K.Text.Length Then z.Add(K.Ende)
            For Each w In Weitere : z.AddRange(w.ZeichenListe()) : Next
            Return z
        End Function

        ''' <summary>Formate aller Zeichen der berührten Absätze.</summary>
        Friend Function AbsatzListe() As List(Of Zeichen)
            Dim t = Teile({ChrW(13)})
            Dim a = t(0)(0), e = t.Last()(0) + t.Last()(1)
            Dim z = K.Formate.GetRange(a, e - a)
            If e >= K.Text.Length Then z.Add(K.Ende)
            For Each w In Weitere : z.AddRange(w.AbsatzListe()) : Next
            Return z
        End Function

        Private Function Teile(trenner As Char()) As List(Of Integer())
            Return K.Abschnitte(trenner).Where(Function(a) If(Laenge = 0, a(0) <= Start AndAlso Start <= a(0) + a(1), a(0) < Start + Laenge AndAlso a(0) + a(1) > Start)).Take(If(Laenge = 0, 1, Integer.MaxValue)).ToList()
        End Function

        ''' <summary>Start/Length wie in PowerPoint: Start -1 = alle, Length -1 = eins.</summary>
        Private Function Unterbereich(t As List(Of Integer()), s As Integer, l As Integer, einheit As Char) As PptTextRange
            If s = -1 Then s = 1 : l = t.Count
            If l = -1 Then l = 1
            If s > t.Count Then Return New PptTextRange(R, Start + Laenge, 0, einheit)
            Dim letzter = t(Math.Min(s + l - 1, t.Count) - 1)
            Return New PptTextRange(R, t(s - 1)(0), letzter(0) + letzter(1) - t(s - 1)(0), einheit)
        End Function

        Public Property Text As String Implements TextRange.Text
            Get
                Return K.Text.Substring(Start, Laenge) & String.Concat(Weitere.Select(Function(w) vbCr & w.Text))
            End Get
            Set(value As String)
                _Laenge = K.Ersetzen(Start, Laenge, value)
            End Set
        End Property

        Public ReadOnly Property Length As Integer Implements TextRange.Length
            Get
                Return Laenge
            End Get
        End Property

        Public ReadOnly Property Count As Integer Implements TextRange.Count
            Get
                ' Ein leerer Text hat wie in PowerPoint keinen Absatz und keine Zeile.
                If K.Text = "" AndAlso (Einheit = "A"c OrElse Einheit = "Z"c) Then Return 0
                Select Case Einheit
                    Case "A"c : Return Teile({ChrW(13)}).Count
                    Case "Z"c : Return Teile({ChrW(13), ChrW(11)}).Count
                    Case "C"c : Return Laenge
                    Case Else : Return 1
                End Select
            End Get
        End Property

        Public ReadOnly Property Font As Font Implements TextRange.Font
            Get
                Return New PptFont(Function() ZeichenListe().Select(Function(z) z.S).ToList(), AddressOf R.Form.Thema)
            End Get
        End Property

        Public ReadOnly Property ParagraphFormat As ParagraphFormat Implements TextRange.ParagraphFormat
            Get
                Return New PptParagraphFormat(Function() AbsatzListe().Select(Function(z) z.A).ToList(), AddressOf R.Form.Thema)
            End Get
        End Property

        Public Property IndentLevel As Integer Implements TextRange.IndentLevel
            Get
                Return AbsatzListe()(0).A.Ebene
            End Get
            Set(value As Integer)
                For Each z In AbsatzListe() : z.A.Ebene = value : Next
            End Set
        End Property

        Public Property LanguageID As MsoLanguageID Implements TextRange.LanguageID
            Get
                Return ZeichenListe()(0).S.Sprache
            End Get
            Set(value As MsoLanguageID)
                For Each z In ZeichenListe() : z.S.Sprache = value : Next
            End Set
        End Property

        ''' <summary>Aktionen (Hyperlinks) des Bereichs.</summary>
        Public ReadOnly Property ActionSettings As PptActionSettings
            Get
                Return New PptActionSettings(Me)
            End Get
        End Property

        Public Function Characters(Optional Start As Integer = -1, Optional Length As Integer = -1) As TextRange Implements TextRange.Characters
            If Start = -1 Then Return New PptTextRange(R, Me.Start, Laenge, "C"c)
            If Length = -1 Then Length = 1
            Dim a = Math.Min(Me.Start + Start - 1, Me.Start + Laenge)
            Return New PptTextRange(R, a, Math.Max(0, Math.Min(Length, Me.Start + Laenge - a)), "C"c)
        End Function

        Public Function Paragraphs(Optional Start As Integer = -1, Optional Length As Integer = -1) As TextRange Implements TextRange.Paragraphs
            Return Unterbereich(Teile({ChrW(13)}), Start, Length, "A"c)
        End Function

        ''' <summary>Zeilen: Absätze und Zeilenumbrüche (kein Umbruch nach Breite).</summary>
        Public Function Lines(Optional Start As Integer = -1, Optional Length As Integer = -1) As TextRange Implements TextRange.Lines
            Return Unterbereich(Teile({ChrW(13), ChrW(11)}), Start, Length, "Z"c)
        End Function

        ''' <summary>Der Bereich ohne folgende Leerzeichen und Absatzmarken.</summary>
        Public Function TrimText() As TextRange Implements TextRange.TrimText
            Return New PptTextRange(R, Start, K.Text.Substring(Start, Laenge).TrimEnd(" "c, ChrW(9), ChrW(13), ChrW(11)).Length)
        End Function

        Public Function InsertAfter(Optional NewText As String = "") As TextRange Implements TextRange.InsertAfter
            Dim p = Start + Laenge
            Return New PptTextRange(R, p, K.Ersetzen(p, 0, NewText))
        End Function

        Public Function InsertSymbol(FontName As String, CharNumber As Integer, Optional Unicode As MsoTriState = MsoTriState.msoFalse) As TextRange Implements TextRange.InsertSymbol
            ' The Unicode argument is ignored. ChrW always reads CharNumber as a Unicode code
            ' point, whereas PowerPoint uses that argument to decide how CharNumber is read.
            Text = ChrW(CharNumber)
            Dim neu As New PptTextRange(R, Start, 1)
            neu.Font.Name = FontName
            Return neu
        End Function

        ''' <summary>Fügt den Text der Zwischenablage an Stelle des Bereichs ein.</summary>
        Public Function PasteSpecial(Optional DataType As PpPasteDataType = PpPasteDataType.ppPasteDefault) As TextRange Implements TextRange.PasteSpecial
            ' DataType is ignored, and only the session's stored plain text is pasted. PowerPoint
            ' instead pastes the clipboard content in the requested format.
            If Sitzung.AblageText = "" Then Throw Fehler("TextRange.PasteSpecial : Invalid request. Clipboard is empty or contains data which may not be pasted here.")
            Text = Sitzung.AblageText
            Return New PptTextRange(R, Start, Laenge)
        End Function

        Public Sub Delete() Implements TextRange.Delete
            Text = ""
        End Sub

        Public Sub [Select]() Implements TextRange.Select
            Sitzung.TextWaehlen(Me)
        End Sub
    End Class

    Public Class PptActionSettings
        Private ReadOnly Bereich As PptTextRange

        Friend Sub New(bereich As PptTextRange)
            Me.Bereich = bereich
        End Sub

        Default Public ReadOnly Property Item(Index As PpMouseActivation) As PptActionSetting
            Get
                Return New PptActionSetting(Bereich, Index - 1)
            End Get
        End Property
    End Class

    Public Class PptActionSetting
        Private ReadOnly Bereich As PptTextRange, I As Integer

        Friend Sub New(bereich As PptTextRange, index As Integer)
            Me.Bereich = bereich : I = index
        End Sub

        Public Property Action As PpActionType
            Get
                Return CType(Bereich.ZeichenListe()(0).S.Aktion(I), PpActionType)
            End Get
            Set(value As PpActionType)
                For Each z In Bereich.ZeichenListe() : z.S.Aktion(I) = value : Next
            End Set
        End Property

        Public ReadOnly Property Hyperlink As PptHyperlink
            Get
                Return New PptHyperlink(Bereich, I)
            End Get
        End Property
    End Class

    Public Class PptHyperlink
        Private ReadOnly Bereich As PptTextRange, I As Integer

        Friend Sub New(bereich As PptTextRange, index As Integer)
            Me.Bereich = bereich : I = index
        End Sub

        ''' <summary>Ziel innerhalb der Präsentation (z. B. Folien-Id).</summary>
        Public Property SubAddress As String
            Get
                Return Bereich.ZeichenListe()(0).S.Unteradresse(I)
            End Get
            Set(value As String)
                For Each z In Bereich.ZeichenListe() : z.S.Unteradresse(I) = value : Next
            End Set
        End Property

        Public Sub Delete()
            For Each z In Bereich.ZeichenListe()
                z.S.Unteradresse(I) = Nothing : z.S.Aktion(I) = 0
            Next
        End Sub
    End Class

    Public Class PptTextRange2
        Implements TextRange2
        Private ReadOnly Bereich As PptTextRange

        Friend Sub New(bereich As PptTextRange)
            Me.Bereich = bereich
        End Sub

        Public ReadOnly Property Font As Font2 Implements TextRange2.Font
            Get
                Return New PptFont2(Function() Bereich.ZeichenListe().Select(Function(z) z.S).ToList(), AddressOf Bereich.R.Form.Thema)
            End Get
        End Property

        Public ReadOnly Property ParagraphFormat As ParagraphFormat2 Implements TextRange2.ParagraphFormat
            Get
                Return DirectCast(Bereich.ParagraphFormat, PptParagraphFormat)
            End Get
        End Property
    End Class

    Public Class PptFont
        Implements Font
        Private ReadOnly Ziele As Func(Of List(Of Schrift)), Thema As Func(Of PptTheme)

        Friend Sub New(ziele As Func(Of List(Of Schrift)), thema As Func(Of PptTheme))
            Me.Ziele = ziele
            Me.Thema = thema
        End Sub

        Public Property Name As String Implements Font.Name
            Get
                ' Each getter in this stub reads only the first target's value, so a range with
                ' mixed formatting reports that first value, unlike PowerPoint, which reports
                ' msoTriStateMixed for tri-state properties such as Bold.
                Return Ziele()(0).Name
            End Get
            Set(value As String)
                For Each s In Ziele() : s.Name = value : s.NameAscii = value : Next
            End Set
        End Property

        Public Property NameAscii As String Implements Font.NameAscii
            Get
                Return Ziele()(0).NameAscii
            End Get
            Set(value As String)
                For Each s In Ziele() : s.NameAscii = value : s.Name = value : Next
            End Set
        End Property

        Public Property NameOther As String Implements Font.NameOther
            Get
                Return Ziele()(0).NameOther
            End Get
            Set(value As String)
                For Each s In Ziele() : s.NameOther = value : Next
            End Set
        End Property

        Public Property Size As Single Implements Font.Size
            Get
                Return Ziele()(0).Groesse
            End Get
            Set(value As Single)
                For Each s In Ziele() : s.Groesse = value : Next
            End Set
        End Property

        Public Property Bold As MsoTriState Implements Font.Bold
            Get
                Return Ziele()(0).Fett
            End Get
            Set(value As MsoTriState)
                For Each s In Ziele() : s.Fett = value : Next
            End Set
        End Property

        Public Property Italic As MsoTriState Implements Font.Italic
            Get
                Return Ziele()(0).Kursiv
            End Get
            Set(value As MsoTriState)
                For Each s In Ziele() : s.Kursiv = value : Next
            End Set
        End Property

        ''' <summary>Einfach unterstrichen (Office: msoUnderlineSingleLine = 2).</summary>
        Public Property Underline As MsoTriState Implements Font.Underline
            Get
                Return Tri(Ziele()(0).Unterstrich <> 0)
            End Get
            Set(value As MsoTriState)
                For Each s In Ziele() : s.Unterstrich = If(value = MsoTriState.msoFalse, 0, 2) : Next
            End Set
        End Property

        Public Property Shadow As MsoTriState Implements Font.Shadow
            Get
                Return Ziele()(0).Schatt.Sichtbar
            End Get
            Set(value As MsoTriState)
                For Each s In Ziele() : s.Schatt.Sichtbar = value : Next
            End Set
        End Property

        Public Property Emboss As MsoTriState Implements Font.Emboss
            Get
                Return Ziele()(0).Relief
            End Get
            Set(value As MsoTriState)
                For Each s In Ziele() : s.Relief = value : Next
            End Set
        End Property

        Public Property BaselineOffset As Single Implements Font.BaselineOffset
            Get
                Return Ziele()(0).Versatz
            End Get
            Set(value As Single)
                For Each s In Ziele() : s.Versatz = value : Next
            End Set
        End Property

        Public Property AutoRotateNumbers As MsoTriState Implements Font.AutoRotateNumbers
            Get
                Return Ziele()(0).AutoDrehen
            End Get
            Set(value As MsoTriState)
                For Each s In Ziele() : s.AutoDrehen = value : Next
            End Set
        End Property

        Public ReadOnly Property Color As ColorFormat Implements Font.Color
            Get
                Return New PptColor(Alle(Ziele(), Function(s) s.Farbe), Thema)
            End Get
        End Property
    End Class

    ''' <summary>Office-Sicht (Font2) auf dieselben Zeichen: Durch-, Unterstreichung und Hoch/Tief teilen sich die Felder mit Font.</summary>
    Public Class PptFont2
        Implements Font2
        Private ReadOnly Ziele As Func(Of List(Of Schrift)), Thema As Func(Of PptTheme)

        Friend Sub New(ziele As Func(Of List(Of Schrift)), thema As Func(Of PptTheme))
            Me.Ziele = ziele
            Me.Thema = thema
        End Sub

        Public Property Allcaps As MsoTriState Implements Font2.Allcaps
            Get
                Return Ziele()(0).Grossbuchstaben
            End Get
            Set(value As MsoTriState)
                For Each s In Ziele() : s.Grossbuchstaben = value : Next
            End Set
        End Property

        Public Property Strike As MsoTextStrike Implements Font2.Strike
            Get
                Return CType(Ziele()(0).Streichung, MsoTextStrike)
            End Get
            Set(value As MsoTextStrike)
                For Each s In Ziele() : s.Streichung = value : Next
            End Set
        End Property

        Public Property StrikeThrough As MsoTriState Implements Font2.StrikeThrough
            Get
                Return Tri(Ziele()(0).Streichung = 1)
            End Get
            Set(value As MsoTriState)
                Strike = CType(If(value = MsoTriState.msoFalse, 0, 1), MsoTextStrike)
            End Set
        End Property

        Public Property DoubleStrikeThrough As MsoTriState Implements Font2.DoubleStrikeThrough
            Get
                Return Tri(Ziele()(0).Streichung = 2)
            End Get
            Set(value As MsoTriState)
                Strike = CType(If(value = MsoTriState.msoFalse, 0, 2), MsoTextStrike)
            End Set
        End Property

        Public Property Subscript As MsoTriState Implements Font2.Subscript
            Get
                Return Tri(Ziele()(0).Versatz < 0)
            End Get
            Set(value As MsoTriState)
                For Each s In Ziele() : s.Versatz = If(value = MsoTriState.msoFalse, Math.Max(0, s.Versatz), -0.25!) : Next
            End Set
        End Property

        Public Property Superscript As MsoTriState Implements Font2.Superscript
            Get
                Return Tri(Ziele()(0).Versatz > 0)
            End Get
            Set(value As MsoTriState)
                For Each s In Ziele() : s.Versatz = If(value = MsoTriState.msoFalse, Math.Min(0, s.Versatz), 0.3!) : Next
            End Set
        End Property

        Public Property UnderlineStyle As MsoTextUnderlineType Implements Font2.UnderlineStyle
            Get
                Return CType(Ziele()(0).Unterstrich, MsoTextUnderlineType)
            End Get
            Set(value As MsoTextUnderlineType)
                For Each s In Ziele() : s.Unterstrich = value : Next
            End Set
        End Property

        Public Property SoftEdgeFormat As MsoSoftEdgeType Implements Font2.SoftEdgeFormat
            Get
                Return CType(Ziele()(0).WeicheKante, MsoSoftEdgeType)
            End Get
            Set(value As MsoSoftEdgeType)
                For Each s In Ziele() : s.WeicheKante = value : Next
            End Set
        End Property

        Public ReadOnly Property Fill As Core.FillFormat Implements Font2.Fill
            Get
                Return New PptFill(Alle(Ziele(), Function(s) s.TextFuellung), Thema)
            End Get
        End Property

        Public ReadOnly Property Glow As GlowFormat Implements Font2.Glow
            Get
                Return New PptEffect(Alle(Ziele(), Function(s) s.Eff))
            End Get
        End Property

        Public ReadOnly Property Reflection As ReflectionFormat Implements Font2.Reflection
            Get
                Return New PptEffect(Alle(Ziele(), Function(s) s.Eff))
            End Get
        End Property

        Public ReadOnly Property Shadow As Core.ShadowFormat Implements Font2.Shadow
            Get
                Return New PptShadow(Alle(Ziele(), Function(s) s.Schatt), Thema)
            End Get
        End Property
    End Class

    ''' <summary>Absatzformat (PowerPoint) und ParagraphFormat2 (Office) derselben Absätze.</summary>
    Public Class PptParagraphFormat
        Implements ParagraphFormat, ParagraphFormat2, BulletFormat
        Private ReadOnly Ziele As Func(Of List(Of Absatz)), Thema As Func(Of PptTheme)

        Friend Sub New(ziele As Func(Of List(Of Absatz)), thema As Func(Of PptTheme))
            Me.Ziele = ziele
            Me.Thema = thema
        End Sub

        Public Property Alignment As PpParagraphAlignment Implements ParagraphFormat.Alignment
            Get
                ' Each getter here reads only the first paragraph's value, so paragraphs with
                ' different settings report the first one, unlike PowerPoint, which reports a
                ' mixed value such as ppAlignmentMixed.
                Return Ziele()(0).Ausrichtung
            End Get
            Set(value As PpParagraphAlignment)
                For Each a In Ziele() : a.Ausrichtung = value : Next
            End Set
        End Property

        Public Property BaseLineAlignment As PpBaselineAlignment Implements ParagraphFormat.BaseLineAlignment
            Get
                Return Ziele()(0).Grundlinie
            End Get
            Set(value As PpBaselineAlignment)
                For Each a In Ziele() : a.Grundlinie = value : Next
            End Set
        End Property

        Public ReadOnly Property Bullet As BulletFormat Implements ParagraphFormat.Bullet
            Get
                Return Me
            End Get
        End Property

        Public Property LineRuleAfter As MsoTriState Implements ParagraphFormat.LineRuleAfter
            Get
                Return Ziele()(0).RegelNach
            End Get
            Set(value As MsoTriState)
                For Each a In Ziele() : a.RegelNach = value : Next
            End Set
        End Property

        Public Property LineRuleBefore As MsoTriState Implements ParagraphFormat.LineRuleBefore
            Get
                Return Ziele()(0).RegelVor
            End Get
            Set(value As MsoTriState)
                For Each a In Ziele() : a.RegelVor = value : Next
            End Set
        End Property

        Public Property LineRuleWithin As MsoTriState Implements ParagraphFormat.LineRuleWithin
            Get
                Return Ziele()(0).RegelInnen
            End Get
            Set(value As MsoTriState)
                For Each a In Ziele() : a.RegelInnen = value : Next
            End Set
        End Property

        Public Property SpaceAfter As Single Implements ParagraphFormat.SpaceAfter
            Get
                Return Ziele()(0).AbstandNach
            End Get
            Set(value As Single)
                For Each a In Ziele() : a.AbstandNach = value : Next
            End Set
        End Property

        Public Property SpaceBefore As Single Implements ParagraphFormat.SpaceBefore
            Get
                Return Ziele()(0).AbstandVor
            End Get
            Set(value As Single)
                For Each a In Ziele() : a.AbstandVor = value : Next
            End Set
        End Property

        Public Property SpaceWithin As Single Implements ParagraphFormat.SpaceWithin
            Get
                Return Ziele()(0).AbstandInnen
            End Get
            Set(value As Single)
                For Each a In Ziele() : a.AbstandInnen = value : Next
            End Set
        End Property

        Public Property FirstLineIndent As Single Implements ParagraphFormat2.FirstLineIndent
            Get
                Return Ziele()(0).ErsteZeile
            End Get
            Set(value As Single)
                For Each a In Ziele() : a.ErsteZeile = value : Next
            End Set
        End Property

        Public Property LeftIndent As Single Implements ParagraphFormat2.LeftIndent
            Get
                Return Ziele()(0).Einzug
            End Get
            Set(value As Single)
                For Each a In Ziele() : a.Einzug = value : Next
            End Set
        End Property

        ''' <summary>Aufzählungszeichen (BulletFormat): sichtbar, Zeichen, eigene Schrift, Bild.</summary>
        Public Property Visible As MsoTriState Implements BulletFormat.Visible
            Get
                Return Ziele()(0).Aufzaehlung
            End Get
            Set(value As MsoTriState)
                For Each a In Ziele() : a.Aufzaehlung = value : Next
            End Set
        End Property

        Public Property Character As Integer Implements BulletFormat.Character
            Get
                Return Ziele()(0).Zeichen
            End Get
            Set(value As Integer)
                For Each a In Ziele()
                    a.Zeichen = value : a.Bild = "" : a.Aufzaehlung = MsoTriState.msoTrue
                Next
            End Set
        End Property

        Public ReadOnly Property Font As Font Implements BulletFormat.Font
            Get
                Return New PptFont(Alle(Ziele(), Function(a) a.AufzSchrift), Thema)
            End Get
        End Property

        Public Sub Picture(Picture As String) Implements BulletFormat.Picture
            For Each a In Ziele()
                a.Bild = Picture : a.Aufzaehlung = MsoTriState.msoTrue
            Next
        End Sub
    End Class

End Namespace
