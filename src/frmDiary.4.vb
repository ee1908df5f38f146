Partial Public Class frmDiary
    Inherits System.Windows.Forms.Form

End Class
