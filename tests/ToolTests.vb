Imports System.Drawing

''' <summary>The notebook tools: pocket-money book, day colours, unused pictures, backup, character code, merge.</summary>
Public Class ToolTests
    Implements IDisposable

    ''' <summary>
    ''' Closes the main form on the UI thread after each test, so the next test's StartNew opens a
    ''' fresh one in its own program folder.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(AddressOf Program.Close)
    End Sub

    ' おこづかい帳: one record, then the form is closed (it saves on closing)
    Private Shared Sub Money(item As String, shop As String, amount As String, Optional income As Boolean = False)
        ' The answer is queued before the toolbar click because that click opens frmMoneyData
        ' modally and blocks until the poll timer fills it in. Adding and then closing is what
        ' writes the record.
        Ui.Answer(Use(Of frmMoneyData)(Sub(m)
                                           m.cobMoneyItem.Text = item : m.cobShopName.Text = shop : m.txtAmount.Text = amount
                                           ' Both radio buttons are set, so the record's side
                                           ' never depends on which one was checked when the form
                                           ' opened.
                                           m.rbIncome.Checked = income : m.rbExpense.Checked = Not income
                                           m.btnAdd.PerformClick() : m.btnClose.PerformClick()
                                       End Sub))
        Forms.frmDiary.tsbMoney.PerformClick()
    End Sub

    ' opens the pocket-money book and hands back what it shows: rows, balance, items, shops
    Private Shared Function MoneyShown() As String
        Dim shown As String = ""
        Ui.Answer(Use(Of frmMoneyData)(Sub(m)
                                           ' Packs the row count, the balance text, the item list
                                           ' and the shop list, with spaces between them and
                                           ' commas inside the lists. For example, 500 spent and
                                           ' 3000 received give "2 残高：2,500 円 食費,給料 八百屋".
                                           shown = m.dgvMoneyData.RowCount & " " & m.lblBalance.Text & " " & String.Join(",", m.cobMoneyItem.Items.Cast(Of String)) & " " & String.Join(",", m.cobShopName.Items.Cast(Of String))
                                           m.btnClose.PerformClick()
                                       End Sub))
        Forms.frmDiary.tsbMoney.PerformClick()
        Return shown
    End Function

    ' a folder browser answered with the given folder
    Private Shared Function Folder(dir As String) As Action(Of Form)
        Return Sub(f)
                   ' The path is put on frmDiary's own fbdclover, and DialogResult OK closes
                   ' whichever modal form is showing, so the program sees that path as the chosen
                   ' folder.
                   Forms.frmDiary.fbdclover.SelectedPath = dir
                   f.DialogResult = DialogResult.OK
               End Sub
    End Function

    ' the colour dialog answered with the given colour
    Private Shared Sub PickColour(c As Color)
        Ui.Answer(Sub(f)
                      ' Like Folder: the colour goes on frmDiary's cdDayColor and OK closes the
                      ' modal dialog, so the program takes it as the picked colour.
                      Forms.frmDiary.cdDayColor.Color = c
                      f.DialogResult = DialogResult.OK
                  End Sub)
        Forms.frmDiary.tsmChangeDayColor.PerformClick()
    End Sub

    Private Shared Function Bodies() As String
        Dim g As DataGridView = Forms.frmDiary.dgvDisplayDataAll
        ' Reads rows up to RowCount - 1, leaving out the grid's last row. Each row gives column 3
        ' and column 5 joined by a colon, with trailing spaces dropped. The rows are sorted so
        ' that the grid's row order does not matter.
        Return String.Join("|", Enumerable.Range(0, g.RowCount - 1).Select(Function(r) CStr(g(3, r).Value) & ":" & CStr(g(5, r).Value).TrimEnd()).OrderBy(Function(s) s))
    End Function

    <Fact>
    Public Sub PocketMoneyBookKeepsItsRecords()
        Ui.Run(
            Sub()
                Dim data As String = StartNew("clover_data_money")
                Money("食費", "八百屋", "500")
                Money("給料", "", "3000", True)
                ' Each of the two Money calls adds one line to clover_Money.txt.
                Assert.Equal(2, File.ReadAllLines(Path.Combine(data, "diary_money", "clover_Money.txt")).Length)
                ' an empty amount is refused with a message, no record added
                Ui.Answer(Use(Of frmMoneyData)(Sub(m)
                                                   m.cobMoneyItem.Text = "食費" : m.txtAmount.Text = ""
                                                   m.btnAdd.PerformClick() : m.btnClose.PerformClick()
                                               End Sub), Reply(DialogResult.OK))
                Forms.frmDiary.tsbMoney.PerformClick()
                Restart()
                ' After a restart the book still holds exactly the two records: 3000 received
                ' minus 500 spent is a balance of 2,500.
                Assert.Equal("2 残高：2,500 円 食費,給料 八百屋", MoneyShown())
                Done()
            End Sub)
    End Sub

    <Fact>
    Public Sub DayColoursArePaintedErasedAndCleared()
        Ui.Run(
            Sub()
                Dim data As String = StartNew("clover_data_colour")
                Dim d As frmDiary = Forms.frmDiary, file1 As String = Path.Combine(data, "DayBackColor.txt")
                Dim ym As String = Format(Today, "yyyy/MM/")
                ' four days two apart, none of them today (today's label has a colour of its own)
                Dim day1 As Integer = If(Today.Day Mod 2 = 0, 9, 10), day2 = day1 + 2, day3 = day1 + 4, day4 = day1 + 6
                ' dd spells a day of the shown month the way the colour file does, e.g. day 9
                ' becomes yyyy/MM/09.
                Dim dd = Function(n As Integer) ym & n.ToString("00")
                ' The colour is picked once. Each later tsbColorDay click paints the clicked day
                ' with the last picked colour, as the file checks below rely on.
                PickColour(Color.Orange)
                For Each day In {day1, day2, day3}
                    DayEvent(day) : d.tsbColorDay.PerformClick()
                Next
                PickColour(Color.White)
                DayEvent(day2) : d.tsbColorDay.PerformClick()
                Dim orange As String = " " & Color.Orange.ToArgb
                ' Painting day2 white removes its line instead of storing white. Only day1 and
                ' day3 remain, each written as date, space and ARGB value.
                Assert.Equal({dd(day1) & orange, dd(day3) & orange}, File.ReadAllLines(file1))
                ' 日付の背景色を消去: the ticked day is cleared, the unticked one stays
                Ui.Answer(Use(Of dlgCheckListBox)(Sub(c)
                                                      ' The dialog lists each coloured day as its date
                                                      ' plus a space. Unticking index 0 leaves only day3
                                                      ' ticked, so day3 is cleared and day1 stays.
                                                      Assert.Equal({dd(day1) & " ", dd(day3) & " "}, c.clbSelectData.Items.Cast(Of String))
                                                      c.clbSelectData.SetItemChecked(0, False) : c.btnOK.PerformClick()
                                                  End Sub))
                d.tsmAllClearDayColor.PerformClick()
                Assert.Equal({dd(day1) & orange}, File.ReadAllLines(file1))
                ' a later paint keeps the cleared day cleared
                PickColour(Color.Pink)
                DayEvent(day4) : d.tsbColorDay.PerformClick()
                ' Painting day4 does not bring day3 back. The file holds day1 in orange and day4
                ' in pink, in date order.
                Assert.Equal({dd(day1) & orange, dd(day4) & " " & Color.Pink.ToArgb}, File.ReadAllLines(file1))
                Restart()
                ' BackColor is compared by ARGB because a Color built from a number is not equal
                ' to the named Color even when the values match.
                Assert.Equal(Color.Orange.ToArgb, DayLabel(day1).BackColor.ToArgb)
                Assert.Equal(Color.Pink.ToArgb, DayLabel(day4).BackColor.ToArgb)
                Done()
            End Sub)
    End Sub

    <Fact>
    Public Sub PicturesNoEntryUsesAreDeleted()
        Ui.Run(
            Sub()
                Dim data As String = StartNew("clover_data_pics")
                Dim img As String = Path.Combine(data, "diary_img")
                File.WriteAllText(Path.Combine(img, "a.jpg"), "a")
                For Each n In {"b", "c", "d"}
                    File.WriteAllText(Path.Combine(img, n & ".jpg"), n)
                Next
                ' two tags close together at the end; a link's "]]" before the first tag
                WriteEntry("写真", "今日の写真 [[img:a.jpg]][[img:c.jpg]]")
                WriteEntry("リンク", "[[link:http://example.com|例]] の後の写真 [[img:d.jpg]]")
                ' The check list is copied out before OK, so the assertion below can see what was
                ' offered for deletion.
                Dim listed As String() = Nothing
                Ui.Answer(Use(Of dlgCheckListBox)(Sub(c)
                                                      listed = c.clbSelectData.Items.Cast(Of String).ToArray()
                                                      c.btnOK.PerformClick()
                                                  End Sub))
                Forms.frmDiary.tsmNotDiaryPic.PerformClick()
                ' Only b.jpg has no entry using it, so it is the only picture listed. OK deletes
                ' it, and the three referenced pictures stay.
                Assert.Equal({"b.jpg"}, listed)
                ' File names are sorted because Directory.GetFiles gives no fixed order.
                Assert.Equal({"a.jpg", "c.jpg", "d.jpg"}, Directory.GetFiles(img).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n))
                Done()
            End Sub)
    End Sub

    <Fact>
    Public Sub BackupGoesWhereAskedThenWhereChanged()
        Ui.Run(
            Sub()
                ' the notebook is opened with 開く, from another one
                Dim data As String = StartNew("clover_data_backup")
                ' The first notebook is closed and a second one started. tsbOpen, answered with
                ' the first notebook's HID path typed into the file dialog, then switches back to
                ' the first one.
                Program.Close()
                StartNew("clover_data_backup_other")
                Ui.Answer(Type(Path.Combine(data, "clover_diary.hid")))
                Forms.frmDiary.tsbOpen.PerformClick()
                Dim d As frmDiary = Forms.frmDiary
                Dim b1 As String = Path.Combine(Home, "backup1"), b2 As String = Path.Combine(Home, "backup2")
                ' Both target folders are created before any dialog chooses them.
                Directory.CreateDirectory(b1) : Directory.CreateDirectory(b2)
                WriteEntry("記事", "バックアップする記事")
                Dim month As String = Path.Combine("diary_text", Format(Today, "yyyyMM") & ".txt")
                ' first backup: not in the data folder but in a chosen one, remembered in the HID
                Ui.Answer(Reply(DialogResult.OK), Reply(DialogResult.No), Folder(b1))
                d.tsmBackup.PerformClick()
                ' The backup is a folder named after the notebook with _backup appended, inside
                ' the chosen folder.
                Dim k1 As String = Path.Combine(b1, "clover_data_backup_backup")
                Assert.Equal(File.ReadAllText(Path.Combine(data, month)), File.ReadAllText(Path.Combine(k1, month)))
                Assert.True(File.Exists(Path.Combine(k1, "clover_diary.hid")))
                ' The HID file records Backup= with that folder, which the later backup uses
                ' without asking for a folder.
                Assert.Contains("Backup=" & k1, File.ReadAllText(Path.Combine(data, "clover_diary.hid")).Replace("\", "/"))
                ' バックアップ場所変更, then the backup asks only to go ahead
                Ui.Answer(Folder(b2), Reply(DialogResult.OK))
                d.tsmChangeBackup.PerformClick()
                Ui.Answer(Reply(DialogResult.OK))
                ' After the change a backup needs a single OK and writes into b2 under the same
                ' notebook-named folder.
                d.tsmBackup.PerformClick()
                Assert.True(File.Exists(Path.Combine(b2, "clover_data_backup_backup", month)))
                Done()
            End Sub)
    End Sub

    ' 文字コード変更 → the menu of codes is enabled
    Private Shared Sub EnableCodes()
        ' Yes and then OK answer the two messages that tsmiCCharCode shows before the code menu
        ' items can be used.
        Ui.Answer(Reply(DialogResult.Yes), Reply(DialogResult.OK))
        Forms.frmDiary.tsmiCCharCode.PerformClick()
    End Sub

    <Fact>
    Public Sub CharacterCodeChangesToUtf8()
        Ui.Run(
            Sub()
                Dim data As String = StartNew("clover_data_utf8")
                Dim d As frmDiary = Forms.frmDiary, bk As String = Path.Combine(Home, "utf8_backup")
                Dim month As String = Path.Combine(data, "diary_text", Format(Today, "yyyyMM") & ".txt")
                EnableCodes()
                ' Unicode cancelled at the warning, then declined at the last question: the code in use stays
                Ui.Answer(Reply(DialogResult.Cancel))
                ' Cancel at the first message ends the change before any folder is asked for.
                d.tsmiUnicode.PerformClick()
                WriteEntry("前", "文字コードを変える前")
                ' A first byte other than 0xFF means the month file does not start with a
                ' little-endian UTF-16 byte order mark, so the code was not changed.
                Assert.NotEqual(&HFF, CInt(File.ReadAllBytes(month)(0)))
                ' This time the warning is accepted and a backup folder chosen, but No at the last
                ' question leaves the code as it was.
                Ui.Answer(Reply(DialogResult.OK), Folder(Path.Combine(Home, "utf8_declined")), Reply(DialogResult.No))
                d.tsmiUnicode.PerformClick()
                WriteEntry("中", "断った後")
                Assert.NotEqual(&HFF, CInt(File.ReadAllBytes(month)(0)))
                Ui.Answer(Reply(DialogResult.OK), Folder(bk), Reply(DialogResult.Yes))
                ' Accepting all three switches to UTF-8, which the status label then shows. The
                ' month file is copied first into diary_text under the chosen backup folder.
                d.tsmiUTF8.PerformClick()
                Assert.Equal("UTF-8", d.tsslblCharCode.Text)
                Assert.True(File.Exists(Path.Combine(bk, "diary_text", Path.GetFileName(month))))
                WriteEntry("後", "変えた後")
                Restart()
                Assert.Equal("UTF-8", Forms.frmDiary.tsslblCharCode.Text)
                ' All three entries, written before, between and after the changes, read back
                ' after the restart. This shows that the older files stay readable.
                Assert.Equal("後:変えた後|前:文字コードを変える前|中:断った後", Bodies())
                Done()
            End Sub)
    End Sub

    <Fact>
    Public Sub CharacterCodeRewriteKeepsEveryFileReadable()
        Ui.Run(
            Sub()
                Dim data As String = StartNew("clover_data_unicode")
                ' The entry goes on day 5 of the previous month, so there is a second month file
                ' that the code change must carry along.
                Forms.frmDiary.btnBackMonth.PerformClick() : DayEvent(5)
                WriteEntry("先月", "先月の記事")
                Restart()
                Dim d As frmDiary = Forms.frmDiary, bk As String = Path.Combine(Home, "unicode_backup")
                Money("食費", "八百屋", "500")
                EnableCodes()
                Ui.Answer(Reply(DialogResult.OK), Folder(bk), Reply(DialogResult.Yes))
                d.tsmiUnicode.PerformClick()
                ' The chosen code is stored in the HID file, which is how a restart finds it.
                Assert.Contains("CharacterCode=Unicode", File.ReadAllText(Path.Combine(data, "clover_diary.hid")))
                ' the title is rewritten in the new code, not added to
                Assert.Equal(d.sDiaryTitle, File.ReadAllText(Path.Combine(data, "cloverTitle.txt")))
                ' FF FE is the byte order mark of little-endian UTF-16. The title file was
                ' rewritten as Unicode, and its whole text equals the title with nothing appended.
                Assert.Equal({&HFF, &HFE}, File.ReadAllBytes(Path.Combine(data, "cloverTitle.txt")).Take(2).Select(Function(x) CInt(x)))
                ' files saved from now on are Unicode; those not saved since still read right
                WriteEntry("今月", "今月の記事")
                Money("本", "書店", "800")
                ' The month file saved after the change starts with the same mark.
                Assert.Equal({&HFF, &HFE}, File.ReadAllBytes(Path.Combine(data, "diary_text", Format(Today, "yyyyMM") & ".txt")).Take(2).Select(Function(x) CInt(x)))
                Restart()
                Assert.Equal("Unicode", Forms.frmDiary.tsslblCharCode.Text)
                Assert.Equal("今月:今月の記事|先月:先月の記事", Bodies())
                ' 500 and 800 spent give -1,300. Each item and shop appears once, so the money
                ' file, saved under both codes, still reads.
                Assert.Equal("2 残高：-1,300 円 食費,本 八百屋,書店", MoneyShown())
                Done()
            End Sub)
    End Sub

    <Fact>
    Public Sub CharacterCodeRefusesTheNotebooksOwnFolderAsBackup()
        Ui.Run(
            Sub()
                Dim data As String = StartNew("clover_data_own")
                ' The code in use is kept so the test can check that the refusal leaves it
                ' unchanged.
                Dim d As frmDiary = Forms.frmDiary, code As String = d.tsslblCharCode.Text
                WriteEntry("残す", "消えない記事")
                EnableCodes()
                ' the dialog spells the folder with "/", the notebook with "\": still the same folder
                Captions.Clear()
                ' Said closes the refusal and records its caption. No question follows, because
                ' the folder is refused.
                Ui.Answer(Reply(DialogResult.OK), Folder(data), Said())
                d.tsmiUnicode.PerformClick()
                Assert.Equal({"作業中止"}, Captions)
                Assert.Equal(code, d.tsslblCharCode.Text)
                ' The month file of the entry still exists, so the data folder was left as it was.
                Assert.True(File.Exists(Path.Combine(data, "diary_text", Format(Today, "yyyyMM") & ".txt")))
                Done()
            End Sub)
    End Sub

    ' notebook B (day 10: entry with a link, p.jpg and q.jpg; day 20: entry; two money records), then notebook A (day 12; one of those records)
    Private Shared Sub TwoNotebooks(name As String, ByRef a As String, ByRef b As String)
        ' B is built and closed first, so A is the open notebook when the test merges. Days 10, 20
        ' and 12 are in the month the calendar shows.
        b = StartNew("clover_data_" & name & "_b")
        File.WriteAllText(Path.Combine(b, "diary_img", "p.jpg"), "b")
        File.WriteAllText(Path.Combine(b, "diary_img", "q.jpg"), "q")
        DayEvent(10) : WriteEntry("B", "[[link:http://example.com|例]] Bの記事 [[img:p.jpg]][[img:q.jpg]]")
        DayEvent(20) : WriteEntry("Q", "Bの後の記事")
        Money("本", "書店", "800")
        Money("食費", "八百屋", "500")
        Program.Close()
        a = StartNew("clover_data_" & name & "_a")
        DayEvent(12) : WriteEntry("A", "Aの記事")
        ' This record matches one of B's records exactly, so a merge could double it.
        Money("食費", "八百屋", "500")
    End Sub

    Private Shared Sub Merge(b As String)
        ' The folder browser gets B's data folder, and Yes answers the merge confirmation.
        Ui.Answer(Folder(b), Reply(DialogResult.Yes))
        Forms.frmDiary.tsmJoinNote.PerformClick()
    End Sub

    <Fact>
    Public Sub MergeBringsEntriesPicturesAndMoney()
        Ui.Run(
            Sub()
                Dim a As String = "", b As String = ""
                TwoNotebooks("merge", a, b)
                ' a picture of the same name here: the incoming one is renamed, and its entry with it
                File.WriteAllText(Path.Combine(a, "diary_img", "p.jpg"), "a")
                ' this book's shop list runs past 256 characters
                Ui.Answer(Use(Of frmMoneyData)(Sub(m)
                                                   ' Forty records name the shops 商店街の店10 to 商店街の店49,
                                                   ' one each, which makes the shop list long before
                                                   ' the merge.
                                                   For i = 10 To 49
                                                       m.cobMoneyItem.Text = "雑費" : m.cobShopName.Text = "商店街の店" & i : m.txtAmount.Text = "1"
                                                       m.btnAdd.PerformClick()
                                                   Next
                                                   m.btnClose.PerformClick()
                                               End Sub))
                Forms.frmDiary.tsbMoney.PerformClick()
                Merge(b)
                ' B's p.jpg comes in as p(0).jpg because A already has p.jpg, and B's entry is
                ' rewritten to match. q.jpg keeps its name.
                Assert.Equal("A:Aの記事|B:[[link:http://example.com|例]] Bの記事 [[img:p(0).jpg]][[img:q.jpg]]|Q:Bの後の記事", Bodies())
                Assert.Equal("a", File.ReadAllText(Path.Combine(a, "diary_img", "p.jpg")))
                Assert.Equal("b", File.ReadAllText(Path.Combine(a, "diary_img", "p(0).jpg")))
                Assert.Equal("q", File.ReadAllText(Path.Combine(a, "diary_img", "q.jpg")))
                ' Only the tail of the shop list is checked: the last shop added above, then 書店
                ' brought in by the merge.
                Assert.EndsWith("商店街の店49,書店", MoneyShown())
                Done()
            End Sub)
    End Sub

    <Fact>
    Public Sub MergeDoublesNothing()
        Ui.Run(
            Sub()
                Dim a As String = "", b As String = ""
                TwoNotebooks("nodouble", a, b)
                ' the notebook that is open is refused
                Captions.Clear()
                Ui.Answer(Folder(a), Said())
                ' Choosing the open notebook's own folder is refused with one 作業中止 message and no
                ' confirmation.
                Forms.frmDiary.tsmJoinNote.PerformClick()
                Assert.Equal({"作業中止"}, Captions)
                ' this book's money file can't be read (held by another program): its money is not merged, nor lost
                Dim money As String = Path.Combine(a, "diary_money", "clover_Money.txt"), had As String = File.ReadAllText(money)
                ' Sharing only write access keeps the program from opening the money file for
                ' reading. This merge stops with a second 作業中止 and leaves the file as it was.
                Using held As New FileStream(money, FileMode.Open, FileAccess.Read, FileShare.Write)
                    Ui.Answer(Folder(b), Reply(DialogResult.Yes), Said())
                    Forms.frmDiary.tsmJoinNote.PerformClick()
                End Using
                Assert.Equal(had, File.ReadAllText(money))
                Assert.Equal({"作業中止", "作業中止"}, Captions)
                Merge(b)
                ' Once the file is free, the merge brings each of B's entries once, so the failed
                ' attempt before it added none.
                Assert.Equal("A:Aの記事|B:[[link:http://example.com|例]] Bの記事 [[img:p.jpg]][[img:q.jpg]]|Q:Bの後の記事", Bodies())
                ' each picture copied once
                Assert.Equal({"p.jpg", "q.jpg"}, Directory.GetFiles(Path.Combine(a, "diary_img")).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n))
                ' the record both books hold (lines as frmMoneyData wrote them) is kept once, each name once
                Assert.Equal("2 残高：-1,300 円 食費,本 八百屋,書店", MoneyShown())
                Done()
            End Sub)
    End Sub
End Class
