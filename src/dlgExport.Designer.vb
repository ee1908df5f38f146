<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgExport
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtExportStyle = New System.Windows.Forms.TextBox
        Me.cmbExportStyle = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPreView = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.btnExport = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtSimpleStyle = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 123)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "プレビュー"
        '
        'txtExportStyle
        '
        Me.txtExportStyle.Location = New System.Drawing.Point(12, 43)
        Me.txtExportStyle.Multiline = True
        Me.txtExportStyle.Name = "txtExportStyle"
        Me.txtExportStyle.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtExportStyle.Size = New System.Drawing.Size(338, 77)
        Me.txtExportStyle.TabIndex = 2
        '
        'cmbExportStyle
        '
        Me.cmbExportStyle.FormattingEnabled = True
        Me.cmbExportStyle.Items.AddRange(New Object() {"シンプル.txt", "点線区切り.txt", "2重線区切り.txt"})
        Me.cmbExportStyle.Location = New System.Drawing.Point(104, 3)
        Me.cmbExportStyle.Name = "cmbExportStyle"
        Me.cmbExportStyle.Size = New System.Drawing.Size(121, 20)
        Me.cmbExportStyle.TabIndex = 3
        Me.cmbExportStyle.Text = "シンプル.txt"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "出力形式選択"
        '
        'txtPreView
        '
        Me.txtPreView.Enabled = False
        Me.txtPreView.Location = New System.Drawing.Point(11, 138)
        Me.txtPreView.Multiline = True
        Me.txtPreView.Name = "txtPreView"
        Me.txtPreView.Size = New System.Drawing.Size(338, 177)
        Me.txtPreView.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "出力形式"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(193, 321)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 23)
        Me.btnExport.TabIndex = 7
        Me.btnExport.Text = "書き出し"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(274, 321)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "取り消し"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'txtSimpleStyle
        '
        Me.txtSimpleStyle.Location = New System.Drawing.Point(179, 57)
        Me.txtSimpleStyle.Multiline = True
        Me.txtSimpleStyle.Name = "txtSimpleStyle"
        Me.txtSimpleStyle.Size = New System.Drawing.Size(125, 51)
        Me.txtSimpleStyle.TabIndex = 9
        Me.txtSimpleStyle.Text = "@title --- @date" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "@content" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'dlgExport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(361, 350)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.txtPreView)
        Me.Controls.Add(Me.cmbExportStyle)
        Me.Controls.Add(Me.txtExportStyle)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSimpleStyle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgExport"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "テキスト形式で出力（エクスポート）"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtExportStyle As System.Windows.Forms.TextBox
    Friend WithEvents cmbExportStyle As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPreView As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtSimpleStyle As System.Windows.Forms.TextBox
End Class
