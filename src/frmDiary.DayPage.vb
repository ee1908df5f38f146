Partial Public Class frmDiary
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Splits the text of txtObject into one grid row per record and then gives each row its date
    ''' key. A record starts at "&gt;dat" and runs up to the "&lt;" that is followed by a line break
    ''' and the next "&gt;dat". Its five fields are read from between the markers "&gt;dat",
    ''' "&gt;ctm", "&gt;tit", "&gt;ctg" and "&gt;con", in that order.
    ''' </summary>
    Public Sub setDataToDataGridView(ByVal txtObject As Object, ByVal dgvObject As Object)
        Dim iHBTitleIndex As Integer        '----- HBのインデックス
        '------ 開始制御文字列
        Dim iHBDataStartIndex As Integer    '----- HBのスタートインデックス
        Dim iHBCTMIndex As Integer          '----- HBのCTMインデックス
        Dim iHBTITIndex As Integer          '----- HBのTITインデックス
        Dim iHBCTGIndex As Integer          '----- HBのCTGインデックス
        Dim iHBConIndex As Integer          '----- HBのConインデックス
        Dim iHBDataEndIndex As Integer      '----- HBのエンドインデックス
        Dim sDiaryAllData As String = ""        '----- 全文字列
        Dim sDiaryOneData As String = ""        '----- １記事
        ' Element 0 is never assigned, so column 0 is added as Nothing and is filled in later by
        ' makeDateGVIDCount. Elements 1 to 5 map to grid columns 1 to 5 (date, ctm, title,
        ' category, content), which is how DisplayDayWeb reads them.
        Dim sDiaryLableData(5) As String        '----- タイトルを格納する配列
        Dim iLen As Integer                 '----- 文字列の長さ

        dgvObject.Rows.Clear()

        sDiaryAllData = CStr(txtObject.text)    '----- 文字列全体

        iLen = Len(sDiaryAllData)                '----- 文字列の長さを格納する変数

        iHBDataStartIndex = 0
        iHBDataEndIndex = 0

        Try

            Do
                iHBDataStartIndex = InStr(sDiaryAllData, ">dat")
                ' The end marker is the "<" just before the next record's ">dat", so the current
                ' record keeps its trailing "<".
                iHBDataEndIndex = InStr(sDiaryAllData, "<" & vbCrLf & ">dat")
                ' With no further record, the end is set two characters before the end of the
                ' text, which leaves off the last two characters.
                If iHBDataEndIndex = 0 Then
                    iHBDataEndIndex = iLen - 2   '--- 最後のデータ終了位置
                End If

                sDiaryOneData = Mid$(sDiaryAllData, iHBDataStartIndex, iHBDataEndIndex - iHBDataStartIndex + 1)  '----- １記事を格納する文字列

                iHBTitleIndex = InStr(sDiaryOneData, ">dat")           '----- ">dat"の位置を探す
                iHBCTMIndex = InStr(sDiaryOneData, ">ctm")
                iHBTITIndex = InStr(sDiaryOneData, ">tit")
                iHBCTGIndex = InStr(sDiaryOneData, ">ctg")
                iHBConIndex = InStr(sDiaryOneData, ">con")

                ' Each field starts 6 characters after its marker and ends 3 characters before the
                ' next marker. For example, ">dat" at 1 and ">ctm" at 20 give Mid(…, 7, 11),
                ' covering positions 7 to 17. A marker that is missing or out of order gives a
                ' negative length, and the Catch below handles that.
                sDiaryLableData(1) = Mid$(sDiaryOneData, iHBTitleIndex + 6, iHBCTMIndex - iHBTitleIndex - 8)
                sDiaryLableData(2) = Mid$(sDiaryOneData, iHBCTMIndex + 6, iHBTITIndex - iHBCTMIndex - 8)
                sDiaryLableData(3) = Mid$(sDiaryOneData, iHBTITIndex + 6, iHBCTGIndex - iHBTITIndex - 8)
                sDiaryLableData(4) = Mid$(sDiaryOneData, iHBCTGIndex + 6, iHBConIndex - iHBCTGIndex - 8)
                ' The content field runs to 3 characters before the end of the record, which drops
                ' the closing "<" and the two characters before it.
                sDiaryLableData(5) = Mid$(sDiaryOneData, iHBConIndex + 6, Len(sDiaryOneData) - iHBConIndex - 8)

                ' An empty title is shown as "無題" in the grid.
                If sDiaryLableData(3) = "" Then
                    sDiaryLableData(3) = "無題"
                End If


                ' The row is added before the remainder is cut, so a parse error on a later record
                ' leaves the earlier rows in the grid.
                dgvObject.Rows.Add(sDiaryLableData)

                ' HBで作成されたデータをすべてDGVに格納する

                '   全文字列から、行数ナンバー+1の文字列を抜き取る
                ' 手順①から処理を繰り返す
                sDiaryAllData = Mid$(sDiaryAllData, iHBDataEndIndex + 3, iLen - iHBDataEndIndex - 1)

                ' The remainder was cut at end + 3, which skips "<" and the line break and starts
                ' at the next ">dat". After the last record the end is iLen - 2, so the cut starts
                ' past the text, returns "", and the loop stops.
                iLen = Len(sDiaryAllData)

            Loop While sDiaryAllData <> ""

            ' Only reached when every record parsed. If parsing fails, the rows already added keep
            ' an empty column 0.
            makeDateGVIDCount(dgvObject)

        Catch ex As Exception
            ' Any failure, such as a bad Mid length or an invalid position, ends the parse with
            ' this one message.
            MessageBox.Show("文書解析エラー", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Sorts rows by column 1 and writes into column 0 a day key plus a running counter. Rows with
    ''' the same date get consecutive values: three entries on one day get base + 0, base + 1 and
    ''' base + 2. DisplayDayWeb matches a day by checking that key minus the day base falls in [0,
    ''' iDayDataCNumber). A day with iDayDataCNumber or more entries would therefore overflow into
    ''' the next day's range.
    ''' </summary>
    Private Sub makeDateGVIDCount(ByVal dgvObject As Object)
        Dim iRow As Integer
        Dim iCntID As Integer
        Dim iMonth As Integer
        Dim iYear As Integer
        Dim iNextDay As Integer
        Dim iDay As Integer

        dgvObject.Sort(dgvObject.Columns(1), System.ComponentModel.ListSortDirection.Ascending)

        iDay = 0
        iNextDay = 0
        iCntID = 0

        ' Stops one row early, so every pass can read row iRow + 1.
        For iRow = 0 To dgvObject.RowCount - 2

            iDay = Microsoft.VisualBasic.DateAndTime.Day(CDate(dgvObject.Item(1, iRow).Value))
            iYear = Year(CDate(dgvObject.Item(1, iRow).Value))
            iMonth = Month(CDate(dgvObject.Item(1, iRow).Value))

            dgvObject.Item(0, iRow).Value = (iYear * iYearDataCNumber) + (iMonth * iMonthDataCNumber) + (iDay * iDayDataCNumber) + iCntID

            iNextDay = Microsoft.VisualBasic.DateAndTime.Day(CDate(dgvObject.Item(1, iRow + 1).Value))
            ' An empty next cell forces iNextDay to 0, so the counter resets and does not carry
            ' past the last filled row.
            If dgvObject.Item(1, iRow + 1).Value = Nothing Then
                iNextDay = 0
            End If

            ' Matching only the day number is not enough; the full dates are compared so that the
            ' same day in different months does not share a counter.
            If iDay = iNextDay AndAlso CDate(dgvObject.Item(1, iRow + 1).Value).Date = CDate(dgvObject.Item(1, iRow).Value).Date Then
                iCntID = iCntID + 1
            Else
                iCntID = 0
            End If
        Next
    End Sub
    Private Sub setToDayWeb()

        setToday()
        makeMonthCalender()
        setcloverDatatoCalender()
        DisplayCalenderAndWeb()
        setBackColorBlue()
        setBackNextButton()

    End Sub
    ''' <summary>
    ''' Builds one HTML page holding every entry of the calendar's current day that passes the
    ''' category filter. It also fills the title list in dlgSelectBox and lstDayRows in step, so
    ''' list position n maps to grid row lstDayRows(n).
    ''' </summary>
    Private Sub DisplayDayWeb()

        Dim iDayCNumber As Integer                          '----- DGVの行数
        Dim iRow As Integer                                 '----- DGVの行数
        Dim iRowCNumber As Integer                          '----- GVのデータ年月日
        Dim sCategory As String                             '----- DGVの分類
        Dim sDisplayAllData As String = ""                  '----- 日記データ格納変数
        Dim sDisplayData As String = ""                     '----- 日記データ格納変数２
        Dim bCtgFlg As Boolean

        bCtgFlg = False

        My.Forms.dlgSelectBox.lsbTitiles.Items.Clear()
        lstDayRows.Clear()

        ' Replace is stored back into sWebHeader, so once @name has been replaced, later calls
        ' find no placeholder and keep the first name.
        If sDiaryTitle = "" Then
            sWebHeader = sWebHeader.Replace("@name", "新しいノート")
        Else
            sWebHeader = sWebHeader.Replace("@name", sDiaryTitle)
        End If

        ' Uses the same formula as makeDateGVIDCount without the counter, so it is the smallest
        ' key any entry of this day can have.
        iDayCNumber = clsDayDate.calenderYear * iYearDataCNumber + clsDayDate.calenderMonth * iMonthDataCNumber + clsDayDate.calenderDay * iDayDataCNumber

        iDayDataCount = 0
        For iRow = 0 To dgvOneMonthData.RowCount - 2

            iRowCNumber = CInt(dgvOneMonthData(0, iRow).Value)

            ' DGVの行の年月日とカレンダーの年月日を比較する
            '　年月日が一致したら、その行の年月日を文字列として変数に入れる
            If iRowCNumber - iDayCNumber >= 0 And iRowCNumber - iDayCNumber < iDayDataCNumber Then

                sCategory = dgvOneMonthData(4, iRow).Value.ToString
                bCtgFlg = checkDisplayCategory(sCategory)

                If bCtgFlg = True Then

                    sDisplayData = ""

                    ' makeWebpageData leaves its result in txtMotoHP, so it must run before
                    ' @content is filled from that box.
                    makeWebpageData(CStr(dgvOneMonthData(5, iRow).Value))

                    sDisplayData = sWebMain

                    ' Title and category are HTML-encoded, but the content is inserted raw because
                    ' it already carries the generated img and a tags.
                    sDisplayData = sDisplayData.Replace("@title", System.Net.WebUtility.HtmlEncode(CStr(dgvOneMonthData(3, iRow).Value)))
                    sDisplayData = sDisplayData.Replace("@date", Format(CDate(dgvOneMonthData(1, iRow).Value), "yyyy/MM/dd (ddd)"))
                    sDisplayData = sDisplayData.Replace("@category", System.Net.WebUtility.HtmlEncode(CStr(dgvOneMonthData(4, iRow).Value)))
                    sDisplayData = sDisplayData.Replace("@content", txtMotoHP.Text)

                    iDayDataCount = iDayDataCount + 1

                    '　リストボックスに記事タイトルを追加する
                    '        日記表示時に現在表示している記事リストを表示している
                    My.Forms.dlgSelectBox.lsbTitiles.Items.Add(dgvOneMonthData(3, iRow).Value)
                    lstDayRows.Add(iRow)
                    sDisplayAllData = sDisplayAllData & "<br>" & sDisplayData

                End If
            End If

            ' 1記事の場合、１件目を表示して処理を終了する
            If iDayDataCount > 1 Then
                ' With two or more matches, the joined text (each entry preceded by "<br>")
                ' replaces the single entry. With exactly one, sDisplayData keeps that entry
                ' without a leading "<br>".
                sDisplayData = sDisplayAllData
            End If
        Next

        ' With no match, a placeholder page is shown and the write and erase commands are hidden
        ' and disabled.
        If iDayDataCount = 0 Then
            '　webブラウザの内容を0にする
            '　datalabelの内容を0にする
            sDisplayData = sWebMain
            sDisplayData = sDisplayData.Replace("@title", "現在の状況")
            sDisplayData = sDisplayData.Replace("@date", Format(clsDayDate.cloverDate, "yyyy/MM/dd (ddd)"))
            sDisplayData = sDisplayData.Replace("@category", "")
            sDisplayData = sDisplayData.Replace("@content", "この日のデータはありません。<br>")

            tsbWrite.Visible = False
            tsbErase.Visible = False
            tsmDiaryEditing.Enabled = False
            tsmDiaryClear.Enabled = False

        Else

            tsbWrite.Visible = True
            tsbErase.Visible = True
            tsmDiaryEditing.Enabled = True
            tsmDiaryClear.Enabled = True
        End If

        wbDisplay.DocumentText = sWebHeader & sDisplayData & sWebFooder

        tsbNewWrite.Visible = True

        ' リストの0行目の内容を編集する場合、
        ' リストの0行目のデータをdgvDisplayDataAllに複写する
        If iDayDataCount >= 1 Then
            ' Editing starts from the first shown entry's grid row.
            clsDiaryData.GridViewRowCount = lstDayRows(0)   '表示した最初の記事の行

            ' Several entries enable tsbDisplayFB and disable the one-step buttons before
            ' setBNButton runs.
            If iDayDataCount > 1 Then
                tsbDisplayFB.Enabled = True
                tsb1Next.Enabled = False
                tsb1Back.Enabled = False
            Else
                tsbDisplayFB.Enabled = False
            End If
            setBNButton()
        End If

        ' While the flag is False, wbDisplay_Navigating returns without cancelling, so the
        ' navigation caused by setting DocumentText is not blocked.
        DocumentCompleted_Flg = False

    End Sub
    ''' <summary>
    ''' Shows only the grid row at iGridViewRowCount. A row rejected by the category filter still
    ''' shows its title, with a notice as content and iDayDataCount set to 0.
    ''' </summary>
    Private Sub OneDayDataWeb(ByVal iGridViewRowCount As Integer)

        Dim sCategory As String                             'DGVの分類
        Dim sWebData As String = ""

        ' Requires at least two grid rows and a non-negative index. Otherwise the "no data" page
        ' is shown without calling setBNButton.
        If dgvOneMonthData.RowCount - 2 >= 0 And iGridViewRowCount >= 0 Then

            sCategory = dgvOneMonthData(4, iGridViewRowCount).Value.ToString

            If checkDisplayCategory(sCategory) = True Then
                makeWebpageData(CStr(dgvOneMonthData(5, iGridViewRowCount).Value))

                ' 作成したHP用HTMLタグテキストを格納した配列を
                ' ブラウザに表示する
                sWebData = sWebMain
                sWebData = sWebData.Replace("@title", System.Net.WebUtility.HtmlEncode(dgvOneMonthData(3, iGridViewRowCount).Value.ToString))
                sWebData = sWebData.Replace("@date", Format(CDate(dgvOneMonthData(1, iGridViewRowCount).Value), "yyyy/MM/dd (ddd)"))
                sWebData = sWebData.Replace("@category", System.Net.WebUtility.HtmlEncode(dgvOneMonthData(4, iGridViewRowCount).Value.ToString))
                sWebData = sWebData.Replace("@content", txtMotoHP.Text)

                iDayDataCount = 1
                setBNButton()
            Else
                sWebData = sWebMain
                sWebData = sWebData.Replace("@title", System.Net.WebUtility.HtmlEncode(dgvOneMonthData(3, iGridViewRowCount).Value.ToString))
                sWebData = sWebData.Replace("@date", Format(clsDayDate.cloverDate, "yyyy/MM/dd (ddd)"))
                sWebData = sWebData.Replace("@category", "")
                sWebData = sWebData.Replace("@content", "この日のデータは分類名のデータではありません。<br>")
                iDayDataCount = 0
                setBNButton()
            End If
        Else
            '　webブラウザの内容を0にする
            '　datalabelの内容を0にする
            sWebData = sWebMain
            sWebData = sWebData.Replace("@title", "現在の状況")
            sWebData = sWebData.Replace("@date", Format(clsDayDate.cloverDate, "yyyy/MM/dd (ddd)"))
            sWebData = sWebData.Replace("@category", "")
            sWebData = sWebData.Replace("@content", "この日のデータはありません。<br>")
            iDayDataCount = 0
        End If
        wbDisplay.DocumentText = sWebHeader & sWebData & sWebFooder
        DocumentCompleted_Flg = False

    End Sub
    ''' <summary>
    ''' True only when the filter box shows "表示条件なし"; no entry's category is checked.
    ''' </summary>
    Private Function checkDisplayCategory() As Boolean

        checkDisplayCategory = False

        If cobCategoryDisplay.Text = "表示条件なし" Then
            checkDisplayCategory = True
        End If

    End Function
    ''' <summary>
    ''' True when no filter is set or when hasCategoryName accepts this entry's category for the
    ''' selected filter.
    ''' </summary>
    Private Function checkDisplayCategory(ByVal sDayCategory As String) As Boolean

        checkDisplayCategory = False

        If cobCategoryDisplay.Text = "表示条件なし" Then
            checkDisplayCategory = True
        ElseIf hasCategoryName(sDayCategory, cobCategoryDisplay.Text) Then
            checkDisplayCategory = True
        End If

    End Function
    ''' <summary>
    ''' Turns raw entry text into HTML in txtMotoHP. Image and link tags are rewritten in place in
    ''' txtCommentData, and then every line but the last gets "&lt;br&gt;": "a", "b", "c" become
    ''' "a&lt;br&gt;b&lt;br&gt;c". Empty text has no lines, so GetUpperBound gives -1, no loop runs,
    ''' and txtMotoHP ends up "".
    ''' </summary>
    Public Sub makeWebpageData(ByVal sCommentData As String)
        Dim iLoop As Integer
        Dim iLoop2 As Integer
        Dim iLoop3 As Integer

        txtCommentData.Clear()
        ' txtCommentData is the working buffer that DrawPotoToHP and LinkDataToHP read and
        ' rewrite.
        txtCommentData.Text = sCommentData

        ' 写真をコメントデータに表示させるか
        If sCommentData.IndexOf("[[img:") >= 0 Then
            ' 写真をコメントデータに表示させる場合

            ' 写真変換処理

            Call DrawPotoToHP()

            ' The text joined into txtCommentAllData here is cleared again before the final join,
            ' so this branch affects the result only through DrawPotoToHP's rewrite of
            ' txtCommentData.
            txtCommentAllData.Clear()

            For iLoop = 0 To txtCommentData.Lines.GetUpperBound(0)
                ' テキストボックスのすべての行をチェックする

                ' テキストボックス行数＜配列番号 の間
                If iLoop < txtCommentData.Lines.GetUpperBound(0) Then
                    txtCommentAllData.Text = txtCommentAllData.Text _
                                                & txtCommentData.Lines(iLoop) _
                                                & "<br>"
                    ' テキストボックス行数 = 配列番号 のとき
                ElseIf iLoop = txtCommentData.Lines.GetUpperBound(0) Then
                    txtCommentAllData.Text = txtCommentAllData.Text _
                                                & txtCommentData.Lines(iLoop)
                End If
            Next

        Else
            ' 写真をコメントデータに表示させない場合

            txtCommentAllData.Clear()
            txtCommentAllData.Text = sCommentData

        End If

        ' The check uses the original text, not the text after image conversion.
        If sCommentData.IndexOf("[[link:") >= 0 Then
            ' リンクをコメントデータに表示させる場合

            ' リンク変換処理
            Call LinkDataToHP()

            txtCommentAllData.Clear()

            For iLoop2 = 0 To txtCommentData.Lines.GetUpperBound(0)
                ' テキストボックスのすべての行をチェックする

                ' テキストボックス行数＜配列番号 の間
                If iLoop2 < txtCommentData.Lines.GetUpperBound(0) Then
                    txtCommentAllData.Text = txtCommentAllData.Text _
                                                & txtCommentData.Lines(iLoop2) _
                                                & "<br>"
                    ' テキストボックス行数 = 配列番号 のとき
                ElseIf iLoop2 = txtCommentData.Lines.GetUpperBound(0) Then
                    txtCommentAllData.Text = txtCommentAllData.Text _
                                                & txtCommentData.Lines(iLoop2)
                End If
            Next

        End If

        txtMotoHP.Clear()
        ' Clearing here means only the join below reaches txtMotoHP.
        txtCommentAllData.Clear()

        ' すべての行を1つの文字列にする
        '   HB→HPの場合、行末に<br>をつける
        For iLoop3 = 0 To txtCommentData.Lines.GetUpperBound(0)
            ' テキストボックスのすべての行をチェックする

            ' テキストボックス行数＜配列番号 の間
            If iLoop3 < txtCommentData.Lines.GetUpperBound(0) Then
                txtCommentAllData.Text = txtCommentAllData.Text _
                                            & txtCommentData.Lines(iLoop3) _
                                            & "<br>"
                ' テキストボックス行数 = 配列番号 のとき
            ElseIf iLoop3 = txtCommentData.Lines.GetUpperBound(0) Then
                txtCommentAllData.Text = txtCommentAllData.Text _
                                            & txtCommentData.Lines(iLoop3)
            End If
        Next

        ' txtMotoHP is how the result reaches DisplayDayWeb and OneDayDataWeb.
        txtMotoHP.Text = txtCommentAllData.Text

    End Sub
    ''' <summary>
    ''' For each "[[img:" tag, reads characters up to the first "]" and replaces the whole tag with
    ''' an img element pointing into clsDiaryData.IMGFolder. A "|" followed by "scl" takes a
    ''' percentage size, a "|" followed by "act" gives an img with no size, and no size part means
    ''' 100%.
    ''' </summary>
    Private Sub DrawPotoToHP()
        '******************************************************
        ' 処理名：DrawPotoToHP
        ' 内容  ：HP表示に必要な制御文字列をWeb用HTML文字列に変換し
        '       ：テキストボックスtxtCommentAllDataに格納する
        ' 引数  ：
        '       ：
        ' 戻り値：
        '******************************************************

        Dim i As Integer
        Dim iSizeKind As Integer
        Dim strIMGFolder As String
        Dim strChar As String
        Dim strHedder As String
        Dim strImgHTML As String
        Dim strIMGLine As String
        Dim strCommentData As String
        Dim strIMGSize As String

        strIMGFolder = clsDiaryData.IMGFolder

        ' i初期値
        i = 0

        ' Web表示するデータを格納するテキストを初期化する
        ' 格納先変数の初期化
        strHedder = ""
        strIMGLine = ""
        strChar = ""
        strCommentData = ""
        strImgHTML = ""
        strIMGSize = ""

        iSizeKind = 0

        ' 写真データがないか調査する
        '   データがあれば、Web用HTMLに変換する
        Do While (i < Len(txtCommentData.Text))
            '   for 文で文字列を１文字ずつ取り出す
            i = InStr(i + 1, txtCommentData.Text, "[[img:")

            '   0が検索され、該当する文字が無いときは
            If i = 0 Then
                Exit Do
            End If

            '   1文字が"["かを判断する
            '       "["の場合、
            ' ヘッダーを入れる変数を初期化する
            strHedder = ""
            strIMGLine = ""
            strChar = ""
            strIMGSize = ""

            iSizeKind = 0

            '           次の文字が"img:"なら、ファイル名とみなす                    
            '                "img:"でなければ、同じ処理を繰り返す

            Do
                ' Characters are taken one at a time. The loop ends after appending the first "]",
                ' or at the end of text, where Mid returns "".
                strChar = Mid$(txtCommentData.Text, i, 1)

                strIMGLine = strIMGLine & strChar

                ' iSizeKind is set before the routing check below, so the "|" itself goes to
                ' strIMGSize, not to the header. A "|" followed by anything else stays in the
                ' header.
                If strChar = "|" Then
                    If Mid(txtCommentData.Text, i + 1, 3) = "scl" Then
                        iSizeKind = 1
                    ElseIf Mid(txtCommentData.Text, i + 1, 3) = "act" Then
                        iSizeKind = 2
                    End If
                End If

                ' |があったら、それ以降文字列をヘッダーに格納する
                If iSizeKind = 0 Then
                    strHedder = strHedder & strChar
                Else
                    '               |を分割した後もファイル名を含んでいる
                    '               [[link:ファイルパス|リンクの表示名]]のリンクの表示名の部分は、
                    '               単なる文字列として扱うので分割しない
                    strIMGSize = strIMGSize & strChar
                End If
                i = i + 1

            Loop While strChar <> "]" And strChar <> ""

            ' Web表示に必要なHTMLタグを生成する

            ' 格納された<img:/cloverData/ファイル名>の文字列に対し、
            '   <img src="\格納フォルダパス>",width="nn%,height="nn%">
            ' という文字列を格納する

            If InStr(strHedder, "img:") > 0 And strChar = "]" Then

                ' Only a tag that reached a "]" is converted. One more "]" is added to strIMGLine,
                ' so the text replaced is the full "...]]" tag.
                strIMGLine = strIMGLine & "]"

                ' Each branch brings strHedder back to the form "[[img:" + name + "]]", or "]" for
                ' act, so Mid from position 7 minus the brackets yields just the file name. For
                ' example, "[[img:a.jpg]]" (13 chars) gives Mid(…, 7, 5) = "a.jpg".
                If iSizeKind = 0 Then
                    strHedder = strHedder & "]"
                    strIMGSize = "100"
                ElseIf iSizeKind = 1 Then
                    strHedder = strHedder & "]]"
                    ' Drops the "|", "scl" and one more character, and also the trailing "]". A
                    ' size part of 8 characters yields characters 6 and 7.
                    strIMGSize = Mid$(strIMGSize, 6, Len(strIMGSize) - 6)
                ElseIf iSizeKind = 2 Then
                    strHedder = strHedder & "]"
                    strIMGSize = "0"
                End If

                ' ヘッダー内容からコメント内容に出力するHTMLタグを作る
                If strIMGSize <> "0" Then
                    ' The same percentage is used for both width and height.
                    strImgHTML = "<img src=""" & strIMGFolder & "\" & Mid(strHedder, 7, Len(strHedder) - 2 - 6) & """ width=""" & strIMGSize & "%"" height=""" & strIMGSize & "%"">"
                ElseIf strIMGSize = "0" Then
                    ' [[img://の後ろから2番目から_と]の2文字を消す
                    strImgHTML = "<img src=""" & strIMGFolder & "\" & Mid(strHedder, 7, Len(strHedder) - 1 - 6) & """>"
                End If

                strCommentData = txtCommentData.Text
                ' Replace changes every identical copy of the tag at once, not only the one just
                ' scanned.
                strCommentData = strCommentData.Replace(strIMGLine, strImgHTML)
                txtCommentData.Text = strCommentData

            End If
        Loop


    End Sub
    Private Sub LinkDataToHP()
        '******************************************************
        ' 処理名：LinkDataToHP
        ' 内容  ：HP表示に必要な制御文字列をWeb用HTML文字列に変換し
        '       ：テキストボックスtxtCommentAllDataに格納する
        ' 引数  ：
        '       ：
        ' 戻り値：
        '******************************************************
        Dim i As Integer

        Dim strChar As String
        Dim strLinkHTML As String
        Dim strCommentData As String
        Dim sNamePath As String
        Dim sLinkName As String

        ' i初期値
        i = 0

        ' Web表示するデータを格納するテキストを初期化する
        ' 格納先変数の初期化
        strCommentData = ""
        strLinkHTML = ""

        ' [[link: 位置（リンク元方向）

        Do While (i < Len(txtCommentData.Text))

            ' [[link:を検索する
            i = InStr(i + 1, txtCommentData.Text, "[[link:")

            ' [[link:が存在しない場合、該当する文字が無いときは
            If i = 0 Then
                Exit Do
            End If

            ' [[link:が存在する場合
            '   1文字が"["かを判断する
            '       "["の場合、フラグを1にして、次の処理へ
            sNamePath = ""
            strChar = ""
            sLinkName = ""

            ' リンク先を取得するループ

            Do
                ' Collects "[[link:" through the "|". Without a "|", it runs to the end of text,
                ' strChar becomes "", and no replacement happens.
                strChar = Mid$(txtCommentData.Text, i, 1)
                sNamePath = sNamePath & strChar
                i = i + 1
                If strChar = "|" Then
                    Exit Do
                End If
            Loop While strChar <> "|" And strChar <> ""

            ' Collects the display name up to, but not including, the first "]".
            Do
                strChar = Mid$(txtCommentData.Text, i, 1)
                If strChar = "]" Then
                    Exit Do
                End If
                sLinkName = sLinkName & strChar
                i = i + 1
            Loop While strChar <> "]" And strChar <> ""

            ' Web表示に必要なHTMLタグを生成する

            If InStr(sNamePath, "link:") > 0 And strChar = "]" Then


                ' Substring(7, Length - 8) strips "[[link:" and the "|": "[[link:C:\a.txt|" (16
                ' chars) gives "C:\a.txt". The display name is inserted without HTML encoding.
                If InStr(sNamePath, "http:") > 0 Or InStr(sNamePath, "https:") > 0 Then
                    strLinkHTML = "<a href=""" & sNamePath.Substring(7, sNamePath.Length - 8) & """>" & sLinkName & "</a> "
                Else

                    strLinkHTML = "<a href=""" & "file:///" & sNamePath.Substring(7, sNamePath.Length - 8) & """>" & sLinkName & "</a> "
                End If

                ' The tag is rebuilt with "]]", so only tags closed by two brackets are matched
                ' and replaced.
                sNamePath = sNamePath & sLinkName & "]]"

                strCommentData = txtCommentData.Text
                strCommentData = strCommentData.Replace(sNamePath, strLinkHTML)
                txtCommentData.Text = strCommentData

            End If

        Loop

    End Sub
    ''' <summary>
    ''' Loads Memo.txt into txtMemo and sMemo, using the encoding named in sCharCode. An unknown
    ''' name falls back to Encoding.Default. With an empty folder name, both are left unchanged.
    ''' </summary>
    Private Sub getMemo()
        '******************************************************
        ' 処理名：getMemo
        ' 内容  ：
        ' 引数  ：
        ' 戻り値：
        '******************************************************
        Dim blReturn As Boolean

        Dim sData As String = ""

        Try
            If sDiaryDataFolderName <> "" Then

                ' Memoファイル存在チェック
                blReturn = My.Computer.FileSystem.FileExists(sDiaryDataFolderName & "\Memo.txt")

                ' Memoファイル存在有り
                If blReturn = True Then
                    Select Case sCharCode
                        Case "Default"
                            sData = My.Computer.FileSystem.ReadAllText(sDiaryDataFolderName & "\Memo.txt", System.Text.Encoding.Default)
                        Case "UTF-8"
                            sData = My.Computer.FileSystem.ReadAllText(sDiaryDataFolderName & "\Memo.txt", System.Text.Encoding.UTF8)
                        Case "Unicode"
                            sData = My.Computer.FileSystem.ReadAllText(sDiaryDataFolderName & "\Memo.txt", System.Text.Encoding.Unicode)
                        Case Else
                            sData = My.Computer.FileSystem.ReadAllText(sDiaryDataFolderName & "\Memo.txt", System.Text.Encoding.Default)
                    End Select

                    If sData <> "" Then
                        txtMemo.Text = sData
                        sMemo = sData
                    Else
                        txtMemo.Clear()
                        sMemo = ""
                    End If

                    ' Memoファイル存在無し
                Else
                    txtMemo.Clear()
                    sMemo = ""
                End If
            End If

        Catch ex As Exception
            ' After a read error, both the box and sMemo are emptied so they stay in agreement.
            MessageBox.Show("メモ帳の読み込みエラーが発生しました", "読み込みエラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtMemo.Clear()
            sMemo = ""
        End Try

    End Sub
    ''' <summary>
    ''' txtObject receives the file names, but the text that gets parsed is txtDateDataAll, which
    ''' LoadDateDataAll fills.
    ''' </summary>
    Public Sub getDateDataAll(ByVal sDiaryFolder As String, ByVal txtObject As Object, ByVal dgvObject As Object)
        '******************************************************
        ' 処理名：getDateDataAll
        ' 内容  ：DiaryフォルダのDateフォルダ内のテキストファイルのうち 
        '       ：開いたフォルダ内のテキストファイルの内容を
        '       ：格納する変数のデータ、変換したデータを表示する。
        ' 引数  ：sDiaryFolder：フォルダパス
        '       ：dgvObject：Datagridviewの名前
        ' 戻り値：
        '******************************************************
        LoadDateDataAll(sDiaryFolder, txtObject)

        If txtObject.Text <> "" Then
            setDataToDataGridView(txtDateDataAll, dgvObject)
        Else
            ' When no file names were found, dgvDisplayDataAll is emptied.
            dgvDisplayDataAll.Rows.Clear()
        End If

    End Sub
    ''' <summary>
    ''' Fills txtObject with the "*.txt" names in the folder, one per line, and appends each
    ''' existing file's text to txtDateDataAll in that order. Files are joined without a separator,
    ''' so the parser finds the next record only if a file ends with "&lt;" and a line break.
    ''' </summary>
    Private Sub LoadDateDataAll(ByVal sTXTPathName As String, ByVal txtObject As Object)

        Dim iLoop As Integer
        Dim sFileName As String
        Dim sData As String = ""
        Dim blRtn As Boolean

        Try
            txtObject.Clear()

            ' 年月フォルダにある "*.txt"ファイルのファイル名をすべて txtDateDataFolder に格納する
            loadDataFileNametotxtObject(sTXTPathName, txtObject, "*.txt")

            '　txtデータにファイル名がある場合
            If txtObject.Text <> "" Then
                ' Cleared only when names were found. When none were found, txtDateDataAll keeps
                ' its earlier text.
                txtDateDataAll.Clear()

                For iLoop = 0 To txtObject.Lines.GetUpperBound(0)

                    sFileName = sTXTPathName & "\" & txtObject.Lines(iLoop)

                    blRtn = My.Computer.FileSystem.FileExists(sFileName)

                    If blRtn = True Then

                        ' Always read as Encoding.Default, whatever sCharCode holds.
                        sData = My.Computer.FileSystem.ReadAllText(sFileName, System.Text.Encoding.Default)

                        ' 行数、ファイル名を格納したテキストボックスにファイルの内容を格納する
                        txtDateDataAll.Text = txtDateDataAll.Text & sData

                    End If

                Next
            End If
        Catch ex As Exception
            ' Files already appended before the error stay in txtDateDataAll.
            MessageBox.Show("日記データの読み込みにエラーです", "読み込みエラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Class
