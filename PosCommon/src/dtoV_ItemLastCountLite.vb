''' <summary>
''' Pairs a nullable item identifier with a nullable date and the four bookkeeping values in a
''' serializable object with no logic of its own. Each property reads or writes its field directly,
''' and no setter touches HasChanges.
''' </summary>
<Serializable()> Public Class dtoV_ItemLastCountLite

    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Last_Count_DT As Nullable(Of DateTime)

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

    ''' <summary>
    ''' Nothing when unset, which is distinct from any real date. In Visual Basic, Last_Count_DT
    ''' &lt; cutoff evaluates to Nothing when this is Nothing, and an If treats that as False.
    ''' </summary>
    Property Last_Count_DT() As Nullable(Of DateTime)
        Get
            Return Me.m_Last_Count_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            Me.m_Last_Count_DT = value
        End Set
    End Property


End Class
