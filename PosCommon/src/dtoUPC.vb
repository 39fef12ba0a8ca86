''' <summary>
''' Associates a barcode text with an item. Alongside it are a primary marker, a UPC code, audit
''' fields, a second id and a last-local-update date. Each property reads or writes its own private
''' field with nothing computed or checked, so UPC_TX is stored as given without any length or
''' check-digit validation. Flags and OriginalMod_DT change only when a caller sets them, and as a
''' Serializable type its private fields are what a serializer stores.
''' </summary>
<Serializable()>
Public Class dtoUPC

#Region "New DtoGUID Member"

    ''' <summary>
    ''' The class never assigns this identifier; callers must.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            m_IsInserted = Value
        End Set
    End Property
    ''' <summary>
    ''' No other setter touches this flag, so changing UPC_TX alone does not mark the record
    ''' changed.
    ''' </summary>
    Private m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            m_HasChanges = Value
        End Set
    End Property
    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            m_IsDeleted = Value
        End Set
    End Property
#End Region
    Private m_UPC_ID As Nullable(Of Decimal)
    Public Property UPC_ID() As Nullable(Of Decimal)
        Get
            Return m_UPC_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_UPC_ID = Value
        End Set
    End Property
    ''' <summary>
    ''' Held as a String, so leading zeros survive, unlike in the decimal ids. Any text or Nothing
    ''' is accepted.
    ''' </summary>
    Private m_UPC_TX As String
    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal Value As String)
            m_UPC_TX = Value
        End Set
    End Property
    Private m_Item_ID As Nullable(Of Decimal)
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Item_ID = Value
        End Set
    End Property
    ''' <summary>
    ''' A per-instance string; nothing here ensures that only one UPC for an item is marked primary.
    ''' </summary>
    Private m_Primary_YN As String
    Public Property Primary_YN() As String
        Get
            Return m_Primary_YN
        End Get
        Set(ByVal Value As String)
            m_Primary_YN = Value
        End Set
    End Property
    ''' <summary>
    ''' Text code stored as given, with no check against a list of allowed values.
    ''' </summary>
    Private m_Ref_UPC_CD As String
    Public Property Ref_UPC_CD() As String
        Get
            Return m_Ref_UPC_CD
        End Get
        Set(ByVal Value As String)
            m_Ref_UPC_CD = Value
        End Set
    End Property
    Private m_Creat_DT As Nullable(Of Date)
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_Creat_DT = Value
        End Set
    End Property
    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            m_Creat_BY = Value
        End Set
    End Property
    Private m_Mod_DT As Nullable(Of Date)
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_Mod_DT = Value
        End Set
    End Property
    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            m_Mod_BY = Value
        End Set
    End Property
    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            m_Activ_YN = Value
        End Set
    End Property
    ''' <summary>
    ''' A separate numeric id kept alongside UPC_ID; the class does not map one to the other.
    ''' </summary>
    Private m_StoreLiveCloud_UPC_ID As Nullable(Of Decimal)
    Public Property StoreLiveCloud_UPC_ID() As Nullable(Of Decimal)
        Get
            Return m_StoreLiveCloud_UPC_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_StoreLiveCloud_UPC_ID = Value
        End Set
    End Property
    ''' <summary>
    ''' Only callers set this date; changing a value through this class's setters does not refresh
    ''' it.
    ''' </summary>
    Private m_StoreLiveCloud_LastLocalUpdate_DT As Nullable(Of Date)
    Public Property StoreLiveCloud_LastLocalUpdate_DT() As Nullable(Of Date)
        Get
            Return m_StoreLiveCloud_LastLocalUpdate_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            m_StoreLiveCloud_LastLocalUpdate_DT = Value
        End Set
    End Property
    ''' <summary>
    ''' Independent of Mod_DT; neither setter updates the other.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    Public Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_OriginalMod_DT = value
        End Set
    End Property
End Class
