''' <summary>
''' Carries one note record: customer and item references, a UPC string, note text, a quantity, an
''' expiration date, a recurring flag and an item name, plus audit fields and the same four tracking
''' members. Each property simply stores or returns its backing field. No setter validates, converts
''' or notifies, so keeping the fields consistent with one another is left entirely to the code that
''' fills the object. Because of the Serializable attribute, a serialized copy includes every
''' private field, the tracking flags among them.
''' </summary>
<Serializable()> _
Public Class dtoCustomerNote

    Private m_Customer_Note_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The class does not relate Cust_ID, Item_ID and UPC_TX to one another. Each can be set, left
    ''' empty or changed on its own.
    ''' </summary>
    Private m_Cust_ID As System.Nullable(Of Decimal)
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_UPC_TX As String
    Private m_Note_TX As String
    Private m_Creat_DT As System.Nullable(Of System.DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of System.DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Nothing and zero are distinct here: a quantity of 0 has HasValue True, while an unset one
    ''' has HasValue False. Negative and fractional decimals such as 2.5 are also accepted as given.
    ''' </summary>
    Private m_Qty_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Nothing ties this date to Creat_DT, so an expiration earlier than the creation date is
    ''' stored without complaint.
    ''' </summary>
    Private m_Expiration_DT As System.Nullable(Of System.DateTime)
    Private m_Recurring_YN As String
    ''' <summary>
    ''' Held alongside Item_ID with nothing keeping the two in agreement. Updating one leaves the
    ''' other unchanged.
    ''' </summary>
    Private m_Item_Name_TX As String

    ''' <summary>
    ''' Separate storage from Mod_DT. The Mod_DT setter leaves it alone, so it holds whatever value
    ''' a caller last assigned.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of System.DateTime)

    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(value As Guid)
            Me.m_DtoGUID = value
        End Set
    End Property

    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(value As Boolean)
            Me.m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' Callers must set this themselves. For instance, giving Note_TX a new value does not flip it
    ''' to True.
    ''' </summary>
    Private m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(value As Boolean)
            Me.m_HasChanges = value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(value As Boolean)
            Me.m_IsDeleted = value
        End Set
    End Property

    ''' <summary>
    ''' Returns Nothing until an identifier is assigned, so code that reads Value must check
    ''' HasValue first or it will throw.
    ''' </summary>
    Public Property Customer_Note_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Customer_Note_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Customer_Note_ID = value
        End Set
    End Property

    Public Property Cust_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Cust_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Cust_ID = value
        End Set
    End Property

    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Item_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Item_ID = value
        End Set
    End Property

    Public Property UPC_TX() As String
        Get
            Return Me.m_UPC_TX
        End Get
        Set(value As String)
            Me.m_UPC_TX = value
        End Set
    End Property

    Public Property Note_TX() As String
        Get
            Return Me.m_Note_TX
        End Get
        Set(value As String)
            Me.m_Note_TX = value
        End Set
    End Property

    Public Property Creat_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_Creat_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            Me.m_Creat_DT = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(value As String)
            Me.m_Creat_BY = value
        End Set
    End Property

    Public Property Mod_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_Mod_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            Me.m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(value As String)
            Me.m_Mod_BY = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(value As String)
            Me.m_Activ_YN = value
        End Set
    End Property

    Public Property Qty_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Qty_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Qty_NR = value
        End Set
    End Property

    Public Property Expiration_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_Expiration_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            Me.m_Expiration_DT = value
        End Set
    End Property

    Public Property Recurring_YN() As String
        Get
            Return Me.m_Recurring_YN
        End Get
        Set(value As String)
            Me.m_Recurring_YN = value
        End Set
    End Property

    Public Property Item_Name_TX() As String
        Get
            Return Me.m_Item_Name_TX
        End Get
        Set(value As String)
            Me.m_Item_Name_TX = value
        End Set
    End Property

    Public Property OriginalMod_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            Me.m_OriginalMod_DT = value
        End Set
    End Property

End Class
