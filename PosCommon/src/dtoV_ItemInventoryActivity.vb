''' <summary>
''' Holds one record with separate in and out quantities, a cost, a date, descriptive text,
''' warehouse and location names and ids, and a table id with a text code, plus the four bookkeeping
''' values. Every property is a plain pass-through with no validation or derived fields. The class
''' does not net the two quantities or check that names match ids. The Serializable attribute lets
''' .NET serialization copy instances with their private fields, flags included.
''' </summary>
<Serializable()> Public Class dtoV_ItemInventoryActivity

    ''' <summary>
    ''' Qty_IN_NR and Qty_Out_NR are separate nullable values, so any net or running balance is
    ''' built outside this class. Under Visual Basic lifted arithmetic, 5 minus 2 gives 3, but 5
    ''' minus Nothing gives Nothing, so unset sides need GetValueOrDefault before subtracting.
    ''' </summary>
    Private m_Qty_IN_NR As Nullable(Of Decimal)
    Private m_Qty_Out_NR As Nullable(Of Decimal)
    Private m_Cost_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Nothing when unset; the class does not default it to the current time.
    ''' </summary>
    Private m_Activity_DT As Nullable(Of DateTime)
    Private m_Description_TX As String
    ''' <summary>
    ''' Free text; the setter enforces no fixed set of values.
    ''' </summary>
    Private m_Action_Type As String
    Private m_Warehouse_Name_TX As String
    Private m_Location_Name_TX As String
    ''' <summary>
    ''' Item_ID and Warehouse_ID are held as nullable Decimals, so a record can exist with either id
    ''' missing.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Warehouse_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Table_ID and Table_CD are stored as a pair but not tied together by the class, so either can
    ''' be set without the other.
    ''' </summary>
    Private m_Table_ID As Nullable(Of Decimal)
    Private m_Table_CD As String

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

    Property Qty_IN_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Qty_IN_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Qty_IN_NR = value
        End Set
    End Property

    Property Qty_Out_NR() As Nullable(Of Decimal)
        Get
            Return Me.m_Qty_Out_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Qty_Out_NR = value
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

    Property Activity_DT() As Nullable(Of DateTime)
        Get
            Return Me.m_Activity_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            Me.m_Activity_DT = value
        End Set
    End Property

    Property Description_TX() As String
        Get
            Return Me.m_Description_TX
        End Get
        Set(ByVal value As String)
            Me.m_Description_TX = value
        End Set
    End Property

    Property Action_Type() As String
        Get
            Return Me.m_Action_Type
        End Get
        Set(ByVal value As String)
            Me.m_Action_Type = value
        End Set
    End Property

    Property Warehouse_Name_TX() As String
        Get
            Return Me.m_Warehouse_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Warehouse_Name_TX = value
        End Set
    End Property

    Property Location_Name_TX() As String
        Get
            Return Me.m_Location_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Location_Name_TX = value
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

    Property Warehouse_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Warehouse_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Warehouse_ID = value
        End Set
    End Property

    Property Table_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Table_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            Me.m_Table_ID = value
        End Set
    End Property

    Property Table_CD() As String
        Get
            Return Me.m_Table_CD
        End Get
        Set(ByVal value As String)
            Me.m_Table_CD = value
        End Set
    End Property


End Class
