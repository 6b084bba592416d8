Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  一个强类型的资源类，用于查找图标和图像等资源。
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  返回此类使用的缓存的 ResourceManager 实例。
        '''</summary>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("RssReaderForAnime.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  查找 System.Drawing.Icon 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property Reader() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("Reader", resourceCulture), System.Drawing.Icon)
            End Get
        End Property

        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property RSS_Feed() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("RSS_Feed", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property Doc___Google_Docs() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Doc___Google_Docs", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property Internet_Explorer_10() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Internet_Explorer_10", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property Share() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Share", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property Shortcuts() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Shortcuts", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property Configure() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Configure", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  查找 System.Drawing.Bitmap 类型的本地化资源。
        '''</summary>
        Friend ReadOnly Property Info() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Info", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
