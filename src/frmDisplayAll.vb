' Builds one HTML page from the diary entries in frmDiary's dgvDisplayDataAll grid and shows it in
' WebBrowserAll, either for every entry or for a chosen period filtered by category names and by
' text in the title or body. DisplayDayWebAll finds the rows whose column-0 key falls in the
' period and calls setcmpCategoryList and setCategory to filter by category. It then fills
' frmDiary's sWebMain template for each kept row and wraps the result in sWebHeader and
' sWebFooder. Body text goes through makeWebpageData, which uses DrawPotoToHP and LinkDataToHP to
' rewrite [[img:...]] and [[link:...]] markup into img and a tags, working in the hidden text
' boxes. The NumericUpDown handlers keep the period inside the bounds that setChoiceData reads
' from lblOldYear and lblNewYear. bEnd lets the Stop button end the build loop through DoEvents,
' and bDocComp with open_page_url blocks navigation away from a loaded page.
Imports System.IO.File
Imports System.Data.OleDb

Public Class frmDisplayAll

    Private csDayData As New classDayData

    ''' <summary>
    ''' Outer bounds of the selectable period, set by setChoiceData; the four NumericUpDown handlers
    ''' clamp the chosen start and end against these fields.
    ''' </summary>
    Dim iOldYear As Integer
    Dim iOldMonth As Integer
    Dim iNewYear As Integer
    Dim iNewMonth As Integer
    Dim dOldDate As Date
    Dim dNewDate As Date
    ''' <summary>
    ''' Toggled by llblCategory_LinkClicked to show or hide lstCategory.
    ''' </summary>
    Dim bCategoryFlag As Boolean
    ''' <summary>
    ''' Set by the Stop button and read inside the DisplayDayWebAll loop after DoEvents;
    ''' DisplayDayWebAll and btnDisplay_Click reset it to False so a new run is not stopped at once.
    ''' </summary>
    Dim bEnd As Boolean = False
    Dim bClose As Boolean
    ''' <summary>
    ''' True once WebBrowserAll has finished loading a document; while it is True,
    ''' WebBrowserAll_Navigating cancels navigation to other URLs.
    ''' </summary>
    Dim bDocComp As Boolean
    ''' <summary>
    ''' The one URL WebBrowserAll_Navigating lets through after a page has loaded.
    ''' </summary>
    Dim open_page_url As String

    Private Sub frmDisplayAll_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Unchecks the toolbar button on frmDiary so that it no longer shows this window as open.
        frmDiary.tsbDiaplayAll.Checked = False
    End Sub

    ''' <summary>
    ''' Reads the period from the four spinners, finds the matching block of grid rows, keeps the
    ''' rows that pass the filters and builds the page in sBDayData. The scan assumes the grid is
    ''' already sorted by date in the direction of rbAscending or rbDscending.
    ''' </summary>
    Private Sub DisplayDayWebAll()
        Dim iStartYear As Integer = CType(Me.nudOldYear.Value, Integer)
        Dim iStartMonth As Integer = CType(Me.nudOldMonth.Value, Integer)
        Dim iEndYear As Integer = CType(Me.nudNewYear.Value, Integer)
        Dim iEndMonth As Integer = CType(Me.nudNewMonth.Value, Integer)
        ' When the start year is later, year and month are swapped together, so 2021/3 to 2019/7
        ' becomes 2019/7 to 2021/3.
        If iStartYear > iEndYear Then
            Dim iBuf1 As Integer = iStartYear
            iStartYear = iEndYear
            iEndYear = iBuf1
            Dim iBuf2 As Integer = iStartMonth
            iStartMonth = iEndMonth
            iEndMonth = iBuf2
        ElseIf iStartYear = iEndYear And iStartMonth > iEndMonth Then
            Dim iBuf As Integer = iStartMonth
            iStartMonth = iEndMonth
            iEndMonth = iBuf
        End If
        ' Start key compared with column 0: for 2020 and month 5 it is (202000 + 5) * 10000 =
        ' 2020050000.
        Dim iOldYYYYMMDD As Integer = ((iStartYear * 100) + iStartMonth) * 10000
        ' Adding one to the end month makes this an exclusive upper bound. December 2020 gives
        ' (202000 + 13) * 10000 = 2020130000, which is above every December 2020 key of this form
        ' and below the 2021/1 start key 2021010000.
        Dim iNewYYYYMMDD As Integer = ((iEndYear * 100) + (iEndMonth + 1)) * 10000

        ' txtcmpCategory must be rebuilt from txtCategory before setCategory tests any row against
        ' it.
        Call setcmpCategoryList()

        Dim iDayData As Integer
        Dim sBDayData As String = ""
        Dim sWebData As String = ""
        Dim sWebMain As String = frmDiary.sWebMain
        Dim sWebHead As String = frmDiary.sWebHeader
        Dim sWebFoot As String = frmDiary.sWebFooder
        Dim iCount As Integer = 0
        Dim iRowCount As Integer = 0

        Try
            With frmDiary
                ' Index of the grid's last row. The scans below need iMaxRow > 0, so the grid must
                ' hold at least two rows.
                Dim iMaxRow As Integer = .dgvDisplayDataAll.RowCount - 1
                Dim iNowRow As Integer = 0
                Dim iCalcRow As Integer = 0
                Dim iMotoRow As Integer = 0
                If iMaxRow > 0 Then
                    If rbAscending.Checked Then
                        ' Ascending order: skip rows whose key is below the start key. If no row
                        ' reaches it, the method returns here, before the Try ends, so the
                        ' status-label cleanup at the end does not run.
                        Do Until CType(.dgvDisplayDataAll.Item(0, iNowRow).Value, Integer) >= iOldYYYYMMDD
                            iNowRow += 1
                            If iNowRow > iMaxRow Then Exit Do
                        Loop
                        If iNowRow > iMaxRow Then Exit Sub
                        ' iMotoRow is the first row in the period. iCalcRow counts the rows from
                        ' there until a key reaches the end key, and it becomes the number of rows
                        ' the build loop visits.
                        iMotoRow = iNowRow
                        Do Until CType(.dgvDisplayDataAll.Item(0, iNowRow).Value, Integer) >= iNewYYYYMMDD
                            iNowRow += 1
                            iCalcRow += 1
                            ' Uses >= rather than >, so the count stops before the row at iMaxRow.
                            If iNowRow >= iMaxRow Then Exit Do
                        Loop
                    ElseIf rbDscending.Checked Then
                        ' Descending order puts the newest rows first, so the scan skips rows
                        ' above the end key and then counts down to the start key. A row whose key
                        ' equals the start key ends the count.
                        Do Until CType(.dgvDisplayDataAll.Item(0, iNowRow).Value, Integer) <= iNewYYYYMMDD
                            iNowRow += 1
                            If iNowRow > iMaxRow Then Exit Do
                        Loop
                        If iNowRow > iMaxRow Then Exit Sub
                        iMotoRow = iNowRow
                        Do Until CType(.dgvDisplayDataAll.Item(0, iNowRow).Value, Integer) <= iOldYYYYMMDD
                            iNowRow += 1
                            iCalcRow += 1
                            If iNowRow >= iMaxRow Then Exit Do
                        Loop
                    End If

                    ' The bar's maximum is the number of rows the loop will visit. iCount rises at
                    ' most once per visited row, so the values set later stay within it.
                    With ToolStripProgressBar1
                        .Value = 0
                        .Minimum = 0
                        .Maximum = iCalcRow
                        .Step = 1
                    End With
                End If

                ' sBDayData is still empty here, so this shows only the header and footer and
                ' clears the previous page while the new one is built.
                Me.WebBrowserAll.DocumentText = sWebHead + sBDayData + sWebFoot
                iRowCount = iCalcRow
                If Me.rbAllDisplay.Checked = True Then
                    Me.ToolStripProgressBar1.Visible = True
                Else
                    Me.ToolStripProgressBar1.Visible = False
                End If

                ' With no entry in frmDiary's grid, a single placeholder entry is shown instead.
                If .dgvDisplayDataAll.RowCount - 2 >= 0 Then
                    ' In select mode every branch below sets all three flags again for each row;
                    ' in all-display mode all three are True.
                    Dim bFlagCategory As Boolean = False
                    Dim bFlagComment As Boolean = False
                    Dim bFlagCommentData As Boolean = False

                    ' The header's @name placeholder is always blanked.
                    sWebHead = sWebHead.Replace("@name", "")

                    iCount = 0
                    ' Visits exactly iCalcRow rows starting at iMotoRow, whether or not each one
                    ' matches.
                    Do Until iCalcRow <= 0
                        iDayData = CType(.dgvDisplayDataAll.Item(0, iMotoRow).Value, Integer)
                        ' The in-range test is repeated with the exclusive upper bound, because
                        ' the counted block can include rows past the end key.
                        If iDayData >= iOldYYYYMMDD And iDayData < iNewYYYYMMDD Then
                            If Me.rbAllDisplay.Checked = True Then
                                bFlagCategory = True '分類はOK
                                bFlagComment = True 'コメントはOK
                                bFlagCommentData = True '記事の検査
                            ElseIf Me.rbSelectDisplay.Checked = True Then
                                '分類名で検索
                                If Me.txtCategory.Text <> "" Then
                                    ' While a category filter is set, a row with a blank category
                                    ' column 4 never matches; otherwise setCategory compares its
                                    ' ";"-separated names with txtcmpCategory.
                                    If .dgvDisplayDataAll.Item(4, iMotoRow).Value.ToString <> "" Then
                                        bFlagCategory = setCategory(.dgvDisplayDataAll.Item(4, iMotoRow).Value.ToString)
                                    Else
                                        bFlagCategory = False
                                    End If
                                Else
                                    bFlagCategory = True  'ブランクならば検索しない
                                End If

                                'コメントで検索
                                If Me.txtComment.Text <> "" Then
                                    ' Searches the title in column 3 for the text as a substring.
                                    If .dgvDisplayDataAll.Item(3, iMotoRow).Value.ToString.IndexOf(Me.txtComment.Text) >= 0 Then
                                        bFlagComment = True
                                    Else
                                        bFlagComment = False 'なければ中止
                                    End If

                                    '記事の検索
                                    If .dgvDisplayDataAll.Item(5, iMotoRow).Value.ToString.IndexOf(Me.txtComment.Text) >= 0 Then
                                        ' A match in the body (column 5) counts only while
                                        ' cbComment is checked, that is, only when the body is
                                        ' also shown.
                                        If Me.cbComment.Checked = True Then
                                            bFlagCommentData = True
                                        Else
                                            bFlagCommentData = False
                                        End If
                                    Else
                                        bFlagCommentData = False 'なければ中止
                                    End If
                                Else
                                    bFlagComment = True  'ブランクならば検索しない
                                    bFlagCommentData = True  '記事もしない
                                End If

                            End If
                            ' A row is kept when its category passes and the text is in the title
                            ' or a counted body. With cbComment unchecked, text found only in the
                            ' body drops the row.
                            If bFlagCategory And (bFlagComment Or bFlagCommentData) Then
                                sWebData = sWebMain
                                If Me.cbComment.Checked = True Then
                                    ' makeWebpageData leaves the converted HTML of the body in
                                    ' txtMotoHP.
                                    Call makeWebpageData(CType(.dgvDisplayDataAll.Item(5, iMotoRow).Value, String))
                                    sWebData = sWebData.Replace("@content", txtMotoHP.Text)
                                Else
                                    sWebData = sWebData.Replace("@content", "")
                                End If

                                sWebData = sWebData.Replace("@title", .dgvDisplayDataAll.Item(3, iMotoRow).Value.ToString)
                                ' Column 1 holds the entry date; "ddd" adds the abbreviated day
                                ' name of the current culture.
                                sWebData = sWebData.Replace("@date", Format(CType(.dgvDisplayDataAll.Item(1, iMotoRow).Value, Date), "yyyy/MM/dd (ddd)"))
                                If Me.cbCategory.Checked = True Then
                                    sWebData = sWebData.Replace("@category", CType(.dgvDisplayDataAll.Item(4, iMotoRow).Value, String))
                                Else
                                    sWebData = sWebData.Replace("@category", "")
                                End If
                                iCount += 1
                                ' All-display mode shows "kept / counted". Select mode shows only
                                ' the kept count, since filtering can keep fewer rows than were
                                ' counted.
                                If Me.rbAllDisplay.Checked = True Then
                                    Me.ToolStripProgressBar1.Value = iCount
                                    Me.ToolStripStatusLabel1.Text = iCount.ToString & " / " & iRowCount.ToString
                                    Me.ToolStripStatusLabel2.Text = Format(CType(.dgvDisplayDataAll.Item(1, iMotoRow).Value, Date), "yyyy/MM/dd (ddd)")
                                Else
                                    Me.ToolStripProgressBar1.Value = iCount
                                    Me.ToolStripStatusLabel1.Text = iCount.ToString
                                    Me.ToolStripStatusLabel2.Text = Format(CType(.dgvDisplayDataAll.Item(1, iMotoRow).Value, Date), "yyyy/MM/dd (ddd)")
                                End If

                                ' DoEvents lets a Stop click run Button1_Click and set bEnd during
                                ' the loop. The check happens only after a kept row, and other UI
                                ' events can also run here.
                                My.Application.DoEvents()
                                ' On stop the loop ends before adding this row, and the entries
                                ' gathered so far are still shown below.
                                If bEnd = True Then
                                    MessageBox.Show("作業中止")
                                    Me.btnStop.Visible = False
                                    Exit Do
                                End If

                                ' Each kept entry is preceded by "<br>".
                                sBDayData = sBDayData + "<br>" + sWebData

                            End If

                        End If
                        iMotoRow += 1
                        iCalcRow -= 1
                    Loop
                    sWebData = sBDayData
                Else
                    ' With fewer than two grid rows, one placeholder entry dated today is shown
                    ' instead of any rows.
                    sWebData = sWebMain
                    sWebData = sWebData.Replace("@title", "現在の状況")
                    sWebData = sWebData.Replace("@date", Today())
                    sWebData = sWebData.Replace("@category", "")
                    sWebData = sWebData.Replace("@content", "データはありません。<br>")
                    Me.ToolStripStatusLabel1.Text = iCount.ToString & " / " & iRowCount.ToString
                End If

                Me.WebBrowserAll.Refresh()
                ' bDocComp is cleared before assigning DocumentText so that
                ' WebBrowserAll_Navigating does not cancel this load. DocumentCompleted sets it
                ' again.
                Me.WebBrowserAll.Tag = sWebHead + sWebData + sWebFoot   ' Mono の WebBrowser は表示しないので Tag にも残す
                bDocComp = False
                Me.WebBrowserAll.DocumentText = Me.WebBrowserAll.Tag
            End With
        Catch ex As Exception
            ' Any exception during the build is only reported; the status reset below still runs.
            MessageBox.Show("記事の表示中にエラーが発生しました" & vbNewLine & ex.Message, "表示エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Clears the status text and txtcmpCategory, and resets bEnd so the next run starts
        ' without a pending stop.
        With tsslblDisplay
            .Text = ""
        End With
        txtcmpCategory.Text = ""
        Me.ToolStripStatusLabel4.Text = ""
        Me.ToolStripStatusLabel2.Text = ""
        bEnd = False
    End Sub

    ''' <summary>
    ''' Returns True as soon as any ";"-separated name in sCategory equals a whole line of
    ''' txtcmpCategory. For example "work;travel" against the lines "travel" and "home" fails on
    ''' "work" and matches on "travel".
    ''' </summary>
    Private Function setCategory(ByVal sCategory As String) As Boolean
        Dim iCount As Integer
        Dim iPosi As Integer
        Dim sCatBuf As String
        Dim bFlag As Boolean = False

        If sCategory <> "" Then
            While iCount < Len(sCategory)
                ' InStr gives the 1-based position of the next ";" or 0, so iPosi is the 0-based
                ' end of the current name, and -1 means the name runs to the end. For "a;bc":
                ' iCount 0 gives "a", then iCount 2 gives "bc", then iCount 5 ends the loop.
                iPosi = InStr(iCount + 1, sCategory, ";") - 1
                If iPosi = -1 Then iPosi = Len(sCategory)
                sCatBuf = Mid(sCategory, iCount + 1, iPosi - iCount)
                ' The substring test is only a quick pre-check; the loop below needs an exact line
                ' match, so "work" does not match a line "homework".
                If InStr(Me.txtcmpCategory.Text, sCatBuf) > 0 Then '同等の文字が入っているかどうか調査
                    For iC As Integer = 0 To Me.txtcmpCategory.Lines.GetUpperBound(0)
                        If txtcmpCategory.Lines(iC) = sCatBuf Then
                            bFlag = True
                            Exit For
                        End If
                    Next
                End If
                If bFlag = True Then
                    Exit While
                End If
                ' Moves past the name and the ";" that follows it.
                iCount = iCount + sCatBuf.Length + 1 '前後に";"があるため１を足す
                sCatBuf = ""
            End While
        End If

        setCategory = bFlag
    End Function

    ''' <summary>
    ''' Turns txtCategory's ";"-separated names into one name per line in txtcmpCategory. A name
    ''' already listed as a whole line is not added again. When txtCategory is empty the list is
    ''' left untouched.
    ''' </summary>
    Private Sub setcmpCategoryList()
        Dim iCount As Integer
        Dim iPosi As Integer
        Dim sCatBuf As String
        Dim iLine As Integer
        If Me.txtCategory.Text <> "" Then
            Me.txtcmpCategory.Clear()
            While iCount < Len(txtCategory.Text)
                ' Same splitting as in setCategory: iPosi is the 0-based end of the current name,
                ' or the text length after the last ";".
                iPosi = InStr(iCount + 1, txtCategory.Text, ";") - 1
                If iPosi = -1 Then iPosi = Len(txtCategory.Text)
                sCatBuf = Mid(txtCategory.Text, iCount + 1, iPosi - iCount)
                If Array.IndexOf(txtcmpCategory.Lines, sCatBuf) < 0 Then
                    txtcmpCategory.Text = txtcmpCategory.Text & sCatBuf & vbCrLf
                End If
                iCount = iCount + sCatBuf.Length + 1 '前後に";"があるため１を足す
                sCatBuf = ""
            End While
            ' Strips the trailing vbCrLf (two characters) left by the last name appended.
            iLine = Len(txtcmpCategory.Text)
            If iLine > 1 Then
                txtcmpCategory.Text = Mid(txtcmpCategory.Text, 1, iLine - 2)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Parses lblOldYear and lblNewYear as dates; a label that is not a date makes CType throw. The
    ''' bound fields are set before the spinners, because each spinner assignment fires a
    ''' ValueChanged handler that clamps against those fields.
    ''' </summary>
    Private Sub setChoiceData()
        dOldDate = CType(Me.lblOldYear.Text, Date)
        dNewDate = CType(Me.lblNewYear.Text, Date)
        iOldYear = Year(dOldDate)
        iOldMonth = Month(dOldDate)
        iNewYear = Year(dNewDate)
        iNewMonth = Month(dNewDate)
        Me.nudOldYear.Value = iOldYear
        Me.nudOldMonth.Value = iOldMonth
        Me.nudNewYear.Value = iNewYear
        Me.nudNewMonth.Value = iNewMonth
    End Sub

    ''' <summary>
    ''' The form shows all entries as soon as it opens.
    ''' </summary>
    Private Sub frmDisplayAll_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call setFormInit()
        Call DisplayDayWebAll()

    End Sub

    Private Sub setFormInit()
        ' Setting rbAllDisplay fires its CheckedChanged handler, which calls setChoiceData, but
        ' only when the button's state actually changes.
        Me.rbAllDisplay.Checked = True
        Me.rbAscending.Checked = True
        Me.gbOldNewYear.Enabled = False
        Me.gbCategory.Enabled = False
        Me.cbCategory.Checked = True
        Me.ToolStripProgressBar1.Value = 0
        Me.txtCategory.Clear()
        Me.tsslblDisplay.Text = "処理中..."
        ' Paints the "processing" text before the slow build begins.
        Me.Refresh()
        Me.rbAllDisplay.Enabled = True
        Me.txtComment.Enabled = False
        Me.txtComment.Clear()
        ' The entry total shown is RowCount - 2, one less than the index of the grid's last row.
        Me.ToolStripStatusLabel1.Text = "0 / " & (frmDiary.dgvDisplayDataAll.RowCount - 2).ToString
        Me.ToolStripStatusLabel2.Text = ""
        Me.btnStop.Visible = False
        Me.Label9.Visible = False
        Me.txtCommentData.Visible = False
        Me.txtCommentAllData.Visible = False
        Me.txtMotoHP.Visible = False
    End Sub

    Private Sub nudOldYear_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudOldYear.ValueChanged

        ' Keeps the start year within [iOldYear, iNewYear], and reaching either bound also moves
        ' the month to that bound's month. With bounds 2018/4 to 2021/9, typing 2017 gives 2018/4.
        If Me.nudOldYear.Value <= iOldYear Then
            Me.nudOldYear.Value = iOldYear
            Me.nudOldMonth.Value = iOldMonth
        ElseIf Me.nudOldYear.Value >= iNewYear Then
            Me.nudOldYear.Value = iNewYear
            Me.nudOldMonth.Value = iNewMonth
        End If

    End Sub

    Private Sub nudNewYear_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudNewYear.ValueChanged
        ' Mirror of the start-year clamp: the end year stays within the same bounds and takes the
        ' bound's month when it reaches one.
        If CType(Me.nudNewYear.Value, Integer) >= iNewYear Then
            Me.nudNewYear.Value = iNewYear
            Me.nudNewMonth.Value = iNewMonth
        ElseIf CType(Me.nudNewYear.Value, Integer) <= iOldYear Then
            Me.nudNewYear.Value = iOldYear
            Me.nudNewMonth.Value = iOldMonth
        End If
    End Sub

    Private Sub nudOldMonth_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudOldMonth.ValueChanged
        ' In the first year the start month cannot go below iOldMonth; in the last year it cannot
        ' pass iNewMonth. At the first year, month 0 is caught by the first branch and becomes
        ' iOldMonth instead of wrapping.
        If Me.nudOldYear.Value <= iOldYear And Me.nudOldMonth.Value <= iOldMonth Then
            Me.nudOldMonth.Value = iOldMonth
        ElseIf Me.nudOldYear.Value >= iNewYear And Me.nudOldMonth.Value = 0 Then
            Me.nudOldYear.Value -= 1
            Me.nudOldMonth.Value = 12
        ElseIf Me.nudOldYear.Value >= iNewYear And Me.nudOldMonth.Value >= iNewMonth Then
            Me.nudOldMonth.Value = iNewMonth
        End If
        ' Outside the bound years the month wraps: 13 becomes January of the next year, and 0 or
        ' less becomes December of the previous year.
        If Me.nudOldMonth.Value > 12 Then
            Me.nudOldYear.Value += 1
            Me.nudOldMonth.Value = 1
        ElseIf Me.nudOldMonth.Value <= 0 Then
            Me.nudOldYear.Value -= 1
            Me.nudOldMonth.Value = 12
        End If
    End Sub

    Private Sub nudNewMonth_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudNewMonth.ValueChanged
        ' At the last year the end month cannot pass iNewMonth, and at the first year it cannot go
        ' below iOldMonth. A month of 0 wraps to December of the previous year only after the
        ' first year.
        If CType(Me.nudNewYear.Value, Integer) >= iNewYear And CType(Me.nudNewMonth.Value, Integer) > iNewMonth Then
            Me.nudNewMonth.Value = iNewMonth
        ElseIf CType(Me.nudNewYear.Value, Integer) > iOldYear And CType(Me.nudNewMonth.Value, Integer) = 0 Then
            Me.nudNewYear.Value -= 1
            Me.nudNewMonth.Value = 12
        ElseIf CType(Me.nudNewYear.Value, Integer) <= iOldYear And CType(Me.nudNewMonth.Value, Integer) <= iOldMonth Then
            Me.nudNewMonth.Value = iOldMonth
        End If
        ' Any remaining overflow wraps: below 0 goes to December of the previous year, and above
        ' 12 goes to January of the next year.
        If CType(Me.nudNewMonth.Value, Integer) < 0 Then
            Me.nudNewYear.Value -= 1
            Me.nudNewMonth.Value = 12
        ElseIf CType(Me.nudNewMonth.Value, Integer) > 12 Then
            Me.nudNewYear.Value += 1
            Me.nudNewMonth.Value = 1
        End If
    End Sub

    ''' <summary>
    ''' Fires on both check and uncheck; each time the filter groups are disabled and the period
    ''' resets to the full bounds.
    ''' </summary>
    Private Sub rbAllDisplay_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAllDisplay.CheckedChanged
        Me.gbOldNewYear.Enabled = False
        Me.gbCategory.Enabled = False
        Call setChoiceData()
        txtComment.Enabled = False
    End Sub

    Private Sub rbSelectDisplay_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSelectDisplay.CheckedChanged
        Me.gbOldNewYear.Enabled = True
        Me.gbCategory.Enabled = True
        txtComment.Enabled = True
    End Sub

    ''' <summary>
    ''' The Display button is hidden while DisplayDayWebAll runs, so it cannot be clicked again
    ''' through DoEvents; Stop is visible only for that time.
    ''' </summary>
    Private Sub btnDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisplay.Click
        Me.tsslblDisplay.Text = "処理中..."
        Me.Refresh()
        Me.btnDisplay.Visible = False
        Me.btnStop.Visible = True
        bEnd = False
        Call DisplayDayWebAll()
        Me.btnStop.Visible = False
        Me.btnDisplay.Visible = True
    End Sub

    ''' <summary>
    ''' Sorts frmDiary's grid by its date column 1; DisplayDayWebAll's range scan relies on this
    ''' order. It runs only with three or more rows, and it fires whenever this button's state
    ''' changes, including when it is unchecked.
    ''' </summary>
    Private Sub rbAscending_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAscending.CheckedChanged
        With frmDiary
            If .dgvDisplayDataAll.RowCount - 2 > 0 Then
                .dgvDisplayDataAll.Sort(.dgvDisplayDataAll.Columns.Item(1), System.ComponentModel.ListSortDirection.Ascending)
            End If
        End With

    End Sub

    ''' <summary>
    ''' Descending counterpart; the descending scan in DisplayDayWebAll needs the newest rows first.
    ''' </summary>
    Private Sub rbDscending_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDscending.CheckedChanged
        With frmDiary
            If .dgvDisplayDataAll.RowCount - 2 > 0 Then
                .dgvDisplayDataAll.Sort(.dgvDisplayDataAll.Columns.Item(1), System.ComponentModel.ListSortDirection.Descending)
            End If
        End With
    End Sub

    Private Sub btnEnd_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub llblCategory_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        bCategoryFlag = Not bCategoryFlag
        If bCategoryFlag = True Then
            lstCategory.Visible = True
        Else
            lstCategory.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Appends the chosen name to txtCategory in the ";"-separated form that setcmpCategoryList
    ''' parses. Choosing a name twice adds it twice, and setcmpCategoryList then lists it once.
    ''' </summary>
    Private Sub lstCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstCategory.SelectedIndexChanged
        If txtCategory.Text <> "" Then
            txtCategory.Text = txtCategory.Text & ";"
        End If
        txtCategory.Text = txtCategory.Text & lstCategory.SelectedItem
    End Sub

    Private Sub cbCategory_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbCategory.CheckedChanged
        ' The group is enabled only while both boxes are checked.
        gbCategory.Enabled = cbCategory.Checked And rbSelectDisplay.Checked

    End Sub

    Private Sub tsbDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbDisplay.Click
        Call DisplayDayWebAll()
    End Sub

    Private Sub tsbWebPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbWebPrint.Click
        Me.WebBrowserAll.ShowPrintDialog()
    End Sub

    Private Sub tsbWebPreView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbWebPreView.Click
        Me.WebBrowserAll.ShowPrintPreviewDialog()
    End Sub


    Private Sub tsmDisplayDiary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmDisplayDiary.Click
        ' The menu item is disabled during the build, so it cannot start a second build through
        ' DoEvents.
        tsmDisplayDiary.Enabled = False
        Call DisplayDayWebAll()
        tsmDisplayDiary.Enabled = True
    End Sub

    Private Sub tsmPageSetup_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmPageSetup.Click
        WebBrowserAll.ShowPageSetupDialog()
    End Sub

    Private Sub tsmPfrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmPfrintPreview.Click
        WebBrowserAll.ShowPrintPreviewDialog()
    End Sub

    Private Sub tsmClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmClose.Click
        Me.Close()
    End Sub

    Private Sub tsmPrint_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmPrint.Click
        WebBrowserAll.ShowPrintDialog()
    End Sub

    ''' <summary>
    ''' Only sets the flag; the build loop stops at its next check, which comes after the next kept
    ''' row.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        bEnd = True
    End Sub

    ''' <summary>
    ''' Copies the body into txtCommentData, rewrites its image and link markup in place there, then
    ''' joins its lines with "&lt;br&gt;" into txtMotoHP, which DisplayDayWebAll reads.
    ''' </summary>
    Public Sub makeWebpageData(ByVal sCommentData As String)
        Dim iCount As Integer
        Me.txtCommentData.Clear()
        Me.txtCommentData.Text = sCommentData
        If sCommentData.IndexOf("[[img:") > -1 Then
            ' Image markup is converted first, so the link pass below runs on text that already
            ' holds the img tags.
            Call DrawPotoToHP()
            Me.txtCommentAllData.Clear()
            For i As Integer = 0 To Me.txtCommentData.Lines.GetUpperBound(0) Step 1
                If i < Me.txtCommentData.Lines.GetUpperBound(0) Then
                    Me.txtCommentAllData.Text = Me.txtCommentAllData.Text & Me.txtCommentData.Lines(i) & "<br>"
                ElseIf i = Me.txtCommentData.Lines.GetUpperBound(0) Then
                    Me.txtCommentAllData.Text = Me.txtCommentAllData.Text & Me.txtCommentData.Lines(i)
                End If
            Next
        Else
            Me.txtCommentAllData.Clear()
            Me.txtCommentAllData.Text = sCommentData
        End If
        '[[link:の場合
        If sCommentData.IndexOf("[[link:") > -1 Then
            ' Link conversion also edits txtCommentData in place.
            Call LinkDataToHP()
            Me.txtCommentAllData.Clear()
            For iCount = 0 To Me.txtCommentData.Lines.GetUpperBound(0) Step 1
                If iCount < Me.txtCommentData.Lines.GetUpperBound(0) Then
                    Me.txtCommentAllData.Text = Me.txtCommentAllData.Text & Me.txtCommentData.Lines(iCount) & "<br>"
                ElseIf iCount = Me.txtCommentData.Lines.GetUpperBound(0) Then
                    Me.txtCommentAllData.Text = Me.txtCommentAllData.Text & Me.txtCommentData.Lines(iCount)
                End If
            Next
        End If
        Me.txtMotoHP.Clear()

        Me.txtCommentAllData.Clear()
        ' The final join overwrites txtCommentAllData: every line except the last gets "<br>", so
        ' the lines "a", "b", "c" become "a<br>b<br>c". The result goes to txtMotoHP.
        For iCount = 0 To Me.txtCommentData.Lines.GetUpperBound(0) Step 1
            If iCount < Me.txtCommentData.Lines.GetUpperBound(0) Then
                Me.txtCommentAllData.Text = Me.txtCommentAllData.Text & Me.txtCommentData.Lines(iCount) & "<br>"
            ElseIf iCount = Me.txtCommentData.Lines.GetUpperBound(0) Then
                Me.txtCommentAllData.Text = Me.txtCommentAllData.Text & Me.txtCommentData.Lines(iCount)
            End If
        Next
        Me.txtMotoHP.Text = Me.txtCommentAllData.Text
    End Sub
    ''' <summary>
    ''' Replaces each [[img:name]] in txtCommentData with an img tag whose src is Label9's folder, a
    ''' backslash and the name. After each match the search continues one character past the first
    ''' "]".
    ''' </summary>
    Private Sub DrawPotoToHP()
        Dim sPath As String = Label9.Text
        Dim iCount As Integer
        Dim iImgBunkatu As Integer
        Dim sTotalExpression As String = ""
        Dim sWHTM As String = ""
        Dim sChar As String = "" '１文字分
        Dim sHPBefore As String = ""
        Dim sImgTotalWH As String = ""
        iImgBunkatu = 0
        iCount = 0
        While iCount < Len(Me.txtCommentData.Text)
            iCount = InStr(iCount + 1, Me.txtCommentData.Text, "[[img:")
            If iCount = 0 Then
                Exit While
            End If
            sTotalExpression = ""
            sChar = ""
            sWHTM = ""
            sImgTotalWH = ""
            iImgBunkatu = 0
            ' Reads up to the first "]". Characters from a "|" followed by "scl" or "act" go to
            ' sImgTotalWH, and those before it go to sTotalExpression. sWHTM collects all of them
            ' as the raw markup. With no "]" left, the markup stays as written.
            Do
                sChar = Mid(Me.txtCommentData.Text, iCount, 1)
                If sChar = "" Then Exit While '閉じ括弧がないまま本文の終わり
                sWHTM = sWHTM & sChar
                If sChar = "|" Then
                    If Mid(Me.txtCommentData.Text, iCount + 1, 3) = "scl" Then
                        iImgBunkatu = 1
                    ElseIf Mid(Me.txtCommentData.Text, iCount + 1, 3) = "act" Then
                        iImgBunkatu = 2
                    End If
                End If
                If iImgBunkatu = 0 Then
                    sTotalExpression = sTotalExpression & sChar
                Else
                    sImgTotalWH = sImgTotalWH & sChar
                End If
                iCount += 1
            Loop Until sChar = "]"
            '[[img:]]形式のため、２文字分を１文字に切り替え
            If InStr(sTotalExpression, "img:") > 0 Then
                ' The scan stopped at the first "]", so the second "]" is added here so that the
                ' replaced text covers the whole markup.
                sWHTM = sWHTM + "]"
                If iImgBunkatu = 0 Then
                    ' With no size option, the markup "[[img:pic.jpg]]" (15 characters) yields src
                    ' "pic.jpg" from Mid(.., 7, 15 - 2 - 6) at 100% width and height.
                    sTotalExpression = sTotalExpression & "]"
                    sImgTotalWH = "100"
                ElseIf iImgBunkatu = 1 Then
                    sTotalExpression = sTotalExpression & "]]"
                    ' Drops the first five characters ("|", "scl" and one more) and the closing
                    ' "]"; for "|scl=50]" this leaves "50", used as the width and height percent.
                    sImgTotalWH = Mid(sImgTotalWH, 6, Len(sImgTotalWH) - 6)
                ElseIf iImgBunkatu = 2 Then
                    sTotalExpression = sTotalExpression & "]"
                    ' "act" sets the size to "0", which selects the img tag with no width or
                    ' height. "[[img:pic.jpg" plus one "]" is 14 characters, so Mid(.., 7, 14 - 1
                    ' - 6) again gives "pic.jpg".
                    sImgTotalWH = "0"
                End If
                If sImgTotalWH <> "0" Then
                    sHPBefore = "<img src=" & Chr(34) & sPath & "\" & Mid(sTotalExpression, 7, sTotalExpression.Length - 2 - 6) & Chr(34) & " width=" & Chr(34) & sImgTotalWH & "%" & Chr(34) & " height=" & Chr(34) & sImgTotalWH & "%" & Chr(34) & ">"
                ElseIf sImgTotalWH = "0" Then
                    sHPBefore = "<img src=" & Chr(34) & sPath & "\" & Mid(sTotalExpression, 7, sTotalExpression.Length - 1 - 6) & Chr(34) & ">"
                End If

                ' Replace changes every identical piece of markup in the body at once.
                Me.txtCommentData.Text = Me.txtCommentData.Text.Replace(sWHTM, sHPBefore)

            End If
        End While

    End Sub

    Private Sub LinkDataToHP()
        Dim iCount As Integer
        Dim sChar As String
        Dim sBefore As String = ""
        Dim sTotalExpression As String
        Dim sHPBefore As String = ""

        iCount = 0
        Do While iCount < Len(Me.txtCommentData.Text)
            iCount = InStr(iCount + 1, Me.txtCommentData.Text, "[[link:")
            If iCount = 0 Then
                Exit Do
            End If
            sChar = ""
            sTotalExpression = ""
            sBefore = ""
            ' First collects "[[link:target|", then the display text up to the first "]". Without
            ' them before the body's end, the markup stays as written.
            Do
                sChar = Mid(Me.txtCommentData.Text, iCount, 1)
                sTotalExpression = sTotalExpression & sChar
                iCount += 1
                If sChar = "|" Then
                    Exit Do
                End If
            Loop Until sChar = "|" Or sChar = ""
            Do
                sChar = Mid(Me.txtCommentData.Text, iCount, 1)
                If sChar = "]" Then
                    Exit Do
                Else
                    sBefore = sBefore & sChar
                End If
                iCount += 1
            Loop Until sChar = "]" Or sChar = ""

            '[[link:]]形式のため、３文字分を１文字に切り替え
            If InStr(sTotalExpression, "link:") > 0 And sChar = "]" Then
                If InStr(sTotalExpression, "http:") > 0 Or InStr(sTotalExpression, "https:") > 0 Then
                    sHPBefore = "<a href=" & Chr(34) & sTotalExpression.Substring(7, sTotalExpression.Length - 8) & Chr(34) & ">" & sBefore & "</a> "
                Else
                    sHPBefore = "<a href=" & Chr(34) & "file:///" & sTotalExpression.Substring(7, sTotalExpression.Length - 8) & Chr(34) & ">" & sBefore & "</a> "
                End If
                ' Rebuilds the full markup so that Replace covers it up to and including the
                ' closing "]]".
                sTotalExpression = sTotalExpression & sBefore & "]]"

                Me.txtCommentData.Text = Me.txtCommentData.Text.Replace(sTotalExpression, sHPBefore)

            End If

        Loop

    End Sub

    Private Sub WebBrowserAll_ContextMenuShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.HtmlElementEventArgs)
        ' Setting ReturnValue to False stops the browser from showing its own context menu on the
        ' page.
        e.ReturnValue = False
    End Sub

    Private Sub WebBrowserAll_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowserAll.DocumentCompleted
        ' Attaches the handler to the document current after each completed load.
        AddHandler WebBrowserAll.Document.ContextMenuShowing, AddressOf WebBrowserAll_ContextMenuShowing

        ' From here on, WebBrowserAll_Navigating blocks any other URL until the next
        ' DisplayDayWebAll clears the flag.
        bDocComp = True
    End Sub

    Private Sub WebBrowserAll_Navigating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles WebBrowserAll.Navigating
        If bDocComp Then
            ' After a load, clicking a link in the page, including those made by LinkDataToHP, is
            ' cancelled unless its URL equals open_page_url.
            If e.Url.ToString <> Me.open_page_url Then e.Cancel = True
        End If
    End Sub
End Class
