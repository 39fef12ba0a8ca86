' Holds one row with a Min_Max_ID scoped by warehouse, item, category and department, each an ID
' with a name beside it. It also holds a Start_DT and End_DT range, the Min_Qty_NR, Max_Qty_NR,
' Min_Order_Qty_NR and Order_Multiplier_NR quantities, an Activ_YN text, and creation and
' modification stamps. Every property is direct field access: no setter compares the minimum with
' the maximum or the start with the end, nothing is recalculated, and no setter touches
' HasChanges. OriginalMod_DT is a separate date that this class never copies from Mod_DT, so the
' two match only when a caller sets both.
Imports System

<Serializable()> _
Public Class dtoV_MinMaxMassChange

  ''' <summary>
  ''' Min_Max_ID is Nullable, so a new row can be held before any ID exists.
  ''' </summary>
  Private m_Min_Max_ID As Nullable(Of Decimal)
  ''' <summary>
  ''' Each scope ID has a name field beside it, and only callers keep the pairs matched.
  ''' </summary>
  Private m_Warehouse_ID As Nullable(Of Decimal)
  Private m_Warehouse_Name_TX As String
  Private m_Item_ID As Nullable(Of Decimal)
  Private m_Item_Name_TX As String
  Private m_Category_ID As Nullable(Of Decimal)
  Private m_Category_Name_TX As String
  Private m_Dept_ID As Nullable(Of Decimal)
  Private m_Dept_Name_TX As String
  ''' <summary>
  ''' The setters accept an End_DT earlier than Start_DT, and either date may be Nothing, so any
  ''' range rule must be checked by the caller.
  ''' </summary>
  Private m_Start_DT As Nullable(Of DateTime)
  Private m_End_DT As Nullable(Of DateTime)
  ''' <summary>
  ''' Min_Qty_NR and Max_Qty_NR are not checked against each other, so a minimum of 10 with a
  ''' maximum of 5 is stored as given.
  ''' </summary>
  Private m_Min_Qty_NR As Nullable(Of Decimal)
  Private m_Max_Qty_NR As Nullable(Of Decimal)
  ''' <summary>
  ''' Min_Order_Qty_NR and Order_Multiplier_NR are only stored. No quantity is rounded to a multiple
  ''' here, so an Order_Multiplier_NR of 0 or Nothing is kept without complaint.
  ''' </summary>
  Private m_Min_Order_Qty_NR As Nullable(Of Decimal)
  Private m_Order_Multiplier_NR As Nullable(Of Decimal)
  ''' <summary>
  ''' Activ_YN accepts any String, and default VB comparisons against it are case-sensitive.
  ''' </summary>
  Private m_Activ_YN As String
  ''' <summary>
  ''' The creation and modification stamps are not filled automatically, so Mod_DT keeps its old
  ''' value unless a caller changes it.
  ''' </summary>
  Private m_Creat_BY As String
  Private m_Creat_DT As Nullable(Of DateTime)
  Private m_Mod_BY As String
  Private m_Mod_DT As Nullable(Of DateTime)
  Private m_OriginalMod_DT As Nullable(Of DateTime)

  ''' <summary>
  ''' These members start at their type defaults, and the constructor does not assign DtoGUID.
  ''' </summary>
  Private m_DtoGUID As System.Guid
  Private m_IsInserted As Boolean
  Private m_HasChanges As Boolean
  Private m_IsDeleted As Boolean

  ''' <summary>
  ''' Performs no setup, so all value fields start as Nothing.
  ''' </summary>
  Public Sub New()
  End Sub

  Public Property DtoGUID() As System.Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal value As System.Guid)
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

  ''' <summary>
  ''' HasChanges is a plain flag that changes only when a caller sets it.
  ''' </summary>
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


  Public Property Min_Max_ID() As Nullable(Of Decimal)
    Get
      Return m_Min_Max_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_Min_Max_ID = value
    End Set
  End Property

  Public Property Warehouse_ID() As Nullable(Of Decimal)
    Get
      Return m_Warehouse_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_Warehouse_ID = value
    End Set
  End Property

  Public Property Warehouse_Name_TX() As String
    Get
      Return m_Warehouse_Name_TX
    End Get
    Set(ByVal value As String)
      m_Warehouse_Name_TX = value
    End Set
  End Property

  Public Property Item_ID() As Nullable(Of Decimal)
    Get
      Return m_Item_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_Item_ID = value
    End Set
  End Property

  Public Property Item_Name_TX() As String
    Get
      Return m_Item_Name_TX
    End Get
    Set(ByVal value As String)
      m_Item_Name_TX = value
    End Set
  End Property

  Public Property Category_ID() As Nullable(Of Decimal)
    Get
      Return m_Category_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_Category_ID = value
    End Set
  End Property

  Public Property Category_Name_TX() As String
    Get
      Return m_Category_Name_TX
    End Get
    Set(ByVal value As String)
      m_Category_Name_TX = value
    End Set
  End Property

  Public Property Dept_ID() As Nullable(Of Decimal)
    Get
      Return m_Dept_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_Dept_ID = value
    End Set
  End Property

  Public Property Dept_Name_TX() As String
    Get
      Return m_Dept_Name_TX
    End Get
    Set(ByVal value As String)
      m_Dept_Name_TX = value
    End Set
  End Property

  Public Property Start_DT() As Nullable(Of DateTime)
    Get
      Return m_Start_DT
    End Get
    Set(ByVal value As Nullable(Of DateTime))
      m_Start_DT = value
    End Set
  End Property

  Public Property End_DT() As Nullable(Of DateTime)
    Get
      Return m_End_DT
    End Get
    Set(ByVal value As Nullable(Of DateTime))
      m_End_DT = value
    End Set
  End Property

  Public Property Min_Qty_NR() As Nullable(Of Decimal)
    Get
      Return m_Min_Qty_NR
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_Min_Qty_NR = value
    End Set
  End Property

  Public Property Max_Qty_NR() As Nullable(Of Decimal)
    Get
      Return m_Max_Qty_NR
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_Max_Qty_NR = value
    End Set
  End Property

  Public Property Min_Order_Qty_NR() As Nullable(Of Decimal)
    Get
      Return m_Min_Order_Qty_NR
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_Min_Order_Qty_NR = value
    End Set
  End Property

  Public Property Order_Multiplier_NR() As Nullable(Of Decimal)
    Get
      Return m_Order_Multiplier_NR
    End Get
    Set(ByVal value As Nullable(Of Decimal))
      m_Order_Multiplier_NR = value
    End Set
  End Property

  Public Property Activ_YN() As String
    Get
      Return m_Activ_YN
    End Get
    Set(ByVal value As String)
      m_Activ_YN = value
    End Set
  End Property

  Public Property Creat_BY() As String
    Get
      Return m_Creat_BY
    End Get
    Set(ByVal value As String)
      m_Creat_BY = value
    End Set
  End Property

  Public Property Creat_DT() As Nullable(Of DateTime)
    Get
      Return m_Creat_DT
    End Get
    Set(ByVal value As Nullable(Of DateTime))
      m_Creat_DT = value
    End Set
  End Property

  Public Property Mod_BY() As String
    Get
      Return m_Mod_BY
    End Get
    Set(ByVal value As String)
      m_Mod_BY = value
    End Set
  End Property

  Public Property Mod_DT() As Nullable(Of DateTime)
    Get
      Return m_Mod_DT
    End Get
    Set(ByVal value As Nullable(Of DateTime))
      m_Mod_DT = value
    End Set
  End Property

  Public Property OriginalMod_DT() As Nullable(Of DateTime)
    Get
      Return m_OriginalMod_DT
    End Get
    Set(ByVal value As Nullable(Of DateTime))
      m_OriginalMod_DT = value
    End Set
  End Property

End Class
