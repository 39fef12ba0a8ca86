''' <summary>
''' Carries one row of a vendor item report as a serializable bag of properties. It holds item,
''' department, category, sub-category, manufacturer and vendor columns, plus quantity and money
''' figures and a sale date. Every property is a plain get/set over its own private field, with no
''' checks or derived values, so whatever a loader puts in comes back out unchanged. DtoGUID and the
''' IsInserted, HasChanges and IsDeleted flags sit beside the data and change only when a caller
''' assigns them.
''' </summary>
<System.Serializable()> Public Class dtoV_TopSixVendorItemReport
''' <summary>
''' Because the type is marked Serializable, runtime serialization stores these private fields by
''' name, so renaming one changes the serialized form.
''' </summary>
Private m_Item_ID As Nullable(Of Decimal)
Private m_SKU_TX As String
Private m_Qty As Nullable(Of Decimal)
Private m_ExtPrice As Nullable(Of Decimal)
Private m_Cost As Nullable(Of Decimal)
Private m_GrossProfit As Nullable(Of Decimal)
''' <summary>
''' Each level has both a numeric ID and a text name (Dept, Category, SubCategory). The class never
''' checks that a pair matches, so a caller can change one without the other.
''' </summary>
Private m_Dept_ID As Nullable(Of Decimal)
Private m_Category_ID As Nullable(Of Decimal)
Private m_Sub_Category_ID As Nullable(Of Decimal)
Private m_Dept As String
Private m_Category As String
Private m_SubCategory As String
Private m_Store_ID As Nullable(Of Decimal)
Private m_mfgname As String
Private m_Style_TX As String
Private m_Size_TX As String
Private m_Name_TX As String
Private m_Mfg_ID As Nullable(Of Decimal)
Private m_VendorPartNo As String
Private m_Vendor_ID As Nullable(Of Decimal)
Private m_Vendor_Name_TX As String
''' <summary>
''' The lower-case name is kept as it stands. This field and Default_Vendor_YN are plain strings,
''' with no check that they hold only particular values.
''' </summary>
Private m_exclude_from_report_yn As String
Private m_Default_Vendor_YN As String
''' <summary>
''' Nullable date, where Nothing means no sale date was supplied, which differs from any real date.
''' </summary>
Private m_Sale_DT As Nullable(Of Date)
Private m_DtoGUID As Guid
Private m_IsInserted As Boolean
Private m_HasChanges As Boolean
Private m_IsDeleted As Boolean
''' <summary>
''' Assigns nothing, so every Nullable and String field starts as Nothing, and DtoGUID and the flags
''' start at their defaults.
''' </summary>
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
Public Property HasChanges() As Boolean
Get
Return m_HasChanges
End Get
Set(ByVal value As Boolean)
m_HasChanges = value
End Set
End Property

''' <summary>
''' A flag only: setting it removes nothing and leaves every other field readable.
''' </summary>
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
Public Property Cost() As Nullable(Of Decimal)
Get
Return m_Cost
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Cost = value
End Set
End Property
''' <summary>
''' Stored independently of ExtPrice and Cost. For example, setting ExtPrice 10 and Cost 6 leaves
''' GrossProfit at whatever was last assigned, not 4.
''' </summary>
Public Property GrossProfit() As Nullable(Of Decimal)
Get
Return m_GrossProfit
End Get
Set(ByVal value As Nullable(Of Decimal))
m_GrossProfit = value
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
Public Property Category_ID() As Nullable(Of Decimal)
Get
Return m_Category_ID
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Category_ID = value
End Set
End Property
Public Property Sub_Category_ID() As Nullable(Of Decimal)
Get
Return m_Sub_Category_ID
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Sub_Category_ID = value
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
Public Property Category() As String
Get
Return m_Category
End Get
Set(ByVal value As String)
m_Category = value
End Set
End Property
Public Property SubCategory() As String
Get
Return m_SubCategory
End Get
Set(ByVal value As String)
m_SubCategory = value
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
''' <summary>
''' The lower-case name is kept as it stands. Mfg_ID holds the numeric counterpart, and the two are
''' not linked here.
''' </summary>
Public Property mfgname() As String
Get
Return m_mfgname
End Get
Set(ByVal value As String)
m_mfgname = value
End Set
End Property
Public Property Style_TX() As String
Get
Return m_Style_TX
End Get
Set(ByVal value As String)
m_Style_TX = value
End Set
End Property
Public Property Size_TX() As String
Get
Return m_Size_TX
End Get
Set(ByVal value As String)
m_Size_TX = value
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
Public Property Mfg_ID() As Nullable(Of Decimal)
Get
Return m_Mfg_ID
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Mfg_ID = value
End Set
End Property
Public Property VendorPartNo() As String
Get
Return m_VendorPartNo
End Get
Set(ByVal value As String)
m_VendorPartNo = value
End Set
End Property
Public Property Vendor_ID() As Nullable(Of Decimal)
Get
Return m_Vendor_ID
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Vendor_ID = value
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
Public Property exclude_from_report_yn() As String
Get
Return m_exclude_from_report_yn
End Get
Set(ByVal value As String)
m_exclude_from_report_yn = value
End Set
End Property
Public Property Default_Vendor_YN() As String
Get
Return m_Default_Vendor_YN
End Get
Set(ByVal value As String)
m_Default_Vendor_YN = value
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
End Class
