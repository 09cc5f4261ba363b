Namespace My.Resources
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("MBAutomaticInteriorExporter.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property HeaderBar() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HeaderBar"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HeaderBarContinued() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HeaderBarContinued"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
