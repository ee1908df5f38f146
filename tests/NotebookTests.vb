''' <summary>Notebooks: new, open, recent list, password, exit, settings, help and version.</summary>
Public Class NotebookTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards, so Program.Close runs
    ''' through Ui.Run after every test, even one that fails before its own Done.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(AddressOf Program.Close)
    End Sub

    ''' <summary>
    ''' Turns backslashes into forward slashes so that paths reported by the program compare as text
    ''' with the expected ones, e.g. "x\clover_diary.hid" becomes "x/clover_diary.hid".
    ''' </summary>
    Private Shared Function N(p As String) As String
        Return p.Replace("\", "/")
    End Function

    ''' <summary>The value of the first "key=" line of an INI file (clover.ini, clover_diary.hid).</summary>
    Private Shared Function Ini(iniFile As String, key As String) As String
        ' Appending "=" to the key keeps "File1" from matching a "File10=" line. First throws if
        ' no line has the key, so a missing setting fails the test instead of reading as empty.
        ' For "File0=/a/b" and key "File0", it returns "/a/b".
        Return File.ReadAllLines(iniFile).First(Function(l) l.StartsWith(key & "=")).Substring(key.Length + 1)
    End Function

    ''' <summary>
    ''' Path of a notebook's clover_diary.hid file inside the folder of that name under Home.
    ''' </summary>
    Private Shared Function Hid(name As String) As String
        Return Path.Combine(Home, name, "clover_diary.hid")
    End Function

    ''' <summary>
    ''' The new password is typed into both new-password boxes so the two always agree. Passing ""
    ''' as pw is how the password is cleared later on.
    ''' </summary>
    Private Shared Function SetPassword(old As String, pw As String) As Action(Of Form)
        Return Use(Of dlgPassword)(Sub(p)
                                       p.txtOldPassword.Text = old
                                       p.txtNewPassword.Text = pw
                                       p.txtNewPassword2.Text = pw
                                       p.btnOK.PerformClick()
                                   End Sub)
    End Function

    ''' <summary>
    ''' Builds the answer for the password prompt: types the given password and presses OK, right or
    ''' wrong.
    ''' </summary>
    Private Shared Function InputPassword(pw As String) As Action(Of Form)
        Return Use(Of dlgInputPassword)(Sub(p)
                                            p.txtInputPassword.Text = pw
                                            p.btnOK.PerformClick()
                                        End Sub)
    End Function

    ''' <summary>ファイル→新規 in My Documents under the given name.</summary>
    Private Shared Sub NewNotebook(name As String)
        ' The answers are given before the click that raises the prompts, in the order they come:
        ' OK, Yes, then the typed folder name.
        Ui.Answer(Reply(DialogResult.OK), Reply(DialogResult.Yes), Type(name))
        Forms.frmDiary.tsmNewDiary.PerformClick()
    End Sub

    ''' <summary>
    ''' Reads the five history menu items top to bottom. An empty slot shows its number only ("1."
    ''' to "5."), as the clear-history check expects.
    ''' </summary>
    Private Shared Function Recent() As String()
        Dim d As frmDiary = Forms.frmDiary
        Return {d.tsmDiaryName1, d.tsmDiaryName2, d.tsmDiaryName3, d.tsmDiaryName4, d.tsmDiaryName5}.Select(Function(m) N(m.Text)).ToArray()
    End Function

    <Fact>
    Public Sub NewOpenRecentAndClearHistory()
        Ui.Run(
            Sub()
                StartNew("clover_data_nb_a")
                Dim d As frmDiary = Forms.frmDiary
                DayEvent(1)
                WriteEntry("t", "body", "work;home")
                Dim a As String = Hid("clover_data_nb_a"), b As String = Hid("clover_data_nb_b")
                NewNotebook("clover_data_nb_b")
                Assert.True(File.Exists(b))
                Assert.Equal(b, N(d.sDiaryDataHIDFileName))
                ' Creating B puts it at the head and pushes A to second place. The last three
                ' slots are still empty.
                Assert.Equal({b, a, "3.", "4.", "5."}, Recent())

                ' 開く on the notebook that is open: only the message
                Captions.Clear()
                ' Captions is emptied first so that only the caption of this one message is
                ' counted.
                Ui.Answer(Type(b), Said())
                d.tsbOpen.PerformClick()
                Assert.Equal({"思いつきノート"}, Captions)

                ' 開く: the chosen notebook opens, heads the list and clover.ini at once
                Ui.Answer(Type(a))
                d.tsbOpen.PerformClick()
                Assert.Equal(Path.GetDirectoryName(a), N(d.sDiaryDataFolderName))
                Assert.Equal({a, b}, Recent().Take(2))
                ' The history is checked in clover.ini straight after the open, without an exit,
                ' so it must be written as soon as the list changes.
                Assert.Equal(a, N(Ini("clover.ini", "File0")))
                Assert.Equal(b, N(Ini("clover.ini", "File1")))
                ' its categories reach the list view's category list once each
                Assert.Equal({"work", "home"}, Forms.frmDisplayAll.lstCategory.Items.Cast(Of String))

                ' 2. of the list opens B again, A's memo is kept
                d.txtMemo.Text = "memo A"
                d.tsmDiaryName2.PerformClick()
                ' Switching notebooks writes the open notebook's memo into its own folder before B
                ' is opened.
                Assert.Equal("memo A", File.ReadAllText(Path.Combine(Path.GetDirectoryName(a), "Memo.txt")))
                Assert.Equal(b, N(d.sDiaryDataHIDFileName))
                Assert.Equal({b, a}, Recent().Take(2))

                ' kept across a restart, which reopens the head
                Restart()
                ' The form is read again from Forms because Restart is expected to show a fresh
                ' one. The old reference would keep testing the closed form.
                d = Forms.frmDiary
                Assert.Equal(b, N(d.sDiaryDataHIDFileName))
                Assert.Equal({b, a}, Recent().Take(2))

                ' 履歴消去
                d.tsmClearFileName.PerformClick()
                Assert.Equal({"1.", "2.", "3.", "4.", "5."}, Recent())
                ' The two values are joined so that both must be empty for the check to pass.
                Assert.Equal("", Ini("clover.ini", "File0") & Ini("clover.ini", "File1"))
                Done()
            End Sub)
    End Sub

    <Fact>
    Public Sub PasswordAskedOnOpen()
        Ui.Run(
            Sub()
                StartNew("clover_data_nb_pw")
                Dim hidFile As String = Hid("clover_data_nb_pw")
                ' A body size is chosen before the password is set, so that after the password
                ' restarts it can be seen to survive (Large shows as 12).
                Forms.frmDiary.tsmFontSizeLarge.PerformClick()
                ' two new passwords that differ are refused with a message, nothing is written
                Ui.Answer(Use(Of dlgPassword)(Sub(p)
                                                  ' The new passwords differ. OK is refused, and
                                                  ' Cancel then closes the dialog. The following
                                                  ' Reply(OK) answers the refusal message.
                                                  p.txtNewPassword.Text = "kuro" : p.txtNewPassword2.Text = "kuru"
                                                  p.btnOK.PerformClick() : p.btnCancel.PerformClick()
                                              End Sub), Reply(DialogResult.OK))
                Forms.frmDiary.tsmiPassword.PerformClick()
                Assert.Equal("", Ini(hidFile, "Password"))
                Ui.Answer(SetPassword("", "kuro"))
                Forms.frmDiary.tsmiPassword.PerformClick()
                ' Only a non-empty value is checked, not what is stored.
                Assert.NotEqual("", Ini(hidFile, "Password"))

                ' the next start asks; a wrong password leaves the notebook closed
                Ui.Answer(InputPassword("shiro"),
                          Reply(DialogResult.OK), Reply(DialogResult.OK))
                ' The wrong password is followed by two OK replies for the messages that come
                ' after it. With no notebook open, writing a new entry stays disabled.
                Restart()
                Assert.Equal("", Forms.frmDiary.sDiaryDataFolderName)
                Assert.False(Forms.frmDiary.tsbNewWrite.Enabled)

                ' the right one opens it; the body font size of before is still there
                Ui.Answer(InputPassword("kuro"))
                Restart()
                Dim d As frmDiary = Forms.frmDiary
                Assert.Equal(Path.GetDirectoryName(hidFile), N(d.sDiaryDataFolderName))
                ' Large maps to 12, which is the size chosen before the password was set.
                Assert.Equal("12", d.lblWebFontSize.Text)

                ' cleared: the current one is asked, and the next start asks nothing
                Ui.Answer(SetPassword("kuro", ""))
                d.tsmiPassword.PerformClick()
                Assert.Equal("", Ini(hidFile, "Password"))
                ' With the password cleared, no answers are set up, so the start must open the
                ' notebook without any prompt.
                Restart()
                Assert.Equal(Path.GetDirectoryName(hidFile), N(Forms.frmDiary.sDiaryDataFolderName))
                Done()
            End Sub)
    End Sub

    <Fact>
    Public Sub ExitWritesSettingsAndStartReadsThem()
        Ui.Run(
            Sub()
                ' StartNew returns the data folder, used below to read the files the exit writes.
                Dim data As String = StartNew("clover_data_nb_exit")
                Dim d As frmDiary = Forms.frmDiary
                d.txtMemo.Text = "牛乳を買う"
                d.Size = New Drawing.Size(900, 700)
                d.tsmSMemo.PerformClick()
                d.tsmFontSizeXLarge.PerformClick()
                d.tsmEND.PerformClick()
                ' The exited form is dropped, so the form shown below must take its memo, size,
                ' title and font back from the files just written.
                Forms.frmDiary = Nothing
                Assert.Equal("牛乳を買う", File.ReadAllText(Path.Combine(data, "Memo.txt")))
                Assert.Equal("新しいノート", File.ReadAllText(Path.Combine(data, "cloverTitle.txt")))
                ' XLarge is 16. The window size and font size go to clover.ini, while the display
                ' style and font size also go to the notebook's .hid.
                Assert.Equal({"900", "700", "16"}, {Ini("clover.ini", "WidthSize"), Ini("clover.ini", "HeightSize"), Ini("clover.ini", "FontSize")})
                Assert.Equal({"Memo01", "16"}, {Ini(Hid("clover_data_nb_exit"), "WebStyle"), Ini(Hid("clover_data_nb_exit"), "FontSize")})

                Forms.frmDiary.Show()
                d = Forms.frmDiary
                Assert.Equal("牛乳を買う", d.txtMemo.Text)
                Assert.Equal(New Drawing.Size(900, 700), d.Size)
                Assert.Equal("16", d.lblWebFontSize.Text)
                Assert.StartsWith("新しいノート --- ", d.Text)
                Assert.Empty(Ui.Unexpected)
            End Sub)
    End Sub

    <Fact>
    Public Sub SettingsFontSizesStylesAndCalendarFont()
        Ui.Run(
            Sub()
                Dim data As String = StartNew("clover_data_nb_set")
                Dim d As frmDiary = Forms.frmDiary
                Dim css As String = Path.Combine("clover_style", "Sample_Style", "style.css")
                Ui.Answer(Use(Of dlgSetCondition)(Sub(s)
                                                      ' Turning off reopening writes AutoRun=False, and
                                                      ' the restart at the end then starts with no
                                                      ' notebook.
                                                      s.chkOpenDiary.Checked = False
                                                      s.txtDiaryName.Text = "旅日記"
                                                      s.cobFontSize.Text = "12"
                                                      s.OK_Button.PerformClick()
                                                  End Sub))
                d.tsmConditionBox.PerformClick()
                Assert.Equal("旅日記", File.ReadAllText(Path.Combine(data, "cloverTitle.txt")))
                Assert.StartsWith("旅日記 --- ", d.Text)
                Assert.Equal("False", Ini("clover.ini", "AutoRun"))
                ' The font size chosen in the settings dialog reaches the Sample_Style sheet, read
                ' relative to the working folder.
                Assert.Contains("font-size: 12pt;", File.ReadAllText(css))

                ' the size menu rewrites the style's style.css
                d.tsmFontSizeSmall.PerformClick()
                ' Small maps to 8pt in the sheet and 8 in the label.
                Assert.Contains("font-size: 8pt;", File.ReadAllText(css))
                Assert.Equal("8", d.lblWebFontSize.Text)

                ' each display style takes its folder's style.html
                For Each s In {(d.tsmSMemo, "Memo01"), (d.tsmSSimple, "Simple_style"), (d.tsmSReserve, "Reserve"), (d.tsmSSample, "Sample_Style")}
                    s.Item1.PerformClick()
                    Assert.True(s.Item1.Checked, s.Item2)
                    Assert.Contains("clover_style/" & s.Item2 & "/", N(d.txtStyleHtml.Text))
                Next

                ' calendar font 設定, then 標準
                Ui.Answer(Sub(f)
                              ' The font is put into fdFontSet before the dialog result is set to
                              ' OK, so the program reads a 14-point calendar font.
                              d.fdFontSet.Font = New Drawing.Font(d.lblToday.Font.Name, 14)
                              f.DialogResult = DialogResult.OK
                          End Sub)
                d.tsmiSet.PerformClick()
                Assert.Equal(14, d.lblToday.Font.Size)
                Assert.Equal("14", Ini("clover.ini", "CalenderFontSize"))
                d.tsmiReset.PerformClick()
                ' 標準 goes back to 9 point and writes the default face and size into clover.ini.
                Assert.Equal(9, d.lblToday.Font.Size)
                Assert.Equal({"MS UI Gothic", "9"}, {Ini("clover.ini", "CalenderFontName"), Ini("clover.ini", "CalenderFontSize")})

                ' not reopened at the next start
                Restart()
                Assert.Equal("", Forms.frmDiary.sDiaryDataFolderName)
                Done()
            End Sub)
    End Sub

    <Fact>
    Public Sub HelpQAAndVersionOpen()
        Ui.Run(
            Sub()
                StartNew("clover_data_nb_help")
                Dim d As frmDiary = Forms.frmDiary
                Dim pages As New List(Of String)
                ' Mono's browser shows nothing: the dialogs open (their pages are in the program folder)
                Dim page As Action(Of Form) = Sub(f)
                                                  pages.Add(f.GetType().Name)
                                                  f.Close()
                                              End Sub
                Ui.Answer(page, page)
                d.tsmHelp.PerformClick()
                d.tsmcloverQA.PerformClick()
                Assert.Equal({"dlgHelp", "dlgcloverQA"}, pages)

                d.tsmVersion.PerformClick()
                Assert.True(Forms.frmVersion.Visible)
                ' The label must carry the assembly's full version string after "バージョン ".
                Assert.Equal("バージョン " & GetType(frmDiary).Assembly.GetName().Version.ToString, Forms.frmVersion.lblVersion.Text)
                Forms.frmVersion.btnOK.PerformClick()
                Assert.Empty(Ui.Unexpected)
            End Sub)
    End Sub

    <Fact>
    Public Sub FontSizeStaysWithItsNotebook()
        Ui.Run(
            Sub()
                ' a notebook's size is read when it opens with an entry
                StartNew("clover_data_nb_fa")
                ' Each notebook gets its own entry, so each has a size to read when it is opened.
                WriteEntry("a", "9pt")
                NewNotebook("clover_data_nb_fb")
                WriteEntry("b", "12pt")
                Dim d As frmDiary = Forms.frmDiary
                Dim css As String = Path.Combine("clover_style", "Sample_Style", "style.css")
                ' Large is set on B only. Opening A through slot 2 shows A's 9, and opening slot 2
                ' again returns to B.
                d.tsmFontSizeLarge.PerformClick()
                d.tsmDiaryName2.PerformClick()
                Assert.Equal("9", d.lblWebFontSize.Text)
                d.tsmDiaryName2.PerformClick()
                Assert.Equal(Hid("clover_data_nb_fb"), N(d.sDiaryDataHIDFileName))
                Assert.True(d.tsmFontSizeLarge.Checked)
                Assert.Equal("12", d.lblWebFontSize.Text)
                ' Going back to B rewrites the shared Sample_Style sheet with B's 12pt.
                Assert.Contains("font-size: 12pt;", File.ReadAllText(css))
                Done()
            End Sub)
    End Sub

    <Fact>
    Public Sub NewNotebookOnAnExistingFolderKeepsTheOpenOne()
        Ui.Run(
            Sub()
                StartNew("clover_data_nb_ra")
                NewNotebook("clover_data_nb_rb")
                Dim d As frmDiary = Forms.frmDiary, data As String = Path.Combine(Home, "clover_data_nb_rb")
                Captions.Clear()
                ' The same three prompts as for a new notebook, but the typed name is A's existing
                ' folder. Said then takes the message captioned フォルダ存在.
                Ui.Answer(Reply(DialogResult.OK), Reply(DialogResult.Yes), Type("clover_data_nb_ra"), Said())
                d.tsmNewDiary.PerformClick()
                Assert.Equal({"フォルダ存在"}, Captions)
                Assert.Equal(data, N(d.sDiaryDataFolderName))
                WriteEntry("b", "まだ開いている")
                ' The entry lands in B's monthly text file, named by year and month as six digits,
                ' which shows B is still the open notebook.
                Assert.True(File.Exists(Path.Combine(data, "diary_text", Format(Today, "yyyyMM") & ".txt")))
                d.txtMemo.Text = "memo B"
                d.tsmDiaryName2.PerformClick()
                ' Switching away from B still saves B's memo into B's folder.
                Assert.Equal("memo B", File.ReadAllText(Path.Combine(data, "Memo.txt")))
                Done()
            End Sub)
    End Sub

    ''' <summary>clover.ini keeps the five newest notebooks in order, read back as written.</summary>
    <Fact>
    Public Sub HistoryKeepsFiveNewestInOrder()
        Ui.Run(
            Sub()
                StartNew("clover_data_nb_h0")
                ' Six notebooks are created in all, counting h0. Only the five newest, newest
                ' first, may remain.
                For i = 1 To 5
                    NewNotebook("clover_data_nb_h" & i)
                Next
                Dim h = Function(i As Integer) Hid("clover_data_nb_h" & i)
                Assert.Equal({h(5), h(4), h(3), h(2), h(1)}, Recent())
                Restart()
                Assert.Equal({h(5), h(4), h(3), h(2), h(1)}, Recent())
                ' The ini keys are numbered from File0, in the same order as the menu.
                Assert.Equal({h(5), h(4), h(3), h(2), h(1)}, Enumerable.Range(0, 5).Select(Function(i) N(Ini("clover.ini", "File" & i))))

                ' 4. opened: it heads the list, the rest shift down, the oldest drops out
                Forms.frmDiary.tsmDiaryName4.PerformClick()
                Dim expect = {h(2), h(5), h(4), h(3)}
                Assert.Equal(expect, Enumerable.Range(0, 4).Select(Function(i) N(Ini("clover.ini", "File" & i))))
                Restart()
                Assert.Equal(expect, Recent().Take(4))
                ' h(1) is no longer listed after the restart. The fifth slot itself is not
                ' checked.
                Assert.DoesNotContain(h(1), Recent())
                Assert.Empty(Ui.Unexpected)
            End Sub)
    End Sub
End Class
