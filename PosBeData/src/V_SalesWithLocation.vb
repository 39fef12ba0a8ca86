' Wraps one sales line record, with its item, category, vendor, store and warehouse-location
' columns, in a business object that raises property-change notifications and tracks edits. Data
' come in through LoadDataFromDto or the field-by-field constructor, and go out through GetDto,
' which builds a fresh dtoV_SalesWithLocation from the current values. Each column is kept three
' times: the current field, an Old copy that BeginEdit takes and CancelEdit restores, and an Org
' copy that AcceptChanges takes and the Original properties expose. Margin, Gross_Profit and
' Warehouse_Location_Name_TX are computed on every read from the current values. The three pivot
' helper properties sit outside all of this tracking.
Imports GalriVik
Imports PosCommon


''' <summary>
''' The members below rely on m_Editing, m_NewObject, NotifyPropertyChanged, StartDataLoad,
''' EndDataLoad, LoadNew, IsDeleted, IsInserted, HasChanges, LoadDataInChildDtos and GetChildDtos,
''' none of which are declared in this class.
''' </summary>
Public Class V_SalesWithLocation
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Returns profit as a fraction of ExtPrice, not a percentage: ExtPrice 100 and Cost_Nr 60 give
    ''' (100 - 60) / 100 = 0.4. It returns 0 when Cost_Nr is null or when ExtPrice is 0, which
    ''' avoids dividing by zero. It also returns 0 when ExtPrice is null, because the nullable
    ''' comparisons then yield Nothing and If treats that as false. When price equals cost it
    ''' returns 0 directly, which is the quotient anyway.
    ''' </summary>
    Public ReadOnly Property Margin() As Decimal
        Get
            If Cost_Nr.HasValue AndAlso ExtPrice - Cost_Nr <> 0 AndAlso ExtPrice <> 0 Then
                ' A zero Cost_Nr still passes the guard: ExtPrice 50 with cost 0 gives 1. A sale
                ' below cost gives a negative result: ExtPrice 50 with Cost_Nr 80 gives -30 / 50 =
                ' -0.6.
                Return ((ExtPrice - Cost_Nr) / ExtPrice).Value
            End If
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Never returns null and treats a missing Cost_Nr as 0. ExtPrice 100 with no cost gives 100.
    ''' No ExtPrice with Cost_Nr 30 falls to the Else branch and gives -30. Both missing gives 0.
    ''' </summary>
    Public ReadOnly Property Gross_Profit() As Decimal
        Get
            If ExtPrice.HasValue Then
                ' ExtPrice has a value on this branch and the subtracted cost is a plain Decimal,
                ' so the nullable difference always has a value and .Value cannot throw here.
                Return (ExtPrice - Cost_Nr.GetValueOrDefault()).Value
            Else
                ' With no ExtPrice the whole cost counts as a loss, so the result is zero or the
                ' negated cost.
                Return 0 - Cost_Nr.GetValueOrDefault()
            End If
        End Get
    End Property

    ''' <summary>
    ''' Joins the two names with a spaced dash, for example Main and Bin A give "Main - Bin A". The
    ''' &amp; operator reads a Nothing string as empty, so a missing warehouse name gives " - Bin A"
    ''' instead of throwing. Neither name setter notifies under this property's name.
    ''' </summary>
    Public ReadOnly Property Warehouse_Location_Name_TX() As String
        Get
            Return Warehouse_Name_TX & " - " & Location_Name_TX
        End Get
    End Property
    
    ' <summary>
    ' This is a temporary property needed in the view to create the Compare Pivot table dynamically
    ' </summary>
    Private _Time_Period_TX As String
    
    ''' <summary>
    ''' Unlike the data columns, this value and the two date helpers below are stored with no
    ''' NotifyPropertyChanged. They are left out of BeginEdit, CancelEdit, AcceptChanges,
    ''' LoadDataFromDto, GetDto and GetClone, so they do not survive a trip through a Dto or a
    ''' clone.
    ''' </summary>
    Public Property Time_Period_TX() As String
        Get
            Return _Time_Period_TX
        End Get
        Set(value As String)
            _Time_Period_TX = value
        End Set
    End Property

    ' <summary>
    ' This is a temporary property needed in the view to create the Compare Pivot table dynamically
    ' </summary>
    Private _WeekStartDate As DateTime

    ''' <summary>
    ''' The backing DateTime is a value type, so until something sets it this reads
    ''' DateTime.MinValue rather than Nothing. The setter stores any value without comparing it to
    ''' the current one.
    ''' </summary>
    Public Property WeekStartDate() As DateTime
        Get
            Return _WeekStartDate
        End Get
        Set(value As DateTime)
            _WeekStartDate = value
        End Set
    End Property

    ' <summary>
    ' This is a temporary property needed in the view to create the Compare Pivot table dynamically
    ' </summary>
    Private _MonthStartDate As DateTime

    ''' <summary>
    ''' Like WeekStartDate, this defaults to DateTime.MinValue and changes without any notification.
    ''' Bound consumers are therefore not told when it is reassigned.
    ''' </summary>
    Public Property MonthStartDate() As DateTime
        Get
            Return _MonthStartDate
        End Get
        Set(value As DateTime)
            _MonthStartDate = value
        End Set
    End Property

    ''' <summary>
    ''' Identity carried to and from the Dto. LoadDataFromDto copies it in, GetDto writes it back,
    ''' and GetClone gives the copy a new Guid. It has no Old or Org copy, so CancelEdit does not
    ''' restore it.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Holds the Dto last loaded or built. LoadDataFromDto keeps the incoming instance, and every
    ''' GetDto call replaces it with a new one, so after GetDto it no longer refers to the loaded
    ''' Dto.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_SalesWithLocation
    ''' <summary>
    ''' Current column values start here. Each one is read and written through its matching public
    ''' property, whose setter assigns and notifies only when the value actually changes.
    ''' </summary>
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_SKU_TX As String
    Private m_ExtPrice As System.Nullable(Of Decimal)
    Private m_Reg_Sell_Price_NR As System.Nullable(Of Decimal)
    Private m_Tax_YN As String
    ' <summary>
    ' This is needed in the View to support category report dynamically. When i split item report into category report then we will not need these
    ' </summary>
    Private m_Dept_ID As System.Nullable(Of Decimal)
    Private m_Category_ID As System.Nullable(Of Decimal)
    Private m_Sub_Category_ID As System.Nullable(Of Decimal)
    Private m_Account_Tx As String
    Private m_Dept As String
    Private m_Category As String
    Private m_SubCategory As String
    ''' <summary>
    ''' Current store, read and written through Store_ID. Like every column field, it has an Old and
    ''' an Org twin further down.
    ''' </summary>
    Private m_Store_ID As System.Nullable(Of Decimal)
    Private m_Void_YN As String
    Private m_Vendor_ID As System.Nullable(Of Decimal)
    Private m_Vendor_Name_TX As String
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Unit_Name_TX As String
    Private m_Name_TX As String
    Private m_Color_ID As System.Nullable(Of Decimal)
    Private m_Mfg_ID As System.Nullable(Of Decimal)
    Private m_ColorName As String
    Private m_Qty As System.Nullable(Of Decimal)
    Private m_Sale_DT As System.Nullable(Of DateTime)
    Private m_Custom As String
    ''' <summary>
    ''' Current cost, read by Margin and Gross_Profit on every access as well as through Cost_Nr.
    ''' </summary>
    Private m_Cost_Nr As System.Nullable(Of Decimal)
    Private m_Ref_Item_CD As String
    Private m_exclude_from_report_yn As String
    Private m_Sale_Dtl_DT As System.Nullable(Of DateTime)
    Private m_Inventory_Qty_NR As System.Nullable(Of Decimal)
    Private m_Reg_Num_NR As System.Nullable(Of Decimal)
    Private m_Ref_Cust_Group_ID As System.Nullable(Of Decimal)
    Private m_Cust_Group_Name_TX As String
    Private m_Lines As System.Nullable(Of Decimal)
    Private m_Modifiers_TX As String
    ''' <summary>
    ''' Current warehouse location id. The text shown by Warehouse_Location_Name_TX comes from the
    ''' two name fields that follow, not from this number.
    ''' </summary>
    Private m_Warehouse_Location As System.Nullable(Of Decimal)
    Private m_Location_Name_TX As String
    Private m_Warehouse_Name_TX As String
    ''' <summary>
    ''' Old copies start here. BeginEdit fills them when an edit opens and CancelEdit copies them
    ''' back. Outside an edit they still hold whatever the last BeginEdit captured, or Nothing if
    ''' none has run.
    ''' </summary>
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    Private m_OldSKU_TX As String
    Private m_OldExtPrice As System.Nullable(Of Decimal)
    Private m_OldReg_Sell_Price_NR As System.Nullable(Of Decimal)
    Private m_OldTax_YN As String
    Private m_OldDept_ID As System.Nullable(Of Decimal)
    Private m_OldCategory_ID As System.Nullable(Of Decimal)
    Private m_OldSub_Category_ID As System.Nullable(Of Decimal)
    Private m_OldAccount_Tx As String
    Private m_OldDept As String
    Private m_OldCategory As String
    Private m_OldSubCategory As String
    Private m_OldStore_ID As System.Nullable(Of Decimal)
    Private m_OldVoid_YN As String
    Private m_OldVendor_ID As System.Nullable(Of Decimal)
    Private m_OldVendor_Name_TX As String
    Private m_OldStyle_TX As String
    Private m_OldSize_TX As String
    Private m_OldUnit_Name_TX As String
    Private m_OldName_TX As String
    Private m_OldColor_ID As System.Nullable(Of Decimal)
    Private m_OldMfg_ID As System.Nullable(Of Decimal)
    Private m_OldColorName As String
    Private m_OldQty As System.Nullable(Of Decimal)
    Private m_OldSale_DT As System.Nullable(Of DateTime)
    Private m_OldCustom As String
    Private m_OldCost_Nr As System.Nullable(Of Decimal)
    Private m_OldRef_Item_CD As String
    Private m_Oldexclude_from_report_yn As String
    Private m_OldSale_Dtl_DT As System.Nullable(Of DateTime)
    Private m_OldInventory_Qty_NR As System.Nullable(Of Decimal)
    Private m_OldReg_Num_NR As System.Nullable(Of Decimal)
    Private m_OldRef_Cust_Group_ID As System.Nullable(Of Decimal)
    Private m_OldCust_Group_Name_TX As String
    Private m_OldLines As System.Nullable(Of Decimal)
    Private m_OldModifiers_TX As String
    Private m_OldWarehouse_Location As System.Nullable(Of Decimal)
    Private m_OldLocation_Name_TX As String
    Private m_OldWarehouse_Name_TX As String
    ''' <summary>
    ''' Org copies start here. AcceptChanges fills them (LoadDataFromDto calls it by default), and
    ''' the Original properties read them back. The field-by-field constructor leaves them at
    ''' Nothing.
    ''' </summary>
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    Private m_OrgSKU_TX As String
    Private m_OrgExtPrice As System.Nullable(Of Decimal)
    Private m_OrgReg_Sell_Price_NR As System.Nullable(Of Decimal)
    Private m_OrgTax_YN As String
    Private m_OrgDept_ID As System.Nullable(Of Decimal)
    Private m_OrgCategory_ID As System.Nullable(Of Decimal)
    Private m_OrgSub_Category_ID As System.Nullable(Of Decimal)
    Private m_OrgAccount_Tx As String
    Private m_OrgDept As String
    Private m_OrgCategory As String
    Private m_OrgSubCategory As String
    Private m_OrgStore_ID As System.Nullable(Of Decimal)
    Private m_OrgVoid_YN As String
    Private m_OrgVendor_ID As System.Nullable(Of Decimal)
    Private m_OrgVendor_Name_TX As String
    Private m_OrgStyle_TX As String
    Private m_OrgSize_TX As String
    Private m_OrgUnit_Name_TX As String
    Private m_OrgName_TX As String
    Private m_OrgColor_ID As System.Nullable(Of Decimal)
    Private m_OrgMfg_ID As System.Nullable(Of Decimal)
    Private m_OrgColorName As String
    Private m_OrgQty As System.Nullable(Of Decimal)
    Private m_OrgSale_DT As System.Nullable(Of DateTime)
    Private m_OrgCustom As String
    Private m_OrgCost_Nr As System.Nullable(Of Decimal)
    Private m_OrgRef_Item_CD As String
    Private m_Orgexclude_from_report_yn As String
    Private m_OrgSale_Dtl_DT As System.Nullable(Of DateTime)
    Private m_OrgInventory_Qty_NR As System.Nullable(Of Decimal)
    Private m_OrgReg_Num_NR As System.Nullable(Of Decimal)
    Private m_OrgRef_Cust_Group_ID As System.Nullable(Of Decimal)
    Private m_OrgCust_Group_Name_TX As String
    Private m_OrgLines As System.Nullable(Of Decimal)
    Private m_OrgModifiers_TX As String
    Private m_OrgWarehouse_Location As System.Nullable(Of Decimal)
    Private m_OrgLocation_Name_TX As String
    Private m_OrgWarehouse_Name_TX As String


    ' <summary>
    ' Default constructor for Element business object.
    ' </summary>
    Public Sub New()
        ' This constructor calls LoadNew. The field-by-field constructor below does not, and
        ' GetClone creates its copy through this one.
        LoadNew
    End Sub

    ' <summary>
    ' Constructor for Element business object.
    ' </summary>
    Public Sub New(ByVal nItem_ID As System.Nullable(Of Decimal), ByVal nSKU_TX As String, ByVal nExtPrice As System.Nullable(Of Decimal), ByVal nReg_Sell_Price_NR As System.Nullable(Of Decimal), ByVal nTax_YN As String, ByVal nDept_ID As System.Nullable(Of Decimal), ByVal nCategory_ID As System.Nullable(Of Decimal), ByVal nSub_Category_ID As System.Nullable(Of Decimal), ByVal nAccount_Tx As String, ByVal nDept As String, ByVal nCategory As String, ByVal nSubCategory As String, ByVal nStore_ID As System.Nullable(Of Decimal), ByVal nVoid_YN As String, ByVal nVendor_ID As System.Nullable(Of Decimal), ByVal nVendor_Name_TX As String, ByVal nStyle_TX As String, ByVal nSize_TX As String, ByVal nUnit_Name_TX As String, _
            ByVal nName_TX As String, ByVal nColor_ID As System.Nullable(Of Decimal), ByVal nMfg_ID As System.Nullable(Of Decimal), ByVal nColorName As String, ByVal nQty As System.Nullable(Of Decimal), ByVal nSale_DT As System.Nullable(Of DateTime), ByVal nCustom As String, ByVal nCost_Nr As System.Nullable(Of Decimal), ByVal nRef_Item_CD As String, ByVal nexclude_from_report_yn As String, ByVal nSale_Dtl_DT As System.Nullable(Of DateTime), ByVal nInventory_Qty_NR As System.Nullable(Of Decimal), _
            ByVal nReg_Num_NR As System.Nullable(Of Decimal), ByVal nRef_Cust_Group_ID As System.Nullable(Of Decimal), ByVal nCust_Group_Name_TX As String, ByVal nLines As System.Nullable(Of Decimal), ByVal nModifiers_TX As String, ByVal nWarehouse_Location As System.Nullable(Of Decimal), ByVal nLocation_Name_TX As String, ByVal nWarehouse_Name_TX As String)
        ' Assigns fields directly rather than through the setters. No NotifyPropertyChanged fires,
        ' and an empty string is kept as given, whereas the setters would skip it. The Org and Old
        ' copies stay Nothing until AcceptChanges or BeginEdit runs.
        m_Item_ID = nItem_ID
        m_SKU_TX = nSKU_TX
        m_ExtPrice = nExtPrice
        m_Reg_Sell_Price_NR = nReg_Sell_Price_NR
        m_Tax_YN = nTax_YN
        m_Dept_ID = nDept_ID
        m_Category_ID = nCategory_ID
        m_Sub_Category_ID = nSub_Category_ID
        m_Account_Tx = nAccount_Tx
        m_Dept = nDept
        m_Category = nCategory
        m_SubCategory = nSubCategory
        m_Store_ID = nStore_ID
        m_Void_YN = nVoid_YN
        m_Vendor_ID = nVendor_ID
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Style_TX = nStyle_TX
        m_Size_TX = nSize_TX
        m_Unit_Name_TX = nUnit_Name_TX
        m_Name_TX = nName_TX
        m_Color_ID = nColor_ID
        m_Mfg_ID = nMfg_ID
        m_ColorName = nColorName
        m_Qty = nQty
        m_Sale_DT = nSale_DT
        m_Custom = nCustom
        m_Cost_Nr = nCost_Nr
        m_Ref_Item_CD = nRef_Item_CD
        m_exclude_from_report_yn = nexclude_from_report_yn
        m_Sale_Dtl_DT = nSale_Dtl_DT
        m_Inventory_Qty_NR = nInventory_Qty_NR
        m_Reg_Num_NR = nReg_Num_NR
        m_Ref_Cust_Group_ID = nRef_Cust_Group_ID
        m_Cust_Group_Name_TX = nCust_Group_Name_TX
        m_Lines = nLines
        m_Modifiers_TX = nModifiers_TX
        m_Warehouse_Location = nWarehouse_Location
        m_Location_Name_TX = nLocation_Name_TX
        ' After this the Original properties still read Nothing, so a caller that needs them must
        ' call AcceptChanges itself.
        m_Warehouse_Name_TX = nWarehouse_Name_TX
    End Sub

    ' <summary>
    ' Reference to collection that contains Element object.
    ' </summary>
    Friend m_ParentList As V_SalesWithLocationCollection
    ''' <summary>
    ''' The collection this row belongs to. CancelEdit removes a new row from it, so while this is
    ''' Nothing a cancelled new row is not removed from anything. The backing field is Friend, so
    ''' code elsewhere in this assembly can set it without going through this property.
    ''' </summary>
    Public Property ParentList() As V_SalesWithLocationCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_SalesWithLocationCollection)
            m_ParentList = value
        End Set
    End Property

    ' <summary>
    ' Accepts all changes made since object was loaded, or last time AcceptChanges was called.
    ' </summary>
    Public Overrides Sub AcceptChanges()
        ' Copies every current column into its Org counterpart and then calls the base
        ' implementation. Afterwards each Original property equals its current property. DtoGUID
        ' and the three pivot helpers are not snapshotted.
        m_OrgItem_ID = m_Item_ID

        m_OrgSKU_TX = m_SKU_TX

        m_OrgExtPrice = m_ExtPrice

        m_OrgReg_Sell_Price_NR = m_Reg_Sell_Price_NR

        m_OrgTax_YN = m_Tax_YN

        m_OrgDept_ID = m_Dept_ID

        m_OrgCategory_ID = m_Category_ID

        m_OrgSub_Category_ID = m_Sub_Category_ID

        m_OrgAccount_Tx = m_Account_Tx

        m_OrgDept = m_Dept

        m_OrgCategory = m_Category

        m_OrgSubCategory = m_SubCategory

        m_OrgStore_ID = m_Store_ID

        m_OrgVoid_YN = m_Void_YN

        m_OrgVendor_ID = m_Vendor_ID

        m_OrgVendor_Name_TX = m_Vendor_Name_TX

        m_OrgStyle_TX = m_Style_TX

        m_OrgSize_TX = m_Size_TX

        m_OrgUnit_Name_TX = m_Unit_Name_TX

        m_OrgName_TX = m_Name_TX

        m_OrgColor_ID = m_Color_ID

        m_OrgMfg_ID = m_Mfg_ID

        m_OrgColorName = m_ColorName

        m_OrgQty = m_Qty

        m_OrgSale_DT = m_Sale_DT

        m_OrgCustom = m_Custom

        ' After this the OriginalCost_Nr value matches Cost_Nr. Margin and Gross_Profit still
        ' compute from the current cost, never from the Org copy.
        m_OrgCost_Nr = m_Cost_Nr

        m_OrgRef_Item_CD = m_Ref_Item_CD

        m_Orgexclude_from_report_yn = m_exclude_from_report_yn

        m_OrgSale_Dtl_DT = m_Sale_Dtl_DT

        m_OrgInventory_Qty_NR = m_Inventory_Qty_NR

        m_OrgReg_Num_NR = m_Reg_Num_NR

        m_OrgRef_Cust_Group_ID = m_Ref_Cust_Group_ID

        m_OrgCust_Group_Name_TX = m_Cust_Group_Name_TX

        m_OrgLines = m_Lines

        m_OrgModifiers_TX = m_Modifiers_TX

        m_OrgWarehouse_Location = m_Warehouse_Location

        m_OrgLocation_Name_TX = m_Location_Name_TX

        m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX

        MyBase.AcceptChanges()
    End Sub

    ' <summary>
    ' Tells the object to prepare for editing.
    ' </summary>
    Public Overrides Sub BeginEdit()
        ' Snapshots only when no edit is open, so a repeated BeginEdit keeps the first snapshot.
        ' For example: Qty 5, BeginEdit, set 7, BeginEdit, set 9, CancelEdit restores 5, not 7.
        If Not m_Editing Then
            m_OldItem_ID = m_Item_ID

            m_OldSKU_TX = m_SKU_TX

            m_OldExtPrice = m_ExtPrice

            m_OldReg_Sell_Price_NR = m_Reg_Sell_Price_NR

            m_OldTax_YN = m_Tax_YN

            m_OldDept_ID = m_Dept_ID

            m_OldCategory_ID = m_Category_ID

            m_OldSub_Category_ID = m_Sub_Category_ID

            m_OldAccount_Tx = m_Account_Tx

            m_OldDept = m_Dept

            m_OldCategory = m_Category

            m_OldSubCategory = m_SubCategory

            m_OldStore_ID = m_Store_ID

            m_OldVoid_YN = m_Void_YN

            m_OldVendor_ID = m_Vendor_ID

            m_OldVendor_Name_TX = m_Vendor_Name_TX

            m_OldStyle_TX = m_Style_TX

            m_OldSize_TX = m_Size_TX

            m_OldUnit_Name_TX = m_Unit_Name_TX

            m_OldName_TX = m_Name_TX

            m_OldColor_ID = m_Color_ID

            m_OldMfg_ID = m_Mfg_ID

            m_OldColorName = m_ColorName

            m_OldQty = m_Qty

            m_OldSale_DT = m_Sale_DT

            m_OldCustom = m_Custom

            m_OldCost_Nr = m_Cost_Nr

            m_OldRef_Item_CD = m_Ref_Item_CD

            m_Oldexclude_from_report_yn = m_exclude_from_report_yn

            m_OldSale_Dtl_DT = m_Sale_Dtl_DT

            m_OldInventory_Qty_NR = m_Inventory_Qty_NR

            m_OldReg_Num_NR = m_Reg_Num_NR

            m_OldRef_Cust_Group_ID = m_Ref_Cust_Group_ID

            m_OldCust_Group_Name_TX = m_Cust_Group_Name_TX

            m_OldLines = m_Lines

            m_OldModifiers_TX = m_Modifiers_TX

            m_OldWarehouse_Location = m_Warehouse_Location

            m_OldLocation_Name_TX = m_Location_Name_TX

            m_OldWarehouse_Name_TX = m_Warehouse_Name_TX

        End If

        ' Set on every call, including repeated ones that skipped the snapshot, so the edit stays
        ' open until CancelEdit clears it.
        m_Editing = True
    End Sub

    ' <summary>
    ' Discards changes since the last BeginEdit call.
    ' </summary>
    Public Overrides Sub CancelEdit()
        ' Restores only when an edit is open, so calling CancelEdit with no prior BeginEdit leaves
        ' the column values as they are. The restores write fields directly, so no
        ' NotifyPropertyChanged is raised for the reverted columns.
        If m_Editing Then
            m_Item_ID = m_OldItem_ID

            m_SKU_TX = m_OldSKU_TX

            m_ExtPrice = m_OldExtPrice

            m_Reg_Sell_Price_NR = m_OldReg_Sell_Price_NR

            m_Tax_YN = m_OldTax_YN

            m_Dept_ID = m_OldDept_ID

            m_Category_ID = m_OldCategory_ID

            m_Sub_Category_ID = m_OldSub_Category_ID

            m_Account_Tx = m_OldAccount_Tx

            m_Dept = m_OldDept

            m_Category = m_OldCategory

            m_SubCategory = m_OldSubCategory

            m_Store_ID = m_OldStore_ID

            m_Void_YN = m_OldVoid_YN

            m_Vendor_ID = m_OldVendor_ID

            m_Vendor_Name_TX = m_OldVendor_Name_TX

            m_Style_TX = m_OldStyle_TX

            m_Size_TX = m_OldSize_TX

            m_Unit_Name_TX = m_OldUnit_Name_TX

            m_Name_TX = m_OldName_TX

            m_Color_ID = m_OldColor_ID

            m_Mfg_ID = m_OldMfg_ID

            m_ColorName = m_OldColorName

            m_Qty = m_OldQty

            m_Sale_DT = m_OldSale_DT

            m_Custom = m_OldCustom

            m_Cost_Nr = m_OldCost_Nr

            m_Ref_Item_CD = m_OldRef_Item_CD

            m_exclude_from_report_yn = m_Oldexclude_from_report_yn

            m_Sale_Dtl_DT = m_OldSale_Dtl_DT

            m_Inventory_Qty_NR = m_OldInventory_Qty_NR

            m_Reg_Num_NR = m_OldReg_Num_NR

            m_Ref_Cust_Group_ID = m_OldRef_Cust_Group_ID

            m_Cust_Group_Name_TX = m_OldCust_Group_Name_TX

            m_Lines = m_OldLines

            m_Modifiers_TX = m_OldModifiers_TX

            m_Warehouse_Location = m_OldWarehouse_Location

            m_Location_Name_TX = m_OldLocation_Name_TX

            m_Warehouse_Name_TX = m_OldWarehouse_Name_TX

        End If

        ' This check sits outside the m_Editing test. A new row that has a ParentList is removed
        ' from that list on any CancelEdit call, even one with no open edit, and the removal
        ' happens after the values are restored.
        If m_NewObject AndAlso m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If

        ' Closes the edit, so the next BeginEdit takes a fresh snapshot of the current values.
        m_Editing = False
    End Sub

    ''' <summary>
    ''' Plain get and set with no change notification, no equality check and no edit tracking.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns Nothing or the stored value, the same result as returning the field. The
    ''' setter has three branches: null to value, value to null, and value to a different value.
    ''' Equal values, or two nulls, change nothing and raise no notification. Decimal equality
    ''' ignores scale, so 5.00 over 5 is not a change.
    ''' </summary>
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            If m_Item_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            If (value.HasValue And m_Item_ID.HasValue = False) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf (m_Item_ID.HasValue And value.HasValue = False) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf (value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not value.Equals(m_Item_ID)) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nothing and "" count as the same empty state, so moving between them does nothing: assigning
    ''' "" to a Nothing SKU_TX leaves it Nothing. Non-empty values are compared with String.Equals,
    ''' which is ordinal and case-sensitive, so "ab1" over "AB1" counts as a change and notifies.
    ''' </summary>
    Public Property SKU_TX() As String
        Get
            Return m_SKU_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_SKU_TX)) Then
                m_SKU_TX = value
                NotifyPropertyChanged("SKU_TX")
            ElseIf (Not String.IsNullOrEmpty(m_SKU_TX) And String.IsNullOrEmpty(value)) Then
                m_SKU_TX = value
                NotifyPropertyChanged("SKU_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_SKU_TX) AndAlso Not value.Equals(m_SKU_TX)) Then
                m_SKU_TX = value
                NotifyPropertyChanged("SKU_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same three-branch test as Item_ID: 12.50 over null notifies, null over 12.50 notifies, and
    ''' 12.50 over 12.5 does not. Margin and Gross_Profit read this value, but only the name
    ''' ExtPrice is passed to NotifyPropertyChanged.
    ''' </summary>
    Public Property ExtPrice() As System.Nullable(Of Decimal)
        Get
            If m_ExtPrice Is Nothing Then
                Return Nothing
            Else
                Return m_ExtPrice.Value
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            If (value.HasValue And m_ExtPrice.HasValue = False) Then
                m_ExtPrice = value
                NotifyPropertyChanged("ExtPrice")
            ElseIf (m_ExtPrice.HasValue And value.HasValue = False) Then
                m_ExtPrice = value
                NotifyPropertyChanged("ExtPrice")
            ElseIf (value.HasValue AndAlso m_ExtPrice.HasValue AndAlso Not value.Equals(m_ExtPrice)) Then
                m_ExtPrice = value
                NotifyPropertyChanged("ExtPrice")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same null-aware change test as ExtPrice. This price feeds neither Margin nor Gross_Profit,
    ''' which use ExtPrice and Cost_Nr only.
    ''' </summary>
    Public Property Reg_Sell_Price_NR() As System.Nullable(Of Decimal)
        Get
            If m_Reg_Sell_Price_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Reg_Sell_Price_NR.Value
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            If (value.HasValue And m_Reg_Sell_Price_NR.HasValue = False) Then
                m_Reg_Sell_Price_NR = value
                NotifyPropertyChanged("Reg_Sell_Price_NR")
            ElseIf (m_Reg_Sell_Price_NR.HasValue And value.HasValue = False) Then
                m_Reg_Sell_Price_NR = value
                NotifyPropertyChanged("Reg_Sell_Price_NR")
            ElseIf (value.HasValue AndAlso m_Reg_Sell_Price_NR.HasValue AndAlso Not value.Equals(m_Reg_Sell_Price_NR)) Then
                m_Reg_Sell_Price_NR = value
                NotifyPropertyChanged("Reg_Sell_Price_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same empty handling as SKU_TX: "" onto a Nothing Tax_YN keeps Nothing and raises nothing.
    ''' "y" over "Y" is a change, because the comparison is case-sensitive.
    ''' </summary>
    Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Tax_YN)) Then
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Tax_YN) And String.IsNullOrEmpty(value)) Then
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Tax_YN) AndAlso Not value.Equals(m_Tax_YN)) Then
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            End If
        End Set
    End Property
    ' <summary>
    ' This is needed in the View to support category report dynamically. When i split item report into category report then we will not need these
    ' </summary>
    Public Property Dept_ID() As System.Nullable(Of Decimal)
        Get
            If m_Dept_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Dept_ID.Value
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            If (value.HasValue And m_Dept_ID.HasValue = False) Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf (m_Dept_ID.HasValue And value.HasValue = False) Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf (value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not value.Equals(m_Dept_ID)) Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Writing the same Category_ID value twice in a row notifies at most once, because the second
    ''' write matches the stored value and takes none of the three branches.
    ''' </summary>
    Public Property Category_ID() As System.Nullable(Of Decimal)
        Get
            If m_Category_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Category_ID.Value
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            If (value.HasValue And m_Category_ID.HasValue = False) Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf (m_Category_ID.HasValue And value.HasValue = False) Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf (value.HasValue AndAlso m_Category_ID.HasValue AndAlso Not value.Equals(m_Category_ID)) Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same pattern. The id is independent of the SubCategory text: changing one does not touch the
    ''' other.
    ''' </summary>
    Public Property Sub_Category_ID() As System.Nullable(Of Decimal)
        Get
            If m_Sub_Category_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Sub_Category_ID.Value
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            If (value.HasValue And m_Sub_Category_ID.HasValue = False) Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf (m_Sub_Category_ID.HasValue And value.HasValue = False) Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf (value.HasValue AndAlso m_Sub_Category_ID.HasValue AndAlso Not value.Equals(m_Sub_Category_ID)) Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A null or empty value clears a non-empty Account_Tx and notifies. An empty value over an
    ''' already empty field is ignored.
    ''' </summary>
    Public Property Account_Tx() As String
        Get
            Return m_Account_Tx
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Account_Tx)) Then
                m_Account_Tx = value
                NotifyPropertyChanged("Account_Tx")
            ElseIf (Not String.IsNullOrEmpty(m_Account_Tx) And String.IsNullOrEmpty(value)) Then
                m_Account_Tx = value
                NotifyPropertyChanged("Account_Tx")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Account_Tx) AndAlso Not value.Equals(m_Account_Tx)) Then
                m_Account_Tx = value
                NotifyPropertyChanged("Account_Tx")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text counterpart to Dept_ID, held separately. Setting Dept leaves Dept_ID untouched, so the
    ''' two can disagree if only one is assigned.
    ''' </summary>
    Public Property Dept() As String
        Get
            Return m_Dept
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Dept)) Then
                m_Dept = value
                NotifyPropertyChanged("Dept")
            ElseIf (Not String.IsNullOrEmpty(m_Dept) And String.IsNullOrEmpty(value)) Then
                m_Dept = value
                NotifyPropertyChanged("Dept")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Dept) AndAlso Not value.Equals(m_Dept)) Then
                m_Dept = value
                NotifyPropertyChanged("Dept")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string rules. "Shoes" over "shoes" notifies, while "" over Nothing does not.
    ''' </summary>
    Public Property Category() As String
        Get
            Return m_Category
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Category)) Then
                m_Category = value
                NotifyPropertyChanged("Category")
            ElseIf (Not String.IsNullOrEmpty(m_Category) And String.IsNullOrEmpty(value)) Then
                m_Category = value
                NotifyPropertyChanged("Category")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Category) AndAlso Not value.Equals(m_Category)) Then
                m_Category = value
                NotifyPropertyChanged("Category")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string rules. Clearing a non-empty SubCategory with either Nothing or "" stores exactly
    ''' what was passed.
    ''' </summary>
    Public Property SubCategory() As String
        Get
            Return m_SubCategory
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_SubCategory)) Then
                m_SubCategory = value
                NotifyPropertyChanged("SubCategory")
            ElseIf (Not String.IsNullOrEmpty(m_SubCategory) And String.IsNullOrEmpty(value)) Then
                m_SubCategory = value
                NotifyPropertyChanged("SubCategory")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_SubCategory) AndAlso Not value.Equals(m_SubCategory)) Then
                m_SubCategory = value
                NotifyPropertyChanged("SubCategory")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same null-aware Decimal test. Store 2 over null notifies, and 2 over 2.0 does not, since the
    ''' Decimal values compare equal.
    ''' </summary>
    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            If m_Store_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Store_ID.Value
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            If (value.HasValue And m_Store_ID.HasValue = False) Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf (m_Store_ID.HasValue And value.HasValue = False) Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf (value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID)) Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string rules. Trailing spaces count, so "N " over "N" is a change.
    ''' </summary>
    Public Property Void_YN() As String
        Get
            Return m_Void_YN
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Void_YN)) Then
                m_Void_YN = value
                NotifyPropertyChanged("Void_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Void_YN) And String.IsNullOrEmpty(value)) Then
                m_Void_YN = value
                NotifyPropertyChanged("Void_YN")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Void_YN) AndAlso Not value.Equals(m_Void_YN)) Then
                m_Void_YN = value
                NotifyPropertyChanged("Void_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same null-aware Decimal test as the other ids. The setter does not check Vendor_Name_TX.
    ''' </summary>
    Public Property Vendor_ID() As System.Nullable(Of Decimal)
        Get
            If m_Vendor_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Vendor_ID.Value
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            If (value.HasValue And m_Vendor_ID.HasValue = False) Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf (m_Vendor_ID.HasValue And value.HasValue = False) Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf (value.HasValue AndAlso m_Vendor_ID.HasValue AndAlso Not value.Equals(m_Vendor_ID)) Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string rules. A change notifies only with the name Vendor_Name_TX.
    ''' </summary>
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Name_TX)) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(value)) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso Not value.Equals(m_Vendor_Name_TX)) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string rules. An empty style coming from a Dto does not overwrite an empty field, so
    ''' Nothing stays Nothing.
    ''' </summary>
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Style_TX)) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(value)) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso Not value.Equals(m_Style_TX)) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string rules. "M" over "m" notifies because the comparison is case-sensitive.
    ''' </summary>
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Size_TX)) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(value)) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Not value.Equals(m_Size_TX)) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string rules, applied independently of the numeric Qty.
    ''' </summary>
    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Unit_Name_TX)) Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Unit_Name_TX) And String.IsNullOrEmpty(value)) Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Unit_Name_TX) AndAlso Not value.Equals(m_Unit_Name_TX)) Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string rules. Reassigning the identical name raises no notification.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX)) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value)) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX)) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same null-aware Decimal test. The setter does not touch ColorName.
    ''' </summary>
    Public Property Color_ID() As System.Nullable(Of Decimal)
        Get
            If m_Color_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Color_ID.Value
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            If (value.HasValue And m_Color_ID.HasValue = False) Then
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            ElseIf (m_Color_ID.HasValue And value.HasValue = False) Then
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            ElseIf (value.HasValue AndAlso m_Color_ID.HasValue AndAlso Not value.Equals(m_Color_ID)) Then
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same null-aware Decimal test. Clearing it with Nothing notifies only when it held a value.
    ''' </summary>
    Public Property Mfg_ID() As System.Nullable(Of Decimal)
        Get
            If m_Mfg_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Mfg_ID.Value
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            If (value.HasValue And m_Mfg_ID.HasValue = False) Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf (m_Mfg_ID.HasValue And value.HasValue = False) Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf (value.HasValue AndAlso m_Mfg_ID.HasValue AndAlso Not value.Equals(m_Mfg_ID)) Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string rules. A value that differs from Color_ID's meaning is not detected here, since
    ''' the two are set separately.
    ''' </summary>
    Public Property ColorName() As String
        Get
            Return m_ColorName
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_ColorName)) Then
                m_ColorName = value
                NotifyPropertyChanged("ColorName")
            ElseIf (Not String.IsNullOrEmpty(m_ColorName) And String.IsNullOrEmpty(value)) Then
                m_ColorName = value
                NotifyPropertyChanged("ColorName")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_ColorName) AndAlso Not value.Equals(m_ColorName)) Then
                m_ColorName = value
                NotifyPropertyChanged("ColorName")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same null-aware Decimal test. Qty takes no part in Margin or Gross_Profit, which work from
    ''' ExtPrice and Cost_Nr alone.
    ''' </summary>
    Public Property Qty() As System.Nullable(Of Decimal)
        Get
            If m_Qty Is Nothing Then
                Return Nothing
            Else
                Return m_Qty.Value
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            If (value.HasValue And m_Qty.HasValue = False) Then
                m_Qty = value
                NotifyPropertyChanged("Qty")
            ElseIf (m_Qty.HasValue And value.HasValue = False) Then
                m_Qty = value
                NotifyPropertyChanged("Qty")
            ElseIf (value.HasValue AndAlso m_Qty.HasValue AndAlso Not value.Equals(m_Qty)) Then
                m_Qty = value
                NotifyPropertyChanged("Qty")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same three-branch test on a nullable DateTime. DateTime equality compares ticks only, so two
    ''' values at the same instant but with different Kind count as equal and raise no notification.
    ''' </summary>
    Public Property Sale_DT() As System.Nullable(Of DateTime)
        Get
            If m_Sale_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Sale_DT.Value
            End If
        End Get
        Set(value As System.Nullable(Of DateTime))
            If (value.HasValue And m_Sale_DT.HasValue = False) Then
                m_Sale_DT = value
                NotifyPropertyChanged("Sale_DT")
            ElseIf (m_Sale_DT.HasValue And value.HasValue = False) Then
                m_Sale_DT = value
                NotifyPropertyChanged("Sale_DT")
            ElseIf (value.HasValue AndAlso m_Sale_DT.HasValue AndAlso Not value.Equals(m_Sale_DT)) Then
                m_Sale_DT = value
                NotifyPropertyChanged("Sale_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string rules. An empty Custom value from a load does not replace Nothing.
    ''' </summary>
    Public Property Custom() As String
        Get
            Return m_Custom
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Custom)) Then
                m_Custom = value
                NotifyPropertyChanged("Custom")
            ElseIf (Not String.IsNullOrEmpty(m_Custom) And String.IsNullOrEmpty(value)) Then
                m_Custom = value
                NotifyPropertyChanged("Custom")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Custom) AndAlso Not value.Equals(m_Custom)) Then
                m_Custom = value
                NotifyPropertyChanged("Custom")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same null-aware Decimal test. A change is reflected in Margin and Gross_Profit on their next
    ''' read, but NotifyPropertyChanged is raised only for Cost_Nr.
    ''' </summary>
    Public Property Cost_Nr() As System.Nullable(Of Decimal)
        Get
            If m_Cost_Nr Is Nothing Then
                Return Nothing
            Else
                Return m_Cost_Nr.Value
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            If (value.HasValue And m_Cost_Nr.HasValue = False) Then
                m_Cost_Nr = value
                NotifyPropertyChanged("Cost_Nr")
            ElseIf (m_Cost_Nr.HasValue And value.HasValue = False) Then
                m_Cost_Nr = value
                NotifyPropertyChanged("Cost_Nr")
            ElseIf (value.HasValue AndAlso m_Cost_Nr.HasValue AndAlso Not value.Equals(m_Cost_Nr)) Then
                m_Cost_Nr = value
                NotifyPropertyChanged("Cost_Nr")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string rules. Case changes count as changes.
    ''' </summary>
    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Item_CD)) Then
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Item_CD) And String.IsNullOrEmpty(value)) Then
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Item_CD) AndAlso Not value.Equals(m_Ref_Item_CD)) Then
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string rules as the other text columns. "" over Nothing is ignored, and "Y" over "y"
    ''' notifies.
    ''' </summary>
    Public Property exclude_from_report_yn() As String
        Get
            Return m_exclude_from_report_yn
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_exclude_from_report_yn)) Then
                m_exclude_from_report_yn = value
                NotifyPropertyChanged("exclude_from_report_yn")
            ElseIf (Not String.IsNullOrEmpty(m_exclude_from_report_yn) And String.IsNullOrEmpty(value)) Then
                m_exclude_from_report_yn = value
                NotifyPropertyChanged("exclude_from_report_yn")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_exclude_from_report_yn) AndAlso Not value.Equals(m_exclude_from_report_yn)) Then
                m_exclude_from_report_yn = value
                NotifyPropertyChanged("exclude_from_report_yn")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same DateTime rules as Sale_DT, kept separately from it. Setting one does not change the
    ''' other.
    ''' </summary>
    Public Property Sale_Dtl_DT() As System.Nullable(Of DateTime)
        Get
            If m_Sale_Dtl_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Sale_Dtl_DT.Value
            End If
        End Get
        Set(value As System.Nullable(Of DateTime))
            If (value.HasValue And m_Sale_Dtl_DT.HasValue = False) Then
                m_Sale_Dtl_DT = value
                NotifyPropertyChanged("Sale_Dtl_DT")
            ElseIf (m_Sale_Dtl_DT.HasValue And value.HasValue = False) Then
                m_Sale_Dtl_DT = value
                NotifyPropertyChanged("Sale_Dtl_DT")
            ElseIf (value.HasValue AndAlso m_Sale_Dtl_DT.HasValue AndAlso Not value.Equals(m_Sale_Dtl_DT)) Then
                m_Sale_Dtl_DT = value
                NotifyPropertyChanged("Sale_Dtl_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same null-aware Decimal test. 0 over null is a change and notifies, because null and zero
    ''' are distinct.
    ''' </summary>
    Public Property Inventory_Qty_NR() As System.Nullable(Of Decimal)
        Get
            If m_Inventory_Qty_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Inventory_Qty_NR.Value
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            If (value.HasValue And m_Inventory_Qty_NR.HasValue = False) Then
                m_Inventory_Qty_NR = value
                NotifyPropertyChanged("Inventory_Qty_NR")
            ElseIf (m_Inventory_Qty_NR.HasValue And value.HasValue = False) Then
                m_Inventory_Qty_NR = value
                NotifyPropertyChanged("Inventory_Qty_NR")
            ElseIf (value.HasValue AndAlso m_Inventory_Qty_NR.HasValue AndAlso Not value.Equals(m_Inventory_Qty_NR)) Then
                m_Inventory_Qty_NR = value
                NotifyPropertyChanged("Inventory_Qty_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same null-aware Decimal test. 1 over 1.0 is not a change.
    ''' </summary>
    Public Property Reg_Num_NR() As System.Nullable(Of Decimal)
        Get
            If m_Reg_Num_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Reg_Num_NR.Value
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            If (value.HasValue And m_Reg_Num_NR.HasValue = False) Then
                m_Reg_Num_NR = value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf (m_Reg_Num_NR.HasValue And value.HasValue = False) Then
                m_Reg_Num_NR = value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf (value.HasValue AndAlso m_Reg_Num_NR.HasValue AndAlso Not value.Equals(m_Reg_Num_NR)) Then
                m_Reg_Num_NR = value
                NotifyPropertyChanged("Reg_Num_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same null-aware Decimal test. It is independent of Cust_Group_Name_TX, which has its own
    ''' setter.
    ''' </summary>
    Public Property Ref_Cust_Group_ID() As System.Nullable(Of Decimal)
        Get
            If m_Ref_Cust_Group_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Ref_Cust_Group_ID.Value
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            If (value.HasValue And m_Ref_Cust_Group_ID.HasValue = False) Then
                m_Ref_Cust_Group_ID = value
                NotifyPropertyChanged("Ref_Cust_Group_ID")
            ElseIf (m_Ref_Cust_Group_ID.HasValue And value.HasValue = False) Then
                m_Ref_Cust_Group_ID = value
                NotifyPropertyChanged("Ref_Cust_Group_ID")
            ElseIf (value.HasValue AndAlso m_Ref_Cust_Group_ID.HasValue AndAlso Not value.Equals(m_Ref_Cust_Group_ID)) Then
                m_Ref_Cust_Group_ID = value
                NotifyPropertyChanged("Ref_Cust_Group_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string rules. Clearing it to "" notifies only if it held text.
    ''' </summary>
    Public Property Cust_Group_Name_TX() As String
        Get
            Return m_Cust_Group_Name_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Cust_Group_Name_TX)) Then
                m_Cust_Group_Name_TX = value
                NotifyPropertyChanged("Cust_Group_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Cust_Group_Name_TX) And String.IsNullOrEmpty(value)) Then
                m_Cust_Group_Name_TX = value
                NotifyPropertyChanged("Cust_Group_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Cust_Group_Name_TX) AndAlso Not value.Equals(m_Cust_Group_Name_TX)) Then
                m_Cust_Group_Name_TX = value
                NotifyPropertyChanged("Cust_Group_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same null-aware Decimal test. Setting 0 where it was null notifies, and setting 0 again does
    ''' not.
    ''' </summary>
    Public Property Lines() As System.Nullable(Of Decimal)
        Get
            If m_Lines Is Nothing Then
                Return Nothing
            Else
                Return m_Lines.Value
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            If (value.HasValue And m_Lines.HasValue = False) Then
                m_Lines = value
                NotifyPropertyChanged("Lines")
            ElseIf (m_Lines.HasValue And value.HasValue = False) Then
                m_Lines = value
                NotifyPropertyChanged("Lines")
            ElseIf (value.HasValue AndAlso m_Lines.HasValue AndAlso Not value.Equals(m_Lines)) Then
                m_Lines = value
                NotifyPropertyChanged("Lines")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string rules. A value differing only in letter case is stored and notified.
    ''' </summary>
    Public Property Modifiers_TX() As String
        Get
            Return m_Modifiers_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Modifiers_TX)) Then
                m_Modifiers_TX = value
                NotifyPropertyChanged("Modifiers_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Modifiers_TX) And String.IsNullOrEmpty(value)) Then
                m_Modifiers_TX = value
                NotifyPropertyChanged("Modifiers_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Modifiers_TX) AndAlso Not value.Equals(m_Modifiers_TX)) Then
                m_Modifiers_TX = value
                NotifyPropertyChanged("Modifiers_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same null-aware Decimal test. It has no effect on Warehouse_Location_Name_TX, which is built
    ''' from the two name columns.
    ''' </summary>
    Public Property Warehouse_Location() As System.Nullable(Of Decimal)
        Get
            If m_Warehouse_Location Is Nothing Then
                Return Nothing
            Else
                Return m_Warehouse_Location.Value
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            If (value.HasValue And m_Warehouse_Location.HasValue = False) Then
                m_Warehouse_Location = value
                NotifyPropertyChanged("Warehouse_Location")
            ElseIf (m_Warehouse_Location.HasValue And value.HasValue = False) Then
                m_Warehouse_Location = value
                NotifyPropertyChanged("Warehouse_Location")
            ElseIf (value.HasValue AndAlso m_Warehouse_Location.HasValue AndAlso Not value.Equals(m_Warehouse_Location)) Then
                m_Warehouse_Location = value
                NotifyPropertyChanged("Warehouse_Location")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Feeds the right side of Warehouse_Location_Name_TX. A change notifies only with the name
    ''' Location_Name_TX, not with the combined property's name.
    ''' </summary>
    Public Property Location_Name_TX() As String
        Get
            Return m_Location_Name_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Location_Name_TX)) Then
                m_Location_Name_TX = value
                NotifyPropertyChanged("Location_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Location_Name_TX) And String.IsNullOrEmpty(value)) Then
                m_Location_Name_TX = value
                NotifyPropertyChanged("Location_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Location_Name_TX) AndAlso Not value.Equals(m_Location_Name_TX)) Then
                m_Location_Name_TX = value
                NotifyPropertyChanged("Location_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Feeds the left side of Warehouse_Location_Name_TX. As with Location_Name_TX, "" over Nothing
    ''' leaves Nothing, which the combined property still shows as empty.
    ''' </summary>
    Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Warehouse_Name_TX)) Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Warehouse_Name_TX) And String.IsNullOrEmpty(value)) Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Warehouse_Name_TX) AndAlso Not value.Equals(m_Warehouse_Name_TX)) Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Value captured by the last AcceptChanges, or Nothing if none has run. BeginEdit and
    ''' CancelEdit do not change it.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get 
            Return m_OrgItem_ID
        End Get
    End Property
    ''' <summary>
    ''' Differs from SKU_TX after edits since the last AcceptChanges, or after LoadDataFromDto with
    ''' Accept set to False.
    ''' </summary>
    Public ReadOnly Property OriginalSKU_TX() As String
        Get 
            Return m_OrgSKU_TX
        End Get
    End Property
    ''' <summary>
    ''' Snapshot of ExtPrice at the last accept. Margin and Gross_Profit do not read it.
    ''' </summary>
    Public ReadOnly Property OriginalExtPrice() As System.Nullable(Of Decimal)
        Get 
            Return m_OrgExtPrice
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Reg_Sell_Price_NR. It stays Nothing after the field-by-field
    ''' constructor.
    ''' </summary>
    Public ReadOnly Property OriginalReg_Sell_Price_NR() As System.Nullable(Of Decimal)
        Get 
            Return m_OrgReg_Sell_Price_NR
        End Get
    End Property
    ''' <summary>
    ''' Copied straight from the field, so an empty string given to the constructor survives here as
    ''' "".
    ''' </summary>
    Public ReadOnly Property OriginalTax_YN() As String
        Get 
            Return m_OrgTax_YN
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Dept_ID, read-only with no setter.
    ''' </summary>
    Public ReadOnly Property OriginalDept_ID() As System.Nullable(Of Decimal)
        Get 
            Return m_OrgDept_ID
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Category_ID. Comparing it with Category_ID shows an unaccepted change.
    ''' </summary>
    Public ReadOnly Property OriginalCategory_ID() As System.Nullable(Of Decimal)
        Get 
            Return m_OrgCategory_ID
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Sub_Category_ID.
    ''' </summary>
    Public ReadOnly Property OriginalSub_Category_ID() As System.Nullable(Of Decimal)
        Get 
            Return m_OrgSub_Category_ID
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Account_Tx.
    ''' </summary>
    Public ReadOnly Property OriginalAccount_Tx() As String
        Get 
            Return m_OrgAccount_Tx
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of the Dept text, kept separately from OriginalDept_ID.
    ''' </summary>
    Public ReadOnly Property OriginalDept() As String
        Get 
            Return m_OrgDept
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Category.
    ''' </summary>
    Public ReadOnly Property OriginalCategory() As String
        Get 
            Return m_OrgCategory
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of SubCategory.
    ''' </summary>
    Public ReadOnly Property OriginalSubCategory() As String
        Get 
            Return m_OrgSubCategory
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Store_ID. Nothing before the first AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
        Get 
            Return m_OrgStore_ID
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Void_YN.
    ''' </summary>
    Public ReadOnly Property OriginalVoid_YN() As String
        Get 
            Return m_OrgVoid_YN
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Vendor_ID.
    ''' </summary>
    Public ReadOnly Property OriginalVendor_ID() As System.Nullable(Of Decimal)
        Get 
            Return m_OrgVendor_ID
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Vendor_Name_TX.
    ''' </summary>
    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get 
            Return m_OrgVendor_Name_TX
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Style_TX.
    ''' </summary>
    Public ReadOnly Property OriginalStyle_TX() As String
        Get 
            Return m_OrgStyle_TX
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Size_TX.
    ''' </summary>
    Public ReadOnly Property OriginalSize_TX() As String
        Get 
            Return m_OrgSize_TX
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Unit_Name_TX.
    ''' </summary>
    Public ReadOnly Property OriginalUnit_Name_TX() As String
        Get 
            Return m_OrgUnit_Name_TX
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Name_TX.
    ''' </summary>
    Public ReadOnly Property OriginalName_TX() As String
        Get 
            Return m_OrgName_TX
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Color_ID.
    ''' </summary>
    Public ReadOnly Property OriginalColor_ID() As System.Nullable(Of Decimal)
        Get 
            Return m_OrgColor_ID
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Mfg_ID.
    ''' </summary>
    Public ReadOnly Property OriginalMfg_ID() As System.Nullable(Of Decimal)
        Get 
            Return m_OrgMfg_ID
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of ColorName.
    ''' </summary>
    Public ReadOnly Property OriginalColorName() As String
        Get 
            Return m_OrgColorName
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Qty. Qty 4 loaded and accepted, then set to 6, gives 4 here and 6 from
    ''' Qty.
    ''' </summary>
    Public ReadOnly Property OriginalQty() As System.Nullable(Of Decimal)
        Get 
            Return m_OrgQty
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Sale_DT.
    ''' </summary>
    Public ReadOnly Property OriginalSale_DT() As System.Nullable(Of DateTime)
        Get 
            Return m_OrgSale_DT
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Custom.
    ''' </summary>
    Public ReadOnly Property OriginalCustom() As String
        Get 
            Return m_OrgCustom
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Cost_Nr. The profit properties use the current cost instead.
    ''' </summary>
    Public ReadOnly Property OriginalCost_Nr() As System.Nullable(Of Decimal)
        Get 
            Return m_OrgCost_Nr
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Ref_Item_CD.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Item_CD() As String
        Get 
            Return m_OrgRef_Item_CD
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of exclude_from_report_yn.
    ''' </summary>
    Public ReadOnly Property Originalexclude_from_report_yn() As String
        Get 
            Return m_Orgexclude_from_report_yn
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Sale_Dtl_DT.
    ''' </summary>
    Public ReadOnly Property OriginalSale_Dtl_DT() As System.Nullable(Of DateTime)
        Get 
            Return m_OrgSale_Dtl_DT
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Inventory_Qty_NR.
    ''' </summary>
    Public ReadOnly Property OriginalInventory_Qty_NR() As System.Nullable(Of Decimal)
        Get 
            Return m_OrgInventory_Qty_NR
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Reg_Num_NR.
    ''' </summary>
    Public ReadOnly Property OriginalReg_Num_NR() As System.Nullable(Of Decimal)
        Get 
            Return m_OrgReg_Num_NR
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Ref_Cust_Group_ID.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Cust_Group_ID() As System.Nullable(Of Decimal)
        Get 
            Return m_OrgRef_Cust_Group_ID
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Cust_Group_Name_TX.
    ''' </summary>
    Public ReadOnly Property OriginalCust_Group_Name_TX() As String
        Get 
            Return m_OrgCust_Group_Name_TX
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Lines.
    ''' </summary>
    Public ReadOnly Property OriginalLines() As System.Nullable(Of Decimal)
        Get 
            Return m_OrgLines
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Modifiers_TX.
    ''' </summary>
    Public ReadOnly Property OriginalModifiers_TX() As String
        Get 
            Return m_OrgModifiers_TX
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Warehouse_Location.
    ''' </summary>
    Public ReadOnly Property OriginalWarehouse_Location() As System.Nullable(Of Decimal)
        Get 
            Return m_OrgWarehouse_Location
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Location_Name_TX. There is no Original form of the combined
    ''' Warehouse_Location_Name_TX.
    ''' </summary>
    Public ReadOnly Property OriginalLocation_Name_TX() As String
        Get 
            Return m_OrgLocation_Name_TX
        End Get
    End Property
    ''' <summary>
    ''' Accepted snapshot of Warehouse_Name_TX.
    ''' </summary>
    Public ReadOnly Property OriginalWarehouse_Name_TX() As String
        Get 
            Return m_OrgWarehouse_Name_TX
        End Get
    End Property

    ''' <summary>
    ''' Always Nothing. The only per-instance identifier this class carries is DtoGUID.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Nothing
        End Get
    End Property

    ' <summary>
    ' Loads object data from Dto object.
    ' </summary>
    Public Overloads Sub LoadDataFromDto(dto As dtoV_SalesWithLocation)
        ' Loads and then accepts, so afterwards every Original property matches the loaded value.
        LoadDataFromDto(dto, True)
    End Sub
    Public Overloads Sub LoadDataFromDto(dto As dtoV_SalesWithLocation, ByVal Accept As Boolean)
        ' StartDataLoad and EndDataLoad bracket the property writes. A null dto is stored in m_Dto
        ' and then throws NullReferenceException on the first dto read, after StartDataLoad has
        ' run but before EndDataLoad.
        StartDataLoad()

        ' Store reference to Dto object
        m_Dto = dto

        DtoGUID = dto.DtoGUID
        ' IsDeleted is taken from the Dto. IsInserted and HasChanges are not.
        IsDeleted = dto.IsDeleted


        ' Update values for object
        Item_ID = dto.Item_ID

        ' Writes go through the setters, so their rules apply. An empty string from the Dto does
        ' not replace a Nothing field, while a null or empty value does clear a non-empty one.
        SKU_TX = dto.SKU_TX

        ExtPrice = dto.ExtPrice

        Reg_Sell_Price_NR = dto.Reg_Sell_Price_NR

        Tax_YN = dto.Tax_YN

        Dept_ID = dto.Dept_ID

        Category_ID = dto.Category_ID

        Sub_Category_ID = dto.Sub_Category_ID

        Account_Tx = dto.Account_Tx

        Dept = dto.Dept

        Category = dto.Category

        SubCategory = dto.SubCategory

        Store_ID = dto.Store_ID

        Void_YN = dto.Void_YN

        Vendor_ID = dto.Vendor_ID

        Vendor_Name_TX = dto.Vendor_Name_TX

        Style_TX = dto.Style_TX

        Size_TX = dto.Size_TX

        Unit_Name_TX = dto.Unit_Name_TX

        Name_TX = dto.Name_TX

        Color_ID = dto.Color_ID

        Mfg_ID = dto.Mfg_ID

        ColorName = dto.ColorName

        Qty = dto.Qty

        Sale_DT = dto.Sale_DT

        Custom = dto.Custom

        ' From this point Margin and Gross_Profit reflect the loaded ExtPrice and cost.
        Cost_Nr = dto.Cost_Nr

        Ref_Item_CD = dto.Ref_Item_CD

        exclude_from_report_yn = dto.exclude_from_report_yn

        Sale_Dtl_DT = dto.Sale_Dtl_DT

        Inventory_Qty_NR = dto.Inventory_Qty_NR

        Reg_Num_NR = dto.Reg_Num_NR

        Ref_Cust_Group_ID = dto.Ref_Cust_Group_ID

        Cust_Group_Name_TX = dto.Cust_Group_Name_TX

        Lines = dto.Lines

        Modifiers_TX = dto.Modifiers_TX

        Warehouse_Location = dto.Warehouse_Location

        Location_Name_TX = dto.Location_Name_TX

        Warehouse_Name_TX = dto.Warehouse_Name_TX

        ' Called before AcceptChanges and LoadDataInChildDtos, so both run after the StartDataLoad
        ' bracket is closed.
        EndDataLoad()
        ' With Accept set to False the Org copies keep their earlier values, so the Original
        ' properties can be compared with what was just loaded.
        If Accept Then AcceptChanges()
        ' Runs last on every load, whether or not Accept is True.
        LoadDataInChildDtos()


    End Sub

    ' <summary>
    ' Returns a Dto object for all the data from this object.
    ' </summary>
    Public Function GetDto() As dtoV_SalesWithLocation
        ' Update values for object
        m_Dto = New dtoV_SalesWithLocation
        ' Every call builds a new Dto and stores it in m_Dto, so a Dto returned earlier is not
        ' updated by later calls.
        m_Dto.DtoGUID = DtoGUID


        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes priority: an inserted row sets only IsInserted, not HasChanges, even if
        ' it has changes. Otherwise HasChanges is written only when true, leaving whatever the new
        ' Dto starts with.
        If IsInserted Then
            m_Dto.IsInserted = True
        Else
            If HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If


        ' Values are read through the getters, which return the stored values unchanged. The Org
        ' copies and the three pivot helpers are not written to the Dto.
        m_Dto.Item_ID = Item_ID

        m_Dto.SKU_TX = SKU_TX

        m_Dto.ExtPrice = ExtPrice

        m_Dto.Reg_Sell_Price_NR = Reg_Sell_Price_NR

        m_Dto.Tax_YN = Tax_YN

        m_Dto.Dept_ID = Dept_ID

        m_Dto.Category_ID = Category_ID

        m_Dto.Sub_Category_ID = Sub_Category_ID

        m_Dto.Account_Tx = Account_Tx

        m_Dto.Dept = Dept

        m_Dto.Category = Category

        m_Dto.SubCategory = SubCategory

        m_Dto.Store_ID = Store_ID

        m_Dto.Void_YN = Void_YN

        m_Dto.Vendor_ID = Vendor_ID

        m_Dto.Vendor_Name_TX = Vendor_Name_TX

        m_Dto.Style_TX = Style_TX

        m_Dto.Size_TX = Size_TX

        m_Dto.Unit_Name_TX = Unit_Name_TX

        m_Dto.Name_TX = Name_TX

        m_Dto.Color_ID = Color_ID

        m_Dto.Mfg_ID = Mfg_ID

        m_Dto.ColorName = ColorName

        m_Dto.Qty = Qty

        m_Dto.Sale_DT = Sale_DT

        m_Dto.Custom = Custom

        m_Dto.Cost_Nr = Cost_Nr

        m_Dto.Ref_Item_CD = Ref_Item_CD

        m_Dto.exclude_from_report_yn = exclude_from_report_yn

        m_Dto.Sale_Dtl_DT = Sale_Dtl_DT

        m_Dto.Inventory_Qty_NR = Inventory_Qty_NR

        m_Dto.Reg_Num_NR = Reg_Num_NR

        m_Dto.Ref_Cust_Group_ID = Ref_Cust_Group_ID

        m_Dto.Cust_Group_Name_TX = Cust_Group_Name_TX

        m_Dto.Lines = Lines

        m_Dto.Modifiers_TX = Modifiers_TX

        m_Dto.Warehouse_Location = Warehouse_Location

        m_Dto.Location_Name_TX = Location_Name_TX

        m_Dto.Warehouse_Name_TX = Warehouse_Name_TX

        ' Runs after every column is copied and before the Dto is returned.
        GetChildDtos()

        Return m_Dto
    End Function

    Public Function GetClone() As V_SalesWithLocation
        ' Built with the default constructor, so LoadNew runs for the copy, and given a new Guid,
        ' so it does not share DtoGUID with the source. Columns go through the setters after
        ' construction, so where the new field is still empty, an empty source string is skipped.
        ' Old and Org copies, ParentList, m_Dto, IsDeleted and the pivot helpers are not copied.
        Dim cloneObject As New V_SalesWithLocation With {.DtoGUID = System.Guid.NewGuid, .Item_ID = Item_ID, .SKU_TX = SKU_TX, .ExtPrice = ExtPrice, .Reg_Sell_Price_NR = Reg_Sell_Price_NR, .Tax_YN = Tax_YN, .Dept_ID = Dept_ID, .Category_ID = Category_ID, .Sub_Category_ID = Sub_Category_ID, .Account_Tx = Account_Tx, .Dept = Dept, .Category = Category, .SubCategory = SubCategory, .Store_ID = Store_ID, .Void_YN = Void_YN, .Vendor_ID = Vendor_ID, .Vendor_Name_TX = Vendor_Name_TX, .Style_TX = Style_TX, .Size_TX = Size_TX, .Unit_Name_TX = Unit_Name_TX, .Name_TX = Name_TX, .Color_ID = Color_ID, .Mfg_ID = Mfg_ID, .ColorName = ColorName, .Qty = Qty, .Sale_DT = Sale_DT, .Custom = Custom, .Cost_Nr = Cost_Nr, .Ref_Item_CD = Ref_Item_CD, .exclude_from_report_yn = exclude_from_report_yn, .Sale_Dtl_DT = Sale_Dtl_DT, .Inventory_Qty_NR = Inventory_Qty_NR, .Reg_Num_NR = Reg_Num_NR, .Ref_Cust_Group_ID = Ref_Cust_Group_ID, .Cust_Group_Name_TX = Cust_Group_Name_TX, .Lines = Lines, .Modifiers_TX = Modifiers_TX, .Warehouse_Location = Warehouse_Location, .Location_Name_TX = Location_Name_TX, .Warehouse_Name_TX = Warehouse_Name_TX}

        ' The copy has not had AcceptChanges called on it, so its Original properties read
        ' whatever its Org fields hold, not the source's Original values.
        Return cloneObject
    End Function

End Class
