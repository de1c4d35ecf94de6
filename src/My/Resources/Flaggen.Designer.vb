Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class Flaggen
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("BrasaVio.Flaggen", GetType(Flaggen).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Überschreibt die CurrentUICulture-Eigenschaft des aktuellen Threads für alle
        '''  Ressourcenzuordnungen, die diese stark typisierte Ressourcenklasse verwenden.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property belgien() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("belgien", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property brasilien() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("brasilien", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property bulgarien() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bulgarien", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property canada() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("canada", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property china() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("china", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property daenemark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("daenemark", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property deutschland() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("deutschland", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property england() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("england", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property europa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("europa", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property finnland() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("finnland", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property frankreich() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("frankreich", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property griechenland() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("griechenland", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property grossbritannien() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("grossbritannien", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property indien() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("indien", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property irland() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("irland", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property island() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("island", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property israel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("israel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property italien() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("italien", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property japan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("japan", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property jugoslawien() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("jugoslawien", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property luxemburg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("luxemburg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property mexiko() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("mexiko", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property oestereich() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("oestereich", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property olympia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("olympia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property polen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("polen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property portugal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("portugal", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property rumaenien() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rumaenien", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property russland() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("russland", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property schweden() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("schweden", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property schweiz02() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("schweiz02", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property slowakei() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("slowakei", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property slowenien() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("slowenien", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property spanien() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("spanien", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property suedkorea() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("suedkorea", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property tuerkei() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tuerkei", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property un() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("un", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property ungarn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ungarn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property usa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("usa", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property vietnam() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("vietnam", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property zypern() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zypern", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Class
End Namespace
