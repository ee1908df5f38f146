''' <summary>
''' Dialog that shows the diary form's web font size and diary title when it loads. On OK, it copies
''' a changed font size back to the diary form and calls its font refresh; Cancel closes without
''' writing anything back.
''' </summary>
Public Class dlgSetCondition

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        With My.Forms.frmDiary
            If cobFontSize.Text <> .lblWebFontSize.Text Then
                '変更あるときだけ処理する
                .lblWebFontSize.Text = cobFontSize.Text
                .setFontSizeWebAndFont()
            End If
        End With
        ' Setting DialogResult lets a caller using ShowDialog tell OK apart from Cancel.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub setCondition_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cobFontSize.Text = My.Forms.frmDiary.lblWebFontSize.Text
        txtDiaryName.Text = My.Forms.frmDiary.sDiaryTitle
        txtDiaryName.Focus()
    End Sub
End Class
