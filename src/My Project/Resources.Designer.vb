Namespace My.Resources

    '''<summary>
    '''  The project's images, read from Resources.resx.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("D3Dbooster.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property logo_in() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("logo_in", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property logo_act() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("logo_act", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property min_in() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("min_in", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property min_act() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("min_act", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property update() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("update", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property optiddmize_icon() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("optiddmize_icon", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property optimize_icon2() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("optimize_icon2", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property mpr() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("mpr", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property opt() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("opt", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Add_icon_big() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Add_icon_big", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property config_big() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("config_big", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
