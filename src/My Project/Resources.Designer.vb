Option Strict On
Option Explicit On

Namespace My.Resources

    'The project's images, strongly typed, as the resource designer writes them.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("APSINGui.Resources", GetType(Resources).Assembly)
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

        Friend ReadOnly Property alrolor_logo() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("alrolor_logo", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property alrolor_logo_small() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("alrolor_logo_small", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RecordHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("RecordHS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PlayHS() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PlayHS", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property landisconnect() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("landisconnect", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property vpnnetres() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("vpnnetres", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Rectangle_Green() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Rectangle_Green", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Delete() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Delete", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrowright() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrowright", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrowleft() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrowleft", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrowup() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrowup", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property arrowdown1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("arrowdown1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
