''' <summary>
''' Edits the category names while keeping this form's list and frmDiary.lstCategory in step, entry
''' by entry. Load copies frmDiary's list in, and every later add, rename, delete or move applies
''' the same change at the same index to both lists. The index-based edits reach the right entry
''' only while both lists hold the same items in the same order. Renames and deletes also pass
''' through frmDiary.ChangeCategory before either list changes.
''' </summary>
Public Class dlgsetCategory

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnAddtion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddtion.Click
        Dim strAddName As String
        ' InputBox returns an empty string when cancelled, so the check below skips both
        ' cancelling and blank input.
        strAddName = InputBox("追加する分類名を入力してください", "新分類名入力")
        If strAddName <> "" Then
            ' Appending to the end of both lists keeps their indexes aligned.
            lstsetCategory.Items.Add(strAddName)
            Call frmDiary.lstCategory.Items.Add(strAddName)
        End If
    End Sub

    Private Sub btnEditing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditing.Click
        Dim strChangeName As String
        Dim strCurName As String
        Dim intIndex As Integer

        If lstsetCategory.SelectedIndex = -1 Then
            MessageBox.Show("変更する分類名を選択してください", "分類名選択", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        strCurName = lstsetCategory.SelectedItem.ToString
        If strCurName = "" Then Exit Sub
        ' The current name is offered as the default text to edit.
        strChangeName = InputBox("分類名を変更してください", "分類名変更", strCurName)

        If strChangeName <> "" Then
            With frmDiary
                ' ChangeCategory receives the old and new names before the list entries are
                ' replaced.
                .ChangeCategory(strCurName, strChangeName)
                intIndex = lstsetCategory.SelectedIndex
                lstsetCategory.Items.RemoveAt(intIndex)
                .lstCategory.Items.RemoveAt(intIndex)
                ' A name already in the list is not inserted again, so the old entry simply
                ' disappears. For example, renaming B to A in [A, B, C] leaves [A, C].
                If lstsetCategory.Items.Contains(strChangeName) = False Then
                    lstsetCategory.Items.Insert(intIndex, strChangeName)
                    .lstCategory.Items.Insert(intIndex, strChangeName)
                End If
            End With
        End If

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim strDeleteName As String
        Dim intIndex As Integer

        If lstsetCategory.SelectedIndex = -1 Then
            MessageBox.Show("削除する分類名を選択してください", "分類名選択", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        strDeleteName = lstsetCategory.SelectedItem.ToString
        If strDeleteName = "" Then Exit Sub
        ' Button2 makes No the default, so pressing Enter alone does not delete.
        If MessageBox.Show("『" & _
            lstsetCategory.SelectedItem.ToString & _
            "』を削除しますか？", "削除確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
            MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then

            With frmDiary
                ' The deleted name is handed to ChangeCategory with an empty replacement before
                ' its entry is removed from both lists.
                .ChangeCategory(strDeleteName, "")
                intIndex = lstsetCategory.SelectedIndex
                lstsetCategory.Items.RemoveAt(intIndex)
                .lstCategory.Items.RemoveAt(intIndex)
            End With
        End If

    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        Dim intindex As Integer
        Dim strName As String = ""
        If lstsetCategory.SelectedIndex = -1 Then
            MessageBox.Show("移動する分類名を選択してください", "分類名選択", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        strName = lstsetCategory.SelectedItem.ToString
        If strName = "" Then Exit Sub
        intindex = lstsetCategory.SelectedIndex
        ' The top entry cannot move up. Otherwise it swaps with the entry above, for example index
        ' 2 goes to 1, and the selection follows it in both lists.
        If intindex > 0 Then
            With lstsetCategory
                .Items.RemoveAt(intindex)
                .Items.Insert(intindex - 1, strName)
                .SelectedIndex = intindex - 1
            End With
            With frmDiary.lstCategory
                .Items.RemoveAt(intindex)
                .Items.Insert(intindex - 1, strName)
                .SelectedIndex = intindex - 1
            End With
        End If
    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        Dim intindex As Integer
        Dim strNotice As String = "分類名"
        If lstsetCategory.SelectedIndex = -1 Then
            MessageBox.Show("移動する" & strNotice & "を選択してください", _
            strNotice & "選択", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim strName As String = lstsetCategory.SelectedItem.ToString
        If strName = "" Then Exit Sub
        intindex = lstsetCategory.SelectedIndex
        ' The last entry, at index Count - 1, stays in place. With 3 items, index 2 fails this
        ' test while index 1 moves to 2.
        If intindex < lstsetCategory.Items.Count - 1 Then
            With lstsetCategory
                .Items.RemoveAt(intindex)
                .Items.Insert(intindex + 1, strName)
                .SelectedIndex = intindex + 1
            End With
            With frmDiary.lstCategory
                .Items.RemoveAt(intindex)
                .Items.Insert(intindex + 1, strName)
                .SelectedIndex = intindex + 1
            End With
        End If
    End Sub

    Private Sub dlgsetCategory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim i As Integer
        ' Clearing first stops a reload from duplicating entries. Items are copied as strings in
        ' the same order, which the index-based edits rely on.
        lstsetCategory.Items.Clear()
        For i = 0 To frmDiary.lstCategory.Items.Count - 1
            lstsetCategory.Items.Add(frmDiary.lstCategory.Items(i).ToString)
        Next
    End Sub

End Class
