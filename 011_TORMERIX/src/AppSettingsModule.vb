' Exposes a read-only My.Settings property that returns the shared Settings.Instance, so callers
' reach application settings through the My namespace.
Namespace My

<Global.Microsoft.VisualBasic.HideModuleName(), _
 Global.System.Diagnostics.DebuggerNonUserCode()> _
Friend Module AppSettingsModule

    <Global.System.ComponentModel.Design.HelpKeyword("My.Settings")> _
    Friend ReadOnly Property Settings() As Global.TORMERIX.Settings
        Get
            Return Global.TORMERIX.Settings.Instance
        End Get
    End Property

End Module

End Namespace
