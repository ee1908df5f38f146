''' <summary>
''' Gates entry to the diary by comparing typed text with a password read from the settings file and
''' decrypted when the form loads. The result goes out through frmDiary.lblPassword, which is set to
''' "OK" on a match and to an empty string otherwise. Load must run first so Label2 holds the
''' expected password. Both the OK button and the Enter key call checkPassword, which closes the
''' dialog whatever the outcome.
''' </summary>
Public Class dlgInputPassword

    Private Sub dlgInputPassword_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        txtInputPassword.Clear()
    End Sub

    Private Sub dlgInputPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '-- パスワードがせっていされていない場合、１．　２．の処理は行わない
        '-- １．設定されていれば、最初にパスワード入力をさせる
        '-- ２．終了の確認時にパスワード入力をさせる

        Dim sBuffer As New System.Text.StringBuilder()

        sBuffer.Capacity = 256
        ' If the DiaryData section has no Password key, the empty default comes back and the
        ' no-password branch below runs.
        GetPrivateProfileString("DiaryData", "Password", "", sBuffer, sBuffer.Capacity, frmDiary.sDiaryDataHIDFileName)

        If sBuffer.ToString <> "" Then
            Label2.Text = DecryptString(sBuffer.ToString, "YOUR_ENCRYPTION_KEY")
        Else
            ' With no stored password, access is granted at once and the dialog closes during
            ' Load.
            frmDiary.lblPassword.Text = "OK"
            Me.Close()
        End If
        txtInputPassword.Focus()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Call checkPassword()
    End Sub
    Private Sub checkPassword()
        If txtInputPassword.Text = Label2.Text Then
            frmDiary.lblPassword.Text = "OK"
        Else
            frmDiary.lblPassword.Text = ""
            MessageBox.Show("入力したパスワードが間違っています", "警告", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        txtInputPassword.Clear()
        Me.Close()
    End Sub

    Private Sub txtInputPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInputPassword.KeyDown
        ' Key value 13 is Enter, so pressing it submits the same check as the OK button.
        If e.KeyValue = 13 Then Call checkPassword()


    End Sub
End Class
