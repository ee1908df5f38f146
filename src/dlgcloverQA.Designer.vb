<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgcloverQA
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgcloverQA))
        Me.wbcloverQA = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'wbcloverQA
        '
        Me.wbcloverQA.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbcloverQA.Location = New System.Drawing.Point(0, 0)
        Me.wbcloverQA.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbcloverQA.Name = "wbcloverQA"
        Me.wbcloverQA.Size = New System.Drawing.Size(714, 291)
        Me.wbcloverQA.TabIndex = 0
        '
        'dlgcloverQA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(714, 291)
        Me.Controls.Add(Me.wbcloverQA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgcloverQA"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "「思いつきノート」のQ&A"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wbcloverQA As System.Windows.Forms.WebBrowser
End Class
