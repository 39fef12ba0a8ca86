''' <summary>
''' Carries the values of one dtoLotDtl record as a serializable bag of fields, with no logic beyond
''' get and set. Each public property reads or writes exactly one private field, so there is no
''' derived state, no validation and no required order of calls. DtoGUID and the IsInserted,
''' HasChanges and IsDeleted flags travel with the data, but the class itself never sets or reads
''' them; outside code decides what they mean.
''' </summary>
<System.Serializable()>
Public Class dtoLotDtl

    ''' <summary>
    ''' The key fields are Decimal?, so an unset key stays Nothing instead of 0. Callers can
    ''' therefore tell a record never given an ID from one whose ID is zero.
    ''' </summary>
    Private m_Lot_Dtl_ID As Decimal?
    Private m_Lot_ID As Decimal?
    Private m_Item_ID As Decimal?
    ''' <summary>
    ''' Scan_TX is stored exactly as given, including Nothing; no trimming, parsing or length check
    ''' happens.
    ''' </summary>
    Private m_Scan_TX As String
    ''' <summary>
    ''' Amount_NR and Qty_NR are independent: neither is computed from the other, and zero or
    ''' negative values pass through unchecked.
    ''' </summary>
    Private m_Amount_NR As Decimal?
    Private m_Qty_NR As Decimal?
    ''' <summary>
    ''' These fields are declared DateTime? while their properties say Date?; in Visual Basic Date
    ''' is the same type as DateTime, so no conversion happens.
    ''' </summary>
    Private m_Creat_DT As DateTime?
    Private m_Creat_BY As String
    Private m_Mod_DT As DateTime?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Session_ID_TX As String
    ''' <summary>
    ''' Because of the Serializable attribute, formatter-based serialization writes these private
    ''' fields by name, so renaming or retyping one changes the serialized form.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' No data setter touches m_HasChanges; code that edits values must raise this flag itself if
    ''' anything relies on it.
    ''' </summary>
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' Every field starts at its default: Nothing for the nullable and String fields, False for the
    ''' three flags.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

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

    Public Property Lot_Dtl_ID As Decimal?
        Get
            Return m_Lot_Dtl_ID
        End Get
        Set(value As Decimal?)
            m_Lot_Dtl_ID = value
        End Set
    End Property

    Public Property Lot_ID As Decimal?
        Get
            Return m_Lot_ID
        End Get
        Set(value As Decimal?)
            m_Lot_ID = value
        End Set
    End Property

    Public Property Item_ID As Decimal?
        Get
            Return m_Item_ID
        End Get
        Set(value As Decimal?)
            m_Item_ID = value
        End Set
    End Property

    Public Property Scan_TX As String
        Get
            Return m_Scan_TX
        End Get
        Set(value As String)
            m_Scan_TX = value
        End Set
    End Property

    Public Property Amount_NR As Decimal?
        Get
            Return m_Amount_NR
        End Get
        Set(value As Decimal?)
            m_Amount_NR = value
        End Set
    End Property

    Public Property Qty_NR As Decimal?
        Get
            Return m_Qty_NR
        End Get
        Set(value As Decimal?)
            m_Qty_NR = value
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

    Public Property Session_ID_TX As String
        Get
            Return m_Session_ID_TX
        End Get
        Set(value As String)
            m_Session_ID_TX = value
        End Set
    End Property


End Class
