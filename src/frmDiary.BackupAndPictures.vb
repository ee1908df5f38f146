' Backs up the diary data folder, records per-day calendar colours, and deletes image files that
' no entry refers to. The backup path is kept as the Backup key of the DiaryData section in the
' .hid file, read and written through GetPrivateProfileString and WritePrivateProfileString. The
' methods share sDiaryDataHIDFileName and sDiaryDataFolderName, and they use hidden text boxes and
' list boxes as scratch buffers. For picture cleanup the order is fixed: getPicDataList fills
' lstPicData with referenced names, loadDataFileNametotxtlstObject fills lstGetPicData with files
' on disk, and setListNonPicture compares them into txtNonPicFileName.
Imports System.IO
Imports System.Text
Imports System.Text.Encoding
Imports System.ComponentModel
Imports System.IO.File
Imports Microsoft
Imports Microsoft.Win32.Registry

Partial Public Class frmDiary
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Swaps the open data set for the .hid file at the given index of lstHIDFileName.
    ''' CloseDiaryData runs before the name changes. A negative index keeps the previous
    ''' sDiaryDataHIDFileName, so setDiaryData and makecloverScreen then reload that same file.
    ''' </summary>
    Private Sub setOpenDiaryFileName(iFileNameNumber As Integer)
        CloseDiaryData() '現在のデータが開いている場合閉じる
        tsslblOperation.Text = "ファイルを開いています"
        ' Refresh repaints the status label before the blocking load starts; without it the label
        ' text would not appear until the work ends.
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor

        If iFileNameNumber > 0 Then
            sDiaryDataHIDFileName = lstHIDFileName.Items(iFileNameNumber).ToString
        ElseIf iFileNameNumber = 0 Then
            sDiaryDataHIDFileName = lstHIDFileName.Items(0).ToString
        End If
        setDiaryData()

        Call makecloverScreen()

        Me.Cursor = Cursors.Default
        tsslblOperation.Text = ""
    End Sub


    ''' <summary>
    ''' Copies diary_text, diary_img, clover_diary.hid and, if present, diary_money into a backup
    ''' folder. The folder is taken from the .hid file or chosen once and then saved there. Any
    ''' existing backup folder is deleted first, so the backup mirrors the current data rather than
    ''' merging with it.
    ''' </summary>
    Private Sub tsmBackup_Click(sender As Object, e As EventArgs) Handles tsmBackup.Click
        Dim bFolder As Boolean
        Dim sBackupFolderName As String = ""
        Dim bMoney As Boolean
        Dim x As Integer
        Dim sDataFolderName As String
        Dim sBuff As New StringBuilder

        '2021.03.17：6
        '　思いつきノート以外のデータでのバックアップを中止する
        If InStr(sDiaryDataHIDFileName, "clover_diary.hid") = 0 Then
            ' The check is a substring test on the whole path, so any .hid path containing that
            ' text passes.
            MessageBox.Show("「思いつきノート」のデータ「clover_diary.hid」で無いのでバックアップを中止します", "作業中止", MessageBoxButtons.OK)
            Exit Sub
        End If

        ' Takes the part after the last "\" or "/". For example, "C:\x\clover_data" gives "clover_data".
        sDataFolderName = Mid(sDiaryDataFolderName, InStrRev(sDiaryDataFolderName.Replace("/", "\"), "\") + 1)

        ' The backup folder is named after the data folder plus "_backup", with "clover_data"
        ' shortened: a data folder "clover_data" gives "clover_backup", and "notes" gives
        ' "notes_backup".
        If sDataFolderName = "clover_data" Then
            sDataFolderName = "clover"
        End If

        tsslblOperation.Text = "バックアップ中..."
        Me.Refresh()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor


        ' Everything below runs only after OK; Cancel falls through to the status and cursor reset
        ' at the end.
        If MessageBox.Show("バックアップを行います", "確認", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = DialogResult.OK Then

            ' The capacity is the buffer size passed to GetPrivateProfileString, so a stored path
            ' longer than the buffer comes back truncated.
            sBuff.Capacity = 256

            ' The default "" leaves the buffer empty when the key is absent, which is what selects
            ' the prompting branch below.
            x = GetPrivateProfileString("DiaryData", "Backup", "", sBuff, sBuff.Capacity, sDiaryDataHIDFileName)
            ' A stored path is used as is, with no prompt and no overwrite check; the prompts and
            ' the write to the .hid file happen only when nothing is stored.
            If sBuff.ToString <> "" Then
                sBackupFolderName = sBuff.ToString
            Else
                If MessageBox.Show("現在のデータフォルダ内でいいですか？", "バックアップ場所指定", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                    ' With "C:\x\clover_data" this gives "C:\x\clover_data\clover_backup", a
                    ' subfolder of the data folder, so the equality check further down does not
                    ' stop it.
                    sBackupFolderName = sDiaryDataFolderName & "\" & sDataFolderName & "_backup"
                Else
                    Dim sBackGetFolderName As String = ""
                    With fbdclover
                        .Description = "バックアップの場所を指定してください"
                    End With
                    If fbdclover.ShowDialog = DialogResult.OK Then
                        sBackGetFolderName = fbdclover.SelectedPath
                    Else
                        MessageBox.Show("バックアップを中止します", "作業中止", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        tsslblOperation.Text = ""
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                    sBackupFolderName = sBackGetFolderName & "\" & sDataFolderName & "_backup"

                    ' The overwrite confirmation is only asked on the chosen-folder path. Its
                    ' default button is Cancel.
                    bFolder = My.Computer.FileSystem.DirectoryExists(sBackupFolderName)
                    If bFolder = True Then
                        If MessageBox.Show("バックアップファルダーが有ります" & vbCrLf &
                                           "よろしいですか？", "上書き確認", MessageBoxButtons.OKCancel,
                                           MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) =
                                           DialogResult.Cancel Then
                            tsslblOperation.Text = ""
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                    End If
                End If
                x = WritePrivateProfileString("DiaryData", "Backup", sBackupFolderName, sDiaryDataHIDFileName)
            End If

            ' Paths built above always end in "_backup", so only a stored Backup value exactly
            ' equal to the data folder can trigger this stop.
            If sBackupFolderName = sDiaryDataFolderName Then
                MessageBox.Show("データフォルダーとバックアップフォルダーが同じですバックアップを中止します", "作業中止", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                tsslblOperation.Text = ""
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            tsslblOperation.Text = "バックアップ場所：" & sBackupFolderName
            Me.Refresh()

            ' One Try covers both the deletion and all the copies, so any failure shows the single
            ' write-error message and the method still resets the status and cursor.
            Try
                bFolder = My.Computer.FileSystem.DirectoryExists(sBackupFolderName)
                ' The old backup is removed before copying starts, so if a later copy throws, the
                ' backup folder holds only what was copied before the failure.
                If bFolder = True Then
                    '２．０１．１８　チェック　
                    Dim folder1 As DirectoryInfo
                    Dim foundFile As FileInfo
                    Dim fInfo As FileInfo
                    Dim iLine As Integer
                    ' Read-only flags on the backed-up images are cleared first, since
                    ' DeleteDirectory would otherwise fail on those files.
                    bFolder = My.Computer.FileSystem.DirectoryExists(sBackupFolderName & "\diary_img")
                    If bFolder = True Then
                        folder1 = New DirectoryInfo(sBackupFolderName & "\diary_img")
                        txtIMGFileName.Clear()
                        For Each foundFile In folder1.GetFiles("*.*")
                            txtIMGFileName.Text = txtIMGFileName.Text & foundFile.Name & vbCrLf
                        Next

                        ' The names were joined with a trailing CrLf, so Lines has one extra empty
                        ' element. Stopping at GetUpperBound - 1 skips it: two files give three
                        ' lines, upper bound 2, and indexes 0 to 1.
                        For iLine = 0 To txtIMGFileName.Lines.GetUpperBound(0) - 1
                            fInfo = My.Computer.FileSystem.GetFileInfo(sBackupFolderName & "\diary_img\" & txtIMGFileName.Lines(iLine))
                            If (fInfo.Attributes And FileAttributes.ReadOnly) <> 0 Then
                                fInfo.Attributes = fInfo.Attributes And Not FileAttributes.ReadOnly
                            End If
                        Next
                    End If


                    ' DeleteAllContents removes the folder recursively, including subfolders such
                    ' as diary_text and diary_money.
                    My.Computer.FileSystem.DeleteDirectory(sBackupFolderName, FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If
                '２．０１．１８　バックアップ計画
                'ファイルの属性を消してコピーをする・・・で・・・
                My.Computer.FileSystem.CopyDirectory(sDiaryDataFolderName & "\diary_text", sBackupFolderName & "\diary_text", True)
                '２．０２．２８　追加
                My.Computer.FileSystem.CopyDirectory(sDiaryDataFolderName & "\diary_img", sBackupFolderName & "\diary_img", True)
                '10/2
                My.Computer.FileSystem.CopyFile(sDiaryDataFolderName & "\clover_diary.hid", sBackupFolderName & "\clover_diary.hid", True)

                ' diary_money is optional. diary_text, diary_img and clover_diary.hid are always
                ' copied, and a missing one ends in the error message.
                bMoney = My.Computer.FileSystem.DirectoryExists(sDiaryDataFolderName & "\diary_money")
                If bMoney = True Then
                    My.Computer.FileSystem.CopyDirectory(sDiaryDataFolderName & "\diary_money", sBackupFolderName & "\diary_money", True)
                End If

            Catch ex As Exception
                MessageBox.Show("バックアップ中に書き込みエラーが発生しました", "バックアップエラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        tsslblOperation.Text = ""
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The data-folder check comes first, so the backup location cannot be set before a note is
    ''' open.
    ''' </summary>
    Private Sub tsmChangeBackup_Click(sender As Object, e As EventArgs) Handles tsmChangeBackup.Click
        '2021.04.08
        'データの有無をチェックする
        If checkcloverData() = False Then
            Exit Sub
        End If

        ChangeBackup()
    End Sub

    ''' <summary>
    ''' Only changes where backups go; nothing is copied here. The new path is built like the one in
    ''' tsmBackup_Click, saved to the .hid file, and the user is told to run the backup.
    ''' </summary>
    Private Sub ChangeBackup()
        Dim bFolder As Boolean
        Dim sBackupFolderName As String = ""
        Dim x As Integer
        Dim sDataFolderName As String
        Dim sBackupFolderNameBuff As String = ""
        Dim sBuff As New StringBuilder

        sBuff.Capacity = 256
        x = GetPrivateProfileString("DiaryData", "Backup", "", sBuff, sBuff.Capacity, sDiaryDataHIDFileName)
        sBackupFolderName = sBuff.ToString
        If sBackupFolderName = "" Then
            ' This placeholder is only for display in the folder dialog; it is never written back.
            sBackupFolderName = "設定なし"
        End If
        With fbdclover
            .Description = "バックアップの場所を指定してください" & vbCrLf &
                "現在のバックアップフォルダー名は：「" & sBackupFolderName & "」です"
            ' Rooting the dialog at the desktop limits the browse tree shown to the desktop and
            ' what is under it.
            .RootFolder = Environment.SpecialFolder.DesktopDirectory
        End With
        If fbdclover.ShowDialog = DialogResult.OK Then
            sBackupFolderNameBuff = fbdclover.SelectedPath
        Else
            MessageBox.Show("バックアップの場所の設定を中止します", "設定中止", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        ' Drive roots come back with a trailing backslash. Without the strip, "D:\" would give
        ' "D:\\clover_backup"; with it the result is "D:\clover_backup".
        If Strings.Right(sBackupFolderNameBuff, 1) = "\" Then
            sBackupFolderNameBuff = Mid(sBackupFolderNameBuff, 1, sBackupFolderNameBuff.Length - 1)
        End If

        sDataFolderName = Mid(sDiaryDataFolderName, InStrRev(sDiaryDataFolderName.Replace("/", "\"), "\") + 1)


        If sDataFolderName = "clover_data" Then
            sDataFolderName = "clover"
        End If

        sBackupFolderName = sBackupFolderNameBuff & "\" & sDataFolderName & "_backup"

        bFolder = My.Computer.FileSystem.DirectoryExists(sBackupFolderName)
        ' An existing folder is allowed once confirmed, and the default button is No. The next
        ' backup then deletes that folder's contents before copying.
        If bFolder = True Then
            If MessageBox.Show("「" & sBackupFolderName & "」フォルダーが存在ます。" & vbCrLf &
                "ここでよろしいか?", "バックアップ場所確認", MessageBoxButtons.YesNo,
                               MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) =
                           DialogResult.No Then
                MessageBox.Show("バックアップの場所の設定を中止します", "設定中止", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If

        x = WritePrivateProfileString("DiaryData", "Backup", sBackupFolderName, sDiaryDataHIDFileName)
        MessageBox.Show("バックアップ場所を「" & sBackupFolderName & "」に変更しました。" & vbCrLf &
                    vbCrLf &
                     "メニューバーの「ファイル」内の「バックアップ」を行ってください", "バックアップ場所変更", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub


    ''' <summary>
    ''' The status text and wait cursor only frame the modal export dialog; all the work happens
    ''' inside dlgExport.
    ''' </summary>
    Private Sub tsmTextExport_Click(sender As Object, e As EventArgs) Handles tsmTextExport.Click
        tsslblOperation.Text = "日付データを書き出します --- 作業中..."
        Me.Cursor = Cursors.WaitCursor
        Me.Refresh()
        dlgExport.ShowDialog()
        tsslblOperation.Text = ""
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub tsmDispalyDiary_Click(sender As Object, e As EventArgs) Handles tsmDispalyDiary.Click
        makeDisplayDataAll()
    End Sub

    ''' <summary>
    ''' Redraws the month for the selected day. CDate throws if the status label does not hold a
    ''' date string. The calendar is rebuilt before the data is placed on it, and then the grid row
    ''' count is set from the day count.
    ''' </summary>
    Private Sub DayClick()
        Dim MonthDayCount As Integer
        Dim dParse As DateTime = CDate(tsslblSelectDateData.Text)
        MonthDayCount = clsDayDate.cloverDay
        makeMonthCalender()
        setcloverDatatoCalender()
        clsDiaryData.GridViewRowCount = RowCount(MonthDayCount)
    End Sub

    ''' <summary>
    ''' Returns True only when a data folder name is set; it does not check that the folder exists
    ''' on disk. When it returns False it shows a message asking the user to create or open a note.
    ''' </summary>
    Private Function checkcloverData() As Boolean
        Dim bFileCheck As Boolean = False

        'データフォルダの有り無しを調べる
        If sDiaryDataFolderName <> "" Then
            bFileCheck = True
        End If
        If bFileCheck = False Then
            'チェックエラーメッセージ
            MessageBox.Show("「思いつきノート」のデータフォルダが設定されていません" & vbCrLf &
                    "新規の「思いつきノート」を作つくるか・「思いつきノート」を開いてください", "思いつきノート", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        Return bFileCheck
    End Function

    Private Sub tsbColorDay_Click(sender As Object, e As EventArgs) Handles tsbColorDay.Click
        If checkcloverData() = False Then
            Exit Sub
        End If

        setDayColorPaint()
    End Sub

    ''' <summary>
    ''' Sets or replaces the colour mark of the current day. txtDayColorData and lstDayColorData
    ''' hold the same lines in the same order, one "date argb" line per marked day, and the list is
    ''' then written out through setDayColorWrite.
    ''' </summary>
    Private Sub setDayColorPaint()
        If sDiaryDataFolderName <> "" Then
            Dim bFind As Boolean
            Dim i, iLineCount As Integer
            Dim sColorData, sFolderName As String
            ' The first ten characters of the date's string form are compared with the first ten
            ' characters of each stored line.
            Dim sDate As String = Mid(clsDayDate.cloverDate.ToString, 1, 10)
            ' Because the text ends with CrLf, the upper bound includes an empty last line; it
            ' matches no date, so it is harmless in the search.
            iLineCount = txtDayColorData.Lines.GetUpperBound(0)
            bFind = False
            ' Drops the 16 characters of "clover_diary.hid", keeping the data folder and its "\".
            sFolderName = Mid(sDiaryDataHIDFileName, 1, Len(sDiaryDataHIDFileName) - 16)

            For i = 0 To iLineCount
                sColorData = sDate & " " & CStr(tsbDayPaintColor.BackColor.ToArgb)
                ' Finding the same date with the same ARGB value means nothing changes, so the
                ' method leaves without rewriting the file. The same date with a different colour
                ' breaks out with i at that line.
                If Mid(txtDayColorData.Lines(i), 1, 10) = sDate Then
                    bFind = True
                    If txtDayColorData.Lines(i) = sColorData Then
                        Exit Sub
                    End If
                    If bFind Then
                        Exit For
                    End If
                End If
            Next
            If bFind Then
                ' Index i is valid in the list because the text is always rebuilt from the list
                ' below, keeping line n and item n the same entry. When no date matched, i is past
                ' the end and nothing is removed.
                lstDayColorData.Items.RemoveAt(i)
            End If

            txtDayColorData.Text = txtDayColorData.Text & CStr(clsDayDate.calenderDate) & " " & tsbDayPaintColor.BackColor.ToArgb.ToString
            setDayBackColor(tsbDayPaintColor.BackColor)
            bDayColorFlag = True
            ' White counts as no mark: the old entry was removed above and none is added, so
            ' painting white erases the day's colour.
            If tsbDayPaintColor.BackColor <> Color.White Then
                lstDayColorData.Items.Add(CStr(clsDayDate.cloverDate) & " " & tsbDayPaintColor.BackColor.ToArgb.ToString)
            End If

            ' Rebuilding the text from the list keeps both in the same order for the next search.
            txtDayColorData.Clear()
            For i = 0 To lstDayColorData.Items.Count - 1
                txtDayColorData.Text = txtDayColorData.Text & lstDayColorData.Items(i) & vbCrLf
            Next
            If sDiaryDataFolderName <> "" Then
                setDayColorWrite()
            End If
            bDayColorFlag = False
        End If
    End Sub

    Private Sub tsmChangeDayColor_Click_1(sender As Object, e As EventArgs) Handles tsmChangeDayColor.Click
        If checkcloverData() = False Then
            Exit Sub
        End If

        setDayColor()
    End Sub

    ''' <summary>
    ''' Shows the colour dialog, starting from the current paint colour, until the user picks an
    ''' allowed colour or cancels. Red, Blue and Black set iSelect to 0 and repeat the dialog.
    ''' Cancel sets 1 and exits with no change. An accepted colour sets 2 and is applied.
    ''' </summary>
    Private Sub setDayColor()
        Dim iSelect As Integer = 0

        Do
            cdDayColor.Color = tsbDayPaintColor.BackColor
            If cdDayColor.ShowDialog = DialogResult.OK Then
                If cdDayColor.Color = Color.Red Or cdDayColor.Color = Color.Blue Or cdDayColor.Color = Color.Black Then
                    iSelect = 0
                    MessageBox.Show("この色は選択しないでください" & vbCrLf &
                                    "他の色を選択してください ", "警告", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    iSelect = 2
                End If
            Else
                iSelect = 1
            End If
        Loop While iSelect <= 0

        If iSelect = 2 Then
            tsbDayPaintColor.BackColor = cdDayColor.Color
        End If
    End Sub

    ''' <summary>
    ''' Clears day marks through dlgCheckListBox in "color" mode, but only when DayBackColor.txt
    ''' exists in the data folder. Any exception is swallowed silently, and the status and cursor
    ''' are still reset.
    ''' </summary>
    Private Sub tsmAllClearDayColor_Click(sender As Object, e As EventArgs) Handles tsmAllClearDayColor.Click
        Dim bFile As Boolean
        Dim sHIDFileName As String = sDiaryDataHIDFileName
        tsslblOperation.Text = "日付の印を消去します"
        Me.Cursor = Cursors.WaitCursor
        Dim sColorFolderName As String

        Try
            If sHIDFileName <> "" Then
                ' Uses the same 16-character trim as setDayColorPaint. A path shorter than 16
                ' characters makes Mid throw, which the Try absorbs.
                sColorFolderName = Mid(sHIDFileName, 1, Len(sHIDFileName) - 16)
                bFile = My.Computer.FileSystem.FileExists(sColorFolderName & "DayBackColor.txt")
                If bFile Then
                    With dlgCheckListBox
                        .lblSelectOperation.Text = "color"
                        .Width = 180
                        If .ShowDialog = DialogResult.OK Then
                            ' The write comes before the reload, so the reload and the calendar
                            ' redraw see the data just written. The paint colour then goes back to
                            ' Lime.
                            setDayColorWrite()
                            loadDayBackColor()
                            tsbDayPaintColor.BackColor = Color.Lime
                            makeMonthCalender()
                            setcloverDatatoCalender()
                        End If
                    End With
                End If
            End If
        Catch ex As Exception
        End Try

        tsslblOperation.Text = ""
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles a right click on tsbColorDay. After confirmation, with Cancel as the default button,
    ''' it sets the paint colour to white, which setDayColorPaint treats as removing a day's mark.
    ''' </summary>
    Private Sub tsbDayPaintColor_MouseDown(sender As Object, e As MouseEventArgs) Handles tsbColorDay.MouseDown
        If e.Button = MouseButtons.Right AndAlso
            MessageBox.Show("色を白に変えます", "確認", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2) = DialogResult.OK Then
            tsbDayPaintColor.BackColor = Color.White
        End If
    End Sub

    ''' <summary>
    ''' Deletes image files in the image folder that no entry refers to by an "[[img:" tag, after
    ''' the user confirms in dlgCheckListBox in "picture" mode.
    ''' </summary>
    Private Sub tsmNotDiaryPic_Click(sender As Object, e As EventArgs) Handles tsmNotDiaryPic.Click
        Dim sIMGFolder As String = clsDiaryData.IMGFolder
        tsslblOperation.Text = "「思いつきノート」に無い画像ファイルを消去します"
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor

        ' Runs only when the grid holds at least one entry.
        If dgvDisplayDataAll.RowCount - 2 >= 0 Then
            ' Both buffers are emptied first, because getPicDataList and setListNonPicture only
            ' append.
            lstPicData.Items.Clear()
            txtNonPicFileName.Clear()
            getPicDataList()
            loadDataFileNametotxtlstObject(clsDiaryData.IMGFolder, "*.*", txtDataFileName, lstGetPicData)
            setListNonPicture()

            If txtNonPicFileName.Text <> "" Then
                Dim fInfo As FileInfo
                Dim x, y As Integer
                With dlgCheckListBox
                    .lblSelectOperation.Text = "picture"
                    .Width = 180
                    .lblPicFolderName.Text = sIMGFolder
                    If .ShowDialog = DialogResult.OK Then
                        Try
                            ' All read-only flags are cleared in a first pass, so the delete pass
                            ' does not fail on them. Both loops stop before the empty last line
                            ' left by the trailing CrLf.
                            For x = 0 To txtNonPicFileName.Lines.GetUpperBound(0) - 1
                                fInfo = My.Computer.FileSystem.GetFileInfo(sIMGFolder & "\" & txtNonPicFileName.Lines(x))
                                If (fInfo.Attributes And FileAttributes.ReadOnly) <> 0 Then
                                    fInfo.Attributes = fInfo.Attributes And Not FileAttributes.ReadOnly
                                End If
                            Next
                            ' An exception stops the remaining deletions; files already deleted
                            ' stay deleted.
                            For y = 0 To txtNonPicFileName.Lines.GetUpperBound(0) - 1
                                My.Computer.FileSystem.DeleteFile(sIMGFolder & "\" & txtNonPicFileName.Lines(y))
                            Next
                        Catch ex As Exception
                            MessageBox.Show("「思いつきノート」に無い画像の消去に失敗しました。", "削除失敗", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    End If
                End With
            End If
        End If

        tsslblOperation.Text = ""
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Appends to txtNonPicFileName, one per line, each file name on disk that is not in
    ''' lstPicData. Thumbs.db is excluded here as well as in loadDataFileNametotxtlstObject.
    ''' </summary>
    Private Sub setListNonPicture()
        Dim i As Integer

        For i = 0 To lstGetPicData.Items.Count - 1
            If checkPicFileName(CStr(lstGetPicData.Items(i))) = False AndAlso lstGetPicData.Items(i) <> "Thumbs.db" Then
                txtNonPicFileName.Text = txtNonPicFileName.Text & lstGetPicData.Items(i) & vbCrLf
            End If
        Next
    End Sub

    ''' <summary>
    ''' Linear exact-match search of lstPicData; setListNonPicture calls it once per file, so the
    ''' cost grows with files times references.
    ''' </summary>
    Private Function checkPicFileName(sPicName As String) As Boolean
        Dim bFind As Boolean = False
        Dim i As Integer

        For i = 0 To lstPicData.Items.Count - 1
            If sPicName = lstPicData.Items(i) Then
                bFind = True
                Exit For
            End If
        Next

        Return bFind
    End Function

    ''' <summary>
    ''' Takes a full tag and returns the file name. Position 7 skips "[[img:". With a "|",
    ''' "[[img:a.jpg|200]]" has the "|" at 12, so the length is 12 - 7 = 5, giving "a.jpg". Without
    ''' one, "[[img:a.jpg]]" has length 13, and 13 - 8 = 5 drops the six-character prefix and the
    ''' closing "]]".
    ''' </summary>
    Private Function makePicName(sPicName As String) As String
        Dim iPos As Integer = InStr(sPicName, "|")
        Dim sName As String

        If iPos > 0 Then
            sName = Mid(sPicName, 7, iPos - 7)
        Else
            sName = Mid(sPicName, 7, Len(sPicName) - 2 - 6)
        End If

        Return sName
    End Function

    ''' <summary>
    ''' Scans column 5 of every data row, skipping the grid's last placeholder row. Each cell there
    ''' must hold a value, because .Value.ToString is called on it.
    ''' </summary>
    Private Sub getPicDataList()
        Dim i, iLen, iStart, iImgPos, iEndPos As Integer
        Dim sText As String
        Dim sPicName As String = ""

        For i = 0 To dgvDisplayDataAll.RowCount - 2
            sText = dgvDisplayDataAll(5, i).Value.ToString
            iStart = 0
            If InStr(sText, "[[img:") > 0 Then
                Do
                    iImgPos = InStr(sText, "[[img:")
                    If iImgPos <= 0 Then
                        Exit Do
                    End If
                    iLen = Len(sText)
                    ' The "]]" search starts at the tag, so an earlier stray "]]" is not taken.
                    ' When none follows, InStr returns 0, the difference is negative, and the row
                    ' is left.
                    iEndPos = InStr(iImgPos, sText, "]]")
                    If iEndPos - iImgPos <= 0 Then
                        Exit Do
                    End If
                    sPicName = makePicName(Mid(sText, iImgPos, iEndPos + 2 - iImgPos))
                    lstPicData.Items.Add(sPicName)
                    iStart = iEndPos + 2
                    ' Cuts the text after the tag so the next InStr finds the next tag. For
                    ' "x[[img:a.jpg]]y", iImgPos is 2 and iEndPos is 13, the tag is characters 2
                    ' to 14, and iStart becomes 15, leaving "y".
                    sText = Mid(sText, iStart, iLen)
                    ' Goes on while the rest can hold a tag, the shortest being "[[img:x]]" (9 characters).
                Loop While iLen - iStart >= 8 AndAlso iStart < iLen
            End If
        Next
    End Sub

    ''' <summary>
    ''' Lists the file names matching sSearchWord into the text box, one per line with a trailing
    ''' CrLf. The box is late-bound. A missing folder makes GetFiles throw after Clear, and the
    ''' swallowed exception leaves the box empty.
    ''' </summary>
    Private Sub loadDataFileNametotxtObject(sFolderName As String, txtObject As Object, sSearchWord As String)
        Dim folder As DirectoryInfo
        Dim foundFile As FileInfo

        Try
            folder = New DirectoryInfo(sFolderName)
            txtObject.Clear()
            For Each foundFile In folder.GetFiles(sSearchWord)
                txtObject.Text = txtObject.Text & foundFile.Name & vbCrLf
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fills the list from the text box lines, skipping the empty last line. Thumbs.db is dropped
    ''' only for the "*.*" pattern; an empty text box leaves the list cleared.
    ''' </summary>
    Private Sub loadDataFileNametotxtlstObject(sFolderName As String, sSearchWord As String, txtObject As Object, lstObject As Object)
        Dim i As Integer

        Try
            loadDataFileNametotxtObject(sFolderName, txtObject, sSearchWord)
            lstObject.Items.Clear()
            If txtObject.Text <> "" Then
                For i = 0 To txtObject.Lines.GetUpperBound(0) - 1
                    If Not (sSearchWord = "*.*" And txtObject.Lines(i).ToString = "Thumbs.db") Then
                        lstObject.Items.Add(txtObject.Lines(i).ToString)
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Works on clsDiaryData.IMGFolder, txtDataFileName and lstGetPicData whatever arguments are
    ''' passed. Unlike loadDataFileNametotxtlstObject, it keeps Thumbs.db in the list.
    ''' </summary>
    Private Sub getPicNameslst(FolderName As String, txtObject As Object, lstObject As Object)
        Dim i As Integer
        Dim folder As DirectoryInfo
        Dim foundFile As FileInfo

        Try
            folder = New DirectoryInfo(clsDiaryData.IMGFolder)
            txtDataFileName.Clear()
            For Each foundFile In folder.GetFiles("*.*")
                txtDataFileName.Text = txtDataFileName.Text & foundFile.Name & vbCrLf
            Next

            lstGetPicData.Items.Clear()
            If txtDataFileName.Text <> "" Then
                For i = 0 To txtDataFileName.Lines.GetUpperBound(0) - 1
                    lstGetPicData.Items.Add(txtDataFileName.Lines(i))
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Busy-waits on DateAndTime.Timer, which counts seconds, until more than waitTime seconds have
    ''' passed; sleep(2) returns once the timer has advanced past 2 seconds. The calling thread is
    ''' blocked the whole time and processes no window messages.
    ''' </summary>
    Private Sub sleep(waitTime As Integer)
        Dim sngStartTime As Single = CSng(DateAndTime.Timer)

        Do
        Loop Until DateAndTime.Timer - sngStartTime > waitTime
    End Sub
End Class
