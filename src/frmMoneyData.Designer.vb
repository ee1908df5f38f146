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
        'frmMoneyData
        '
        Me.Controls.Add(Me.lblcloverDataFolder)
        Me.Controls.Add(Me.lblCharcode)
        Me.Name = "frmMoneyData"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblcloverDataFolder As System.Windows.Forms.Label
    Friend WithEvents lblCharcode As System.Windows.Forms.Label
End Class
