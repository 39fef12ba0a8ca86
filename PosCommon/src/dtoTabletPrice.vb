''' <summary>
''' Holds one price record as plain serializable fields: an amount, a time window, references to an
''' item, a store, a mix-and-match entry and a promotion, plus audit values. It carries the same
''' four bookkeeping members as the item record, and this class never sets them. Item_ID holds only
''' a number; no dtoTabletItem instance is referenced.
''' </summary>
<Serializable()> Public Class dtoTabletPrice

#Region "DTO GENERATED"
    ''' <summary>
    ''' Assigned by callers only; the class generates no identifier.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
#End Region


#Region " Public Properties "
    Private m_Price_ID As Decimal?
    Public Property Price_ID As Decimal?
        Get
            Return m_Price_ID
        End Get
        Set(value As Decimal?)
            m_Price_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given, with no rounding or sign check, so a negative or high-precision amount
    ''' survives unchanged.
    ''' </summary>
    Private m_Amnt_NR As Decimal?
    Public Property Amnt_NR As Decimal?
        Get
            Return m_Amnt_NR
        End Get
        Set(value As Decimal?)
            m_Amnt_NR = value
        End Set
    End Property

    Private m_Ref_Price_CD As String
    Public Property Ref_Price_CD As String
        Get
            Return m_Ref_Price_CD
        End Get
        Set(value As String)
            m_Ref_Price_CD = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing checks that End_Time_DT falls after Start_Time_DT. Either may be Nothing, and
    ''' callers decide what a missing bound means.
    ''' </summary>
    Private m_Start_Time_DT As Date?
    Public Property Start_Time_DT As Date?
        Get
            Return m_Start_Time_DT
        End Get
        Set(value As Date?)
            m_Start_Time_DT = value
        End Set
    End Property

    Private m_End_Time_DT As Date?
    Public Property End_Time_DT As Date?
        Get
            Return m_End_Time_DT
        End Get
        Set(value As Date?)
            m_End_Time_DT = value
        End Set
    End Property

    Private m_Item_ID As Decimal?
    Public Property Item_ID As Decimal?
        Get
            Return m_Item_ID
        End Get
        Set(value As Decimal?)
            m_Item_ID = value
        End Set
    End Property

    Private m_Store_ID As Decimal?
    Public Property Store_ID As Decimal?
        Get
            Return m_Store_ID
        End Get
        Set(value As Decimal?)
            m_Store_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Mix_Match_ID and Promo_ID may both be set at once, because the class does not make them
    ''' exclusive.
    ''' </summary>
    Private m_Mix_Match_ID As Decimal?
    Public Property Mix_Match_ID As Decimal?
        Get
            Return m_Mix_Match_ID
        End Get
        Set(value As Decimal?)
            m_Mix_Match_ID = value
        End Set
    End Property

    Private m_Promo_ID As Decimal?
    Public Property Promo_ID As Decimal?
        Get
            Return m_Promo_ID
        End Get
        Set(value As Decimal?)
            m_Promo_ID = value
        End Set
    End Property

    Private m_Creat_DT As Date?
    Public Property Creat_DT As Date?
        Get
            Return m_Creat_DT
        End Get
        Set(value As Date?)
            m_Creat_DT = value
        End Set
    End Property

    Private m_Creat_BY As String
    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property

    Private m_Mod_DT As Date?
    Public Property Mod_DT As Date?
        Get
            Return m_Mod_DT
        End Get
        Set(value As Date?)
            m_Mod_DT = value
        End Set
    End Property

    Private m_Mod_BY As String
    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property

    Private m_Activ_YN As String
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

    Private m_Part_ID As Decimal?
    Public Property Part_ID As Decimal?
        Get
            Return m_Part_ID
        End Get
        Set(value As Decimal?)
            m_Part_ID = value
        End Set
    End Property

    ''' <summary>
    ''' The discount code is free text, and Max_Discount_NR is a bare number. Nothing here applies
    ''' the cap to Amnt_NR or checks it against the code.
    ''' </summary>
    Private m_Ref_Discount_CD As String
    Public Property Ref_Discount_CD As String
        Get
            Return m_Ref_Discount_CD
        End Get
        Set(value As String)
            m_Ref_Discount_CD = value
        End Set
    End Property

    Private m_Max_Discount_NR As Decimal?
    Public Property Max_Discount_NR As Decimal?
        Get
            Return m_Max_Discount_NR
        End Get
        Set(value As Decimal?)
            m_Max_Discount_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Kept apart from Mod_DT. Whoever loads the record must set both, since neither is derived
    ''' from the other.
    ''' </summary>
    Private m_OriginalMod_DT As Date?
    Public Property OriginalMod_DT As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Date?)
            m_OriginalMod_DT = value
        End Set
    End Property

#End Region


End Class
