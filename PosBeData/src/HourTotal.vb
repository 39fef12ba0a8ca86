''' <summary>
''' Holds one user's hours for one punch type over a span from start to end as settable properties
''' over private backing fields, and only stores and returns the values it is given.
''' </summary>
Public Class HourTotal
    Public Property PunchType() As String
        Get
            Return _PunchType
        End Get
        Set(ByVal value As String)
            _PunchType = value
        End Set
    End Property

    ''' <summary>
    ''' Like the other String backing fields, this stays Nothing until a caller assigns it.
    ''' </summary>
    Private _PunchType As String

    Public Property Hours() As Decimal
        Get
            Return _Hours
        End Get
        Set(ByVal value As Decimal)
            _Hours = value
        End Set
    End Property

    ''' <summary>
    ''' Decimal keeps fractional hours exactly; it starts at zero.
    ''' </summary>
    Private _Hours As Decimal

    ''' <summary>
    ''' Whole hours and minutes are stored apart from Hours, and nothing here derives them from it
    ''' or checks that they agree, so whoever fills the object decides that.
    ''' </summary>
    Public Property FullHours() As Integer
        Get
            Return _FullHours
        End Get
        Set(ByVal value As Integer)
            _FullHours = value
        End Set
    End Property

    Private _FullHours As Integer

    Public Property FullMinutes() As Integer
        Get
            Return _FullMinutes
        End Get
        Set(ByVal value As Integer)
            _FullMinutes = value
        End Set
    End Property

    Private _FullMinutes As Integer


    Public Property PunchTypeName() As String
        Get
            Return _PunchTypeName
        End Get
        Set(ByVal value As String)
            _PunchTypeName = value
        End Set
    End Property

    Private _PunchTypeName As String

    Public Property StartDate() As Date
        Get
            Return _StartDate
        End Get
        Set(ByVal value As Date)
            _StartDate = value
        End Set
    End Property

    ''' <summary>
    ''' An unassigned Date field holds Date.MinValue, which cannot be told apart from that value
    ''' having been set on purpose.
    ''' </summary>
    Private _StartDate As Date

    Public Property EndDate() As Date
        Get
            Return _EndDate
        End Get
        Set(ByVal value As Date)
            _EndDate = value
        End Set
    End Property

    Private _EndDate As Date


    Public Property UserId() As Integer
        Get
            Return _UserId
        End Get
        Set(ByVal value As Integer)
            _UserId = value
        End Set
    End Property

    ''' <summary>
    ''' Zero until assigned, which is also what an unset user looks like.
    ''' </summary>
    Private _UserId As Integer

    Public Property UserAccountingId() As String
        Get
            Return _UserAccountingId
        End Get
        Set(ByVal value As String)
            _UserAccountingId = value
        End Set
    End Property

    Private _UserAccountingId As String

    Public Property UserName() As String
        Get
            Return _UserName
        End Get
        Set(ByVal value As String)
            _UserName = value
        End Set
    End Property

    Private _UserName As String

    Public Property FullName() As String
        Get
            Return _FullName
        End Get
        Set(ByVal value As String)
            _FullName = value
        End Set
    End Property

    Private _FullName As String

    ''' <summary>
    ''' Leaves every field at its type default, so callers must fill the object through the
    ''' properties.
    ''' </summary>
    Public Sub New()
    End Sub
End Class
