Option Strict On
Option Explicit On


Namespace My.Resources

    '''<summary>
    '''一个强类型的资源类，用于查找本地化的字符串等。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Class kcbpic_SS

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''返回此类使用的缓存的 ResourceManager 实例。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("fentevex.desktopkcb.kcbpic_SS", GetType(kcbpic_SS).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''使用此强类型资源类，为所有资源查找
        '''重写当前线程的 CurrentUICulture 属性。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property 语文() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("语文", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 数学() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("数学", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 外语() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("外语", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 物理() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("物理", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 化学() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("化学", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 生物() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("生物", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 政治() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("政治", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 历史() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("历史", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 地理() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("地理", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 音乐() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("音乐", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 体育() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("体育", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 美术() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("美术", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 信息() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("信息", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 自习() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("自习", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Class
End Namespace
