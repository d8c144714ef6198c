Partial Public Class FrmAuthor
    Inherits System.Windows.Forms.Form

End Class
