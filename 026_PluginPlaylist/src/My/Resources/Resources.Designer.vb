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
                    resourceMan = New Global.System.Resources.ResourceManager("Plugin_Playlist.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property _16x16Play() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("16x16Play", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property _16x16Close() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("16x16Close", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

    End Module
End Namespace
