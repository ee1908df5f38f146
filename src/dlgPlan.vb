Public Class dlgPlan

    '呼び出し側がセットした元の1行文
    Private sOriginal As String = ""

    Private Sub dlgPlan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sOriginal = txtOneLinePlan.Text
    End Sub

    ''' <summary>
    ''' The caller reads the result from frmDiary.txtMainOnePlan: the edited text on OK, the
    ''' original on cancel or close. The box is then cleared for the next day.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        sOriginal = txtOneLinePlan.Text
        Me.Close()
    End Sub

    Private Sub dlgPlan_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmDiary.txtMainOnePlan.Text = sOriginal
        txtOneLinePlan.Clear()
    End Sub

End Class
