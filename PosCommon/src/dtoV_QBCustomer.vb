''' <summary>
''' Holds one record made of card and address object arrays plus flat numbers, dates and strings,
''' each behind a plain get/set property that only reads or writes its private field. Nothing is
''' computed, validated or cross-checked, so no call order is needed and any combination of values
''' can be stored. With no constructor, a new instance has Guid.Empty in DtoGUID, False in the three
''' Boolean flags and Nothing everywhere else, arrays included. The Serializable attribute lets
''' binary serializers copy the private fields, which requires both array element types to be
''' serializable as well.
''' </summary>
<Serializable()> Public Class dtoV_QBCustomer
    ''' <summary>
    ''' The getter returns the stored array reference, not a copy, so element changes made by one
    ''' caller are seen by every holder of this instance; an unassigned array reads as Nothing,
    ''' which is a different state from an empty array.
    ''' </summary>
    Private m_Cards As dtoCustomerCard()
    Public Property Cards() As dtoCustomerCard()
        Get
            Return m_Cards
        End Get
        Set(ByVal value As dtoCustomerCard())
            m_Cards = value
        End Set
    End Property
    ''' <summary>
    ''' Kept apart from the single-address fields further down: assigning this array does not fill
    ''' Address_TX, City_TX or the ship fields, and setting those does not change the array.
    ''' </summary>
    Private m_Addresses As dtoCustomerAddress()
    Public Property Addresses() As dtoCustomerAddress()
        Get
            Return m_Addresses
        End Get
        Set(ByVal value As dtoCustomerAddress())
            m_Addresses = value
        End Set
    End Property
    ''' <summary>
    ''' Never assigned inside the class, so it reads as Guid.Empty until a caller sets it, and two
    ''' unset instances carry the same value.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted are separate Booleans with no link between them, so an
    ''' instance can be marked inserted and deleted at once; all three start False.
    ''' </summary>
    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property
    ''' <summary>
    ''' No setter in the class raises this flag, so changing First_Name_TX or any other property
    ''' leaves it as it was.
    ''' </summary>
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
    ''' <summary>
    ''' Decimal? so an instance can carry no id at all; reading .Value while HasValue is False
    ''' throws InvalidOperationException, and GetValueOrDefault yields 0 for a missing value.
    ''' </summary>
    Private m_Cust_ID As Decimal?
    Public Property Cust_ID() As Decimal?
        Get
            Return m_Cust_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Cust_ID = value
        End Set
    End Property
    Private m_First_Name_TX As String
    Public Property First_Name_TX() As String
        Get
            Return m_First_Name_TX
        End Get
        Set(ByVal value As String)
            m_First_Name_TX = value
        End Set
    End Property
    Private m_MI_TX As String
    Public Property MI_TX() As String
        Get
            Return m_MI_TX
        End Get
        Set(ByVal value As String)
            m_MI_TX = value
        End Set
    End Property
    Private m_Last_Name_TX As String
    Public Property Last_Name_TX() As String
        Get
            Return m_Last_Name_TX
        End Get
        Set(ByVal value As String)
            m_Last_Name_TX = value
        End Set
    End Property
    Private m_Company_Name_TX As String
    Public Property Company_Name_TX() As String
        Get
            Return m_Company_Name_TX
        End Get
        Set(ByVal value As String)
            m_Company_Name_TX = value
        End Set
    End Property
    Private m_SalesTax_FEIN_TX As String
    Public Property SalesTax_FEIN_TX() As String
        Get
            Return m_SalesTax_FEIN_TX
        End Get
        Set(ByVal value As String)
            m_SalesTax_FEIN_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Nothing here means no date was supplied, which is distinct from Date.MinValue, the default a
    ''' non-nullable Date would take.
    ''' </summary>
    Private m_DOB_DT As Date?
    Public Property DOB_DT() As Date?
        Get
            Return m_DOB_DT
        End Get
        Set(ByVal value As Date?)
            m_DOB_DT = value
        End Set
    End Property
    Private m_DL_TX As String
    Public Property DL_TX() As String
        Get
            Return m_DL_TX
        End Get
        Set(ByVal value As String)
            m_DL_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Any text is accepted, including Nothing or an empty string, so the class enforces no
    ''' particular set of values for this flag.
    ''' </summary>
    Private m_Accept_Checks_YN As String
    Public Property Accept_Checks_YN() As String
        Get
            Return m_Accept_Checks_YN
        End Get
        Set(ByVal value As String)
            m_Accept_Checks_YN = value
        End Set
    End Property
    Private m_Notes_TX As String
    Public Property Notes_TX() As String
        Get
            Return m_Notes_TX
        End Get
        Set(ByVal value As String)
            m_Notes_TX = value
        End Set
    End Property
    Private m_Last_Sale_DT As Date?
    Public Property Last_Sale_DT() As Date?
        Get
            Return m_Last_Sale_DT
        End Get
        Set(ByVal value As Date?)
            m_Last_Sale_DT = value
        End Set
    End Property
    ''' <summary>
    ''' Balance_NR and Credit_Limit_NR are set independently and never compared, so a balance of
    ''' 150.00 can sit beside a limit of 100.00 or a limit of Nothing.
    ''' </summary>
    Private m_Balance_NR As Decimal?
    Public Property Balance_NR() As Decimal?
        Get
            Return m_Balance_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Balance_NR = value
        End Set
    End Property
    Private m_Credit_Limit_NR As Decimal?
    Public Property Credit_Limit_NR() As Decimal?
        Get
            Return m_Credit_Limit_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Credit_Limit_NR = value
        End Set
    End Property
    ''' <summary>
    ''' Creat_BY and Creat_DT are not stamped when the object is built; both stay Nothing until
    ''' assigned.
    ''' </summary>
    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property
    Private m_Creat_DT As Date?
    Public Property Creat_DT() As Date?
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As Date?)
            m_Creat_DT = value
        End Set
    End Property
    ''' <summary>
    ''' Mod_BY and Mod_DT are not touched by the other setters, so editing a field through this
    ''' class leaves them unchanged.
    ''' </summary>
    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property
    Private m_Mod_DT As Date?
    Public Property Mod_DT() As Date?
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Date?)
            m_Mod_DT = value
        End Set
    End Property
    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property
    Private m_Email_TX As String
    Public Property Email_TX() As String
        Get
            Return m_Email_TX
        End Get
        Set(ByVal value As String)
            m_Email_TX = value
        End Set
    End Property
    Private m_Web_TX As String
    Public Property Web_TX() As String
        Get
            Return m_Web_TX
        End Get
        Set(ByVal value As String)
            m_Web_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Address_TX through Country_TX store text exactly as assigned, with no trimming or formatting
    ''' on set.
    ''' </summary>
    Private m_Address_TX As String
    Public Property Address_TX() As String
        Get
            Return m_Address_TX
        End Get
        Set(ByVal value As String)
            m_Address_TX = value
        End Set
    End Property
    Private m_City_TX As String
    Public Property City_TX() As String
        Get
            Return m_City_TX
        End Get
        Set(ByVal value As String)
            m_City_TX = value
        End Set
    End Property
    Private m_State_TX As String
    Public Property State_TX() As String
        Get
            Return m_State_TX
        End Get
        Set(ByVal value As String)
            m_State_TX = value
        End Set
    End Property
    Private m_Zip_TX As String
    Public Property Zip_TX() As String
        Get
            Return m_Zip_TX
        End Get
        Set(ByVal value As String)
            m_Zip_TX = value
        End Set
    End Property
    Private m_Country_TX As String
    Public Property Country_TX() As String
        Get
            Return m_Country_TX
        End Get
        Set(ByVal value As String)
            m_Country_TX = value
        End Set
    End Property
    Private m_Ref_Address_CD As String
    Public Property Ref_Address_CD() As String
        Get
            Return m_Ref_Address_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Address_CD = value
        End Set
    End Property
    Private m_Home_Phone As String
    Public Property Home_Phone() As String
        Get
            Return m_Home_Phone
        End Get
        Set(ByVal value As String)
            m_Home_Phone = value
        End Set
    End Property
    Private m_Cell_Phone As String
    Public Property Cell_Phone() As String
        Get
            Return m_Cell_Phone
        End Get
        Set(ByVal value As String)
            m_Cell_Phone = value
        End Set
    End Property
    Private m_Fax_Phone As String
    Public Property Fax_Phone() As String
        Get
            Return m_Fax_Phone
        End Get
        Set(ByVal value As String)
            m_Fax_Phone = value
        End Set
    End Property
    ''' <summary>
    ''' Stored on its own rather than built from First_Name_TX, MI_TX and Last_Name_TX, so setting
    ''' Last_Name_TX to a new value leaves FullName holding the old combined text until it is
    ''' reassigned.
    ''' </summary>
    Private m_FullName As String
    Public Property FullName() As String
        Get
            Return m_FullName
        End Get
        Set(ByVal value As String)
            m_FullName = value
        End Set
    End Property
    ''' <summary>
    ''' Address_ID and ShipAddress_ID are separate nullable numbers; they may be equal, either may
    ''' be Nothing, and nothing ties them to entries in Addresses.
    ''' </summary>
    Private m_Address_ID As Decimal?
    Public Property Address_ID() As Decimal?
        Get
            Return m_Address_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Address_ID = value
        End Set
    End Property
    ''' <summary>
    ''' The Ship fields follow the layout of Address_TX through Country_TX but are stored
    ''' separately, so copying one set into the other is left to the caller.
    ''' </summary>
    Private m_ShipAddress As String
    Public Property ShipAddress() As String
        Get
            Return m_ShipAddress
        End Get
        Set(ByVal value As String)
            m_ShipAddress = value
        End Set
    End Property
    Private m_ShipCity As String
    Public Property ShipCity() As String
        Get
            Return m_ShipCity
        End Get
        Set(ByVal value As String)
            m_ShipCity = value
        End Set
    End Property
    Private m_ShipState As String
    Public Property ShipState() As String
        Get
            Return m_ShipState
        End Get
        Set(ByVal value As String)
            m_ShipState = value
        End Set
    End Property
    Private m_ShipZip As String
    Public Property ShipZip() As String
        Get
            Return m_ShipZip
        End Get
        Set(ByVal value As String)
            m_ShipZip = value
        End Set
    End Property
    Private m_ShipCountry As String
    Public Property ShipCountry() As String
        Get
            Return m_ShipCountry
        End Get
        Set(ByVal value As String)
            m_ShipCountry = value
        End Set
    End Property
    Private m_ShipAddress_ID As Decimal?
    Public Property ShipAddress_ID() As Decimal?
        Get
            Return m_ShipAddress_ID
        End Get
        Set(ByVal value As Decimal?)
            m_ShipAddress_ID = value
        End Set
    End Property
    Private m_Accounting_Link_ID As String
    Public Property Accounting_Link_ID() As String
        Get
            Return m_Accounting_Link_ID
        End Get
        Set(ByVal value As String)
            m_Accounting_Link_ID = value
        End Set
    End Property
    Private m_Last_Sync_DT As Date?
    Public Property Last_Sync_DT() As Date?
        Get
            Return m_Last_Sync_DT
        End Get
        Set(ByVal value As Date?)
            m_Last_Sync_DT = value
        End Set
    End Property
    ''' <summary>
    ''' Default_Terms_ID is numeric and Terms_Accounting_Link_ID is text, and nothing here keeps the
    ''' two consistent.
    ''' </summary>
    Private m_Default_Terms_ID As Decimal?
    Public Property Default_Terms_ID() As Decimal?
        Get
            Return m_Default_Terms_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Default_Terms_ID = value
        End Set
    End Property
    Private m_Web_Link_ID As String
    Public Property Web_Link_ID() As String
        Get
            Return m_Web_Link_ID
        End Get
        Set(ByVal value As String)
            m_Web_Link_ID = value
        End Set
    End Property
    Private m_Terms_Accounting_Link_ID As String
    Public Property Terms_Accounting_Link_ID() As String
        Get
            Return m_Terms_Accounting_Link_ID
        End Get
        Set(ByVal value As String)
            m_Terms_Accounting_Link_ID = value
        End Set
    End Property
    ''' <summary>
    ''' Setting Mod_DT never copies into this field, so after Mod_DT is reassigned the two can
    ''' differ, with this one keeping whatever was assigned before.
    ''' </summary>
    Private m_OriginalMod_DT As Date?
    Public Property OriginalMod_DT() As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Date?)
            m_OriginalMod_DT = value
        End Set
    End Property
End Class
