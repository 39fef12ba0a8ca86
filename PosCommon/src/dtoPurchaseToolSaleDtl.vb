''' <summary>
''' Holds one summarized sales figure as a serializable record: a quantity for an item at a store in
''' a given month. The store and month names are carried as text beside their numeric values.
''' Properties pass values straight to their fields. Unlike the other records here, it has no audit
''' or OriginalMod_DT fields, only the data, the GUID and the three change flags.
''' </summary>
<Serializable()> _
Public Class dtoPurchaseToolSaleDtl
    ''' <summary>
    ''' Qty is nullable, so a missing quantity (Nothing) stays distinct from a quantity of 0.
    ''' </summary>
    Private m_Qty As System.Nullable(Of Decimal)
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_Store_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Store_Name is not derived from Store_ID; both must be filled.
    ''' </summary>
    Private m_Store_Name As String
    ''' <summary>
    ''' Month is a nullable Decimal and Month_Name is independent text. Setting Month to 3 leaves
    ''' Month_Name unchanged, so the two agree only if the caller fills both.
    ''' </summary>
    Private m_Month As System.Nullable(Of Decimal)
    Private m_Month_Name As String
    ''' <summary>
    ''' The GUID and the three flags are never set by this class. Callers that track changes must
    ''' assign them.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    Public Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            Me.m_DtoGUID = value
        End Set
    End Property
    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsInserted = value
        End Set
    End Property
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            Me.m_HasChanges = value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsDeleted = value
        End Set
    End Property
    Public Property Qty As System.Nullable(Of Decimal)
        Get
            Return Me.m_Qty
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Qty = Value
        End Set
    End Property
    Public Property Item_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_Item_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Item_ID = Value
        End Set
    End Property
    Public Property Store_ID As System.Nullable(Of Decimal)
        Get
            Return Me.m_Store_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Store_ID = Value
        End Set
    End Property
    Public Property Store_Name As String
        Get
            Return Me.m_Store_Name
        End Get
        Set(ByVal Value As String)
            Me.m_Store_Name = Value
        End Set
    End Property
    Public Property Month As System.Nullable(Of Decimal)
        Get
            Return Me.m_Month
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Month = Value
        End Set
    End Property
    Public Property Month_Name As String
        Get
            Return Me.m_Month_Name
        End Get
        Set(ByVal Value As String)
            Me.m_Month_Name = Value
        End Set
    End Property
End Class
