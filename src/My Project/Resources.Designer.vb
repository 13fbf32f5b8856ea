' Strongly typed access to the images in Resources.resx.
Namespace My.Resources
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("WindowsApp1.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Ampeross_Lamond_Control_panel_64() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ampeross_Lamond_Control_panel_64"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ampeross_Lamond_Control_panel_72() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Ampeross_Lamond_Control_panel_72"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property exportfile_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("exportfile_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property save_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("save_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property save_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("save_32x32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property additem_16x161() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("additem_16x161"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property additem_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("additem_32x32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property deletelist_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("deletelist_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property deletelist_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("deletelist_32x32"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property close_16x16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("close_16x16"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property close_32x32() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("close_32x32"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
