''' <summary>
''' The strongly typed access to My\Resources.resx (placeholder art: every image is Resources\blank.png).
''' A Module, so that both My.Resources.X and My.Resources.Resources.X compile.
''' </summary>
Namespace My.Resources
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources
        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("MGZ_DownloadConso.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property pic_apropos() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pic_apropos", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pic_params() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pic_params", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
