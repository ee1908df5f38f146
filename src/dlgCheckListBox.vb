' Lets the user choose lines from text boxes on frmDiary with a checked list box, in a mode set by
' the text of lblSelectOperation, "color" or "picture", which the caller must set before the
' dialog loads. Load fills the list with all checked items, chkAllData checks or clears all of
' them at once, and OK writes the choice back to frmDiary. In "color" mode the unchecked lines are
' kept, collected in the hidden txtUraDayColorData. In "picture" mode the checked items become the
' new txtNonPicFileName.
Imports System.Windows.Forms

Public Class dlgCheckListBox
    Private bpicData As Boolean = False

    Private Sub dlgCheckListBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblSelectOperation.Visible = False
        lblPicFolderName.Visible = False
        Label2.Visible = False
        chkAllData.Checked = True
        picSelectPic.Image = Nothing
        clbSelectData.Items.Clear()
        Dim i As Integer
        Dim sLine As String

        With frmDiary
            Label2.Visible = False
            Label3.Visible = False
            Me.Width = 180

            If lblSelectOperation.Text = "color" Then
                ' The loop stops one short of the last element of Lines, which is empty when the
                ' text ends with vbCrLf, as btnOK writes it.
                For i = 0 To .txtDayColorData.Lines.GetUpperBound(0) - 1
                    sLine = .txtDayColorData.Lines(i)
                    ' Keeps the text up to and including the first space, so "abc def" adds "abc
                    ' "; a line with no space gives InStr 0 and adds an empty string.
                    clbSelectData.Items.Add(Mid(sLine, 1, InStr(sLine, " ")), True)
                Next
            ElseIf lblSelectOperation.Text = "picture" Then
                lblDisplayPicFolder.Text = setDisplayFileName(lblPicFolderName.Text)
                Label2.Visible = True
                Label3.Visible = True
                lblDisplayPicFolder.Visible = True

                For i = 0 To .txtNonPicFileName.Lines.GetUpperBound(0) - 1
                    clbSelectData.Items.Add(.txtNonPicFileName.Lines(i), True)
                Next
            End If
        End With
    End Sub

    '「全ての項目の選択/解除」のCheckedChangeイベントの記述
    Private Sub chkAllData_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAllData.CheckedChanged
        Dim i As Integer

        If chkAllData.Checked = True Then
            For i = 0 To clbSelectData.Items.Count - 1
                clbSelectData.SetItemChecked(i, True)
            Next
        ElseIf chkAllData.Checked = False Then
            For i = 0 To clbSelectData.Items.Count - 1
                clbSelectData.SetItemChecked(i, False)
            Next
        End If
    End Sub

    '選択が決まってOKボタンが押された時
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim i As Integer
        Dim s As String

        With frmDiary
            '『日付による行単位のデータ』の場合
            If lblSelectOperation.Text = "color" Then
                '非表示の「日付による行単位文字列の選択抽出結果を保存する」領域を初期化する
                txtUraDayColorData.Clear()

                ' Item i matches line i of txtDayColorData only because Load added the lines in
                ' the same order, so that box must not change while the dialog is open.
                For i = 0 To clbSelectData.Items.Count - 1
                    '選択非選択の状態をセットした後で選択非選択を調査し、選択されていない時に非表示の退避箇所にその行単位の文字列を書き込む
                    If clbSelectData.GetItemCheckState(i) = CheckState.Unchecked Then
                        txtUraDayColorData.Text = txtUraDayColorData.Text & .txtDayColorData.Lines(i) & vbCrLf
                    End If
                Next
                '選択されていないデータが新しいデータとなる
                .txtDayColorData.Clear()    '初期化
                .txtDayColorData.Text = txtUraDayColorData.Text

            ElseIf lblSelectOperation.Text = "picture" Then
                'check boxの選択の状態を外部とは別のコントロールに転送する
                .txtNonPicFileName.Clear()
                '選択されていないデータが新しいデータとなる
                For Each s In clbSelectData.CheckedItems
                    .txtNonPicFileName.Text = .txtNonPicFileName.Text & s & vbCrLf
                Next
            End If
        End With

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
    'これはキャンセルボタンをクリックした際の記述
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Function setDisplayFileName(ByVal s As String) As String
        Dim displayStr As String

        displayStr = s
        '無情報に大きな文字列を表示するとscrollが効かない
        If Len(s) > 38 Then
            ' Text of 38 characters or fewer is shown as is; a 50-character path becomes 15 + 3 +
            ' 15 = 33 characters.
            displayStr = Strings.Left(s, 15) & "..." & Strings.Right(s, 15)
        End If

        setDisplayFileName = displayStr
    End Function
End Class
