<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgStartDialog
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgStartDialog))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rabOpenclover = New System.Windows.Forms.RadioButton
        Me.rabNewStart = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnNext = New System.Windows.Forms.Button
        Me.lblSW = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rabNewDiaryFolder = New System.Windows.Forms.RadioButton
        Me.rabOldDiaryFolder = New System.Windows.Forms.RadioButton
        Me.ttAssistBox = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rabOpenclover)
        Me.GroupBox1.Controls.Add(Me.rabNewStart)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 24)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(182, 74)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "「ノート」に関して"
        '
        'rabOpenclover
        '
        Me.rabOpenclover.AutoSize = True
        Me.rabOpenclover.Location = New System.Drawing.Point(16, 40)
        Me.rabOpenclover.Name = "rabOpenclover"
        Me.rabOpenclover.Size = New System.Drawing.Size(141, 16)
        Me.rabOpenclover.TabIndex = 1
        Me.rabOpenclover.TabStop = True
        Me.rabOpenclover.Text = "続きの「ノート」に書きます"
        Me.rabOpenclover.UseVisualStyleBackColor = True
        '
        'rabNewStart
        '
        Me.rabNewStart.AutoSize = True
        Me.rabNewStart.Location = New System.Drawing.Point(16, 18)
        Me.rabNewStart.Name = "rabNewStart"
        Me.rabNewStart.Size = New System.Drawing.Size(140, 16)
        Me.rabNewStart.TabIndex = 0
        Me.rabNewStart.TabStop = True
        Me.rabNewStart.Text = "新しい「ノート」を作ります"
        Me.rabNewStart.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(275, 12)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "「思いつきノート」を使っていただきましてありがとうございます"
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(265, 137)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(55, 24)
        Me.btnNext.TabIndex = 4
        Me.btnNext.Text = "次へ"
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'lblSW
        '
        Me.lblSW.AutoSize = True
        Me.lblSW.Location = New System.Drawing.Point(26, 104)
        Me.lblSW.Name = "lblSW"
        Me.lblSW.Size = New System.Drawing.Size(38, 12)
        Me.lblSW.TabIndex = 5
        Me.lblSW.Text = "Label2"
        Me.lblSW.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(326, 136)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(55, 25)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "閉じる"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rabNewDiaryFolder)
        Me.GroupBox2.Controls.Add(Me.rabOldDiaryFolder)
        Me.GroupBox2.Location = New System.Drawing.Point(200, 24)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(181, 74)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "実行ファイルの位置"
        '
        'rabNewDiaryFolder
        '
        Me.rabNewDiaryFolder.AutoSize = True
        Me.rabNewDiaryFolder.Location = New System.Drawing.Point(15, 40)
        Me.rabNewDiaryFolder.Name = "rabNewDiaryFolder"
        Me.rabNewDiaryFolder.Size = New System.Drawing.Size(141, 16)
        Me.rabNewDiaryFolder.TabIndex = 1
        Me.rabNewDiaryFolder.TabStop = True
        Me.rabNewDiaryFolder.Text = "このバージョンのフォルダで"
        Me.ttAssistBox.SetToolTip(Me.rabNewDiaryFolder, "前の「思いつきノート」の設定ファイルを取り込みます")
        Me.rabNewDiaryFolder.UseVisualStyleBackColor = True
        '
        'rabOldDiaryFolder
        '
        Me.rabOldDiaryFolder.AutoSize = True
        Me.rabOldDiaryFolder.Location = New System.Drawing.Point(15, 18)
        Me.rabOldDiaryFolder.Name = "rabOldDiaryFolder"
        Me.rabOldDiaryFolder.Size = New System.Drawing.Size(135, 16)
        Me.rabOldDiaryFolder.TabIndex = 0
        Me.rabOldDiaryFolder.TabStop = True
        Me.rabOldDiaryFolder.Text = "前バージョンのフォルダで"
        Me.ttAssistBox.SetToolTip(Me.rabOldDiaryFolder, "前の「思いつくノート」に実行ファイルを上書きします")
        Me.rabOldDiaryFolder.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 122)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(296, 12)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "『「ノート」に関して』を選択して『次へ』ボタンをクリックしてください"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(357, 12)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "『続きの「ノート」』を選択された時は「実行ファイルの位置」を選択してください"
        '
        'dlgStartDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(393, 172)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblSW)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgStartDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "「思いつきノート」スタートアシスト"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rabNewStart As System.Windows.Forms.RadioButton
    Friend WithEvents rabOpenclover As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents lblSW As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rabOldDiaryFolder As System.Windows.Forms.RadioButton
    Friend WithEvents rabNewDiaryFolder As System.Windows.Forms.RadioButton
    Friend WithEvents ttAssistBox As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
