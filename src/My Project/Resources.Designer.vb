Namespace My.Resources

    'The program's images, read from My Project/Resources.resx.
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("MultiScale.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property lesaksplash() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lesaksplash"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sitemap_color_icone_4975_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("sitemap_color_icone_4975_32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property door_icone_6183_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("door_icone_6183_32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property go_server_icone_9556_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("go_server_icone_9556_32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property tick_icone_7522_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("tick_icone_7522_32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pencil_icone_6552_32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pencil_icone_6552_32"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
