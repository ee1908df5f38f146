<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgWebFontName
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
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.rbmonospace = New System.Windows.Forms.RadioButton
        Me.rbfantasy = New System.Windows.Forms.RadioButton
        Me.rbcursive = New System.Windows.Forms.RadioButton
        Me.rbsans = New System.Windows.Forms.RadioButton
        Me.rbserif = New System.Windows.Forms.RadioButton
        Me.rbnon = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rbMeiryo = New System.Windows.Forms.RadioButton
        Me.rbMSPMintyou = New System.Windows.Forms.RadioButton
        Me.rbMSPGothic = New System.Windows.Forms.RadioButton
        Me.rbMSMintyou = New System.Windows.Forms.RadioButton
        Me.rbMSGothic = New System.Windows.Forms.RadioButton
        Me.rbMSIUGothic = New System.Windows.Forms.RadioButton
        Me.lblFontName = New System.Windows.Forms.Label
        Me.lblFamilyName = New System.Windows.Forms.Label
        Me.rbfnon = New System.Windows.Forms.RadioButton
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(209, 163)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(60, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "決定"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(275, 164)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(66, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "取消"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.rbmonospace)
        Me.GroupBox1.Controls.Add(Me.rbfantasy)
        Me.GroupBox1.Controls.Add(Me.rbcursive)
        Me.GroupBox1.Controls.Add(Me.rbsans)
        Me.GroupBox1.Controls.Add(Me.rbserif)
        Me.GroupBox1.Controls.Add(Me.rbnon)
        Me.GroupBox1.Location = New System.Drawing.Point(165, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(182, 155)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ファミリー名"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Location = New System.Drawing.Point(92, 33)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(84, 116)
        Me.Panel1.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 97)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 12)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "(等幅フォント）"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(3, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 12)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "（明朝体系）"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 74)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(77, 12)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "（装飾文字系）"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 12)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "(ゴシック体系）"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 53)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(63, 12)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "(筆記体系）"
        '
        'rbmonospace
        '
        Me.rbmonospace.AutoSize = True
        Me.rbmonospace.Location = New System.Drawing.Point(6, 126)
        Me.rbmonospace.Name = "rbmonospace"
        Me.rbmonospace.Size = New System.Drawing.Size(80, 16)
        Me.rbmonospace.TabIndex = 5
        Me.rbmonospace.TabStop = True
        Me.rbmonospace.Text = "monospace"
        Me.rbmonospace.UseVisualStyleBackColor = True
        '
        'rbfantasy
        '
        Me.rbfantasy.AutoSize = True
        Me.rbfantasy.Location = New System.Drawing.Point(6, 105)
        Me.rbfantasy.Name = "rbfantasy"
        Me.rbfantasy.Size = New System.Drawing.Size(61, 16)
        Me.rbfantasy.TabIndex = 4
        Me.rbfantasy.TabStop = True
        Me.rbfantasy.Text = "fantasy"
        Me.rbfantasy.UseVisualStyleBackColor = True
        '
        'rbcursive
        '
        Me.rbcursive.AutoSize = True
        Me.rbcursive.Location = New System.Drawing.Point(6, 84)
        Me.rbcursive.Name = "rbcursive"
        Me.rbcursive.Size = New System.Drawing.Size(60, 16)
        Me.rbcursive.TabIndex = 3
        Me.rbcursive.TabStop = True
        Me.rbcursive.Text = "cursive"
        Me.rbcursive.UseVisualStyleBackColor = True
        '
        'rbsans
        '
        Me.rbsans.AutoSize = True
        Me.rbsans.Location = New System.Drawing.Point(6, 63)
        Me.rbsans.Name = "rbsans"
        Me.rbsans.Size = New System.Drawing.Size(82, 16)
        Me.rbsans.TabIndex = 2
        Me.rbsans.TabStop = True
        Me.rbsans.Text = "sans-serif"
        Me.rbsans.UseVisualStyleBackColor = True
        '
        'rbserif
        '
        Me.rbserif.AutoSize = True
        Me.rbserif.Location = New System.Drawing.Point(6, 42)
        Me.rbserif.Name = "rbserif"
        Me.rbserif.Size = New System.Drawing.Size(52, 16)
        Me.rbserif.TabIndex = 1
        Me.rbserif.TabStop = True
        Me.rbserif.Text = "serif"
        Me.rbserif.UseVisualStyleBackColor = True
        '
        'rbnon
        '
        Me.rbnon.AutoSize = True
        Me.rbnon.Location = New System.Drawing.Point(6, 21)
        Me.rbnon.Name = "rbnon"
        Me.rbnon.Size = New System.Drawing.Size(44, 16)
        Me.rbnon.TabIndex = 0
        Me.rbnon.TabStop = True
        Me.rbnon.Text = "無し"
        Me.rbnon.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbfnon)
        Me.GroupBox2.Controls.Add(Me.rbMeiryo)
        Me.GroupBox2.Controls.Add(Me.rbMSPMintyou)
        Me.GroupBox2.Controls.Add(Me.rbMSPGothic)
        Me.GroupBox2.Controls.Add(Me.rbMSMintyou)
        Me.GroupBox2.Controls.Add(Me.rbMSGothic)
        Me.GroupBox2.Controls.Add(Me.rbMSIUGothic)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(155, 155)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "フォント名"
        '
        'rbMeiryo
        '
        Me.rbMeiryo.AutoSize = True
        Me.rbMeiryo.Location = New System.Drawing.Point(6, 129)
        Me.rbMeiryo.Name = "rbMeiryo"
        Me.rbMeiryo.Size = New System.Drawing.Size(56, 16)
        Me.rbMeiryo.TabIndex = 5
        Me.rbMeiryo.TabStop = True
        Me.rbMeiryo.Text = "メイリオ"
        Me.rbMeiryo.UseVisualStyleBackColor = True
        '
        'rbMSPMintyou
        '
        Me.rbMSPMintyou.AutoSize = True
        Me.rbMSPMintyou.Location = New System.Drawing.Point(6, 111)
        Me.rbMSPMintyou.Name = "rbMSPMintyou"
        Me.rbMSPMintyou.Size = New System.Drawing.Size(78, 16)
        Me.rbMSPMintyou.TabIndex = 4
        Me.rbMSPMintyou.TabStop = True
        Me.rbMSPMintyou.Text = "M S P明朝"
        Me.rbMSPMintyou.UseVisualStyleBackColor = True
        '
        'rbMSPGothic
        '
        Me.rbMSPGothic.AutoSize = True
        Me.rbMSPGothic.Location = New System.Drawing.Point(6, 93)
        Me.rbMSPGothic.Name = "rbMSPGothic"
        Me.rbMSPGothic.Size = New System.Drawing.Size(84, 16)
        Me.rbMSPGothic.TabIndex = 3
        Me.rbMSPGothic.TabStop = True
        Me.rbMSPGothic.Text = "MS Pゴシック"
        Me.rbMSPGothic.UseVisualStyleBackColor = True
        '
        'rbMSMintyou
        '
        Me.rbMSMintyou.AutoSize = True
        Me.rbMSMintyou.Location = New System.Drawing.Point(6, 75)
        Me.rbMSMintyou.Name = "rbMSMintyou"
        Me.rbMSMintyou.Size = New System.Drawing.Size(71, 16)
        Me.rbMSMintyou.TabIndex = 2
        Me.rbMSMintyou.TabStop = True
        Me.rbMSMintyou.Text = "M S 明朝"
        Me.rbMSMintyou.UseVisualStyleBackColor = True
        '
        'rbMSGothic
        '
        Me.rbMSGothic.AutoSize = True
        Me.rbMSGothic.Location = New System.Drawing.Point(6, 57)
        Me.rbMSGothic.Name = "rbMSGothic"
        Me.rbMSGothic.Size = New System.Drawing.Size(81, 16)
        Me.rbMSGothic.TabIndex = 1
        Me.rbMSGothic.TabStop = True
        Me.rbMSGothic.Text = "M S ゴシック"
        Me.rbMSGothic.UseVisualStyleBackColor = True
        '
        'rbMSIUGothic
        '
        Me.rbMSIUGothic.AutoSize = True
        Me.rbMSIUGothic.Location = New System.Drawing.Point(6, 39)
        Me.rbMSIUGothic.Name = "rbMSIUGothic"
        Me.rbMSIUGothic.Size = New System.Drawing.Size(91, 16)
        Me.rbMSIUGothic.TabIndex = 0
        Me.rbMSIUGothic.TabStop = True
        Me.rbMSIUGothic.Text = "MS UI Gothic"
        Me.rbMSIUGothic.UseVisualStyleBackColor = True
        '
        'lblFontName
        '
        Me.lblFontName.AutoSize = True
        Me.lblFontName.Location = New System.Drawing.Point(12, 212)
        Me.lblFontName.Name = "lblFontName"
        Me.lblFontName.Size = New System.Drawing.Size(38, 12)
        Me.lblFontName.TabIndex = 4
        Me.lblFontName.Text = "Label6"
        '
        'lblFamilyName
        '
        Me.lblFamilyName.AutoSize = True
        Me.lblFamilyName.Location = New System.Drawing.Point(92, 212)
        Me.lblFamilyName.Name = "lblFamilyName"
        Me.lblFamilyName.Size = New System.Drawing.Size(38, 12)
        Me.lblFamilyName.TabIndex = 5
        Me.lblFamilyName.Text = "Label7"
        '
        'rbfnon
        '
        Me.rbfnon.AutoSize = True
        Me.rbfnon.Location = New System.Drawing.Point(6, 21)
        Me.rbfnon.Name = "rbfnon"
        Me.rbfnon.Size = New System.Drawing.Size(44, 16)
        Me.rbfnon.TabIndex = 6
        Me.rbfnon.TabStop = True
        Me.rbfnon.Text = "無し"
        Me.rbfnon.UseVisualStyleBackColor = True
        '
        'dlgWebFontName
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(355, 198)
        Me.Controls.Add(Me.lblFamilyName)
        Me.Controls.Add(Me.lblFontName)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgWebFontName"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "本文のフォント設定"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbmonospace As System.Windows.Forms.RadioButton
    Friend WithEvents rbfantasy As System.Windows.Forms.RadioButton
    Friend WithEvents rbcursive As System.Windows.Forms.RadioButton
    Friend WithEvents rbsans As System.Windows.Forms.RadioButton
    Friend WithEvents rbserif As System.Windows.Forms.RadioButton
    Friend WithEvents rbnon As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbMSPMintyou As System.Windows.Forms.RadioButton
    Friend WithEvents rbMSPGothic As System.Windows.Forms.RadioButton
    Friend WithEvents rbMSMintyou As System.Windows.Forms.RadioButton
    Friend WithEvents rbMSGothic As System.Windows.Forms.RadioButton
    Friend WithEvents rbMSIUGothic As System.Windows.Forms.RadioButton
    Friend WithEvents lblFontName As System.Windows.Forms.Label
    Friend WithEvents lblFamilyName As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents rbMeiryo As System.Windows.Forms.RadioButton
    Friend WithEvents rbfnon As System.Windows.Forms.RadioButton
End Class
