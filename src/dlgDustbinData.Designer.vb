<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgDustbinData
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgDustbinData))
        Me.wbDustbin = New System.Windows.Forms.WebBrowser()
        Me.lblDiaryDataFolder = New System.Windows.Forms.Label()
        Me.txtDustbinData = New System.Windows.Forms.TextBox()
        Me.dgvDustbinData = New System.Windows.Forms.DataGridView()
        Me.tsDustbin = New System.Windows.Forms.ToolStrip()
        Me.tsbBack = New System.Windows.Forms.ToolStripButton()
        Me.tsbNext = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslRevive = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tlsOneDataDel = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslAllShredde = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.tslClose = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.txtOneMonthDateData = New System.Windows.Forms.TextBox()
        Me.ssDustbin = New System.Windows.Forms.StatusStrip()
        Me.tsslDustbinDataCount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblCharCode = New System.Windows.Forms.Label()
        CType(Me.dgvDustbinData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tsDustbin.SuspendLayout()
        Me.ssDustbin.SuspendLayout()
        Me.SuspendLayout()
        '
        'wbDustbin
        '
        Me.wbDustbin.Location = New System.Drawing.Point(0, 25)
        Me.wbDustbin.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbDustbin.Name = "wbDustbin"
        Me.wbDustbin.Size = New System.Drawing.Size(466, 272)
        Me.wbDustbin.TabIndex = 0
        '
        'lblDiaryDataFolder
        '
        Me.lblDiaryDataFolder.AutoSize = True
        Me.lblDiaryDataFolder.Location = New System.Drawing.Point(61, 50)
        Me.lblDiaryDataFolder.Name = "lblDiaryDataFolder"
        Me.lblDiaryDataFolder.Size = New System.Drawing.Size(38, 12)
        Me.lblDiaryDataFolder.TabIndex = 5
        Me.lblDiaryDataFolder.Text = "Label1"
        '
        'txtDustbinData
        '
        Me.txtDustbinData.Location = New System.Drawing.Point(236, 138)
        Me.txtDustbinData.Multiline = True
        Me.txtDustbinData.Name = "txtDustbinData"
        Me.txtDustbinData.Size = New System.Drawing.Size(135, 38)
        Me.txtDustbinData.TabIndex = 4
        '
        'dgvDustbinData
        '
        Me.dgvDustbinData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDustbinData.Location = New System.Drawing.Point(72, 182)
        Me.dgvDustbinData.Name = "dgvDustbinData"
        Me.dgvDustbinData.RowTemplate.Height = 21
        Me.dgvDustbinData.Size = New System.Drawing.Size(299, 115)
        Me.dgvDustbinData.TabIndex = 3
        '
        'tsDustbin
        '
        Me.tsDustbin.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbBack, Me.tsbNext, Me.ToolStripSeparator1, Me.tslRevive, Me.ToolStripSeparator2, Me.tlsOneDataDel, Me.ToolStripSeparator5, Me.tslAllShredde, Me.ToolStripSeparator3, Me.tslClose, Me.ToolStripSeparator4})
        Me.tsDustbin.Location = New System.Drawing.Point(0, 0)
        Me.tsDustbin.Name = "tsDustbin"
        Me.tsDustbin.Size = New System.Drawing.Size(466, 25)
        Me.tsDustbin.TabIndex = 2
        Me.tsDustbin.Text = "ToolStrip1"
        '
        'tsbBack
        '
        Me.tsbBack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbBack.Image = CType(resources.GetObject("tsbBack.Image"), System.Drawing.Image)
        Me.tsbBack.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbBack.Name = "tsbBack"
        Me.tsbBack.Size = New System.Drawing.Size(23, 22)
        Me.tsbBack.Text = "前の記事へ移動します"
        '
        'tsbNext
        '
        Me.tsbNext.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsbNext.Image = CType(resources.GetObject("tsbNext.Image"), System.Drawing.Image)
        Me.tsbNext.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbNext.Name = "tsbNext"
        Me.tsbNext.Size = New System.Drawing.Size(23, 22)
        Me.tsbNext.Text = "次の記事へ移動します"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tslRevive
        '
        Me.tslRevive.Name = "tslRevive"
        Me.tslRevive.Size = New System.Drawing.Size(92, 22)
        Me.tslRevive.Text = "この記事を戻す"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tlsOneDataDel
        '
        Me.tlsOneDataDel.Name = "tlsOneDataDel"
        Me.tlsOneDataDel.Size = New System.Drawing.Size(92, 22)
        Me.tlsOneDataDel.Text = "この記事を削除"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'tslAllShredde
        '
        Me.tslAllShredde.Name = "tslAllShredde"
        Me.tslAllShredde.Size = New System.Drawing.Size(80, 22)
        Me.tslAllShredde.Text = "すべてを削除"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'tslClose
        '
        Me.tslClose.Name = "tslClose"
        Me.tslClose.Size = New System.Drawing.Size(44, 22)
        Me.tslClose.Text = "閉じる"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'txtOneMonthDateData
        '
        Me.txtOneMonthDateData.Location = New System.Drawing.Point(25, 72)
        Me.txtOneMonthDateData.Multiline = True
        Me.txtOneMonthDateData.Name = "txtOneMonthDateData"
        Me.txtOneMonthDateData.Size = New System.Drawing.Size(147, 102)
        Me.txtOneMonthDateData.TabIndex = 12
        '
        'ssDustbin
        '
        Me.ssDustbin.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslDustbinDataCount})
        Me.ssDustbin.Location = New System.Drawing.Point(0, 298)
        Me.ssDustbin.Name = "ssDustbin"
        Me.ssDustbin.Size = New System.Drawing.Size(466, 23)
        Me.ssDustbin.TabIndex = 13
        Me.ssDustbin.Text = "StatusStrip1"
        '
        'tsslDustbinDataCount
        '
        Me.tsslDustbinDataCount.Name = "tsslDustbinDataCount"
        Me.tsslDustbinDataCount.Size = New System.Drawing.Size(136, 18)
        Me.tsslDustbinDataCount.Text = "ToolStripStatusLabel1"
        '
        'lblCharCode
        '
        Me.lblCharCode.AutoSize = True
        Me.lblCharCode.Location = New System.Drawing.Point(261, 141)
        Me.lblCharCode.Name = "lblCharCode"
        Me.lblCharCode.Size = New System.Drawing.Size(42, 12)
        Me.lblCharCode.TabIndex = 14
        Me.lblCharCode.Text = "Default"
        '
        'dlgDustbinData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(466, 321)
        Me.Controls.Add(Me.ssDustbin)
        Me.Controls.Add(Me.wbDustbin)
        Me.Controls.Add(Me.dgvDustbinData)
        Me.Controls.Add(Me.txtOneMonthDateData)
        Me.Controls.Add(Me.txtDustbinData)
        Me.Controls.Add(Me.tsDustbin)
        Me.Controls.Add(Me.lblDiaryDataFolder)
        Me.Controls.Add(Me.lblCharCode)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgDustbinData"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "削除した文書"
        CType(Me.dgvDustbinData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tsDustbin.ResumeLayout(False)
        Me.tsDustbin.PerformLayout()
        Me.ssDustbin.ResumeLayout(False)
        Me.ssDustbin.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tsDustbin As System.Windows.Forms.ToolStrip
    Friend WithEvents dgvDustbinData As System.Windows.Forms.DataGridView
    Friend WithEvents wbDustbin As System.Windows.Forms.WebBrowser
    Friend WithEvents txtDustbinData As System.Windows.Forms.TextBox
    Friend WithEvents lblDiaryDataFolder As System.Windows.Forms.Label
    Friend WithEvents tsbBack As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslRevive As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslAllShredde As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tslClose As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtOneMonthDateData As System.Windows.Forms.TextBox
    Friend WithEvents ssDustbin As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslDustbinDataCount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tlsOneDataDel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblCharCode As System.Windows.Forms.Label

End Class
