''' <summary>
''' Pairs an item identifier and a store identifier with a nullable date, plus the four bookkeeping
''' values, in a serializable object without logic. Properties store exactly what they are given, so
''' nothing here checks that the pair is unique or that the date is set.
''' </summary>
<Serializable()> Public Class dtoV_ItemLastSold

    Private m_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Declared Nullable, so an instance can carry an item with no store; the class does not
    ''' require both identifiers.
    ''' </summary>
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_Last_Sale_DT As Nullable(Of DateTime)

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

    Property Item_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Item_ID = value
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
    ''' Check HasValue before reading Value, because Value on an unset date throws
    ''' InvalidOperationException.
    ''' </summary>
    Property Last_Sale_DT() As Nullable(Of DateTime)
        Get
            Return Me.m_Last_Sale_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            Me.m_Last_Sale_DT = value
        End Set
    End Property


End Class
