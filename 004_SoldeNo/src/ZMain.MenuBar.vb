Partial Public Class ZMain
    Inherits System.Windows.Forms.Form

End Class
