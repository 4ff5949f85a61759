' The part's My.Resources module, as the resource designer makes it, for the images its forms name.
' Resources.resx beside it holds no images (the art is not in the repository), so each one reads as Nothing.
Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("Plugin_PlaylistBuilder.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Folder() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Folder", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Folder__Add_() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Folder__Add_", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16x16Add() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("16x16Add", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16x16Close() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("16x16Close", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16x16Information() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("16x16Information", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16x16controlstop() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("16x16controlstop", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16x16fileclose() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("16x16fileclose", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16x16save_alt() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("16x16save_alt", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property edit() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("edit", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property file() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("file", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property file_down() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("file_down", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property folder_blue_down() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("folder_blue_down", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property reload() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("reload", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property shuffle_16() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("shuffle_16", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

    End Module
End Namespace
