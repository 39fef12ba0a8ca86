''' <summary>
''' Holds a store identifier and name, a discount name, an amount, a quantity and a sale date as one
''' serializable record, together with the four bookkeeping values. Every property passes straight
''' through to its field, with no validation and no computed totals, so consumers that group or sum
''' these rows do that work themselves.
''' </summary>
<Serializable()> Public Class dtoV_ItemDiscountReport

    Private m_Store_ID As Nullable(Of Decimal)
    Private m_Store_Name_TX As String
    Private m_Discount_Name_TX As String
    Private m_Amnt_Nr As Nullable(Of Decimal)
    ''' <summary>
    ''' Qty and Amnt_Nr are separate, and the class never multiplies or divides them. Under Visual
    ''' Basic lifted arithmetic, Amnt_Nr 5 times Qty 3 gives 15, while 5 times Nothing gives
    ''' Nothing.
    ''' </summary>
    Private m_Qty As Nullable(Of Decimal)
    ''' <summary>
    ''' Kept as a full DateTime, so any time-of-day part is retained. Grouping by day means taking
    ''' Value.Date after checking HasValue.
    ''' </summary>
    Private m_Sale_DT As Nullable(Of DateTime)

    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Property Store_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Store_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Store_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Store_Name_TX is not tied to Store_ID; either can be set without the other.
    ''' </summary>
    Property Store_Name_TX() As String
        Get
            Return Me.m_Store_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Store_Name_TX = value
        End Set
    End Property

    Property Discount_Name_TX() As String
        Get
            Return Me.m_Discount_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Discount_Name_TX = value
        End Set
    End Property

    Property Amnt_Nr() As Nullable(Of Decimal)
        Get
            Return Me.m_Amnt_Nr
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Amnt_Nr = value
        End Set
    End Property

    Property Qty() As Nullable(Of Decimal)
        Get
            Return Me.m_Qty
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Qty = value
        End Set
    End Property

    Property Sale_DT() As Nullable(Of DateTime)
        Get
            Return Me.m_Sale_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            Me.m_Sale_DT = value
        End Set
    End Property


End Class
