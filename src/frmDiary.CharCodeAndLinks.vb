' Backs up the diary data folder before a text-encoding change, rewrites the title file in a
' chosen encoding, and switches the encoding menu items on or off. It also manages the link lists
' and limits where the embedded browser may go. The backup copies sDiaryDataFolderName into a
' folder the user picks. If that folder already holds clover_diary.hid, the user is asked before
' it is deleted, with read-only flags cleared first, and then refilled. lstLinkNameData and
' lstLinkFileName are parallel by index: a selection puts the matching file name into Label9, and
' Label9's TextChanged handler opens it.
Imports System.Text

Partial Public Class frmDiary
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True after a successful copy and also when the folder dialog is cancelled. Returns
    ''' False when the chosen folder is the data folder, when the user declines to overwrite, or
    ''' when the copy throws.
    ''' </summary>
    Private Function cloverDataBackupCharCode() As Boolean
        Dim backupFolder As String = ""

        With Me.fbdclover
            .Description = "「文字コード変更」のバックアップの場所を指定してください"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                backupFolder = Me.fbdclover.SelectedPath

                ' Compared with "/" read as "\", so the same folder spelled either way matches.
                If backupFolder.Replace("/", "\") = sDiaryDataFolderName.Replace("/", "\") Then
                    MessageBox.Show("選択されたフォルダと現データフォルダが同じです。", "作業中止", MessageBoxButtons.OK)
                    Return False
                End If

            Else
                'フォルダ指定が中止された場合
                MessageBox.Show("「文字コード変更」でのデータのバックアップを中止します", "作業中止", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                Return True
            End If
        End With

        tsslblOperation.Text = "バックアップ場所：" & backupFolder
        ' Repaints now so the status text shows before the copy blocks the UI thread.
        Me.Refresh()


        Try
            ' clover_diary.hid marks a folder that already holds diary data; any other folder is
            ' copied into without asking.
            If My.Computer.FileSystem.FileExists((backupFolder + "\clover_diary.hid")) = True Then
                If MessageBox.Show("「思いつきノート」のデータがあります。" & vbCrLf & "現データを書き込みますか？", "確認", System.Windows.Forms.MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                    ' The whole backup folder is removed, not merged, so no stale files survive.
                    ' CopyDirectory then recreates it, and any failure falls to the Catch below.
                    DeleteDirectory(backupFolder)
                    My.Computer.FileSystem.CopyDirectory(sDiaryDataFolderName, backupFolder, True)
                    ' Assigning the function name instead of Return lets execution reach the
                    ' status and cursor reset after the Try.
                    cloverDataBackupCharCode = True
                Else
                    tsslblOperation.Text = ""
                    Me.Cursor = Cursors.Default
                    Return False
                End If
            Else
                My.Computer.FileSystem.CopyDirectory(sDiaryDataFolderName, backupFolder, True)
                cloverDataBackupCharCode = True
            End If

        Catch ex As Exception
            MessageBox.Show("「文字コード変更」のバックアップ中に書き込みエラーが発生しました", "バックアップエラー", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            cloverDataBackupCharCode = False
        End Try

        tsslblOperation.Text = ""
        Me.Cursor = Cursors.Default
    End Function

    ''' <summary>
    ''' Delete(True) removes recursively, but it fails on read-only entries, which is why the
    ''' attributes are cleared first. Exceptions go to the caller.
    ''' </summary>
    Private Sub DeleteDirectory(ByVal dir As String)
        Dim di As New System.IO.DirectoryInfo(dir)

        '属性を消す
        RemoveReadonlyAttribute(di)

        'ディレクトリを削除できるようにする
        di.Delete(True)
    End Sub

    '読み取り専用属性を消す
    Private Sub RemoveReadonlyAttribute(ByVal dirInfo As System.IO.DirectoryInfo)
        'ReadOnly属性がついているときははずす
        If (dirInfo.Attributes And IO.FileAttributes.ReadOnly) = IO.FileAttributes.ReadOnly Then
            ' Assigning Normal clears every attribute, such as Hidden, not only ReadOnly. The same
            ' holds for files below.
            dirInfo.Attributes = IO.FileAttributes.Normal
        End If
        'ファイルの属性を消す
        Dim f As System.IO.FileInfo
        For Each f In dirInfo.GetFiles()
            If (f.Attributes And IO.FileAttributes.ReadOnly) = IO.FileAttributes.ReadOnly Then
                f.Attributes = IO.FileAttributes.Normal
            End If
        Next
        'サブディレクトリを処理する
        Dim d As System.IO.DirectoryInfo
        ' Depth-first recursion, so every file at every level is handled before the delete.
        For Each d In dirInfo.GetDirectories()
            RemoveReadonlyAttribute(d)
        Next
    End Sub

    '文字コードの変更サブメニュー
    Private Sub tsmiCCharCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiCCharCode.Click
        Dim ans As DialogResult

        ans = MessageBox.Show("文字コードを変更できるようにしますか？" & vbCrLf & _
        "（「文字コード」を変更すると現在の文書が読めなくなる場合があります。）" & vbCrLf & _
        "一度、文字化けした文字は「文字コード」を変更しても元の文字に戻りません。", _
         "文字コード変更設定", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question)
        If ans = Windows.Forms.DialogResult.Yes Then
            MessageBox.Show("メニューバーの「設定」－「文字コード」で行ってください。", "文字コード変更", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)

            ' Only tsmiCharCode is tested, and the other three items simply follow it.
            If tsmiCharCode.Enabled = False Then
                tsmiCharCode.Enabled = True
                tsmiDefault.Enabled = True
                tsmiUTF8.Enabled = True
                tsmiUnicode.Enabled = True
            End If

        Else
            If tsmiCharCode.Enabled = True Then
                tsmiCharCode.Enabled = False
                tsmiDefault.Enabled = False
                tsmiUTF8.Enabled = False
                tsmiUnicode.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps "Default", "UTF-8" and "Unicode" (UTF-16 little-endian) to encodings. Any other string
    ''' writes nothing. Append is False, so the file is overwritten.
    ''' </summary>
    Private Sub setCharCode(ByVal orgCharCode As String, ByVal CharCode As String)
        Try
            ' Nothing is written unless the title file already exists; the title replaces it, in the new code.
            If (My.Computer.FileSystem.FileExists(sDiaryDataFolderName & "\cloverTitle.txt") = True) Then
                Select Case CharCode
                    Case "Default"
                        My.Computer.FileSystem.WriteAllText(sDiaryDataFolderName & "\cloverTitle.txt", sDiaryTitle, False, Encoding.Default)
                    Case "UTF-8"
                        My.Computer.FileSystem.WriteAllText(sDiaryDataFolderName & "\cloverTitle.txt", sDiaryTitle, False, Encoding.UTF8)
                    Case "Unicode"
                        My.Computer.FileSystem.WriteAllText(sDiaryDataFolderName & "\cloverTitle.txt", sDiaryTitle, False, Encoding.Unicode)
                End Select
            End If

        Catch ex As Exception
            MessageBox.Show("タイトルを新しい「文字コード」で書き込めませんでした", "書き込みエラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Example: lblLinkData "C:\a.txt" with an empty display text adds
    ''' "[[link:C:\a.txt|C:\a.txt]]". Both labels are then cleared, so calling again without new
    ''' data adds nothing.
    ''' </summary>
    Private Sub LinkDatatoLst()
        If Not lblLinkData.Text = "" Then
            If lblLinkDisplayChar.Text = "" Then
                lblLinkDisplayChar.Text = lblLinkData.Text
            End If
            lstLinkNameData.Items.Add("[[link:" + lblLinkData.Text + "|" + lblLinkDisplayChar.Text + "]]")
            lblLinkData.Text = ""
            lblLinkDisplayChar.Text = ""
        End If

    End Sub

    Private Sub lstLinkNameData_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If lstLinkNameData.SelectedIndex >= 0 Then
            ' Relies on both lists keeping the same order and count; the index picks the matching
            ' file name.
            Label9.Text = lstLinkFileName.Items(lstLinkNameData.SelectedIndex)
        End If
    End Sub

    Private Sub Label9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.TextChanged
        Try
            ' Opening happens only through TextChanged, so selecting an item whose name equals the
            ' current text does not reopen it.
            If Not Label9.Text = "" Then
                Process.Start(Label9.Text)
                ' With a single link, reselecting it would not change Label9. Clearing it here
                ' lets the next click fire again, and the empty text is then skipped by the check
                ' above.
                If lstLinkNameData.SelectedIndex = 0 And lstLinkNameData.Items.Count = 1 Then
                    lstLinkNameData.ClearSelected()
                    lstLinkFileName.ClearSelected()
                    Label9.Text = ""
                End If
            End If
        Catch ex As Exception
            ' Any failure from Process.Start is reported as a missing file.
            MessageBox.Show("『" & Label9.Text & "』ファイルが見つかりません", "リンク先消滅", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub InitLinkData()
        ' When the toolbar button is unchecked, visibility is left as it was.
        If tsbtnLinkData.Checked Then
            If lstLinkNameData.Items.Count > 0 Then
                lstLinkNameData.Visible = True
            Else
                lstLinkNameData.Visible = False
            End If
        End If
    End Sub

    '本の切替時にlstLinkFileNameクリア
    Private Sub setLinkListClear()
        lstLinkFileName.Items.Clear()
        lstLinkNameData.Items.Clear()
        Label9.Text = ""
    End Sub

    Private Sub wbDisplay_Navigating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles wbDisplay.Navigating
        '解説読込中の場合はナビゲートを止めずにすぐ返す
        If DocumentCompleted_Flg = False Then
            ' Until DocumentCompleted_Flg is set, every navigation proceeds.
            Return
        End If

        ' targetpageではない場合、遷移を禁止
        If e.Url.ToString() <> open_page_url Then
            ' The comparison is exact, so a URL that differs in any character, even only a
            ' fragment, is cancelled.
            e.Cancel = True
        End If
    End Sub

    Private Sub wbDisplay_NewWindow(ByVal sender As System.Object, ByVal e As ComponentModel.CancelEventArgs) Handles wbDisplay.NewWindow
        ' Every request to open a new window is cancelled, so links cannot escape into a separate
        ' browser window.
        e.Cancel = True
    End Sub

End Class
