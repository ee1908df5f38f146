Public Class dlgcloverQA

    Private Sub dlgcloverQA_Load( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs _
        ) Handles MyBase.Load
        Dim cs As String = ""
        Try

            cs = frmDiary.scloverExeFolderName & "\" & _
                "「思いつきノート」質問・答え.html"

            ' A missing file, or an exception while building the path or the Uri, shows the error
            ' box and closes the dialog.
            If Not My.Computer.FileSystem.FileExists(cs) Then Throw New System.IO.FileNotFoundException(cs)
            wbcloverQA.Url = New System.Uri(cs)
        Catch ex As Exception
            MessageBox.Show("『「思いつきノート」質問・答え』を閉じます", _
                "ファイルがありません", _
                MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End Try

    End Sub
End Class
