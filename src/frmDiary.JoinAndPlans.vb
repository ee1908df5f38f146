' Merges day entries from another diary folder's monthly text file into the matching file of the
' current data folder. It skips rows that already exist, copies the images they reference
' (renaming them on collision) and rewrites the file in the encoding named by sCharCode. It also
' finds the first and last entries whose category passes checkDisplayCategory and stores them in
' clsDiaryData for the toolbar jump buttons. It maintains one-line notes per date, kept in
' lstOneLinePlanData, mirrored into txtOneLinePlanALL and saved as lines "<short date> <text>" in
' OneLinePlan.txt. Grid columns 1 to 5 are serialized under the tags ">dat", ">ctm", ">tit",
' ">ctg" and ">con".
Partial Public Class frmDiary
    Inherits System.Windows.Forms.Form

#Region "「コピー」「追記」処理"

    ''' <summary>
    ''' 1日データのコピー
    ''' ファイルが存在している場合、dgvJoinOneMothDataを１行ずつチェックし、dgvOneMonthDataにあるかをチェックする
    ''' 存在していなければ、1日データをコピー(追記)する
    ''' </summary>
    Private Sub CopySameFile(ByVal sJoinFolderName As String,
                             ByVal sTXTFileName As String)

        Dim bCheckFlag As Boolean
        Dim wrriteStringData As String
        Dim iRow As Integer
        Dim copyRowCount As Integer

        tsslblOperation.Text = "「" & sTXTFileName & "」の処理中..."

        ' Forces a repaint so the status text is visible before the synchronous file work below
        ' starts.
        Me.Refresh()

        txtJoinDateFileName.Clear()
        dgvJoinOneMothData.Rows.Clear()

        ' Source file is the same-named file under the join folder's diary_text; the path is kept
        ' in the text box and read back from it by the load call.
        txtJoinDateFileName.Text = sJoinFolderName & "\diary_text\" & sTXTFileName
        LoadJoinMonthData(txtJoinDateFileName.Text, txtJoinOneMothData, dgvJoinOneMothData)

        ' Target is the same-named file in the current data folder; it is both read for comparison
        ' and overwritten at the end.
        wrriteStringData = sDiaryDataFolderName & "\diary_text\\" & sTXTFileName


        '追加
        txt1MonthDateData.Clear()
        dgvOneMonthData.Rows.Clear()
        ' Both grids must be filled before the loop, because checkOneDateData compares the join
        ' row against every row of dgvOneMonthData.
        LoadMonthData(wrriteStringData, txt1MonthDateData, dgvOneMonthData)

        iRow = 0
        copyRowCount = 0
        Do


            ' True when dgvOneMonthData already holds a row whose columns 1 to 5 all equal this
            ' join row.
            bCheckFlag = checkOneDateData(iRow)

            If bCheckFlag = False Then

                '画像ファイル名を調べ、同じ名前があったらファイル名を変更、同じものがなければイメージフォルダへコピーする
                JoinPicProcess(sJoinFolderName, iRow)

                ' Runs after JoinPicProcess, which can rewrite image names in column 5 of this
                ' join row, so the appended row refers to the renamed copies.
                DataLoaddgv(iRow, dgvJoinOneMothData, dgvOneMonthData)

                ' Counts appended rows so the file is rewritten only when something was actually
                ' added.
                copyRowCount = copyRowCount + 1
            End If

            ' RowCount includes the new-row placeholder, so the last data row is RowCount - 2;
            ' with 3 data rows RowCount is 4 and iRow runs 0 to 2.
            iRow = iRow + 1
        Loop While iRow <= dgvJoinOneMothData.RowCount - 2

        ' With no new rows the target file is left exactly as it was.
        If copyRowCount > 0 Then

            makeDateGVIDCount(dgvOneMonthData)

            ''''' 書き込み処理
            Dim iCount As Integer
            Dim sWrite As String

            sWrite = ""

            txt1MonthDateData.Clear()

            iCount = 0
            ' Each row becomes 11 lines: five tag lines, each followed by its value, then a
            ' closing "<" line, all joined with CRLF.
            Do While iCount <= dgvOneMonthData.RowCount - 2

                sWrite = sWrite & ">dat" & vbCrLf
                sWrite = sWrite & dgvOneMonthData.Item(1, iCount).Value & vbCrLf
                sWrite = sWrite & ">ctm" & vbCrLf
                sWrite = sWrite & dgvOneMonthData.Item(2, iCount).Value & vbCrLf
                sWrite = sWrite & ">tit" & vbCrLf
                sWrite = sWrite & dgvOneMonthData.Item(3, iCount).Value & vbCrLf
                sWrite = sWrite & ">ctg" & vbCrLf
                sWrite = sWrite & dgvOneMonthData.Item(4, iCount).Value & vbCrLf
                sWrite = sWrite & ">con" & vbCrLf
                sWrite = sWrite & dgvOneMonthData.Item(5, iCount).Value & vbCrLf

                sWrite = sWrite & "<" & vbCrLf
                iCount = iCount + 1

            Loop
            txt1MonthDateData.Text = sWrite

            '/////////////////文字コードチェック
            Select Case sCharCode
                ' The encoding follows sCharCode; any unrecognized value falls back to
                ' Encoding.Default like "Default". Append is False, so the whole file is replaced.
                Case "Default"
                    My.Computer.FileSystem.WriteAllText(wrriteStringData, txt1MonthDateData.Text, False, System.Text.Encoding.Default)

                Case "UTF-8"
                    My.Computer.FileSystem.WriteAllText(wrriteStringData, txt1MonthDateData.Text, False, System.Text.Encoding.UTF8)

                Case "Unicode"
                    My.Computer.FileSystem.WriteAllText(wrriteStringData, txt1MonthDateData.Text, False, System.Text.Encoding.Unicode)

                Case Else
                    My.Computer.FileSystem.WriteAllText(wrriteStringData, txt1MonthDateData.Text, False, System.Text.Encoding.Default)

            End Select

        End If

    End Sub

    ''' <summary>
    ''' 画像ファイルをコピーする
    ''' ① 日データから画像のデータ名を取り出す
    ''' ② 画像ファイルがすでに存在するかをチェック
    ''' ③ 同じ名前の画像ファイルが存在している場合、[1][2][3]とか追記してファイル名を変更し日データのファイル名も更新
    '''          同じ名前の画像がない場合はコピーする
    ''' </summary>
    Private Sub JoinPicProcess(ByVal sJoinFolderName As String, ByVal iJoinRow As Integer)

        Dim picFileName As String
        Dim iRow As Integer

        Dim instringCount As Integer
        Dim instringEndCount As Integer

        Dim sMakeDataText As String
        Dim iLength As Integer

        Dim bFileCheck As Boolean

        Dim iCountNumber As Integer
        Dim sFileName, sKakuchousi As String
        Dim sNewPicFileName As String = ""

        picFileName = ""

        lstPicData.Items.Clear()

        ' Runs exactly once, for the row passed in.
        For iRow = iJoinRow To iJoinRow

            '//////// 読み込んだDiaryData.txtからのデータを取得
            sMakeDataText = dgvJoinOneMothData.Item(5, iRow).Value.ToString

            ' The text is consumed from the front as tags are handled, so each search starts at
            ' position 1 of the shrinking remainder.
            instringCount = 0

            If InStr(sMakeDataText, "[[img:") > 0 Then
                Do
                    ' InStr is 1-based and returns 0 when the tag is absent, which ends the scan.
                    instringCount = InStr(sMakeDataText, "[[img:")
                    If instringCount <= 0 Then Exit Do

                    iLength = Len(sMakeDataText)
                    ' Looks for the closing "]]" starting at the tag start, so it cannot pair with
                    ' an earlier "]]".
                    instringEndCount = InStr(instringCount, sMakeDataText, "]]")
                    ' Stops when there is no "]]" after the tag start.
                    If instringEndCount - instringCount <= 0 Then Exit Do

                    ' Takes the whole tag including both brackets; a tag at 5 whose "]]" starts at
                    ' 15 gives 15 + 2 - 5 = 12 characters. makePicName's result is used as the
                    ' image file name.
                    picFileName = makePicName(Mid(sMakeDataText, instringCount, instringEndCount + 2 - instringCount))

                    Try
                        ' Checks for a collision in the current data folder's image folder before
                        ' copying.
                        bFileCheck = My.Computer.FileSystem.FileExists(clsDiaryData.IMGFolder & "\" & picFileName)

                        If bFileCheck = True Then

                            iCountNumber = 0
                            ' Splits at the last dot: "cat.jpg" gives "cat" and ".jpg". A name
                            ' with no dot makes the length -1, Mid throws, and the Catch reports
                            ' that image.
                            sFileName = Mid(picFileName, 1, InStrRev(picFileName, ".") - 1)
                            ' Mid clamps an over-long length, so this takes everything from the
                            ' dot to the end.
                            sKakuchousi = Mid(picFileName, InStrRev(picFileName, "."), picFileName.Length)

                            ' Tries "cat(0).jpg", "cat(1).jpg" and so on, and keeps the first name
                            ' that does not exist; if cat(0).jpg already exists, cat(1).jpg is
                            ' used.
                            Do
                                sNewPicFileName = sFileName & "(" & iCountNumber & ")" & sKakuchousi

                                bFileCheck = My.Computer.FileSystem.FileExists(clsDiaryData.IMGFolder & "\" & sNewPicFileName)
                                iCountNumber = iCountNumber + 1
                            Loop Until bFileCheck = False

                            ' Edits the grid cell, not the local sMakeDataText, so the scan
                            ' continues on the original text. Replace changes every occurrence of
                            ' the old name in that entry.
                            dgvJoinOneMothData(5, iRow).Value = dgvJoinOneMothData(5, iRow).Value.ToString.Replace(picFileName, sNewPicFileName)

                            ' Copies from the join folder's diary_img under the original name to
                            ' the new name.
                            My.Computer.FileSystem.CopyFile(sJoinFolderName & "\diary_img\" & picFileName, clsDiaryData.IMGFolder & "\" & sNewPicFileName)

                        Else
                            My.Computer.FileSystem.CopyFile(sJoinFolderName & "\diary_img\" & picFileName, clsDiaryData.IMGFolder & "\" & picFileName)
                        End If

                    Catch ex As Exception
                        ' Any failure is reported per image, and the loop still moves on to the
                        ' next tag.
                        MessageBox.Show("「" & picFileName & "」を取り込めませんでした", "取り込みエラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    ' The search continues in the text after this tag's "]]", so each tag is
                    ' handled once, while the rest can hold a tag ("[[img:x]]" is 9 characters).
                    instringCount = instringEndCount + 2
                    ' Mid with iLength as the count takes all the remaining text, since Mid clamps
                    ' to the string end.
                    sMakeDataText = Mid(sMakeDataText, instringCount, iLength)
                    ' Example: with a length of 20 and "]]" at 17, instringCount becomes 19 and 20
                    ' - 19 < 8, so the scan stops.
                    If iLength - instringCount < 8 Then Exit Do

                Loop While instringCount < iLength

            End If

        Next


    End Sub

    ''' <summary>
    ''' 日データをコピーしようとする場合に、すでに日データが存在しているかどうかを調べる
    ''' 日記データ数は接合フォルダ名日記データより少ないと仮定しているし、ID順に並んでいるものと仮定しているため
    ''' </summary>
    Private Function checkOneDateData(ByVal iRow As Integer)

        ' The function has no As clause, so it returns Object holding this Boolean.
        Dim bFlag As Boolean
        Dim iCount As Integer

        bFlag = False
        iCount = 0


        ' Linear scan over every data row of dgvOneMonthData. Column 0 is never compared, so a row
        ' counts as a duplicate even when that column differs.
        Do

            ' The nested Ifs amount to "all five columns equal", compared late-bound on the cell
            ' Value objects.
            If dgvJoinOneMothData.Item(1, iRow).Value = dgvOneMonthData.Item(1, iCount).Value Then

                If dgvJoinOneMothData.Item(2, iRow).Value = dgvOneMonthData.Item(2, iCount).Value Then

                    If dgvJoinOneMothData.Item(3, iRow).Value = dgvOneMonthData.Item(3, iCount).Value Then

                        If dgvJoinOneMothData.Item(4, iRow).Value = dgvOneMonthData.Item(4, iCount).Value Then

                            If dgvJoinOneMothData.Item(5, iRow).Value = dgvOneMonthData.Item(5, iCount).Value Then
                                bFlag = True
                                Exit Do
                            End If

                        End If

                    End If

                End If

            End If

            iCount = iCount + 1
        Loop While iCount <= dgvOneMonthData.RowCount - 2

        Return bFlag

    End Function

    ''' <summary>
    ''' アイテムデータをロードするとともにテキストボックスへ表示し、
    ''' データグリッドビューにも表示する
    ''' </summary>
    Private Sub LoadJoinMonthData(ByVal filename As String, ByVal txtObject As Object, ByVal dgvObject As Object)

        ' txtObject and dgvObject are typed Object, so these member calls are late-bound. Clearing
        ' first means a missing or unreadable file leaves empty text.
        txtObject.Clear()

        ' A missing file is not an error; the text stays empty and the grid is cleared below.
        If My.Computer.FileSystem.FileExists(filename) Then

            Try

                ' Uses the same encoding mapping as CopySameFile's write, so a file is read and
                ' rewritten with one encoding.
                Select Case sCharCode
                    Case "Default"
                        txtObject.Text = My.Computer.FileSystem.ReadAllText(filename, System.Text.Encoding.Default)
                    Case "UTF-8"
                        txtObject.Text = My.Computer.FileSystem.ReadAllText(filename, System.Text.Encoding.UTF8)
                    Case "Unicode"
                        txtObject.Text = My.Computer.FileSystem.ReadAllText(filename, System.Text.Encoding.Unicode)
                    Case Else

                        txtObject.Text = My.Computer.FileSystem.ReadAllText(filename, System.Text.Encoding.Default)

                End Select

            Catch ex As Exception
                ' After a read error the text is still empty, so the grid is cleared instead of
                ' parsed.
                Call MessageBox.Show("読み込みエラーが発生しました" & vbCrLf & ex.Message)

            End Try

        End If

        If txtObject.Text <> "" Then

            ' Only non-empty text is handed to setDataToDataGridView.
            setDataToDataGridView(txtObject, dgvObject)

        Else
            dgvObject.Rows.Clear()
        End If

    End Sub

    ''' <summary>
    ''' 読み込まれたOneMothData.txtのデータをテキストボックスに表示し加工する
    ''' </summary>
    Private Sub getMoneyItemData(ByVal sDataFolderName As String, ByVal txtObject As Object, ByVal lstObject As Object, ByVal ListName As String)
        Dim sbData As New System.Text.StringBuilder
        Dim MoneyDataPath As String
        Dim ItemData As String
        Dim len_Item, iret, idx_str As Integer

        MoneyDataPath = sDataFolderName & "\diary_money\MoneySetData.txt"
        ItemData = ""

        ' The capacity doubles as the size argument passed to GetPrivateProfileString.
        sbData.Capacity = 32767

        txtObject.Clear()
        lstObject.Items.Clear()

        ' Reads key ListName in section MoneyData of diary_money\MoneySetData.txt into a buffer
        ' as large as the one frmMoneyData reads it with.
        iret = GetPrivateProfileString("MoneyData", ListName, "", sbData, sbData.Capacity, MoneyDataPath)


        txtObject.Text = sbData.ToString

        If txtObject.Text <> "" Then

            ' idx_str starts at 0. With "a,bc", the comma at 2 yields "a"; with none left, the end
            ' becomes 4 and "bc" is taken. "a,,b" adds an empty item, and a trailing comma adds
            ' nothing.
            Do While idx_str < Len(txtObject.Text)
                ' len_Item holds the end position of the item, not its length.
                len_Item = InStr(idx_str + 1, txtObject.Text, ",") - 1
                ' The last field has no comma after it, so it ends at the text end.
                If len_Item = -1 Then len_Item = Len(txtObject.Text)
                ItemData = Mid(txtObject.Text, idx_str + 1, len_Item - idx_str)
                lstObject.Items.Add(ItemData)
                ' Skips past the item and its comma.
                idx_str = idx_str + Len(ItemData) + 1
                ItemData = ""
            Loop

        End If

    End Sub

#End Region

    Private Sub cobCategoryDiasplay_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cobCategoryDisplay.SelectedValueChanged
        ' Selection changes are ignored while bStartFlag is False.
        If bStartFlag = True Then
            ' The chosen text goes into the shared sSelectCategory before the display is rebuilt.
            sSelectCategory = cobCategoryDisplay.Text

            setSelectCategory()
        End If
    End Sub

    ''' <summary>
    ''' 「分類」ボタンを押された場合の処理
    ''' コンボボックス（cobCategoryDisplay）の値が変更された場合の処理
    ''' 分類された日データを表示する場合、先頭の日、最後の日を調べボタンに表示する
    ''' </summary>
    Private Sub setSelectCategory()

        ' These buttons stay disabled until setBackNextButton runs last, after the first and last
        ' dates are recomputed.
        tsb1Back.Enabled = False
        tsb1Next.Enabled = False
        tsbDisplayFB.Enabled = False

        setBNButton()
        makeMonthCalender()
        setDayDataBold()

        ' When the argument-less checkDisplayCategory returns True, the search covers all entries;
        ' otherwise only entries of the selected category are used.
        If checkDisplayCategory() = True Then
            'すべてを表示の場合
            searchBackAndNewDay()
            DisplayDayWeb()
        Else
            '分類名がある場合
            searchCategoryBackAndNewDay()
            DisplayDayWeb()
        End If

        setBackColorBlue()

        setBackNextButton()
    End Sub

    ''' <summary>
    ''' 分類検索の場合の先頭・最後の日付検索
    ''' </summary>
    Private Sub searchCategoryBackAndNewDay()
        searchCategoryBackDay()
        searchCategoryNextDay()
    End Sub

    ''' <summary>
    ''' 分類検索の場合の先頭の日付検索
    ''' </summary>
    Private Sub searchCategoryBackDay()
        Dim bDisplayFlag As Boolean
        Dim iSearchRow As Integer
        Dim sCategoryName As String = ""

        '    dgvDisplayDataAll 項目 
        '    iID = dgvDisplayDataAll.Item(0,
        '    sMakeDateTime = dgvDisplayDataAll.Item(1,
        '    sContentsTime = dgvDisplayDataAll.Item(2,  
        '    sTitle = dgvDisplayDataAll.Item(3, 
        '    sCategory = dgvDisplayDataAll.Item(4,
        '    sContents = dgvDisplayDataAll.Item(5, 

        If dgvDisplayDataAll.RowCount - 2 >= 0 Then

            ' Sorts the shared grid in place by column 1 so that the scan from row 0 meets the
            ' earliest entry first. The new order remains for later code.
            dgvDisplayDataAll.Sort(dgvDisplayDataAll.Columns(1), System.ComponentModel.ListSortDirection.Ascending)


            iSearchRow = 0
            Do
                sCategoryName = dgvDisplayDataAll.Item(4, iSearchRow).Value.ToString

                bDisplayFlag = checkDisplayCategory(sCategoryName)

                If bDisplayFlag = True Then
                    Exit Do
                End If

                iSearchRow = iSearchRow + 1
            Loop While iSearchRow <= dgvDisplayDataAll.RowCount - 2

            ' No matching row leaves iSearchRow one past the last data row. The date falls back to
            ' Today, and CategoryOldYearNumber keeps its previous value.
            If iSearchRow > dgvDisplayDataAll.RowCount - 2 Then
                clsDiaryData.CategoryOldYear = Today
            Else
                clsDiaryData.CategoryOldYear = Format(CDate(dgvDisplayDataAll.Item(1, iSearchRow).Value), "yyyy/MM/dd")
                clsDiaryData.CategoryOldYearNumber = dgvDisplayDataAll.Item(0, iSearchRow).Value
            End If

            tsbOldYear.ToolTipText = "分類名の先頭「" & clsDiaryData.CategoryOldYear & "」に移動します"


        Else

            ' A grid with only the placeholder row has no data, so the date falls back to Today.
            tsbOldYear.ToolTipText = "分類名の先頭に移動します"
            clsDiaryData.CategoryOldYear = Today
        End If

    End Sub

    ''' <summary>
    ''' 分類検索の場合の最後の日付検索
    ''' </summary>
    Private Sub searchCategoryNextDay()
        Dim bDisplayFlag As Boolean
        Dim iSearchRow As Integer
        Dim sCategoryName As String = ""

        '    dgvDisplayDataAll 項目 
        '    iID = dgvDisplayDataAll.Item(0,
        '    sMakeDateTime = dgvDisplayDataAll.Item(1,
        '    sContentsTime = dgvDisplayDataAll.Item(2,  
        '    sTitle = dgvDisplayDataAll.Item(3, 
        '    sCategory = dgvDisplayDataAll.Item(4,
        '    sContents = dgvDisplayDataAll.Item(5, 

        If dgvDisplayDataAll.RowCount - 2 >= 0 Then

            dgvDisplayDataAll.Sort(dgvDisplayDataAll.Columns(1), System.ComponentModel.ListSortDirection.Ascending)

            ' Starts at the last data row and walks upward to find the latest matching entry.
            iSearchRow = dgvDisplayDataAll.RowCount - 2

            Do
                sCategoryName = dgvDisplayDataAll.Item(4, iSearchRow).Value.ToString

                bDisplayFlag = checkDisplayCategory(sCategoryName)

                If bDisplayFlag = True Then
                    Exit Do
                End If

                iSearchRow = iSearchRow - 1
            Loop While iSearchRow >= 0

            ' -1 means no row matched; CategoryNewYearNumber then keeps its previous value.
            If iSearchRow = -1 Then
                clsDiaryData.CategoryNewYear = Today
            Else
                clsDiaryData.CategoryNewYear = Format(CDate(dgvDisplayDataAll.Item(1, iSearchRow).Value), "yyyy/MM/dd")
                clsDiaryData.CategoryNewYearNumber = dgvDisplayDataAll.Item(0, iSearchRow).Value
            End If

            tsbNewYear.ToolTipText = "分類名の最後尾「" & clsDiaryData.CategoryNewYear & "」に移動します"

        Else
            tsbNewYear.ToolTipText = "分類名の最後尾に移動します"
            clsDiaryData.CategoryNewYear = Today
        End If


    End Sub

#Region "1行文処理"

    Private Sub tsbPlan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPlan.Click

        ' Nothing is edited unless checkcloverData allows it.
        If checkcloverData = False Then Exit Sub
        makeOneLinePlan()

    End Sub

    ''' <summary>
    ''' 1行文の追加、更新、消去を行う
    ''' </summary>
    Private Sub makeOneLinePlan()

        Dim iCount As Integer
        Dim sTextName As String
        Dim sSaveDate As String
        Dim bFlag As Boolean


        sTextName = sDiaryDataFolderName
        sSaveDate = ""

        bFlag = False
        ' Searches all saved lines for the calendar date's short-date text (current culture); a
        ' hit pre-fills the dialog with the existing note.
        If InStr(txtOneLinePlanALL.Text, Format(clsDayDate.calenderDate, "d")) > 0 Then
            sSaveDate = sOneLinePlan(clsDayDate.calenderDate)
            dlgPlan.txtOneLinePlan.Text = sSaveDate
            bFlag = True
        End If

        With dlgPlan
            .Text = "1行文 " & clsDayDate.calenderDate
            .lblPlanDate.Text = clsDayDate.calenderDate.ToString
            ' The result is read from txtMainOnePlan after the modal dialog closes.
            .ShowDialog()
        End With


        If bFlag = True Then
            ' An unchanged note causes no list edit and no file write.
            If txtMainOnePlan.Text = sSaveDate Then Exit Sub
            '1行文の更新と消去
            '最後尾から現在表示しているカレンダーの日付の1行文を消去(カレンダーの日付の先頭に"日" スペース 1行文があるものとして検索）

            For iCount = 0 To lstOneLinePlanData.Items.Count - 1
                ' Removes only the first line containing the date. Exit For is also needed because
                ' RemoveAt shifts the later items.
                If InStr(lstOneLinePlanData.Items(iCount).ToString, Format(clsDayDate.calenderDate, "d")) > 0 Then

                    lstOneLinePlanData.Items.RemoveAt(iCount)
                    tsslblOperation.Text = ""
                    Exit For
                End If
            Next

            ' An empty new text deletes the note: the old line is removed and nothing replaces it.
            If txtMainOnePlan.Text <> "" Then
                ' Stored as "<short date> <text>"; sOneLinePlan later takes everything after the
                ' first space.
                txtMainOnePlan.Text = Format(clsDayDate.calenderDate, "d") & " " & txtMainOnePlan.Text
                lstOneLinePlanData.Items.Add(txtMainOnePlan.Text)
            End If
        Else

            If txtMainOnePlan.Text = "" Then Exit Sub

            txtMainOnePlan.Text = Format(clsDayDate.calenderDate, "d") & " " & txtMainOnePlan.Text
            lstOneLinePlanData.Items.Add(txtMainOnePlan.Text)

        End If


        ' Rebuilds the full text from the list, one non-empty item per CRLF-terminated line.
        txtOneLinePlanALL.Clear()

        For iCount = 0 To lstOneLinePlanData.Items.Count - 1
            If lstOneLinePlanData.Items(iCount) <> "" Then
                txtOneLinePlanALL.Text = txtOneLinePlanALL.Text & lstOneLinePlanData.Items(iCount) & vbCrLf
            End If
        Next

        txtMainOnePlan.Clear()

        Try
            If txtOneLinePlanALL.Text <> "" Then
                ' When no notes remain, the file is deleted rather than written empty. Errors in
                ' either branch are swallowed by the Catch.
                My.Computer.FileSystem.WriteAllText(sTextName & "\OneLinePlan.txt", txtOneLinePlanALL.Text, False)
            Else
                My.Computer.FileSystem.DeleteFile(sDiaryDataFolderName & "\OneLinePlan.txt")
            End If


        Catch ex As Exception

        End Try

        ' Reloads from disk so the list and text match the saved file, then shows the note for
        ' cloverDate in the status bar.
        loadOneLinePlanAllData()

        loadOneLinePlan(clsDayDate.cloverDate)

    End Sub

    ''' <summary>
    ''' 1行の全てをロードする
    ''' </summary>
    Private Sub loadOneLinePlanAllData()

        Dim iCount As Integer
        Dim iswitch As Boolean

        Try
            iswitch = My.Computer.FileSystem.FileExists(sDiaryDataFolderName & "\OneLinePlan.txt")

            ' When the file is missing, or exists but is empty, the list and text keep their
            ' current contents.
            If iswitch = True Then
                txtOneLinePlanALL.Clear()

                '/////////////////文字コードチェック
                Select Case sCharCode
                    Case "Default"
                        txtOneLinePlanALL.Text = My.Computer.FileSystem.ReadAllText(sDiaryDataFolderName & "\OneLinePlan.txt", System.Text.Encoding.Default)
                    Case "UTF-8"
                        txtOneLinePlanALL.Text = My.Computer.FileSystem.ReadAllText(sDiaryDataFolderName & "\OneLinePlan.txt", System.Text.Encoding.UTF8)
                    Case "Unicode"
                        txtOneLinePlanALL.Text = My.Computer.FileSystem.ReadAllText(sDiaryDataFolderName & "\OneLinePlan.txt", System.Text.Encoding.Unicode)
                    Case Else
                        txtOneLinePlanALL.Text = My.Computer.FileSystem.ReadAllText(sDiaryDataFolderName & "\OneLinePlan.txt", System.Text.Encoding.Default)
                End Select

                If txtOneLinePlanALL.Text <> "" Then
                    lstOneLinePlanData.Items.Clear()

                    ' Blank lines are dropped, and the text is rebuilt from the list so every line
                    ' ends with CRLF.
                    For iCount = 0 To txtOneLinePlanALL.Lines.GetUpperBound(0)
                        If txtOneLinePlanALL.Lines(iCount) <> "" Then
                            lstOneLinePlanData.Items.Add(txtOneLinePlanALL.Lines(iCount))
                        End If
                    Next

                    txtOneLinePlanALL.Clear()

                    For iCount = 0 To lstOneLinePlanData.Items.Count - 1
                        If lstOneLinePlanData.Items(iCount) <> "" Then
                            txtOneLinePlanALL.Text = txtOneLinePlanALL.Text & lstOneLinePlanData.Items(iCount) & vbCrLf
                        End If
                    Next

                End If
            End If


        Catch ex As Exception

        End Try

    End Sub

    Private Sub loadOneLinePlan(ByVal dDate As DateTime)

        Dim sWriteData As String

        sWriteData = sOneLinePlan(dDate)

        If sWriteData <> "" Then

            ' If the status text already shows this note, it is cut back to the first space and
            ' the note is appended again, so "abc note" becomes "abc  note".
            If tsslblOperation.Text <> "" Then

                If InStr(tsslblOperation.Text, sWriteData) > 0 Then
                    tsslblOperation.Text = Mid(tsslblOperation.Text, 1, InStr(tsslblOperation.Text, " "))
                End If

                tsslblOperation.Text = tsslblOperation.Text & " " & sWriteData
            Else
                tsslblOperation.Text = sWriteData
            End If

        End If

    End Sub

    ''' <summary>
    ''' 1行文を調べる
    ''' </summary>
    Private Function sOneLinePlan(ByVal dDate As Date) As String
        Dim iCount As Integer = 0
        Dim sSearchOne As String = ""
        Dim sSaveData As String = ""

        If lstOneLinePlanData.Items.Count > 0 Then

            For iCount = 0 To lstOneLinePlanData.Items.Count - 1

                sSearchOne = lstOneLinePlanData.Items(iCount).ToString
                ' The first item containing the short date wins. For "AB hello" the space is at 3,
                ' and Mid from 4 (clamped) returns "hello"; with no match the result is "".
                If InStr(lstOneLinePlanData.Items(iCount).ToString, Format(dDate, "d")) > 0 Then
                    sSaveData = Mid(sSearchOne, InStr(sSearchOne, " ") + 1, sSearchOne.Length - InStr(sSearchOne, " ") + 1)
                    Exit For
                End If

            Next

        End If


        Return sSaveData


    End Function

#End Region


    Private Sub tsmAllClearOnePlanData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmAllClearOnePlanData.Click

        tsslblOperation.Text = "「一言」データをすべて消去します"

        Try
            ' With no data folder set, nothing is deleted.
            If sDiaryDataFolderName <> "" Then


                Dim iSwitch As Boolean = My.Computer.FileSystem.FileExists(sDiaryDataFolderName & "\OneLinePlan.txt")
                If iSwitch = True Then
                    ' The default button is No, so pressing Enter keeps the data.
                    If MessageBox.Show("「一言」データをすべて消去します", "消去確認", MessageBoxButtons.YesNo, _
                                       MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then


                        ' After the file is deleted, all three controls holding notes are cleared
                        ' so memory matches disk.
                        My.Computer.FileSystem.DeleteFile(sDiaryDataFolderName & "\OneLinePlan.txt")

                        txtOneLinePlanALL.Clear()

                        txtMainOnePlan.Clear()
                        lstOneLinePlanData.Items.Clear()

                    End If

                End If

            End If
        Catch ex As Exception

        End Try

        ' The status text is reset whether or not anything was deleted; errors are ignored.
        tsslblOperation.Text = ""

    End Sub


    ''' <summary>
    ''' The menu item and the toolbar button both call sethelp.
    ''' </summary>
    Private Sub tsmHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmHelp.Click

        sethelp()

    End Sub

    Private Sub tsbHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbHelp.Click
        sethelp()
    End Sub


End Class
