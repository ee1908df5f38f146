' Handles the notebook form's menu and toolbar commands: creating a notebook, the settings dialog,
' the page buttons, the all-entries view, entry commands, and category listing and renaming. The
' entry, settings and category commands first call checkcloverData and stop when it returns False.
' Categories live in column 4 of each grid row as names joined by ";". The grids keep an empty
' last row, so data rows run from 0 to RowCount - 2. Renaming a category rewrites the loaded grid,
' then every month file, each parsed into dgvOneMonthData and written back by saveMonthData, while
' txtCheckCategory serves as scratch space shared by the category listing and the renaming.
Option Explicit On

Imports System.IO
Imports System.Text

Partial Public Class frmDiary
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' 新しいデータを規定データより探し表示する
    ''' </summary>
    Private Sub searchBackDay()

        ' RowCount - 2 is the index of the last data row, because the grid keeps an empty row at
        ' the end; a value of 0 or more means at least one entry exists.
        If dgvDisplayDataAll.RowCount - 2 >= 0 Then
            dgvDisplayDataAll.Sort(dgvDisplayDataAll.Columns(1), System.ComponentModel.ListSortDirection.Ascending) '日付の昇順で並び替え()

            ' After the ascending date sort on column 1, row 0 holds the earliest entry; its date
            ' is stored as text in yyyy/MM/dd form and its column 0 number alongside it.
            clsDiaryData.OldYear = Format(CDate(dgvDisplayDataAll(1, 0).Value), "yyyy/MM/dd")
            tsbOldYear.ToolTipText = "先頭「" & clsDiaryData.OldYear & "」に移動します"
            clsDiaryData.OldYearNumber = CInt(dgvDisplayDataAll(0, 0).Value)
        Else
            tsbOldYear.ToolTipText = "先頭に移動します"
            ' With no entries the start date falls back to today and the tooltip shows no date.
            clsDiaryData.OldYear = Today
        End If

    End Sub

    ''' <summary>
    ''' 指定日以降に書き込まれている新しいデータ日を探し表示する
    ''' </summary>
    Private Sub searchNextDay()

        If dgvDisplayDataAll.RowCount - 2 >= 0 Then
            dgvDisplayDataAll.Sort(dgvDisplayDataAll.Columns(1), System.ComponentModel.ListSortDirection.Ascending)   '日付の昇順で並び替え

            ' The same ascending sort puts the latest entry at the last data row; with three
            ' entries RowCount is 4 and row 2 is read.
            clsDiaryData.NewYear = Format(CDate(dgvDisplayDataAll(1, dgvDisplayDataAll.RowCount - 2).Value), "yyyy/MM/dd")
            tsbNewYear.ToolTipText = "最後尾「" & clsDiaryData.NewYear & "」に移動します"
            clsDiaryData.NewYearNumber = CInt(dgvDisplayDataAll(0, dgvDisplayDataAll.RowCount - 2).Value)
        Else
            tsbNewYear.ToolTipText = "最後尾に移動します"
            clsDiaryData.NewYear = Today
        End If

    End Sub


    ''' <summary>
    ''' 新しくノートを作る
    ''' </summary>
    Private Sub makeNewDiary()
        Dim sOldDiaryDataFolder As String = sDiaryDataFolderName    '今のフォルダー(キャンセル用)

        If MessageBox.Show("新しい「ノート」を作りますか?", "作成確認", _
            MessageBoxButtons.OKCancel, MessageBoxIcon.Information, _
            MessageBoxDefaultButton.Button2) = DialogResult.OK Then
            ' Closed only once the user confirms: a cancel leaves the open notebook as it was.
            CloseDiaryData() '現在のデータが開いている場合閉じる
            ' Only when makeMainFolder returns True are the text boxes, the list grid and the
            ' display button reset.
            If makeMainFolder() = True Then
                txtMemo.Clear() 'メモクリア
                txtDayColorData.Clear()
                txtDustbin.Clear()
                txtCategory.Clear()
                tsbDisplayFB.Enabled = False
                dgvDisplayDataAll.Rows.Clear() '一覧表示データクリア
                ' An empty folder name means no notebook folder was chosen, so no data file is set
                ' and no screen is built.
                If sDiaryDataFolderName <> "" Then
                    setOpenDataFileName(sDiaryDataHIDFileName)  'データファイル名を設定する
                    setDiaryData()  '「ノート」のデータ設定
                    makecloverScreen()  '「ノート」と月間カレンダー作成
                End If
            End If
            ' Restoring the previous folder name keeps sDiaryDataFolderName non-empty when no
            ' folder was picked; the notebook closed above is not reopened here.
            If sDiaryDataFolderName = "" Then
                sDiaryDataFolderName = sOldDiaryDataFolder
            End If
        End If
    End Sub

    Private Sub tsmConditionBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmConditionBox.Click
        If checkcloverData() = False Then
            Exit Sub
        End If

        ' The dialog is loaded from the current settings each time it opens; sAutoRunSW holds a
        ' "True"/"False" string made by CStr, so CBool turns it back into the check state.
        With dlgSetCondition
            .chkOpenDiary.Checked = CBool(sAutoRunSW)
            .cobFontSize.Text = lblWebFontSize.Text
            .txtDiaryName.Text = sDiaryTitle
            ' OK saves through saveSetCondition; any other result puts the stored title back into
            ' the dialog and the title box, discarding a typed name.
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                saveSetCondition()
            Else
                .txtDiaryName.Text = sDiaryTitle
                txtcloverTitle.Text = sDiaryTitle
            End If

            ' The title file is rewritten whenever the dialog closes, in the encoding named by
            ' sCharCode; a value other than the three listed writes nothing here.
            Select Case sCharCode
                Case "Default"
                    My.Computer.FileSystem.WriteAllText(sDiaryDataFolderName & "\cloverTitle.txt", sDiaryTitle, False, Encoding.Default)
                Case Is = "UTF-8"
                    My.Computer.FileSystem.WriteAllText(sDiaryDataFolderName & "\cloverTitle.txt", sDiaryTitle, False, Encoding.UTF8)
                Case Is = "Unicode"
                    My.Computer.FileSystem.WriteAllText(sDiaryDataFolderName & "\cloverTitle.txt", sDiaryTitle, False, Encoding.Unicode)
            End Select

            ''ヘッダーの書き込み
            sWebHeader = sWebHeader2.Replace("@name", .txtDiaryName.Text)
        End With

        ' The caption and the browser view are refreshed afterwards so a changed title shows at
        ' once.
        Me.Text = sDiaryTitle & " --- " & sDiaryDataFolderName
        DisplayDayWeb()

    End Sub

    Private Sub saveSetCondition()
        Dim ret As Integer

        ' Nothing is saved unless the program folder is known and checkINIFile accepts the INI
        ' file.
        If scloverExeFolderName <> "" Then
            If checkINIFile(scloverINIFileName) = False Then
                Exit Sub
            End If

            With dlgSetCondition
                ' AutoRun is written to the SetDataS section only when the check state differs
                ' from the stored switch, and the switch is then updated to match.
                If .chkOpenDiary.Checked <> CBool(sAutoRunSW) Then
                    ret = WritePrivateProfileString("SetDataS", "AutoRun", (CStr(.chkOpenDiary.Checked)), scloverINIFileName)
                    sAutoRunSW = CStr(.chkOpenDiary.Checked)
                End If

                If .chkOpenDiary.Checked <> CBool(sAutoRunSW) Then
                    ret = WritePrivateProfileString("SetDataS", "AutoRun", (CStr(.chkOpenDiary.Checked)), scloverINIFileName)
                    sAutoRunSW = CStr(.chkOpenDiary.Checked)
                End If

                ' A changed title updates the form field, the shared data object and the title
                ' box, then writes cloverTitle.txt in the notebook folder.
                If .txtDiaryName.Text <> sDiaryTitle Then
                    sDiaryTitle = .txtDiaryName.Text
                    clsDiaryData.DiaryTitle = sDiaryTitle
                    txtcloverTitle.Text = sDiaryTitle
                    Select Case sCharCode
                        Case Is = "Default"
                            My.Computer.FileSystem.WriteAllText(sDiaryDataFolderName & "\cloverTitle.txt", txtcloverTitle.Text, False, Encoding.Default)
                        Case Is = "UTF-8"
                            My.Computer.FileSystem.WriteAllText(sDiaryDataFolderName & "\cloverTitle.txt", txtcloverTitle.Text, False, Encoding.UTF8)
                        Case Is = "Unicode"
                            My.Computer.FileSystem.WriteAllText(sDiaryDataFolderName & "\cloverTitle.txt", txtcloverTitle.Text, False, Encoding.Unicode)
                    End Select
                End If
            End With
        End If
    End Sub

    Private Sub tsbPageButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbPageButton.Click

        ' The toggled state is copied into bBNButtonSW by setBNButton, which decides which on-page
        ' buttons appear.
        tsbPageButton.Checked = Not tsbPageButton.Checked
        setBNButton()
    End Sub

    Private Sub setBNButton()
        bBNButtonSW = tsbPageButton.Checked
        ' With page buttons on, each button is shown only when its toolbar counterpart is enabled,
        ' so the page offers no move the toolbar cannot make.
        If bBNButtonSW = True Then
            If tsb1Back.Enabled = True Then
                btn1Back.Visible = True
            Else
                btn1Back.Visible = False
            End If
            If tsb1Next.Enabled = True Then
                btn1Next.Visible = True
            Else
                btn1Next.Visible = False
            End If
        Else
            ' Turning the switch off hides both buttons whatever the toolbar state.
            btn1Back.Visible = False
            btn1Next.Visible = False
        End If
    End Sub


    Private Sub tsmVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmVersion.Click
        frmVersion.Show()
    End Sub

    ''' <summary>
    ''' 一覧表示
    ''' </summary>
    Private Sub tsbDiaplayAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDiaplayAll.Click
        makeDisplayDataAll()
    End Sub
    Private Sub makeDisplayDataAll()
        Dim i As Integer

        ' The all-entries form gets its own copy of the category list, refilled from lstCategory
        ' each time.
        With frmDisplayAll.lstCategory
            .Items.Clear()
            For i = 0 To lstCategory.Items.Count - 1
                .Items.Add(lstCategory.Items.Item(i))
            Next i
        End With

        '開始日、修了日を規定データにする
        searchBackAndNewDay()
        ' searchBackAndNewDay runs first so OldYear and NewYear are set before the labels read
        ' them; the button then acts as a toggle, where checked shows the form with the image
        ' folder and date range and unchecked closes it.
        tsbDiaplayAll.Checked = Not tsbDiaplayAll.Checked
        With frmDisplayAll
            If tsbDiaplayAll.Checked = True Then
                .txtIMGFolder.Text = clsDiaryData.IMGFolder
                .Label9.Text = clsDiaryData.IMGFolder
                .lblOldYear.Text = CStr(clsDiaryData.OldYear)
                .lblNewYear.Text = CStr(clsDiaryData.NewYear)
                .Show()
            Else
                .Close()
            End If
        End With
    End Sub

    Private Sub tsbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Shares the all-entries path, so it toggles that form as well.
        makeDisplayDataAll()
    End Sub
    Private Sub tsmPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmPrint.Click
        If checkcloverData() = False Then
            Exit Sub
        End If
        OneDayDisplay()
    End Sub


    Private Sub tsmDiaryWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDiaryWrite.Click
        If checkcloverData() = False Then
            Exit Sub
        End If
        ' Writing a new entry also needs CheckCalender to return True.
        If CheckCalender() = False Then
            Exit Sub
        End If
        NewWriteNote()
    End Sub

    Private Sub tsmDiaryEditing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDiaryEditing.Click
        If checkcloverData() = False Then
            Exit Sub
        End If
        DiaryWrite()
    End Sub

    Private Sub tsmDiaryClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDiaryClear.Click
        If checkcloverData() = False Then
            Exit Sub
        End If
        clearDateData()
    End Sub
    ''' <summary>
    ''' 分類検索
    ''' </summary>
    Private Sub tsmGetCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmGetCategory.Click
        If checkcloverData() = False Then
            Exit Sub
        End If
        ' The wait cursor, status text and Refresh make the message visible before the scan, which
        ' runs on the UI thread; the dialog opens only after the list is rebuilt.
        Me.Cursor = Cursors.WaitCursor
        tsslblOperation.Text = "分類名を検索しています..."
        Me.Refresh()

        checkCategory() '分類検索
        tsslblOperation.Text = ""

        Me.Cursor = Cursors.Default
        dlggetCategorData.ShowDialog()
    End Sub

    ''' <summary>
    ''' 各データの分類名をすべてリストアップする
    ''' </summary>
    Private Sub checkCategory()
        Dim sCategory As String
        Dim sCategoryData As String
        Dim pos As Integer
        Dim i As Integer
        Dim iRc As Integer

        sCategory = ""
        sCategoryData = ""
        iRc = dgvDisplayDataAll.RowCount - 2  '-2 →最後にも１行追加されているため
        If iRc >= 0 Then
            ' Each row's category cell is followed by ";", and a cell may already hold several
            ' names joined by ";", so splitting the result yields single names; rows "Work;Home"
            ' and "Home" give "Work;Home;Home;".
            For i = 0 To iRc
                sCategoryData = CStr(dgvDisplayDataAll.Item(4, i).Value)
                sCategory = sCategory & sCategoryData & ";"
                sCategoryData = ""
            Next i

            txtCheckCategory.Clear()
            If Len(sCategory) > 0 Then
                ' The first name is taken without a duplicate test, and the string is cut after it
                ' so the loop below peels one name at a time.
                pos = InStr(sCategory, ";") '最初の検索文字の場所
                If pos > 0 Then
                    sCategoryData = Mid(sCategory, 1, pos - 1)
                    txtCheckCategory.Text = sCategoryData & vbCrLf
                    sCategory = Mid(sCategory, pos + 1, Len(sCategory) - pos) '検索済みのデータをカットする

                    ' Each pass cuts the string after the next ";", so the loop ends once the
                    ' trailing ";" is consumed; with "Work;Home;Home;", Work goes in first, Home
                    ' is added, and the second Home is skipped.
                    Do While Len(sCategory) > 0
                        pos = InStr(sCategory, ";") '検索文字の場所
                        If pos > 0 Then
                            sCategoryData = Mid(sCategory, 1, pos - 1) '検索した文字までを「分類」に追加
                            ' Duplicates are tested against whole lines, so a name that is only part
                            ' of one already listed is still added.
                            If Array.IndexOf(txtCheckCategory.Lines, sCategoryData) < 0 Then '既存の分類と重複していないか?
                                '重複していないなら追加する 
                                txtCheckCategory.Text = txtCheckCategory.Text & _
                                                            sCategoryData & vbCrLf
                            End If
                            sCategory = Mid(sCategory, pos + 1, Len(sCategory) - pos) '検索済みのデータをカットする
                            pos = pos + Len(sCategoryData)
                        End If
                    Loop
                Else
                    If InStr(sCategory, ";") = 0 Then
                        txtCheckCategory.Text = sCategory
                    End If
                End If
            End If

            ' Because every name is followed by vbCrLf, Lines ends with an empty entry; this pass
            ' can add that empty string to lstCategory, and the pruning below drops it again
            ' because checkCategoryTxt does not search the last line.
            If txtCheckCategory.Text <> "" Then
                For i = 0 To txtCheckCategory.Lines.GetUpperBound(0)
                    If checkCategoryLst(txtCheckCategory.Lines(i)) = False Then
                        lstCategory.Items.Add(txtCheckCategory.Lines(i))
                    End If
                Next i
            End If

            ' Pruning removes list entries no longer found in any row, so lstCategory ends with
            ' the names in use, kept ones in their old order and new ones after; i is stepped back
            ' after RemoveAt because later items shift down.
            If lstCategory.Items.Count > 0 Then
                i = 0
                Do While i < lstCategory.Items.Count
                    If checkCategoryTxt(lstCategory.Items.Item(i).ToString) = False Then
                        lstCategory.Items.RemoveAt(i)
                        i = i - 1
                    End If
                    i = i + 1
                Loop
            End If

            If checkcloverData() = False Then
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Linear search comparing each list item's text with sctg for an exact match; an empty list
    ''' returns False.
    ''' </summary>
    Private Function checkCategoryLst(ByVal sctg As String) As Boolean
        Dim i As Integer
        Dim bSW As Boolean

        bSW = False
        i = 0
        If lstCategory.Items.Count > 0 Then
            Do While i < lstCategory.Items.Count
                If lstCategory.Items.Item(i).ToString = sctg Then
                    bSW = True
                    Exit Do
                End If
                i = i + 1
            Loop
        End If
        Return bSW
    End Function

    Private Function checkCategoryTxt(ByVal sctg As String) As Boolean
        Dim i As Integer
        Dim bSW As Boolean

        bSW = False
        i = 0
        If txtCheckCategory.Lines.GetUpperBound(0) > 0 Then
            Do While i < txtCheckCategory.Lines.GetUpperBound(0)
                If txtCheckCategory.Lines(i) = sctg Then
                    bSW = True
                    Exit Do
                End If
                i = i + 1
            Loop
        End If
        Return bSW
    End Function

    Private Sub tsmEditingCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmEditingCategory.Click
        If checkcloverData() = False Then
            Exit Sub
        End If
        ' setcobCategory runs after the dialog closes so names edited there reach the category
        ' combo box.
        dlgsetCategory.ShowDialog()
        setcobCategory() '編集した分類を作ったノートの分類コンボボックスに追加
    End Sub

    Public Sub ChangeCategory(ByVal sSourceData As String, ByVal sChangeData As String)
        ' The loaded grid is changed first, then every month file; the month on screen is then
        ' read again and the calendar and browser view are redrawn.
        ChangeCategoryDGV(dgvDisplayDataAll, sSourceData, sChangeData)
        ChangeCategoryData(sSourceData, sChangeData)
        DisplayCalenderAndWeb() 'ブラウザ表示
    End Sub

    ''' <summary>
    ''' カテゴリー名を保存されているデータの一括変更する
    ''' </summary>
    ''' <param name="sSourceData">元のデータ項目</param>
    ''' <param name="sChangeData">変更するデータ項目</param>
    Private Sub ChangeCategoryData(ByVal sSourceData As String, ByVal sChangeData As String)
        Dim bSW As Boolean
        Dim sFileName As String
        Dim i As Integer

        Dim sData As String = ""

        Dim dir As DirectoryInfo
        Dim txtFiles As FileInfo
        Dim cnt As Integer

        ' Any exception leaves the loop quietly, so files after the failing one keep the old name
        ' and no message is shown.
        Try
            '新しく探し直す
            dir = New DirectoryInfo(clsDiaryData.TXTFolder)
            ' The file list is rebuilt from the *.txt files in TXTFolder on every call, one name
            ' per line in txtDataFileName.
            txtDataFileName.Clear()
            For Each txtFiles In dir.GetFiles("*.txt")
                txtDataFileName.Text = txtDataFileName.Text & txtFiles.Name & vbCrLf
            Next
            If txtDataFileName.Text <> "" Then
                ' The last line is empty after the final vbCrLf; its path is just the folder plus
                ' "\", which FileExists reports as missing, so it is skipped.
                cnt = (txtDataFileName.Lines.GetUpperBound(0))    'データ数取り出し
                For i = 0 To cnt
                    sFileName = clsDiaryData.TXTFolder & "\" & txtDataFileName.Lines(i) 'データファイル名取り出し

                    bSW = My.Computer.FileSystem.FileExists(sFileName)
                    If bSW = True Then
                        '1カ月分のデータを読み込む
                        sData = My.Computer.FileSystem.ReadAllText(sFileName, Encoding.Default)
                        '読み込んだデータを表示用テキストボックスに設定し、表示用データグリッピュービュー(DGV)にデータをセットする
                        txt1MonthDateData.Text = sData
                        ' setDataToDataGridView fills dgvOneMonthData from the text box;
                        ' saveMonthData reads the same grid back when writing the file.
                        setDataToDataGridView(txt1MonthDateData, dgvOneMonthData)

                        'データグリットビュー(DGV)上
                        ChangeCategoryDGV(dgvOneMonthData, sSourceData, sChangeData)
                        'データグリットビュー(DGV)を保存
                        saveMonthData(sFileName)

                    End If
                Next i
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub saveMonthData(ByVal sFileName As String)
        Dim index As Integer
        Dim sData1 As String

        index = 0
        sData1 = ""

        ' Month files are written only when TXTFolder contains "diary_text"; otherwise the user is
        ' asked to set the save folder and nothing is written.
        If InStr(clsDiaryData.TXTFolder, "diary_text") > 0 Then
            txt1MonthDateData.Clear()

            ' Each data row becomes one record: a tag line and a value line for date, time
            ' written, heading, category and body, closed by "<"; a row with category "Work"
            ' contributes ">ctg" then "Work" among its lines.
            Do While index <= (dgvOneMonthData.RowCount - 2)

                sData1 = sData1 & ">dat" & vbCrLf & dgvOneMonthData(1, index).Value & vbCrLf  '日付
                sData1 = sData1 & ">ctm" & vbCrLf & dgvOneMonthData(2, index).Value & vbCrLf  '書いた時間
                sData1 = sData1 & ">tit" & vbCrLf & dgvOneMonthData(3, index).Value & vbCrLf  '見出し
                sData1 = sData1 & ">ctg" & vbCrLf & dgvOneMonthData(4, index).Value & vbCrLf  '分類
                sData1 = sData1 & ">con" & vbCrLf & dgvOneMonthData(5, index).Value & vbCrLf  '本文
                sData1 = sData1 & "<" & vbCrLf
                index += 1

            Loop
            txt1MonthDateData.Text = sData1
            Try
                ' An empty grid means the month holds no entries, so the file is deleted rather
                ' than written empty.
                If sData1 = "" Then
                    My.Computer.FileSystem.DeleteFile(sFileName)
                    Exit Sub
                Else
                    ' The encoding follows sCharCode, falling back to Encoding.Default for any
                    ' other value.
                    Select Case sCharCode
                        Case "Default"
                            My.Computer.FileSystem.WriteAllText(sFileName, txt1MonthDateData.Text, False, Encoding.Default)
                        Case "UTF-8"
                            My.Computer.FileSystem.WriteAllText(sFileName, txt1MonthDateData.Text, False, Encoding.UTF8)
                        Case "Unicode"
                            My.Computer.FileSystem.WriteAllText(sFileName, txt1MonthDateData.Text, False, Encoding.Unicode)
                        Case Else
                            My.Computer.FileSystem.WriteAllText(sFileName, txt1MonthDateData.Text, False, Encoding.Default)
                    End Select
                End If
            Catch ex As Exception
                MessageBox.Show("月データの書き込みにエラーです", _
                                "書き込みエラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            MessageBox.Show("「思いつきノート」の保存フォルダを設定してください", _
                            "思いつきノート", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' DGV上のカテゴリー名を保存されているデータの一括変更する
    ''' </summary>
    ''' <param name="dgvObject">変更するdataGridView名</param>
    ''' <param name="sSourceData">元のデータ項目</param>
    ''' <param name="sChangeData">変更するデータ項目</param>
    Private Sub ChangeCategoryDGV(ByVal dgvObject As Object, ByVal sSourceData As String, ByVal sChangeData As String)
        Dim s As String
        Dim index, i As Integer

        ' dgvObject is late-bound, so the same code edits dgvDisplayDataAll and dgvOneMonthData;
        ' txtCheckCategory is reused as scratch, replacing whatever checkCategory left there.
        If dgvObject.RowCount - 2 >= 0 Then
            s = ""
            For index = 0 To dgvObject.RowCount - 2
                If dgvObject.item(4, index).Value <> "" Then
                    txtCheckCategory.Clear()
                    txtCheckCategory.Text = dgvObject.Item(4, index).Value

                    ' InStr is only a substring filter; the exact replacement happens per name
                    ' below, so "Home" inside "HomeWork" leaves the cell's names as they were.
                    If InStr(txtCheckCategory.Text, sSourceData) > 0 Then
                        Do While InStr(txtCheckCategory.Text, ";") > 0
                            txtCheckCategory.Text = Replace(txtCheckCategory.Text, ";", vbCrLf)
                        Loop

                        s = ""
                        ' The cell is rebuilt name by name with exact matches swapped for
                        ' sChangeData; "Work;Home" with Home renamed to Office becomes
                        ' "Work;Office;".
                        For i = 0 To txtCheckCategory.Lines.GetUpperBound(0)
                            If txtCheckCategory.Lines(i) = sSourceData Then
                                s = s & sChangeData & ";"
                            Else
                                s = s & txtCheckCategory.Lines(i) & ";"
                            End If
                        Next i

                        ' The trailing ";" is cut, plus a leading one when the first name was
                        ' replaced by an empty string: clearing Work in "Work;Home" gives
                        ' ";Home;", then "Home". A lone ";" means the only name was cleared, so
                        ' the cell becomes empty.
                        If Len(s) > 1 Then
                            If Microsoft.VisualBasic.Left(s, 1) = ";" Then
                                s = Mid(s, 2, Len(s) - 2)
                            Else
                                s = Mid(s, 1, Len(s) - 1)
                            End If
                            dgvObject.Item(4, index).Value = ""
                            dgvObject.Item(4, index).Value = s
                            s = ""
                        Else
                            dgvObject.Item(4, index).Value = ""
                        End If

                    End If
                End If
            Next index
        End If

    End Sub

    ''' <summary>
    ''' Recent-notebook entry: an item still showing its default "1." caption or naming the open
    ''' notebook does nothing; otherwise setOpenDiaryFileName opens entry 0.
    ''' </summary>
    Private Sub tsmDiaryName1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDiaryName1.Click
        If tsmDiaryName1.Text <> "1." And tsmDiaryName1.Text <> sDiaryDataHIDFileName Then
            setOpenDiaryFileName(0)
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the first entry, with menu number n passing index n - 1.
    ''' </summary>
    Private Sub tsmDiaryName2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDiaryName2.Click
        If tsmDiaryName2.Text <> "2." And tsmDiaryName2.Text <> sDiaryDataHIDFileName Then
            setOpenDiaryFileName(1)
        End If
    End Sub

    Private Sub tsmDiaryName3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDiaryName3.Click
        If tsmDiaryName3.Text <> "3." And tsmDiaryName3.Text <> sDiaryDataHIDFileName Then
            setOpenDiaryFileName(2)
        End If
    End Sub

    Private Sub tsmDiaryName4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDiaryName4.Click
        If tsmDiaryName4.Text <> "4." And tsmDiaryName4.Text <> sDiaryDataHIDFileName Then
            setOpenDiaryFileName(3)
        End If
    End Sub

    Private Sub tsmDiaryName5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDiaryName5.Click
        If tsmDiaryName5.Text <> "5." And tsmDiaryName5.Text <> sDiaryDataHIDFileName Then
            setOpenDiaryFileName(4)
        End If
    End Sub

End Class
