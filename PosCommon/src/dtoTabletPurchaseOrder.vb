''' <summary>
''' Holds one purchase order header as plain serializable fields: order numbers, vendor, ship-to and
''' pay-to parties, dates, status, terms, notes and audit values. Each party is stored twice, as
''' numeric references and as flattened text (name and address parts). The class never fills the
''' text from the references or checks that they agree. Like the other records, it carries an
''' identifier and inserted, changed and deleted flags that only callers update. No order lines are
''' held here.
''' </summary>
<Serializable()> Public Class dtoTabletPurchaseOrder

#Region "DTO GENERATED"
    ''' <summary>
    ''' Assigned by callers only; nothing in the class creates or checks this identifier.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' Changing any order field leaves this False until the editing code sets it.
    ''' </summary>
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
    ''' <summary>
    ''' PO_ID is Decimal?, while Local_PO_ID further down is a String. The two identifiers sit side
    ''' by side, and neither is derived from the other.
    ''' </summary>
    Private m_PO_ID As Decimal?
    Public Property PO_ID As Decimal?
        Get
            Return m_PO_ID
        End Get
        Set(value As Decimal?)
            m_PO_ID = value
        End Set
    End Property

    ''' <summary>
    ''' The order number is free text, held apart from the numeric PO_ID.
    ''' </summary>
    Private m_PO_No_TX As String
    Public Property PO_No_TX As String
        Get
            Return m_PO_No_TX
        End Get
        Set(value As String)
            m_PO_No_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Vendor_ID, Vendor_Name_TX, Vendor_Address_ID and the vendor address text are independent.
    ''' Changing Vendor_ID does not clear or refresh the name or address fields.
    ''' </summary>
    Private m_Vendor_ID As Decimal?
    Public Property Vendor_ID As Decimal?
        Get
            Return m_Vendor_ID
        End Get
        Set(value As Decimal?)
            m_Vendor_ID = value
        End Set
    End Property

    Private m_Vendor_Name_TX As String
    Public Property Vendor_Name_TX As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(value As String)
            m_Vendor_Name_TX = value
        End Set
    End Property

    Private m_Vendor_Address_ID As Decimal?
    Public Property Vendor_Address_ID As Decimal?
        Get
            Return m_Vendor_Address_ID
        End Get
        Set(value As Decimal?)
            m_Vendor_Address_ID = value
        End Set
    End Property

    ''' <summary>
    ''' The status is a free string, and no allowed values or transitions are enforced here.
    ''' </summary>
    Private m_Ref_PO_Sts_CD As String
    Public Property Ref_PO_Sts_CD As String
        Get
            Return m_Ref_PO_Sts_CD
        End Get
        Set(value As String)
            m_Ref_PO_Sts_CD = value
        End Set
    End Property

    ''' <summary>
    ''' No ordering among PO_DT, Ship_DT and Cancel_DT is enforced. Any of them may be Nothing or
    ''' out of sequence.
    ''' </summary>
    Private m_PO_DT As Date?
    Public Property PO_DT As Date?
        Get
            Return m_PO_DT
        End Get
        Set(value As Date?)
            m_PO_DT = value
        End Set
    End Property

    Private m_Ship_DT As Date?
    Public Property Ship_DT As Date?
        Get
            Return m_Ship_DT
        End Get
        Set(value As Date?)
            m_Ship_DT = value
        End Set
    End Property

    Private m_Cancel_DT As Date?
    Public Property Cancel_DT As Date?
        Get
            Return m_Cancel_DT
        End Get
        Set(value As Date?)
            m_Cancel_DT = value
        End Set
    End Property

    ''' <summary>
    ''' The ship-to party is a warehouse reference plus a separate name and address reference. None
    ''' is looked up from another.
    ''' </summary>
    Private m_Ship_To_Warehouse_ID As Decimal?
    Public Property Ship_To_Warehouse_ID As Decimal?
        Get
            Return m_Ship_To_Warehouse_ID
        End Get
        Set(value As Decimal?)
            m_Ship_To_Warehouse_ID = value
        End Set
    End Property

    Private m_Ship_To_Name_TX As String
    Public Property Ship_To_Name_TX As String
        Get
            Return m_Ship_To_Name_TX
        End Get
        Set(value As String)
            m_Ship_To_Name_TX = value
        End Set
    End Property

    Private m_Ship_To_Address_ID As Decimal?
    Public Property Ship_To_Address_ID As Decimal?
        Get
            Return m_Ship_To_Address_ID
        End Get
        Set(value As Decimal?)
            m_Ship_To_Address_ID = value
        End Set
    End Property

    ''' <summary>
    ''' A numeric terms reference; no terms text is kept in this class.
    ''' </summary>
    Private m_Ref_Terms_ID As Decimal?
    Public Property Ref_Terms_ID As Decimal?
        Get
            Return m_Ref_Terms_ID
        End Get
        Set(value As Decimal?)
            m_Ref_Terms_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Held apart from Vendor_ID. When this is Nothing, the class does not fall back to the
    ''' ordering vendor, so callers needing that fallback must apply it.
    ''' </summary>
    Private m_Pay_To_Vendor_ID As Decimal?
    Public Property Pay_To_Vendor_ID As Decimal?
        Get
            Return m_Pay_To_Vendor_ID
        End Get
        Set(value As Decimal?)
            m_Pay_To_Vendor_ID = value
        End Set
    End Property

    Private m_Pay_To_Name_TX As String
    Public Property Pay_To_Name_TX As String
        Get
            Return m_Pay_To_Name_TX
        End Get
        Set(value As String)
            m_Pay_To_Name_TX = value
        End Set
    End Property

    Private m_Pay_To_Address_ID As Decimal?
    Public Property Pay_To_Address_ID As Decimal?
        Get
            Return m_Pay_To_Address_ID
        End Get
        Set(value As Decimal?)
            m_Pay_To_Address_ID = value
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

    ''' <summary>
    ''' Decimal? here, while Creat_BY and Mod_BY are strings.
    ''' </summary>
    Private m_Own_BY As Decimal?
    Public Property Own_BY As Decimal?
        Get
            Return m_Own_BY
        End Get
        Set(value As Decimal?)
            m_Own_BY = value
        End Set
    End Property

    Private m_Vendor_Order_No_TX As String
    Public Property Vendor_Order_No_TX As String
        Get
            Return m_Vendor_Order_No_TX
        End Get
        Set(value As String)
            m_Vendor_Order_No_TX = value
        End Set
    End Property

    Private m_Vendor_Account_TX As String
    Public Property Vendor_Account_TX As String
        Get
            Return m_Vendor_Account_TX
        End Get
        Set(value As String)
            m_Vendor_Account_TX = value
        End Set
    End Property

    Private m_Ship_Type_CD As String
    Public Property Ship_Type_CD As String
        Get
            Return m_Ship_Type_CD
        End Get
        Set(value As String)
            m_Ship_Type_CD = value
        End Set
    End Property

    ''' <summary>
    ''' Notes accept any length, and Nothing is stored as is.
    ''' </summary>
    Private m_Notes_TX As String
    Public Property Notes_TX As String
        Get
            Return m_Notes_TX
        End Get
        Set(value As String)
            m_Notes_TX = value
        End Set
    End Property

    Private m_Local_PO_ID As String
    Public Property Local_PO_ID As String
        Get
            Return m_Local_PO_ID
        End Get
        Set(value As String)
            m_Local_PO_ID = value
        End Set
    End Property

    ''' <summary>
    ''' The vendor address is flattened into separate text parts. Each part is set independently, so
    ''' a partial update can leave, for example, a new city beside an old zip.
    ''' </summary>
    Private m_Vendor_Address_TX As String
    Public Property Vendor_Address_TX As String
        Get
            Return m_Vendor_Address_TX
        End Get
        Set(value As String)
            m_Vendor_Address_TX = value
        End Set
    End Property

    Private m_Vendor_Address_City_TX As String
    Public Property Vendor_Address_City_TX As String
        Get
            Return m_Vendor_Address_City_TX
        End Get
        Set(value As String)
            m_Vendor_Address_City_TX = value
        End Set
    End Property

    Private m_Vendor_Address_State_TX As String
    Public Property Vendor_Address_State_TX As String
        Get
            Return m_Vendor_Address_State_TX
        End Get
        Set(value As String)
            m_Vendor_Address_State_TX = value
        End Set
    End Property

    Private m_Vendor_Address_Zip_TX As String
    Public Property Vendor_Address_Zip_TX As String
        Get
            Return m_Vendor_Address_Zip_TX
        End Get
        Set(value As String)
            m_Vendor_Address_Zip_TX = value
        End Set
    End Property

    Private m_Vendor_Address_Country_TX As String
    Public Property Vendor_Address_Country_TX As String
        Get
            Return m_Vendor_Address_Country_TX
        End Get
        Set(value As String)
            m_Vendor_Address_Country_TX = value
        End Set
    End Property

    Private m_Ship_To_Address_TX As String
    Public Property Ship_To_Address_TX As String
        Get
            Return m_Ship_To_Address_TX
        End Get
        Set(value As String)
            m_Ship_To_Address_TX = value
        End Set
    End Property

    Private m_Ship_To_Address_City_TX As String
    Public Property Ship_To_Address_City_TX As String
        Get
            Return m_Ship_To_Address_City_TX
        End Get
        Set(value As String)
            m_Ship_To_Address_City_TX = value
        End Set
    End Property

    Private m_Ship_To_Address_State_TX As String
    Public Property Ship_To_Address_State_TX As String
        Get
            Return m_Ship_To_Address_State_TX
        End Get
        Set(value As String)
            m_Ship_To_Address_State_TX = value
        End Set
    End Property

    Private m_Ship_To_Address_Zip_TX As String
    Public Property Ship_To_Address_Zip_TX As String
        Get
            Return m_Ship_To_Address_Zip_TX
        End Get
        Set(value As String)
            m_Ship_To_Address_Zip_TX = value
        End Set
    End Property

    ''' <summary>
    ''' This member lacks the _TX suffix its sibling address parts carry. Mappers or serializers
    ''' that match by member name must use this exact name.
    ''' </summary>
    Private m_Ship_To_Address_Country As String
    Public Property Ship_To_Address_Country As String
        Get
            Return m_Ship_To_Address_Country
        End Get
        Set(value As String)
            m_Ship_To_Address_Country = value
        End Set
    End Property

    Private m_Pay_To_Address_TX As String
    Public Property Pay_To_Address_TX As String
        Get
            Return m_Pay_To_Address_TX
        End Get
        Set(value As String)
            m_Pay_To_Address_TX = value
        End Set
    End Property

    Private m_Pay_To_Address_City_TX As String
    Public Property Pay_To_Address_City_TX As String
        Get
            Return m_Pay_To_Address_City_TX
        End Get
        Set(value As String)
            m_Pay_To_Address_City_TX = value
        End Set
    End Property

    Private m_Pay_To_Address_State_TX As String
    Public Property Pay_To_Address_State_TX As String
        Get
            Return m_Pay_To_Address_State_TX
        End Get
        Set(value As String)
            m_Pay_To_Address_State_TX = value
        End Set
    End Property

    Private m_Pay_To_Address_Zip_TX As String
    Public Property Pay_To_Address_Zip_TX As String
        Get
            Return m_Pay_To_Address_Zip_TX
        End Get
        Set(value As String)
            m_Pay_To_Address_Zip_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Named like Ship_To_Address_Country, without the _TX suffix, so name-based mapping must match
    ''' it as written.
    ''' </summary>
    Private m_Pay_To_Address_Country As String
    Public Property Pay_To_Address_Country As String
        Get
            Return m_Pay_To_Address_Country
        End Get
        Set(value As String)
            m_Pay_To_Address_Country = value
        End Set
    End Property

    ''' <summary>
    ''' Separate from Mod_DT, and nothing copies between them. The loading code must set both if
    ''' they are to be compared.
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
