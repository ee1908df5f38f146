<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgCheckListBox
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
        Me.clbSelectData = New System.Windows.Forms.CheckedListBox()
        Me.lblSelectOperation = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkAllData = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblPicFolderName = New System.Windows.Forms.Label()
        Me.picSelectPic = New System.Windows.Forms.PictureBox()
        Me.lblDisplayPicFolder = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtUraDayColorData = New System.Windows.Forms.TextBox()
        Me.txtUraOneLinePlan = New System.Windows.Forms.TextBox()
        CType(Me.picSelectPic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'clbSelectData
        '
        Me.clbSelectData.FormattingEnabled = True
        Me.clbSelectData.Location = New System.Drawing.Point(12, 19)
        Me.clbSelectData.Name = "clbSelectData"
        Me.clbSelectData.Size = New System.Drawing.Size(143, 144)
        Me.clbSelectData.TabIndex = 1
        '
        'lblSelectOperation
        '
        Me.lblSelectOperation.AutoSize = True
        Me.lblSelectOperation.Location = New System.Drawing.Point(24, 196)
        Me.lblSelectOperation.Name = "lblSelectOperation"
        Me.lblSelectOperation.Size = New System.Drawing.Size(38, 12)
        Me.lblSelectOperation.TabIndex = 2
        Me.lblSelectOperation.Text = "Label1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(156, 12)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "削除する項目を選択してください"
        '
        'chkAllData
        '
        Me.chkAllData.AutoSize = True
        Me.chkAllData.Location = New System.Drawing.Point(12, 169)
        Me.chkAllData.Name = "chkAllData"
        Me.chkAllData.Size = New System.Drawing.Size(151, 16)
        Me.chkAllData.TabIndex = 4
        Me.chkAllData.Text = "すべての項目の選択/解除"
        Me.chkAllData.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(12, 191)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(69, 23)
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "決定"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(86, 191)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(69, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "取り消し"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblPicFolderName
        '
        Me.lblPicFolderName.AutoSize = True
        Me.lblPicFolderName.Location = New System.Drawing.Point(305, 19)
        Me.lblPicFolderName.Name = "lblPicFolderName"
        Me.lblPicFolderName.Size = New System.Drawing.Size(38, 12)
        Me.lblPicFolderName.TabIndex = 7
        Me.lblPicFolderName.Text = "Label2"
        '
        'picSelectPic
        '
        Me.picSelectPic.Location = New System.Drawing.Point(185, 48)
        Me.picSelectPic.Name = "picSelectPic"
        Me.picSelectPic.Size = New System.Drawing.Size(201, 166)
        Me.picSelectPic.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSelectPic.TabIndex = 8
        Me.picSelectPic.TabStop = False
        '
        'lblDisplayPicFolder
        '
        Me.lblDisplayPicFolder.AutoSize = True
        Me.lblDisplayPicFolder.Location = New System.Drawing.Point(193, 33)
        Me.lblDisplayPicFolder.Name = "lblDisplayPicFolder"
        Me.lblDisplayPicFolder.Size = New System.Drawing.Size(38, 12)
        Me.lblDisplayPicFolder.TabIndex = 9
        Me.lblDisplayPicFolder.Text = "Label2"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(193, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 12)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "画像の保存フォルダー名"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(183, 221)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(219, 12)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "画像表示：画像ファイル名をクリックしてください"
        '
        'txtUraDayColorData
        '
        Me.txtUraDayColorData.Location = New System.Drawing.Point(223, 109)
        Me.txtUraDayColorData.Multiline = True
        Me.txtUraDayColorData.Name = "txtUraDayColorData"
        Me.txtUraDayColorData.Size = New System.Drawing.Size(100, 63)
        Me.txtUraDayColorData.TabIndex = 12
        '
        'txtUraOneLinePlan
        '
        Me.txtUraOneLinePlan.Location = New System.Drawing.Point(41, 122)
        Me.txtUraOneLinePlan.Multiline = True
        Me.txtUraOneLinePlan.Name = "txtUraOneLinePlan"
        Me.txtUraOneLinePlan.Size = New System.Drawing.Size(100, 26)
        Me.txtUraOneLinePlan.TabIndex = 14
        '
        'dlgCheckListBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(171, 222)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblDisplayPicFolder)
        Me.Controls.Add(Me.picSelectPic)
        Me.Controls.Add(Me.lblPicFolderName)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chkAllData)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblSelectOperation)
        Me.Controls.Add(Me.clbSelectData)
        Me.Controls.Add(Me.txtUraDayColorData)
        Me.Controls.Add(Me.txtUraOneLinePlan)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgCheckListBox"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "消去項目を抽出"
        CType(Me.picSelectPic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents clbSelectData As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblSelectOperation As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkAllData As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblPicFolderName As System.Windows.Forms.Label
    Friend WithEvents picSelectPic As System.Windows.Forms.PictureBox
    Friend WithEvents lblDisplayPicFolder As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtUraDayColorData As System.Windows.Forms.TextBox
    Friend WithEvents txtUraOneLinePlan As System.Windows.Forms.TextBox
End Class
