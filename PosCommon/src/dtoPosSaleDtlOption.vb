' Carries one option chosen for a sale line: the ids of the option category and value, the value
' text, stored display names for both, an ordering number, audit fields and an active flag. Each
' property reads or writes its backing field directly, so the object does no lookups and never
' derives the names from the ids. The tracking flags and DtoGUID sit beside the data and change
' only when a caller assigns them.
Option Explicit On
Option Strict On

<System.Serializable()>
Public Class dtoPosSaleDtlOption
    ''' <summary>
    ''' The class generates no id; a new instance holds Nothing here until a caller assigns one.
    ''' </summary>
    Private m_Sale_Dtl_Option_ID As Decimal?
    Private m_Options_Category_ID As Decimal?
    Private m_Options_Value_ID As Decimal?
    ''' <summary>
    ''' Options_Value_TX is stored apart from Options_Value_ID, so text and id can both be present
    ''' or either can be Nothing; nothing here keeps them consistent.
    ''' </summary>
    Private m_Options_Value_TX As String
    ''' <summary>
    ''' Because Order_BY_NR is Decimal?, sorting needs a rule for Nothing: in VB, comparing two
    ''' nullable values where one is Nothing yields Nothing, which an If treats as False.
    ''' </summary>
    Private m_Order_BY_NR As Decimal?
    ''' <summary>
    ''' Changing Options_Value_ID or Options_Category_ID does not refresh these stored names; they
    ''' keep whatever was last assigned.
    ''' </summary>
    Private m_Options_Value_Name_TX As String
    Private m_Options_Category_Name_TX As String
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    ''' <summary>
    ''' IsDeleted and IsInserted are separate Booleans, so both can be True at once; the class does
    ''' not forbid that combination or clear one when the other is set.
    ''' </summary>
    Private m_IsDeleted As Boolean
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
    Public Property Sale_Dtl_Option_ID As Decimal?
        Get
            Return m_Sale_Dtl_Option_ID
        End Get
        Set(value As Decimal?)
            m_Sale_Dtl_Option_ID = value
        End Set
    End Property
    Public Property Options_Category_ID As Decimal?
        Get
            Return m_Options_Category_ID
        End Get
        Set(value As Decimal?)
            m_Options_Category_ID = value
        End Set
    End Property
    Public Property Options_Value_ID As Decimal?
        Get
            Return m_Options_Value_ID
        End Get
        Set(value As Decimal?)
            m_Options_Value_ID = value
        End Set
    End Property
    Public Property Options_Value_TX As String
        Get
            Return m_Options_Value_TX
        End Get
        Set(value As String)
            m_Options_Value_TX = value
        End Set
    End Property
    Public Property Order_BY_NR As Decimal?
        Get
            Return m_Order_BY_NR
        End Get
        Set(value As Decimal?)
            m_Order_BY_NR = value
        End Set
    End Property
    Public Property Options_Value_Name_TX As String
        Get
            Return m_Options_Value_Name_TX
        End Get
        Set(value As String)
            m_Options_Value_Name_TX = value
        End Set
    End Property
    Public Property Options_Category_Name_TX As String
        Get
            Return m_Options_Category_Name_TX
        End Get
        Set(value As String)
            m_Options_Category_Name_TX = value
        End Set
    End Property
    Public Property Creat_DT As Date?
        Get
            Return m_Creat_DT
        End Get
        Set(value As Date?)
            m_Creat_DT = value
        End Set
    End Property
    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property
    Public Property Mod_DT As Date?
        Get
            Return m_Mod_DT
        End Get
        Set(value As Date?)
            m_Mod_DT = value
        End Set
    End Property
    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

End Class
