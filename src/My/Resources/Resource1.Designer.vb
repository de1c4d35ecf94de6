Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  Eine stark typisierte Ressourcenklasse zum Suchen von lokalisierten Zeichenfolgen usw.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class Resource1
        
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("BrasaVio.Resource1", GetType(Resource1).Assembly)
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
        Public Shared ReadOnly Property _Stop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_Stop", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property _stop_ico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_stop_ico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Achtung() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Achtung", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Achtung_ico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Achtung_ico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property adobe() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("adobe", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Byte[].
        '''</summary>
        Public Shared ReadOnly Property alvavel() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("alvavel", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Byte[].
        '''</summary>
        Public Shared ReadOnly Property ALVAVEL_PPT_Template() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ALVAVEL_PPT_Template", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property AlvavelMainLogo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AlvavelMainLogo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property ampel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ampel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property ampelge() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ampelge", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property ampelge_kl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ampelge_kl", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property ampelge_ve() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ampelge_ve", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property ampelgr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ampelgr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property ampelgr_kl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ampelgr_kl", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property ampelgr_ve() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ampelgr_ve", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Byte[].
        '''</summary>
        Public Shared ReadOnly Property ampelgr1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ampelgr1", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property ampelr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ampelr", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property ampelr_kl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ampelr_kl", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property ampelr_ve() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ampelr_ve", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property bank() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bank", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Baustelle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Baustelle", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Baustelle_ico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Baustelle_ico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Bogen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Bogen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property breite() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("breite", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property breitehoehe() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("breitehoehe", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property colorpalette() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("colorpalette", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property colorpalette_old() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("colorpalette_old", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property colors_indiv() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("colors_indiv", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property door() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("door", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property English() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("English", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Byte[].
        '''</summary>
        Public Shared ReadOnly Property eon() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("eon", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Byte[].
        '''</summary>
        Public Shared ReadOnly Property EON_PPT_Template() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("EON_PPT_Template", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property EonMainLogo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("EonMainLogo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property facebook() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("facebook", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Byte[].
        '''</summary>
        Public Shared ReadOnly Property ZalriNo_Anleitung_Data_Link_v1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ZalriNo_Anleitung_Data_Link_v1", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Byte[].
        '''</summary>
        Public Shared ReadOnly Property ZalriNo_Anleitung_Data_Link_v1_en() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("ZalriNo_Anleitung_Data_Link_v1_en", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property ZalriNo_ico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ZalriNo_ico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property ZalriNo_Logo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ZalriNo_Logo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Byte[].
        '''</summary>
        Public Shared ReadOnly Property BrasaVio_Handbuch_v1() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("BrasaVio_Handbuch_v1", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Byte[].
        '''</summary>
        Public Shared ReadOnly Property BrasaVio_Manual_v1_en() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("BrasaVio_Manual_v1_en", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property fillshape() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fillshape", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property filltext() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("filltext", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property geld() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("geld", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Germany() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Germany", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property google() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("google", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property harvey() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("harvey", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Haupt_Aufzählungszeichen_Bild() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Haupt_Aufzählungszeichen_Bild", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property hoehe1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("hoehe1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Image_Geteilt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Image_Geteilt", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Image_Mal() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Image_Mal", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Image1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Image1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property lampe() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lampe", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property leo_org() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("leo_org", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property linkedin() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("linkedin", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge.
        '''</summary>
        Public Shared ReadOnly Property Lizenzbedingungen() As String
            Get
                Return ResourceManager.GetString("Lizenzbedingungen", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property minus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("minus", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Noentry() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Noentry", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property noentry_ico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("noentry_ico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Noentry2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Noentry2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property noentry2_ico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("noentry2_ico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Nolimit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Nolimit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property nolimit_ico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("nolimit_ico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property NoParking() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NoParking", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property noparking_ico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("noparking_ico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property parkplatz() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("parkplatz", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Parkplatz_ico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Parkplatz_ico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property pfeile() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pfeile", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Pfeillinks() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Pfeillinks", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Pfeiloben() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Pfeiloben", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Pfeilrechts() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Pfeilrechts", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Pfeilunten() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Pfeilunten", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property pictures() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pictures", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property pipette() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pipette", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property plus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("plus", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property plusminus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("plusminus", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property position_load() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("position_load", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property rand() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rand", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property refresh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("refresh", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Sackgasse() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sackgasse", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Sackgasse_ico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sackgasse_ico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property safe() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("safe", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property schwein() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("schwein", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property settings() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("settings", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property settings_new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("settings_new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property shapefarbe() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("shapefarbe", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Sonderzeichen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sonderzeichen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property sprache() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sprache", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property stapel_h() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("stapel_h", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property stapel_v() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("stapel_v", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property status_done() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("status_done", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property status_neutral() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("status_neutral", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property status_open() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("status_open", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Stempel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Stempel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property stoerer() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("stoerer", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Sym_Delta() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sym_Delta", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Sym_Dings() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sym_Dings", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Sym_Durchschnitt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sym_Durchschnitt", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Sym_Et() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sym_Et", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Sym_Euro() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sym_Euro", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Sym_Größergleich() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sym_Größergleich", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Sym_Kleinergleich() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sym_Kleinergleich", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Sym_Pfeil() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sym_Pfeil", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Sym_PlusMinus() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sym_PlusMinus", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Sym_Smile1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sym_Smile1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Sym_Smile2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sym_Smile2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Sym_Smile3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sym_Smile3", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Sym_Summe() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sym_Summe", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Sym_Ungefär() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sym_Ungefär", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Sym_Ungleich() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Sym_Ungleich", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property tables() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tables", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property tauschen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tauschen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Zeichenfolge.
        '''</summary>
        Public Shared ReadOnly Property test1() As String
            Get
                Return ResourceManager.GetString("test1", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Umleitung_Links() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Umleitung_Links", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Umleitung_links_ico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Umleitung_links_ico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Umleitung_Rechts() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Umleitung_Rechts", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Umleitung_rechts_ico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Umleitung_rechts_ico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Unter_Aufzählungszeichen_Bild() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Unter_Aufzählungszeichen_Bild", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property USA() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("USA", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Vorfahrt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Vorfahrt", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property vorfahrt_ico() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("vorfahrt_ico", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property wastebin() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wastebin", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property wikepedia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wikepedia", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property wolke() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wolke", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property world() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("world", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property xing() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("xing", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Zauber() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Zauber", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property Zauberhut() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Zauberhut", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Sucht eine lokalisierte Ressource vom Typ System.Drawing.Bitmap.
        '''</summary>
        Public Shared ReadOnly Property zusammen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("zusammen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Class
End Namespace
