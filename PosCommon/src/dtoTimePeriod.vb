''' <summary>
''' Records a time period for a user: start and end dates, hours, closed and sent-to-accounting
''' markers, an active marker and audit fields. Each property passes straight through to its private
''' field. The class therefore neither computes Hours_NR from the dates nor checks that End_DT
''' follows Start_DT. Flags and OriginalMod_DT change only when a caller sets them, and as a
''' Serializable type its private fields are what a serializer stores.
''' </summary>
<Serializable()>
Public Class dtoTimePeriod

#Region "New DtoGUID Member"

    ''' <summary>
    ''' Left unassigned by the class; callers supply it.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property
    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted are separate flags with no rule between them, so all
    ''' three may be true at once.
    ''' </summary>
    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            m_IsInserted = Value
        End Set
    End Property
    Private m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            m_HasChanges = Value
        End Set
    End Property
    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            m_IsDeleted = Value
        End Set
    End Property
#End Region
    Private m_Time_Period_ID As Nullable(Of Decimal)
    Public Property Time_Period_ID() As Nullable(Of Decimal)
        Get
            Return m_Time_Period_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Time_Period_ID = Value
        End Set
    End Property
    ''' <summary>
    ''' Start_DT and End_DT are both nullable, so End_DT may be Nothing while Start_DT is set, and
    ''' no setter checks that the end comes after the start.
    ''' </summary>
    Private m_Start_DT As Nullable(Of Date)
    Public Property Start_DT() As Nullable(Of Date)
        Get
            Return m_Start_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_Start_DT = Value
        End Set
    End Property
    Private m_End_DT As Nullable(Of Date)
    Public Property End_DT() As Nullable(Of Date)
        Get
            Return m_End_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_End_DT = Value
        End Set
    End Property
    ''' <summary>
    ''' Held only as a number; nothing here checks that the user exists.
    ''' </summary>
    Private m_UserID As Nullable(Of Decimal)
    Public Property UserID() As Nullable(Of Decimal)
        Get
            Return m_UserID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_UserID = Value
        End Set
    End Property
    Private m_Creat_DT As Nullable(Of Date)
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_Creat_DT = Value
        End Set
    End Property
    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            m_Creat_BY = Value
        End Set
    End Property
    Private m_Mod_DT As Nullable(Of Date)
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_Mod_DT = Value
        End Set
    End Property
    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            m_Mod_BY = Value
        End Set
    End Property
    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            m_Activ_YN = Value
        End Set
    End Property
    ''' <summary>
    ''' Closed_YN and Sent_To_Accounting_YN are independent strings, so nothing here stops a period
    ''' being marked as sent while it is not marked closed.
    ''' </summary>
    Private m_Closed_YN As String
    Public Property Closed_YN() As String
        Get
            Return m_Closed_YN
        End Get
        Set(ByVal Value As String)
            m_Closed_YN = Value
        End Set
    End Property
    ''' <summary>
    ''' Not derived from the dates: with Start_DT at 08:00 and End_DT at 16:00, Hours_NR still holds
    ''' whatever the caller last set, not 8.
    ''' </summary>
    Private m_Hours_NR As Nullable(Of Decimal)
    Public Property Hours_NR() As Nullable(Of Decimal)
        Get
            Return m_Hours_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Hours_NR = Value
        End Set
    End Property
    Private m_Sent_To_Accounting_YN As String
    Public Property Sent_To_Accounting_YN() As String
        Get
            Return m_Sent_To_Accounting_YN
        End Get
        Set(ByVal Value As String)
            m_Sent_To_Accounting_YN = Value
        End Set
    End Property
    ''' <summary>
    ''' Kept apart from Mod_DT; neither setter updates the other.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    Public Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_OriginalMod_DT = value
        End Set
    End Property
End Class
