<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDisplayAll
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDisplayAll))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnDisplay = New System.Windows.Forms.Button
        Me.btnStop = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtComment = New System.Windows.Forms.TextBox
        Me.gbDisplayCC = New System.Windows.Forms.GroupBox
        Me.cbComment = New System.Windows.Forms.CheckBox
        Me.cbCategory = New System.Windows.Forms.CheckBox
        Me.gbCategory = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.lstCategory = New System.Windows.Forms.ListBox
        Me.txtCategory = New System.Windows.Forms.TextBox
        Me.gbSort = New System.Windows.Forms.GroupBox
        Me.rbDscending = New System.Windows.Forms.RadioButton
        Me.rbAscending = New System.Windows.Forms.RadioButton
        Me.gbSelect = New System.Windows.Forms.GroupBox
        Me.rbSelectDisplay = New System.Windows.Forms.RadioButton
        Me.rbAllDisplay = New System.Windows.Forms.RadioButton
        Me.gbOldNewYear = New System.Windows.Forms.GroupBox
        Me.nudNewMonth = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.nudNewYear = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.nudOldMonth = New System.Windows.Forms.NumericUpDown
        Me.nudOldYear = New System.Windows.Forms.NumericUpDown
        Me.lblOldYear = New System.Windows.Forms.Label
        Me.lblNewYear = New System.Windows.Forms.Label
        Me.txtDateDataAll = New System.Windows.Forms.TextBox
        Me.txtHIDFile = New System.Windows.Forms.TextBox
        Me.WebBrowserAll = New System.Windows.Forms.WebBrowser
        Me.txtcmpCategory = New System.Windows.Forms.TextBox
        Me.txtIMGFolder = New System.Windows.Forms.TextBox
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.tsslblDisplay = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.tsbDisplay = New System.Windows.Forms.ToolStripButton
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.tsbWebPreView = New System.Windows.Forms.ToolStripButton
        Me.tsbWebPrint = New System.Windows.Forms.ToolStripButton
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.tsmOperation = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmDisplayDiary = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmPageSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmPfrintPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmPrint = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmClose = New System.Windows.Forms.ToolStripMenuItem
        Me.txtCommentData = New System.Windows.Forms.TextBox
        Me.txtCommentAllData = New System.Windows.Forms.TextBox
        Me.txtMotoHP = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gbDisplayCC.SuspendLayout()
        Me.gbCategory.SuspendLayout()
        Me.gbSort.SuspendLayout()
        Me.gbSelect.SuspendLayout()
        Me.gbOldNewYear.SuspendLayout()
        CType(Me.nudNewMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudNewYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudOldMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudOldYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnDisplay)
        Me.GroupBox1.Controls.Add(Me.btnStop)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.gbDisplayCC)
        Me.GroupBox1.Controls.Add(Me.gbCategory)
        Me.GroupBox1.Controls.Add(Me.gbSort)
        Me.GroupBox1.Controls.Add(Me.gbSelect)
        Me.GroupBox1.Controls.Add(Me.gbOldNewYear)
        Me.GroupBox1.Location = New System.Drawing.Point(1, 52)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(560, 131)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "表示設定"
        '
        'btnDisplay
        '
        Me.btnDisplay.Location = New System.Drawing.Point(491, 88)
        Me.btnDisplay.Name = "btnDisplay"
        Me.btnDisplay.Size = New System.Drawing.Size(46, 34)
        Me.btnDisplay.TabIndex = 5
        Me.btnDisplay.Text = "記事表示"
        Me.btnDisplay.UseVisualStyleBackColor = True
        '
        'btnStop
        '
        Me.btnStop.Location = New System.Drawing.Point(490, 88)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(48, 34)
        Me.btnStop.TabIndex = 27
        Me.btnStop.Text = "作業中止"
        Me.btnStop.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtComment)
        Me.GroupBox2.Location = New System.Drawing.Point(308, 85)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(171, 37)
        Me.GroupBox2.TabIndex = 9
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "検索語"
        '
        'txtComment
        '
        Me.txtComment.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtComment.Location = New System.Drawing.Point(6, 12)
        Me.txtComment.Name = "txtComment"
        Me.txtComment.Size = New System.Drawing.Size(159, 19)
        Me.txtComment.TabIndex = 8
        '
        'gbDisplayCC
        '
        Me.gbDisplayCC.Controls.Add(Me.cbComment)
        Me.gbDisplayCC.Controls.Add(Me.cbCategory)
        Me.gbDisplayCC.Location = New System.Drawing.Point(376, 13)
        Me.gbDisplayCC.Name = "gbDisplayCC"
        Me.gbDisplayCC.Size = New System.Drawing.Size(84, 70)
        Me.gbDisplayCC.TabIndex = 7
        Me.gbDisplayCC.TabStop = False
        Me.gbDisplayCC.Text = "表示"
        '
        'cbComment
        '
        Me.cbComment.AutoSize = True
        Me.cbComment.Location = New System.Drawing.Point(6, 19)
        Me.cbComment.Name = "cbComment"
        Me.cbComment.Size = New System.Drawing.Size(72, 16)
        Me.cbComment.TabIndex = 1
        Me.cbComment.Text = "記事本文"
        Me.cbComment.UseVisualStyleBackColor = True
        '
        'cbCategory
        '
        Me.cbCategory.AutoSize = True
        Me.cbCategory.Location = New System.Drawing.Point(6, 42)
        Me.cbCategory.Name = "cbCategory"
        Me.cbCategory.Size = New System.Drawing.Size(48, 16)
        Me.cbCategory.TabIndex = 0
        Me.cbCategory.Text = "分類"
        Me.cbCategory.UseVisualStyleBackColor = True
        '
        'gbCategory
        '
        Me.gbCategory.Controls.Add(Me.Label8)
        Me.gbCategory.Controls.Add(Me.lstCategory)
        Me.gbCategory.Controls.Add(Me.txtCategory)
        Me.gbCategory.Location = New System.Drawing.Point(6, 55)
        Me.gbCategory.Name = "gbCategory"
        Me.gbCategory.Size = New System.Drawing.Size(294, 70)
        Me.gbCategory.TabIndex = 4
        Me.gbCategory.TabStop = False
        Me.gbCategory.Text = "表示分類名"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(5, 54)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(194, 12)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "右のリストより分類名をクリックしてください"
        '
        'lstCategory
        '
        Me.lstCategory.FormattingEnabled = True
        Me.lstCategory.ItemHeight = 12
        Me.lstCategory.Location = New System.Drawing.Point(200, 11)
        Me.lstCategory.Name = "lstCategory"
        Me.lstCategory.Size = New System.Drawing.Size(89, 52)
        Me.lstCategory.TabIndex = 1
        '
        'txtCategory
        '
        Me.txtCategory.Location = New System.Drawing.Point(6, 17)
        Me.txtCategory.Multiline = True
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.Size = New System.Drawing.Size(188, 34)
        Me.txtCategory.TabIndex = 0
        '
        'gbSort
        '
        Me.gbSort.Controls.Add(Me.rbDscending)
        Me.gbSort.Controls.Add(Me.rbAscending)
        Me.gbSort.Location = New System.Drawing.Point(308, 14)
        Me.gbSort.Name = "gbSort"
        Me.gbSort.Size = New System.Drawing.Size(68, 69)
        Me.gbSort.TabIndex = 3
        Me.gbSort.TabStop = False
        Me.gbSort.Text = "日付順序"
        '
        'rbDscending
        '
        Me.rbDscending.AutoSize = True
        Me.rbDscending.Location = New System.Drawing.Point(8, 38)
        Me.rbDscending.Name = "rbDscending"
        Me.rbDscending.Size = New System.Drawing.Size(47, 16)
        Me.rbDscending.TabIndex = 1
        Me.rbDscending.TabStop = True
        Me.rbDscending.Text = "降順"
        Me.rbDscending.UseVisualStyleBackColor = True
        '
        'rbAscending
        '
        Me.rbAscending.AutoSize = True
        Me.rbAscending.Location = New System.Drawing.Point(8, 16)
        Me.rbAscending.Name = "rbAscending"
        Me.rbAscending.Size = New System.Drawing.Size(47, 16)
        Me.rbAscending.TabIndex = 0
        Me.rbAscending.TabStop = True
        Me.rbAscending.Text = "昇順"
        Me.rbAscending.UseVisualStyleBackColor = True
        '
        'gbSelect
        '
        Me.gbSelect.Controls.Add(Me.rbSelectDisplay)
        Me.gbSelect.Controls.Add(Me.rbAllDisplay)
        Me.gbSelect.Location = New System.Drawing.Point(460, 14)
        Me.gbSelect.Name = "gbSelect"
        Me.gbSelect.Size = New System.Drawing.Size(81, 69)
        Me.gbSelect.TabIndex = 3
        Me.gbSelect.TabStop = False
        Me.gbSelect.Text = "設定"
        '
        'rbSelectDisplay
        '
        Me.rbSelectDisplay.AutoSize = True
        Me.rbSelectDisplay.Location = New System.Drawing.Point(6, 41)
        Me.rbSelectDisplay.Name = "rbSelectDisplay"
        Me.rbSelectDisplay.Size = New System.Drawing.Size(71, 16)
        Me.rbSelectDisplay.TabIndex = 0
        Me.rbSelectDisplay.TabStop = True
        Me.rbSelectDisplay.Text = "選択表示"
        Me.ToolTip1.SetToolTip(Me.rbSelectDisplay, "表示設定ができます")
        Me.rbSelectDisplay.UseVisualStyleBackColor = True
        '
        'rbAllDisplay
        '
        Me.rbAllDisplay.AutoSize = True
        Me.rbAllDisplay.Location = New System.Drawing.Point(6, 17)
        Me.rbAllDisplay.Name = "rbAllDisplay"
        Me.rbAllDisplay.Size = New System.Drawing.Size(68, 16)
        Me.rbAllDisplay.TabIndex = 0
        Me.rbAllDisplay.Text = "全て表示"
        Me.ToolTip1.SetToolTip(Me.rbAllDisplay, "全ての記事を表示します")
        Me.rbAllDisplay.UseVisualStyleBackColor = True
        '
        'gbOldNewYear
        '
        Me.gbOldNewYear.Controls.Add(Me.nudNewMonth)
        Me.gbOldNewYear.Controls.Add(Me.Label7)
        Me.gbOldNewYear.Controls.Add(Me.Label5)
        Me.gbOldNewYear.Controls.Add(Me.Label2)
        Me.gbOldNewYear.Controls.Add(Me.Label6)
        Me.gbOldNewYear.Controls.Add(Me.Label4)
        Me.gbOldNewYear.Controls.Add(Me.nudNewYear)
        Me.gbOldNewYear.Controls.Add(Me.Label1)
        Me.gbOldNewYear.Controls.Add(Me.Label3)
        Me.gbOldNewYear.Controls.Add(Me.nudOldMonth)
        Me.gbOldNewYear.Controls.Add(Me.nudOldYear)
        Me.gbOldNewYear.Location = New System.Drawing.Point(6, 14)
        Me.gbOldNewYear.Name = "gbOldNewYear"
        Me.gbOldNewYear.Size = New System.Drawing.Size(294, 40)
        Me.gbOldNewYear.TabIndex = 2
        Me.gbOldNewYear.TabStop = False
        Me.gbOldNewYear.Text = "表示西暦年・月"
        '
        'nudNewMonth
        '
        Me.nudNewMonth.Location = New System.Drawing.Point(231, 14)
        Me.nudNewMonth.Maximum = New Decimal(New Integer() {13, 0, 0, 0})
        Me.nudNewMonth.Name = "nudNewMonth"
        Me.nudNewMonth.Size = New System.Drawing.Size(35, 19)
        Me.nudNewMonth.TabIndex = 4
        Me.nudNewMonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(272, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(17, 12)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "月"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(120, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 12)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "月"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(117, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "日"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(212, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(17, 12)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "年"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(58, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(17, 12)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "年"
        '
        'nudNewYear
        '
        Me.nudNewYear.Location = New System.Drawing.Point(162, 14)
        Me.nudNewYear.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudNewYear.Name = "nudNewYear"
        Me.nudNewYear.Size = New System.Drawing.Size(45, 19)
        Me.nudNewYear.TabIndex = 3
        Me.nudNewYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(57, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 12)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "年"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(139, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(17, 12)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "～"
        '
        'nudOldMonth
        '
        Me.nudOldMonth.Location = New System.Drawing.Point(76, 14)
        Me.nudOldMonth.Maximum = New Decimal(New Integer() {13, 0, 0, 0})
        Me.nudOldMonth.Name = "nudOldMonth"
        Me.nudOldMonth.Size = New System.Drawing.Size(35, 19)
        Me.nudOldMonth.TabIndex = 4
        Me.nudOldMonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudOldYear
        '
        Me.nudOldYear.Location = New System.Drawing.Point(6, 14)
        Me.nudOldYear.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nudOldYear.Name = "nudOldYear"
        Me.nudOldYear.Size = New System.Drawing.Size(45, 19)
        Me.nudOldYear.TabIndex = 3
        Me.nudOldYear.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblOldYear
        '
        Me.lblOldYear.AutoSize = True
        Me.lblOldYear.Location = New System.Drawing.Point(236, 189)
        Me.lblOldYear.Name = "lblOldYear"
        Me.lblOldYear.Size = New System.Drawing.Size(0, 12)
        Me.lblOldYear.TabIndex = 10
        '
        'lblNewYear
        '
        Me.lblNewYear.AutoSize = True
        Me.lblNewYear.Location = New System.Drawing.Point(355, 212)
        Me.lblNewYear.Name = "lblNewYear"
        Me.lblNewYear.Size = New System.Drawing.Size(0, 12)
        Me.lblNewYear.TabIndex = 11
        '
        'txtDateDataAll
        '
        Me.txtDateDataAll.Location = New System.Drawing.Point(340, 283)
        Me.txtDateDataAll.Multiline = True
        Me.txtDateDataAll.Name = "txtDateDataAll"
        Me.txtDateDataAll.Size = New System.Drawing.Size(100, 73)
        Me.txtDateDataAll.TabIndex = 13
        '
        'txtHIDFile
        '
        Me.txtHIDFile.Location = New System.Drawing.Point(414, 278)
        Me.txtHIDFile.Name = "txtHIDFile"
        Me.txtHIDFile.Size = New System.Drawing.Size(100, 19)
        Me.txtHIDFile.TabIndex = 14
        '
        'WebBrowserAll
        '
        Me.WebBrowserAll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.WebBrowserAll.Location = New System.Drawing.Point(1, 183)
        Me.WebBrowserAll.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowserAll.Name = "WebBrowserAll"
        Me.WebBrowserAll.Size = New System.Drawing.Size(561, 208)
        Me.WebBrowserAll.TabIndex = 1
        '
        'txtcmpCategory
        '
        Me.txtcmpCategory.Location = New System.Drawing.Point(228, 227)
        Me.txtcmpCategory.Multiline = True
        Me.txtcmpCategory.Name = "txtcmpCategory"
        Me.txtcmpCategory.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtcmpCategory.Size = New System.Drawing.Size(127, 108)
        Me.txtcmpCategory.TabIndex = 16
        '
        'txtIMGFolder
        '
        Me.txtIMGFolder.Location = New System.Drawing.Point(340, 233)
        Me.txtIMGFolder.Name = "txtIMGFolder"
        Me.txtIMGFolder.Size = New System.Drawing.Size(162, 19)
        Me.txtIMGFolder.TabIndex = 20
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar1, Me.tsslblDisplay, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel2})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 393)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(561, 23)
        Me.StatusStrip1.TabIndex = 21
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 17)
        '
        'tsslblDisplay
        '
        Me.tsslblDisplay.Name = "tsslblDisplay"
        Me.tsslblDisplay.Size = New System.Drawing.Size(0, 18)
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(80, 18)
        Me.ToolStripStatusLabel3.Text = "　処理件数："
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(136, 18)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(68, 18)
        Me.ToolStripStatusLabel4.Text = "処理日付："
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(136, 18)
        Me.ToolStripStatusLabel2.Text = "ToolStripStatusLabel2"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbDisplay, Me.toolStripSeparator, Me.tsbWebPreView, Me.tsbWebPrint})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 26)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(561, 25)
        Me.ToolStrip1.TabIndex = 24
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsbDisplay
        '
        Me.tsbDisplay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDisplay.Image = CType(resources.GetObject("tsbDisplay.Image"), System.Drawing.Image)
        Me.tsbDisplay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDisplay.Name = "tsbDisplay"
        Me.tsbDisplay.Size = New System.Drawing.Size(23, 22)
        Me.tsbDisplay.Text = "記事表示"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'tsbWebPreView
        '
        Me.tsbWebPreView.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbWebPreView.Image = CType(resources.GetObject("tsbWebPreView.Image"), System.Drawing.Image)
        Me.tsbWebPreView.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbWebPreView.Name = "tsbWebPreView"
        Me.tsbWebPreView.Size = New System.Drawing.Size(23, 22)
        Me.tsbWebPreView.Text = "印刷プレビュー"
        '
        'tsbWebPrint
        '
        Me.tsbWebPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbWebPrint.Image = CType(resources.GetObject("tsbWebPrint.Image"), System.Drawing.Image)
        Me.tsbWebPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbWebPrint.Name = "tsbWebPrint"
        Me.tsbWebPrint.Size = New System.Drawing.Size(23, 22)
        Me.tsbWebPrint.Text = "印刷"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmOperation})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(561, 26)
        Me.MenuStrip1.TabIndex = 26
        Me.MenuStrip1.Text = "MenuStrip2"
        '
        'tsmOperation
        '
        Me.tsmOperation.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmDisplayDiary, Me.ToolStripMenuItem3, Me.tsmPageSetup, Me.tsmPfrintPreview, Me.tsmPrint, Me.ToolStripMenuItem1, Me.tsmClose})
        Me.tsmOperation.Name = "tsmOperation"
        Me.tsmOperation.Size = New System.Drawing.Size(63, 22)
        Me.tsmOperation.Text = "操作(&O)"
        '
        'tsmDisplayDiary
        '
        Me.tsmDisplayDiary.Image = CType(resources.GetObject("tsmDisplayDiary.Image"), System.Drawing.Image)
        Me.tsmDisplayDiary.Name = "tsmDisplayDiary"
        Me.tsmDisplayDiary.Size = New System.Drawing.Size(178, 22)
        Me.tsmDisplayDiary.Text = "記事表示(&D)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(175, 6)
        '
        'tsmPageSetup
        '
        Me.tsmPageSetup.Name = "tsmPageSetup"
        Me.tsmPageSetup.Size = New System.Drawing.Size(178, 22)
        Me.tsmPageSetup.Text = "ページ設定(&U)"
        '
        'tsmPfrintPreview
        '
        Me.tsmPfrintPreview.Image = CType(resources.GetObject("tsmPfrintPreview.Image"), System.Drawing.Image)
        Me.tsmPfrintPreview.Name = "tsmPfrintPreview"
        Me.tsmPfrintPreview.Size = New System.Drawing.Size(178, 22)
        Me.tsmPfrintPreview.Text = "印刷プレビュー(&V)"
        '
        'tsmPrint
        '
        Me.tsmPrint.Image = CType(resources.GetObject("tsmPrint.Image"), System.Drawing.Image)
        Me.tsmPrint.Name = "tsmPrint"
        Me.tsmPrint.Size = New System.Drawing.Size(178, 22)
        Me.tsmPrint.Text = "印刷(&P)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(175, 6)
        '
        'tsmClose
        '
        Me.tsmClose.Name = "tsmClose"
        Me.tsmClose.Size = New System.Drawing.Size(178, 22)
        Me.tsmClose.Text = "終了(&X)"
        '
        'txtCommentData
        '
        Me.txtCommentData.Location = New System.Drawing.Point(41, 326)
        Me.txtCommentData.Name = "txtCommentData"
        Me.txtCommentData.Size = New System.Drawing.Size(100, 19)
        Me.txtCommentData.TabIndex = 27
        '
        'txtCommentAllData
        '
        Me.txtCommentAllData.Location = New System.Drawing.Point(41, 355)
        Me.txtCommentAllData.Name = "txtCommentAllData"
        Me.txtCommentAllData.Size = New System.Drawing.Size(100, 19)
        Me.txtCommentAllData.TabIndex = 28
        '
        'txtMotoHP
        '
        Me.txtMotoHP.Location = New System.Drawing.Point(42, 292)
        Me.txtMotoHP.Name = "txtMotoHP"
        Me.txtMotoHP.Size = New System.Drawing.Size(100, 19)
        Me.txtMotoHP.TabIndex = 29
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(47, 257)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(0, 12)
        Me.Label9.TabIndex = 30
        '
        'frmDisplayAll
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(561, 416)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtMotoHP)
        Me.Controls.Add(Me.txtCommentAllData)
        Me.Controls.Add(Me.txtCommentData)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.WebBrowserAll)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.txtHIDFile)
        Me.Controls.Add(Me.txtDateDataAll)
        Me.Controls.Add(Me.lblNewYear)
        Me.Controls.Add(Me.lblOldYear)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.txtIMGFolder)
        Me.Controls.Add(Me.txtcmpCategory)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(554, 400)
        Me.Name = "frmDisplayAll"
        Me.ShowInTaskbar = False
        Me.Text = "記事の表示・印刷"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gbDisplayCC.ResumeLayout(False)
        Me.gbDisplayCC.PerformLayout()
        Me.gbCategory.ResumeLayout(False)
        Me.gbCategory.PerformLayout()
        Me.gbSort.ResumeLayout(False)
        Me.gbSort.PerformLayout()
        Me.gbSelect.ResumeLayout(False)
        Me.gbSelect.PerformLayout()
        Me.gbOldNewYear.ResumeLayout(False)
        Me.gbOldNewYear.PerformLayout()
        CType(Me.nudNewMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudNewYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudOldMonth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudOldYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblOldYear As System.Windows.Forms.Label
    Friend WithEvents lblNewYear As System.Windows.Forms.Label
    Friend WithEvents txtDateDataAll As System.Windows.Forms.TextBox
    Friend WithEvents txtHIDFile As System.Windows.Forms.TextBox
    Friend WithEvents gbOldNewYear As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents nudOldYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudNewMonth As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudNewYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudOldMonth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents gbSelect As System.Windows.Forms.GroupBox
    Friend WithEvents rbSelectDisplay As System.Windows.Forms.RadioButton
    Friend WithEvents rbAllDisplay As System.Windows.Forms.RadioButton
    Friend WithEvents gbCategory As System.Windows.Forms.GroupBox
    Friend WithEvents txtCategory As System.Windows.Forms.TextBox
    Friend WithEvents btnDisplay As System.Windows.Forms.Button
    Friend WithEvents gbSort As System.Windows.Forms.GroupBox
    Friend WithEvents rbAscending As System.Windows.Forms.RadioButton
    Friend WithEvents WebBrowserAll As System.Windows.Forms.WebBrowser
    Friend WithEvents rbDscending As System.Windows.Forms.RadioButton
    Friend WithEvents lstCategory As System.Windows.Forms.ListBox
    Friend WithEvents txtcmpCategory As System.Windows.Forms.TextBox
    Friend WithEvents txtIMGFolder As System.Windows.Forms.TextBox
    Friend WithEvents gbDisplayCC As System.Windows.Forms.GroupBox
    Friend WithEvents cbComment As System.Windows.Forms.CheckBox
    Friend WithEvents cbCategory As System.Windows.Forms.CheckBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslblDisplay As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tsbWebPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbDisplay As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents tsbWebPreView As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents tsmOperation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmDisplayDiary As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmPageSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmPfrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCommentData As System.Windows.Forms.TextBox
    Friend WithEvents txtCommentAllData As System.Windows.Forms.TextBox
    Friend WithEvents txtMotoHP As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
