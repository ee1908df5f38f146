''' <summary>Entries (jobs 6 to 14): written, edited, deleted, restored, moved through, on a new notebook.</summary>
Public Class EntryTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance for each Fact and disposes of it after the test, pass or fail, so
    ''' this closing step follows every test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(AddressOf Program.Close)
    End Sub

    ''' <summary>Fills frmNote and presses OK.</summary>
    Private Shared Function Note(title As String, body As String, Optional ctg As String = "") As Action(Of Form)
        ' Title, category and body are all set before OK. The category defaults to empty, and the
        ' month file then stores an empty line after >ctg, as J06 checks.
        Return Use(Of frmNote)(Sub(n)
            n.txtTitle.Text = title : n.txtCategory.Text = ctg : n.txtComment.Text = body
            n.btnOK.PerformClick()
        End Sub)
    End Function

    Private Shared Function MonthFile(data As String, Optional m As Date = Nothing) As String
        ' An omitted m keeps Date's default value, which equals Nothing, so the current month is
        ' used; yyyyMM gives a six-digit name: the year, then the zero-padded month.
        If m = Nothing Then m = Today
        Return Path.Combine(data, "diary_text", m.ToString("yyyyMM") & ".txt")
    End Function

    ''' <summary>Titles of the entries that the selected day's page lists.</summary>
    Private Shared Function Titles() As String
        ' Items are joined with commas, so two entries titled a and b read as "a,b"; an empty list
        ' reads as an empty string.
        Return String.Join(",", Forms.dlgSelectBox.lsbTitiles.Items.Cast(Of Object))
    End Function

    ''' <summary>Clicks day d (this month) and writes an entry through the toolbar.</summary>
    Private Shared Sub Write(d As Integer, title As String, body As String, Optional ctg As String = "")
        ' Day d is clicked on the month currently shown, so after btnBackMonth the entry goes into
        ' last month's file.
        DayEvent(d)
        WriteEntry(title, body, ctg)
    End Sub

    Private Shared Function Read(f As String) As String
        ' A missing file reads as an empty string, so a test can compare a deleted month file with
        ' text instead of catching an exception.
        Return If(File.Exists(f), File.ReadAllText(f), "")
    End Function

    Private Shared Function Count(s As String, part As String) As Integer
        ' Counts non-overlapping occurrences from the length removed: "x>daty>dat" has 10
        ' characters, removing >dat leaves 2, and (10 - 2) \ 4 = 2. The tests use the count of
        ' >dat as the number of entries in a file.
        Return (s.Length - s.Replace(part, "").Length) \ part.Length
    End Function

    ''' <summary>Picks the entry of the given index in dlgSelectBox.</summary>
    Private Shared Function Pick(i As Integer) As Action(Of Form)
        Return Use(Of dlgSelectBox)(Sub(s)
            ' Index 0 is the day's first listed entry, and 1 is the second.
            s.lsbTitiles.SelectedIndex = i
            s.OK_Button.PerformClick()
        End Sub)
    End Function

    <Fact>
    Public Sub J06_NewEntriesOnTwoDays()
        Ui.Run(Sub()
            ' Each test starts on a data folder name of its own and gets its path back for the
            ' file checks.
            Dim data = StartNew("clover_data_e6")
            Dim d = Forms.frmDiary
            Write(3, "t3", "body3")
            DayEvent(5)
            ' Day 5 is written through the tsmDiaryWrite menu item instead of the Write helper.
            Ui.Answer(Note("t5", "body5"))
            d.tsmDiaryWrite.PerformClick()
            ' double-click on a day without entries; an empty body is refused, the form stays open
            DayEvent(7)
            Ui.Answer(Use(Of frmNote)(Sub(n)
                n.txtComment.Text = "" : n.btnOK.PerformClick()
                n.btnCancel.PerformClick()
            End Sub), Reply(DialogResult.OK))
            ' The first double-click on the still empty day 7 opens frmNote for a new entry; the
            ' second must add nothing, as the count of three below shows.
            DayEvent(7, "OnDoubleClick")
            Ui.Answer(Note("t7", "body7"))
            DayEvent(7, "OnDoubleClick")
            Dim txt = Read(MonthFile(data))
            ' There are three >dat markers, one each for days 3, 5 and 7; the refused empty body
            ' wrote nothing.
            Assert.Equal(3, Count(txt, ">dat"))
            ' An entry is laid out as >tit, the title, >ctg, the category line (empty here), >con,
            ' the body and a closing <, each line ending in CRLF.
            Assert.Contains(">tit" & vbCrLf & "t5" & vbCrLf & ">ctg" & vbCrLf & vbCrLf & ">con" & vbCrLf & "body5" & vbCrLf & "<" & vbCrLf, txt)
            For Each n In {3, 5, 7} : Assert.True(DayLabel(n).Font.Bold, n.ToString) : Next
            ' Day 4 has no entry and keeps the regular font, since bold marks days with entries.
            Assert.False(DayLabel(4).Font.Bold)
            ' the menu with last month shown: the message, nothing written
            Captions.Clear()
            d.btnBackMonth.PerformClick()
            Ui.Answer(Said())
            d.tsmDiaryWrite.PerformClick()
            Assert.Equal({"思いつきノート"}, Captions)
            ' The month file text must be unchanged after the refused menu write.
            Assert.Equal(txt, Read(MonthFile(data)))
            ' After the restart, the bold days and day 5's page come only from the month file, so
            ' what was written must read back.
            Restart()
            For Each n In {3, 5, 7} : Assert.True(DayLabel(n).Font.Bold, n.ToString) : Next
            DayEvent(5)
            Assert.Equal("t5", Titles())
            Assert.Contains("body5", Forms.frmDiary.txtMotoHP.Text)
            Done()
        End Sub)
    End Sub

    <Fact>
    Public Sub J07_EditOneOfTwoEntries()
        Ui.Run(Sub()
            Dim data = StartNew("clover_data_e7")
            Dim d = Forms.frmDiary
            ' There are two entries on the same day, so day 3's list holds a and then b, in
            ' writing order.
            Write(3, "a", "bodya") : Write(3, "b", "bodyb")
            DayEvent(3)
            Assert.Equal("a,b", Titles())
            Dim seen = ""
            ' Pick(1) chooses b. The editing frmNote must show b's body, recorded in seen, before
            ' it is replaced.
            Ui.Answer(Pick(1), Use(Of frmNote)(Sub(n)
                seen = n.txtComment.Text
                n.txtComment.Text = "bodyB2" : n.btnOK.PerformClick()
            End Sub))
            d.tsbWrite.PerformClick()
            Assert.Equal("bodyb", seen)
            Dim txt = Read(MonthFile(data))
            ' The edit replaces b in place: a is kept and b's old body line is gone.
            Assert.Contains("bodyB2", txt) : Assert.Contains("bodya", txt) : Assert.DoesNotContain("bodyb" & vbCrLf, txt)
            ' fault 5: an edit given up, then a new entry: the new one is added, the old one stays
            DayEvent(3)
            ' Pick(0) opens a for editing, Cancel gives it up, and Yes answers the question that
            ' follows.
            Ui.Answer(Pick(0),
                Use(Of frmNote)(Sub(n) n.btnCancel.PerformClick()), Reply(DialogResult.Yes))
            d.tsbWrite.PerformClick()
            Write(3, "c", "bodyc")
            txt = Read(MonthFile(data))
            ' The three entries are a, the edited b and the new c.
            Assert.Equal(3, Count(txt, ">dat"))
            Assert.Contains("bodya", txt)
            Done()
        End Sub)
    End Sub

    <Fact>
    Public Sub J08_DeleteEntries()
        Ui.Run(Sub()
            Dim data = StartNew("clover_data_e8")
            Dim d = Forms.frmDiary
            Write(3, "a", "bodya") : Write(3, "b", "bodyb") : Write(5, "c", "bodyc")
            DayEvent(3)
            ' With two entries on day 3, the first is picked, then Yes confirms the deletion
            ' through tsbErase.
            Ui.Answer(Pick(0), Reply(DialogResult.Yes))
            d.tsbErase.PerformClick()
            DayEvent(5)
            ' Day 5 has one entry, so no pick is needed and the right-click only asks for Yes.
            Ui.Answer(Reply(DialogResult.Yes))
            DayEvent(5, "OnMouseUp", MouseButtons.Right)
            Dim txt = Read(MonthFile(data))
            ' Only b stays in the month file; the two deleted entries move to Dustbin.txt in the
            ' data folder.
            Assert.Equal(1, Count(txt, ">dat")) : Assert.Contains("bodyb", txt)
            Dim bin = Read(Path.Combine(data, "Dustbin.txt"))
            Assert.Equal(2, Count(bin, ">dat")) : Assert.Contains("bodya", bin) : Assert.Contains("bodyc", bin)
            ' Day 5 lost its only entry and is no longer bold; day 3 still has b.
            Assert.False(DayLabel(5).Font.Bold) : Assert.True(DayLabel(3).Font.Bold)
            ' The dustbin button is visible while the bin holds entries.
            Assert.True(d.tsbDustbin.Visible)
            Done()
        End Sub)
    End Sub

    <Fact>
    Public Sub J09_DustbinRestoreAndDelete()
        Ui.Run(Sub()
            Dim data = StartNew("clover_data_e9")
            Dim d = Forms.frmDiary
            ' right-click on the selected day deletes its entry
            Dim del = Sub(n As Integer)
                          DayEvent(n) : Ui.Answer(Reply(DialogResult.Yes)) : DayEvent(n, "OnMouseUp", MouseButtons.Right)
                      End Sub
            For Each n In {3, 5, 7}
                Write(n, "t" & n, "body" & n) : del(n)
            Next
            ' Deleting the last entry of the month removes the month file instead of leaving it
            ' empty.
            Assert.False(File.Exists(MonthFile(data)))
            ' restore the first, delete the second, close
            Dim seen = ""
            ' The count label is read before the clicks. Revive brings back day 3's entry and
            ' OneDataDel drops day 5's, so only body7 is left in the bin.
            Ui.Answer(Use(Of dlgDustbinData)(Sub(b)
                seen = b.tsslDustbinDataCount.Text
                b.tslRevive.PerformClick() : b.tlsOneDataDel.PerformClick() : b.tslClose.PerformClick()
            End Sub))
            d.tsbDustbin.PerformClick()
            ' 3個 means three items: all three deleted entries were in the bin.
            Assert.Contains("3個", seen)
            Assert.True(DayLabel(3).Font.Bold)
            DayEvent(3)
            Assert.Equal("t3", Titles())
            ' RowCount minus one is compared with the number of entries, as the grid has one row
            ' more than it has entries.
            Assert.Equal(1, d.dgvDisplayDataAll.RowCount - 1)
            Dim bin = Read(Path.Combine(data, "Dustbin.txt"))
            Assert.Equal(1, Count(bin, ">dat")) : Assert.Contains("body7", bin)
            ' fault 9: the next save of the month keeps the restored entry
            Write(9, "t9", "body9")
            Assert.Contains("body3", Read(MonthFile(data)))
            Assert.Equal(2, d.dgvDisplayDataAll.RowCount - 1)
            ' delete all
            Ui.Answer(Use(Of dlgDustbinData)(Sub(b) b.tslAllShredde.PerformClick()), Reply(DialogResult.Yes))
            ' AllShredde empties the bin after Yes, which deletes the bin file and hides the
            ' button.
            d.tsbDustbin.PerformClick()
            Assert.False(File.Exists(Path.Combine(data, "Dustbin.txt")))
            Assert.False(d.tsbDustbin.Visible)
            ' fault 2: an entry restored to a month without a file is alone in it, whatever was restored before
            Write(11, "t11", "body11") : del(11)
            d.btnBackMonth.PerformClick() : Write(20, "p", "bodyp") : del(20) : d.btnForwardMonth.PerformClick()
            Assert.False(File.Exists(MonthFile(data, Today.AddMonths(-1))))
            Ui.Answer(Use(Of dlgDustbinData)(Sub(b)
                b.tslRevive.PerformClick() : b.tslRevive.PerformClick()
            End Sub))
            ' The two revives restore both entries: last month's new file must hold only p, and
            ' this month's file gets day 11 back.
            d.tsbDustbin.PerformClick()
            Dim last = Read(MonthFile(data, Today.AddMonths(-1)))
            Assert.Equal(1, Count(last, ">dat")) : Assert.Contains("bodyp", last)
            Assert.Contains("body11", Read(MonthFile(data)))
            ' fault 19: a restore whose month file cannot be written leaves the entry in the bin
            del(11)
            Dim dir = Path.Combine(data, "diary_text")
            Directory.Move(dir, dir & "_")
            Captions.Clear()
            Ui.Answer(Use(Of dlgDustbinData)(Sub(b)
                b.tslRevive.PerformClick() : b.tslClose.PerformClick()
            End Sub), Said())
            d.tsbDustbin.PerformClick()
            ' The folder is moved back before the checks, so the files below can be read.
            Directory.Move(dir & "_", dir)
            ' 書き込みエラー means "write error" and is the caption of the message the failed restore
            ' shows.
            Assert.Equal({"書き込みエラー"}, Captions)
            Assert.Contains("body11", Read(Path.Combine(data, "Dustbin.txt")))
            Assert.DoesNotContain("body11", Read(MonthFile(data)))
            Done()
        End Sub)
    End Sub

    <Fact>
    Public Sub J10_PicturesAndLink()
        Ui.Run(Sub()
            Dim data = StartNew("clover_data_e10")
            ' Mono's file dialog can hang on Open while it makes thumbnails of the pictures in the folder
            ' it shows (the last one used): each picture is in that folder only while it is picked
            Dim pics = Path.Combine(Path.GetTempPath(), "clover-pics-" & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(Path.Combine(pics, "gone"))
            Dim png = Path.Combine(pics, "clover_e10.png")
            ' One 8 by 6 bitmap serves both as the file picked from disk and as the clipboard
            ' image.
            Dim bmp As New Drawing.Bitmap(8, 6)
            bmp.Save(png, Drawing.Imaging.ImageFormat.Png)
            DayEvent(3)
            ' The handlers after this one follow the dialogs in the order the clicks open them:
            ' the file name for tsbLoadPic, dlgDisplayPic for the loaded picture, dlgDisplayPic
            ' again for the pasted one, then the link dialog.
            Ui.Answer(Use(Of frmNote)(Sub(n)
                n.txtComment.Text = "pic "
                n.tsbLoadPic.PerformClick()
                Clipboard.SetImage(bmp)
                n.tsbPaste.PerformClick()
                n.tsbtnDataLink.PerformClick()
                n.btnOK.PerformClick()
            End Sub),
                Type(png), Use(Of dlgDisplayPic)(Sub(p) p.btnOK.PerformClick()),
                Use(Of dlgDisplayPic)(Sub(p)
                ' Mono's Clipboard.GetImage gives Nothing for an image of the same process
                If Forms.frmNote.PictureBox1.Image Is Nothing Then Forms.frmNote.PictureBox1.Image = bmp
                p.btnOK.PerformClick()
            End Sub),
                Use(Of dlgLinkFileNameData)(Sub(l)
                l.txtDataFileName.Text = "http://example.com/"
                l.OK_Button.PerformClick()
            End Sub))
            Forms.frmDiary.tsbNewWrite.PerformClick()
            File.Delete(png)
            Dim txt = Read(MonthFile(data))
            ' Saved pictures are named by the stem (yyyyMM, the two-digit day 03 and an
            ' underscore) plus their index in the entry: the loaded png becomes index 0 and the
            ' pasted image 1.jpg.
            Dim stem = Today.ToString("yyyyMM") & "03_"
            For Each f In {"0.png", "1.jpg"}
                Assert.Contains("[[img:" & stem & f & "]]", txt)
                Assert.True(File.Exists(Path.Combine(data, "diary_img", stem & f)), f)
            Next
            Assert.Contains("[[link:http://example.com/|http://example.com/]]", txt)
            DayEvent(3)
            Dim html = Forms.frmDiary.txtMotoHP.Text.Replace("\", "/")
            ' The page refers to the pasted picture by its full path under the data folder's
            ' diary_img.
            Assert.Contains("<img src=""" & data & "/diary_img/" & stem & "1.jpg""", html)
            Assert.Contains("<a href=""http://example.com/"">", html)
            ' fault 12: a picture whose file is gone by OK is told of, and the picture after it is still saved
            Dim gone = Path.Combine(pics, "gone", "clover_e10b.png")
            bmp.Save(gone, Drawing.Imaging.ImageFormat.Png)
            ' The picture in gone is loaded first and deleted before OK, then png is loaded as the
            ' second picture.
            DayEvent(5)
            Captions.Clear()
            Ui.Answer(Use(Of frmNote)(Sub(n)
                n.txtComment.Text = "gone "
                n.tsbLoadPic.PerformClick()
                File.Delete(gone)
                bmp.Save(png, Drawing.Imaging.ImageFormat.Png)
                n.tsbLoadPic.PerformClick()
                n.btnOK.PerformClick()
            End Sub),
                Type(gone), Use(Of dlgDisplayPic)(Sub(p) p.btnOK.PerformClick()),
                Type(png), Use(Of dlgDisplayPic)(Sub(p) p.btnOK.PerformClick()), Said())
            Forms.frmDiary.tsbNewWrite.PerformClick()
            File.Delete(png)
            Assert.Equal({"書き込みエラー"}, Captions)
            Dim stem5 = Today.ToString("yyyyMM") & "05_"
            ' The missing picture leaves index 0 unused, and the saved one is named with index 1,
            ' as a png.
            Assert.Contains("[[img:" & stem5 & "1.png]]", Read(MonthFile(data)))
            Assert.True(File.Exists(Path.Combine(data, "diary_img", stem5 & "1.png")))
            ' a secure link keeps its address; tags left open stay text (an endless loop times the test out)
            Write(5, "l", "[[link:https://example.org/|ex]] [[link:nobar") : Write(7, "o", "[[img:x.png [[link:a|b")
            DayEvent(5)
            ' The https link becomes an anchor with its text, while the unclosed [[link:nobar
            ' stays as typed.
            Assert.Contains("<a href=""https://example.org/"">ex</a>  [[link:nobar", Forms.frmDiary.txtMotoHP.Text)
            DayEvent(7)
            ' Both unclosed tags on day 7 are shown as text.
            Assert.Contains("[[img:x.png [[link:a|b", Forms.frmDiary.txtMotoHP.Text)
            Done()
        End Sub)
    End Sub

    <Fact>
    Public Sub J11_MoveAbout()
        Ui.Run(Sub()
            Dim data = StartNew("clover_data_e11")
            Dim d = Forms.frmDiary
            ' Formats a month the way lblYMData shows it: the year, 年, the month without a leading
            ' zero, then 月.
            Dim ym = Function(m As Date) m.Year & "年" & m.Month & "月"
            ' Gives the selected date, read back from the status label.
            Dim sel = Function() CDate(d.tsslblSelectDateData.Text)
            ' m0 is the first of this month, so AddDays(n) on it is day n + 1 and AddDays(2) is
            ' day 3.
            Dim m0 = New Date(Today.Year, Today.Month, 1)
            Write(3, "a", "bodya") : Write(3, "b", "bodyb") : Write(5, "c", "bodyc")
            d.btnBackMonth.PerformClick()
            Assert.Equal(ym(m0.AddMonths(-1)), d.lblYMData.Text)
            Write(20, "p", "bodyp")
            ' a day click shows the day's holiday name
            Dim hol = File.ReadAllLines(Path.Combine("holiday", m0.AddMonths(-1).Year & ".txt")).FirstOrDefault(Function(l) CDate(l.Split(" "c)(0)).Month = m0.AddMonths(-1).Month)
            If hol IsNot Nothing Then
                DayEvent(CDate(hol.Split(" "c)(0)).Day)
                Assert.Equal(hol.Split(" "c)(1), d.tsslblOperation.Text)
            End If
            ' Two forward moves from last month reach next month.
            d.btnForwardMonth.PerformClick() : d.btnForwardMonth.PerformClick()
            Assert.Equal(ym(m0.AddMonths(1)), d.lblYMData.Text)
            ' tsbLastYear steps back twelve months, from next month to eleven months before this
            ' one, and tsbNextYear steps forward twelve.
            d.tsbLastYear.PerformClick()
            Assert.Equal(ym(m0.AddMonths(-11)), d.lblYMData.Text)
            d.tsbNextYear.PerformClick()
            Assert.Equal(ym(m0.AddMonths(1)), d.lblYMData.Text)
            d.tsbThisYear.PerformClick()
            Assert.Equal(Today, sel())
            ' tsbOldYear jumps to the oldest entry, last month's day 20 (AddDays(19) on last
            ' month's first), and tsbNewYear jumps to the newest, day 5 of this month.
            d.tsbOldYear.PerformClick()
            Assert.Equal(m0.AddMonths(-1).AddDays(19), sel())
            d.tsbNewYear.PerformClick()
            Assert.Equal(m0.AddDays(4), sel())
            If hol IsNot Nothing Then
                ' The same day number in this month is not the holiday, so its name must not show;
                ' day 5 is then selected again for the moves below.
                DayEvent(CDate(hol.Split(" "c)(0)).Day)
                Assert.NotEqual(hol.Split(" "c)(1), d.tsslblOperation.Text)
                DayEvent(5)
            End If
            ' back over the two entries of day 3 into last month, and forward again
            d.tsbPageButton.PerformClick()
            Assert.True(d.btn1Back.Visible)
            d.tsb1Back.PerformClick()
            Assert.Equal(m0.AddDays(2), sel()) : Assert.Contains("bodyb", d.txtMotoHP.Text)
            d.btn1Back.PerformClick()
            Assert.Contains("bodya", d.txtMotoHP.Text)
            d.tsb1Back.PerformClick()
            Assert.Equal(m0.AddMonths(-1).AddDays(19), sel()) : Assert.Equal(ym(m0.AddMonths(-1)), d.lblYMData.Text)
            Assert.False(d.btn1Back.Visible) : Assert.True(d.btn1Next.Visible)
            ' tsb1Next from last month's day 20 returns to day 3's first entry, a.
            d.tsb1Next.PerformClick()
            Assert.Equal(m0.AddDays(2), sel()) : Assert.Contains("bodya", d.txtMotoHP.Text)
            d.tsbPageButton.PerformClick()
            Assert.False(d.btn1Next.Visible)
            ' the entries of one day one by one
            DayEvent(3)
            Assert.Equal("a,b", Titles())
            ' The button is enabled because the selected day has entries; it shows a first, and
            ' tsb1Next then shows b.
            Assert.True(d.tsbDisplayFB.Enabled)
            d.tsbDisplayFB.PerformClick()
            Assert.Contains("bodya", d.txtMotoHP.Text)
            d.tsb1Next.PerformClick()
            Assert.Contains("bodyb", d.txtMotoHP.Text)
            ' with a category filter, one by one starts at the day's first entry of the category, also after an entry of another category was written
            Write(8, "j1", "bodyj1", "job") : Write(8, "j2", "bodyj2", "job")
            Restart() : d = Forms.frmDiary ' the filter lists the category from the start
            d.cobCategoryDisplay.SelectedItem = "job"
            Pump(1100) ' a later second: the new entry is the month's last row
            Write(8, "h", "bodyh", "home")
            d.tsbDisplayFB.PerformClick()
            Assert.Contains("bodyj1", d.txtMotoHP.Text)
            Done()
        End Sub)
    End Sub

    <Fact>
    Public Sub J12_Categories()
        Ui.Run(Sub()
            Dim data = StartNew("clover_data_e12")
            Dim d = Forms.frmDiary
            ' An entry's categories are separated by semicolons, so a has work and home.
            Write(3, "a", "bodya", "work;home") : Write(5, "b", "bodyb", "trip") : Write(7, "c", "bodyc", "home")
            d.btnBackMonth.PerformClick() : Write(20, "p", "bodyp", "work") : d.btnForwardMonth.PerformClick()
            Dim pickName = Sub(s As dlgsetCategory, n As String) s.lstsetCategory.SelectedItem = n
            Dim seen = ""
            ' In order: Add is answered with new, editing work renames it to job, and deleting
            ' trip is confirmed with Yes.
            Ui.Answer(Use(Of dlgsetCategory)(Sub(s)
                s.btnAddtion.PerformClick()
                pickName(s, "work") : s.btnEditing.PerformClick()
                pickName(s, "trip") : s.btnDelete.PerformClick()
                seen = String.Join(",", s.lstsetCategory.Items.Cast(Of Object))
                s.btnClose.PerformClick()
            End Sub), Type("new"), Type("job"), Reply(DialogResult.Yes))
            d.tsmEditingCategory.PerformClick()
            ' job takes work's place in the list, and new is added at the end.
            Assert.Equal("job,home,new", seen)
            Dim txt = Read(MonthFile(data))
            ' The rename and the delete also rewrite the entries: a's work;home becomes job;home,
            ' trip is removed from b, and last month's p is rewritten too.
            Assert.Contains(">ctg" & vbCrLf & "job;home" & vbCrLf, txt)
            Assert.DoesNotContain("trip", txt) : Assert.DoesNotContain("work", txt)
            Assert.Contains(">ctg" & vbCrLf & "job" & vbCrLf, Read(MonthFile(data, Today.AddMonths(-1))))
            ' the month on screen is loaded again: the next entry keeps this month's entries
            Assert.True(DayLabel(3).Font.Bold) : Assert.False(DayLabel(20).Font.Bold)
            Write(1, "d", "bodyd", "jo")
            Assert.Contains("bodya", Read(MonthFile(data)))
            ' the names in use
            Ui.Answer(Use(Of dlggetCategorData)(Sub(g)
                seen = String.Join(",", g.lstCategory.Items.Cast(Of Object))
                g.Close()
            End Sub))
            d.tsmGetCategory.PerformClick()
            ' fault 13: "jo", part of "job", is a name of its own
            Assert.Equal("job,home,jo", seen)
            ' the filter: only days with "job" are bold, moves stop at them
            d.cobCategoryDisplay.SelectedItem = "job"
            ' With job filtered, day 3 (job;home) is bold and day 7 (home only) is not; tsbNewYear
            ' then stops at day 3, the newest job entry.
            Assert.True(DayLabel(3).Font.Bold) : Assert.False(DayLabel(7).Font.Bold)
            d.tsbNewYear.PerformClick()
            Assert.Equal(3, CDate(d.tsslblSelectDateData.Text).Day)
            d.cobCategoryDisplay.SelectedItem = "表示条件なし"
            ' 表示条件なし lifts the filter, so day 7 is bold again and is the newest entry.
            Assert.True(DayLabel(7).Font.Bold)
            d.tsbNewYear.PerformClick()
            Assert.Equal(7, CDate(d.tsslblSelectDateData.Text).Day)
            ' frmNote's list adds "jo" to "job"
            DayEvent(2)
            Ui.Answer(Use(Of frmNote)(Sub(n)
                n.txtComment.Text = "bodye" : n.txtCategory.Text = "job"
                ' Selecting jo in frmNote's list appends it to the category text with a semicolon.
                n.lstCategory.SelectedItem = "jo"
                n.btnOK.PerformClick()
            End Sub))
            d.tsbNewWrite.PerformClick()
            Assert.Contains(">ctg" & vbCrLf & "job;jo" & vbCrLf, Read(MonthFile(data)))
            ' the filter takes whole names, and an entry is edited as the filter lists it
            Write(9, "r", "bodyr", "renew") : Write(11, "f", "bodyf", "home") : Write(11, "g", "bodyg", "new") : Write(11, "h", "bodyh", "new")
            Write(13, "i", "bodyi", "home") : Write(13, "j", "bodyj", "new")
            d.cobCategoryDisplay.SelectedItem = "new"
            ' renew on day 9 contains new but is a different name, so day 9 is not bold under the
            ' new filter.
            Assert.False(DayLabel(9).Font.Bold) : Assert.True(DayLabel(11).Font.Bold)
            Dim edited As New List(Of String)
            Dim cancel = Use(Of frmNote)(Sub(n)
                edited.Add(n.txtTitle.Text) : n.btnCancel.PerformClick()
            End Sub)
            DayEvent(11)
            ' Under the filter, day 11 lists only its new entries g and h, so index 1 is h; day 13
            ' has one new entry, j, which opens without a pick.
            Ui.Answer(Pick(1), cancel, Reply(DialogResult.Yes))
            d.tsbWrite.PerformClick()
            DayEvent(13)
            Ui.Answer(cancel, Reply(DialogResult.Yes))
            d.tsbWrite.PerformClick()
            Assert.Equal({"h", "j"}, edited)
            Done()
        End Sub)
    End Sub

    <Fact>
    Public Sub J13_OneLineNotes()
        Ui.Run(Sub()
            Dim data = StartNew("clover_data_e13")
            Dim d = Forms.frmDiary
            Dim f = Path.Combine(data, "OneLinePlan.txt")
            Dim seen = ""
            Dim plan = Function(text As String) Use(Of dlgPlan)(Sub(p)
                ' seen keeps the text dlgPlan showed before it is replaced, so each step checks
                ' the day's stored plan.
                seen = p.txtOneLinePlan.Text
                p.txtOneLinePlan.Text = text
                p.OK_Button.PerformClick()
            End Sub)
            DayEvent(3)
            Ui.Answer(plan("p1")) : d.tsbPlan.PerformClick() : Assert.Equal("", seen)
            ' A plan line is the day's date in the short date format, a space and the text, ended
            ' by CRLF.
            Dim key = Format(New Date(Today.Year, Today.Month, 3), "d") & " "
            Assert.Equal(key & "p1" & vbCrLf, Read(f))
            ' Moving to day 4 and back shows day 3's plan in the status label.
            DayEvent(4) : DayEvent(3)
            Assert.Contains("p1", d.tsslblOperation.Text)
            Ui.Answer(plan("p2")) : d.tsbPlan.PerformClick() : Assert.Equal("p1", seen)
            Assert.Equal(key & "p2" & vbCrLf, Read(f))
            ' An empty plan removes the day's line, and with no line left the file itself is
            ' deleted.
            Ui.Answer(plan("")) : d.tsbPlan.PerformClick() : Assert.Equal("p2", seen)
            Assert.False(File.Exists(f))
            Ui.Answer(plan("p3")) : d.tsbPlan.PerformClick() : Assert.Equal("", seen)
            DayEvent(5)
            Ui.Answer(plan("p5")) : d.tsbPlan.PerformClick() : Assert.Equal("", seen)
            ' Days 3 and 5 have one line each.
            Assert.Equal(2, Read(f).Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries).Length)
            Ui.Answer(Reply(DialogResult.Yes))
            ' Clearing all plans after Yes deletes the file, and day 3 then shows no plan.
            d.tsmAllClearOnePlanData.PerformClick()
            Assert.False(File.Exists(f))
            DayEvent(3)
            Assert.DoesNotContain("p3", d.tsslblOperation.Text)
            Done()
        End Sub)
    End Sub

    <Fact>
    Public Sub J14_MemoKeptOverRestart()
        Ui.Run(Sub()
            Dim data = StartNew("clover_data_e14")
            ' The memo, typed with a line break, must come back after the restart from Memo.txt in
            ' the data folder.
            Forms.frmDiary.txtMemo.Text = "memo line" & vbCrLf & "two"
            Restart()
            Assert.Equal("memo line" & vbCrLf & "two", Forms.frmDiary.txtMemo.Text)
            Assert.Contains("memo line", Read(Path.Combine(data, "Memo.txt")))
            Done()
        End Sub)
    End Sub

    ''' <summary>The month file read back as written: the month's last entry keeps its body (fault 11).</summary>
    <Fact>
    Public Sub MonthFileReadBackAsWritten()
        Ui.Run(Sub()
            Dim data = StartNew("clover_data_r1")
            ' Both bodies have two lines each, and day 5's entry is the month's last.
            Write(3, "a", "a1" & vbCrLf & "a2") : Write(5, "b", "b1" & vbCrLf & "b2")
            Dim before = Read(MonthFile(data))
            Restart()
            DayEvent(5)
            Dim seen = ""
            ' After the restart, the entry opens with its body as read from the file, and OK saves
            ' it unchanged.
            Ui.Answer(Use(Of frmNote)(Sub(n)
                seen = n.txtComment.Text
                n.btnOK.PerformClick()
            End Sub))
            Forms.frmDiary.tsbWrite.PerformClick()
            Assert.Equal("b1" & vbCrLf & "b2", seen)
            Restart()
            DayEvent(3)
            Ui.Answer(Use(Of frmNote)(Sub(n) n.btnOK.PerformClick()))
            Forms.frmDiary.tsbWrite.PerformClick()
            Dim after = Read(MonthFile(data))
            ' Saving the read entries again gives a file of the same length that ends with day 5's
            ' two body lines and the closing <.
            Assert.Equal(before.Length, after.Length)
            Assert.EndsWith("b1" & vbCrLf & "b2" & vbCrLf & "<" & vbCrLf, after)
            Done()
        End Sub)
    End Sub

    ''' <summary>Entry ids: year, month, day and the entry's number within its day; the category split of frmNote.</summary>
    <Fact>
    Public Sub EntryIdsPerDayAndCategorySplit()
        Ui.Run(Sub()
            StartNew("clover_data_r2")
            Dim d = Forms.frmDiary
            Write(5, "c", "bodyc", "x;y；z") : Write(3, "a", "bodya") : Write(3, "b", "bodyb")
            ' An id is year × iYearDataCNumber + month × iMonthDataCNumber + the day's part, so
            ' subtracting id0 leaves that part.
            Dim id0 = Today.Year * d.iYearDataCNumber + Today.Month * d.iMonthDataCNumber
            ' RowCount - 1 leaves out the grid's extra row.
            Dim ids = Enumerable.Range(0, d.dgvOneMonthData.RowCount - 1).Select(Function(r) CInt(d.dgvOneMonthData.Item(0, r).Value) - id0)
            ' Day 3's entries get 300 and 301 and day 5's entry gets 500; the rows come in id
            ' order although day 5 was written first.
            Assert.Equal({300, 301, 500}, ids.ToArray())
            ' The category split of frmNote accepts both the ASCII ; and the full-width ；, so
            ' x;y；z gives x, y and z.
            Assert.Equal({"x", "y", "z"}, d.lstCategory.Items.Cast(Of String).ToArray())
            Done()
        End Sub)
    End Sub
End Class
