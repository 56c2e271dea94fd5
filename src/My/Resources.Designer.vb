Option Strict On
Option Explicit On

Namespace My.Resources

    'The program's resources from My/Resources.resx: the button bitmaps (blank placeholders).
    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("PluralMediaPlayer.Resources", GetType(Resources).Assembly)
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

        Friend ReadOnly Property 戻し() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("戻し", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 進み() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("進み", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 停止ボタン() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("停止ボタン", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 再生ボタン() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("再生ボタン", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 再生ボタンmini() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("再生ボタンmini", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 一時停止ボタン() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("一時停止ボタン", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 一時停止ボタンmini() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("一時停止ボタンmini", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
