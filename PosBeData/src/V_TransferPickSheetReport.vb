' Holds one row of the transfer pick-sheet report as an editable business object, with one
' nullable backing field per column plus a few values derived from those columns. Rows arrive
' through the long constructor or through LoadDataFromDto, which pushes each column through its
' property setter and then, by default, calls AcceptChanges to copy every column into the
' Original* snapshot. BeginEdit and CancelEdit keep a second snapshot in the m_Old* fields so an
' edit can be rolled back, and CancelEdit also drops a still-new row from its ParentList. GetDto
' and GetClone read the columns back out, one into a freshly built transfer object and one into a
' new instance with its own GUID. The derived case counts divide stored quantities by
' order_qty_nr, and Locations_No_Inventory loads item locations through the parent collection's
' DataManager.
Imports GalriVik
Imports System.Collections.Generic
Imports PosCommon


''' <summary>
''' V_TransferPickSheetReport Business Entity Object
''' </summary>
Public Class V_TransferPickSheetReport
    Inherits BaseBizDataObject
    ''' <summary>
    ''' Plain flag kept outside the column set: the constructors, LoadDataFromDto, GetDto, GetClone,
    ''' AcceptChanges and both edit snapshots never touch it, so it keeps whatever a caller last
    ''' assigned and does not survive a round trip through a dto.
    ''' </summary>
    Private m_IsSoldOut As Boolean

    ''' <summary>
    ''' Unlike the column properties, this setter stores every value unconditionally and raises no
    ''' property-change notification, so a bound view is not told when the flag changes.
    ''' </summary>
    Public Property IsSoldOut As Boolean
        Get
            Return m_IsSoldOut
        End Get
        Set(value As Boolean)
            m_IsSoldOut = value
        End Set
    End Property

    ''' <summary>
    ''' Ordered quantity expressed in order units. The getter divides Ordered_NR by order_qty_nr
    ''' whenever order_qty_nr is above 0, counting a missing Ordered_NR as 0; a missing, zero or
    ''' negative order_qty_nr gives 0. Example: Ordered_NR 36 with order_qty_nr 12 reads as 3, and
    ''' Ordered_NR Nothing with order_qty_nr 12 reads as 0.
    ''' </summary>
    Public Property OrderUnbound As Decimal
        Get
            ' On a Nothing order_qty_nr the lifted comparison yields Nothing, which If treats as
            ' False, so that case skips the division and falls through to the final Return 0D.
            If order_qty_nr > 0 Then
                Dim nOrder As Decimal = 0.0D
                If Ordered_NR.HasValue Then
                    nOrder = Ordered_NR
                End If
                ' Dividing by the nullable order_qty_nr produces a Decimal? that is narrowed to
                ' Decimal on return; the guard above means it always holds a value at this point.
                Return nOrder / order_qty_nr
            End If
            Return 0D
        End Get
        Set(value As Decimal)
            ' The setter converts a count in order units back into Ordered_NR, multiplying by
            ' order_qty_nr only when order_qty_nr exceeds 1 and otherwise storing the value
            ' unchanged. Example: setting 3 with order_qty_nr 12 stores 36; setting 3 with
            ' order_qty_nr 1, 0 or Nothing stores 3.
            Dim div As Decimal = 1.0D
            If order_qty_nr.HasValue Then
                If order_qty_nr > 1.0D Then
                    div = order_qty_nr
                End If
            End If

            ' Writes through the Ordered_NR property rather than its field, so the Ordered_NR
            ' change notification fires when the product differs from the stored value; nothing is
            ' raised under the name OrderUnbound itself.
            Ordered_NR = value * div
        End Set
    End Property

    ''' <summary>
    ''' Picked quantity Qty_NR expressed in order units. The divisor is order_qty_nr when it is
    ''' above 1 and 1 otherwise, and a missing Qty_NR counts as 0. Example: Qty_NR 30 with
    ''' order_qty_nr 12 reads 2.5; with order_qty_nr 1 or Nothing it reads 30.
    ''' </summary>
    Public Property PickedCasesUnbound As Decimal
        Get
            ' Starting the divisor at 1 means a missing, zero, negative or fractional order_qty_nr
            ' never reaches the division, so this getter cannot divide by zero.
            Dim div As Decimal = 1.0D
            If order_qty_nr.HasValue Then
                If order_qty_nr > 1.0D Then
                    div = order_qty_nr
                End If
            End If
            Dim nQty As Decimal = 0D
            If Qty_NR.HasValue Then
                nQty = Qty_NR
            End If
            Return nQty / div
        End Get
        Set(value As Decimal)
            ' Mirrors the getter with the same divisor, so a value set here reads back unchanged.
            ' Example: with order_qty_nr 12, setting 2.5 stores Qty_NR 30, and the getter then
            ' returns 30 / 12 = 2.5.
            Dim div As Decimal = 1.0D
            If order_qty_nr.HasValue Then
                If order_qty_nr > 1.0D Then
                    div = order_qty_nr
                End If
            End If

            ' Routed through the Qty_NR setter so the change is compared, stored and notified
            ' under Qty_NR; a Qty_NR equal to the current one raises nothing.
            Qty_NR = value * div
        End Set
    End Property

    ''' <summary>
    ''' Order_Multiple_NR expressed in order units. A missing or non-positive Order_Multiple_NR
    ''' gives 0 and a zero order_qty_nr gives 0. Unlike the other conversions the divisor is not
    ''' raised to 1 for small values, so an order_qty_nr of 0.5 turns an Order_Multiple_NR of 6 into
    ''' 12.
    ''' </summary>
    Public ReadOnly Property Order_Multiple_Cases As Decimal?
        Get
            ' A Nothing Order_Multiple_NR makes this lifted comparison Nothing, which If treats as
            ' False, so once inside the block the HasValue check below is always true.
            If Order_Multiple_NR > 0 Then
                Dim nOM As Decimal = 0.0D
                If Order_Multiple_NR.HasValue Then
                    nOM = Order_Multiple_NR
                End If
                ' Example: Order_Multiple_NR 24 with order_qty_nr 12 gives 2. A zero order_qty_nr
                ' gives 0. When order_qty_nr is Nothing, the lifted division yields Nothing.
                If order_qty_nr = 0 Then
                    Return 0D
                End If
                Return nOM / order_qty_nr
            End If
            Return 0D
        End Get
    End Property

    ''' <summary>
    ''' Qty_Available_Nr expressed in order units, using the same divisor rule as
    ''' PickedCasesUnbound. Example: Qty_Available_Nr 100 with order_qty_nr 24 gives 4.1666… with no
    ''' rounding applied by this property; a missing Qty_Available_Nr gives 0.
    ''' </summary>
    Public ReadOnly Property Qty_Available_Cases As Decimal
        Get
            Dim div As Decimal = 1.0D
            If order_qty_nr.HasValue Then
                If order_qty_nr > 1.0D Then
                    div = order_qty_nr
                End If
            End If
            Dim nQty As Decimal = 0D
            If Qty_Available_Nr.HasValue Then
                nQty = Qty_Available_Nr
            End If
            Return nQty / div
        End Get
    End Property

    ''' <summary>
    ''' Order_Multiple_NR divided by Skid_NR. Nothing is returned only when Skid_NR is missing; a
    ''' missing Order_Multiple_NR counts as 0, and a zero Skid_NR is replaced by 1 so the division
    ''' cannot fail. Example: Order_Multiple_NR 6 with Skid_NR 48 gives 0.125, and with Skid_NR 0
    ''' gives 6.
    ''' </summary>
    Public ReadOnly Property Order_Multiple_Per_Skid_Qty As Decimal?
        Get
            If Skid_NR.HasValue Then
                Dim nOrderMultiple As Decimal = Order_Multiple_NR.GetValueOrDefault(0.0D)
                Dim nSkid As Decimal = Skid_NR.GetValueOrDefault()
                If nSkid = 0D Then
                    nSkid = 1.0D
                End If
                Return nOrderMultiple / nSkid
            End If
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' True only when Wholesale_YN upper-cases to exactly "Y": "y" counts, while " Y", "YES", an
    ''' empty string and Nothing all give False. ToUpper follows the current culture's casing rules.
    ''' </summary>
    Public ReadOnly Property Is_Wholesale As Boolean
        Get
            If Not Wholesale_YN Is Nothing Then
                If Wholesale_YN.ToUpper() = "Y" Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Builds a comma-separated list of the names of active item locations for this row's Item_ID
    ''' in its Source_Warehouse_ID, sorted by Order_NR. ParentList must be set, because the query is
    ''' created from ParentList.DataManager, and every read runs a new load, so reading it for many
    ''' rows runs one load per row each time.
    ''' </summary>
    Public ReadOnly Property Locations_No_Inventory As String
        Get
            Dim sResult As String = String.Empty

            Dim oItemLocs As New ItemLocationCollection(ParentList.DataManager)
            ' The three filters keep only locations whose Activ_YN is exactly "Y" and that match
            ' both the warehouse and the item of this row; a missing Item_ID or
            ' Source_Warehouse_ID is handed to the query as it stands.
            oItemLocs.Query.SetWhere_Activ_YN_Equals("Y")
            oItemLocs.Query.SetWhere_Warehouse_ID_Equals(Source_Warehouse_ID)
            oItemLocs.Query.SetWhere_Item_ID_Equals(Item_ID)
            ' Order_NR sets the sequence of names in the result, so the first listed name is the
            ' location with the lowest Order_NR.
            oItemLocs.Query.OrderBy = "Order_NR"
            oItemLocs.LoadDataUsingQuery()

            ' Names that are Nothing, empty or only whitespace are skipped, so a location without
            ' a name leaves no empty slot. Example: names "A1", blank and "B2" build "A1, B2, "
            ' before the trailing separator is trimmed.
            For Each oLoc In oItemLocs
                If Not String.IsNullOrWhiteSpace(oLoc.Location_Name_TX) Then
                    sResult &= oLoc.Location_Name_TX & ", "
                End If
            Next

            ' Removes the final ", " left by the loop; with no named locations nothing was
            ' appended and the empty string is returned.
            If sResult.EndsWith(", ") Then
                sResult = sResult.Substring(0, sResult.Length - 2)
            End If
            Return sResult
        End Get
    End Property

    ''' <summary>
    ''' Parameterless constructor used for fresh rows and by GetClone; every column starts as
    ''' Nothing and the remaining setup is left to LoadNew.
    ''' </summary>
    Public Sub New()

        LoadNew()

    End Sub

    ''' <summary>
    ''' Fills every column from its argument, in the same order as the dto properties. The values go
    ''' straight into the backing fields and bypass the setters, so no change notifications fire and
    ''' no snapshot is taken: the Original* properties stay Nothing until AcceptChanges runs, and
    ''' DtoGUID and ParentList are left unassigned.
    ''' </summary>
    Sub New(nTransfer_Dtl_ID As Decimal?, nTransfer_ID As Decimal?, nItem_ID As Decimal?, nQty_NR As Decimal?, nSource_Location_ID As Decimal?, nDestination_Location_ID As Decimal?, nCreat_DT As Date?, nCreat_BY As String, nMod_DT As Date?, nMod_BY As String, nActiv_YN As String, nStyle_TX As String, nSize_TX As String, nMfg_ID As Decimal?, nColor_ID As Decimal?, nVendor_Name_TX As String, nColor_Name_TX As String, nItemNum As String, nRef_Unit_CD As Decimal?, nName_TX As String, nSourceLocation As String, nDestinationLocation As String, nSource_Warehouse_ID As Decimal?, nDestination_Warehouse_ID As Decimal?, nSource_Location_Order_NR As Decimal?, nQty_Available_Nr As Decimal?, nDest_Current_Qty_Available_Nr As Decimal?, nCategory_Name_TX As String, nDept_Name_TX As String, nCategory_ID As Decimal?, nDept_ID As Decimal?, nSubCategory_Name_Tx As String, nSub_Category_ID As Decimal?, nSell_Price_Nr As Decimal?, nExp_DT As Date?, nDiscount_DT As Date?, nLast_Sellable_DT As Date?, nSource_Warehouse As String, nDest_Warehouse As String, nCost_NR As Decimal?, norder_qty_nr As Decimal?, nSpecial_Price_NR As Decimal?, nWholesale_YN As String, nOrdered_NR As Decimal?, nFinished_YN As String, nLast_Received_DT As Date?, nCurrent_Min_Order_Qty_NR As Decimal?, nOrder_Multiple_NR As Decimal?, nSkid_NR As Decimal?, nTransfer_Name_TX As String)
        ' Only the base constructor runs here; unlike the parameterless constructor, LoadNew is
        ' not called.
        MyBase.New()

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
        m_Source_Warehouse_ID = nSource_Warehouse_ID
        m_Destination_Warehouse_ID = nDestination_Warehouse_ID
        m_Source_Location_Order_NR = nSource_Location_Order_NR
        m_Qty_Available_Nr = nQty_Available_Nr
        m_Dest_Current_Qty_Available_Nr = nDest_Current_Qty_Available_Nr
        m_Category_Name_TX = nCategory_Name_TX
        m_Dept_Name_TX = nDept_Name_TX
        m_Category_ID = nCategory_ID
        m_Dept_ID = nDept_ID
        m_SubCategory_Name_Tx = nSubCategory_Name_Tx
        m_Sub_Category_ID = nSub_Category_ID
        m_Sell_Price_Nr = nSell_Price_Nr
        m_Exp_DT = nExp_DT
        m_Discount_DT = nDiscount_DT
        m_Last_Sellable_DT = nLast_Sellable_DT
        m_Source_Warehouse = nSource_Warehouse
        m_Dest_Warehouse = nDest_Warehouse
        m_Cost_NR = nCost_NR
        m_order_qty_nr = norder_qty_nr
        m_Special_Price_NR = nSpecial_Price_NR
        m_Wholesale_YN = nWholesale_YN
        m_Ordered_NR = nOrdered_NR
        m_Finished_YN = nFinished_YN
        m_Last_Received_DT = nLast_Received_DT
        m_Current_Min_Order_Qty_NR = nCurrent_Min_Order_Qty_NR
        m_Order_Multiple_NR = nOrder_Multiple_NR
        m_Skid_NR = nSkid_NR
        m_Transfer_Name_TX = nTransfer_Name_TX
    End Sub

    ''' <summary>
    ''' Collection that owns this row. It is Friend, so code elsewhere in this assembly can set it
    ''' without going through the property; CancelEdit removes a new row from it and
    ''' Locations_No_Inventory reads its DataManager.
    ''' </summary>
    Friend m_ParentList As V_TransferPickSheetReportCollection

    ''' <summary>
    ''' Must be set before Locations_No_Inventory is read. It is carried neither by GetDto nor by
    ''' GetClone, so a clone or a row rebuilt from a dto starts without a parent.
    ''' </summary>
    Public Property ParentList() As V_TransferPickSheetReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_TransferPickSheetReportCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Marks the current column values as the committed state by copying each one into its m_Org*
    ''' field before the base AcceptChanges runs. LoadDataFromDto calls this by default right after
    ''' loading, which is how the Original* properties come to match freshly loaded data.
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
        m_OrgSource_Warehouse_ID = m_Source_Warehouse_ID
        m_OrgDestination_Warehouse_ID = m_Destination_Warehouse_ID
        m_OrgSource_Location_Order_NR = m_Source_Location_Order_NR
        m_OrgQty_Available_Nr = m_Qty_Available_Nr
        m_OrgDest_Current_Qty_Available_Nr = m_Dest_Current_Qty_Available_Nr
        m_OrgCategory_Name_TX = m_Category_Name_TX
        m_OrgDept_Name_TX = m_Dept_Name_TX
        m_OrgCategory_ID = m_Category_ID
        m_OrgDept_ID = m_Dept_ID
        m_OrgSubCategory_Name_Tx = m_SubCategory_Name_Tx
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_OrgSell_Price_Nr = m_Sell_Price_Nr
        m_OrgExp_DT = m_Exp_DT
        m_OrgDiscount_DT = m_Discount_DT
        m_OrgLast_Sellable_DT = m_Last_Sellable_DT
        m_OrgSource_Warehouse = m_Source_Warehouse
        m_OrgDest_Warehouse = m_Dest_Warehouse
        m_OrgCost_NR = m_Cost_NR
        m_Orgorder_qty_nr = m_order_qty_nr
        m_OrgSpecial_Price_NR = m_Special_Price_NR
        m_OrgWholesale_YN = m_Wholesale_YN
        m_OrgOrdered_NR = m_Ordered_NR
        m_OrgFinished_YN = m_Finished_YN
        m_OrgLast_Received_DT = m_Last_Received_DT
        m_OrgCurrent_Min_Order_Qty_NR = m_Current_Min_Order_Qty_NR
        m_OrgOrder_Multiple_NR = m_Order_Multiple_NR
        m_OrgSkid_NR = m_Skid_NR
        m_OrgTransfer_Name_TX = m_Transfer_Name_TX
        ' Called after the copy, so the Original* values already match the current ones by the
        ' time the base class handles its own part.
        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Starts an edit. The m_Old* snapshot is taken only when no edit is active, so repeated
    ''' BeginEdit calls keep the values from the first call, and a later CancelEdit returns to that
    ''' point rather than to the most recent call.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then 'save the values for cancel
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
            m_OldSource_Warehouse_ID = m_Source_Warehouse_ID
            m_OldDestination_Warehouse_ID = m_Destination_Warehouse_ID
            m_OldSource_Location_Order_NR = m_Source_Location_Order_NR
            m_OldQty_Available_Nr = m_Qty_Available_Nr
            m_OldDest_Current_Qty_Available_Nr = m_Dest_Current_Qty_Available_Nr
            m_OldCategory_Name_TX = m_Category_Name_TX
            m_OldDept_Name_TX = m_Dept_Name_TX
            m_OldCategory_ID = m_Category_ID
            m_OldDept_ID = m_Dept_ID
            m_OldSubCategory_Name_Tx = m_SubCategory_Name_Tx
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_OldSell_Price_Nr = m_Sell_Price_Nr
            m_OldExp_DT = m_Exp_DT
            m_OldDiscount_DT = m_Discount_DT
            m_OldLast_Sellable_DT = m_Last_Sellable_DT
            m_OldSource_Warehouse = m_Source_Warehouse
            m_OldDest_Warehouse = m_Dest_Warehouse
            m_OldCost_NR = m_Cost_NR
            m_Oldorder_qty_nr = m_order_qty_nr
            m_OldSpecial_Price_NR = m_Special_Price_NR
            m_OldWholesale_YN = m_Wholesale_YN
            m_OldOrdered_NR = m_Ordered_NR
            m_OldFinished_YN = m_Finished_YN
            m_OldLast_Received_DT = m_Last_Received_DT
            m_OldCurrent_Min_Order_Qty_NR = m_Current_Min_Order_Qty_NR
            m_OldOrder_Multiple_NR = m_Order_Multiple_NR
            m_OldSkid_NR = m_Skid_NR
            m_OldTransfer_Name_TX = m_Transfer_Name_TX
        End If
        ' Set after the snapshot so the guard above tests the state from before this call; within
        ' this class only CancelEdit resets it.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Rolls back to the m_Old* snapshot when an edit is active. The restore writes the backing
    ''' fields directly, so no property-change notifications fire for the restored values, and the
    ''' Original* snapshot is left untouched.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then 'restore the original values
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
            m_Source_Warehouse_ID = m_OldSource_Warehouse_ID
            m_Destination_Warehouse_ID = m_OldDestination_Warehouse_ID
            m_Source_Location_Order_NR = m_OldSource_Location_Order_NR
            m_Qty_Available_Nr = m_OldQty_Available_Nr
            m_Dest_Current_Qty_Available_Nr = m_OldDest_Current_Qty_Available_Nr
            m_Category_Name_TX = m_OldCategory_Name_TX
            m_Dept_Name_TX = m_OldDept_Name_TX
            m_Category_ID = m_OldCategory_ID
            m_Dept_ID = m_OldDept_ID
            m_SubCategory_Name_Tx = m_OldSubCategory_Name_Tx
            m_Sub_Category_ID = m_OldSub_Category_ID
            m_Sell_Price_Nr = m_OldSell_Price_Nr
            m_Exp_DT = m_OldExp_DT
            m_Discount_DT = m_OldDiscount_DT
            m_Last_Sellable_DT = m_OldLast_Sellable_DT
            m_Source_Warehouse = m_OldSource_Warehouse
            m_Dest_Warehouse = m_OldDest_Warehouse
            m_Cost_NR = m_OldCost_NR
            m_order_qty_nr = m_Oldorder_qty_nr
            m_Special_Price_NR = m_OldSpecial_Price_NR
            m_Wholesale_YN = m_OldWholesale_YN
            m_Ordered_NR = m_OldOrdered_NR
            m_Finished_YN = m_OldFinished_YN
            m_Last_Received_DT = m_OldLast_Received_DT
            m_Current_Min_Order_Qty_NR = m_OldCurrent_Min_Order_Qty_NR
            m_Order_Multiple_NR = m_OldOrder_Multiple_NR
            m_Skid_NR = m_OldSkid_NR
            m_Transfer_Name_TX = m_OldTransfer_Name_TX
        End If
        ' Runs whether or not an edit was active: a row still flagged as new is removed from its
        ' parent list on cancel, so cancelling a freshly added row discards it from the
        ' collection. VB's And evaluates both operands here, which is harmless because neither has
        ' side effects.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Cleared last so that the next BeginEdit takes a fresh snapshot of whatever values are
        ' current at that time.
        m_Editing = False
    End Sub

    ''' <summary>
    ''' Instance identifier exchanged with the dto: LoadDataFromDto copies it in, GetDto copies it
    ''' out, and GetClone gives the copy a newly generated one so the original and the clone never
    ''' share it.
    ''' </summary>
    Private m_DtoGUID As System.Guid

    ''' <summary>
    ''' Dto's guid that is unique instance identifier.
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
    ''' Last dto this object was loaded from or produced. LoadDataFromDto stores the incoming
    ''' instance, and each GetDto call replaces it with a newly built one.
    ''' </summary>
    Private m_Dto As dtoV_TransferPickSheetReport

    ''' <summary>
    ''' Transfer_Dtl_ID column.
    ''' </summary>
    Private m_Transfer_Dtl_ID As Decimal?

    ''' <remarks>
    ''' Primary Key
    ''' </remarks>
    Public Property Transfer_Dtl_ID() As Decimal?
        Get
            ' Both branches return the same value the field holds, so the getter behaves as a
            ' plain read of m_Transfer_Dtl_ID.
            If Not m_Transfer_Dtl_ID.HasValue Then
                Return Nothing
            Else
                Return m_Transfer_Dtl_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' The setter has three cases: a value over Nothing stores and notifies; Nothing over
            ' Nothing does nothing; otherwise Nullable Equals decides, so a different number or
            ' Nothing over a value stores and notifies, while an equal value is ignored. Example:
            ' assigning 5, then 5 again, then Nothing raises two notifications in total.
            If value.HasValue And Not m_Transfer_Dtl_ID.HasValue Then
                m_Transfer_Dtl_ID = value
                NotifyPropertyChanged("Transfer_Dtl_ID")
            ElseIf Not m_Transfer_Dtl_ID.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Transfer_Dtl_ID) Then
                    m_Transfer_Dtl_ID = value
                    NotifyPropertyChanged("Transfer_Dtl_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Transfer_ID column.
    ''' </summary>
    Private m_Transfer_ID As Decimal?

    ''' <summary>
    ''' Same change rule as Transfer_Dtl_ID; a notification under Transfer_ID fires only when the
    ''' stored value really changes, including a change to or from Nothing.
    ''' </summary>
    Public Property Transfer_ID() As Decimal?
        Get
            If Not m_Transfer_ID.HasValue Then
                Return Nothing
            Else
                Return m_Transfer_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Transfer_ID.HasValue Then
                m_Transfer_ID = value
                NotifyPropertyChanged("Transfer_ID")
            ElseIf Not m_Transfer_ID.HasValue And Not value.HasValue Then
                'do nothing
            Else
                ' Nullable Equals compares the underlying Decimal values, so 7 and 7.0 count as
                ' equal and leave the field and its scale as they were.
                If Not value.Equals(m_Transfer_ID) Then
                    m_Transfer_ID = value
                    NotifyPropertyChanged("Transfer_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Item_ID column.
    ''' </summary>
    Private m_Item_ID As Decimal?

    ''' <summary>
    ''' Used as the item filter in Locations_No_Inventory, so changing it changes that list on the
    ''' next read, without any notification raised for Locations_No_Inventory.
    ''' </summary>
    Public Property Item_ID() As Decimal?
        Get
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf Not m_Item_ID.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Item_ID) Then
                    m_Item_ID = value
                    NotifyPropertyChanged("Item_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Qty_NR column.
    ''' </summary>
    Private m_Qty_NR As Decimal?

    ''' <summary>
    ''' Also written by the PickedCasesUnbound setter, which stores the case count multiplied by the
    ''' divisor, and read back by its getter, so the two views of this quantity always agree.
    ''' </summary>
    Public Property Qty_NR() As Decimal?
        Get
            If Not m_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return m_Qty_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Qty_NR.HasValue Then
                m_Qty_NR = value
                NotifyPropertyChanged("Qty_NR")
            ElseIf Not m_Qty_NR.HasValue And Not value.HasValue Then
                'do nothing
            Else
                ' Decimal equality ignores trailing zeros, so replacing 30 with 30.00 counts as no
                ' change and raises no notification.
                If Not value.Equals(m_Qty_NR) Then
                    m_Qty_NR = value
                    NotifyPropertyChanged("Qty_NR")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Source_Location_ID column.
    ''' </summary>
    Private m_Source_Location_ID As Decimal?

    ''' <summary>
    ''' Carried through the constructor, dto load, snapshots, GetDto and GetClone like every other
    ''' column; nothing in this class computes anything from it.
    ''' </summary>
    Public Property Source_Location_ID() As Decimal?
        Get
            If Not m_Source_Location_ID.HasValue Then
                Return Nothing
            Else
                Return m_Source_Location_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Source_Location_ID.HasValue Then
                m_Source_Location_ID = value
                NotifyPropertyChanged("Source_Location_ID")
            ElseIf Not m_Source_Location_ID.HasValue And Not value.HasValue Then
                'do nothing
            Else
                ' A Nothing value over a stored value reaches this branch, and because Equals then
                ' returns False, the field is cleared and the change is notified.
                If Not value.Equals(m_Source_Location_ID) Then
                    m_Source_Location_ID = value
                    NotifyPropertyChanged("Source_Location_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Destination_Location_ID column.
    ''' </summary>
    Private m_Destination_Location_ID As Decimal?

    ''' <summary>
    ''' Carried with the other columns and not read by any derived property here; its setter follows
    ''' the same nullable change rule as Transfer_Dtl_ID.
    ''' </summary>
    Public Property Destination_Location_ID() As Decimal?
        Get
            If Not m_Destination_Location_ID.HasValue Then
                Return Nothing
            Else
                Return m_Destination_Location_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Destination_Location_ID.HasValue Then
                m_Destination_Location_ID = value
                NotifyPropertyChanged("Destination_Location_ID")
            ElseIf Not m_Destination_Location_ID.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Destination_Location_ID) Then
                    m_Destination_Location_ID = value
                    NotifyPropertyChanged("Destination_Location_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Creat_DT column.
    ''' </summary>
    Private m_Creat_DT As Date?

    ''' <summary>
    ''' Nullable date column with the same change rule as the numeric columns.
    ''' </summary>
    Public Property Creat_DT() As Date?
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal value As Date?)
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Not m_Creat_DT.HasValue And Not value.HasValue Then
                'do nothing
            Else
                ' Date equality compares ticks only, so two values for the same instant that
                ' differ only in DateTimeKind count as equal and the stored one is kept.
                If Not value.Equals(m_Creat_DT) Then
                    m_Creat_DT = value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Creat_BY column.
    ''' </summary>
    Private m_Creat_BY As String

    ''' <summary>
    ''' String columns use their own rule: Nothing and the empty string are treated as the same
    ''' state, so switching between them neither stores nor notifies. Example: a field holding
    ''' Nothing stays Nothing when "" is assigned. Non-empty over empty stores, empty over non-empty
    ''' stores the new Nothing or "", and two non-empty values are compared ordinally.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Creat_BY) Then
                ' String Equals is ordinal and case-sensitive, so changing "abc" to "ABC" stores
                ' and notifies.
                If Not value.Equals(m_Creat_BY) Then
                    m_Creat_BY = value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Mod_DT column.
    ''' </summary>
    Private m_Mod_DT As Date?

    ''' <summary>
    ''' Nullable date column; the setter notifies under Mod_DT only when the stored value differs.
    ''' </summary>
    Public Property Mod_DT() As Date?
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal value As Date?)
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Not m_Mod_DT.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Mod_DT) Then
                    m_Mod_DT = value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Mod_BY column.
    ''' </summary>
    Private m_Mod_BY As String

    ''' <summary>
    ''' Text column with the same Nothing-versus-empty rule as Creat_BY; no trimming or length check
    ''' is applied.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Mod_BY) Then
                If Not value.Equals(m_Mod_BY) Then
                    m_Mod_BY = value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Activ_YN column.
    ''' </summary>
    Private m_Activ_YN As String

    ''' <summary>
    ''' Stored exactly as given; nothing in this class upper-cases it or checks it against "Y" or
    ''' "N".
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Activ_YN) Then
                If Not value.Equals(m_Activ_YN) Then
                    m_Activ_YN = value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Style_TX column.
    ''' </summary>
    Private m_Style_TX As String

    ''' <summary>
    ''' Text column; an empty string assigned over a non-empty value stores the empty string, not
    ''' Nothing.
    ''' </summary>
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Style_TX) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(value) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Style_TX) Then
                If Not value.Equals(m_Style_TX) Then
                    m_Style_TX = value
                    NotifyPropertyChanged("Style_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Size_TX column.
    ''' </summary>
    Private m_Size_TX As String

    ''' <summary>
    ''' Text column handled like Creat_BY; whitespace-only text counts as non-empty here because
    ''' IsNullOrEmpty, not IsNullOrWhiteSpace, is used.
    ''' </summary>
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Size_TX) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(value) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Size_TX) Then
                If Not value.Equals(m_Size_TX) Then
                    m_Size_TX = value
                    NotifyPropertyChanged("Size_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Mfg_ID column.
    ''' </summary>
    Private m_Mfg_ID As Decimal?

    ''' <summary>
    ''' Nullable numeric column with the same three-case change rule as Transfer_Dtl_ID.
    ''' </summary>
    Public Property Mfg_ID() As Decimal?
        Get
            If Not m_Mfg_ID.HasValue Then
                Return Nothing
            Else
                Return m_Mfg_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Mfg_ID.HasValue Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf Not m_Mfg_ID.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Mfg_ID) Then
                    m_Mfg_ID = value
                    NotifyPropertyChanged("Mfg_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Color_ID column.
    ''' </summary>
    Private m_Color_ID As Decimal?

    ''' <summary>
    ''' Nullable numeric column; like every column it is copied by AcceptChanges, BeginEdit, GetDto
    ''' and GetClone.
    ''' </summary>
    Public Property Color_ID() As Decimal?
        Get
            If Not m_Color_ID.HasValue Then
                Return Nothing
            Else
                Return m_Color_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Color_ID.HasValue Then
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            ElseIf Not m_Color_ID.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Color_ID) Then
                    m_Color_ID = value
                    NotifyPropertyChanged("Color_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Vendor_Name_TX column.
    ''' </summary>
    Private m_Vendor_Name_TX As String

    ''' <summary>
    ''' Text column following the shared string rule, so assigning "" to a field holding Nothing
    ''' leaves it Nothing.
    ''' </summary>
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                If Not value.Equals(m_Vendor_Name_TX) Then
                    m_Vendor_Name_TX = value
                    NotifyPropertyChanged("Vendor_Name_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Color_Name_TX column.
    ''' </summary>
    Private m_Color_Name_TX As String

    ''' <summary>
    ''' Text column following the shared string rule; only non-empty values are compared for
    ''' equality.
    ''' </summary>
    Public Property Color_Name_TX() As String
        Get
            Return m_Color_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Color_Name_TX) Then
                m_Color_Name_TX = value
                NotifyPropertyChanged("Color_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Color_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Color_Name_TX = value
                NotifyPropertyChanged("Color_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Color_Name_TX) Then
                If Not value.Equals(m_Color_Name_TX) Then
                    m_Color_Name_TX = value
                    NotifyPropertyChanged("Color_Name_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' ItemNum column.
    ''' </summary>
    Private m_ItemNum As String

    ''' <summary>
    ''' Text column following the shared string rule; the comparison is case-sensitive, so item
    ''' numbers differing only in case count as a change.
    ''' </summary>
    Public Property ItemNum() As String
        Get
            Return m_ItemNum
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_ItemNum) Then
                m_ItemNum = value
                NotifyPropertyChanged("ItemNum")
            ElseIf Not String.IsNullOrEmpty(m_ItemNum) And String.IsNullOrEmpty(value) Then
                m_ItemNum = value
                NotifyPropertyChanged("ItemNum")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_ItemNum) Then
                If Not value.Equals(m_ItemNum) Then
                    m_ItemNum = value
                    NotifyPropertyChanged("ItemNum")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Ref_Unit_CD column.
    ''' </summary>
    Private m_Ref_Unit_CD As Decimal?

    ''' <summary>
    ''' Nullable numeric column with the shared change rule; nothing in this class reads it apart
    ''' from the copy routines.
    ''' </summary>
    Public Property Ref_Unit_CD() As Decimal?
        Get
            If Not m_Ref_Unit_CD.HasValue Then
                Return Nothing
            Else
                Return m_Ref_Unit_CD.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Ref_Unit_CD.HasValue Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf Not m_Ref_Unit_CD.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Ref_Unit_CD) Then
                    m_Ref_Unit_CD = value
                    NotifyPropertyChanged("Ref_Unit_CD")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Name_TX column.
    ''' </summary>
    Private m_Name_TX As String

    ''' <summary>
    ''' Text column following the shared string rule.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Name_TX) Then
                If Not value.Equals(m_Name_TX) Then
                    m_Name_TX = value
                    NotifyPropertyChanged("Name_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' SourceLocation column.
    ''' </summary>
    Private m_SourceLocation As String

    ''' <summary>
    ''' Text column holding a location name as given; it is independent of the list built by
    ''' Locations_No_Inventory, which is loaded separately.
    ''' </summary>
    Public Property SourceLocation() As String
        Get
            Return m_SourceLocation
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_SourceLocation) Then
                m_SourceLocation = value
                NotifyPropertyChanged("SourceLocation")
            ElseIf Not String.IsNullOrEmpty(m_SourceLocation) And String.IsNullOrEmpty(value) Then
                m_SourceLocation = value
                NotifyPropertyChanged("SourceLocation")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_SourceLocation) Then
                If Not value.Equals(m_SourceLocation) Then
                    m_SourceLocation = value
                    NotifyPropertyChanged("SourceLocation")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' DestinationLocation column.
    ''' </summary>
    Private m_DestinationLocation As String

    ''' <summary>
    ''' Text column following the shared string rule.
    ''' </summary>
    Public Property DestinationLocation() As String
        Get
            Return m_DestinationLocation
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_DestinationLocation) Then
                m_DestinationLocation = value
                NotifyPropertyChanged("DestinationLocation")
            ElseIf Not String.IsNullOrEmpty(m_DestinationLocation) And String.IsNullOrEmpty(value) Then
                m_DestinationLocation = value
                NotifyPropertyChanged("DestinationLocation")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_DestinationLocation) Then
                If Not value.Equals(m_DestinationLocation) Then
                    m_DestinationLocation = value
                    NotifyPropertyChanged("DestinationLocation")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Source_Warehouse_ID column.
    ''' </summary>
    Private m_Source_Warehouse_ID As Decimal?

    ''' <summary>
    ''' Together with Item_ID this is the warehouse filter in Locations_No_Inventory; a change here
    ''' affects the next read of that list without any notification for it.
    ''' </summary>
    Public Property Source_Warehouse_ID() As Decimal?
        Get
            If Not m_Source_Warehouse_ID.HasValue Then
                Return Nothing
            Else
                Return m_Source_Warehouse_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Source_Warehouse_ID.HasValue Then
                m_Source_Warehouse_ID = value
                NotifyPropertyChanged("Source_Warehouse_ID")
            ElseIf Not m_Source_Warehouse_ID.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Source_Warehouse_ID) Then
                    m_Source_Warehouse_ID = value
                    NotifyPropertyChanged("Source_Warehouse_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Destination_Warehouse_ID column.
    ''' </summary>
    Private m_Destination_Warehouse_ID As Decimal?

    ''' <summary>
    ''' Nullable numeric column with the shared change rule.
    ''' </summary>
    Public Property Destination_Warehouse_ID() As Decimal?
        Get
            If Not m_Destination_Warehouse_ID.HasValue Then
                Return Nothing
            Else
                Return m_Destination_Warehouse_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Destination_Warehouse_ID.HasValue Then
                m_Destination_Warehouse_ID = value
                NotifyPropertyChanged("Destination_Warehouse_ID")
            ElseIf Not m_Destination_Warehouse_ID.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Destination_Warehouse_ID) Then
                    m_Destination_Warehouse_ID = value
                    NotifyPropertyChanged("Destination_Warehouse_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Source_Location_Order_NR column.
    ''' </summary>
    Private m_Source_Location_Order_NR As Decimal?

    ''' <summary>
    ''' Nullable numeric column with the shared change rule; it is stored for the row and has no
    ''' part in the Order_NR ordering used by Locations_No_Inventory, which sorts the loaded
    ''' locations itself.
    ''' </summary>
    Public Property Source_Location_Order_NR() As Decimal?
        Get
            If Not m_Source_Location_Order_NR.HasValue Then
                Return Nothing
            Else
                Return m_Source_Location_Order_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Source_Location_Order_NR.HasValue Then
                m_Source_Location_Order_NR = value
                NotifyPropertyChanged("Source_Location_Order_NR")
            ElseIf Not m_Source_Location_Order_NR.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Source_Location_Order_NR) Then
                    m_Source_Location_Order_NR = value
                    NotifyPropertyChanged("Source_Location_Order_NR")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Qty_Available_Nr column.
    ''' </summary>
    Private m_Qty_Available_Nr As Decimal?

    ''' <summary>
    ''' Source of Qty_Available_Cases, which divides it by order_qty_nr when that is above 1.
    ''' </summary>
    Public Property Qty_Available_Nr() As Decimal?
        Get
            If Not m_Qty_Available_Nr.HasValue Then
                Return Nothing
            Else
                Return m_Qty_Available_Nr.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Qty_Available_Nr.HasValue Then
                m_Qty_Available_Nr = value
                NotifyPropertyChanged("Qty_Available_Nr")
            ElseIf Not m_Qty_Available_Nr.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Qty_Available_Nr) Then
                    m_Qty_Available_Nr = value
                    NotifyPropertyChanged("Qty_Available_Nr")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Dest_Current_Qty_Available_Nr column.
    ''' </summary>
    Private m_Dest_Current_Qty_Available_Nr As Decimal?

    ''' <summary>
    ''' Nullable numeric column with the shared change rule; no derived property here reads it.
    ''' </summary>
    Public Property Dest_Current_Qty_Available_Nr() As Decimal?
        Get
            If Not m_Dest_Current_Qty_Available_Nr.HasValue Then
                Return Nothing
            Else
                Return m_Dest_Current_Qty_Available_Nr.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Dest_Current_Qty_Available_Nr.HasValue Then
                m_Dest_Current_Qty_Available_Nr = value
                NotifyPropertyChanged("Dest_Current_Qty_Available_Nr")
            ElseIf Not m_Dest_Current_Qty_Available_Nr.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Dest_Current_Qty_Available_Nr) Then
                    m_Dest_Current_Qty_Available_Nr = value
                    NotifyPropertyChanged("Dest_Current_Qty_Available_Nr")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Category_Name_TX column.
    ''' </summary>
    Private m_Category_Name_TX As String

    ''' <summary>
    ''' Text column following the shared string rule.
    ''' </summary>
    Public Property Category_Name_TX() As String
        Get
            Return m_Category_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Category_Name_TX) Then
                m_Category_Name_TX = value
                NotifyPropertyChanged("Category_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Category_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Category_Name_TX = value
                NotifyPropertyChanged("Category_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Category_Name_TX) Then
                If Not value.Equals(m_Category_Name_TX) Then
                    m_Category_Name_TX = value
                    NotifyPropertyChanged("Category_Name_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Dept_Name_TX column.
    ''' </summary>
    Private m_Dept_Name_TX As String

    ''' <summary>
    ''' Text column following the shared string rule.
    ''' </summary>
    Public Property Dept_Name_TX() As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Dept_Name_TX) Then
                m_Dept_Name_TX = value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Dept_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Dept_Name_TX = value
                NotifyPropertyChanged("Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Dept_Name_TX) Then
                If Not value.Equals(m_Dept_Name_TX) Then
                    m_Dept_Name_TX = value
                    NotifyPropertyChanged("Dept_Name_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Category_ID column.
    ''' </summary>
    Private m_Category_ID As Decimal?

    ''' <summary>
    ''' Nullable numeric column with the shared change rule.
    ''' </summary>
    Public Property Category_ID() As Decimal?
        Get
            If Not m_Category_ID.HasValue Then
                Return Nothing
            Else
                Return m_Category_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Category_ID.HasValue Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf Not m_Category_ID.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Category_ID) Then
                    m_Category_ID = value
                    NotifyPropertyChanged("Category_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Dept_ID column.
    ''' </summary>
    Private m_Dept_ID As Decimal?

    ''' <summary>
    ''' Nullable numeric column with the shared change rule.
    ''' </summary>
    Public Property Dept_ID() As Decimal?
        Get
            If Not m_Dept_ID.HasValue Then
                Return Nothing
            Else
                Return m_Dept_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Dept_ID.HasValue Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf Not m_Dept_ID.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Dept_ID) Then
                    m_Dept_ID = value
                    NotifyPropertyChanged("Dept_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' SubCategory_Name_Tx column.
    ''' </summary>
    Private m_SubCategory_Name_Tx As String

    ''' <summary>
    ''' Text column following the shared string rule; its name casing differs from the other text
    ''' columns, and the notification string matches the property name exactly.
    ''' </summary>
    Public Property SubCategory_Name_Tx() As String
        Get
            Return m_SubCategory_Name_Tx
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_SubCategory_Name_Tx) Then
                m_SubCategory_Name_Tx = value
                NotifyPropertyChanged("SubCategory_Name_Tx")
            ElseIf Not String.IsNullOrEmpty(m_SubCategory_Name_Tx) And String.IsNullOrEmpty(value) Then
                m_SubCategory_Name_Tx = value
                NotifyPropertyChanged("SubCategory_Name_Tx")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_SubCategory_Name_Tx) Then
                If Not value.Equals(m_SubCategory_Name_Tx) Then
                    m_SubCategory_Name_Tx = value
                    NotifyPropertyChanged("SubCategory_Name_Tx")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Sub_Category_ID column.
    ''' </summary>
    Private m_Sub_Category_ID As Decimal?

    ''' <summary>
    ''' Nullable numeric column with the shared change rule.
    ''' </summary>
    Public Property Sub_Category_ID() As Decimal?
        Get
            If Not m_Sub_Category_ID.HasValue Then
                Return Nothing
            Else
                Return m_Sub_Category_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Sub_Category_ID.HasValue Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf Not m_Sub_Category_ID.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Sub_Category_ID) Then
                    m_Sub_Category_ID = value
                    NotifyPropertyChanged("Sub_Category_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Sell_Price_Nr column.
    ''' </summary>
    Private m_Sell_Price_Nr As Decimal?

    ''' <summary>
    ''' Nullable price column with the shared change rule; equality ignores scale, so 9.5 and 9.50
    ''' are the same value here.
    ''' </summary>
    Public Property Sell_Price_Nr() As Decimal?
        Get
            If Not m_Sell_Price_Nr.HasValue Then
                Return Nothing
            Else
                Return m_Sell_Price_Nr.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Sell_Price_Nr.HasValue Then
                m_Sell_Price_Nr = value
                NotifyPropertyChanged("Sell_Price_Nr")
            ElseIf Not m_Sell_Price_Nr.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Sell_Price_Nr) Then
                    m_Sell_Price_Nr = value
                    NotifyPropertyChanged("Sell_Price_Nr")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Exp_DT column.
    ''' </summary>
    Private m_Exp_DT As Date?

    ''' <summary>
    ''' Nullable date column with the shared change rule.
    ''' </summary>
    Public Property Exp_DT() As Date?
        Get
            If Not m_Exp_DT.HasValue Then
                Return Nothing
            Else
                Return m_Exp_DT.Value
            End If
        End Get
        Set(ByVal value As Date?)
            If value.HasValue And Not m_Exp_DT.HasValue Then
                m_Exp_DT = value
                NotifyPropertyChanged("Exp_DT")
            ElseIf Not m_Exp_DT.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Exp_DT) Then
                    m_Exp_DT = value
                    NotifyPropertyChanged("Exp_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Discount_DT column.
    ''' </summary>
    Private m_Discount_DT As Date?

    ''' <summary>
    ''' Nullable date column with the shared change rule.
    ''' </summary>
    Public Property Discount_DT() As Date?
        Get
            If Not m_Discount_DT.HasValue Then
                Return Nothing
            Else
                Return m_Discount_DT.Value
            End If
        End Get
        Set(ByVal value As Date?)
            If value.HasValue And Not m_Discount_DT.HasValue Then
                m_Discount_DT = value
                NotifyPropertyChanged("Discount_DT")
            ElseIf Not m_Discount_DT.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Discount_DT) Then
                    m_Discount_DT = value
                    NotifyPropertyChanged("Discount_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last_Sellable_DT column.
    ''' </summary>
    Private m_Last_Sellable_DT As Date?

    ''' <summary>
    ''' Nullable date column with the shared change rule.
    ''' </summary>
    Public Property Last_Sellable_DT() As Date?
        Get
            If Not m_Last_Sellable_DT.HasValue Then
                Return Nothing
            Else
                Return m_Last_Sellable_DT.Value
            End If
        End Get
        Set(ByVal value As Date?)
            If value.HasValue And Not m_Last_Sellable_DT.HasValue Then
                m_Last_Sellable_DT = value
                NotifyPropertyChanged("Last_Sellable_DT")
            ElseIf Not m_Last_Sellable_DT.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Last_Sellable_DT) Then
                    m_Last_Sellable_DT = value
                    NotifyPropertyChanged("Last_Sellable_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Source_Warehouse column.
    ''' </summary>
    Private m_Source_Warehouse As String

    ''' <summary>
    ''' Text column for the source warehouse name, stored separately from Source_Warehouse_ID;
    ''' nothing here keeps the two in step.
    ''' </summary>
    Public Property Source_Warehouse() As String
        Get
            Return m_Source_Warehouse
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Source_Warehouse) Then
                m_Source_Warehouse = value
                NotifyPropertyChanged("Source_Warehouse")
            ElseIf Not String.IsNullOrEmpty(m_Source_Warehouse) And String.IsNullOrEmpty(value) Then
                m_Source_Warehouse = value
                NotifyPropertyChanged("Source_Warehouse")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Source_Warehouse) Then
                If Not value.Equals(m_Source_Warehouse) Then
                    m_Source_Warehouse = value
                    NotifyPropertyChanged("Source_Warehouse")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Dest_Warehouse column.
    ''' </summary>
    Private m_Dest_Warehouse As String

    ''' <summary>
    ''' Text column for the destination warehouse name, kept independently of
    ''' Destination_Warehouse_ID.
    ''' </summary>
    Public Property Dest_Warehouse() As String
        Get
            Return m_Dest_Warehouse
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Dest_Warehouse) Then
                m_Dest_Warehouse = value
                NotifyPropertyChanged("Dest_Warehouse")
            ElseIf Not String.IsNullOrEmpty(m_Dest_Warehouse) And String.IsNullOrEmpty(value) Then
                m_Dest_Warehouse = value
                NotifyPropertyChanged("Dest_Warehouse")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Dest_Warehouse) Then
                If Not value.Equals(m_Dest_Warehouse) Then
                    m_Dest_Warehouse = value
                    NotifyPropertyChanged("Dest_Warehouse")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Cost_NR column.
    ''' </summary>
    Private m_Cost_NR As Decimal?

    ''' <summary>
    ''' Nullable cost column with the shared change rule.
    ''' </summary>
    Public Property Cost_NR() As Decimal?
        Get
            If Not m_Cost_NR.HasValue Then
                Return Nothing
            Else
                Return m_Cost_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Cost_NR.HasValue Then
                m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            ElseIf Not m_Cost_NR.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Cost_NR) Then
                    m_Cost_NR = value
                    NotifyPropertyChanged("Cost_NR")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' order_qty_nr column.
    ''' </summary>
    Private m_order_qty_nr As Decimal?

    ''' <summary>
    ''' Divisor for OrderUnbound, PickedCasesUnbound, Qty_Available_Cases and Order_Multiple_Cases.
    ''' Changing it changes all four readings with no notification under their names. Example: with
    ''' Qty_NR 30, moving order_qty_nr from 12 to 10 changes PickedCasesUnbound from 2.5 to 3.
    ''' </summary>
    Public Property order_qty_nr() As Decimal?
        Get
            If Not m_order_qty_nr.HasValue Then
                Return Nothing
            Else
                Return m_order_qty_nr.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_order_qty_nr.HasValue Then
                m_order_qty_nr = value
                NotifyPropertyChanged("order_qty_nr")
            ElseIf Not m_order_qty_nr.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_order_qty_nr) Then
                    m_order_qty_nr = value
                    NotifyPropertyChanged("order_qty_nr")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Special_Price_NR column.
    ''' </summary>
    Private m_Special_Price_NR As Decimal?

    ''' <summary>
    ''' Nullable price column with the shared change rule.
    ''' </summary>
    Public Property Special_Price_NR() As Decimal?
        Get
            If Not m_Special_Price_NR.HasValue Then
                Return Nothing
            Else
                Return m_Special_Price_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Special_Price_NR.HasValue Then
                m_Special_Price_NR = value
                NotifyPropertyChanged("Special_Price_NR")
            ElseIf Not m_Special_Price_NR.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Special_Price_NR) Then
                    m_Special_Price_NR = value
                    NotifyPropertyChanged("Special_Price_NR")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Wholesale_YN column.
    ''' </summary>
    Private m_Wholesale_YN As String

    ''' <summary>
    ''' Read by Is_Wholesale, which compares it case-insensitively with "Y"; the setter itself
    ''' compares case-sensitively, so "y" replacing "Y" is stored and notified even though
    ''' Is_Wholesale stays True.
    ''' </summary>
    Public Property Wholesale_YN() As String
        Get
            Return m_Wholesale_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Wholesale_YN) Then
                m_Wholesale_YN = value
                NotifyPropertyChanged("Wholesale_YN")
            ElseIf Not String.IsNullOrEmpty(m_Wholesale_YN) And String.IsNullOrEmpty(value) Then
                m_Wholesale_YN = value
                NotifyPropertyChanged("Wholesale_YN")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Wholesale_YN) Then
                If Not value.Equals(m_Wholesale_YN) Then
                    m_Wholesale_YN = value
                    NotifyPropertyChanged("Wholesale_YN")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Ordered_NR column.
    ''' </summary>
    Private m_Ordered_NR As Decimal?

    ''' <summary>
    ''' Written by the OrderUnbound setter and read by its getter; a direct assignment here is
    ''' equally visible through OrderUnbound.
    ''' </summary>
    Public Property Ordered_NR() As Decimal?
        Get
            If Not m_Ordered_NR.HasValue Then
                Return Nothing
            Else
                Return m_Ordered_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Ordered_NR.HasValue Then
                m_Ordered_NR = value
                NotifyPropertyChanged("Ordered_NR")
            ElseIf Not m_Ordered_NR.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Ordered_NR) Then
                    m_Ordered_NR = value
                    NotifyPropertyChanged("Ordered_NR")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Finished_YN column.
    ''' </summary>
    Private m_Finished_YN As String

    ''' <summary>
    ''' Text column following the shared string rule; no property in this class interprets its
    ''' value.
    ''' </summary>
    Public Property Finished_YN() As String
        Get
            Return m_Finished_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Finished_YN) Then
                m_Finished_YN = value
                NotifyPropertyChanged("Finished_YN")
            ElseIf Not String.IsNullOrEmpty(m_Finished_YN) And String.IsNullOrEmpty(value) Then
                m_Finished_YN = value
                NotifyPropertyChanged("Finished_YN")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Finished_YN) Then
                If Not value.Equals(m_Finished_YN) Then
                    m_Finished_YN = value
                    NotifyPropertyChanged("Finished_YN")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last_Received_DT column.
    ''' </summary>
    Private m_Last_Received_DT As Date?

    ''' <summary>
    ''' Nullable date column with the shared change rule.
    ''' </summary>
    Public Property Last_Received_DT() As Date?
        Get
            If Not m_Last_Received_DT.HasValue Then
                Return Nothing
            Else
                Return m_Last_Received_DT.Value
            End If
        End Get
        Set(ByVal value As Date?)
            If value.HasValue And Not m_Last_Received_DT.HasValue Then
                m_Last_Received_DT = value
                NotifyPropertyChanged("Last_Received_DT")
            ElseIf Not m_Last_Received_DT.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Last_Received_DT) Then
                    m_Last_Received_DT = value
                    NotifyPropertyChanged("Last_Received_DT")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Current_Min_Order_Qty_NR column.
    ''' </summary>
    Private m_Current_Min_Order_Qty_NR As Decimal?

    ''' <summary>
    ''' Nullable numeric column with the shared change rule; no derived property in this class reads
    ''' it.
    ''' </summary>
    Public Property Current_Min_Order_Qty_NR() As Decimal?
        Get
            If Not m_Current_Min_Order_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return m_Current_Min_Order_Qty_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Current_Min_Order_Qty_NR.HasValue Then
                m_Current_Min_Order_Qty_NR = value
                NotifyPropertyChanged("Current_Min_Order_Qty_NR")
            ElseIf Not m_Current_Min_Order_Qty_NR.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Current_Min_Order_Qty_NR) Then
                    m_Current_Min_Order_Qty_NR = value
                    NotifyPropertyChanged("Current_Min_Order_Qty_NR")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Order_Multiple_NR column.
    ''' </summary>
    Private m_Order_Multiple_NR As Decimal?

    ''' <summary>
    ''' Read by Order_Multiple_Cases and Order_Multiple_Per_Skid_Qty; a Nothing here gives 0 from
    ''' the first and 0 from the second whenever Skid_NR has a value.
    ''' </summary>
    Public Property Order_Multiple_NR() As Decimal?
        Get
            If Not m_Order_Multiple_NR.HasValue Then
                Return Nothing
            Else
                Return m_Order_Multiple_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Order_Multiple_NR.HasValue Then
                m_Order_Multiple_NR = value
                NotifyPropertyChanged("Order_Multiple_NR")
            ElseIf Not m_Order_Multiple_NR.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Order_Multiple_NR) Then
                    m_Order_Multiple_NR = value
                    NotifyPropertyChanged("Order_Multiple_NR")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Skid_NR column.
    ''' </summary>
    Private m_Skid_NR As Decimal?

    ''' <summary>
    ''' Divisor of Order_Multiple_Per_Skid_Qty; Nothing makes that property return Nothing, and 0 is
    ''' treated there as 1.
    ''' </summary>
    Public Property Skid_NR() As Decimal?
        Get
            If Not m_Skid_NR.HasValue Then
                Return Nothing
            Else
                Return m_Skid_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Skid_NR.HasValue Then
                m_Skid_NR = value
                NotifyPropertyChanged("Skid_NR")
            ElseIf Not m_Skid_NR.HasValue And Not value.HasValue Then
                'do nothing
            Else
                If Not value.Equals(m_Skid_NR) Then
                    m_Skid_NR = value
                    NotifyPropertyChanged("Skid_NR")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Transfer_Name_TX column.
    ''' </summary>
    Private m_Transfer_Name_TX As String

    ''' <summary>
    ''' Text column following the shared string rule.
    ''' </summary>
    Public Property Transfer_Name_TX() As String
        Get
            Return m_Transfer_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Transfer_Name_TX) Then
                m_Transfer_Name_TX = value
                NotifyPropertyChanged("Transfer_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Transfer_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Transfer_Name_TX = value
                NotifyPropertyChanged("Transfer_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Transfer_Name_TX) Then
                If Not value.Equals(m_Transfer_Name_TX) Then
                    m_Transfer_Name_TX = value
                    NotifyPropertyChanged("Transfer_Name_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Committed value of Transfer_Dtl_ID, written only by AcceptChanges. On an object built by
    ''' either constructor it stays Nothing until AcceptChanges runs, and BeginEdit and CancelEdit
    ''' never change it.
    ''' </summary>
    Private m_OrgTransfer_Dtl_ID As Decimal?

    ''' <summary>
    ''' This is the original Transfer_Dtl_ID value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalTransfer_Dtl_ID() As Decimal?
        Get
            Return m_OrgTransfer_Dtl_ID
        End Get
    End Property

    ''' <summary>
    ''' Like every m_Org* field, this one is written only by AcceptChanges, so it can differ from
    ''' the current column once a setter has run.
    ''' </summary>
    Private m_OrgTransfer_ID As Decimal?

    ''' <summary>
    ''' This is the original Transfer_ID value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalTransfer_ID() As Decimal?
        Get
            Return m_OrgTransfer_ID
        End Get
    End Property

    Private m_OrgItem_ID As Decimal?

    ''' <summary>
    ''' This is the original Item_ID value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID() As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    ''' <summary>
    ''' Committed Qty_NR; comparing it with Qty_NR shows whether the picked quantity was edited
    ''' since the last AcceptChanges, including edits made through PickedCasesUnbound.
    ''' </summary>
    Private m_OrgQty_NR As Decimal?

    ''' <summary>
    ''' This is the original Qty_NR value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalQty_NR() As Decimal?
        Get
            ' Returns the snapshot as stored, including Nothing when AcceptChanges has not yet
            ' run.
            Return m_OrgQty_NR
        End Get
    End Property

    Private m_OrgSource_Location_ID As Decimal?

    ''' <summary>
    ''' This is the original Source_Location_ID value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalSource_Location_ID() As Decimal?
        Get
            Return m_OrgSource_Location_ID
        End Get
    End Property

    Private m_OrgDestination_Location_ID As Decimal?

    ''' <summary>
    ''' This is the original Destination_Location_ID value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalDestination_Location_ID() As Decimal?
        Get
            Return m_OrgDestination_Location_ID
        End Get
    End Property

    Private m_OrgCreat_DT As Date?

    ''' <summary>
    ''' This is the original Creat_DT value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    ''' <summary>
    ''' Committed Creat_BY; because the string setter can keep Nothing where "" was assigned, this
    ''' snapshot copies whichever of the two the field actually holds.
    ''' </summary>
    Private m_OrgCreat_BY As String

    ''' <summary>
    ''' This is the original Creat_BY value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Private m_OrgMod_DT As Date?

    ''' <summary>
    ''' This is the original Mod_DT value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalMod_DT() As Date?
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Private m_OrgMod_BY As String

    ''' <summary>
    ''' This is the original Mod_BY value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Private m_OrgActiv_YN As String

    ''' <summary>
    ''' This is the original Activ_YN value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Private m_OrgStyle_TX As String

    ''' <summary>
    ''' This is the original Style_TX value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalStyle_TX() As String
        Get
            Return m_OrgStyle_TX
        End Get
    End Property

    Private m_OrgSize_TX As String

    ''' <summary>
    ''' This is the original Size_TX value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalSize_TX() As String
        Get
            Return m_OrgSize_TX
        End Get
    End Property

    Private m_OrgMfg_ID As Decimal?

    ''' <summary>
    ''' This is the original Mfg_ID value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalMfg_ID() As Decimal?
        Get
            Return m_OrgMfg_ID
        End Get
    End Property

    Private m_OrgColor_ID As Decimal?

    ''' <summary>
    ''' This is the original Color_ID value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalColor_ID() As Decimal?
        Get
            Return m_OrgColor_ID
        End Get
    End Property

    Private m_OrgVendor_Name_TX As String

    ''' <summary>
    ''' This is the original Vendor_Name_TX value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property

    Private m_OrgColor_Name_TX As String

    ''' <summary>
    ''' This is the original Color_Name_TX value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalColor_Name_TX() As String
        Get
            Return m_OrgColor_Name_TX
        End Get
    End Property

    Private m_OrgItemNum As String

    ''' <summary>
    ''' This is the original ItemNum value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalItemNum() As String
        Get
            Return m_OrgItemNum
        End Get
    End Property

    Private m_OrgRef_Unit_CD As Decimal?

    ''' <summary>
    ''' This is the original Ref_Unit_CD value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Unit_CD() As Decimal?
        Get
            Return m_OrgRef_Unit_CD
        End Get
    End Property

    Private m_OrgName_TX As String

    ''' <summary>
    ''' This is the original Name_TX value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Private m_OrgSourceLocation As String

    ''' <summary>
    ''' This is the original SourceLocation value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalSourceLocation() As String
        Get
            Return m_OrgSourceLocation
        End Get
    End Property

    Private m_OrgDestinationLocation As String

    ''' <summary>
    ''' This is the original DestinationLocation value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalDestinationLocation() As String
        Get
            Return m_OrgDestinationLocation
        End Get
    End Property

    Private m_OrgSource_Warehouse_ID As Decimal?

    ''' <summary>
    ''' This is the original Source_Warehouse_ID value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalSource_Warehouse_ID() As Decimal?
        Get
            Return m_OrgSource_Warehouse_ID
        End Get
    End Property

    Private m_OrgDestination_Warehouse_ID As Decimal?

    ''' <summary>
    ''' This is the original Destination_Warehouse_ID value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalDestination_Warehouse_ID() As Decimal?
        Get
            Return m_OrgDestination_Warehouse_ID
        End Get
    End Property

    Private m_OrgSource_Location_Order_NR As Decimal?

    ''' <summary>
    ''' This is the original Source_Location_Order_NR value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalSource_Location_Order_NR() As Decimal?
        Get
            Return m_OrgSource_Location_Order_NR
        End Get
    End Property

    Private m_OrgQty_Available_Nr As Decimal?

    ''' <summary>
    ''' This is the original Qty_Available_Nr value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalQty_Available_Nr() As Decimal?
        Get
            Return m_OrgQty_Available_Nr
        End Get
    End Property

    Private m_OrgDest_Current_Qty_Available_Nr As Decimal?

    ''' <summary>
    ''' This is the original Dest_Current_Qty_Available_Nr value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalDest_Current_Qty_Available_Nr() As Decimal?
        Get
            Return m_OrgDest_Current_Qty_Available_Nr
        End Get
    End Property

    Private m_OrgCategory_Name_TX As String

    ''' <summary>
    ''' This is the original Category_Name_TX value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalCategory_Name_TX() As String
        Get
            Return m_OrgCategory_Name_TX
        End Get
    End Property

    Private m_OrgDept_Name_TX As String

    ''' <summary>
    ''' This is the original Dept_Name_TX value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalDept_Name_TX() As String
        Get
            Return m_OrgDept_Name_TX
        End Get
    End Property

    Private m_OrgCategory_ID As Decimal?

    ''' <summary>
    ''' This is the original Category_ID value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalCategory_ID() As Decimal?
        Get
            Return m_OrgCategory_ID
        End Get
    End Property

    Private m_OrgDept_ID As Decimal?

    ''' <summary>
    ''' This is the original Dept_ID value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalDept_ID() As Decimal?
        Get
            Return m_OrgDept_ID
        End Get
    End Property

    Private m_OrgSubCategory_Name_Tx As String

    ''' <summary>
    ''' This is the original SubCategory_Name_Tx value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalSubCategory_Name_Tx() As String
        Get
            Return m_OrgSubCategory_Name_Tx
        End Get
    End Property

    Private m_OrgSub_Category_ID As Decimal?

    ''' <summary>
    ''' This is the original Sub_Category_ID value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalSub_Category_ID() As Decimal?
        Get
            Return m_OrgSub_Category_ID
        End Get
    End Property

    Private m_OrgSell_Price_Nr As Decimal?

    ''' <summary>
    ''' This is the original Sell_Price_Nr value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalSell_Price_Nr() As Decimal?
        Get
            Return m_OrgSell_Price_Nr
        End Get
    End Property

    Private m_OrgExp_DT As Date?

    ''' <summary>
    ''' This is the original Exp_DT value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalExp_DT() As Date?
        Get
            Return m_OrgExp_DT
        End Get
    End Property

    Private m_OrgDiscount_DT As Date?

    ''' <summary>
    ''' This is the original Discount_DT value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalDiscount_DT() As Date?
        Get
            Return m_OrgDiscount_DT
        End Get
    End Property

    Private m_OrgLast_Sellable_DT As Date?

    ''' <summary>
    ''' This is the original Last_Sellable_DT value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalLast_Sellable_DT() As Date?
        Get
            Return m_OrgLast_Sellable_DT
        End Get
    End Property

    Private m_OrgSource_Warehouse As String

    ''' <summary>
    ''' This is the original Source_Warehouse value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalSource_Warehouse() As String
        Get
            Return m_OrgSource_Warehouse
        End Get
    End Property

    Private m_OrgDest_Warehouse As String

    ''' <summary>
    ''' This is the original Dest_Warehouse value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalDest_Warehouse() As String
        Get
            Return m_OrgDest_Warehouse
        End Get
    End Property

    Private m_OrgCost_NR As Decimal?

    ''' <summary>
    ''' This is the original Cost_NR value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalCost_NR() As Decimal?
        Get
            Return m_OrgCost_NR
        End Get
    End Property

    ''' <summary>
    ''' Committed order_qty_nr. The derived case counts always use the current order_qty_nr, never
    ''' this snapshot.
    ''' </summary>
    Private m_Orgorder_qty_nr As Decimal?

    ''' <summary>
    ''' This is the original order_qty_nr value before object was modified.
    ''' </summary>
    Public ReadOnly Property Originalorder_qty_nr() As Decimal?
        Get
            Return m_Orgorder_qty_nr
        End Get
    End Property

    Private m_OrgSpecial_Price_NR As Decimal?

    ''' <summary>
    ''' This is the original Special_Price_NR value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalSpecial_Price_NR() As Decimal?
        Get
            Return m_OrgSpecial_Price_NR
        End Get
    End Property

    Private m_OrgWholesale_YN As String

    ''' <summary>
    ''' This is the original Wholesale_YN value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalWholesale_YN() As String
        Get
            Return m_OrgWholesale_YN
        End Get
    End Property

    ''' <summary>
    ''' Committed Ordered_NR, including changes made through OrderUnbound before the last
    ''' AcceptChanges.
    ''' </summary>
    Private m_OrgOrdered_NR As Decimal?

    ''' <summary>
    ''' This is the original Ordered_NR value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalOrdered_NR() As Decimal?
        Get
            Return m_OrgOrdered_NR
        End Get
    End Property

    Private m_OrgFinished_YN As String

    ''' <summary>
    ''' This is the original Finished_YN value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalFinished_YN() As String
        Get
            Return m_OrgFinished_YN
        End Get
    End Property

    Private m_OrgLast_Received_DT As Date?

    ''' <summary>
    ''' This is the original Last_Received_DT value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalLast_Received_DT() As Date?
        Get
            Return m_OrgLast_Received_DT
        End Get
    End Property

    Private m_OrgCurrent_Min_Order_Qty_NR As Decimal?

    ''' <summary>
    ''' This is the original Current_Min_Order_Qty_NR value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalCurrent_Min_Order_Qty_NR() As Decimal?
        Get
            Return m_OrgCurrent_Min_Order_Qty_NR
        End Get
    End Property

    Private m_OrgOrder_Multiple_NR As Decimal?

    ''' <summary>
    ''' This is the original Order_Multiple_NR value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalOrder_Multiple_NR() As Decimal?
        Get
            Return m_OrgOrder_Multiple_NR
        End Get
    End Property

    Private m_OrgSkid_NR As Decimal?

    ''' <summary>
    ''' This is the original Skid_NR value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalSkid_NR() As Decimal?
        Get
            Return m_OrgSkid_NR
        End Get
    End Property

    Private m_OrgTransfer_Name_TX As String

    ''' <summary>
    ''' This is the original Transfer_Name_TX value before object was modified.
    ''' </summary>
    Public ReadOnly Property OriginalTransfer_Name_TX() As String
        Get
            Return m_OrgTransfer_Name_TX
        End Get
    End Property

    ''' <summary>
    ''' Edit snapshot fields, one per column, written by BeginEdit on the first call of an edit and
    ''' read only by CancelEdit; outside an edit they hold stale values.
    ''' </summary>
    Private m_OldTransfer_Dtl_ID As Decimal?
    Private m_OldTransfer_ID As Decimal?
    Private m_OldItem_ID As Decimal?
    Private m_OldQty_NR As Decimal?
    Private m_OldSource_Location_ID As Decimal?
    Private m_OldDestination_Location_ID As Decimal?
    Private m_OldCreat_DT As Date?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Date?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldStyle_TX As String
    Private m_OldSize_TX As String
    Private m_OldMfg_ID As Decimal?
    Private m_OldColor_ID As Decimal?
    Private m_OldVendor_Name_TX As String
    Private m_OldColor_Name_TX As String
    Private m_OldItemNum As String
    Private m_OldRef_Unit_CD As Decimal?
    Private m_OldName_TX As String
    Private m_OldSourceLocation As String
    Private m_OldDestinationLocation As String
    Private m_OldSource_Warehouse_ID As Decimal?
    Private m_OldDestination_Warehouse_ID As Decimal?
    Private m_OldSource_Location_Order_NR As Decimal?
    Private m_OldQty_Available_Nr As Decimal?
    Private m_OldDest_Current_Qty_Available_Nr As Decimal?
    Private m_OldCategory_Name_TX As String
    Private m_OldDept_Name_TX As String
    Private m_OldCategory_ID As Decimal?
    Private m_OldDept_ID As Decimal?
    Private m_OldSubCategory_Name_Tx As String
    Private m_OldSub_Category_ID As Decimal?
    Private m_OldSell_Price_Nr As Decimal?
    Private m_OldExp_DT As Date?
    Private m_OldDiscount_DT As Date?
    Private m_OldLast_Sellable_DT As Date?
    Private m_OldSource_Warehouse As String
    Private m_OldDest_Warehouse As String
    Private m_OldCost_NR As Decimal?
    Private m_Oldorder_qty_nr As Decimal?
    Private m_OldSpecial_Price_NR As Decimal?
    Private m_OldWholesale_YN As String
    Private m_OldOrdered_NR As Decimal?
    Private m_OldFinished_YN As String
    Private m_OldLast_Received_DT As Date?
    Private m_OldCurrent_Min_Order_Qty_NR As Decimal?
    Private m_OldOrder_Multiple_NR As Decimal?
    Private m_OldSkid_NR As Decimal?
    Private m_OldTransfer_Name_TX As String

    ''' <summary>
    ''' This is the primary key value required for BaseBizDataObject.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            ' Boxes the current Transfer_Dtl_ID, so it is Nothing while the key is missing, and a
            ' clone reports the same key as its source.
            Return Transfer_Dtl_ID
        End Get
    End Property

    ''' <summary>
    ''' Used to create and populate this instance from the given dto.
    ''' </summary>
    ''' <remarks>Calls LoadDataFromDto with Accept set to true.</remarks>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_TransferPickSheetReport)

        ' Loads with Accept set to True, so the loaded values become the committed Original* state
        ' at once.
        LoadDataFromDto(dto, True)

    End Sub

    ''' <summary>
    ''' Use to set this instance with data from the given dto.
    ''' </summary>
    ''' <param name="dto">dto to load.</param>
    ''' <param name="Accept">if true then Accept changes will be called to reset change state.</param>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_TransferPickSheetReport, ByVal Accept As Boolean)

        ' StartDataLoad and EndDataLoad bracket the column assignments, which go through the
        ' property setters and so raise a change notification for each column whose value differs.
        StartDataLoad()

        'Set the Dto reference on this object
        m_Dto = dto
        ' Dereferences dto, so a Nothing dto throws a NullReferenceException here, after
        ' StartDataLoad has run and before any column is assigned.
        DtoGUID = dto.DtoGUID

        IsDeleted = dto.IsDeleted

        ' Because the setters are used, loading onto an object that already holds values follows
        ' their rules: a string column holding "" keeps "" when the dto carries Nothing, and vice
        ' versa, while every other difference is stored.
        Transfer_Dtl_ID = dto.Transfer_Dtl_ID
        Transfer_ID = dto.Transfer_ID
        Item_ID = dto.Item_ID
        Qty_NR = dto.Qty_NR
        Source_Location_ID = dto.Source_Location_ID
        Destination_Location_ID = dto.Destination_Location_ID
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
        SourceLocation = dto.SourceLocation
        DestinationLocation = dto.DestinationLocation
        Source_Warehouse_ID = dto.Source_Warehouse_ID
        Destination_Warehouse_ID = dto.Destination_Warehouse_ID
        Source_Location_Order_NR = dto.Source_Location_Order_NR
        Qty_Available_Nr = dto.Qty_Available_Nr
        Dest_Current_Qty_Available_Nr = dto.Dest_Current_Qty_Available_Nr
        Category_Name_TX = dto.Category_Name_TX
        Dept_Name_TX = dto.Dept_Name_TX
        Category_ID = dto.Category_ID
        Dept_ID = dto.Dept_ID
        SubCategory_Name_Tx = dto.SubCategory_Name_Tx
        Sub_Category_ID = dto.Sub_Category_ID
        Sell_Price_Nr = dto.Sell_Price_Nr
        Exp_DT = dto.Exp_DT
        Discount_DT = dto.Discount_DT
        Last_Sellable_DT = dto.Last_Sellable_DT
        Source_Warehouse = dto.Source_Warehouse
        Dest_Warehouse = dto.Dest_Warehouse
        Cost_NR = dto.Cost_NR
        order_qty_nr = dto.order_qty_nr
        Special_Price_NR = dto.Special_Price_NR
        Wholesale_YN = dto.Wholesale_YN
        Ordered_NR = dto.Ordered_NR
        Finished_YN = dto.Finished_YN
        Last_Received_DT = dto.Last_Received_DT
        Current_Min_Order_Qty_NR = dto.Current_Min_Order_Qty_NR
        Order_Multiple_NR = dto.Order_Multiple_NR
        Skid_NR = dto.Skid_NR
        Transfer_Name_TX = dto.Transfer_Name_TX

        ' Closes the load bracket before AcceptChanges, so the snapshot is taken only after every
        ' column has been assigned.
        EndDataLoad()

        ' With Accept False the Original* snapshot keeps its earlier values, so the newly loaded
        ' columns remain different from it until AcceptChanges is called.
        If Accept Then
            AcceptChanges()
        End If

        ' Runs last, after the columns and the optional AcceptChanges.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Use to get dto with this instances current data.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_TransferPickSheetReport

        ' Builds a new dto on every call and replaces m_Dto, so a dto returned by an earlier call
        ' is not updated by later changes.
        m_Dto = New dtoV_TransferPickSheetReport
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence: an inserted row is flagged only as inserted, and HasChanges
        ' is set only for a row that is not inserted.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If

        ' Only the stored columns are copied; IsSoldOut, ParentList, the Original* values and the
        ' derived properties are not carried.
        m_Dto.Transfer_Dtl_ID = Transfer_Dtl_ID
        m_Dto.Transfer_ID = Transfer_ID
        m_Dto.Item_ID = Item_ID
        m_Dto.Qty_NR = Qty_NR
        m_Dto.Source_Location_ID = Source_Location_ID
        m_Dto.Destination_Location_ID = Destination_Location_ID
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Style_TX = Style_TX
        m_Dto.Size_TX = Size_TX
        m_Dto.Mfg_ID = Mfg_ID
        m_Dto.Color_ID = Color_ID
        m_Dto.Vendor_Name_TX = Vendor_Name_TX
        m_Dto.Color_Name_TX = Color_Name_TX
        m_Dto.ItemNum = ItemNum
        m_Dto.Ref_Unit_CD = Ref_Unit_CD
        m_Dto.Name_TX = Name_TX
        m_Dto.SourceLocation = SourceLocation
        m_Dto.DestinationLocation = DestinationLocation
        m_Dto.Source_Warehouse_ID = Source_Warehouse_ID
        m_Dto.Destination_Warehouse_ID = Destination_Warehouse_ID
        m_Dto.Source_Location_Order_NR = Source_Location_Order_NR
        m_Dto.Qty_Available_Nr = Qty_Available_Nr
        m_Dto.Dest_Current_Qty_Available_Nr = Dest_Current_Qty_Available_Nr
        m_Dto.Category_Name_TX = Category_Name_TX
        m_Dto.Dept_Name_TX = Dept_Name_TX
        m_Dto.Category_ID = Category_ID
        m_Dto.Dept_ID = Dept_ID
        m_Dto.SubCategory_Name_Tx = SubCategory_Name_Tx
        m_Dto.Sub_Category_ID = Sub_Category_ID
        m_Dto.Sell_Price_Nr = Sell_Price_Nr
        m_Dto.Exp_DT = Exp_DT
        m_Dto.Discount_DT = Discount_DT
        m_Dto.Last_Sellable_DT = Last_Sellable_DT
        m_Dto.Source_Warehouse = Source_Warehouse
        m_Dto.Dest_Warehouse = Dest_Warehouse
        m_Dto.Cost_NR = Cost_NR
        m_Dto.order_qty_nr = order_qty_nr
        m_Dto.Special_Price_NR = Special_Price_NR
        m_Dto.Wholesale_YN = Wholesale_YN
        m_Dto.Ordered_NR = Ordered_NR
        m_Dto.Finished_YN = Finished_YN
        m_Dto.Last_Received_DT = Last_Received_DT
        m_Dto.Current_Min_Order_Qty_NR = Current_Min_Order_Qty_NR
        m_Dto.Order_Multiple_NR = Order_Multiple_NR
        m_Dto.Skid_NR = Skid_NR
        m_Dto.Transfer_Name_TX = Transfer_Name_TX

        ' Called only after every column has been copied into the new dto.
        GetChildDtos()

        Return m_Dto

    End Function

    ''' <summary>
    ''' Makes an independent copy with a fresh DtoGUID. Columns pass through the clone's setters;
    ''' ParentList, IsSoldOut, IsDeleted and both snapshots are not copied, and the clone keeps the
    ''' same Transfer_Dtl_ID and so the same PkId.
    ''' </summary>
    Public Function GetClone() As V_TransferPickSheetReport

        ' Uses the parameterless constructor, so the clone goes through LoadNew like any new row.
        Dim oClone As New V_TransferPickSheetReport()

        ' A new GUID keeps the clone distinct from its source when both are turned into dtos.
        oClone.DtoGUID = System.Guid.NewGuid()

        ' Every column of the new object starts as Nothing, so under the setter rules a string
        ' column that holds "" here stays Nothing in the clone, while every other value is copied.
        oClone.Transfer_Dtl_ID = Transfer_Dtl_ID
        oClone.Transfer_ID = Transfer_ID
        oClone.Item_ID = Item_ID
        oClone.Qty_NR = Qty_NR
        oClone.Source_Location_ID = Source_Location_ID
        oClone.Destination_Location_ID = Destination_Location_ID
        oClone.Creat_DT = Creat_DT
        oClone.Creat_BY = Creat_BY
        oClone.Mod_DT = Mod_DT
        oClone.Mod_BY = Mod_BY
        oClone.Activ_YN = Activ_YN
        oClone.Style_TX = Style_TX
        oClone.Size_TX = Size_TX
        oClone.Mfg_ID = Mfg_ID
        oClone.Color_ID = Color_ID
        oClone.Vendor_Name_TX = Vendor_Name_TX
        oClone.Color_Name_TX = Color_Name_TX
        oClone.ItemNum = ItemNum
        oClone.Ref_Unit_CD = Ref_Unit_CD
        oClone.Name_TX = Name_TX
        oClone.SourceLocation = SourceLocation
        oClone.DestinationLocation = DestinationLocation
        oClone.Source_Warehouse_ID = Source_Warehouse_ID
        oClone.Destination_Warehouse_ID = Destination_Warehouse_ID
        oClone.Source_Location_Order_NR = Source_Location_Order_NR
        oClone.Qty_Available_Nr = Qty_Available_Nr
        oClone.Dest_Current_Qty_Available_Nr = Dest_Current_Qty_Available_Nr
        oClone.Category_Name_TX = Category_Name_TX
        oClone.Dept_Name_TX = Dept_Name_TX
        oClone.Category_ID = Category_ID
        oClone.Dept_ID = Dept_ID
        oClone.SubCategory_Name_Tx = SubCategory_Name_Tx
        oClone.Sub_Category_ID = Sub_Category_ID
        oClone.Sell_Price_Nr = Sell_Price_Nr
        oClone.Exp_DT = Exp_DT
        oClone.Discount_DT = Discount_DT
        oClone.Last_Sellable_DT = Last_Sellable_DT
        oClone.Source_Warehouse = Source_Warehouse
        oClone.Dest_Warehouse = Dest_Warehouse
        oClone.Cost_NR = Cost_NR
        oClone.order_qty_nr = order_qty_nr
        oClone.Special_Price_NR = Special_Price_NR
        oClone.Wholesale_YN = Wholesale_YN
        oClone.Ordered_NR = Ordered_NR
        oClone.Finished_YN = Finished_YN
        oClone.Last_Received_DT = Last_Received_DT
        oClone.Current_Min_Order_Qty_NR = Current_Min_Order_Qty_NR
        oClone.Order_Multiple_NR = Order_Multiple_NR
        oClone.Skid_NR = Skid_NR
        oClone.Transfer_Name_TX = Transfer_Name_TX

        ' The clone has not had AcceptChanges called, so its Original* properties are all Nothing.
        Return oClone

    End Function


End Class
