<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMoneyData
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
        Me.lblcloverDataFolder = New System.Windows.Forms.Label()
        Me.lblCharcode = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpMoneyDate = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cobMoneyItem = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cobShopName = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.rbIncome = New System.Windows.Forms.RadioButton()
        Me.rbExpense = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtMemo = New System.Windows.Forms.TextBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.dgvMoneyData = New System.Windows.Forms.DataGridView()
        Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colShop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIncome = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colExpense = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMemo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblBalance = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        CType(Me.dgvMoneyData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblcloverDataFolder
        '
        Me.lblcloverDataFolder.Name = "lblcloverDataFolder"
        Me.lblcloverDataFolder.Visible = False
        '
        'lblCharcode
        '
        Me.lblCharcode.Name = "lblCharcode"
        Me.lblCharcode.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "日付"
        '
        'dtpMoneyDate
        '
        Me.dtpMoneyDate.Location = New System.Drawing.Point(50, 12)
        Me.dtpMoneyDate.Name = "dtpMoneyDate"
        Me.dtpMoneyDate.Size = New System.Drawing.Size(140, 19)
        Me.dtpMoneyDate.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(205, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "項目"
        '
        'cobMoneyItem
        '
        Me.cobMoneyItem.FormattingEnabled = True
        Me.cobMoneyItem.Location = New System.Drawing.Point(240, 12)
        Me.cobMoneyItem.Name = "cobMoneyItem"
        Me.cobMoneyItem.Size = New System.Drawing.Size(130, 20)
        Me.cobMoneyItem.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(385, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "お店"
        '
        'cobShopName
        '
        Me.cobShopName.FormattingEnabled = True
        Me.cobShopName.Location = New System.Drawing.Point(420, 12)
        Me.cobShopName.Name = "cobShopName"
        Me.cobShopName.Size = New System.Drawing.Size(130, 20)
        Me.cobShopName.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "金額"
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(50, 40)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(90, 19)
        Me.txtAmount.TabIndex = 7
        Me.txtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'rbIncome
        '
        Me.rbIncome.AutoSize = True
        Me.rbIncome.Location = New System.Drawing.Point(146, 41)
        Me.rbIncome.Name = "rbIncome"
        Me.rbIncome.Size = New System.Drawing.Size(47, 16)
        Me.rbIncome.TabIndex = 8
        Me.rbIncome.Text = "収入"
        Me.rbIncome.UseVisualStyleBackColor = True
        '
        'rbExpense
        '
        Me.rbExpense.AutoSize = True
        Me.rbExpense.Checked = True
        Me.rbExpense.Location = New System.Drawing.Point(196, 41)
        Me.rbExpense.Name = "rbExpense"
        Me.rbExpense.Size = New System.Drawing.Size(47, 16)
        Me.rbExpense.TabIndex = 9
        Me.rbExpense.TabStop = True
        Me.rbExpense.Text = "支出"
        Me.rbExpense.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(250, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 12)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "メモ"
        '
        'txtMemo
        '
        Me.txtMemo.Location = New System.Drawing.Point(280, 40)
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(270, 19)
        Me.txtMemo.TabIndex = 11
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(565, 10)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 12
        Me.btnAdd.Text = "追加"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(565, 38)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 13
        Me.btnDelete.Text = "削除"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'dgvMoneyData
        '
        Me.dgvMoneyData.AllowUserToAddRows = False
        Me.dgvMoneyData.AllowUserToDeleteRows = False
        Me.dgvMoneyData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvMoneyData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMoneyData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDate, Me.colItem, Me.colShop, Me.colIncome, Me.colExpense, Me.colMemo})
        Me.dgvMoneyData.Location = New System.Drawing.Point(12, 70)
        Me.dgvMoneyData.MultiSelect = False
        Me.dgvMoneyData.Name = "dgvMoneyData"
        Me.dgvMoneyData.ReadOnly = True
        Me.dgvMoneyData.RowHeadersVisible = False
        Me.dgvMoneyData.RowTemplate.Height = 21
        Me.dgvMoneyData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMoneyData.Size = New System.Drawing.Size(628, 300)
        Me.dgvMoneyData.TabIndex = 14
        '
        'colDate
        '
        Me.colDate.HeaderText = "日付"
        Me.colDate.Name = "colDate"
        Me.colDate.ReadOnly = True
        Me.colDate.Width = 80
        '
        'colItem
        '
        Me.colItem.HeaderText = "項目"
        Me.colItem.Name = "colItem"
        Me.colItem.ReadOnly = True
        '
        'colShop
        '
        Me.colShop.HeaderText = "お店"
        Me.colShop.Name = "colShop"
        Me.colShop.ReadOnly = True
        '
        'colIncome
        '
        Me.colIncome.HeaderText = "収入"
        Me.colIncome.Name = "colIncome"
        Me.colIncome.ReadOnly = True
        Me.colIncome.Width = 70
        '
        'colExpense
        '
        Me.colExpense.HeaderText = "支出"
        Me.colExpense.Name = "colExpense"
        Me.colExpense.ReadOnly = True
        Me.colExpense.Width = 70
        '
        'colMemo
        '
        Me.colMemo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colMemo.HeaderText = "メモ"
        Me.colMemo.Name = "colMemo"
        Me.colMemo.ReadOnly = True
        '
        'lblBalance
        '
        Me.lblBalance.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblBalance.AutoSize = True
        Me.lblBalance.Location = New System.Drawing.Point(12, 382)
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Size = New System.Drawing.Size(0, 12)
        Me.lblBalance.TabIndex = 15
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(565, 377)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 16
        Me.btnClose.Text = "閉じる"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmMoneyData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(652, 410)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblBalance)
        Me.Controls.Add(Me.dgvMoneyData)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtMemo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.rbExpense)
        Me.Controls.Add(Me.rbIncome)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cobShopName)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cobMoneyItem)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.dtpMoneyDate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblcloverDataFolder)
        Me.Controls.Add(Me.lblCharcode)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(668, 300)
        Me.Name = "frmMoneyData"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "おこづかい帳"
        CType(Me.dgvMoneyData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblcloverDataFolder As System.Windows.Forms.Label
    Friend WithEvents lblCharcode As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpMoneyDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cobMoneyItem As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cobShopName As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents rbIncome As System.Windows.Forms.RadioButton
    Friend WithEvents rbExpense As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents dgvMoneyData As System.Windows.Forms.DataGridView
    Friend WithEvents colDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colItem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colShop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIncome As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colExpense As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMemo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblBalance As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
