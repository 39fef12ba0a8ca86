''' <summary>
''' Carries a cost or price record for transfer between layers: an amount and price code valid over
''' a start-to-end time window, the item, store, part and vendor it applies to, a vendor name, audit
''' fields and OriginalMod_DT. Every property is a direct read or write of its own field, so the
''' class neither checks that the window is ordered nor fills the vendor name from Vendor_ID. The
''' common flags change only when callers set them. Being Serializable, runtime serialization copies
''' every private field, the flags included.
''' </summary>
<Serializable()> Public Class dtoV_Cost
    Private m_Price_id As Decimal?
    Private m_Amnt_NR As Decimal?
    Private m_Ref_Price_CD As String
    ''' <summary>
    ''' Start and end times are stored independently; an end before the start, or either one left as
    ''' Nothing, is accepted as is.
    ''' </summary>
    Private m_Start_Time_DT As DateTime?
    Private m_End_Time_DT As DateTime?
    Private m_Item_ID As Decimal?
    Private m_Store_ID As Decimal?
    Private m_Creat_BY As String
    Private m_Mod_BY As String
    Private m_Creat_DT As DateTime?
    Private m_Mod_DT As DateTime?
    Private m_Activ_YN As String
    ''' <summary>
    ''' Nullable alongside m_Item_ID; the class does not require exactly one of the two to be set.
    ''' </summary>
    Private m_Part_ID As Decimal?
    Private m_Vendor_ID As Decimal?
    ''' <summary>
    ''' Kept next to m_Vendor_ID but never looked up from it, so the two can differ if only one is
    ''' updated.
    ''' </summary>
    Private m_Vendor_Name_TX As String

    ''' <summary>
    ''' Not tied to m_Mod_DT; the class never copies one into the other.
    ''' </summary>
    Private m_OriginalMod_DT As DateTime?

#Region "DTO Common Properties"
    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Private m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Nullable, so a record not yet saved can be carried with no ID.
    ''' </summary>
    Public Property Price_id As Decimal?
        Get
            Return m_Price_id
        End Get
        Set(value As Decimal?)
            ' Visual Basic identifiers ignore case, so Value here is the setter's value parameter;
            ' the same holds for every setter below that writes Value.
            m_Price_id = Value
        End Set
    End Property
    ''' <summary>
    ''' Nothing means no amount was given, which differs from an amount of 0.
    ''' </summary>
    Public Property Amnt_NR As Decimal?
        Get
            Return m_Amnt_NR
        End Get
        Set(value As Decimal?)
            m_Amnt_NR = Value
        End Set
    End Property
    Public Property Ref_Price_CD As String
        Get
            Return m_Ref_Price_CD
        End Get
        Set(value As String)
            m_Ref_Price_CD = Value
        End Set
    End Property
    Public Property Start_Time_DT As DateTime?
        Get
            Return m_Start_Time_DT
        End Get
        Set(value As DateTime?)
            m_Start_Time_DT = Value
        End Set
    End Property
    Public Property End_Time_DT As DateTime?
        Get
            Return m_End_Time_DT
        End Get
        Set(value As DateTime?)
            m_End_Time_DT = Value
        End Set
    End Property
    Public Property Item_ID As Decimal?
        Get
            Return m_Item_ID
        End Get
        Set(value As Decimal?)
            m_Item_ID = Value
        End Set
    End Property
    Public Property Store_ID As Decimal?
        Get
            Return m_Store_ID
        End Get
        Set(value As Decimal?)
            m_Store_ID = Value
        End Set
    End Property
    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = Value
        End Set
    End Property
    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = Value
        End Set
    End Property
    Public Property Creat_DT As DateTime?
        Get
            Return m_Creat_DT
        End Get
        Set(value As DateTime?)
            m_Creat_DT = Value
        End Set
    End Property
    ''' <summary>
    ''' Only set by callers; the class does not stamp the time when a property changes.
    ''' </summary>
    Public Property Mod_DT As DateTime?
        Get
            Return m_Mod_DT
        End Get
        Set(value As DateTime?)
            m_Mod_DT = Value
        End Set
    End Property
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = Value
        End Set
    End Property
    Public Property Part_ID As Decimal?
        Get
            Return m_Part_ID
        End Get
        Set(value As Decimal?)
            m_Part_ID = Value
        End Set
    End Property
    Public Property Vendor_ID As Decimal?
        Get
            Return m_Vendor_ID
        End Get
        Set(value As Decimal?)
            m_Vendor_ID = Value
        End Set
    End Property
    Public Property Vendor_Name_TX As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(value As String)
            m_Vendor_Name_TX = Value
        End Set
    End Property

    ''' <summary>
    ''' Its setter uses lowercase value, which names the same parameter as Value in the setters
    ''' above.
    ''' </summary>
    Public Property OriginalMod_DT As DateTime?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As DateTime?)
            m_OriginalMod_DT = value
        End Set
    End Property

End Class
