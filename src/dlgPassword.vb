Public Class dlgPassword

End Class
