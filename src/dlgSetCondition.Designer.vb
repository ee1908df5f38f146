<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSetCondition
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.gbOpenDiaryName = New System.Windows.Forms.GroupBox()
        Me.chkOpenDiary = New System.Windows.Forms.CheckBox()
        Me.gbDiaryName = New System.Windows.Forms.GroupBox()
        Me.txtDiaryName = New System.Windows.Forms.TextBox()
        Me.gbWebFontSize = New System.Windows.Forms.GroupBox()
        Me.cobFontSize = New System.Windows.Forms.ComboBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbOpenDiaryName.SuspendLayout()
        Me.gbDiaryName.SuspendLayout()
        Me.gbWebFontSize.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(33, 170)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "決定"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "取り消し"
        '
        'gbOpenDiaryName
        '
        Me.gbOpenDiaryName.Controls.Add(Me.chkOpenDiary)
        Me.gbOpenDiaryName.Location = New System.Drawing.Point(3, 2)
        Me.gbOpenDiaryName.Name = "gbOpenDiaryName"
        Me.gbOpenDiaryName.Size = New System.Drawing.Size(184, 42)
        Me.gbOpenDiaryName.TabIndex = 1
        Me.gbOpenDiaryName.TabStop = False
        Me.gbOpenDiaryName.Text = "開く「思いつきノート」"
        '
        'chkOpenDiary
        '
        Me.chkOpenDiary.AutoSize = True
        Me.chkOpenDiary.Location = New System.Drawing.Point(15, 18)
        Me.chkOpenDiary.Name = "chkOpenDiary"
        Me.chkOpenDiary.Size = New System.Drawing.Size(153, 16)
        Me.chkOpenDiary.TabIndex = 0
        Me.chkOpenDiary.Text = "最後に開いた「ノート」を開く"
        Me.chkOpenDiary.UseVisualStyleBackColor = True
        '
        'gbDiaryName
        '
        Me.gbDiaryName.Controls.Add(Me.txtDiaryName)
        Me.gbDiaryName.Location = New System.Drawing.Point(3, 50)
        Me.gbDiaryName.Name = "gbDiaryName"
        Me.gbDiaryName.Size = New System.Drawing.Size(184, 47)
        Me.gbDiaryName.TabIndex = 2
        Me.gbDiaryName.TabStop = False
        Me.gbDiaryName.Text = "「思いつきノート」の表題設定"
        '
        'txtDiaryName
        '
        Me.txtDiaryName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtDiaryName.Location = New System.Drawing.Point(15, 18)
        Me.txtDiaryName.Name = "txtDiaryName"
        Me.txtDiaryName.Size = New System.Drawing.Size(151, 19)
        Me.txtDiaryName.TabIndex = 0
        '
        'gbWebFontSize
        '
        Me.gbWebFontSize.Controls.Add(Me.cobFontSize)
        Me.gbWebFontSize.Location = New System.Drawing.Point(7, 104)
        Me.gbWebFontSize.Name = "gbWebFontSize"
        Me.gbWebFontSize.Size = New System.Drawing.Size(179, 52)
        Me.gbWebFontSize.TabIndex = 4
        Me.gbWebFontSize.TabStop = False
        Me.gbWebFontSize.Text = "記事のフォントサイズ"
        '
        'cobFontSize
        '
        Me.cobFontSize.FormattingEnabled = True
        Me.cobFontSize.Items.AddRange(New Object() {"8", "9", "12", "16"})
        Me.cobFontSize.Location = New System.Drawing.Point(77, 18)
        Me.cobFontSize.Name = "cobFontSize"
        Me.cobFontSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cobFontSize.Size = New System.Drawing.Size(85, 20)
        Me.cobFontSize.TabIndex = 0
        '
        'dlgSetCondition
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(191, 208)
        Me.Controls.Add(Me.gbWebFontSize)
        Me.Controls.Add(Me.gbDiaryName)
        Me.Controls.Add(Me.gbOpenDiaryName)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgSetCondition"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "「思いつきノート」の設定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.gbOpenDiaryName.ResumeLayout(False)
        Me.gbOpenDiaryName.PerformLayout()
        Me.gbDiaryName.ResumeLayout(False)
        Me.gbDiaryName.PerformLayout()
        Me.gbWebFontSize.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents gbOpenDiaryName As System.Windows.Forms.GroupBox
    Friend WithEvents chkOpenDiary As System.Windows.Forms.CheckBox
    Friend WithEvents gbDiaryName As System.Windows.Forms.GroupBox
    Friend WithEvents txtDiaryName As System.Windows.Forms.TextBox
    Friend WithEvents gbWebFontSize As System.Windows.Forms.GroupBox
    Friend WithEvents cobFontSize As System.Windows.Forms.ComboBox

End Class
