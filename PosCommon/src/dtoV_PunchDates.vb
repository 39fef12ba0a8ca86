''' <summary>
''' Holds punch values together with separate date parts and a time period window, as read-write
''' properties that each return and store one private field with no checks. Punch_Day, Punch_Week,
''' Punch_Year and the two day-of-week members are their own fields, so the class neither derives
''' them from Punch_DT nor keeps them in step with it. Formatter serialization writes the private
''' fields by name. Renaming an m_ field therefore changes the serialized form even when the
''' property name stays the same.
''' </summary>
<Serializable()> _
Public Class dtoV_PunchDates


#Region " Private Fields "

    ''' <summary>
    ''' The four bookkeeping members come before the data fields and stay at their defaults until a
    ''' caller sets them. No property setter raises HasChanges.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' An unset Punch_ID is Nothing. Reading .Value in that state throws InvalidOperationException,
    ''' so callers check HasValue first.
    ''' </summary>
    Private m_Punch_ID As Decimal?
    Private m_Punch_DT As DateTime?
    Private m_Ref_Punch_CD As String
    ''' <summary>
    ''' This member is spelled UserID here but userid in the report classes. VB treats those as one
    ''' identifier, but a case-sensitive name match between the classes would not.
    ''' </summary>
    Private m_UserID As Decimal?
    Private m_Creat_BY As String
    ''' <summary>
    ''' Creation and modification stamps are independent. Nothing orders Creat_DT before Mod_DT, and
    ''' neither is filled automatically.
    ''' </summary>
    Private m_Creat_DT As DateTime?
    Private m_Mod_BY As String
    Private m_Mod_DT As DateTime?
    Private m_Mod_Client_DT As DateTime?
    Private m_Mod_UTC_DT As DateTime?
    Private m_Name_TX As String
    Private m_Activ_YN As String
    Private m_Client_TX As String
    Private m_Client_Address_TX As String
    Private m_time_period_id As Decimal?
    ''' <summary>
    ''' The class does not check that Time_Period_Start_DT is on or before Time_Period_End_DT. It
    ''' also does not check that Punch_DT falls inside that window.
    ''' </summary>
    Private m_Time_Period_End_DT As DateTime?
    Private m_Time_Period_Start_DT As DateTime?
    ''' <summary>
    ''' Approved_YN is a String rather than a Boolean, so any text can be stored in it; the class
    ''' restricts nothing.
    ''' </summary>
    Private m_Approved_YN As String
    ''' <summary>
    ''' The date parts are Decimal? rather than Integer?, so using one as an index or enum needs a
    ''' conversion. For example, CInt(Punch_Day_of_Week.Value) turns 3D into 3, and it throws when
    ''' the value is Nothing.
    ''' </summary>
    Private m_Punch_Day As Decimal?
    Private m_Punch_Week As Decimal?
    Private m_Punch_Year As Decimal?
    Private m_Punch_Day_of_Week As Decimal?
    ''' <summary>
    ''' The text day is independent of Punch_Day_of_Week, so a record can hold a number and a text
    ''' that disagree.
    ''' </summary>
    Private m_Punch_Text_Day_Of_Week As String

#End Region

#Region " Constructors "

#End Region

#Region " Public Properties "

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Public Property Punch_ID() As Decimal?
        Get
            Return m_Punch_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Punch_ID = value
        End Set
    End Property

    Public Property Punch_DT() As DateTime?
        Get
            Return m_Punch_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Punch_DT = value
        End Set
    End Property

    Public Property Ref_Punch_CD() As String
        Get
            Return m_Ref_Punch_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Punch_CD = value
        End Set
    End Property

    Public Property UserID() As Decimal?
        Get
            Return m_UserID
        End Get
        Set(ByVal value As Decimal?)
            m_UserID = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property

    Public Property Creat_DT() As DateTime?
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Creat_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property

    Public Property Mod_DT() As DateTime?
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_Client_DT() As DateTime?
        Get
            Return m_Mod_Client_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Mod_Client_DT = value
        End Set
    End Property

    Public Property Mod_UTC_DT() As DateTime?
        Get
            Return m_Mod_UTC_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Mod_UTC_DT = value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            m_Name_TX = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Client_TX() As String
        Get
            Return m_Client_TX
        End Get
        Set(ByVal value As String)
            m_Client_TX = value
        End Set
    End Property

    Public Property Client_Address_TX() As String
        Get
            Return m_Client_Address_TX
        End Get
        Set(ByVal value As String)
            m_Client_Address_TX = value
        End Set
    End Property

    Public Property time_period_id() As Decimal?
        Get
            Return m_time_period_id
        End Get
        Set(ByVal value As Decimal?)
            m_time_period_id = value
        End Set
    End Property

    Public Property Time_Period_End_DT() As DateTime?
        Get
            Return m_Time_Period_End_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Time_Period_End_DT = value
        End Set
    End Property

    Public Property Time_Period_Start_DT() As DateTime?
        Get
            Return m_Time_Period_Start_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Time_Period_Start_DT = value
        End Set
    End Property

    Public Property Approved_YN() As String
        Get
            Return m_Approved_YN
        End Get
        Set(ByVal value As String)
            m_Approved_YN = value
        End Set
    End Property

    Public Property Punch_Day() As Decimal?
        Get
            Return m_Punch_Day
        End Get
        Set(ByVal value As Decimal?)
            m_Punch_Day = value
        End Set
    End Property

    Public Property Punch_Week() As Decimal?
        Get
            Return m_Punch_Week
        End Get
        Set(ByVal value As Decimal?)
            m_Punch_Week = value
        End Set
    End Property

    Public Property Punch_Year() As Decimal?
        Get
            Return m_Punch_Year
        End Get
        Set(ByVal value As Decimal?)
            m_Punch_Year = value
        End Set
    End Property

    Public Property Punch_Day_of_Week() As Decimal?
        Get
            Return m_Punch_Day_of_Week
        End Get
        Set(ByVal value As Decimal?)
            m_Punch_Day_of_Week = value
        End Set
    End Property

    Public Property Punch_Text_Day_Of_Week() As String
        Get
            Return m_Punch_Text_Day_Of_Week
        End Get
        Set(ByVal value As String)
            m_Punch_Text_Day_Of_Week = value
        End Set
    End Property

#End Region

End Class
