Imports System.Text.RegularExpressions

''' <summary>
''' The views and exports (jobs 15 to 19) on a notebook written through 新しい記事を書く. Their pages
''' go to WebBrowser controls, which keep nothing under Mono: the page handed over is read from Tag.
''' </summary>
Public Class ViewTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(AddressOf Program.Close)
    End Sub

    ''' <summary>Picks a day on the calendar as a click does, moving months with the &lt; &gt; buttons.</summary>
    Private Shared Sub Pick(d As Date)
        Dim f As frmDiary = Forms.frmDiary
        Dim cur As Date = CDate(f.lblYMData.Text.Replace("年", "/").Replace("月", "/1"))
        For i = 1 To Math.Abs(DateDiff(DateInterval.Month, cur, d))
            If d < cur Then f.btnBackMonth.PerformClick() Else f.btnForwardMonth.PerformClick()
        Next
        DayEvent(d.Day)
    End Sub

    ''' <summary>A new notebook with entries on several days, months, years and categories.</summary>
    Private Shared Sub Notebook(name As String, Optional extra As String = "")
        StartNew(name)
        For Each e In {"2023/5/10|t2023|旅|b2023", "2024/5/10|t2024|仕事|b2024", "2025/5/10|t0510|旅;食|b0510 海",
                       "2025/5/20|t0520|仕事|b0520" & extra, "2025/6/3|t0603|食|b0603 海"}
            Dim p() As String = e.Split("|"c)
            Pick(CDate(p(0)))
            WriteEntry(p(1), p(3), p(2))
        Next
    End Sub

    ''' <summary>The entry titles of a page, in their order.</summary>
    Private Shared Function Titles(page As Object) As String()
        Return Regex.Matches(CStr(page), "<h3>(.*?)</h3>").Cast(Of Match).Select(Function(m) m.Groups(1).Value).ToArray
    End Function

    ' 15: 記事表示 (toolbar and menu) opens the list of all entries, selects a range, closes again.
    <Fact>
    Public Sub ListViewShowsAllAndSelection()
        Ui.Run(
            Sub()
                Notebook("clover_data_v15")
                Dim f As frmDiary = Forms.frmDiary
                f.tsbDiaplayAll.PerformClick()
                Dim a As frmDisplayAll = Forms.frmDisplayAll
                Assert.True(a.Visible)
                Assert.Equal({"t2023", "t2024", "t0510", "t0520", "t0603"}, Titles(a.WebBrowserAll.Tag))
                Assert.Equal("5 / 5", a.ToolStripStatusLabel1.Text)
                a.rbSelectDisplay.Checked = True
                a.nudOldYear.Value = 2025 : a.nudOldMonth.Value = 5 : a.nudNewMonth.Value = 5
                a.btnDisplay.PerformClick()
                Assert.Equal({"t0510", "t0520"}, Titles(a.WebBrowserAll.Tag))
                f.tsbDiaplayAll.PerformClick()
                Assert.False(a.Visible)
                f.tsmDispalyDiary.PerformClick()
                Assert.True(Forms.frmDisplayAll.Visible)
                Forms.frmDisplayAll.tsmClose.PerformClick()
                Assert.False(f.tsbDiaplayAll.Checked)
                Done()
            End Sub)
    End Sub

    ' The selection rules: year-month range in either order, search word in title (body only while
    ' shown), categories (";" lists), body and category shown or not.
    <Fact>
    Public Sub ListSelectionByRangeWordAndCategory()
        Ui.Run(
            Sub()
                Notebook("clover_data_v15b")
                Forms.frmDiary.tsbDiaplayAll.PerformClick()
                Dim a As frmDisplayAll = Forms.frmDisplayAll
                Dim shown = Function() As String()
                                a.btnDisplay.PerformClick()
                                Return Titles(a.WebBrowserAll.Tag)
                            End Function
                Assert.DoesNotContain("b2023", CStr(a.WebBrowserAll.Tag))   ' body off at first
                a.rbSelectDisplay.Checked = True
                a.nudOldYear.Value = 2024 : a.nudNewMonth.Value = 5
                Assert.Equal({"t2024", "t0510", "t0520"}, shown())
                a.rbDscending.Checked = True
                Assert.Equal({"t0520", "t0510", "t2024"}, shown())
                a.nudOldYear.Value = 2023 : a.nudNewMonth.Value = 6
                a.txtComment.Text = "海"
                Assert.Empty(shown())                                       ' only in bodies, which are hidden
                a.cbComment.Checked = True
                Assert.Equal({"t0603", "t0510"}, shown())
                Assert.Contains("b0510 海", CStr(a.WebBrowserAll.Tag))
                a.txtComment.Text = "t2024"
                Assert.Equal({"t2024"}, shown())
                a.txtComment.Text = "" : a.txtCategory.Text = "食"
                Assert.Equal({"t0603", "t0510"}, shown())
                Assert.Contains("/ 旅;食</div>", CStr(a.WebBrowserAll.Tag))
                ' fault 26: a chosen name inside an earlier, longer one still counts
                a.txtCategory.Text = "旅行;旅"
                Assert.Equal({"t0510", "t2023"}, shown())
                ' fault 8: unticking 分類 disables the category filter group, ticking enables it again
                a.cbCategory.Checked = False
                Assert.False(a.gbCategory.Enabled)
                shown()
                Assert.DoesNotContain("旅;食", CStr(a.WebBrowserAll.Tag))
                a.cbCategory.Checked = True
                Assert.True(a.gbCategory.Enabled)
                a.rbAllDisplay.Checked = True
                Assert.Equal(5, shown().Length)
                Done()
            End Sub)
    End Sub

    ' fault 10: the list view opened from the menu reads pictures from the notebook's image folder.
    <Fact>
    Public Sub ListViewFromMenuHasImageFolder()
        Ui.Run(
            Sub()
                Dim data As String = Path.Combine(Home, "clover_data_v15c")
                Notebook("clover_data_v15c", " [[img:a.jpg]]")
                Forms.frmDiary.tsmDispalyDiary.PerformClick()
                Dim a As frmDisplayAll = Forms.frmDisplayAll
                a.cbComment.Checked = True
                a.btnDisplay.PerformClick()
                Assert.Contains("<img src=""" & data & "/diary_img/a.jpg""", CStr(a.WebBrowserAll.Tag).Replace("\", "/"))
                ' faults 18, 24: markup left open (no "]", no "|") is shown as written, not read past the
                ' body's end (put in the list's grid: the main form's own view of it is another job)
                Forms.frmDiary.dgvDisplayDataAll.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(3).Value) = "t0520").Cells(5).Value &= " [[img:b.jpg [[link:c.txt"
                a.btnDisplay.PerformClick()
                Assert.Contains("a.jpg"" width=""100%"" height=""100%""> [[img:b.jpg [[link:c.txt", CStr(a.WebBrowserAll.Tag))
                Done()
            End Sub)
    End Sub

    ' 16: 印刷 = 1記事表示 opens the chosen day's entry; first, back, next, last; jump to a date.
    <Fact>
    Public Sub OneEntryViewMovesAndJumps()
        Ui.Run(
            Sub()
                Notebook("clover_data_v16")
                Pick(#5/20/2025#)
                Forms.frmDiary.tsmPrint.PerformClick()
                Dim o As frmDisplay = Forms.frmDisplay
                Dim page = Function() Titles(o.DayWebBrowser.Tag)(0)
                Assert.Equal("t0520", page())
                o.tsbFirst.PerformClick() : Assert.Equal("t2023", page())
                o.tsbFront.PerformClick() : Assert.Equal("t2024", page())
                o.tsbBack.PerformClick() : Assert.Equal("t2023", page())
                o.tsbLast.PerformClick() : Assert.Equal("t0603", page())
                o.setDateTimePicker.Value = #5/10/2024#
                o.tsbSet.PerformClick() : Assert.Equal("t2024", page())
                o.Close()
                Forms.frmDiary.tsmOneDayReport.PerformClick()
                Assert.Equal("t0520", Titles(Forms.frmDisplay.DayWebBrowser.Tag)(0))
                Done()
            End Sub)
    End Sub

    ' The date jump to a day without entry says so and leaves the next click on the entry after it;
    ' fault 6: a day whose month-grid row matches no row of the list grid is refused, not shown as
    ' the first entry (the day counter of 5/10 runs on across 2023, 2024, 2025).
    <Fact>
    Public Sub OneEntryJumpToEmptyDayAndUnmatchedDay()
        Ui.Run(
            Sub()
                Notebook("clover_data_v16b")
                Captions.Clear()
                Pick(#5/20/2025#)
                Forms.frmDiary.tsmPrint.PerformClick()
                Dim o As frmDisplay = Forms.frmDisplay
                o.setDateTimePicker.Value = #5/11/2024#
                Ui.Answer(Said())
                o.tsbSet.PerformClick()
                Assert.Equal("t0520", Titles(o.DayWebBrowser.Tag)(0))
                o.tsbFront.PerformClick()
                Assert.Equal("t0510", Titles(o.DayWebBrowser.Tag)(0))
                o.Close()
                ' 2025/5/10 follows 2024/5/10 in the list: its entry opens
                Pick(#5/10/2025#)
                Forms.frmDiary.tsmPrint.PerformClick()
                Assert.Equal("t0510", Titles(Forms.frmDisplay.DayWebBrowser.Tag)(0))
                Forms.frmDisplay.Close()
                ' a day without entry is refused, not shown as the first entry
                Pick(#5/11/2025#)
                Ui.Answer(Said())
                Forms.frmDiary.tsmPrint.PerformClick()
                Assert.False(Forms.frmDisplay.Visible)
                Assert.Equal({"記事なし", "確認"}, Captions)
                Done()
            End Sub)
    End Sub

    ' 17: 3年間のこの日 shows the chosen day this year and the two before; day and year steps.
    <Fact>
    Public Sub ThreeYearsOfThisDay()
        Ui.Run(
            Sub()
                Notebook("clover_data_v17")
                Pick(#5/10/2025#)
                Forms.frmDiary.tsbdisplay3.PerformClick()
                Dim t As frm3YearData = Forms.frm3YearData
                Dim cols = Function() String.Join(",", {t.webLastYear, t.web1LastYear, t.web2LastYear}.Select(Function(w) Titles(w.Tag)(0)))
                Assert.Equal("2025年5月10日(土)", t.lblLastYear.Text)
                Assert.Equal("2023年5月10日(水)", t.lbl2LastYear.Text)
                Assert.Equal("t0510,t2024,t2023", cols())
                t.btn1DayFront.PerformClick()
                Assert.Equal("現在の状況,現在の状況,現在の状況", cols())
                Assert.Contains("2024年5月11日(土)", CStr(t.web1LastYear.Tag))
                t.btn1DayBack.PerformClick()
                t.dtpDisplayDate.Value = t.dtpDisplayDate.Value.AddYears(-1)
                Assert.Equal("t2024,t2023,現在の状況", cols())
                t.btnLastYearFront.PerformClick()
                Assert.Equal("2024年5月11日(土)", t.lblLastYear.Text)
                Assert.Equal("現在の状況,t2023,現在の状況", cols())
                Forms.frmDiary.tsmTheDayOn3Year.PerformClick()
                Assert.Equal("t0510,t2024,t2023", cols())
                Done()
            End Sub)
    End Sub

    ' 18: テキスト形式 previews each template of template\ExportData and writes the file.
    <Fact>
    Public Sub TextExportPreviewsTemplatesAndWrites()
        Ui.Run(
            Sub()
                Notebook("clover_data_v18")
                Dim out As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
                Dim previews As New List(Of String)
                Dim start As String = ""
                Ui.Answer(Use(Of dlgExport)(Sub(x)
                                                For i = 0 To 2
                                                    x.cmbExportStyle.SelectedIndex = i
                                                    previews.Add(x.txtPreView.Text)
                                                Next
                                                x.btnExport.PerformClick()
                                                start = x.SaveFileDialog1.InitialDirectory
                                            End Sub), Type(out))
                Forms.frmDiary.tsmTextExport.PerformClick()
                Assert.Equal(Forms.frmDiary.sDiaryDataFolderName, start)
                Assert.StartsWith("t2023 --- 2023/05/10 (水)" & vbCrLf & "b2023" & vbCrLf & "t2024", previews(0))
                Assert.StartsWith("t2023" & vbCrLf & "2023/05/10 (水)" & vbCrLf & "- - -", previews(1))
                Assert.StartsWith("====================" & vbCrLf & "t2023  (2023/05/10 (水))" & vbCrLf & "=====", previews(2))
                ' the file: the chosen template for every entry, each followed by one more line break
                Dim text As String = File.ReadAllText(out)
                Assert.Contains("t0603  (2025/06/03 (火))" & vbCrLf & "====================" & vbCrLf & "b0603 海" & vbCrLf, text)
                Assert.Equal(previews(2).Length + 5 * Environment.NewLine.Length, text.Length)
                Done()
            End Sub)
    End Sub

    ' 19: HTML形式 writes one page of all entries, built like the day view.
    <Fact>
    Public Sub HtmlExportWritesPage()
        Ui.Run(
            Sub()
                Notebook("clover_data_v19")
                Dim out As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".html")
                Ui.Answer(Use(Of dlgExportHP)(Sub(x) x.btnExport.PerformClick()), Type(out))
                Forms.frmDiary.tsmHTMLExport.PerformClick()
                Dim page As String = File.ReadAllText(out)
                Assert.Equal({"t2023", "t2024", "t0510", "t0520", "t0603"}, Titles(page))
                Assert.Contains("<h1>" & Forms.frmDiary.sDiaryTitle & "</h1>", page)
                Assert.EndsWith("</html>", page.TrimEnd())
                Done()
            End Sub)
    End Sub

    ' Both exports refuse an empty notebook with their message, and write nothing.
    <Fact>
    Public Sub ExportsRefuseEmptyNotebook()
        Ui.Run(
            Sub()
                StartNew("clover_data_v18b")
                Captions.Clear()
                Dim out As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".txt")
                Ui.Answer(Use(Of dlgExport)(Sub(x)
                                                x.btnExport.PerformClick()
                                                x.Close()
                                            End Sub), Type(out), Said())
                Forms.frmDiary.tsmTextExport.PerformClick()
                Ui.Answer(Use(Of dlgExportHP)(Sub(x)
                                                  x.btnExport.PerformClick()
                                                  x.Close()
                                              End Sub), Said())
                Forms.frmDiary.tsmHTMLExport.PerformClick()
                Assert.Equal({"作業中止", "作業中止"}, Captions)
                Assert.False(File.Exists(out))
                Done()
            End Sub)
    End Sub
End Class
