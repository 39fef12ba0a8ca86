''' <summary>
''' BaseDTO
''' </summary>
''' <remarks>
''' Used for object transfer between applications
''' </remarks>
<Serializable> _
Public Class dtoHQVendor


#Region "Class Members"
  ''' <summary>
  ''' Starts as Nothing, so HasValue is False until assigned. Reading .Value earlier throws
  ''' InvalidOperationException.
  ''' </summary>
  Private m_Vendor_ID As System.Nullable(Of Decimal) = Nothing
  ''' <summary>
  ''' This field and m_Name_TX below are two separate strings. Setting one never fills in the other,
  ''' so they can disagree or either can be Nothing.
  ''' </summary>
  Private m_Vendor_Name_TX As String = Nothing
  ''' <summary>
  ''' The two _YN role flags are independent strings. Both may be set at once, and neither is
  ''' restricted to Y or N.
  ''' </summary>
  Private m_Vendor_YN As String = Nothing
  Private m_Mfg_YN As String = Nothing
  ''' <summary>
  ''' Free text with no length limit in this class. It starts as Nothing rather than an empty
  ''' string.
  ''' </summary>
  Private m_Notes_TX As String = Nothing
  ''' <summary>
  ''' The creation and modification user and date are only stored. This class does not stamp them,
  ''' so they stay Nothing unless assigned.
  ''' </summary>
  Private m_Creat_BY As String = Nothing
  Private m_Creat_DT As System.Nullable(Of System.DateTime) = Nothing
  Private m_Mod_BY As String = Nothing
  Private m_Mod_DT As System.Nullable(Of System.DateTime) = Nothing
  ''' <summary>
  ''' Accepts any string, including Nothing. No check against a Y/N pair is made.
  ''' </summary>
  Private m_Activ_YN As String = Nothing
  ''' <summary>
  ''' These two name fields are separate from m_Creat_BY and m_Mod_BY. Assigning one pair does not
  ''' populate the other.
  ''' </summary>
  Private m_CreateName As String = Nothing
  Private m_ModName As String = Nothing
  ''' <summary>
  ''' The address parts are independent strings. No field is composed from the others, and none is
  ''' validated for format or length.
  ''' </summary>
  Private m_Address_TX As String = Nothing
  Private m_City_TX As String = Nothing
  Private m_State_TX As String = Nothing
  Private m_Zip_TX As String = Nothing
  Private m_Country_TX As String = Nothing
  ''' <summary>
  ''' A text code stored beside the numeric m_Address_ID. The two are not linked by anything in this
  ''' class.
  ''' </summary>
  Private m_Ref_Address_CD As String = Nothing
  ''' <summary>
  ''' The phone fields are strings, so formatting such as spaces, dashes or a leading plus sign is
  ''' kept exactly as given. No normalisation happens here.
  ''' </summary>
  Private m_Home_Phone As String = Nothing
  Private m_Cell_Phone As String = Nothing
  Private m_Fax_Phone As String = Nothing
  ''' <summary>
  ''' The contact and web fields hold raw text. The setters apply no format check.
  ''' </summary>
  Private m_Email_TX As String = Nothing
  Private m_Web_TX As String = Nothing
  ''' <summary>
  ''' Although named as a code, this is a nullable Decimal. A caller must pass a number or Nothing,
  ''' not text.
  ''' </summary>
  Private m_Mfg_Type_CD As System.Nullable(Of Decimal) = Nothing
  ''' <summary>
  ''' Independent of m_Vendor_Name_TX. Both are kept as given.
  ''' </summary>
  Private m_Name_TX As String = Nothing
  ''' <summary>
  ''' The default-terms and address links are nullable Decimals, so an absent link is Nothing rather
  ''' than zero.
  ''' </summary>
  Private m_Default_Terms_ID As System.Nullable(Of Decimal) = Nothing
  Private m_Address_ID As System.Nullable(Of Decimal) = Nothing
  ''' <summary>
  ''' Two text fields for outside references. The second one, despite its ID suffix, is a String, so
  ''' it can hold non-numeric values.
  ''' </summary>
  Private m_Vendor_Account_TX As String = Nothing
  Private m_Accounting_Link_ID As String = Nothing
  ''' <summary>
  ''' A stored timestamp only. This class never updates it, so it changes only when a caller assigns
  ''' it.
  ''' </summary>
  Private m_Last_Sync_DT As System.Nullable(Of System.DateTime) = Nothing
  Private m_Import_Username_TX As String = Nothing
  Private m_Import_Password_TX As String = Nothing
  Private m_Import_Code_TX As String = Nothing
  ''' <summary>
  ''' A nullable Decimal with no relation enforced to m_Vendor_ID. It may be Nothing, or it may even
  ''' equal the vendor's own ID.
  ''' </summary>
  Private m_Default_PayTo_Vendor_ID As System.Nullable(Of Decimal) = Nothing
  ''' <summary>
  ''' Kept apart from m_Mod_DT. Assigning Mod_DT leaves this timestamp as it was, so the two can
  ''' differ.
  ''' </summary>
  Private m_OriginalMod_DT As System.Nullable(Of System.DateTime) = Nothing
#End Region


#Region "Public Properties"
    ''' <summary>
    ''' Each property in this class is a direct pass-through to its field, with no validation and no
    ''' side effect. Setting any of them leaves HasChanges untouched.
    ''' </summary>
    Public Property Vendor_ID() As System.Nullable(Of Decimal) 
        Get
            Return m_Vendor_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Vendor_ID = value
        End Set
    End Property
    Public Property Vendor_Name_TX() As String 
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            m_Vendor_Name_TX = value
        End Set
    End Property
    Public Property Vendor_YN() As String 
        Get
            Return m_Vendor_YN
        End Get
        Set(ByVal value As String)
            m_Vendor_YN = value
        End Set
    End Property
    Public Property Mfg_YN() As String 
        Get
            Return m_Mfg_YN
        End Get
        Set(ByVal value As String)
            m_Mfg_YN = value
        End Set
    End Property
    Public Property Notes_TX() As String 
        Get
            Return m_Notes_TX
        End Get
        Set(ByVal value As String)
            m_Notes_TX = value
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
    Public Property Creat_DT() As System.Nullable(Of System.DateTime) 
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As System.Nullable(Of System.DateTime))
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
    Public Property Mod_DT() As System.Nullable(Of System.DateTime) 
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As System.Nullable(Of System.DateTime))
            m_Mod_DT = value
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
    ''' <summary>
    ''' Setting this does not change Creat_BY, and Creat_BY does not change it. They are stored
    ''' independently.
    ''' </summary>
    Public Property CreateName() As String 
        Get
            Return m_CreateName
        End Get
        Set(ByVal value As String)
            m_CreateName = value
        End Set
    End Property
    Public Property ModName() As String 
        Get
            Return m_ModName
        End Get
        Set(ByVal value As String)
            m_ModName = value
        End Set
    End Property
    Public Property Address_TX() As String 
        Get
            Return m_Address_TX
        End Get
        Set(ByVal value As String)
            m_Address_TX = value
        End Set
    End Property
    Public Property City_TX() As String 
        Get
            Return m_City_TX
        End Get
        Set(ByVal value As String)
            m_City_TX = value
        End Set
    End Property
    Public Property State_TX() As String 
        Get
            Return m_State_TX
        End Get
        Set(ByVal value As String)
            m_State_TX = value
        End Set
    End Property
    Public Property Zip_TX() As String 
        Get
            Return m_Zip_TX
        End Get
        Set(ByVal value As String)
            m_Zip_TX = value
        End Set
    End Property
    Public Property Country_TX() As String 
        Get
            Return m_Country_TX
        End Get
        Set(ByVal value As String)
            m_Country_TX = value
        End Set
    End Property
    Public Property Ref_Address_CD() As String 
        Get
            Return m_Ref_Address_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Address_CD = value
        End Set
    End Property
    Public Property Home_Phone() As String 
        Get
            Return m_Home_Phone
        End Get
        Set(ByVal value As String)
            m_Home_Phone = value
        End Set
    End Property
    Public Property Cell_Phone() As String 
        Get
            Return m_Cell_Phone
        End Get
        Set(ByVal value As String)
            m_Cell_Phone = value
        End Set
    End Property
    Public Property Fax_Phone() As String 
        Get
            Return m_Fax_Phone
        End Get
        Set(ByVal value As String)
            m_Fax_Phone = value
        End Set
    End Property
    Public Property Email_TX() As String 
        Get
            Return m_Email_TX
        End Get
        Set(ByVal value As String)
            m_Email_TX = value
        End Set
    End Property
    Public Property Web_TX() As String 
        Get
            Return m_Web_TX
        End Get
        Set(ByVal value As String)
            m_Web_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Because the type is Nullable(Of Decimal), assigning Nothing clears it, and HasValue then
    ''' reads False.
    ''' </summary>
    Public Property Mfg_Type_CD() As System.Nullable(Of Decimal) 
        Get
            Return m_Mfg_Type_CD
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Mfg_Type_CD = value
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
    Public Property Default_Terms_ID() As System.Nullable(Of Decimal) 
        Get
            Return m_Default_Terms_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Default_Terms_ID = value
        End Set
    End Property
    Public Property Address_ID() As System.Nullable(Of Decimal) 
        Get
            Return m_Address_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Address_ID = value
        End Set
    End Property
    Public Property Vendor_Account_TX() As String 
        Get
            Return m_Vendor_Account_TX
        End Get
        Set(ByVal value As String)
            m_Vendor_Account_TX = value
        End Set
    End Property
    Public Property Accounting_Link_ID() As String 
        Get
            Return m_Accounting_Link_ID
        End Get
        Set(ByVal value As String)
            m_Accounting_Link_ID = value
        End Set
    End Property
    Public Property Last_Sync_DT() As System.Nullable(Of System.DateTime) 
        Get
            Return m_Last_Sync_DT
        End Get
        Set(ByVal value As System.Nullable(Of System.DateTime))
            m_Last_Sync_DT = value
        End Set
    End Property
    Public Property Import_Username_TX() As String 
        Get
            Return m_Import_Username_TX
        End Get
        Set(ByVal value As String)
            m_Import_Username_TX = value
        End Set
    End Property
    Public Property Import_Password_TX() As String 
        Get
            Return m_Import_Password_TX
        End Get
        Set(ByVal value As String)
            m_Import_Password_TX = value
        End Set
    End Property
    Public Property Import_Code_TX() As String 
        Get
            Return m_Import_Code_TX
        End Get
        Set(ByVal value As String)
            m_Import_Code_TX = value
        End Set
    End Property
    Public Property Default_PayTo_Vendor_ID() As System.Nullable(Of Decimal) 
        Get
            Return m_Default_PayTo_Vendor_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Default_PayTo_Vendor_ID = value
        End Set
    End Property
    Public Property OriginalMod_DT() As System.Nullable(Of System.DateTime) 
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As System.Nullable(Of System.DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property
#End Region
#Region "Class Data Transfer Object Information"
  ''' <summary>
  ''' Uninitialised, so it reads as Guid.Empty until assigned. Nothing here generates a new value.
  ''' </summary>
  Private m_DtoGUID As System.Guid
  ''' <summary>
  ''' The flags start False. Being private fields of a Serializable class, they are carried with the
  ''' vendor data when the runtime serializes the object.
  ''' </summary>
  Private m_IsInserted As Boolean = False
  ''' <summary>
  ''' Not raised by any of the data setters above, however many fields change. The caller must set
  ''' it explicitly.
  ''' </summary>
  Private m_HasChanges As Boolean = False
  ''' <summary>
  ''' Independent of IsInserted and HasChanges. No combination of the three flags is rejected.
  ''' </summary>
  Private m_IsDeleted As Boolean = False
  ''' <summary>
  ''' Class property for Data Transfer Object reference.
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property DtoGUID() As System.Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal Value As System.Guid)
      m_DtoGUID = Value
    End Set
  End Property
  ''' <summary>
  ''' Class property that inticates whether this data object has been inserted into the database.
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property IsInserted() As Boolean
    Get
      Return m_IsInserted
    End Get
    Set(ByVal Value As Boolean)
      m_IsInserted = Value
    End Set
  End Property
  ''' <summary>
  ''' Class property that inticates whether this data object has changed.
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property HasChanges() As Boolean
    Get
      Return m_HasChanges
    End Get
    Set(ByVal Value As Boolean)
      m_HasChanges = Value
    End Set
  End Property
  ''' <summary>
  ''' Class property that inticates whether this data object is marked for deletion in the database.
  ''' </summary>
  ''' <value></value>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Property IsDeleted() As Boolean
    Get
      Return m_IsDeleted
    End Get
    Set(ByVal Value As Boolean)
      m_IsDeleted = Value
    End Set
  End Property
#End Region
End Class
