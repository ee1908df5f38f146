' Draws and drives a six-week month calendar of 42 day labels, and handles the menu commands for
' help pages, calendar and web fonts, and the diary's character code. makeDayLabel must run first:
' it builds the lblBoxs array and names each label "lblBox<n>", which setClickDay parses back into
' an index for the click, double-click and right-button handlers. makeMonthCalender fills the grid
' and setcloverDatatoCalender then loads the month's diary rows to bold days and apply saved
' colours. The calendar* fields of clsDayDate hold the month on screen and the clover* fields hold
' the selected day. Font and character-code choices are written to INI files with
' WritePrivateProfileString.
Imports System.Text
Imports Microsoft.Win32
Imports System.Security.Permissions

Partial Public Class frmDiary
    Inherits System.Windows.Forms.Form

    '***************************************************
    '   ヘルプ表示
    '***************************************************
    Private Sub sethelp()
        ' Opens dlgHelp only when Help.html sits in the program folder; if it is missing, nothing
        ' is shown and no message appears.
        Dim bFileCheck As Boolean = False

        bFileCheck = My.Computer.FileSystem.FileExists(scloverExeFolderName & "\Help.html")
        If bFileCheck = True Then
            'helpファイルを表示する
            dlgHelp.ShowDialog()
        End If
    End Sub

    Private Sub tsmcloverQA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmcloverQA.Click
        ' Same pattern as sethelp: the Q&A dialog opens only when its HTML page exists in the
        ' program folder.
        Dim bFileCheck As Boolean = False

        bFileCheck = My.Computer.FileSystem.FileExists(scloverExeFolderName & "\「思いつきノート」質問・答え.html")
        If bFileCheck = True Then
            'helpファイルを表示する
            dlgcloverQA.ShowDialog()
        End If
    End Sub


    '******************************************************************************************************
    '   カレンダーの重複データをmakeする
    '　self 
    '******************************************************************************************************
    Private Sub makeDayLabel()
        ' Maps the designer labels lblDayRC (row R 0-5, column C 0-6) into one array in row order,
        ' so a label's index is R*7+C; for example lblDay32 lands at 3*7+2 = 23. ReDim(42) makes
        ' indexes 0 to 42, and index 42 is left Nothing, which no loop in this class reaches
        ' because they all stop at 41.
        Dim i As Integer, c As Integer

        '******************************************************************************
        '   ラベルをコントロール配列にする
        '******************************************************************************
        ReDim lblBoxs(42)

        lblBoxs(0) = lblDay00
        lblBoxs(1) = lblDay01
        lblBoxs(2) = lblDay02
        lblBoxs(3) = lblDay03
        lblBoxs(4) = lblDay04
        lblBoxs(5) = lblDay05
        lblBoxs(6) = lblDay06
        lblBoxs(7) = lblDay10
        lblBoxs(8) = lblDay11
        lblBoxs(9) = lblDay12
        lblBoxs(10) = lblDay13
        lblBoxs(11) = lblDay14
        lblBoxs(12) = lblDay15
        lblBoxs(13) = lblDay16
        lblBoxs(14) = lblDay20
        lblBoxs(15) = lblDay21
        lblBoxs(16) = lblDay22
        lblBoxs(17) = lblDay23
        lblBoxs(18) = lblDay24
        lblBoxs(19) = lblDay25
        lblBoxs(20) = lblDay26
        lblBoxs(21) = lblDay30
        lblBoxs(22) = lblDay31
        lblBoxs(23) = lblDay32
        lblBoxs(24) = lblDay33
        lblBoxs(25) = lblDay34
        lblBoxs(26) = lblDay35
        lblBoxs(27) = lblDay36
        lblBoxs(28) = lblDay40
        lblBoxs(29) = lblDay41
        lblBoxs(30) = lblDay42
        lblBoxs(31) = lblDay43
        lblBoxs(32) = lblDay44
        lblBoxs(33) = lblDay45
        lblBoxs(34) = lblDay46
        lblBoxs(35) = lblDay50
        lblBoxs(36) = lblDay51
        lblBoxs(37) = lblDay52
        lblBoxs(38) = lblDay53
        lblBoxs(39) = lblDay54
        lblBoxs(40) = lblDay55
        lblBoxs(41) = lblDay56

        ' Renaming each label to "lblBox" plus its index is what setClickDay relies on to recover
        ' the index. Handlers are added on every call, so running this twice would make each click
        ' run its handler twice.
        For c = 0 To 5
            For i = 0 To 6
                lblBoxs(i + c * 7).Name = "lblBox" & (i + c * 7).ToString
                AddHandler lblBoxs(i + c * 7).Click, AddressOf lblboxs_Click
                AddHandler lblBoxs(i + c * 7).DoubleClick, AddressOf lblboxs_DoubleClick
                AddHandler lblBoxs(i + c * 7).MouseUp, AddressOf lblboxs_MouseUp
            Next
        Next

    End Sub

    '******************************************************************************************************
    '   タップした時に枠を脇日色にする
    '　self 
    '******************************************************************************************************
    Private Sub lblboxs_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim c As Integer, selectDay As Integer

        ' Only the left button selects a day; the right button is handled in lblboxs_MouseUp.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            c = setClickDay(sender)

            'クリックしたラベルが空白でなかったら
            If Not lblBoxs(c).ForeColor = Color.LightGray Then

                '文字が空白でないとき
                setLinkListClear()

                ' Labels outside the shown month have LightGray text and were filtered out just
                ' above, so Text here holds a day of the displayed month and CInt cannot fail.
                selectDay = CInt(lblBoxs(c).Text)

                'select日付を設定する
                clsDayDate.calenderDay = selectDay
                ' The clicked day becomes the selected date by copying the displayed year and
                ' month into the clover* fields; the calendar* fields keep describing the month on
                ' screen.
                clsDayDate.cloverYear = clsDayDate.calenderYear
                clsDayDate.cloverMonth = clsDayDate.calenderMonth
                clsDayDate.cloverDay = selectDay

                'select日付を表示する
                tsslblSelectDateData.Text = Format(clsDayDate.cloverDate, "d")
                ' The whole grid is rebuilt, which clears the old selection colour and bold days,
                ' so the diary bold and saved colours must be reapplied straight after.
                makeMonthCalender()             '「年」「月」の文字
                setcloverDatatoCalender()       'カレンダーに日記データを設置する

                ' The blue selection mark is only painted when the tsbColorDay button is
                ' unchecked.
                If tsbColorDay.Checked = False Then
                    'select日付を配色する
                    setBackColorBlue()

                End If

                'select 日記データを読み込む
                clsDiaryData.GridViewRowCount = RowCount(selectDay)


                'データがあればveb表示する
                DisplayDayWeb()

                ' iDayDataCount as left by RowCount and DisplayDayWeb decides the buttons: more
                ' than one entry for the day enables tsbDisplayFB, otherwise it is disabled; the
                ' one-step back and next buttons are disabled in both cases before
                ' setBackNextButton adjusts them.
                If iDayDataCount > 1 Then
                    'データが複数の時はFB表示をする
                    tsbDisplayFB.Enabled = True
                    tsb1Back.Enabled = False
                    tsb1Next.Enabled = False

                ElseIf iDayDataCount <= 1 Then
                    'データが１個の時
                    tsbDisplayFB.Enabled = False
                    tsb1Back.Enabled = False
                    tsb1Next.Enabled = False
                End If

                setBackNextButton()

                'カレンダー下に祝日があれば表示
                If Not sHolidayName(selectDay - 1) = "" Then
                    ' sHolidayName is indexed by day minus one (day 1 at index 0) and was filled
                    ' by setHolidayall during makeMonthCalender above.
                    tsslblOperation.Text = sHolidayName(selectDay - 1)
                Else
                    tsslblOperation.Text = ""
                End If

                '選択した日付データを読み込む
                loadOneLinePlan(clsDayDate.cloverDate)

                ' The day's one-line plan is loaded before the link data is reset.
                InitLinkData()
            End If
        End If

    End Sub

    '******************************************************************************************************
    '   ラベルがダブルクリックされたとき
    '　self 
    '******************************************************************************************************
    Private Sub lblboxs_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim iRows As Integer, iSelect As DialogResult
        Dim iSelectIndex As Integer

        ' GridViewRowCount was set by the Click handler, which Windows Forms raises before
        ' DoubleClick, so it points to the first row that the clicked day's page lists.
        iRows = clsDiaryData.GridViewRowCount

        ' No entry for the day starts a fresh note; otherwise the user is asked whether to append.
        If iDayDataCount = 0 Then
            '今日の日付データを書き込む　メニュー「書く」に行く
            NewWriteNote()
        Else
            ' The MsgBoxResult comparisons below work because MsgBoxResult and DialogResult share
            ' the same numbers for Yes and No. Cancel falls through to makeDateGVIDCount without
            ' writing anything.
            iSelect = (MessageBox.Show(tsslblSelectDateData.Text & "のデータがあります" & vbCrLf &
                                      "追加書き込みしますか？", "書込み確認", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question))

            'はい
            If iSelect = MsgBoxResult.Yes Then
                'データが１個の時
                If iDayDataCount = 1 Then
                    '今日の日付データを書き込む　メニュー「書く」に行く
                    ContinueWrite(iRows)
                ElseIf iDayDataCount > 1 Then
                    'データが複数の時
                    If dlgSelectBox.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                        '選択された行が返される
                        iSelectIndex = dlgSelectBox.lsbTitiles.SelectedIndex
                        ' An index of -1 means the list had no selection, and then nothing is
                        ' written.
                        If iSelectIndex <> -1 Then
                            ' The chosen title's index gives its row among those the day's page lists.
                            iRows = lstDayRows(iSelectIndex)

                            'GridViewとWebデータを一致させる
                            OneDayDataWeb(iRows)

                            '選択された日記データの続きを書き込む　メニュー「書く」に行く
                            ContinueWrite(iRows)

                            ' Storing the chosen row keeps later handlers pointing at the entry
                            ' just continued rather than at the day's first entry.
                            clsDiaryData.GridViewRowCount = iRows
                        End If
                    End If
                End If
                'いいえ
            ElseIf iSelect = MsgBoxResult.No Then
                ' Answering No writes a new separate entry for the same day instead of appending.
                NewWriteNote()
            End If
            ' Runs after every Yes or No path, and also after Cancel, whenever the day already had
            ' data.
            makeDateGVIDCount(dgvOneMonthData)

        End If
        'back,nextボタンを設定する
        setBackNextButton()
    End Sub

    '******************************************************************************************************
    '   マウスのボタンを上げたとき
    '　self 
    '******************************************************************************************************
    Private Sub lblboxs_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim c As Integer

        ' A right button release clears the day's data only on the label currently painted Blue,
        ' that is the selected day, and only when that day has entries.
        c = setClickDay(sender)

        If lblBoxs(c).BackColor = Color.Blue AndAlso iDayDataCount > 0 Then
            If e.Button = System.Windows.Forms.MouseButtons.Right Then
                clearDateData()
            End If
        End If
    End Sub

    '******************************************************************************************************
    '   クリックしたデイの「日」を返す
    '　sender
    '　戻り値  Integer
    '******************************************************************************************************
    Private Function setClickDay(ByVal sender As Object) As Integer
        Dim senderName As String
        Dim k As Integer

        ' The name was set in makeDayLabel as "lblBox" plus the index, so digits start at
        ' character 7; the length k-5 is one longer than needed, and Mid simply returns the rest.
        ' Example: "lblBox23" has length 8, Mid from 7 for 3 characters gives "23".
        senderName = CType(sender, Label).Name
        k = Len(senderName)
        setClickDay = CInt(Mid(senderName, 7, k - 5))

    End Function

    '******************************************************************************************************
    '   月カレンダーを作成する
    '******************************************************************************************************
    Private Sub makeMonthCalender()
        '　年カレンダーの月を作成する
        lblToday.Text = "　今日：" & Today()
        ' Year and month in the heading come from the calendar* fields, the month on screen, not
        ' from the selected date.
        lblYMData.Text = clsDayDate.calenderYear.ToString() & "年" & clsDayDate.calenderMonth.ToString + "月"

        ' Order matters: the clear resets every label to black on white and regular text,
        ' setLabelDayNumber then greys the days outside the month, and setHolidayall depends on
        ' that grey to skip them while turning holidays red.
        setClearCalendrData()   'カレンダーをクリアする
        setLabelDayNumber()     'カレンダーに日付をセットする
        setHolidayall()         '祝日を特別色にする

    End Sub

    '******************************************************************************************************
    '   カレンダーに日記データを設置する
    '******************************************************************************************************
    Private Sub setcloverDatatoCalender()
        Dim sSelectMonthDataFileName As String

        '月データを読み込む
        If Not sDiaryDataFolderName = "" Then
            ' The month file is the year followed by a two-digit month and ".txt" in the TXT
            ' folder; month 3 gives "03" through Right("00" & "3", 2). Nothing is loaded while
            ' sDiaryDataFolderName is empty, but saved day colours are still applied.
            sSelectMonthDataFileName = clsDiaryData.TXTFolder & "\" & clsDayDate.calenderYear.ToString & Strings.Right("00" & clsDayDate.calenderMonth.ToString, 2) & ".txt"
            LoadMonthData(sSelectMonthDataFileName, txt1MonthDateData, dgvOneMonthData)

            '日記データあり「日」を太字にする
            setDayDataBold()
        End If

        '日付色をセットする
        setDayBackColor()

    End Sub

    '******************************************************************************************************
    '   今日のシリアルとセットする
    '********************************************************************************
    Private Function MakeToDaySerial() As Double
        ' Builds the first day of the displayed month, then steps back to the Sunday on or before
        ' it, which becomes label 0. If the 1st is a Wednesday, Weekday returns 4 and 3 days are
        ' subtracted, so labels 0 to 2 show the last three days of the previous month.
        Dim dInputDate As Date

        dInputDate = StringToDate(1)

        'Returns the serial number for dInputDate.
        Return dInputDate.ToOADate() - (Weekday(dInputDate, Microsoft.VisualBasic.FirstDayOfWeek.Sunday) - 1)

    End Function

    ''' <summary>
    ''' Returns text in the form #yyyy/mm/dd# for the displayed year and month; the day is
    ''' zero-padded, so "1" becomes "01".
    ''' </summary>
    Function StringToDate(ByVal strDayNumber As String) As String
        'return #yyyy/mm/dd#
        StringToDate = "#" &
                        clsDayDate.calenderYear.ToString & "/" & Strings.Right("00" & clsDayDate.calenderMonth.ToString, 2) & "/" & Strings.Right("00" & strDayNumber, 2) &
                        "#"

    End Function
    '******************************************************************************************************
    '   カレンダーを消去する
    '******************************************************************************************************
    Private Sub setClearCalendrData()
        Dim iCount As Integer

        ' Resets all 42 labels, including removing any bold left from the previous month.
        For iCount = 0 To 41
            With lblBoxs(iCount)
                .Text = ""
                .ForeColor = Color.Black
                .BackColor = Color.White
                .Font = New Font(.Font, FontStyle.Regular)
            End With
        Next

    End Sub

    '******************************************************************************************************
    '   日に青の色をつける
    '******************************************************************************************************
    Private Sub setBackColorBlue()
        '日付が年月が選択されている年月と同じ時のラベルの色を変える
        If clsDayDate.calenderYear = clsDayDate.cloverYear And clsDayDate.calenderMonth = clsDayDate.cloverMonth Then
            'select日付色を変える
            setDayBackColor(clsDayDate.cloverDay, Color.White, Color.Blue)
        End If

        'select日付を表示する
        tsslblSelectDateData.Text = Format(clsDayDate.cloverDate, "d")

    End Sub

    '******************************************************************************************************
    '   日に薄青の色をつける
    '******************************************************************************************************
    Private Sub setBackColorLightBlue()
        ' Uses the two-argument overload, so only the background changes and the text colour is
        ' kept.
        setDayBackColor(clsDayDate.calenderDay, Color.LightBlue)
    End Sub

    '******************************************************************************************************
    '   カレンダーに日付の色をつける
    '　参照先　 loadDayBackColor txtDayColorData
    '******************************************************************************************************
    Private Sub setDayBackColor()
        ' Each line of txtDayColorData is expected to start with a 10-character date, one
        ' separator character, then a signed integer ARGB value; lines whose first 7 characters
        ' equal DisplaySYM() belong to the month on screen.
        Dim iColorLineCount As Integer, sCNYearMonth As String
        Dim cNewColor As Color
        Dim sSeekdate As String
        Dim iCount As Integer, sCNDateData As String, iDay As Integer

        '月をセットする
        iColorLineCount = txtDayColorData.Lines.GetUpperBound(0)

        '日付色データがあった時
        sSeekdate = DisplaySYM()

        ' The loop stops one short of the upper bound, so the last line of the text box is never
        ' read, and a box with a single line applies no colours at all.
        If iColorLineCount > 0 Then
            For iCount = 0 To iColorLineCount - 1
                sCNYearMonth = Mid(txtDayColorData.Lines(iCount), 1, 7)

                'データ中に照合データが見つかったとき
                If sCNYearMonth = sSeekdate Then
                    ' The day number comes from parsing the first 10 characters as a date; a line
                    ' that does not parse raises an exception here, which this method does not
                    ' catch.
                    iDay = Microsoft.VisualBasic.DateAndTime.Day(CDate(Mid(txtDayColorData.Lines(iCount), 1, 10)))

                    ' Takes everything from character 12 to the end: for a 20-character line,
                    ' Mid(line, 12, 9) returns the last nine characters.
                    sCNDateData = Mid(txtDayColorData.Lines(iCount), 12, Len(txtDayColorData.Lines(iCount)) - 11)

                    ' FromArgb(Integer) reads the alpha channel from the top byte, so the stored
                    ' number must carry the full ARGB value.
                    cNewColor = Color.FromArgb(Integer.Parse(sCNDateData))

                    setDayBackColor(iDay, cNewColor)
                End If
            Next
        End If

    End Sub

    '******************************************************************************************************
    '   カレンダーに日付の色をつける
    '******************************************************************************************************
    '　iDay
    Private Sub setDayBackColor(ByVal iDay As Integer, ByVal setColor As Color)
        Dim lbl As Integer

        ' Grey labels are skipped because a previous or next month day can show the same number;
        ' Exit For stops at the first match, so at most one label changes.
        For lbl = 0 To 41

            With lblBoxs(lbl)
                If Not .ForeColor = Color.LightGray AndAlso .Text = iDay.ToString Then
                    .BackColor = setColor
                    Exit For
                End If
            End With
        Next

    End Sub

    '******************************************************************************************************
    '   カレンダーに日付の文字色と背景色をつける
    '　引数　iDay()
    '******************************************************************************************************
    Private Sub setDayBackColor(ByVal iDay As Integer, ByVal setForeColor As Color, ByVal setBackColor As Color)
        Dim lbl As Integer

        ' Same search as the two-argument overload, but sets the text colour as well, which the
        ' blue selection needs so the number stays readable.
        For lbl = 0 To 41

            With lblBoxs(lbl)
                If Not .ForeColor = Color.LightGray AndAlso .Text = iDay.ToString Then
                    .ForeColor = setForeColor
                    .BackColor = setBackColor
                    Exit For
                End If
            End With
        Next

    End Sub

    '******************************************************************************************************
    '   カレンダーに日付色をつける  setcolor
    '******************************************************************************************************
    Private Sub setDayBackColor(ByVal setColor As System.Drawing.Color)
        Dim iCount As Integer

        For iCount = 0 To 41

            With lblBoxs(iCount)
                If Not .ForeColor = Color.LightGray Then
                    ' Column index iCount Mod 7 gives the weekday because label 0 is always a
                    ' Sunday: column 0 is drawn red and column 6 blue. Any other column is reset
                    ' to black, so a weekday holiday drawn red by setHolidayall turns black again
                    ' here.
                    If .Text = clsDayDate.calenderDay.ToString Then
                        .BackColor = setColor
                        If iCount Mod 7 = 0 Then
                            .ForeColor = Color.Red
                        ElseIf iCount Mod 7 = 6 Then
                            .ForeColor = Color.Blue
                        Else    '日付の文字色を黒にする
                            .ForeColor = Color.Black
                        End If
                        Exit For
                    End If

                End If
            End With
        Next

    End Sub

    '******************************************************************************************************
    '   カレンダーに日付数字をセットする
    '******************************************************************************************************
    Private Sub setLabelDayNumber()
        Dim iCount As Integer, iDay As Integer

        For iCount = 0 To 41
            With lblBoxs(iCount)
                ' Each label shows the day of the Sunday serial plus its own index;
                ' MakeToDaySerial is recomputed on every pass but returns the same value each
                ' time.
                iDay = Microsoft.VisualBasic.DateAndTime.Day(Date.FromOADate(MakeToDaySerial() + iCount))
                .Text = iDay.ToString

                'カレンダーに後或いは先月の空白をセットする
                If OutDayNumber(iCount, iDay) <> 0 Then
                    ' A nonzero OutDayNumber marks a day of the previous or next month, and grey
                    ' is the marker every other method here tests to skip such labels.
                    .ForeColor = Color.LightGray

                Else
                    'カレンダー土、日曜を色変える
                    If iCount Mod 7 = 0 Then
                        .ForeColor = Color.Red
                    ElseIf iCount Mod 7 = 6 Then
                        .ForeColor = Color.Blue
                    Else
                        .ForeColor = Color.Black
                    End If

                End If

            End With

        Next

    End Sub

    '******************************************************************************************************
    '   日記データあり「日」を太字にする
    '******************************************************************************************************
    Private Sub setDayDataBold()
        Dim iCount As Integer, iGVCount As Integer
        Dim sdataContents As String, bDisplayCategory As Boolean
        Dim iDay As Integer         'iDay ：日記データの一覧データの「日」
        Dim dgv As DataGridView

        sdataContents = ""
        bDisplayCategory = False

        dgv = dgvOneMonthData
        ' The grid's last row is left out (the loop stops at RowCount-2), so at least two rows are
        ' needed before any day is bolded.
        If dgv.RowCount - 1 > 0 Then
            'データのある日を４行目で判断して太字にする
            For iGVCount = 0 To dgv.RowCount - 2
                ' Column 4 holds the text given to checkDisplayCategory, and only rows it accepts
                ' make a day bold.
                sdataContents = dgvOneMonthData.Item(4, iGVCount).Value.ToString
                bDisplayCategory = checkDisplayCategory(sdataContents)

                ' Column 1 must hold a value CDate can read; its day number picks the label to
                ' bold.
                iDay = CDate(dgv.Item(1, iGVCount).Value).Day

                For iCount = 0 To 41
                    ' OutDayNumber is called with the label index and the row's day, which stops a
                    ' first-row or last-rows label for another month from matching the same
                    ' number.
                    If OutDayNumber(iCount, iDay) = 0 And bDisplayCategory Then
                        With lblBoxs(iCount)

                            If .Text = iDay.ToString Then
                                .Font = New Font(.Font, FontStyle.Bold)

                                Exit For
                            End If
                        End With
                    End If

                Next
            Next
        End If
    End Sub

    '******************************************************************************************************
    '   日記データなし「日」を太字にしない
    '******************************************************************************************************
    '　引数　iDay：一覧データの「日」
    Private Sub CleariDayBold(ByVal iDay As Integer)
        Dim iCount As Integer

        For iCount = 0 To 41

            With lblBoxs(iCount)
                If Not .ForeColor = Color.LightGray Then
                    ' Labels are only returned to regular text while the selected day has no
                    ' entries; CInt on the label text is safe because grey labels were skipped.
                    If iDayDataCount = 0 AndAlso CInt(lblBoxs(iCount).Text) = iDay Then
                        If iDayDataCount <= 0 Then
                            .Font = New Font(.Font, FontStyle.Regular)
                        End If
                    End If
                End If
            End With
        Next

    End Sub

    '******************************************************************************************************
    '   カレンダーの月以外の日数を返す
    '　引数　iCount array number iDay:セット日

    '******************************************************************************************************
    Private Function OutDayNumber(ByVal iLabelNumber As Integer, ByVal iDay As Integer) As Integer
        'カレンダーの月以外の日数を返す
        If iLabelNumber >= 0 And iLabelNumber <= 6 And iDay > 7 Then
            ' In the first row a day above 7 cannot belong to the shown month, since its 1st falls
            ' inside the first seven labels; this returns -1 for the previous month.
            OutDayNumber = -1
        ElseIf iLabelNumber >= 28 And iLabelNumber <= 41 And iDay <= 14 Then
            ' From label 28 on, a day of the shown month is at least 23 (label 28 is six days
            ' before the 1st plus 28 at most), so a day of 14 or less must be in the next month
            ' and this returns 1. Example: a 28-day month starting on Sunday puts day 1 of the
            ' next month in label 28.
            OutDayNumber = 1
        Else
            OutDayNumber = 0
        End If

    End Function

    '******************************************************************************************************
    '   日の背景色を読み込む  
    '　参照先　 　setDayBackColor
    '******************************************************************************************************
    Private Sub loadDayBackColor()
        Dim bchk As Boolean, iDay As Integer

        Try
            If Not sDiaryDataFolderName = "" Then
                ' DayBackColor.txt lives in the diary data folder and is read with the system
                ' default ANSI encoding; if it is absent, both the text box and the list are
                ' emptied so no old colours remain.
                bchk = My.Computer.FileSystem.FileExists(sDiaryDataFolderName & "\DayBackColor.txt")
                If bchk = True Then
                    txtDayColorData.Text = My.Computer.FileSystem.ReadAllText(sDiaryDataFolderName & "\DayBackColor.txt", System.Text.Encoding.Default)
                    lstDayColorData.Items.Clear()
                    ' Like setDayBackColor, the last line of the text is not copied into the list.
                    For iDay = 0 To txtDayColorData.Lines.GetUpperBound(0) - 1
                        lstDayColorData.Items.Add(txtDayColorData.Lines(iDay))
                    Next
                Else
                    txtDayColorData.Clear()
                    lstDayColorData.Items.Clear()
                End If
            End If

        Catch ex As Exception
            ' Any read error leaves the controls as they were, with no message.
            Exit Sub
        End Try
    End Sub

    '******************************************************************************************************
    '   祝日を読み込む
    ' 　　　 実行フォルダのholidayフォルダから年数の祝日データファイルを読んで祝日をカレンダーに塗る
    ' txtHoliday :holiday ファイル
    '******************************************************************************************************
    Private Sub setHolidayall()
        Dim dtHolidate As DateTime
        Dim bchk As Boolean
        Dim scEXEFolder As String, sHolidayFileName As String, sConData As String
        Dim c As Integer, i As Integer, iDay As Integer


        '祝日を0クリアをする
        ClearHoliday()
        sHolidayFileName = ""
        scEXEFolder = scloverExeFolderName
        bchk = My.Computer.FileSystem.DirectoryExists(scEXEFolder & "\holiday")
        If bchk = True Then
            'フォルダがあれば祝日をセットする
            bchk = False
            ' Holidays come from a per-year file, holiday\<year>.txt, under the program folder,
            ' keyed by the displayed year.
            bchk = My.Computer.FileSystem.FileExists(scEXEFolder & "\holiday\" & clsDayDate.calenderYear.ToString & ".txt")

            If bchk = True Then
                sHolidayFileName = scEXEFolder & "\holiday\" & clsDayDate.calenderYear.ToString & ".txt"
                txtHoliday.Clear()
                Try
                    txtHoliday.Text = My.Computer.FileSystem.ReadAllText(sHolidayFileName, System.Text.Encoding.Default)
                Catch ex As Exception
                    Exit Sub
                End Try

                Try
                    For i = 0 To txtHoliday.Lines.GetUpperBound(0)
                        ' Each line is expected to hold a date, a space, then the holiday name;
                        ' Left keeps the text up to and including the first space. A line with no
                        ' space gives an empty string, which DateValue rejects, so the error
                        ' message below appears and the remaining lines are not processed.
                        sConData = Strings.Left(txtHoliday.Lines(i), InStr(txtHoliday.Lines(i), " "))
                        dtHolidate = DateValue(sConData)
                        ' Only holidays in the displayed month are applied; others in the year
                        ' file are passed over.
                        If Month(dtHolidate) = clsDayDate.calenderMonth Then
                            iDay = Microsoft.VisualBasic.DateAndTime.Day(dtHolidate)
                            For c = 0 To 41
                                'カレンダーの日の色を変える
                                If lblBoxs(c).ForeColor <> Color.LightGray Then

                                    ' Grey labels were skipped, so the text is a day of the shown
                                    ' month and converts to a number.
                                    If CDbl(lblBoxs(c).Text) = iDay Then
                                        lblBoxs(c).ForeColor = Color.Red

                                        ' The name is everything after the first space: Mid starts
                                        ' one past the space and takes the length minus the
                                        ' space's position, which is exactly the rest of the line.
                                        sHolidayName(iDay - 1) = Mid(txtHoliday.Lines(i), InStr(txtHoliday.Lines(i), " ") + 1, Len(txtHoliday.Lines(i)) - InStr(txtHoliday.Lines(i), " "))
                                    End If
                                End If

                            Next

                        End If
                    Next

                Catch ex As Exception
                    ' Holidays already painted before the bad line stay painted.
                    MessageBox.Show("祝日ファイルに誤りがあります")
                End Try

            End If
        Else
            ' This message appears on every month redraw while the holiday folder is missing.
            MessageBox.Show("祝日フォルダが見つかりません" & vbCrLf &
                            "「holiday」フォルダを実行ファイルのあるフォルダにコピーしてください",
                            "カレンダーの祝日が赤くなりません", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If


    End Sub

    Private Sub tsmiSet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiSet.Click
        Dim cfontSet As Font
        Dim iWrite As Integer

        tsmiReset.Checked = False

        ' The dialog opens on the current calendar font, saved in CalenderFont by setCalenderFont.
        fdFontSet.Font = New Font(CalenderFont.Name, CalenderFont.Size)
        If fdFontSet.ShowDialog = Windows.Forms.DialogResult.OK Then
            'フォントが設定されたとき
            cfontSet = fdFontSet.Font

            'フォントをセットする
            setCalenderFont(cfontSet)

            ' Size and name are stored under the FontSize section of the program INI file; an
            ' exception stops the method quietly, after the font has already been applied on
            ' screen.
            Try

                'iniファイルにセットする
                iWrite = WritePrivateProfileString("FontSize", "CalenderFontSize", CStr(cfontSet.Size), scloverINIFileName)
                iWrite = WritePrivateProfileString("FontSize", "CalenderFontName", cfontSet.Name, scloverINIFileName)

            Catch ex As Exception
                Exit Sub
            End Try

        End If
    End Sub

    Private Sub tsmiReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiReset.Click
        Dim cfontReset As Font
        Dim iWrite As Integer

        tsmiReset.Checked = True

        '規定のフォントをセットする
        cfontReset = New Font("MS UI Gothic", 9)
        ' The default is applied on screen first, then written to the INI file as the same two
        ' keys that tsmiSet_Click uses.
        setCalenderFont(cfontReset)

        iWrite = WritePrivateProfileString("FontSize", "CalenderFontSize", "9", scloverINIFileName)
        iWrite = WritePrivateProfileString("FontSize", "CalenderFontName", "MS UI Gothic", scloverINIFileName)

    End Sub

    '******************************************************************************************************
    '   カレンダーの文字を設定する
    '******************************************************************************************************
    '　cfont :フォント各種
    Private Sub setCalenderFont(ByVal cfont As Font)
        Dim c As Integer


        '日の文字フォントをセット
        For c = 0 To 41
            With lblBoxs(c)
                ' Every label gets a fresh regular font, which drops any bold, so setDayDataBold
                ' is called again at the end to restore the bold days.
                .Font = New Font(cfont.Name, cfont.Size)
            End With
        Next

        '曜日
        Label1.Font = New Font(cfont.Name, cfont.Size)
        Label2.Font = New Font(cfont.Name, cfont.Size)
        Label3.Font = New Font(cfont.Name, cfont.Size)
        Label4.Font = New Font(cfont.Name, cfont.Size)
        Label5.Font = New Font(cfont.Name, cfont.Size)
        Label6.Font = New Font(cfont.Name, cfont.Size)
        Label7.Font = New Font(cfont.Name, cfont.Size)

        '今日
        lblToday.Font = New Font(cfont.Name, cfont.Size, FontStyle.Bold)

        ' Keeping the font lets tsmiSet_Click open the dialog on the current setting.
        CalenderFont = cfont

        '日記データあり「日」を太字にする
        setDayDataBold()

    End Sub

    '******************************************************************************************************
    '   文字フォントを設定する
    '******************************************************************************************************
    Private Sub tsmiSetFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiSetFont.Click
        Dim iWrite As Integer

        ' After the dialog closes with OK, whatever lblWebFontSize holds is saved as the web font
        ' size, and the size menu checks are moved to the custom entry.
        With dlgWebFontName
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then

                'フォントサイズ設定状態で表示する
                DisplayDayWeb()

                'メニューのサイズを直す
                tsmiSetFont.Checked = True

                'フォントサイズ大小のメニューチェックを外す
                tsmFontSizeSmall.Checked = False
                tsmFontSizeMedium.Checked = False
                tsmFontSizeLarge.Checked = False
                tsmFontSizeXLarge.Checked = False
                tsmiFontReset.Checked = False

                iWrite = WritePrivateProfileString("FontSize", "FontSize", lblWebFontSize.Text, scloverINIFileName)

            End If
        End With

    End Sub

    '******************************************************************************************************
    '   文字フォントを設定する
    '******************************************************************************************************
    Private Sub tsmiFontReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiFontReset.Click
        Dim bchk As Boolean
        Dim ssloverExeFolder As String

        ssloverExeFolder = scloverExeFolderName

        If tsmiFontReset.Checked = False Then
            Try
                ' Runs only while the reset entry is unchecked; style.org in the active style
                ' folder is the copy restored over style.css.
                bchk = My.Computer.FileSystem.FileExists(ssloverExeFolder & "\clover_style\" & clsDiaryData.StyleFolder & "\style.org")

                If bchk = True Then
                    'styleフォルダー内にstyle.cssがあると元のファイルと取替える
                    My.Computer.FileSystem.DeleteFile(ssloverExeFolder & "\clover_style\" & clsDiaryData.StyleFolder & "\style.css")
                    ' style.css is deleted first because CopyFile without the overwrite flag fails
                    ' when the target exists; if the copy then fails, the catch reports it and
                    ' style.css is left deleted.
                    My.Computer.FileSystem.CopyFile(ssloverExeFolder & "\clover_style\" & clsDiaryData.StyleFolder & "\style.org",
                                              ssloverExeFolder & "\clover_style\" & clsDiaryData.StyleFolder & "\style.css")

                    'webのよる表示の文字フォントをもとに戻す
                    txtMemo.Font = New Font("MS UI Gothic", "9")
                    lblWebFontSize.Text = "9"

                    'フォントサイズ設定状態で表示する
                    DisplayDayWeb()
                Else
                    MessageBox.Show("スタイルフォルダー内に「style.css」ファイルの元ファイルがありません", "フォント解除できず", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Catch ex As Exception
                MessageBox.Show("「style.css」を元に戻せませんでした", "フォント解除できず", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

            'メニューのサイズを直す
            tsmiFontReset.Checked = True

            'フォントサイズ大小のメニューチェックを外す
            tsmFontSizeLarge.Checked = False
            ' These menu states are set even when style.org was missing.
            tsmFontSizeMedium.Checked = True
            tsmFontSizeSmall.Checked = False
            tsmFontSizeXLarge.Checked = False
        End If
    End Sub

    '******************************************************************************************************
    '   cssファイルのfontデータをセットする
    '******************************************************************************************************
    Private Sub setCSSFileFontData()
        Dim bchk As Boolean
        Dim iSize As Integer
        Dim ilen As Integer

        'StringBuilderの作成
        Dim sbGetData As New System.Text.StringBuilder()

        ' The capacity is passed to GetPrivateProfileString as the buffer size, so values longer
        ' than that are cut off.
        sbGetData.Capacity = 256

        Try
            bchk = My.Computer.FileSystem.FileExists(scloverINIFileName)
            If bchk = True Then
                'ファイルのstyleを読んでフォントデータをセットする
                ilen = GetPrivateProfileString("FontSize", "FontSize", "", sbGetData, sbGetData.Capacity, scloverINIFileName)

                ' An empty or missing key falls back to 9; a value that is not a number makes CInt
                ' throw, which the empty catch swallows, leaving lblWebFontSize unchanged. Nothing
                ' happens at all when the INI file does not exist.
                If Not sbGetData.ToString = "" Then
                    iSize = CInt(sbGetData.ToString)
                Else
                    iSize = 9
                End If

                lblWebFontSize.Text = iSize.ToString
            End If

        Catch ex As Exception
        End Try

    End Sub

    '******************************************************************************************************
    '   メニュー「デフオルト」が押された時
    '******************************************************************************************************
    Private Sub tsmiDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiDefault.Click

        ' checkcloverData must pass before any of the three code menus can change sCharCode.
        If Not checkcloverData() Then Exit Sub

        sCharCode = "Default"
        changeCharCodeMain()

    End Sub

    '******************************************************************************************************
    '   メニュー「UTF8」が押された時
    '******************************************************************************************************
    Private Sub tsmiUFT8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiUTF8.Click

        If Not checkcloverData() Then Exit Sub

        sCharCode = "UTF-8"

        changeCharCodeMain()

    End Sub

    '******************************************************************************************************
    '   メニュー「Unicode」が押された時
    '******************************************************************************************************
    Private Sub tsmiUnicode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiUnicode.Click

        If Not checkcloverData() Then Exit Sub

        sCharCode = "Unicode"

        changeCharCodeMain()
    End Sub

    '******************************************************************************************************
    '   文字コード変更メイン
    '******************************************************************************************************
    Private Sub changeCharCodeMain()
        Dim beforeCode As String, iWrite As Integer

        ' The status bar label holds the current code; the previous value is kept to pass to
        ' setCharCode at the end.
        beforeCode = tsslblCharCode.Text

        '変更されたら
        If Not sCharCode = tsslblCharCode.Text Then

            '変更の確認
            If MessageBox.Show("「文字コード」を変更すると文字化けします。" & vbCrLf &
                "（今まで読めた文字が読めなくなる文字になるものがあります。）" & vbCrLf &
                "一度、文字化けした文字は「文字コード」を変更しても元の文字に戻りません。", "確認",
                MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) <> MsgBoxResult.Ok Then
                ' On every abort path sCharCode is reset to the label text, so the two always
                ' agree after this method returns.
                sCharCode = tsslblCharCode.Text
                Exit Sub
            End If
        Else

            ' Choosing the code already in use does nothing.
            Exit Sub
        End If

        'バックアップを取る
        If cloverDataBackupCharCode() = True Then

            '変更の確認
            If MessageBox.Show("「文字コード」を変更をしますか？", "確認", MessageBoxButtons.YesNo) = MsgBoxResult.Yes Then


                ' The new code is recorded in the status bar, the diary's HID file, and the
                ' dustbin and household account forms before the menus are updated.
                tsslblCharCode.Text = sCharCode
                '現在の文字コードを書き込む
                iWrite = WritePrivateProfileString("DiaryData", "CharacterCode", sCharCode, sDiaryDataHIDFileName)

                'ダストビンデータ、家計簿データのフォームに文字コードをセットする
                dlgDustbinData.lblCharCode.Text = sCharCode

                frmMoneyData.lblCharcode.Text = sCharCode

                Select Case sCharCode
                    Case "Default"
                        '文字コードメニューをチェックする
                        tsmiDefault.Checked = True
                        tsmiUTF8.Checked = False
                        tsmiUnicode.Checked = False

                    Case "UTF-8"
                        '文字コードメニューをチェックする
                        tsmiDefault.Checked = False
                        tsmiUTF8.Checked = True
                        tsmiUnicode.Checked = False

                    Case "Unicode"
                        '文字コードメニューをチェックする
                        tsmiDefault.Checked = False
                        tsmiUTF8.Checked = False
                        tsmiUnicode.Checked = True
                End Select

                ' The whole character-code menu is disabled after one change, so a second change
                ' cannot be made from these menus.
                tsmiCharCode.Enabled = False
                tsmiDefault.Enabled = False
                tsmiUTF8.Enabled = False
                tsmiUnicode.Enabled = False


                'データのBackupをなしにする
                iWrite = WritePrivateProfileString("DiaryData", "Backup", "", sDiaryDataHIDFileName)

                ' The conversion runs last, after the INI file and every label already name the
                ' new code, and gets both the old and the new code.
                setCharCode(beforeCode, sCharCode)
            Else
                sCharCode = tsslblCharCode.Text
            End If
        Else
            ' A failed backup cancels the change without asking for confirmation.
            sCharCode = tsslblCharCode.Text
        End If

    End Sub

End Class
