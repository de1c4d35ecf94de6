Option Strict On
Option Explicit On


<Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "14.0.0.0"), _
 Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
Friend NotInheritable Class localSettings
    Inherits Global.System.Configuration.ApplicationSettingsBase

    Private Shared defaultInstance As localSettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New localSettings), localSettings)

    Public Shared ReadOnly Property [Default]() As localSettings
        Get
            Return defaultInstance
        End Get
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property tabelle() As Boolean
        Get
            Return CType(Me("tabelle"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("tabelle") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property links() As Boolean
        Get
            Return CType(Me("links"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("links") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("DE")> _
    Public Property Sprache() As String
        Get
            Return CType(Me("Sprache"), String)
        End Get
        Set(ByVal value As String)
            Me("Sprache") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property link_flex_indiv1() As String
        Get
            Return CType(Me("link_flex_indiv1"), String)
        End Get
        Set(ByVal value As String)
            Me("link_flex_indiv1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property link_flex_indiv2() As String
        Get
            Return CType(Me("link_flex_indiv2"), String)
        End Get
        Set(ByVal value As String)
            Me("link_flex_indiv2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property link_flex_indiv3() As String
        Get
            Return CType(Me("link_flex_indiv3"), String)
        End Get
        Set(ByVal value As String)
            Me("link_flex_indiv3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("1")> _
    Public Property nummer1() As Integer
        Get
            Return CType(Me("nummer1"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("nummer1") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("1")> _
    Public Property nummer2() As String
        Get
            Return CType(Me("nummer2"), String)
        End Get
        Set(ByVal value As String)
            Me("nummer2") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property User() As String
        Get
            Return CType(Me("User"), String)
        End Get
        Set(ByVal value As String)
            Me("User") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property licencedate() As Date
        Get
            Return CType(Me("licencedate"), Date)
        End Get
        Set(ByVal value As Date)
            Me("licencedate") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("02/22/2013 18:30:00")> _
    Public Property heute() As Date
        Get
            Return CType(Me("heute"), Date)
        End Get
        Set(ByVal value As Date)
            Me("heute") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property farbfenster_present_rad_masterdesign() As Boolean
        Get
            Return CType(Me("farbfenster_present_rad_masterdesign"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("farbfenster_present_rad_masterdesign") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property farbfenster_pres_rad_fix_colors() As Boolean
        Get
            Return CType(Me("farbfenster_pres_rad_fix_colors"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("farbfenster_pres_rad_fix_colors") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property farbfenster_CD_rad_fix_colors() As Boolean
        Get
            Return CType(Me("farbfenster_CD_rad_fix_colors"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("farbfenster_CD_rad_fix_colors") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Transparent")> _
    Public Property colorPicked_shape() As Global.System.Drawing.Color
        Get
            Return CType(Me("colorPicked_shape"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("colorPicked_shape") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Transparent")> _
    Public Property colorPicked_rand() As Global.System.Drawing.Color
        Get
            Return CType(Me("colorPicked_rand"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("colorPicked_rand") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Transparent")> _
    Public Property colorPicked_text() As Global.System.Drawing.Color
        Get
            Return CType(Me("colorPicked_text"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("colorPicked_text") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("CD")> _
    Public Property setting_chosen() As String
        Get
            Return CType(Me("setting_chosen"), String)
        End Get
        Set(ByVal value As String)
            Me("setting_chosen") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property farbfenster_CSTM_rad_fix_colors() As Boolean
        Get
            Return CType(Me("farbfenster_CSTM_rad_fix_colors"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("farbfenster_CSTM_rad_fix_colors") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property timer_update_schnell() As Boolean
        Get
            Return CType(Me("timer_update_schnell"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("timer_update_schnell") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property farbfenster_update() As Boolean
        Get
            Return CType(Me("farbfenster_update"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("farbfenster_update") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property user_licence() As String
        Get
            Return CType(Me("user_licence"), String)
        End Get
        Set(ByVal value As String)
            Me("user_licence") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("#Test#")> _
    Public Property AdminPWD() As String
        Get
            Return CType(Me("AdminPWD"), String)
        End Get
        Set(ByVal value As String)
            Me("AdminPWD") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property Syncpfad() As String
        Get
            Return CType(Me("Syncpfad"), String)
        End Get
        Set(ByVal value As String)
            Me("Syncpfad") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property Syncfilename() As String
        Get
            Return CType(Me("Syncfilename"), String)
        End Get
        Set(ByVal value As String)
            Me("Syncfilename") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property Synczielpfad() As String
        Get
            Return CType(Me("Synczielpfad"), String)
        End Get
        Set(ByVal value As String)
            Me("Synczielpfad") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Autosync() As Boolean
        Get
            Return CType(Me("Autosync"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Autosync") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("1")> _
    Public Property nummer3() As Integer
        Get
            Return CType(Me("nummer3"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("nummer3") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Warning_2_masters_given() As Boolean
        Get
            Return CType(Me("Warning_2_masters_given"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Warning_2_masters_given") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property debugmeldungen() As Boolean
        Get
            Return CType(Me("debugmeldungen"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("debugmeldungen") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property test_GeschAns_aktiv() As Boolean
        Get
            Return CType(Me("test_GeschAns_aktiv"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("test_GeschAns_aktiv") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property Position_save_h() As Double
        Get
            Return CType(Me("Position_save_h"), Double)
        End Get
        Set(ByVal value As Double)
            Me("Position_save_h") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property Position_save_l() As Double
        Get
            Return CType(Me("Position_save_l"), Double)
        End Get
        Set(ByVal value As Double)
            Me("Position_save_l") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property Position_save_r() As Double
        Get
            Return CType(Me("Position_save_r"), Double)
        End Get
        Set(ByVal value As Double)
            Me("Position_save_r") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property Position_save_v() As Double
        Get
            Return CType(Me("Position_save_v"), Double)
        End Get
        Set(ByVal value As Double)
            Me("Position_save_v") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("1031")> _
    Public Property SystemRechtschreibsprache() As String
        Get
            Return CType(Me("SystemRechtschreibsprache"), String)
        End Get
        Set(ByVal value As String)
            Me("SystemRechtschreibsprache") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("True")> _
    Public Property erster_Systemstart() As Boolean
        Get
            Return CType(Me("erster_Systemstart"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("erster_Systemstart") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Property PopUpLastshown() As Date
        Get
            Return CType(Me("PopUpLastshown"), Date)
        End Get
        Set(ByVal value As Date)
            Me("PopUpLastshown") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Transparent")> _
    Public Property colorPicked2_shape() As Global.System.Drawing.Color
        Get
            Return CType(Me("colorPicked2_shape"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("colorPicked2_shape") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Transparent")> _
    Public Property colorPicked2_rand() As Global.System.Drawing.Color
        Get
            Return CType(Me("colorPicked2_rand"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("colorPicked2_rand") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Transparent")> _
    Public Property colorPicked2_text() As Global.System.Drawing.Color
        Get
            Return CType(Me("colorPicked2_text"), Global.System.Drawing.Color)
        End Get
        Set(ByVal value As Global.System.Drawing.Color)
            Me("colorPicked2_text") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2013-07-24")> _
    Public Property gestern() As Date
        Get
            Return CType(Me("gestern"), Date)
        End Get
        Set(ByVal value As Date)
            Me("gestern") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("3")> _
    Public Property windowstatelastwindow() As Integer
        Get
            Return CType(Me("windowstatelastwindow"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("windowstatelastwindow") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property nocompleteshutdown() As Boolean
        Get
            Return CType(Me("nocompleteshutdown"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("nocompleteshutdown") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property preseentationJustClosed() As Boolean
        Get
            Return CType(Me("preseentationJustClosed"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("preseentationJustClosed") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("1")> _
    Public Property seitenzahl_gesamt() As Integer
        Get
            Return CType(Me("seitenzahl_gesamt"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("seitenzahl_gesamt") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property farbfenster_switch() As Boolean
        Get
            Return CType(Me("farbfenster_switch"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("farbfenster_switch") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property freetestlicencedownloaded() As Boolean
        Get
            Return CType(Me("freetestlicencedownloaded"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("freetestlicencedownloaded") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property freetestlicence() As String
        Get
            Return CType(Me("freetestlicence"), String)
        End Get
        Set(ByVal value As String)
            Me("freetestlicence") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property HitTwice_Btn() As String
        Get
            Return CType(Me("HitTwice_Btn"), String)
        End Get
        Set(ByVal value As String)
            Me("HitTwice_Btn") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("00:00:00")> _
    Public Property HitTwice_time() As Global.System.TimeSpan
        Get
            Return CType(Me("HitTwice_time"), Global.System.TimeSpan)
        End Get
        Set(ByVal value As Global.System.TimeSpan)
            Me("HitTwice_time") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property sel_firstObject_slide() As Integer
        Get
            Return CType(Me("sel_firstObject_slide"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("sel_firstObject_slide") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("0")> _
    Public Property sel_firstObject_ID() As Integer
        Get
            Return CType(Me("sel_firstObject_ID"), Integer)
        End Get
        Set(ByVal value As Integer)
            Me("sel_firstObject_ID") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property internal36() As String
        Get
            Return CType(Me("internal36"), String)
        End Get
        Set(ByVal value As String)
            Me("internal36") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property AgendaLinksOn() As Boolean
        Get
            Return CType(Me("AgendaLinksOn"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("AgendaLinksOn") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property CorporatePreSet_initally_loaded() As Boolean
        Get
            Return CType(Me("CorporatePreSet_initally_loaded"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("CorporatePreSet_initally_loaded") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property AgendaTextToFront() As Boolean
        Get
            Return CType(Me("AgendaTextToFront"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("AgendaTextToFront") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("2013-01-01")> _
    Public Property Installationszeitpunkt_Datum() As Date
        Get
            Return CType(Me("Installationszeitpunkt_Datum"), Date)
        End Get
        Set(ByVal value As Date)
            Me("Installationszeitpunkt_Datum") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property Fraudchecker_active() As Boolean
        Get
            Return CType(Me("Fraudchecker_active"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("Fraudchecker_active") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("Test")> _
    Public Property AdminPWD2() As String
        Get
            Return CType(Me("AdminPWD2"), String)
        End Get
        Set(ByVal value As String)
            Me("AdminPWD2") = value
        End Set
    End Property
End Class
