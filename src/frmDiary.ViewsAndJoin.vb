Option Strict Off
Option Explicit On

Partial Public Class frmDiary
    Inherits System.Windows.Forms.Form

#Region "ファイル名のクリア"
    ''' <summary>
    ''' Resets the recent-notebook list in two places. The list box and the five menu captions are
    ''' reset only when the list holds names, but the File0 to File4 keys of the DataFolder section
    ''' in the INI file are blanked on every click.
    ''' </summary>
    Private Sub tsmClearFileName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmClearFileName.Click
        Dim iCPos As Integer

        '■ファイル名が書かれているオブジェクトをクリア
        If lstHIDFileName.Items.Count > 0 Then
            ' Each caption keeps only its number prefix, so the menu still shows five numbered
            ' slots with no notebook names.
            lstHIDFileName.Items.Clear()
            tsmDiaryName1.Text = "1."
            tsmDiaryName2.Text = "2."
            tsmDiaryName3.Text = "3."
            tsmDiaryName4.Text = "4."
            tsmDiaryName5.Text = "5."
        End If
        '■INIファイルのデータをクリア
        iCPos = WritePrivateProfileString("DataFolder", "File0", "", scloverINIFileName)
        ' Writing an empty string through WritePrivateProfileString leaves each key in the section
        ' with an empty value rather than removing it. The returned value is kept in iCPos but not
        ' checked.
        iCPos = WritePrivateProfileString("DataFolder", "File1", "", scloverINIFileName)
        iCPos = WritePrivateProfileString("DataFolder", "File2", "", scloverINIFileName)
        iCPos = WritePrivateProfileString("DataFolder", "File3", "", scloverINIFileName)
        iCPos = WritePrivateProfileString("DataFolder", "File4", "", scloverINIFileName)
    End Sub
#End Region

#Region "ブラウザ上で表示するフォントサイズの設定"
    ''' <summary>
    ''' Keeps the memo box font in step with the page font size. The font family is fixed, and only
    ''' the size in points follows the label, so the text "12" gives a 12-point font.
    ''' </summary>
    Private Sub lblWebFontSize_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWebFontSize.TextChanged
        ' Fires whenever the label text changes, including from setFontSizeWebAndFont. CSng throws
        ' if the text is empty or not numeric.
        txtMemo.Font = New Font("MS UI Gothic", CSng(lblWebFontSize.Text))
    End Sub
    ''' <summary>
    ''' Used by the four size menu items. Unlike the overload with no parameter, it replaces the
    ''' label text and redraws the page, but it does not touch the menu checks; its callers set
    ''' those themselves.
    ''' </summary>
    Private Sub setFontSizeWebAndFont(ByVal ifontsize As Integer)
        ' Setting the text first updates txtMemo through TextChanged, before the page font and the
        ' page are redrawn.
        lblWebFontSize.Text = ifontsize.ToString
        ' setWebFontSize builds the new declaration from lblWebFontSize.Text, so it must run after
        ' the label is set. In the other order, the previous size would be written into style.css.
        setWebFontSize()
        ' The page is redrawn only after style.css has been rewritten, so the redraw picks up the
        ' new size.
        DisplayDayWeb()
    End Sub
    ''' <summary>
    ''' Rewrites style.css from whatever text the label already holds, then matches the four size
    ''' checks to it. It does not change the label and does not redraw the page.
    ''' </summary>
    Public Sub setFontSizeWebAndFont()
        ' Declared as Double because Val returns a Double and Int keeps that type. For example,
        ' "12.7" becomes 12, which checks the Large item.
        Dim dItemData As Double
        setWebFontSize()
        ' All four are cleared before the match below, so at most one of them ends up checked.
        tsmFontSizeSmall.Checked = False
        tsmFontSizeMedium.Checked = False
        tsmFontSizeLarge.Checked = False
        tsmFontSizeXLarge.Checked = False
        ' Int(Val()) turns non-numeric text into 0. Only 8, 9, 12 and 16 check a menu item, and
        ' any other size leaves all four unchecked.
        dItemData = Int(Val(lblWebFontSize.Text))
        If dItemData = 8 Then
            tsmFontSizeSmall.Checked = True
        ElseIf dItemData = 9 Then
            tsmFontSizeMedium.Checked = True
        ElseIf dItemData = 12 Then
            tsmFontSizeLarge.Checked = True
        ElseIf dItemData = 16 Then
            tsmFontSizeXLarge.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' Each size handler passes a fixed point size: Small 8, Medium 9, Large 12 and XLarge 16.
    ''' These are the same four values that setFontSize and the overload with no parameter map back
    ''' to menu items.
    ''' </summary>
    Private Sub tsmFontSizeSmall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmFontSizeSmall.Click
        ' The label, style.css and the page are updated first, and the menu checks are set
        ' afterwards.
        setFontSizeWebAndFont(8)
        ' The size items and the two font items act as one group, so the other five are cleared.
        tsmFontSizeSmall.Checked = True
        tsmFontSizeMedium.Checked = False
        tsmFontSizeLarge.Checked = False
        tsmFontSizeXLarge.Checked = False
        tsmiSetFont.Checked = False
        tsmiFontReset.Checked = False
    End Sub
    ''' <summary>
    ''' Same steps as the Small handler, with 9 points.
    ''' </summary>
    Private Sub tsmFontSizeMedium_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmFontSizeMedium.Click
        setFontSizeWebAndFont(9)
        tsmFontSizeSmall.Checked = False
        tsmFontSizeMedium.Checked = True
        tsmFontSizeLarge.Checked = False
        tsmFontSizeXLarge.Checked = False
        tsmiSetFont.Checked = False
        tsmiFontReset.Checked = False
    End Sub
    ''' <summary>
    ''' Same steps as the Small handler, with 12 points.
    ''' </summary>
    Private Sub tsmFontSizeLarge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmFontSizeLarge.Click
        setFontSizeWebAndFont(12)
        tsmFontSizeSmall.Checked = False
        tsmFontSizeMedium.Checked = False
        tsmFontSizeLarge.Checked = True
        tsmFontSizeXLarge.Checked = False
        tsmiSetFont.Checked = False
        tsmiFontReset.Checked = False
    End Sub
    ''' <summary>
    ''' Same steps as the Small handler, with 16 points.
    ''' </summary>
    Private Sub tsmFontSizeXLarge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmFontSizeXLarge.Click
        setFontSizeWebAndFont(16)
        tsmFontSizeSmall.Checked = False
        tsmFontSizeMedium.Checked = False
        tsmFontSizeLarge.Checked = False
        tsmFontSizeXLarge.Checked = True
        tsmiSetFont.Checked = False
        tsmiFontReset.Checked = False
    End Sub
#End Region

#Region "「日付」画面へ転送する"
    ''' <summary>
    ''' Finds the row of the selected day in the full data grid and passes its index on. A result of
    ''' -1 reaches makeDiaplayData, which shows a prompt instead of the form.
    ''' </summary>
    Private Sub OneDayDisplay()
        makeDiaplayData(RowCountAll())
    End Sub
    ''' <summary>
    ''' Runs a lookup in two steps. First it finds the row of dgvOneMonthData whose date key matches
    ''' the selected day. Then it finds the row of dgvDisplayDataAll whose column 0 equals column 0
    ''' of that row. The result is -1 when either step finds nothing.
    ''' </summary>
    Private Function RowCountAll() As Integer
        Dim iyear, iMonth, iDay As Integer
        Dim iTaget As Integer

        ' The lookup uses the selected day (the clover date), not the month the calendar is
        ' showing.
        iyear = clsDayDate.cloverYear
        iMonth = clsDayDate.cloverMonth
        iDay = clsDayDate.cloverDay
        ' The day key is compared with the first 8 characters of column 0 read as a number. The
        ' "/" is floating division, and CInt rounds half to even.
        iTaget = CInt((iyear * iYearDataCNumber + iMonth * iMonthDataCNumber + iDay * iDayDataCNumber) / 100)
        Dim i As Integer
        ' Stays -1 unless the month grid holds a row for the selected day.
        Dim itemp As Integer = -1
        ' The final grid row is never read. Every loop over these grids stops at RowCount - 2.
        For i = 0 To dgvOneMonthData.RowCount - 2
            ' Val reads the leading digits of the first 8 characters and gives 0 for text that
            ' does not start with a number. Such a row therefore never matches a nonzero key.
            If iTaget = CInt(Val(Mid(dgvOneMonthData.Item(0, i).Value.ToString, 1, 8))) Then
                itemp = i
                Exit For
            End If
        Next

        Dim iAllCount As Integer
        ' Assigning to the function name sets the return value. It stays -1 unless the second loop
        ' finds a match.
        RowCountAll = -1
        If itemp <> -1 Then
            For iAllCount = 0 To dgvDisplayDataAll.RowCount - 2
                ' This compares the whole cell values, not just their first 8 characters. With
                ' Option Strict Off the comparison is late-bound, so it depends on the runtime
                ' types stored in the two grids.
                If dgvOneMonthData.Item(0, itemp).Value = dgvDisplayDataAll.Item(0, iAllCount).Value Then
                    RowCountAll = iAllCount
                    Exit For
                End If
            Next
        End If
    End Function
    ''' <summary>
    ''' Opens the one-day form with two values passed as label text: the index of the chosen row and
    ''' the index of the last data row.
    ''' </summary>
    Private Sub makeDiaplayData(ByVal iDayCount As Integer)
        If iDayCount <> -1 Then
            With frmDisplay
                ' Passes the index of the last data row, since the grid's final row is not
                ' counted.
                .lblDataMax.Text = (dgvDisplayDataAll.RowCount - 2).ToString
                ' The row index is passed as text, alongside the last index in lblDataMax.
                .Label1.Text = CStr(iDayCount)
                ' Show is modeless, so this method returns while the one-day form stays open.
                .Show()
            End With
        Else
            ' -1 means the selected day has no entry.
            MessageBox.Show("印刷する記事の日を選んでください", "確認", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region

#Region "「HTMLファイル」を書き出す"
    ''' <summary>
    ''' The status text and the wait cursor are set before the modal export dialog opens and are
    ''' reset after it closes. Refresh makes the status text paint before the dialog blocks the
    ''' form.
    ''' </summary>
    Private Sub tsmHTMLExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmHTMLExport.Click
        tsslblOperation.Text = "日付データをHTML形式で書き出します --- 作業中..."
        Cursor = Cursors.WaitCursor
        Refresh()
        With dlgExportHP
            ' The export dialog receives the notebook title here. Its base folder label is filled
            ' separately by setStyleHtml.
            .lblName.Text = sDiaryTitle
            .ShowDialog()
        End With
        tsslblOperation.Text = ""
        Cursor = Cursors.Default
    End Sub
#End Region

#Region "おこずかい帳を表示する"
    ''' <summary>
    ''' Like most feature handlers here, it first calls checkcloverData and does nothing when that
    ''' returns False.
    ''' </summary>
    Private Sub tsbMoney_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbMoney.Click
        If checkcloverData() = False Then Exit Sub
        MoneyData()
    End Sub
    ''' <summary>
    ''' Makes sure the notebook has a money folder, then opens the money form modally with that
    ''' folder's path. It returns at once when no notebook folder is set.
    ''' </summary>
    Sub MoneyData()
        If sDiaryDataFolderName = "" Then Exit Sub
        Dim sMoneydatafolders As String

        ' 読み込む日記データフォルダー
        sMoneydatafolders = Mid(sDiaryDataFolderName, 1, Len(sDiaryDataFolderName))
        tsslblOperation.Text = "おこずかい帳　起動"
        Dim ExistsStructure As Boolean

        ' ExistsStructure is reused below for the seed-file check.
        ExistsStructure = My.Computer.FileSystem.DirectoryExists(sMoneydatafolders + "\diary_money")
        Try
            ' MoneySetData.txt is seeded only when the diary_money folder itself is new. An
            ' existing folder without the file is left as is. Any error is ignored and the form
            ' opens anyway.
            If ExistsStructure = False Then
                ' ディレクトリがない
                My.Computer.FileSystem.CreateDirectory((sMoneydatafolders + "\diary_money"))

                ' おこずかい帳の項目・ショップ設定ファイルを作る
                ExistsStructure = My.Computer.FileSystem.FileExists(sMoneydatafolders + "\diary_money\MoneySetData.txt")
                If ExistsStructure = False Then
                    ' The seed file is written in the notebook's character code. A code name other
                    ' than the three listed falls back to the system ANSI code page.
                    Select Case sCharCode
                        Case "Default"
                            My.Computer.FileSystem.WriteAllText(sMoneydatafolders + "\diary_money\MoneySetData.txt", txtMoneySetData.Text, False, System.Text.Encoding.Default)
                        Case "UTF-8"
                            My.Computer.FileSystem.WriteAllText(sMoneydatafolders + "\diary_money\MoneySetData.txt", txtMoneySetData.Text, False, System.Text.Encoding.UTF8)
                        Case "Unicode"
                            My.Computer.FileSystem.WriteAllText(sMoneydatafolders + "\diary_money\MoneySetData.txt", txtMoneySetData.Text, False, System.Text.Encoding.Unicode)
                        Case Else
                            My.Computer.FileSystem.WriteAllText(sMoneydatafolders + "\diary_money\MoneySetData.txt", txtMoneySetData.Text, False, System.Text.Encoding.Default)
                    End Select
                End If
            End If

        Catch ex As System.Exception
        End Try

        ' The folder path is passed in a label. Because the form is shown modally, the status text
        ' is cleared only after it closes.
        With frmMoneyData
            .lblcloverDataFolder.Text = sMoneydatafolders
            .ShowDialog()
        End With
        tsslblOperation.Text = ""
    End Sub
#End Region

#Region "「日付」の3年分を表示する"
    ''' <summary>
    ''' This button and the menu item below both reach ThreeYearDisplay after the notebook check.
    ''' </summary>
    Private Sub tsbdisplay3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbdisplay3.Click
        If checkcloverData() = False Then Exit Sub

        ThreeYearDisplay()
    End Sub
    ''' <summary>
    ''' The date for the three-year form comes from the text of the status label, so that text must
    ''' be something CDate can read as a date.
    ''' </summary>
    Private Sub ThreeYearDisplay()
        tsslblOperation.Text = "3年分　この日を表示"
        With frm3YearData
            .dtpDisplayDate.Value = CDate(tsslblSelectDateData.Text)
            ' Show is modeless, so the status text is cleared at once rather than when the form
            ' closes.
            .Show()
        End With
        tsslblOperation.Text = ""
    End Sub
    ''' <summary>
    ''' Menu route to the same three-year view as the toolbar button.
    ''' </summary>
    Private Sub 年間のこの日HToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmTheDayOn3Year.Click
        If checkcloverData() = False Then Exit Sub

        ThreeYearDisplay()
    End Sub
#End Region

#Region "おこずかい帳を表示する"
    ''' <summary>
    ''' Menu route to the same money form as the toolbar button.
    ''' </summary>
    Private Sub おこずかい帳OToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmPocketMoneyNote.Click
        If checkcloverData() = False Then Exit Sub
        MoneyData()
    End Sub
#End Region

#Region "「日付」画面へ転送する"
    ''' <summary>
    ''' Menu route to the one-day view, behind the same notebook check.
    ''' </summary>
    Private Sub 記事表示VToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOneDayReport.Click
        If checkcloverData() = False Then Exit Sub
        OneDayDisplay()
    End Sub
#End Region

#Region "パスワード設定ボタンが押されたとき"
    ''' <summary>
    ''' Passes the open notebook's hid file path to the password dialog through a label and waits
    ''' for the dialog to close.
    ''' </summary>
    Private Sub tsmiPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiPassword.Click
        If checkcloverData() = False Then Exit Sub

        With dlgPassword
            .lblHIDFileFolder.Text = sDiaryDataHIDFileName
            .ShowDialog()
        End With
    End Sub
#End Region

#Region "「今年のこの日」を表示する"
    ''' <summary>
    ''' Moves the views to today through setToDayWeb. There is no notebook check first.
    ''' </summary>
    Private Sub tsbThisYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbThisYear.Click
        setToDayWeb()
    End Sub
#End Region

#Region "日付カレンダーの背景色をきめる"
    ''' <summary>
    ''' Runs without the notebook check that the other feature handlers use.
    ''' </summary>
    Private Sub tsbDayPaintColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDayPaintColor.Click
        '■「日付カレンダー」の背景色をきめる
        setDayColor()
    End Sub
#End Region

#Region "ゴミ箱の日記データを見る"
    Private Sub tsbDustbin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDustbin.Click
        DustbinDisplay()
    End Sub
    ''' <summary>
    ''' Brings entries back from the dustbin. The grid is emptied before the dialog opens, and
    ''' whatever rows the dialog leaves in dgvMainDustbinData are appended to dgvDisplayDataAll. The
    ''' date index, calendar, page and colours are then rebuilt.
    ''' </summary>
    Private Sub DustbinDisplay()
        Dim iDataCount As Integer
        Dim iCPos As Integer
        Dim iDayTemp As Integer
        Dim bb As Boolean

        '「ゴミ箱」に表示されていたものを書き出す
        dgvMainDustbinData.Rows.Clear()
        '「ゴミ箱」データをサブフォームで表示する
        dlgDustbinData.ShowDialog()
        ' Read after ShowDialog returns, so it holds the dustbin text as the dialog left it.
        txtDustbin.Text = dlgDustbinData.txtDustbinData.Text
        ' With nothing left in the dustbin, its button and separator are hidden.
        If txtDustbin.Text = "" Then
            tsbDustbin.Visible = False
            ToolStripSeparator11.Visible = False
        End If
        ' True when the grid has at least one row before its final row.
        If dgvMainDustbinData.RowCount - 2 >= 0 Then
            ' bb starts each run as False. iDataCount stays 0, so the copy loop below takes every
            ' row from the first one.
            bb = False
            iDataCount = 0

            ' bb records whether any restored entry falls in the month shown, so the month views
            ' are rebuilt for it.
            iDayTemp = CInt((clsDayDate.calenderYear * iYearDataCNumber + clsDayDate.calenderMonth * iMonthDataCNumber) / 10000)
            For iCPos = 0 To dgvMainDustbinData.RowCount - 2
                ' Once bb is True, later rows are not tested, but the loop still runs to the end.
                If bb = False Then
                    ' Column 0 of each row is divided by 10000 and rounded by CInt. The result is
                    ' compared with the month key built in the same way from the calendar year and
                    ' month.
                    If CInt(dgvMainDustbinData.Item(0, iCPos).Value / 10000) = iDayTemp Then
                        bb = True
                    End If
                End If
            Next

            '「ゴミ箱」オブジェクトに書き出された日記データを記事データへ追加する
            For iCPos = iDataCount To dgvMainDustbinData.Rows.Count - 2
                ' DataLoaddgv is given the row index, the source grid and the target grid. The
                ' target is dgvDisplayDataAll, which every view below is rebuilt from.
                DataLoaddgv(iCPos, dgvMainDustbinData, dgvDisplayDataAll)
            Next
            ' Cleared after copying so the next opening starts empty.
            dgvMainDustbinData.Rows.Clear()

            ' dgvDisplayDataAllに基づいて、処理を行う
            makeDateGVIDCount(dgvDisplayDataAll)

            ' When a restored entry falls in the shown month, the views are rebuilt here and again
            ' below, which runs unconditionally.
            If bb = True Then
                ' 追加した記事に「日」カレンダーに設定する
                makeMonthCalender()
                ' dgvDisplayDataAllのデータを日付カレンダーに設定する
                setcloverDatatoCalender()
                '　dgvDisplayDataAllのデータをブラウザ上に表示する
                DisplayDayWeb()
                ' 該当する「日」の前後の「日」を検索する
                searchBackAndNewDay()
                setBackNextButton()
                ' 使用している背景色を取得
                loadDayBackColor()
                ' 該当する「日」の背景色を設定する
                setDayBackColor()
                'web上の背景色を設定する
                setBackColorBlue()
            End If
        End If

        '　dgvDisplayDataAllのデータを日付カレンダーに設定する
        makeMonthCalender()
        ' This rebuild runs on every call, even when the dialog restored nothing.
        setcloverDatatoCalender()
        '　dgvDisplayDataAllのデータをブラウザ上に表示する
        DisplayDayWeb()
        ' 該当する「日」の前後の「日」を検索する
        searchBackAndNewDay()
        setBackNextButton()
        ' 使用している背景色を取得
        loadDayBackColor()
        ' 該当する「日」の背景色を設定する
        setDayBackColor()
        'web上の背景色を設定する
        setBackColorBlue()
    End Sub
#End Region

#Region "他の「思いつきノート」のデータフォルダからデータを取り込む"
    Private Sub tsmJoinNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmJoinNote.Click
        JoinDiaryData()
    End Sub
    ''' <summary>
    ''' Merges another notebook into the open one. The steps are a folder pick, a same-notebook
    ''' check, a hid-file check and the other notebook's password. Text files found only there are
    ''' copied, and names present in both notebooks go to CopySameFile. The grid and screen are then
    ''' rebuilt, and on request the money book is merged.
    ''' </summary>
    Private Sub JoinDiaryData()
        Dim sNoteDataName As String = ""
        Dim sHidFileName As String = ""
        Dim sTXTFileName As String = ""
        '   他の思いノートのデータを現在のファイルへ追加する
        Dim iTempJoin As Integer
        Dim bb As Boolean

        ' 取り込む「思いつきノート」のデータフォルダーを読み込む
        '■ データを取り込むフォルダを選択させる
        If checkcloverData() = False Then Exit Sub
        tsslblOperation.Text = "他の「思いつきノート」のデータを取り込んでいます"
        With fbdclover
            .Description = "取り込む「思いつきノート」のデータフォルダーを指定してください" & vbCrLf _
            & "フォルダー名「clover_data」(変更されたときはそのフォルダー）"
            ' Cancel ends the import with a notice before anything is read.
            If .ShowDialog = DialogResult.OK Then
                sNoteDataName = fbdclover.SelectedPath
            Else
                MessageBox.Show("取り込み作業を中止します", "作業中止", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End With

        ' Drops a trailing "\" so appending "\clover_diary.hid" gives one separator, and the
        ' comparison below can match the open notebook's path.
        If Microsoft.VisualBasic.Right(sNoteDataName, 1) = "\" Then
            sNoteDataName = Mid(sNoteDataName, 1, sNoteDataName.Length - 1)
        End If

        '■ ファイルの存在を確認する
        sHidFileName = sNoteDataName & "\clover_diary.hid"
        ' Compared with "/" read as "\", so the same folder spelled either way matches.
        If sHidFileName.Replace("/", "\") = sDiaryDataHIDFileName.Replace("/", "\") Then
            MessageBox.Show("現在開いている「思いつきノート」です", "作業中止", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            tsslblOperation.Text = ""
            Exit Sub
        End If
        ' A folder counts as notebook data only when it holds clover_diary.hid.
        bb = My.Computer.FileSystem.FileExists(sHidFileName)
        If bb = False Then
            MessageBox.Show("「思いつきノート」のデータフォルダーではありません", "作業中止", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        '■ データ処理開始(データフォルダー内部を検索し、すべての項目を一旦、「日付」オブジェクト内に書き出す
        tsslblOperation.Text = "データを取り込んでいます"
        Refresh()

        ' Nothing is imported when checkPassword returns False. Only the status text is cleared.
        If checkPassword(sHidFileName) = True Then
            ' フォルダー内のテキストファイルのファイル名をオブジェクト内に書き出す
            txtJoinDiaryDataAll.Clear()
            ' loadDataFileNametotxtObject is given a folder, a target text box and a file pattern.
            ' The loops below read that box one file name per line.
            loadDataFileNametotxtObject(sNoteDataName & "\diary_text\", txtJoinDiaryDataAll, "*.txt")

            '　フォルダー内の全ての「写真」「動画」などのフォルダーを書き出す
            loadDataFileNametotxtObject(sNoteDataName & "\diary_img\", txtJoinPicFileName, "*.*")
            ' lstCopyPicFileName is the list CopyDifferentFile scans for pictures that belong to
            ' each copied entry.
            lstCopyPicFileName.Items.Clear()
            If txtJoinPicFileName.Text <> "" Then
                ' Assumes every name ends with a line break, so the last element of Lines is the
                ' empty remainder and is skipped. Thumbs.db is the Windows thumbnail cache and is
                ' not copied.
                For iTempJoin = 0 To txtJoinPicFileName.Lines.GetUpperBound(0) - 1
                    If txtJoinPicFileName.Lines(iTempJoin) <> "Thumbs.db" Then
                        lstCopyPicFileName.Items.Add(txtJoinPicFileName.Lines(iTempJoin))
                    End If
                Next
            End If
            ' This test comes after the picture list is built but before any copying, so a
            ' notebook with no text files ends the import with nothing changed.
            If txtJoinDiaryDataAll.Text = "" Then
                MessageBox.Show("選択された「思いつきノート」にテキストデータがありません", "作業中止", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Cursor = Cursors.WaitCursor

            '■ 現在のデータ内を調べ、「日付」を読み込む
            txtDateDataAll.Clear()
            ' Lists this notebook's own text files, so each incoming name can be tested against
            ' them.
            loadDataFileNametotxtObject(sDiaryDataFolderName & "\diary_text\", txtDateFileName, "*.txt")
            ' フォルダー内の全ての「写真」「動画」などのフォルダーを書き出す
            loadDataFileNametotxtObject(sDiaryDataFolderName & "\diary_img\", txtIMGFileName, "*.*")

            ' lstDateFile is the list checkJoinFileName searches. Like the other lists, it skips
            ' the last element of Lines.
            lstDateFile.Items.Clear()
            If txtDateFileName.Text <> "" Then
                For iTempJoin = 0 To txtDateFileName.Lines.GetUpperBound(0) - 1
                    lstDateFile.Items.Add(txtDateFileName.Lines(iTempJoin))
                Next
            End If

            '■ 「日付」データとジョインデータを個別に比較し、ジョインデータのみの場合、追加する
            For iTempJoin = 0 To txtJoinDiaryDataAll.Lines.GetUpperBound(0) - 1
                ' Each name from the other notebook is classed by an exact string match against
                ' this notebook's file names.
                sTXTFileName = txtJoinDiaryDataAll.Lines(iTempJoin)
                bb = checkJoinFileName(sTXTFileName)

                ' False means the name exists only in the other notebook, so it is copied as a new
                ' entry.
                If bb = False Then
                    ' 新しい「日付」データのため「txtデータフォルダー」からデータファイルをコピーする
                    CopyDifferentFile(sNoteDataName, sTXTFileName)
                    ' 新しい「動画」「写真」データがある場合、
                    ' 現在の「日付」に存在する「動画」「写真」データがある場合ファイル名を変更しコピーする
                Else
                    ' 差異がある場合、新たにコピー
                    ' 新しい「動画」「写真」データがある場合、
                    ' 現在の「日付」に存在する「動画」「写真」データがある場合ファイル名を変更しコピーする
                    CopySameFile(sNoteDataName, sTXTFileName)
                End If
            Next
            tsslblOperation.Text = "取り込んだデータを反映します"
            Refresh()
            tsbDisplayFB.Enabled = False

            ' 現在の「サーチ」条件を条件分に日付データを読み込む
            getDateDataAll(clsDiaryData.TXTFolder, txtDateFileName, dgvDisplayDataAll)

            ' Must follow the grid reload. getDiaryData reloads the title, style, categories and
            ' font size only when dgvDisplayDataAll has rows.
            getDiaryData()
            ' 画面表示・・・「日」「ブラウザー」などの表示
            makecloverScreen()
            setBackNextButton()

            '■ 「おこずかい帳」の統合
            Dim iCPos As Integer
            ' Collects the incoming money lines that are not already present, each ending in
            ' vbCrLf.
            Dim sMoneyData As String

            ' No is the default button, so pressing Enter skips the money merge.
            If MessageBox.Show("『おこずかい帳』を統合しますか？", "確認", _
                                    MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                                    MessageBoxDefaultButton.Button2) = _
                                    System.Windows.Forms.DialogResult.Yes Then
                'おこずかい帳をジョインする（OKボタンが押されたとき）
                tsslblOperation.Text = "『おこずかい帳』を取り込んでいます"

                txtJoinMoneyData.Clear()
                ' Only clover_Money.txt is merged line by line here. MoneySetData.txt is handled
                ' after it, through MoneyDataSet.
                bb = My.Computer.FileSystem.FileExists(sNoteDataName & "\diary_money\clover_Money.txt")
                If bb = True Then
                    ' A read failure is swallowed and leaves the box empty. The merge then reports
                    ' that there is no money data.
                    Try
                        Select Case sCharCode
                            Case "Default"
                                txtJoinMoneyData.Text = My.Computer.FileSystem.ReadAllText(sNoteDataName & "\diary_money\clover_Money.txt", System.Text.Encoding.Default)
                            Case "UTF-8"
                                txtJoinMoneyData.Text = My.Computer.FileSystem.ReadAllText(sNoteDataName & "\diary_money\clover_Money.txt", System.Text.Encoding.UTF8)
                            Case "Unicode"
                                txtJoinMoneyData.Text = My.Computer.FileSystem.ReadAllText(sNoteDataName & "\diary_money\clover_Money.txt", System.Text.Encoding.Unicode)
                            Case Else
                                txtJoinMoneyData.Text = My.Computer.FileSystem.ReadAllText(sNoteDataName & "\diary_money\clover_Money.txt", System.Text.Encoding.Default)
                        End Select
                    Catch ex As Exception
                    End Try
                End If
                ' The money merge runs only when the other notebook's clover_Money.txt has text.
                If txtJoinMoneyData.Text <> "" Then
                    ' 現在のデータフォルダー内に「おこずかい帳データがあれば読み込む」
                    txtMoneyData.Clear()
                    ' The current file is optional. Without it, the merged text is just the
                    ' incoming lines.
                    bb = My.Computer.FileSystem.FileExists(sDiaryDataFolderName & "\diary_money\clover_Money.txt")
                    If bb = True Then
                        ' A failure here stops the merge, unlike a failure on the other notebook's
                        ' file. An unreadable current book is therefore never overwritten.
                        Try
                            Select Case sCharCode
                                Case "Default"
                                    txtMoneyData.Text = My.Computer.FileSystem.ReadAllText(sDiaryDataFolderName & "\diary_money\clover_Money.txt", System.Text.Encoding.Default)
                                Case "UTF-8"
                                    txtMoneyData.Text = My.Computer.FileSystem.ReadAllText(sDiaryDataFolderName & "\diary_money\clover_Money.txt", System.Text.Encoding.UTF8)
                                Case "Unicode"
                                    txtMoneyData.Text = My.Computer.FileSystem.ReadAllText(sDiaryDataFolderName & "\diary_money\clover_Money.txt", System.Text.Encoding.Unicode)
                                Case Else
                                    txtMoneyData.Text = My.Computer.FileSystem.ReadAllText(sDiaryDataFolderName & "\diary_money\clover_Money.txt", System.Text.Encoding.Default)
                            End Select
                        Catch ex As Exception
                            MessageBox.Show("現在の『おこずかい帳』が読めないので統合を中止します", "作業中止", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Cursor = Cursors.Default
                            tsslblOperation.Text = ""
                            Exit Sub
                        End Try
                    End If

                    '読み込む日記データと「clover_Money.txt」ファイルを合計し、ない場合
                    '現在の「おこずかい帳」に追加する
                    sMoneyData = ""
                    ' Only the lines of the current file are checked. A line repeated within the
                    ' other notebook's file is added once per occurrence.
                    For iCPos = 0 To txtJoinMoneyData.Lines.GetUpperBound(0) - 1
                        ' checkMoneyData compares the line with the lines of txtMoneyData, which
                        ' holds the current notebook's file.
                        If checkMoneyData(txtJoinMoneyData.Lines(iCPos)) = False Then
                            sMoneyData = sMoneyData & txtJoinMoneyData.Lines(iCPos) & vbCrLf
                        End If
                    Next

                    ' Nothing is written when every incoming line already exists here.
                    If sMoneyData <> "" Then
                        If txtMoneyData.Text <> "" Then
                            ' Each collected line already ends with vbCrLf. This adds one
                            ' separator between the existing text and the new lines.
                            txtMoneyData.Text = txtMoneyData.Text & vbCrLf & sMoneyData
                        Else
                            txtMoneyData.Text = sMoneyData
                        End If

                        Try
                            Select Case sCharCode
                                Case "Default"
                                    ' Rewrites the whole current file with the merged text.
                                    My.Computer.FileSystem.WriteAllText(sDiaryDataFolderName & "\diary_money\clover_Money.txt", txtMoneyData.Text, False, System.Text.Encoding.Default)
                                Case "UTF-8"
                                    My.Computer.FileSystem.WriteAllText(sDiaryDataFolderName & "\diary_money\clover_Money.txt", txtMoneyData.Text, False, System.Text.Encoding.UTF8)
                                Case "Unicode"
                                    My.Computer.FileSystem.WriteAllText(sDiaryDataFolderName & "\diary_money\clover_Money.txt", txtMoneyData.Text, False, System.Text.Encoding.Unicode)
                                Case Else
                                    My.Computer.FileSystem.WriteAllText(sDiaryDataFolderName & "\diary_money\clover_Money.txt", txtMoneyData.Text, False, System.Text.Encoding.Default)
                            End Select
                        Catch ex As Exception
                            MessageBox.Show("『おこずかい帳』の書き込みに失敗しました", "書き込みエラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    End If

                    'おこずかい帳の項目をジョインする
                    bb = My.Computer.FileSystem.FileExists(sNoteDataName & "\diary_money\MoneySetData.txt")
                    ' Items and shop names are merged separately, as the two keys of the
                    ' [MoneyData] section.
                    If bb = True Then
                        ' Called once for each key, MoneyItem and then ShopName, and each call
                        ' rewrites only its own key.
                        MoneyDataSet(sNoteDataName, "MoneyItem")
                        MoneyDataSet(sNoteDataName, "ShopName")
                    End If
                Else
                    MessageBox.Show("『おこずかい帳』のデータがありません", "作業中止", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
            ' Reached whether or not the money merge was accepted, so the wait cursor always ends
            ' here once copying has started.
            Cursor = Cursors.Default
        End If
        tsslblOperation.Text = ""
    End Sub
    ''' <summary>
    ''' Merges one comma-separated key of the [MoneyData] section. getMoneyItemData fills a text box
    ''' and a list for the given folder and key: first for the other notebook, then for the current
    ''' one. The result is written into the current notebook's MoneySetData.txt.
    ''' </summary>
    Private Sub MoneyDataSet(ByVal sJoinFolderName As String, ByVal DataName As String)
        ' おこずかいちょうのへやっ複ジョイン
        Dim iCPos As Integer
        Dim iDCPos As Integer
        Dim iMCPos As Integer
        Dim sJoinItemData As String

        '■ジョインするデータフォルダー内のおこずかい帳の「項目」部分を取得
        getMoneyItemData(sJoinFolderName, txtJoinMoneyItem, lstJoinMoneyData, DataName)
        ' Nothing to merge when the other notebook lists no entries under this key.
        If lstJoinMoneyData.Items.Count <= 0 Then
            Exit Sub
        End If

        '■現在編集中の「おこずかい帳」の項目部分を取り出す
        getMoneyItemData(sDiaryDataFolderName, txtMoneyItem, lstMoneyData, DataName)

        ' When the current notebook has no entries under this key, the other notebook's raw text
        ' is written as it stands.
        If lstMoneyData.Items.Count > 0 Then
            '■ジョインデータの項目が現在のものより増える場合
            sJoinItemData = ""
            ' Counts the entries from the other notebook that are missing here. The key is
            ' rewritten only when this count is above zero.
            iDCPos = 0
            If txtMoneyItem.Text <> "" Then
                sJoinItemData = ","
            End If
            For iCPos = 0 To lstJoinMoneyData.Items.Count - 1
                ' checkMoneyItemData searches lstMoneyData, which holds the current notebook's
                ' entries for this key.
                If checkMoneyItemData(lstJoinMoneyData.Items.Item(iCPos).ToString) = False Then
                    ' 該当するジョインデータがない場合、追加する
                    sJoinItemData = sJoinItemData & "," & lstJoinMoneyData.Items.Item(iCPos).ToString
                    iDCPos = iDCPos + 1
                End If
            Next

            ' A trailing comma is removed from the current text before the new entries are
            ' appended to it.
            If Microsoft.VisualBasic.Right(txtMoneyItem.Text, 1) = "," Then
                txtMoneyItem.Text = Mid(txtMoneyItem.Text, 1, txtMoneyItem.Text.Length - 1)
            End If

            ' The setting is rewritten only when at least one entry from the other notebook is
            ' missing here.
            If iDCPos > 0 Then
                ' Writes the key in the [MoneyData] section of the current notebook's
                ' MoneySetData.txt, replacing its earlier value.
                iMCPos = WritePrivateProfileString("MoneyData", DataName, txtMoneyItem.Text & sJoinItemData, sDiaryDataFolderName & "\diary_money\MoneySetData.txt")
            End If

        Else
            ' 登録がない場合、そのまま登録する
            iMCPos = WritePrivateProfileString("MoneyData", DataName, txtJoinMoneyItem.Text, sDiaryDataFolderName & "\diary_money\MoneySetData.txt")
        End If
    End Sub

    ''' <summary>
    ''' True when the name is already in lstMoneyData. The comparison is an exact string match, and
    ''' the search stops at the first match.
    ''' </summary>
    Private Function checkMoneyItemData(ByVal sItemData As String) As Boolean
        Dim ibb As Integer

        checkMoneyItemData = False
        For ibb = 0 To lstMoneyData.Items.Count - 1
            If sItemData = lstMoneyData.Items.Item(ibb).ToString Then
                checkMoneyItemData = True
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Tests whether a line from the other notebook's money file already appears as a whole line in
    ''' the current one.
    ''' </summary>
    Private Function checkMoneyData(ByVal sJoinMoneyData As String) As Boolean
        Dim ibb As Integer

        checkMoneyData = False
        ' The last element of Lines is never compared. A final line with no trailing line break
        ' never counts as a match.
        For ibb = 0 To txtMoneyData.Lines.GetUpperBound(0) - 1
            If txtMoneyData.Lines(ibb) = sJoinMoneyData Then
                checkMoneyData = True
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' A linear search of lstDateFile that returns True when the text file name already exists in
    ''' this notebook. With Option Strict Off, the list item is compared late-bound.
    ''' </summary>
    Private Function checkJoinFileName(ByVal sFileName As String) As Boolean
        Dim ibb As Integer

        checkJoinFileName = False
        For ibb = 0 To lstDateFile.Items.Count - 1
            If sFileName = lstDateFile.Items.Item(ibb) Then
                checkJoinFileName = True
                Exit For
            End If
        Next
    End Function
    ''' <summary>
    ''' Copies a text entry that exists only in the other notebook, then the pictures whose names
    ''' share its 6-character prefix.
    ''' </summary>
    Private Sub CopyDifferentFile(ByVal sJoinFolderName As String, ByVal sTXTFileName As String)
        tsslblOperation.Text = "「" & sTXTFileName & "」の処理中..."
        ' Refresh makes the status text paint on each file while the loop runs.
        Refresh()
        '■「テキストデータファイル」をコピーする
        My.Computer.FileSystem.CopyFile(sJoinFolderName & "\diary_text\" & sTXTFileName, sDiaryDataFolderName & "\diary_text\" & sTXTFileName)

        '■「テキストデータ」に対応する「画像・動画データ」をコピーする
        Dim bb As Boolean
        Dim ib As Integer
        Dim ijoin As Integer
        Dim sFileNameCopy As String
        Dim sIMGFile As String

        Dim sEvery6Name As String
        ' Pictures belong to an entry when their first 6 characters match the first 6 of the text
        ' file name.
        sEvery6Name = Mid(sTXTFileName, 1, 6)
        ' Skipped when the other notebook has no pictures.
        If lstCopyPicFileName.Items.Count > 0 Then
            '動画・写真ファイルがひとつ以上ある場合
            ijoin = txtJoinPicFileName.Text.IndexOf(sEvery6Name)
            '現在の「txtDIMGDataにデータファイル名が存在する場合」
            If ijoin >= 0 Then
                ' The IndexOf search over all the names is only a pre-check. The prefix test on
                ' each name decides which files are copied.
                For ib = 0 To lstCopyPicFileName.Items.Count - 1
                    sIMGFile = lstCopyPicFileName.Items.Item(ib).ToString
                    ' For a text file named "abcdef01.txt", only pictures whose names begin with
                    ' "abcdef" are copied.
                    sFileNameCopy = Mid(sIMGFile, 1, 6)
                    If sFileNameCopy = sEvery6Name Then
                        ' Each picture has its own Try, so one failure shows a message and the
                        ' loop moves on to the next picture.
                        Try
                            '■ 現在の「日付」に存在する「動画」「写真」データがある場合ファイル名を変更する
                            bb = My.Computer.FileSystem.FileExists(sDiaryDataFolderName & "\diary_img\" & sIMGFile)
                            If bb = True Then
                                Dim iib As Integer = 0
                                Dim sIMGRename As String
                                ' An existing picture here with the same name is moved aside by
                                ' prefixing underscores, one more per try, until the name is free.
                                ' For example, if x.jpg and _x.jpg both exist, x.jpg becomes
                                ' __x.jpg. The incoming picture then takes the plain name.
                                Do
                                    iib = iib + 1
                                    ' With iib at 2, this gives "__", so the candidate name gets
                                    ' one more underscore on each try.
                                    sIMGRename = New String("_"c, iib)
                                    bb = My.Computer.FileSystem.FileExists(sDiaryDataFolderName & "\diary_img\" & sIMGRename & sIMGFile)
                                Loop While bb = True
                                ' RenameFile takes only the new name, not a path, so the file
                                ' stays in diary_img.
                                My.Computer.FileSystem.RenameFile(sDiaryDataFolderName & "\diary_img\" & sIMGFile, sIMGRename & sIMGFile)
                            End If

                            '■新しい「動画」「写真」データがある場合、コピーする
                            My.Computer.FileSystem.CopyFile(sJoinFolderName & "\diary_img\" & sIMGFile, sDiaryDataFolderName & "\diary_img\" & sIMGFile)
                        Catch ex As Exception
                            MessageBox.Show("「" & sIMGFile & "」を取り込めませんでした", "取り込みエラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    End If
                Next
            End If
        End If

    End Sub
#End Region

End Class
