#Region " Imports "

Imports GalriVik
Imports PosCommon

#End Region

Partial Public Class InventoryCountDtl
    Inherits BaseBizDataObject


#Region " Class Member Declarations "

    ''' <summary>
    ''' A stock-count line. DtoGUID identifies the line across transfer objects, independently of
    ''' Inventory_Count_Dtl_ID, which serves as PkId.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Set in only two places: LoadDataFromDto stores the dto it was given, and GetDto replaces it
    ''' with a newly built dto on every call. GetDto reads it only while filling that new dto, so it
    ''' reflects whichever of those two calls ran last.
    ''' </summary>
    Private m_Dto As dtoInventoryCountDtl

    ''' <summary>
    ''' There are three parallel sets of backing fields. The current values are here, the Old values
    ''' are taken by BeginEdit for CancelEdit, and the Org values are taken by AcceptChanges for the
    ''' Original properties. A new column must be added to all three sets, and to the field
    ''' constructor, AcceptChanges, BeginEdit, CancelEdit, both Dto methods and GetClone.
    ''' </summary>
    Private m_Inventory_Count_Dtl_ID, m_Inventory_Count_ID, m_Item_ID, m_Qty_NR, m_Cost_NR, m_Location_ID As Decimal?
    ''' <summary>
    ''' Nullable dates, like the nullable decimals, let a getter return Nothing for a missing value
    ''' instead of a default date. They also let the setters treat null-to-value and value-to-null
    ''' as changes.
    ''' </summary>
    Private m_Creat_DT, m_Mod_DT As Date?
    ''' <summary>
    ''' Every String column uses the setter rule that treats null and empty as one value. The
    ''' nullable decimals and dates have no such rule, so a decimal 0 over a null is a change while
    ''' "" over a null is not.
    ''' </summary>
    Private m_Creat_BY, m_Mod_BY, m_Activ_YN, m_Style_TX, m_Size_TX As String
    Private m_Mfg_ID, m_Color_ID As Decimal?
    Private m_Vendor_Name_TX, m_Color_Name_TX, m_ItemNum As String
    Private m_Ref_Unit_CD As Decimal?
    Private m_Name_TX As String
    Private m_Product_Exp_DT As Date?
    ''' <summary>
    ''' Read through its property by CountDiff together with Qty_NR. If either is null, the
    ''' difference, ExtCost and the surplus check all come out as they would for an exact match.
    ''' </summary>
    Private m_Current_Inventory_NR As Decimal?
    Private m_Current_Inventory_DT As Date?
    Private m_Serial_TX, m_Diff_Serial_TX As String
    Private m_Discontinued_YN As String
    Private m_Qty_Sold_NR As Decimal?
    Private m_Ref_Item_CD As String
    Private m_case_qty_nr As Decimal?
    Private m_Warehouse_ID, m_Order_Multiplier_NR, m_Skid_Qty As Decimal?

    ''' <summary>
    ''' Written only by BeginEdit and read only by CancelEdit.
    ''' </summary>
    Private m_OldInventory_Count_Dtl_ID, m_OldInventory_Count_ID, m_OldItem_ID, m_OldQty_NR, m_OldCost_NR, m_OldLocation_ID As Decimal?
    Private m_OldCreat_DT, m_OldMod_DT As Date?
    Private m_OldCreat_BY, m_OldMod_BY, m_OldActiv_YN, m_OldStyle_TX, m_OldSize_TX As String
    Private m_OldMfg_ID, m_OldColor_ID As Decimal?
    Private m_OldVendor_Name_TX, m_OldColor_Name_TX, m_OldItemNum As String
    Private m_OldRef_Unit_CD As Decimal?
    Private m_OldName_TX As String
    Private m_OldProduct_Exp_DT As Date?
    Private m_OldCurrent_Inventory_NR As Decimal?
    Private m_OldCurrent_Inventory_DT As Date?
    Private m_OldSerial_TX, m_OldDiff_Serial_TX As String
    Private m_OldDiscontinued_YN As String
    Private m_OldQty_Sold_NR As Decimal?
    Private m_OldRef_Item_CD As String
    Private m_Oldcase_qty_nr As Decimal?
    Private m_OldWarehouse_ID, m_OldOrder_Multiplier_NR, m_OldSkid_Qty As Decimal?

    ''' <summary>
    ''' Written only by AcceptChanges and exposed through the Original properties.
    ''' </summary>
    Private m_OrgInventory_Count_Dtl_ID, m_OrgInventory_Count_ID, m_OrgItem_ID, m_OrgQty_NR, m_OrgCost_NR, m_OrgLocation_ID As Decimal?
    Private m_OrgCreat_DT, m_OrgMod_DT As Date?
    Private m_OrgCreat_BY, m_OrgMod_BY, m_OrgActiv_YN, m_OrgStyle_TX, m_OrgSize_TX As String
    Private m_OrgMfg_ID, m_OrgColor_ID As Decimal?
    Private m_OrgVendor_Name_TX, m_OrgColor_Name_TX, m_OrgItemNum As String
    Private m_OrgRef_Unit_CD As Decimal?
    Private m_OrgName_TX As String
    Private m_OrgProduct_Exp_DT As Date?
    Private m_OrgCurrent_Inventory_NR As Decimal?
    Private m_OrgCurrent_Inventory_DT As Date?
    Private m_OrgSerial_TX, m_OrgDiff_Serial_TX As String
    Private m_OrgDiscontinued_YN As String
    Private m_OrgQty_Sold_NR As Decimal?
    Private m_OrgRef_Item_CD As String
    Private m_Orgcase_qty_nr As Decimal?
    Private m_OrgWarehouse_ID, m_OrgOrder_Multiplier_NR, m_OrgSkid_Qty As Decimal?

    ''' <summary>
    ''' Friend so the owning collection can attach itself. ParentList reads and writes the same
    ''' field.
    ''' </summary>
    Friend m_ParentList As InventoryCountDtlCollection

#End Region

#Region " Defaults and Validation "

    ''' <summary>
    ''' New lines start active with zero recorded stock, so CountDiff equals the counted quantity.
    ''' Counting 5 of an item with no recorded stock gives a difference of 5.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        ' Both values go through the setters, so each raises a change notification only if it
        ' differs from what the line already holds. On a line in a list, that notification reaches
        ' PropertyChangedHandler and recomputes the parent count's totals.
        Activ_YN = "Y"
        ' Using 0 rather than null matters for CountDiff: with a null recorded stock the getter
        ' returns 0, so a count of 5 would show no difference at all instead of 5.
        Current_Inventory_NR = 0
    End Sub

    ''' <summary>
    ''' Runs once for each property name. Only "Item_ID" gets line-specific work here; every other
    ''' name is handled by the base validation alone.
    ''' </summary>
    Protected Overrides Sub Validate(ByVal prop As String)

        ' Base validation comes first for every prop, so it has already run by the time the cost
        ' lookup below could throw.
        MyBase.Validate(prop)

        ' Set on the first Validate call for any property and never cleared here.
        If m_RequiredFieldsInitiallized = False Then
            m_RequiredFieldsInitiallized = True
        End If

        Select Case prop
            Case "Item_ID"
                ' The last-cost lookup runs only when the line holds no cost yet (null or zero)
                ' and an item id is set, so a cost already on the line is never replaced when the
                ' item changes. A nullable Decimal used as a condition treats zero as false, so an
                ' Item_ID of 0 also skips the lookup.
                If (Me.Cost_NR Is Nothing OrElse Me.Cost_NR = 0) AndAlso m_Item_ID Then
                    ' Needs ParentList and its DataManager to be attached. The data service is
                    ' used for this one call and closed straight after it.
                    With ParentList.DataManager.DataService
                        ' Assigning through Cost_NR rather than the field sends the fetched cost
                        ' through the same change notification as a cost typed by hand.
                        Try
                            ' The item id and the DataManager's UserAuth are passed to the lookup.
                            ' A Nothing result stores nothing over a null cost, but it does
                            ' replace a cost of 0, because the setter treats 0 to null as a
                            ' change. Example: Cost_NR 0 and Item_ID 7, the lookup returns 3.25,
                            ' so Cost_NR becomes 3.25 and a notification is raised.
                            Cost_NR = .GetLastCostOrCatCost(Item_ID, ParentList.DataManager.UserAuth)
                        Finally
                            ' Sits in Finally, so the service is closed whether or not the lookup
                            ' throws. An exception from the lookup then leaves Validate with
                            ' Cost_NR unchanged, because the assignment never ran.
                            .Close()
                        End Try
                    End With
                End If
        End Select

    End Sub

    ''' <summary>
    ''' ExtCost and CostValid both read this value, so its null rule carries into them. A line with
    ''' a null count or a null recorded stock gets an ExtCost of 0 and passes CostValid, whatever
    ''' its cost.
    ''' </summary>
    Public ReadOnly Property CountDiff As Decimal
        Get
            ' Counted quantity minus recorded stock. Counting 12 against 15 on record gives -3;
            ' counting 18 gives 3. If either side is null the getter falls through and returns 0,
            ' the same result as an exact match.
            If Me.Current_Inventory_NR IsNot Nothing AndAlso Me.Qty_NR IsNot Nothing Then
                ' Both operands hold values at this point, so the result is never null. Counting 0
                ' against 4 on record gives -4.
                Return Me.Qty_NR - Me.Current_Inventory_NR
            End If
        End Get
    End Property

    ''' <summary>
    ''' Signed like CountDiff, so a shortage gives a negative amount and a surplus a positive one. A
    ''' cost of 0 with a nonzero difference passes the test and also gives 0, the same result as a
    ''' missing cost.
    ''' </summary>
    Public ReadOnly Property ExtCost As Decimal
        Get
            ' The difference priced at the line's unit cost: -3 × 4.50 = -13.50. A zero difference
            ' or a missing cost yields 0.
            If Me.CountDiff <> 0 AndAlso Me.Cost_NR IsNot Nothing Then
                ' A surplus of 2 at 4.50 gives 9.00. The product keeps full decimal precision, and
                ' no rounding is applied here.
                Return Me.CountDiff * Me.Cost_NR
            End If
        End Get
    End Property

    ''' <summary>
    ''' Whenever Cost_NR is not null, IsNumeric receives a Decimal and reports it as numeric. In
    ''' practice, then, a surplus line fails only when its cost is null: a surplus of 3 with a cost
    ''' of 0 passes.
    ''' </summary>
    Public ReadOnly Property CostValid As Boolean
        Get
            ' Only a surplus (counted above recorded stock) needs a cost. A shortage or a match is
            ' valid even with no cost. And/Or evaluate both sides, which does no harm here because
            ' CountDiff handles nulls itself.
            If Me.CountDiff > 0 And ((Me.Cost_NR Is Nothing) Or (Not IsNumeric(Me.Cost_NR))) Then
                ' Example: 10 on record, 12 counted and no cost. CountDiff is 2 and the cost is
                ' null, so the line is reported invalid.
                Return False
            End If
            ' Reached by shortages, exact matches, lines with a null count or a null recorded
            ' stock, and any surplus that has a cost.
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Both constructors attach this to the line's own PropertyChanged, so it runs after each
    ''' setter that stores a new value; an assignment that leaves the value unchanged never gets
    ''' here. ParentList and ParentInventoryCount are read at call time, so after a line moves to
    ''' another list, later recomputes go to the new parent.
    ''' </summary>
    Public Sub PropertyChangedHandler(ByVal sender As Object, ByVal e As System.ComponentModel.PropertyChangedEventArgs)
        ' Every property change on a line in a list recomputes the parent count's totals; a line
        ' with no list yet, such as a clone, has no totals to recompute. A listed line's
        ' ParentInventoryCount must be set before any change notification reaches this handler.
        If ParentList IsNot Nothing Then ParentList.ParentInventoryCount.UpdateTotals()
    End Sub


#End Region

#Region " Constructors "

    ''' <summary>
    ''' The handler is attached before LoadNew, so any property notification raised while LoadNew
    ''' runs already reaches PropertyChangedHandler. With no ParentList set yet, those notifications
    ''' recompute nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        AddHandler Me.PropertyChanged, AddressOf PropertyChangedHandler
        LoadNew()
    End Sub

    ''' <summary>
    ''' Fills the fields directly and bypasses the setters. This raises no change notification,
    ''' makes no Validate call and does no cost lookup. LoadNew is not run. The Old and Org
    ''' snapshots stay empty until BeginEdit or AcceptChanges.
    ''' </summary>
    Public Sub New(ByVal nInventory_Count_Dtl_ID As Decimal?, ByVal nInventory_Count_ID As Decimal?, ByVal nItem_ID As Decimal?, ByVal nQty_NR As Decimal?, ByVal nCost_NR As Decimal?, ByVal nLocation_ID As Decimal?, ByVal nCreat_DT As Date?, ByVal nCreat_BY As String, ByVal nMod_DT As Date?, ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nStyle_TX As String, ByVal nSize_TX As String, ByVal nMfg_ID As Decimal?, ByVal nColor_ID As Decimal?, ByVal nVendor_Name_TX As String, ByVal nColor_Name_TX As String, ByVal nItemNum As String, ByVal nRef_Unit_CD As Decimal?, ByVal nName_TX As String, ByVal nProduct_Exp_DT As Date?, ByVal nCurrent_Inventory_NR As Decimal?, ByVal nCurrent_Inventory_DT As Date?, ByVal nSerial_TX As String, ByVal nDiff_Serial_TX As String, ByVal nDiscontinued_YN As String, ByVal nQty_Sold_NR As Decimal?, ByVal nRef_Item_CD As String, ByVal ncase_qty_nr As Decimal?, ByVal nWarehouse_ID As Decimal?, ByVal nOrder_Multiplier_NR As Decimal?, ByVal nSkid_Qty As Decimal?)
        MyBase.New()
        ' Attached here as well, so later edits through the setters recompute the parent's totals,
        ' even though the field assignments below announce nothing.
        AddHandler Me.PropertyChanged, AddressOf PropertyChangedHandler
        ' The parameters are positional and many share a type, so swapping two strings, or the
        ' dates and users, compiles without complaint. The order here puts Creat_BY between
        ' Creat_DT and Mod_DT, which differs from the field declarations, and every caller must
        ' match it.
        m_Inventory_Count_Dtl_ID = nInventory_Count_Dtl_ID
        m_Inventory_Count_ID = nInventory_Count_ID
        m_Item_ID = nItem_ID
        m_Qty_NR = nQty_NR
        m_Cost_NR = nCost_NR
        m_Location_ID = nLocation_ID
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
        m_Product_Exp_DT = nProduct_Exp_DT
        ' Taken as given, with no default of 0, so a null recorded stock from the caller makes
        ' CountDiff and ExtCost 0 for this line.
        m_Current_Inventory_NR = nCurrent_Inventory_NR
        m_Current_Inventory_DT = nCurrent_Inventory_DT
        m_Serial_TX = nSerial_TX
        m_Diff_Serial_TX = nDiff_Serial_TX
        m_Discontinued_YN = nDiscontinued_YN
        m_Qty_Sold_NR = nQty_Sold_NR
        m_Ref_Item_CD = nRef_Item_CD
        m_case_qty_nr = ncase_qty_nr
        m_Warehouse_ID = nWarehouse_ID
        m_Order_Multiplier_NR = nOrder_Multiplier_NR
        m_Skid_Qty = nSkid_Qty
    End Sub

#End Region

#Region " Properties and Methods "

    ''' <summary>
    ''' The setter only stores the reference. It neither adds the line to the collection nor removes
    ''' it from a previous one. Validate, PropertyChangedHandler and CancelEdit all read it, and
    ''' Validate needs it set whenever Item_ID is validated while the line has no cost.
    ''' </summary>
    Public Property ParentList() As InventoryCountDtlCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As InventoryCountDtlCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the current values into the snapshot read by the Original properties, then lets the
    ''' base class accept.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Fields are copied directly, so no notifications fire. Nullable decimals and dates are
        ' values and strings are immutable, so later edits to the current fields cannot alter this
        ' snapshot.
        m_OrgInventory_Count_Dtl_ID = m_Inventory_Count_Dtl_ID
        m_OrgInventory_Count_ID = m_Inventory_Count_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgQty_NR = m_Qty_NR
        m_OrgCost_NR = m_Cost_NR
        m_OrgLocation_ID = m_Location_ID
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
        m_OrgProduct_Exp_DT = m_Product_Exp_DT
        m_OrgCurrent_Inventory_NR = m_Current_Inventory_NR
        m_OrgCurrent_Inventory_DT = m_Current_Inventory_DT
        m_OrgSerial_TX = m_Serial_TX
        m_OrgDiff_Serial_TX = m_Diff_Serial_TX
        m_OrgDiscontinued_YN = m_Discontinued_YN
        m_OrgQty_Sold_NR = m_Qty_Sold_NR
        m_OrgRef_Item_CD = m_Ref_Item_CD
        m_Orgcase_qty_nr = m_case_qty_nr
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgOrder_Multiplier_NR = m_Order_Multiplier_NR
        m_OrgSkid_Qty = m_Skid_Qty
        ' Called after every copy, so the Original properties already hold the accepted values
        ' when the base class does its own acceptance.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Sets m_Editing on every call, including calls that skip the snapshot. Nothing in this method
    ''' reads or changes the Org snapshot.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit takes a snapshot. Later calls during the same edit keep that
        ' first snapshot, so CancelEdit returns to the state before the whole edit.
        If m_Editing = False Then
            ' Example: Qty_NR is 4 at the first BeginEdit and is changed to 7. BeginEdit runs
            ' again, then Qty_NR becomes 9. CancelEdit restores 4, not 7.
            m_OldInventory_Count_Dtl_ID = m_Inventory_Count_Dtl_ID
            m_OldInventory_Count_ID = m_Inventory_Count_ID
            m_OldItem_ID = m_Item_ID
            m_OldQty_NR = m_Qty_NR
            m_OldCost_NR = m_Cost_NR
            m_OldLocation_ID = m_Location_ID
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
            m_OldProduct_Exp_DT = m_Product_Exp_DT
            m_OldCurrent_Inventory_NR = m_Current_Inventory_NR
            m_OldCurrent_Inventory_DT = m_Current_Inventory_DT
            m_OldSerial_TX = m_Serial_TX
            m_OldDiff_Serial_TX = m_Diff_Serial_TX
            m_OldDiscontinued_YN = m_Discontinued_YN
            m_OldQty_Sold_NR = m_Qty_Sold_NR
            m_OldRef_Item_CD = m_Ref_Item_CD
            m_Oldcase_qty_nr = m_case_qty_nr
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldOrder_Multiplier_NR = m_Order_Multiplier_NR
            m_OldSkid_Qty = m_Skid_Qty
        End If
        ' Set after the snapshot block, so the first call sees False and copies, while later calls
        ' see True and skip the copy.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' With no open edit, the field values stay as they are; only the removal of a new line and the
    ''' reset of m_Editing still happen. The Org snapshot is never touched, so a cancel leaves the
    ''' Original properties unchanged.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Restores the fields directly, so the rollback raises no change notifications.
        If m_Editing Then
            ' Because the setters are bypassed, PropertyChangedHandler does not run. Parent totals
            ' computed before the rollback therefore stay as they were.
            m_Inventory_Count_Dtl_ID = m_OldInventory_Count_Dtl_ID
            m_Inventory_Count_ID = m_OldInventory_Count_ID
            m_Item_ID = m_OldItem_ID
            m_Qty_NR = m_OldQty_NR
            m_Cost_NR = m_OldCost_NR
            m_Location_ID = m_OldLocation_ID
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
            m_Product_Exp_DT = m_OldProduct_Exp_DT
            m_Current_Inventory_NR = m_OldCurrent_Inventory_NR
            m_Current_Inventory_DT = m_OldCurrent_Inventory_DT
            m_Serial_TX = m_OldSerial_TX
            m_Diff_Serial_TX = m_OldDiff_Serial_TX
            m_Discontinued_YN = m_OldDiscontinued_YN
            m_Qty_Sold_NR = m_OldQty_Sold_NR
            m_Ref_Item_CD = m_OldRef_Item_CD
            m_case_qty_nr = m_Oldcase_qty_nr
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Order_Multiplier_NR = m_OldOrder_Multiplier_NR
            m_Skid_Qty = m_OldSkid_Qty
        End If
        ' A new line that is cancelled is removed from its parent list, whether or not an edit was
        ' open.
        If m_NewObject And m_ParentList IsNot Nothing Then
            ' Removal goes through the list's Remove. This method does not clear m_ParentList, so
            ' the line still refers to the collection it was removed from.
            m_ParentList.Remove(Me)
        End If
        ' Cleared last, after any removal, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

    ''' <summary>
    ''' Plain storage with no change notification, unlike the column properties, so assigning it
    ''' never runs PropertyChangedHandler. LoadDataFromDto copies it from the dto, GetDto writes it
    ''' back, and GetClone gives the clone a new one.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' PkId returns this value, so changing it changes the key that PkId reports. The getter
    ''' returns the held value, or Nothing when none is held.
    ''' </summary>
    Public Property Inventory_Count_Dtl_ID() As Decimal?
        Get
            If m_Inventory_Count_Dtl_ID Is Nothing Then Return Nothing
            Return CType(m_Inventory_Count_Dtl_ID.Value, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            ' A change notification is raised only on a real change: null to a value, a value to
            ' null, or one value to a different one. Setting the value already held raises
            ' nothing.
            If Value IsNot Nothing And m_Inventory_Count_Dtl_ID Is Nothing Then
                m_Inventory_Count_Dtl_ID = Value
                NotifyPropertyChanged("Inventory_Count_Dtl_ID")
            ElseIf m_Inventory_Count_Dtl_ID IsNot Nothing And Value Is Nothing Then
                m_Inventory_Count_Dtl_ID = Value
                NotifyPropertyChanged("Inventory_Count_Dtl_ID")
            ElseIf Value IsNot Nothing AndAlso m_Inventory_Count_Dtl_ID IsNot Nothing AndAlso Value.Equals(m_Inventory_Count_Dtl_ID) = False Then
                m_Inventory_Count_Dtl_ID = Value
                NotifyPropertyChanged("Inventory_Count_Dtl_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Assigning it does not change ParentList or ParentInventoryCount. The list a line belongs to
    ''' is set separately.
    ''' </summary>
    Public Property Inventory_Count_ID() As Decimal?
        Get
            If m_Inventory_Count_ID Is Nothing Then Return Nothing
            Return CType(m_Inventory_Count_ID.Value, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value IsNot Nothing And m_Inventory_Count_ID Is Nothing Then
                m_Inventory_Count_ID = Value
                NotifyPropertyChanged("Inventory_Count_ID")
            ElseIf m_Inventory_Count_ID IsNot Nothing And Value Is Nothing Then
                m_Inventory_Count_ID = Value
                NotifyPropertyChanged("Inventory_Count_ID")
            ElseIf Value IsNot Nothing AndAlso m_Inventory_Count_ID IsNot Nothing AndAlso Value.Equals(m_Inventory_Count_ID) = False Then
                m_Inventory_Count_ID = Value
                NotifyPropertyChanged("Inventory_Count_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Setting Item_ID does not fetch a cost by itself. The lookup lives in Validate under the name
    ''' "Item_ID" and needs ParentList set at that point. GetClone writes the field directly and so
    ''' bypasses this setter.
    ''' </summary>
    Public Property Item_ID() As Decimal?
        Get
            If m_Item_ID Is Nothing Then Return Nothing
            Return CType(m_Item_ID.Value, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value IsNot Nothing And m_Item_ID Is Nothing Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID IsNot Nothing And Value Is Nothing Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value IsNot Nothing AndAlso m_Item_ID IsNot Nothing AndAlso Value.Equals(m_Item_ID) = False Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The counted quantity. CountDiff subtracts Current_Inventory_NR from it.
    ''' </summary>
    Public Property Qty_NR() As Decimal?
        Get
            If m_Qty_NR Is Nothing Then Return Nothing
            Return CType(m_Qty_NR.Value, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            ' 0 over a null is a change and raises a notification; 0 over 0 does not. When the
            ' line is in a list, each stored change recomputes the parent's totals through
            ' PropertyChangedHandler.
            If Value IsNot Nothing And m_Qty_NR Is Nothing Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf m_Qty_NR IsNot Nothing And Value Is Nothing Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            ElseIf Value IsNot Nothing AndAlso m_Qty_NR IsNot Nothing AndAlso Value.Equals(m_Qty_NR) = False Then
                m_Qty_NR = Value
                NotifyPropertyChanged("Qty_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Set by hand, or by the last-cost lookup in Validate when Item_ID is validated while no cost
    ''' is held.
    ''' </summary>
    Public Property Cost_NR() As Decimal?
        Get
            If m_Cost_NR Is Nothing Then Return Nothing
            Return CType(m_Cost_NR.Value, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            ' Clearing the cost to Nothing raises a notification and makes a surplus line fail
            ' CostValid. A cost of 0 keeps CostValid true, but it can be replaced by the lookup
            ' the next time Item_ID is validated.
            If Value IsNot Nothing And m_Cost_NR Is Nothing Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf m_Cost_NR IsNot Nothing And Value Is Nothing Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf Value IsNot Nothing AndAlso m_Cost_NR IsNot Nothing AndAlso Value.Equals(m_Cost_NR) = False Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Stored and copied like the other columns. Beyond the snapshots, the dto methods and the
    ''' clone, nothing in this class reads it.
    ''' </summary>
    Public Property Location_ID() As Decimal?
        Get
            If m_Location_ID Is Nothing Then Return Nothing
            Return CType(m_Location_ID.Value, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value IsNot Nothing And m_Location_ID Is Nothing Then
                m_Location_ID = Value
                NotifyPropertyChanged("Location_ID")
            ElseIf m_Location_ID IsNot Nothing And Value Is Nothing Then
                m_Location_ID = Value
                NotifyPropertyChanged("Location_ID")
            ElseIf Value IsNot Nothing AndAlso m_Location_ID IsNot Nothing AndAlso Value.Equals(m_Location_ID) = False Then
                m_Location_ID = Value
                NotifyPropertyChanged("Location_ID")
            End If
        End Set
    End Property
    Public Property Creat_DT() As Date?
        Get
            If m_Creat_DT Is Nothing Then Return Nothing
            Return CType(m_Creat_DT.Value, Date)
        End Get
        Set(ByVal Value As Date?)
            ' Same rule as the numeric properties: assigning an equal date raises no notification.
            If Value IsNot Nothing And m_Creat_DT Is Nothing Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT IsNot Nothing And Value Is Nothing Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value IsNot Nothing AndAlso m_Creat_DT IsNot Nothing AndAlso Value.Equals(m_Creat_DT) = False Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            ' Null and empty count as the same value here. Setting "" over Nothing, or Nothing
            ' over "", stores nothing new and raises no notification. Replacing text with "" or
            ' Nothing does store it. The comparison is ordinal and case-sensitive, so "abc" over
            ' "ABC" counts as a change.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Value.Equals(m_Creat_BY) = False Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nothing in this class sets Mod_DT or Creat_DT on its own. They change only through the
    ''' setters, the field constructor, a dto load, a clone or a cancel.
    ''' </summary>
    Public Property Mod_DT() As Date?
        Get
            If m_Mod_DT Is Nothing Then Return Nothing
            Return CType(m_Mod_DT.Value, Date)
        End Get
        Set(ByVal Value As Date?)
            If Value IsNot Nothing And m_Mod_DT Is Nothing Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT IsNot Nothing And Value Is Nothing Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value IsNot Nothing AndAlso m_Mod_DT IsNot Nothing AndAlso Value.Equals(m_Mod_DT) = False Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Uses the same null-and-empty rule as Creat_BY. Clearing a held name with "" stores "" and
    ''' raises a notification, and GetDto then sends "" rather than Nothing.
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Value.Equals(m_Mod_BY) = False Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' LoadDefaults sets "Y". The rule is case-sensitive, so "y" over "Y" is stored and announced,
    ''' and "" over "Y" stores the empty string.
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Value.Equals(m_Activ_YN) = False Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso Value.Equals(m_Style_TX) = False Then
                m_Style_TX = Value
                NotifyPropertyChanged("Style_TX")
            End If
        End Set
    End Property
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Value.Equals(m_Size_TX) = False Then
                m_Size_TX = Value
                NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Ids are nullable decimals, so an id of 0 is a stored value distinct from a missing one, and
    ''' 0 over a null raises a notification.
    ''' </summary>
    Public Property Mfg_ID() As Decimal?
        Get
            If m_Mfg_ID Is Nothing Then Return Nothing
            Return CType(m_Mfg_ID.Value, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value IsNot Nothing And m_Mfg_ID Is Nothing Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf m_Mfg_ID IsNot Nothing And Value Is Nothing Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf Value IsNot Nothing AndAlso m_Mfg_ID IsNot Nothing AndAlso Value.Equals(m_Mfg_ID) = False Then
                m_Mfg_ID = Value
                NotifyPropertyChanged("Mfg_ID")
            End If
        End Set
    End Property
    Public Property Color_ID() As Decimal?
        Get
            If m_Color_ID Is Nothing Then Return Nothing
            Return CType(m_Color_ID.Value, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value IsNot Nothing And m_Color_ID Is Nothing Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            ElseIf m_Color_ID IsNot Nothing And Value Is Nothing Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            ElseIf Value IsNot Nothing AndAlso m_Color_ID IsNot Nothing AndAlso Value.Equals(m_Color_ID) = False Then
                m_Color_ID = Value
                NotifyPropertyChanged("Color_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Display text copied with the line. It changes only through this setter and the load, clone
    ''' and cancel paths, never as a result of setting Item_ID.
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso Value.Equals(m_Vendor_Name_TX) = False Then
                m_Vendor_Name_TX = Value
                NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property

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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Color_Name_TX) AndAlso Value.Equals(m_Color_Name_TX) = False Then
                m_Color_Name_TX = Value
                NotifyPropertyChanged("Color_Name_TX")
            End If
        End Set
    End Property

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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ItemNum) AndAlso Value.Equals(m_ItemNum) = False Then
                m_ItemNum = Value
                NotifyPropertyChanged("ItemNum")
            End If
        End Set
    End Property

    Public Property Ref_Unit_CD() As Decimal?
        Get
            If m_Ref_Unit_CD Is Nothing Then Return Nothing
            Return CType(m_Ref_Unit_CD.Value, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value IsNot Nothing And m_Ref_Unit_CD Is Nothing Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf m_Ref_Unit_CD IsNot Nothing And Value Is Nothing Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf Value IsNot Nothing AndAlso m_Ref_Unit_CD IsNot Nothing AndAlso Value.Equals(m_Ref_Unit_CD) = False Then
                m_Ref_Unit_CD = Value
                NotifyPropertyChanged("Ref_Unit_CD")
            End If
        End Set
    End Property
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Value.Equals(m_Name_TX) = False Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Follows the same date rule as Creat_DT. Clearing it to Nothing is a change and raises a
    ''' notification.
    ''' </summary>
    Public Property Product_Exp_DT() As Date?
        Get
            If m_Product_Exp_DT Is Nothing Then Return Nothing
            Return CType(m_Product_Exp_DT.Value, Date)
        End Get
        Set(ByVal Value As Date?)
            If Value IsNot Nothing And m_Product_Exp_DT Is Nothing Then
                m_Product_Exp_DT = Value
                NotifyPropertyChanged("Product_Exp_DT")
            ElseIf m_Product_Exp_DT IsNot Nothing And Value Is Nothing Then
                m_Product_Exp_DT = Value
                NotifyPropertyChanged("Product_Exp_DT")
            ElseIf Value IsNot Nothing AndAlso m_Product_Exp_DT IsNot Nothing AndAlso Value.Equals(m_Product_Exp_DT) = False Then
                m_Product_Exp_DT = Value
                NotifyPropertyChanged("Product_Exp_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The recorded stock that the count is compared against. LoadDefaults sets it to 0.
    ''' </summary>
    Public Property Current_Inventory_NR() As Decimal?
        Get
            If m_Current_Inventory_NR Is Nothing Then Return Nothing
            Return CType(m_Current_Inventory_NR.Value, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            ' Changing the recorded stock changes CountDiff, ExtCost and CostValid, but only
            ' "Current_Inventory_NR" is announced, because those three are computed on read. A
            ' listener that shows them must re-read them when this name arrives.
            If Value IsNot Nothing And m_Current_Inventory_NR Is Nothing Then
                m_Current_Inventory_NR = Value
                NotifyPropertyChanged("Current_Inventory_NR")
            ElseIf m_Current_Inventory_NR IsNot Nothing And Value Is Nothing Then
                m_Current_Inventory_NR = Value
                NotifyPropertyChanged("Current_Inventory_NR")
            ElseIf Value IsNot Nothing AndAlso m_Current_Inventory_NR IsNot Nothing AndAlso Value.Equals(m_Current_Inventory_NR) = False Then
                m_Current_Inventory_NR = Value
                NotifyPropertyChanged("Current_Inventory_NR")
            End If
        End Set
    End Property
    Public Property Current_Inventory_DT() As Date?
        Get
            If m_Current_Inventory_DT Is Nothing Then Return Nothing
            Return CType(m_Current_Inventory_DT.Value, Date)
        End Get
        Set(ByVal Value As Date?)
            If Value IsNot Nothing And m_Current_Inventory_DT Is Nothing Then
                m_Current_Inventory_DT = Value
                NotifyPropertyChanged("Current_Inventory_DT")
            ElseIf m_Current_Inventory_DT IsNot Nothing And Value Is Nothing Then
                m_Current_Inventory_DT = Value
                NotifyPropertyChanged("Current_Inventory_DT")
            ElseIf Value IsNot Nothing AndAlso m_Current_Inventory_DT IsNot Nothing AndAlso Value.Equals(m_Current_Inventory_DT) = False Then
                m_Current_Inventory_DT = Value
                NotifyPropertyChanged("Current_Inventory_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Text columns compare ordinally, so serials that differ only in case or in trailing spaces
    ''' count as different values.
    ''' </summary>
    Public Property Serial_TX() As String
        Get
            Return m_Serial_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Serial_TX) Then
                m_Serial_TX = Value
                NotifyPropertyChanged("Serial_TX")
            ElseIf Not String.IsNullOrEmpty(m_Serial_TX) And String.IsNullOrEmpty(Value) Then
                m_Serial_TX = Value
                NotifyPropertyChanged("Serial_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Serial_TX) AndAlso Value.Equals(m_Serial_TX) = False Then
                m_Serial_TX = Value
                NotifyPropertyChanged("Serial_TX")
            End If
        End Set
    End Property
    Public Property Diff_Serial_TX() As String
        Get
            Return m_Diff_Serial_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Diff_Serial_TX) Then
                m_Diff_Serial_TX = Value
                NotifyPropertyChanged("Diff_Serial_TX")
            ElseIf Not String.IsNullOrEmpty(m_Diff_Serial_TX) And String.IsNullOrEmpty(Value) Then
                m_Diff_Serial_TX = Value
                NotifyPropertyChanged("Diff_Serial_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Diff_Serial_TX) AndAlso Value.Equals(m_Diff_Serial_TX) = False Then
                m_Diff_Serial_TX = Value
                NotifyPropertyChanged("Diff_Serial_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' LoadDefaults does not set this column, unlike Activ_YN, so it keeps whatever the line was
    ''' built with until it is assigned.
    ''' </summary>
    Public Property Discontinued_YN() As String
        Get
            Return m_Discontinued_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Discontinued_YN) Then
                m_Discontinued_YN = Value
                NotifyPropertyChanged("Discontinued_YN")
            ElseIf Not String.IsNullOrEmpty(m_Discontinued_YN) And String.IsNullOrEmpty(Value) Then
                m_Discontinued_YN = Value
                NotifyPropertyChanged("Discontinued_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Discontinued_YN) AndAlso Value.Equals(m_Discontinued_YN) = False Then
                m_Discontinued_YN = Value
                NotifyPropertyChanged("Discontinued_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Not part of CountDiff. Only Qty_NR and Current_Inventory_NR feed the difference.
    ''' </summary>
    Public Property Qty_Sold_NR() As Decimal?
        Get
            If m_Qty_Sold_NR Is Nothing Then Return Nothing
            Return CType(m_Qty_Sold_NR.Value, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value IsNot Nothing And m_Qty_Sold_NR Is Nothing Then
                m_Qty_Sold_NR = Value
                NotifyPropertyChanged("Qty_Sold_NR")
            ElseIf m_Qty_Sold_NR IsNot Nothing And Value Is Nothing Then
                m_Qty_Sold_NR = Value
                NotifyPropertyChanged("Qty_Sold_NR")
            ElseIf Value IsNot Nothing AndAlso m_Qty_Sold_NR IsNot Nothing AndAlso Value.Equals(m_Qty_Sold_NR) = False Then
                m_Qty_Sold_NR = Value
                NotifyPropertyChanged("Qty_Sold_NR")
            End If
        End Set
    End Property
    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Item_CD) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Item_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Item_CD) AndAlso Value.Equals(m_Ref_Item_CD) = False Then
                m_Ref_Item_CD = Value
                NotifyPropertyChanged("Ref_Item_CD")
            End If
        End Set
    End Property
    Public Property case_qty_nr() As Decimal?
        Get
            If m_case_qty_nr Is Nothing Then Return Nothing
            Return CType(m_case_qty_nr.Value, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            ' The notification name is the lowercase "case_qty_nr", matching the property as
            ' declared. Any listener that matches property names as strings must use that exact
            ' spelling.
            If Value IsNot Nothing And m_case_qty_nr Is Nothing Then
                m_case_qty_nr = Value
                NotifyPropertyChanged("case_qty_nr")
            ElseIf m_case_qty_nr IsNot Nothing And Value Is Nothing Then
                m_case_qty_nr = Value
                NotifyPropertyChanged("case_qty_nr")
            ElseIf Value IsNot Nothing AndAlso m_case_qty_nr IsNot Nothing AndAlso Value.Equals(m_case_qty_nr) = False Then
                m_case_qty_nr = Value
                NotifyPropertyChanged("case_qty_nr")
            End If
        End Set
    End Property
    Public Property Warehouse_ID() As Decimal?
        Get
            If m_Warehouse_ID Is Nothing Then Return Nothing
            Return CType(m_Warehouse_ID.Value, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value IsNot Nothing And m_Warehouse_ID Is Nothing Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf m_Warehouse_ID IsNot Nothing And Value Is Nothing Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf Value IsNot Nothing AndAlso m_Warehouse_ID IsNot Nothing AndAlso Value.Equals(m_Warehouse_ID) = False Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Stored and copied only. No calculation in this class uses it.
    ''' </summary>
    Public Property Order_Multiplier_NR() As Decimal?
        Get
            If m_Order_Multiplier_NR Is Nothing Then Return Nothing
            Return CType(m_Order_Multiplier_NR.Value, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value IsNot Nothing And m_Order_Multiplier_NR Is Nothing Then
                m_Order_Multiplier_NR = Value
                NotifyPropertyChanged("Order_Multiplier_NR")
            ElseIf m_Order_Multiplier_NR IsNot Nothing And Value Is Nothing Then
                m_Order_Multiplier_NR = Value
                NotifyPropertyChanged("Order_Multiplier_NR")
            ElseIf Value IsNot Nothing AndAlso m_Order_Multiplier_NR IsNot Nothing AndAlso Value.Equals(m_Order_Multiplier_NR) = False Then
                m_Order_Multiplier_NR = Value
                NotifyPropertyChanged("Order_Multiplier_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Each stored change here also reaches PropertyChangedHandler. So even columns that CountDiff
    ''' never reads trigger a totals recompute on a line that is in a list.
    ''' </summary>
    Public Property Skid_Qty() As Decimal?
        Get
            If m_Skid_Qty Is Nothing Then Return Nothing
            Return CType(m_Skid_Qty.Value, Decimal)
        End Get
        Set(ByVal Value As Decimal?)
            If Value IsNot Nothing And m_Skid_Qty Is Nothing Then
                m_Skid_Qty = Value
                NotifyPropertyChanged("Skid_Qty")
            ElseIf m_Skid_Qty IsNot Nothing And Value Is Nothing Then
                m_Skid_Qty = Value
                NotifyPropertyChanged("Skid_Qty")
            ElseIf Value IsNot Nothing AndAlso m_Skid_Qty IsNot Nothing AndAlso Value.Equals(m_Skid_Qty) = False Then
                m_Skid_Qty = Value
                NotifyPropertyChanged("Skid_Qty")
            End If
        End Set
    End Property

    ''' <summary>
    ''' These hold the values as of the last AcceptChanges. On a line built by the field
    ''' constructor, or on a clone, they stay empty until AcceptChanges runs.
    ''' </summary>
    Public ReadOnly Property OriginalInventory_Count_Dtl_ID() As Decimal?
        Get
            ' Returns the field directly, with no null check, so it is Nothing on a line that has
            ' never been accepted.
            Return m_OrgInventory_Count_Dtl_ID
        End Get
    End Property
    Public ReadOnly Property OriginalInventory_Count_ID() As Decimal?
        Get
            Return m_OrgInventory_Count_ID
        End Get
    End Property
    Public ReadOnly Property OriginalItem_ID() As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalQty_NR() As Decimal?
        Get
            Return m_OrgQty_NR
        End Get
    End Property
    Public ReadOnly Property OriginalCost_NR() As Decimal?
        Get
            Return m_OrgCost_NR
        End Get
    End Property
    Public ReadOnly Property OriginalLocation_ID() As Decimal?
        Get
            Return m_OrgLocation_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As Date?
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
    Public ReadOnly Property OriginalMfg_ID() As Decimal?
        Get
            Return m_OrgMfg_ID
        End Get
    End Property
    Public ReadOnly Property OriginalColor_ID() As Decimal?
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
    Public ReadOnly Property OriginalRef_Unit_CD() As Decimal?
        Get
            Return m_OrgRef_Unit_CD
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalProduct_Exp_DT() As Date?
        Get
            Return m_OrgProduct_Exp_DT
        End Get
    End Property
    ''' <summary>
    ''' Compare with Current_Inventory_NR to see whether the recorded stock has changed since the
    ''' last acceptance.
    ''' </summary>
    Public ReadOnly Property OriginalCurrent_Inventory_NR() As Decimal?
        Get
            Return m_OrgCurrent_Inventory_NR
        End Get
    End Property
    Public ReadOnly Property OriginalCurrent_Inventory_DT() As Date?
        Get
            Return m_OrgCurrent_Inventory_DT
        End Get
    End Property
    Public ReadOnly Property OriginalSerial_TX() As String
        Get
            Return m_OrgSerial_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDiff_Serial_TX() As String
        Get
            Return m_OrgDiff_Serial_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDiscontinued_YN() As String
        Get
            Return m_OrgDiscontinued_YN
        End Get
    End Property
    Public ReadOnly Property OriginalQty_Sold_NR() As Decimal?
        Get
            Return m_OrgQty_Sold_NR
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Item_CD() As String
        Get
            Return m_OrgRef_Item_CD
        End Get
    End Property
    Public ReadOnly Property Originalcase_qty_nr() As Decimal?
        Get
            Return m_Orgcase_qty_nr
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_ID() As Decimal?
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property
    Public ReadOnly Property OriginalOrder_Multiplier_NR() As Decimal?
        Get
            Return m_OrgOrder_Multiplier_NR
        End Get
    End Property
    ''' <summary>
    ''' Only AcceptChanges writes the Org fields. A BeginEdit followed by CancelEdit therefore
    ''' leaves every Original value, this one included, as it was.
    ''' </summary>
    Public ReadOnly Property OriginalSkid_Qty() As Decimal?
        Get
            Return m_OrgSkid_Qty
        End Get
    End Property

    ''' <summary>
    ''' Nothing while the line has no Inventory_Count_Dtl_ID.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            ' A set id is returned as a boxed Decimal, so Equals compares two PkId values by their
            ' decimal value. A clone from GetClone reports the same PkId as its source.
            Return Inventory_Count_Dtl_ID
        End Get
    End Property

#End Region

#Region " Dto Functions "

    Public Sub LoadDataFromDto(ByVal dto As dtoInventoryCountDtl)
        ' Loads and accepts, so the loaded values become the originals.
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtoInventoryCountDtl, ByVal Accept As Boolean)
        ' Values go through the property setters, between StartDataLoad and EndDataLoad. Because
        ' of the setters' string rule, an empty string in the dto over a null field leaves the
        ' field null. The dto must not be Nothing, since it is read at once.
        StartDataLoad()
        ' m_Dto now refers to the dto passed in, until the next GetDto replaces it.
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Inventory_Count_Dtl_ID = dto.Inventory_Count_Dtl_ID
        Inventory_Count_ID = dto.Inventory_Count_ID
        ' If a cost were fetched while Item_ID is being loaded, the next assignment would still
        ' replace it with the dto's Cost_NR. A null replaces it too, because the setter stores
        ' null over a held value.
        Item_ID = dto.Item_ID
        Qty_NR = dto.Qty_NR
        Cost_NR = dto.Cost_NR
        Location_ID = dto.Location_ID
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Style_TX = dto.Style_TX
        Size_TX = dto.Size_TX
        Mfg_ID = dto.Mfg_ID
        Color_ID = dto.Color_ID
        Vendor_Name_TX = dto.Vendor_Name_TX
        Color_Name_TX = dto.Color_Name_TX
        ItemNum = dto.ItemNum
        Ref_Unit_CD = dto.Ref_Unit_CD
        Name_TX = dto.Name_TX
        Product_Exp_DT = dto.Product_Exp_DT
        ' A null here replaces any value the line held, including a 0 from LoadDefaults, so a dto
        ' with no recorded stock gives CountDiff 0.
        Current_Inventory_NR = dto.Current_Inventory_NR
        Current_Inventory_DT = dto.Current_Inventory_DT
        Serial_TX = dto.Serial_TX
        Diff_Serial_TX = dto.Diff_Serial_TX
        Discontinued_YN = dto.Discontinued_YN
        Qty_Sold_NR = dto.Qty_Sold_NR
        Ref_Item_CD = dto.Ref_Item_CD
        case_qty_nr = dto.case_qty_nr
        Warehouse_ID = dto.Warehouse_ID
        Order_Multiplier_NR = dto.Order_Multiplier_NR
        Skid_Qty = dto.Skid_Qty
        EndDataLoad()
        ' Acceptance comes after EndDataLoad so the snapshot holds the loaded values. With Accept
        ' False, the Original properties keep their earlier snapshot. Child dtos are loaded only
        ' after this step.
        If Accept Then AcceptChanges()
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoInventoryCountDtl
        ' A fresh dto is built on every call and replaces the one held in m_Dto.
        m_Dto = New dtoInventoryCountDtl
        m_Dto.DtoGUID = Me.DtoGUID
        ' Copied independently of the inserted and changed flags, so a deleted line can also be
        ' sent with IsInserted or HasChanges set.
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence. This method never flags an inserted line with HasChanges as
        ' well, and an unchanged existing line gets neither flag.
        If IsInserted Then
            m_Dto.IsInserted = True
        Else
            If HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If
        ' Values are read through the getters, so nulls stay null and a string cleared to "" goes
        ' out as "".
        m_Dto.Inventory_Count_Dtl_ID = Me.Inventory_Count_Dtl_ID
        m_Dto.Inventory_Count_ID = Me.Inventory_Count_ID
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Qty_NR = Me.Qty_NR
        m_Dto.Cost_NR = Me.Cost_NR
        m_Dto.Location_ID = Me.Location_ID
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
        m_Dto.Product_Exp_DT = Me.Product_Exp_DT
        m_Dto.Current_Inventory_NR = Me.Current_Inventory_NR
        m_Dto.Current_Inventory_DT = Me.Current_Inventory_DT
        m_Dto.Serial_TX = Me.Serial_TX
        m_Dto.Diff_Serial_TX = Me.Diff_Serial_TX
        m_Dto.Discontinued_YN = Me.Discontinued_YN
        m_Dto.Qty_Sold_NR = Me.Qty_Sold_NR
        m_Dto.Ref_Item_CD = Me.Ref_Item_CD
        m_Dto.case_qty_nr = Me.case_qty_nr
        m_Dto.Warehouse_ID = Me.Warehouse_ID
        m_Dto.Order_Multiplier_NR = Me.Order_Multiplier_NR
        m_Dto.Skid_Qty = Me.Skid_Qty
        ' Child dtos are gathered only after every field of this line has been copied into m_Dto.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' The clone is a separate line: later edits, AcceptChanges or CancelEdit on either one leave
    ''' the other as it was. With ParentList unset on the clone, the notifications raised by its
    ''' initializer recompute no totals.
    ''' </summary>
    Public Function GetClone() As InventoryCountDtl
        ' The clone gets a new DtoGUID but keeps the same Inventory_Count_Dtl_ID. ParentList,
        ' IsDeleted and the original values are not copied. The clone is built with the default
        ' constructor, so LoadNew runs before the initializer values are assigned through the
        ' setters. Item_ID is written to its field, so no cost lookup runs through the clone's unset
        ' parent list.
        Return New InventoryCountDtl With {.DtoGUID = System.Guid.NewGuid, .Inventory_Count_Dtl_ID = Me.Inventory_Count_Dtl_ID, .Inventory_Count_ID = Me.Inventory_Count_ID, .m_Item_ID = Me.Item_ID, .Qty_NR = Me.Qty_NR, .Cost_NR = Me.Cost_NR, .Location_ID = Me.Location_ID, .Creat_DT = Me.Creat_DT, .Creat_BY = Me.Creat_BY, .Mod_DT = Me.Mod_DT, .Mod_BY = Me.Mod_BY, .Activ_YN = Me.Activ_YN, .Style_TX = Me.Style_TX, .Size_TX = Me.Size_TX, .Mfg_ID = Me.Mfg_ID, .Color_ID = Me.Color_ID, .Vendor_Name_TX = Me.Vendor_Name_TX, .Color_Name_TX = Me.Color_Name_TX, .ItemNum = Me.ItemNum, .Ref_Unit_CD = Me.Ref_Unit_CD, .Name_TX = Me.Name_TX, .Product_Exp_DT = Me.Product_Exp_DT, .Current_Inventory_NR = Me.Current_Inventory_NR, .Current_Inventory_DT = Me.Current_Inventory_DT, .Serial_TX = Me.Serial_TX, .Diff_Serial_TX = Me.Diff_Serial_TX, .Discontinued_YN = Me.Discontinued_YN, .Qty_Sold_NR = Me.Qty_Sold_NR, .Ref_Item_CD = Me.Ref_Item_CD, .case_qty_nr = Me.case_qty_nr, .Warehouse_ID = Me.Warehouse_ID, .Order_Multiplier_NR = Me.Order_Multiplier_NR, .Skid_Qty = Me.Skid_Qty}
    End Function
#End Region

End Class
