' Gives code access to the application's settings by returning MySettings.Default from the
' My.Settings property.
Namespace My
    ''' <summary>
    ''' This attribute lets callers write My.Settings without naming the module.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.MBAutomaticInteriorExporter.My.MySettings
            Get
                Return Global.MBAutomaticInteriorExporter.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
