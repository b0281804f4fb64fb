Namespace My.Resources
    'My.Resources of this project: the images the code names (blank placeholders, see 003_GUI/art).
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then resourceMan = New Global.System.Resources.ResourceManager("GUI.Resources", GetType(Resources).Assembly)
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property info() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("info", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property success() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("success", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property warning() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("warning", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Star() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Star", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
