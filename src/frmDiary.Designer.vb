Partial Class frmDiary
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDiary))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.msclover = New System.Windows.Forms.MenuStrip()
        Me.tsmFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmNewDiary = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOpenDiary = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmBackup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTextExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmHTMLExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmDairyNames = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDiaryName1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDiaryName2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDiaryName3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDiaryName4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDiaryName5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmClearFileName = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmEND = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDiaryOperation = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDiaryReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDiaryWrite = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDiaryEditing = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmDiaryClear = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmCategory = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmEditingCategory = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmGetCategory = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmDispalyDiary = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmChangeDayColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiCCharCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmConditionBox = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmFontSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmFontSizeSmall = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmFontSizeMedium = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmFontSizeLarge = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmFontSizeXLarge = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiSetFont = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiFontReset = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmChangeStyle = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSSample = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSMemo = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSSimple = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSReserve = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiCharCode = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDefault = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiUTF8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiUnicode = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmChangeCalenderFont = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSet = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiReset = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmAllClearDayColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmNotDiaryPic = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmAllClearOnePlanData = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmChangeBackup = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmConvenience = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmOneDayReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmTheDayOn3Year = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmPocketMoneyNote = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPassword = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmJoinNote = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmMainHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmcloverQA = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.ssclover = New System.Windows.Forms.StatusStrip()
        Me.tsslblSelectDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslblSelectDateData = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslblOperation = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsslblCharCode = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dgvOneMonthData = New System.Windows.Forms.DataGridView()
        Me.txtMemo = New System.Windows.Forms.TextBox()
        Me.Memo = New System.Windows.Forms.Label()
        Me.ttclover = New System.Windows.Forms.ToolTip(Me.components)
        Me.btn1Next = New System.Windows.Forms.Button()
        Me.btn1Back = New System.Windows.Forms.Button()
        Me.lblToday = New System.Windows.Forms.Label()
        Me.btnForwardMonth = New System.Windows.Forms.Button()
        Me.btnBackMonth = New System.Windows.Forms.Button()
        Me.cobCategoryDisplay = New System.Windows.Forms.ComboBox()
        Me.ofdDiaryFile = New System.Windows.Forms.OpenFileDialog()
        Me.txtINIFileData = New System.Windows.Forms.TextBox()
        Me.txtHIDFile = New System.Windows.Forms.TextBox()
        Me.sfdDiaryFile = New System.Windows.Forms.SaveFileDialog()
        Me.txtStyleHtmlEx = New System.Windows.Forms.TextBox()
        Me.dgvDisplayDataAll = New System.Windows.Forms.DataGridView()
        Me.fbdclover = New System.Windows.Forms.FolderBrowserDialog()
        Me.cdDayColor = New System.Windows.Forms.ColorDialog()
        Me.wbDisplay = New System.Windows.Forms.WebBrowser()
        Me.lblWebFontSize = New System.Windows.Forms.Label()
        Me.myMonthCalendar = New System.Windows.Forms.Panel()
        Me.lblDay56 = New System.Windows.Forms.Label()
        Me.lblDay55 = New System.Windows.Forms.Label()
        Me.lblDay54 = New System.Windows.Forms.Label()
        Me.lblDay53 = New System.Windows.Forms.Label()
        Me.lblDay52 = New System.Windows.Forms.Label()
        Me.lblDay51 = New System.Windows.Forms.Label()
        Me.lblDay50 = New System.Windows.Forms.Label()
        Me.lblDay46 = New System.Windows.Forms.Label()
        Me.lblDay45 = New System.Windows.Forms.Label()
        Me.lblDay44 = New System.Windows.Forms.Label()
        Me.lblDay43 = New System.Windows.Forms.Label()
        Me.lblDay42 = New System.Windows.Forms.Label()
        Me.lblDay41 = New System.Windows.Forms.Label()
        Me.lblDay40 = New System.Windows.Forms.Label()
        Me.lblDay36 = New System.Windows.Forms.Label()
        Me.lblDay35 = New System.Windows.Forms.Label()
        Me.lblDay34 = New System.Windows.Forms.Label()
        Me.lblDay33 = New System.Windows.Forms.Label()
        Me.lblDay32 = New System.Windows.Forms.Label()
        Me.lblDay31 = New System.Windows.Forms.Label()
        Me.lblDay30 = New System.Windows.Forms.Label()
        Me.lblDay26 = New System.Windows.Forms.Label()
        Me.lblDay25 = New System.Windows.Forms.Label()
        Me.lblDay24 = New System.Windows.Forms.Label()
        Me.lblDay23 = New System.Windows.Forms.Label()
        Me.lblDay22 = New System.Windows.Forms.Label()
        Me.lblDay21 = New System.Windows.Forms.Label()
        Me.lblDay20 = New System.Windows.Forms.Label()
        Me.lblDay16 = New System.Windows.Forms.Label()
        Me.lblDay15 = New System.Windows.Forms.Label()
        Me.lblDay14 = New System.Windows.Forms.Label()
        Me.lblDay13 = New System.Windows.Forms.Label()
        Me.lblDay12 = New System.Windows.Forms.Label()
        Me.lblDay11 = New System.Windows.Forms.Label()
        Me.lblDay10 = New System.Windows.Forms.Label()
        Me.lblDay06 = New System.Windows.Forms.Label()
        Me.lblDay05 = New System.Windows.Forms.Label()
        Me.lblDay04 = New System.Windows.Forms.Label()
        Me.lblDay03 = New System.Windows.Forms.Label()
        Me.lblDay02 = New System.Windows.Forms.Label()
        Me.lblDay01 = New System.Windows.Forms.Label()
        Me.lblDay00 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblYMData = New System.Windows.Forms.Label()
        Me.txtMoneySetData = New System.Windows.Forms.TextBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.lstHIDFileName = New System.Windows.Forms.ListBox()
        Me.txtDiaryData = New System.Windows.Forms.TextBox()
        Me.txt1MonthDateData = New System.Windows.Forms.TextBox()
        Me.txtHoliday = New System.Windows.Forms.TextBox()
        Me.txtCommentData = New System.Windows.Forms.TextBox()
        Me.txtCommentAllData = New System.Windows.Forms.TextBox()
        Me.txtMotoHP = New System.Windows.Forms.TextBox()
        Me.txtStyleHtml = New System.Windows.Forms.TextBox()
        Me.txtDateDataAll = New System.Windows.Forms.TextBox()
        Me.txtDateFileName = New System.Windows.Forms.TextBox()
        Me.txtCategory = New System.Windows.Forms.TextBox()
        Me.lstCategory = New System.Windows.Forms.ListBox()
        Me.txtDayColorData = New System.Windows.Forms.TextBox()
        Me.lstDayColorData = New System.Windows.Forms.ListBox()
        Me.lblChangFlag = New System.Windows.Forms.Label()
        Me.lblDiaryWD = New System.Windows.Forms.Label()
        Me.txtCheckCategory = New System.Windows.Forms.TextBox()
        Me.txtDataFileName = New System.Windows.Forms.TextBox()
        Me.txtNonPicFileName = New System.Windows.Forms.TextBox()
        Me.lstPicData = New System.Windows.Forms.ListBox()
        Me.lstGetPicData = New System.Windows.Forms.ListBox()
        Me.txtDustbin = New System.Windows.Forms.TextBox()
        Me.dgvMainDustbinData = New System.Windows.Forms.DataGridView()
        Me.txtCSSFile = New System.Windows.Forms.TextBox()
        Me.txtSDataFileName = New System.Windows.Forms.TextBox()
        Me.txtDDataFileName = New System.Windows.Forms.TextBox()
        Me.txtIMGFileName = New System.Windows.Forms.TextBox()
        Me.txtDateFile = New System.Windows.Forms.TextBox()
        Me.lstDelPicDataFile = New System.Windows.Forms.ListBox()
        Me.txtSOneMonthData = New System.Windows.Forms.TextBox()
        Me.txtJoinDiaryDataAll = New System.Windows.Forms.TextBox()
        Me.dgvJoinOneMothData = New System.Windows.Forms.DataGridView()
        Me.txtJoinDateFileName = New System.Windows.Forms.TextBox()
        Me.txtJoinOneMothData = New System.Windows.Forms.TextBox()
        Me.lstJoinList = New System.Windows.Forms.ListBox()
        Me.txtJoinPicFileName = New System.Windows.Forms.TextBox()
        Me.lstCopyPicFileName = New System.Windows.Forms.ListBox()
        Me.lstDateFile = New System.Windows.Forms.ListBox()
        Me.txtMoneyData = New System.Windows.Forms.TextBox()
        Me.txtJoinMoneyData = New System.Windows.Forms.TextBox()
        Me.lstMoneyData = New System.Windows.Forms.ListBox()
        Me.lstJoinMoneyData = New System.Windows.Forms.ListBox()
        Me.txtMoneyItem = New System.Windows.Forms.TextBox()
        Me.txtJoinMoneyItem = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtOneLinePlanALL = New System.Windows.Forms.TextBox()
        Me.txtMainOnePlan = New System.Windows.Forms.TextBox()
        Me.lstOneLinePlanData = New System.Windows.Forms.ListBox()
        Me.fdFontSet = New System.Windows.Forms.FontDialog()
        Me.txtWebFontName = New System.Windows.Forms.TextBox()
        Me.txtcloverTitle = New System.Windows.Forms.TextBox()
        Me.lblWebFamilyName = New System.Windows.Forms.Label()
        Me.tsbOpen = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbOldYear = New System.Windows.Forms.ToolStripButton()
        Me.tsbLastYear = New System.Windows.Forms.ToolStripButton()
        Me.tsbThisYear = New System.Windows.Forms.ToolStripButton()
        Me.tsbNextYear = New System.Windows.Forms.ToolStripButton()
        Me.tsbNewYear = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbNewWrite = New System.Windows.Forms.ToolStripButton()
        Me.tsbWrite = New System.Windows.Forms.ToolStripButton()
        Me.tsbErase = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbDustbin = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsb1Back = New System.Windows.Forms.ToolStripButton()
        Me.tsbDisplayFB = New System.Windows.Forms.ToolStripButton()
        Me.tsb1Next = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPageButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbColorDay = New System.Windows.Forms.ToolStripButton()
        Me.tsbDayPaintColor = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbDiaplayAll = New System.Windows.Forms.ToolStripButton()
        Me.tsbdisplay3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbPlan = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbMoney = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbHelp = New System.Windows.Forms.ToolStripButton()
        Me.ttbclover = New System.Windows.Forms.ToolStrip()
        Me.tsbtnLinkData = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblLinkData = New System.Windows.Forms.Label()
        Me.lblLinkDisplayChar = New System.Windows.Forms.Label()
        Me.lstLinkFileName = New System.Windows.Forms.ListBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lstLinkNameData = New System.Windows.Forms.ListBox()
        Me.msclover.SuspendLayout()
        Me.ssclover.SuspendLayout()
        CType(Me.dgvOneMonthData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvDisplayDataAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.myMonthCalendar.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.dgvMainDustbinData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvJoinOneMothData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ttbclover.SuspendLayout()
        Me.SuspendLayout()
        '
        'msclover
        '
        Me.msclover.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmFile, Me.tsmDiaryOperation, Me.tsmSetting, Me.tsmConvenience, Me.tsmMainHelp})
        Me.msclover.Location = New System.Drawing.Point(0, 0)
        Me.msclover.Name = "msclover"
        Me.msclover.Size = New System.Drawing.Size(607, 26)
        Me.msclover.TabIndex = 0
        Me.msclover.Text = "MenuStrip1"
        '
        'tsmFile
        '
        Me.tsmFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmNewDiary, Me.tsmOpenDiary, Me.ToolStripSeparator6, Me.tsmBackup, Me.ToolStripMenuItem4, Me.tsmPrint, Me.ToolStripMenuItem5, Me.tsmExport, Me.ToolStripMenuItem3, Me.tsmDairyNames, Me.ToolStripMenuItem1, Me.tsmEND})
        Me.tsmFile.Name = "tsmFile"
        Me.tsmFile.Size = New System.Drawing.Size(85, 22)
        Me.tsmFile.Text = "ファイル(&F)"
        '
        'tsmNewDiary
        '
        Me.tsmNewDiary.Image = CType(resources.GetObject("tsmNewDiary.Image"), System.Drawing.Image)
        Me.tsmNewDiary.Name = "tsmNewDiary"
        Me.tsmNewDiary.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.tsmNewDiary.Size = New System.Drawing.Size(275, 22)
        Me.tsmNewDiary.Text = "新規の「ノート」を作成(&N)"
        '
        'tsmOpenDiary
        '
        Me.tsmOpenDiary.Image = CType(resources.GetObject("tsmOpenDiary.Image"), System.Drawing.Image)
        Me.tsmOpenDiary.Name = "tsmOpenDiary"
        Me.tsmOpenDiary.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.tsmOpenDiary.Size = New System.Drawing.Size(275, 22)
        Me.tsmOpenDiary.Text = "「ノート」を開く(&O)..."
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(272, 6)
        '
        'tsmBackup
        '
        Me.tsmBackup.Name = "tsmBackup"
        Me.tsmBackup.Size = New System.Drawing.Size(275, 22)
        Me.tsmBackup.Text = "バックアップ(&B)"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(272, 6)
        '
        'tsmPrint
        '
        Me.tsmPrint.Image = CType(resources.GetObject("tsmPrint.Image"), System.Drawing.Image)
        Me.tsmPrint.Name = "tsmPrint"
        Me.tsmPrint.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.tsmPrint.Size = New System.Drawing.Size(275, 22)
        Me.tsmPrint.Text = "印刷(&P)..."
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(272, 6)
        '
        'tsmExport
        '
        Me.tsmExport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmTextExport, Me.tsmHTMLExport})
        Me.tsmExport.Name = "tsmExport"
        Me.tsmExport.Size = New System.Drawing.Size(275, 22)
        Me.tsmExport.Text = "現「ノート」の書き出し(&E)"
        '
        'tsmTextExport
        '
        Me.tsmTextExport.Name = "tsmTextExport"
        Me.tsmTextExport.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.tsmTextExport.Size = New System.Drawing.Size(213, 22)
        Me.tsmTextExport.Text = "テキスト形式(&T)"
        '
        'tsmHTMLExport
        '
        Me.tsmHTMLExport.Name = "tsmHTMLExport"
        Me.tsmHTMLExport.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.tsmHTMLExport.Size = New System.Drawing.Size(213, 22)
        Me.tsmHTMLExport.Text = "HTML形式(&H)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(272, 6)
        '
        'tsmDairyNames
        '
        Me.tsmDairyNames.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmDiaryName1, Me.tsmDiaryName2, Me.tsmDiaryName3, Me.tsmDiaryName4, Me.tsmDiaryName5, Me.ToolStripMenuItem8, Me.tsmClearFileName})
        Me.tsmDairyNames.Name = "tsmDairyNames"
        Me.tsmDairyNames.Size = New System.Drawing.Size(275, 22)
        Me.tsmDairyNames.Text = "最近書いた「ノート」(&D)"
        '
        'tsmDiaryName1
        '
        Me.tsmDiaryName1.Name = "tsmDiaryName1"
        Me.tsmDiaryName1.Size = New System.Drawing.Size(142, 22)
        Me.tsmDiaryName1.Text = "1."
        '
        'tsmDiaryName2
        '
        Me.tsmDiaryName2.Name = "tsmDiaryName2"
        Me.tsmDiaryName2.Size = New System.Drawing.Size(142, 22)
        Me.tsmDiaryName2.Text = "2."
        '
        'tsmDiaryName3
        '
        Me.tsmDiaryName3.Name = "tsmDiaryName3"
        Me.tsmDiaryName3.Size = New System.Drawing.Size(142, 22)
        Me.tsmDiaryName3.Text = "3."
        '
        'tsmDiaryName4
        '
        Me.tsmDiaryName4.Name = "tsmDiaryName4"
        Me.tsmDiaryName4.Size = New System.Drawing.Size(142, 22)
        Me.tsmDiaryName4.Text = "4."
        '
        'tsmDiaryName5
        '
        Me.tsmDiaryName5.Name = "tsmDiaryName5"
        Me.tsmDiaryName5.Size = New System.Drawing.Size(142, 22)
        Me.tsmDiaryName5.Text = "5."
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(139, 6)
        '
        'tsmClearFileName
        '
        Me.tsmClearFileName.Name = "tsmClearFileName"
        Me.tsmClearFileName.Size = New System.Drawing.Size(142, 22)
        Me.tsmClearFileName.Text = "履歴消去(&C)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(272, 6)
        '
        'tsmEND
        '
        Me.tsmEND.Name = "tsmEND"
        Me.tsmEND.Size = New System.Drawing.Size(275, 22)
        Me.tsmEND.Text = "終了(&X)"
        '
        'tsmDiaryOperation
        '
        Me.tsmDiaryOperation.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmDiaryReport, Me.ToolStripMenuItem2, Me.tsmCategory, Me.ToolStripMenuItem6, Me.tsmDispalyDiary, Me.ToolStripMenuItem7, Me.tsmChangeDayColor, Me.ToolStripMenuItem13, Me.tsmiCCharCode})
        Me.tsmDiaryOperation.Name = "tsmDiaryOperation"
        Me.tsmDiaryOperation.Size = New System.Drawing.Size(63, 22)
        Me.tsmDiaryOperation.Text = "操作(&O)"
        '
        'tsmDiaryReport
        '
        Me.tsmDiaryReport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmDiaryWrite, Me.tsmDiaryEditing, Me.tsmDiaryClear})
        Me.tsmDiaryReport.Name = "tsmDiaryReport"
        Me.tsmDiaryReport.Size = New System.Drawing.Size(202, 22)
        Me.tsmDiaryReport.Text = "記事(&N)"
        '
        'tsmDiaryWrite
        '
        Me.tsmDiaryWrite.Image = CType(resources.GetObject("tsmDiaryWrite.Image"), System.Drawing.Image)
        Me.tsmDiaryWrite.Name = "tsmDiaryWrite"
        Me.tsmDiaryWrite.Size = New System.Drawing.Size(194, 22)
        Me.tsmDiaryWrite.Text = "新しい記事を書く(&W)"
        '
        'tsmDiaryEditing
        '
        Me.tsmDiaryEditing.Image = CType(resources.GetObject("tsmDiaryEditing.Image"), System.Drawing.Image)
        Me.tsmDiaryEditing.Name = "tsmDiaryEditing"
        Me.tsmDiaryEditing.Size = New System.Drawing.Size(194, 22)
        Me.tsmDiaryEditing.Text = "記事を編集する(&E)"
        '
        'tsmDiaryClear
        '
        Me.tsmDiaryClear.Image = CType(resources.GetObject("tsmDiaryClear.Image"), System.Drawing.Image)
        Me.tsmDiaryClear.Name = "tsmDiaryClear"
        Me.tsmDiaryClear.Size = New System.Drawing.Size(194, 22)
        Me.tsmDiaryClear.Text = "記事を消去する(&C)"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(199, 6)
        '
        'tsmCategory
        '
        Me.tsmCategory.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmEditingCategory, Me.tsmGetCategory})
        Me.tsmCategory.Name = "tsmCategory"
        Me.tsmCategory.Size = New System.Drawing.Size(202, 22)
        Me.tsmCategory.Text = "分類(&C)"
        '
        'tsmEditingCategory
        '
        Me.tsmEditingCategory.Name = "tsmEditingCategory"
        Me.tsmEditingCategory.Size = New System.Drawing.Size(166, 22)
        Me.tsmEditingCategory.Text = "分類名編集(&E)..."
        Me.tsmEditingCategory.ToolTipText = "分類名を編集します"
        '
        'tsmGetCategory
        '
        Me.tsmGetCategory.Name = "tsmGetCategory"
        Me.tsmGetCategory.Size = New System.Drawing.Size(166, 22)
        Me.tsmGetCategory.Text = "分類名確認(&C)..."
        Me.tsmGetCategory.ToolTipText = "実際にある分類名"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(199, 6)
        '
        'tsmDispalyDiary
        '
        Me.tsmDispalyDiary.Image = CType(resources.GetObject("tsmDispalyDiary.Image"), System.Drawing.Image)
        Me.tsmDispalyDiary.Name = "tsmDispalyDiary"
        Me.tsmDispalyDiary.Size = New System.Drawing.Size(202, 22)
        Me.tsmDispalyDiary.Text = "記事表示(&D)..."
        Me.tsmDispalyDiary.ToolTipText = "「思いつきノート」のずべての記事を表示します"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(199, 6)
        '
        'tsmChangeDayColor
        '
        Me.tsmChangeDayColor.Image = CType(resources.GetObject("tsmChangeDayColor.Image"), System.Drawing.Image)
        Me.tsmChangeDayColor.Name = "tsmChangeDayColor"
        Me.tsmChangeDayColor.Size = New System.Drawing.Size(202, 22)
        Me.tsmChangeDayColor.Text = "日付の背景色設定(&C)..."
        Me.tsmChangeDayColor.ToolTipText = "日付の背景色を設定します"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(199, 6)
        '
        'tsmiCCharCode
        '
        Me.tsmiCCharCode.Name = "tsmiCCharCode"
        Me.tsmiCCharCode.Size = New System.Drawing.Size(202, 22)
        Me.tsmiCCharCode.Text = "文字コード変更"
        Me.tsmiCCharCode.ToolTipText = "記事の文字コード「Shift_JIS」(Default)・「UTF-8」・「Unicode」の変更を可能にします"
        '
        'tsmSetting
        '
        Me.tsmSetting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmConditionBox, Me.tsmFontSize, Me.tsmChangeStyle, Me.tsmiCharCode, Me.ToolStripMenuItem9, Me.tsmChangeCalenderFont, Me.ToolStripMenuItem14, Me.tsmAllClearDayColor, Me.tsmNotDiaryPic, Me.tsmAllClearOnePlanData, Me.ToolStripMenuItem10, Me.tsmChangeBackup})
        Me.tsmSetting.Name = "tsmSetting"
        Me.tsmSetting.Size = New System.Drawing.Size(62, 22)
        Me.tsmSetting.Text = "設定(&S)"
        '
        'tsmConditionBox
        '
        Me.tsmConditionBox.Name = "tsmConditionBox"
        Me.tsmConditionBox.Size = New System.Drawing.Size(244, 22)
        Me.tsmConditionBox.Text = "現「ノート」の設定(&C)..."
        '
        'tsmFontSize
        '
        Me.tsmFontSize.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmFontSizeSmall, Me.tsmFontSizeMedium, Me.tsmFontSizeLarge, Me.tsmFontSizeXLarge, Me.ToolStripMenuItem12, Me.tsmiSetFont, Me.tsmiFontReset})
        Me.tsmFontSize.Name = "tsmFontSize"
        Me.tsmFontSize.Size = New System.Drawing.Size(244, 22)
        Me.tsmFontSize.Text = "記事の文字の設定(&F)"
        '
        'tsmFontSizeSmall
        '
        Me.tsmFontSizeSmall.Name = "tsmFontSizeSmall"
        Me.tsmFontSizeSmall.Size = New System.Drawing.Size(178, 22)
        Me.tsmFontSizeSmall.Text = "小 (8pt)"
        '
        'tsmFontSizeMedium
        '
        Me.tsmFontSizeMedium.Checked = True
        Me.tsmFontSizeMedium.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmFontSizeMedium.Name = "tsmFontSizeMedium"
        Me.tsmFontSizeMedium.Size = New System.Drawing.Size(178, 22)
        Me.tsmFontSizeMedium.Text = "標準 (9pt)"
        '
        'tsmFontSizeLarge
        '
        Me.tsmFontSizeLarge.Name = "tsmFontSizeLarge"
        Me.tsmFontSizeLarge.Size = New System.Drawing.Size(178, 22)
        Me.tsmFontSizeLarge.Text = "大 (12pt)"
        '
        'tsmFontSizeXLarge
        '
        Me.tsmFontSizeXLarge.Name = "tsmFontSizeXLarge"
        Me.tsmFontSizeXLarge.Size = New System.Drawing.Size(178, 22)
        Me.tsmFontSizeXLarge.Text = "極大 (16pt)"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(175, 6)
        '
        'tsmiSetFont
        '
        Me.tsmiSetFont.Name = "tsmiSetFont"
        Me.tsmiSetFont.Size = New System.Drawing.Size(178, 22)
        Me.tsmiSetFont.Text = "フォント設定(&S)..."
        '
        'tsmiFontReset
        '
        Me.tsmiFontReset.Name = "tsmiFontReset"
        Me.tsmiFontReset.Size = New System.Drawing.Size(178, 22)
        Me.tsmiFontReset.Text = "スタイル復元(&R)"
        '
        'tsmChangeStyle
        '
        Me.tsmChangeStyle.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmSSample, Me.tsmSMemo, Me.tsmSSimple, Me.tsmSReserve})
        Me.tsmChangeStyle.Name = "tsmChangeStyle"
        Me.tsmChangeStyle.Size = New System.Drawing.Size(244, 22)
        Me.tsmChangeStyle.Text = "表示スタイル変更(&S)"
        '
        'tsmSSample
        '
        Me.tsmSSample.Checked = True
        Me.tsmSSample.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmSSample.Name = "tsmSSample"
        Me.tsmSSample.Size = New System.Drawing.Size(123, 22)
        Me.tsmSSample.Text = "Sample"
        '
        'tsmSMemo
        '
        Me.tsmSMemo.Name = "tsmSMemo"
        Me.tsmSMemo.Size = New System.Drawing.Size(123, 22)
        Me.tsmSMemo.Text = "Memo"
        '
        'tsmSSimple
        '
        Me.tsmSSimple.Name = "tsmSSimple"
        Me.tsmSSimple.Size = New System.Drawing.Size(123, 22)
        Me.tsmSSimple.Text = "simple"
        '
        'tsmSReserve
        '
        Me.tsmSReserve.Name = "tsmSReserve"
        Me.tsmSReserve.Size = New System.Drawing.Size(123, 22)
        Me.tsmSReserve.Text = "Reserve"
        '
        'tsmiCharCode
        '
        Me.tsmiCharCode.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiDefault, Me.tsmiUTF8, Me.tsmiUnicode})
        Me.tsmiCharCode.Name = "tsmiCharCode"
        Me.tsmiCharCode.Size = New System.Drawing.Size(244, 22)
        Me.tsmiCharCode.Text = "文字コード"
        '
        'tsmiDefault
        '
        Me.tsmiDefault.Name = "tsmiDefault"
        Me.tsmiDefault.Size = New System.Drawing.Size(122, 22)
        Me.tsmiDefault.Text = "Default"
        '
        'tsmiUTF8
        '
        Me.tsmiUTF8.Name = "tsmiUTF8"
        Me.tsmiUTF8.Size = New System.Drawing.Size(122, 22)
        Me.tsmiUTF8.Text = "UTF-8"
        '
        'tsmiUnicode
        '
        Me.tsmiUnicode.Name = "tsmiUnicode"
        Me.tsmiUnicode.Size = New System.Drawing.Size(122, 22)
        Me.tsmiUnicode.Text = "Unicode"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(241, 6)
        '
        'tsmChangeCalenderFont
        '
        Me.tsmChangeCalenderFont.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSet, Me.tsmiReset})
        Me.tsmChangeCalenderFont.Name = "tsmChangeCalenderFont"
        Me.tsmChangeCalenderFont.Size = New System.Drawing.Size(244, 22)
        Me.tsmChangeCalenderFont.Text = "カレンダーの文字(&A)"
        '
        'tsmiSet
        '
        Me.tsmiSet.Name = "tsmiSet"
        Me.tsmiSet.Size = New System.Drawing.Size(130, 22)
        Me.tsmiSet.Text = "設定(&S)..."
        '
        'tsmiReset
        '
        Me.tsmiReset.Checked = True
        Me.tsmiReset.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmiReset.Name = "tsmiReset"
        Me.tsmiReset.Size = New System.Drawing.Size(130, 22)
        Me.tsmiReset.Text = "標準(9pt)"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(241, 6)
        '
        'tsmAllClearDayColor
        '
        Me.tsmAllClearDayColor.Name = "tsmAllClearDayColor"
        Me.tsmAllClearDayColor.Size = New System.Drawing.Size(244, 22)
        Me.tsmAllClearDayColor.Text = "日付の背景色を消去..."
        '
        'tsmNotDiaryPic
        '
        Me.tsmNotDiaryPic.Name = "tsmNotDiaryPic"
        Me.tsmNotDiaryPic.Size = New System.Drawing.Size(244, 22)
        Me.tsmNotDiaryPic.Text = "現「ノート」に無い画像消去..."
        '
        'tsmAllClearOnePlanData
        '
        Me.tsmAllClearOnePlanData.Name = "tsmAllClearOnePlanData"
        Me.tsmAllClearOnePlanData.Size = New System.Drawing.Size(244, 22)
        Me.tsmAllClearOnePlanData.Text = "全「一言」データを消去"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(241, 6)
        '
        'tsmChangeBackup
        '
        Me.tsmChangeBackup.Name = "tsmChangeBackup"
        Me.tsmChangeBackup.Size = New System.Drawing.Size(244, 22)
        Me.tsmChangeBackup.Text = "バックアップ場所変更(&B)..."
        '
        'tsmConvenience
        '
        Me.tsmConvenience.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmOneDayReport, Me.tsmTheDayOn3Year, Me.tsmPocketMoneyNote, Me.tsmiPassword, Me.tsmJoinNote})
        Me.tsmConvenience.Name = "tsmConvenience"
        Me.tsmConvenience.Size = New System.Drawing.Size(86, 22)
        Me.tsmConvenience.Text = "便利機能(&T)"
        '
        'tsmOneDayReport
        '
        Me.tsmOneDayReport.Image = CType(resources.GetObject("tsmOneDayReport.Image"), System.Drawing.Image)
        Me.tsmOneDayReport.Name = "tsmOneDayReport"
        Me.tsmOneDayReport.Size = New System.Drawing.Size(196, 22)
        Me.tsmOneDayReport.Text = "1記事表示(&D)..."
        '
        'tsmTheDayOn3Year
        '
        Me.tsmTheDayOn3Year.Image = CType(resources.GetObject("tsmTheDayOn3Year.Image"), System.Drawing.Image)
        Me.tsmTheDayOn3Year.Name = "tsmTheDayOn3Year"
        Me.tsmTheDayOn3Year.Size = New System.Drawing.Size(196, 22)
        Me.tsmTheDayOn3Year.Text = "3年間のこの日(&T)..."
        '
        'tsmPocketMoneyNote
        '
        Me.tsmPocketMoneyNote.Image = CType(resources.GetObject("tsmPocketMoneyNote.Image"), System.Drawing.Image)
        Me.tsmPocketMoneyNote.Name = "tsmPocketMoneyNote"
        Me.tsmPocketMoneyNote.Size = New System.Drawing.Size(196, 22)
        Me.tsmPocketMoneyNote.Text = "おこづかい帳(&O)..."
        '
        'tsmiPassword
        '
        Me.tsmiPassword.Image = CType(resources.GetObject("tsmiPassword.Image"), System.Drawing.Image)
        Me.tsmiPassword.Name = "tsmiPassword"
        Me.tsmiPassword.Size = New System.Drawing.Size(196, 22)
        Me.tsmiPassword.Text = "簡易パスワード設定..."
        '
        'tsmJoinNote
        '
        Me.tsmJoinNote.Image = CType(resources.GetObject("tsmJoinNote.Image"), System.Drawing.Image)
        Me.tsmJoinNote.Name = "tsmJoinNote"
        Me.tsmJoinNote.Size = New System.Drawing.Size(196, 22)
        Me.tsmJoinNote.Text = "「ノート」の統合"
        Me.tsmJoinNote.ToolTipText = "「思いつきノート」を取り込みます"
        '
        'tsmMainHelp
        '
        Me.tsmMainHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmHelp, Me.tsmcloverQA, Me.ToolStripMenuItem11, Me.tsmVersion})
        Me.tsmMainHelp.Name = "tsmMainHelp"
        Me.tsmMainHelp.Size = New System.Drawing.Size(75, 22)
        Me.tsmMainHelp.Text = "ヘルプ(&H)"
        '
        'tsmHelp
        '
        Me.tsmHelp.Image = CType(resources.GetObject("tsmHelp.Image"), System.Drawing.Image)
        Me.tsmHelp.Name = "tsmHelp"
        Me.tsmHelp.Size = New System.Drawing.Size(256, 22)
        Me.tsmHelp.Text = "使用説明(&H)"
        '
        'tsmcloverQA
        '
        Me.tsmcloverQA.Image = CType(resources.GetObject("tsmcloverQA.Image"), System.Drawing.Image)
        Me.tsmcloverQA.Name = "tsmcloverQA"
        Me.tsmcloverQA.Size = New System.Drawing.Size(256, 22)
        Me.tsmcloverQA.Text = "「思いつきノート」の疑問と答え"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(253, 6)
        '
        'tsmVersion
        '
        Me.tsmVersion.Name = "tsmVersion"
        Me.tsmVersion.Size = New System.Drawing.Size(256, 22)
        Me.tsmVersion.Text = "バージョン情報(&A)"
        '
        'ssclover
        '
        Me.ssclover.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslblSelectDate, Me.tsslblSelectDateData, Me.tsslblOperation, Me.ToolStripStatusLabel1, Me.tsslblCharCode})
        Me.ssclover.Location = New System.Drawing.Point(0, 379)
        Me.ssclover.Name = "ssclover"
        Me.ssclover.Size = New System.Drawing.Size(607, 27)
        Me.ssclover.TabIndex = 2
        Me.ssclover.Text = "StatusStrip1"
        '
        'tsslblSelectDate
        '
        Me.tsslblSelectDate.BorderSides = CType(((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tsslblSelectDate.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.tsslblSelectDate.Name = "tsslblSelectDate"
        Me.tsslblSelectDate.Size = New System.Drawing.Size(132, 22)
        Me.tsslblSelectDate.Text = "選択されている日付："
        '
        'tsslblSelectDateData
        '
        Me.tsslblSelectDateData.BorderSides = CType(((System.Windows.Forms.ToolStripStatusLabelBorderSides.Top Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.tsslblSelectDateData.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.tsslblSelectDateData.Name = "tsslblSelectDateData"
        Me.tsslblSelectDateData.Size = New System.Drawing.Size(36, 22)
        Me.tsslblSelectDateData.Text = "日付"
        Me.tsslblSelectDateData.ToolTipText = "この日に戻ります"
        '
        'tsslblOperation
        '
        Me.tsslblOperation.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.tsslblOperation.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.tsslblOperation.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsslblOperation.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsslblOperation.Name = "tsslblOperation"
        Me.tsslblOperation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.tsslblOperation.Size = New System.Drawing.Size(208, 22)
        Me.tsslblOperation.Spring = True
        Me.tsslblOperation.Text = "操作内容"
        Me.tsslblOperation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(80, 22)
        Me.ToolStripStatusLabel1.Text = "文字コード："
        '
        'tsslblCharCode
        '
        Me.tsslblCharCode.Name = "tsslblCharCode"
        Me.tsslblCharCode.Size = New System.Drawing.Size(136, 22)
        Me.tsslblCharCode.Text = "ToolStripStatusLabel2"
        '
        'dgvOneMonthData
        '
        Me.dgvOneMonthData.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOneMonthData.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvOneMonthData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvOneMonthData.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvOneMonthData.Location = New System.Drawing.Point(171, 119)
        Me.dgvOneMonthData.Name = "dgvOneMonthData"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvOneMonthData.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvOneMonthData.RowTemplate.Height = 21
        Me.dgvOneMonthData.Size = New System.Drawing.Size(440, 113)
        Me.dgvOneMonthData.TabIndex = 4
        '
        'txtMemo
        '
        Me.txtMemo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtMemo.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtMemo.Location = New System.Drawing.Point(0, 293)
        Me.txtMemo.Multiline = True
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtMemo.Size = New System.Drawing.Size(149, 84)
        Me.txtMemo.TabIndex = 6
        '
        'Memo
        '
        Me.Memo.AutoSize = True
        Me.Memo.Location = New System.Drawing.Point(2, 278)
        Me.Memo.Name = "Memo"
        Me.Memo.Size = New System.Drawing.Size(43, 12)
        Me.Memo.TabIndex = 10
        Me.Memo.Text = "メモ書き"
        '
        'btn1Next
        '
        Me.btn1Next.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn1Next.BackColor = System.Drawing.Color.White
        Me.btn1Next.Image = CType(resources.GetObject("btn1Next.Image"), System.Drawing.Image)
        Me.btn1Next.Location = New System.Drawing.Point(559, 54)
        Me.btn1Next.Name = "btn1Next"
        Me.btn1Next.Size = New System.Drawing.Size(26, 22)
        Me.btn1Next.TabIndex = 31
        Me.ttclover.SetToolTip(Me.btn1Next, "次の記事表示")
        Me.btn1Next.UseVisualStyleBackColor = False
        '
        'btn1Back
        '
        Me.btn1Back.BackColor = System.Drawing.Color.White
        Me.btn1Back.Image = CType(resources.GetObject("btn1Back.Image"), System.Drawing.Image)
        Me.btn1Back.Location = New System.Drawing.Point(167, 54)
        Me.btn1Back.Name = "btn1Back"
        Me.btn1Back.Size = New System.Drawing.Size(26, 22)
        Me.btn1Back.TabIndex = 30
        Me.ttclover.SetToolTip(Me.btn1Back, "前の記事表示")
        Me.btn1Back.UseVisualStyleBackColor = False
        '
        'lblToday
        '
        Me.lblToday.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblToday.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblToday.ForeColor = System.Drawing.Color.Blue
        Me.lblToday.Location = New System.Drawing.Point(0, 163)
        Me.lblToday.Name = "lblToday"
        Me.lblToday.Size = New System.Drawing.Size(142, 20)
        Me.lblToday.TabIndex = 5
        Me.lblToday.Text = "Label1"
        Me.lblToday.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ttclover.SetToolTip(Me.lblToday, "ダブルクリックで今日に移動します")
        '
        'btnForwardMonth
        '
        Me.btnForwardMonth.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnForwardMonth.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnForwardMonth.Location = New System.Drawing.Point(114, 3)
        Me.btnForwardMonth.Name = "btnForwardMonth"
        Me.btnForwardMonth.Size = New System.Drawing.Size(30, 21)
        Me.btnForwardMonth.TabIndex = 6
        Me.btnForwardMonth.Text = ">"
        Me.ttclover.SetToolTip(Me.btnForwardMonth, "来月に移動")
        Me.btnForwardMonth.UseVisualStyleBackColor = True
        '
        'btnBackMonth
        '
        Me.btnBackMonth.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBackMonth.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnBackMonth.Location = New System.Drawing.Point(3, 3)
        Me.btnBackMonth.Name = "btnBackMonth"
        Me.btnBackMonth.Size = New System.Drawing.Size(30, 21)
        Me.btnBackMonth.TabIndex = 5
        Me.btnBackMonth.Text = "<"
        Me.ttclover.SetToolTip(Me.btnBackMonth, "先月に移動")
        Me.btnBackMonth.UseVisualStyleBackColor = True
        '
        'cobCategoryDisplay
        '
        Me.cobCategoryDisplay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cobCategoryDisplay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cobCategoryDisplay.FormattingEnabled = True
        Me.cobCategoryDisplay.Location = New System.Drawing.Point(43, 248)
        Me.cobCategoryDisplay.Name = "cobCategoryDisplay"
        Me.cobCategoryDisplay.Size = New System.Drawing.Size(106, 20)
        Me.cobCategoryDisplay.TabIndex = 111
        Me.ttclover.SetToolTip(Me.cobCategoryDisplay, "表示する分類名を選択してください")
        '
        'ofdDiaryFile
        '
        Me.ofdDiaryFile.FileName = "OpenFileDialog1"
        '
        'txtINIFileData
        '
        Me.txtINIFileData.Location = New System.Drawing.Point(247, 74)
        Me.txtINIFileData.Multiline = True
        Me.txtINIFileData.Name = "txtINIFileData"
        Me.txtINIFileData.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtINIFileData.Size = New System.Drawing.Size(187, 223)
        Me.txtINIFileData.TabIndex = 15
        Me.txtINIFileData.Text = resources.GetString("txtINIFileData.Text")
        '
        'txtHIDFile
        '
        Me.txtHIDFile.AutoCompleteCustomSource.AddRange(New String() {"[diarydata]", "DiaryName=", "OldYear=", "NewYear=", "category=", "version=1.001"})
        Me.txtHIDFile.Location = New System.Drawing.Point(440, 74)
        Me.txtHIDFile.Multiline = True
        Me.txtHIDFile.Name = "txtHIDFile"
        Me.txtHIDFile.Size = New System.Drawing.Size(170, 122)
        Me.txtHIDFile.TabIndex = 24
        Me.txtHIDFile.Text = "[DiaryData]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "DiaryName=" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "OldYear=" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "NewYear=" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Category=" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Backup=" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pa" & _
            "ssword=" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CharacterCode=" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SelectCategory=" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Version="
        '
        'txtStyleHtmlEx
        '
        Me.txtStyleHtmlEx.Location = New System.Drawing.Point(309, 72)
        Me.txtStyleHtmlEx.Multiline = True
        Me.txtStyleHtmlEx.Name = "txtStyleHtmlEx"
        Me.txtStyleHtmlEx.Size = New System.Drawing.Size(246, 269)
        Me.txtStyleHtmlEx.TabIndex = 35
        Me.txtStyleHtmlEx.Text = resources.GetString("txtStyleHtmlEx.Text")
        '
        'dgvDisplayDataAll
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDisplayDataAll.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvDisplayDataAll.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDisplayDataAll.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvDisplayDataAll.Location = New System.Drawing.Point(155, 183)
        Me.dgvDisplayDataAll.Name = "dgvDisplayDataAll"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDisplayDataAll.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvDisplayDataAll.RowTemplate.Height = 21
        Me.dgvDisplayDataAll.Size = New System.Drawing.Size(456, 164)
        Me.dgvDisplayDataAll.TabIndex = 36
        '
        'wbDisplay
        '
        Me.wbDisplay.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.wbDisplay.Location = New System.Drawing.Point(155, 55)
        Me.wbDisplay.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbDisplay.Name = "wbDisplay"
        Me.wbDisplay.Size = New System.Drawing.Size(452, 322)
        Me.wbDisplay.TabIndex = 49
        '
        'lblWebFontSize
        '
        Me.lblWebFontSize.AutoSize = True
        Me.lblWebFontSize.Location = New System.Drawing.Point(549, 358)
        Me.lblWebFontSize.Name = "lblWebFontSize"
        Me.lblWebFontSize.Size = New System.Drawing.Size(11, 12)
        Me.lblWebFontSize.TabIndex = 52
        Me.lblWebFontSize.Text = "9"
        '
        'myMonthCalendar
        '
        Me.myMonthCalendar.BackColor = System.Drawing.Color.White
        Me.myMonthCalendar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.myMonthCalendar.Controls.Add(Me.lblDay56)
        Me.myMonthCalendar.Controls.Add(Me.lblDay55)
        Me.myMonthCalendar.Controls.Add(Me.lblDay54)
        Me.myMonthCalendar.Controls.Add(Me.lblDay53)
        Me.myMonthCalendar.Controls.Add(Me.lblDay52)
        Me.myMonthCalendar.Controls.Add(Me.lblDay51)
        Me.myMonthCalendar.Controls.Add(Me.lblDay50)
        Me.myMonthCalendar.Controls.Add(Me.lblDay46)
        Me.myMonthCalendar.Controls.Add(Me.lblDay45)
        Me.myMonthCalendar.Controls.Add(Me.lblDay44)
        Me.myMonthCalendar.Controls.Add(Me.lblDay43)
        Me.myMonthCalendar.Controls.Add(Me.lblDay42)
        Me.myMonthCalendar.Controls.Add(Me.lblDay41)
        Me.myMonthCalendar.Controls.Add(Me.lblDay40)
        Me.myMonthCalendar.Controls.Add(Me.lblDay36)
        Me.myMonthCalendar.Controls.Add(Me.lblDay35)
        Me.myMonthCalendar.Controls.Add(Me.lblDay34)
        Me.myMonthCalendar.Controls.Add(Me.lblDay33)
        Me.myMonthCalendar.Controls.Add(Me.lblDay32)
        Me.myMonthCalendar.Controls.Add(Me.lblDay31)
        Me.myMonthCalendar.Controls.Add(Me.lblDay30)
        Me.myMonthCalendar.Controls.Add(Me.lblDay26)
        Me.myMonthCalendar.Controls.Add(Me.lblDay25)
        Me.myMonthCalendar.Controls.Add(Me.lblDay24)
        Me.myMonthCalendar.Controls.Add(Me.lblDay23)
        Me.myMonthCalendar.Controls.Add(Me.lblDay22)
        Me.myMonthCalendar.Controls.Add(Me.lblDay21)
        Me.myMonthCalendar.Controls.Add(Me.lblDay20)
        Me.myMonthCalendar.Controls.Add(Me.lblDay16)
        Me.myMonthCalendar.Controls.Add(Me.lblDay15)
        Me.myMonthCalendar.Controls.Add(Me.lblDay14)
        Me.myMonthCalendar.Controls.Add(Me.lblDay13)
        Me.myMonthCalendar.Controls.Add(Me.lblDay12)
        Me.myMonthCalendar.Controls.Add(Me.lblDay11)
        Me.myMonthCalendar.Controls.Add(Me.lblDay10)
        Me.myMonthCalendar.Controls.Add(Me.lblDay06)
        Me.myMonthCalendar.Controls.Add(Me.lblDay05)
        Me.myMonthCalendar.Controls.Add(Me.lblDay04)
        Me.myMonthCalendar.Controls.Add(Me.lblDay03)
        Me.myMonthCalendar.Controls.Add(Me.lblDay02)
        Me.myMonthCalendar.Controls.Add(Me.lblDay01)
        Me.myMonthCalendar.Controls.Add(Me.lblDay00)
        Me.myMonthCalendar.Controls.Add(Me.Label1)
        Me.myMonthCalendar.Controls.Add(Me.Label2)
        Me.myMonthCalendar.Controls.Add(Me.Label3)
        Me.myMonthCalendar.Controls.Add(Me.Label4)
        Me.myMonthCalendar.Controls.Add(Me.Label5)
        Me.myMonthCalendar.Controls.Add(Me.Label6)
        Me.myMonthCalendar.Controls.Add(Me.Label7)
        Me.myMonthCalendar.Controls.Add(Me.lblToday)
        Me.myMonthCalendar.Controls.Add(Me.Panel3)
        Me.myMonthCalendar.Location = New System.Drawing.Point(0, 54)
        Me.myMonthCalendar.Name = "myMonthCalendar"
        Me.myMonthCalendar.Size = New System.Drawing.Size(149, 190)
        Me.myMonthCalendar.TabIndex = 54
        '
        'lblDay56
        '
        Me.lblDay56.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDay56.ForeColor = System.Drawing.Color.Blue
        Me.lblDay56.Location = New System.Drawing.Point(124, 140)
        Me.lblDay56.Name = "lblDay56"
        Me.lblDay56.Size = New System.Drawing.Size(20, 18)
        Me.lblDay56.TabIndex = 54
        Me.lblDay56.Text = "41"
        Me.lblDay56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay55
        '
        Me.lblDay55.Location = New System.Drawing.Point(104, 140)
        Me.lblDay55.Name = "lblDay55"
        Me.lblDay55.Size = New System.Drawing.Size(20, 18)
        Me.lblDay55.TabIndex = 53
        Me.lblDay55.Text = "40"
        Me.lblDay55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay54
        '
        Me.lblDay54.Location = New System.Drawing.Point(84, 140)
        Me.lblDay54.Name = "lblDay54"
        Me.lblDay54.Size = New System.Drawing.Size(20, 18)
        Me.lblDay54.TabIndex = 52
        Me.lblDay54.Text = "39"
        Me.lblDay54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay53
        '
        Me.lblDay53.Location = New System.Drawing.Point(64, 140)
        Me.lblDay53.Name = "lblDay53"
        Me.lblDay53.Size = New System.Drawing.Size(20, 18)
        Me.lblDay53.TabIndex = 51
        Me.lblDay53.Text = "38"
        Me.lblDay53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay52
        '
        Me.lblDay52.Location = New System.Drawing.Point(44, 140)
        Me.lblDay52.Name = "lblDay52"
        Me.lblDay52.Size = New System.Drawing.Size(20, 18)
        Me.lblDay52.TabIndex = 50
        Me.lblDay52.Text = "37"
        Me.lblDay52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay51
        '
        Me.lblDay51.Location = New System.Drawing.Point(24, 140)
        Me.lblDay51.Name = "lblDay51"
        Me.lblDay51.Size = New System.Drawing.Size(20, 18)
        Me.lblDay51.TabIndex = 49
        Me.lblDay51.Text = "36"
        Me.lblDay51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay50
        '
        Me.lblDay50.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDay50.ForeColor = System.Drawing.Color.Red
        Me.lblDay50.Location = New System.Drawing.Point(4, 140)
        Me.lblDay50.Name = "lblDay50"
        Me.lblDay50.Size = New System.Drawing.Size(20, 18)
        Me.lblDay50.TabIndex = 48
        Me.lblDay50.Text = "35"
        Me.lblDay50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay46
        '
        Me.lblDay46.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDay46.ForeColor = System.Drawing.Color.Blue
        Me.lblDay46.Location = New System.Drawing.Point(124, 122)
        Me.lblDay46.Name = "lblDay46"
        Me.lblDay46.Size = New System.Drawing.Size(20, 18)
        Me.lblDay46.TabIndex = 47
        Me.lblDay46.Text = "34"
        Me.lblDay46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay45
        '
        Me.lblDay45.Location = New System.Drawing.Point(104, 122)
        Me.lblDay45.Name = "lblDay45"
        Me.lblDay45.Size = New System.Drawing.Size(20, 18)
        Me.lblDay45.TabIndex = 46
        Me.lblDay45.Text = "33"
        Me.lblDay45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay44
        '
        Me.lblDay44.Location = New System.Drawing.Point(84, 122)
        Me.lblDay44.Name = "lblDay44"
        Me.lblDay44.Size = New System.Drawing.Size(20, 18)
        Me.lblDay44.TabIndex = 45
        Me.lblDay44.Text = "32"
        Me.lblDay44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay43
        '
        Me.lblDay43.Location = New System.Drawing.Point(64, 122)
        Me.lblDay43.Name = "lblDay43"
        Me.lblDay43.Size = New System.Drawing.Size(20, 18)
        Me.lblDay43.TabIndex = 44
        Me.lblDay43.Text = "31"
        Me.lblDay43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay42
        '
        Me.lblDay42.Location = New System.Drawing.Point(44, 122)
        Me.lblDay42.Name = "lblDay42"
        Me.lblDay42.Size = New System.Drawing.Size(20, 18)
        Me.lblDay42.TabIndex = 43
        Me.lblDay42.Text = "30"
        Me.lblDay42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay41
        '
        Me.lblDay41.Location = New System.Drawing.Point(24, 122)
        Me.lblDay41.Name = "lblDay41"
        Me.lblDay41.Size = New System.Drawing.Size(20, 18)
        Me.lblDay41.TabIndex = 42
        Me.lblDay41.Text = "29"
        Me.lblDay41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay40
        '
        Me.lblDay40.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDay40.ForeColor = System.Drawing.Color.Red
        Me.lblDay40.Location = New System.Drawing.Point(4, 122)
        Me.lblDay40.Name = "lblDay40"
        Me.lblDay40.Size = New System.Drawing.Size(20, 18)
        Me.lblDay40.TabIndex = 41
        Me.lblDay40.Text = "28"
        Me.lblDay40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay36
        '
        Me.lblDay36.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDay36.ForeColor = System.Drawing.Color.Blue
        Me.lblDay36.Location = New System.Drawing.Point(124, 104)
        Me.lblDay36.Name = "lblDay36"
        Me.lblDay36.Size = New System.Drawing.Size(20, 18)
        Me.lblDay36.TabIndex = 40
        Me.lblDay36.Text = "27"
        Me.lblDay36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay35
        '
        Me.lblDay35.Location = New System.Drawing.Point(104, 104)
        Me.lblDay35.Name = "lblDay35"
        Me.lblDay35.Size = New System.Drawing.Size(20, 18)
        Me.lblDay35.TabIndex = 39
        Me.lblDay35.Text = "26"
        Me.lblDay35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay34
        '
        Me.lblDay34.Location = New System.Drawing.Point(84, 104)
        Me.lblDay34.Name = "lblDay34"
        Me.lblDay34.Size = New System.Drawing.Size(20, 18)
        Me.lblDay34.TabIndex = 38
        Me.lblDay34.Text = "25"
        Me.lblDay34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay33
        '
        Me.lblDay33.Location = New System.Drawing.Point(64, 104)
        Me.lblDay33.Name = "lblDay33"
        Me.lblDay33.Size = New System.Drawing.Size(20, 18)
        Me.lblDay33.TabIndex = 37
        Me.lblDay33.Text = "24"
        Me.lblDay33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay32
        '
        Me.lblDay32.Location = New System.Drawing.Point(44, 104)
        Me.lblDay32.Name = "lblDay32"
        Me.lblDay32.Size = New System.Drawing.Size(20, 18)
        Me.lblDay32.TabIndex = 36
        Me.lblDay32.Text = "23"
        Me.lblDay32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay31
        '
        Me.lblDay31.Location = New System.Drawing.Point(24, 104)
        Me.lblDay31.Name = "lblDay31"
        Me.lblDay31.Size = New System.Drawing.Size(20, 18)
        Me.lblDay31.TabIndex = 35
        Me.lblDay31.Text = "22"
        Me.lblDay31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay30
        '
        Me.lblDay30.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDay30.ForeColor = System.Drawing.Color.Red
        Me.lblDay30.Location = New System.Drawing.Point(4, 104)
        Me.lblDay30.Name = "lblDay30"
        Me.lblDay30.Size = New System.Drawing.Size(20, 18)
        Me.lblDay30.TabIndex = 34
        Me.lblDay30.Text = "21"
        Me.lblDay30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay26
        '
        Me.lblDay26.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDay26.ForeColor = System.Drawing.Color.Blue
        Me.lblDay26.Location = New System.Drawing.Point(124, 86)
        Me.lblDay26.Name = "lblDay26"
        Me.lblDay26.Size = New System.Drawing.Size(20, 18)
        Me.lblDay26.TabIndex = 33
        Me.lblDay26.Text = "20"
        Me.lblDay26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay25
        '
        Me.lblDay25.Location = New System.Drawing.Point(104, 86)
        Me.lblDay25.Name = "lblDay25"
        Me.lblDay25.Size = New System.Drawing.Size(20, 18)
        Me.lblDay25.TabIndex = 32
        Me.lblDay25.Text = "19"
        Me.lblDay25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay24
        '
        Me.lblDay24.Location = New System.Drawing.Point(84, 86)
        Me.lblDay24.Name = "lblDay24"
        Me.lblDay24.Size = New System.Drawing.Size(20, 18)
        Me.lblDay24.TabIndex = 31
        Me.lblDay24.Text = "18"
        Me.lblDay24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay23
        '
        Me.lblDay23.Location = New System.Drawing.Point(64, 86)
        Me.lblDay23.Name = "lblDay23"
        Me.lblDay23.Size = New System.Drawing.Size(20, 18)
        Me.lblDay23.TabIndex = 30
        Me.lblDay23.Text = "17"
        Me.lblDay23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay22
        '
        Me.lblDay22.Location = New System.Drawing.Point(44, 86)
        Me.lblDay22.Name = "lblDay22"
        Me.lblDay22.Size = New System.Drawing.Size(20, 18)
        Me.lblDay22.TabIndex = 29
        Me.lblDay22.Text = "16"
        Me.lblDay22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay21
        '
        Me.lblDay21.Location = New System.Drawing.Point(24, 86)
        Me.lblDay21.Name = "lblDay21"
        Me.lblDay21.Size = New System.Drawing.Size(20, 18)
        Me.lblDay21.TabIndex = 28
        Me.lblDay21.Text = "15"
        Me.lblDay21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay20
        '
        Me.lblDay20.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDay20.ForeColor = System.Drawing.Color.Red
        Me.lblDay20.Location = New System.Drawing.Point(4, 86)
        Me.lblDay20.Name = "lblDay20"
        Me.lblDay20.Size = New System.Drawing.Size(20, 18)
        Me.lblDay20.TabIndex = 27
        Me.lblDay20.Text = "14"
        Me.lblDay20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay16
        '
        Me.lblDay16.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDay16.ForeColor = System.Drawing.Color.Blue
        Me.lblDay16.Location = New System.Drawing.Point(124, 68)
        Me.lblDay16.Name = "lblDay16"
        Me.lblDay16.Size = New System.Drawing.Size(20, 18)
        Me.lblDay16.TabIndex = 26
        Me.lblDay16.Text = "13"
        Me.lblDay16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay15
        '
        Me.lblDay15.Location = New System.Drawing.Point(104, 68)
        Me.lblDay15.Name = "lblDay15"
        Me.lblDay15.Size = New System.Drawing.Size(20, 18)
        Me.lblDay15.TabIndex = 25
        Me.lblDay15.Text = "12"
        Me.lblDay15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay14
        '
        Me.lblDay14.Location = New System.Drawing.Point(84, 68)
        Me.lblDay14.Name = "lblDay14"
        Me.lblDay14.Size = New System.Drawing.Size(20, 18)
        Me.lblDay14.TabIndex = 24
        Me.lblDay14.Text = "11"
        Me.lblDay14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay13
        '
        Me.lblDay13.Location = New System.Drawing.Point(64, 68)
        Me.lblDay13.Name = "lblDay13"
        Me.lblDay13.Size = New System.Drawing.Size(20, 18)
        Me.lblDay13.TabIndex = 23
        Me.lblDay13.Text = "10"
        Me.lblDay13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay12
        '
        Me.lblDay12.Location = New System.Drawing.Point(44, 68)
        Me.lblDay12.Name = "lblDay12"
        Me.lblDay12.Size = New System.Drawing.Size(20, 18)
        Me.lblDay12.TabIndex = 22
        Me.lblDay12.Text = "9"
        Me.lblDay12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay11
        '
        Me.lblDay11.Location = New System.Drawing.Point(24, 68)
        Me.lblDay11.Name = "lblDay11"
        Me.lblDay11.Size = New System.Drawing.Size(20, 18)
        Me.lblDay11.TabIndex = 21
        Me.lblDay11.Text = "8"
        Me.lblDay11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay10
        '
        Me.lblDay10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDay10.ForeColor = System.Drawing.Color.Red
        Me.lblDay10.Location = New System.Drawing.Point(4, 68)
        Me.lblDay10.Name = "lblDay10"
        Me.lblDay10.Size = New System.Drawing.Size(20, 18)
        Me.lblDay10.TabIndex = 20
        Me.lblDay10.Text = "7"
        Me.lblDay10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay06
        '
        Me.lblDay06.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDay06.ForeColor = System.Drawing.Color.Blue
        Me.lblDay06.Location = New System.Drawing.Point(124, 50)
        Me.lblDay06.Name = "lblDay06"
        Me.lblDay06.Size = New System.Drawing.Size(20, 18)
        Me.lblDay06.TabIndex = 19
        Me.lblDay06.Text = "6"
        Me.lblDay06.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay05
        '
        Me.lblDay05.Location = New System.Drawing.Point(104, 50)
        Me.lblDay05.Name = "lblDay05"
        Me.lblDay05.Size = New System.Drawing.Size(20, 18)
        Me.lblDay05.TabIndex = 18
        Me.lblDay05.Text = "5"
        Me.lblDay05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay04
        '
        Me.lblDay04.Location = New System.Drawing.Point(84, 50)
        Me.lblDay04.Name = "lblDay04"
        Me.lblDay04.Size = New System.Drawing.Size(20, 18)
        Me.lblDay04.TabIndex = 17
        Me.lblDay04.Text = "4"
        Me.lblDay04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay03
        '
        Me.lblDay03.Location = New System.Drawing.Point(64, 50)
        Me.lblDay03.Name = "lblDay03"
        Me.lblDay03.Size = New System.Drawing.Size(20, 18)
        Me.lblDay03.TabIndex = 16
        Me.lblDay03.Text = "3"
        Me.lblDay03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay02
        '
        Me.lblDay02.Location = New System.Drawing.Point(44, 50)
        Me.lblDay02.Name = "lblDay02"
        Me.lblDay02.Size = New System.Drawing.Size(20, 18)
        Me.lblDay02.TabIndex = 15
        Me.lblDay02.Text = "2"
        Me.lblDay02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay01
        '
        Me.lblDay01.Location = New System.Drawing.Point(24, 50)
        Me.lblDay01.Name = "lblDay01"
        Me.lblDay01.Size = New System.Drawing.Size(20, 18)
        Me.lblDay01.TabIndex = 14
        Me.lblDay01.Text = "1"
        Me.lblDay01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDay00
        '
        Me.lblDay00.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDay00.ForeColor = System.Drawing.Color.Red
        Me.lblDay00.Location = New System.Drawing.Point(4, 50)
        Me.lblDay00.Name = "lblDay00"
        Me.lblDay00.Size = New System.Drawing.Size(20, 18)
        Me.lblDay00.TabIndex = 13
        Me.lblDay00.Text = "0"
        Me.lblDay00.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(124, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 18)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "土"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(104, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 18)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "金"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(84, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 18)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "木"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(64, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 18)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "水"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(44, 30)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 18)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "火"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(24, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 18)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "月"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(4, 30)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 18)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "日"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Blue
        Me.Panel3.Controls.Add(Me.btnForwardMonth)
        Me.Panel3.Controls.Add(Me.btnBackMonth)
        Me.Panel3.Controls.Add(Me.lblYMData)
        Me.Panel3.Location = New System.Drawing.Point(-1, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(149, 30)
        Me.Panel3.TabIndex = 0
        '
        'lblYMData
        '
        Me.lblYMData.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYMData.ForeColor = System.Drawing.Color.White
        Me.lblYMData.Location = New System.Drawing.Point(32, 0)
        Me.lblYMData.Name = "lblYMData"
        Me.lblYMData.Size = New System.Drawing.Size(84, 30)
        Me.lblYMData.TabIndex = 4
        Me.lblYMData.Text = "Label1"
        Me.lblYMData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMoneySetData
        '
        Me.txtMoneySetData.Location = New System.Drawing.Point(333, 282)
        Me.txtMoneySetData.Multiline = True
        Me.txtMoneySetData.Name = "txtMoneySetData"
        Me.txtMoneySetData.Size = New System.Drawing.Size(100, 66)
        Me.txtMoneySetData.TabIndex = 57
        Me.txtMoneySetData.Text = "[MoneyData]" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "MoneyItem=" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ShopName="
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(417, 235)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(0, 12)
        Me.lblPassword.TabIndex = 58
        Me.lblPassword.Visible = False
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(184, 102)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(100, 19)
        Me.txtPassword.TabIndex = 60
        '
        'lstHIDFileName
        '
        Me.lstHIDFileName.FormattingEnabled = True
        Me.lstHIDFileName.ItemHeight = 12
        Me.lstHIDFileName.Location = New System.Drawing.Point(213, 253)
        Me.lstHIDFileName.Name = "lstHIDFileName"
        Me.lstHIDFileName.Size = New System.Drawing.Size(372, 76)
        Me.lstHIDFileName.TabIndex = 61
        '
        'txtDiaryData
        '
        Me.txtDiaryData.Location = New System.Drawing.Point(438, 234)
        Me.txtDiaryData.Multiline = True
        Me.txtDiaryData.Name = "txtDiaryData"
        Me.txtDiaryData.Size = New System.Drawing.Size(170, 118)
        Me.txtDiaryData.TabIndex = 62
        '
        'txt1MonthDateData
        '
        Me.txt1MonthDateData.Location = New System.Drawing.Point(459, 206)
        Me.txt1MonthDateData.Multiline = True
        Me.txt1MonthDateData.Name = "txt1MonthDateData"
        Me.txt1MonthDateData.Size = New System.Drawing.Size(145, 84)
        Me.txt1MonthDateData.TabIndex = 66
        '
        'txtHoliday
        '
        Me.txtHoliday.Location = New System.Drawing.Point(356, 214)
        Me.txtHoliday.Multiline = True
        Me.txtHoliday.Name = "txtHoliday"
        Me.txtHoliday.Size = New System.Drawing.Size(109, 21)
        Me.txtHoliday.TabIndex = 67
        '
        'txtCommentData
        '
        Me.txtCommentData.Location = New System.Drawing.Point(470, 80)
        Me.txtCommentData.Multiline = True
        Me.txtCommentData.Name = "txtCommentData"
        Me.txtCommentData.Size = New System.Drawing.Size(100, 19)
        Me.txtCommentData.TabIndex = 68
        '
        'txtCommentAllData
        '
        Me.txtCommentAllData.Location = New System.Drawing.Point(462, 107)
        Me.txtCommentAllData.Multiline = True
        Me.txtCommentAllData.Name = "txtCommentAllData"
        Me.txtCommentAllData.Size = New System.Drawing.Size(100, 19)
        Me.txtCommentAllData.TabIndex = 69
        '
        'txtMotoHP
        '
        Me.txtMotoHP.Location = New System.Drawing.Point(470, 137)
        Me.txtMotoHP.Multiline = True
        Me.txtMotoHP.Name = "txtMotoHP"
        Me.txtMotoHP.Size = New System.Drawing.Size(100, 19)
        Me.txtMotoHP.TabIndex = 70
        '
        'txtStyleHtml
        '
        Me.txtStyleHtml.Location = New System.Drawing.Point(473, 170)
        Me.txtStyleHtml.Multiline = True
        Me.txtStyleHtml.Name = "txtStyleHtml"
        Me.txtStyleHtml.Size = New System.Drawing.Size(100, 19)
        Me.txtStyleHtml.TabIndex = 71
        '
        'txtDateDataAll
        '
        Me.txtDateDataAll.Location = New System.Drawing.Point(410, 88)
        Me.txtDateDataAll.Multiline = True
        Me.txtDateDataAll.Name = "txtDateDataAll"
        Me.txtDateDataAll.Size = New System.Drawing.Size(100, 19)
        Me.txtDateDataAll.TabIndex = 72
        '
        'txtDateFileName
        '
        Me.txtDateFileName.Location = New System.Drawing.Point(439, 103)
        Me.txtDateFileName.Multiline = True
        Me.txtDateFileName.Name = "txtDateFileName"
        Me.txtDateFileName.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDateFileName.Size = New System.Drawing.Size(121, 90)
        Me.txtDateFileName.TabIndex = 73
        '
        'txtCategory
        '
        Me.txtCategory.Location = New System.Drawing.Point(307, 164)
        Me.txtCategory.Multiline = True
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtCategory.Size = New System.Drawing.Size(327, 108)
        Me.txtCategory.TabIndex = 74
        '
        'lstCategory
        '
        Me.lstCategory.FormattingEnabled = True
        Me.lstCategory.ItemHeight = 12
        Me.lstCategory.Location = New System.Drawing.Point(213, 253)
        Me.lstCategory.Name = "lstCategory"
        Me.lstCategory.ScrollAlwaysVisible = True
        Me.lstCategory.Size = New System.Drawing.Size(163, 88)
        Me.lstCategory.TabIndex = 75
        '
        'txtDayColorData
        '
        Me.txtDayColorData.Location = New System.Drawing.Point(410, 196)
        Me.txtDayColorData.Multiline = True
        Me.txtDayColorData.Name = "txtDayColorData"
        Me.txtDayColorData.Size = New System.Drawing.Size(100, 19)
        Me.txtDayColorData.TabIndex = 76
        '
        'lstDayColorData
        '
        Me.lstDayColorData.FormattingEnabled = True
        Me.lstDayColorData.ItemHeight = 12
        Me.lstDayColorData.Location = New System.Drawing.Point(345, 199)
        Me.lstDayColorData.Name = "lstDayColorData"
        Me.lstDayColorData.Size = New System.Drawing.Size(120, 88)
        Me.lstDayColorData.TabIndex = 77
        '
        'lblChangFlag
        '
        Me.lblChangFlag.AutoSize = True
        Me.lblChangFlag.Location = New System.Drawing.Point(50, 278)
        Me.lblChangFlag.Name = "lblChangFlag"
        Me.lblChangFlag.Size = New System.Drawing.Size(38, 12)
        Me.lblChangFlag.TabIndex = 78
        Me.lblChangFlag.Text = "Label8"
        Me.lblChangFlag.Visible = False
        '
        'lblDiaryWD
        '
        Me.lblDiaryWD.AutoSize = True
        Me.lblDiaryWD.Location = New System.Drawing.Point(94, 278)
        Me.lblDiaryWD.Name = "lblDiaryWD"
        Me.lblDiaryWD.Size = New System.Drawing.Size(38, 12)
        Me.lblDiaryWD.TabIndex = 79
        Me.lblDiaryWD.Text = "Label8"
        Me.lblDiaryWD.Visible = False
        '
        'txtCheckCategory
        '
        Me.txtCheckCategory.Location = New System.Drawing.Point(403, 107)
        Me.txtCheckCategory.Multiline = True
        Me.txtCheckCategory.Name = "txtCheckCategory"
        Me.txtCheckCategory.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtCheckCategory.Size = New System.Drawing.Size(123, 108)
        Me.txtCheckCategory.TabIndex = 80
        '
        'txtDataFileName
        '
        Me.txtDataFileName.Location = New System.Drawing.Point(310, 150)
        Me.txtDataFileName.Multiline = True
        Me.txtDataFileName.Name = "txtDataFileName"
        Me.txtDataFileName.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDataFileName.Size = New System.Drawing.Size(143, 112)
        Me.txtDataFileName.TabIndex = 81
        '
        'txtNonPicFileName
        '
        Me.txtNonPicFileName.Location = New System.Drawing.Point(365, 278)
        Me.txtNonPicFileName.Multiline = True
        Me.txtNonPicFileName.Name = "txtNonPicFileName"
        Me.txtNonPicFileName.Size = New System.Drawing.Size(100, 19)
        Me.txtNonPicFileName.TabIndex = 84
        '
        'lstPicData
        '
        Me.lstPicData.FormattingEnabled = True
        Me.lstPicData.ItemHeight = 12
        Me.lstPicData.Location = New System.Drawing.Point(183, 245)
        Me.lstPicData.Name = "lstPicData"
        Me.lstPicData.Size = New System.Drawing.Size(120, 88)
        Me.lstPicData.TabIndex = 85
        '
        'lstGetPicData
        '
        Me.lstGetPicData.FormattingEnabled = True
        Me.lstGetPicData.ItemHeight = 12
        Me.lstGetPicData.Location = New System.Drawing.Point(333, 218)
        Me.lstGetPicData.Name = "lstGetPicData"
        Me.lstGetPicData.Size = New System.Drawing.Size(120, 88)
        Me.lstGetPicData.TabIndex = 86
        '
        'txtDustbin
        '
        Me.txtDustbin.Location = New System.Drawing.Point(291, 139)
        Me.txtDustbin.Multiline = True
        Me.txtDustbin.Name = "txtDustbin"
        Me.txtDustbin.Size = New System.Drawing.Size(100, 19)
        Me.txtDustbin.TabIndex = 87
        '
        'dgvMainDustbinData
        '
        Me.dgvMainDustbinData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMainDustbinData.Location = New System.Drawing.Point(391, 183)
        Me.dgvMainDustbinData.Name = "dgvMainDustbinData"
        Me.dgvMainDustbinData.RowTemplate.Height = 21
        Me.dgvMainDustbinData.Size = New System.Drawing.Size(194, 150)
        Me.dgvMainDustbinData.TabIndex = 88
        '
        'txtCSSFile
        '
        Me.txtCSSFile.Location = New System.Drawing.Point(181, 248)
        Me.txtCSSFile.Multiline = True
        Me.txtCSSFile.Name = "txtCSSFile"
        Me.txtCSSFile.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtCSSFile.Size = New System.Drawing.Size(322, 105)
        Me.txtCSSFile.TabIndex = 93
        '
        'txtSDataFileName
        '
        Me.txtSDataFileName.Location = New System.Drawing.Point(403, 144)
        Me.txtSDataFileName.Multiline = True
        Me.txtSDataFileName.Name = "txtSDataFileName"
        Me.txtSDataFileName.Size = New System.Drawing.Size(100, 91)
        Me.txtSDataFileName.TabIndex = 94
        '
        'txtDDataFileName
        '
        Me.txtDDataFileName.Location = New System.Drawing.Point(365, 206)
        Me.txtDDataFileName.Multiline = True
        Me.txtDDataFileName.Name = "txtDDataFileName"
        Me.txtDDataFileName.Size = New System.Drawing.Size(100, 91)
        Me.txtDDataFileName.TabIndex = 94
        '
        'txtIMGFileName
        '
        Me.txtIMGFileName.Location = New System.Drawing.Point(310, 225)
        Me.txtIMGFileName.Multiline = True
        Me.txtIMGFileName.Name = "txtIMGFileName"
        Me.txtIMGFileName.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtIMGFileName.Size = New System.Drawing.Size(122, 127)
        Me.txtIMGFileName.TabIndex = 97
        '
        'txtDateFile
        '
        Me.txtDateFile.Location = New System.Drawing.Point(381, 193)
        Me.txtDateFile.Multiline = True
        Me.txtDateFile.Name = "txtDateFile"
        Me.txtDateFile.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDateFile.Size = New System.Drawing.Size(145, 118)
        Me.txtDateFile.TabIndex = 98
        '
        'lstDelPicDataFile
        '
        Me.lstDelPicDataFile.FormattingEnabled = True
        Me.lstDelPicDataFile.ItemHeight = 12
        Me.lstDelPicDataFile.Location = New System.Drawing.Point(333, 221)
        Me.lstDelPicDataFile.Name = "lstDelPicDataFile"
        Me.lstDelPicDataFile.Size = New System.Drawing.Size(120, 88)
        Me.lstDelPicDataFile.TabIndex = 99
        '
        'txtSOneMonthData
        '
        Me.txtSOneMonthData.Location = New System.Drawing.Point(278, 171)
        Me.txtSOneMonthData.Multiline = True
        Me.txtSOneMonthData.Name = "txtSOneMonthData"
        Me.txtSOneMonthData.Size = New System.Drawing.Size(100, 19)
        Me.txtSOneMonthData.TabIndex = 100
        '
        'txtJoinDiaryDataAll
        '
        Me.txtJoinDiaryDataAll.Location = New System.Drawing.Point(170, 97)
        Me.txtJoinDiaryDataAll.Multiline = True
        Me.txtJoinDiaryDataAll.Name = "txtJoinDiaryDataAll"
        Me.txtJoinDiaryDataAll.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtJoinDiaryDataAll.Size = New System.Drawing.Size(114, 107)
        Me.txtJoinDiaryDataAll.TabIndex = 102
        '
        'dgvJoinOneMothData
        '
        Me.dgvJoinOneMothData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvJoinOneMothData.Location = New System.Drawing.Point(331, 162)
        Me.dgvJoinOneMothData.Name = "dgvJoinOneMothData"
        Me.dgvJoinOneMothData.RowTemplate.Height = 21
        Me.dgvJoinOneMothData.Size = New System.Drawing.Size(221, 131)
        Me.dgvJoinOneMothData.TabIndex = 103
        '
        'txtJoinDateFileName
        '
        Me.txtJoinDateFileName.Location = New System.Drawing.Point(191, 137)
        Me.txtJoinDateFileName.Name = "txtJoinDateFileName"
        Me.txtJoinDateFileName.Size = New System.Drawing.Size(379, 19)
        Me.txtJoinDateFileName.TabIndex = 104
        '
        'txtJoinOneMothData
        '
        Me.txtJoinOneMothData.Location = New System.Drawing.Point(170, 245)
        Me.txtJoinOneMothData.Multiline = True
        Me.txtJoinOneMothData.Name = "txtJoinOneMothData"
        Me.txtJoinOneMothData.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtJoinOneMothData.Size = New System.Drawing.Size(139, 107)
        Me.txtJoinOneMothData.TabIndex = 105
        '
        'lstJoinList
        '
        Me.lstJoinList.FormattingEnabled = True
        Me.lstJoinList.ItemHeight = 12
        Me.lstJoinList.Location = New System.Drawing.Point(307, 125)
        Me.lstJoinList.Name = "lstJoinList"
        Me.lstJoinList.Size = New System.Drawing.Size(126, 40)
        Me.lstJoinList.TabIndex = 106
        '
        'txtJoinPicFileName
        '
        Me.txtJoinPicFileName.Location = New System.Drawing.Point(331, 171)
        Me.txtJoinPicFileName.Multiline = True
        Me.txtJoinPicFileName.Name = "txtJoinPicFileName"
        Me.txtJoinPicFileName.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtJoinPicFileName.Size = New System.Drawing.Size(122, 127)
        Me.txtJoinPicFileName.TabIndex = 97
        '
        'lstCopyPicFileName
        '
        Me.lstCopyPicFileName.FormattingEnabled = True
        Me.lstCopyPicFileName.ItemHeight = 12
        Me.lstCopyPicFileName.Location = New System.Drawing.Point(308, 196)
        Me.lstCopyPicFileName.Name = "lstCopyPicFileName"
        Me.lstCopyPicFileName.Size = New System.Drawing.Size(126, 40)
        Me.lstCopyPicFileName.TabIndex = 106
        '
        'lstDateFile
        '
        Me.lstDateFile.FormattingEnabled = True
        Me.lstDateFile.ItemHeight = 12
        Me.lstDateFile.Location = New System.Drawing.Point(181, 127)
        Me.lstDateFile.Name = "lstDateFile"
        Me.lstDateFile.Size = New System.Drawing.Size(120, 88)
        Me.lstDateFile.TabIndex = 85
        '
        'txtMoneyData
        '
        Me.txtMoneyData.Location = New System.Drawing.Point(237, 175)
        Me.txtMoneyData.Multiline = True
        Me.txtMoneyData.Name = "txtMoneyData"
        Me.txtMoneyData.Size = New System.Drawing.Size(122, 48)
        Me.txtMoneyData.TabIndex = 107
        '
        'txtJoinMoneyData
        '
        Me.txtJoinMoneyData.Location = New System.Drawing.Point(381, 175)
        Me.txtJoinMoneyData.Multiline = True
        Me.txtJoinMoneyData.Name = "txtJoinMoneyData"
        Me.txtJoinMoneyData.Size = New System.Drawing.Size(122, 48)
        Me.txtJoinMoneyData.TabIndex = 107
        '
        'lstMoneyData
        '
        Me.lstMoneyData.FormattingEnabled = True
        Me.lstMoneyData.ItemHeight = 12
        Me.lstMoneyData.Location = New System.Drawing.Point(237, 136)
        Me.lstMoneyData.Name = "lstMoneyData"
        Me.lstMoneyData.Size = New System.Drawing.Size(120, 88)
        Me.lstMoneyData.TabIndex = 108
        '
        'lstJoinMoneyData
        '
        Me.lstJoinMoneyData.FormattingEnabled = True
        Me.lstJoinMoneyData.ItemHeight = 12
        Me.lstJoinMoneyData.Location = New System.Drawing.Point(406, 137)
        Me.lstJoinMoneyData.Name = "lstJoinMoneyData"
        Me.lstJoinMoneyData.Size = New System.Drawing.Size(120, 88)
        Me.lstJoinMoneyData.TabIndex = 109
        '
        'txtMoneyItem
        '
        Me.txtMoneyItem.Location = New System.Drawing.Point(236, 72)
        Me.txtMoneyItem.Multiline = True
        Me.txtMoneyItem.Name = "txtMoneyItem"
        Me.txtMoneyItem.Size = New System.Drawing.Size(181, 19)
        Me.txtMoneyItem.TabIndex = 110
        '
        'txtJoinMoneyItem
        '
        Me.txtJoinMoneyItem.Location = New System.Drawing.Point(237, 181)
        Me.txtJoinMoneyItem.Multiline = True
        Me.txtJoinMoneyItem.Name = "txtJoinMoneyItem"
        Me.txtJoinMoneyItem.Size = New System.Drawing.Size(181, 19)
        Me.txtJoinMoneyItem.TabIndex = 110
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(0, 253)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 12)
        Me.Label8.TabIndex = 112
        Me.Label8.Text = "分類名"
        '
        'txtOneLinePlanALL
        '
        Me.txtOneLinePlanALL.Location = New System.Drawing.Point(262, 240)
        Me.txtOneLinePlanALL.Multiline = True
        Me.txtOneLinePlanALL.Name = "txtOneLinePlanALL"
        Me.txtOneLinePlanALL.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtOneLinePlanALL.Size = New System.Drawing.Size(291, 89)
        Me.txtOneLinePlanALL.TabIndex = 113
        '
        'txtMainOnePlan
        '
        Me.txtMainOnePlan.Location = New System.Drawing.Point(381, 168)
        Me.txtMainOnePlan.Name = "txtMainOnePlan"
        Me.txtMainOnePlan.Size = New System.Drawing.Size(133, 19)
        Me.txtMainOnePlan.TabIndex = 114
        '
        'lstOneLinePlanData
        '
        Me.lstOneLinePlanData.FormattingEnabled = True
        Me.lstOneLinePlanData.ItemHeight = 12
        Me.lstOneLinePlanData.Location = New System.Drawing.Point(230, 129)
        Me.lstOneLinePlanData.Name = "lstOneLinePlanData"
        Me.lstOneLinePlanData.Size = New System.Drawing.Size(120, 88)
        Me.lstOneLinePlanData.Sorted = True
        Me.lstOneLinePlanData.TabIndex = 115
        '
        'txtWebFontName
        '
        Me.txtWebFontName.Location = New System.Drawing.Point(213, 304)
        Me.txtWebFontName.Name = "txtWebFontName"
        Me.txtWebFontName.Size = New System.Drawing.Size(240, 19)
        Me.txtWebFontName.TabIndex = 117
        Me.txtWebFontName.Text = """MS UI Gothic"", ""ＭＳ Ｐゴシック"", sans-serif"
        '
        'txtcloverTitle
        '
        Me.txtcloverTitle.Location = New System.Drawing.Point(276, 72)
        Me.txtcloverTitle.Name = "txtcloverTitle"
        Me.txtcloverTitle.Size = New System.Drawing.Size(100, 19)
        Me.txtcloverTitle.TabIndex = 118
        '
        'lblWebFamilyName
        '
        Me.lblWebFamilyName.AutoSize = True
        Me.lblWebFamilyName.Location = New System.Drawing.Point(429, 216)
        Me.lblWebFamilyName.Name = "lblWebFamilyName"
        Me.lblWebFamilyName.Size = New System.Drawing.Size(38, 12)
        Me.lblWebFamilyName.TabIndex = 119
        Me.lblWebFamilyName.Text = "Label9"
        '
        'tsbOpen
        '
        Me.tsbOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOpen.Image = CType(resources.GetObject("tsbOpen.Image"), System.Drawing.Image)
        Me.tsbOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOpen.Name = "tsbOpen"
        Me.tsbOpen.Size = New System.Drawing.Size(23, 22)
        Me.tsbOpen.Text = "開く(&O)"
        Me.tsbOpen.ToolTipText = "ノートを開きます"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'tsbOldYear
        '
        Me.tsbOldYear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbOldYear.Image = CType(resources.GetObject("tsbOldYear.Image"), System.Drawing.Image)
        Me.tsbOldYear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbOldYear.Name = "tsbOldYear"
        Me.tsbOldYear.Size = New System.Drawing.Size(23, 22)
        Me.tsbOldYear.Text = "記事の先頭"
        Me.tsbOldYear.ToolTipText = "先頭の記事に移動します"
        '
        'tsbLastYear
        '
        Me.tsbLastYear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbLastYear.Image = CType(resources.GetObject("tsbLastYear.Image"), System.Drawing.Image)
        Me.tsbLastYear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbLastYear.Name = "tsbLastYear"
        Me.tsbLastYear.Size = New System.Drawing.Size(23, 22)
        Me.tsbLastYear.Text = "1年前"
        Me.tsbLastYear.ToolTipText = "1年前に移動します"
        '
        'tsbThisYear
        '
        Me.tsbThisYear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbThisYear.Image = CType(resources.GetObject("tsbThisYear.Image"), System.Drawing.Image)
        Me.tsbThisYear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbThisYear.Name = "tsbThisYear"
        Me.tsbThisYear.Size = New System.Drawing.Size(23, 22)
        Me.tsbThisYear.Text = "今日に移動"
        Me.tsbThisYear.ToolTipText = "今日に移動します"
        '
        'tsbNextYear
        '
        Me.tsbNextYear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNextYear.Image = CType(resources.GetObject("tsbNextYear.Image"), System.Drawing.Image)
        Me.tsbNextYear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNextYear.Name = "tsbNextYear"
        Me.tsbNextYear.Size = New System.Drawing.Size(23, 22)
        Me.tsbNextYear.Text = "1年後"
        Me.tsbNextYear.ToolTipText = "1年後に移動します"
        '
        'tsbNewYear
        '
        Me.tsbNewYear.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNewYear.Image = CType(resources.GetObject("tsbNewYear.Image"), System.Drawing.Image)
        Me.tsbNewYear.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNewYear.Name = "tsbNewYear"
        Me.tsbNewYear.Size = New System.Drawing.Size(23, 22)
        Me.tsbNewYear.Text = "記事の最後尾"
        Me.tsbNewYear.ToolTipText = "最後尾の記事に移動します"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbNewWrite
        '
        Me.tsbNewWrite.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNewWrite.Image = CType(resources.GetObject("tsbNewWrite.Image"), System.Drawing.Image)
        Me.tsbNewWrite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNewWrite.Name = "tsbNewWrite"
        Me.tsbNewWrite.Size = New System.Drawing.Size(23, 22)
        Me.tsbNewWrite.Text = "この日の新しい記事を書く"
        '
        'tsbWrite
        '
        Me.tsbWrite.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbWrite.Image = CType(resources.GetObject("tsbWrite.Image"), System.Drawing.Image)
        Me.tsbWrite.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbWrite.Name = "tsbWrite"
        Me.tsbWrite.Size = New System.Drawing.Size(23, 22)
        Me.tsbWrite.Text = "この日の記事を編集する"
        '
        'tsbErase
        '
        Me.tsbErase.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbErase.Image = CType(resources.GetObject("tsbErase.Image"), System.Drawing.Image)
        Me.tsbErase.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbErase.Name = "tsbErase"
        Me.tsbErase.Size = New System.Drawing.Size(23, 22)
        Me.tsbErase.Text = "この日の記事を消去する"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbDustbin
        '
        Me.tsbDustbin.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDustbin.Image = CType(resources.GetObject("tsbDustbin.Image"), System.Drawing.Image)
        Me.tsbDustbin.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDustbin.Name = "tsbDustbin"
        Me.tsbDustbin.Size = New System.Drawing.Size(23, 22)
        Me.tsbDustbin.Text = "削除された文書入れ"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'tsb1Back
        '
        Me.tsb1Back.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsb1Back.Image = CType(resources.GetObject("tsb1Back.Image"), System.Drawing.Image)
        Me.tsb1Back.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb1Back.Name = "tsb1Back"
        Me.tsb1Back.Size = New System.Drawing.Size(23, 22)
        Me.tsb1Back.Text = "前の記事"
        Me.tsb1Back.ToolTipText = "前の記事へ"
        '
        'tsbDisplayFB
        '
        Me.tsbDisplayFB.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDisplayFB.Image = CType(resources.GetObject("tsbDisplayFB.Image"), System.Drawing.Image)
        Me.tsbDisplayFB.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDisplayFB.Name = "tsbDisplayFB"
        Me.tsbDisplayFB.Size = New System.Drawing.Size(23, 22)
        Me.tsbDisplayFB.Text = "選択の日の複数の記事"
        Me.tsbDisplayFB.ToolTipText = "選択の日の複数の記事を分割します"
        '
        'tsb1Next
        '
        Me.tsb1Next.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsb1Next.Image = CType(resources.GetObject("tsb1Next.Image"), System.Drawing.Image)
        Me.tsb1Next.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsb1Next.Name = "tsb1Next"
        Me.tsb1Next.Size = New System.Drawing.Size(23, 22)
        Me.tsb1Next.Text = "次の記事"
        Me.tsb1Next.ToolTipText = "次の記事へ"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'tsbPageButton
        '
        Me.tsbPageButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPageButton.Image = CType(resources.GetObject("tsbPageButton.Image"), System.Drawing.Image)
        Me.tsbPageButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPageButton.Name = "tsbPageButton"
        Me.tsbPageButton.Size = New System.Drawing.Size(23, 22)
        Me.tsbPageButton.Text = "ページ移動ボタンの表示・非表示"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'tsbColorDay
        '
        Me.tsbColorDay.BackColor = System.Drawing.SystemColors.Control
        Me.tsbColorDay.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbColorDay.Image = CType(resources.GetObject("tsbColorDay.Image"), System.Drawing.Image)
        Me.tsbColorDay.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbColorDay.Name = "tsbColorDay"
        Me.tsbColorDay.Size = New System.Drawing.Size(23, 22)
        Me.tsbColorDay.Text = "日付に色づけ(消去は白)"
        Me.tsbColorDay.ToolTipText = "日付に色づけ(消去は白)"
        '
        'tsbDayPaintColor
        '
        Me.tsbDayPaintColor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDayPaintColor.Image = CType(resources.GetObject("tsbDayPaintColor.Image"), System.Drawing.Image)
        Me.tsbDayPaintColor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDayPaintColor.Name = "tsbDayPaintColor"
        Me.tsbDayPaintColor.Size = New System.Drawing.Size(23, 22)
        Me.tsbDayPaintColor.Text = "日の印の色変更します"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'tsbDiaplayAll
        '
        Me.tsbDiaplayAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbDiaplayAll.Image = CType(resources.GetObject("tsbDiaplayAll.Image"), System.Drawing.Image)
        Me.tsbDiaplayAll.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbDiaplayAll.Name = "tsbDiaplayAll"
        Me.tsbDiaplayAll.Size = New System.Drawing.Size(23, 22)
        Me.tsbDiaplayAll.Text = "記事を表示する"
        Me.tsbDiaplayAll.ToolTipText = "記事を表示します"
        '
        'tsbdisplay3
        '
        Me.tsbdisplay3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbdisplay3.Image = CType(resources.GetObject("tsbdisplay3.Image"), System.Drawing.Image)
        Me.tsbdisplay3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbdisplay3.Name = "tsbdisplay3"
        Me.tsbdisplay3.Size = New System.Drawing.Size(23, 22)
        Me.tsbdisplay3.Text = "3年間のこの日"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'tsbPlan
        '
        Me.tsbPlan.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbPlan.Image = CType(resources.GetObject("tsbPlan.Image"), System.Drawing.Image)
        Me.tsbPlan.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPlan.Name = "tsbPlan"
        Me.tsbPlan.Size = New System.Drawing.Size(23, 22)
        Me.tsbPlan.Text = "ToolStripButton1"
        Me.tsbPlan.ToolTipText = "1行文を入力します"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tsbMoney
        '
        Me.tsbMoney.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbMoney.Image = CType(resources.GetObject("tsbMoney.Image"), System.Drawing.Image)
        Me.tsbMoney.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMoney.Name = "tsbMoney"
        Me.tsbMoney.Size = New System.Drawing.Size(23, 22)
        Me.tsbMoney.Text = "おこづかい帳"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'tsbHelp
        '
        Me.tsbHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbHelp.Image = CType(resources.GetObject("tsbHelp.Image"), System.Drawing.Image)
        Me.tsbHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbHelp.Name = "tsbHelp"
        Me.tsbHelp.Size = New System.Drawing.Size(23, 22)
        Me.tsbHelp.Text = "ヘルプ(&L)"
        '
        'ttbclover
        '
        Me.ttbclover.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbOpen, Me.toolStripSeparator, Me.tsbOldYear, Me.tsbLastYear, Me.tsbThisYear, Me.tsbNextYear, Me.tsbNewYear, Me.toolStripSeparator1, Me.tsbNewWrite, Me.tsbWrite, Me.tsbErase, Me.ToolStripSeparator2, Me.tsbDustbin, Me.ToolStripSeparator11, Me.tsb1Back, Me.tsbDisplayFB, Me.tsb1Next, Me.ToolStripSeparator4, Me.tsbPageButton, Me.ToolStripSeparator10, Me.tsbColorDay, Me.tsbDayPaintColor, Me.ToolStripSeparator7, Me.tsbDiaplayAll, Me.tsbdisplay3, Me.ToolStripSeparator8, Me.tsbPlan, Me.ToolStripSeparator3, Me.tsbtnLinkData, Me.ToolStripSeparator9, Me.tsbMoney, Me.ToolStripSeparator5, Me.tsbHelp})
        Me.ttbclover.Location = New System.Drawing.Point(0, 26)
        Me.ttbclover.Name = "ttbclover"
        Me.ttbclover.Size = New System.Drawing.Size(607, 25)
        Me.ttbclover.TabIndex = 1
        Me.ttbclover.Text = "ToolStrip1"
        '
        'tsbtnLinkData
        '
        Me.tsbtnLinkData.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbtnLinkData.Image = CType(resources.GetObject("tsbtnLinkData.Image"), System.Drawing.Image)
        Me.tsbtnLinkData.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbtnLinkData.Name = "tsbtnLinkData"
        Me.tsbtnLinkData.Size = New System.Drawing.Size(23, 22)
        Me.tsbtnLinkData.Text = "ToolStripButton1"
        Me.tsbtnLinkData.ToolTipText = "リンク表示"
        Me.tsbtnLinkData.Visible = False
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator9.Visible = False
        '
        'lblLinkData
        '
        Me.lblLinkData.AutoSize = True
        Me.lblLinkData.Location = New System.Drawing.Point(191, 270)
        Me.lblLinkData.Name = "lblLinkData"
        Me.lblLinkData.Size = New System.Drawing.Size(38, 12)
        Me.lblLinkData.TabIndex = 120
        Me.lblLinkData.Text = "Label9"
        '
        'lblLinkDisplayChar
        '
        Me.lblLinkDisplayChar.AutoSize = True
        Me.lblLinkDisplayChar.Location = New System.Drawing.Point(191, 294)
        Me.lblLinkDisplayChar.Name = "lblLinkDisplayChar"
        Me.lblLinkDisplayChar.Size = New System.Drawing.Size(38, 12)
        Me.lblLinkDisplayChar.TabIndex = 121
        Me.lblLinkDisplayChar.Text = "Label9"
        '
        'lstLinkFileName
        '
        Me.lstLinkFileName.FormattingEnabled = True
        Me.lstLinkFileName.ItemHeight = 12
        Me.lstLinkFileName.Location = New System.Drawing.Point(197, 318)
        Me.lstLinkFileName.Name = "lstLinkFileName"
        Me.lstLinkFileName.Size = New System.Drawing.Size(372, 40)
        Me.lstLinkFileName.TabIndex = 123
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(203, 123)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(0, 12)
        Me.Label9.TabIndex = 124
        '
        'lstLinkNameData
        '
        Me.lstLinkNameData.FormattingEnabled = True
        Me.lstLinkNameData.ItemHeight = 12
        Me.lstLinkNameData.Location = New System.Drawing.Point(235, 74)
        Me.lstLinkNameData.Name = "lstLinkNameData"
        Me.lstLinkNameData.Size = New System.Drawing.Size(120, 88)
        Me.lstLinkNameData.TabIndex = 125
        '
        'frmDiary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(607, 406)
        Me.Controls.Add(Me.lstLinkNameData)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btn1Back)
        Me.Controls.Add(Me.btn1Next)
        Me.Controls.Add(Me.lblLinkDisplayChar)
        Me.Controls.Add(Me.lblLinkData)
        Me.Controls.Add(Me.wbDisplay)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cobCategoryDisplay)
        Me.Controls.Add(Me.txtCheckCategory)
        Me.Controls.Add(Me.txt1MonthDateData)
        Me.Controls.Add(Me.txtDDataFileName)
        Me.Controls.Add(Me.txtSDataFileName)
        Me.Controls.Add(Me.lstGetPicData)
        Me.Controls.Add(Me.txtNonPicFileName)
        Me.Controls.Add(Me.lblDiaryWD)
        Me.Controls.Add(Me.lblChangFlag)
        Me.Controls.Add(Me.lstDayColorData)
        Me.Controls.Add(Me.txtDayColorData)
        Me.Controls.Add(Me.txtDateDataAll)
        Me.Controls.Add(Me.txtStyleHtml)
        Me.Controls.Add(Me.txtMotoHP)
        Me.Controls.Add(Me.txtCommentAllData)
        Me.Controls.Add(Me.txtCommentData)
        Me.Controls.Add(Me.txtHoliday)
        Me.Controls.Add(Me.txtDiaryData)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.txtMoneySetData)
        Me.Controls.Add(Me.myMonthCalendar)
        Me.Controls.Add(Me.txtMemo)
        Me.Controls.Add(Me.Memo)
        Me.Controls.Add(Me.ssclover)
        Me.Controls.Add(Me.ttbclover)
        Me.Controls.Add(Me.msclover)
        Me.Controls.Add(Me.lblWebFontSize)
        Me.Controls.Add(Me.txtDustbin)
        Me.Controls.Add(Me.txtDateFile)
        Me.Controls.Add(Me.txtDataFileName)
        Me.Controls.Add(Me.dgvMainDustbinData)
        Me.Controls.Add(Me.lstDelPicDataFile)
        Me.Controls.Add(Me.txtSOneMonthData)
        Me.Controls.Add(Me.lstHIDFileName)
        Me.Controls.Add(Me.txtJoinOneMothData)
        Me.Controls.Add(Me.txtJoinDateFileName)
        Me.Controls.Add(Me.txtJoinPicFileName)
        Me.Controls.Add(Me.txtIMGFileName)
        Me.Controls.Add(Me.txtDateFileName)
        Me.Controls.Add(Me.txtJoinDiaryDataAll)
        Me.Controls.Add(Me.lstCopyPicFileName)
        Me.Controls.Add(Me.lstJoinList)
        Me.Controls.Add(Me.lstDateFile)
        Me.Controls.Add(Me.lstPicData)
        Me.Controls.Add(Me.dgvJoinOneMothData)
        Me.Controls.Add(Me.txtJoinMoneyData)
        Me.Controls.Add(Me.txtMoneyData)
        Me.Controls.Add(Me.txtJoinMoneyItem)
        Me.Controls.Add(Me.txtMoneyItem)
        Me.Controls.Add(Me.lstJoinMoneyData)
        Me.Controls.Add(Me.lstMoneyData)
        Me.Controls.Add(Me.lstCategory)
        Me.Controls.Add(Me.txtCategory)
        Me.Controls.Add(Me.lstOneLinePlanData)
        Me.Controls.Add(Me.txtMainOnePlan)
        Me.Controls.Add(Me.txtOneLinePlanALL)
        Me.Controls.Add(Me.dgvOneMonthData)
        Me.Controls.Add(Me.txtStyleHtmlEx)
        Me.Controls.Add(Me.txtWebFontName)
        Me.Controls.Add(Me.txtHIDFile)
        Me.Controls.Add(Me.txtINIFileData)
        Me.Controls.Add(Me.txtcloverTitle)
        Me.Controls.Add(Me.txtCSSFile)
        Me.Controls.Add(Me.lblWebFamilyName)
        Me.Controls.Add(Me.dgvDisplayDataAll)
        Me.Controls.Add(Me.lstLinkFileName)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.msclover
        Me.MinimumSize = New System.Drawing.Size(500, 440)
        Me.Name = "frmDiary"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "思いつきノート"
        Me.msclover.ResumeLayout(False)
        Me.msclover.PerformLayout()
        Me.ssclover.ResumeLayout(False)
        Me.ssclover.PerformLayout()
        CType(Me.dgvOneMonthData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvDisplayDataAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.myMonthCalendar.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.dgvMainDustbinData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvJoinOneMothData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ttbclover.ResumeLayout(False)
        Me.ttbclover.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
