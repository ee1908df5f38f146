' Loads the form's size, position and page-button state from the application INI file, and reads
' the notebook's title, web style, categories and font size from its clover_diary.hid file. It
' also rewrites the font size inside the chosen style's CSS, and splits the style.html template
' into header, body and footer pieces used to build the page. Other handlers here step the
' calendar by month or year, and makeMainFolder creates a new notebook folder.
' clsDiaryData.StyleFolder is shared state: setWebStyle sets it, and setWebFontSize and
' setStyleHtml then read it to find the style files.
Imports System.Text

Partial Class frmDiary
	Inherits System.Windows.Forms.Form

	''' <summary>
	'''  スタイルシートの設定
	''' </summary>
	Private Sub setFormStyle()
		Try
			' Nothing is read unless the INI file exists, so the form keeps its designer size and
			' position on a first run.
			Dim bINIStyleFile As Boolean = My.Computer.FileSystem.FileExists(Me.scloverINIFileName)
			If bINIStyleFile = True Then
				Dim iGetPos As Integer
				iGetPos = GetPrivateProfileInt("FormStyle", _
					  "WidthSize", "562", Me.scloverINIFileName)
				' Stored sizes are accepted only within 1..1024 wide and 1..768 high; anything
				' else, such as 0 or 2000, falls back to 562 x 440. Top and Left are taken without
				' any range check.
				If iGetPos <= 0 Or iGetPos > 1024 Then
					Me.Width = 562
				Else
					Me.Width = iGetPos
				End If
				iGetPos = GetPrivateProfileInt("FormStyle", _
					   "HeightSize", "440", Me.scloverINIFileName)
				If iGetPos <= 0 Or iGetPos > 768 Then
					Me.Height = 440
				Else
					Me.Height = iGetPos
				End If
				Me.Top = GetPrivateProfileInt("FormStyle", _
					"TopPosition", "140", Me.scloverINIFileName)

				Me.Left = GetPrivateProfileInt("FormStyle", _
				   "LeftPosition", "230", Me.scloverINIFileName)

				Dim iGetString As Integer
				Dim GetElement As New StringBuilder
				GetElement.Capacity = 256
				iGetString = GetPrivateProfileString("SetDataS", "BNButton", "", _
				  GetElement, GetElement.Capacity, Me.scloverINIFileName)
				If GetElement.ToString = "" Then
					' Checked is a Boolean, so the stored text is converted on assignment and must
					' read as True or False; other text raises an exception that ends in the Catch
					' below.
					tsbPageButton.Checked = "false"
				Else
					tsbPageButton.Checked = GetElement.ToString
				End If

			End If
		Catch ex As Exception
			MessageBox.Show("INIファイル読み込みに失敗しました", _
				  "読み込みエラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try

	End Sub

	''' <summary>
	'''  フォントサイズの取得
	''' </summary>
	Private Sub setFontSize()
		Dim bINIFile As Boolean
		Dim iGetString As Integer
		Dim GetElement As New StringBuilder
		GetElement.Capacity = 256
		Try
			bINIFile = My.Computer.FileSystem.FileExists(Me.scloverINIFileName)
			If bINIFile = True Then
				iGetString = GetPrivateProfileString("FontSize", "FontSize", "", _
				 GetElement, GetElement.Capacity, Me.scloverINIFileName)
				' The size that CloseDiaryData wrote into the notebook comes first; clover.ini's is the default.
				iGetString = GetPrivateProfileString("DiaryData", "FontSize", GetElement.ToString, _
				 GetElement, GetElement.Capacity, Me.sDiaryDataHIDFileName)
				' If neither the hid file nor clover.ini gives a size, 9 is used.
				If GetElement.ToString <> "" Then
					Me.lblWebFontSize.Text = GetElement.ToString
				Else
					Me.lblWebFontSize.Text = "9"
				End If

				Me.tsmFontSizeSmall.Checked = False
				Me.tsmFontSizeMedium.Checked = False
				Me.tsmFontSizeLarge.Checked = False
				Me.tsmFontSizeXLarge.Checked = False
				' Val reads the leading number, so "12" ticks the Large item. A size outside 8, 9,
				' 12 and 16, such as 10, leaves all four menu items unticked.
				Select Case Int(Val(Me.lblWebFontSize.Text))
					Case 8
						Me.tsmFontSizeSmall.Checked = True
					Case 9
						Me.tsmFontSizeMedium.Checked = True
					Case 12
						Me.tsmFontSizeLarge.Checked = True
					Case 16
						Me.tsmFontSizeXLarge.Checked = True
				End Select
				' The CSS is rewritten only when the INI file exists.
				setWebFontSize()
			End If
		Catch ex As Exception

		End Try


	End Sub
	''' <summary>
	'''  スタイルファイルcss内のフォントサイズ設定
	''' </summary>
	Private Sub setWebFontSize()
		Dim bINICSSFile As Boolean
		Dim sFileName As String
		sFileName = scloverExeFolderName
		Dim sFirstCSS As String = ""
		Dim sLastCSS As String = ""
		Dim sFontSize As String = ""
		Dim iGetpos As Integer
		Dim iGetpos2 As Integer
		' Any failure here is swallowed without a message, and the label keeps whatever text it
		' had.
		Try
			' The path uses clsDiaryData.StyleFolder, so setWebStyle must already have run;
			' getDiaryData keeps that order.
			Dim sINIStyleFileCSS As String = sFileName & _
				  "\clover_style\" & _
				  clsDiaryData.StyleFolder & "\style.css"
			bINICSSFile = My.Computer.FileSystem.FileExists(sINIStyleFileCSS)
			If bINICSSFile = True Then
				Me.txtCSSFile.Text = My.Computer.FileSystem.ReadAllText(sINIStyleFileCSS, System.Text.Encoding.Default)

				' Only the first "font-size:" declaration is replaced. Worked example on
				' "a{font-size:9pt;}" with the label at 12: iGetpos is 3, the head is "a{",
				' sFontSize becomes "font-size:9pt;" (14 chars), the tail starts at 3+14 = 17 and
				' is "}", giving "a{font-size: 12pt; }".
				iGetpos = InStr(Me.txtCSSFile.Text, "font-size:")
				If iGetpos > 0 Then
					sFirstCSS = Mid(txtCSSFile.Text, 1, iGetpos - 1)
					sLastCSS = Mid(txtCSSFile.Text, iGetpos, Len(txtCSSFile.Text) - iGetpos)
					iGetpos2 = InStr(sLastCSS, ";")
					sFontSize = Mid(sLastCSS, 1, iGetpos2)
					sLastCSS = Mid(txtCSSFile.Text, iGetpos + Len(sFontSize), Len(txtCSSFile.Text) - iGetpos - Len(sFontSize) + 1)
					Me.txtCSSFile.Clear()
					sFontSize = "font-size: " + Me.lblWebFontSize.Text + "pt; "
					Me.txtCSSFile.Text = sFirstCSS + sFontSize + sLastCSS
					' The file is overwritten in place with the same system default encoding used
					' to read it.
					My.Computer.FileSystem.WriteAllText(sINIStyleFileCSS, Me.txtCSSFile.Text, False, System.Text.Encoding.Default)
				End If

			End If
		Catch ex As Exception
			MessageBox.Show("「style.css」にフォントサイズを書き込めませんでした", "書き込みエラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try

	End Sub

	''' <summary>
	'''  スタイルファイル内からスタイルファイルを取得
	''' </summary>
	Private Sub setStyleHtml()
		Dim bINIStyleFile As Boolean
		Dim sFileName As String
		Dim sStyleFolder As String

		sFileName = scloverExeFolderName
		sStyleFolder = clsDiaryData.StyleFolder
		Try
			' A notebook without a stored style uses Sample_Style.
			If sStyleFolder = "" Then
				sStyleFolder = "Sample_Style"
			End If
			Dim sINIStyleFileMemo1 As String = sFileName & _
				  "\clover_style\" & _
				  sStyleFolder & "\style.html"
			bINIStyleFile = My.Computer.FileSystem.FileExists(sINIStyleFileMemo1)

			If bINIStyleFile = True Then
				Me.txtStyleHtml.Text = My.Computer.FileSystem.ReadAllText(sINIStyleFileMemo1, System.Text.Encoding.Default)
				' Each "@base" in the template becomes the style folder's full path with a
				' trailing backslash, so resources referenced as "@base..." point into that
				' folder.
				Me.txtStyleHtml.Text = Me.txtStyleHtml.Text.Replace("@base", sFileName & "\clover_style\" & sStyleFolder & "\")
				makeStyleHtml(Me.txtStyleHtml.Text)
				' The export dialog receives the same base path that was substituted into the
				' template.
				dlgExportHP.lblBase.Text = sFileName & "\clover_style\" & sStyleFolder & "\"
			Else
				MessageBox.Show("スタイルフォルダが見つかりません" + vbCrLf + "「clover_style」フォルダを実行ファイルのあるフォルダにコピーしてください", "「思いつきノート」画面が白くなります", MessageBoxButtons.OK, MessageBoxIcon.Error)
				' Without the template, changing styles is disabled, and the page is built from
				' the built-in text in txtStyleHtmlEx.
				Me.tsmChangeStyle.Enabled = False
				makeStyleHtml(Me.txtStyleHtmlEx.Text)
			End If
		Catch ex As Exception
			MessageBox.Show("「思いつきノート」画面のスタイルファイルの取り込みに失敗しました", "読み込みエラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try

	End Sub


	''' <summary>
	'''   カレンダーと思いつきノートを表示
	''' </summary>
	Private Sub DisplayCalenderAndWeb()
		' The month grid is built first, the notebook's data is then placed onto it, and the
		' selected day's page is shown last.
		makeMonthCalender()
		setcloverDatatoCalender()
		DisplayDayWeb()
	End Sub

	''' <summary>
	''' 先月にカレンダーを変更して読み込み
	''' </summary>
	Private Sub btnBackMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	  Handles btnBackMonth.Click

		' Holidays of the current month are cleared before the calendar moves, so the new month
		' starts without them.
		ClearHoliday()

		OneMonthBackCalendar()

	End Sub

	''' <summary>
	''' 来月にカレンダーを変更して読み込み
	''' </summary>
	Private Sub btnForwardMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	  Handles btnForwardMonth.Click

		ClearHoliday()

		OneMonthNextCalendar()

	End Sub

	''' <summary>
	'''  １か月前をカレンダーにする
	''' </summary>
	Private Sub OneMonthBackCalendar()

		' Stepping back from January gives 0, which wraps to December of the previous year. Only
		' the calendar view fields change; the selected date stays as it was.
		Me.clsDayDate.calenderMonth -= 1
		If Me.clsDayDate.calenderMonth < 1 Then
			Me.clsDayDate.calenderMonth = 12
			Me.clsDayDate.calenderYear -= 1
		End If
		makeMonthCalender()
		setcloverDatatoCalender()

	End Sub
	''' <summary>
	'''  １か月後をカレンダーにする
	''' </summary>
	Private Sub OneMonthNextCalendar()

		' Stepping forward from December gives 13, which wraps to January of the next year.
		Me.clsDayDate.calenderMonth += 1
		If Me.clsDayDate.calenderMonth > 12 Then
			Me.clsDayDate.calenderMonth = 1
			Me.clsDayDate.calenderYear += 1
		End If
		makeMonthCalender()
		setcloverDatatoCalender()

	End Sub


	''' <summary>
	''' 去年のカレンダーに変更
	''' </summary>
	Private Sub tsbLastYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	  Handles tsbLastYear.Click

		' Only the year changes, so the same month is shown one year earlier.
		Me.clsDayDate.calenderYear -= 1
		ClearHoliday()
		makeMonthCalender()
		setcloverDatatoCalender()
	End Sub

	''' <summary>
	'''来年のカレンダーに変更
	''' </summary>
	Private Sub tsbNextYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	  Handles tsbNextYear.Click

		Me.clsDayDate.calenderYear += 1
		ClearHoliday()
		makeMonthCalender()
		setcloverDatatoCalender()
	End Sub


	''' <summary>
	''' Sets both the selected date (clover fields) and the displayed calendar (calender fields) to
	''' today.
	''' </summary>
	Private Sub setToday()

		Me.clsDayDate.cloverYear = Today.Year
		Me.clsDayDate.cloverMonth = Today.Month
		Me.clsDayDate.cloverDay = Today.Day

		Me.clsDayDate.calenderYear = Today.Year
		Me.clsDayDate.calenderMonth = Today.Month
		Me.clsDayDate.calenderDay = Today.Day

	End Sub

	''' <summary>
	'''  Clover専用の「思いつきノート」フォルダが有るかを調べる
	''' </summary>
	Private Function makeMainFolder() As Boolean

		Dim bFolderExists As Boolean
		Dim bMadeFolder As Boolean
		Dim sMyFolderName As String
		Dim sExeFolderName As String

		sExeFolderName = Me.scloverExeFolderName
		sMyFolderName = Me.sDiaryDataFolderName

		Dim cloverFolder As String = "clover_data"
		bMadeFolder = False
		' The location is asked in order: My Documents, then the executable's folder, then any
		' folder picked in a browser. Each early Exit Function returns False, the Boolean default.
		If MessageBox.Show("マイドキュメント内でいいですか？", "設定場所確認", _
			  MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
			  MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
			cloverFolder = cloverDataFolderName()
			' An empty name comes back when the input box is cancelled, and it aborts the whole
			' operation.
			If cloverFolder = "" Then Exit Function
			bFolderExists = My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + cloverFolder)
			' Choosing the folder of the notebook already open only warns and creates nothing.
			If sMyFolderName = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\" + cloverFolder Then
				MessageBox.Show("現在開いています", "思いつくノート", MessageBoxButtons.OK, MessageBoxIcon.Warning)
				Exit Function
			End If

			If bFolderExists = True Then
				MessageBox.Show("マイドキュメント内に「" + cloverFolder + "」フォルダーが有ります" + vbCrLf + _
					 "「" + cloverFolder + "」内の「clover_diary.hid」ファイルを選択してください", "フォルダ存在", _
					 MessageBoxButtons.OK, MessageBoxIcon.Warning)
				' When the folder already exists it is not reused. The open folder name is cleared
				' and False is returned, and the message asks the user to pick its
				' clover_diary.hid file instead.
				Me.sDiaryDataFolderName = ""
			Else
				makeDataFolder(My.Computer.FileSystem.SpecialDirectories.MyDocuments, cloverFolder)
				bMadeFolder = True
			End If
		ElseIf MessageBox.Show("「思いつきノート」の実行ファイル(clover.exe)のあるフォルダー内に作成していいですか？", "設定場所確認", _
			  MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
			cloverFolder = cloverDataFolderName()
			If cloverFolder = "" Then Exit Function
			If sMyFolderName = Me.scloverExeFolderName + "\" + cloverFolder Then
				MessageBox.Show("現在開いています", "思いつくノート", MessageBoxButtons.OK, MessageBoxIcon.Warning)
				Exit Function
			End If
			bFolderExists = My.Computer.FileSystem.DirectoryExists(Me.scloverExeFolderName + "\" + cloverFolder)
			If bFolderExists = True Then
				MessageBox.Show("「clover」のあるフォルダー内に「" + cloverFolder + "」フォルダーが有ります" + vbCrLf + _
					 "「" + cloverFolder + "」内の「clover_diary.hid」ファイルを選択してください", "フォルダ存在", _
					 MessageBoxButtons.OK, MessageBoxIcon.Warning)
				Me.sDiaryDataFolderName = ""
			Else
				makeDataFolder(sExeFolderName, cloverFolder)
				bMadeFolder = True
			End If
		Else
			Dim sDataFolderName As String = ""

			With Me.fbdclover
				.Description = "「思いつきノート」の新しいノートのデータ位置を設定します"
				If .ShowDialog() = Windows.Forms.DialogResult.OK Then
					sDataFolderName = Me.fbdclover.SelectedPath
					' A root pick such as "D:\" becomes "D:", so the later "\" join yields
					' "D:\clover_data" without a doubled separator.
					If Strings.Right(sDataFolderName, 1) = "\" Then sDataFolderName = Strings.Left(sDataFolderName, Len(sDataFolderName) - 1)
				Else
					Exit Function
				End If
			End With

			cloverFolder = cloverDataFolderName()
			If cloverFolder = "" Then Exit Function
			bFolderExists = My.Computer.FileSystem.DirectoryExists(sDataFolderName + "\" + cloverFolder)

			If sMyFolderName = sDataFolderName + "\" + cloverFolder Then
				MessageBox.Show("現在開いています", "思いつくノート", MessageBoxButtons.OK, MessageBoxIcon.Warning)
				Exit Function
			End If
			If bFolderExists = True Then

				MessageBox.Show("『" + sDataFolderName + "』内に「" + cloverFolder + "」フォルダーが有ります" + vbCrLf + _
					"「" + cloverFolder + "」内の「clover_diary.hid」ファイルを選択してください", "フォルダ存在", MessageBoxButtons.OK, MessageBoxIcon.Warning)
				Me.sDiaryDataFolderName = ""
			Else
				makeDataFolder(sDataFolderName, cloverFolder)
				bMadeFolder = True
			End If
		End If

		Return bMadeFolder

	End Function


	''' <summary>
	'''  「思いつきノート」のデータファイル名の入力
	''' </summary>
	Private Function cloverDataFolderName() As String

		Dim cloverFolder As String
		' InputBox returns an empty string on Cancel. That string has no invalid characters and
		' passes through to the callers, which treat it as a cancel.
		cloverFolder = InputBox("「思いつきノート」のデータフォルダー名を入力してください", "データフォルダー名入力", "clover_data")
		Dim invalidChars() As Char = System.IO.Path.GetInvalidFileNameChars()
		' Any character that cannot appear in a file name replaces the whole input with the
		' default "clover_data".
		If cloverFolder.IndexOfAny(invalidChars) >= 0 Then
			MessageBox.Show("ファイル名に使用できない文字があります" + vbCrLf + _
			   "データフォルダー名を「clover_data」とします", _
				   "入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
			cloverFolder = "clover_data"
		End If
		Return cloverFolder

	End Function

	''' <summary>
	''' Records the new folder and hid paths before anything is written. The folders must exist
	''' before writeHIDFile writes the hid template into them, and the INI write then receives the
	''' new hid path.
	''' </summary>
	Private Sub makeDataFolder(ByVal sDataFolderName As String, ByVal scloverDataFoldrName As String)

		Me.sDiaryDataFolderName = sDataFolderName + "\" + scloverDataFoldrName
		Me.sDiaryDataHIDFileName = sDataFolderName + "\" + scloverDataFoldrName + "\" + "clover_diary.hid"
		setMainFolder(Me.sDiaryDataFolderName)
		writeHIDFile(Me.sDiaryDataFolderName)
		writeINIFile0(Me.scloverINIFileName, Me.sDiaryDataHIDFileName)
	End Sub

	''' <summary>
	''' CreateDirectory also creates missing parent folders and does not fail when a folder already
	''' exists, so a partly existing tree is completed.
	''' </summary>
	Private Sub setMainFolder(ByVal strFolderName As String)

		'ファルダーとサブのフォルダーを作成する
		Try
			My.Computer.FileSystem.CreateDirectory(strFolderName)
			My.Computer.FileSystem.CreateDirectory(strFolderName + "\diary_text")
			My.Computer.FileSystem.CreateDirectory(strFolderName + "\diary_img")
			My.Computer.FileSystem.CreateDirectory(strFolderName + "\diary_money")


		Catch ex As Exception
			MessageBox.Show("フォルダー設定でエラーが起こりました", "書込みエラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	''' <summary>
	''' Overwrites any existing file with the template held in txtHIDFile, using the system default
	''' encoding.
	''' </summary>
	Private Sub writeHIDFile(ByVal strFolderName As String)
		Try
			My.Computer.FileSystem.WriteAllText(strFolderName + "\clover_diary.hid", _
			   Me.txtHIDFile.Text, False, System.Text.Encoding.Default)
		Catch ex As Exception
			MessageBox.Show("「思いつきノート」データファイルの書き込みに失敗しまた", "「思いつきノート」データファイル作成", _
				 MessageBoxButtons.OK, MessageBoxIcon.Error)
		End Try
	End Sub

	Private Sub makeStyleHtml(ByVal txtStyleHtml As String)

		sWebHeader = Mid(txtStyleHtml, 1, InStr(txtStyleHtml, "@begin") - 1)
		Me.sDiaryTitle = Me.clsDiaryData.DiaryTitle
		Me.sWebHeader2 = Me.sWebHeader
		Dim iGetPos As Integer = InStr(txtStyleHtml, "@begin")
		Dim iGetPos2 As Integer = InStr(txtStyleHtml, "@end")
		Me.sWebFooder = Mid(txtStyleHtml, iGetPos2 + 4, Len(txtStyleHtml) - iGetPos2)
		Me.sWebMain = Mid(txtStyleHtml, iGetPos + 8, iGetPos2 - iGetPos - 8)
	End Sub

	''' <summary>
	''' With no folder open, nothing is read and the title, style and categories keep their previous
	''' values.
	''' </summary>
	Private Sub getDiaryData()

		If Me.sDiaryDataFolderName = "" Then
			Exit Sub
		End If
		Try
			Dim bTitleData As Boolean = My.Computer.FileSystem.FileExists(Me.sDiaryDataFolderName & "\cloverTitle.txt")

			If bTitleData = True Then
				' The title file is read in the encoding named by sCharCode. Any other value
				' leaves the title box as it was.
				Select Case Me.sCharCode
					Case "Default"
						Me.txtcloverTitle.Text = My.Computer.FileSystem.ReadAllText( _
						  Me.sDiaryDataFolderName & "\cloverTitle.txt", System.Text.Encoding.Default)
						Me.sDiaryTitle = Me.txtcloverTitle.Text
					Case "UTF-8"
						Me.txtcloverTitle.Text = My.Computer.FileSystem.ReadAllText( _
						  Me.sDiaryDataFolderName & "\cloverTitle.txt", System.Text.Encoding.UTF8)
						Me.sDiaryTitle = Me.txtcloverTitle.Text
					Case "Unicode"
						Me.txtcloverTitle.Text = My.Computer.FileSystem.ReadAllText( _
						 Me.sDiaryDataFolderName & "\cloverTitle.txt", System.Text.Encoding.Unicode)
						Me.sDiaryTitle = Me.txtcloverTitle.Text
				End Select
			End If
			' A missing or empty title becomes the default new-notebook title, which is also shown
			' in the caption as "title --- folder".
			If Me.txtcloverTitle.Text = "" Then
				Me.sDiaryTitle = "新しいノート"

			End If
			Me.clsDiaryData.DiaryTitle = Me.sDiaryTitle

			Me.Text = Me.sDiaryTitle + " --- " + sDiaryDataFolderName

			' The rest runs only when the grid has at least two rows. setWebStyle must precede
			' setFontSize, because the CSS rewrite inside it locates style.css through the style
			' folder that setWebStyle sets.
			If Me.dgvDisplayDataAll.RowCount - 2 >= 0 Then
				'  前次の移動ボ−ド
				searchBackAndNewDay()
				'　スタイルファイル
				setWebStyle()
				'　カテゴリーを知る
				getCategoryList()
				'　カテゴリー一覧を知る
				checkCategory()
				' Fills the combo from lstCategory, which getCategoryList has just loaded.
				setcobCategory()
				'   フォントサイズ
				setFontSize()

				dlgSetCondition.cobFontSize.Text = Me.lblWebFontSize.Text

			End If
		Catch ex As Exception
			' On any failure the notebook falls back to today's dates, Sample_Style and font size
			' 9.
			ErrorgetDiaryData()

		End Try

	End Sub

	''' <summary>
	'''  コンボボックスにカテゴリー追加 自動
	''' </summary>
	Private Sub setcobCategory()
		Dim iCount As Integer
		With Me.cobCategoryDisplay
			.Items.Clear()
			' The fixed first entry means no filter, and it is selected after every refill.
			.Items.Add("表示条件なし")

			If Me.lstCategory.Items.Count > 0 Then
				For iCount = 0 To Me.lstCategory.Items.Count - 1
					.Items.Add(Me.lstCategory.Items(iCount).ToString)
				Next
			End If
			.Text = "表示条件なし"
		End With

	End Sub

	Private Sub searchBackAndNewDay()
		searchBackDay()
		searchNextDay()
	End Sub

	Private Sub ErrorgetDiaryData()
		Me.clsDiaryData.OldYear = Today
		Me.clsDiaryData.NewYear = Today
		Me.clsDiaryData.StyleFolder = "Sample_Style"
		Me.lblWebFontSize.Text = "9"
	End Sub

	''' <summary>
	''' スタイルファイルのチェック
	''' </summary>
	Private Sub setWebStyle()
		Dim iGetString As Integer
		Dim GetElement As New StringBuilder
		Dim sReturnStyleFolder As String
		GetElement.Capacity = 256
		' The style folder name comes from the notebook's hid file, not from clover.ini.
		iGetString = GetPrivateProfileString("DiaryData", "WebStyle", "", _
		GetElement, GetElement.Capacity, Me.sDiaryDataHIDFileName)
		sReturnStyleFolder = GetElement.ToString

		' An empty value means Sample_Style. A non-empty name that matches none of the four known
		' folders still becomes the style folder, but the menu ticks are left unchanged.
		If sReturnStyleFolder = "" Then
			sReturnStyleFolder = "Sample_Style"
			Me.tsmSSample.Checked = True
			Me.tsmSMemo.Checked = False
			Me.tsmSSimple.Checked = False
			Me.tsmSReserve.Checked = False
		End If
		If GetElement.ToString = "Sample_Style" Then
			Me.tsmSSample.Checked = True
			Me.tsmSMemo.Checked = False
			Me.tsmSSimple.Checked = False
			Me.tsmSReserve.Checked = False
		ElseIf GetElement.ToString = "Memo01" Then
			Me.tsmSSample.Checked = False
			Me.tsmSMemo.Checked = True
			Me.tsmSSimple.Checked = False
			Me.tsmSReserve.Checked = False
		ElseIf GetElement.ToString = "Simple_style" Then
			Me.tsmSSample.Checked = False
			Me.tsmSMemo.Checked = False
			Me.tsmSSimple.Checked = True
			Me.tsmSReserve.Checked = False
		ElseIf GetElement.ToString = "Reserve" Then
			Me.tsmSSample.Checked = False
			Me.tsmSMemo.Checked = False
			Me.tsmSSimple.Checked = False
			Me.tsmSReserve.Checked = True
		End If
		Me.clsDiaryData.StyleFolder = sReturnStyleFolder
	End Sub

	''' <summary>
	''' スタイルファイルのチェック
	''' </summary>
	Private Sub setStyleFolder()
		' Reloads the template for the current style folder before redrawing, so the page uses the
		' new header and footer.
		setStyleHtml()
		DisplayDayWeb()
	End Sub

	''' <summary>
	''' 登録済みのカテゴリーを取得する
	''' </summary>
	''' <remarks>　なお、登録はテキストボックスに入れて渡す</remarks>
	Private Sub getCategoryList()
		Dim iGetString As Integer
		Dim GetElement As New StringBuilder
		Me.txtCategory.Clear()

		GetElement.Capacity = 256
		' Categories are stored as one ";"-separated value in the hid file.
		iGetString = GetPrivateProfileString("DiaryData", "Category", "", _
		GetElement, GetElement.Capacity, Me.sDiaryDataHIDFileName)
		Me.txtCategory.Text = GetElement.ToString
		getToLstFromTxtCategory(Me.txtCategory.Text, Me.lstCategory)
		Dim iCount As Integer
		' The first loop appends to the list in frmDisplayAll, and the second clears it and
		' refills it, so that list ends with one copy of each category.
		With frmDisplayAll
			For iCount = 0 To lstCategory.Items.Count - 1
				.lstCategory.Items.Add(Me.lstCategory.Items(iCount).ToString)
			Next
		End With
		With frmDisplayAll
			.lstCategory.Items.Clear()
			For iCount = 0 To Me.lstCategory.Items.Count - 1
				.lstCategory.Items.Add(Me.lstCategory.Items(iCount).ToString)
			Next
		End With
	End Sub
	''' <summary>
	''' テキストに含まれているデータをリストボックスに入れる
	''' </summary>
	''' <param name="txtObjectTXT">テキストボックスに入っているデータ</param>
	''' <param name="lstObject">リストボックス</param>
	Public Sub getToLstFromTxtCategory(ByVal txtObjectTXT As String, ByVal lstObject As Object)

		' On an empty string the list is left as it was, not cleared. Worked example on "A;BB;C":
		' the loop takes "A", then "BB", then "C", with the position moving to 2, 5 and 7. A
		' trailing ";" adds no item, but ";;" adds an empty one.
		If txtObjectTXT <> "" Then
			Dim iCategoryCount As Integer = 0
			Dim iCategoryCountAfter As Integer = 0
			Dim strCategory As String = ""
			lstObject.Items.Clear()
			Do While iCategoryCount < Len(txtObjectTXT)
				iCategoryCountAfter = (InStr(iCategoryCount + 1, txtObjectTXT, ";") - 1)
				' When no further ";" is found, InStr gives 0, so the piece runs to the end of the
				' string.
				If iCategoryCountAfter = -1 Then iCategoryCountAfter = Len(txtObjectTXT)
				strCategory = Mid(txtObjectTXT, iCategoryCount + 1, (iCategoryCountAfter - iCategoryCount))
				lstObject.Items.Add(strCategory)
				iCategoryCount += Len(strCategory) + 1
				strCategory = ""
			Loop
		End If

	End Sub

	''' <summary>
	''' データファイルを読み込む
	''' </summary>
	''' <param name="filename">取り込むデータファイル名</param>
	''' <param name="txtObject">取り込むデータテキストボックス</param>
	''' <param name="dgvObject">取り込むデータグリッドビュー</param>
	Private Sub LoadMonthData(ByVal filename As String, ByVal txtObject As Object, ByVal dgvObject As Object)
		' The box is cleared first, so a missing or unreadable file takes the empty path below.
		txtObject.Clear()

		If My.Computer.FileSystem.FileExists(filename) Then
			Try
				txtObject.Text = My.Computer.FileSystem.ReadAllText(filename, System.Text.Encoding.Default)
			Catch ex As Exception
				' After a read error the text stays empty, so the grid is also cleared.
				MessageBox.Show("読み込みエラーが発生しました" + vbCrLf + ex.Message)
			End Try
		End If
		If txtObject.Text <> "" Then
			setDataToDataGridView(txtObject, dgvObject)
		Else
			dgvObject.Rows.Clear()
			' An empty month clears the grid rows and the collected month data as well.
			clearMonthDatatoAll()
		End If
	End Sub

End Class
