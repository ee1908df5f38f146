Public Class frmMoneyData

End Class
