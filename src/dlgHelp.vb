''' <summary>
''' Shows Help.html from the program folder in the embedded browser on load.
''' </summary>
Public Class dlgHelp

    Private Sub dlgHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        wbHelp.Url = New System.Uri(frmDiary.scloverExeFolderName & "\Help.html")
    End Sub

End Class
