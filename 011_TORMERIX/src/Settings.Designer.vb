Option Strict On
Option Explicit On


<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.8.1.0"), _
 Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
Friend NotInheritable Class Settings
    Inherits Global.System.Configuration.ApplicationSettingsBase

    Private Shared defaultInstance As Settings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New Settings()), Settings)

    Public Shared ReadOnly Property Instance() As Settings
        Get
            Return defaultInstance
        End Get
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("False")> _
    Public Property escludiconnessioneinternet() As Boolean
        Get
            Return CType(Me("escludiconnessioneinternet"), Boolean)
        End Get
        Set(ByVal value As Boolean)
            Me("escludiconnessioneinternet") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("")> _
    Public Property pathslope() As String
        Get
            Return CType(Me("pathslope"), String)
        End Get
        Set(ByVal value As String)
            Me("pathslope") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("https://www.vendor.example/contact/")> _
    Public Property contatti() As String
        Get
            Return CType(Me("contatti"), String)
        End Get
        Set(ByVal value As String)
            Me("contatti") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("https://support.vendor.example/")> _
    Public Property supporto() As String
        Get
            Return CType(Me("supporto"), String)
        End Get
        Set(ByVal value As String)
            Me("supporto") = value
        End Set
    End Property

    <Global.System.Configuration.UserScopedSettingAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Configuration.DefaultSettingValueAttribute("https://www.vendorapps.example/bingmaps.aspx")> _
    Public Property urllocalizzazione() As String
        Get
            Return CType(Me("urllocalizzazione"), String)
        End Get
        Set(ByVal value As String)
            Me("urllocalizzazione") = value
        End Set
    End Property
End Class
