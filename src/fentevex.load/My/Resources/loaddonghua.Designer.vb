Option Strict On
Option Explicit On


Namespace My.Resources

    '''<summary>
    '''一个强类型的资源类，用于查找本地化的字符串等。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Class loaddonghua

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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("fentevex.load.loaddonghua", GetType(loaddonghua).Assembly)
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

        Friend Shared ReadOnly Property 图片1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片10", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片11() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片11", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片12() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片12", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片13() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片13", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片14() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片14", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片15() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片15", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片16", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片17() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片17", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片18() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片18", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片19() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片19", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片20", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片21", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片22", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片23", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片24", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片25", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片26", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片27() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片27", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片28() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片28", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片29() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片29", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片30", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片31() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片31", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片32", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片33() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片33", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片34() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片34", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片35() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片35", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片36() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片36", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片37() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片37", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片38() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片38", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片39() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片39", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片4", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片40() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片40", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片41() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片41", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片42() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片42", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片43() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片43", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片44() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片44", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片45() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片45", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片46() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片46", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片47() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片47", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片48() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片48", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片49() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片49", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片5", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片50() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片50", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片51() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片51", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片52() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片52", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片53() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片53", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片54() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片54", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片55() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片55", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片56() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片56", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片57() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片57", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片58() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片58", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片59() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片59", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片6", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片60() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片60", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片61() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片61", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片62() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片62", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片63() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片63", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片64() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片64", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片65() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片65", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片66() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片66", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片67() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片67", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片68() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片68", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片69() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片69", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片7", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片70() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片70", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片71() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片71", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片72() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片72", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片73() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片73", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片74() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片74", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片75() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片75", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片76() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片76", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片8", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend Shared ReadOnly Property 图片9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("图片9", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Class
End Namespace
