''' <summary>
''' Holds one record that maps a sale pay code and store to accounting item, department and account
''' IDs, along with their display texts, optional customer and vendor IDs, audit columns, a GUID and
''' change flags. All properties are independent stored values, so changing an ID never refreshes
''' the matching text and no combination is enforced. Nullable IDs and dates read as Nothing until
''' set, and the Serializable attribute lets the whole object be copied field by field.
''' </summary>
<Serializable()>
Public Class dtoRefAccountingPayCodes

    Private m_Ref_Accounting_PayCodes_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Nothing until assigned; the class never creates an ID, so new records carry Nothing here
    ''' until a caller fills it.
    ''' </summary>
    Public Property Ref_Accounting_PayCodes_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Ref_Accounting_PayCodes_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Ref_Accounting_PayCodes_ID = value
        End Set
    End Property

    Private m_Ref_Sale_Pay_CD As String
    ''' <summary>
    ''' Text code with no validation. Two records with the same code and Store_ID are both accepted,
    ''' because the class checks nothing for duplicates.
    ''' </summary>
    Public Property Ref_Sale_Pay_CD() As String
        Get
            Return m_Ref_Sale_Pay_CD
        End Get
        Set(value As String)
            m_Ref_Sale_Pay_CD = value
        End Set
    End Property

    Private m_Store_ID As System.Nullable(Of Decimal)
    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property

    Private m_Accounting_Item_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Stored independently of Accounting_Item_TX; setting this ID leaves the text unchanged, so
    ''' the two can disagree.
    ''' </summary>
    Public Property Accounting_Item_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Accounting_Item_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Accounting_Item_ID = value
        End Set
    End Property

    Private m_Accounting_Dept_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Nothing means no department was given. The class treats Nothing and 0D as different values
    ''' and never converts one to the other.
    ''' </summary>
    Public Property Accounting_Dept_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Accounting_Dept_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Accounting_Dept_ID = value
        End Set
    End Property

    Private m_Creat_DT As System.Nullable(Of System.DateTime)
    Public Property Creat_DT() As System.Nullable(Of System.DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            m_Creat_DT = value
        End Set
    End Property

    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property

    Private m_Mod_DT As System.Nullable(Of System.DateTime)
    Public Property Mod_DT() As System.Nullable(Of System.DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            m_Mod_DT = value
        End Set
    End Property

    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property

    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

    Private m_Accounting_Account_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Kept apart from Accounting_Account_TX; the caller must update both together if they are
    ''' meant to match.
    ''' </summary>
    Public Property Accounting_Account_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Accounting_Account_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Accounting_Account_ID = value
        End Set
    End Property

    Private m_Cust_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Cust_ID and Vendor_ID below can both be set or both left Nothing. The class enforces no
    ''' choice between them.
    ''' </summary>
    Public Property Cust_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Cust_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Cust_ID = value
        End Set
    End Property

    Private m_Vendor_ID As System.Nullable(Of Decimal)
    Public Property Vendor_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Vendor_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Vendor_ID = value
        End Set
    End Property

    Private m_Accounting_Account_TX As String
    ''' <summary>
    ''' Plain text filled by the caller, not looked up from Accounting_Account_ID.
    ''' </summary>
    Public Property Accounting_Account_TX() As String
        Get
            Return m_Accounting_Account_TX
        End Get
        Set(value As String)
            m_Accounting_Account_TX = value
        End Set
    End Property

    Private m_Accounting_Item_TX As String
    Public Property Accounting_Item_TX() As String
        Get
            Return m_Accounting_Item_TX
        End Get
        Set(value As String)
            m_Accounting_Item_TX = value
        End Set
    End Property

    Private m_Accounting_List_TX As String
    ''' <summary>
    ''' Free text stored as given, with no check of format or length.
    ''' </summary>
    Public Property Accounting_List_TX() As String
        Get
            Return m_Accounting_List_TX
        End Get
        Set(value As String)
            m_Accounting_List_TX = value
        End Set
    End Property

    Private m_Accounting_Link_ID As String
    ''' <summary>
    ''' Unlike the other IDs, this is a String, so it is compared as text: "7" and "007" are
    ''' different values, and no numeric conversion happens.
    ''' </summary>
    Public Property Accounting_Link_ID() As String
        Get
            Return m_Accounting_Link_ID
        End Get
        Set(value As String)
            m_Accounting_Link_ID = value
        End Set
    End Property

    Private m_OriginalMod_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Callers set this themselves; no setter copies Mod_DT into it, so the two drift apart after a
    ''' Mod_DT change until the caller updates this one.
    ''' </summary>
    Public Property OriginalMod_DT() As System.Nullable(Of System.DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property

    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Keeps Guid's default until assigned; the class never generates one.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Private m_IsInserted As Boolean
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Private m_HasChanges As Boolean
    ''' <summary>
    ''' No setter raises this flag, so changing any mapping ID leaves it False unless the caller
    ''' sets it.
    ''' </summary>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    ''' <summary>
    ''' Independent of IsInserted and HasChanges; all three can be True together.
    ''' </summary>
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property


End Class
