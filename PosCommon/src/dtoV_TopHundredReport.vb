''' <summary>
''' Holds one row of a top-hundred report as a serializable object. Each public property reads and
''' writes its own private field, with no validation, conversion or side effects. DtoGUID and three
''' Boolean flags are carried alongside the report columns.
''' </summary>
<System.Serializable()> Public Class dtoV_TopHundredReport
''' <summary>
''' Numeric columns use Nullable(Of Decimal), so Nothing stays distinct from zero. A row with Qty 0
''' has HasValue True, while a row whose quantity was never supplied has HasValue False.
''' </summary>
Private m_Item_ID As Nullable(Of Decimal)
Private m_SKU_TX As String
Private m_Qty As Nullable(Of Decimal)
Private m_ExtPrice As Nullable(Of Decimal)
Private m_Dept As String
Private m_Name_TX As String
Private m_cost As Nullable(Of Decimal)
Private m_grossprofit As Nullable(Of Decimal)
Private m_Store_ID As Nullable(Of Decimal)
Private m_Vendor_Name_TX As String
Private m_Sale_DT As Nullable(Of Date)
''' <summary>
''' Held as free text. Nothing here restricts it to particular values, and Nothing is accepted.
''' </summary>
Private m_Exclude_From_Report_YN As String
''' <summary>
''' The empty constructor assigns nothing, so DtoGUID keeps its default value and the three flags
''' start False until a caller assigns them.
''' </summary>
Private m_DtoGUID As Guid
Private m_IsInserted As Boolean
Private m_HasChanges As Boolean
Private m_IsDeleted As Boolean
Public Sub New()

End Sub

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
''' <summary>
''' Assigning any other property never sets this flag. It changes only when a caller writes it
''' directly.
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
Public Property Item_ID() As Nullable(Of Decimal)
Get
Return m_Item_ID
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Item_ID = value
End Set
End Property
Public Property SKU_TX() As String
Get
Return m_SKU_TX
End Get
Set(ByVal value As String)
m_SKU_TX = value
End Set
End Property
Public Property Qty() As Nullable(Of Decimal)
Get
Return m_Qty
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Qty = value
End Set
End Property
Public Property ExtPrice() As Nullable(Of Decimal)
Get
Return m_ExtPrice
End Get
Set(ByVal value As Nullable(Of Decimal))
m_ExtPrice = value
End Set
End Property
Public Property Dept() As String
Get
Return m_Dept
End Get
Set(ByVal value As String)
m_Dept = value
End Set
End Property
Public Property Name_TX() As String
Get
Return m_Name_TX
End Get
Set(ByVal value As String)
m_Name_TX = value
End Set
End Property
Public Property cost() As Nullable(Of Decimal)
Get
Return m_cost
End Get
Set(ByVal value As Nullable(Of Decimal))
m_cost = value
End Set
End Property
''' <summary>
''' Stored as given. Nothing in this class derives it from ExtPrice and cost, so it matches them
''' only if the caller keeps it so.
''' </summary>
Public Property grossprofit() As Nullable(Of Decimal)
Get
Return m_grossprofit
End Get
Set(ByVal value As Nullable(Of Decimal))
m_grossprofit = value
End Set
End Property
Public Property Store_ID() As Nullable(Of Decimal)
Get
Return m_Store_ID
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Store_ID = value
End Set
End Property
Public Property Vendor_Name_TX() As String
Get
Return m_Vendor_Name_TX
End Get
Set(ByVal value As String)
m_Vendor_Name_TX = value
End Set
End Property
Public Property Sale_DT() As Nullable(Of Date)
Get
Return m_Sale_DT
End Get
Set(ByVal value As Nullable(Of Date))
m_Sale_DT = value
End Set
End Property
Public Property Exclude_From_Report_YN() As String
Get
Return m_Exclude_From_Report_YN
End Get
Set(ByVal value As String)
m_Exclude_From_Report_YN = value
End Set
End Property
End Class
