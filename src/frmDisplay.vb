Public Class frmDisplay
    Dim iCount As Integer = -1  '現在表示しているdgvのカレントレコードのインデックスナンバー(初期値は-1)
    Dim DateCount As Integer    '選択された日付データ(整数値)
    Dim dgvDateCount As Integer '選択された日付データ(数字：整数値)
    Dim bpushDayButton As Boolean   '時間に合った記事がない場合がTrue（読み飛ばし機能に使用）
    ''' <summary>
    ''' Used as the highest valid row index: every loop and clamp runs up to and including it.
    ''' </summary>
    Dim iCountMax As Integer    'クラスmonthlyData.vbと連動してデータの総数を入れる

    '記事の月間件数を設定する
    Const iYearDataCNumber As Integer = 10000       '(件/年) 年間のデータ件数
    Const iMonthDataCNumber As Integer = 100        '(件)月1ヶ月の最大件数

#Region "１日・１記事表示"
    Dim bDocComp As Boolean
    Private Sub OneDayDataWeb(ByVal iGridViewRowCount As Integer)
        'フォームを開いたときの処理
        Dim lHTML As String = ""
        Dim hWebHeader, hWebFooder As String
        Dim hWebMain As String = frmDiary.sWebMain
        hWebHeader = frmDiary.sWebHeader
        hWebFooder = frmDiary.sWebFooder
        With frmDiary
            If .dgvDisplayDataAll.RowCount - 2 >= 0 And iGridViewRowCount >= 0 Then
                .makeWebpageData(CStr(.dgvDisplayDataAll.Item(5, iGridViewRowCount).Value))
                lHTML = hWebMain
                lHTML = lHTML.Replace("@title", .dgvDisplayDataAll.Item(3, iGridViewRowCount).Value.ToString)
                lHTML = lHTML.Replace("@date", Format(CDate(.dgvDisplayDataAll.Item(1, iGridViewRowCount).Value), "yyyy/MM/dd (ddd)"))
                lHTML = lHTML.Replace("@category", .dgvDisplayDataAll.Item(4, iGridViewRowCount).Value.ToString)
                lHTML = lHTML.Replace("@content", frmDiary.txtMotoHP.Text)
            Else
                lHTML = hWebMain
                lHTML = lHTML.Replace("@title", "現在の状況")
                lHTML = lHTML.Replace("@date", Format(setDateTimePicker.Value, "yyyy/MM/dd (ddd)"))
                lHTML = lHTML.Replace("@category", "")
                lHTML = lHTML.Replace("@content", "この日のデータはありません。<br>")
            End If
        End With
        ' Setting DocumentText starts a navigation, so bDocComp is cleared first and Navigating
        ' lets this load through. DocumentCompleted sets it again.
        DayWebBrowser.Tag = hWebHeader & lHTML & hWebFooder   ' Mono の WebBrowser は表示しないので Tag にも残す
        bDocComp = False
        DayWebBrowser.DocumentText = DayWebBrowser.Tag
    End Sub
#End Region
    Private Sub frmDisplay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both labels are read as numbers, so they must be filled before the form loads. A Label1
        ' value of -1 or less leaves the browser empty.
        iCountMax = CInt(lblDataMax.Text)
        If Val(Label1.Text) > -1 Then
            iCount = CInt(Val(Label1.Text))
            DisplayDateData(iCount)
        End If
        bpushDayButton = False
        bDocComp = False
    End Sub
    Private Sub DisplayDateData(ByVal iCount As Integer)
        OneDayDataWeb(iCount)
        ' Keeps the picker on the shown entry's date, so getDateCount starts from it.
        setDateTimePicker.Value = CDate(frmDiary.dgvDisplayDataAll.Item(1, iCount).Value)
        bpushDayButton = False  '記事を表示したら読み飛ばしは解除
    End Sub
    '指定日付け記事の位置を検索し、そのレコードの数値をiCountへ代入する
    Private Function getiCount() As Integer
        Dim ix As Integer = 0
        DateCount = getDateCount()
        While ix <= iCountMax
            ' The date key is column 0 divided by 100. Assigning to Integer rounds to nearest, so
            ' 2023050714 gives 20230507.14, which becomes 20230507.
            dgvDateCount = frmDiary.dgvDisplayDataAll.Item(0, ix).Value / iMonthDataCNumber '記録されている時間数を年月日時間から年月日へ変換
            If DateCount = dgvDateCount Then
                Exit While
            End If
            ix = ix + 1
        End While
        Return ix
    End Function
    '前の記事
    Private Sub tsbBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbBack.Click
        ' After a failed tsbSet, iCount already points to the next later entry, so this step shows
        ' the entry before the chosen date.
        iCount -= 1
        If iCount < 0 Then
            iCount = 0
        End If
        DisplayDateData(iCount)
        bpushDayButton = False
        bDocComp = False
    End Sub
    '後の記事
    Private Sub tsbFront_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFront.Click
        ' When the flag is set, tsbSet already moved iCount to the next later entry, so that entry
        ' is shown without skipping it.
        If bpushDayButton = False Then
            iCount += 1
        End If
        If iCount > iCountMax Then
            iCount = iCountMax
        End If
        DisplayDateData(iCount)
        bpushDayButton = False
        bDocComp = False
    End Sub
    ''' <summary>
    ''' Returns -1 instead of iCountMax + 1 when the date has no entry, and shows a warning.
    ''' </summary>
    Private Function getSetiCount()
        Dim iCount As Integer

        iCount = getiCount()
        DateCount = getDateCount()
        If iCount > iCountMax Then
            MessageBox.Show("この日のデータは有りません" + vbNewLine + "もう1度選択してください", _
                "記事なし", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return -1
        Else
            Return iCount
        End If
    End Function

    Private Sub tsbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrint.Click
        DayWebBrowser.ShowPrintDialog()
    End Sub

    Private Sub ページ設定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ページ設定ToolStripMenuItem.Click
        DayWebBrowser.ShowPageSetupDialog()
    End Sub

    Private Sub tsbPrintPreView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPrintPreView.Click
        DayWebBrowser.ShowPrintPreviewDialog()
    End Sub
    ' 先頭記事
    Private Sub tsbFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFirst.Click
        iCount = 0
        DisplayDateData(iCount)
    End Sub
    '最終記事
    Private Sub tsbLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLast.Click
        iCount = iCountMax
        DisplayDateData(iCount)
    End Sub
    '記事の年月日をカレンダーフォーマットから記事検索用数値へ変換する
    Private Function getDateCount() As Integer
        Dim iYear, iMonth, iDay As Integer
        Dim dtNowDate As Date

        dtNowDate = setDateTimePicker.Value
        iYear = Year(dtNowDate)
        iMonth = Month(dtNowDate)
        iDay = Microsoft.VisualBasic.Day(dtNowDate)

        Return iYear * iYearDataCNumber + iMonth * iMonthDataCNumber + iDay
    End Function

    Private Sub tsbSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSet.Click
        Dim i As Integer = 0
        '今の所日付けのデータがあるかどうか調べる
        DateCount = getDateCount()
        While i <= iCountMax
            dgvDateCount = frmDiary.dgvDisplayDataAll.Item(0, i).Value / iMonthDataCNumber '記録されている時間数を年月日時間から年月日へ変換
            If DateCount = dgvDateCount Then    '指定日見つけた
                Exit While
            End If
            i = i + 1
        End While
        ' No exact match: the search moves to the first row dated after the chosen day. If no row
        ' is later, iCount is clamped to the last row. Nothing is displayed; only the flag is set.
        If i > iCountMax Then
            i = 0
            While i <= iCountMax
                dgvDateCount = frmDiary.dgvDisplayDataAll.Item(0, i).Value / iMonthDataCNumber '記録されている時間数を年月日時間から年月日へ変換
                If DateCount < dgvDateCount Then    '指定日より後の記事を見つけた
                    Exit While
                End If
                i = i + 1
            End While
            iCount = i
            MessageBox.Show("この日のデータは有りません" + vbNewLine + "もう1度選択されるか" + vbNewLine + "記事移動ボタンをクリックしてください", _
                "記事なし", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            If iCount > iCountMax Then
                iCount = iCountMax
            End If
            bpushDayButton = True  '日付がない場合にtrueとする
        Else
            iCount = i
            DisplayDateData(iCount)
        End If
    End Sub
#Region "ページの表示終了後"
    Private Sub DayWebBrowser_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles DayWebBrowser.DocumentCompleted
        ' Each load creates a new Document, so the handler is attached again after every load.
        AddHandler DayWebBrowser.Document.ContextMenuShowing, AddressOf DayWebBrowser_ContextMenuShowing
        bDocComp = True
    End Sub
    Private Sub DayWebBrowser_ContextMenuShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.HtmlElementEventArgs)
        ' Returning False suppresses the browser's own context menu.
        e.ReturnValue = False
    End Sub
#End Region
#Region "ナビゲート-リンクをクリックしてから"
    Dim open_page_url As String
    Private Sub DayWebBrowser_Navigating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles DayWebBrowser.Navigating
        ' While a page is loading, every navigation passes, including the one started by setting
        ' DocumentText.
        If bDocComp = False Then
            Exit Sub
        End If
        ' Once loaded, any navigation to a URL other than open_page_url is cancelled.
        If e.Url.ToString <> open_page_url Then
            e.Cancel = True
        End If
    End Sub
#End Region
End Class
