Public Class dlgExport

    '***************************************************************************
    '
    '＊＊＊＊＊＊＊＊＊＊　形式にあったファイルを捜してリスト表示。存在確認後構成内容表示　＊＊＊＊＊＊＊＊＊＊＊＊
    '
    '***************************************************************************
    Private bhave As Boolean = True
    ''' <summary>
    ''' Setting or clearing txtExportStyle.Text fires txtExportStyle_TextChanged, so the preview is
    ''' built here as a side effect. If the file exists but cannot be read, the fallback text is
    ''' used and bhave still stays True.
    ''' </summary>
    Private Sub InitDataExport()
        Dim scloverSupportFolderName As String
        Dim bSupportInstall As Boolean

        scloverSupportFolderName = frmDiary.scloverExeFolderName

        txtExportStyle.Clear()

        bSupportInstall = My.Computer.FileSystem.FileExists(scloverSupportFolderName & "\template\ExportData\" & "シンプル.txt")
        If bSupportInstall = True Then
            Try
                ' Encoding.Default is the system default encoding, the same one the export writer
                ' uses.
                txtExportStyle.Text = My.Computer.FileSystem.ReadAllText(scloverSupportFolderName & "\template\ExportData\" & "シンプル.txt", System.Text.Encoding.Default)
            Catch ex As System.Exception
                txtExportStyle.Text = txtSimpleStyle.Text
            End Try
            bhave = True
        Else
            txtExportStyle.Text = txtSimpleStyle.Text
            ' With bhave False, cmbExportStyle_TextChanged loads nothing, and
            ' cmbExportStyle_SelectedIndexChanged resets any pick to the simple name.
            bhave = False
            MessageBox.Show(("「テキスト形式用エクスポート」のファイルが有りません"), ("フォルダ確認を"), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' The caret goes to the start of the template before focus moves to Label2.
        txtExportStyle.Focus()
        txtExportStyle.SelectionStart = 0
        txtExportStyle.SelectionLength = 0

        Label2.Focus() '貴方非表示にする
    End Sub

    '***************************************************************************
    '
    '＊＊＊＊＊＊＊＊＊＊　形式を変更することに対応　＊＊＊＊＊＊＊＊＊＊
    '
    '***************************************************************************
    Private Sub PreviewExportDisplay()
        ' Fills the template once per row and appends the results to txtPreView. The loop stops at
        ' RowCount - 2 to skip the grid's last row, which is the add-new row. For example, with
        ' RowCount 4 it fills rows 0 to 2, and with RowCount 1 it does nothing.
        Dim irowCount As Integer
        Dim sExportStr As String

        With frmDiary
            If .dgvDisplayDataAll.RowCount = -1 Then
                Exit Sub
            End If
            txtPreView.Clear()

            sExportStr = ""
            For irowCount = 0 To (.dgvDisplayDataAll.RowCount - 2)
                sExportStr = txtExportStyle.Text
                ' A cell value of Nothing becomes a Nothing string, and String.Replace then
                ' removes every "@title".
                sExportStr = sExportStr.Replace("@title", CType(.dgvDisplayDataAll.Item(3, irowCount).Value, String))
                sExportStr = sExportStr.Replace("@date", Format(CDate(.dgvDisplayDataAll.Item(1, irowCount).Value), "yyyy/MM/dd (ddd)"))
                sExportStr = sExportStr.Replace("@content", CType(.dgvDisplayDataAll.Item(5, irowCount).Value, String))
                ' No separator is added between rows here, so any line break between entries must
                ' be in the template itself. The written file instead gets a line break after each
                ' row from WriteLine.
                txtPreView.Text = txtPreView.Text & sExportStr
                sExportStr = ""
            Next
        End With
    End Sub

    '***************************************************************************
    '
    '＊＊＊＊＊＊＊＊＊＊　初期画面表示にて　テキスト形式用で読み出し　＊＊＊＊＊＊＊＊＊＊
    '
    '***************************************************************************
    Private Sub dlgExport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        InitDataExport()
    End Sub

    '***************************************************************************
    '
    '＊＊＊＊＊＊＊＊＊＊　選択形式ファイル名が合致したら読み込み　＊＊＊＊＊＊＊＊＊＊
    '
    '***************************************************************************
    Private Sub cmbExportStyle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExportStyle.TextChanged
        ' Loads the template file named by the combo text from the ExportData folder. It falls
        ' back to txtSimpleStyle when the file is missing or cannot be read.
        Dim scloverSupportFolderName As String
        Dim bSupportInstall As Boolean

        scloverSupportFolderName = frmDiary.scloverExeFolderName

        If bhave = True Then
            txtExportStyle.Clear()

            ' If the path check throws, for example on a name with invalid path characters, this
            ' empty catch leaves the template cleared, so every row fills to an empty string and
            ' the preview is empty.
            Try
                bSupportInstall = My.Computer.FileSystem.FileExists(scloverSupportFolderName & "\template\ExportData\" & cmbExportStyle.Text)
                If bSupportInstall = True Then
                    Try
                        txtExportStyle.Text = My.Computer.FileSystem.ReadAllText(scloverSupportFolderName & "\template\ExportData\" & cmbExportStyle.Text, System.Text.Encoding.Default)
                    Catch ex As System.Exception
                        txtExportStyle.Text = txtSimpleStyle.Text
                    End Try
                Else
                    txtExportStyle.Text = txtSimpleStyle.Text
                End If
            Catch ex As System.Exception
            End Try

            PreviewExportDisplay()
        End If
    End Sub

    '***************************************************************************
    '
    '＊＊＊＊＊＊＊＊＊＊　書き換えテンプレート内容変更に対する処置　＊＊＊＊＊＊＊＊＊＊
    '
    '***************************************************************************
    Private Sub txtExportStyle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtExportStyle.TextChanged
        PreviewExportDisplay() '作戦１ テンプレート変更がある場合は常に更新，変更する
    End Sub

    '***************************************************************************
    '
    '＊＊＊＊＊＊＊＊＊＊　書き出し要求ぼたん処理　ここから＊＊＊＊＊＊＊＊　'
    '
    '***************************************************************************
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim sfName As String = ""
        Dim sFolderName As String
        ' An empty HID file name leaves InitialDirectory empty, so the save dialog picks its own
        ' starting folder.
        sFolderName = frmDiary.sDiaryDataHIDFileName
        If sFolderName <> "" Then
            ' Drops "\clover_diary.hid" (17 characters) to start in the data folder.
            sFolderName = Microsoft.VisualBasic.Left(sFolderName, Len(sFolderName) - 17)
        End If

        With SaveFileDialog1
            .InitialDirectory = sFolderName
            .Filter = "テキストファイル(*.txt)|*.txt"
            .Title = "データファイルの書き出し"

            ' Cancelling the save dialog leaves this dialog open. Once a file name is chosen, the
            ' dialog closes after the write attempt, whether it worked or not.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                sfName = SaveFileDialog1.FileName

                If sfName <> "" Then

                    With frmDiary

                        Dim irowCount As Integer
                        Dim sExportStr As String

                        ' If the grid holds only the add-new row, the export stops before any file
                        ' is created.
                        If .dgvDisplayDataAll.RowCount - 2 < 0 Then 'dgvには何も無い（最後の１行は追加用）
                            MessageBox.Show(("書き出すデータが有りません" & Chr(13) & Chr(10) & "テキスト書き出しを中止します"), ("作業中止"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            Exit Sub
                        End If
                        txtPreView.Clear()

                        Dim yWriter As System.IO.TextWriter = Nothing
                        Try

                            ' False means an existing file is overwritten, not appended to.
                            yWriter = My.Computer.FileSystem.OpenTextFileWriter(sfName, False, System.Text.Encoding.Default)

                            ' Uses the same row range and placeholder filling as
                            ' PreviewExportDisplay, so the file matches the preview except for the
                            ' line break after each row.
                            For irowCount = 0 To (.dgvDisplayDataAll.RowCount - 2)
                                sExportStr = txtExportStyle.Text
                                sExportStr = sExportStr.Replace("@title", CType(.dgvDisplayDataAll.Item(3, irowCount).Value, String))
                                ' A date cell that is empty or not a date makes CDate throw, and
                                ' the write stops at that row (the file is closed). ddd gives the
                                ' current culture's short day name.
                                sExportStr = sExportStr.Replace("@date", Format(CDate(.dgvDisplayDataAll.Item(1, irowCount).Value), "yyyy/MM/dd (ddd)"))
                                sExportStr = sExportStr.Replace("@content", CType(.dgvDisplayDataAll.Item(5, irowCount).Value, String))
                                yWriter.WriteLine((sExportStr))
                                sExportStr = ""
                            Next
                            'クローズすかくにん
                            yWriter.Close()

                        Catch exWEC As System.Exception
                            '何らかの形でアクセスエラーがある
                            If yWriter IsNot Nothing Then yWriter.Close()
                            ' Rows written before the error stay in the file.
                            MessageBox.Show(("書き込みエラーが発生しました"), ("書込みエラー"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    End With
                    ' Runs after a write error too, once the message has been shown.
                    Me.Close()
                    Exit Sub
                End If
            End If
        End With
    End Sub

    '***************************************************************************
    '
    '＊＊＊＊＊＊＊＊＊＊　取り消しボタン動作　　＊＊＊＊＊＊＊＊＊＊＊
    '
    '***************************************************************************
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    '***************************************************************************
    '
    '＊＊＊＊＊＊＊＊＊＊　コンボ更新トラップ。支援ファイルが存在していない場合基本を提案　＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊
    '
    '***************************************************************************
    Private Sub cmbExportStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExportStyle.SelectedIndexChanged
        ' When the default file is missing, any selection is forced back to the simple name. The
        ' TextChanged this causes loads nothing, because bhave is False.
        If bhave = False Then
            cmbExportStyle.Text = "シンプル.txt"
        End If
    End Sub

End Class
