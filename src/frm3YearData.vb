''' <summary>
''' Shows the same calendar day across three years side by side: the date picked, and the same day
''' one and two years earlier, each rendered as an HTML page in its own web browser control. The
''' picker's change handler works out the three dates and writes them to three labels. Each label's
''' TextChanged handler then renders its column from frmDiary's all-data grid through DisplayDayWeb.
''' Per-column buttons move only that column's date by one day, while the whole-day buttons move the
''' picker and so all three columns. The bStart flag is raised in Load and lowered in FormClosing,
''' and no rendering happens while it is False.
''' </summary>
Public Class frm3YearData
    ''' <summary>
    ''' Scratch parts of a date. DisplaylblDate and DisplayDayWeb both overwrite them, so a value
    ''' holds only until the next call of either.
    ''' </summary>
    Dim iYear As Integer
    Dim iMonth As Integer
    Dim iDay As Integer
    ''' <summary>
    ''' Reset to 0 on each render; it decides whether the joined pages, the single page or the
    ''' no-data page is shown.
    ''' </summary>
    Dim iDayDataCount As Integer    '表示するデータがあるか？
    ''' <summary>
    ''' Dates shown in the chosen, one-year-back and two-years-back columns; each column's buttons
    ''' move its date on its own.
    ''' </summary>
    Dim dDate As Date
    Dim dDate1 As Date
    Dim dDate2 As Date
    Dim bStart As Boolean = False   '初期起動中の動作無効
    Private Sub dtpDisplayDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDisplayDate.ValueChanged
        '選択月によって、うるう年があるのでうるう年の処理をする
        DisplaylblDate()
    End Sub
    '２月２９日はうるう年の時のみ表示するようにする
    '１年ごとに年を減らす
    Private Sub DisplaylblDate()
        iYear = Year(dtpDisplayDate.Value)
        iMonth = Month(dtpDisplayDate.Value)
        iDay = Microsoft.VisualBasic.DateAndTime.Day(dtpDisplayDate.Value)
        ' Example: 2024/2/29 takes this branch, and DateAdd gives 2023/2/28 and 2022/2/28.
        ' 2025/3/1 takes the else branch and gives 2024/3/1 and 2023/3/1.
        If (Date.IsLeapYear(iYear)) And (iMonth = 2) And (iDay = 29) Then
            ' Feb 29 exists only in the chosen year here, since one and two years before are not
            ' leap years. So the other two columns show Feb 28 of their years.
            dDate = "#" & iYear.ToString & "/" & iMonth.ToString & "/" & iDay.ToString & "#"
            dDate1 = DateAdd(DateInterval.Year, -1, dDate)
            dDate2 = DateAdd(DateInterval.Year, -2, dDate)
            lblLastYear.Text = Format(dDate, "yyyy年M月d日(ddd)")
            lbl1LastYear.Text = Format(dDate1, "yyyy年M月d日(ddd)")
            lbl2LastYear.Text = Format(dDate2, "yyyy年M月d日(ddd)")
        Else
            ' Only Feb 29 is missing from some years, and it cannot reach this branch, so the same
            ' month and day are rebuilt with the year lowered.
            dDate = "#" & iYear.ToString & "/" & iMonth.ToString & "/" & iDay.ToString & "#"
            dDate1 = "#" & (iYear - 1).ToString & "/" & iMonth.ToString & "/" & iDay.ToString & "#"
            dDate2 = "#" & (iYear - 2).ToString & "/" & iMonth.ToString & "/" & iDay.ToString & "#"

            ' Setting each label raises its TextChanged handler, which renders that column, but
            ' only when the text actually changes.
            lblLastYear.Text = Format(dDate, "yyyy年M月d日(ddd)")
            lbl1LastYear.Text = Format(dDate1, "yyyy年M月d日(ddd)")
            lbl2LastYear.Text = Format(dDate2, "yyyy年M月d日(ddd)")
        End If
    End Sub
    '表示している日付に対してデータがあればウエブブラウザに表示
    Private Sub DisplayDayWeb(ByVal dDateData As Date, ByVal webObject As Object)
        If bStart Then
            Dim x As Integer
            Dim v As Integer
            Dim u As Integer
            Dim s As String = ""
            Dim sWebData As String = ""
            Dim webh As String = frmDiary.sWebHeader
            Dim webf As String = frmDiary.sWebFooder
            Dim webm As String = frmDiary.sWebMain
            '選択した年月日からデータのある時の数値を計算
            iYear = Year(dDateData)
            iMonth = Month(dDateData)
            iDay = Microsoft.VisualBasic.DateAndTime.Day(dDateData)
            ' Builds the key that the grid's first column is compared with: year, month and day,
            ' each scaled by frmDiary's step constants.
            x = (iYear * frmDiary.iYearDataCNumber) + (iMonth * frmDiary.iMonthDataCNumber) + (iDay * frmDiary.iDayDataCNumber)
            iDayDataCount = 0
            'frmDiaryに一年分のすべてのデータのグリッド（dgvDisplayDataAll）があるので検索
            With frmDiary
                ' Walks every row except the grid's last one. A row belongs to this day when its
                ' key lies in the range from x up to, but not including, x + iDayDataCNumber.
                For u = 0 To .dgvDisplayDataAll.RowCount - 2
                    v = CInt(.dgvDisplayDataAll(0, u).Value)
                    If v - x >= 0 And v - x < .iDayDataCNumber Then
                        sWebData = ""
                        ' Column 5 is passed to frmDiary.makeWebpageData, and frmDiary.txtMotoHP's
                        ' text is read afterwards as this page's content.
                        Call frmDiary.makeWebpageData(.dgvDisplayDataAll(5, u).Value)
                        ' The template's @title, @date, @category and @content markers are filled
                        ' from columns 3, 1 and 4 and from that content.
                        sWebData = webm
                        sWebData = sWebData.Replace("@title", .dgvDisplayDataAll(3, u).Value)
                        sWebData = sWebData.Replace("@date", Format(CDate(.dgvDisplayDataAll(1, u).Value), "yyyy年M月d日(ddd)"))    '表示日付
                        sWebData = sWebData.Replace("@category", .dgvDisplayDataAll(4, u).Value)
                        sWebData = sWebData.Replace("@content", .txtMotoHP.Text)
                        iDayDataCount += 1
                        ' Each match's title is also added to dlgSelectBox's list box.
                        dlgSelectBox.lsbTitiles.Items.Add(.dgvDisplayDataAll(3, u).Value)
                        s = s & "<br>" & sWebData

                    End If
                    ' With two or more matches, the joined pages replace sWebData. With exactly one,
                    ' sWebData stays that single page without a leading <br>.
                    If iDayDataCount > 1 Then
                        sWebData = s
                    End If
                Next u
            End With

            ' With no match, a placeholder page shows the requested date and a no-data message.
            If iDayDataCount = 0 Then   'データがない時
                sWebData = webm
                sWebData = (sWebData.Replace("@title", "現在の状況"))
                sWebData = sWebData.Replace("@date", Format(dDateData, "yyyy年M月d日(ddd)"))
                sWebData = (sWebData.Replace("@category", ""))
                sWebData = sWebData.Replace("@content", "この日のデータはありません。<br>")
            End If

            ' The header and footer held by frmDiary wrap the page or joined pages.
            webObject.Tag = webh & sWebData & webf   ' Mono の WebBrowser は表示しないので Tag にも残す
            webObject.DocumentText = webObject.Tag
        End If
    End Sub
    '２年前のウエブブラウザに表示
    Private Sub lbl2LastYear_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl2LastYear.TextChanged
        If bStart Then
            DisplayDayWeb(dDate2, web2LastYear)
        End If
    End Sub
    '１年前のウエブブラウザに表示
    Private Sub lbl1LastYear_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbl1LastYear.TextChanged
        If bStart Then
            DisplayDayWeb(dDate1, web1LastYear)
        End If
    End Sub
    '選択した日のウエブブラウザに表示
    Private Sub lblLastYear_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLastYear.TextChanged
        If bStart Then
            DisplayDayWeb(dDate, webLastYear)
        End If
    End Sub

    Private Sub btn2LastYearBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn2LastYearBack.Click
        ' OLE Automation dates count whole days, so subtracting 1 moves back one calendar day. The
        ' label change then re-renders only this column.
        dDate2 = Date.FromOADate(dDate2.ToOADate - 1)   '対象日を１日戻す
        lbl2LastYear.Text = Format(dDate2, "yyyy年M月d日(ddd)")   '表示
    End Sub

    Private Sub btn2LastYearFront_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn2LastYearFront.Click
        ' Adding 1 moves forward one day; the month and year roll over where needed.
        dDate2 = Date.FromOADate(dDate2.ToOADate + 1)   '対象日を１日進める
        lbl2LastYear.Text = Format(dDate2, "yyyy年M月d日(ddd)")   '表示
    End Sub
    Private Sub btn1LastYearBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1LastYearBack.Click
        dDate1 = Date.FromOADate(dDate1.ToOADate - 1)   '対象日を１日戻す
        lbl1LastYear.Text = Format(dDate1, "yyyy年M月d日(ddd)")   '表示
    End Sub

    Private Sub btn1LastYearFront_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1LastYearFront.Click
        dDate1 = Date.FromOADate(dDate1.ToOADate + 1)   '対象日を１日進める
        lbl1LastYear.Text = Format(dDate1, "yyyy年M月d日(ddd)")   '表示
    End Sub
    Private Sub btnLastYearBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLastYearBack.Click
        dDate = Date.FromOADate(dDate.ToOADate - 1)   '対象日を１日戻す
        lblLastYear.Text = Format(dDate, "yyyy年M月d日(ddd)")   '表示
    End Sub
    Private Sub btnLastYearFront_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLastYearFront.Click
        dDate = Date.FromOADate(dDate.ToOADate + 1)   '対象日を１日進める
        lblLastYear.Text = Format(dDate, "yyyy年M月d日(ddd)")   '表示
    End Sub

    Private Sub btn1DayBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1DayBack.Click
        ' Changing the picker raises ValueChanged, which recomputes all three dates and re-renders
        ' every column whose label text changed.
        dtpDisplayDate.Value = Date.FromOADate(dtpDisplayDate.Value.ToOADate - 1)
    End Sub

    Private Sub btn1DayFront_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1DayFront.Click
        dtpDisplayDate.Value = Date.FromOADate(dtpDisplayDate.Value.ToOADate + 1)
    End Sub

    Private Sub frm3YearData_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Stops label changes during closing from rendering.
        bStart = False
    End Sub

    Private Sub frm3YearData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Raised first so that the label changes made by DisplaylblDate render.
        bStart = True
        DisplaylblDate()
        ' Rendered explicitly as well, since a label whose text is unchanged raises no
        ' TextChanged.
        DisplayDayWeb(dDate, webLastYear)
        DisplayDayWeb(dDate1, web1LastYear)
        DisplayDayWeb(dDate2, web2LastYear)
    End Sub

End Class
