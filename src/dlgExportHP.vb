Public Class dlgExportHP

End Class
