Namespace My.Resources

    ' The project's own images, read from My Project/Resources.resx.
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("WindowsApplication1.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Open() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Open"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Save() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Save"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Background_Tab() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Background_Tab"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Delete() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Delete"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Help() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Help"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Print() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Print"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Print_2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Print_2"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Background() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Background"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
