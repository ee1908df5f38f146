' Handles writing diary notes, keeping the month and all-entries grids in step, and saving
' settings when the form closes. ContinueWrite and NewWriteNote fill the modal frmNote and show
' it. After it closes, afterWriteNote acts only when lblChangFlag reads "True": it saves the
' month, swaps that month's rows in dgvDisplayDataAll for fresh copies from dgvOneMonthData, and
' redraws the day. On FormClosing, CloseDiaryData runs before CloseDiaryFile, and both write
' INI-style keys through WritePrivateProfileString. The rest covers embedded browser links,
' back/next navigation state and the style menu.
Imports System.Text
Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Partial Public Class frmDiary
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens frmNote to edit the existing entry at grid row iGridViewRowCount. Column 3 holds the
    ''' title, column 4 the category and column 5 the comment.
    ''' </summary>
    Private Sub ContinueWrite(ByVal iGridViewRowCount As Integer)
        Dim dtmDiaryMonth As Date
        Dim sCommentData As String

        sCommentData = ""

        ' CDate throws if the status label does not hold a parsable date, so the label must
        ' already show a valid date before this call.
        dtmDiaryMonth = CDate(tsslblSelectDateData.Text)

        ' If the label and clsDayDate.cloverDate disagree, the calendar year, month and day are
        ' reset from the label. The label is then rewritten from cloverDate, so both end up in the
        ' same "d" short-date format.
        If Format(clsDayDate.cloverDate, "d") <> tsslblSelectDateData.Text Then
            clsDayDate.calenderYear = Year(dtmDiaryMonth)
            clsDayDate.calenderMonth = Month(dtmDiaryMonth)
            clsDayDate.calenderDay = Microsoft.VisualBasic.Day(dtmDiaryMonth)
        End If

        tsslblSelectDateData.Text = Format(clsDayDate.cloverDate, "d")

        sCommentData = dgvOneMonthData.Item(5, iGridViewRowCount).Value

        ' Only &lt; and &gt; are turned back into < and >. Other entities stay as they are in the
        ' text box.
        sCommentData = Replace(sCommentData, "&lt;", "<")
        sCommentData = Replace(sCommentData, "&gt;", ">")

        ' An empty title is written back into the grid cell itself, so the default title stays in
        ' the month data even if the note is not saved.
        If dgvOneMonthData.Item(3, iGridViewRowCount).Value = "" Then
            dgvOneMonthData.Item(3, iGridViewRowCount).Value = "無題"
        End If
        With My.Forms.frmNote
            .Text = "記事を書く --- " & tsslblSelectDateData.Text
            .tsslblNowDate.Text = " " & Now()
            .tslblCharCodeName.Text = sCharCode

            .lblDate.Text = tsslblSelectDateData.Text
            .txtTitle.Text = dgvOneMonthData.Item(3, iGridViewRowCount).Value
            .txtComment.Text = sCommentData
            .txtCategory.Text = dgvOneMonthData.Item(4, iGridViewRowCount).Value
            ' The row index travels to frmNote as label text. NewWriteNote sets it to "", which is
            ' how a new entry is told apart from an edit.
            .lbliGridRow.Text = iGridViewRowCount.ToString
            ' ShowDialog is modal, so afterWriteNote below runs only after the note window has
            ' closed.
            .ShowDialog()
        End With
        afterWriteNote()
        setBackNextButton()
    End Sub

    ''' <summary>
    ''' Starts a blank note for the selected date. Nothing happens when no diary data folder is
    ''' open.
    ''' </summary>
    Private Sub NewWriteNote()

        If sDiaryDataFolderName = "" Then
            Exit Sub
        End If
        With My.Forms.frmNote
            .Text = "記事を書く --- " & tsslblSelectDateData.Text
            .lblDate.Text = tsslblSelectDateData.Text
            .lbliGridRow.Text = ""
            .tsslblNowDate.Text = " " & Now()
            .tslblCharCodeName.Text = sCharCode
            .ShowDialog()
        End With
        afterWriteNote()
        setBackNextButton()
    End Sub

    ''' <summary>
    ''' Runs after a note window closes. It does nothing unless lblChangFlag is "True", and it
    ''' resets both lblChangFlag and lblDiaryWD at the end, so each change is applied only once.
    ''' </summary>
    Private Sub afterWriteNote()

        Dim b As Integer

        If lblChangFlag.Text = "True" Then
            ' The month grid is renumbered before saveMonthData. clearMonthDatatoAll must then run
            ' before LoadMonthDataToAll, or the month's rows would appear twice in
            ' dgvDisplayDataAll.
            makeDateGVIDCount(dgvOneMonthData)
            saveMonthData()
            clearMonthDatatoAll()
            LoadMonthDataToAll()
            searchBackAndNewDay()
            setBackNextButton()
            tsbWrite.Visible = True
            tsbErase.Visible = True
            tsmDiaryEditing.Enabled = True
            tsmDiaryClear.Enabled = True

            ' lblBoxs is scanned at indexes 0 to 41. The first label with a blue background marks
            ' the selected day: it is made bold, and its text becomes cloverDay.
            For b = 0 To 41
                With lblBoxs(b)
                    If .BackColor = Color.Blue Then
                        .Font = New Font("MS UI Gothic", 9, FontStyle.Bold)
                        clsDayDate.cloverDay = CInt(.Text)
                        Exit For
                    End If
                End With
            Next

            Dim iRowCount As Integer
            ' The new or edited entry is found again by matching lblDiaryWD against column 2. If
            ' no row matches, the day view is shown instead of a single entry.
            iRowCount = getGridViewRowCount()
            clsDiaryData.GridViewRowCount = iRowCount
            If iRowCount <> -1 Then
                OneDayDataWeb(iRowCount)
            Else
                DisplayDayWeb()
            End If
            lblChangFlag.Text = ""
            lblDiaryWD.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Returns the index of the first dgvOneMonthData row whose column 2 equals lblDiaryWD, or -1.
    ''' For example, with RowCount 4, rows 0 to 2 are checked; on no match the loop leaves i at 3,
    ''' which is greater than 2, so -1 is returned. The final grid row is never examined.
    ''' </summary>
    Private Function getGridViewRowCount() As Integer

        Dim i As Integer
        Dim rowcount As Integer

        For i = 0 To dgvOneMonthData.RowCount - 2
            ' Value.ToString throws if a checked cell is Nothing.
            If lblDiaryWD.Text = dgvOneMonthData.Item(2, i).Value.ToString Then
                rowcount = i
                Exit For
            End If
        Next
        If i > dgvOneMonthData.RowCount - 2 Then
            rowcount = -1
        End If
        Return rowcount

    End Function


    ''' <summary>
    ''' Removes from dgvDisplayDataAll every row whose column 0 key lies in the half-open range from
    ''' the current calendar month up to the next one. The keys are built as year * iYearDataCNumber
    ''' + month * iMonthDataCNumber, the same formula used for lLowDate.
    ''' </summary>
    Private Sub clearMonthDatatoAll()
        Dim i As Integer
        Dim lLowDate As Integer
        Dim lHighData As Integer

        Dim lClearData As Integer

        If lblChangFlag.Text = "True" Then
            i = 0
            ' December wraps around: the upper bound becomes (year + 1) * iYearDataCNumber + 1 *
            ' iMonthDataCNumber, which is the first month of the next year.
            If clsDayDate.calenderMonth = 12 Then
                lHighData = (clsDayDate.calenderYear + 1) * iYearDataCNumber + 1 * iMonthDataCNumber
            Else
                lHighData = clsDayDate.calenderYear * iYearDataCNumber + (clsDayDate.calenderMonth + 1) * iMonthDataCNumber
            End If
            lLowDate = clsDayDate.calenderYear * iYearDataCNumber + clsDayDate.calenderMonth * iMonthDataCNumber

            If dgvDisplayDataAll.RowCount - 1 >= 0 Then
                ' The grid is sorted ascending on column 1 first, so the removal loop walks the
                ' rows in that order.
                dgvDisplayDataAll.Sort(dgvDisplayDataAll.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
                ' i advances only when a row is kept. After RemoveAt, the next row shifts into
                ' index i and is tested on the next pass. The final row is never examined.
                Do While (i < dgvDisplayDataAll.RowCount - 1)
                    lClearData = dgvDisplayDataAll.Item(0, i).Value
                    If lClearData >= lLowDate And lClearData < lHighData Then
                        dgvDisplayDataAll.Rows.RemoveAt(i)
                    Else
                        i = i + 1

                    End If
                Loop
            End If
        End If
    End Sub
    ''' <summary>
    ''' Appends a copy of each month-grid row, skipping the final row, to dgvDisplayDataAll, then
    ''' renumbers that grid with makeDateGVIDCount.
    ''' </summary>
    Private Sub LoadMonthDataToAll()
        Dim i As Integer

        For i = 0 To dgvOneMonthData.RowCount - 2
            DataLoaddgv(i, dgvOneMonthData, dgvDisplayDataAll)
        Next
        makeDateGVIDCount(dgvDisplayDataAll)
    End Sub

    ''' <summary>
    ''' Copies cells 0 to 5 of row irow from one grid to a new row at the end of another. The grids
    ''' are passed As Object, so Item and Rows are resolved late-bound at run time, and both grids
    ''' need at least six columns.
    ''' </summary>
    Public Sub DataLoaddgv(ByVal irow As Integer, ByVal sdgvObject As Object, _
                                ByVal ddgvObject As Object)
        Dim istr(5) As String

        istr(0) = sdgvObject.Item(0, irow).Value
        istr(1) = sdgvObject.Item(1, irow).Value
        istr(2) = sdgvObject.Item(2, irow).Value
        istr(3) = sdgvObject.Item(3, irow).Value
        istr(4) = sdgvObject.Item(4, irow).Value
        istr(5) = sdgvObject.Item(5, irow).Value

        ddgvObject.Rows.Add(istr)

    End Sub

    Private Sub tsbNewWrite_Click(sender As Object, e As EventArgs) Handles tsbNewWrite.Click


        ' A new note is offered only if both checkcloverData and CheckCalender pass.
        If checkcloverData() = False Then
            Exit Sub
        End If
        If CheckCalender() = False Then
            Exit Sub
        End If
        NewWriteNote()
    End Sub
    ''' <summary>
    ''' Settings are saved whenever the form closes, including through tsmEND. Diary data is written
    ''' first, then the application INI entries.
    ''' </summary>
    Private Sub frmDiary_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CloseDiaryData()
        CloseDiaryFile()
    End Sub

    ''' <summary>
    ''' Returns True only when the application INI file exists. Any exception from the existence
    ''' check is swallowed and reported as False.
    ''' </summary>
    Private Function checkINIFile(ByVal sIniFileName As String) As Boolean
        Dim bIniExists As Boolean
        Dim bIniOK As Boolean
        Dim ex As Exception

        '//INIファイル名チェック
        bIniExists = False
        bIniOK = False
        Try
            bIniExists = My.Computer.FileSystem.FileExists(scloverINIFileName)
            If bIniExists Then
                bIniOK = True
            End If
        Catch ex
        End Try
        Return bIniOK

    End Function

    ''' <summary>
    ''' Returns True only when the diary's HID settings file exists. An exception is treated as a
    ''' missing file.
    ''' </summary>
    Private Function checkHIDFile(ByVal sHidFileName As String) As Boolean
        Dim bHidExists As Boolean
        Dim bHidOK As Boolean
        Dim ex As Exception

        bHidExists = False
        bHidOK = False
        Try
            bHidExists = My.Computer.FileSystem.FileExists(sDiaryDataHIDFileName)
            If bHidExists Then
                bHidOK = True
            End If
        Catch ex

        End Try
        Return bHidOK

    End Function
    ''' <summary>
    ''' Saves application-wide settings to the INI file: the page-button state, the recent data-file
    ''' list, the window geometry, the font size and the version. It exits without writing anything
    ''' if the exe folder, INI file, data folder or HID file is absent.
    ''' </summary>
    Private Sub CloseDiaryFile()
        Dim sAP As String
        Dim iStyleDump As Integer
        Dim i As Integer
        Dim iListCount As Integer

        sAP = "FormStyle"
        iStyleDump = 0
        If scloverExeFolderName = "" Then
            Exit Sub
        End If

        If checkINIFile(scloverINIFileName) = False Then Exit Sub
        If sDiaryDataFolderName = "" Then
            Exit Sub
        End If
        If checkHIDFile(sDiaryDataHIDFileName) = False Then
            Exit Sub
        End If
        iStyleDump = WritePrivateProfileString("SetDataS", "BNButton", tsbPageButton.Checked, scloverINIFileName)
        ' If no recent files are listed, the current HID file is added, so File0 always gets a
        ' value.
        If lstHIDFileName.Items.Count = 0 Then
            lstHIDFileName.Items.Insert(0, sDiaryDataHIDFileName)
        End If
        iListCount = lstHIDFileName.Items.Count
        i = 0
        ' Writes at most five entries, File0 to File4. For example, with three listed files, File0
        ' to File2 are written and the loop ends with i = 3.
        Do While iListCount > 0

            iStyleDump = WritePrivateProfileString("DataFolder", "File" & i.ToString, _
                lstHIDFileName.Items(i).ToString, scloverINIFileName)
            i = i + 1
            iListCount = iListCount - 1
            If i > 4 Then
                Exit Do
            End If
        Loop
        ' When fewer than five files were written, the keys from File{i} through File4 are blanked
        ' so older entries do not remain.
        If i <= 4 Then
            Do While i <= 4
                iStyleDump = WritePrivateProfileString("DataFolder", "File" & i.ToString, "", scloverINIFileName)
                i = i + 1
            Loop
        End If

        ' Size and position are stored only in the Normal state, so a maximized or minimized
        ' window does not overwrite the saved geometry.
        Select Case Me.WindowState
            Case FormWindowState.Normal
                iStyleDump = WritePrivateProfileString(sAP, "WidthSize", CStr(Me.Width), scloverINIFileName)
                iStyleDump = WritePrivateProfileString(sAP, "HeightSize", CStr(Me.Height), scloverINIFileName)
                iStyleDump = WritePrivateProfileString(sAP, "TopPosition", CStr(Me.Top), scloverINIFileName)
                iStyleDump = WritePrivateProfileString(sAP, "LeftPosition", CStr(Me.Left), scloverINIFileName)
        End Select

        iStyleDump = WritePrivateProfileString("FontSize", "FontSize", lblWebFontSize.Text, scloverINIFileName)
        iStyleDump = WritePrivateProfileString("SoftData", "Version", My.Application.Info.Version.ToString, scloverINIFileName)


    End Sub
    ''' <summary>
    ''' Saves per-diary data: the memo text, category list, date range, web style, font size,
    ''' version and title. The calendar font goes to the application INI even when no diary folder
    ''' is open, because it is written before the folder and HID checks.
    ''' </summary>
    Private Sub CloseDiaryData()
        Dim sAP As String
        Dim sADT As String
        Dim iStyleDump As Integer

        Dim i As Integer

        sADT = "DiaryData"
        sAP = clsDiaryData.StyleFolder
        If scloverExeFolderName = "" Then
            Exit Sub
        End If

        If checkINIFile(scloverINIFileName) = False Then Exit Sub

        iStyleDump = WritePrivateProfileString("FontSize", "CalenderFontName", CalenderFont.Name, scloverINIFileName)
        iStyleDump = WritePrivateProfileString("FontSize", "CalenderFontSize", CalenderFont.Size, scloverINIFileName)

            If sDiaryDataFolderName = "" Then
                Exit Sub
            End If
            If checkHIDFile(sDiaryDataHIDFileName) = False Then
                Exit Sub
            End If
        Try
            If sDiaryDataFolderName <> "" Then
                ' The memo file is rewritten only when the text differs from sMemo, using the
                ' encoding named by sCharCode. Unrecognised names fall back to Encoding.Default.
                If txtMemo.Text <> sMemo Then
                    Try
                        Select Case sCharCode
                            Case "Default"
                                My.Computer.FileSystem.WriteAllText(sDiaryDataFolderName & "\Memo.txt", txtMemo.Text, False, System.Text.Encoding.Default)
                            Case "UTF-8"
                                My.Computer.FileSystem.WriteAllText(sDiaryDataFolderName & "\Memo.txt", txtMemo.Text, False, System.Text.Encoding.UTF8)
                            Case "Unicode"
                                My.Computer.FileSystem.WriteAllText(sDiaryDataFolderName & "\Memo.txt", txtMemo.Text, False, System.Text.Encoding.Unicode)
                            Case Else
                                My.Computer.FileSystem.WriteAllText(sDiaryDataFolderName & "\Memo.txt", txtMemo.Text, False, System.Text.Encoding.Default)
                        End Select
                    Catch ex As Exception
                        MessageBox.Show("メモ帳の書き込みエラーが発生しました", "書込みエラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
                ' An empty style folder is saved as "Sample_Style".
                If sAP = "" Then
                    sAP = "Sample_Style"
                End If

                ' The category list is joined with ";" and the trailing separator is trimmed. For
                ' example, items A and B give "A;B;", which becomes "A;B". With an empty list,
                ' txtCategory keeps its current text.
                If lstCategory.Items.Count > 0 Then
                        txtCategory.Clear()
                        For i = 0 To lstCategory.Items.Count - 1
                            txtCategory.Text = txtCategory.Text & lstCategory.Items(i) & ";"
                        Next

                        txtCategory.Text = Microsoft.VisualBasic.Left(txtCategory.Text, Microsoft.VisualBasic.Len(txtCategory.Text) - 1)
                End If
                iStyleDump = WritePrivateProfileString(sADT, "OldYear", _
                    Format(clsDiaryData.OldYear, "yyyy/MM/dd"), sDiaryDataHIDFileName)
                iStyleDump = WritePrivateProfileString(sADT, "NewYear", _
                    Format(clsDiaryData.NewYear, "yyyy/MM/dd"), sDiaryDataHIDFileName)
                iStyleDump = WritePrivateProfileString(sADT, "Category", _
                    txtCategory.Text, sDiaryDataHIDFileName)
                iStyleDump = WritePrivateProfileString(sADT, "WebStyle", _
                    sAP, sDiaryDataHIDFileName)
                iStyleDump = WritePrivateProfileString(sADT, "FontSize", _
                    lblWebFontSize.Text, sDiaryDataHIDFileName)
                iStyleDump = WritePrivateProfileString(sADT, "Version", _
                        My.Application.Info.Version.ToString, sDiaryDataHIDFileName)

                txtcloverTitle.Text = sDiaryTitle

                ' This Select has no Case Else, so an sCharCode other than the three listed writes
                ' no title file.
                Select Case sCharCode
                    Case "Default"
                        My.Computer.FileSystem.WriteAllText(sDiaryDataFolderName & "\cloverTitle.txt", txtcloverTitle.Text, False, System.Text.Encoding.Default)
                    Case "UTF-8"
                        My.Computer.FileSystem.WriteAllText(sDiaryDataFolderName & "\cloverTitle.txt", txtcloverTitle.Text, False, System.Text.Encoding.UTF8)
                    Case "Unicode"
                        My.Computer.FileSystem.WriteAllText(sDiaryDataFolderName & "\cloverTitle.txt", txtcloverTitle.Text, False, System.Text.Encoding.Unicode)
                End Select
            Else
                If lblChangFlag.Text = "True" Then
                    MessageBox.Show("「思いつきノート」データフォルダではないので" & vbNewLine & _
                      "設定ファイルは変更しません", "思いつきノート", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

            If tsbDiaplayAll.Checked Then
                My.Forms.frmDisplayAll.Close()
                My.Forms.frmDisplayAll.Close()
            End If
        Catch ex As Exception
            Return
        End Try


    End Sub

    ''' <summary>
    ''' Saves the day background-colour data to DayBackColor.txt and reloads the saved text into the
    ''' box. When the box is empty, the file is deleted instead, so the absence of the file means no
    ''' colours are set.
    ''' </summary>
    Private Sub setDayColorWrite()

        Dim sReadFullPath As String

        Try
            sReadFullPath = sDiaryDataFolderName & "\DayBackColor.txt"
            '書き込み
            If txtDayColorData.Text <> "" Then
                My.Computer.FileSystem.WriteAllText(sReadFullPath, txtDayColorData.Text, False, System.Text.Encoding.Default)
                txtDayColorData.Text = My.Computer.FileSystem.ReadAllText(sReadFullPath, System.Text.Encoding.Default)

            Else
                If My.Computer.FileSystem.FileExists(sReadFullPath) = True Then
                    My.Computer.FileSystem.DeleteFile(sReadFullPath)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("日付の背景色データの書込みエラーが発生しました", "書込みエラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' The context-menu handler is attached on every completed load. The link click handlers are
    ''' attached only while DocumentCompleted_Flg is False, and the flag is then set to True, so
    ''' later completions skip that part until something clears the flag.
    ''' </summary>
    Private Sub wbDisplay_DocumentCompleted(ByVal sender As Object, _
       ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wbDisplay.DocumentCompleted
        'ブラウザコントロール内のリンク要素を取得 
        '右クリックメニュー非表示
        AddHandler wbDisplay.Document.ContextMenuShowing, AddressOf wbDisplay_ContextMenuShowing
        If DocumentCompleted_Flg Then
            Exit Sub
        End If
        DocumentCompleted_Flg = True
        Dim eleColl As HtmlElementCollection = wbDisplay.Document.GetElementsByTagName("a")
        'a要素にイベントハンドラを登録 
        Dim elem As HtmlElement
        For Each elem In eleColl
            AddHandler elem.Click, AddressOf a_tag_Click
        Next
    End Sub
    ''' <summary>
    ''' Opens a clicked link with the system's default handler, but only for absolute http, https or
    ''' mailto URIs. Anything else, and any exception, produces the same "link not found" message.
    ''' </summary>
    Private Sub a_tag_Click(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.HtmlElementEventArgs)
        'リンクURL（href属性）を取得 
        Try
            Dim hElement As HtmlElement = DirectCast(sender, HtmlElement)
            Dim href As String = hElement.GetAttribute("href")
            Dim linkUri As Uri = Nothing
            If Uri.TryCreate(href, UriKind.Absolute, linkUri) AndAlso _
                (linkUri.Scheme = Uri.UriSchemeHttp OrElse _
                 linkUri.Scheme = Uri.UriSchemeHttps OrElse _
                 linkUri.Scheme = Uri.UriSchemeMailto) Then
                Process.Start(linkUri.AbsoluteUri)
            Else
                MessageBox.Show("リンク先が見つかりません", "リンクエラー", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch ex As Exception
            MessageBox.Show("リンク先が見つかりません", "リンクエラー", _
                MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Setting ReturnValue to False stops the browser's own right-click menu from appearing.
    ''' </summary>
    Private Sub wbDisplay_ContextMenuShowing(ByVal sender As Object, ByVal e As HtmlElementEventArgs)
        e.ReturnValue = False
    End Sub

    ''' <summary>
    ''' Moves to the previous entry, through the category path when checkDisplayCategory returns
    ''' False. The calendar highlight and the link data are then refreshed.
    ''' </summary>
    Private Sub btn1Back_Click(sender As Object, e As EventArgs) Handles btn1Back.Click

        If CheckCalender() = False Then
            Exit Sub
        End If
        If checkDisplayCategory() Then
            BackButton()
        Else
            BackButtonCategory()
        End If
        setBackColorBlue()
        InitLinkData()
    End Sub

    Private Sub btn1Next_Click(sender As Object, e As EventArgs) Handles btn1Next.Click

        If CheckCalender() = False Then
            Exit Sub
        End If
        If checkDisplayCategory() Then
            NextButton()
        Else
            NextButtonCategory()
        End If
        setBackColorBlue()
        InitLinkData()
        tsslblOperation.Text = ""
    End Sub

    ''' <summary>
    ''' Enables or disables tsb1Back and tsb1Next. The current row's column 0 number is compared
    ''' with the oldest and newest entry numbers, taken either from all entries or from the category
    ''' bounds, depending on checkDisplayCategory.
    ''' </summary>
    Private Sub setBackNextButton()
        Dim iGridViewRowCount As Integer
        Dim newYearData As Integer
        Dim oldYearData As Integer


        iGridViewRowCount = clsDiaryData.GridViewRowCount
        If checkDisplayCategory() Then
            oldYearData = clsDiaryData.OldYearNumber
            newYearData = clsDiaryData.NewYearNumber
        Else
            oldYearData = clsDiaryData.CategoryOldYearNumber
            newYearData = clsDiaryData.CategoryNewYearNumber
        End If
        ' Both buttons are turned off when the day has no data or tsbDisplayFB is enabled. When
        ' dgvDisplayDataAll has only its final row, both are likewise off. With iGridViewRowCount
        ' = -1, the buttons are left as they were unless the zero check below applies.
        If iDayDataCount > 0 Then
            If tsbDisplayFB.Enabled = True Then
                tsb1Back.Enabled = False
                tsb1Next.Enabled = False
            ElseIf dgvDisplayDataAll.RowCount - 2 >= 0 Then
                If iGridViewRowCount <> -1 Then
                    Dim iDataNumber As Integer
                    If dgvOneMonthData.RowCount - 2 >= 0 Then

                        iDataNumber = CInt(dgvOneMonthData.Item(0, iGridViewRowCount).Value)
                        If iDayDataCount = 1 And dgvDisplayDataAll.RowCount - 2 = 0 Then
                            tsb1Back.Enabled = False
                            tsb1Next.Enabled = False
                        Else
                            ' At or below the oldest number, only Next is enabled; at or above the
                            ' newest, only Back; anything in between enables both. For example,
                            ' with old 10 and new 30, a value of 10 gives Back off and Next on.
                            If iDataNumber <= oldYearData Then
                                tsb1Back.Enabled = False
                                tsb1Next.Enabled = True
                            ElseIf iDataNumber >= newYearData Then
                                tsb1Back.Enabled = True
                                tsb1Next.Enabled = False
                            Else
                                tsb1Back.Enabled = True
                                tsb1Next.Enabled = True
                            End If
                        End If
                    End If
                    ' Equal bounds mean there is a single entry, so both buttons are turned off
                    ' whatever was decided above.
                    If oldYearData = newYearData Then
                        tsb1Back.Enabled = False
                        tsb1Next.Enabled = False
                    End If
                End If
            Else
                tsb1Back.Enabled = False
                tsb1Next.Enabled = False
            End If
        Else
            tsb1Back.Enabled = False
            tsb1Next.Enabled = False
        End If
        ' A bound of 0 is treated as "no range known" and turns both buttons off.
        If oldYearData = 0 Or newYearData = 0 Then
            tsb1Back.Enabled = False
            tsb1Next.Enabled = False
        End If
        setBNButton()
    End Sub

    ''' <summary>
    ''' The four style menu items act as a radio group: each sets StyleFolder, applies it and checks
    ''' only itself. Only the Memo01 and Simple_style items also call setWebFontSize.
    ''' </summary>
    Private Sub tsmSSample_Click(sender As Object, e As EventArgs) Handles tsmSSample.Click
        clsDiaryData.StyleFolder = "Sample_Style"
        setStyleFolder()
        tsmSSample.Checked = True
        tsmSMemo.Checked = False
        tsmSSimple.Checked = False
        tsmSReserve.Checked = False
    End Sub

    Private Sub tsmSMemo_Click(sender As Object, e As EventArgs) Handles tsmSMemo.Click
        clsDiaryData.StyleFolder = "Memo01"
        setStyleFolder()
        setWebFontSize()
        tsmSSample.Checked = False
        tsmSMemo.Checked = True
        tsmSSimple.Checked = False
        tsmSReserve.Checked = False
    End Sub

    Private Sub tsmSSimple_Click(sender As Object, e As EventArgs) Handles tsmSSimple.Click
        clsDiaryData.StyleFolder = "Simple_style"
        setStyleFolder()
        setWebFontSize()
        tsmSSample.Checked = False
        tsmSMemo.Checked = False
        tsmSSimple.Checked = True
        tsmSReserve.Checked = False
    End Sub

    Private Sub tsmSReserve_Click(sender As Object, e As EventArgs) Handles tsmSReserve.Click
        clsDiaryData.StyleFolder = "Reserve"
        setStyleFolder()
        tsmSSample.Checked = False
        tsmSMemo.Checked = False
        tsmSSimple.Checked = False
        tsmSReserve.Checked = True
    End Sub

    Private Sub tsmNewDiary_Click(sender As Object, e As EventArgs) Handles tsmNewDiary.Click
        makeNewDiary()
    End Sub

    ''' <summary>
    ''' Closing the form here raises FormClosing, which saves the diary and INI settings.
    ''' </summary>
    Private Sub tsmEND_Click(sender As Object, e As EventArgs) Handles tsmEND.Click
        Me.Close()
    End Sub

End Class
