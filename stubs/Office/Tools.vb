' Stand-in for the VSTO runtime: Microsoft.Office.Tools (AddInBase, Factory, custom task panes,
' ICachedDataProvider), Microsoft.Office.Tools.Ribbon.RibbonFactory and
' Microsoft.VisualStudio.Tools.Applications.Runtime.StartupObjectAttribute. Only the members the
' add-in's generated code calls, plus what the host program needs in Office's place:
'   New ThisAddIn(New Factory, Nothing), then RunStartup (Initialize, InitializeDataBindings,
'   FinishInitialization, which raises Startup), RequestRibbon (CreateRibbonExtensibilityObject) and,
'   at the end, Dispose (OnShutdown, which raises Shutdown).
'   CustomTaskPaneCollection.Changed (Shared) fires whenever a pane is added or removed or its
'   Visible, Width, Height or DockPosition changes; the collection lists the panes (Count, Item,
'   For Each), each with Control, Title and those properties.
Imports Microsoft.Office.Core

Namespace Microsoft.Office.Tools

    Public Interface ICachedDataProvider
        ReadOnly Property IsCacheInitialized As Boolean
        Sub FillCachedData(hostItem As Object)
        Sub StartCaching(hostItem As Object, memberName As String)
        Sub StopCaching(hostItem As Object, memberName As String)
        Function IsCached(hostItem As Object, memberName As String) As Boolean
        Function NeedsFill(hostItem As Object, memberName As String) As Boolean
    End Interface

    Public Class AddInBase
        Implements IDisposable

        Public Event Startup As EventHandler
        Public Event Shutdown As EventHandler

        Public Sub New(factory As Factory, serviceProvider As IServiceProvider, primaryCookie As String, identifier As String)
        End Sub

        ''' <summary>No data cache here.</summary>
        Public ReadOnly Property DataHost As ICachedDataProvider

        Protected Overridable Sub Initialize()
        End Sub

        Protected Overridable Sub InitializeDataBindings()
        End Sub

        Protected Overridable Sub FinishInitialization()
        End Sub

        Protected Overridable Sub OnStartup()
            RaiseEvent Startup(Me, EventArgs.Empty)
        End Sub

        Protected Overridable Sub OnShutdown()
            RaiseEvent Shutdown(Me, EventArgs.Empty)
        End Sub

        Protected Overridable Function CreateRibbonExtensibilityObject() As IRibbonExtensibility
            Return Nothing
        End Function

        Public Sub BeginInit()
        End Sub

        Public Sub EndInit()
        End Sub

        ''' <summary>The host's object: a new instance of the type, which attaches to the running application.</summary>
        Protected Function GetHostItem(Of T)(type As Type, primaryCookie As String) As T
            Return CType(Activator.CreateInstance(type), T)
        End Function

        ''' <summary>For the host: loads the add-in as Office does, up to the Startup event.</summary>
        Public Sub RunStartup()
            Initialize()
            InitializeDataBindings()
            FinishInitialization()
        End Sub

        ''' <summary>For the host: the add-in's ribbon object.</summary>
        Public Function RequestRibbon() As IRibbonExtensibility
            Return CreateRibbonExtensibilityObject()
        End Function

        ''' <summary>Unloads the add-in (raises Shutdown).</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            OnShutdown()
        End Sub
    End Class

    Public Class Factory
        Public Function CreateCustomTaskPaneCollection(host As Object, serviceProvider As Object, primaryCookie As String, identifier As String, containerComponent As Object) As CustomTaskPaneCollection
            Return New CustomTaskPaneCollection
        End Function

        Public Function GetRibbonFactory() As Global.Microsoft.Office.Tools.Ribbon.RibbonFactory
            Return New Global.Microsoft.Office.Tools.Ribbon.RibbonFactory
        End Function
    End Class

    Public Interface CustomTaskPane
        Inherits IDisposable
        ReadOnly Property Control As UserControl
        ReadOnly Property Title As String
        Property Visible As Boolean
        Property Width As Integer
        Property Height As Integer
        Property DockPosition As MsoCTPDockPosition
        Property DockPositionRestrict As MsoCTPDockPositionRestrict
    End Interface

    Public NotInheritable Class CustomTaskPaneCollection
        Implements IEnumerable(Of CustomTaskPane), IDisposable

        Private ReadOnly Liste As New List(Of CustomTaskPane)

        ''' <summary>Sender is the collection; see the top of this file.</summary>
        Public Shared Event Changed As EventHandler

        Friend Sub Melden()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        ''' <summary>A new hidden pane, docked on the right, sized like the control.</summary>
        Public Function Add(control As UserControl, title As String) As CustomTaskPane
            Dim bereich As New Aufgabenbereich(Me, control, title)
            Liste.Add(bereich)
            Melden()
            Return bereich
        End Function

        Public Function Remove(customTaskPane As CustomTaskPane) As Boolean
            Remove = Liste.Remove(customTaskPane)
            If Remove Then Melden()
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return Liste.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(index As Integer) As CustomTaskPane
            Get
                Return Liste(index)
            End Get
        End Property

        Public Sub BeginInit()
        End Sub

        Public Sub EndInit()
        End Sub

        ''' <summary>Removes every pane.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Liste.Clear()
            Melden()
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of CustomTaskPane) Implements IEnumerable(Of CustomTaskPane).GetEnumerator
            Return Liste.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Liste.GetEnumerator()
        End Function
    End Class

    Friend NotInheritable Class Aufgabenbereich
        Implements CustomTaskPane

        Private ReadOnly Sammlung As CustomTaskPaneCollection
        Private _Visible As Boolean
        Private _Width, _Height As Integer
        Private _DockPosition As MsoCTPDockPosition = MsoCTPDockPosition.msoCTPDockPositionRight
        Public ReadOnly Property Control As UserControl Implements CustomTaskPane.Control
        Public ReadOnly Property Title As String Implements CustomTaskPane.Title
        Public Property DockPositionRestrict As MsoCTPDockPositionRestrict Implements CustomTaskPane.DockPositionRestrict

        Friend Sub New(sammlung As CustomTaskPaneCollection, control As UserControl, title As String)
            Me.Sammlung = sammlung
            Me.Control = control
            Me.Title = title
            _Width = control.Width
            _Height = control.Height
        End Sub

        Public Property Visible As Boolean Implements CustomTaskPane.Visible
            Get
                Return _Visible
            End Get
            Set(value As Boolean)
                _Visible = value
                Sammlung.Melden()
            End Set
        End Property

        Public Property Width As Integer Implements CustomTaskPane.Width
            Get
                Return _Width
            End Get
            Set(value As Integer)
                _Width = value
                Sammlung.Melden()
            End Set
        End Property

        Public Property Height As Integer Implements CustomTaskPane.Height
            Get
                Return _Height
            End Get
            Set(value As Integer)
                _Height = value
                Sammlung.Melden()
            End Set
        End Property

        Public Property DockPosition As MsoCTPDockPosition Implements CustomTaskPane.DockPosition
            Get
                Return _DockPosition
            End Get
            Set(value As MsoCTPDockPosition)
                _DockPosition = value
                Sammlung.Melden()
            End Set
        End Property

        ''' <summary>Takes the pane out of its collection.</summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Sammlung.Remove(Me)
        End Sub
    End Class

End Namespace

Namespace Microsoft.Office.Tools.Ribbon
    Public Class RibbonFactory
    End Class
End Namespace

Namespace Microsoft.VisualStudio.Tools.Applications.Runtime
    <AttributeUsage(AttributeTargets.Class)>
    Public NotInheritable Class StartupObjectAttribute
        Inherits Attribute

        Public Sub New(number As Integer)
        End Sub
    End Class
End Namespace
