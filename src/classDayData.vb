''' <summary>
''' Holds two independent year/month/day sets, one behind the clover properties and one behind the
''' calender properties, and turns each into a Date on request by building a "#yyyy/MM/dd#" string
''' for CDate. A third private set is a snapshot. DayColorDate copies the calender values into the
''' snapshot, and setcloverDay later writes the snapshot back into both sets. Until DayColorDate
''' runs, the snapshot fields are all zero.
''' </summary>
Public Class classDayData

    Dim iYear As Integer
    Public Property cloverYear() As Integer
        Get
            Return iYear
        End Get
        Set(ByVal Value As Integer)
            iYear = Value
        End Set
    End Property

    Dim iMonth As Integer
    Public Property cloverMonth() As Integer
        Get
            Return iMonth
        End Get
        Set(ByVal Value As Integer)
            iMonth = Value
        End Set
    End Property

    Dim iDay As Integer
    Public Property cloverDay() As Integer
        Get
            Return iDay
        End Get
        Set(ByVal Value As Integer)
            iDay = Value
        End Set
    End Property

    Public ReadOnly Property cloverDate() As Date
        Get
            Return dDate()
        End Get
    End Property

    Private Function dDate() As Date
        ' Right("00" & value, 2) pads month and day to two digits, so month 3 gives "03" and month
        ' 12 gives "12". Values that do not form a valid date make CDate throw.
        Return CDate("#" & iYear.ToString & "/" & Right("00" & iMonth.ToString, 2) & "/" & Right("00" & iDay.ToString, 2) & "#")
    End Function

    Dim icYear As Integer
    Public Property calenderYear() As Integer
        Get
            Return icYear
        End Get
        Set(ByVal Value As Integer)
            icYear = Value
        End Set
    End Property

    Dim icMonth As Integer
    Public Property calenderMonth() As Integer
        Get
            Return icMonth
        End Get
        Set(ByVal Value As Integer)
            icMonth = Value
        End Set
    End Property

    Dim icDay As Integer
    Public Property calenderDay() As Integer
        Get
            Return icDay
        End Get
        Set(ByVal Value As Integer)
            icDay = Value
        End Set
    End Property

    Public ReadOnly Property calenderDate() As Date
        Get
            Return dcDate()
        End Get
    End Property

    Private Function dcDate() As Date
        Return CDate("#" & icYear.ToString & "/" & Right("00" & icMonth.ToString, 2) & "/" & Right("00" & icDay.ToString, 2) & "#")

    End Function

    Dim iccYear As Integer
    Dim iccMonth As Integer
    Dim iccDay As Integer

    ''' <summary>
    ''' Later changes to the calender properties leave this snapshot unchanged.
    ''' </summary>
    Public Sub DayColorDate()
    	iccYear = icYear
    	iccMonth = icMonth
    	iccDay =icDay

    End Sub

	''' <summary>
	''' After this call, cloverDate and calenderDate return the same date.
	''' </summary>
	public sub setcloverDay()
    	icYear = iccYear
    	icMonth = iccMonth
    	icDay = iccDay

    	iyear = iccYear
    	iMonth = iccMonth
    	idAY = iccDay
    End sub
End Class
