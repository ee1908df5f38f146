Public Class dlggetCategorData

    ''' <summary>
    ''' checkCategory has just gathered the names in use into frmDiary.lstCategory; empty ones are
    ''' skipped.
    ''' </summary>
    Private Sub dlggetCategorData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lstCategory.Items.Clear()
        For Each sName As String In frmDiary.lstCategory.Items
            If sName <> "" Then lstCategory.Items.Add(sName)
        Next
    End Sub

End Class
