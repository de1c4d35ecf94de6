' Stand-in for PowerPoint's main window: the file menu (open/save/close/new/protected view), copy, the
' ribbon that the add-in supplies, the add-in's custom task panes docked at the sides or floating,
' and the active presentation in lists. It raises the application events that PowerPoint raises for
' these actions. Part of the host program that stands in for PowerPoint's window and VSTO's loader.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Tools
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint

Friend Class PowerPointWindow
    Inherits Form

    Private ReadOnly _ppt As PowerPoint.Application
    Private ReadOnly _menu As New MenuStrip
    Private ReadOnly _windowMenu As New ToolStripMenuItem("Fenster")
    Private ReadOnly _closeProtected As New ToolStripMenuItem("Geschützte Ansicht schließen") With {.Enabled = False}
    Private ReadOnly _status As New ToolStripStatusLabel
    Private ReadOnly _view As PresentationView
    Private ReadOnly _timer As New Timer With {.Interval = 1000}

    Public Sub New(ppt As PowerPoint.Application)
        _ppt = ppt
        Text = "PowerPoint"
        Size = New Size(1400, 900)
        _view = New PresentationView(ppt) With {.Host = Me}
        Dim file As New ToolStripMenuItem("Datei")
        file.DropDownItems.Add("Neue Präsentation", Nothing, AddressOf NewPresentation)
        file.DropDownItems.Add("Öffnen…", Nothing, AddressOf OpenFile)
        Dim forActive = {file.DropDownItems.Add("Speichern", Nothing, AddressOf Save),
                         file.DropDownItems.Add("Speichern unter…", Nothing, AddressOf SaveAs),
                         file.DropDownItems.Add("Präsentation schließen", Nothing, AddressOf ClosePresentation)}
        ' As in PowerPoint, these need an open presentation.
        AddHandler file.DropDownOpening, Sub()
                                             For Each it In forActive
                                                 it.Enabled = _ppt.Presentations.Count > 0
                                             Next
                                         End Sub
        file.DropDownItems.Add(New ToolStripSeparator)
        file.DropDownItems.Add("In geschützter Ansicht öffnen…", Nothing, AddressOf OpenProtected)
        AddHandler _closeProtected.Click, AddressOf CloseProtected
        file.DropDownItems.Add(_closeProtected)
        file.DropDownItems.Add(New ToolStripSeparator)
        file.DropDownItems.Add("Beenden", Nothing, Sub() Close())
        AddHandler _windowMenu.DropDownOpening, AddressOf FillWindowMenu
        Dim edit As New ToolStripMenuItem("Bearbeiten")
        edit.DropDownItems.Add(New ToolStripMenuItem("Kopieren", Nothing, AddressOf CopyShapes) With {.ShortcutKeyDisplayString = "Strg+C"})
        _menu.Items.Add(file)
        _menu.Items.Add(edit)
        _menu.Items.Add(_windowMenu)
        Dim strip As New StatusStrip
        strip.Items.Add(_status)
        Controls.Add(_view)
        Controls.Add(strip)
        Controls.Add(_menu)
        MainMenuStrip = _menu
        AddHandler _timer.Tick, Sub() RefreshAll()
        _timer.Start()
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        _view.SplitterDistance = 330
    End Sub

    ''' <summary>Shows the add-in's ribbon (built by RibbonView) under the menu.</summary>
    Public Sub ShowRibbon(ribbon As RibbonView)
        ribbon.Tabs.Dock = DockStyle.Top
        Controls.Add(ribbon.Tabs)
        Controls.SetChildIndex(ribbon.Tabs, Controls.GetChildIndex(_menu))
        AddHandler ribbon.ActionDone, AddressOf RefreshAll
    End Sub

    ''' <summary>The lists and the status line, read again from the model.</summary>
    Public Sub RefreshAll()
        _view.RefreshLists()
        Dim name = "(keine Präsentation)"
        Dim title = "PowerPoint"
        Try
            name = _ppt.ActivePresentation.FullName
            title = _ppt.ActivePresentation.Name & " - PowerPoint"
        Catch
        End Try
        If Text <> title Then Text = title
        Dim line = name & If(_ppt.ActiveProtectedViewWindow Is Nothing, "", "   |   Geschützte Ansicht: " & _protectedFile)
        If _status.Text <> line Then _status.Text = line
    End Sub

#Region "Selection"
    ''' <summary>
    ''' Selects slides in the active window (the view goes to the first). The model raises
    ''' SlideSelectionChanged and WindowSelectionChange.
    ''' </summary>
    Public Sub SelectSlides(indices As Integer())
        _ppt.SelectSlides(indices)
    End Sub

    ''' <summary>Selects the slide's shapes of the given indices in their order (none: clears the selection); the model raises WindowSelectionChange.</summary>
    Public Sub SelectShapes(slide As PowerPoint.Slide, indices As Integer())
        If indices.Length = 0 Then
            _ppt.ActiveWindow.Selection.Unselect()
        Else
            slide.Shapes.Range(indices).Select()
        End If
    End Sub

    ''' <summary>Copies the selected shapes to the model's clipboard (ShapeRange.Copy), as PowerPoint's Ctrl+C does.</summary>
    Public Sub CopyShapes()
        If _ppt.Presentations.Count = 0 Then Return
        Dim sel = _ppt.ActiveWindow.Selection
        If sel.Type = PowerPoint.PpSelectionType.ppSelectionShapes Then sel.ShapeRange.Copy()
    End Sub
#End Region

#Region "Datei"
    ''' <summary>New, Open and Close activate windows in the model, which raises WindowActivate and the close events.</summary>
    Private Sub NewPresentation(sender As Object, e As EventArgs)
        _ppt.NewPresentation()
        RefreshAll()
    End Sub

    Private Sub OpenFile(sender As Object, e As EventArgs)
        Using d As New OpenFileDialog With {.Filter = "Präsentationen (*.xml;*.pptx)|*.xml;*.pptx|Alle Dateien|*.*"}
            If d.ShowDialog(Me) <> DialogResult.OK Then Return
            Try
                _ppt.Presentations.Open(d.FileName)
            Catch ex As Exception
                MessageBox.Show(ex.Message, "PowerPoint", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Using
        RefreshAll()
    End Sub

    Private Sub Save(sender As Object, e As EventArgs)
        Dim pres = _ppt.ActivePresentation
        If pres.Path = "" Then
            SaveAs(sender, e)
        Else
            pres.Save()
        End If
        RefreshAll()
    End Sub

    Private Sub SaveAs(sender As Object, e As EventArgs)
        Using d As New SaveFileDialog With {.Filter = "Präsentationen (*.xml;*.pptx)|*.xml;*.pptx|Alle Dateien|*.*"}
            If d.ShowDialog(Me) <> DialogResult.OK Then Return
            _ppt.ActivePresentation.SaveAs(d.FileName)
        End Using
        RefreshAll()
    End Sub

    Private Sub ClosePresentation(sender As Object, e As EventArgs)
        _ppt.ActivePresentation.Close()
        RefreshAll()
    End Sub

    Private Sub FillWindowMenu(sender As Object, e As EventArgs)
        _windowMenu.DropDownItems.Clear()
        For Each p As PowerPoint.Presentation In _ppt.Presentations
            Dim pres = p
            _windowMenu.DropDownItems.Add(pres.Name, Nothing, Sub()
                                                                  pres.Windows(1).Activate()
                                                                  RefreshAll()
                                                              End Sub)
        Next
    End Sub
#End Region

#Region "Geschützte Ansicht"
    Private _protectedFile As String

    ''' <summary>Opens the file in a protected-view window (read only) and raises Open and Activate.</summary>
    Private Sub OpenProtected(sender As Object, e As EventArgs)
        Using d As New OpenFileDialog With {.Filter = "Präsentationen (*.xml;*.pptx)|*.xml;*.pptx|Alle Dateien|*.*"}
            If d.ShowDialog(Me) <> DialogResult.OK Then Return
            _protectedFile = d.FileName
        End Using
        _ppt.OpenProtectedView(_protectedFile)
        PowerPoint.Application.RaiseProtectedViewWindowOpen()
        PowerPoint.Application.RaiseProtectedViewWindowActivate()
        _closeProtected.Enabled = True
        RefreshAll()
    End Sub

    Private Sub CloseProtected(sender As Object, e As EventArgs)
        If PowerPoint.Application.RaiseProtectedViewWindowBeforeClose() Then Return
        _ppt.CloseProtectedView()
        ' The document window is active again: PowerPoint raises WindowActivate for it.
        If _ppt.Presentations.Count > 0 Then _ppt.ActiveWindow.Activate()
        _closeProtected.Enabled = False
        RefreshAll()
    End Sub
#End Region

#Region "Aufgabenbereiche"
    Private ReadOnly _paneHosts As New Dictionary(Of CustomTaskPane, Control)
    Private _panesPending As Boolean

    ''' <summary>
    ''' The collection changed (CustomTaskPaneCollection.Changed): the panes are shown anew once the
    ''' add-in's code has returned, so its intermediate steps (add, dock, size, show) are not drawn.
    ''' </summary>
    Public Sub PanesChanged(panes As CustomTaskPaneCollection)
        If Not IsHandleCreated Then
            ShowPanes(panes)
        ElseIf Not _panesPending Then
            _panesPending = True
            BeginInvoke(Sub()
                            _panesPending = False
                            ShowPanes(panes)
                        End Sub)
        End If
    End Sub

    ''' <summary>
    ''' Shows every pane of the collection as it is now: a panel docked left/right/top/bottom or a
    ''' floating form, by DockPosition, Visible, Width and Height. Removed panes disappear.
    ''' </summary>
    Private Sub ShowPanes(panes As CustomTaskPaneCollection)
        For Each old In _paneHosts.Keys.Where(Function(p) Not panes.Contains(p)).ToList()
            RemovePaneHost(old)
        Next
        For Each pane As CustomTaskPane In panes
            Dim floating = pane.DockPosition = MsoCTPDockPosition.msoCTPDockPositionFloating
            Dim host As Control = Nothing
            If _paneHosts.TryGetValue(pane, host) AndAlso (TypeOf host Is Form) <> floating Then
                RemovePaneHost(pane)
                host = Nothing
            End If
            If host Is Nothing Then
                If floating Then
                    host = New Form With {.Text = pane.Title, .Owner = Me, .ShowInTaskbar = False, .FormBorderStyle = FormBorderStyle.SizableToolWindow}
                    ' The pane's close button hides it; the add-in's Application.Exit() leaves it.
                    AddHandler DirectCast(host, Form).FormClosing, Sub(s, ev)
                                                                       If ev.CloseReason = CloseReason.UserClosing Then pane.Visible = False
                                                                       ev.Cancel = ev.CloseReason = CloseReason.UserClosing OrElse ev.CloseReason = CloseReason.ApplicationExitCall
                                                                   End Sub
                Else
                    host = New Panel
                    host.Controls.Add(New Label With {.Text = pane.Title, .Dock = DockStyle.Top, .Height = 20, .BorderStyle = BorderStyle.FixedSingle})
                    Controls.Add(host)
                    Controls.SetChildIndex(host, 1)
                End If
                pane.Control.Dock = DockStyle.Fill
                ' Mono's font scaling can make the pane's content wider than the pane: it scrolls.
                pane.Control.AutoScroll = True
                host.Controls.Add(pane.Control)
                pane.Control.BringToFront()
                _paneHosts(pane) = host
            End If
            If floating Then
                host.ClientSize = New Size(pane.Width, pane.Height)
            Else
                host.Dock = DockFor(pane.DockPosition)
                If host.Dock = DockStyle.Left OrElse host.Dock = DockStyle.Right Then host.Width = pane.Width Else host.Height = pane.Height
            End If
            host.Visible = pane.Visible
        Next
    End Sub

    Private Shared Function DockFor(p As MsoCTPDockPosition) As DockStyle
        Select Case p
            Case MsoCTPDockPosition.msoCTPDockPositionLeft : Return DockStyle.Left
            Case MsoCTPDockPosition.msoCTPDockPositionTop : Return DockStyle.Top
            Case MsoCTPDockPosition.msoCTPDockPositionBottom : Return DockStyle.Bottom
            Case Else : Return DockStyle.Right
        End Select
    End Function

    Private Sub RemovePaneHost(pane As CustomTaskPane)
        Dim host = _paneHosts(pane)
        _paneHosts.Remove(pane)
        host.Controls.Remove(pane.Control)
        host.Dispose()
    End Sub
#End Region

End Class
