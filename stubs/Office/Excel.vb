' Stand-in for Excel's object model (Microsoft.Office.Interop.Excel), as the data-field pane reaches
' it: CreateObject("Excel.Application") or New Excel.Application, Workbooks.Open of a real .xlsx
' file (read and written through DocumentFormat.OpenXml), its sheets and cell values (strings and
' numbers) and fill colours (a solid fill's RGB colour in the cell's style; theme and indexed colours
' are not read). Column colours live in memory only; fonts, widths, merging and alignment are kept on
' the Range object and nothing else. Only the members the add-in calls (plus Workbooks.Add and
' Workbook.SaveAs for making workbooks in tests). GetObject(, "Excel.Application") fails here, as
' with no Excel running.
Imports System.Runtime.InteropServices
Imports OX = DocumentFormat.OpenXml.Spreadsheet
Imports DocumentFormat.OpenXml.Packaging

Namespace Microsoft.Office.Interop.Excel

    ''' <summary>
    ''' Workbooks live wholly in memory. Open loads an .xlsx into per-sheet dictionaries keyed by
    ''' row &lt;&lt; 16 Or column. Range objects are views over those dictionaries, and SaveAs
    ''' writes the values and cell fills back. Unlike Excel, no separate process is involved, and
    ''' nothing reaches disk until SaveAs or Close(True).
    ''' </summary>
    Public Enum XlDirection
        xlToLeft = -4159
        xlUp = -4162
    End Enum

    Public Enum XlVAlign
        xlVAlignTop = -4160
    End Enum

    <ComVisible(True), ProgId("Excel.Application")>
    Public Class Application
        Public ReadOnly Property Workbooks As Workbooks
        Public Property Visible As Boolean
        Public ReadOnly Property ActiveWindow As New Window
        ''' <summary>The stand-in has no window of its own: 0.</summary>
        Public ReadOnly Property Hwnd As Integer

        Public Sub New()
            Workbooks = New Workbooks(Me)
        End Sub

        ''' <summary>Closes every workbook without saving.</summary>
        Public Sub Quit()
            Workbooks.Liste.Clear()
        End Sub
    End Class

    Public Class Window
        Public Property FreezePanes As Boolean
        Friend Auswahl As Range
    End Class

    Public Class Workbooks
        Friend ReadOnly Anwendung As Application
        Friend ReadOnly Liste As New List(Of Workbook)

        Friend Sub New(app As Application)
            Anwendung = app
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Liste.Count
            End Get
        End Property

        ''' <summary>1-based number or workbook name; anything else raises error 9 as in Excel.</summary>
        Default Public ReadOnly Property Item(Index As Object) As Workbook
            Get
                Return Eintrag(Liste, Index, Function(w) w.Name)
            End Get
        End Property

        ''' <summary>
        ''' Each call adds a new Workbook even when the path is already open, which Excel does not
        ''' do. A missing or unreadable file raises the Open XML SDK's .NET exception, not Excel's
        ''' COM error.
        ''' </summary>
        Public Function Open(Filename As String) As Workbook
            Dim mappe As New Workbook(Anwendung, Filename)
            mappe.Laden()
            Liste.Add(mappe)
            Return mappe
        End Function

        ''' <summary>A new workbook with one empty sheet.</summary>
        Public Function Add() As Workbook
            Dim mappe As New Workbook(Anwendung, "Mappe" & (Liste.Count + 1))
            mappe.Worksheets.Add()
            Liste.Add(mappe)
            Return mappe
        End Function
    End Class

    Public Class Workbook
        Friend ReadOnly Anwendung As Application
        Friend AktivesBlatt As Worksheet
        Public ReadOnly Property FullName As String
        Public ReadOnly Property Worksheets As Sheets

        Friend Sub New(app As Application, pfad As String)
            Anwendung = app
            FullName = pfad
            Worksheets = New Sheets(Me)
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return FullName.Substring(FullName.LastIndexOfAny({"\"c, "/"c}) + 1)
            End Get
        End Property

        Public ReadOnly Property Sheets As Sheets
            Get
                Return Worksheets
            End Get
        End Property

        ''' <summary>Saves first when SaveChanges is True, then leaves Workbooks.</summary>
        Public Sub Close(Optional SaveChanges As Object = False)
            ' Omitting SaveChanges means no save here, whereas Excel asks the user before closing
            ' a changed workbook.
            If CBool(SaveChanges) Then SaveAs(FullName)
            Anwendung.Workbooks.Liste.Remove(Me)
        End Sub

        ''' <summary>
        ''' Writes the sheets, their cell values and cell colours as an .xlsx file: one solid fill and
        ''' one cell style per colour.
        ''' </summary>
        Public Sub SaveAs(Filename As String)
            ' Create replaces an existing file without asking, whereas Excel's SaveAs asks first.
            Using doc = SpreadsheetDocument.Create(Filename, DocumentFormat.OpenXml.SpreadsheetDocumentType.Workbook)
                Dim wbTeil = doc.AddWorkbookPart()
                wbTeil.Workbook = New OX.Workbook(New OX.Sheets())
                Dim fuellungen As New OX.Fills(New OX.Fill(New OX.PatternFill() With {.PatternType = OX.PatternValues.None}), New OX.Fill(New OX.PatternFill() With {.PatternType = OX.PatternValues.Gray125}))
                Dim formate As New OX.CellFormats(New OX.CellFormat())
                Dim stile As New Dictionary(Of String, UInteger)
                Dim nr As UInteger = 1
                For Each blatt In Worksheets.Liste
                    Dim teil = wbTeil.AddNewPart(Of WorksheetPart)()
                    Dim daten As New OX.SheetData()
                    For Each zeile In blatt.Werte.Keys.Union(blatt.Farben.Keys).GroupBy(Function(k) k >> 16).OrderBy(Function(g) g.Key)
                        Dim reihe As New OX.Row() With {.RowIndex = CUInt(zeile.Key)}
                        For Each k In zeile.OrderBy(Function(q) q)
                            Dim zelle As New OX.Cell() With {.CellReference = SpaltenName(CInt(k And &HFFFF)) & zeile.Key}
                            Dim wert = blatt.Wert(CInt(zeile.Key), CInt(k And &HFFFF))
                            If TypeOf wert Is String Then
                                zelle.DataType = OX.CellValues.InlineString
                                zelle.InlineString = New OX.InlineString(New OX.Text(CStr(wert)) With {.Space = DocumentFormat.OpenXml.SpaceProcessingModeValues.Preserve})
                            ElseIf TypeOf wert Is Boolean Then
                                zelle.DataType = OX.CellValues.Boolean
                                zelle.CellValue = New OX.CellValue(If(CBool(wert), "1", "0"))
                            ElseIf wert IsNot Nothing Then
                                zelle.CellValue = New OX.CellValue(Convert.ToDouble(wert).ToString("R", Globalization.CultureInfo.InvariantCulture))
                            End If
                            If blatt.Farben.ContainsKey(k) Then
                                Dim argb = Drawing.ColorTranslator.FromOle(CInt(blatt.Farben(k))).ToArgb().ToString("X8")
                                If Not stile.ContainsKey(argb) Then
                                    fuellungen.Append(New OX.Fill(New OX.PatternFill(New OX.ForegroundColor() With {.Rgb = argb}) With {.PatternType = OX.PatternValues.Solid}))
                                    formate.Append(New OX.CellFormat() With {.FillId = CUInt(fuellungen.ChildElements.Count - 1), .ApplyFill = True})
                                    stile(argb) = CUInt(formate.ChildElements.Count - 1)
                                End If
                                zelle.StyleIndex = stile(argb)
                            End If
                            reihe.Append(zelle)
                        Next
                        daten.Append(reihe)
                    Next
                    teil.Worksheet = New OX.Worksheet(daten)
                    wbTeil.Workbook.Sheets.Append(New OX.Sheet() With {.Name = blatt.Name, .SheetId = nr, .Id = wbTeil.GetIdOfPart(teil)})
                    nr += 1UI
                Next
                wbTeil.AddNewPart(Of WorkbookStylesPart)().Stylesheet = New OX.Stylesheet(New OX.Fonts(New OX.Font()), fuellungen, New OX.Borders(New OX.Border()), formate)
            End Using
            _FullName = Filename
        End Sub

        ''' <summary>
        ''' Reads sheet names, cell values (numbers, shared and inline strings, booleans) and the
        ''' cells' fill colours (style → fill → foreground colour of a solid pattern, as OLE colour).
        ''' </summary>
        Friend Sub Laden()
            Using doc = SpreadsheetDocument.Open(FullName, False)
                Dim wbTeil = doc.WorkbookPart
                Dim texte = wbTeil.SharedStringTablePart?.SharedStringTable.Elements(Of OX.SharedStringItem)().ToList()
                Dim stile = wbTeil.WorkbookStylesPart?.Stylesheet
                For Each verweis In wbTeil.Workbook.Sheets.Elements(Of OX.Sheet)()
                    Dim blatt As New Worksheet(Me, verweis.Name)
                    Worksheets.Liste.Add(blatt)
                    Dim teil = CType(wbTeil.GetPartById(verweis.Id), WorksheetPart)
                    For Each feld In teil.Worksheet.Descendants(Of OX.Cell)()
                        Dim wert As Object = feld.CellValue?.Text
                        ' Date-formatted numbers stay Double here, where Excel's Value gives a
                        ' Date. Cells of other types, such as errors or formula strings, keep
                        ' their stored text as a String.
                        If feld.DataType Is Nothing OrElse feld.DataType.Value = OX.CellValues.Number Then
                            If wert IsNot Nothing Then wert = Double.Parse(CStr(wert), Globalization.CultureInfo.InvariantCulture)
                        ElseIf feld.DataType.Value = OX.CellValues.SharedString Then
                            wert = texte(CInt(wert)).InnerText
                        ElseIf feld.DataType.Value = OX.CellValues.InlineString Then
                            wert = feld.InlineString.InnerText
                        ElseIf feld.DataType.Value = OX.CellValues.Boolean Then
                            wert = (CStr(wert) = "1")
                        End If
                        Dim ort = Zelle(feld.CellReference.Value)
                        blatt.Setzen(ort.Item1, ort.Item2, wert)
                        If feld.StyleIndex Is Nothing OrElse stile Is Nothing Then Continue For
                        Dim format = stile.CellFormats.Elements(Of OX.CellFormat)().ElementAt(CInt(feld.StyleIndex.Value))
                        Dim muster = stile.Fills.Elements(Of OX.Fill)().ElementAt(CInt(If(format.FillId?.Value, 0UI))).PatternFill
                        If muster?.PatternType IsNot Nothing AndAlso muster.PatternType.Value = OX.PatternValues.Solid AndAlso muster.ForegroundColor?.Rgb IsNot Nothing Then
                            blatt.Farben(CLng(ort.Item1) << 16 Or ort.Item2) = Drawing.ColorTranslator.ToOle(Drawing.Color.FromArgb(Convert.ToInt32(muster.ForegroundColor.Rgb.Value, 16)))
                        End If
                    Next
                Next
            End Using
            ' The first sheet becomes active, while Excel reopens a workbook on the sheet that was
            ' active when it was saved.
            AktivesBlatt = Worksheets.Liste.FirstOrDefault()
        End Sub
    End Class

    Public Class Sheets
        Friend ReadOnly Mappe As Workbook
        Friend ReadOnly Liste As New List(Of Worksheet)

        Friend Sub New(mappe As Workbook)
            Me.Mappe = mappe
        End Sub

        ''' <summary>1-based number or sheet name; anything else raises error 9 as in Excel.</summary>
        Default Public ReadOnly Property Item(Index As Object) As Worksheet
            Get
                Return Eintrag(Liste, Index, Function(b) b.Name)
            End Get
        End Property

        ''' <summary>
        ''' Inserts a new sheet named TabelleN before Before (or before the active sheet) and makes
        ''' it the active one.
        ''' </summary>
        Public Function Add(Optional Before As Object = Nothing) As Worksheet
            Dim n = 1
            Do While Liste.Exists(Function(b) b.Name = "Tabelle" & n)
                n += 1
            Loop
            Dim blatt As New Worksheet(Mappe, "Tabelle" & n)
            Liste.Insert(Math.Max(0, Liste.IndexOf(If(Before, Mappe.AktivesBlatt))), blatt)
            Mappe.AktivesBlatt = blatt
            Return blatt
        End Function
    End Class

    Public Class Tab
        Public Property Color As Object
    End Class

    Public Class Worksheet
        Friend Const MaxZeilen As Integer = 1048576
        Friend Const MaxSpalten As Integer = 16384
        Friend ReadOnly Mappe As Workbook
        ''' <summary>Cell values by key row &lt;&lt; 16 Or column; empty cells are absent.</summary>
        Friend ReadOnly Werte As New Dictionary(Of Long, Object)
        Friend ReadOnly Farben As New Dictionary(Of Long, Object)
        Friend ReadOnly SpaltenFarben As New Dictionary(Of Integer, Object)
        Public Property Name As String
        Public ReadOnly Property Tab As New Tab

        Friend Sub New(mappe As Workbook, name As String)
            Me.Mappe = mappe
            Me.Name = name
        End Sub

        Public Sub Activate()
            Mappe.AktivesBlatt = Me
        End Sub

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, MaxZeilen, MaxSpalten)
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Me, 1, 1, MaxZeilen, MaxSpalten, Art.Zeilen)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Me, 1, 1, MaxZeilen, MaxSpalten, Art.Spalten)
            End Get
        End Property

        ''' <summary>An A1 reference such as "A5" or "a1:B1".</summary>
        Public ReadOnly Property Range(Cell1 As Object) As Range
            Get
                ' Only plain A1 text is parsed: dollar signs, sheet-qualified references and
                ' defined names, which Excel accepts, fail in Zelle here.
                Dim teile = CStr(Cell1).Split(":"c)
                Dim von = Zelle(teile(0)), bis = Zelle(teile(teile.Length - 1))
                Return New Range(Me, von.Item1, von.Item2, bis.Item1, bis.Item2)
            End Get
        End Property

        Friend Function Wert(z As Integer, s As Integer) As Object
            Dim w As Object = Nothing
            Werte.TryGetValue(CLng(z) << 16 Or s, w)
            Return w
        End Function

        ''' <summary>Nothing or "" empties the cell, as in Excel.</summary>
        Friend Sub Setzen(z As Integer, s As Integer, w As Object)
            If w Is Nothing OrElse (TypeOf w Is String AndAlso CStr(w) = "") Then
                Werte.Remove(CLng(z) << 16 Or s)
            Else
                Werte(CLng(z) << 16 Or s) = w
            End If
        End Sub
    End Class

    Public Class Interior
        Private ReadOnly Bereich As Range

        Friend Sub New(bereich As Range)
            Me.Bereich = bereich
        End Sub

        ''' <summary>OLE colour of the first cell: its own, its column's, or white (16777215).</summary>
        Public Property Color As Object
            Get
                With Bereich
                    Dim c As Object = Nothing
                    ' Only the first cell counts here, while Excel gives Null for a range whose
                    ' fills differ. A cell's own colour also outranks its column's colour even if
                    ' the column was coloured later.
                    If .Blatt.Farben.TryGetValue(CLng(.Zeile1) << 16 Or .Spalte1, c) OrElse .Blatt.SpaltenFarben.TryGetValue(.Spalte1, c) Then Return c
                    Return 16777215
                End With
            End Get
            Set(value As Object)
                With Bereich
                    For s = .Spalte1 To .Spalte2
                        If .Zeile1 = 1 AndAlso .Zeile2 = Worksheet.MaxZeilen Then
                            .Blatt.SpaltenFarben(s) = value
                        Else
                            For z = .Zeile1 To .Zeile2
                                .Blatt.Farben(CLng(z) << 16 Or s) = value
                            Next
                        End If
                    Next
                End With
            End Set
        End Property
    End Class

    Public Class Font
        Public Property Bold As Object
    End Class

    Public Class Range
        Friend ReadOnly Blatt As Worksheet
        Friend ReadOnly Zeile1, Spalte1, Zeile2, Spalte2 As Integer
        Private ReadOnly Zaehlart As Art
        Public ReadOnly Property Font As New Font
        Public Property ColumnWidth As Object
        Public Property MergeCells As Object
        Public Property VerticalAlignment As Object
        Public Property WrapText As Object

        Friend Sub New(blatt As Worksheet, z1 As Integer, s1 As Integer, z2 As Integer, s2 As Integer, Optional zaehlart As Art = Art.Zellen)
            Me.Blatt = blatt
            Zeile1 = z1 : Spalte1 = s1 : Zeile2 = z2 : Spalte2 = s2
            Me.Zaehlart = zaehlart
        End Sub

        Public ReadOnly Property Row As Integer
            Get
                Return Zeile1
            End Get
        End Property

        Public ReadOnly Property Column As Integer
            Get
                Return Spalte1
            End Get
        End Property

        ''' <summary>Cells, or rows/columns for the ranges that Rows and Columns return.</summary>
        Public ReadOnly Property Count As Integer
            Get
                If Zaehlart = Art.Zeilen Then Return Zeile2 - Zeile1 + 1
                If Zaehlart = Art.Spalten Then Return Spalte2 - Spalte1 + 1
                Return (Zeile2 - Zeile1 + 1) * (Spalte2 - Spalte1 + 1)
            End Get
        End Property

        ''' <summary>
        ''' Cell (row, column) relative to this range; on a Columns range one argument picks columns
        ''' by number or letters ("a:B").
        ''' </summary>
        Default Public ReadOnly Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                If Zaehlart = Art.Spalten Then
                    Dim teile = CStr(RowIndex).Split(":"c)
                    Dim von = If(IsNumeric(teile(0)), Spalte1 + CInt(teile(0)) - 1, Zelle(teile(0) & "1").Item2)
                    Dim bis = If(IsNumeric(teile(0)), von, Zelle(teile(teile.Length - 1) & "1").Item2)
                    Return New Range(Blatt, 1, von, Worksheet.MaxZeilen, bis, Art.Spalten)
                End If
                ' With one argument on a cell or Rows range, ColumnIndex converts to 0, so the
                ' cell lands one column left of Spalte1. Excel instead counts cells along rows,
                ' and its Rows(n) gives a whole row.
                Dim z = Zeile1 + CInt(RowIndex) - 1, s = Spalte1 + CInt(ColumnIndex) - 1
                Return New Range(Blatt, z, s, z, s)
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return Me
            End Get
        End Property

        ''' <summary>Value of the first cell; setting it fills every cell of the range.</summary>
        Public Property Value As Object
            Get
                Return Blatt.Wert(Zeile1, Spalte1)
            End Get
            Set(value As Object)
                For z = Zeile1 To Zeile2
                    For s = Spalte1 To Spalte2
                        Blatt.Setzen(z, s, value)
                    Next
                Next
            End Set
        End Property

        ''' <summary>The value as shown ("" for an empty cell).</summary>
        Public ReadOnly Property Text As Object
            Get
                ' CStr uses the current culture and no number format, so 0.5 can read "0,5" under
                ' a German culture. Excel's Text follows the cell's format and column width.
                Return CStr(If(Value, ""))
            End Get
        End Property

        Public ReadOnly Property Interior As Interior
            Get
                Return New Interior(Me)
            End Get
        End Property

        Public Function [Select]() As Object
            ' Only records the range on the window. Excel raises an error when the range's sheet
            ' is not active, and this neither checks nor activates it.
            Blatt.Mappe.Anwendung.ActiveWindow.Auswahl = Me
            Return True
        End Function

        ''' <summary>
        ''' Ctrl+arrow from the first cell: to the end of the filled block, or to the next filled
        ''' cell, or to the sheet's edge.
        ''' </summary>
        Public Function [End](Direction As XlDirection) As Range
            ' Only xlUp and xlToLeft are handled; Excel's xlDown and xlToRight are not.
            Dim dz = If(Direction = XlDirection.xlUp, -1, 0), ds = If(Direction = XlDirection.xlToLeft, -1, 0)
            Dim z = Zeile1, s = Spalte1
            If Blatt.Wert(z, s) IsNot Nothing AndAlso Blatt.Wert(z + dz, s + ds) IsNot Nothing Then
                Do While Blatt.Wert(z + dz, s + ds) IsNot Nothing
                    z += dz : s += ds
                Loop
            Else
                Dim ziel = 1
                For Each k In Blatt.Werte.Keys
                    Dim kz = CInt(k >> 16), ks = CInt(k And &HFFFF)
                    If dz <> 0 AndAlso ks = s AndAlso kz < z Then ziel = Math.Max(ziel, kz)
                    If ds <> 0 AndAlso kz = z AndAlso ks < s Then ziel = Math.Max(ziel, ks)
                Next
                If dz <> 0 Then z = ziel Else s = ziel
            End If
            Return New Range(Blatt, z, s, z, s)
        End Function
    End Class

    ''' <summary>What Range.Count counts: cells, or rows/columns of the ranges Rows and Columns give.</summary>
    Friend Enum Art
        Zellen
        Zeilen
        Spalten
    End Enum

    Friend Module ExcelHilfen
        ''' <summary>Item of a 1-based list by number or by name (case-insensitive); error 9 if none.</summary>
        Friend Function Eintrag(Of T)(liste As List(Of T), index As Object, name As Func(Of T, String)) As T
            Dim i = If(TypeOf index Is String, liste.FindIndex(Function(x) String.Equals(name(x), CStr(index), StringComparison.OrdinalIgnoreCase)), CInt(index) - 1)
            If i < 0 OrElse i >= liste.Count Then Throw New IndexOutOfRangeException()
            Return liste(i)
        End Function

        ''' <summary>"B3" → (3, 2).</summary>
        Friend Function Zelle(bezug As String) As Tuple(Of Integer, Integer)
            Dim s = 0, i = 0
            Do While Char.IsLetter(bezug(i))
                s = s * 26 + (AscW(Char.ToUpperInvariant(bezug(i))) - 64)
                i += 1
            Loop
            Return Tuple.Create(CInt(bezug.Substring(i)), s)
        End Function

        ''' <summary>2 → "B", 28 → "AB".</summary>
        Friend Function SpaltenName(s As Integer) As String
            Dim name = ""
            Do While s > 0
                name = ChrW(65 + (s - 1) Mod 26) & name
                s = (s - 1) \ 26
            Loop
            Return name
        End Function
    End Module

End Namespace
