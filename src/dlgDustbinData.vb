Public Class dlgDustbinData
    Dim iGCount As Integer
    ''' <summary>
    ''' Folder of the diary data, copied from frmDiary when the dialog loads; every file path in
    ''' this dialog is built from it.
    ''' </summary>
    Dim sDiaryDataFolderName As String = ""

    Private Sub dlgDustbinData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'すでに起動中のパスを取得する
        sDiaryDataFolderName = frmDiary.sDiaryDataFolderName

        Me.tsbBack.Enabled = False
        ' The grid must be filled before the checks below, because they decide the button states
        ' from its row count.
        loadDustbinData()

        '記事があるかチェック
        If dgvDustbinData.RowCount - 2 > 0 Then
            tsbNext.Enabled = True
            tslAllShredde.Visible = True        '「すべて」ボタン
            ToolStripSeparator3.Visible = True  '区切り文字
            tslAllShredde.Text = "すべてを削除"
        ElseIf dgvDustbinData.RowCount - 2 = 0 Then
            tsbNext.Enabled = False
            tslAllShredde.Visible = False       '「すべて」ボタン
            ToolStripSeparator3.Visible = False '区切り文字
        Else
            Exit Sub
        End If

        ' iGCount is the grid index of the article on display; Next, Back, revive and single
        ' delete all act on this index.
        iGCount = 0
        Call displayWebDayData(iGCount)
        tsslDustbinDataCount.Text = "ゴミ箱には " & dgvDustbinData.RowCount - 1 & "個 の記事があります"

    End Sub

    Private Sub displayWebDayData(ByVal iGDataCount As Integer)
        ' Ignores any index outside 0 to RowCount - 2, so the browser keeps its last page rather
        ' than reading a row that holds no article.
        If iGDataCount >= 0 AndAlso iGDataCount <= dgvDustbinData.RowCount - 2 Then
            Call OneDayDataWeb(iGDataCount)
        End If
    End Sub

    '********************************************************************
    '	機能	：	ゴミ箱データをロード
    '********************************************************************
    Private Sub loadDustbinData()
        Dim sLoadFileName As String = ""
        Dim bIsExist As Boolean

        sLoadFileName = sDiaryDataFolderName & "\Dustbin.txt"

        Try

            bIsExist = My.Computer.FileSystem.FileExists(sLoadFileName)

            If bIsExist Then
                ' The file is always read with the system default encoding.
                txtDustbinData.Text = My.Computer.FileSystem.ReadAllText(sLoadFileName, System.Text.Encoding.Default)

                If txtDustbinData.Text <> "" Then
                    ' Later code reads each article from grid columns 1 to 5: date, time, title,
                    ' category and content.
                    Call frmDiary.setDataToDataGridView(txtDustbinData, Me.dgvDustbinData)
                Else
                    dgvDustbinData.Rows.Clear()
                    ' An empty bin file closes the dialog while it is still loading. Any read
                    ' error falls into the empty Catch, leaving the grid unfilled with nothing
                    ' reported.
                    Me.Close()
                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub OneDayDataWeb(ByVal iGridViewRowCount As Integer)
        Dim sWebData As String = ""

        'frmDiaryクラスのオブジェクトを生成
        Dim frm As frmDiary = frmDiary

        ' If the test fails, sWebData stays empty and the browser shows only the header and
        ' footer.
        If (dgvDustbinData.RowCount - 2) >= 0 And iGridViewRowCount >= 0 Then

            ' makeWebpageData is given the content column; the code then reads the result from
            ' frm.sWebMain and frm.txtMotoHP.
            frm.makeWebpageData(CStr(dgvDustbinData(5, iGridViewRowCount).Value))

            sWebData = frm.sWebMain
            sWebData = sWebData.Replace("@title", dgvDustbinData(3, iGridViewRowCount).Value.ToString)
            ' Column 1 must convert with CDate, or this line throws.
            sWebData = sWebData.Replace("@date", Format(CDate(dgvDustbinData(1, iGridViewRowCount).Value), "yyyy/MM/dd (ddd)"))
            sWebData = sWebData.Replace("@category", dgvDustbinData(4, iGridViewRowCount).Value.ToString)
            sWebData = sWebData.Replace("@content", frm.txtMotoHP.Text)

        End If

        wbDustbin.DocumentText = frm.sWebHeader & sWebData & frm.sWebFooder

        '解放
        frm = Nothing

    End Sub

    '復帰押下時
    Private Sub tslRevive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslRevive.Click
        Dim iRowCount As Integer

        '呼び出し元に保存 (書き込めなかった記事はゴミ箱に残す)
        If Not savetoMonthDataFile(iGCount) Then Exit Sub
        frmDiary.DataLoaddgv(iGCount, dgvDustbinData, frmDiary.dgvMainDustbinData)

        ' The row is removed only after the month file write and the hand-off to
        ' frmDiary.dgvMainDustbinData, both of which read from this row.
        dgvDustbinData.Rows.RemoveAt(iGCount)
        iRowCount = dgvDustbinData.RowCount - 2

        ' Below 0 means the last article has just been restored. DelDustbinData deletes the bin
        ' file, so RewriteDustbinData later finds no file and writes nothing.
        If iRowCount < 0 Then
            '表示するデータがない場合
            Call DelDustbinData()
            Me.Close()
        ElseIf iRowCount = 0 Then
            '表示するデータが残り一件の場合
            iGCount = 0
            Call displayWebDayData(iGCount)
            tsbBack.Enabled = False
            tsbNext.Enabled = False
            tslAllShredde.Text = "この記事を削除"
        ElseIf iRowCount <= iGCount Then
            '表示するデータの数以上に 現在のiGCountがある場合
            If iGCount > 0 Then iGCount = iGCount - 1
            Call displayWebDayData(iGCount)
            If iGCount >= iRowCount Then
                tsbNext.Enabled = False
                tsbBack.Enabled = True
            ElseIf iGCount = 0 Then
                tsbNext.Enabled = True
                tsbBack.Enabled = False
            End If
        Else
            ' The index is still in range, so the same index now shows the article that followed
            ' the removed one.
            Call displayWebDayData(iGCount)
            If iGCount >= iRowCount Then
                tsbNext.Enabled = False
                tsbBack.Enabled = True
            ElseIf iGCount = 0 Then
                tsbNext.Enabled = True
                tsbBack.Enabled = False
            End If
        End If

        ' Run after the grid has changed, so the bin file matches the articles that remain.
        Call RewriteDustbinData()
        tsslDustbinDataCount.Text = "ゴミ箱には " & dgvDustbinData.RowCount - 1 & "個 の記事があります"
    End Sub

    '********************************************************************
    '	機能	：	ゴミ箱にある削除項目を書き込む
    '       名前            ：各(日付,時刻,タイトル,カテゴリ,本文)
    '						：切断記号...<　
    '********************************************************************
    Private Sub RewriteDustbinData()
        Dim sDustbinFileName As String = ""
        Dim i As Integer = 0
        Dim bIsExist As Boolean
        Dim s As String = ""

        sDustbinFileName = sDiaryDataFolderName & "\Dustbin.txt"

        Try
            bIsExist = My.Computer.FileSystem.FileExists(sDustbinFileName)

            ' Only an existing bin file is rewritten; this sub never creates one.
            If bIsExist Then
                txtDustbinData.Clear()

                ' Goes from index 0 to RowCount - 2, one record per article, and skips the last
                ' grid row.
                Do Until i > (dgvDustbinData.RowCount - 2)

                    s = ""
                    ' Each record is a marker line (>dat, >ctm, >tit, >ctg or >con) followed by
                    ' the value from columns 1 to 5, and ends with a "<" line. savetoMonthDataFile
                    ' writes the same layout.
                    s = s & ">dat" & vbCrLf & dgvDustbinData(1, i).Value & vbCrLf
                    s = s & ">ctm" & vbCrLf & dgvDustbinData(2, i).Value & vbCrLf
                    s = s & ">tit" & vbCrLf & dgvDustbinData(3, i).Value & vbCrLf
                    s = s & ">ctg" & vbCrLf & dgvDustbinData(4, i).Value & vbCrLf
                    s = s & ">con" & vbCrLf & dgvDustbinData(5, i).Value & vbCrLf
                    s = s & "<" & vbCrLf
                    txtDustbinData.Text = txtDustbinData.Text & s

                    i = i + 1
                Loop

                If txtDustbinData.Text <> "" Then
                    ' The encoding is chosen from the text of lblCharCode; any text other than
                    ' these three falls back to the system default.
                    Select Case lblCharCode.Text
                        Case "Default"
                            My.Computer.FileSystem.WriteAllText(sDustbinFileName, txtDustbinData.Text, False, System.Text.Encoding.Default)
                        Case "UTF-8"
                            My.Computer.FileSystem.WriteAllText(sDustbinFileName, txtDustbinData.Text, False, System.Text.Encoding.UTF8)
                        Case "Unicode"
                            My.Computer.FileSystem.WriteAllText(sDustbinFileName, txtDustbinData.Text, False, System.Text.Encoding.Unicode)
                        Case Else
                            My.Computer.FileSystem.WriteAllText(sDustbinFileName, txtDustbinData.Text, False, System.Text.Encoding.Default)
                    End Select
                Else
                    ' An empty result means the grid holds no articles, so the file is deleted and
                    ' the dialog closed instead of writing an empty file.
                    Call DelDustbinData()
                End If

            End If

        Catch ex As Exception
            MessageBox.Show("ゴミ箱の書き込みにエラーです", "書き込みエラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    '********************************************************************
    '	機能	：	元のファイルに保存
    '********************************************************************
    Private Function savetoMonthDataFile(ByVal irow As Integer) As Boolean
        Dim sMonthFile As String
        Dim s As String = ""
        Dim ifolderYear, ifolderMonth As Integer
        Dim bIsExist As Boolean

        '年月の算出
        '日付の日表示を削除する
        Dim sFolder As String = sDiaryDataFolderName & "\diary_text"   '更新フォルダ名
        ' The year and month of the article's date choose the file it goes back to.
        ifolderYear = Year(CDate(dgvDustbinData(1, irow).Value))        '元のフォルダ年
        ifolderMonth = Month(CDate(dgvDustbinData(1, irow).Value))      '元のフォルダ月
        ' The month is padded to two digits: month 3 gives "003", whose right two characters "03"
        ' follow the four-digit year.
        Dim sYearMon As String = ifolderYear.ToString & Microsoft.VisualBasic.Right("00" & ifolderMonth.ToString(), 2)
        '月データファイル名
        sMonthFile = sFolder & "\" & sYearMon & ".txt"

        Try
            bIsExist = My.Computer.FileSystem.FileExists(sMonthFile)

            ' A missing month file is created by the write below, holding only this entry.
            txtOneMonthDateData.Clear()
            If bIsExist Then
                ' Any existing month text is read, and the record is added at its end; entries
                ' already in the file are not reordered.
                txtOneMonthDateData.Text = My.Computer.FileSystem.ReadAllText(sMonthFile, System.Text.Encoding.Default)
            End If

            'データの書き込み
            s = ""
            s = s & ">dat" & vbCrLf & dgvDustbinData(1, irow).Value & vbCrLf
            s = s & ">ctm" & vbCrLf & dgvDustbinData(2, irow).Value & vbCrLf
            s = s & ">tit" & vbCrLf & dgvDustbinData(3, irow).Value & vbCrLf
            s = s & ">ctg" & vbCrLf & dgvDustbinData(4, irow).Value & vbCrLf
            s = s & ">con" & vbCrLf & dgvDustbinData(5, irow).Value & vbCrLf
            s = s & "<" & vbCrLf

            txtOneMonthDateData.Text = txtOneMonthDateData.Text & s

            Select Case lblCharCode.Text
                Case "Default"
                    My.Computer.FileSystem.WriteAllText(sMonthFile, txtOneMonthDateData.Text, False, System.Text.Encoding.Default)
                Case "UTF-8"
                    My.Computer.FileSystem.WriteAllText(sMonthFile, txtOneMonthDateData.Text, False, System.Text.Encoding.UTF8)
                Case "Unicode"
                    My.Computer.FileSystem.WriteAllText(sMonthFile, txtOneMonthDateData.Text, False, System.Text.Encoding.Unicode)
                Case Else
                    My.Computer.FileSystem.WriteAllText(sMonthFile, txtOneMonthDateData.Text, False, System.Text.Encoding.Default)
            End Select
            ' Reaching End Function through the Catch returns the default Boolean value.
            Return True
        Catch ex As Exception
            ' Write errors are reported here; the caller gets False and keeps the entry in the bin.
            MessageBox.Show("月データの書き込みにエラーです", "書き込みエラー", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Function

    '********************************************************************
    '	機能	：	すべて削除が押下された時に動作する
    '********************************************************************
    Private Sub tslAllShredde_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslAllShredde.Click
        Dim sMessage As String = ""
        Dim dr As DialogResult

        ' The prompt text follows the same count rule as Load: "all" for two or more articles,
        ' "this article" for one.
        If dgvDustbinData.RowCount - 2 > 0 Then
            sMessage = "すべてを削除"
        ElseIf dgvDustbinData.RowCount - 2 = 0 Then
            sMessage = "この記事を削除"
        End If

        ' Button2 makes No the default answer, so pressing Enter does not delete.
        dr = MessageBox.Show(sMessage & "します", "確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                         MessageBoxDefaultButton.Button2)

        If dr = System.Windows.Forms.DialogResult.Yes Then
            ' DelDustbinData deletes the whole bin file whichever prompt was shown.
            Call DelDustbinData()
        End If

    End Sub

    '********************************************************************
    '	機能	：	データをすべて削除する
    '********************************************************************
    Private Sub DelDustbinData()
        Dim sDustbinFileName As String = ""
        Dim bIsExist As Boolean

        sDustbinFileName = sDiaryDataFolderName & "\Dustbin.txt"

        Try
            bIsExist = My.Computer.FileSystem.FileExists(sDustbinFileName)

            ' The grid is cleared and the dialog closed only when the file exists. Errors in this
            ' sub are caught with nothing reported.
            If bIsExist Then
                'テキストファイル削除
                My.Computer.FileSystem.DeleteFile(sDustbinFileName)
                'データグリッドビュー初期化
                dgvDustbinData.Rows.Clear()
                txtDustbinData.Clear()
                Me.Close()
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Next is disabled once the index reaches RowCount - 2, the last article. Because Back is then
    ''' enabled, the index can always step back.
    ''' </summary>
    Private Sub tsbNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNext.Click

        iGCount = iGCount + 1
        Call displayWebDayData(iGCount)
        If iGCount >= dgvDustbinData.RowCount - 2 Then
            tsbNext.Enabled = False
        End If
        tsbBack.Enabled = True
    End Sub

    Private Sub tsbBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBack.Click

        ' Back is disabled at index 0, so the index never goes below 0 through this button.
        iGCount = iGCount - 1
        Call displayWebDayData(iGCount)
        If iGCount <= 0 Then
            tsbBack.Enabled = False
        End If

        tsbNext.Enabled = True
    End Sub

    Private Sub tslClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tslClose.Click
        Me.Close()
    End Sub

    '記事を一つ削除するボタン押下時
    Private Sub tlsOneDataDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tlsOneDataDel.Click
        Dim iRowCount As Integer

        ' The article is dropped from the grid only. Unlike revive, it is not written to any month
        ' file, so it is gone once the bin file is rewritten.
        dgvDustbinData.Rows.RemoveAt(iGCount)
        iRowCount = dgvDustbinData.RowCount - 2

        '現在データの行数によって場合分け
        If iRowCount < 0 Then
            '表示するデータがない場合　ウィンドウを閉じる
            Call DelDustbinData()
            Me.Close()
        ElseIf iRowCount = 0 Then
            '表示するデータが残り一件の場合
            iGCount = 0
            Call displayWebDayData(iGCount)
            tsbBack.Enabled = False
            tsbNext.Enabled = False
            tslAllShredde.Text = "この記事を削除"
        ElseIf iRowCount <= iGCount Then
            '表示するデータの数以上に 現在のiGCountがある場合
            If iGCount > 0 Then iGCount = iGCount - 1
            Call displayWebDayData(iGCount)
            If iGCount >= iRowCount Then
                tsbNext.Enabled = False
                tsbBack.Enabled = True
            ElseIf iGCount = 0 Then
                tsbNext.Enabled = True
                tsbBack.Enabled = False
            End If
        Else
            Call displayWebDayData(iGCount)
            If iGCount >= iRowCount Then
                tsbNext.Enabled = False
                tsbBack.Enabled = True
            ElseIf iGCount = 0 Then
                tsbNext.Enabled = True
                tsbBack.Enabled = False
            End If
        End If

        '消えた件数のデータを反映
        Call RewriteDustbinData()

        '件数表示
        tsslDustbinDataCount.Text = "ゴミ箱には " & dgvDustbinData.RowCount - 1 & "個 の記事があります"

    End Sub
End Class
