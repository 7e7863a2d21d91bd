Partial Public Class desktopkcb_side
    Inherits System.Windows.Forms.Form

End Class
