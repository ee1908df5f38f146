''' <summary>
''' Loads the picture named in lblFileName, shows it with its pixel size, and lets the user choose
''' how it is displayed. The radio buttons write an operation code ("scl" or "act") to lblOperation
''' and a percentage to lblSize. The numeric box and track bar mirror each other at ten to one and
''' are enabled only for RadioButton2. On closing, the loaded image is disposed so the file is
''' released.
''' </summary>
Public Class dlgDisplayPic
    Private Sub dlgDisplayPic_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' FormClosing runs after btnOK has written lblSize, so with RadioButton1 the result is
        ' always 100, whatever nudSize holds.
        If RadioButton1.Checked = True Then
            lblSize.Text = "100"
        End If
        ' The picture read from the file in Load is released, so the file is not held open.
        If lblFileName.Text <> "" Then
            ' The box is cleared first because it shares the same Image object that is about to be
            ' disposed.
            picBoxAutoSize.Image = Nothing
            picLoadPicData.Image.Dispose()
            picLoadPicData.Image = Nothing
        End If

    End Sub
    Private Sub dlgDisplayPic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '画像の大きさの書き込みをクリアする
        lblPicWHSize.Text = ""

        '表示率の設定コントロールを一時的に無効化して、ユーザーが変更できないようにする
        setControlFalse()

        If Not (lblFileName.Text = "") Then
            '画像をpicLoadPicData.Imageに読み込む
            picLoadPicData.Image = System.Drawing.Image.FromFile(lblFileName.Text)
            '等倍の写真をpicBoxAutoSizeに読み込む
            picBoxAutoSize.Image = picLoadPicData.Image

            ' Gives text such as "640 × 480".
            lblPicWHSize.Text = picBoxAutoSize.Image.Width & " × " & picBoxAutoSize.Image.Height
        End If

        ' Fires RadioButton1_CheckedChanged only if the button was not already checked.
        RadioButton1.Checked = True
        btnPotoEdit.Visible = False   '画像編集ボタンは初期値で表示しない
    End Sub
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        setControlFalse()
        'プロシージャに渡す変数を設定する
        lblOperation.Text = "scl"
        '表示率の数字を100に設定する
        lblSize.Text = "100"
    End Sub
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        setControlTrue()
        'プロシージャに渡す変数を設定する
        lblOperation.Text = "scl"
        '表示率の数字を100に設定する
        lblSize.Text = "100"
        nudSize.Value = Val(lblSize.Text)
    End Sub
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        setControlFalse()
        'プロシージャに渡す変数を設定する
        lblOperation.Text = "act"
        '表示率の数字を100に設定する
        lblSize.Text = "100"
        nudSize.Value = Val(lblSize.Text)
    End Sub

    Private Sub nudSize_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudSize.ValueChanged
        If nudSize.Value <> trbSize.Value Then
            ' Typing 125 sets the track bar to 12, whose handler sets nudSize back to 120, so
            ' values snap to multiples of ten; the echo stops because assigning an unchanged value
            ' raises no event.
            trbSize.Value = Convert.ToInt32(Int(nudSize.Value / 10))
        End If
    End Sub
    Private Sub trbSize_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles trbSize.ValueChanged
        If nudSize.Value <> trbSize.Value Then
            nudSize.Value = trbSize.Value * 10
        End If
    End Sub
    Private Sub setControlTrue()
        trbSize.Enabled = True
        nudSize.Enabled = True
        Label1.Enabled = True
        Label2.Enabled = True
    End Sub
    Private Sub setControlFalse()
        trbSize.Enabled = False
        nudSize.Enabled = False
        Label1.Enabled = False
        Label2.Enabled = False
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        lblSize.Text = nudSize.Value.ToString
        ' A track bar at 0 yields 0, which is replaced with the smallest nonzero step.
        If lblSize.Text = "0" Then
            MessageBox.Show("表示率を「0」に設定はできません" & vbCrLf & "数値を「10」に設定します", "警告", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            lblSize.Text = "10"
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
