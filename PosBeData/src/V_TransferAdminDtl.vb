' Holds one transfer detail row as an editable business object with change notification, keeping
' three copies of every column: the current values, a snapshot taken by BeginEdit that CancelEdit
' restores, and a baseline taken by AcceptChanges that the Original* properties expose. Data comes
' in two ways: the full constructor writes the fields directly, while LoadDataFromDto goes through
' the property setters between StartDataLoad and EndDataLoad and then accepts the result by
' default. GetDto and GetClone copy the current values out again, into a new dtoV_TransferAdminDtl
' or a new V_TransferAdminDtl. Read-only computed properties turn unit quantities into case, skid
' and remaining-stock figures, and each replaces a zero or missing divisor with 1.
Imports System.ComponentModel
Imports PosCommon

''' <summary>
''' One transfer detail row. The class adds no validation of its own, so every column property
''' accepts any value. Selected, DtoGUID and ParentList are stored without notification and stay
''' outside both snapshots.
''' </summary>
Public Class V_TransferAdminDtl
  Inherits GalriVik.BaseBizDataObject

#Region " Class Variables "
  ''' <summary>
  ''' UI selection flag. It is left out of AcceptChanges, BeginEdit, CancelEdit, LoadDataFromDto,
  ''' GetDto and GetClone. Cancelling an edit therefore never resets it, and a clone always starts
  ''' with it at False.
  ''' </summary>
  Private m_Selected As Boolean = False
  ''' <summary>
  ''' Identity carried to and from the DTO: LoadDataFromDto copies it in and GetDto copies it out.
  ''' GetClone gives the clone a newly generated value, so a clone and its source never share it.
  ''' </summary>
  Private m_DtoGUID As Guid
  ''' <summary>
  ''' The last DTO this object loaded from or produced. LoadDataFromDto stores the DTO it was given,
  ''' and each GetDto call replaces it with the one it has just built.
  ''' </summary>
  Private m_Dto As PosCommon.dtoV_TransferAdminDtl
  ''' <summary>
  ''' Current column values, the ones the public properties read and write. The Old* and Org* blocks
  ''' below mirror these fields one for one. Adding a column therefore means adding it to all three
  ''' blocks and to the full constructor, AcceptChanges, BeginEdit, CancelEdit, LoadDataFromDto,
  ''' GetDto and GetClone, or that column will silently drop out of undo, baseline or copying.
  ''' </summary>
  Private m_Transfer_Dtl_ID As Nullable(Of Decimal)
  Private m_Transfer_ID As Nullable(Of Decimal)
  Private m_Item_ID As Nullable(Of Decimal)
  ''' <summary>
  ''' Transfer quantity in units. RemainingSourceWarehouseQty, RemainingSourceWarehouseCaseQty and
  ''' Transfer_Case_Qty read it through Qty_NR, with a missing value counting as 0.
  ''' </summary>
  Private m_Qty_NR As Nullable(Of Decimal)
  Private m_Source_Location_ID As Nullable(Of Decimal)
  Private m_Destination_Location_ID As Nullable(Of Decimal)
  Private m_Creat_DT As Nullable(Of Date)
  Private m_Creat_BY As String
  Private m_Mod_DT As Nullable(Of Date)
  Private m_Mod_BY As String
  Private m_Activ_YN As String
  Private m_Style_TX As String
  Private m_Size_TX As String
  Private m_Mfg_ID As Nullable(Of Decimal)
  Private m_Color_ID As Nullable(Of Decimal)
  Private m_Vendor_Name_TX As String
  Private m_Color_Name_TX As String
  Private m_ItemNum As String
  Private m_Ref_Unit_CD As Nullable(Of Decimal)
  Private m_Name_TX As String
  Private m_SourceLocation As String
  Private m_DestinationLocation As String
  Private m_Picked_NR As Nullable(Of Decimal)
  Private m_Wholesale_YN As String
  Private m_Finished_YN As String
  Private m_category_id As Nullable(Of Decimal)
  Private m_Category_Name_Tx As String
  Private m_Dept_ID As Nullable(Of Decimal)
  Private m_Dept_Name_Tx As String
  Private m_Ref_Transfer_Sts_CD As String
  Private m_Tranfer_Name_TX As String
  Private m_Source_Warehouse_ID As Nullable(Of Decimal)
  Private m_Destination_Warehouse_ID As Nullable(Of Decimal)
  ''' <summary>
  ''' Source stock in units. It is read by RemainingSourceWarehouseQty, Source_Warehouse_Case_Qty,
  ''' RemainingSourceWarehouseCaseQty and Qty_Available_Cases, and each of them treats a missing
  ''' value as 0.
  ''' </summary>
  Private m_SourceWarehouseQty As Nullable(Of Decimal)
  Private m_SourceWarehouseOrderMuliple As Nullable(Of Decimal)
  Private m_SourceWarehouseMinOrder As Nullable(Of Decimal)
  Private m_DestWarehouseQty As Nullable(Of Decimal)
  ''' <summary>
  ''' Units per case as the computed properties use it. Each one divides by this value and replaces
  ''' zero or missing with 1, except Qty_Available_Cases, which uses it only when it is greater than
  ''' 1.
  ''' </summary>
  Private m_Case_Qty_NR As Nullable(Of Decimal)
  ''' <summary>
  ''' Divided by the case size in Order_Multiple_Case_Qty, and used as the divisor of Skid_NR in
  ''' Order_Multiple_Per_Skid_Qty.
  ''' </summary>
  Private m_Order_Multiple_NR As Nullable(Of Decimal)
  Private m_Skid_NR As Nullable(Of Decimal)
  ''' <summary>
  ''' Written both by its own property and by the Ordered_Case_Qty setter, which stores a case count
  ''' multiplied by the case size.
  ''' </summary>
  Private m_Ordered_NR As Nullable(Of Decimal)
  Private m_Oldest_Received_DT As Nullable(Of Date)
  Private m_Min_Order_Qty As Nullable(Of Decimal)
  Private m_Last_Received_DT As Nullable(Of Date)
  Private m_SubCategory_Name_Tx As String
  Private m_Sub_Category_ID As Nullable(Of Decimal)

  ''' <summary>
  ''' Snapshot taken by the first BeginEdit of an edit and copied back by CancelEdit. These values
  ''' mean something only while m_Editing is True; BeginEdit overwrites them at the start of each
  ''' new edit.
  ''' </summary>
  Private m_OldTransfer_Dtl_ID As Nullable(Of Decimal)
  Private m_OldTransfer_ID As Nullable(Of Decimal)
  Private m_OldItem_ID As Nullable(Of Decimal)
  Private m_OldQty_NR As Nullable(Of Decimal)
  Private m_OldSource_Location_ID As Nullable(Of Decimal)
  Private m_OldDestination_Location_ID As Nullable(Of Decimal)
  Private m_OldCreat_DT As Nullable(Of Date)
  Private m_OldCreat_BY As String
  Private m_OldMod_DT As Nullable(Of Date)
  Private m_OldMod_BY As String
  Private m_OldActiv_YN As String
  Private m_OldStyle_TX As String
  Private m_OldSize_TX As String
  Private m_OldMfg_ID As Nullable(Of Decimal)
  Private m_OldColor_ID As Nullable(Of Decimal)
  Private m_OldVendor_Name_TX As String
  Private m_OldColor_Name_TX As String
  Private m_OldItemNum As String
  Private m_OldRef_Unit_CD As Nullable(Of Decimal)
  Private m_OldName_TX As String
  Private m_OldSourceLocation As String
  Private m_OldDestinationLocation As String
  Private m_OldPicked_NR As Nullable(Of Decimal)
  Private m_OldWholesale_YN As String
  Private m_OldFinished_YN As String
  Private m_Oldcategory_id As Nullable(Of Decimal)
  Private m_OldCategory_Name_Tx As String
  Private m_OldDept_ID As Nullable(Of Decimal)
  Private m_OldDept_Name_Tx As String
  Private m_OldRef_Transfer_Sts_CD As String
  Private m_OldTranfer_Name_TX As String
  Private m_OldSource_Warehouse_ID As Nullable(Of Decimal)
  Private m_OldDestination_Warehouse_ID As Nullable(Of Decimal)
  Private m_OldSourceWarehouseQty As Nullable(Of Decimal)
  Private m_OldSourceWarehouseOrderMuliple As Nullable(Of Decimal)
  Private m_OldSourceWarehouseMinOrder As Nullable(Of Decimal)
  Private m_OldDestWarehouseQty As Nullable(Of Decimal)
  Private m_OldCase_Qty_NR As Nullable(Of Decimal)
  Private m_OldOrder_Multiple_NR As Nullable(Of Decimal)
  Private m_OldSkid_NR As Nullable(Of Decimal)
  Private m_OldOrdered_NR As Nullable(Of Decimal)
  Private m_OldOldest_Received_DT As Nullable(Of Date)
  Private m_OldMin_Order_Qty As Nullable(Of Decimal)
  Private m_OldLast_Received_DT As Nullable(Of Date)
  Private m_OldSubCategory_Name_Tx As String
  Private m_OldSub_Category_ID As Nullable(Of Decimal)

  ''' <summary>
  ''' Baseline as of the last AcceptChanges, returned unchanged by the Original* properties. Only
  ''' AcceptChanges fills these fields, and LoadDataFromDto calls it unless told not to.
  ''' </summary>
  Private m_OrgTransfer_Dtl_ID As Nullable(Of Decimal)
  Private m_OrgTransfer_ID As Nullable(Of Decimal)
  Private m_OrgItem_ID As Nullable(Of Decimal)
  Private m_OrgQty_NR As Nullable(Of Decimal)
  Private m_OrgSource_Location_ID As Nullable(Of Decimal)
  Private m_OrgDestination_Location_ID As Nullable(Of Decimal)
  Private m_OrgCreat_DT As Nullable(Of Date)
  Private m_OrgCreat_BY As String
  Private m_OrgMod_DT As Nullable(Of Date)
  Private m_OrgMod_BY As String
  Private m_OrgActiv_YN As String
  Private m_OrgStyle_TX As String
  Private m_OrgSize_TX As String
  Private m_OrgMfg_ID As Nullable(Of Decimal)
  Private m_OrgColor_ID As Nullable(Of Decimal)
  Private m_OrgVendor_Name_TX As String
  Private m_OrgColor_Name_TX As String
  Private m_OrgItemNum As String
  Private m_OrgRef_Unit_CD As Nullable(Of Decimal)
  Private m_OrgName_TX As String
  Private m_OrgSourceLocation As String
  Private m_OrgDestinationLocation As String
  Private m_OrgPicked_NR As Nullable(Of Decimal)
  Private m_OrgWholesale_YN As String
  Private m_OrgFinished_YN As String
  Private m_Orgcategory_id As Nullable(Of Decimal)
  Private m_OrgCategory_Name_Tx As String
  Private m_OrgDept_ID As Nullable(Of Decimal)
  Private m_OrgDept_Name_Tx As String
  Private m_OrgRef_Transfer_Sts_CD As String
  Private m_OrgTranfer_Name_TX As String
  Private m_OrgSource_Warehouse_ID As Nullable(Of Decimal)
  Private m_OrgDestination_Warehouse_ID As Nullable(Of Decimal)
  Private m_OrgSourceWarehouseQty As Nullable(Of Decimal)
  Private m_OrgSourceWarehouseOrderMuliple As Nullable(Of Decimal)
  Private m_OrgSourceWarehouseMinOrder As Nullable(Of Decimal)
  Private m_OrgDestWarehouseQty As Nullable(Of Decimal)
  Private m_OrgCase_Qty_NR As Nullable(Of Decimal)
  Private m_OrgOrder_Multiple_NR As Nullable(Of Decimal)
  Private m_OrgSkid_NR As Nullable(Of Decimal)
  Private m_OrgOrdered_NR As Nullable(Of Decimal)
  Private m_OrgOldest_Received_DT As Nullable(Of Date)
  Private m_OrgMin_Order_Qty As Nullable(Of Decimal)
  Private m_OrgLast_Received_DT As Nullable(Of Date)
  Private m_OrgSubCategory_Name_Tx As String
  Private m_OrgSub_Category_ID As Nullable(Of Decimal)

#End Region

#Region " Computed Fields "
  ''' <summary>
  ''' Source stock left after this transfer. It starts at 0, adds SourceWarehouseQty when present
  ''' and subtracts Qty_NR when present, so a missing value counts as 0 and the result can go
  ''' negative. Example: stock 100 and quantity 30 give 70; no stock figure and quantity 30 give
  ''' -30; both missing give 0.
  ''' </summary>
  Public ReadOnly Property RemainingSourceWarehouseQty() As Decimal
    Get
      ' Assigning to the property name sets the Get result, and the next two lines adjust that
      ' result in place.
      RemainingSourceWarehouseQty = 0D
      If SourceWarehouseQty.HasValue Then RemainingSourceWarehouseQty += SourceWarehouseQty
      If Qty_NR.HasValue Then RemainingSourceWarehouseQty -= Qty_NR.Value
    End Get
  End Property

  ''' <summary>
  ''' Transfer quantity in cases: Qty_NR divided by Case_Qty_NR. Each missing value is read as 0,
  ''' and a zero case size becomes 1 so the division cannot fail. Example: 48 units at 12 per case
  ''' give 4; 50 units give about 4.1667, because Decimal division keeps the fraction; with no case
  ''' size the result is the 48 units unchanged.
  ''' </summary>
  Public ReadOnly Property Transfer_Case_Qty
    Get
      Dim lQty As Decimal = Qty_NR.GetValueOrDefault
      Dim lCasQty As Decimal = Case_Qty_NR.GetValueOrDefault
      ' Only exactly 0 is replaced. A negative case size passes through and flips the sign of the
      ' result, as it does in every computed property below except Qty_Available_Cases.
      If lCasQty = 0 Then lCasQty = 1
      Return lQty / lCasQty
    End Get
  End Property

  ''' <summary>
  ''' Source stock in cases, computed the same way from SourceWarehouseQty. Example: 100 in stock at
  ''' 12 per case gives about 8.3333, and no stock figure gives 0 whatever the case size.
  ''' </summary>
  Public ReadOnly Property Source_Warehouse_Case_Qty() As Decimal
    Get
      Dim lQty As Decimal = SourceWarehouseQty.GetValueOrDefault
      Dim lCasQty As Decimal = Case_Qty_NR.GetValueOrDefault
      If lCasQty = 0 Then lCasQty = 1
      Return lQty / lCasQty
    End Get
  End Property

  ''' <summary>
  ''' Destination stock in cases, with the same 0 and 1 fallbacks. It is the only computed property
  ''' that reads DestWarehouseQty.
  ''' </summary>
  Public ReadOnly Property Dest_Warehouse_Case_Qty() As Decimal
    Get
      Dim lQty As Decimal = DestWarehouseQty.GetValueOrDefault
      Dim lCasQty As Decimal = Case_Qty_NR.GetValueOrDefault
      If lCasQty = 0 Then lCasQty = 1
      Return lQty / lCasQty
    End Get
  End Property


  ''' <summary>
  ''' RemainingSourceWarehouseQty expressed in cases. It repeats that arithmetic instead of calling
  ''' it, so a change to one formula has to be made in both. Example: stock 100, quantity 28 and 12
  ''' per case give 72 / 12 = 6; quantity 112 gives -12 / 12 = -1; a missing case size leaves the
  ''' unit figure 72.
  ''' </summary>
  Public ReadOnly Property RemainingSourceWarehouseCaseQty() As Decimal
    Get
      Dim Qty As Decimal
      Qty = 0D
      If SourceWarehouseQty.HasValue Then Qty += SourceWarehouseQty
      If Qty_NR.HasValue Then Qty -= Qty_NR.Value
      Dim CasQty As Decimal = Case_Qty_NR.GetValueOrDefault
      If CasQty = 0 Then CasQty = 1
      Return Qty / CasQty
    End Get
  End Property

  ''' <summary>
  ''' Plain get and set with no NotifyPropertyChanged call, unlike the column properties, so no
  ''' change notification is raised when it flips.
  ''' </summary>
  Public Property Selected() As Boolean
    Get
      Return m_Selected
    End Get
    Set(ByVal value As Boolean)
      m_Selected = value
    End Set
  End Property

  ''' <summary>
  ''' Skid size in cases: Skid_NR divided by the case size, with a missing skid figure as 0 and a
  ''' zero or missing case size as 1. Example: 240 units per skid at 12 per case gives 20.
  ''' </summary>
  Public ReadOnly Property Skid_Case_Qty() As Decimal
    Get
      Dim lSkid As Decimal = Skid_NR.GetValueOrDefault
      Dim lCasQty As Decimal = Case_Qty_NR.GetValueOrDefault
      If lCasQty = 0 Then lCasQty = 1
      Return lSkid / lCasQty
    End Get
  End Property

  ''' <summary>
  ''' Order multiple in cases, with the same fallbacks. Example: a multiple of 24 at 12 per case
  ''' gives 2. A multiple of 30 gives 2.5, so callers that need whole cases must round for
  ''' themselves.
  ''' </summary>
  Public ReadOnly Property Order_Multiple_Case_Qty() As Decimal
    Get
      Dim lOrdMlt As Decimal = Order_Multiple_NR.GetValueOrDefault
      Dim lCasQty As Decimal = Case_Qty_NR.GetValueOrDefault
      If lCasQty = 0 Then lCasQty = 1
      Return lOrdMlt / lCasQty
    End Get
  End Property

  ''' <summary>
  ''' How many order multiples fit on a skid: Skid_NR divided by Order_Multiple_NR. Unlike the
  ''' properties around it, it ignores the case size. A zero or missing multiple becomes 1, and the
  ''' result is then the raw skid figure. Example: skid 240 and multiple 24 give 10; skid 240 with
  ''' no multiple gives 240.
  ''' </summary>
  Public ReadOnly Property Order_Multiple_Per_Skid_Qty() As Decimal
    Get
      Dim lOrdMulti As Decimal = Order_Multiple_NR.GetValueOrDefault
      Dim lSkid As Decimal = Skid_NR.GetValueOrDefault
      If lOrdMulti = 0 Then lOrdMulti = 1
      Return lSkid / lOrdMulti
    End Get
  End Property


  ''' <summary>
  ''' Ordered quantity in cases, the only computed property that can be written. The getter divides
  ''' Ordered_NR by the case size; the setter multiplies the given cases by it and stores units.
  ''' Both use 1 for a zero or missing case size, so the two directions match: setting 3 at 12 per
  ''' case stores 36, which reads back as 3.
  ''' </summary>
  Public Property Ordered_Case_Qty() As Decimal
    Get
      Dim lOrdered As Decimal = Ordered_NR.GetValueOrDefault
      Dim lCasQty As Decimal = Case_Qty_NR.GetValueOrDefault
      If lCasQty = 0 Then lCasQty = 1
      Return lOrdered / lCasQty
    End Get
    Set(ByVal value As Decimal)
      Dim lCasQty As Decimal = Case_Qty_NR.GetValueOrDefault
      If lCasQty = 0 Then lCasQty = 1
      ' Goes through the Ordered_NR setter, so notification is raised under "Ordered_NR" and never
      ' under "Ordered_Case_Qty". Units are what is stored, so a later change to Case_Qty_NR
      ' changes what this property reads back. Example: 36 stored, then the case size changes from
      ' 12 to 6, and the getter returns 6.
      Ordered_NR = value * lCasQty
    End Set
  End Property


  ''' <summary>
  ''' Source stock in cases, with a different guard from the rest: the case size is used only when
  ''' it is greater than 1, and otherwise the divisor stays 1. Unlike
  ''' RemainingSourceWarehouseCaseQty it does not subtract Qty_NR. Example: stock 50 at 12 per case
  ''' gives about 4.1667; with a case size of 0.5, -6 or missing it gives 50.
  ''' </summary>
  Public ReadOnly Property Qty_Available_Cases() As Decimal
    Get
      Dim lCasQty As Decimal = 1.0
      ' Comparing a missing Case_Qty_NR with 1 yields Nothing, which If treats as False. A missing
      ' case size therefore keeps the divisor at 1 instead of throwing.
      If Case_Qty_NR > 1 Then
        lCasQty = Case_Qty_NR
      End If
      Dim lInStock As Decimal = 0
      ' Missing stock counts as 0, so the result is then 0 whatever the case size.
      If SourceWarehouseQty.HasValue Then lInStock = SourceWarehouseQty


      Return (lInStock / lCasQty)
    End Get
  End Property

#End Region


#Region " Constructors "
  ''' <summary>
  ''' Default constructor, also used by GetClone. It sets no column itself and leaves setup to
  ''' LoadNew.
  ''' </summary>
  Public Sub New()
    LoadNew()
  End Sub


  ''' <summary>
  ''' Writes each argument straight into its field, so no setter runs. No change notification is
  ''' raised, empty and Nothing strings are stored exactly as passed, and nothing is compared with a
  ''' previous value. It neither calls LoadNew nor sets DtoGUID, and it takes no snapshot, so the
  ''' Original* properties stay unfilled until AcceptChanges runs. Many neighbouring parameters
  ''' share a type, so swapped arguments compile without complaint.
  ''' </summary>
  Public Sub New(ByVal nTransfer_Dtl_ID As Nullable(Of Decimal), ByVal nTransfer_ID As Nullable(Of Decimal), ByVal nItem_ID As Nullable(Of Decimal), ByVal nQty_NR As Nullable(Of Decimal), ByVal nSource_Location_ID As Nullable(Of Decimal), ByVal nDestination_Location_ID As Nullable(Of Decimal), ByVal nCreat_DT As Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nStyle_TX As String, ByVal nSize_TX As String, ByVal nMfg_ID As Nullable(Of Decimal), ByVal nColor_ID As Nullable(Of Decimal), ByVal nVendor_Name_TX As String, ByVal nColor_Name_TX As String, ByVal nItemNum As String, ByVal nRef_Unit_CD As Nullable(Of Decimal), ByVal nName_TX As String, ByVal nSourceLocation As String, ByVal nDestinationLocation As String, ByVal nPicked_NR As Nullable(Of Decimal), ByVal nWholesale_YN As String, ByVal nFinished_YN As String, ByVal ncategory_id As Nullable(Of Decimal), ByVal nCategory_Name_Tx As String, ByVal nDept_ID As Nullable(Of Decimal), ByVal nDept_Name_Tx As String, ByVal nRef_Transfer_Sts_CD As String, ByVal nTranfer_Name_TX As String, ByVal nSource_Warehouse_ID As Nullable(Of Decimal), ByVal nDestination_Warehouse_ID As Nullable(Of Decimal), ByVal nSourceWarehouseQty As Nullable(Of Decimal), ByVal nSourceWarehouseOrderMuliple As Nullable(Of Decimal), ByVal nSourceWarehouseMinOrder As Nullable(Of Decimal), ByVal nDestWarehouseQty As Nullable(Of Decimal), ByVal nCase_Qty_NR As Nullable(Of Decimal), ByVal nOrder_Multiple_NR As Nullable(Of Decimal), ByVal nSkid_NR As Nullable(Of Decimal), ByVal nOrdered_NR As Nullable(Of Decimal), ByVal nOldest_Received_DT As Nullable(Of Date), ByVal nMin_Order_Qty As Nullable(Of Decimal), ByVal nLast_Received_DT As Nullable(Of Date), ByVal nSubCategory_Name_Tx As String, ByVal nSub_Category_ID As Nullable(Of Decimal))
    m_Transfer_Dtl_ID = nTransfer_Dtl_ID
    m_Transfer_ID = nTransfer_ID
    m_Item_ID = nItem_ID
    m_Qty_NR = nQty_NR
    m_Source_Location_ID = nSource_Location_ID
    m_Destination_Location_ID = nDestination_Location_ID
    m_Creat_DT = nCreat_DT
    m_Creat_BY = nCreat_BY
    m_Mod_DT = nMod_DT
    m_Mod_BY = nMod_BY
    m_Activ_YN = nActiv_YN
    m_Style_TX = nStyle_TX
    m_Size_TX = nSize_TX
    m_Mfg_ID = nMfg_ID
    m_Color_ID = nColor_ID
    m_Vendor_Name_TX = nVendor_Name_TX
    m_Color_Name_TX = nColor_Name_TX
    m_ItemNum = nItemNum
    m_Ref_Unit_CD = nRef_Unit_CD
    m_Name_TX = nName_TX
    m_SourceLocation = nSourceLocation
    m_DestinationLocation = nDestinationLocation
    m_Picked_NR = nPicked_NR
    m_Wholesale_YN = nWholesale_YN
    m_Finished_YN = nFinished_YN
    m_category_id = ncategory_id
    m_Category_Name_Tx = nCategory_Name_Tx
    m_Dept_ID = nDept_ID
    m_Dept_Name_Tx = nDept_Name_Tx
    m_Ref_Transfer_Sts_CD = nRef_Transfer_Sts_CD
    m_Tranfer_Name_TX = nTranfer_Name_TX
    m_Source_Warehouse_ID = nSource_Warehouse_ID
    m_Destination_Warehouse_ID = nDestination_Warehouse_ID
    m_SourceWarehouseQty = nSourceWarehouseQty
    m_SourceWarehouseOrderMuliple = nSourceWarehouseOrderMuliple
    m_SourceWarehouseMinOrder = nSourceWarehouseMinOrder
    m_DestWarehouseQty = nDestWarehouseQty
    m_Case_Qty_NR = nCase_Qty_NR
    m_Order_Multiple_NR = nOrder_Multiple_NR
    m_Skid_NR = nSkid_NR
    m_Ordered_NR = nOrdered_NR
    m_Oldest_Received_DT = nOldest_Received_DT
    m_Min_Order_Qty = nMin_Order_Qty
    m_Last_Received_DT = nLast_Received_DT
    m_SubCategory_Name_Tx = nSubCategory_Name_Tx
    m_Sub_Category_ID = nSub_Category_ID
  End Sub
#End Region

#Region " Object Events "
  ''' <summary>
  ''' Makes the current values the new baseline for the Original* properties, then lets the base
  ''' implementation finish. The copy comes first, so the baseline is already in place when
  ''' MyBase.AcceptChanges runs. The Old* snapshot is left alone, so an edit that is still open can
  ''' be cancelled back to its pre-edit values even after an accept.
  ''' </summary>
  Public Overrides Sub AcceptChanges()
    m_OrgTransfer_Dtl_ID = m_Transfer_Dtl_ID
    m_OrgTransfer_ID = m_Transfer_ID
    m_OrgItem_ID = m_Item_ID
    m_OrgQty_NR = m_Qty_NR
    m_OrgSource_Location_ID = m_Source_Location_ID
    m_OrgDestination_Location_ID = m_Destination_Location_ID
    m_OrgCreat_DT = m_Creat_DT
    m_OrgCreat_BY = m_Creat_BY
    m_OrgMod_DT = m_Mod_DT
    m_OrgMod_BY = m_Mod_BY
    m_OrgActiv_YN = m_Activ_YN
    m_OrgStyle_TX = m_Style_TX
    m_OrgSize_TX = m_Size_TX
    m_OrgMfg_ID = m_Mfg_ID
    m_OrgColor_ID = m_Color_ID
    m_OrgVendor_Name_TX = m_Vendor_Name_TX
    m_OrgColor_Name_TX = m_Color_Name_TX
    m_OrgItemNum = m_ItemNum
    m_OrgRef_Unit_CD = m_Ref_Unit_CD
    m_OrgName_TX = m_Name_TX
    m_OrgSourceLocation = m_SourceLocation
    m_OrgDestinationLocation = m_DestinationLocation
    m_OrgPicked_NR = m_Picked_NR
    m_OrgWholesale_YN = m_Wholesale_YN
    m_OrgFinished_YN = m_Finished_YN
    m_Orgcategory_id = m_category_id
    m_OrgCategory_Name_Tx = m_Category_Name_Tx
    m_OrgDept_ID = m_Dept_ID
    m_OrgDept_Name_Tx = m_Dept_Name_Tx
    m_OrgRef_Transfer_Sts_CD = m_Ref_Transfer_Sts_CD
    m_OrgTranfer_Name_TX = m_Tranfer_Name_TX
    m_OrgSource_Warehouse_ID = m_Source_Warehouse_ID
    m_OrgDestination_Warehouse_ID = m_Destination_Warehouse_ID
    m_OrgSourceWarehouseQty = m_SourceWarehouseQty
    m_OrgSourceWarehouseOrderMuliple = m_SourceWarehouseOrderMuliple
    m_OrgSourceWarehouseMinOrder = m_SourceWarehouseMinOrder
    m_OrgDestWarehouseQty = m_DestWarehouseQty
    m_OrgCase_Qty_NR = m_Case_Qty_NR
    m_OrgOrder_Multiple_NR = m_Order_Multiple_NR
    m_OrgSkid_NR = m_Skid_NR
    m_OrgOrdered_NR = m_Ordered_NR
    m_OrgOldest_Received_DT = m_Oldest_Received_DT
    m_OrgMin_Order_Qty = m_Min_Order_Qty
    m_OrgLast_Received_DT = m_Last_Received_DT
    m_OrgSubCategory_Name_Tx = m_SubCategory_Name_Tx
    m_OrgSub_Category_ID = m_Sub_Category_ID
    MyBase.AcceptChanges()
  End Sub

  ''' <summary>
  ''' Takes the cancel snapshot only when no edit is open. Repeated calls during one edit keep the
  ''' first snapshot, so CancelEdit goes back to the values from before the edit began rather than
  ''' from the latest call. Example: Qty_NR is 10, BeginEdit, set 15, BeginEdit again, set 20,
  ''' CancelEdit: Qty_NR is 10 again.
  ''' </summary>
  Public Overrides Sub BeginEdit()
    If Not m_Editing Then
      m_OldTransfer_Dtl_ID = m_Transfer_Dtl_ID
      m_OldTransfer_ID = m_Transfer_ID
      m_OldItem_ID = m_Item_ID
      m_OldQty_NR = m_Qty_NR
      m_OldSource_Location_ID = m_Source_Location_ID
      m_OldDestination_Location_ID = m_Destination_Location_ID
      m_OldCreat_DT = m_Creat_DT
      m_OldCreat_BY = m_Creat_BY
      m_OldMod_DT = m_Mod_DT
      m_OldMod_BY = m_Mod_BY
      m_OldActiv_YN = m_Activ_YN
      m_OldStyle_TX = m_Style_TX
      m_OldSize_TX = m_Size_TX
      m_OldMfg_ID = m_Mfg_ID
      m_OldColor_ID = m_Color_ID
      m_OldVendor_Name_TX = m_Vendor_Name_TX
      m_OldColor_Name_TX = m_Color_Name_TX
      m_OldItemNum = m_ItemNum
      m_OldRef_Unit_CD = m_Ref_Unit_CD
      m_OldName_TX = m_Name_TX
      m_OldSourceLocation = m_SourceLocation
      m_OldDestinationLocation = m_DestinationLocation
      m_OldPicked_NR = m_Picked_NR
      m_OldWholesale_YN = m_Wholesale_YN
      m_OldFinished_YN = m_Finished_YN
      m_Oldcategory_id = m_category_id
      m_OldCategory_Name_Tx = m_Category_Name_Tx
      m_OldDept_ID = m_Dept_ID
      m_OldDept_Name_Tx = m_Dept_Name_Tx
      m_OldRef_Transfer_Sts_CD = m_Ref_Transfer_Sts_CD
      m_OldTranfer_Name_TX = m_Tranfer_Name_TX
      m_OldSource_Warehouse_ID = m_Source_Warehouse_ID
      m_OldDestination_Warehouse_ID = m_Destination_Warehouse_ID
      m_OldSourceWarehouseQty = m_SourceWarehouseQty
      m_OldSourceWarehouseOrderMuliple = m_SourceWarehouseOrderMuliple
      m_OldSourceWarehouseMinOrder = m_SourceWarehouseMinOrder
      m_OldDestWarehouseQty = m_DestWarehouseQty
      m_OldCase_Qty_NR = m_Case_Qty_NR
      m_OldOrder_Multiple_NR = m_Order_Multiple_NR
      m_OldSkid_NR = m_Skid_NR
      m_OldOrdered_NR = m_Ordered_NR
      m_OldOldest_Received_DT = m_Oldest_Received_DT
      m_OldMin_Order_Qty = m_Min_Order_Qty
      m_OldLast_Received_DT = m_Last_Received_DT
      m_OldSubCategory_Name_Tx = m_SubCategory_Name_Tx
      m_OldSub_Category_ID = m_Sub_Category_ID
    End If
    ' Set after the copy and on every call, so the guard above stays closed until CancelEdit
    ' clears the flag.
    m_Editing = True
  End Sub

  ''' <summary>
  ''' Restores the BeginEdit snapshot when an edit is open. It writes the fields directly, so no
  ''' change notification is raised for any restored column. When no edit is open the columns are
  ''' left as they are, but the parent-list step below still runs.
  ''' </summary>
  Public Overrides Sub CancelEdit()
    If m_Editing Then
      m_Transfer_Dtl_ID = m_OldTransfer_Dtl_ID
      m_Transfer_ID = m_OldTransfer_ID
      m_Item_ID = m_OldItem_ID
      m_Qty_NR = m_OldQty_NR
      m_Source_Location_ID = m_OldSource_Location_ID
      m_Destination_Location_ID = m_OldDestination_Location_ID
      m_Creat_DT = m_OldCreat_DT
      m_Creat_BY = m_OldCreat_BY
      m_Mod_DT = m_OldMod_DT
      m_Mod_BY = m_OldMod_BY
      m_Activ_YN = m_OldActiv_YN
      m_Style_TX = m_OldStyle_TX
      m_Size_TX = m_OldSize_TX
      m_Mfg_ID = m_OldMfg_ID
      m_Color_ID = m_OldColor_ID
      m_Vendor_Name_TX = m_OldVendor_Name_TX
      m_Color_Name_TX = m_OldColor_Name_TX
      m_ItemNum = m_OldItemNum
      m_Ref_Unit_CD = m_OldRef_Unit_CD
      m_Name_TX = m_OldName_TX
      m_SourceLocation = m_OldSourceLocation
      m_DestinationLocation = m_OldDestinationLocation
      m_Picked_NR = m_OldPicked_NR
      m_Wholesale_YN = m_OldWholesale_YN
      m_Finished_YN = m_OldFinished_YN
      m_category_id = m_Oldcategory_id
      m_Category_Name_Tx = m_OldCategory_Name_Tx
      m_Dept_ID = m_OldDept_ID
      m_Dept_Name_Tx = m_OldDept_Name_Tx
      m_Ref_Transfer_Sts_CD = m_OldRef_Transfer_Sts_CD
      m_Tranfer_Name_TX = m_OldTranfer_Name_TX
      m_Source_Warehouse_ID = m_OldSource_Warehouse_ID
      m_Destination_Warehouse_ID = m_OldDestination_Warehouse_ID
      m_SourceWarehouseQty = m_OldSourceWarehouseQty
      m_SourceWarehouseOrderMuliple = m_OldSourceWarehouseOrderMuliple
      m_SourceWarehouseMinOrder = m_OldSourceWarehouseMinOrder
      m_DestWarehouseQty = m_OldDestWarehouseQty
      m_Case_Qty_NR = m_OldCase_Qty_NR
      m_Order_Multiple_NR = m_OldOrder_Multiple_NR
      m_Skid_NR = m_OldSkid_NR
      m_Ordered_NR = m_OldOrdered_NR
      m_Oldest_Received_DT = m_OldOldest_Received_DT
      m_Min_Order_Qty = m_OldMin_Order_Qty
      m_Last_Received_DT = m_OldLast_Received_DT
      m_SubCategory_Name_Tx = m_OldSubCategory_Name_Tx
      m_Sub_Category_ID = m_OldSub_Category_ID
    End If
    ' Runs whether or not an edit was open. An object with m_NewObject set and a ParentList
    ' removes itself from that list, so cancelling a freshly added row drops it from its
    ' collection. Without a ParentList the object stays where it is.
    If m_NewObject And Not m_ParentList Is Nothing Then
      m_ParentList.Remove(Me)
    End If
    ' Cleared last, so the next BeginEdit takes a fresh snapshot.
    m_Editing = False
  End Sub
#End Region

#Region " Property Accessor Methods "
  ''' <summary>
  ''' Plain accessor with no notification. It is in neither snapshot, so CancelEdit does not undo a
  ''' change to it, and AcceptChanges does not record it.
  ''' </summary>
  Public Property DtoGUID() As Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal Value As Guid)
      m_DtoGUID = Value
    End Set
  End Property

  ''' <summary>
  ''' Key column, also returned by PkId. The getter rebuilds a Nullable from the field, which gives
  ''' the same value as the field itself. The setter assigns and notifies in three cases only:
  ''' nothing to a value, a value to nothing, or two different values. Assigning the value already
  ''' held, or Nothing over Nothing, does nothing.
  ''' </summary>
  Public Property Transfer_Dtl_ID() As Nullable(Of Decimal)
    Get
      Return If(Not m_Transfer_Dtl_ID.HasValue, Nothing, New Nullable(Of Decimal)(m_Transfer_Dtl_ID.Value))
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_Transfer_Dtl_ID.HasValue Then
        m_Transfer_Dtl_ID = Value
        NotifyPropertyChanged("Transfer_Dtl_ID")
      ElseIf m_Transfer_Dtl_ID.HasValue And Not Value.HasValue Then
        m_Transfer_Dtl_ID = Value
        NotifyPropertyChanged("Transfer_Dtl_ID")
      ElseIf Value.HasValue AndAlso m_Transfer_Dtl_ID.HasValue AndAlso Not Value.Equals(m_Transfer_Dtl_ID) Then
        m_Transfer_Dtl_ID = Value
        NotifyPropertyChanged("Transfer_Dtl_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same change-only setter as Transfer_Dtl_ID. The name passed to NotifyPropertyChanged is a
  ''' plain string, so renaming the property without editing that literal leaves notifications under
  ''' the old name.
  ''' </summary>
  Public Property Transfer_ID() As Nullable(Of Decimal)
    Get
      Return If(Not m_Transfer_ID.HasValue, Nothing, New Nullable(Of Decimal)(m_Transfer_ID.Value))
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_Transfer_ID.HasValue Then
        m_Transfer_ID = Value
        NotifyPropertyChanged("Transfer_ID")
      ElseIf m_Transfer_ID.HasValue And Not Value.HasValue Then
        m_Transfer_ID = Value
        NotifyPropertyChanged("Transfer_ID")
      ElseIf Value.HasValue AndAlso m_Transfer_ID.HasValue AndAlso Not Value.Equals(m_Transfer_ID) Then
        m_Transfer_ID = Value
        NotifyPropertyChanged("Transfer_ID")
      End If
    End Set
  End Property

  Public Property Item_ID() As Nullable(Of Decimal)
    Get
      Return If(Not m_Item_ID.HasValue, Nothing, New Nullable(Of Decimal)(m_Item_ID.Value))
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      ' The first two tests use And, which evaluates both sides; that does no harm here because
      ' HasValue has no side effect. The third branch uses AndAlso, so Equals runs only when both
      ' values are present.
      If Value.HasValue And Not m_Item_ID.HasValue Then
        m_Item_ID = Value
        NotifyPropertyChanged("Item_ID")
      ElseIf m_Item_ID.HasValue And Not Value.HasValue Then
        m_Item_ID = Value
        NotifyPropertyChanged("Item_ID")
      ElseIf Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID) Then
        m_Item_ID = Value
        NotifyPropertyChanged("Item_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Changing the quantity also changes RemainingSourceWarehouseQty,
  ''' RemainingSourceWarehouseCaseQty and Transfer_Case_Qty. Notification is raised only under
  ''' "Qty_NR", not under those computed names.
  ''' </summary>
  Public Property Qty_NR() As Nullable(Of Decimal)
    Get
      Return If(Not m_Qty_NR.HasValue, Nothing, New Nullable(Of Decimal)(m_Qty_NR.Value))
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_Qty_NR.HasValue Then
        m_Qty_NR = Value
        NotifyPropertyChanged("Qty_NR")
      ElseIf m_Qty_NR.HasValue And Not Value.HasValue Then
        m_Qty_NR = Value
        NotifyPropertyChanged("Qty_NR")
      ElseIf Value.HasValue AndAlso m_Qty_NR.HasValue AndAlso Not Value.Equals(m_Qty_NR) Then
        m_Qty_NR = Value
        NotifyPropertyChanged("Qty_NR")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Stored independently of the SourceLocation text; setting one never updates the other.
  ''' </summary>
  Public Property Source_Location_ID() As Nullable(Of Decimal)
    Get
      Return If(Not m_Source_Location_ID.HasValue, Nothing, New Nullable(Of Decimal)(m_Source_Location_ID.Value))
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_Source_Location_ID.HasValue Then
        m_Source_Location_ID = Value
        NotifyPropertyChanged("Source_Location_ID")
      ElseIf m_Source_Location_ID.HasValue And Not Value.HasValue Then
        m_Source_Location_ID = Value
        NotifyPropertyChanged("Source_Location_ID")
      ElseIf Value.HasValue AndAlso m_Source_Location_ID.HasValue AndAlso Not Value.Equals(m_Source_Location_ID) Then
        m_Source_Location_ID = Value
        NotifyPropertyChanged("Source_Location_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Stored independently of the DestinationLocation text. As with the source pair, nothing checks
  ''' that the ID and the text agree.
  ''' </summary>
  Public Property Destination_Location_ID() As Nullable(Of Decimal)
    Get
      Return If(Not m_Destination_Location_ID.HasValue, Nothing, New Nullable(Of Decimal)(m_Destination_Location_ID.Value))
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_Destination_Location_ID.HasValue Then
        m_Destination_Location_ID = Value
        NotifyPropertyChanged("Destination_Location_ID")
      ElseIf m_Destination_Location_ID.HasValue And Not Value.HasValue Then
        m_Destination_Location_ID = Value
        NotifyPropertyChanged("Destination_Location_ID")
      ElseIf Value.HasValue AndAlso m_Destination_Location_ID.HasValue AndAlso Not Value.Equals(m_Destination_Location_ID) Then
        m_Destination_Location_ID = Value
        NotifyPropertyChanged("Destination_Location_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Date equality compares ticks only and ignores DateTimeKind. A value that differs only in Kind
  ''' therefore counts as unchanged and keeps the old Kind; the same applies to every Date column
  ''' below.
  ''' </summary>
  Public Property Creat_DT() As Nullable(Of Date)
    Get
      Return If(Not m_Creat_DT.HasValue, Nothing, New Nullable(Of Date)(m_Creat_DT.Value))
    End Get
    Set(ByVal Value As Nullable(Of Date))
      If Value.HasValue And Not m_Creat_DT.HasValue Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      End If
    End Set
  End Property

  ''' <summary>
  ''' String columns follow the same three-case rule, with String.IsNullOrEmpty standing in for
  ''' HasValue. Nothing and "" count as the same state: assigning "" over Nothing, or Nothing over
  ''' "", changes nothing and keeps the old representation. The last branch compares ordinally and
  ''' case-sensitively, so "abc" replaced by "ABC" is a change and notifies.
  ''' </summary>
  Public Property Creat_BY() As String
    Get
      Return m_Creat_BY
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso
             Not Value.Equals(m_Creat_BY) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same change-only date setter as Creat_DT. Nothing here stamps it automatically; it changes
  ''' only when a caller assigns it.
  ''' </summary>
  Public Property Mod_DT() As Nullable(Of Date)
    Get
      Return If(Not m_Mod_DT.HasValue, Nothing, New Nullable(Of Date)(m_Mod_DT.Value))
    End Get
    Set(ByVal Value As Nullable(Of Date))
      If Value.HasValue And Not m_Mod_DT.HasValue Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same string rules as Creat_BY. Whitespace is not treated as empty, so " " over Nothing counts
  ''' as a change.
  ''' </summary>
  Public Property Mod_BY() As String
    Get
      Return m_Mod_BY
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso
             Not Value.Equals(m_Mod_BY) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Accepts any text; nothing restricts the value to particular letters. "y" and "Y" differ under
  ''' the ordinal comparison and notify when swapped.
  ''' </summary>
  Public Property Activ_YN() As String
    Get
      Return m_Activ_YN
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
        m_Activ_YN = Value
        NotifyPropertyChanged("Activ_YN")
      ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
        m_Activ_YN = Value
        NotifyPropertyChanged("Activ_YN")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso
             Not Value.Equals(m_Activ_YN) Then
        m_Activ_YN = Value
        NotifyPropertyChanged("Activ_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same string setter pattern. The value is stored exactly as given, with no trimming or case
  ''' folding.
  ''' </summary>
  Public Property Style_TX() As String
    Get
      Return m_Style_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Style_TX) Then
        m_Style_TX = Value
        NotifyPropertyChanged("Style_TX")
      ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(Value) Then
        m_Style_TX = Value
        NotifyPropertyChanged("Style_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso
             Not Value.Equals(m_Style_TX) Then
        m_Style_TX = Value
        NotifyPropertyChanged("Style_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same string setter pattern. A size compared after a trailing space was added counts as a
  ''' different value.
  ''' </summary>
  Public Property Size_TX() As String
    Get
      Return m_Size_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Size_TX) Then
        m_Size_TX = Value
        NotifyPropertyChanged("Size_TX")
      ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(Value) Then
        m_Size_TX = Value
        NotifyPropertyChanged("Size_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso
             Not Value.Equals(m_Size_TX) Then
        m_Size_TX = Value
        NotifyPropertyChanged("Size_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same change-only Decimal setter as Transfer_Dtl_ID, with no lookup or range check.
  ''' </summary>
  Public Property Mfg_ID() As Nullable(Of Decimal)
    Get
      Return If(Not m_Mfg_ID.HasValue, Nothing, New Nullable(Of Decimal)(m_Mfg_ID.Value))
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_Mfg_ID.HasValue Then
        m_Mfg_ID = Value
        NotifyPropertyChanged("Mfg_ID")
      ElseIf m_Mfg_ID.HasValue And Not Value.HasValue Then
        m_Mfg_ID = Value
        NotifyPropertyChanged("Mfg_ID")
      ElseIf Value.HasValue AndAlso m_Mfg_ID.HasValue AndAlso Not Value.Equals(m_Mfg_ID) Then
        m_Mfg_ID = Value
        NotifyPropertyChanged("Mfg_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Stored independently of Color_Name_TX; changing the ID leaves the name as it was.
  ''' </summary>
  Public Property Color_ID() As Nullable(Of Decimal)
    Get
      Return If(Not m_Color_ID.HasValue, Nothing, New Nullable(Of Decimal)(m_Color_ID.Value))
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_Color_ID.HasValue Then
        m_Color_ID = Value
        NotifyPropertyChanged("Color_ID")
      ElseIf m_Color_ID.HasValue And Not Value.HasValue Then
        m_Color_ID = Value
        NotifyPropertyChanged("Color_ID")
      ElseIf Value.HasValue AndAlso m_Color_ID.HasValue AndAlso Not Value.Equals(m_Color_ID) Then
        m_Color_ID = Value
        NotifyPropertyChanged("Color_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same string setter pattern, stored as given.
  ''' </summary>
  Public Property Vendor_Name_TX() As String
    Get
      Return m_Vendor_Name_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
        m_Vendor_Name_TX = Value
        NotifyPropertyChanged("Vendor_Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(Value) Then
        m_Vendor_Name_TX = Value
        NotifyPropertyChanged("Vendor_Name_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso
             Not Value.Equals(m_Vendor_Name_TX) Then
        m_Vendor_Name_TX = Value
        NotifyPropertyChanged("Vendor_Name_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same string setter pattern, stored independently of Color_ID.
  ''' </summary>
  Public Property Color_Name_TX() As String
    Get
      Return m_Color_Name_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Color_Name_TX) Then
        m_Color_Name_TX = Value
        NotifyPropertyChanged("Color_Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Color_Name_TX) And String.IsNullOrEmpty(Value) Then
        m_Color_Name_TX = Value
        NotifyPropertyChanged("Color_Name_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Color_Name_TX) AndAlso
             Not Value.Equals(m_Color_Name_TX) Then
        m_Color_Name_TX = Value
        NotifyPropertyChanged("Color_Name_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Kept as text, so leading zeros survive and "007" and "7" are different values that notify when
  ''' one replaces the other.
  ''' </summary>
  Public Property ItemNum() As String
    Get
      Return m_ItemNum
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ItemNum) Then
        m_ItemNum = Value
        NotifyPropertyChanged("ItemNum")
      ElseIf Not String.IsNullOrEmpty(m_ItemNum) And String.IsNullOrEmpty(Value) Then
        m_ItemNum = Value
        NotifyPropertyChanged("ItemNum")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ItemNum) AndAlso
             Not Value.Equals(m_ItemNum) Then
        m_ItemNum = Value
        NotifyPropertyChanged("ItemNum")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same change-only Decimal setter; the value is not checked against any list.
  ''' </summary>
  Public Property Ref_Unit_CD() As Nullable(Of Decimal)
    Get
      Return If(Not m_Ref_Unit_CD.HasValue, Nothing, New Nullable(Of Decimal)(m_Ref_Unit_CD.Value))
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_Ref_Unit_CD.HasValue Then
        m_Ref_Unit_CD = Value
        NotifyPropertyChanged("Ref_Unit_CD")
      ElseIf m_Ref_Unit_CD.HasValue And Not Value.HasValue Then
        m_Ref_Unit_CD = Value
        NotifyPropertyChanged("Ref_Unit_CD")
      ElseIf Value.HasValue AndAlso m_Ref_Unit_CD.HasValue AndAlso Not Value.Equals(m_Ref_Unit_CD) Then
        m_Ref_Unit_CD = Value
        NotifyPropertyChanged("Ref_Unit_CD")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same string setter pattern. Case-only edits count as changes.
  ''' </summary>
  Public Property Name_TX() As String
    Get
      Return m_Name_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
        m_Name_TX = Value
        NotifyPropertyChanged("Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
        m_Name_TX = Value
        NotifyPropertyChanged("Name_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso
             Not Value.Equals(m_Name_TX) Then
        m_Name_TX = Value
        NotifyPropertyChanged("Name_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same string setter pattern, kept separate from Source_Location_ID.
  ''' </summary>
  Public Property SourceLocation() As String
    Get
      Return m_SourceLocation
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_SourceLocation) Then
        m_SourceLocation = Value
        NotifyPropertyChanged("SourceLocation")
      ElseIf Not String.IsNullOrEmpty(m_SourceLocation) And String.IsNullOrEmpty(Value) Then
        m_SourceLocation = Value
        NotifyPropertyChanged("SourceLocation")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_SourceLocation) AndAlso
             Not Value.Equals(m_SourceLocation) Then
        m_SourceLocation = Value
        NotifyPropertyChanged("SourceLocation")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same string setter pattern, kept separate from Destination_Location_ID.
  ''' </summary>
  Public Property DestinationLocation() As String
    Get
      Return m_DestinationLocation
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_DestinationLocation) Then
        m_DestinationLocation = Value
        NotifyPropertyChanged("DestinationLocation")
      ElseIf Not String.IsNullOrEmpty(m_DestinationLocation) And String.IsNullOrEmpty(Value) Then
        m_DestinationLocation = Value
        NotifyPropertyChanged("DestinationLocation")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_DestinationLocation) AndAlso
             Not Value.Equals(m_DestinationLocation) Then
        m_DestinationLocation = Value
        NotifyPropertyChanged("DestinationLocation")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same change-only Decimal setter. No computed property reads it, and nothing compares it with
  ''' Qty_NR.
  ''' </summary>
  Public Property Picked_NR() As Nullable(Of Decimal)
    Get
      Return If(Not m_Picked_NR.HasValue, Nothing, New Nullable(Of Decimal)(m_Picked_NR.Value))
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_Picked_NR.HasValue Then
        m_Picked_NR = Value
        NotifyPropertyChanged("Picked_NR")
      ElseIf m_Picked_NR.HasValue And Not Value.HasValue Then
        m_Picked_NR = Value
        NotifyPropertyChanged("Picked_NR")
      ElseIf Value.HasValue AndAlso m_Picked_NR.HasValue AndAlso Not Value.Equals(m_Picked_NR) Then
        m_Picked_NR = Value
        NotifyPropertyChanged("Picked_NR")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Accepts any text, like Activ_YN.
  ''' </summary>
  Public Property Wholesale_YN() As String
    Get
      Return m_Wholesale_YN
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Wholesale_YN) Then
        m_Wholesale_YN = Value
        NotifyPropertyChanged("Wholesale_YN")
      ElseIf Not String.IsNullOrEmpty(m_Wholesale_YN) And String.IsNullOrEmpty(Value) Then
        m_Wholesale_YN = Value
        NotifyPropertyChanged("Wholesale_YN")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Wholesale_YN) AndAlso
             Not Value.Equals(m_Wholesale_YN) Then
        m_Wholesale_YN = Value
        NotifyPropertyChanged("Wholesale_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Accepts any text, like Activ_YN.
  ''' </summary>
  Public Property Finished_YN() As String
    Get
      Return m_Finished_YN
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Finished_YN) Then
        m_Finished_YN = Value
        NotifyPropertyChanged("Finished_YN")
      ElseIf Not String.IsNullOrEmpty(m_Finished_YN) And String.IsNullOrEmpty(Value) Then
        m_Finished_YN = Value
        NotifyPropertyChanged("Finished_YN")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Finished_YN) AndAlso
             Not Value.Equals(m_Finished_YN) Then
        m_Finished_YN = Value
        NotifyPropertyChanged("Finished_YN")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Lower-case name kept as it stands; the notification string and the DTO member use the same
  ''' spelling, so all three must change together.
  ''' </summary>
  Public Property category_id() As Nullable(Of Decimal)
    Get
      Return If(Not m_category_id.HasValue, Nothing, New Nullable(Of Decimal)(m_category_id.Value))
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_category_id.HasValue Then
        m_category_id = Value
        NotifyPropertyChanged("category_id")
      ElseIf m_category_id.HasValue And Not Value.HasValue Then
        m_category_id = Value
        NotifyPropertyChanged("category_id")
      ElseIf Value.HasValue AndAlso m_category_id.HasValue AndAlso Not Value.Equals(m_category_id) Then
        m_category_id = Value
        NotifyPropertyChanged("category_id")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same string setter pattern, independent of category_id.
  ''' </summary>
  Public Property Category_Name_Tx() As String
    Get
      Return m_Category_Name_Tx
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Category_Name_Tx) Then
        m_Category_Name_Tx = Value
        NotifyPropertyChanged("Category_Name_Tx")
      ElseIf Not String.IsNullOrEmpty(m_Category_Name_Tx) And String.IsNullOrEmpty(Value) Then
        m_Category_Name_Tx = Value
        NotifyPropertyChanged("Category_Name_Tx")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Category_Name_Tx) AndAlso
             Not Value.Equals(m_Category_Name_Tx) Then
        m_Category_Name_Tx = Value
        NotifyPropertyChanged("Category_Name_Tx")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same change-only Decimal setter.
  ''' </summary>
  Public Property Dept_ID() As Nullable(Of Decimal)
    Get
      Return If(Not m_Dept_ID.HasValue, Nothing, New Nullable(Of Decimal)(m_Dept_ID.Value))
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_Dept_ID.HasValue Then
        m_Dept_ID = Value
        NotifyPropertyChanged("Dept_ID")
      ElseIf m_Dept_ID.HasValue And Not Value.HasValue Then
        m_Dept_ID = Value
        NotifyPropertyChanged("Dept_ID")
      ElseIf Value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not Value.Equals(m_Dept_ID) Then
        m_Dept_ID = Value
        NotifyPropertyChanged("Dept_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same string setter pattern, independent of Dept_ID.
  ''' </summary>
  Public Property Dept_Name_Tx() As String
    Get
      Return m_Dept_Name_Tx
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Dept_Name_Tx) Then
        m_Dept_Name_Tx = Value
        NotifyPropertyChanged("Dept_Name_Tx")
      ElseIf Not String.IsNullOrEmpty(m_Dept_Name_Tx) And String.IsNullOrEmpty(Value) Then
        m_Dept_Name_Tx = Value
        NotifyPropertyChanged("Dept_Name_Tx")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Dept_Name_Tx) AndAlso
             Not Value.Equals(m_Dept_Name_Tx) Then
        m_Dept_Name_Tx = Value
        NotifyPropertyChanged("Dept_Name_Tx")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Status stored as free text. Nothing here limits which codes are allowed or in what order they
  ''' change.
  ''' </summary>
  Public Property Ref_Transfer_Sts_CD() As String
    Get
      Return m_Ref_Transfer_Sts_CD
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Transfer_Sts_CD) Then
        m_Ref_Transfer_Sts_CD = Value
        NotifyPropertyChanged("Ref_Transfer_Sts_CD")
      ElseIf Not String.IsNullOrEmpty(m_Ref_Transfer_Sts_CD) And String.IsNullOrEmpty(Value) Then
        m_Ref_Transfer_Sts_CD = Value
        NotifyPropertyChanged("Ref_Transfer_Sts_CD")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Transfer_Sts_CD) AndAlso
             Not Value.Equals(m_Ref_Transfer_Sts_CD) Then
        m_Ref_Transfer_Sts_CD = Value
        NotifyPropertyChanged("Ref_Transfer_Sts_CD")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Name spelled as it stands; the field, notification string, DTO member and Original accessor
  ''' all share that spelling.
  ''' </summary>
  Public Property Tranfer_Name_TX() As String
    Get
      Return m_Tranfer_Name_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Tranfer_Name_TX) Then
        m_Tranfer_Name_TX = Value
        NotifyPropertyChanged("Tranfer_Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Tranfer_Name_TX) And String.IsNullOrEmpty(Value) Then
        m_Tranfer_Name_TX = Value
        NotifyPropertyChanged("Tranfer_Name_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Tranfer_Name_TX) AndAlso
             Not Value.Equals(m_Tranfer_Name_TX) Then
        m_Tranfer_Name_TX = Value
        NotifyPropertyChanged("Tranfer_Name_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same change-only Decimal setter, independent of Source_Location_ID.
  ''' </summary>
  Public Property Source_Warehouse_ID() As Nullable(Of Decimal)
    Get
      Return If(Not m_Source_Warehouse_ID.HasValue, Nothing, New Nullable(Of Decimal)(m_Source_Warehouse_ID.Value))
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_Source_Warehouse_ID.HasValue Then
        m_Source_Warehouse_ID = Value
        NotifyPropertyChanged("Source_Warehouse_ID")
      ElseIf m_Source_Warehouse_ID.HasValue And Not Value.HasValue Then
        m_Source_Warehouse_ID = Value
        NotifyPropertyChanged("Source_Warehouse_ID")
      ElseIf Value.HasValue AndAlso m_Source_Warehouse_ID.HasValue AndAlso Not Value.Equals(m_Source_Warehouse_ID) Then
        m_Source_Warehouse_ID = Value
        NotifyPropertyChanged("Source_Warehouse_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same change-only Decimal setter, independent of Destination_Location_ID.
  ''' </summary>
  Public Property Destination_Warehouse_ID() As Nullable(Of Decimal)
    Get
      Return If(Not m_Destination_Warehouse_ID.HasValue, Nothing, New Nullable(Of Decimal)(m_Destination_Warehouse_ID.Value))
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_Destination_Warehouse_ID.HasValue Then
        m_Destination_Warehouse_ID = Value
        NotifyPropertyChanged("Destination_Warehouse_ID")
      ElseIf m_Destination_Warehouse_ID.HasValue And Not Value.HasValue Then
        m_Destination_Warehouse_ID = Value
        NotifyPropertyChanged("Destination_Warehouse_ID")
      ElseIf Value.HasValue AndAlso m_Destination_Warehouse_ID.HasValue AndAlso Not Value.Equals(m_Destination_Warehouse_ID) Then
        m_Destination_Warehouse_ID = Value
        NotifyPropertyChanged("Destination_Warehouse_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Feeds four computed properties, none of which is notified when this value changes.
  ''' </summary>
  Public Property SourceWarehouseQty() As Nullable(Of Decimal)
    Get
      Return If(Not m_SourceWarehouseQty.HasValue, Nothing, New Nullable(Of Decimal)(m_SourceWarehouseQty.Value))
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_SourceWarehouseQty.HasValue Then
        m_SourceWarehouseQty = Value
        NotifyPropertyChanged("SourceWarehouseQty")
      ElseIf m_SourceWarehouseQty.HasValue And Not Value.HasValue Then
        m_SourceWarehouseQty = Value
        NotifyPropertyChanged("SourceWarehouseQty")
      ElseIf Value.HasValue AndAlso m_SourceWarehouseQty.HasValue AndAlso Not Value.Equals(m_SourceWarehouseQty) Then
        m_SourceWarehouseQty = Value
        NotifyPropertyChanged("SourceWarehouseQty")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Not read by any computed property. Order_Multiple_Per_Skid_Qty and Order_Multiple_Case_Qty use
  ''' Order_Multiple_NR instead.
  ''' </summary>
  Public Property SourceWarehouseOrderMuliple() As Nullable(Of Decimal)
    Get
      Return If(Not m_SourceWarehouseOrderMuliple.HasValue, Nothing, New Nullable(Of Decimal)(m_SourceWarehouseOrderMuliple.Value))
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_SourceWarehouseOrderMuliple.HasValue Then
        m_SourceWarehouseOrderMuliple = Value
        NotifyPropertyChanged("SourceWarehouseOrderMuliple")
      ElseIf m_SourceWarehouseOrderMuliple.HasValue And Not Value.HasValue Then
        m_SourceWarehouseOrderMuliple = Value
        NotifyPropertyChanged("SourceWarehouseOrderMuliple")
      ElseIf Value.HasValue AndAlso m_SourceWarehouseOrderMuliple.HasValue AndAlso Not Value.Equals(m_SourceWarehouseOrderMuliple) Then
        m_SourceWarehouseOrderMuliple = Value
        NotifyPropertyChanged("SourceWarehouseOrderMuliple")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Not read by any computed property, and kept separate from Min_Order_Qty; nothing here keeps
  ''' the two in step.
  ''' </summary>
  Public Property SourceWarehouseMinOrder() As Nullable(Of Decimal)
    Get
      Return If(Not m_SourceWarehouseMinOrder.HasValue, Nothing, New Nullable(Of Decimal)(m_SourceWarehouseMinOrder.Value))
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_SourceWarehouseMinOrder.HasValue Then
        m_SourceWarehouseMinOrder = Value
        NotifyPropertyChanged("SourceWarehouseMinOrder")
      ElseIf m_SourceWarehouseMinOrder.HasValue And Not Value.HasValue Then
        m_SourceWarehouseMinOrder = Value
        NotifyPropertyChanged("SourceWarehouseMinOrder")
      ElseIf Value.HasValue AndAlso m_SourceWarehouseMinOrder.HasValue AndAlso Not Value.Equals(m_SourceWarehouseMinOrder) Then
        m_SourceWarehouseMinOrder = Value
        NotifyPropertyChanged("SourceWarehouseMinOrder")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Read only by Dest_Warehouse_Case_Qty.
  ''' </summary>
  Public Property DestWarehouseQty() As Nullable(Of Decimal)
    Get
      Return If(Not m_DestWarehouseQty.HasValue, Nothing, New Nullable(Of Decimal)(m_DestWarehouseQty.Value))
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_DestWarehouseQty.HasValue Then
        m_DestWarehouseQty = Value
        NotifyPropertyChanged("DestWarehouseQty")
      ElseIf m_DestWarehouseQty.HasValue And Not Value.HasValue Then
        m_DestWarehouseQty = Value
        NotifyPropertyChanged("DestWarehouseQty")
      ElseIf Value.HasValue AndAlso m_DestWarehouseQty.HasValue AndAlso Not Value.Equals(m_DestWarehouseQty) Then
        m_DestWarehouseQty = Value
        NotifyPropertyChanged("DestWarehouseQty")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Divisor for seven computed properties, none of which is notified when it changes. Setting it
  ''' to 0 or Nothing makes those properties fall back to 1, and Qty_Available_Cases does the same
  ''' for any value up to 1.
  ''' </summary>
  Public Property Case_Qty_NR() As Nullable(Of Decimal)
    Get
      Return If(Not m_Case_Qty_NR.HasValue, Nothing, New Nullable(Of Decimal)(m_Case_Qty_NR.Value))
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_Case_Qty_NR.HasValue Then
        m_Case_Qty_NR = Value
        NotifyPropertyChanged("Case_Qty_NR")
      ElseIf m_Case_Qty_NR.HasValue And Not Value.HasValue Then
        m_Case_Qty_NR = Value
        NotifyPropertyChanged("Case_Qty_NR")
      ElseIf Value.HasValue AndAlso m_Case_Qty_NR.HasValue AndAlso Not Value.Equals(m_Case_Qty_NR) Then
        m_Case_Qty_NR = Value
        NotifyPropertyChanged("Case_Qty_NR")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Read by Order_Multiple_Case_Qty and, as the divisor, by Order_Multiple_Per_Skid_Qty.
  ''' </summary>
  Public Property Order_Multiple_NR() As Nullable(Of Decimal)
    Get
      Return If(Not m_Order_Multiple_NR.HasValue, Nothing, New Nullable(Of Decimal)(m_Order_Multiple_NR.Value))
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_Order_Multiple_NR.HasValue Then
        m_Order_Multiple_NR = Value
        NotifyPropertyChanged("Order_Multiple_NR")
      ElseIf m_Order_Multiple_NR.HasValue And Not Value.HasValue Then
        m_Order_Multiple_NR = Value
        NotifyPropertyChanged("Order_Multiple_NR")
      ElseIf Value.HasValue AndAlso m_Order_Multiple_NR.HasValue AndAlso Not Value.Equals(m_Order_Multiple_NR) Then
        m_Order_Multiple_NR = Value
        NotifyPropertyChanged("Order_Multiple_NR")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Read by Skid_Case_Qty and Order_Multiple_Per_Skid_Qty.
  ''' </summary>
  Public Property Skid_NR() As Nullable(Of Decimal)
    Get
      Return If(Not m_Skid_NR.HasValue, Nothing, New Nullable(Of Decimal)(m_Skid_NR.Value))
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_Skid_NR.HasValue Then
        m_Skid_NR = Value
        NotifyPropertyChanged("Skid_NR")
      ElseIf m_Skid_NR.HasValue And Not Value.HasValue Then
        m_Skid_NR = Value
        NotifyPropertyChanged("Skid_NR")
      ElseIf Value.HasValue AndAlso m_Skid_NR.HasValue AndAlso Not Value.Equals(m_Skid_NR) Then
        m_Skid_NR = Value
        NotifyPropertyChanged("Skid_NR")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Also written by the Ordered_Case_Qty setter. Either path ends here, so this is where
  ''' notification is raised.
  ''' </summary>
  Public Property Ordered_NR() As Nullable(Of Decimal)
    Get
      Return If(Not m_Ordered_NR.HasValue, Nothing, New Nullable(Of Decimal)(m_Ordered_NR.Value))
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_Ordered_NR.HasValue Then
        m_Ordered_NR = Value
        NotifyPropertyChanged("Ordered_NR")
      ElseIf m_Ordered_NR.HasValue And Not Value.HasValue Then
        m_Ordered_NR = Value
        NotifyPropertyChanged("Ordered_NR")
      ElseIf Value.HasValue AndAlso m_Ordered_NR.HasValue AndAlso Not Value.Equals(m_Ordered_NR) Then
        m_Ordered_NR = Value
        NotifyPropertyChanged("Ordered_NR")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same change-only date setter. Nothing checks it against Last_Received_DT.
  ''' </summary>
  Public Property Oldest_Received_DT() As Nullable(Of Date)
    Get
      Return If(Not m_Oldest_Received_DT.HasValue, Nothing, New Nullable(Of Date)(m_Oldest_Received_DT.Value))
    End Get
    Set(ByVal Value As Nullable(Of Date))
      If Value.HasValue And Not m_Oldest_Received_DT.HasValue Then
        m_Oldest_Received_DT = Value
        NotifyPropertyChanged("Oldest_Received_DT")
      ElseIf m_Oldest_Received_DT.HasValue And Not Value.HasValue Then
        m_Oldest_Received_DT = Value
        NotifyPropertyChanged("Oldest_Received_DT")
      ElseIf Value.HasValue AndAlso m_Oldest_Received_DT.HasValue AndAlso Not Value.Equals(m_Oldest_Received_DT) Then
        m_Oldest_Received_DT = Value
        NotifyPropertyChanged("Oldest_Received_DT")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same change-only Decimal setter, independent of SourceWarehouseMinOrder.
  ''' </summary>
  Public Property Min_Order_Qty() As Nullable(Of Decimal)
    Get
      Return If(Not m_Min_Order_Qty.HasValue, Nothing, New Nullable(Of Decimal)(m_Min_Order_Qty.Value))
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_Min_Order_Qty.HasValue Then
        m_Min_Order_Qty = Value
        NotifyPropertyChanged("Min_Order_Qty")
      ElseIf m_Min_Order_Qty.HasValue And Not Value.HasValue Then
        m_Min_Order_Qty = Value
        NotifyPropertyChanged("Min_Order_Qty")
      ElseIf Value.HasValue AndAlso m_Min_Order_Qty.HasValue AndAlso Not Value.Equals(m_Min_Order_Qty) Then
        m_Min_Order_Qty = Value
        NotifyPropertyChanged("Min_Order_Qty")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same change-only date setter. It may be earlier than Oldest_Received_DT without complaint.
  ''' </summary>
  Public Property Last_Received_DT() As Nullable(Of Date)
    Get
      Return If(Not m_Last_Received_DT.HasValue, Nothing, New Nullable(Of Date)(m_Last_Received_DT.Value))
    End Get
    Set(ByVal Value As Nullable(Of Date))
      If Value.HasValue And Not m_Last_Received_DT.HasValue Then
        m_Last_Received_DT = Value
        NotifyPropertyChanged("Last_Received_DT")
      ElseIf m_Last_Received_DT.HasValue And Not Value.HasValue Then
        m_Last_Received_DT = Value
        NotifyPropertyChanged("Last_Received_DT")
      ElseIf Value.HasValue AndAlso m_Last_Received_DT.HasValue AndAlso Not Value.Equals(m_Last_Received_DT) Then
        m_Last_Received_DT = Value
        NotifyPropertyChanged("Last_Received_DT")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same string setter pattern, independent of Sub_Category_ID.
  ''' </summary>
  Public Property SubCategory_Name_Tx() As String
    Get
      Return m_SubCategory_Name_Tx
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_SubCategory_Name_Tx) Then
        m_SubCategory_Name_Tx = Value
        NotifyPropertyChanged("SubCategory_Name_Tx")
      ElseIf Not String.IsNullOrEmpty(m_SubCategory_Name_Tx) And String.IsNullOrEmpty(Value) Then
        m_SubCategory_Name_Tx = Value
        NotifyPropertyChanged("SubCategory_Name_Tx")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_SubCategory_Name_Tx) AndAlso
             Not Value.Equals(m_SubCategory_Name_Tx) Then
        m_SubCategory_Name_Tx = Value
        NotifyPropertyChanged("SubCategory_Name_Tx")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same change-only Decimal setter, the last column copied by every bulk method in this class.
  ''' </summary>
  Public Property Sub_Category_ID() As Nullable(Of Decimal)
    Get
      Return If(Not m_Sub_Category_ID.HasValue, Nothing, New Nullable(Of Decimal)(m_Sub_Category_ID.Value))
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_Sub_Category_ID.HasValue Then
        m_Sub_Category_ID = Value
        NotifyPropertyChanged("Sub_Category_ID")
      ElseIf m_Sub_Category_ID.HasValue And Not Value.HasValue Then
        m_Sub_Category_ID = Value
        NotifyPropertyChanged("Sub_Category_ID")
      ElseIf Value.HasValue AndAlso m_Sub_Category_ID.HasValue AndAlso Not Value.Equals(m_Sub_Category_ID) Then
        m_Sub_Category_ID = Value
        NotifyPropertyChanged("Sub_Category_ID")
      End If
    End Set
  End Property


#End Region

#Region " Original Property Accessor Methods "
  ''' <summary>
  ''' The Original* properties return the AcceptChanges baseline as stored, with no fallback and no
  ''' notification. Comparing one with its current property shows whether that column changed since
  ''' the last accept.
  ''' </summary>
  Public ReadOnly Property OriginalTransfer_Dtl_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgTransfer_Dtl_ID
    End Get
  End Property

  Public ReadOnly Property OriginalTransfer_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgTransfer_ID
    End Get
  End Property

  Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgItem_ID
    End Get
  End Property

  ''' <summary>
  ''' Compare with Qty_NR to get the net quantity change since the last accept. Example: original
  ''' 10, current 14 means 4 units added.
  ''' </summary>
  Public ReadOnly Property OriginalQty_NR() As Nullable(Of Decimal)
    Get
      Return m_OrgQty_NR
    End Get
  End Property

  Public ReadOnly Property OriginalSource_Location_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgSource_Location_ID
    End Get
  End Property

  Public ReadOnly Property OriginalDestination_Location_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgDestination_Location_ID
    End Get
  End Property

  Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
    Get
      Return m_OrgCreat_DT
    End Get
  End Property

  Public ReadOnly Property OriginalCreat_BY() As String
    Get
      Return m_OrgCreat_BY
    End Get
  End Property

  Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
    Get
      Return m_OrgMod_DT
    End Get
  End Property

  Public ReadOnly Property OriginalMod_BY() As String
    Get
      Return m_OrgMod_BY
    End Get
  End Property

  Public ReadOnly Property OriginalActiv_YN() As String
    Get
      Return m_OrgActiv_YN
    End Get
  End Property

  Public ReadOnly Property OriginalStyle_TX() As String
    Get
      Return m_OrgStyle_TX
    End Get
  End Property

  Public ReadOnly Property OriginalSize_TX() As String
    Get
      Return m_OrgSize_TX
    End Get
  End Property

  Public ReadOnly Property OriginalMfg_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgMfg_ID
    End Get
  End Property

  Public ReadOnly Property OriginalColor_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgColor_ID
    End Get
  End Property

  Public ReadOnly Property OriginalVendor_Name_TX() As String
    Get
      Return m_OrgVendor_Name_TX
    End Get
  End Property

  Public ReadOnly Property OriginalColor_Name_TX() As String
    Get
      Return m_OrgColor_Name_TX
    End Get
  End Property

  Public ReadOnly Property OriginalItemNum() As String
    Get
      Return m_OrgItemNum
    End Get
  End Property

  Public ReadOnly Property OriginalRef_Unit_CD() As Nullable(Of Decimal)
    Get
      Return m_OrgRef_Unit_CD
    End Get
  End Property

  Public ReadOnly Property OriginalName_TX() As String
    Get
      Return m_OrgName_TX
    End Get
  End Property

  Public ReadOnly Property OriginalSourceLocation() As String
    Get
      Return m_OrgSourceLocation
    End Get
  End Property

  Public ReadOnly Property OriginalDestinationLocation() As String
    Get
      Return m_OrgDestinationLocation
    End Get
  End Property

  Public ReadOnly Property OriginalPicked_NR() As Nullable(Of Decimal)
    Get
      Return m_OrgPicked_NR
    End Get
  End Property

  Public ReadOnly Property OriginalWholesale_YN() As String
    Get
      Return m_OrgWholesale_YN
    End Get
  End Property

  Public ReadOnly Property OriginalFinished_YN() As String
    Get
      Return m_OrgFinished_YN
    End Get
  End Property

  Public ReadOnly Property Originalcategory_id() As Nullable(Of Decimal)
    Get
      Return m_Orgcategory_id
    End Get
  End Property

  Public ReadOnly Property OriginalCategory_Name_Tx() As String
    Get
      Return m_OrgCategory_Name_Tx
    End Get
  End Property

  Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgDept_ID
    End Get
  End Property

  Public ReadOnly Property OriginalDept_Name_Tx() As String
    Get
      Return m_OrgDept_Name_Tx
    End Get
  End Property

  Public ReadOnly Property OriginalRef_Transfer_Sts_CD() As String
    Get
      Return m_OrgRef_Transfer_Sts_CD
    End Get
  End Property

  Public ReadOnly Property OriginalTranfer_Name_TX() As String
    Get
      Return m_OrgTranfer_Name_TX
    End Get
  End Property

  Public ReadOnly Property OriginalSource_Warehouse_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgSource_Warehouse_ID
    End Get
  End Property

  Public ReadOnly Property OriginalDestination_Warehouse_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgDestination_Warehouse_ID
    End Get
  End Property

  Public ReadOnly Property OriginalSourceWarehouseQty() As Nullable(Of Decimal)
    Get
      Return m_OrgSourceWarehouseQty
    End Get
  End Property

  Public ReadOnly Property OriginalSourceWarehouseOrderMuliple() As Nullable(Of Decimal)
    Get
      Return m_OrgSourceWarehouseOrderMuliple
    End Get
  End Property

  Public ReadOnly Property OriginalSourceWarehouseMinOrder() As Nullable(Of Decimal)
    Get
      Return m_OrgSourceWarehouseMinOrder
    End Get
  End Property

  Public ReadOnly Property OriginalDestWarehouseQty() As Nullable(Of Decimal)
    Get
      Return m_OrgDestWarehouseQty
    End Get
  End Property

  ''' <summary>
  ''' Baseline case size. The computed case figures always use the current Case_Qty_NR, never this
  ''' one.
  ''' </summary>
  Public ReadOnly Property OriginalCase_Qty_NR() As Nullable(Of Decimal)
    Get
      Return m_OrgCase_Qty_NR
    End Get
  End Property

  Public ReadOnly Property OriginalOrder_Multiple_NR() As Nullable(Of Decimal)
    Get
      Return m_OrgOrder_Multiple_NR
    End Get
  End Property

  Public ReadOnly Property OriginalSkid_NR() As Nullable(Of Decimal)
    Get
      Return m_OrgSkid_NR
    End Get
  End Property

  ''' <summary>
  ''' Baseline units ordered. Changes made through Ordered_Case_Qty show up here as unit
  ''' differences, not case differences.
  ''' </summary>
  Public ReadOnly Property OriginalOrdered_NR() As Nullable(Of Decimal)
    Get
      Return m_OrgOrdered_NR
    End Get
  End Property

  Public ReadOnly Property OriginalOldest_Received_DT() As Nullable(Of Date)
    Get
      Return m_OrgOldest_Received_DT
    End Get
  End Property

  Public ReadOnly Property OriginalMin_Order_Qty() As Nullable(Of Decimal)
    Get
      Return m_OrgMin_Order_Qty
    End Get
  End Property

  Public ReadOnly Property OriginalLast_Received_DT() As Nullable(Of Date)
    Get
      Return m_OrgLast_Received_DT
    End Get
  End Property

  Public ReadOnly Property OriginalSubCategory_Name_Tx() As String
    Get
      Return m_OrgSubCategory_Name_Tx
    End Get
  End Property

  Public ReadOnly Property OriginalSub_Category_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgSub_Category_ID
    End Get
  End Property

  ''' <summary>
  ''' Returns Transfer_Dtl_ID boxed as Object. A missing key boxes to Nothing, not to an empty
  ''' Nullable.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      Return Transfer_Dtl_ID
    End Get
  End Property
#End Region

#Region " Object Dto Conversion Methods "
  ''' <summary>
  ''' Loads and accepts in one step, so the loaded values become the Original* baseline.
  ''' </summary>
  Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_TransferAdminDtl)
    LoadDataFromDto(dto, True)
  End Sub

  ''' <summary>
  ''' Copies the DTO in through the property setters between StartDataLoad and EndDataLoad, then
  ''' accepts if asked, then loads child DTOs. Passing False for Accept leaves the earlier baseline
  ''' in place, so the loaded values show as changes against it. Because the setters run, their
  ''' change-only rules apply: a column equal to its current value is not reassigned, and "" from
  ''' the DTO over a Nothing field leaves Nothing.
  ''' </summary>
  Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_TransferAdminDtl, ByVal Accept As Boolean)
    StartDataLoad()
    m_Dto = dto
    Me.DtoGUID = dto.DtoGUID
    ' The deletion flag comes from the DTO before any column is copied; Selected is not touched.
    Me.IsDeleted = dto.IsDeleted
    Me.Transfer_Dtl_ID = dto.Transfer_Dtl_ID
    Me.Transfer_ID = dto.Transfer_ID
    Me.Item_ID = dto.Item_ID
    Me.Qty_NR = dto.Qty_NR
    Me.Source_Location_ID = dto.Source_Location_ID
    Me.Destination_Location_ID = dto.Destination_Location_ID
    Me.Creat_DT = dto.Creat_DT
    Me.Creat_BY = dto.Creat_BY
    Me.Mod_DT = dto.Mod_DT
    Me.Mod_BY = dto.Mod_BY
    Me.Activ_YN = dto.Activ_YN
    Me.Style_TX = dto.Style_TX
    Me.Size_TX = dto.Size_TX
    Me.Mfg_ID = dto.Mfg_ID
    Me.Color_ID = dto.Color_ID
    Me.Vendor_Name_TX = dto.Vendor_Name_TX
    Me.Color_Name_TX = dto.Color_Name_TX
    Me.ItemNum = dto.ItemNum
    Me.Ref_Unit_CD = dto.Ref_Unit_CD
    Me.Name_TX = dto.Name_TX
    Me.SourceLocation = dto.SourceLocation
    Me.DestinationLocation = dto.DestinationLocation
    Me.Picked_NR = dto.Picked_NR
    Me.Wholesale_YN = dto.Wholesale_YN
    Me.Finished_YN = dto.Finished_YN
    Me.category_id = dto.category_id
    Me.Category_Name_Tx = dto.Category_Name_Tx
    Me.Dept_ID = dto.Dept_ID
    Me.Dept_Name_Tx = dto.Dept_Name_Tx
    Me.Ref_Transfer_Sts_CD = dto.Ref_Transfer_Sts_CD
    Me.Tranfer_Name_TX = dto.Tranfer_Name_TX
    Me.Source_Warehouse_ID = dto.Source_Warehouse_ID
    Me.Destination_Warehouse_ID = dto.Destination_Warehouse_ID
    Me.SourceWarehouseQty = dto.SourceWarehouseQty
    Me.SourceWarehouseOrderMuliple = dto.SourceWarehouseOrderMuliple
    Me.SourceWarehouseMinOrder = dto.SourceWarehouseMinOrder
    Me.DestWarehouseQty = dto.DestWarehouseQty
    Me.Case_Qty_NR = dto.Case_Qty_NR
    Me.Order_Multiple_NR = dto.Order_Multiple_NR
    Me.Skid_NR = dto.Skid_NR
    Me.Ordered_NR = dto.Ordered_NR
    Me.Oldest_Received_DT = dto.Oldest_Received_DT
    Me.Min_Order_Qty = dto.Min_Order_Qty
    Me.Last_Received_DT = dto.Last_Received_DT
    Me.SubCategory_Name_Tx = dto.SubCategory_Name_Tx
    Me.Sub_Category_ID = dto.Sub_Category_ID

    ' Order matters: the load is closed first, then the optional accept takes the baseline from
    ' the finished values, and child DTOs load last.
    EndDataLoad()
    If Accept Then Me.AcceptChanges()
    LoadDataInChildDtos()
  End Sub

  ''' <summary>
  ''' Builds a new DTO from the current property values on every call and remembers it in m_Dto.
  ''' Selected and the Original* values are not carried over.
  ''' </summary>
  Public Function GetDto() As dtoV_TransferAdminDtl
    m_Dto = New dtoV_TransferAdminDtl
    m_Dto.DtoGUID = Me.DtoGUID
    m_Dto.IsDeleted = Me.IsDeleted
    ' Only one row-state flag is set. IsInserted takes precedence, so an inserted row that was
    ' also edited goes out without HasChanges being set here. HasChanges is set only for rows that
    ' are not inserted.
    If Me.IsInserted Then
      m_Dto.IsInserted = True
    ElseIf Me.HasChanges Then
      m_Dto.HasChanges = True
    End If
    m_Dto.Transfer_Dtl_ID = Me.Transfer_Dtl_ID
    m_Dto.Transfer_ID = Me.Transfer_ID
    m_Dto.Item_ID = Me.Item_ID
    m_Dto.Qty_NR = Me.Qty_NR
    m_Dto.Source_Location_ID = Me.Source_Location_ID
    m_Dto.Destination_Location_ID = Me.Destination_Location_ID
    m_Dto.Creat_DT = Me.Creat_DT
    m_Dto.Creat_BY = Me.Creat_BY
    m_Dto.Mod_DT = Me.Mod_DT
    m_Dto.Mod_BY = Me.Mod_BY
    m_Dto.Activ_YN = Me.Activ_YN
    m_Dto.Style_TX = Me.Style_TX
    m_Dto.Size_TX = Me.Size_TX
    m_Dto.Mfg_ID = Me.Mfg_ID
    m_Dto.Color_ID = Me.Color_ID
    m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX
    m_Dto.Color_Name_TX = Me.Color_Name_TX
    m_Dto.ItemNum = Me.ItemNum
    m_Dto.Ref_Unit_CD = Me.Ref_Unit_CD
    m_Dto.Name_TX = Me.Name_TX
    m_Dto.SourceLocation = Me.SourceLocation
    m_Dto.DestinationLocation = Me.DestinationLocation
    m_Dto.Picked_NR = Me.Picked_NR
    m_Dto.Wholesale_YN = Me.Wholesale_YN
    m_Dto.Finished_YN = Me.Finished_YN
    m_Dto.category_id = Me.category_id
    m_Dto.Category_Name_Tx = Me.Category_Name_Tx
    m_Dto.Dept_ID = Me.Dept_ID
    m_Dto.Dept_Name_Tx = Me.Dept_Name_Tx
    m_Dto.Ref_Transfer_Sts_CD = Me.Ref_Transfer_Sts_CD
    m_Dto.Tranfer_Name_TX = Me.Tranfer_Name_TX
    m_Dto.Source_Warehouse_ID = Me.Source_Warehouse_ID
    m_Dto.Destination_Warehouse_ID = Me.Destination_Warehouse_ID
    m_Dto.SourceWarehouseQty = Me.SourceWarehouseQty
    m_Dto.SourceWarehouseOrderMuliple = Me.SourceWarehouseOrderMuliple
    m_Dto.SourceWarehouseMinOrder = Me.SourceWarehouseMinOrder
    m_Dto.DestWarehouseQty = Me.DestWarehouseQty
    m_Dto.Case_Qty_NR = Me.Case_Qty_NR
    m_Dto.Order_Multiple_NR = Me.Order_Multiple_NR
    m_Dto.Skid_NR = Me.Skid_NR
    m_Dto.Ordered_NR = Me.Ordered_NR
    m_Dto.Oldest_Received_DT = Me.Oldest_Received_DT
    m_Dto.Min_Order_Qty = Me.Min_Order_Qty
    m_Dto.Last_Received_DT = Me.Last_Received_DT
    m_Dto.SubCategory_Name_Tx = Me.SubCategory_Name_Tx
    m_Dto.Sub_Category_ID = Me.Sub_Category_ID


    ' Runs after every column is copied, while m_Dto already refers to the new DTO.
    GetChildDtos()
    Return m_Dto
  End Function

#End Region

#Region " Clone "
  ''' <summary>
  ''' Copies the current columns into a new object through its setters. IsDeleted, Selected,
  ''' ParentList and both snapshots are not copied, and AcceptChanges is not called, so the clone's
  ''' Original* values are not taken from the source.
  ''' </summary>
  Public Function GetClone() As V_TransferAdminDtl
    Dim c As New V_TransferAdminDtl
    ' A newly generated GUID rather than the source's, so DTOs built from the clone and from the
    ' source carry different identities.
    c.DtoGUID = System.Guid.NewGuid
    c.Transfer_Dtl_ID = Me.Transfer_Dtl_ID
    c.Transfer_ID = Me.Transfer_ID
    c.Item_ID = Me.Item_ID
    c.Qty_NR = Me.Qty_NR
    c.Source_Location_ID = Me.Source_Location_ID
    c.Destination_Location_ID = Me.Destination_Location_ID
    c.Creat_DT = Me.Creat_DT
    c.Creat_BY = Me.Creat_BY
    c.Mod_DT = Me.Mod_DT
    c.Mod_BY = Me.Mod_BY
    c.Activ_YN = Me.Activ_YN
    c.Style_TX = Me.Style_TX
    c.Size_TX = Me.Size_TX
    c.Mfg_ID = Me.Mfg_ID
    c.Color_ID = Me.Color_ID
    c.Vendor_Name_TX = Me.Vendor_Name_TX
    c.Color_Name_TX = Me.Color_Name_TX
    c.ItemNum = Me.ItemNum
    c.Ref_Unit_CD = Me.Ref_Unit_CD
    c.Name_TX = Me.Name_TX
    c.SourceLocation = Me.SourceLocation
    c.DestinationLocation = Me.DestinationLocation
    c.Picked_NR = Me.Picked_NR
    c.Wholesale_YN = Me.Wholesale_YN
    c.Finished_YN = Me.Finished_YN
    c.category_id = Me.category_id
    c.Category_Name_Tx = Me.Category_Name_Tx
    c.Dept_ID = Me.Dept_ID
    c.Dept_Name_Tx = Me.Dept_Name_Tx
    c.Ref_Transfer_Sts_CD = Me.Ref_Transfer_Sts_CD
    c.Tranfer_Name_TX = Me.Tranfer_Name_TX
    c.Source_Warehouse_ID = Me.Source_Warehouse_ID
    c.Destination_Warehouse_ID = Me.Destination_Warehouse_ID
    c.SourceWarehouseQty = Me.SourceWarehouseQty
    c.SourceWarehouseOrderMuliple = Me.SourceWarehouseOrderMuliple
    c.SourceWarehouseMinOrder = Me.SourceWarehouseMinOrder
    c.DestWarehouseQty = Me.DestWarehouseQty
    c.Case_Qty_NR = Me.Case_Qty_NR
    c.Order_Multiple_NR = Me.Order_Multiple_NR
    c.Skid_NR = Me.Skid_NR
    c.Ordered_NR = Me.Ordered_NR
    c.Oldest_Received_DT = Me.Oldest_Received_DT
    c.Min_Order_Qty = Me.Min_Order_Qty
    c.Last_Received_DT = Me.Last_Received_DT
    c.SubCategory_Name_Tx = Me.SubCategory_Name_Tx
    c.Sub_Category_ID = Me.Sub_Category_ID
    Return c
  End Function

#End Region

  ''' <summary>
  ''' Collection this row belongs to; CancelEdit removes a new row from it. Setting the property
  ''' raises no notification and does not add the row to the collection.
  ''' </summary>
  Public Property ParentList() As V_TransferAdminDtlCollection
    Get
      Return m_ParentList
    End Get
    Set(ByVal Value As V_TransferAdminDtlCollection)
      m_ParentList = Value
    End Set
  End Property
  ''' <summary>
  ''' Friend rather than Private, so other code in the same assembly can set the owner without going
  ''' through the property.
  ''' </summary>
  Friend m_ParentList As V_TransferAdminDtlCollection

End Class
