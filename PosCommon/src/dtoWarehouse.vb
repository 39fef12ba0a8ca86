''' <summary>
''' Binary serialization writes the private fields by name. Renaming or retyping an m_ field can
''' stop data saved under the old layout from reading back.
''' </summary>
<Serializable()> _
Public Class dtoWarehouse

    Private m_Warehouse_ID As Nullable(Of Decimal)
    Private m_Warehouse_Name_TX As String
    ''' <summary>
    ''' The address, phone and fax IDs sit beside the flat text fields Address_TX through Fax.
    ''' Nothing here keeps a text field in step with its ID.
    ''' </summary>
    Private m_Warehouse_Address_ID As Nullable(Of Decimal)
    Private m_Warehouse_Phone_ID As Nullable(Of Decimal)
    Private m_Warehouse_Fax_ID As Nullable(Of Decimal)
    Private m_Directions_TX As String
    Private m_Notes_TX As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    ''' <summary>
    ''' Activ_YN is free text, not a Boolean, and is stored unchecked.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Address_TX As String
    Private m_City_TX As String
    Private m_State_TX As String
    Private m_Zip_TX As String
    Private m_Country_TX As String
    Private m_Phone_TX As String
    ''' <summary>
    ''' Fax has no _TX suffix, unlike Phone_TX, but is also a String.
    ''' </summary>
    Private m_Fax As String
    ''' <summary>
    ''' This ID is not checked against any dtoWarehouseLocation. An unset value, or a location whose
    ''' Warehouse_ID differs from this record's, is accepted as given.
    ''' </summary>
    Private m_Default_Warehouse_Location_ID As Nullable(Of Decimal)
    Private m_Accounting_Dept_ID As Nullable(Of Decimal)
    Private m_Account_Set_ID As Nullable(Of Decimal)
    Private m_Warehouse_Mailing_Name_TX As String
    ''' <summary>
    ''' This ID is a String, as in dtoV_Web_Item_Deactivate.Web_Location_ID, not a Decimal like this
    ''' record's other IDs.
    ''' </summary>
    Private m_Web_Location_ID As String
    ''' <summary>
    ''' Kept apart from Mod_DT. No setter copies one into the other, so the caller fills both.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)

    '
    ' Persistence Status Instance Data
    '
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The flags start False and are plain setters. Setting one does not clear another, and editing
    ''' a data property does not raise HasChanges.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    '
    ' Default Constructor
    '
    Public Sub New()

    End Sub

    '
    ' Public Properties
    '
    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            Me.m_DtoGUID = Value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsInserted = Value
        End Set
    End Property

    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            Me.m_HasChanges = Value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsDeleted = Value
        End Set
    End Property

    Public Property Warehouse_ID() As Nullable(Of Decimal)
        Get
            Return m_Warehouse_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Warehouse_ID = value
        End Set
    End Property

    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(value As String)
            m_Warehouse_Name_TX = value
        End Set
    End Property

    Public Property Warehouse_Address_ID() As Nullable(Of Decimal)
        Get
            Return m_Warehouse_Address_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Warehouse_Address_ID = value
        End Set
    End Property

    Public Property Warehouse_Phone_ID() As Nullable(Of Decimal)
        Get
            Return m_Warehouse_Phone_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Warehouse_Phone_ID = value
        End Set
    End Property

    Public Property Warehouse_Fax_ID() As Nullable(Of Decimal)
        Get
            Return m_Warehouse_Fax_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Warehouse_Fax_ID = value
        End Set
    End Property

    Public Property Directions_TX() As String
        Get
            Return m_Directions_TX
        End Get
        Set(value As String)
            m_Directions_TX = value
        End Set
    End Property

    Public Property Notes_TX() As String
        Get
            Return m_Notes_TX
        End Get
        Set(value As String)
            m_Notes_TX = value
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Creat_DT = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Address_TX() As String
        Get
            Return m_Address_TX
        End Get
        Set(value As String)
            m_Address_TX = value
        End Set
    End Property

    Public Property City_TX() As String
        Get
            Return m_City_TX
        End Get
        Set(value As String)
            m_City_TX = value
        End Set
    End Property

    Public Property State_TX() As String
        Get
            Return m_State_TX
        End Get
        Set(value As String)
            m_State_TX = value
        End Set
    End Property

    Public Property Zip_TX() As String
        Get
            Return m_Zip_TX
        End Get
        Set(value As String)
            m_Zip_TX = value
        End Set
    End Property

    Public Property Country_TX() As String
        Get
            Return m_Country_TX
        End Get
        Set(value As String)
            m_Country_TX = value
        End Set
    End Property

    Public Property Phone_TX() As String
        Get
            Return m_Phone_TX
        End Get
        Set(value As String)
            m_Phone_TX = value
        End Set
    End Property

    Public Property Fax() As String
        Get
            Return m_Fax
        End Get
        Set(value As String)
            m_Fax = value
        End Set
    End Property

    Public Property Default_Warehouse_Location_ID() As Nullable(Of Decimal)
        Get
            Return m_Default_Warehouse_Location_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Default_Warehouse_Location_ID = value
        End Set
    End Property

    Public Property Accounting_Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_Accounting_Dept_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Accounting_Dept_ID = value
        End Set
    End Property

    Public Property Account_Set_ID() As Nullable(Of Decimal)
        Get
            Return m_Account_Set_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Account_Set_ID = value
        End Set
    End Property

    Public Property Warehouse_Mailing_Name_TX() As String
        Get
            Return m_Warehouse_Mailing_Name_TX
        End Get
        Set(value As String)
            m_Warehouse_Mailing_Name_TX = value
        End Set
    End Property

    Public Property Web_Location_ID() As String
        Get
            Return m_Web_Location_ID
        End Get
        Set(value As String)
            m_Web_Location_ID = value
        End Set
    End Property

    Public Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property

End Class
