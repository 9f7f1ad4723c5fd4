Namespace My.Resources

    'A strongly-typed resource class, for looking up localized strings, etc.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        'Returns the cached ResourceManager instance used by this class.
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("W7SBC.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property OrbIconDefault() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OrbIconDefault"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OrbIconHover() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OrbIconHover"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OrbIconPressed() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("OrbIconPressed"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ExplorerIconDefault() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ExplorerIconDefault"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ExplorerIconHover() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ExplorerIconHover"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ExplorerIconPressed() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ExplorerIconPressed"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SmallOrbIcon() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("SmallOrbIcon"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DeveloperIcon() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("DeveloperIcon"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PublisherIcon() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PublisherIcon"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ResChange() As Byte()
            Get
                Return CType(ResourceManager.GetObject("ResChange"), Byte())
            End Get
        End Property
    End Module
End Namespace
