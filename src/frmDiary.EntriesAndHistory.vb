' Handles the diary form's toolbar and menu actions for moving through entries, jumping to the
' oldest or newest entry, opening another .hid file, keeping the recent-file history in an INI
' file, and erasing or rewriting entries. Every entry is a row of dgvOneMonthData. Column 0 holds
' a numeric id built from year, month and day, columns 1 to 5 hold the date and the text fields,
' and clsDiaryData.GridViewRowCount is the shared cursor into those rows. Navigation moves that
' cursor and then calls moveMessage, which syncs the calendar and the clover date to the row.
' Changes set lblChangFlag to "True" so that saveMonthData rewrites the month's text file.
Imports System.Text

Partial Public Class frmDiary
    Inherits System.Windows.Forms.Form

    Private Sub lblToday_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblToday.DoubleClick
        setToDayWeb()
    End Sub

    ''' <summary>
    ''' Writes the month's entries to disk only when lblChangFlag is "True" and the target folder
    ''' path contains "diary_text"; otherwise it shows a message asking for the save folder.
    ''' </summary>
    Private Sub saveMonthData()
        Dim iLine As Integer = 0
        Dim sData As String = ""
        Dim sSaveFileName As String

        Dim sDistination As String

        sDistination = clsDiaryData.TXTFolder
        If lblChangFlag.Text = "True" Then
            If InStr(sDistination, "diary_text") > 0 Then
                txt1MonthDateData.Clear()

                ' Rows 0 to RowCount - 2 are read, so the grid's last row is never written. Each
                ' row becomes one block: the tags >dat, >ctm, >tit, >ctg and >con, each followed
                ' by the value of columns 1 to 5, closed by a line holding "<".
                While iLine <= dgvOneMonthData.RowCount - 2
                    sData &= ">dat" & Chr(13) + Chr(10)
                    sData &= dgvOneMonthData.Item(1, iLine).Value & Chr(13) + Chr(10)
                    sData &= ">ctm" & Chr(13) + Chr(10)
                    sData &= dgvOneMonthData.Item(2, iLine).Value & Chr(13) + Chr(10)
                    sData &= ">tit" & Chr(13) + Chr(10)
                    sData &= dgvOneMonthData.Item(3, iLine).Value & Chr(13) + Chr(10)
                    sData &= ">ctg" & Chr(13) + Chr(10)
                    sData &= dgvOneMonthData.Item(4, iLine).Value & Chr(13) + Chr(10)
                    sData &= ">con" & Chr(13) + Chr(10)
                    sData &= dgvOneMonthData.Item(5, iLine).Value & Chr(13) + Chr(10)
                    sData &= "<" & Chr(13) + Chr(10)
                    iLine = iLine + 1
                End While

                ' The text box keeps a copy of exactly what is written to the file.
                txt1MonthDateData.Text = sData

                ' The file name is the year followed by a two-digit month. Right("00" & "3", 2)
                ' gives "03" and Right("00" & "12", 2) gives "12", so month 3 is saved as the year
                ' followed by "03.txt".
                sSaveFileName = sDistination & "\" & clsDayDate.cloverYear.ToString & Microsoft.VisualBasic.Right("00" & clsDayDate.cloverMonth.ToString, 2) & ".txt"

                Try
                    ' A month with no rows left deletes its file instead of writing an empty one.
                    ' The error handler below also covers the case where that delete fails.
                    If sData = "" Then
                        My.Computer.FileSystem.DeleteFile(sSaveFileName)
                        Exit Sub
                    End If
                    ' The encoding follows sCharCode. Any value other than "UTF-8" or "Unicode"
                    ' uses the system default encoding. The file is overwritten, not appended to.
                    Select Case sCharCode
                        Case "Default"
                            My.Computer.FileSystem.WriteAllText(sSaveFileName, txt1MonthDateData.Text, False, System.Text.Encoding.Default)
                        Case "UTF-8"
                            My.Computer.FileSystem.WriteAllText(sSaveFileName, txt1MonthDateData.Text, False, System.Text.Encoding.UTF8)
                        Case "Unicode"
                            My.Computer.FileSystem.WriteAllText(sSaveFileName, txt1MonthDateData.Text, False, System.Text.Encoding.Unicode)
                        Case Else
                            My.Computer.FileSystem.WriteAllText(sSaveFileName, txt1MonthDateData.Text, False, System.Text.Encoding.Default)
                    End Select

                Catch ex As Exception
                    MessageBox.Show("月データの書き込みにエラーです", "書き込みエラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                MessageBox.Show("「思いつきノート」の保存フォルダを設定してください")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Jumps to the oldest entry. When checkDisplayCategory() is False, a category filter is
    ''' active, so the category-aware search and its oldest date are used instead.
    ''' </summary>
    Private Sub tsbOldYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbOldYear.Click
        If checkDisplayCategory() Then
            searchBackDay()
            setYearData(clsDiaryData.OldYear)
        Else
            searchCategoryBackDay()
            setYearData(clsDiaryData.CategoryOldYear)
        End If
        DisplayCalenderAndWeb()
        setBackColorBlue()
        setBackNextButton()
        setBNButton()
    End Sub

    ''' <summary>
    ''' Jumps to the newest entry. It mirrors tsbOldYear_Click and uses the newest date, either
    ''' overall or within the category filter.
    ''' </summary>
    Private Sub tsbNewYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbNewYear.Click
        If checkDisplayCategory() Then
            searchNextDay()
            setYearData(clsDiaryData.NewYear)
        Else
            searchCategoryNextDay()
            setYearData(clsDiaryData.CategoryNewYear)
        End If

        DisplayCalenderAndWeb()
        setBackColorBlue()
        setBackNextButton()
        ' Set after setBackNextButton so that the newest entry always leaves the Next button
        ' disabled, whatever that call decided.
        tsb1Next.Enabled = False
        setBNButton()
    End Sub

    ''' <summary>
    ''' Points both the calendar date and the clover date at dYMD, so the calendar display and the
    ''' selected date agree.
    ''' </summary>
    Private Sub setYearData(ByVal dYMD As Date)
        ' Val reads only the leading digits of the date's string form. A result of 1 is treated as
        ' no usable date, and today is used instead.
        Dim iYear As Integer = Val(dYMD.ToString)

        If iYear = 1 Then
            dYMD = Today
        End If


        clsDayDate.calenderYear = Year(dYMD)
        clsDayDate.calenderMonth = Month(dYMD)
        clsDayDate.calenderDay = Microsoft.VisualBasic.DateAndTime.Day(dYMD)
        clsDayDate.cloverYear = Year(dYMD)
        clsDayDate.cloverMonth = Month(dYMD)
        clsDayDate.cloverDay = Microsoft.VisualBasic.DateAndTime.Day(dYMD)
    End Sub

    ''' <summary>
    ''' Builds "year/MM" from the calendar date, padding the month to two digits, so calenderMonth 7
    ''' gives "/07" after the year.
    ''' </summary>
    Private Function DisplaySYM() As String
        Dim sData As String

        sData = clsDayDate.calenderYear.ToString
        sData &= "/"
        sData = sData & Microsoft.VisualBasic.Right("00" & clsDayDate.calenderMonth.ToString, 2)
        Return sData
    End Function

    ''' <summary>
    ''' Returns the first grid row whose id decodes to day iDay of the current clover month. The day
    ''' is recovered by removing the year part (cloverYear * iYearDataCNumber) and the month part
    ''' (cloverMonth * iMonthDataCNumber), then dividing by iDayDataCNumber and rounding with CInt.
    ''' When no row matches, it returns 0, which is the same value as a match on the first row.
    ''' </summary>
    Private Function RowCount(ByVal iDay As Integer) As Integer
        Dim i As Integer
        Dim iRetu As Integer
        Dim iDataNumber As Integer
        Dim iCurrntDay As Integer

        iRetu = 0
        For i = 0 To dgvOneMonthData.RowCount - 2
            iDataNumber = dgvOneMonthData.Item(0, i).Value
            iCurrntDay = iDataNumber - (clsDayDate.cloverYear * iYearDataCNumber)
            iCurrntDay = iCurrntDay - (clsDayDate.cloverMonth * iMonthDataCNumber)
            If iDay = CInt(iCurrntDay / iDayDataCNumber) Then
                iRetu = i
                Exit For
            End If
        Next

        Return iRetu
    End Function

    ''' <summary>
    ''' Loads up to five recent diary file names from keys File0 to File4 of section DataFolder in
    ''' the INI file, using the Win32 GetPrivateProfileString call and a 256-character buffer.
    ''' </summary>
    Private Sub getlstFileNameData()
        Dim KeyStr As String
        Dim iRet As Integer
        Dim iCount As Integer
        Dim strBuffer As New StringBuilder
        Dim sTmp As String

        Dim cbData As Integer

        strBuffer.Capacity = 256
        cbData = strBuffer.Capacity

        iCount = 0
        Do
            KeyStr = "File" & iCount.ToString
            iRet = GetPrivateProfileString("DataFolder", KeyStr, "", strBuffer, cbData, scloverINIFileName)
            sTmp = strBuffer.ToString
            ' Empty keys are skipped. When an earlier key was empty, the list holds fewer items
            ' than iCount, and Insert at that index would be out of range, so the name is appended
            ' instead.
            If sTmp <> "" Then
                If lstHIDFileName.Items.Count < iCount Then
                    lstHIDFileName.Items.Add(strBuffer.ToString)
                Else
                    lstHIDFileName.Items.Insert(iCount, strBuffer.ToString)
                End If
            End If

            iCount = iCount + 1

        Loop Until iCount > 4
    End Sub

    ''' <summary>
    ''' Shows the history list in the five recent-file menu items. Each item is first reset to its
    ''' number, so with fewer than five names the remaining items keep "1." to "5.".
    ''' </summary>
    Private Sub setlstFileName()
        Dim iCount As Integer

        iCount = lstHIDFileName.Items.Count

        tsmDiaryName1.Text = "1."
        tsmDiaryName2.Text = "2."
        tsmDiaryName3.Text = "3."
        tsmDiaryName4.Text = "4."
        tsmDiaryName5.Text = "5."

        ' Only the first five names are shown, even if the list holds more.
        If iCount > 5 Then
            iCount = 5
        End If

        Select Case iCount
            Case 1
                tsmDiaryName1.Text = lstHIDFileName.Items(0).ToString
            Case 2
                tsmDiaryName1.Text = lstHIDFileName.Items(0).ToString
                tsmDiaryName2.Text = lstHIDFileName.Items(1).ToString
            Case 3
                tsmDiaryName1.Text = lstHIDFileName.Items(0).ToString
                tsmDiaryName2.Text = lstHIDFileName.Items(1).ToString
                tsmDiaryName3.Text = lstHIDFileName.Items(2).ToString
            Case 4
                tsmDiaryName1.Text = lstHIDFileName.Items(0).ToString
                tsmDiaryName2.Text = lstHIDFileName.Items(1).ToString
                tsmDiaryName3.Text = lstHIDFileName.Items(2).ToString
                tsmDiaryName4.Text = lstHIDFileName.Items(3).ToString
            Case 5
                tsmDiaryName1.Text = lstHIDFileName.Items(0).ToString
                tsmDiaryName2.Text = lstHIDFileName.Items(1).ToString
                tsmDiaryName3.Text = lstHIDFileName.Items(2).ToString
                tsmDiaryName4.Text = lstHIDFileName.Items(3).ToString
                tsmDiaryName5.Text = lstHIDFileName.Items(4).ToString
        End Select
    End Sub

    ''' <summary>
    ''' Saves the history list back to File0 to File4. With three names, File0 to File2 get the
    ''' names and File3 and File4 are blanked below.
    ''' </summary>
    Private Sub setHistoryList(ByVal scloverINIFile As String)
        Dim iLstCount As Integer
        Dim KeyStr As String
        Dim iCount As Integer
        Dim iRet As Integer

        iLstCount = lstHIDFileName.Items.Count
        iCount = 0

        ' The loop stops after five writes even when the list holds more names.
        Do While iLstCount > 0
            KeyStr = "File" & iCount.ToString
            iRet = WritePrivateProfileString("DataFolder", KeyStr, lstHIDFileName.Items(iCount).ToString, scloverINIFile)

            iCount = iCount + 1
            iLstCount = iLstCount - 1

            If iCount > 4 Then
                Exit Do
            End If

        Loop

        ' When fewer than five entries were written, the keys after them up to File4 are written
        ' empty.
        If iCount <= 4 Then
            Do Until iCount > 4
                KeyStr = "File" & iCount.ToString
                iRet = WritePrivateProfileString("DataFolder", KeyStr, "", scloverINIFile)
                iCount = iCount + 1
            Loop
        End If
    End Sub


    Private Sub tsbOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbOpen.Click
        setOpenDiaryFile()
    End Sub

    Private Sub tsmOpenDiary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmOpenDiary.Click
        setOpenDiaryFile()
    End Sub

    ''' <summary>
    ''' Opens another .hid file chosen by the user. The current data and both display forms are
    ''' closed before the dialog appears. That means cancelling, or picking the file already open,
    ''' returns after those closes have happened and without makecloverScreen.
    ''' </summary>
    Private Sub setOpenDiaryFile()
        CloseDiaryData()
        tsslblOperation.Text = "「思いつきノート」ファイルを開きます"
        frmDisplayAll.Close()
        frmDisplayAll.Close()
        frmDisplay.Close()

        With ofdDiaryFile
            .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            .FileName = ""
            .Filter = "hidファイル(*.hid)|*.hid"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Compared with "/" read as "\", so a path spelled either way matches.
                If .FileName.Replace("/", "\") = (sDiaryDataFolderName & "\clover_diary.hid").Replace("/", "\") Then
                    MessageBox.Show("現在　開いている「思いつきノート」です", "思いつきノート", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    tsslblOperation.Text = ""
                    Exit Sub
                End If
                ' setDiaryData loads from sDiaryDataHIDFileName, so the name must be stored before
                ' that call.
                sDiaryDataHIDFileName = .FileName
                setDiaryData()
            Else
                Exit Sub
            End If
        End With
        makecloverScreen()
        setBackNextButton()
        tsslblOperation.Text = ""
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' setPathData is called even for an empty name. Only a non-empty name is put at the top of the
    ''' history and shown in the menu. A name already in the list is inserted again, not moved.
    ''' </summary>
    Private Sub setOpenDataFileName(ByVal sDataFileName As String)
        clsDiaryData.setPathData(sDataFileName)
        If sDataFileName <> "" Then
            lstHIDFileName.Items.Insert(0, sDataFileName)
            setlstFileName()
            lblDiaryWD.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' The calendar selection must match the status-bar date before stepping; CheckCalender shows
    ''' its own message when it does not.
    ''' </summary>
    Private Sub tsb1Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb1Next.Click
        If CheckCalender() = False Then
            Exit Sub
        End If

        ' checkDisplayCategory() returning True means no category filter is in effect, so a plain
        ' one-row step is used.
        If checkDisplayCategory() = True Then
            NextButton()
        Else
            NextButtonCategory()
        End If

        setBackColorBlue()
        InitLinkData()

    End Sub

    Private Sub tsb1Back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsb1Back.Click
        If CheckCalender() = False Then
            Exit Sub
        End If

        If checkDisplayCategory() = True Then
            BackButton()
        Else
            BackButtonCategory()
        End If

        setBackColorBlue()
        InitLinkData()
    End Sub

    ''' <summary>
    ''' Steps to the previous entry and displays it. The cursor is moved by oneCommentBack before
    ''' moveMessage reads it.
    ''' </summary>
    Private Sub BackButton()
        setLinkListClear()
        Cursor = Cursors.WaitCursor

        tsslblOperation.Text = ""
        oneCommentBack()
        moveMessage(clsDiaryData.GridViewRowCount)
        setBackNextButton()
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Moves the shared row cursor back by one. Before row 0, it leaves for earlier months and then
    ''' lands on the last entry row.
    ''' </summary>
    Private Sub oneCommentBack()
        clsDiaryData.GridViewRowCount = clsDiaryData.GridViewRowCount - 1
        If clsDiaryData.GridViewRowCount <= -1 Then
            ' Months with no entries (RowCount of 1 or less) are skipped. For example, stepping
            ' back from row 0 into a month whose grid has RowCount 4 lands on row 2.
            Do
                OneMonthBackCalendar()
            Loop Until dgvOneMonthData.RowCount > 1

            clsDiaryData.GridViewRowCount = dgvOneMonthData.RowCount - 2
        End If
    End Sub

    Private Sub BackButtonCategory()
        Cursor = Cursors.WaitCursor

        tsslblOperation.Text = ""
        oneCommntBackCategory()
        moveMessage(clsDiaryData.GridViewRowCount)
        setBackNextButton()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Steps back to the previous row whose category passes the filter, crossing into earlier
    ''' months as needed. Although named iYear, the variable holds the whole row id.
    ''' </summary>
    Private Sub oneCommntBackCategory()
        Dim sCategoryWord As String
        Dim bDisplay As Boolean
        Dim iRowCount As Integer
        Dim iYear As Integer

        sCategoryWord = ""
        bDisplay = False
        iRowCount = clsDiaryData.GridViewRowCount
        iYear = dgvOneMonthData.Item(0, iRowCount).Value
        ' At or before CategoryOldYearNumber there is no earlier matching entry, so the cursor
        ' stays where it is.
        If iYear <= clsDiaryData.CategoryOldYearNumber Then
            Exit Sub
        End If
        iRowCount = iRowCount - 1
        Do
            While iRowCount >= 0
                iYear = dgvOneMonthData.Item(0, iRowCount).Value
                ' Passing the oldest matching id records this row as the cursor, but the category
                ' test below still decides whether the search stops here.
                If iYear <= clsDiaryData.CategoryOldYearNumber Then
                    clsDiaryData.GridViewRowCount = iRowCount
                End If

                sCategoryWord = dgvOneMonthData.Item(4, iRowCount).Value.ToString
                bDisplay = checkDisplayCategory(sCategoryWord)
                If bDisplay = True Then
                    clsDiaryData.GridViewRowCount = iRowCount
                    Exit While
                Else
                    iRowCount = iRowCount - 1
                End If
            End While

            ' The month ran out without a match. The search moves to the previous month that has
            ' entries and restarts from its last row, stopping at once if that row is already at
            ' or before the oldest matching id.
            If iRowCount <= -1 Then
                Do
                    OneMonthBackCalendar()
                Loop Until dgvOneMonthData.RowCount > 1
                iRowCount = dgvOneMonthData.RowCount - 2
                iYear = dgvOneMonthData.Item(0, iRowCount).Value
                If iYear <= clsDiaryData.CategoryOldYearNumber Then
                    clsDiaryData.GridViewRowCount = iRowCount
                    Exit Sub
                End If

            End If
        Loop Until bDisplay = True
    End Sub


    ''' <summary>
    ''' Steps to the next entry and displays it. This is the forward counterpart of BackButton.
    ''' </summary>
    Private Sub NextButton()
        setLinkListClear()
        Cursor = Cursors.WaitCursor

        tsslblOperation.Text = ""
        oneCommentNext()
        moveMessage(clsDiaryData.GridViewRowCount)
        setBackNextButton()
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Moves the cursor forward by one. Past the last entry row, it advances to the first later
    ''' month that has entries and lands on its row 0.
    ''' </summary>
    Private Sub oneCommentNext()
        clsDiaryData.GridViewRowCount = clsDiaryData.GridViewRowCount + 1
        If clsDiaryData.GridViewRowCount > dgvOneMonthData.RowCount - 2 Then
            Do
                OneMonthNextCalendar()
            Loop Until dgvOneMonthData.RowCount > 1

            clsDiaryData.GridViewRowCount = 0
        End If

    End Sub


    Private Sub NextButtonCategory()
        Cursor = Cursors.WaitCursor
        tsslblOperation.Text = ""
        oneCommentNextCategory()
        moveMessage(clsDiaryData.GridViewRowCount)
        setBackNextButton()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Steps forward to the next row whose category passes the filter. It mirrors
    ''' oneCommntBackCategory, with CategoryNewYearNumber as the newest matching id.
    ''' </summary>
    Private Sub oneCommentNextCategory()
        Dim sCategoryWord As String
        Dim bDisplay As Boolean
        Dim iRowCount As Integer
        Dim iYear As Integer

        sCategoryWord = ""
        bDisplay = False
        iRowCount = clsDiaryData.GridViewRowCount

        iYear = dgvOneMonthData.Item(0, iRowCount).Value
        ' At or after the newest matching id there is nothing later, so the cursor is left
        ' unchanged.
        If iYear >= clsDiaryData.CategoryNewYearNumber Then
            Exit Sub
        End If

        iRowCount = iRowCount + 1

        Do
            While iRowCount <= dgvOneMonthData.RowCount - 2
                iYear = dgvOneMonthData.Item(0, iRowCount).Value

                If iYear >= clsDiaryData.CategoryNewYearNumber Then
                    clsDiaryData.GridViewRowCount = iRowCount
                End If

                sCategoryWord = dgvOneMonthData.Item(4, iRowCount).Value.ToString
                bDisplay = checkDisplayCategory(sCategoryWord)
                If bDisplay = True Then
                    clsDiaryData.GridViewRowCount = iRowCount
                    Exit While
                Else
                    iRowCount = iRowCount + 1
                End If

            End While

            ' The month ran out without a match. The search moves to the next month that has
            ' entries and restarts at row 0, stopping if that row is already at or past the newest
            ' matching id.
            If iRowCount > dgvOneMonthData.RowCount - 2 Then
                Do
                    OneMonthNextCalendar()
                Loop Until dgvOneMonthData.RowCount > 1
                iRowCount = 0
                iYear = dgvOneMonthData.Item(0, iRowCount).Value
                If iYear >= clsDiaryData.CategoryNewYearNumber Then
                    clsDiaryData.GridViewRowCount = iRowCount
                    Exit Sub
                End If
            End If
        Loop Until bDisplay = True
    End Sub

    ''' <summary>
    ''' Displays the entry in row iGridViewRowCount. The day is decoded from the row id the same way
    ''' RowCount does it, using the calendar year and month. The calendar is then redrawn, and the
    ''' clover date is copied from the calendar date before the entry and its one-line plan are
    ''' shown.
    ''' </summary>
    Private Sub moveMessage(ByVal iGridViewRowCount As Integer)
        Dim iYear, iMonth, iDay As Integer

        iYear = clsDayDate.calenderYear * iYearDataCNumber
        iMonth = clsDayDate.calenderMonth * iMonthDataCNumber

        iDay = dgvOneMonthData.Item(0, iGridViewRowCount).Value
        clsDayDate.calenderDay = CInt((iDay - iYear - iMonth) / iDayDataCNumber)
        makeMonthCalender()
        setcloverDatatoCalender()
        setCalenderDateTocloverDate()
        OneDayDataWeb(iGridViewRowCount)

        ' The row's date column is converted with CDate and formatted as a short date ("d") for
        ' loadOneLinePlan.
        loadOneLinePlan(Format(CDate(dgvOneMonthData.Item(1, iGridViewRowCount).Value), "d"))

        Refresh()
    End Sub

    ''' <summary>
    ''' Copies the calendar date into the clover date and writes it to the status bar. CheckCalender
    ''' later compares that status-bar text against the calendar.
    ''' </summary>
    Private Sub setCalenderDateTocloverDate()
        clsDayDate.cloverYear = clsDayDate.calenderYear
        clsDayDate.cloverMonth = clsDayDate.calenderMonth
        clsDayDate.cloverDay = clsDayDate.calenderDay


        tsslblSelectDateData.Text = Format(clsDayDate.cloverDate, "d")
    End Sub


    ''' <summary>
    ''' Shows the first entry of the clicked day. When a category filter is active, it skips forward
    ''' to the first row whose category passes.
    ''' </summary>
    Private Sub tsbDisplayFB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDisplayFB.Click
        Dim sCategoryWord As String
        Dim bDisplay As Boolean
        Dim iRowCount As Integer

        If CheckCalender() = False Then
            Exit Sub
        End If

        DayClick()
        ' Read after DayClick, which sets the day's first row, so the search below starts on this day.
        iRowCount = clsDiaryData.GridViewRowCount

        If checkDisplayCategory() = False Then
            Do
                sCategoryWord = dgvOneMonthData.Item(4, iRowCount).Value.ToString
                bDisplay = checkDisplayCategory(sCategoryWord)
                If bDisplay = True Then
                    Exit Do
                Else
                    iRowCount = iRowCount + 1
                End If
            Loop Until bDisplay = True
        End If

        moveMessage(iRowCount)
        ' Disabling this button marks that one specific row is on screen. clearDateData and
        ' DiaryWrite rely on that to act on the row directly, without asking which entry.
        tsbDisplayFB.Enabled = False
        setBackColorBlue()
        setBackNextButton()
        InitLinkData()
    End Sub

    ''' <summary>
    ''' Returns False, after telling the user to click a calendar date, when the status-bar date
    ''' differs from the calendar's date. Both values are compared as Date after the status text is
    ''' parsed.
    ''' </summary>
    Private Function CheckCalender() As Boolean
        Dim sCloverDateData As Date
        Dim b As Boolean

        b = True

        sCloverDateData = Format(CDate(tsslblSelectDateData.Text), "d")
        If sCloverDateData <> clsDayDate.calenderDate Then
            MessageBox.Show("カレンダーの日付をクリックしてください", "思いつきノート", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            b = False
        End If

        Return b

    End Function

    ''' <summary>
    ''' When the check fails, the erase button is hidden and nothing is cleared.
    ''' </summary>
    Private Sub tsbErase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbErase.Click
        If CheckCalender() = False Then
            tsbErase.Visible = False
            Exit Sub
        End If
        clearDateData()
        setLinkListClear()
    End Sub

    Private Sub clearDateData()
        Dim iRowCount As Integer

        iRowCount = clsDiaryData.GridViewRowCount

        ' A single selected entry is cleared directly. When several entries share the day, the
        ' user picks one, and the row listed at its index (lstDayRows) is cleared.
        If iDayDataCount >= 1 And tsbDisplayFB.Enabled = False Then
            clearDayData(iRowCount)
        ElseIf iDayDataCount > 1 And tsbDisplayFB.Enabled = True Then
            If dlgSelectBox.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim iSelect As Integer
                iSelect = dlgSelectBox.lsbTitiles.SelectedIndex
                If iSelect <> -1 Then
                    iRowCount = lstDayRows(iSelect)
                    tsbDisplayFB.Enabled = False
                    OneDayDataWeb(iRowCount)
                    clearDayData(iRowCount)
                    clsDiaryData.GridViewRowCount = iRowCount
                End If
            Else
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, with No as the default button, then moves the row to the dustbin and
    ''' removes it. The month is then saved and reloaded. The scan only confirms that the row's id
    ''' is present in the grid; the row removed is always iGridViewRowCount.
    ''' </summary>
    Private Sub clearDayData(ByVal iGridViewRowCount As Integer)
        Dim iRowCount As Integer
        Dim iDate As Integer
        Dim sMessage As String

        iDate = dgvOneMonthData.Item(0, iGridViewRowCount).Value
        iRowCount = 0
        sMessage = "この日(" & Format(clsDayDate.cloverDate, "yyyy/MM/dd") & ")のデータを消去します。" & Chr(13) + Chr(10) & "『" & dgvOneMonthData.Item(3, iGridViewRowCount).Value & "』"
        If MessageBox.Show(sMessage, "消去確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.Yes Then
            While iRowCount <= dgvOneMonthData.RowCount - 2
                If iDate = CInt(dgvOneMonthData.Item(0, iRowCount).Value) Then
                    stockDatatoDust(iGridViewRowCount)
                    dgvOneMonthData.Rows.RemoveAt(iGridViewRowCount)
                    ' Setting the flag makes the saveMonthData call below actually write the file.
                    lblChangFlag.Text = "True"
                    Exit While
                End If
                iRowCount = iRowCount + 1
            End While
            saveMonthData()
            ' After saving, all month data is reloaded and the oldest and newest dates are
            ' searched again, so navigation limits reflect the removal.
            clearMonthDatatoAll()
            LoadMonthDataToAll()
            searchBackAndNewDay()
            setBackNextButton()
            DisplayDayWeb()
            CleariDayBold(clsDayDate.cloverDay)

            iGridViewRowCount = RowCount(clsDayDate.cloverDay)
        End If

        ' No entries left on the day means there is nothing to step from, so both step buttons are
        ' disabled.
        If iDayDataCount = 0 Then
            tsb1Back.Enabled = False
            tsb1Next.Enabled = False
        End If

        setBackNextButton()
        setBNButton()
        ' The flag is cleared, so a later save needs a new change to set it again.
        lblChangFlag.Text = ""
    End Sub

    ''' <summary>
    ''' Appends row i to the dustbin text in the same block format saveMonthData uses. It then
    ''' rewrites Dustbin.txt in the diary data folder with the whole accumulated text, in the
    ''' encoding chosen by sCharCode.
    ''' </summary>
    Private Sub stockDatatoDust(ByVal i As Integer)
        Dim sdat As String
        Dim sDustbinFolder As String
        sDustbinFolder = sDiaryDataFolderName

        sdat = ""
        sdat &= ">dat" & Chr(13) + Chr(10)
        sdat &= dgvOneMonthData.Item(1, i).Value & Chr(13) + Chr(10)
        sdat &= ">ctm" & Chr(13) + Chr(10)
        sdat &= dgvOneMonthData.Item(2, i).Value & Chr(13) + Chr(10)
        sdat &= ">tit" & Chr(13) + Chr(10)
        sdat &= dgvOneMonthData.Item(3, i).Value & Chr(13) + Chr(10)
        sdat &= ">ctg" & Chr(13) + Chr(10)
        sdat &= dgvOneMonthData.Item(4, i).Value & Chr(13) + Chr(10)
        sdat &= ">con" & Chr(13) + Chr(10)
        sdat &= dgvOneMonthData.Item(5, i).Value & Chr(13) + Chr(10)
        sdat &= "<" & Chr(13) + Chr(10)

        Me.txtDustbin.Text &= sdat

        Try
            Select Case sCharCode
                Case "Default"
                    My.Computer.FileSystem.WriteAllText((sDustbinFolder & "\Dustbin.txt"), txtDustbin.Text, False, System.Text.Encoding.Default)
                Case "UTF-8"
                    My.Computer.FileSystem.WriteAllText((sDustbinFolder & "\Dustbin.txt"), txtDustbin.Text, False, System.Text.Encoding.UTF8)
                Case "Unicode"
                    My.Computer.FileSystem.WriteAllText((sDustbinFolder & "\Dustbin.txt"), txtDustbin.Text, False, System.Text.Encoding.Unicode)
                Case Else
                    My.Computer.FileSystem.WriteAllText((sDustbinFolder & "\Dustbin.txt"), txtDustbin.Text, False, System.Text.Encoding.Default)
            End Select

            ' The dustbin button and its separator are shown only while the dustbin text is
            ' non-empty. A write error skips this step, because the catch below ignores the
            ' exception silently.
            If txtDustbin.Text <> "" Then
                tsbDustbin.Visible = True
                ToolStripSeparator11.Visible = True
            Else
                tsbDustbin.Visible = False
                ToolStripSeparator11.Visible = False
            End If
        Catch ex As Exception
        End Try

    End Sub


    ''' <summary>
    ''' When the check fails, the write button is hidden and nothing is written.
    ''' </summary>
    Private Sub tsbWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbWrite.Click
        If CheckCalender() = False Then
            tsbWrite.Visible = False
            Exit Sub
        Else
            DiaryWrite()
        End If
    End Sub

    ''' <summary>
    ''' Continues writing into the entry at the shared row cursor. A cursor of -1 means no date is
    ''' selected.
    ''' </summary>
    Private Sub DiaryWrite()
        Dim iRowCount As Integer

        iRowCount = clsDiaryData.GridViewRowCount
        If iRowCount <> -1 Then
            Try
                ' Same selection rule as clearDateData: the row listed at the dialog's index.
                If iDayDataCount >= 1 And tsbDisplayFB.Enabled = False Then
                    ContinueWrite(iRowCount)
                ElseIf iDayDataCount > 1 And tsbDisplayFB.Enabled = True Then
                    If dlgSelectBox.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        Dim iSelect As Integer
                        iSelect = dlgSelectBox.lsbTitiles.SelectedIndex
                        If iSelect <> -1 Then
                            iRowCount = lstDayRows(iSelect)
                            tsbDisplayFB.Enabled = False
                            OneDayDataWeb(iRowCount)
                            ContinueWrite(iRowCount)
                            clsDiaryData.GridViewRowCount = iRowCount
                        End If
                    Else
                        Exit Sub
                    End If
                End If

                ' Rebuilds the per-date id counts from the grid after writing, then refreshes the
                ' Back and Next buttons.
                makeDateGVIDCount(dgvOneMonthData)
                setBackNextButton()
            Catch ex As Exception
                MessageBox.Show("記事の書き込みにエラーです", "書き込みエラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            MessageBox.Show("日付が特定できませんでした。書かれる日付をクリックしてください。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

End Class
