''' <summary>
''' Drives a first start on the shared UI thread. StartNew answers the start assistant and shows the
''' main form. The test then checks the ini file, the notebook's folders and HID file, the month
''' caption and the red holidays. A restart must reopen the same notebook with no dialog. Dispose
''' closes the form so that each test starts without one.
''' </summary>
Public Class StartTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(AddressOf Program.Close)
    End Sub

    <Fact>
    Public Sub FirstStartMakesNotebookAndShowsThisMonth()
        Ui.Run(
            Sub()
                Dim data As String = StartNew("clover_data_start")
                Dim d As frmDiary = Forms.frmDiary
                Assert.True(File.Exists("clover.ini"))
                For Each sub1 In {"diary_text", "diary_img", "diary_money"}
                    Assert.True(Directory.Exists(Path.Combine(data, sub1)), sub1)
                Next
                Assert.True(File.Exists(Path.Combine(data, "clover_diary.hid")))
                ' Backslashes become slashes so that the form's stored path matches Path.Combine's
                ' result where the separator is a slash.
                Assert.Equal(Path.Combine(data, "clover_diary.hid"), d.sDiaryDataHIDFileName.Replace("\", "/"))
                Assert.Equal(Today.Year & "年" & Today.Month & "月", d.lblYMData.Text)
                ' this month's holidays of holiday\<year>.txt are red
                For Each line In File.ReadAllLines(Path.Combine("holiday", Today.Year & ".txt"))
                    Dim day As Date = CDate(line.Split(" "c)(0))
                    If day.Month = Today.Month Then
                        Assert.Equal(Drawing.Color.Red, Find(Of Label)(d, Function(l) l.Name.StartsWith("lblDay") AndAlso l.Text = day.Day.ToString AndAlso l.ForeColor <> Drawing.Color.LightGray).ForeColor)
                    End If
                Next
                Assert.Empty(Ui.Unexpected)

                ' started again, it reopens that notebook without asking
                Restart()
                Assert.Equal(Path.Combine(data, "clover_diary.hid"), Forms.frmDiary.sDiaryDataHIDFileName.Replace("\", "/"))
                Done()
            End Sub)
    End Sub
End Class
