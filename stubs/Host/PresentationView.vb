' Stand-in for PowerPoint's document window: shows the active presentation of the stand-in
' PowerPoint model as two lists (slides; shapes of the current slide) and turns a selection in them
' into ActiveWindow.Selection, as clicking in PowerPoint does. Part of the host program that stands
' in for PowerPoint's window and VSTO's loader.
Imports Microsoft.Office.Core
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

''' <summary>
''' Slides on the left, the shapes of the current slide on the right. RefreshLists only rewrites
''' rows whose text changed, so it is cheap enough for a timer.
''' </summary>
Friend Class PresentationView
    Inherits SplitContainer

    Private ReadOnly _ppt As PowerPoint.Application
    Private ReadOnly _slides As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .HideSelection = False}
    Private ReadOnly _shapes As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .HideSelection = False}
    ''' <summary>The host that turns a selection into the model's selection and its events.</summary>
    Public Host As PowerPointWindow
    Private _filling As Boolean
    Private _shownSlideId As Integer = -1

    Public Sub New(ppt As PowerPoint.Application)
        _ppt = ppt
        Dock = DockStyle.Fill
        For Each c In {"Nr.", "ID", "Layout", "Formen", "Tags"}
            _slides.Columns.Add(c, If(c = "Tags", 120, 50))
        Next
        For Each c In {"Name", "Typ", "Links", "Oben", "Breite", "Höhe", "Füllung", "Linie", "Text", "Tags"}
            _shapes.Columns.Add(c, If(c = "Text" OrElse c = "Tags" OrElse c = "Name", 160, If(c = "Typ", 90, 60)))
        Next
        Panel1.Controls.Add(_slides)
        Panel2.Controls.Add(_shapes)
        AddHandler _slides.SelectedIndexChanged, AddressOf SlidesSelected
        AddHandler _shapes.SelectedIndexChanged, AddressOf ShapesSelected
        ' Ctrl+C on the shapes copies them, as on PowerPoint's slide; the host's text boxes keep their own Ctrl+C.
        AddHandler _shapes.KeyDown, Sub(s, e) If e.KeyData = (Keys.Control Or Keys.C) Then Host.CopyShapes()
        ' Under Mono a click on a row does not take the focus back from the ribbon by itself.
        AddHandler _shapes.MouseDown, Sub(s, e) _shapes.Focus()
    End Sub

    Private Function Presentation() As PowerPoint.Presentation
        Try
            Return _ppt.ActivePresentation
        Catch
            Return Nothing
        End Try
    End Function

    Private Function CurrentSlide() As PowerPoint.Slide
        Try
            Return _ppt.ActiveWindow.View.Slide
        Catch
            Return Nothing
        End Try
    End Function

    ''' <summary>Reads the model again and updates the rows that differ.</summary>
    Public Sub RefreshLists()
        Dim pres = Presentation()
        Dim slideRows As New List(Of String())
        If pres IsNot Nothing Then
            For Each s As PowerPoint.Slide In pres.Slides
                slideRows.Add({CStr(s.SlideIndex), CStr(s.SlideID), CStr(s.Layout), CStr(s.Shapes.Count), TagText(s.Tags)})
            Next
        End If
        Dim shapeRows As New List(Of String())
        Dim cur = CurrentSlide()
        If cur IsNot Nothing Then
            For Each sh As PowerPoint.Shape In cur.Shapes
                AddShapeRows(shapeRows, sh, "")
            Next
        End If
        _filling = True
        Try
            Fill(_slides, slideRows)
            Fill(_shapes, shapeRows)
            ' The model's shape selection (the add-in selects what it inserts) shows in the list.
            Dim chosen = SelectedIndices(cur)
            For Each it As ListViewItem In _shapes.Items
                Dim sel = chosen.Contains(ShapeIndex(it))
                If it.Selected <> sel Then it.Selected = sel
            Next
            Dim curId = If(cur Is Nothing, -1, cur.SlideID)
            If curId <> _shownSlideId Then
                _shownSlideId = curId
                For Each it As ListViewItem In _slides.Items
                    it.Selected = cur IsNot Nothing AndAlso it.Index = cur.SlideIndex - 1
                Next
            End If
        Finally
            _filling = False
        End Try
    End Sub

    ''' <summary>The selected shapes as their indices on the slide, in the order of the selection.</summary>
    Private Function SelectedIndices(cur As PowerPoint.Slide) As List(Of Integer)
        Dim indices As New List(Of Integer)
        Try
            Dim sel = _ppt.ActiveWindow.Selection
            If sel.Type = PowerPoint.PpSelectionType.ppSelectionShapes OrElse sel.Type = PowerPoint.PpSelectionType.ppSelectionText Then
                Dim all = cur.Shapes.Cast(Of PowerPoint.Shape)().ToList()
                For Each sh As PowerPoint.Shape In sel.ShapeRange
                    If all.Contains(sh) Then indices.Add(all.IndexOf(sh) + 1)
                Next
            End If
        Catch
        End Try
        Return indices
    End Function

    ''' <summary>The index on the slide of the row's shape (rows follow the slide's shapes); 0 for the indented rows of group members.</summary>
    Private Function ShapeIndex(it As ListViewItem) As Integer
        If it.Text.StartsWith(" ") Then Return 0
        Return _shapes.Items.Cast(Of ListViewItem)().Take(it.Index + 1).Count(Function(r) Not r.Text.StartsWith(" "))
    End Function

    Private Shared Sub AddShapeRows(rows As List(Of String()), sh As PowerPoint.Shape, indent As String)
        Dim text = ""
        If sh.HasTextFrame = MsoTriState.msoTrue Then text = sh.TextFrame.TextRange.Text.Replace(vbCr, " ¶ ")
        rows.Add({indent & sh.Name, CType(sh.Type, MsoShapeType).ToString().Replace("mso", ""), F(sh.Left), F(sh.Top), F(sh.Width), F(sh.Height),
                  ColorText(sh.Fill.Visible, sh.Fill.ForeColor.RGB), ColorText(sh.Line.Visible, sh.Line.ForeColor.RGB), text, TagText(sh.Tags)})
        If sh.Type = MsoShapeType.msoGroup Then
            For Each c As PowerPoint.Shape In sh.GroupItems
                AddShapeRows(rows, c, indent & "   ")
            Next
        End If
    End Sub

    Private Shared Function F(v As Single) As String
        Return v.ToString("0.##")
    End Function

    ''' <summary>The colour as #RRGGBB (VB RGB holds red in the low byte), "-" when not visible.</summary>
    Private Shared Function ColorText(visible As MsoTriState, rgb As Integer) As String
        If visible = MsoTriState.msoFalse Then Return "-"
        Return String.Format("#{0:X2}{1:X2}{2:X2}", rgb And &HFF, (rgb >> 8) And &HFF, (rgb >> 16) And &HFF)
    End Function

    Private Shared Function TagText(tags As PowerPoint.Tags) As String
        Dim parts As New List(Of String)
        For i = 1 To tags.Count
            parts.Add(tags.Name(i) & "=" & tags.Value(i))
        Next
        Return String.Join("; ", parts)
    End Function

    Private Shared Sub Fill(list As ListView, rows As List(Of String()))
        While list.Items.Count > rows.Count
            list.Items.RemoveAt(list.Items.Count - 1)
        End While
        For i = 0 To rows.Count - 1
            If i >= list.Items.Count Then
                list.Items.Add(New ListViewItem(rows(i)))
                Continue For
            End If
            Dim it = list.Items(i)
            For j = 0 To rows(i).Length - 1
                If it.SubItems(j).Text <> rows(i)(j) Then it.SubItems(j).Text = rows(i)(j)
            Next
        Next
    End Sub

    ''' <summary>Clicking slides selects them (and goes to the first), as the slide sorter does.</summary>
    Private Sub SlidesSelected(sender As Object, e As EventArgs)
        If _filling OrElse _slides.SelectedIndices.Count = 0 Then Return
        Host.SelectSlides(_slides.SelectedIndices.Cast(Of Integer).Select(Function(i) i + 1).ToArray())
        RefreshLists()
    End Sub

    ''' <summary>
    ''' Clicking shapes selects them on the current slide in the order they were clicked, as in
    ''' PowerPoint (ShapeRange(1) is the first); the indented rows of group members only show.
    ''' </summary>
    Private Sub ShapesSelected(sender As Object, e As EventArgs)
        If _filling Then Return
        Dim cur = CurrentSlide()
        If cur Is Nothing Then Return
        Dim rows = _shapes.SelectedItems.Cast(Of ListViewItem)().Select(AddressOf ShapeIndex).Where(Function(i) i > 0).ToList()
        Dim before = SelectedIndices(cur)
        Host.SelectShapes(cur, before.Where(AddressOf rows.Contains).Concat(rows.Except(before)).ToArray())
    End Sub

End Class
