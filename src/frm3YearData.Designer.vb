<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm3YearData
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm3YearData))
        Me.tt3YDD = New System.Windows.Forms.ToolTip(Me.components)
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.dtpDisplayDate = New System.Windows.Forms.DateTimePicker
        Me.lbl2LastYear = New System.Windows.Forms.Label
        Me.gb2LastYear = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btn2LastYearFront = New System.Windows.Forms.Button
        Me.btn2LastYearBack = New System.Windows.Forms.Button
        Me.web2LastYear = New System.Windows.Forms.WebBrowser
        Me.lbl1LastYear = New System.Windows.Forms.Label
        Me.web1LastYear = New System.Windows.Forms.WebBrowser
        Me.gb1LastYear = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btn1LastYearFront = New System.Windows.Forms.Button
        Me.btn1LastYearBack = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.lblLastYear = New System.Windows.Forms.Label
        Me.webLastYear = New System.Windows.Forms.WebBrowser
        Me.gbLastYear = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.btnLastYearFront = New System.Windows.Forms.Button
        Me.btnLastYearBack = New System.Windows.Forms.Button
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.btn1DayBack = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btn1DayFront = New System.Windows.Forms.Button
        Me.gb2LastYear.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.gb1LastYear.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gbLastYear.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(123, 89)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(100, 19)
        Me.TextBox3.TabIndex = 13
        '
        'dtpDisplayDate
        '
        Me.dtpDisplayDate.Location = New System.Drawing.Point(99, 9)
        Me.dtpDisplayDate.Name = "dtpDisplayDate"
        Me.dtpDisplayDate.Size = New System.Drawing.Size(124, 19)
        Me.dtpDisplayDate.TabIndex = 12
        '
        'lbl2LastYear
        '
        Me.lbl2LastYear.AutoSize = True
        Me.lbl2LastYear.Location = New System.Drawing.Point(102, 14)
        Me.lbl2LastYear.Name = "lbl2LastYear"
        Me.lbl2LastYear.Size = New System.Drawing.Size(38, 12)
        Me.lbl2LastYear.TabIndex = 0
        Me.lbl2LastYear.Text = "Label1"
        '
        'gb2LastYear
        '
        Me.gb2LastYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.gb2LastYear.Controls.Add(Me.GroupBox1)
        Me.gb2LastYear.Controls.Add(Me.web2LastYear)
        Me.gb2LastYear.Location = New System.Drawing.Point(1, 2)
        Me.gb2LastYear.Name = "gb2LastYear"
        Me.gb2LastYear.Size = New System.Drawing.Size(331, 494)
        Me.gb2LastYear.TabIndex = 10
        Me.gb2LastYear.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btn2LastYearFront)
        Me.GroupBox1.Controls.Add(Me.btn2LastYearBack)
        Me.GroupBox1.Controls.Add(Me.lbl2LastYear)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(319, 34)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        '
        'btn2LastYearFront
        '
        Me.btn2LastYearFront.Image = CType(resources.GetObject("btn2LastYearFront.Image"), System.Drawing.Image)
        Me.btn2LastYearFront.Location = New System.Drawing.Point(255, 9)
        Me.btn2LastYearFront.Name = "btn2LastYearFront"
        Me.btn2LastYearFront.Size = New System.Drawing.Size(47, 23)
        Me.btn2LastYearFront.TabIndex = 0
        Me.btn2LastYearFront.UseVisualStyleBackColor = True
        '
        'btn2LastYearBack
        '
        Me.btn2LastYearBack.Image = CType(resources.GetObject("btn2LastYearBack.Image"), System.Drawing.Image)
        Me.btn2LastYearBack.Location = New System.Drawing.Point(11, 9)
        Me.btn2LastYearBack.Name = "btn2LastYearBack"
        Me.btn2LastYearBack.Size = New System.Drawing.Size(47, 23)
        Me.btn2LastYearBack.TabIndex = 0
        Me.btn2LastYearBack.UseVisualStyleBackColor = True
        '
        'web2LastYear
        '
        Me.web2LastYear.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.web2LastYear.Location = New System.Drawing.Point(6, 50)
        Me.web2LastYear.MinimumSize = New System.Drawing.Size(20, 20)
        Me.web2LastYear.Name = "web2LastYear"
        Me.web2LastYear.Size = New System.Drawing.Size(319, 442)
        Me.web2LastYear.TabIndex = 0
        '
        'lbl1LastYear
        '
        Me.lbl1LastYear.AutoSize = True
        Me.lbl1LastYear.Location = New System.Drawing.Point(108, 15)
        Me.lbl1LastYear.Name = "lbl1LastYear"
        Me.lbl1LastYear.Size = New System.Drawing.Size(38, 12)
        Me.lbl1LastYear.TabIndex = 0
        Me.lbl1LastYear.Text = "Label1"
        '
        'web1LastYear
        '
        Me.web1LastYear.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.web1LastYear.Location = New System.Drawing.Point(4, 52)
        Me.web1LastYear.MinimumSize = New System.Drawing.Size(20, 20)
        Me.web1LastYear.Name = "web1LastYear"
        Me.web1LastYear.Size = New System.Drawing.Size(319, 441)
        Me.web1LastYear.TabIndex = 0
        '
        'gb1LastYear
        '
        Me.gb1LastYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.gb1LastYear.Controls.Add(Me.GroupBox2)
        Me.gb1LastYear.Controls.Add(Me.web1LastYear)
        Me.gb1LastYear.Location = New System.Drawing.Point(334, 2)
        Me.gb1LastYear.Name = "gb1LastYear"
        Me.gb1LastYear.Size = New System.Drawing.Size(331, 493)
        Me.gb1LastYear.TabIndex = 15
        Me.gb1LastYear.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btn1LastYearFront)
        Me.GroupBox2.Controls.Add(Me.lbl1LastYear)
        Me.GroupBox2.Controls.Add(Me.btn1LastYearBack)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(319, 34)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        '
        'btn1LastYearFront
        '
        Me.btn1LastYearFront.Image = CType(resources.GetObject("btn1LastYearFront.Image"), System.Drawing.Image)
        Me.btn1LastYearFront.Location = New System.Drawing.Point(255, 9)
        Me.btn1LastYearFront.Name = "btn1LastYearFront"
        Me.btn1LastYearFront.Size = New System.Drawing.Size(47, 23)
        Me.btn1LastYearFront.TabIndex = 0
        Me.btn1LastYearFront.UseVisualStyleBackColor = True
        '
        'btn1LastYearBack
        '
        Me.btn1LastYearBack.Image = CType(resources.GetObject("btn1LastYearBack.Image"), System.Drawing.Image)
        Me.btn1LastYearBack.Location = New System.Drawing.Point(11, 9)
        Me.btn1LastYearBack.Name = "btn1LastYearBack"
        Me.btn1LastYearBack.Size = New System.Drawing.Size(47, 23)
        Me.btn1LastYearBack.TabIndex = 0
        Me.btn1LastYearBack.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(358, 125)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 19)
        Me.TextBox1.TabIndex = 14
        '
        'lblLastYear
        '
        Me.lblLastYear.AutoSize = True
        Me.lblLastYear.Location = New System.Drawing.Point(96, 15)
        Me.lblLastYear.Name = "lblLastYear"
        Me.lblLastYear.Size = New System.Drawing.Size(38, 12)
        Me.lblLastYear.TabIndex = 0
        Me.lblLastYear.Text = "Label1"
        '
        'webLastYear
        '
        Me.webLastYear.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.webLastYear.Location = New System.Drawing.Point(6, 52)
        Me.webLastYear.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webLastYear.Name = "webLastYear"
        Me.webLastYear.Size = New System.Drawing.Size(318, 408)
        Me.webLastYear.TabIndex = 0
        '
        'gbLastYear
        '
        Me.gbLastYear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom), System.Windows.Forms.AnchorStyles)
        Me.gbLastYear.Controls.Add(Me.GroupBox3)
        Me.gbLastYear.Controls.Add(Me.webLastYear)
        Me.gbLastYear.Controls.Add(Me.TextBox2)
        Me.gbLastYear.Location = New System.Drawing.Point(670, 39)
        Me.gbLastYear.Name = "gbLastYear"
        Me.gbLastYear.Size = New System.Drawing.Size(331, 460)
        Me.gbLastYear.TabIndex = 20
        Me.gbLastYear.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnLastYearFront)
        Me.GroupBox3.Controls.Add(Me.btnLastYearBack)
        Me.GroupBox3.Controls.Add(Me.lblLastYear)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(319, 34)
        Me.GroupBox3.TabIndex = 17
        Me.GroupBox3.TabStop = False
        '
        'btnLastYearFront
        '
        Me.btnLastYearFront.Image = CType(resources.GetObject("btnLastYearFront.Image"), System.Drawing.Image)
        Me.btnLastYearFront.Location = New System.Drawing.Point(257, 8)
        Me.btnLastYearFront.Name = "btnLastYearFront"
        Me.btnLastYearFront.Size = New System.Drawing.Size(47, 23)
        Me.btnLastYearFront.TabIndex = 0
        Me.btnLastYearFront.UseVisualStyleBackColor = True
        '
        'btnLastYearBack
        '
        Me.btnLastYearBack.Image = CType(resources.GetObject("btnLastYearBack.Image"), System.Drawing.Image)
        Me.btnLastYearBack.Location = New System.Drawing.Point(15, 8)
        Me.btnLastYearBack.Name = "btnLastYearBack"
        Me.btnLastYearBack.Size = New System.Drawing.Size(47, 23)
        Me.btnLastYearBack.TabIndex = 0
        Me.btnLastYearBack.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(33, 125)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(100, 19)
        Me.TextBox2.TabIndex = 14
        '
        'btn1DayBack
        '
        Me.btn1DayBack.Image = CType(resources.GetObject("btn1DayBack.Image"), System.Drawing.Image)
        Me.btn1DayBack.Location = New System.Drawing.Point(15, 8)
        Me.btn1DayBack.Name = "btn1DayBack"
        Me.btn1DayBack.Size = New System.Drawing.Size(47, 23)
        Me.btn1DayBack.TabIndex = 0
        Me.btn1DayBack.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.GroupBox4.Controls.Add(Me.btn1DayFront)
        Me.GroupBox4.Controls.Add(Me.dtpDisplayDate)
        Me.GroupBox4.Controls.Add(Me.btn1DayBack)
        Me.GroupBox4.Location = New System.Drawing.Point(673, -1)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(319, 34)
        Me.GroupBox4.TabIndex = 21
        Me.GroupBox4.TabStop = False
        '
        'btn1DayFront
        '
        Me.btn1DayFront.Image = CType(resources.GetObject("btn1DayFront.Image"), System.Drawing.Image)
        Me.btn1DayFront.Location = New System.Drawing.Point(257, 8)
        Me.btn1DayFront.Name = "btn1DayFront"
        Me.btn1DayFront.Size = New System.Drawing.Size(47, 23)
        Me.btn1DayFront.TabIndex = 0
        Me.btn1DayFront.UseVisualStyleBackColor = True
        '
        'frm3YearData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1004, 496)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.gbLastYear)
        Me.Controls.Add(Me.gb1LastYear)
        Me.Controls.Add(Me.gb2LastYear)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.TextBox3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1012, 400)
        Me.Name = "frm3YearData"
        Me.Text = "3年間のこの日"
        Me.gb2LastYear.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gb1LastYear.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gbLastYear.ResumeLayout(False)
        Me.gbLastYear.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tt3YDD As System.Windows.Forms.ToolTip
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents dtpDisplayDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbl2LastYear As System.Windows.Forms.Label
    Friend WithEvents gb2LastYear As System.Windows.Forms.GroupBox
    Friend WithEvents web2LastYear As System.Windows.Forms.WebBrowser
    Friend WithEvents lbl1LastYear As System.Windows.Forms.Label
    Friend WithEvents web1LastYear As System.Windows.Forms.WebBrowser
    Friend WithEvents gb1LastYear As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents lblLastYear As System.Windows.Forms.Label
    Friend WithEvents webLastYear As System.Windows.Forms.WebBrowser
    Friend WithEvents gbLastYear As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btn2LastYearBack As System.Windows.Forms.Button
    Friend WithEvents btn2LastYearFront As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btn1LastYearFront As System.Windows.Forms.Button
    Friend WithEvents btn1LastYearBack As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnLastYearFront As System.Windows.Forms.Button
    Friend WithEvents btnLastYearBack As System.Windows.Forms.Button
    Friend WithEvents btn1DayBack As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btn1DayFront As System.Windows.Forms.Button
End Class
