<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgPassword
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
        Me.lblHIDFileFolder = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblHIDFileFolder
        '
        Me.lblHIDFileFolder.Name = "lblHIDFileFolder"
        Me.lblHIDFileFolder.Visible = False
        '
        'dlgPassword
        '
        Me.Controls.Add(Me.lblHIDFileFolder)
        Me.Name = "dlgPassword"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblHIDFileFolder As System.Windows.Forms.Label
End Class
