' Holds the diary form's state: day and diary data objects, folder and file names shared with
' other forms, holiday-name slots, and the numbering bases for year, month and day entry
' identifiers. The constructor builds the designer controls, and Dispose frees the component
' container before the base form.
Partial Public Class frmDiary
    Inherits System.Windows.Forms.Form

#Region "フィールド変数"

    '日付クラスポインタ
    Private clsDayDate As New classDayData

    '日記データクラスポインタ
    Private clsDiaryData As New classDiaryData

    '他フォームとやり取りするフィールド変数

    Public scloverExeFolderName As String = "" 'cloverのフォルダ名　ボリュームラベル検索時
    Public sDiaryDataFolderName As String = ""  '日記データフォルダ名
    Public sDiaryDataHIDFileName As String = ""  '月暗号化ファイル保存名
    Public scloverINIFileName As String = ""    'cloverINIファイル情報
    ''' <summary>
    ''' A VB array bound of 30 gives 31 slots, indexes 0 through 30.
    ''' </summary>
    Private sHolidayName(30) As String
    Private sAutoRunSW As String = "False"         'cloverカスタム入力デバイスをいれたときに起動

    Private bStartFlag As Boolean = False

    Private sCharCode As String = "Default"

    '年月日データファイルと個別テキストボックス識別cNumber採番するポイント

    Public iYearDataCNumber As Integer = 1000000     '年月日データファイルの各データのCnumber先頭識別⇒現状では100万単位で区分け
    Public iMonthDataCNumber As Integer = 10000       '年月日データファイルの各データのCnumber先頭識別⇒現状では10000単位で区分け
    Public iDayDataCNumber As Integer = 100   '年月日データファイルの各データのCnumber先頭識別⇒現状では100単位で区分け

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' components stays Nothing when the designer added no components, so the check avoids
            ' a null reference.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if components.Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。

End Class
