<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgDisplayPic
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
        Me.picLoadPicData = New System.Windows.Forms.PictureBox()
        Me.lblFileName = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblDataFileFolder = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nudSize = New System.Windows.Forms.NumericUpDown()
        Me.lblOperation = New System.Windows.Forms.Label()
        Me.trbSize = New System.Windows.Forms.TrackBar()
        Me.lblSize = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.lblPicWHSize = New System.Windows.Forms.Label()
        Me.picBoxAutoSize = New System.Windows.Forms.PictureBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnPotoEdit = New System.Windows.Forms.Button()
        CType(Me.picLoadPicData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.picBoxAutoSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picLoadPicData
        '
        Me.picLoadPicData.Location = New System.Drawing.Point(6, 18)
        Me.picLoadPicData.Name = "picLoadPicData"
        Me.picLoadPicData.Size = New System.Drawing.Size(256, 200)
        Me.picLoadPicData.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picLoadPicData.TabIndex = 1
        Me.picLoadPicData.TabStop = False
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.Location = New System.Drawing.Point(189, 28)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(38, 12)
        Me.lblFileName.TabIndex = 2
        Me.lblFileName.Text = "Label1"
        Me.lblFileName.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblDataFileFolder)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.nudSize)
        Me.GroupBox1.Controls.Add(Me.lblOperation)
        Me.GroupBox1.Controls.Add(Me.trbSize)
        Me.GroupBox1.Controls.Add(Me.picLoadPicData)
        Me.GroupBox1.Controls.Add(Me.lblSize)
        Me.GroupBox1.Controls.Add(Me.lblFileName)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 97)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(275, 275)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "取り込み画像"
        '
        'lblDataFileFolder
        '
        Me.lblDataFileFolder.AutoSize = True
        Me.lblDataFileFolder.Location = New System.Drawing.Point(102, 128)
        Me.lblDataFileFolder.Name = "lblDataFileFolder"
        Me.lblDataFileFolder.Size = New System.Drawing.Size(38, 12)
        Me.lblDataFileFolder.TabIndex = 8
        Me.lblDataFileFolder.Text = "Label3"
        Me.lblDataFileFolder.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(256, 245)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 12)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "%"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(189, 224)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 12)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "画像の表示率"
        '
        'nudSize
        '
        Me.nudSize.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nudSize.Location = New System.Drawing.Point(190, 239)
        Me.nudSize.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nudSize.Name = "nudSize"
        Me.nudSize.Size = New System.Drawing.Size(61, 19)
        Me.nudSize.TabIndex = 5
        Me.nudSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudSize.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'lblOperation
        '
        Me.lblOperation.AutoSize = True
        Me.lblOperation.Location = New System.Drawing.Point(122, 48)
        Me.lblOperation.Name = "lblOperation"
        Me.lblOperation.Size = New System.Drawing.Size(38, 12)
        Me.lblOperation.TabIndex = 5
        Me.lblOperation.Text = "Label3"
        Me.lblOperation.Visible = False
        '
        'trbSize
        '
        Me.trbSize.Location = New System.Drawing.Point(6, 224)
        Me.trbSize.Maximum = 20
        Me.trbSize.Name = "trbSize"
        Me.trbSize.Size = New System.Drawing.Size(177, 45)
        Me.trbSize.TabIndex = 3
        Me.trbSize.Value = 10
        '
        'lblSize
        '
        Me.lblSize.AutoSize = True
        Me.lblSize.Location = New System.Drawing.Point(16, 48)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(38, 12)
        Me.lblSize.TabIndex = 4
        Me.lblSize.Text = "Label1"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.Controls.Add(Me.RadioButton2)
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 1)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 87)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "画像の表示率の設定"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(18, 62)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(163, 16)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "実際の大きさのまま（ピクセル）"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(18, 40)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(133, 16)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "自分で比率を設定する"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(18, 18)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(142, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "「clover」に任せる（100%）"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'lblPicWHSize
        '
        Me.lblPicWHSize.AutoSize = True
        Me.lblPicWHSize.Location = New System.Drawing.Point(209, 63)
        Me.lblPicWHSize.Name = "lblPicWHSize"
        Me.lblPicWHSize.Size = New System.Drawing.Size(38, 12)
        Me.lblPicWHSize.TabIndex = 5
        Me.lblPicWHSize.Text = "Label3"
        '
        'picBoxAutoSize
        '
        Me.picBoxAutoSize.Location = New System.Drawing.Point(314, 82)
        Me.picBoxAutoSize.Name = "picBoxAutoSize"
        Me.picBoxAutoSize.Size = New System.Drawing.Size(206, 218)
        Me.picBoxAutoSize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picBoxAutoSize.TabIndex = 7
        Me.picBoxAutoSize.TabStop = False
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(209, 9)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(67, 21)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "決定"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(209, 36)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(67, 21)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "取り消し"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnPotoEdit
        '
        Me.btnPotoEdit.Location = New System.Drawing.Point(209, 78)
        Me.btnPotoEdit.Name = "btnPotoEdit"
        Me.btnPotoEdit.Size = New System.Drawing.Size(67, 21)
        Me.btnPotoEdit.TabIndex = 10
        Me.btnPotoEdit.Text = "写真編集"
        Me.btnPotoEdit.UseVisualStyleBackColor = True
        '
        'dlgDisplayPic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(283, 375)
        Me.Controls.Add(Me.btnPotoEdit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.picBoxAutoSize)
        Me.Controls.Add(Me.lblPicWHSize)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgDisplayPic"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "画像取り込み"
        CType(Me.picLoadPicData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.nudSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.picBoxAutoSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picLoadPicData As System.Windows.Forms.PictureBox
    Friend WithEvents lblFileName As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents trbSize As System.Windows.Forms.TrackBar
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents nudSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents lblOperation As System.Windows.Forms.Label
    Friend WithEvents lblPicWHSize As System.Windows.Forms.Label
    Friend WithEvents picBoxAutoSize As System.Windows.Forms.PictureBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnPotoEdit As System.Windows.Forms.Button
    Friend WithEvents lblDataFileFolder As System.Windows.Forms.Label
End Class
