' Turns the position of an item in four ribbon galleries (signs, maps, flags, misc) into its
' preview image, its screentip and the insert action run when it is picked, and adds helpers for
' ribbon load, embedded resource text, the active slide and the view state. Every gallery callback
' takes the gallery from control.Id and a zero-based index from Office, then adds 1 to reach its
' case or table row. So item n must mean the same thing in GetItemImage, getItemScreentip and
' galleryOnAction, and adding, removing or reordering an item means changing all three together.
' Ribbon_Load keeps the IRibbonUI and hooks presentation-close events on ppt. Ansicht_check_OK
' returns "IO" when the window is ready for slide work and hands every other case to
' Ansicht_changeViewType_toslide.
Imports Office = Microsoft.Office.Core
Imports System.Drawing

Partial Public Class Ribbon
    Implements Office.IRibbonExtensibility


#Region "Ribbon Callbacks"


#Region "Galerien"

    ''' <summary>
    ''' Office calls this once per gallery item. control.Id picks the gallery and itemIndex + 1
    ''' picks the case, so itemIndex 0 gives Case 1. Some entries are shrunk to square thumbnails
    ''' through Vorschau: 32 px for signs 6 to 15, 64 px for the world map and 48 px for the misc
    ''' items. The rest are returned at the size stored in the resource. An index past the last case
    ''' gets a default image, and an unknown control Id gets Lupe_FC.
    ''' </summary>
    Public Function GetItemImage(ByVal control As Office.IRibbonControl, ByVal itemIndex As Integer) As System.Drawing.Image

        If control.Id = "gal_Schilder" Then
            Dim vorschaubilder As Image
            ' Example: itemIndex 5 gives Case 6, so Achtung_ico is scaled to 32 by 32 before it is
            ' returned.
            Select Case itemIndex + 1
                Case 1
                    vorschaubilder = My.Resources.Resource1._stop_ico
                Case 2
                    vorschaubilder = My.Resources.Resource1.noentry_ico
                Case 3
                    vorschaubilder = My.Resources.Resource1.noentry2_ico
                Case 4
                    vorschaubilder = My.Resources.Resource1.noparking_ico
                Case 5
                    vorschaubilder = My.Resources.Resource1.nolimit_ico
                Case 6
                    vorschaubilder = Vorschau(My.Resources.Resource1.Achtung_ico, 32)
                Case 7
                    vorschaubilder = Vorschau(My.Resources.Resource1.Baustelle_ico, 32)
                Case 8
                    vorschaubilder = Vorschau(My.Resources.Resource1.Parkplatz_ico, 32)
                Case 9
                    vorschaubilder = Vorschau(My.Resources.Resource1.Sackgasse_ico, 32)
                Case 10
                    vorschaubilder = Vorschau(My.Resources.Resource1.Umleitung_links_ico, 32)
                Case 11
                    vorschaubilder = Vorschau(My.Resources.Resource1.Umleitung_rechts_ico, 32)
                Case 12
                    vorschaubilder = Vorschau(My.Resources.Resource1.vorfahrt_ico, 32)
                Case 13
                    vorschaubilder = Vorschau(My.Resources.stuff.Citysign_ico, 32)
                Case 14
                    vorschaubilder = Vorschau(My.Resources.stuff.Citysign2_ico, 32)
                Case 15
                    vorschaubilder = Vorschau(My.Resources.stuff.Citysign3_ico, 32)

                ' Any index above 15, or a negative one, returns this unscaled default image
                ' rather than Nothing.
                Case Else
                    vorschaubilder = My.Resources.Resource1._Stop
            End Select
            Return vorschaubilder

        ElseIf control.Id = "gal_Karten" Then
            Dim vorschaubilder As Image
            Select Case itemIndex + 1
                Case 1
                    ' Only the world map is passed through Vorschau, at 64 px. The other three
                    ' maps are returned as stored.
                    vorschaubilder = Vorschau(My.Resources.Resource1.world, 64)
                Case 2
                    vorschaubilder = My.Resources.stuff.europa_ico
                Case 3
                    vorschaubilder = My.Resources.stuff.deutschland_ico
                Case 4
                    vorschaubilder = My.Resources.stuff.deutschland_city_ico

                Case Else
                    vorschaubilder = My.Resources.Resource1.world
            End Select
            Return vorschaubilder

        ElseIf control.Id = "gal_Flaggen" Then
            Dim vorschaubilder As Image
            ' Flags are returned unscaled. Their order here must match tooltip rows 1 to 40 in
            ' getItemScreentip and the "FlaggeN" names built in galleryOnAction.
            Select Case itemIndex + 1
                Case 1
                    vorschaubilder = My.Resources.Flaggen.belgien
                Case 2
                    vorschaubilder = My.Resources.Flaggen.brasilien
                Case 3
                    vorschaubilder = My.Resources.Flaggen.bulgarien
                Case 4
                    vorschaubilder = My.Resources.Flaggen.canada
                Case 5
                    vorschaubilder = My.Resources.Flaggen.china
                Case 6
                    vorschaubilder = My.Resources.Flaggen.daenemark
                Case 7
                    vorschaubilder = My.Resources.Flaggen.deutschland
                Case 8
                    vorschaubilder = My.Resources.Flaggen.england
                Case 9
                    vorschaubilder = My.Resources.Flaggen.europa
                Case 10
                    vorschaubilder = My.Resources.Flaggen.finnland
                Case 11
                    vorschaubilder = My.Resources.Flaggen.frankreich
                Case 12
                    vorschaubilder = My.Resources.Flaggen.griechenland
                Case 13
                    vorschaubilder = My.Resources.Flaggen.grossbritannien
                Case 14
                    vorschaubilder = My.Resources.Flaggen.indien
                Case 15
                    vorschaubilder = My.Resources.Flaggen.irland
                Case 16
                    vorschaubilder = My.Resources.Flaggen.island
                Case 17
                    vorschaubilder = My.Resources.Flaggen.israel
                Case 18
                    vorschaubilder = My.Resources.Flaggen.italien
                Case 19
                    vorschaubilder = My.Resources.Flaggen.japan
                Case 20
                    vorschaubilder = My.Resources.Flaggen.jugoslawien
                Case 21
                    vorschaubilder = My.Resources.Flaggen.luxemburg
                Case 22
                    vorschaubilder = My.Resources.Flaggen.mexiko
                Case 23
                    vorschaubilder = My.Resources.Flaggen.oestereich
                Case 24
                    vorschaubilder = My.Resources.Flaggen.olympia
                Case 25
                    vorschaubilder = My.Resources.Flaggen.polen
                Case 26
                    vorschaubilder = My.Resources.Flaggen.portugal
                Case 27
                    vorschaubilder = My.Resources.Flaggen.rumaenien
                Case 28
                    vorschaubilder = My.Resources.Flaggen.russland
                Case 29
                    vorschaubilder = My.Resources.Flaggen.schweden
                Case 30
                    vorschaubilder = My.Resources.Flaggen.schweiz02
                Case 31
                    vorschaubilder = My.Resources.Flaggen.slowakei
                Case 32
                    vorschaubilder = My.Resources.Flaggen.slowenien
                Case 33
                    vorschaubilder = My.Resources.Flaggen.spanien
                Case 34
                    vorschaubilder = My.Resources.Flaggen.suedkorea
                Case 35
                    vorschaubilder = My.Resources.Flaggen.tuerkei
                Case 36
                    vorschaubilder = My.Resources.Flaggen.un
                Case 37
                    vorschaubilder = My.Resources.Flaggen.ungarn
                Case 38
                    vorschaubilder = My.Resources.Flaggen.usa
                Case 39
                    vorschaubilder = My.Resources.Flaggen.vietnam
                Case 40
                    vorschaubilder = My.Resources.Flaggen.zypern

                Case Else
                    vorschaubilder = My.Resources.Resource1.Germany
            End Select
            Return vorschaubilder

        ElseIf control.Id = "gal_Stuff" Then
            Dim vorschaubilder As Image
            ' All eight misc items are scaled to 48 by 48. Case Else returns Lupe_FC at its own
            ' size, without Vorschau.
            Select Case itemIndex + 1
                Case 1
                    vorschaubilder = Vorschau(My.Resources.stuff.Lupe_FC, 48)
                Case 2
                    vorschaubilder = Vorschau(My.Resources.stuff.Idee_ico, 48)
                Case 3
                    vorschaubilder = Vorschau(My.Resources.stuff.Aha_ico, 48)
                Case 4
                    vorschaubilder = Vorschau(My.Resources.stuff.pin, 48)
                Case 5
                    vorschaubilder = Vorschau(My.Resources.stuff.BB_Stoerer, 48)
                Case 6
                    vorschaubilder = Vorschau(My.Resources.stuff.BB_Conclusion, 48)
                Case 7
                    vorschaubilder = Vorschau(My.Resources.stuff.BB_rechts, 48)
                Case 8
                    vorschaubilder = Vorschau(My.Resources.stuff.BB_unten, 48)
                Case Else
                    vorschaubilder = My.Resources.stuff.Lupe_FC
            End Select
            Return vorschaubilder
        Else
            ' A control Id that matches none of the four galleries still gets an image, the
            ' unscaled Lupe_FC.
            Return My.Resources.stuff.Lupe_FC
        End If


    End Function
    ''' <summary>
    ''' Passed as the GetThumbnailImageAbort callback in Vorschau. It takes no arguments and always
    ''' returns True.
    ''' </summary>
    Public Function delegat() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Returns a groesse by groesse thumbnail of bild. The size is square, so a non-square source
    ''' is stretched to fit. Example: Vorschau(x, 32) yields 32 by 32. The Using block disposes bild
    ''' once the thumbnail has been made, so the image passed in can't be used after the call. The
    ''' returned Image is a separate object.
    ''' </summary>
    Private Function Vorschau(ByVal bild As Image, ByVal groesse As Integer) As Image
        Using bild
            Return bild.GetThumbnailImage(groesse, groesse, New Image.GetThumbnailImageAbort(AddressOf delegat), IntPtr.Zero)
        End Using
    End Function
    ''' <summary>
    ''' On every call this builds a table indexed by (item number, language), with German in column
    ''' 1 and English in column 2. Row 0 and column 0 are never filled. The row is itemIndex + 1,
    ''' the same numbering as GetItemImage.
    ''' </summary>
    Public Function getItemScreentip(control As Office.IRibbonControl, _
                                    itemIndex As Integer) _
                                    As String


        If control.Id = "gal_Schilder" Then

            ' Every item of the signs gallery gets an empty screentip.
            Return ""

        ElseIf control.Id = "gal_Karten" Then
            ' VB array bounds are upper bounds, so rows 0 to 10 exist. Rows 5 to 10 stay Nothing,
            ' and an itemIndex of 10 or more raises IndexOutOfRangeException.
            Dim tooltip(10, 2) As String
            Dim lang As Integer = 1
            tooltip(1, 1) = "Welt"
            tooltip(1, 2) = "World"
            tooltip(2, 1) = "Europa"
            tooltip(2, 2) = "Europe"
            tooltip(3, 1) = "Deutschland"
            tooltip(3, 2) = "Germany"
            tooltip(4, 1) = "Deutschland Städte"
            tooltip(4, 2) = "Germany Cities"

            ' lang starts at 1, so any Sprache other than exactly "DE" or "EN" (for example "de"
            ' or empty, under the default binary compare) falls back to the German column.
            If localSettings.Default.Sprache = "DE" Then
                lang = 1
            End If

            If localSettings.Default.Sprache = "EN" Then
                lang = 2
            End If
            ' Example: itemIndex 3 with Sprache "EN" reads tooltip(4, 2) and returns "Germany
            ' Cities".
            Return tooltip(itemIndex + 1, lang)


        ElseIf control.Id = "gal_Flaggen" Then
            ' Rows 1 to 40 are filled in the same order as the flag images in GetItemImage. Rows
            ' 41 to 50 stay Nothing.
            Dim tooltip(50, 2) As String
            Dim lang As Integer = 1
            tooltip(1, 1) = "Belgien"
            tooltip(1, 2) = "Belgium"
            tooltip(2, 1) = "Brasilien"
            tooltip(2, 2) = "Brasilia"
            tooltip(3, 1) = "Bulgarien"
            tooltip(3, 2) = "Bulgaria"
            tooltip(4, 1) = "Kanada"
            tooltip(4, 2) = "Canada"
            tooltip(5, 1) = "China"
            tooltip(5, 2) = "China"
            tooltip(6, 1) = "Dänemark"
            tooltip(6, 2) = "Denmark"
            tooltip(7, 1) = "Deutschland"
            tooltip(7, 2) = "Germany"
            tooltip(8, 1) = "England"
            tooltip(8, 2) = "England"
            tooltip(9, 1) = "Europa"
            tooltip(9, 2) = "Europe"
            tooltip(10, 1) = "Finnland"
            tooltip(10, 2) = "Finland"
            tooltip(11, 1) = "Frankreich"
            tooltip(11, 2) = "France"
            tooltip(12, 1) = "Griechenland"
            tooltip(12, 2) = "Greece"
            tooltip(13, 1) = "Grossbritannien"
            tooltip(13, 2) = "Great Britain"
            tooltip(14, 1) = "Indien"
            tooltip(14, 2) = "India"
            tooltip(15, 1) = "Irland"
            tooltip(15, 2) = "Ireland"
            tooltip(16, 1) = "Island"
            tooltip(16, 2) = "Iceland"
            tooltip(17, 1) = "Israel"
            tooltip(17, 2) = "Israel"
            tooltip(18, 1) = "Italien"
            tooltip(18, 2) = "Italy"
            tooltip(19, 1) = "Japan"
            tooltip(19, 2) = "Japan"
            tooltip(20, 1) = "Jugoslawien"
            tooltip(20, 2) = "Jugoslawia"
            tooltip(21, 1) = "Luxemburg"
            tooltip(21, 2) = "Luxembourg"
            tooltip(22, 1) = "Mexiko"
            tooltip(22, 2) = "Mexico"
            tooltip(23, 1) = "Östereich"
            tooltip(23, 2) = "Austria"
            tooltip(24, 1) = "Olympia"
            tooltip(24, 2) = "Olympia"
            tooltip(25, 1) = "Polen"
            tooltip(25, 2) = "Poland"
            tooltip(26, 1) = "Portugal"
            tooltip(26, 2) = "Portugal"
            tooltip(27, 1) = "Rumänien"
            tooltip(27, 2) = "Romania"
            tooltip(28, 1) = "Russland"
            tooltip(28, 2) = "Russia"
            tooltip(29, 1) = "Schweden"
            tooltip(29, 2) = "Sweden"
            tooltip(30, 1) = "Schweiz"
            tooltip(30, 2) = "Switzerland"
            tooltip(31, 1) = "Slowakei"
            tooltip(31, 2) = "Slovakia"
            tooltip(32, 1) = "Slowenien"
            tooltip(32, 2) = "Slovenia"
            tooltip(33, 1) = "Spanien"
            tooltip(33, 2) = "Spain"
            tooltip(34, 1) = "Südkorea"
            tooltip(34, 2) = "South Korea"
            tooltip(35, 1) = "Türkei"
            tooltip(35, 2) = "Turkey"
            tooltip(36, 1) = "UN"
            tooltip(36, 2) = "UN"
            tooltip(37, 1) = "Ungarn"
            tooltip(37, 2) = "Hungary"
            tooltip(38, 1) = "USA"
            tooltip(38, 2) = "USA"
            tooltip(39, 1) = "Vietnam"
            tooltip(39, 2) = "Vietnam"
            tooltip(40, 1) = "Zypern"
            tooltip(40, 2) = "Cypres"

            If localSettings.Default.Sprache = "DE" Then
                lang = 1
            End If

            If localSettings.Default.Sprache = "EN" Then
                lang = 2
            End If
            ' Example: itemIndex 22 with Sprache "DE" reads row 23 and returns "Östereich".
            Return tooltip(itemIndex + 1, lang)

        ElseIf control.Id = "gal_Stuff" Then
            ' Rows 1 to 8 line up with the eight misc images in GetItemImage. Rows 9 and 10 have
            ' no image of their own.
            Dim tooltip(10, 2) As String
            Dim lang As Integer = 1
            tooltip(1, 1) = "Lupe"
            tooltip(1, 2) = "Magnifier"
            tooltip(2, 1) = "Idee"
            tooltip(2, 2) = "Idea"
            tooltip(3, 1) = "!"
            tooltip(3, 2) = "!"
            tooltip(4, 1) = "PIN"
            tooltip(4, 2) = "PIN"
            tooltip(5, 1) = "Störer"
            tooltip(5, 2) = "Disruptor"
            tooltip(6, 1) = "Ergebnis"
            tooltip(6, 2) = "Conclusion"
            tooltip(7, 1) = "Pfeil rechts"
            tooltip(7, 2) = "Arrow right"
            tooltip(8, 1) = "Pfeil unten"
            tooltip(8, 2) = "Arrow down"
            tooltip(9, 1) = "xx"
            tooltip(9, 2) = "xx"
            tooltip(10, 1) = "xx"
            tooltip(10, 2) = "xx"
            If localSettings.Default.Sprache = "DE" Then
                lang = 1
            End If

            If localSettings.Default.Sprache = "EN" Then
                lang = 2
            End If

            Return tooltip(itemIndex + 1, lang)
        Else
            ' An unknown control Id gets an empty screentip.
            Return ""
        End If

    End Function
    ''' <summary>
    ''' Office calls this when an item is picked, with a zero-based selectedIndex. The gallery and
    ''' selectedIndex + 1 choose between InsertGrafik (name, width, height) and Insertfromppt
    ''' (group, shape name). An index with no case inserts nothing.
    ''' </summary>
    Public Function galleryOnAction(ByVal control As Office.IRibbonControl, ByVal selectedId As String, ByVal selectedIndex As Integer)
        ' With Resume Next, any error raised while inserting is skipped. The click just ends, with
        ' no message to the user.
        On Error Resume Next
        ' A full garbage collection runs on every pick, before any gallery branch is chosen.
        GC.Collect()
        If control.Id = "gal_Schilder" Then
            ' Most signs are inserted at 40 by 40, while the two diversion signs, 10 and 11, use
            ' 80 by 80. Items 13 to 15 are copied by Insertfromppt from the "Schilder" group
            ' rather than drawn from an image name.
            Select Case selectedIndex + 1
                Case 1
                    InsertGrafik("Stop", 40, 40)
                Case 2
                    InsertGrafik("Noentry", 40, 40)
                Case 3
                    InsertGrafik("Noentry2", 40, 40)
                Case 4
                    InsertGrafik("Noparking", 40, 40)
                Case 5
                    InsertGrafik("Nolimit", 40, 40)
                Case 6
                    InsertGrafik("Achtung", 40, 40)
                Case 7
                    InsertGrafik("Baustelle", 40, 40)
                Case 8
                    InsertGrafik("Parkplatz", 40, 40)
                Case 9
                    InsertGrafik("Sackgasse", 40, 40)
                Case 10
                    InsertGrafik("Umleitung_links", 80, 80)
                Case 11
                    InsertGrafik("Umleitung_rechts", 80, 80)
                Case 12
                    InsertGrafik("Vorfahrt", 40, 40)
                Case 13
                    Insertfromppt("Schilder", "Citysign")
                Case 14
                    Insertfromppt("Schilder", "Citysign2")
                Case 15
                    Insertfromppt("Schilder", "Citysign3")

                Case Else
            End Select
        ElseIf control.Id = "gal_Karten" Then
            Select Case selectedIndex + 1
                Case 1
                    Insertfromppt("Karten", "Welt")
                Case 2
                    Insertfromppt("Karten", "Europa")
                Case 3
                    Insertfromppt("Karten", "Deutschland")
                Case 4
                    Insertfromppt("Karten", "Deutschland_City")
                Case Else
            End Select

        ElseIf control.Id = "gal_Flaggen" Then
            ' In "Flagge" & selectedIndex + 1, + binds tighter than &, so selectedIndex 6 gives
            ' "Flagge7", not "Flagge61". All 40 cases are the same call at 46 by 31, so the only
            ' effect of the Select is that indexes outside 1 to 40 insert nothing.
            Select Case (selectedIndex + 1)
                Case 1
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 2
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 3
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 4
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 5
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 6
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 7
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 8
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 9
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 10
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 11
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 12
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 13
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 14
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 15
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 16
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 17
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 18
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 19
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 20
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 21
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 22
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 23
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 24
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 25
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 26
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 27
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 28
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 29
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 30
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 31
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 32
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 33
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 34
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 35
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 36
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 37
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 38
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 39
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case 40
                    InsertGrafik("Flagge" & selectedIndex + 1, 46, 31)
                Case Else
            End Select


        ElseIf control.Id = "gal_Stuff" Then
            ' Separate If tests are used instead of a Select, but selectedIndex doesn't change, so
            ' at most one of them fires. Only item 1 uses InsertGrafik (112 by 97). Item 4 is
            ' taken from the "Karten" group, and items 5 to 8 from "BB_Stuff".
            If (selectedIndex + 1) = 1 Then
                InsertGrafik("Lupe", 112, 97)
            End If
            If (selectedIndex + 1) = 2 Then
                Insertfromppt("Menschen", "Idee")
            End If
            If (selectedIndex + 1) = 3 Then
                Insertfromppt("Menschen", "aha")
            End If
            If (selectedIndex + 1) = 4 Then
                Insertfromppt("Karten", "PIN")
            End If
            If (selectedIndex + 1) = 5 Then
                Insertfromppt("BB_Stuff", "Disruptor")
            End If
            If (selectedIndex + 1) = 6 Then
                Insertfromppt("BB_Stuff", "Conclusion")
            End If
            If (selectedIndex + 1) = 7 Then
                Insertfromppt("BB_Stuff", "right")
            End If
            If (selectedIndex + 1) = 8 Then
                Insertfromppt("BB_Stuff", "down")
            End If
        End If


    End Function

#End Region

#Region "Callback für Custom UI.onLoad"

    Public Sub Ribbon_Load(ByVal ribbon As Office.IRibbonUI)
        ' Keeps the IRibbonUI handed over at load, so the ribbon can still be reached after the
        ' load callback returns. Only the ribbon Office loads hears the closing of presentations.
        Me.ribbon = ribbon
        AddHandler ppt.PresentationBeforeClose, AddressOf ppt_PresentationBeforeClose
        AddHandler ppt.PresentationCloseFinal, AddressOf ppt_PresentationCloseFinal
    End Sub
#End Region

    ''' <summary>
    ''' Scans this assembly's embedded manifest resources for a name equal to resourceName, compared
    ''' ordinally and ignoring case, and reads the first match as text. The whole manifest name must
    ''' match, since no partial match counts. Nothing is returned when no name matches, so callers
    ''' must check for it.
    ''' </summary>
    Private Shared Function GetResourceText(ByVal resourceName As String) As String
        Dim asm As Reflection.Assembly = Reflection.Assembly.GetExecutingAssembly()
        Dim resourceNames() As String = asm.GetManifestResourceNames()
        For i As Integer = 0 To resourceNames.Length - 1
            If String.Compare(resourceName, resourceNames(i), StringComparison.OrdinalIgnoreCase) = 0 Then
                ' StreamReader picks the encoding from a byte order mark and falls back to UTF-8.
                ' The Using block closes the reader and its stream even though the method returns
                ' from inside it.
                Using resourceReader As IO.StreamReader = New IO.StreamReader(asm.GetManifestResourceStream(resourceNames(i)))
                    If resourceReader IsNot Nothing Then
                        Return resourceReader.ReadToEnd()
                    End If
                End Using
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Indexes the active presentation by the slide index of the active window's view. Any error
    ''' here, such as no open presentation or a view without a current slide, returns Nothing, so
    ''' callers must check for it. The error handler is set after the Application object is created,
    ''' so a failure on that line is not caught.
    ''' </summary>
    Function ActiveSlide() As Microsoft.Office.Interop.PowerPoint.Slide
        Dim powerpointapp As Microsoft.Office.Interop.PowerPoint.Application
        powerpointapp = New Microsoft.Office.Interop.PowerPoint.Application
        On Error GoTo errorhandler
        Return powerpointapp.ActivePresentation.Slides(powerpointapp.ActiveWindow.View.Slide.SlideIndex)
' This label is reached only through the error handler, because a successful lookup has already
' returned on the line above.
errorhandler:
        Return Nothing

    End Function
    ''' <summary>
    ''' Shared, so it reaches PowerPoint through ThisAddIn.ribboninstanz.ppt, which must be set
    ''' before this is called. It returns "IO" only when the active window is in Normal view and the
    ''' selection is not of type slides. Every other path, including an error while the GoTo 1
    ''' handler is active, returns whatever Ansicht_changeViewType_toslide gives for Folie.
    ''' </summary>
    Shared Function Ansicht_check_OK(Optional ByVal Folie As Integer = 0) As String
        'sicherstellen dass Ansicht normal ist, damit man auf Folien und Objekte zugreifen kann, sonst ohnehin alles egal
        On Error GoTo 1
        ' The Then branch is empty, so any view other than Normal falls through to label 1. An
        ' error here, such as having no active window, also jumps to label 1.
        If ThisAddIn.ribboninstanz.ppt.ActiveWindow.ViewType <> Microsoft.Office.Interop.PowerPoint.PpViewType.ppViewNormal Then


        Else
            On Error Resume Next
            ' Under Resume Next, an error raised while reading SlideRange.Shapes.Count moves
            ' execution on to the next line.
            If IsError(ThisAddIn.ribboninstanz.ppt.ActiveWindow.Selection.SlideRange.Shapes.Count) Then GoTo 1
            ' On Error GoTo 0 switches error handling off, so from here on any error goes up to
            ' the caller instead of to label 1.
            On Error GoTo 0 'Error Handling ab hier wieder aktivieren
            ' A selection of type slides takes the empty branch down to label 1. Any other
            ' selection type returns "IO".
            If ThisAddIn.ribboninstanz.ppt.ActiveWindow.Selection.Type = Microsoft.Office.Interop.PowerPoint.PpSelectionType.ppSelectionSlides Then
            Else
                Ansicht_check_OK = "IO" 'Alles OK zum Weitermachen
                Exit Function
            End If
        End If
1:
        ' Label 1 is where every path that didn't return "IO" ends up. Folie is passed on
        ' unchanged and defaults to 0.
        Return Ansicht_changeViewType_toslide(Folie)

    End Function
#End Region

End Class
