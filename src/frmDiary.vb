Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDiary
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the form's designer component container; as an IContainer it can group components so
    ''' they are disposed together, and like any field without an initializer it is Nothing until
    ''' assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Every control and component below is declared WithEvents, so any method in this partial
    ''' class whose Handles clause names the field is attached to it automatically. Assigning a
    ''' different instance to the field detaches those handlers from the old object and attaches
    ''' them to the new one. Friend scope lets other types in the same assembly reach these controls
    ''' directly.
    ''' </summary>
    Friend WithEvents msclover As MenuStrip
    Friend WithEvents ssclover As StatusStrip
    Friend WithEvents dgvOneMonthData As DataGridView
    Friend WithEvents txtMemo As TextBox
    Friend WithEvents Memo As Label
    Friend WithEvents ttclover As ToolTip
    Friend WithEvents ofdDiaryFile As OpenFileDialog
    Friend WithEvents txtINIFileData As TextBox
    Friend WithEvents tsslblSelectDate As ToolStripStatusLabel
    Friend WithEvents tsslblSelectDateData As ToolStripStatusLabel
    Friend WithEvents txtHIDFile As TextBox
    Friend WithEvents sfdDiaryFile As SaveFileDialog
    Friend WithEvents tsmSetting As ToolStripMenuItem
    Friend WithEvents btn1Next As Button
    Friend WithEvents tsmChangeStyle As ToolStripMenuItem
    Friend WithEvents tsmSSample As ToolStripMenuItem
    Friend WithEvents tsmSMemo As ToolStripMenuItem
    Friend WithEvents tsmSSimple As ToolStripMenuItem
    Friend WithEvents btn1Back As Button
    Friend WithEvents tsmFile As ToolStripMenuItem
    Friend WithEvents tsmNewDiary As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As ToolStripSeparator
    Friend WithEvents tsmEND As ToolStripMenuItem
    Friend WithEvents tsmOpenDiary As ToolStripMenuItem
    Friend WithEvents tsmConditionBox As ToolStripMenuItem
    Friend WithEvents tsmMainHelp As ToolStripMenuItem
    Friend WithEvents tsmVersion As ToolStripMenuItem
    Friend WithEvents txtStyleHtmlEx As TextBox
    Friend WithEvents dgvDisplayDataAll As DataGridView
    Friend WithEvents tsmPrint As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents tsmHelp As ToolStripMenuItem
    Friend WithEvents tsmDiaryOperation As ToolStripMenuItem
    Friend WithEvents tsmDiaryReport As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents tsmCategory As ToolStripMenuItem
    Friend WithEvents tsmDiaryWrite As ToolStripMenuItem
    Friend WithEvents tsmDiaryEditing As ToolStripMenuItem
    Friend WithEvents tsmDiaryClear As ToolStripMenuItem
    Friend WithEvents tsmEditingCategory As ToolStripMenuItem
    Friend WithEvents tsmGetCategory As ToolStripMenuItem
    Friend WithEvents tsmDairyNames As ToolStripMenuItem
    Friend WithEvents tsmDiaryName1 As ToolStripMenuItem
    Friend WithEvents tsmDiaryName2 As ToolStripMenuItem
    Friend WithEvents tsmDiaryName3 As ToolStripMenuItem
    Friend WithEvents tsmDiaryName4 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripSeparator
    Friend WithEvents fbdclover As FolderBrowserDialog
    Friend WithEvents tsmBackup As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripSeparator
    Friend WithEvents tsmChangeBackup As ToolStripMenuItem
    Friend WithEvents tsmExport As ToolStripMenuItem
    Friend WithEvents tsmTextExport As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripSeparator
    Friend WithEvents tsmHTMLExport As ToolStripMenuItem
    Friend WithEvents tsslblOperation As ToolStripStatusLabel
    Friend WithEvents tsmSReserve As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As ToolStripSeparator
    Friend WithEvents tsmDispalyDiary As ToolStripMenuItem
    Friend WithEvents cdDayColor As ColorDialog
    Friend WithEvents ToolStripMenuItem7 As ToolStripSeparator
    Friend WithEvents tsmChangeDayColor As ToolStripMenuItem
    Friend WithEvents tsmAllClearDayColor As ToolStripMenuItem
    Friend WithEvents tsmNotDiaryPic As ToolStripMenuItem
    Friend WithEvents wbDisplay As WebBrowser
    Friend WithEvents lblWebFontSize As Label
    Friend WithEvents ToolStripMenuItem8 As ToolStripSeparator
    Friend WithEvents tsmClearFileName As ToolStripMenuItem
    Friend WithEvents tsmFontSize As ToolStripMenuItem
    Friend WithEvents tsmFontSizeSmall As ToolStripMenuItem
    Friend WithEvents tsmFontSizeMedium As ToolStripMenuItem
    Friend WithEvents tsmFontSizeLarge As ToolStripMenuItem
    Friend WithEvents tsmFontSizeXLarge As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem10 As ToolStripSeparator
    ''' <summary>
    ''' myMonthCalendar is a plain Panel, not a MonthCalendar control, so any calendar layout, day
    ''' selection or month paging shown on it must come from the labels and buttons placed on it and
    ''' the code driving them, not from the framework.
    ''' </summary>
    Friend WithEvents myMonthCalendar As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents lblToday As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents btnForwardMonth As Button
    Friend WithEvents btnBackMonth As Button
    Friend WithEvents lblYMData As Label
    Friend WithEvents lblDay26 As Label
    Friend WithEvents lblDay25 As Label
    Friend WithEvents lblDay24 As Label
    Friend WithEvents lblDay23 As Label
    Friend WithEvents lblDay22 As Label
    Friend WithEvents lblDay21 As Label
    Friend WithEvents lblDay20 As Label
    Friend WithEvents lblDay16 As Label
    Friend WithEvents lblDay15 As Label
    Friend WithEvents lblDay14 As Label
    Friend WithEvents lblDay13 As Label
    Friend WithEvents lblDay12 As Label
    Friend WithEvents lblDay11 As Label
    Friend WithEvents lblDay10 As Label
    Friend WithEvents lblDay06 As Label
    Friend WithEvents lblDay05 As Label
    Friend WithEvents lblDay04 As Label
    Friend WithEvents lblDay03 As Label
    Friend WithEvents lblDay02 As Label
    Friend WithEvents lblDay01 As Label
    Friend WithEvents lblDay00 As Label
    Friend WithEvents lblDay56 As Label
    Friend WithEvents lblDay55 As Label
    Friend WithEvents lblDay54 As Label
    Friend WithEvents lblDay53 As Label
    Friend WithEvents lblDay52 As Label
    Friend WithEvents lblDay51 As Label
    Friend WithEvents lblDay50 As Label
    Friend WithEvents lblDay46 As Label
    Friend WithEvents lblDay45 As Label
    Friend WithEvents lblDay44 As Label
    Friend WithEvents lblDay43 As Label
    Friend WithEvents lblDay42 As Label
    Friend WithEvents lblDay41 As Label
    Friend WithEvents lblLinkDisplayChar As Label
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents lstLinkFileName As ListBox
    Friend WithEvents Label9 As Label
    Friend WithEvents lstLinkNameData As ListBox

    ''' <summary>
    ''' These four strings are Public, unlike the Dim fields below, which are Private by default
    ''' inside a class, so other types can read and set them on a form instance. They start as
    ''' Nothing. Concatenating them with &amp; treats Nothing as an empty string, but calling a
    ''' String method on one before it is assigned throws a NullReferenceException.
    ''' </summary>
    Public sWebHeader As String
    Public sWebFooder As String
    Public sWebMain As String
    Public sDiaryTitle As String

    ''' <summary>
    ''' Starts at 0 for each new form instance because it has no initializer.
    ''' </summary>
    Dim iDayDataCount As Integer
    ''' <summary>
    ''' Created together with the form, so it is an empty list rather than Nothing before the first
    ''' Add, and code can call Count or Clear on it without a null check.
    ''' </summary>
    Dim lstDayRows As New List(Of Integer)  '表示中の日の記事の行（dlgSelectBoxのリスト順）
    ''' <summary>
    ''' Private counterpart to the public sWebHeader; it is Nothing until assigned, which matters
    ''' only if a String method is called on it.
    ''' </summary>
    Dim sWebHeader2 As String

    ''' <summary>
    ''' Both flags default to False, so any branch that tests them takes the False path until some
    ''' code sets them.
    ''' </summary>
    Dim bBNButtonSW As Boolean
    Dim bDayColorFlag As Boolean
    ''' <summary>
    ''' sMemo and sSelectCategory start as Nothing. A comparison such as sMemo = "" is True for
    ''' Nothing under VB string comparison, whereas String.IsNullOrEmpty is needed when calling .NET
    ''' methods directly.
    ''' </summary>
    Dim sMemo As String
    Dim sSelectCategory As String

    ''' <summary>
    ''' Starts as Nothing, so reading its properties before a Font is assigned throws a
    ''' NullReferenceException.
    ''' </summary>
    Dim CalenderFont As Font

    '動的に生成するカレンダーのラベル用の配列
    Private lblBoxs() As Label

    ' DocumentCompleted_Flg
    Dim DocumentCompleted_Flg As Boolean
    ''' <summary>
    ''' open_page_url has no initializer, so it is Nothing until assigned, and DocumentCompleted_Flg
    ''' above it starts as False for each new form instance.
    ''' </summary>
    Dim open_page_url As String

End Class
