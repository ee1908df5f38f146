<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNote
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNote))
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.ssNote = New System.Windows.Forms.StatusStrip()
        Me.tsslblNow = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslblNowDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsNote = New System.Windows.Forms.ToolStrip()
        Me.tsbPaste = New System.Windows.Forms.ToolStripButton()
        Me.tsbLoadPic = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsddbtnDate = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsmiDate1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDate2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDate3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDate4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDate5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDate6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsbtnDataLink = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslblCCode = New System.Windows.Forms.ToolStripLabel()
        Me.tslblCharCodeName = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtTitle = New System.Windows.Forms.TextBox()
        Me.lblWDate = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.ttNote = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtCategory = New System.Windows.Forms.TextBox()
        Me.llblCategry = New System.Windows.Forms.LinkLabel()
        Me.ofdNote = New System.Windows.Forms.OpenFileDialog()
        Me.plaBottom = New System.Windows.Forms.Panel()
        Me.lstCategory = New System.Windows.Forms.ListBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblCategori = New System.Windows.Forms.Label()
        Me.lbliGridRow = New System.Windows.Forms.Label()
        Me.txtComment = New System.Windows.Forms.TextBox()
        Me.txtLoadTextBox = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblLinkDisplayChar = New System.Windows.Forms.Label()
        Me.lblLinkData = New System.Windows.Forms.Label()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.dgvPicData = New System.Windows.Forms.DataGridView()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblFontSize = New System.Windows.Forms.Label()
        Me.txtLinkDisplayWord = New System.Windows.Forms.TextBox()
        Me.txtLinkBoxData = New System.Windows.Forms.TextBox()
        Me.ssNote.SuspendLayout()
        Me.tsNote.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.plaBottom.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvPicData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(5, 6)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(46, 12)
        Me.lblTitle.TabIndex = 10
        Me.lblTitle.Text = "タイトル："
        '
        'ssNote
        '
        Me.ssNote.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslblNow, Me.tsslblNowDate})
        Me.ssNote.Location = New System.Drawing.Point(0, 383)
        Me.ssNote.Name = "ssNote"
        Me.ssNote.Size = New System.Drawing.Size(592, 23)
        Me.ssNote.TabIndex = 2
        Me.ssNote.Text = "StatusStrip1"
        '
        'tsslblNow
        '
        Me.tsslblNow.Name = "tsslblNow"
        Me.tsslblNow.Size = New System.Drawing.Size(92, 18)
        Me.tsslblNow.Text = "書き込み日時："
        '
        'tsslblNowDate
        '
        Me.tsslblNowDate.Name = "tsslblNowDate"
        Me.tsslblNowDate.Size = New System.Drawing.Size(136, 18)
        Me.tsslblNowDate.Text = "ToolStripStatusLabel1"
        '
        'tsNote
        '
        Me.tsNote.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbPaste, Me.tsbLoadPic, Me.ToolStripSeparator3, Me.tsddbtnDate, Me.tsbtnDataLink, Me.ToolStripSeparator4, Me.tslblCCode, Me.tslblCharCodeName, Me.ToolStripSeparator2})
        Me.tsNote.Location = New System.Drawing.Point(0, 0)
        Me.tsNote.Name = "tsNote"
        Me.tsNote.Size = New System.Drawing.Size(592, 25)
        Me.tsNote.TabIndex = 3
        Me.tsNote.Text = "ToolStrip1"
        '
        'tsbPaste
        '
        Me.tsbPaste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPaste.Image = CType(resources.GetObject("tsbPaste.Image"), System.Drawing.Image)
        Me.tsbPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPaste.Name = "tsbPaste"
        Me.tsbPaste.Size = New System.Drawing.Size(23, 22)
        Me.tsbPaste.Text = "貼り付け(&P)"
        '
        'tsbLoadPic
        '
        Me.tsbLoadPic.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLoadPic.Image = CType(resources.GetObject("tsbLoadPic.Image"), System.Drawing.Image)
        Me.tsbLoadPic.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLoadPic.Name = "tsbLoadPic"
        Me.tsbLoadPic.Size = New System.Drawing.Size(23, 22)
        Me.tsbLoadPic.Text = "ToolStripButton1"
        Me.tsbLoadPic.ToolTipText = "画像取り込み"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsddbtnDate
        '
        Me.tsddbtnDate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsddbtnDate.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiDate1, Me.tsmiDate2, Me.tsmiDate3, Me.tsmiDate4, Me.tsmiDate5, Me.tsmiDate6})
        Me.tsddbtnDate.Image = CType(resources.GetObject("tsddbtnDate.Image"), System.Drawing.Image)
        Me.tsddbtnDate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsddbtnDate.Name = "tsddbtnDate"
        Me.tsddbtnDate.Size = New System.Drawing.Size(29, 22)
        Me.tsddbtnDate.Text = "日時"
        Me.tsddbtnDate.ToolTipText = "現時点の日時を挿入します"
        '
        'tsmiDate1
        '
        Me.tsmiDate1.Name = "tsmiDate1"
        Me.tsmiDate1.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.tsmiDate1.Size = New System.Drawing.Size(105, 22)
        Me.tsmiDate1.Text = "1"
        '
        'tsmiDate2
        '
        Me.tsmiDate2.Name = "tsmiDate2"
        Me.tsmiDate2.Size = New System.Drawing.Size(105, 22)
        Me.tsmiDate2.Text = "2"
        '
        'tsmiDate3
        '
        Me.tsmiDate3.Name = "tsmiDate3"
        Me.tsmiDate3.Size = New System.Drawing.Size(105, 22)
        Me.tsmiDate3.Text = "3"
        '
        'tsmiDate4
        '
        Me.tsmiDate4.Name = "tsmiDate4"
        Me.tsmiDate4.Size = New System.Drawing.Size(105, 22)
        Me.tsmiDate4.Text = "4"
        '
        'tsmiDate5
        '
        Me.tsmiDate5.Name = "tsmiDate5"
        Me.tsmiDate5.Size = New System.Drawing.Size(105, 22)
        Me.tsmiDate5.Text = "5"
        '
        'tsmiDate6
        '
        Me.tsmiDate6.Name = "tsmiDate6"
        Me.tsmiDate6.Size = New System.Drawing.Size(105, 22)
        Me.tsmiDate6.Text = "6"
        '
        'tsbtnDataLink
        '
        Me.tsbtnDataLink.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnDataLink.Image = CType(resources.GetObject("tsbtnDataLink.Image"), System.Drawing.Image)
        Me.tsbtnDataLink.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnDataLink.Name = "tsbtnDataLink"
        Me.tsbtnDataLink.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnDataLink.Text = "リンク設定"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tslblCCode
        '
        Me.tslblCCode.Name = "tslblCCode"
        Me.tslblCCode.Size = New System.Drawing.Size(77, 22)
        Me.tslblCCode.Text = "文字コード :"
        '
        'tslblCharCodeName
        '
        Me.tslblCharCodeName.Name = "tslblCharCodeName"
        Me.tslblCharCodeName.Size = New System.Drawing.Size(98, 22)
        Me.tslblCharCodeName.Text = "ToolStripLabel1"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txtTitle)
        Me.Panel1.Controls.Add(Me.lblWDate)
        Me.Panel1.Controls.Add(Me.lblDate)
        Me.Panel1.Controls.Add(Me.lblTitle)
        Me.Panel1.Location = New System.Drawing.Point(0, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(592, 29)
        Me.Panel1.TabIndex = 0
        '
        'txtTitle
        '
        Me.txtTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTitle.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtTitle.Location = New System.Drawing.Point(53, 2)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTitle.Size = New System.Drawing.Size(533, 19)
        Me.txtTitle.TabIndex = 0
        '
        'lblWDate
        '
        Me.lblWDate.AutoSize = True
        Me.lblWDate.Location = New System.Drawing.Point(469, 6)
        Me.lblWDate.Name = "lblWDate"
        Me.lblWDate.Size = New System.Drawing.Size(38, 12)
        Me.lblWDate.TabIndex = 10
        Me.lblWDate.Text = "Label1"
        Me.lblWDate.Visible = False
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Location = New System.Drawing.Point(513, 6)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(38, 12)
        Me.lblDate.TabIndex = 12
        Me.lblDate.Text = "Label1"
        Me.lblDate.Visible = False
        '
        'txtCategory
        '
        Me.txtCategory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCategory.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtCategory.Location = New System.Drawing.Point(52, 4)
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.Size = New System.Drawing.Size(406, 19)
        Me.txtCategory.TabIndex = 3
        Me.ttNote.SetToolTip(Me.txtCategory, "複数のときは""；""で区切ってください")
        '
        'llblCategry
        '
        Me.llblCategry.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.llblCategry.AutoSize = True
        Me.llblCategry.Location = New System.Drawing.Point(378, 36)
        Me.llblCategry.Name = "llblCategry"
        Me.llblCategry.Size = New System.Drawing.Size(75, 12)
        Me.llblCategry.TabIndex = 4
        Me.llblCategry.TabStop = True
        Me.llblCategry.Text = "既存の分類名"
        Me.ttNote.SetToolTip(Me.llblCategry, "既存の分類名の表示・非表示します")
        '
        'ofdNote
        '
        Me.ofdNote.FileName = "OpenFileDialog1"
        '
        'plaBottom
        '
        Me.plaBottom.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.plaBottom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.plaBottom.Controls.Add(Me.lstCategory)
        Me.plaBottom.Controls.Add(Me.btnOK)
        Me.plaBottom.Controls.Add(Me.btnCancel)
        Me.plaBottom.Controls.Add(Me.llblCategry)
        Me.plaBottom.Controls.Add(Me.lblCategori)
        Me.plaBottom.Controls.Add(Me.txtCategory)
        Me.plaBottom.Controls.Add(Me.lbliGridRow)
        Me.plaBottom.Location = New System.Drawing.Point(1, 322)
        Me.plaBottom.Name = "plaBottom"
        Me.plaBottom.Size = New System.Drawing.Size(591, 59)
        Me.plaBottom.TabIndex = 11
        '
        'lstCategory
        '
        Me.lstCategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstCategory.FormattingEnabled = True
        Me.lstCategory.ItemHeight = 12
        Me.lstCategory.Location = New System.Drawing.Point(464, 4)
        Me.lstCategory.Name = "lstCategory"
        Me.lstCategory.Size = New System.Drawing.Size(121, 52)
        Me.lstCategory.TabIndex = 12
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(459, 31)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(64, 22)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "書き込み"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(529, 31)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(56, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "取り消し"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblCategori
        '
        Me.lblCategori.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCategori.AutoSize = True
        Me.lblCategori.Location = New System.Drawing.Point(3, 7)
        Me.lblCategori.Name = "lblCategori"
        Me.lblCategori.Size = New System.Drawing.Size(47, 12)
        Me.lblCategori.TabIndex = 8
        Me.lblCategori.Text = "分類名："
        '
        'lbliGridRow
        '
        Me.lbliGridRow.AutoSize = True
        Me.lbliGridRow.Location = New System.Drawing.Point(32, 38)
        Me.lbliGridRow.Name = "lbliGridRow"
        Me.lbliGridRow.Size = New System.Drawing.Size(0, 12)
        Me.lbliGridRow.TabIndex = 13
        '
        'txtComment
        '
        Me.txtComment.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtComment.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtComment.Location = New System.Drawing.Point(3, 3)
        Me.txtComment.Multiline = True
        Me.txtComment.Name = "txtComment"
        Me.txtComment.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtComment.Size = New System.Drawing.Size(588, 252)
        Me.txtComment.TabIndex = 1
        '
        'txtLoadTextBox
        '
        Me.txtLoadTextBox.Location = New System.Drawing.Point(218, 133)
        Me.txtLoadTextBox.Multiline = True
        Me.txtLoadTextBox.Name = "txtLoadTextBox"
        Me.txtLoadTextBox.Size = New System.Drawing.Size(204, 183)
        Me.txtLoadTextBox.TabIndex = 12
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.lblLinkDisplayChar)
        Me.Panel2.Controls.Add(Me.lblLinkData)
        Me.Panel2.Controls.Add(Me.txtComment)
        Me.Panel2.Controls.Add(Me.PictureBox9)
        Me.Panel2.Controls.Add(Me.PictureBox8)
        Me.Panel2.Controls.Add(Me.PictureBox7)
        Me.Panel2.Controls.Add(Me.PictureBox6)
        Me.Panel2.Controls.Add(Me.PictureBox5)
        Me.Panel2.Controls.Add(Me.PictureBox4)
        Me.Panel2.Controls.Add(Me.PictureBox3)
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Controls.Add(Me.PictureBox10)
        Me.Panel2.Controls.Add(Me.dgvPicData)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.lblFontSize)
        Me.Panel2.Controls.Add(Me.txtLinkDisplayWord)
        Me.Panel2.Controls.Add(Me.txtLinkBoxData)
        Me.Panel2.Location = New System.Drawing.Point(1, 60)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(591, 259)
        Me.Panel2.TabIndex = 1
        '
        'lblLinkDisplayChar
        '
        Me.lblLinkDisplayChar.AutoSize = True
        Me.lblLinkDisplayChar.Location = New System.Drawing.Point(55, 236)
        Me.lblLinkDisplayChar.Name = "lblLinkDisplayChar"
        Me.lblLinkDisplayChar.Size = New System.Drawing.Size(38, 12)
        Me.lblLinkDisplayChar.TabIndex = 18
        Me.lblLinkDisplayChar.Text = "Label2"
        '
        'lblLinkData
        '
        Me.lblLinkData.AutoSize = True
        Me.lblLinkData.Location = New System.Drawing.Point(55, 211)
        Me.lblLinkData.Name = "lblLinkData"
        Me.lblLinkData.Size = New System.Drawing.Size(38, 12)
        Me.lblLinkData.TabIndex = 17
        Me.lblLinkData.Text = "Label1"
        '
        'PictureBox9
        '
        Me.PictureBox9.Location = New System.Drawing.Point(163, 41)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox9.TabIndex = 11
        Me.PictureBox9.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Location = New System.Drawing.Point(403, 167)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox8.TabIndex = 10
        Me.PictureBox8.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Location = New System.Drawing.Point(279, 166)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox7.TabIndex = 9
        Me.PictureBox7.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Location = New System.Drawing.Point(163, 169)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox6.TabIndex = 8
        Me.PictureBox6.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Location = New System.Drawing.Point(44, 168)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox5.TabIndex = 7
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Location = New System.Drawing.Point(53, 41)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox4.TabIndex = 6
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Location = New System.Drawing.Point(156, 108)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox3.TabIndex = 5
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(41, 107)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox2.TabIndex = 4
        Me.PictureBox2.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.Location = New System.Drawing.Point(217, 123)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox10.TabIndex = 12
        Me.PictureBox10.TabStop = False
        '
        'dgvPicData
        '
        Me.dgvPicData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPicData.Location = New System.Drawing.Point(284, 10)
        Me.dgvPicData.Name = "dgvPicData"
        Me.dgvPicData.RowTemplate.Height = 21
        Me.dgvPicData.Size = New System.Drawing.Size(240, 150)
        Me.dgvPicData.TabIndex = 3
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(74, 70)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(137, 103)
        Me.PictureBox1.TabIndex = 13
        Me.PictureBox1.TabStop = False
        '
        'lblFontSize
        '
        Me.lblFontSize.AutoSize = True
        Me.lblFontSize.Location = New System.Drawing.Point(416, 26)
        Me.lblFontSize.Name = "lblFontSize"
        Me.lblFontSize.Size = New System.Drawing.Size(38, 12)
        Me.lblFontSize.TabIndex = 14
        Me.lblFontSize.Text = "Label1"
        '
        'txtLinkDisplayWord
        '
        Me.txtLinkDisplayWord.Location = New System.Drawing.Point(109, 151)
        Me.txtLinkDisplayWord.Name = "txtLinkDisplayWord"
        Me.txtLinkDisplayWord.Size = New System.Drawing.Size(100, 19)
        Me.txtLinkDisplayWord.TabIndex = 16
        '
        'txtLinkBoxData
        '
        Me.txtLinkBoxData.Location = New System.Drawing.Point(108, 110)
        Me.txtLinkBoxData.Name = "txtLinkBoxData"
        Me.txtLinkBoxData.Size = New System.Drawing.Size(100, 19)
        Me.txtLinkBoxData.TabIndex = 15
        '
        'frmNote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(592, 406)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.plaBottom)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.tsNote)
        Me.Controls.Add(Me.ssNote)
        Me.Controls.Add(Me.txtLoadTextBox)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(500, 440)
        Me.Name = "frmNote"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Note"
        Me.ssNote.ResumeLayout(False)
        Me.ssNote.PerformLayout()
        Me.tsNote.ResumeLayout(False)
        Me.tsNote.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.plaBottom.ResumeLayout(False)
        Me.plaBottom.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvPicData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents ssNote As System.Windows.Forms.StatusStrip
    Friend WithEvents tsNote As System.Windows.Forms.ToolStrip
    Friend WithEvents lblWDate As System.Windows.Forms.Label
    Friend WithEvents tsslblNowDate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslblNow As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ttNote As System.Windows.Forms.ToolTip
    Friend WithEvents tsbPaste As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbLoadPic As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents ofdNote As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents plaBottom As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents llblCategry As System.Windows.Forms.LinkLabel
    Friend WithEvents lstCategory As System.Windows.Forms.ListBox
    Friend WithEvents lblCategori As System.Windows.Forms.Label
    Friend WithEvents txtCategory As System.Windows.Forms.TextBox
    Friend WithEvents lbliGridRow As System.Windows.Forms.Label
    Friend WithEvents txtTitle As System.Windows.Forms.TextBox
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents txtLoadTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents dgvPicData As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblFontSize As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsddbtnDate As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents tsmiDate1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDate2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtLinkDisplayWord As System.Windows.Forms.TextBox
    Friend WithEvents txtLinkBoxData As System.Windows.Forms.TextBox
    Friend WithEvents tsmiDate3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDate4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDate5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiDate6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tslblCCode As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tslblCharCodeName As System.Windows.Forms.ToolStripLabel
    Friend WithEvents tsbtnDataLink As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblLinkDisplayChar As System.Windows.Forms.Label
    Friend WithEvents lblLinkData As System.Windows.Forms.Label
End Class
