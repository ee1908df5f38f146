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
                Assert.Equal(Path.Combine(data, "clover_diary.hid"), d.sDiaryDataHIDFileName.Replace("\", "/"))
                Assert.Empty(Ui.Unexpected)
            End Sub)
    End Sub
End Class
