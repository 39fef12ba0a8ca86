''' <summary>
''' Item_ID with Last_Sale_DT only and no store. Nothing in Last_Sale_DT makes any date comparison
''' yield Nothing, which If treats as False, so check HasValue before filtering by date.
''' </summary>
<Serializable()> Public Class dtoV_ItemLastSoldLite

    ''' <summary>
    ''' Item_ID is Nullable(Of Decimal) and starts as Nothing, so a row can exist with no item key.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Last_Sale_DT As Nullable(Of DateTime)

    ''' <summary>
    ''' The class is Serializable, so these private fields are written by name during binary
    ''' serialization, and the three flags start False until a caller sets them.
    ''' </summary>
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

    ''' <summary>
    ''' Item_ID without an access modifier is Public by default in Visual Basic, like the flag
    ''' properties above.
    ''' </summary>
    Property Item_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Item_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Last_Sale_DT is stored exactly as given, and nothing here compares it with the current time
    ''' or with other rows.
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
