''' <summary>
''' Holds one store reference record as nullable fields behind plain get/set properties, plus four
''' bookkeeping members for a change-tracking caller. No property runs any logic: each getter
''' returns its backing field and each setter overwrites it. Any checking, defaulting or flag
''' setting therefore happens in the code that fills or reads the object. The Serializable attribute
''' lets the runtime serializer copy the private fields, so their names and types make up the stored
''' or transmitted shape.
''' </summary>
<Serializable> _
Public Class dtoRefStore
    ''' <summary>
    ''' Numeric keys use Decimal?, so an absent key is Nothing rather than zero. A caller must test
    ''' HasValue before reading Value.
    ''' </summary>
    Private m_Store_ID As Decimal?
    Private m_Name_TX As String
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Default_Warehouse_ID As Decimal?
    Private m_Zone_ID As Decimal?
    Private m_Cust_ID As Decimal?
    Private m_Accounting_Dept_ID As Decimal?
    Private m_Store_Mailing_Name_TX As String
    Private m_Sales_Accounting_Dept_Id As Decimal?
    Private m_Store_Number_TX As String
    Private m_Tax_Provider_Location_ID As String
    ''' <summary>
    ''' Kept apart from m_Mod_DT, and nothing here copies one into the other. The loader must set
    ''' both if the two are to be compared later.
    ''' </summary>
    Private m_OriginalMod_DT As Date?
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' These three flags start False on a new instance. The class never changes them on its own,
    ''' not even when a data property is set.
    ''' </summary>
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

    ''' <summary>
    ''' Setting any data property leaves this flag as it was. Code that edits a record must set it
    ''' explicitly for the change to be seen.
    ''' </summary>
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

    Public Property Store_ID As Decimal?
        Get
            Return m_Store_ID
        End Get
        Set(value As Decimal?)
            m_Store_ID = value
        End Set
    End Property

    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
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

    ''' <summary>
    ''' Accepts any string, including Nothing or values other than Y and N. No normalization or
    ''' validation takes place.
    ''' </summary>
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Default_Warehouse_ID As Decimal?
        Get
            Return m_Default_Warehouse_ID
        End Get
        Set(value As Decimal?)
            m_Default_Warehouse_ID = value
        End Set
    End Property

    Public Property Zone_ID As Decimal?
        Get
            Return m_Zone_ID
        End Get
        Set(value As Decimal?)
            m_Zone_ID = value
        End Set
    End Property

    Public Property Cust_ID As Decimal?
        Get
            Return m_Cust_ID
        End Get
        Set(value As Decimal?)
            m_Cust_ID = value
        End Set
    End Property

    Public Property Accounting_Dept_ID As Decimal?
        Get
            Return m_Accounting_Dept_ID
        End Get
        Set(value As Decimal?)
            m_Accounting_Dept_ID = value
        End Set
    End Property

    Public Property Store_Mailing_Name_TX As String
        Get
            Return m_Store_Mailing_Name_TX
        End Get
        Set(value As String)
            m_Store_Mailing_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Distinct from Accounting_Dept_ID despite the similar name. The two are stored independently
    ''' and may differ.
    ''' </summary>
    Public Property Sales_Accounting_Dept_Id As Decimal?
        Get
            Return m_Sales_Accounting_Dept_Id
        End Get
        Set(value As Decimal?)
            m_Sales_Accounting_Dept_Id = value
        End Set
    End Property

    Public Property Store_Number_TX As String
        Get
            Return m_Store_Number_TX
        End Get
        Set(value As String)
            m_Store_Number_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other identifiers in this class, this one is a String. It is compared as text and
    ''' is never coerced to a number here.
    ''' </summary>
    Public Property Tax_Provider_Location_ID As String
        Get
            Return m_Tax_Provider_Location_ID
        End Get
        Set(value As String)
            m_Tax_Provider_Location_ID = value
        End Set
    End Property

    Public Property OriginalMod_DT As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Date?)
            m_OriginalMod_DT = value
        End Set
    End Property

End Class
