''' <summary>
''' Carries the customer details shown on an invoice: customer and address IDs with the address
''' text, a customer card ID with its card text and name, home, fax and cell phone numbers, notes,
''' and Y/N flags for tax exemption and note display. Each property reads or writes only its own
''' field; the class formats, validates and combines nothing. It keeps the same four common flags as
''' the other DTOs, changed only by callers. Because it is Serializable, every private field,
''' including the card and phone text, is copied by runtime serialization.
''' </summary>
<Serializable()>
Public Class dtoV_CustInfoForInvoice

#Region "Properties"
    ''' <summary>
    ''' Nullable, so a record can be built before the customer is known.
    ''' </summary>
    Private m_Cust_ID As Decimal?
    Private m_Address_ID As Decimal?
    ''' <summary>
    ''' Held as one text value beside m_Address_ID; the class does not build it from address parts.
    ''' </summary>
    Private m_Address_TX As String
    Private m_Cust_Card_ID As Decimal?
    ''' <summary>
    ''' Stored exactly as given; no masking or formatting is applied here.
    ''' </summary>
    Private m_Card_TX As String
    Private m_Card_Name_TX As String
    ''' <summary>
    ''' Phone fields are free text, so any format, or Nothing, is kept as supplied.
    ''' </summary>
    Private m_Home_Phone_TX As String
    Private m_Fax_Phone_TX As String
    Private m_Cell_Phone_TX As String
    Private m_Notes_TX As String
    ''' <summary>
    ''' Y/N flag stored as text; nothing here converts it to Boolean or rejects other values.
    ''' </summary>
    Private m_Tax_Exempt_YN As String
    ''' <summary>
    ''' Independent of m_Notes_TX; the class does not clear either one when the other changes.
    ''' </summary>
    Private m_Display_Note_YN As String
#End Region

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
    ''' <summary>
    ''' Not raised by any setter here; a caller must set it when the customer data changes.
    ''' </summary>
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

    Public Property Cust_ID As Decimal?
        Get
            Return m_Cust_ID
        End Get
        Set(value As Decimal?)
            m_Cust_ID = value
        End Set
    End Property
    Public Property Address_ID As Decimal?
        Get
            Return m_Address_ID
        End Get
        Set(value As Decimal?)
            m_Address_ID = value
        End Set
    End Property
    Public Property Address_TX As String
        Get
            Return m_Address_TX
        End Get
        Set(value As String)
            m_Address_TX = value
        End Set
    End Property
    Public Property Cust_Card_ID As Decimal?
        Get
            Return m_Cust_Card_ID
        End Get
        Set(value As Decimal?)
            m_Cust_Card_ID = value
        End Set
    End Property
    Public Property Card_TX As String
        Get
            Return m_Card_TX
        End Get
        Set(value As String)
            m_Card_TX = value
        End Set
    End Property
    Public Property Card_Name_TX As String
        Get
            Return m_Card_Name_TX
        End Get
        Set(value As String)
            m_Card_Name_TX = value
        End Set
    End Property
    Public Property Home_Phone_TX As String
        Get
            Return m_Home_Phone_TX
        End Get
        Set(value As String)
            m_Home_Phone_TX = value
        End Set
    End Property
    Public Property Fax_Phone_TX As String
        Get
            Return m_Fax_Phone_TX
        End Get
        Set(value As String)
            m_Fax_Phone_TX = value
        End Set
    End Property
    Public Property Cell_Phone_TX As String
        Get
            Return m_Cell_Phone_TX
        End Get
        Set(value As String)
            m_Cell_Phone_TX = value
        End Set
    End Property
    Public Property Notes_TX As String
        Get
            Return m_Notes_TX
        End Get
        Set(value As String)
            m_Notes_TX = value
        End Set
    End Property
    Public Property Tax_Exempt_YN As String
        Get
            Return m_Tax_Exempt_YN
        End Get
        Set(value As String)
            m_Tax_Exempt_YN = value
        End Set
    End Property
    Public Property Display_Note_YN As String
        Get
            Return m_Display_Note_YN
        End Get
        Set(value As String)
            m_Display_Note_YN = value
        End Set
    End Property
End Class
