' Stand-in for Office's ribbon (the Fluent UI that PowerPoint draws for an add-in): builds WinForms
' controls from the add-in's customUI XML and calls the callbacks named in it on the ribbon object by
' reflection, with an IRibbonControl, as Office does. Part of the host program that stands in for
' PowerPoint's window and VSTO's loader.
Imports System.Reflection
Imports Microsoft.Office.Core

''' <summary>
''' The IRibbonControl Office hands to every callback: the control's id (or idMso) and tag.
''' </summary>
Friend Class HostRibbonControl
    Implements IRibbonControl
    Private ReadOnly _id As String
    Private ReadOnly _tag As String

    Public Sub New(id As String, tag As String)
        _id = id
        _tag = tag
    End Sub

    Public ReadOnly Property Id As String Implements IRibbonControl.Id
        Get
            Return _id
        End Get
    End Property

    Public ReadOnly Property Tag As String Implements IRibbonControl.Tag
        Get
            Return _tag
        End Get
    End Property
End Class

''' <summary>
''' The IRibbonUI that onLoad receives: Invalidate/InvalidateControl only mark the ribbon; the
''' RibbonView queries the get-callbacks again on its next timer tick.
''' </summary>
Friend Class HostRibbonUI
    Implements IRibbonUI
    Private ReadOnly _view As RibbonView

    Public Sub New(view As RibbonView)
        _view = view
    End Sub

    Public Sub Invalidate() Implements IRibbonUI.Invalidate
        ' getLabel and its twins invalidate while the host queries them: that asks for no new query.
        If Not _view.Refreshing Then _view.AllInvalid = True
    End Sub

    Public Sub InvalidateControl(ControlID As String) Implements IRibbonUI.InvalidateControl
        _view.InvalidIds.Add(ControlID)
    End Sub

    Public Sub ActivateTab(ControlID As String) Implements IRibbonUI.ActivateTab
        _view.SelectTab("id:" & ControlID)
    End Sub

    Public Sub ActivateTabMso(ControlID As String) Implements IRibbonUI.ActivateTabMso
        _view.SelectTab("idMso:" & ControlID)
    End Sub
End Class

''' <summary>
''' The ribbon: one TabPage per tab, a GroupBox per group, the controls inside. Every control with
''' callbacks has an Entry that Refresh fills from its get-callbacks.
''' </summary>
Friend Class RibbonView
    ''' <summary>The ribbon's tabs: the host docks this at the top of its window.</summary>
    Public ReadOnly Tabs As New TabControl With {.Height = 178}

    Private Class Entry
        Public El As XElement
        Public Rc As HostRibbonControl
        Public Ctl As Control
        Public Item As ToolStripItem
        ''' <summary>The visibility last set (Control.Visible also reads False on a hidden tab).</summary>
        Public Shown As Boolean = True
    End Class

    Public AllInvalid As Boolean
    Public ReadOnly InvalidIds As New HashSet(Of String)
    ''' <summary>Raised after every onAction/onChange callback (the host refreshes its lists).</summary>
    Public Event ActionDone()

    Private ReadOnly _ribbon As Object
    Private ReadOnly _entries As New List(Of Entry)
    Private ReadOnly _tips As New ToolTip()
    Private ReadOnly _timer As New Timer With {.Interval = 300}
    Private ReadOnly _shownErrors As New HashSet(Of String)
    Private ReadOnly _methods As New Dictionary(Of String, MethodInfo)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly _hidden As New HashSet(Of Control)
    Private _busy As Boolean
    ''' <summary>True while the host queries the get-callbacks.</summary>
    Friend Refreshing As Boolean

    Public Sub New(ribbon As Object)
        _ribbon = ribbon
        AddHandler _timer.Tick, AddressOf TimerTick
    End Sub

    ''' <summary>
    ''' Builds the ribbon from the XML, calls onLoad with the IRibbonUI and queries every control.
    ''' PowerPoint's own Home tab stands first (an empty page, for ActivateTabMso).
    ''' </summary>
    Public Sub Build(xml As String)
        Dim root = XDocument.Parse(xml).Root
        Dim tabEls = root.Descendants().Where(Function(x) x.Name.LocalName = "tab").ToList()
        If Not tabEls.Any(Function(t) Att(t, "idMso") = "TabHome") Then
            Tabs.TabPages.Add(New TabPage("Start") With {.Name = "idMso:TabHome", .Enabled = False})
        End If
        For Each t In tabEls
            Dim page As New TabPage(If(Att(t, "label"), If(Att(t, "id"), Att(t, "idMso")))) With {.Name = Key(t)}
            Dim flow As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False, .AutoScroll = True}
            page.Controls.Add(flow)
            Register(t, page)
            For Each g In t.Elements().Where(Function(x) x.Name.LocalName = "group")
                flow.Controls.Add(BuildGroup(g))
            Next
            Tabs.TabPages.Add(page)
        Next
        Dim onLoad = Att(root, "onLoad")
        If onLoad IsNot Nothing Then CallBack(onLoad, False, New HostRibbonUI(Me))
        For Each e In _entries.ToList()
            If e.Ctl IsNot Nothing Then RefreshEntry(e)
        Next
        HideEmptyGroups()
        Dim first = Tabs.TabPages.Cast(Of TabPage).FirstOrDefault(Function(p) p.Name.StartsWith("id:"))
        If first IsNot Nothing Then Tabs.SelectedTab = first
        _timer.Start()
    End Sub

    Public Sub SelectTab(name As String)
        If Tabs.TabPages.ContainsKey(name) Then Tabs.SelectedTab = Tabs.TabPages(name)
    End Sub

    ''' <summary>
    ''' The idle tick: at most one refresh per tick, never while a callback runs.
    ''' </summary>
    Private Sub TimerTick(sender As Object, e As EventArgs)
        If _busy OrElse Not (AllInvalid OrElse InvalidIds.Count > 0) Then Return
        Dim all = AllInvalid
        Dim ids = InvalidIds.ToList()
        AllInvalid = False
        InvalidIds.Clear()
        _busy = True
        Refreshing = True
        Try
            For Each en In _entries.ToList()
                If en.Ctl IsNot Nothing AndAlso (all OrElse ids.Contains(en.Rc.Id)) Then RefreshEntry(en)
            Next
        Finally
            _busy = False
            Refreshing = False
        End Try
        HideEmptyGroups()
    End Sub

    ''' <summary>A group none of whose controls is visible is not shown, as in Office (one without its panel is left).</summary>
    Private Sub HideEmptyGroups()
        For Each e In _entries.Where(Function(x) x.El.Name.LocalName = "group" AndAlso x.Ctl.Controls.Count > 0)
            Dim flow = e.Ctl.Controls(0)
            Dim show = e.Shown AndAlso flow.Controls.Cast(Of Control).Any(Function(c) Not _hidden.Contains(c))
            e.Ctl.Visible = show
        Next
    End Sub

#Region "Building"
    Private Function BuildGroup(g As XElement) As Control
        Dim box As New GroupBox With {.Text = If(Att(g, "label"), ""), .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink}
        Dim flow As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .WrapContents = True,
            .Location = New Point(3, 16), .Height = 90}
        ' Columns of up to three small controls; the width follows the columns in use.
        AddHandler flow.Layout, Sub()
                                    Dim w = flow.Controls.Cast(Of Control).Where(Function(c) Not _hidden.Contains(c)).Select(Function(c) c.Right + c.Margin.Right).DefaultIfEmpty(0).Max()
                                    If flow.Width <> w Then flow.Width = w
                                End Sub
        box.Controls.Add(flow)
        Register(g, box)
        For Each c In g.Elements()
            Dim ctl = BuildControl(c)
            If ctl IsNot Nothing Then flow.Controls.Add(ctl)
        Next
        Return box
    End Function

    Private Function BuildControl(el As XElement) As Control
        Dim ctl As Control = Nothing
        Select Case el.Name.LocalName
            Case "button", "control", "dialogBoxLauncher"
                Dim b = NewButton(el)
                If el.Name.LocalName = "dialogBoxLauncher" Then el = el.Elements().First()
                AddHandler b.Click, Sub() DoAction(el, "onAction")
                ctl = b
            Case "toggleButton"
                Dim cb As New CheckBox With {.AutoSize = True, .Appearance = Appearance.Button}
                AddHandler cb.Click, Sub() DoAction(el, "onAction", cb.Checked)
                ctl = cb
            Case "labelControl"
                ctl = New Label With {.AutoSize = True}
            Case "separator"
                ctl = New Label With {.BorderStyle = BorderStyle.Fixed3D, .Width = 2, .Height = 90}
            Case "editBox"
                Dim tb As New TextBox With {.Width = If(Att(el, "sizeString") Is Nothing, 100, TextRenderer.MeasureText(Att(el, "sizeString"), Tabs.Font).Width + 8)}
                ' As in Office, only the user's own edit is handed on, not a text set by getText.
                Dim change = Sub()
                                 If Not tb.Modified Then Return
                                 tb.Modified = False
                                 DoAction(el, "onChange", tb.Text)
                             End Sub
                AddHandler tb.Leave, Sub() change()
                AddHandler tb.KeyDown, Sub(s, k) If k.KeyCode = Keys.Enter Then change()
                Dim lbl As New Label With {.AutoSize = True, .Anchor = AnchorStyles.Left}
                Dim p As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False, .Margin = Padding.Empty}
                p.Controls.Add(lbl)
                p.Controls.Add(tb)
                Register(el, tb)
                Register(el, lbl)
                Return p
            Case "menu", "gallery"
                Dim b = NewButton(el)
                Dim strip As New ContextMenuStrip
                FillMenu(el, strip)
                AddHandler b.Click, Sub() strip.Show(b, 0, b.Height)
                ctl = b
            Case "splitButton"
                Dim main = el.Elements().First(Function(x) x.Name.LocalName <> "menu")
                Dim p As New FlowLayoutPanel With {.AutoSize = True, .WrapContents = False, .Margin = Padding.Empty}
                Dim head = BuildControl(main)
                Dim arrow As New Button With {.Text = "▾", .Width = 18, .Height = head.Height, .Margin = Padding.Empty}
                Dim strip As New ContextMenuStrip
                FillMenu(el.Elements().First(Function(x) x.Name.LocalName = "menu"), strip)
                AddHandler arrow.Click, Sub() strip.Show(head, 0, head.Height)
                p.Controls.Add(head)
                p.Controls.Add(arrow)
                Register(el, p)
                Return p
            Case Else
                Return Nothing
        End Select
        Register(el, ctl)
        Return ctl
    End Function

    Private Function NewButton(el As XElement) As Button
        Dim large = Att(el, "size") = "large" OrElse Att(el.Parent, "size") = "large" AndAlso el.Parent.Name.LocalName = "splitButton"
        Dim suffix = If(el.Name.LocalName = "menu" OrElse el.Name.LocalName = "gallery", " ▾", If(el.Name.LocalName = "dialogBoxLauncher", "↘", ""))
        Return New Button With {.AutoSize = True, .Tag = suffix,
            .TextImageRelation = If(large, TextImageRelation.ImageAboveText, TextImageRelation.ImageBeforeText),
            .MinimumSize = New Size(0, If(large, 60, 24))}
    End Function

    ''' <summary>
    ''' The drop-down content of a menu or gallery: built (menu) or asked for (gallery items), and
    ''' queried each time it opens, as Office does. A gallery holds a placeholder until then.
    ''' </summary>
    Private Sub FillMenu(el As XElement, strip As ToolStripDropDown)
        Dim own As New List(Of Entry)
        If el.Name.LocalName = "gallery" Then
            strip.Items.Add("…")
            AddHandler strip.Opening, Sub() FillGallery(el, strip)
            Return
        End If
        For Each c In el.Elements()
            Dim it = BuildItem(c)
            If it Is Nothing Then Continue For
            strip.Items.Add(it)
            If Not TypeOf it Is ToolStripSeparator Then own.Add(_entries.Last())
        Next
        AddHandler strip.Opening, Sub()
                                      For Each e In own
                                          RefreshEntry(e)
                                      Next
                                  End Sub
    End Sub

    Private Function BuildItem(el As XElement) As ToolStripItem
        Dim it As ToolStripMenuItem
        Select Case el.Name.LocalName
            Case "menuSeparator", "separator"
                Return New ToolStripSeparator
            Case "button"
                it = New ToolStripMenuItem
                AddHandler it.Click, Sub() DoAction(el, "onAction")
            Case "toggleButton"
                it = New ToolStripMenuItem With {.CheckOnClick = True}
                AddHandler it.Click, Sub() DoAction(el, "onAction", it.Checked)
            Case "menu", "gallery"
                it = New ToolStripMenuItem
                FillMenu(el, it.DropDown)
            Case "splitButton"
                Dim main = el.Elements().First(Function(x) x.Name.LocalName <> "menu")
                it = New ToolStripMenuItem
                AddHandler it.Click, Sub() DoAction(main, "onAction")
                FillMenu(el.Elements().First(Function(x) x.Name.LocalName = "menu"), it.DropDown)
                _entries.Add(New Entry With {.El = main, .Rc = RcOf(main), .Item = it})
                Return it
            Case Else
                Return Nothing
        End Select
        _entries.Add(New Entry With {.El = el, .Rc = RcOf(el), .Item = it})
        Return it
    End Function

    ''' <summary>
    ''' Gallery items as a grid of buttons (columns wide) in the drop-down, asked for on each opening.
    ''' </summary>
    Private Sub FillGallery(el As XElement, strip As ToolStripDropDown)
        strip.Items.Clear()
        Dim rc = RcOf(el)
        Dim items = el.Elements().Where(Function(x) x.Name.LocalName = "item").ToList()
        Dim count = If(Att(el, "getItemCount") Is Nothing, items.Count, CInt(CallBack(Att(el, "getItemCount"), False, rc)))
        Dim cols = If(Att(el, "columns") Is Nothing, 1, CInt(Att(el, "columns")))
        Dim grid As New Panel
        Dim cell As New Size(42, 42)
        For i = 0 To count - 1
            Dim index = i
            Dim itemId = If(i < items.Count, Att(items(i), "id"), Nothing)
            Dim label = If(Att(el, "getItemLabel") Is Nothing, If(i < items.Count, Att(items(i), "label"), Nothing), CStr(CallBack(Att(el, "getItemLabel"), False, rc, i)))
            Dim tip = If(Att(el, "getItemScreentip") Is Nothing, Nothing, CStr(CallBack(Att(el, "getItemScreentip"), False, rc, i)))
            Dim img = If(Att(el, "getItemImage") Is Nothing, Nothing, TryCast(CallBack(Att(el, "getItemImage"), False, rc, i), Image))
            If label IsNot Nothing OrElse img Is Nothing Then cell.Width = 160
            Dim b As New Button With {.Image = Scaled(img, 32), .Text = If(label, If(img Is Nothing, If(tip, CStr(i + 1)), "")),
                .TextImageRelation = TextImageRelation.ImageBeforeText, .Tag = i}
            _tips.SetToolTip(b, tip)
            AddHandler b.Click, Sub()
                                    ' Choosing an item closes the gallery and the menus it sits in.
                                    Dim d As ToolStripDropDown = strip
                                    While d IsNot Nothing
                                        d.Close()
                                        d = If(d.OwnerItem Is Nothing, Nothing, TryCast(d.OwnerItem.Owner, ToolStripDropDown))
                                    End While
                                    DoAction(el, "onAction", If(itemId, ""), index)
                                End Sub
            grid.Controls.Add(b)
        Next
        For Each b As Control In grid.Controls
            b.Bounds = New Rectangle((CInt(b.Tag) Mod cols) * cell.Width, (CInt(b.Tag) \ cols) * cell.Height, cell.Width, cell.Height)
        Next
        grid.Size = New Size(Math.Min(cols, Math.Max(count, 1)) * cell.Width, ((count + cols - 1) \ cols) * cell.Height)
        strip.Items.Add(New ToolStripControlHost(grid) With {.AutoSize = False, .Size = grid.Size})
    End Sub

    Private Sub Register(el As XElement, ctl As Control)
        _entries.Add(New Entry With {.El = el, .Rc = RcOf(el), .Ctl = ctl})
    End Sub

    Private Shared Function RcOf(el As XElement) As HostRibbonControl
        Return New HostRibbonControl(If(Att(el, "id"), Att(el, "idMso")), Att(el, "tag"))
    End Function

    Private Shared Function Key(el As XElement) As String
        Return If(Att(el, "idMso") IsNot Nothing, "idMso:" & Att(el, "idMso"), "id:" & Att(el, "id"))
    End Function

    Private Shared Function Att(el As XElement, name As String) As String
        Dim a = el.Attribute(name)
        Return If(a Is Nothing, Nothing, a.Value)
    End Function
#End Region

#Region "Querying"
    ''' <summary>
    ''' Asks the get-callbacks (or takes the static attributes) of one control and shows the result.
    ''' idMso controls stay disabled: PowerPoint's own commands do not exist here.
    ''' </summary>
    Private Sub RefreshEntry(e As Entry)
        Dim el = e.El
        Dim visible = Bool(e, "visible", "getVisible")
        Dim enabled = Att(el, "idMso") Is Nothing AndAlso Bool(e, "enabled", "getEnabled")
        Dim changed = visible <> e.Shown
        e.Shown = visible
        If e.Item IsNot Nothing Then
            If changed Then e.Item.Available = visible
            e.Item.Enabled = enabled
            Dim t = LabelOf(e)
            If e.Item.Text <> t Then e.Item.Text = t
            e.Item.ToolTipText = TipOf(e)
            If Att(el, "getImage") IsNot Nothing Then
                Dim old = e.Item.Image
                e.Item.Image = Scaled(TryCast(CallBack(Att(el, "getImage"), False, e.Rc), Image), 16)
                If old IsNot Nothing Then old.Dispose()
            End If
            If Att(el, "getPressed") IsNot Nothing Then DirectCast(e.Item, ToolStripMenuItem).Checked = Bool(e, "pressed", "getPressed")
            Return
        End If
        Dim c = e.Ctl
        If changed AndAlso Not TypeOf c Is TabPage Then
            If visible Then _hidden.Remove(c) Else _hidden.Add(c)
            c.Visible = visible
        End If
        Select Case el.Name.LocalName
            Case "tab", "group"
                c.Text = LabelOf(e)
            Case "editBox"
                If TypeOf c Is Label Then
                    c.Text = If(LabelOf(e), "")
                    Return
                End If
                c.Enabled = enabled
                If Not c.Focused AndAlso Att(el, "getText") IsNot Nothing Then c.Text = CStr(CallBack(Att(el, "getText"), False, e.Rc))
                _tips.SetToolTip(c, TipOf(e))
            Case "splitButton"
            Case Else
                c.Enabled = enabled
                Dim t = LabelOf(e) & TryCast(c.Tag, String)
                If c.Text <> t Then c.Text = t
                _tips.SetToolTip(c, TipOf(e))
                If TypeOf c Is ButtonBase AndAlso Att(el, "getImage") IsNot Nothing Then
                    Dim old = DirectCast(c, ButtonBase).Image
                    DirectCast(c, ButtonBase).Image = Scaled(TryCast(CallBack(Att(el, "getImage"), False, e.Rc), Image), If(Att(el, "size") = "large", 32, 16))
                    If old IsNot Nothing Then old.Dispose()
                End If
                If TypeOf c Is CheckBox Then DirectCast(c, CheckBox).Checked = Bool(e, "pressed", "getPressed")
        End Select
    End Sub

    Private Function LabelOf(e As Entry) As String
        Dim t = TextOf(e, "label", "getLabel")
        Return If(t, If(Att(e.El, "idMso"), ""))
    End Function

    Private Function TipOf(e As Entry) As String
        Dim s = TextOf(e, "screentip", "getScreentip")
        Dim su = TextOf(e, "supertip", "getSupertip")
        Return If(su Is Nothing, s, s & vbCrLf & su)
    End Function

    Private Function TextOf(e As Entry, plain As String, getter As String) As String
        If Att(e.El, getter) IsNot Nothing Then Return CStr(CallBack(Att(e.El, getter), False, e.Rc))
        Return Att(e.El, plain)
    End Function

    Private Function Bool(e As Entry, plain As String, getter As String) As Boolean
        If Att(e.El, getter) IsNot Nothing Then
            Dim v = CallBack(Att(e.El, getter), False, e.Rc)
            Return v IsNot Nothing AndAlso CBool(v)
        End If
        Dim s = Att(e.El, plain)
        If s Is Nothing Then Return plain <> "pressed"
        Return s = "true" OrElse s = "1"
    End Function

    ''' <summary>A copy of the image at the ribbon's icon size (the add-in keeps its own).</summary>
    Private Shared Function Scaled(img As Image, size As Integer) As Image
        If img Is Nothing Then Return Nothing
        Return New Bitmap(img, size, size)
    End Function
#End Region

#Region "Calling"
    ''' <summary>An onAction/onChange: called as the user acts, then the host looks again.</summary>
    Private Sub DoAction(el As XElement, attr As String, ParamArray extra() As Object)
        Dim name = Att(el, attr)
        If name Is Nothing Then Return
        Dim args = New Object() {RcOf(el)}.Concat(extra).ToArray()
        _busy = True
        Try
            CallBack(name, True, args)
        Finally
            _busy = False
        End Try
        RaiseEvent ActionDone()
    End Sub

    ''' <summary>
    ''' Calls the public method of that name (any case, as IDispatch does) with that many arguments.
    ''' An exception is shown in a message box: for get-callbacks once per callback, control and text.
    ''' </summary>
    Private Function CallBack(name As String, isAction As Boolean, ParamArray args() As Object) As Object
        Dim mi As MethodInfo = Nothing
        Dim k = name & "/" & args.Length
        If Not _methods.TryGetValue(k, mi) Then
            mi = _ribbon.GetType().GetMethods(BindingFlags.Public Or BindingFlags.Instance).FirstOrDefault(
                Function(m) String.Equals(m.Name, name, StringComparison.OrdinalIgnoreCase) AndAlso m.GetParameters().Length = args.Length)
            _methods(k) = mi
        End If
        Try
            If mi Is Nothing Then Throw New MissingMethodException(_ribbon.GetType().Name, name)
            Return mi.Invoke(_ribbon, args)
        Catch ex As Exception
            If TypeOf ex Is TargetInvocationException AndAlso ex.InnerException IsNot Nothing Then ex = ex.InnerException
            Dim id = If(args.Length > 0 AndAlso TypeOf args(0) Is IRibbonControl, DirectCast(args(0), IRibbonControl).Id, "")
            Dim text = name & "(" & id & "): " & ex.GetType().Name & ": " & ex.Message
            If isAction OrElse _shownErrors.Add(text) Then
                Dim wasBusy = _busy
                _busy = True
                MessageBox.Show(text & vbCrLf & vbCrLf & ex.StackTrace, "Add-in-Fehler", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                _busy = wasBusy
            End If
            Return Nothing
        End Try
    End Function
#End Region

End Class
