''' <summary>
''' Carries one line of a stock transfer in a single serializable object. It holds the item and its
''' descriptive text, source and destination locations and warehouses, stock and ordering
''' quantities, received and audit dates, and the transfer's status and name. Every property is a
''' plain accessor over its own private field, so no quantity is computed, rounded or checked here.
''' Values such as Picked_NR or the warehouse quantities come back exactly as they were set.
''' </summary>
<System.Serializable()> Public Class dtoV_TransferAdminDtl
''' <summary>
''' Transfer_Dtl_ID and Transfer_ID are independent Nullable values. The class does not check that a
''' detail line belongs to the transfer it names.
''' </summary>
Private m_Transfer_Dtl_ID As Nullable(Of Decimal)
Private m_Transfer_ID As Nullable(Of Decimal)
Private m_Item_ID As Nullable(Of Decimal)
''' <summary>
''' Nothing means no quantity was supplied and differs from 0: a Qty_NR of 0 has HasValue True.
''' </summary>
Private m_Qty_NR As Nullable(Of Decimal)
''' <summary>
''' Location IDs and the SourceLocation and DestinationLocation text are stored separately, so
''' changing an ID leaves the matching name as it was.
''' </summary>
Private m_Source_Location_ID As Nullable(Of Decimal)
Private m_Destination_Location_ID As Nullable(Of Decimal)
''' <summary>
''' Creat_DT/Creat_BY and Mod_DT/Mod_BY are plain values. No setter stamps a date or user
''' automatically.
''' </summary>
Private m_Creat_DT As Nullable(Of Date)
Private m_Creat_BY As String
Private m_Mod_DT As Nullable(Of Date)
Private m_Mod_BY As String
''' <summary>
''' Activ_YN, Wholesale_YN and Finished_YN are free strings, and any value, including Nothing, is
''' stored as given.
''' </summary>
Private m_Activ_YN As String
Private m_Style_TX As String
Private m_Size_TX As String
Private m_Mfg_ID As Nullable(Of Decimal)
Private m_Color_ID As Nullable(Of Decimal)
Private m_Vendor_Name_TX As String
Private m_Color_Name_TX As String
Private m_ItemNum As String
''' <summary>
''' Despite the CD suffix this is a Nullable(Of Decimal), unlike Ref_Transfer_Sts_CD, which is a
''' String.
''' </summary>
Private m_Ref_Unit_CD As Nullable(Of Decimal)
Private m_Name_TX As String
Private m_SourceLocation As String
Private m_DestinationLocation As String
''' <summary>
''' Picked_NR is not compared with Qty_NR here, so a Picked_NR of 12 against a Qty_NR of 10 is
''' stored as given.
''' </summary>
Private m_Picked_NR As Nullable(Of Decimal)
Private m_Wholesale_YN As String
Private m_Finished_YN As String
Private m_category_id As Nullable(Of Decimal)
Private m_Category_Name_Tx As String
Private m_Dept_ID As Nullable(Of Decimal)
Private m_Dept_Name_Tx As String
Private m_Ref_Transfer_Sts_CD As String
''' <summary>
''' Names are kept exactly as spelled, including Tranfer_Name_TX and SourceWarehouseOrderMuliple,
''' because runtime serialization records private field names.
''' </summary>
Private m_Tranfer_Name_TX As String
''' <summary>
''' Warehouse IDs sit next to the location IDs, and nothing in this class ties a warehouse to a
''' location.
''' </summary>
Private m_Source_Warehouse_ID As Nullable(Of Decimal)
Private m_Destination_Warehouse_ID As Nullable(Of Decimal)
''' <summary>
''' Stock and ordering figures for the source and destination warehouses. None of them is
''' recalculated when Qty_NR changes.
''' </summary>
Private m_SourceWarehouseQty As Nullable(Of Decimal)
Private m_SourceWarehouseOrderMuliple As Nullable(Of Decimal)
Private m_SourceWarehouseMinOrder As Nullable(Of Decimal)
Private m_DestWarehouseQty As Nullable(Of Decimal)
''' <summary>
''' Case_Qty_NR, Order_Multiple_NR, Min_Order_Qty and Skid_NR are held as given. No rounding of
''' Qty_NR to a multiple happens here, so a Qty_NR of 7 with an Order_Multiple_NR of 6 stays 7.
''' </summary>
Private m_Case_Qty_NR As Nullable(Of Decimal)
Private m_Order_Multiple_NR As Nullable(Of Decimal)
Private m_Skid_NR As Nullable(Of Decimal)
Private m_Ordered_NR As Nullable(Of Decimal)
''' <summary>
''' Both received dates are Nullable, and the class does not enforce that Oldest_Received_DT is on
''' or before Last_Received_DT.
''' </summary>
Private m_Oldest_Received_DT As Nullable(Of Date)
Private m_Min_Order_Qty As Nullable(Of Decimal)
Private m_Last_Received_DT As Nullable(Of Date)
''' <summary>
''' The sub-category name and ID pair like the department and category ones above, and are likewise
''' not kept in step.
''' </summary>
Private m_SubCategory_Name_Tx As String
Private m_Sub_Category_ID As Nullable(Of Decimal)
''' <summary>
''' The empty constructor assigns nothing, so DtoGUID holds its default value until a caller sets
''' it.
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
''' No data setter in this class raises this flag. Code that edits a transfer line must set
''' HasChanges itself.
''' </summary>
Public Property HasChanges() As Boolean
Get
Return m_HasChanges
End Get
Set(ByVal value As Boolean)
m_HasChanges = value
End Set
End Property

''' <summary>
''' A flag only: setting it keeps every field readable and clears nothing.
''' </summary>
Public Property IsDeleted() As Boolean
Get
Return m_IsDeleted
End Get
Set(ByVal value As Boolean)
m_IsDeleted = value
End Set
End Property
Public Property Transfer_Dtl_ID() As Nullable(Of Decimal)
Get
Return m_Transfer_Dtl_ID
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Transfer_Dtl_ID = value
End Set
End Property
Public Property Transfer_ID() As Nullable(Of Decimal)
Get
Return m_Transfer_ID
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Transfer_ID = value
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
Public Property Qty_NR() As Nullable(Of Decimal)
Get
Return m_Qty_NR
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Qty_NR = value
End Set
End Property
Public Property Source_Location_ID() As Nullable(Of Decimal)
Get
Return m_Source_Location_ID
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Source_Location_ID = value
End Set
End Property
Public Property Destination_Location_ID() As Nullable(Of Decimal)
Get
Return m_Destination_Location_ID
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Destination_Location_ID = value
End Set
End Property
Public Property Creat_DT() As Nullable(Of Date)
Get
Return m_Creat_DT
End Get
Set(ByVal value As Nullable(Of Date))
m_Creat_DT = value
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
Public Property Mod_DT() As Nullable(Of Date)
Get
Return m_Mod_DT
End Get
Set(ByVal value As Nullable(Of Date))
m_Mod_DT = value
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
Public Property Activ_YN() As String
Get
Return m_Activ_YN
End Get
Set(ByVal value As String)
m_Activ_YN = value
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
Public Property Mfg_ID() As Nullable(Of Decimal)
Get
Return m_Mfg_ID
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Mfg_ID = value
End Set
End Property
Public Property Color_ID() As Nullable(Of Decimal)
Get
Return m_Color_ID
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Color_ID = value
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
Public Property Color_Name_TX() As String
Get
Return m_Color_Name_TX
End Get
Set(ByVal value As String)
m_Color_Name_TX = value
End Set
End Property
Public Property ItemNum() As String
Get
Return m_ItemNum
End Get
Set(ByVal value As String)
m_ItemNum = value
End Set
End Property
Public Property Ref_Unit_CD() As Nullable(Of Decimal)
Get
Return m_Ref_Unit_CD
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Ref_Unit_CD = value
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
Public Property SourceLocation() As String
Get
Return m_SourceLocation
End Get
Set(ByVal value As String)
m_SourceLocation = value
End Set
End Property
Public Property DestinationLocation() As String
Get
Return m_DestinationLocation
End Get
Set(ByVal value As String)
m_DestinationLocation = value
End Set
End Property
Public Property Picked_NR() As Nullable(Of Decimal)
Get
Return m_Picked_NR
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Picked_NR = value
End Set
End Property
Public Property Wholesale_YN() As String
Get
Return m_Wholesale_YN
End Get
Set(ByVal value As String)
m_Wholesale_YN = value
End Set
End Property
Public Property Finished_YN() As String
Get
Return m_Finished_YN
End Get
Set(ByVal value As String)
m_Finished_YN = value
End Set
End Property
''' <summary>
''' Lower-case category_id pairs with Category_Name_Tx. As with Dept_ID and Dept_Name_Tx, the ID and
''' name are not kept in step.
''' </summary>
Public Property category_id() As Nullable(Of Decimal)
Get
Return m_category_id
End Get
Set(ByVal value As Nullable(Of Decimal))
m_category_id = value
End Set
End Property
Public Property Category_Name_Tx() As String
Get
Return m_Category_Name_Tx
End Get
Set(ByVal value As String)
m_Category_Name_Tx = value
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
Public Property Dept_Name_Tx() As String
Get
Return m_Dept_Name_Tx
End Get
Set(ByVal value As String)
m_Dept_Name_Tx = value
End Set
End Property
Public Property Ref_Transfer_Sts_CD() As String
Get
Return m_Ref_Transfer_Sts_CD
End Get
Set(ByVal value As String)
m_Ref_Transfer_Sts_CD = value
End Set
End Property
Public Property Tranfer_Name_TX() As String
Get
Return m_Tranfer_Name_TX
End Get
Set(ByVal value As String)
m_Tranfer_Name_TX = value
End Set
End Property
Public Property Source_Warehouse_ID() As Nullable(Of Decimal)
Get
Return m_Source_Warehouse_ID
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Source_Warehouse_ID = value
End Set
End Property
Public Property Destination_Warehouse_ID() As Nullable(Of Decimal)
Get
Return m_Destination_Warehouse_ID
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Destination_Warehouse_ID = value
End Set
End Property
Public Property SourceWarehouseQty() As Nullable(Of Decimal)
Get
Return m_SourceWarehouseQty
End Get
Set(ByVal value As Nullable(Of Decimal))
m_SourceWarehouseQty = value
End Set
End Property
Public Property SourceWarehouseOrderMuliple() As Nullable(Of Decimal)
Get
Return m_SourceWarehouseOrderMuliple
End Get
Set(ByVal value As Nullable(Of Decimal))
m_SourceWarehouseOrderMuliple = value
End Set
End Property
Public Property SourceWarehouseMinOrder() As Nullable(Of Decimal)
Get
Return m_SourceWarehouseMinOrder
End Get
Set(ByVal value As Nullable(Of Decimal))
m_SourceWarehouseMinOrder = value
End Set
End Property
Public Property DestWarehouseQty() As Nullable(Of Decimal)
Get
Return m_DestWarehouseQty
End Get
Set(ByVal value As Nullable(Of Decimal))
m_DestWarehouseQty = value
End Set
End Property
Public Property Case_Qty_NR() As Nullable(Of Decimal)
Get
Return m_Case_Qty_NR
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Case_Qty_NR = value
End Set
End Property
Public Property Order_Multiple_NR() As Nullable(Of Decimal)
Get
Return m_Order_Multiple_NR
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Order_Multiple_NR = value
End Set
End Property
Public Property Skid_NR() As Nullable(Of Decimal)
Get
Return m_Skid_NR
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Skid_NR = value
End Set
End Property
''' <summary>
''' Ordered_NR is separate from Qty_NR and Picked_NR, and the three are never reconciled here.
''' </summary>
Public Property Ordered_NR() As Nullable(Of Decimal)
Get
Return m_Ordered_NR
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Ordered_NR = value
End Set
End Property
Public Property Oldest_Received_DT() As Nullable(Of Date)
Get
Return m_Oldest_Received_DT
End Get
Set(ByVal value As Nullable(Of Date))
m_Oldest_Received_DT = value
End Set
End Property
''' <summary>
''' Min_Order_Qty is distinct from SourceWarehouseMinOrder. Both are stored, and neither is applied
''' to Qty_NR.
''' </summary>
Public Property Min_Order_Qty() As Nullable(Of Decimal)
Get
Return m_Min_Order_Qty
End Get
Set(ByVal value As Nullable(Of Decimal))
m_Min_Order_Qty = value
End Set
End Property
Public Property Last_Received_DT() As Nullable(Of Date)
Get
Return m_Last_Received_DT
End Get
Set(ByVal value As Nullable(Of Date))
m_Last_Received_DT = value
End Set
End Property
Public Property SubCategory_Name_Tx() As String
Get
Return m_SubCategory_Name_Tx
End Get
Set(ByVal value As String)
m_SubCategory_Name_Tx = value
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
End Class
