''' <summary>
''' Holds the shared settings for a diary: a title, two pairs of start/end dates and year numbers
''' (one plain pair and one pair marked for categories), a style folder, a grid row count, and the
''' folder paths for text, image and money data. Most members are plain accessors over private
''' fields with no checks of their own. The three data paths are always set together by setPathData
''' from one base folder and emptied together by setClearPathData. TXTFolder, IMGFolder and
''' MoneyFolder are read-only, so those two methods are the only code here that changes the paths.
''' </summary>
Public Class classDiaryData
    ''' <summary>
    ''' The plain start/end dates and the category start/end dates are separate fields, so setting
    ''' one pair leaves the other as it was, and nothing here checks that a start comes before its
    ''' end.
    ''' </summary>
    Private dOldYear As Date '開始日付
    Private dNewYear As Date '終了日付
    Private dCategoryOldYear As Date 'カテゴリー用開始日付
    Private dCategoryNewYear As Date 'カテゴリー用終了日付
    ''' <summary>
    ''' Year numbers are stored apart from the Date fields, so OldYearNumber is not kept equal to
    ''' OldYear.Year; changing one leaves the other unchanged.
    ''' </summary>
    Private iOldYearNumber As Integer '開始年
    Private iNewYearNumber As Integer '終了年
    Private iCategoryOldYearNumber As Integer 'カテゴリー用開始年
    Private iCategoryNewYearNumber As Integer 'カテゴリー用終了年
    Private sDiaryDataFolder As String 'ダイアリーデータフォルダ名
    Private sTXTDataFolder As String 'テキストデータフォルダ名
    Private sIMGDataFolder As String '画像データフォルダ名
    Private sMoneyDataFolder As String 'お小遣いデータフォルダ名
    Private sStyleFolder As String 'スタイルフォルダ名
    Private sTitle As String 'タイトル
    Private sMemoData As String = ""
    ''' <summary>
    ''' Starts at -1 rather than 0, so until GridViewRowCount is assigned it reads -1, which is
    ''' distinct from a real count of zero.
    ''' </summary>
    Private iGridViewRowCount As Integer = -1

    '''<summary>
    '''ダイアリーフォルダー名のアクセサ
    '''</summary>
    ReadOnly Property DiaryDataFolder() As String
        Get
            Return sDiaryDataFolder
        End Get
    End Property
    '''<summary>
    '''テキストデータフォルダー名のアクセサ
    '''</summary>
    ReadOnly Property TXTFolder() As String
        Get
            Return sTXTDataFolder
        End Get
    End Property
    '''<summary>
    '''画像データフォルダー名のアクセサ
    '''</summary>
    ReadOnly Property IMGFolder() As String
        Get
            Return sIMGDataFolder
        End Get
    End Property
    '''<summary>
    '''お小遣いデータフォルダー名のアクセサ
    '''</summary>
    ReadOnly Property MoneyFolder()
        Get
            Return sMoneyDataFolder
        End Get
    End Property
    '''<summary>
    '''スタイルフォルダー名のアクセサ
    '''</summary>
    Property StyleFolder() As String
        Get
            Return sStyleFolder
        End Get
        Set(ByVal Value As String)
            sStyleFolder = Value
        End Set
    End Property
    '''<summary>
    '''グリッドビューの行数のアクセサ
    '''</summary>
    Property GridViewRowCount() As Integer
        Get
            Return iGridViewRowCount
        End Get
        Set(ByVal Value As Integer)
            iGridViewRowCount = Value
        End Set
    End Property
    '''<summary>
    '''タイトル名のアクセサ
    '''</summary>
    Property DiaryTitle() As String
        Get
            Return sTitle
        End Get
        Set(ByVal Value As String)
            sTitle = Value
        End Set
    End Property
    '''<summary>
    '''開始日付のアクセサ
    '''</summary>
    Public Property OldYear() As Date
        Get
            Return dOldYear
        End Get
        Set(ByVal value As Date)
            dOldYear = value
        End Set
    End Property
    '''<summary>
    '''終了日付のアクセサ
    '''</summary>
    Public Property NewYear() As Date
        Get
            Return dNewYear
        End Get
        Set(ByVal value As Date)
            dNewYear = value
        End Set
    End Property

    '''<summary>
    '''カテゴリー用開始日付のアクセサ
    '''</summary>
    Public Property CategoryOldYear() As Date
        Get
            Return dCategoryOldYear
        End Get
        Set(ByVal value As Date)
            dCategoryOldYear = value
        End Set
    End Property
    '''<summary>
    '''カテゴリー用終了日付のアクセサ
    '''</summary>
    Public Property CategoryNewYear() As Date
        Get
            Return dCategoryNewYear
        End Get
        Set(ByVal value As Date)
            dCategoryNewYear = value
        End Set
    End Property


    '''<summary>
    '''開始年のアクセサ
    '''</summary>
    Public Property OldYearNumber() As Integer
        Get
            Return iOldYearNumber
        End Get
        Set(ByVal Value As Integer)
            iOldYearNumber = Value
        End Set
    End Property
    '''<summary>
    '''終了年のアクセサ
    '''</summary>
    Public Property NewYearNumber() As Integer
        Get
            Return iNewYearNumber
        End Get
        Set(ByVal Value As Integer)
            iNewYearNumber = Value
        End Set
    End Property

    '''<summary>
    '''カテゴリー用開始年のアクセサ
    '''</summary>
    Public Property CategoryOldYearNumber() As Integer
        Get
            Return iCategoryOldYearNumber
        End Get
        Set(ByVal Value As Integer)
            iCategoryOldYearNumber = Value
        End Set
    End Property
    '''<summary>
    '''カテゴリー用終了年のアクセサ
    '''</summary>
    Public Property CategoryNewYearNumber() As Integer
        Get
            Return iCategoryNewYearNumber
        End Get
        Set(ByVal Value As Integer)
            iCategoryNewYearNumber = Value
        End Set
    End Property


    '''<summary>
    '''デイリーデータフォルダ内データパスをセット
    '''</summary>
    Sub setPathData(ByVal sDiaryDataFloderName As String)
        ' An empty base name returns without touching the fields, so paths set by an earlier call
        ' stay in place; setClearPathData is the way to empty them.
        If sDiaryDataFloderName <> "" Then
            ' Each path is the base name, a backslash and a fixed subfolder name: base "Diary"
            ' gives "Diary\diary_text", "Diary\diary_img" and "Diary\diary_money". A base that
            ' already ends in a backslash yields a doubled one.
            sTXTDataFolder = sDiaryDataFloderName & "\diary_text"
            sIMGDataFolder = sDiaryDataFloderName & "\diary_img"
            sMoneyDataFolder = sDiaryDataFloderName & "\diary_money"
        End If
    End Sub

    '''<summary>
    '''デイリーデータフォルダ内データパスをクリアー
    '''</summary>
    Sub setClearPathData()
        ' Paths become empty strings rather than Nothing, so TXTFolder, IMGFolder and MoneyFolder
        ' still return a string after clearing.
        sTXTDataFolder = ""
        sIMGDataFolder = ""
        sMoneyDataFolder = ""
    End Sub

End Class
