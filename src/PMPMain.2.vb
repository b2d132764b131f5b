Partial Public Class PMPMain
    Inherits System.Windows.Forms.Form

End Class
