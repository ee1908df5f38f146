' Startup and diary-opening logic for the main diary form. The Load handler runs a fixed sequence:
' it resets the UI and shared fields, locates the working folder and its clover.ini, makes sure an
' ini exists (through a start dialog on first run), reads font and history settings, optionally
' auto-opens the most recent .hid diary, and finally builds the calendar screen. Opening a diary
' follows setDiaryData, then checkPassword, then setSecondInit and the history update, then
' setDiaryAllData, which derives the diary folder from the .hid path, reads its character code and
' loads data, memo, dustbin and colours. The steps share form-level fields such as
' sDiaryDataHIDFileName, sDiaryDataFolderName, scloverINIFileName and sCharCode, and they use
' lblPassword.Text as the pass or fail result of the password check. Settings are read and written
' with the Win32 ini-file calls GetPrivateProfileString and WritePrivateProfileString.
Imports System.Text

Partial Public Class frmDiary
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order of these calls matters. setInitiDiary must run first because it clears the history
    ''' list and shared fields. getcloverFolderName must come before setINIFile and every ini read,
    ''' because it sets scloverINIFileName, and the history list must be filled before the auto-run
    ''' check looks at it.
    ''' </summary>
    Private Sub Diary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'ＩＮＩファイルデータ入力
        setInitiDiary()   '大事

        '日付を漢字にする
        makeDayLabel()

        'cloverフォルダー名　の取得
        getcloverFolderName()

        'iniファイルの確認
        setINIFile()

        getlstFileNameData()

        'カレンダーの字体取得
        setCalenderFontData()

        'CSS（BeOK.css)ファイルの字体取得
        setCSSFileFontData()

        'iniファイルから日記フォルダー(File0)から取得  an01
        '前のフォルダーが有るならば
        setlstFileName()

        '自動起動
        If lstHIDFileName.Items.Count <> 0 Then
            ' Auto-run is only considered when the history list has entries. checkAutoRunSW
            ' returns "False" when the ini is missing and "" when the AutoRun key is absent, so
            ' the "" case skips everything below.
            sAutoRunSW = checkAutoRunSW()
            If sAutoRunSW <> "" Then
                ' The checkbox mirrors the stored value through CBool, which accepts "True" or
                ' "False" in any letter case.
                dlgSetCondition.chkOpenDiary.Checked = CBool(sAutoRunSW)
                ' Only the exact spellings "TRUE" or "True" open a diary. A value such as "true"
                ' still ticks the checkbox, but nothing is opened.
                If sAutoRunSW = "TRUE" Or sAutoRunSW = "True" Then
                    If lstHIDFileName.Items.Count <> 0 Then
                        ' Index 0 is the most recently opened diary, because setDiaryData inserts
                        ' new files at the front of the list.
                        sDiaryDataHIDFileName = lstHIDFileName.Items(0).ToString
                        setDiaryData()
                    End If
                End If
            End If
        End If

        '画面構成
        makecloverScreen()
        ' The flag is raised only after the screen is fully built, marking that the load sequence
        ' has finished.
        bStartFlag = True
    End Sub

    'ファイル名をいれると日記データが保存されているフォルダー名を返す
    Private Function setDiaryDataFolderName(ByVal hidFileName) As String
        If hidFileName <> "" Then
            setDiaryDataFolderName = Mid(hidFileName, 1, Len(hidFileName) - Len("\clover_diary.hid"))
        Else
            ' An empty file name gives an empty folder name, which callers such as checkDustbinIn
            ' treat as "no diary open".
            setDiaryDataFolderName = ""
        End If
    End Function

    'データを読み込む
    '「日記について聞く」
    ' iniファイルに日記のフォルダーが書き込まれる
    Private Sub setDiaryData()
        ' Three guards each return silently: an empty name, a name whose last four characters are
        ' not exactly ".hid" (the check is case-sensitive), and a file that does not exist.
        If sDiaryDataHIDFileName = "" Then
            Exit Sub
        End If
        '拡張子がhidでないならば
        If Microsoft.VisualBasic.Right(sDiaryDataHIDFileName, 4) <> ".hid" Then
            Exit Sub
        End If
        'hidファイルがあるか？      'an01
        Dim bExistFile As Boolean
        ' If FileExists throws, the exception is swallowed and the method carries on to the
        ' password check.
        Try
            bExistFile = My.Computer.FileSystem.FileExists(sDiaryDataHIDFileName)
            If bExistFile = False Then
                Exit Sub
            End If
        Catch ex As Exception
        End Try
        '読み込みOK?
        checkPassword()
        ' checkPassword leaves "OK" in this label only when the file has no password or the
        ' password dialog accepted the entry.
        If lblPassword.Text = "OK" Then
            '初期化
            setSecondInit()
            '初期化   20130526
            If lstHIDFileName.Items.Count <> 0 Then
                ' The history is updated only when the list is non-empty and this file is not
                ' already first. An older copy further down the list is not removed, so the same
                ' path can appear twice.
                If lstHIDFileName.Items(0).ToString = sDiaryDataHIDFileName Then
                    '追加の必要ない
                Else
                    ' The new file goes to the front, then the displayed list is refreshed and the
                    ' history is written back to the ini file.
                    lstHIDFileName.Items.Insert(0, sDiaryDataHIDFileName)
                    setlstFileName()
                    setHistoryList(scloverINIFileName)
                End If
            End If
            '日記の全てのデータを取得
            setDiaryAllData()
        Else
            ' When the password fails, checkPassword has already cleared the folder name, window
            ' title, memo and new-write button, so the method only needs to report the failure and
            ' stop.
            MessageBox.Show("パスワードが一致しません", "データ読み込み失敗", _
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub

        End If
    End Sub

    '日記の全てのデータを取得
    Private Sub setDiaryAllData()
        'マウスポインタをビジー カーソルにする 
        Me.Cursor = Cursors.WaitCursor

        '文字コードの取得
        getCharacterCode()

        '日記が保存されているフォルダー
        sDiaryDataFolderName = setDiaryDataFolderName(sDiaryDataHIDFileName)

        ' The folder is handed to clsDiaryData first, because the TXTFolder test below depends on
        ' it.
        clsDiaryData.setPathData(sDiaryDataFolderName)


        'データーの本体の割り振り
        If clsDiaryData.TXTFolder <> "" Then
            '先頭項目LoadFile0	"txtData0117.hid"='限定をはずす20120221
            LoadFile0DiaryData()
            '必要なデータの設定
            getDateDataAll(clsDiaryData.TXTFolder, _
                           txtDateFileName, _
                           dgvDisplayDataAll)
            '日記データの取得
            getDiaryData()

        End If

        ' New-write is enabled even when TXTFolder is empty, so a freshly created diary can still
        ' be written to.
        tsbNewWrite.Enabled = True

        'メモの表示
        getMemo()

        'ゴミ箱が有れば
        checkDustbinIn()

        '使わないが一応日記の書き終わりの際の色
        loadDayBackColor()

        'その日の色
        setDayBackColor()

        '箇条書きデータの読み込み
        loadOneLinePlanAllData()

        '通常のマウスポインタに戻す
        Me.Cursor = Cursors.Default
    End Sub

    '画面作成
    Private Sub makecloverScreen()
        '今日の日付を設定
        setToday()
        'カレンダ作成
        makeMonthCalender()
        'カレンダーへ日記データがあるかを設定
        setcloverDatatoCalender()
        'その日の色
        setDayBackColor(System.Drawing.Color.Blue)
        '画面の外観の設定
        setFormStyle()
        'HTML体裁（日付、そして本文）の設定
        setStyleHtml()
        '日記をいれる空
        tsbDisplayFB.Enabled = False
        ' The day view is shown empty at startup, with the forward/back display button disabled
        ' beforehand.
        DisplayDayWeb()
        '戻る進みボタン
        setBackNextButton()
        '日付ラベルの色の設定
        setBackColorBlue()
    End Sub

    ''' <summary>
    ''' The method branches on the start-dialog choice. When the ini already exists, testNewDiary
    ''' returns "" and no case matches, so nothing is done.
    ''' </summary>
    Private Sub setINIFile()
        Dim sNewFolder As String = ""

        Select Case testNewDiary()
            ' "NewDiary" writes the template text from txtINIFileData as the ini file, then
            ' creates the main folder.
            Case "NewDiary"  '新しいcloverフォルダー
                'iniファイルの作成
                My.Computer.FileSystem.WriteAllText(scloverINIFileName, txtINIFileData.Text, False, System.Text.Encoding.Default)
                'メインフォルダーの作成
                makeMainFolder()
            ' "OldFolder" asks for an older installation folder, copies this program's exe,
            ' template, holiday and help files into it, and then ends the process with End. Any
            ' exception during the copies falls back to creating a local ini instead.
            Case "OldFolder"   '仕掛かり品を持ってきて場合
                Try
                    '元となるフォルダー「前バージョンの「思いつきノート」の実行ファイル ~」
                    sNewFolder = getsFolderPathName("前バージョンの「思いつきノート」の実行ファイル（ファイル名：clover.exe）のあるフォルダをを設定してください")

                    ' An empty result means the user cancelled the dialog, and the method returns
                    ' without creating any ini file.
                    If sNewFolder = "" Then
                        Exit Sub
                    End If

                    Dim bReturn As Boolean
                    ' This re-check is needed because getsFolderPathName still returns the chosen
                    ' path after warning that clover.exe is missing.
                    bReturn = My.Computer.FileSystem.FileExists(sNewFolder & "\clover.exe")
                    If bReturn = False Then
                        MessageBox.Show("「" & sNewFolder & "\clover.exe" & "」がありません", _
                                        "コピー作業中止",
                                         MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    'clover.exe
                    My.Computer.FileSystem.CopyFile(scloverExeFolderName & "\clover.exe",
                                                     sNewFolder & "\clover.exe", True)

                    'テンプレートフォルダー
                    My.Computer.FileSystem.CopyDirectory(scloverExeFolderName & "\template",
                                                     sNewFolder & "\template",
                                                     True)

                    '祝日フォルダー
                    My.Computer.FileSystem.CopyDirectory(scloverExeFolderName & "\holiday",
                                                     sNewFolder & "\holiday",
                                                     True)

                    'Help.html
                    My.Computer.FileSystem.CopyFile(scloverExeFolderName & "\Help.html",
                                                     sNewFolder & "\Help.html",
                                                     True)

                    'Helpフォルダー
                    My.Computer.FileSystem.CopyDirectory(scloverExeFolderName & "\Help",
                                                     sNewFolder & "\Help",
                                                     True)

                    '質問・答えフォルダー'「思いつきノート」質問・答え.html
                    My.Computer.FileSystem.CopyFile(scloverExeFolderName & "\「思いつきノート」質問・答え.html",
                                                     sNewFolder & "\「思いつきノート」質問・答え.html",
                                                     True)


                    '              コピー実行後の表示
                    MessageBox.Show(frmcloverTitle,
                                    "実行ファイル(clover.exe)を『" & sNewFolder & "』へコピーしました" & vbCrLf & _
                                    "前バージョンのフォルダーに移られて、「clover」を実行してください", _
                                    "clover",
                                     MessageBoxButtons.OK, MessageBoxIcon.Information)

                    '終了
                    End

                Catch ex As Exception
                    makeINIFile()
                End Try

            ' "NowFolder" only shows a prompt, then makes sure the local clover.ini exists.
            Case "NowFolder"    'フォルダーは有るが、iniのパス設定なし
                MessageBox.Show("前に書かれていた「思いつきノート」を開いてください", _
                                       "お願い", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                makeINIFile()

        End Select

    End Sub


    'iniファイルの作成
    Private Sub makeINIFile()
        ' An existing ini file is never overwritten; the template text is written only when
        ' clover.ini is absent. Either way, scloverINIFileName ends up pointing at the clover.ini
        ' in the working folder, and any error leaves it unchanged.
        Try
            Dim bReturn As Boolean
            bReturn = My.Computer.FileSystem.FileExists(scloverExeFolderName & "\clover.ini")
            If bReturn = False Then
                'iniファイルの作成
                My.Computer.FileSystem.WriteAllText(scloverExeFolderName & "\clover.ini", txtINIFileData.Text, False, System.Text.Encoding.Default)
            End If
            scloverINIFileName = scloverExeFolderName & "\clover.ini"
        Catch ex As Exception
        End Try
    End Sub
   
    ''' <summary>
    ''' The function returns "" when the dialog is cancelled. It returns the selected path even
    ''' after warning that clover.exe is missing, so callers must check for the exe themselves.
    ''' </summary>
    Private Function getsFolderPathName(ByVal sTitle As String) As String
        Dim sFolderName As String = ""
        Try
            With fbdclover
                '説明文
                .Description = sTitle

                If .ShowDialog = DialogResult.OK Then
                    sFolderName = fbdclover.SelectedPath
                End If
                If sFolderName = "" Then
                    Exit Try
                End If

                'clover.exe

                Dim bReturn As Boolean
                bReturn = My.Computer.FileSystem.FileExists(sFolderName & "\clover.exe")
                If bReturn = False Then
                    MessageBox.Show("選択されたフォルダー内に「思いつきノート」の実行ファイル（clover.exe）が有りません。", _
                                    "思いつきノート",
                                     MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Try
                End If
            End With
        Catch ex As Exception

        End Try
        getsFolderPathName = sFolderName
    End Function


    '自動起動チェック
    Private Function checkAutoRunSW() As String
        ' Settings are read into a 256-character StringBuilder. The result is "False" when the ini
        ' file is missing and the stored text otherwise, which is "" when the key is absent.
        Dim sbAutoRun As New StringBuilder
        sbAutoRun.Capacity = 256
        Dim iDummy As Integer
        Dim sReturnSW As String = "False"
        Try
            Dim bReturn As Boolean
            bReturn = My.Computer.FileSystem.FileExists(scloverINIFileName)
            If bReturn = True Then
                'iniファイルから書き込みスイッチを取り出す
                iDummy = GetPrivateProfileString("SetDataS", "AutoRun", "", sbAutoRun, sbAutoRun.Capacity, scloverINIFileName)
                sReturnSW = sbAutoRun.ToString
            End If
        Catch ex As Exception
        End Try
        checkAutoRunSW = sReturnSW
    End Function

    'カレンダーデータの字体取得
    Private Sub setCalenderFontData()
        ' The same StringBuilder is reused for both keys, because each GetPrivateProfileString
        ' call overwrites its contents. A missing name falls back to "MS UI Gothic" and a missing
        ' size to 9. A size that is not numeric makes CInt throw, and the catch then leaves the
        ' calendar font unchanged.
        Dim iFontSize As Integer
        Dim sbFontData As New StringBuilder
        sbFontData.Capacity = 256
        Dim iDummy As Integer
        Dim sFontname As String
        Try
            Dim bReturn As Boolean
            bReturn = My.Computer.FileSystem.FileExists(scloverINIFileName)
            If bReturn = True Then
                iDummy = GetPrivateProfileString("FontSize", "CalenderFontName", "", sbFontData, sbFontData.Capacity, scloverINIFileName)
                If sbFontData.ToString <> "" Then
                    sFontname = sbFontData.ToString
                Else
                    sFontname = "MS UI Gothic"
                End If
                iDummy = GetPrivateProfileString("FontSize", "CalenderFontSize", "", sbFontData, sbFontData.Capacity, scloverINIFileName)
                If sbFontData.ToString <> "" Then
                    iFontSize = CInt(sbFontData.ToString)
                Else
                    iFontSize = 9
                End If
                ' For example, a stored size of "12" with no stored name gives MS UI Gothic at 12
                ' pt, and the Reset menu item ends up unchecked.
                CalenderFont = New System.Drawing.Font(sFontname, iFontSize)
                setCalenderFont(CalenderFont)

                ' tsmiReset is ticked only when both the name and the size match the defaults.
                If CalenderFont.Name <> "MS UI Gothic" Or CalenderFont.Size <> 9 Then
                    tsmiReset.Checked = False
                Else
                    tsmiReset.Checked = True
                End If

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Both values are written only when the ini file already exists. Saving a diary path in File0
    ''' also switches AutoRun on, so the next start reopens that diary.
    ''' </summary>
    Private Sub writeINIFile0(ByVal sIniFile As String, ByVal sHIDFileName As String)
        Try
            Dim bReturn As Boolean
            bReturn = My.Computer.FileSystem.FileExists(sIniFile)
            If bReturn = True Then
                'iniファイルへの書き込み
                Dim iDummy As Integer
                ' The diary path is stored under section DataFolder, key File0.
                iDummy = WritePrivateProfileString("DataFolder", "File0", sHIDFileName, sIniFile)

                'メインソース側で対応  20130929
                '自動起動スイッチの設定
                iDummy = WritePrivateProfileString("SetDataS", "AutoRun", "True", sIniFile)
            End If
        Catch ex As Exception
        End Try
    End Sub

    'パスワードの確認
    Private Sub checkPassword()
        ' The password is read from the .hid file itself, which is used in ini format, and placed
        ' in txtPassword for the input dialog to compare against. The dialog is expected to leave
        ' "OK" in lblPassword. A stored password of "" counts as no password, so "OK" is set
        ' without showing the dialog. When the dialog does not give "OK", the open-diary state is
        ' reset here. If an exception occurs, lblPassword stays "" and callers treat that as a
        ' failure.
        Dim iCount As Integer
        Dim sbPassword As New StringBuilder

        If sDiaryDataHIDFileName <> "" Then
            Try
                sbPassword.Capacity = 256
                iCount = GetPrivateProfileString("DiaryData", "Password", "", sbPassword, sbPassword.Capacity, sDiaryDataHIDFileName)
                lblPassword.Text = ""
                txtPassword.Clear()
                txtPassword.Text = sbPassword.ToString

                If txtPassword.Text <> "" Then
                    dlgInputPassword.ShowDialog()
                    If lblPassword.Text <> "OK" Then
                        '初期化
                        sDiaryDataFolderName = ""
                        Me.Text = "思いつきノート"
                        tsbNewWrite.Enabled = False
                        txtMemo.Clear()
                        Exit Sub
                    End If
                Else
                    lblPassword.Text = "OK"
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    'パスワードの確認
    Private Function checkPassword(ByVal sHIDFileName As String) As Boolean
        ' The file being checked temporarily replaces sDiaryDataHIDFileName while the dialog runs.
        ' The previous value is restored after the Try, so it comes back on success, on failure
        ' and after an exception alike. The result is True only when there is no password or the
        ' dialog gave "OK". Unlike the Sub version, a failure here does not clear any form state.
        Dim iCount As Integer
        Dim sbPassword As New StringBuilder
        Dim bReturn As Boolean
        Dim sOldDiaryDataHIDFileName As String = ""

        If sHIDFileName <> "" Then
            bReturn = False
            sOldDiaryDataHIDFileName = sDiaryDataHIDFileName
            sDiaryDataHIDFileName = sHIDFileName
            Try
                sbPassword.Capacity = 256
                iCount = GetPrivateProfileString("DiaryData", "Password", "", sbPassword, sbPassword.Capacity, sHIDFileName)
                lblPassword.Text = ""
                txtPassword.Clear()
                txtPassword.Text = sbPassword.ToString

                If txtPassword.Text <> "" Then
                    dlgInputPassword.ShowDialog()
                    If lblPassword.Text <> "OK" Then
                        Exit Try
                    End If
                    bReturn = True
                Else
                    lblPassword.Text = "OK"
                    bReturn = True
                End If
            Catch ex As Exception
            End Try
            sDiaryDataHIDFileName = sOldDiaryDataHIDFileName
        End If
        checkPassword = bReturn
    End Function


    '文字コードの取得
    Private Sub getCharacterCode()
        ' The CharacterCode key is read from the .hid file. An empty value or a read error gives
        ' "Default". The value is copied to three labels on different forms, then exactly one
        ' encoding menu item is ticked. An unrecognised value is shown in the labels but leaves
        ' the menu ticks as they were.
        Dim iCount As Integer
        Dim sbCharCode As New StringBuilder

        If sDiaryDataHIDFileName <> "" Then
            Try
                sbCharCode.Capacity = 256
                iCount = GetPrivateProfileString("DiaryData", "CharacterCode", "", sbCharCode, sbCharCode.Capacity, sDiaryDataHIDFileName)
                If sbCharCode.ToString <> "" Then
                    sCharCode = sbCharCode.ToString
                Else
                    sCharCode = "Default"
                End If
            Catch ex As Exception
                sCharCode = "Default"
            End Try

            tsslblCharCode.Text = sCharCode
            dlgDustbinData.lblCharCode.Text = sCharCode
            frmMoneyData.lblCharcode.Text = sCharCode

            Select Case sCharCode
                Case "Default"
                    tsmiDefault.Checked = True
                    tsmiUTF8.Checked = False
                    tsmiUnicode.Checked = False
                Case "UTF-8"
                    tsmiDefault.Checked = False
                    tsmiUTF8.Checked = True
                    tsmiUnicode.Checked = False
                Case "Unicode"
                    tsmiDefault.Checked = False
                    tsmiUTF8.Checked = False
                    tsmiUnicode.Checked = True
            End Select
        End If
    End Sub


    'ゴミ箱
    Private Sub checkDustbinIn()
        ' Dustbin.txt is decoded with the encoding that matches sCharCode, and any unknown code
        ' falls back to the system default encoding. The dustbin button and its separator are
        ' shown only when the file exists and is not empty.
        If sDiaryDataFolderName <> "" Then
            Try

                Dim bReturn As Boolean
                bReturn = My.Computer.FileSystem.FileExists(sDiaryDataFolderName & "\" & "Dustbin.txt")
                If bReturn = True Then
                    'ゴミ箱へのデータのセット
                    Select Case sCharCode
                        Case "Default"
                            txtDustbin.Text = My.Computer.FileSystem.ReadAllText(sDiaryDataFolderName & "\" & "Dustbin.txt", System.Text.Encoding.Default)
                        Case "UTF-8"
                            txtDustbin.Text = My.Computer.FileSystem.ReadAllText(sDiaryDataFolderName & "\" & "Dustbin.txt", System.Text.Encoding.UTF8)
                        Case "Unicode"
                            txtDustbin.Text = My.Computer.FileSystem.ReadAllText(sDiaryDataFolderName & "\" & "Dustbin.txt", System.Text.Encoding.Unicode)
                        Case Else
                            txtDustbin.Text = My.Computer.FileSystem.ReadAllText(sDiaryDataFolderName & "\" & "Dustbin.txt", System.Text.Encoding.Default)
                    End Select

                    If txtDustbin.Text <> "" Then
                        tsbDustbin.Visible = True
                        ToolStripSeparator11.Visible = True
                    Else
                        tsbDustbin.Visible = False
                        ToolStripSeparator11.Visible = False
                    End If
                Else
                    tsbDustbin.Visible = False
                    ToolStripSeparator11.Visible = False
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

    '日記束データのデータグリットのセッティング
    Private Sub setInitDataGridView()
        '日付ファイル
        setDateDataGridView(dgvOneMonthData)
        '全体データファイル
        setDateDataGridView(dgvDisplayDataAll)
        'ゴミ箱
        setDateDataGridView(dgvMainDustbinData)
        ' This grid lives on the dustbin dialog, so it is set up through that form's default
        ' instance.
        setDateDataGridView(dlgDustbinData.dgvDustbinData)
        'merge
        setDateDataGridView(dgvJoinOneMothData)
    End Sub

    ''' <summary>
    ''' The parameter is untyped, so the member calls are resolved at run time. Every grid gets the
    ''' same six headed columns, and any existing rows are cleared.
    ''' </summary>
    Private Sub setDateDataGridView(ByVal dgvObjectName)
        With dgvObjectName
            .ColumnCount = 6

            .Columns(0).HeaderText = "ID"
            .Columns(1).HeaderText = "Date"
            .Columns(2).HeaderText = "WDate"
            .Columns(3).HeaderText = "Title"
            .Columns(4).HeaderText = "Category"
            .Columns(5).HeaderText = "Comment"

            .Rows.Clear()
        End With
    End Sub

    '最初のcloverデータの初期化
    Private Sub InitiExeDiary()
        'cloverフォルダー
        scloverExeFolderName = ""
        '日記ファイル名の一覧
        lstHIDFileName.Items.Clear()
        'Saturday,sunday,thisNextMonth
        ClearHoliday()
    End Sub

    '初期化
    Private Sub setInitiDiary()

        'データグリッドの初期化
        setInitDataGridView()

        'cloverの初期化
        InitiExeDiary()

        'cloverフォルダー内の日記の初期化
        InitiDiaryNote()
    End Sub

    'cloverフォルダー内の日記の初期化
    Private Sub InitiDiaryNote()
        'cloverフォルダー
        sDiaryDataFolderName = ""
        'ホームページタイトル
        sDiaryTitle = ""
        'The data(日にち)
        tsslblSelectDateData.Text = ""
        '削除処理
        tsbErase.Visible = False
        ' This is the full reset used once at startup. setSecondInit repeats most of it before
        ' another diary is opened.
        tsbDisplayFB.Enabled = False

        '戻る、進むボタン
        tsb1Back.Enabled = False
        tsb1Next.Enabled = False
        setBNButton()   '戻る、進むボタン途中

        '変更フラグ
        lblChangFlag.Text = ""
        lblChangFlag.Visible = False
        'dweek
        lblDiaryWD.Text = ""
        tsmiReset.Checked = True
        tsmiSet.Checked = False

        '操作
        tsslblOperation.Text = ""

        'メニューの初期化
        tsbColorDay.Checked = False
        ' Lime is the default day-paint colour until loadDayBackColor or setDayBackColor change
        ' it.
        tsbDayPaintColor.BackColor = System.Drawing.Color.Lime
        'ゴミ箱
        tsbDustbin.Visible = False
        ToolStripSeparator11.Visible = False
        txtDustbin.Clear()
        'カテゴリー
        txtCategory.Text = ""
        lstCategory.Items.Clear()


        txtMemo.Clear()

        txtDayColorData.Clear()

        txtDustbin.Clear()

        'cobCategoryDisplayは1.0.2.4から2014/11/12
        With cobCategoryDisplay
            .Items.Clear()
            .Items.Add("表示条件なし")
            .Text = "表示条件なし"
        End With

        ' The character-code menu starts on "Default" with its items disabled. getCharacterCode
        ' later changes the ticks but not the Enabled state.
        tsslblCharCode.Text = "Default"
        tsmiDefault.Checked = True
        dlgDustbinData.lblCharCode.Text = "Default"
        tsmiCharCode.Enabled = False
        tsmiCharCode.Enabled = False
        tsmiDefault.Enabled = False
        tsmiUTF8.Enabled = False
        tsmiUnicode.Enabled = False

        ' "Sample_Style" is the default style folder for the HTML view.
        clsDiaryData.StyleFolder = "Sample_Style"
        tsmiFontReset.Visible = False
        tsmiSetFont.Visible = False
        ToolStripMenuItem12.Visible = False

        'リンク
        txtcloverTitle.Clear()
        ' The link controls stay hidden until a diary with link data is loaded.
        lblLinkData.Visible = False
        lblLinkDisplayChar.Visible = False
        Label9.Visible = False
        lstLinkFileName.Visible = False
        lstLinkNameData.Visible = False

    End Sub

    ''' <summary>
    ''' The same reset as InitiDiaryNote, minus the character-code, style, font-menu, link and
    ''' tsmiReset settings. It runs after a password check passes, so those settings carry over when
    ''' a different diary is opened.
    ''' </summary>
    Private Sub setSecondInit()
        'cloverフォルダー内の日記の初期化
        'cloverフォルダー
        sDiaryDataFolderName = ""
        'ホームページタイトル
        sDiaryTitle = ""
        'The data(日にち)
        tsslblSelectDateData.Text = ""
        '削除処理
        tsbErase.Visible = False
        tsbDisplayFB.Enabled = False

        '戻る、進むボタン
        tsb1Back.Enabled = False
        tsb1Next.Enabled = False
        setBNButton()   '戻る、進むボタン途中

        '変更フラグ
        lblChangFlag.Text = ""
        lblChangFlag.Visible = False
        'dweek
        lblDiaryWD.Text = ""

        '操作
        tsslblOperation.Text = ""

        'メニューの初期化
        tsbColorDay.Checked = False
        tsbDayPaintColor.BackColor = System.Drawing.Color.Lime
        'ゴミ箱
        tsbDustbin.Visible = False
        ToolStripSeparator11.Visible = False
        txtDustbin.Clear()
        'カテゴリー
        txtCategory.Text = ""
        lstCategory.Items.Clear()

        txtMemo.Clear()

        txtDayColorData.Clear()

        txtDustbin.Clear()


        'cobCategoryDisplayは1.0.2.4から2014/11/12
        With cobCategoryDisplay
            .Items.Clear()
            .Items.Add("表示条件なし")
            ' Setting Text from Items(0) selects the single "表示条件なし" entry that was just added.
            .Text = .Items(0)
        End With
    End Sub
    '土日+今月、来月テーブルのクリア
    Private Sub ClearHoliday()
        ' Indices 0 to 30 are cleared, 31 entries in all, so sHolidayName must hold at least 31
        ' elements.
        Dim i As Integer
        For i = 0 To 30
            sHolidayName(i) = ""
        Next

    End Sub

    'cloverフォルダー名　の取得 2015/3/13
    Private Sub getcloverFolderName()
        'My.Computer.FileSystem.CurrentDirectoryはフォルダー名
        scloverExeFolderName = My.Computer.FileSystem.CurrentDirectory
        ' The ini path is built from the process's current directory at startup, not from wherever
        ' the exe file is stored.
        scloverINIFileName = scloverExeFolderName & "\clover.ini"
    End Sub

    'diary=newお試し版
    Private Function testNewDiary() As String
        'iniファイル
        Dim bExistFile As Boolean
        ' The function returns "" when clover.ini exists. Otherwise it shows the start dialog and
        ' returns that dialog's lblSW text, which setINIFile matches against "NewDiary",
        ' "OldFolder" and "NowFolder".
        Dim sDataKind As String = ""
        bExistFile = My.Computer.FileSystem.FileExists(scloverINIFileName)
        If bExistFile = False Then
            '問い合わせ画面へのジャンプ
            Dim dlgNewDialog As dlgStartDialog = dlgStartDialog
            dlgNewDialog.ShowDialog()
            sDataKind = dlgNewDialog.lblSW.Text
            dlgNewDialog = Nothing
        End If

        testNewDiary = sDataKind
        Exit Function
    End Function

    '日記ファイルの読み込み
    Private Sub LoadFile0DiaryData()
        ' The whole .hid file is read with the system default encoding, whatever sCharCode says.
        ' The title uses sDiaryDataFolderName, which setDiaryAllData sets before calling this
        ' method. A missing file or a read error leaves both the text and the title unchanged.
        Dim bExistFile As Boolean

        'hidファイルがあるか？      'an01
        If sDiaryDataHIDFileName <> "" Then
            bExistFile = My.Computer.FileSystem.FileExists(sDiaryDataHIDFileName)
            If bExistFile = True Then
                Try
                    txtDiaryData.Text = My.Computer.FileSystem.ReadAllText(sDiaryDataHIDFileName, System.Text.Encoding.Default)
                    Me.Text = "思いつきノート --- " & sDiaryDataFolderName
                Catch ex As Exception
                End Try
            End If
        Else
            ' With no diary selected, the title goes back to the plain application name.
            Me.Text = "思いつきノート"
        End If
    End Sub

End Class
