' Looks up active item prices, preferring the "OTSSP" reference price code and falling back to
' "SLPRC" when no usable row exists. The single-item methods run one synchronous query each and
' take the first row after a descending Store_ID sort. The batch method starts up to four
' background queries at once (own store and store 0, for each code), then awaits them in priority
' order and fills each item from the first tier that holds a row for it. Every query is built
' against the DataManager given to the constructor and uses the current time to choose rows that
' are active now.
Imports GalriVik
Public Class PriceHelper
    ''' <summary>
    ''' Shared by every PriceCollection this class builds, so all lookups go through the same data
    ''' manager.
    ''' </summary>
    Private m_Datamanager As DataManager

    Sub New(dm As DataManager)
        m_Datamanager = dm
    End Sub
    ''' <summary>
    ''' GetPrice returns 0 when nothing matches, so a missing, zero or negative "OTSSP" price all
    ''' fall through to "SLPRC"; for example, OTSSP 0 and SLPRC 4.99 gives 4.99, and 0 if neither
    ''' code has a row.
    ''' </summary>
    Function GetCurrentStorePrice(ItemID As Integer, StoreID As Integer) As Decimal
        Dim Amnt_Num As Decimal = GetPrice(ItemID, StoreID, "OTSSP")

        If Amnt_Num <= 0 Then
            Amnt_Num = GetPrice(ItemID, StoreID, "SLPRC")
        End If

        Return Amnt_Num

    End Function
    Function GetRegularStorePrice(ItemID As Integer, StoreID As Integer) As Decimal
        Return GetPrice(ItemID, StoreID, "SLPRC")
    End Function
    ''' <summary>
    ''' Filters to active rows for the item and code whose start has passed and whose end is later
    ''' or unset, then sorts by Store_ID descending so the highest store ID wins; a NULL Store_ID
    ''' sorts last in that order.
    ''' </summary>
    Private Function GetPrice(ItemID As Integer, StoreID As Integer, RefPriceCD As String) As Decimal

        Dim Pcol As New PriceCollection(m_Datamanager)
        Pcol.Query.SetWhere_Store_ID_OR_ALL_STORES_Equals(StoreID)
        Pcol.Query.SetWhere_Activ_YN_Equals("Y")
        Pcol.Query.SetWhere_Start_Time_DT_LessThanOrEqualTo(Now)
        Pcol.Query.SetWhere_End_Time_DT_Greater_Than_OR_NULL(Now)
        Pcol.Query.SetWhere_Ref_Price_CD_Equals(RefPriceCD)
        Pcol.Query.SetWhere_Item_ID_Equals(ItemID)
        Pcol.Query.OrderBy = "Store_ID DESC"
        Pcol.Query.DataQuery.OrderBy = "Store_ID DESC"

        Pcol.LoadDataUsingQuery()

        If Pcol.Count > 0 Then
            Return Pcol(0).Amnt_NR.Value
        End If

        ' Nothing in a Decimal function yields 0, which GetCurrentStorePrice reads as "no price".
        Return Nothing

    End Function
    ''' <summary>
    ''' Retrieves the current selling price for all customer groups for the passed item list
    ''' </summary>
    ''' <param name="ItemIDs"></param>
    ''' <returns></returns>
    Async Function GetStorePricesForAllCustomerGroupsAsync(ItemIDs As List(Of String), StoreID As Integer) As Task(Of PriceCollection)
        ' A group ID of 0 makes the query require a NULL Ref_Cust_Group_ID, so only prices without
        ' a customer group are returned.
        Return Await GetStorePricesAsync(ItemIDs, StoreID, 0)
    End Function
    ''' <summary>
    ''' All four queries are started before any is awaited so they run concurrently; the two store-0
    ''' queries exist only when StoreID is positive. Each ID must parse as a number, since CDec is
    ''' applied to it, and must equal Item_ID.ToString to match. Items in no tier get no row, and
    ''' the result follows tier order, not the input order.
    ''' </summary>
    Async Function GetStorePricesAsync(ItemIDs As List(Of String), StoreID As Integer, CustGroupID As Integer) As Task(Of PriceCollection)
        Dim Stask = GetStorePricesWithRefPriceCode(ItemIDs, StoreID, "OTSSP", CustGroupID)
        Dim StaskWithoutStore As Task(Of PriceCollection) = Nothing
        If StoreID > 0 Then
            StaskWithoutStore = GetStorePricesWithRefPriceCode(ItemIDs, 0, "OTSSP", CustGroupID)
        End If
        Dim SlpTask = GetStorePricesWithRefPriceCode(ItemIDs, StoreID, "SLPRC", CustGroupID)
        Dim SlpTaskWithoutStore As Task(Of PriceCollection) = Nothing
        If StoreID > 0 Then
            SlpTaskWithoutStore = GetStorePricesWithRefPriceCode(ItemIDs, 0, "SLPRC", CustGroupID)
        End If
        Dim RetVal = New PriceCollection(m_Datamanager)
        Dim ItemIDsNotprocessed As List(Of String) = New List(Of String)
        Dim thePrices = Await Stask
        If thePrices.Count > 0 Then
            ' The scan relies on the Item_ID ASC sort: it stops at the first larger item. For ID
            ' "4" against items 3, 5, 8, it passes 3, stops at 5 and records 4 as unpriced. A
            ' repeated ID adds its row again.
            For Each ID In ItemIDs
                Dim found As Boolean = False
                For Each p In thePrices
                    If p.Item_ID.ToString = ID Then
                        RetVal.Add(p)
                        found = True
                        Exit For
                    End If
                    If p.Item_ID > CDec(ID) Then
                        Exit For
                    End If
                Next
                If found = False Then
                    ItemIDsNotprocessed.Add(ID)
                End If
            Next
        Else
            ' An empty first tier sends every requested ID on to the next tier unchanged.
            If ItemIDs.Count > 0 AndAlso thePrices.Count = 0 Then
                ItemIDsNotprocessed = ItemIDs
            End If

        End If
        ' Second tier: "OTSSP" rows queried with store 0, for IDs the store query did not cover.
        If ItemIDsNotprocessed.Count > 0 Then
            Dim ItemIDsNotPricedForAllStoresYet As List(Of String) = New List(Of String)
            If StaskWithoutStore IsNot Nothing Then
                Dim priceswithouStore = Await StaskWithoutStore

                If priceswithouStore.Count > 0 Then

                    For Each ID In ItemIDsNotprocessed
                        Dim found As Boolean = False
                        For Each p In priceswithouStore
                            If p.Item_ID.ToString = ID Then
                                RetVal.Add(p)
                                found = True
                                Exit For
                            End If
                            If p.Item_ID > CDec(ID) Then
                                Exit For
                            End If
                        Next
                        If found = False Then
                            ItemIDsNotPricedForAllStoresYet.Add(ID)
                        End If
                    Next

                ElseIf ItemIDsNotprocessed.Count > 0 Then
                    For Each N In ItemIDsNotprocessed
                        ItemIDsNotPricedForAllStoresYet.Add(N)
                    Next
                End If
            ElseIf ItemIDsNotprocessed.Count > 0 Then
                For Each N In ItemIDsNotprocessed
                    ItemIDsNotPricedForAllStoresYet.Add(N)
                Next
            End If

            If ItemIDsNotPricedForAllStoresYet.Count > 0 Then
                ' The list is reused to collect IDs still unpriced after the store's "SLPRC" rows.
                ItemIDsNotprocessed = New List(Of String)
                Dim thePricesSLPRC = Await SlpTask
                If thePricesSLPRC.Count > 0 Then
                    For Each ID In ItemIDsNotPricedForAllStoresYet
                        Dim found As Boolean = False
                        For Each p In thePricesSLPRC
                            If p.Item_ID.ToString = ID Then
                                RetVal.Add(p)
                                found = True
                                Exit For
                            End If
                            If p.Item_ID > CDec(ID) Then
                                Exit For
                            End If
                        Next
                        If found = False Then
                            ItemIDsNotprocessed.Add(ID)
                        End If
                    Next
                Else
                    ItemIDsNotprocessed = ItemIDsNotPricedForAllStoresYet
                End If
                ' Last tier: IDs missing here remain without any row in the result.
                If ItemIDsNotprocessed.Count > 0 AndAlso SlpTaskWithoutStore IsNot Nothing Then
                    Dim thePricesSLpWitoutStore = Await SlpTaskWithoutStore
                    For Each ID In ItemIDsNotprocessed
                        For Each p In thePricesSLpWitoutStore
                            If p.Item_ID.ToString = ID Then
                                RetVal.Add(p)
                                Exit For
                            End If
                            If p.Item_ID > CDec(ID) Then
                                Exit For
                            End If
                        Next
                    Next
                End If
            End If

        End If
        Return RetVal

    End Function
    ''' <summary>
    ''' Builds and loads one price query for a store and code inside a lambda run through Task.Run,
    ''' so the batch method can start several of them at once. A Nothing or empty ID list leaves out
    ''' the item filter and loads every item.
    ''' </summary>
    Private Async Function GetStorePricesWithRefPriceCode(ItemIDs As List(Of String), Store_ID As Integer, RefPriceCD As String, CustGroupID As Integer) As Task(Of PriceCollection)
        Dim BuildCollection As Func(Of PriceCollection) = Function() As PriceCollection
                                  Dim PriceorItems = ItemIDs Is Nothing OrElse ItemIDs.Count = 0
                                  Dim Pcol As New PriceCollection(m_Datamanager)
                                  If PriceorItems = False Then Pcol.Query.SetWhere_Item_ID_IN_List2(ItemIDs)

                                  Pcol.Query.SetWhere_Store_ID_Is_OR_IsNull(Store_ID)
                                  Pcol.Query.SetWhere_Start_Time_DT_LessThanOrEqualTo(Now)
                                  Pcol.Query.SetWhere_End_Time_DT_Greater_Than_OR_NULL(Now)
                                  Pcol.Query.SetWhere_Activ_YN_Equals("Y")
                                  Pcol.Query.SetWhere_Ref_Price_CD_Equals(RefPriceCD)
                                  ' A positive group restricts rows to that group; otherwise only
                                  ' rows with no group match.
                                  If CustGroupID > 0 Then
                                      Pcol.Query.SetWhere_Ref_Cust_Group_ID_Equals(CustGroupID)
                                  Else
                                      Pcol.Query.SetWhere_Ref_Cust_Group_ID_IsNull()
                                  End If


                                  ' Within an item the store's own row comes first: a NULL Store_ID sorts
                                  ' last in descending order.
                                  Pcol.Query.OrderBy = "Item_ID ASC, Store_ID DESC"
                                  Pcol.Query.DataQuery.OrderBy = "Item_ID ASC, Store_ID DESC"
                                  Pcol.LoadDataUsingQuery()
                                  If CustGroupID > 0 Then
                                      ' For a customer group, items without a group-specific price
                                      ' get the price without a group instead. Fewer distinct items than
                                      ' requested is the cheap signal that some are missing.
                                      If PriceorItems = True OrElse Pcol.Select(Function(p) p.Item_ID).Distinct().Count() < ItemIDs.Count Then
                                          ' Collects requested IDs that have no group-specific
                                          ' row, using the same early-exit scan over the
                                          ' Item_ID-sorted rows.
                                          Dim ccol As New List(Of String)
                                          For Each nr In ItemIDs
                                              Dim found As Boolean = False
                                              For Each p In Pcol
                                                  If p.Item_ID.ToString = nr Then
                                                      found = True
                                                      Exit For
                                                  End If
                                                  If p.Item_ID > CDec(nr) Then
                                                      Exit For
                                                  End If
                                              Next
                                              If found = False Then
                                                  ccol.Add(nr)
                                              End If
                                          Next
                                          ' Only the missing items are queried again, with the
                                          ' same filters but no customer group.
                                          If ccol.Count > 0 Then
                                              Dim orginalprice As New PriceCollection(m_Datamanager)
                                              orginalprice.Query.SetWhere_Item_ID_IN_List2(ccol)
                                              orginalprice.Query.SetWhere_Store_ID_Is_OR_IsNull(Store_ID)
                                              orginalprice.Query.SetWhere_Start_Time_DT_LessThanOrEqualTo(Now)
                                              orginalprice.Query.SetWhere_End_Time_DT_Greater_Than_OR_NULL(Now)
                                              orginalprice.Query.SetWhere_Activ_YN_Equals("Y")
                                              orginalprice.Query.SetWhere_Ref_Price_CD_Equals(RefPriceCD)
                                              orginalprice.Query.SetWhere_Ref_Cust_Group_ID_IsNull()
                                              orginalprice.Query.OrderBy = "Item_ID ASC, Store_ID DESC"
                                              orginalprice.Query.DataQuery.OrderBy = "Item_ID ASC, Store_ID DESC"
                                              orginalprice.LoadDataUsingQuery()
                                              For Each p In orginalprice
                                                  ' The insert position is the count of rows whose
                                                  ' Item_ID is no greater than p's, which keeps Pcol
                                                  ' sorted by Item_ID for the callers' early-exit
                                                  ' scans. For example, with items 3, 8 a row for item
                                                  ' 5 goes in at index 1; a second row for item 5 then
                                                  ' goes in at index 2, after the first, so the
                                                  ' Store_ID DESC order is preserved.
                                                  Pcol.Insert(Pcol.Where(Function(q) q.Item_ID <= p.Item_ID).Count, p)
                                              Next
                                          End If
                                      End If
                                  End If
                                  Return Pcol
                              End Function
        ' The loading in the lambda is synchronous; Task.Run moves it onto a thread-pool thread.
        Return Await Task.Run(BuildCollection)

    End Function
End Class
