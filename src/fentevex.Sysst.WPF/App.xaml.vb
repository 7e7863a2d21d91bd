' Info builds a fresh AssemblyInfo over the executing assembly on every access, giving the app its
' assembly metadata.
Imports System.Windows

Partial Public Class Application

    Friend ReadOnly Property Info() As Microsoft.VisualBasic.ApplicationServices.AssemblyInfo
        <Global.System.Diagnostics.DebuggerHidden()>
        Get
            Return New Microsoft.VisualBasic.ApplicationServices.AssemblyInfo(Global.System.Reflection.Assembly.GetExecutingAssembly())
        End Get
    End Property

End Class
