' Holds a bindable list of CostChange entries and moves them between the user interface and a data
' service. Entries arrive in three ways: from DTOs returned by a query or a detail lookup; from a
' CostChange2Collection combined with vendor-part, kit, cost and price lists; or from a receiving
' or purchase-order detail line combined with a fresh item lookup. Every entry is created through
' NewCostChange, which sets its ParentList so that child lists can reach the DataManager through
' their parent. Update sends changed, inserted and deleted entries in one call, then merges the
' returned DTOs back by DtoGUID. Each service call prefers the emitter data service and otherwise
' uses a data service that is closed after the call.
Imports PosCommon

Public Class CostChangeCollection
    Inherits GalriVik.BindingListView(Of CostChange)

#Region " Constructors "

    ''' <summary>
    ''' Top-level list that owns the DataManager. The DataManager property,
    ''' LoadSKUFromParentCatalog, AddCostChangeItem and GetClone all use this field.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Child list under one CostChange. m_DataManager stays empty, so the DataManager property
    ''' resolves through the parent.
    ''' </summary>
    Public Sub New(ByVal parentO As CostChange)
        m_ParentCostChange = parentO
    End Sub

    ''' <summary>
    ''' Sets neither field, so reading DataManager on such a list dereferences an empty parent and
    ''' fails unless a parent is assigned afterwards.
    ''' </summary>
    Public Sub New()

    End Sub

#End Region

    Private m_DataManager As DataManager
    Private m_ParentCostChange As CostChange
    ''' <summary>
    ''' Resolved on every read. The list's own field is used first; otherwise the value comes from
    ''' the parent entry's ParentList.DataManager, which in turn may resolve through its own parent.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            If m_DataManager Is Nothing Then
                'Must be a child table, so get the datamanager from the parent BO
                DataManager = Me.m_ParentCostChange.ParentList.DataManager
            Else
                DataManager = m_DataManager
            End If
        End Get
    End Property

#Region " Factory Methods "

    ''' <summary>
    ''' Routes the binding list's AddNew path, such as a new grid row, through NewCostChange. The
    ''' row therefore gets a GUID and defaults and is already in the list when returned.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewCostChange()
    End Function

    Public Function NewCostChange() As CostChange
        Return NewCostChange(True)
    End Function

    ''' <summary>
    ''' LoadDefaults False is used where a DTO will supply the values: both load methods and
    ''' GetMatchingOrNewMemberByGUID. True gives the entry a fresh DtoGUID, which MergeDtos later
    ''' uses to match the server's reply to this entry.
    ''' </summary>
    Public Function NewCostChange(ByVal LoadDefaults As Boolean) As CostChange
        Dim CostChange As New CostChange
        ' ParentList is set before LoadDefaults and Add, so the entry can already reach this list,
        ' and through it the DataManager, while its defaults load.
        CostChange.ParentList = Me

        If LoadDefaults = True Then
            Dim id = Guid.NewGuid
            CostChange.DtoGUID = id
            CostChange.LoadDefaults()
        End If

        Me.Add(CostChange)

        Return CostChange
    End Function

    ''' <summary>
    ''' Builds one new entry per CostChange2 row, then fills vendor, kit, cost and price fields from
    ''' the other lists by matching Item_ID. Each lookup is a linear scan over its list, and a list
    ''' that is Nothing or empty is skipped. A ParentStoreCatalogID above zero enables filling blank
    ''' UPCs from the parent item.
    ''' </summary>
    Public Sub LoadNewCostChanges(ByVal Cc2Col As CostChange2Collection, ByVal KitCol As KitCollection, ByVal VpnCol As VendorPartNoCollection, ByVal PriceCol As PriceCollection, ByVal CostCol As PriceCollection, ByVal Store_ID As Integer, ByVal ParentStoreCatalogID As Integer)
        'Load Cost Changes For Existing Items
        Dim tDict As New Dictionary(Of Integer, String)
        ' Without a parent catalog the dictionary stays empty, so the UPC branch below always
        ' takes the row's own UPC.
        If ParentStoreCatalogID > 0 Then
            tDict = LoadSKUFromParentCatalog(Cc2Col)
        End If
        For Each i In Cc2Col
            ' NewCostChange() gives each entry a fresh GUID and defaults first; every copied field
            ' below overwrites the matching default.
            Dim newCost = Me.NewCostChange()
            newCost.StartDataLoad()
            newCost.Item_ID = i.Item_ID
            newCost.Name_TX = i.Name_TX
            newCost.Desc_TX = i.Desc_TX
            newCost.Style_TX = i.Style_TX
            newCost.Size_TX = i.Size_TX
            newCost.Color_ID = i.Color_ID
            newCost.Mfg_ID = i.Mfg_ID
            newCost.Ref_Item_CD = i.Ref_Item_CD
            newCost.Image_Url_TX = i.Image_Url_TX
            newCost.Tax_YN = i.Tax_YN
            newCost.Fract_YN = i.Fract_YN
            newCost.Prompt_For_Price_YN = i.Prompt_For_Price_YN
            newCost.POS_Discountable_YN = i.POS_Discountable_YN
            newCost.Variable_Weight_YN = i.Variable_Weight_YN
            newCost.Food_Stamps_YN = i.Food_Stamps_YN
            newCost.Rain_Check_YN = i.Rain_Check_YN
            newCost.Creat_BY = i.Creat_BY
            newCost.Creat_DT = i.Creat_DT
            newCost.Mod_BY = i.Mod_BY
            newCost.Mod_DT = i.Mod_DT
            newCost.Activ_YN = i.Activ_YN
            ' Only a blank UPC on the row triggers the fallback. If the dictionary has no entry
            ' for the item, TryGetValue resets tUPCTX to Nothing and UPC_TX receives that.
            ' Item_ID.Value throws if Item_ID has no value.
            If tDict.Count > 0 AndAlso String.IsNullOrEmpty(i.UPC_TX) Then
                Dim tUPCTX As String = ""
                tDict.TryGetValue(Convert.ToInt32(i.Item_ID.Value), tUPCTX)
                newCost.UPC_TX = tUPCTX
            Else
                newCost.UPC_TX = i.UPC_TX
            End If
            newCost.Color = i.Color
            newCost.ItemType = i.ItemType
            newCost.Start_Time_DT = i.Start_Time_DT
            newCost.NewPrice = i.NewPrice
            newCost.PriceStore = i.PriceStore
            newCost.Custom = i.Custom
            newCost.Ref_Custom_ID = i.Ref_Custom_ID
            newCost.Ref_Unit_CD = i.Ref_Unit_CD
            newCost.Unit_Name_TX = i.Unit_Name_TX
            newCost.Deposit_Item_ID = i.Deposit_Item_ID
            newCost.Tax1_ID = i.Tax1_ID
            newCost.Tax2_ID = i.Tax2_ID
            newCost.Tax3_ID = i.Tax3_ID
            newCost.Tax4_ID = i.Tax4_ID
            newCost.Tax5_ID = i.Tax5_ID
            newCost.Tax6_ID = i.Tax6_ID
            newCost.Dept_ID = i.Dept_ID
            newCost.Category_ID = i.Category_ID
            newCost.Sub_Category_ID = i.Sub_Category_ID
            newCost.Discontinued_YN = i.Discontinued_YN
            newCost.TransmitToScale_YN = i.TransmitToScale_YN
            newCost.CalculateQtyFromPrice_YN = i.CalculateQtyFromPrice_YN
            newCost.SendSpecialPrices_YN = i.SendSpecialPrices_YN
            newCost.PLU_TX = i.PLU_TX
            newCost.Override_Desc_YN = i.Override_Desc_YN
            newCost.Scale_Desc_TX = i.Scale_Desc_TX
            newCost.Wrapped_Tare_Wght_NR = i.Wrapped_Tare_Wght_NR
            newCost.Unwrapped_Tare_Wght_NR = i.Unwrapped_Tare_Wght_NR
            newCost.Ingredients_ID = i.Ingredients_ID
            newCost.Ingredients_TX = i.Ingredients_TX
            newCost.Shelf_Life_TX = i.Shelf_Life_TX
            newCost.Dept_Num_ID = i.Dept_Num_ID
            newCost.Product_Life_TX = i.Product_Life_TX
            newCost.Target_Margin_NR = i.Target_Margin_NR
            newCost.Update_Base_Case_Costs_YN = i.Update_Base_Case_Costs_YN
            newCost.Auto_Update_Cost_YN = i.Auto_Update_Cost_YN
            newCost.Mfg_Type_CD = i.Mfg_Type_CD
            newCost.Average_Margin_Cost_NR = i.Average_Margin_Cost_NR
            newCost.Catalog_Margin_Cost_NR = i.Catalog_Margin_Cost_NR
            newCost.Inventory_Qty_NR = i.Inventory_Qty_NR
            newCost.Last_Price_Change_DT = i.Last_Price_Change_DT
            newCost.Parent_Item_ID = i.Parent_Item_ID
            newCost.Cost_Start_Time_DT = i.Cost_Start_Time_DT
            ' The first vendor-part row for the item wins; later rows with the same Item_ID are
            ' ignored.
            If Not VpnCol Is Nothing AndAlso VpnCol.Count > 0 Then
                For Each ven In VpnCol
                    If ven.Item_ID = i.Item_ID Then
                        newCost.VendorPartNo = ven.jmb
                        newCost.Vendor_ID = ven.Vendor_ID
                        newCost.Min_Qty_NR = ven.Min_Qty_NR
                        newCost.Order_Qty_NR = ven.Order_Qty_NR
                        newCost.Part_ID = ven.Part_ID
                        newCost.Order_YN = ven.Order_YN
                        newCost.Order_Item_ID = ven.Order_Item_ID
                        newCost.Extra_Cost_NR = ven.Extra_Cost_NR
                        newCost.Freight_Cost_NR = ven.Freight_Cost_NR
                        newCost.Sugg_Margin_NR = ven.Sugg_Margin_NR
                        newCost.Cost_Discount_NR = ven.Cost_Discount_NR
                        newCost.Sugg_Price_NR = ven.Sugg_Price_NR
                        newCost.Cost_Discount_NR = ven.Cost_Discount_NR
                        Exit For
                    End If
                Next
            End If
            ' The first kit row for the item supplies the base item, its price and margin, and its
            ' Qty_NR as Case_Qty_NR.
            If Not KitCol Is Nothing AndAlso KitCol.Count > 0 Then
                For Each kit In KitCol
                    If kit.Item_ID = i.Item_ID Then
                        newCost.Base_Item_ID = kit.Kit_Item_ID
                        newCost.Base_Item_No = kit.BaseItemNum
                        newCost.Base_Price_Nr = kit.Ext_Price_NR
                        newCost.Base_Item_Name_TX = kit.Base_Name_TX
                        newCost.Base_Target_Margin_NR = kit.Kit_Target_Margin_NR
                        newCost.Case_Qty_NR = kit.Qty_NR
                        Exit For
                    End If
                Next
            End If
            ' CostCol is a PriceCollection; the Amnt_NR of the first row matching the item becomes
            ' the entry's Cost.
            If Not CostCol Is Nothing AndAlso CostCol.Count > 0 Then
                For Each c In CostCol
                    If c.Item_ID = i.Item_ID Then
                        newCost.Cost = c.Amnt_NR
                        Exit For
                    End If
                Next
            End If
            ' The loop exits once it reaches a larger Item_ID, so PriceCol must be sorted by
            ' ascending Item_ID; any row for this item placed after a larger Item_ID is never
            ' read. One row can feed several fields: a plain SLPRC row sets Reg_Price_NR, a
            ' customer-group SLPRC row adds a group price, and a row whose Store_ID matches sets
            ' Amnt_NR whatever its price code.
            If Not PriceCol Is Nothing AndAlso PriceCol.Count > 0 Then
                'Get All Price Changes
                For Each p In PriceCol
                    If p.Item_ID = i.Item_ID Then
                        'Load Sell Price
                        If p.Ref_Price_CD = "SLPRC" AndAlso (p.Ref_Cust_Group_ID Is Nothing OrElse p.Ref_Cust_Group_ID = 0) AndAlso String.IsNullOrEmpty(p.Formula_TX) Then
                            ' Reg_Price_NR is only taken while Amnt_NR is still empty or zero, so
                            ' a sell-price row read after a store price has set Amnt_NR does not
                            ' change it.
                            If newCost.Amnt_NR Is Nothing OrElse newCost.Amnt_NR = 0 Then
                                newCost.Reg_Price_NR = p.Amnt_NR
                            End If
                        End If
                        'Large Customer Group Price
                        If p.Ref_Cust_Group_ID IsNot Nothing AndAlso p.Ref_Cust_Group_ID > 0 AndAlso p.Ref_Price_CD = "SLPRC" Then
                            ' Only fixed group amounts are loaded; group rows carrying a
                            ' Formula_TX are left out.
                            If String.IsNullOrEmpty(p.Formula_TX) Then
                                newCost.CustomerGroupPrices.Add(p.Ref_Cust_Group_ID, p.Amnt_NR)
                            End If
                        End If
                        'Load Regular Price
                        If p.Store_ID = Store_ID Then
                            ' The store-specific price wins whatever the row order. Continue For
                            ' skips the store-0 fallback for this row, and the fallback never
                            ' overwrites a non-zero Amnt_NR. Example with Store_ID 3: rows (store
                            ' 0, 1.99) then (store 3, 2.49) give 2.49; in the reverse order, the
                            ' store-0 row finds 2.49 already set and leaves it.
                            newCost.Amnt_NR = p.Amnt_NR
                            newCost.Store_ID = p.Store_ID
                            Continue For
                        End If
                        ' A row with no store or store 0 supplies a default amount, used only
                        ' while Amnt_NR is empty or zero.
                        If p.Store_ID Is Nothing OrElse p.Store_ID = 0 Then
                            If newCost.Amnt_NR Is Nothing OrElse newCost.Amnt_NR = 0 Then
                                newCost.Amnt_NR = p.Amnt_NR
                            End If
                        End If
                    ElseIf p.Item_ID > i.Item_ID Then
                        Exit For
                    End If
                Next
            End If
            newCost.EndDataLoad()
            newCost.AcceptChanges()
        Next
    End Sub
    ''' <summary>
    ''' Maps each child Item_ID to the UPC of its parent item, fetching all parents in one IN-list
    ''' query built from the Parent_Item_ID values as strings. Rows without a Parent_Item_ID get no
    ''' entry, and a child Item_ID seen twice keeps its first UPC. Example: child 101 with
    ''' Parent_Item_ID 50 yields Results(101) = the UPC of item 50.
    ''' </summary>
    Private Function LoadSKUFromParentCatalog(ByVal CC2Col As CostChange2Collection) As Dictionary(Of Integer, String)
        'Find Matching UPC from Parent Item ID
        Dim ParentIDs As New List(Of String)
        Dim Results As New Dictionary(Of Integer, String)
        If CC2Col IsNot Nothing Then
            For Each cc In CC2Col
                If cc.Parent_Item_ID IsNot Nothing Then
                    ParentIDs.Add(cc.Parent_Item_ID)
                End If
            Next
            If ParentIDs.Count > 0 Then
                Dim tVic As New V_ItemCollection(m_DataManager)
                tVic.Query.SetWhere_Item_ID_IN_List(ParentIDs)
                tVic.LoadDataUsingQuery()
                For Each tcc In CC2Col
                    For Each i In tVic
                        If tcc.Parent_Item_ID IsNot Nothing AndAlso tcc.Parent_Item_ID = i.Item_ID Then
                            ' Guards Dictionary.Add, which throws on a duplicate key.
                            If Results.ContainsKey(Convert.ToInt32(tcc.Item_ID.Value)) Then
                                Exit For
                            End If
                            Results.Add(Convert.ToInt32(tcc.Item_ID.Value), i.UPC_TX)
                            Exit For
                        End If
                    Next
                Next
            End If
        End If
        Return Results
    End Function
#End Region

#Region " Query Helper "

    ''' <summary>
    ''' Each collection owns its own query helper. Callers set conditions on Query before
    ''' LoadDataUsingQuery, which sends Query.DataQuery to the service.
    ''' </summary>
    Private m_QueryHelper As New PosCommon.CostChangeQueryHelper
    Public ReadOnly Property Query() As PosCommon.CostChangeQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property
    Private m_OrderByField As String = ""
    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property
#End Region

#Region " Load Data "

    ''' <summary>
    ''' Replaces the contents: the list is cleared first, then each returned DTO becomes an entry
    ''' through NewCostChange(False), so no fresh GUID or defaults are applied under the loaded
    ''' values.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim eds = DataManager.EmitterDataService
        Dim foundList As dtoCostChange()
        ' The emitter service returns a sequence that is converted to an array. The other service
        ' returns an array directly and is closed in Finally even if the call throws.
        If eds IsNot Nothing Then
            foundList = eds.GetCostChanges(Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            Dim ds = DataManager.DataService
            Try
                foundList = ds.GetCostChanges(Query.DataQuery, DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If
        For Each dtoCostChange In foundList
            NewCostChange(False).LoadDataFromDto(dtoCostChange)
        Next
    End Sub

    ''' <summary>
    ''' Same flow as LoadDataUsingQuery, keyed by a single Id instead of the query; every DTO the
    ''' service returns is loaded as its own entry.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As System.Decimal)
        Me.ClearItems()
        Dim eds = DataManager.EmitterDataService
        Dim foundList As dtoCostChange()
        If eds IsNot Nothing Then
            foundList = eds.GetCostChangeWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            Dim ds = DataManager.DataService
            Try
                foundList = ds.GetCostChangeWithDetails(Id, DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        For Each dtoCostChange In foundList
            NewCostChange(False).LoadDataFromDto(dtoCostChange)
        Next
    End Sub

#End Region

#Region " Update "

    ''' <summary>
    ''' Sends one batch to the service: first entries that have changes or are marked inserted, then
    ''' DeletedItems. Unchanged entries are not sent. The returned DTOs are merged back, which also
    ''' clears confirmed deletions from DeletedItems.
    ''' </summary>
    Public Overrides Sub Update()

        Dim oList As New List(Of dtoCostChange)

        'Add any items needing insert or update
        oList.AddRange((From dBo In Me Where (dBo.HasChanges = True Or dBo.IsInserted = True) Select dBo.GetDto))

        'Add any items that were deleted
        oList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

        'Update the records
        Dim eds = DataManager.EmitterDataService
        Dim list As dtoCostChange()
        If eds IsNot Nothing Then
            list = eds.UpdateCostChanges(oList.ToArray, DataManager.UserAuth).ToArray
        Else
            Dim ds = DataManager.DataService
            Try
                list = ds.UpdateCostChanges(oList.ToArray, DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        'Merge any changes
        MergeDtos(list)

    End Sub

    ''' <summary>
    ''' Each returned DTO either clears its entry from DeletedItems or refreshes the live entry with
    ''' the same DtoGUID. A non-deleted DTO whose GUID is not in the list is appended as a new
    ''' entry.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoCostChange())
        For Each dto In dtoList
            Dim selDto = dto
            'Need to match on guid not on id
            If selDto.IsDeleted = True Then
                RemoveDeletedItemFromCollectionByGUID(selDto.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(selDto.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the first entry whose DtoGUID equals g. With no match it appends a new entry without
    ''' defaults for the caller to fill.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As CostChange

        Dim tlist As IEnumerable(Of CostChange) = (From s In Me Where s.DtoGUID = g).Select(Function(s) s)

        Dim bo As CostChange = Nothing
        ' tlist is a query and is never Nothing; Count and tlist(0) each run it over the list
        ' again.
        If Not tlist Is Nothing AndAlso tlist.Count > 0 Then
            bo = tlist(0)
        Else
            bo = Me.NewCostChange(False)
        End If

        Return bo

    End Function

    ''' <summary>
    ''' Searches from the end and removes only the first match found, so if two deleted entries
    ''' share a GUID, one stays. Counting down keeps the index valid after RemoveAt.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)

        For index = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(index).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(index)
                Exit For
            End If
        Next

    End Sub
#End Region
    ''' <summary>
    ''' Builds a cost change from a receiving line. The detail supplies identity, vendor part and
    ''' the new cost, and a fresh item lookup supplies the remaining item fields. Cost is set to 0
    ''' and both start times to the current time. dtl.Item_ID.Value throws if the detail has no
    ''' item.
    ''' </summary>
    Public Sub AddCostChangeItem(ByVal dtl As InventoryReceiveDtl, ByVal Vendor_ID As Integer, ByVal PartId As Integer)
        Dim tCostChange As CostChange = Me.NewCostChange()
        Dim tVic As New V_ItemCollection(m_DataManager)
        ' One query per call, fetching only the item on the detail line, so tVic(0) is that item.
        tVic.Query.SetWhere_Item_ID_Equals(dtl.Item_ID.Value)
        tVic.LoadDataUsingQuery()
        If tVic.Count > 0 Then
            tCostChange.Item_ID = dtl.Item_ID
            tCostChange.Name_TX = dtl.Name_TX
            tCostChange.Style_TX = dtl.Style_TX
            tCostChange.Size_TX = dtl.Size_TX
            tCostChange.Color_ID = dtl.Color_ID
            tCostChange.Mfg_ID = dtl.Mfg_ID
            tCostChange.Color = dtl.Color_Name_TX
            tCostChange.VendorPartNo = dtl.VendorPartNo
            tCostChange.Vendor_ID = Vendor_ID
            tCostChange.Cost_Start_Time_DT = Now
            tCostChange.Cost = 0
            tCostChange.NewCost = dtl.Cost_NR
            tCostChange.Part_ID = PartId
            tCostChange.Ref_Item_CD = tVic(0).Ref_Item_CD
            tCostChange.Image_Url_TX = tVic(0).Image_Url_TX
            tCostChange.Tax_YN = tVic(0).Tax_YN
            tCostChange.Fract_YN = tVic(0).Fract_YN
            tCostChange.Prompt_For_Price_YN = tVic(0).Prompt_For_Price_YN
            tCostChange.POS_Discountable_YN = tVic(0).POS_Discountable_YN
            tCostChange.Variable_Weight_YN = tVic(0).Variable_Weight_YN
            tCostChange.Food_Stamps_YN = tVic(0).Food_Stamps_YN
            tCostChange.Rain_Check_YN = tVic(0).Rain_Check_YN
            tCostChange.UPC_TX = tVic(0).UPC_TX
            tCostChange.Amnt_NR = tVic(0).Amnt_NR
            tCostChange.ItemType = tVic(0).ItemType
            tCostChange.Start_Time_DT = Now
            tCostChange.Custom = tVic(0).Custom
            tCostChange.Ref_Custom_ID = tVic(0).Ref_Custom_ID
            tCostChange.Ref_Unit_CD = tVic(0).Ref_Unit_CD
            tCostChange.Unit_Name_TX = tVic(0).Unit_Name_TX
            tCostChange.Deposit_Item_ID = tVic(0).Deposit_Item_ID
            tCostChange.Tax1_ID = tVic(0).Tax1_ID
            tCostChange.Tax2_ID = tVic(0).Tax2_ID
            tCostChange.Tax3_ID = tVic(0).Tax3_ID
            tCostChange.Category_ID = tVic(0).Category_ID
            tCostChange.Sub_Category_ID = tVic(0).Sub_Category_ID
            tCostChange.Dept_ID = tVic(0).Dept_ID
            tCostChange.Mfg_Type_CD = tVic(0).Mfg_Type_CD
            tCostChange.Discontinued_YN = tVic(0).Discontinued_YN
            tCostChange.TransmitToScale_YN = tVic(0).TransmitToScale_YN
            tCostChange.CalculateQtyFromPrice_YN = tVic(0).CalculateQtyFromPrice_YN
            tCostChange.SendSpecialPrices_YN = tVic(0).SendSpecialPrices_YN
            tCostChange.PLU_TX = tVic(0).PLU_TX
            tCostChange.Override_Desc_YN = tVic(0).Override_Desc_YN
            tCostChange.Scale_Desc_TX = tVic(0).Scale_Desc_TX
            tCostChange.Wrapped_Tare_Wght_NR = tVic(0).Wrapped_Tare_Wght_NR
            tCostChange.Unwrapped_Tare_Wght_NR = tVic(0).Unwrapped_Tare_Wght_NR
            tCostChange.Ingredients_TX = tVic(0).Ingredients_TX
            tCostChange.Ingredients_ID = tVic(0).Ingredients_ID
            tCostChange.Shelf_Life_TX = tVic(0).Shelf_Life_TX
            tCostChange.Dept_Num_ID = tVic(0).Dept_Num_ID
            tCostChange.Product_Life_TX = tVic(0).Product_Life_TX
            tCostChange.Target_Margin_NR = tVic(0).Target_Margin_NR
            tCostChange.Inventory_Qty_NR = tVic(0).Inventory_Qty_NR
        End If
    End Sub
    ''' <summary>
    ''' Same as the receiving overload, except that Name_TX comes from the item lookup instead of
    ''' the detail line and the vendor part number comes from Vendor_PartNo_TX.
    ''' </summary>
    Public Sub AddCostChangeItem(ByVal dtl As PurchaseOrderDtl, ByVal Vendor_ID As Integer, ByVal PartID As Integer)
        Dim tCostChange As CostChange = Me.NewCostChange()
        Dim tVic As New V_ItemCollection(m_DataManager)
        tVic.Query.SetWhere_Item_ID_Equals(dtl.Item_ID.Value)
        tVic.LoadDataUsingQuery()
        If tVic.Count > 0 Then
            tCostChange.Item_ID = dtl.Item_ID
            tCostChange.Name_TX = tVic(0).Name_TX
            tCostChange.Style_TX = dtl.Style_TX
            tCostChange.Size_TX = dtl.Size_TX
            tCostChange.Color_ID = dtl.Color_ID
            tCostChange.Mfg_ID = dtl.Mfg_ID
            tCostChange.Color = dtl.Color_Name_TX
            tCostChange.VendorPartNo = dtl.Vendor_PartNo_TX
            tCostChange.Vendor_ID = Vendor_ID
            tCostChange.Cost_Start_Time_DT = Now
            tCostChange.Cost = 0
            tCostChange.NewCost = dtl.Cost_NR
            tCostChange.Part_ID = PartID
            tCostChange.Ref_Item_CD = tVic(0).Ref_Item_CD
            tCostChange.Image_Url_TX = tVic(0).Image_Url_TX
            tCostChange.Tax_YN = tVic(0).Tax_YN
            tCostChange.Fract_YN = tVic(0).Fract_YN
            tCostChange.Prompt_For_Price_YN = tVic(0).Prompt_For_Price_YN
            tCostChange.POS_Discountable_YN = tVic(0).POS_Discountable_YN
            tCostChange.Variable_Weight_YN = tVic(0).Variable_Weight_YN
            tCostChange.Food_Stamps_YN = tVic(0).Food_Stamps_YN
            tCostChange.Rain_Check_YN = tVic(0).Rain_Check_YN
            tCostChange.UPC_TX = tVic(0).UPC_TX
            tCostChange.Amnt_NR = tVic(0).Amnt_NR
            tCostChange.ItemType = tVic(0).ItemType
            tCostChange.Start_Time_DT = Now
            tCostChange.Custom = tVic(0).Custom
            tCostChange.Ref_Custom_ID = tVic(0).Ref_Custom_ID
            tCostChange.Ref_Unit_CD = tVic(0).Ref_Unit_CD
            tCostChange.Unit_Name_TX = tVic(0).Unit_Name_TX
            tCostChange.Deposit_Item_ID = tVic(0).Deposit_Item_ID
            tCostChange.Tax1_ID = tVic(0).Tax1_ID
            tCostChange.Tax2_ID = tVic(0).Tax2_ID
            tCostChange.Tax3_ID = tVic(0).Tax3_ID
            tCostChange.Category_ID = tVic(0).Category_ID
            tCostChange.Sub_Category_ID = tVic(0).Sub_Category_ID
            tCostChange.Dept_ID = tVic(0).Dept_ID
            tCostChange.Mfg_Type_CD = tVic(0).Mfg_Type_CD
            tCostChange.Discontinued_YN = tVic(0).Discontinued_YN
            tCostChange.TransmitToScale_YN = tVic(0).TransmitToScale_YN
            tCostChange.CalculateQtyFromPrice_YN = tVic(0).CalculateQtyFromPrice_YN
            tCostChange.SendSpecialPrices_YN = tVic(0).SendSpecialPrices_YN
            tCostChange.PLU_TX = tVic(0).PLU_TX
            tCostChange.Override_Desc_YN = tVic(0).Override_Desc_YN
            tCostChange.Scale_Desc_TX = tVic(0).Scale_Desc_TX
            tCostChange.Wrapped_Tare_Wght_NR = tVic(0).Wrapped_Tare_Wght_NR
            tCostChange.Unwrapped_Tare_Wght_NR = tVic(0).Unwrapped_Tare_Wght_NR
            tCostChange.Ingredients_TX = tVic(0).Ingredients_TX
            tCostChange.Ingredients_ID = tVic(0).Ingredients_ID
            tCostChange.Shelf_Life_TX = tVic(0).Shelf_Life_TX
            tCostChange.Dept_Num_ID = tVic(0).Dept_Num_ID
            tCostChange.Product_Life_TX = tVic(0).Product_Life_TX
            tCostChange.Target_Margin_NR = tVic(0).Target_Margin_NR
            tCostChange.Inventory_Qty_NR = tVic(0).Inventory_Qty_NR

        End If
    End Sub

    ''' <summary>
    ''' The copy shares this collection's data manager field and its parent CostChange, so a clone
    ''' of a parent-owned list still finds its data manager. Entries are cloned one by one, and
    ''' DeletedItems is not carried over.
    ''' </summary>
    Public Function GetClone() As CostChangeCollection
        Dim tCol As New CostChangeCollection(Me.m_DataManager)
        tCol.m_ParentCostChange = m_ParentCostChange
        ' Clones are added with Add rather than NewCostChange, so this loop itself sets no
        ' ParentList, GUID or defaults on them.
        For Each i In Me
            tCol.Add(i.GetClone)
        Next
        Return tCol
    End Function
End Class
