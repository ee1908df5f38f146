''' <summary>
''' Writes every diary entry in frmDiary's grid into one HTML file. The export button checks that
''' the grid has entries, asks for a save path named after lblName, and hands it to writeHtmlFile.
''' That method fills in frmDiary's header template. For each grid row it then fills the main
''' template's placeholders and joins the entries with &lt;br&gt;. Finally it appends the footer and
''' writes the page. Write errors are shown in a message box and go no further.
''' </summary>
Public Class dlgExportHP

    '***************************************************************************
    '
    '＊＊＊＊＊＊＊＊＊＊　書き出し要求ぼたん処理　全記事を１つのHTMLページにする　＊＊＊＊＊＊＊＊＊＊
    '
    '***************************************************************************
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        If frmDiary.dgvDisplayDataAll.RowCount - 2 < 0 Then 'dgvには何も無い（最後の１行は追加用）
            MessageBox.Show(("書き出すデータが有りません" & Chr(13) & Chr(10) & "HTML書き出しを中止します"), ("作業中止"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        With SaveFileDialog1
            .FileName = lblName.Text & ".html"
            ' The dialog closes after writing even when writeHtmlFile showed a write error,
            ' because that method catches its own exceptions.
            If .ShowDialog() = Windows.Forms.DialogResult.OK AndAlso .FileName <> "" Then
                writeHtmlFile(.FileName)
                ' Cancelling the save dialog leaves this dialog open.
                Me.Close()
            End If
        End With
    End Sub

    ' DisplayDayWeb (frmDiary.DayPage.vb) builds one day the same way: header, entries joined by <br>, footer.
    Private Sub writeHtmlFile(ByVal sfName As String)
        Dim irowCount As Integer
        Dim sHeader As String
        Dim sDisplayAllData As String = ""
        Dim sDisplayData As String

        With frmDiary
            ' @name in the header gets the same name that is used for the default file name.
            sHeader = .sWebHeader.Replace("@name", lblName.Text)
            ' RowCount - 2 is the last real row. With 3 entries plus the new-row line, RowCount is
            ' 4 and rows 0 to 2 are written.
            For irowCount = 0 To (.dgvDisplayDataAll.RowCount - 2)
                ' @content is read from txtMotoHP right after this call.
                .makeWebpageData(CStr(.dgvDisplayDataAll(5, irowCount).Value))
                sDisplayData = .sWebMain
                ' Title and category are HTML-encoded, while @content below is inserted without
                ' encoding.
                sDisplayData = sDisplayData.Replace("@title", System.Net.WebUtility.HtmlEncode(CStr(.dgvDisplayDataAll(3, irowCount).Value)))
                ' Column 1 must convert to a date or CDate throws. The "(ddd)" part adds the
                ' current culture's abbreviated day name.
                sDisplayData = sDisplayData.Replace("@date", Format(CDate(.dgvDisplayDataAll(1, irowCount).Value), "yyyy/MM/dd (ddd)"))
                sDisplayData = sDisplayData.Replace("@category", System.Net.WebUtility.HtmlEncode(CStr(.dgvDisplayDataAll(4, irowCount).Value)))
                sDisplayData = sDisplayData.Replace("@content", .txtMotoHP.Text)
                ' The first entry gets no leading <br>, so n entries are separated by n - 1
                ' breaks.
                sDisplayAllData = If(irowCount = 0, "", sDisplayAllData & "<br>") & sDisplayData
            Next

            Try
                ' The page is written in the charset its header declares, UTF-8 when it names none.
                Dim mCharset As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(sHeader, "charset=[""']?([\w-]+)", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                ' False overwrites an existing file instead of appending. A charset name that
                ' GetEncoding does not know throws and ends in the write error message.
                My.Computer.FileSystem.WriteAllText(sfName, sHeader & sDisplayAllData & .sWebFooder, False, _
                    If(mCharset.Success, System.Text.Encoding.GetEncoding(mCharset.Groups(1).Value), System.Text.Encoding.UTF8))
            Catch exWEC As System.Exception
                '何らかの形でアクセスエラーがある
                MessageBox.Show(("書き込みエラーが発生しました"), ("書込みエラー"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End With
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
