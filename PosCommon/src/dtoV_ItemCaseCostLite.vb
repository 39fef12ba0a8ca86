''' <summary>
''' Holds five nullable decimal values for an item, where Case_Cost_NR is stored alongside Cost_NR
''' and Case_Qty_NR, plus the four bookkeeping values. The class has no behavior. Setters only store
''' what they receive, so the class never works one number out from the others and never updates
''' HasChanges.
''' </summary>
<Serializable()> Public Class dtoV_ItemCaseCostLite

    Private m_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Parent_Item_ID may be Nothing. The class does not check that it differs from Item_ID or that
    ''' it refers to an existing item.
    ''' </summary>
    Private m_Parent_Item_ID As Nullable(Of Decimal)
    Private m_Cost_NR As Nullable(Of Decimal)
    Private m_Case_Qty_NR As Nullable(Of Decimal)
    Private m_Case_Cost_NR As Nullable(Of Decimal)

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

    Property Parent_Item_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Parent_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Parent_Item_ID = value
        End Set
    End Property

    Property Cost_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Cost_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Cost_NR = value
        End Set
    End Property

    Property Case_Qty_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Case_Qty_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Case_Qty_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Stored independently, so assigning Cost_NR or Case_Qty_NR does not recompute it. Computed in
    ''' Visual Basic, Cost_NR * Case_Qty_NR gives 30.00 for 2.50 and 12, but Nothing if either is
    ''' Nothing, so the stored Case_Cost_NR can differ from that product.
    ''' </summary>
    Property Case_Cost_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Case_Cost_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Case_Cost_NR = value
        End Set
    End Property


End Class
