Option Strict On
Option Explicit On


<Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "14.0.0.0"),  _
 Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
Partial Friend NotInheritable Class globalSettings
    Inherits Global.System.Configuration.ApplicationSettingsBase
    
    Private Shared defaultInstance As globalSettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New globalSettings()),globalSettings)
    
    Public Shared ReadOnly Property [Default]() As globalSettings
        Get
            Return defaultInstance
        End Get
    End Property
    
    <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("c:\temp\")>  _
    Public ReadOnly Property TempOrdner() As String
        Get
            Return CType(Me("TempOrdner"),String)
        End Get
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property Switch_standardampel() As Boolean
        Get
            Return CType(Me("Switch_standardampel"),Boolean)
        End Get
        Set
            Me("Switch_standardampel") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("c:\Temp\custom\")>  _
    Public Property CustomImageOrdner() As String
        Get
            Return CType(Me("CustomImageOrdner"),String)
        End Get
        Set
            Me("CustomImageOrdner") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property ampelimagegr() As String
        Get
            Return CType(Me("ampelimagegr"),String)
        End Get
        Set
            Me("ampelimagegr") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property ampelimagegr_ve() As String
        Get
            Return CType(Me("ampelimagegr_ve"),String)
        End Get
        Set
            Me("ampelimagegr_ve") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property ampelimagege() As String
        Get
            Return CType(Me("ampelimagege"),String)
        End Get
        Set
            Me("ampelimagege") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property ampelimagege_ve() As String
        Get
            Return CType(Me("ampelimagege_ve"),String)
        End Get
        Set
            Me("ampelimagege_ve") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property ampelimager() As String
        Get
            Return CType(Me("ampelimager"),String)
        End Get
        Set
            Me("ampelimager") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property ampelimager_ve() As String
        Get
            Return CType(Me("ampelimager_ve"),String)
        End Get
        Set
            Me("ampelimager_ve") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("240, 245, 51")>  _
    Public Property PostItColor() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("PostItColor")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("PostItColor") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Firma")>  _
    Public Property Customer_ID() As String
        Get
            Return CType(Me("Customer_ID"),String)
        End Get
        Set
            Me("Customer_ID") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property Customer_logo() As String
        Get
            Return CType(Me("Customer_logo"),String)
        End Get
        Set
            Me("Customer_logo") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property template_de() As String
        Get
            Return CType(Me("template_de"),String)
        End Get
        Set
            Me("template_de") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property template_en() As String
        Get
            Return CType(Me("template_en"),String)
        End Get
        Set
            Me("template_en") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property library_chart() As String
        Get
            Return CType(Me("library_chart"),String)
        End Get
        Set
            Me("library_chart") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property library_diagram() As String
        Get
            Return CType(Me("library_diagram"),String)
        End Get
        Set
            Me("library_diagram") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property library_flex() As String
        Get
            Return CType(Me("library_flex"),String)
        End Get
        Set
            Me("library_flex") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("FlexBibo")>  _
    Public Property library_flex_name_de() As String
        Get
            Return CType(Me("library_flex_name_de"),String)
        End Get
        Set
            Me("library_flex_name_de") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Flex Lib")>  _
    Public Property library_flex_name_en() As String
        Get
            Return CType(Me("library_flex_name_en"),String)
        End Get
        Set
            Me("library_flex_name_en") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("www.zalrino.example")>  _
    Public Property link_company1() As String
        Get
            Return CType(Me("link_company1"),String)
        End Get
        Set
            Me("link_company1") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property link_company2() As String
        Get
            Return CType(Me("link_company2"),String)
        End Get
        Set
            Me("link_company2") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property link_company3() As String
        Get
            Return CType(Me("link_company3"),String)
        End Get
        Set
            Me("link_company3") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
    Public Property color_CD_shape1() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("color_CD_shape1")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("color_CD_shape1") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Black")>  _
    Public Property color_CD_shape2() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("color_CD_shape2")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("color_CD_shape2") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
    Public Property color_CD_shape3() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("color_CD_shape3")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("color_CD_shape3") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("100, 100, 100")>  _
    Public Property color_CD_shape4() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("color_CD_shape4")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("color_CD_shape4") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("127, 127, 127")>  _
    Public Property color_CD_shape5() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("color_CD_shape5")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("color_CD_shape5") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("180, 180, 180")>  _
    Public Property color_CD_shape6() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("color_CD_shape6")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("color_CD_shape6") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("155, 0, 20")>  _
    Public Property color_CD_shape7() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("color_CD_shape7")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("color_CD_shape7") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
    Public Property color_CD_shape8() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("color_CD_shape8")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("color_CD_shape8") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
    Public Property color_CD_shape9() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("color_CD_shape9")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("color_CD_shape9") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
    Public Property color_CD_shape10() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("color_CD_shape10")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("color_CD_shape10") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("155, 0, 20")>  _
    Public Property mark_color() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("mark_color")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("mark_color") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property mark_format_bold() As Boolean
        Get
            Return CType(Me("mark_format_bold"),Boolean)
        End Get
        Set
            Me("mark_format_bold") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property mark_format_italic() As Boolean
        Get
            Return CType(Me("mark_format_italic"),Boolean)
        End Get
        Set
            Me("mark_format_italic") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property mark_format_underline() As Boolean
        Get
            Return CType(Me("mark_format_underline"),Boolean)
        End Get
        Set
            Me("mark_format_underline") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Calibri, 10pt")>  _
    Public Property font_standard() As Global.System.Drawing.Font
        Get
            Return CType(Me("font_standard"),Global.System.Drawing.Font)
        End Get
        Set
            Me("font_standard") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("155, 0, 20")>  _
    Public Property stempel_color() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("stempel_color")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("stempel_color") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
    Public Property stempel_font_color() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("stempel_font_color")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("stempel_font_color") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property template_english_exists() As Boolean
        Get
            Return CType(Me("template_english_exists"),Boolean)
        End Get
        Set
            Me("template_english_exists") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property library_diagram_exists() As Boolean
        Get
            Return CType(Me("library_diagram_exists"),Boolean)
        End Get
        Set
            Me("library_diagram_exists") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property library_flex_exists() As Boolean
        Get
            Return CType(Me("library_flex_exists"),Boolean)
        End Get
        Set
            Me("library_flex_exists") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("155, 0, 20")>  _
    Public Property harvey_color1() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("harvey_color1")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("harvey_color1") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("79, 129, 189")>  _
    Public Property harvey_color2() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("harvey_color2")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("harvey_color2") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("180, 180, 180")>  _
    Public Property harvey_color3() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("harvey_color3")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("harvey_color3") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("155, 0, 20")>  _
    Public Property number_color1() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("number_color1")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("number_color1") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("79, 129, 189")>  _
    Public Property number_color2() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("number_color2")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("number_color2") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("180, 180, 180")>  _
    Public Property number_color3() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("number_color3")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("number_color3") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
    Public Property number_color1_front() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("number_color1_front")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("number_color1_front") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
    Public Property number_color2_front() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("number_color2_front")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("number_color2_front") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("100, 100, 100")>  _
    Public Property number_color3_front() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("number_color3_front")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("number_color3_front") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("155, 0, 20")>  _
    Public Property plusminus_color1() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("plusminus_color1")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("plusminus_color1") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("79, 129, 189")>  _
    Public Property plusminus_color2() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("plusminus_color2")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("plusminus_color2") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("180, 180, 180")>  _
    Public Property plusminus_color3() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("plusminus_color3")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("plusminus_color3") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
    Public Property plusminus_color1_front() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("plusminus_color1_front")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("plusminus_color1_front") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
    Public Property plusminus_color2_front() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("plusminus_color2_front")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("plusminus_color2_front") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("100, 100, 100")>  _
    Public Property plusminus_color3_front() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("plusminus_color3_front")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("plusminus_color3_front") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("155, 0, 20")>  _
    Public Property pfeil_color1() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("pfeil_color1")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("pfeil_color1") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("79, 129, 189")>  _
    Public Property pfeil_color2() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("pfeil_color2")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("pfeil_color2") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("180, 180, 180")>  _
    Public Property pfeil_color3() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("pfeil_color3")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("pfeil_color3") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
    Public Property pfeil_color1_front() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("pfeil_color1_front")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("pfeil_color1_front") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("White")>  _
    Public Property pfeil_color2_front() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("pfeil_color2_front")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("pfeil_color2_front") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("100, 100, 100")>  _
    Public Property pfeil_color3_front() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("pfeil_color3_front")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("pfeil_color3_front") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Calibri, 10pt")>  _
    Public Property Sub_Unterschrift_Schriftart() As Global.System.Drawing.Font
        Get
            Return CType(Me("Sub_Unterschrift_Schriftart"),Global.System.Drawing.Font)
        End Get
        Set
            Me("Sub_Unterschrift_Schriftart") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
    Public Property Sub_Unterschrift_Fett() As Boolean
        Get
            Return CType(Me("Sub_Unterschrift_Fett"),Boolean)
        End Get
        Set
            Me("Sub_Unterschrift_Fett") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property Sub_Unterschrift_Kursiv() As Boolean
        Get
            Return CType(Me("Sub_Unterschrift_Kursiv"),Boolean)
        End Get
        Set
            Me("Sub_Unterschrift_Kursiv") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("18")>  _
    Public Property Sub_Unterschrift_Schriftgröße() As Integer
        Get
            Return CType(Me("Sub_Unterschrift_Schriftgröße"),Integer)
        End Get
        Set
            Me("Sub_Unterschrift_Schriftgröße") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("155, 0, 20")>  _
    Public Property Sub_Unterschrift_Schriftfarbe() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("Sub_Unterschrift_Schriftfarbe")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("Sub_Unterschrift_Schriftfarbe") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("57")>  _
    Public Property rasterrand_unten() As Integer
        Get
            Return CType(Me("rasterrand_unten"),Integer)
        End Get
        Set
            Me("rasterrand_unten") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("125")>  _
    Public Property rasterabstand_oben() As Integer
        Get
            Return CType(Me("rasterabstand_oben"),Integer)
        End Get
        Set
            Me("rasterabstand_oben") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property ampelimagegr_kl() As String
        Get
            Return CType(Me("ampelimagegr_kl"),String)
        End Get
        Set
            Me("ampelimagegr_kl") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property ampelimagege_kl() As String
        Get
            Return CType(Me("ampelimagege_kl"),String)
        End Get
        Set
            Me("ampelimagege_kl") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property ampelimager_kl() As String
        Get
            Return CType(Me("ampelimager_kl"),String)
        End Get
        Set
            Me("ampelimager_kl") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
    Public Property zeilenabstand_eins() As Double
        Get
            Return CType(Me("zeilenabstand_eins"),Double)
        End Get
        Set
            Me("zeilenabstand_eins") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("1.2")>  _
    Public Property zeilenabstand_zwei() As Double
        Get
            Return CType(Me("zeilenabstand_zwei"),Double)
        End Get
        Set
            Me("zeilenabstand_zwei") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("1.5")>  _
    Public Property zeilenabstand_drei() As Double
        Get
            Return CType(Me("zeilenabstand_drei"),Double)
        End Get
        Set
            Me("zeilenabstand_drei") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("100, 100, 100")>  _
    Public Property status_farbe_box() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("status_farbe_box")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("status_farbe_box") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Green")>  _
    Public Property status_farbe_haken() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("status_farbe_haken")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("status_farbe_haken") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
    Public Property status_farbe_kreuz() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("status_farbe_kreuz")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("status_farbe_kreuz") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("324")>  _
    Public Property PostIt_x() As Integer
        Get
            Return CType(Me("PostIt_x"),Integer)
        End Get
        Set
            Me("PostIt_x") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("11")>  _
    Public Property PostIt_y() As Integer
        Get
            Return CType(Me("PostIt_y"),Integer)
        End Get
        Set
            Me("PostIt_y") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("35")>  _
    Public Property Stempel_x() As Integer
        Get
            Return CType(Me("Stempel_x"),Integer)
        End Get
        Set
            Me("Stempel_x") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("7")>  _
    Public Property Stempel_y() As Integer
        Get
            Return CType(Me("Stempel_y"),Integer)
        End Get
        Set
            Me("Stempel_y") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("33")>  _
    Public Property Stempel_hoch() As Integer
        Get
            Return CType(Me("Stempel_hoch"),Integer)
        End Get
        Set
            Me("Stempel_hoch") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("153")>  _
    Public Property Stempel_breit() As Integer
        Get
            Return CType(Me("Stempel_breit"),Integer)
        End Get
        Set
            Me("Stempel_breit") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("100, 100, 100")>  _
    Public Property stdForm_farbe() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("stdForm_farbe")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("stdForm_farbe") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("64, 64, 64")>  _
    Public Property stdform_randfarbe() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("stdform_randfarbe")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("stdform_randfarbe") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
    Public Property stdform_randdicke() As Decimal
        Get
            Return CType(Me("stdform_randdicke"),Decimal)
        End Get
        Set
            Me("stdform_randdicke") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("155, 0, 20")>  _
    Public Property stoerer_farbe() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("stoerer_farbe")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("stoerer_farbe") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
    Public Property status_randdicke() As Decimal
        Get
            Return CType(Me("status_randdicke"),Decimal)
        End Get
        Set
            Me("status_randdicke") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("18")>  _
    Public Property stdtxt_groesse() As Integer
        Get
            Return CType(Me("stdtxt_groesse"),Integer)
        End Get
        Set
            Me("stdtxt_groesse") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
    Public Property stdtxt_zeilenabstand() As Double
        Get
            Return CType(Me("stdtxt_zeilenabstand"),Double)
        End Get
        Set
            Me("stdtxt_zeilenabstand") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("7")>  _
    Public Property stdtxt_seitenrand() As Double
        Get
            Return CType(Me("stdtxt_seitenrand"),Double)
        End Get
        Set
            Me("stdtxt_seitenrand") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Links")>  _
    Public Property stdtxt_Ausr_hor() As String
        Get
            Return CType(Me("stdtxt_Ausr_hor"),String)
        End Get
        Set
            Me("stdtxt_Ausr_hor") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Oben")>  _
    Public Property stdtxt_Ausr_ver() As String
        Get
            Return CType(Me("stdtxt_Ausr_ver"),String)
        End Get
        Set
            Me("stdtxt_Ausr_ver") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Textfeld vergrößern")>  _
    Public Property stdtxt_Gr_anp() As String
        Get
            Return CType(Me("stdtxt_Gr_anp"),String)
        End Get
        Set
            Me("stdtxt_Gr_anp") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("c:\temp\Zalrino")>  _
    Public Property Syncpfad() As String
        Get
            Return CType(Me("Syncpfad"),String)
        End Get
        Set
            Me("Syncpfad") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("CorporateDesign.xml")>  _
    Public Property Syncfilename() As String
        Get
            Return CType(Me("Syncfilename"),String)
        End Get
        Set
            Me("Syncfilename") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute(":")>  _
    Public Property Aufz_haupt_zeichen() As String
        Get
            Return CType(Me("Aufz_haupt_zeichen"),String)
        End Get
        Set
            Me("Aufz_haupt_zeichen") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("155, 0, 20")>  _
    Public Property Aufz_haupt_farbe() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("Aufz_haupt_farbe")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("Aufz_haupt_farbe") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Calibri, 10pt")>  _
    Public Property Aufz_haupt_font() As Global.System.Drawing.Font
        Get
            Return CType(Me("Aufz_haupt_font"),Global.System.Drawing.Font)
        End Get
        Set
            Me("Aufz_haupt_font") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("–")>  _
    Public Property Aufz_sub_zeichen() As String
        Get
            Return CType(Me("Aufz_sub_zeichen"),String)
        End Get
        Set
            Me("Aufz_sub_zeichen") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("155, 0, 20")>  _
    Public Property Aufz_sub_farbe() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("Aufz_sub_farbe")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("Aufz_sub_farbe") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Calibri, 10pt")>  _
    Public Property Aufz_sub_font() As Global.System.Drawing.Font
        Get
            Return CType(Me("Aufz_sub_font"),Global.System.Drawing.Font)
        End Get
        Set
            Me("Aufz_sub_font") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
    Public Property Dateiname_Pos_y() As Integer
        Get
            Return CType(Me("Dateiname_Pos_y"),Integer)
        End Get
        Set
            Me("Dateiname_Pos_y") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("37")>  _
    Public Property rasterrand_links() As Integer
        Get
            Return CType(Me("rasterrand_links"),Integer)
        End Get
        Set
            Me("rasterrand_links") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("37")>  _
    Public Property rasterrand_rechts() As Integer
        Get
            Return CType(Me("rasterrand_rechts"),Integer)
        End Get
        Set
            Me("rasterrand_rechts") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("124")>  _
    Public Property Sub_Unterschrift_oben() As Integer
        Get
            Return CType(Me("Sub_Unterschrift_oben"),Integer)
        End Get
        Set
            Me("Sub_Unterschrift_oben") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("40")>  _
    Public Property Dateiname_Pos_x() As Integer
        Get
            Return CType(Me("Dateiname_Pos_x"),Integer)
        End Get
        Set
            Me("Dateiname_Pos_x") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("Red")>  _
    Public Property font_standard_color() As Global.System.Drawing.Color
        Get
            Dim i As Object = Me("font_standard_color")
            If (i Is Nothing) Then
                Return CType(Global.System.Drawing.Color.Empty,Global.System.Drawing.Color)
            Else
                Return CType(i,Global.System.Drawing.Color)
            End If
        End Get
        Set
            Me("font_standard_color") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("18")>  _
    Public Property Stempel_fontsize() As Integer
        Get
            Return CType(Me("Stempel_fontsize"),Integer)
        End Get
        Set
            Me("Stempel_fontsize") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property Aufz_haupt_imageSwitch() As Boolean
        Get
            Return CType(Me("Aufz_haupt_imageSwitch"),Boolean)
        End Get
        Set
            Me("Aufz_haupt_imageSwitch") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property Aufz_haupt_image() As String
        Get
            Return CType(Me("Aufz_haupt_image"),String)
        End Get
        Set
            Me("Aufz_haupt_image") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
    Public Property Aufz_sub_imageSwitch() As Boolean
        Get
            Return CType(Me("Aufz_sub_imageSwitch"),Boolean)
        End Get
        Set
            Me("Aufz_sub_imageSwitch") = value
        End Set
    End Property
    
    <Global.System.Configuration.UserScopedSettingAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Configuration.DefaultSettingValueAttribute("")>  _
    Public Property Aufz_sub_image() As String
        Get
            Return CType(Me("Aufz_sub_image"),String)
        End Get
        Set
            Me("Aufz_sub_image") = value
        End Set
    End Property
End Class
