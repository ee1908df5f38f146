''' <summary>
''' Sets, changes or removes the password kept under DiaryData/Password in the hid file named by
''' lblHIDFileFolder. On load it reads the stored encrypted value and asks for the current password
''' only when one is set. OK checks the current password against the decrypted stored value and
''' requires the new one twice. It then writes the encrypted new value, or an empty one.
''' </summary>
Public Class dlgPassword

    Private sStoredPassword As String = ""     '設定済みのパスワード（暗号化したまま）

    Private Sub dlgPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sBuffer As New System.Text.StringBuilder()

        sBuffer.Capacity = 256
        ' lblHIDFileFolder must already hold the hid file path when the dialog loads. The empty
        ' default means no password is set.
        GetPrivateProfileString("DiaryData", "Password", "", sBuffer, sBuffer.Capacity, lblHIDFileFolder.Text)
        sStoredPassword = sBuffer.ToString

        '-- 前回の入力を消す。パスワードが設定されていなければ現在のパスワードは聞かない
        txtOldPassword.Clear()
        txtNewPassword.Clear()
        txtNewPassword2.Clear()
        txtOldPassword.Enabled = (sStoredPassword <> "")
        Label1.Enabled = txtOldPassword.Enabled
        Me.ActiveControl = If(txtOldPassword.Enabled, txtOldPassword, txtNewPassword)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If sStoredPassword <> "" AndAlso txtOldPassword.Text <> DecryptString(sStoredPassword, "YOUR_ENCRYPTION_KEY") Then
            MessageBox.Show("現在のパスワードが間違っています", "警告", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtOldPassword.Clear()
            txtOldPassword.Focus()
            Exit Sub
        End If
        ' Leaving both new boxes empty passes this check and clears the password.
        If txtNewPassword.Text <> txtNewPassword2.Text Then
            MessageBox.Show("新しいパスワードが一致しません" & vbCrLf & "同じパスワードを２回入力してください", "警告", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtNewPassword.Clear()
            txtNewPassword2.Clear()
            txtNewPassword.Focus()
            Exit Sub
        End If

        '-- 空のパスワードは "" を書く（次に開くときパスワードを聞かない）
        WritePrivateProfileString("DiaryData", "Password", _
            If(txtNewPassword.Text = "", "", EncryptString(txtNewPassword.Text, "YOUR_ENCRYPTION_KEY")), lblHIDFileFolder.Text)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
