Namespace My.Resources

    ''' <summary>
    ''' The images of the main window's menus and toolbar, read from My Project\Resources.resx.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("VOEP.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property application_cascade() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("application_cascade"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property application_get() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("application_get"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property application_go() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("application_go"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property application_tile_horizontal() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("application_tile_horizontal"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property application_tile_vertical() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("application_tile_vertical"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property page_gear() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("page_gear"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property page_white_wrench() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("page_white_wrench"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
