' Lets the user write one note for the date in lblDate and hands it to frmDiary, whose size, font
' size, category list, image folder and month grid it reads and writes directly. Text, date
' stamps, link tags and picture tags are inserted at the caret of txtComment through
' insertDateDatatotxtComment. A picture from a file or the clipboard gets a new name in the diary
' image folder and a row in dgvPicData. It is copied or saved there only when btnOK runs, and only
' if its name still appears in the comment. OK writes the note row first, then the pictures, then
' any new categories, and closes with bCloseFlag set so FormClosing does not ask again.
Imports System
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Public Class frmNote

    ''' <summary>
    ''' Parts of the selected date, used only to build picture file names.
    ''' </summary>
    Dim iYearData, iMonthData, iDayData As Integer
    Dim sIMGFolderName As String
    Dim bCategoryFlag As Boolean = False
    ''' <summary>
    ''' Counter behind picture file names. It only grows while the form is open, so two pictures
    ''' waiting in dgvPicData never share a name, even before either is on disk.
    ''' </summary>
    Dim iPicNumber As Integer
    ''' <summary>
    ''' Number of picBox slots already filled from the clipboard in this note, 0 to 10.
    ''' </summary>
    Dim iPicstockNumber As Integer = 0
    ''' <summary>
    ''' Set True by OK and Cancel just before Close, so FormClosing skips its question. It stays
    ''' False when the window is closed any other way.
    ''' </summary>
    Dim bCloseFlag As Boolean = False
    ''' <summary>
    ''' The ten slots that hold clipboard images until savePicData writes them out.
    ''' </summary>
    Dim picBox() As PictureBox

    Private Sub frmNote_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '選択された日付取得
        iYearData = Year(lblDate.Text)
        ' lblDate must hold text that Year, Month and Day can read as a date.
        iMonthData = Month(lblDate.Text)
        iDayData = DateAndTime.Day(lblDate.Text)

        'form size set
        setFormSize()
        'load category
        loadCategory()
        '書き込み日時セット
        lblWDate.Text = DateTime.Now()
        ' The write time is fixed when the form opens. btnOK stores this value, not the time of
        ' saving.
        tsslblNowDate.Text = DateTime.Now()
        '分類リストを隠す
        lstCategory.Visible = False
        ' The category link only works when there is at least one category to show.
        If lstCategory.Items.Count > 0 Then
            llblCategry.Enabled = True
        Else
            llblCategry.Enabled = False
        End If

        lbliGridRow.Visible = False

        'Grid 初期設定
        setPicDataGridView()

        ' Must run before any paste, because tsbPaste indexes picBox.
        makePictureBox10()

        ' Starts at -1 so the first increment in setDGVPicData gives 0, and the first candidate
        ' name ends in _0.
        iPicNumber = -1
        ' Each note starts with all ten clipboard slots free.
        iPicstockNumber = 0

        sIMGFolderName = frmDiary.sDiaryDataFolderName & "\diary_img"
        ofdNote.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyPictures

        bCloseFlag = False

        '----------------
        lblFontSize.Text = frmDiary.lblWebFontSize.Text
        ' CSng needs the size label from frmDiary to hold numeric text.
        txtComment.Font = New System.Drawing.Font("MS UI Gothic", CSng(lblFontSize.Text))
        txtTitle.Font = New System.Drawing.Font("MS UI Gothic", CSng(lblFontSize.Text))
        txtCategory.Font = New System.Drawing.Font("MS UI Gothic", CSng(lblFontSize.Text))
        lstCategory.Font = New System.Drawing.Font("MS UI Gothic", CSng(lblFontSize.Text))

        '-----------------------

        txtComment.SelectionStart = Len(txtComment.Text)
        ' Focus goes to the title with its whole text selected, so typing replaces it.
        txtTitle.Focus()
        txtTitle.SelectionStart = 0
        txtTitle.SelectionLength = Len(txtTitle.Text)

        lblLinkData.Visible = False
        lblLinkDisplayChar.Visible = False
    End Sub

    ''' <summary>
    ''' Whatever the headers say, column 0 gets the counter, column 1 the tag inserted into the
    ''' comment, column 2 the generated file name, and column 3 either a source path or a clipboard
    ''' slot number.
    ''' </summary>
    Private Sub setPicDataGridView()
        'grid set
        With dgvPicData
            .ColumnCount = 4
            .Columns(0).HeaderText = "ID"
            .Columns(1).HeaderText = "PicNumber"
            .Columns(2).HeaderText = "dFileName"
            .Columns(3).HeaderText = "sFileName"

            .Rows.Clear()

        End With
    End Sub

    Private Sub frmNote_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The question appears only when the form is closed without OK or Cancel and text exists.
        ' Answering No keeps the form open.
        If Not bCloseFlag AndAlso txtComment.Text <> "" Then
            If MessageBox.Show("書くことをやめますか?", "「思いつきノート」", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                e.Cancel = True         'Cancel
                Return
            End If
        End If
        'close 操作の場合

        dgvPicData.Rows.Clear()
        ' Pending picture rows and all typed text are discarded here. Nothing that btnOK has not
        ' saved survives.
        DataAllClear()
    End Sub
    Private Sub DataAllClear()
        txtTitle.Text = ""
        txtComment.Text = ""
        txtCategory.Text = ""
    End Sub

    ''' <summary>
    ''' Asks the same question as FormClosing, then sets bCloseFlag so the close does not ask a
    ''' second time.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If txtComment.Text <> "" Then
            If MessageBox.Show("書くことをやめますか?", "「思いつきノート」", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                'Cancel
                Return
            End If
        End If
        'Cancel 操作の場合
        dgvPicData.Rows.Clear()
        bCloseFlag = True
        Close()
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click


        ' An empty comment stops the save and leaves the form open.
        If txtComment.Text = "" Then
            MessageBox.Show("書き込みデータが不足しています" & vbCrLf & "書き込みを中止ます", "書込み中止", MessageBoxButtons.OK, _
                          MessageBoxIcon.Information)
            txtComment.Focus()
            Return
        End If

        If txtTitle.Text = "" Then
            txtTitle.Text = "無題"
        End If

        ' Element 0 is left unset. Elements 1 to 5 fill the row that is added to frmDiary's grid.
        Dim sNoteData(5) As String
        ' Only angle brackets are escaped. Picture and link tags use square brackets, so
        ' savePicData can still find picture names afterwards.
        txtComment.Text = Replace(txtComment.Text, "<", "&lt;")
        txtComment.Text = Replace(txtComment.Text, ">", "&gt;")
        Dim sNow As String = tsslblNowDate.Text

        ' Takes sNow from its first space to the end and appends it to the selected date, so the
        ' row pairs that date with the writing time. sNow must contain a space.
        sNoteData(1) = lblDate.Text & sNow.Substring(sNow.IndexOf(" "), sNow.Length - sNow.IndexOf(" "))
        sNoteData(2) = sNow
        sNoteData(3) = txtTitle.Text
        sNoteData(4) = txtCategory.Text
        sNoteData(5) = txtComment.Text


        ' An empty lbliGridRow means append a new row. A number means the row at that index is
        ' removed and the note is inserted at the same position.
        Dim iRow As Integer = Val(lbliGridRow.Text)
        With frmDiary
            If lbliGridRow.Text = "" Then
                .dgvOneMonthData.Rows.Add(sNoteData)
            Else
                If iRow >= 0 Then
                    .dgvOneMonthData.Rows.RemoveAt(iRow)
                End If
                .dgvOneMonthData.Rows.Insert(iRow, sNoteData)
            End If

            .lblChangFlag.Text = "True"
            ' Cleared so a later save does not replace the same row again.
            lbliGridRow.Text = ""

            .lblDiaryWD.Text = tsslblNowDate.Text
        End With

        ' Runs after the comment text is final, because savePicData writes only pictures named in
        ' it.
        savePicData()


        setCategry()

        bCloseFlag = True
        Close()
    End Sub

    Private Sub savePicData()
        Dim iStartRow As Integer = 0
        Dim iEndRow As Integer

        ' The loop stops at RowCount - 2, so the grid's last row is never processed.
        iEndRow = dgvPicData.RowCount

        If iEndRow > -1 Then
            Do While iStartRow <= iEndRow - 2
                ' A picture that cannot be written is reported, and the loop goes on to the next.
                Try
                    ' A picture whose generated name no longer occurs in the comment is not
                    ' written. Deleting its tag drops the picture.
                    If InStr(txtComment.Text, dgvPicData.Item(2, iStartRow).Value.ToString) > 0 Then

                        ' Non-numeric text in column 3 is a source path, copied under the new
                        ' name. A number is a 1-based slot, so 1 means picBox(0). That image is
                        ' saved as JPEG to match the .jpg name given by the clipboard overload.
                        If Not IsNumeric(dgvPicData.Item(3, iStartRow).Value) Then
                            My.Computer.FileSystem.CopyFile(dgvPicData.Item(3, iStartRow).Value, sIMGFolderName & "\" & dgvPicData.Item(2, iStartRow).Value)
                        Else
                            picBox(dgvPicData.Item(3, iStartRow).Value - 1).Image.Save((sIMGFolderName & "\" & dgvPicData.Item(2, iStartRow).Value).Replace("\", IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Jpeg)
                        End If

                    End If

                Catch ex As Exception
                    MessageBox.Show("画像の書き込みにエラーです" & vbCrLf & dgvPicData.Item(2, iStartRow).Value, "書き込みエラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

                iStartRow += 1
            Loop

        End If
    End Sub

    ''' <summary>
    ''' Copies frmDiary's category names as strings, so this list starts out equal to the diary's.
    ''' </summary>
    Private Sub loadCategory()

        Dim iStartRow As Integer

        lstCategory.Items.Clear()

        With frmDiary
            If .lstCategory.Items.Count > 0 Then
                For iStartRow = 0 To (.lstCategory.Items.Count - 1)
                    lstCategory.Items.Add(.lstCategory.Items(iStartRow).ToString)
                Next
            End If

        End With
    End Sub

    ''' <summary>
    ''' Each piece not yet listed is added to both frmDiary's list and this form's list. Because
    ''' this form's list is updated inside the loop, a name repeated in one text, such as "a;a", is
    ''' added once.
    ''' </summary>
    Private Sub setCategry()

        If txtCategory.Text <> "" Then
            With frmDiary
                Dim iStartPoint As Integer
                Dim iEndPoint As Integer
                Dim iZenkaku As Integer
                Dim sWork As String
                iStartPoint = 0
                iEndPoint = 0
                sWork = ""

                ' Splits at whichever of ";" and the full-width "；" comes first.
                ' For "a;b": first pass cuts "a" and moves the start to 2, second pass finds no
                ' separator and takes "b" to the end.
                Do While iStartPoint < Len(txtCategory.Text)
                    iEndPoint = InStr(iStartPoint + 1, txtCategory.Text, ";") - 1
                    iZenkaku = InStr(iStartPoint + 1, txtCategory.Text, "；") - 1
                    ' For "x；y;z", ";" sits at index 3 and "；" at index 1. The earlier "；" wins,
                    ' so iEndPoint becomes 1 and the piece is "x".
                    If iEndPoint <= -1 OrElse (iZenkaku > -1 AndAlso iZenkaku < iEndPoint) Then
                        iEndPoint = 0
                        iEndPoint = iEndPoint + iZenkaku
                    End If
                    ' When neither separator is found, the piece runs to the end of the text.
                    If iEndPoint = -1 Then
                        iEndPoint = Len(txtCategory.Text)
                    End If
                    sWork = Mid(txtCategory.Text, iStartPoint + 1, iEndPoint - iStartPoint)


                    If cmpCategreData(sWork) = False Then
                        .lstCategory.Items.Add(sWork)
                        Me.lstCategory.Items.Add(sWork)
                    End If

                    ' Moves past the piece and its one-character separator.
                    iStartPoint = iStartPoint + Len(sWork) + 1
                    sWork = ""
                Loop

            End With
        End If
    End Sub
    ''' <summary>
    ''' Returns True on an exact match in this form's list. It scans the items in order, and an
    ''' empty list gives False.
    ''' </summary>
    Private Function cmpCategreData(ByVal sctg As String) As Boolean
        Dim iStartRow As Integer
        cmpCategreData = False

        If lstCategory.Items.Count > 0 Then
            For iStartRow = 0 To (lstCategory.Items.Count - 1)
                If sctg = lstCategory.Items.Item(iStartRow) Then
                    cmpCategreData = True
                    Exit For
                End If
            Next
        End If
    End Function

    Private Sub setFormSize()
        With Me
            .Width = frmDiary.Width
            .Height = frmDiary.Height
            .Top = frmDiary.Top
            .Left = frmDiary.Left
        End With
    End Sub

    Private Sub llblCategry_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblCategry.LinkClicked
        ' Each click flips the state. The list opens only when it has items, and the next click
        ' hides it.
        bCategoryFlag = Not bCategoryFlag
        If bCategoryFlag Then
            If lstCategory.Items.Count > 0 Then
                lstCategory.Visible = True
            Else
                lstCategory.Visible = False
            End If
        Else
            lstCategory.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Picking an item puts it in the category text, with ";" before it when text already exists.
    ''' </summary>
    Private Sub lstCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstCategory.SelectedIndexChanged

        If txtCategory.Text <> "" Then

            ' A name already present as a whole piece is not appended again.
            If Not hasCategoryName(txtCategory.Text, CStr(lstCategory.SelectedItem)) Then
                txtCategory.Text = txtCategory.Text & ";"
                txtCategory.Text = txtCategory.Text & lstCategory.SelectedItem
            End If
        Else
            txtCategory.Text = txtCategory.Text & lstCategory.SelectedItem
        End If
    End Sub

    Private Sub tsbLoadPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbLoadPic.Click
        Dim sFullFilename As String = ""
        With ofdNote
            .FileName = ""
            .Filter = "画像ファイル(*.jpg *.gif *.bmp *.png)|*.jpg;*gif;*.bmp;*.png|jpgファイル(*.jpg)|*.jpg|pngファイル(*.png)|*.png|すべてのファイル(*.*)|*.*"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                sFullFilename = .FileName

                ' Remembers the chosen file's folder, up to and including the last separator, as
                ' the starting folder for the next open.
                .InitialDirectory = Mid(sFullFilename, 1, InStrRev(sFullFilename, IO.Path.DirectorySeparatorChar))
            Else
                sFullFilename = ""
            End If

        End With
        If sFullFilename <> "" Then
            setPicFileName(sFullFilename)
        End If

    End Sub
    Private Sub setPicFileName(ByVal PicFileName As String)

        Dim sFileName As String = ""
        Dim sExtension As String = ""

        ' A name without a directory separator is ignored. The extension is the text after the
        ' last dot, and with no dot it is the whole file name.
        If InStrRev(PicFileName, IO.Path.DirectorySeparatorChar) > 0 Then
            sFileName = Microsoft.VisualBasic.Right(PicFileName, Len(PicFileName) - InStrRev(PicFileName, IO.Path.DirectorySeparatorChar))
            sExtension = Mid(sFileName, InStrRev(sFileName, ".") + 1)
            setDGVPicData(PicFileName, sExtension)
        End If

    End Sub

    ''' <summary>
    ''' Finds a free name, lets dlgDisplayPic choose how the picture is shown, then records the row
    ''' and inserts the tag at the caret.
    ''' </summary>
    Private Sub setDGVPicData(ByVal sFilename As String, ByVal sExtension As String)
        Dim sPicDataName As String

        Dim bExistFile As Boolean
        Dim sDgvdata(3) As String


        Dim sAnkerData As String = "100"

        Dim sWorkstr(6) As String
        ' The name is the year, two-digit month and day, "_", the counter, "." and the extension.
        ' So month 3, day 9, counter 0 and extension png end the name in 0309_0.png.
        Do
            iPicNumber += 1

            sWorkstr(0) = iYearData.ToString
            sWorkstr(1) = Microsoft.VisualBasic.Right("00" & iMonthData.ToString, 2)
            sWorkstr(2) = Microsoft.VisualBasic.Right("00" & iDayData.ToString, 2)
            sWorkstr(3) = "_"
            sWorkstr(4) = iPicNumber.ToString
            sWorkstr(5) = "."
            sWorkstr(6) = sExtension

            sPicDataName = String.Concat(sWorkstr)

            ' Only files already on disk are checked. Names still pending in the grid stay unique
            ' because iPicNumber never goes back.
            bExistFile = My.Computer.FileSystem.FileExists(sIMGFolderName & "\" & sPicDataName)
        Loop While (bExistFile)

        With dlgDisplayPic
            .lblFileName.Text = sFilename
            .lblDataFileFolder.Text = sIMGFolderName & "\" & sPicDataName

            ' On cancel no row is added, but the counter value is already used up.
            If .ShowDialog = Windows.Forms.DialogResult.OK Then

                sDgvdata(0) = iPicNumber.ToString
                ' "act" gives a "|act" tag. "scl" at size 100 gives a bare tag, and any other size
                ' adds "|scl=" with that size.
                If .lblOperation.Text = "act" Then
                    sDgvdata(1) = "[[img:" & sPicDataName & "|act]]"
                ElseIf .lblOperation.Text = "scl" Then
                    If .lblSize.Text = "100" Then
                        sDgvdata(1) = "[[img:" & sPicDataName & "]]"
                    Else
                        sAnkerData = "|scl=" & .lblSize.Text
                        sDgvdata(1) = "[[img:" & sPicDataName & sAnkerData & "]]"
                    End If
                End If
                sDgvdata(2) = sPicDataName
                ' The source path in column 3 tells savePicData to copy this file.
                sDgvdata(3) = sFilename


                dgvPicData.Rows.Add(sDgvdata)
                insertDateDatatotxtComment(sDgvdata(1))

            End If
        End With
    End Sub
    ''' <summary>
    ''' Clipboard version. The parameter is the 1-based slot and hides the field of the same name.
    ''' The extension is always .jpg because savePicData saves slots as JPEG.
    ''' </summary>
    Private Sub setDGVPicData(ByVal iPicstockNumber As Integer)
        Dim sPicDataName As String


        Dim bExistFile As Boolean
        Dim sDgvdata(3) As String


        Dim sAnkerData As String = "100"

        Dim sWorkstr(5) As String
        Do
            iPicNumber += 1

            sWorkstr(0) = iYearData.ToString
            sWorkstr(1) = Microsoft.VisualBasic.Right("00" & iMonthData.ToString, 2)
            sWorkstr(2) = Microsoft.VisualBasic.Right("00" & iDayData.ToString, 2)
            sWorkstr(3) = "_"
            sWorkstr(4) = iPicNumber.ToString
            sWorkstr(5) = ".jpg"

            sPicDataName = String.Concat(sWorkstr)

            bExistFile = My.Computer.FileSystem.FileExists(sIMGFolderName & "\" & sPicDataName)
        Loop While (bExistFile)

        With dlgDisplayPic
            ' There is no source file, so the dialog gets an empty name.
            .lblFileName.Text = ""
            .lblDataFileFolder.Text = sIMGFolderName & "\" & sPicDataName

            If .ShowDialog = Windows.Forms.DialogResult.OK Then

                sDgvdata(0) = iPicNumber.ToString
                If .lblOperation.Text = "act" Then
                    sDgvdata(1) = "[[img:" & sPicDataName & "|act]]"
                ElseIf .lblOperation.Text = "scl" Then
                    If .lblSize.Text = "100" Then
                        sDgvdata(1) = "[[img:" & sPicDataName & "]]"
                    Else
                        sAnkerData = "|scl=" & .lblSize.Text
                        sDgvdata(1) = "[[img:" & sPicDataName & sAnkerData & "]]"
                    End If
                End If
                sDgvdata(2) = sPicDataName
                ' The slot number is stored as text. savePicData's IsNumeric test tells it apart
                ' from a path.
                sDgvdata(3) = iPicstockNumber


                dgvPicData.Rows.Add(sDgvdata)
                insertDateDatatotxtComment(sDgvdata(1))

            Else
                ' A cancelled paste gives its slot back.
                Me.iPicstockNumber -= 1
            End If
        End With
    End Sub

    Private Sub tsbPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbPaste.Click

        ' Clipboard text is appended at the end of the comment, not at the caret.
        If Clipboard.ContainsText() Then '文字列かどうか
            txtLoadTextBox.Text = Clipboard.GetText
            txtComment.Text = txtComment.Text & txtLoadTextBox.Text

        ElseIf Clipboard.ContainsImage() Then '画像かどうか
            ' Only ten slots exist, matching the size of picBox.
            If iPicstockNumber >= 10 Then
                MessageBox.Show("クリップボードからこれ以上取りきれません", "clover", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Return
            End If
            With picBox(iPicstockNumber)
                .Image = Clipboard.GetImage
                .Refresh()
            End With
            ' The dialog previews the pasted image before the user confirms it.
            dlgDisplayPic.picLoadPicData.Image = picBox(iPicstockNumber).Image
            ' Incremented before the call, so the slot passed on is 1-based and a cancel can hand
            ' it back. The old image stays in the box until the next paste overwrites it.
            iPicstockNumber += 1

            setDGVPicData(iPicstockNumber)

        Else
            MessageBox.Show("クリップボードに利用できるデータがありません", "clover", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If

    End Sub


    Private Sub makePictureBox10()
        ' Ten fixed designer boxes, matching the limit of 10 checked in tsbPaste.
        ReDim picBox(9)

        picBox(0) = PictureBox1
        picBox(1) = PictureBox2
        picBox(2) = PictureBox3
        picBox(3) = PictureBox4
        picBox(4) = PictureBox5
        picBox(5) = PictureBox6
        picBox(6) = PictureBox7
        picBox(7) = PictureBox8
        picBox(8) = PictureBox9
        picBox(9) = PictureBox10


    End Sub

    Private Sub txtComment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtComment.KeyDown
        ' F5 inserts the current date and time at the caret.
        If e.KeyCode = Keys.F5 Then
            insertDateDatatotxtComment(DateTime.Now.ToString)
        End If
    End Sub

    Private Sub tsddbtnDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsddbtnDate.Click
        ' Menu texts are captured when the drop-down opens. Items 2 to 6 insert that captured
        ' text, while item 1 inserts a fresh DateTime.Now.
        tsmiDate1.Text = (DateTime.Now.ToString)
        tsmiDate2.Text = Format(DateTime.Now, ("g"))
        tsmiDate3.Text = Format(DateTime.Now, "D")
        tsmiDate4.Text = Format(DateTime.Now, "d")
        tsmiDate5.Text = Format(DateTime.Now, "T")
        tsmiDate6.Text = Format(DateTime.Now, "t")
    End Sub

    Private Sub tsmiDate1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDate1.Click
        insertDateDatatotxtComment(DateTime.Now.ToString)
    End Sub
    Private Sub tsmiDate2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDate2.Click
        insertDateDatatotxtComment(tsmiDate2.Text)
    End Sub
    Private Sub tsmiDate3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDate3.Click
        insertDateDatatotxtComment(tsmiDate3.Text)
    End Sub
    Private Sub tsmiDate4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDate4.Click
        insertDateDatatotxtComment(tsmiDate4.Text)
    End Sub
    Private Sub tsmiDate5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDate5.Click
        insertDateDatatotxtComment(tsmiDate5.Text)
    End Sub
    Private Sub tsmiDate6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiDate6.Click
        insertDateDatatotxtComment(tsmiDate6.Text)
    End Sub
    ''' <summary>
    ''' Inserts the string at the caret and leaves the caret after it. For "abcd" with the caret at
    ''' 2, inserting "XY" gives "abXYcd" with the caret at 4.
    ''' </summary>
    Private Sub insertDateDatatotxtComment(ByVal sDate As String)
        Dim iStrleng1, iStrleng2 As Integer
        Dim strdata1, strdata2 As String

        iStrleng1 = txtComment.Text.Length
        iStrleng2 = sDate.Length

        ' Collapsing the selection keeps any selected text. The string goes in at the selection
        ' start.
        txtComment.SelectionLength = 0
        With txtComment
            If .SelectionStart = 0 Then
                If iStrleng1 = 0 Then
                    .Text = sDate
                Else
                    .Text = sDate & txtComment.Text
                End If
                ' Setting Text moves the caret, so it is put back just after the inserted string.
                .SelectionStart = iStrleng2
            Else
                strdata1 = Mid(txtComment.Text, 1, .SelectionStart)
                strdata2 = Mid(txtComment.Text, .SelectionStart + 1, iStrleng1 - .SelectionStart)
                .Text = strdata1 & sDate & strdata2

                .SelectionStart = strdata1.Length + iStrleng2
            End If
        End With
    End Sub

    Private Sub tsbtnDataLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnDataLink.Click
        Dim sLinkDataStr As String
        ' Both labels are cleared first, so only values set while the dialog is open are used.
        lblLinkData.Text = ""
        lblLinkDisplayChar.Text = ""

        If dlgLinkFileNameData.ShowDialog = Windows.Forms.DialogResult.OK Then
            If lblLinkData.Text <> "" Then
                If lblLinkDisplayChar.Text = "" Then
                    ' With no display text, the link target itself is shown.
                    lblLinkDisplayChar.Text = lblLinkData.Text
                End If
                ' Builds the tag as [[link:target|text]] and inserts it at the caret.
                sLinkDataStr = String.Concat("[[link:", lblLinkData.Text, "|", lblLinkDisplayChar.Text, "]]")

                insertDateDatatotxtComment(sLinkDataStr)
                lblLinkData.Text = ""
                lblLinkDisplayChar.Text = ""
            End If
        End If
    End Sub
End Class
