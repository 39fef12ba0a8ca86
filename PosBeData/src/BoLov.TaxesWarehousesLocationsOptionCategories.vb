' Serves cached lookup lists of reference data to callers: web categories, scale departments, tax
' codes, zones, UPC and price references, warehouses, warehouse locations, option categories and
' option values. Each list has a private Load routine that queries through m_Datamanager and
' stores the result in a field. Its public Get routines take that list's own lock object, call the
' Load routine on first use, and then work on the collection GetClone returns. Many Get routines
' put a sentinel row at index 0, using ID 0 for an "All" choice and Nothing for a "None" choice;
' others filter rows or return them unchanged. Tax category codes are the exception, queried on
' each call with no field or lock.
Imports GalriVik


Partial Public Class BoLov


    ''' <summary>
    ''' Holding m_LockWebCategories across both the null test and the load means two threads
    ''' arriving before the first load trigger only one LoadWebCategories call. The "No Web
    ''' Category" row, with Ref_Web_Category_ID Nothing, is inserted into the collection GetClone
    ''' returns rather than into m_WebCategories.
    ''' </summary>
    Public Function GetWebCategoriesNone() As RefWebCategoryCollection
        SyncLock m_LockWebCategories
            If m_WebCategories Is Nothing Then
                LoadWebCategories()
            End If
            Dim WebCategoriesX As RefWebCategoryCollection = m_WebCategories.GetClone

            Dim WebCategory As New RefWebCategory
            With WebCategory
                .Ref_Web_Category_ID = Nothing
                .Name_TX = "No Web Category"
                .ValidateAll()
            End With
            WebCategoriesX.Insert(0, WebCategory)

            GetWebCategoriesNone = WebCategoriesX

        End SyncLock
    End Function





#Region "RefScaleDept"

    ''' <summary>
    ''' Keeps only rows with Activ_YN "Y", ordered by Ref_Scale_Dept_ID. The field is assigned only
    ''' after LoadDataUsingQuery returns, so if the load throws, m_RefScaleDepts stays Nothing and
    ''' the next Get call tries again. Like every Load routine here it takes no lock, so it is only
    ''' called with m_LockRefScaleDept already held.
    ''' </summary>
    Private Sub LoadRefScaleDepts()
        Dim ScaleDeptsX As New RefScaleDeptCollection(m_Datamanager)
        With ScaleDeptsX.Query
            .DataQuery.OrderBy = "Ref_Scale_Dept_ID"
            .SetWhere_Activ_YN_Equals("Y")
            ScaleDeptsX.LoadDataUsingQuery()
        End With
        m_RefScaleDepts = ScaleDeptsX
    End Sub
    ''' <summary>
    ''' The "All Scale Departments" row at index 0 has Ref_Scale_Dept_ID Nothing. This differs from
    ''' the tax, warehouse and option category "All" rows, which use 0.
    ''' </summary>
    Public Function GetRefScaleDepts() As RefScaleDeptCollection
        SyncLock m_LockRefScaleDept
            If m_RefScaleDepts Is Nothing Then
                LoadRefScaleDepts()
            End If
            Dim ScaleDeptsX As RefScaleDeptCollection = m_RefScaleDepts.GetClone

            Dim ScaleDeptAll As New RefScaleDept
            With ScaleDeptAll
                .Ref_Scale_Dept_ID = Nothing
                .Name_TX = "All Scale Departments"
                .ValidateAll()
            End With
            ScaleDeptsX.Insert(0, ScaleDeptAll)
            GetRefScaleDepts = ScaleDeptsX

        End SyncLock
    End Function
    ''' <summary>
    ''' Uses the same lock and lazy load as GetRefScaleDepts but adds no row, so index 0 is the
    ''' active department with the lowest Ref_Scale_Dept_ID.
    ''' </summary>
    Public Function GetRefScaleDeptsNoAll() As RefScaleDeptCollection
        SyncLock m_LockRefScaleDept
            If m_RefScaleDepts Is Nothing Then
                LoadRefScaleDepts()
            End If
            Dim ScaleDeptsX As RefScaleDeptCollection = m_RefScaleDepts.GetClone
            GetRefScaleDeptsNoAll = ScaleDeptsX

        End SyncLock
    End Function
#End Region

#Region "Tax"
    ''' <summary>
    ''' Active tax codes are ordered by Name_TX; this one cached list backs GetTaxCodes,
    ''' GetTaxCodesNone and GetTaxCodesNoAll.
    ''' </summary>
    Private Sub LoadTaxCodes()
        Dim TaxCodesX As New TaxCollection(m_Datamanager)
        With TaxCodesX.Query
            .DataQuery.OrderBy = "Name_TX"
            .SetWhere_Activ_YN_Equals("Y")
            TaxCodesX.LoadDataUsingQuery()
        End With
        m_TaxCodes = TaxCodesX
    End Sub
    Public Function GetTaxCodes() As TaxCollection
        SyncLock m_LockTaxCodes
            If m_TaxCodes Is Nothing Then
                LoadTaxCodes()
            End If
            Dim TaxCodeX As TaxCollection = m_TaxCodes.GetClone

            Dim TaxCode As New Tax
            With TaxCode
                ' The "All Tax Codes" row uses Tax_ID 0, while the "No Tax Code" row built in
                ' GetTaxCodesNone uses Nothing.
                .Tax_ID = 0
                .Name_TX = "All Tax Codes"
                .ValidateAll()
            End With
            TaxCodeX.Insert(0, TaxCode)

            GetTaxCodes = TaxCodeX

        End SyncLock
    End Function

    Public Function GetTaxCodesNone() As TaxCollection
        SyncLock m_LockTaxCodes
            If m_TaxCodes Is Nothing Then
                LoadTaxCodes()
            End If
            Dim TaxCodeX As TaxCollection = m_TaxCodes.GetClone

            Dim TaxCode As New Tax
            With TaxCode
                .Tax_ID = Nothing
                .Name_TX = "No Tax Code"
                .ValidateAll()
            End With
            TaxCodeX.Insert(0, TaxCode)

            GetTaxCodesNone = TaxCodeX

        End SyncLock
    End Function
    ''' <summary>
    ''' Returns the clone of the cached active tax codes with no sentinel row.
    ''' </summary>
    Public Function GetTaxCodesNoAll() As TaxCollection
        SyncLock m_LockTaxCodes
            If m_TaxCodes Is Nothing Then
                LoadTaxCodes()
            End If
            GetTaxCodesNoAll = m_TaxCodes.GetClone

        End SyncLock
    End Function

    ''' <summary>
    ''' Tax category codes are queried from the database on every call, with no cached field and no
    ''' lock. Each call therefore costs a query, but the result reflects the rows current at that
    ''' moment.
    ''' </summary>
    Public Function GetTaxCategoryCodesNone() As RefTaxCodeCollection
        Dim TaxCaCodes As New RefTaxCodeCollection(m_Datamanager)
        With TaxCaCodes.Query
            .DataQuery.OrderBy = "Ref_Tax_CD"
            .SetWhere_Activ_YN_Equals("Y")
            ' Rows whose Ref_Tax_CD is null are excluded, so every loaded row carries a code.
            .SetWhere_Ref_Tax_CD_IsNotNull()
            TaxCaCodes.LoadDataUsingQuery()
        End With
        ' This sentinel takes Ref_Tax_CD "0" and Tax_Code_ID Nothing. Unlike the other sentinels
        ' here, it is inserted without a ValidateAll call.
        Dim TaxCaCode As New RefTaxCode
        With TaxCaCode
            .Tax_Code_ID = Nothing
            .Ref_Tax_CD = "0"
            .Code_Name_TX = "No Tax Category Code Selected"
        End With
        TaxCaCodes.Insert(0, TaxCaCode)
        Return TaxCaCodes
    End Function
#End Region

#Region "RefZones"
    ''' <summary>
    ''' Active zones are ordered by Name_TX; GetZonesNoAll returns them without any sentinel row.
    ''' </summary>
    Private Sub LoadRefZones()
        Dim RefZonesX As New RefZoneCollection(m_Datamanager)
        With RefZonesX.Query
            .DataQuery.OrderBy = "Name_TX"
            .SetWhere_Activ_YN_Equals("Y")
            RefZonesX.LoadDataUsingQuery()
        End With
        m_RefZones = RefZonesX
    End Sub
    Public Function GetZonesNoAll() As RefZoneCollection
        SyncLock m_LockRefZones
            If m_RefZones Is Nothing Then
                LoadRefZones()
            End If
            Dim ZonesX As RefZoneCollection = m_RefZones.GetClone
            GetZonesNoAll = ZonesX

        End SyncLock
    End Function
#End Region

#Region "RefUPCs"
    ''' <summary>
    ''' Unlike most Load routines here, this one sets no Activ_YN filter, so inactive rows are
    ''' cached as well; rows are ordered by NAME_TX.
    ''' </summary>
    Private Sub LoadRefUPCs()
        Dim RefUPCsX As New RefUPCCollection(m_Datamanager)
        With RefUPCsX.Query
            .DataQuery.OrderBy = "NAME_TX"
            RefUPCsX.LoadDataUsingQuery()
        End With
        m_RefUPCs = RefUPCsX
    End Sub
    Public Function GetRefUPCsNoAll() As RefUPCCollection
        SyncLock m_LockRefUPCs
            If m_RefUPCs Is Nothing Then
                LoadRefUPCs()
            End If
            Dim RefUPCsX As RefUPCCollection = m_RefUPCs.GetClone
            GetRefUPCsNoAll = RefUPCsX

        End SyncLock
    End Function
#End Region

#Region "RefPrices"
    ''' <summary>
    ''' Each AddCriteria call adds one NotEqual condition on Ref_Price_CD, one for each of ten
    ''' codes. As with the UPC list, no Activ_YN filter is applied.
    ''' </summary>
    Private Sub LoadRefPrices()
        Dim RefPricesX As New RefPriceCollection(m_Datamanager)
        With RefPricesX.Query
            .DataQuery.AddCriteria("Ref_Price_CD", "SLPRC", DataQueryOps.NotEqual)
            .DataQuery.AddCriteria("Ref_Price_CD", "COST", DataQueryOps.NotEqual)
            .DataQuery.AddCriteria("Ref_Price_CD", "DISCOUNT", DataQueryOps.NotEqual)
            .DataQuery.AddCriteria("Ref_Price_CD", "DISCOUNTPER", DataQueryOps.NotEqual)
            .DataQuery.AddCriteria("Ref_Price_CD", "SURCHARGE", DataQueryOps.NotEqual)
            .DataQuery.AddCriteria("Ref_Price_CD", "SURCHARGEPER", DataQueryOps.NotEqual)
            .DataQuery.AddCriteria("Ref_Price_CD", "SALEDISCDOL", DataQueryOps.NotEqual)
            .DataQuery.AddCriteria("Ref_Price_CD", "SALEDISCPER", DataQueryOps.NotEqual)
            .DataQuery.AddCriteria("Ref_Price_CD", "ITEMDISCDOL", DataQueryOps.NotEqual)
            .DataQuery.AddCriteria("Ref_Price_CD", "ITEMDISCPER", DataQueryOps.NotEqual)

            .DataQuery.OrderBy = "NAME_TX"
            RefPricesX.LoadDataUsingQuery()
        End With
        m_RefPrices = RefPricesX
    End Sub

    ''' <summary>
    ''' The ten codes are excluded by the query in LoadRefPrices, so this routine only returns the
    ''' clone and adds no row.
    ''' </summary>
    Public Function GetRefPricesNoAllNoReg() As RefPriceCollection
        SyncLock m_LockRefPrices
            If m_RefPrices Is Nothing Then
                LoadRefPrices()
            End If
            Dim RefPricesX As RefPriceCollection = m_RefPrices.GetClone
            GetRefPricesNoAllNoReg = RefPricesX

        End SyncLock
    End Function
#End Region

#Region "Warehouse"

    ''' <summary>
    ''' Active warehouses are ordered by Warehouse_Name_TX. All five warehouse Get routines share
    ''' this field and m_LockWarehouses.
    ''' </summary>
    Private Sub LoadWarehouses()
        Dim WarehousesX As New WarehouseCollection(m_Datamanager)
        With WarehousesX.Query
            .DataQuery.OrderBy = "Warehouse_Name_TX"
            .SetWhere_Activ_YN_Equals("Y")
            WarehousesX.LoadDataUsingQuery()
        End With
        m_Warehouses = WarehousesX
    End Sub
    ''' <summary>
    ''' The "All Warehouses" row, with Warehouse_ID 0, is added at index 0 even when one warehouse
    ''' or none is loaded. The result therefore always has one more row than the cache.
    ''' </summary>
    Public Function GetWarehouses() As WarehouseCollection
        SyncLock m_LockWarehouses
            If m_Warehouses Is Nothing Then
                LoadWarehouses()
            End If
            Dim WarehousesX As WarehouseCollection = m_Warehouses.GetClone

            Dim WarehouseAll As New Warehouse
            With WarehouseAll
                .Warehouse_ID = 0
                .Warehouse_Name_TX = "All Warehouses"
                .ValidateAll()
            End With
            WarehousesX.Insert(0, WarehouseAll)

            GetWarehouses = WarehousesX

        End SyncLock
    End Function
    Public Function GetWarehousesNoAllIfOnlyOne() As WarehouseCollection
        SyncLock m_LockWarehouses
            If m_Warehouses Is Nothing Then
                LoadWarehouses()
            End If
            Dim WarehousesX As WarehouseCollection = m_Warehouses.GetClone
            ' The "All" row is added only when more than one warehouse is loaded. With 3
            ' warehouses the result has 4 rows headed by "All Warehouses"; with 1 or 0 the clone
            ' is returned as it is.
            If WarehousesX.Count > 1 Then
                Dim WarehouseAll As New Warehouse
                With WarehouseAll
                    .Warehouse_ID = 0
                    .Warehouse_Name_TX = "All Warehouses"
                    .ValidateAll()
                End With
                WarehousesX.Insert(0, WarehouseAll)
            End If
            GetWarehousesNoAllIfOnlyOne = WarehousesX

        End SyncLock

    End Function
    ''' <summary>
    ''' The "No Warehouse" row uses Warehouse_ID Nothing, where the "All Warehouses" row uses 0.
    ''' </summary>
    Public Function GetWarehousesNone() As WarehouseCollection
        SyncLock m_LockWarehouses
            If m_Warehouses Is Nothing Then
                LoadWarehouses()
            End If
            Dim WarehousesX As WarehouseCollection = m_Warehouses.GetClone

            Dim Warehouse As New Warehouse
            With Warehouse
                .Warehouse_ID = Nothing
                .Warehouse_Name_TX = "No Warehouse"
                .ValidateAll()
            End With
            WarehousesX.Insert(0, Warehouse)

            GetWarehousesNone = WarehousesX

        End SyncLock
    End Function
    ''' <summary>
    ''' Returns the plain clone of the cached warehouses with no row added.
    ''' </summary>
    Public Function GetWarehousesNoAll() As WarehouseCollection
        SyncLock m_LockWarehouses
            If m_Warehouses Is Nothing Then
                LoadWarehouses()
            End If
            GetWarehousesNoAll = m_Warehouses.GetClone

        End SyncLock

    End Function

    ''' <summary>
    ''' Removes from the clone each warehouse whose Activ_YN is "N". In a VB string comparison a
    ''' Nothing value counts as an empty string, so rows with Nothing or any other value stay.
    ''' </summary>
    Public Function GetWarehousesOnlyActiveNoAll() As WarehouseCollection
        SyncLock m_LockWarehouses
            If m_Warehouses Is Nothing Then
                LoadWarehouses()
            End If

            Dim WarehousesX As WarehouseCollection = m_Warehouses.GetClone
            ' Matches are collected first and removed in a second loop. Removing from WarehousesX
            ' inside the For Each over it would change the collection while it is being
            ' enumerated.
            Dim WarehousesToDelete As New WarehouseCollection
            For Each Warehouse As Warehouse In WarehousesX
                If Warehouse.Activ_YN = "N" Then
                    WarehousesToDelete.Add(Warehouse)
                End If
            Next

            For Each Warehouse As Warehouse In WarehousesToDelete
                WarehousesX.Remove(Warehouse)
            Next

            GetWarehousesOnlyActiveNoAll = WarehousesX

        End SyncLock
    End Function

#End Region

#Region "Warehouse Location"
    ''' <summary>
    ''' Active locations are ordered first by Order_NR, then by Location_Name_TX. Every location Get
    ''' routine below reads this one field under m_LockWarehouseLocations.
    ''' </summary>
    Private Sub LoadWarehouseLocations()
        Dim WarehouseLocationsX As New V_WarehouseLocationCollection(m_Datamanager)
        With WarehouseLocationsX.Query
            .DataQuery.OrderBy = "Order_NR, Location_Name_TX"
            .SetWhere_Activ_YN_Equals("Y")
            WarehouseLocationsX.LoadDataUsingQuery()
        End With
        m_WarehouseLocations = WarehouseLocationsX
    End Sub
    Public Function GetWarehouseLocations() As V_WarehouseLocationCollection
        SyncLock m_LockWarehouseLocations
            If m_WarehouseLocations Is Nothing Then
                LoadWarehouseLocations()
            End If
            Dim WarehouseLocationsX As V_WarehouseLocationCollection = m_WarehouseLocations.GetClone

            Dim WarehouseLocationAll As New V_WarehouseLocation
            With WarehouseLocationAll
                ' This "All" row sets Warehouse_ID 0 and assigns no Warehouse_Location_ID.
                .Warehouse_ID = 0
                .Location_Name_TX = "All Warehouse Locations"
                .ValidateAll()
            End With
            WarehouseLocationsX.Insert(0, WarehouseLocationAll)

            GetWarehouseLocations = WarehouseLocationsX

        End SyncLock
    End Function
    ''' <summary>
    ''' Adds no sentinel row; the result is every cached location except those whose type code is
    ''' "SHELF".
    ''' </summary>
    Public Function GetWarehouseLocationsNoShelf() As V_WarehouseLocationCollection
        SyncLock m_LockWarehouseLocations
            If m_WarehouseLocations Is Nothing Then
                LoadWarehouseLocations()
            End If
            Dim WarehouseLocationsX As V_WarehouseLocationCollection = m_WarehouseLocations.GetClone()

            Dim WarehouseLocationsNoShelf As New V_WarehouseLocationCollection
            For Each WarehouseLocation As V_WarehouseLocation In WarehouseLocationsX
                ' A VB string comparison treats a Nothing type code as an empty string, so
                ' locations with no type code pass this test and are kept.
                If WarehouseLocation.Ref_Warehouse_Loc_Type_CD <> "SHELF" Then
                    WarehouseLocationsNoShelf.Add(WarehouseLocation)
                End If
            Next

            GetWarehouseLocationsNoShelf = WarehouseLocationsNoShelf

        End SyncLock
    End Function
    Public Function GetWarehouseLocationsNoAll() As V_WarehouseLocationCollection
        SyncLock m_LockWarehouseLocations
            If m_WarehouseLocations Is Nothing Then
                LoadWarehouseLocations()
            End If
            GetWarehouseLocationsNoAll = m_WarehouseLocations.GetClone
        End SyncLock
    End Function
    ''' <summary>
    ''' Produces the same rows as GetWarehouseLocationsNoShelf: every cached location except those
    ''' typed "SHELF", with no row added.
    ''' </summary>
    Public Function GetWarehouseLocationsNoAllNoShelf() As V_WarehouseLocationCollection
        SyncLock m_LockWarehouseLocations
            If m_WarehouseLocations Is Nothing Then
                LoadWarehouseLocations()
            End If
            Dim WarehouseLocationsX As V_WarehouseLocationCollection = m_WarehouseLocations.GetClone

            Dim WarehouseLocationsNoShelf As New V_WarehouseLocationCollection
            For Each WarehouseLocation As V_WarehouseLocation In WarehouseLocationsX
                If WarehouseLocation.Ref_Warehouse_Loc_Type_CD <> "SHELF" Then
                    WarehouseLocationsNoShelf.Add(WarehouseLocation)
                End If
            Next

            GetWarehouseLocationsNoAllNoShelf = WarehouseLocationsNoShelf

        End SyncLock
    End Function
    Public Function GetWarehouseLocationsByWarehouseID(ByVal WarehouseID As Integer) As V_WarehouseLocationCollection

        SyncLock m_LockWarehouseLocations
            If m_WarehouseLocations Is Nothing Then
                LoadWarehouseLocations()
            End If

            Dim WarehouseLocationsX As V_WarehouseLocationCollection = m_WarehouseLocations.GetClone
            Dim SelectedWarehouseLocationsX As New V_WarehouseLocationCollection
            ' Selected Warehouse Locations
            For Each WarehouseLocation As V_WarehouseLocation In WarehouseLocationsX
                ' The outer test admits rows for the given warehouse and rows with no warehouse,
                ' but the inner test rejects any row whose Warehouse_ID is Nothing. For
                ' WarehouseID 3, a non-SHELF row with Warehouse_ID 3 is kept; a SHELF row with
                ' Warehouse_ID 3 and a row with Warehouse_ID Nothing are both dropped.
                If WarehouseLocation.Warehouse_ID = CDec(WarehouseID) Or WarehouseLocation.Warehouse_ID Is Nothing Then
                    If WarehouseLocation.Ref_Warehouse_Loc_Type_CD <> "SHELF" AndAlso WarehouseLocation.Warehouse_ID IsNot Nothing Then

                        SelectedWarehouseLocationsX.Add(WarehouseLocation)
                    End If
                End If
            Next

            ' The "No Location Selected" row carries Warehouse_ID 0, the same value used by the
            ' "All" row in GetWarehouseLocations. The two sentinels cannot be told apart by
            ' Warehouse_ID alone.
            Dim WarehouseLocationNone As New V_WarehouseLocation
            With WarehouseLocationNone
                .Warehouse_ID = 0
                .Location_Name_TX = "No Location Selected"
                .ValidateAll()
            End With
            SelectedWarehouseLocationsX.Insert(0, WarehouseLocationNone)

            GetWarehouseLocationsByWarehouseID = SelectedWarehouseLocationsX

        End SyncLock

    End Function
    ''' <summary>
    ''' Keeps only locations whose Warehouse_ID equals the argument. SHELF locations are included
    ''' and no sentinel row is added.
    ''' </summary>
    Public Function GetWarehouseLocationsNoAllByWarehouseID(ByVal WarehouseID As Integer) As V_WarehouseLocationCollection

        SyncLock m_LockWarehouseLocations
            If m_WarehouseLocations Is Nothing Then
                LoadWarehouseLocations()
            End If

            Dim WarehouseLocationsX As V_WarehouseLocationCollection = m_WarehouseLocations.GetClone
            Dim SelectedWarehouseLocationsX As New V_WarehouseLocationCollection

            For Each WarehouseLocation As V_WarehouseLocation In WarehouseLocationsX
                If WarehouseLocation.Warehouse_ID = CDec(WarehouseID) Then
                    SelectedWarehouseLocationsX.Add(WarehouseLocation)
                End If
            Next
            GetWarehouseLocationsNoAllByWarehouseID = SelectedWarehouseLocationsX

        End SyncLock

    End Function
    ''' <summary>
    ''' Applies the same filter as GetWarehouseLocationsByWarehouseID but adds no "No Location
    ''' Selected" row. A warehouse with no matching locations therefore yields an empty collection.
    ''' </summary>
    Public Function GetWarehouseLocationsNoAllByWarehouseIDNoShelf(ByVal WarehouseID As Integer) As V_WarehouseLocationCollection

        SyncLock m_LockWarehouseLocations
            If m_WarehouseLocations Is Nothing Then
                LoadWarehouseLocations()
            End If

            Dim WarehouseLocationsX As V_WarehouseLocationCollection = m_WarehouseLocations.GetClone
            Dim SelectedWarehouseLocationsX As New V_WarehouseLocationCollection
            ' Selected Warehouse Locations
            For Each WarehouseLocation As V_WarehouseLocation In WarehouseLocationsX
                If WarehouseLocation.Warehouse_ID = CDec(WarehouseID) Or WarehouseLocation.Warehouse_ID Is Nothing Then
                    If WarehouseLocation.Ref_Warehouse_Loc_Type_CD <> "SHELF" AndAlso WarehouseLocation.Warehouse_ID IsNot Nothing Then

                        SelectedWarehouseLocationsX.Add(WarehouseLocation)
                    End If
                End If
            Next

            GetWarehouseLocationsNoAllByWarehouseIDNoShelf = SelectedWarehouseLocationsX

        End SyncLock

    End Function

    ''' <summary>
    ''' Scans the clone in order and returns the first location whose Warehouse_Location_ID equals
    ''' the argument, or Nothing if none match. Returning from inside the SyncLock still releases
    ''' m_LockWarehouseLocations.
    ''' </summary>
    Public Function GetWarehouseLocationByID(ByVal locationID As Integer) As V_WarehouseLocation

        SyncLock m_LockWarehouseLocations
            If m_WarehouseLocations Is Nothing Then
                LoadWarehouseLocations()
            End If

            Dim WarehouseLocationsX As V_WarehouseLocationCollection = m_WarehouseLocations.GetClone

            For Each WarehouseLocation As V_WarehouseLocation In WarehouseLocationsX
                If WarehouseLocation.Warehouse_Location_ID = CDec(locationID) Then
                    Return WarehouseLocation
                End If
            Next

            Return Nothing

        End SyncLock

    End Function

#End Region

#Region "Item Option Categories"
    ''' <summary>
    ''' Active option categories are ordered by Name_TX. The three option category Get routines
    ''' share this field and m_LockItemOptionCategories.
    ''' </summary>
    Private Sub LoadOptionCategories()
        Dim ItemOptionCategoriesX As New OptionsCategoryCollection(m_Datamanager)
        With ItemOptionCategoriesX.Query
            .DataQuery.OrderBy = "Name_TX"
            .SetWhere_Activ_YN_Equals("Y")
            ItemOptionCategoriesX.LoadDataUsingQuery()
        End With
        m_ItemOptionCategories = ItemOptionCategoriesX
    End Sub

    Public Function GetOptionCategoriesNoAll() As OptionsCategoryCollection
        SyncLock m_LockItemOptionCategories
            If m_ItemOptionCategories Is Nothing Then
                LoadOptionCategories()
            End If
            GetOptionCategoriesNoAll = m_ItemOptionCategories.GetClone

        End SyncLock

    End Function

    Public Function GetOptionCategoriesAll() As OptionsCategoryCollection
        SyncLock m_LockItemOptionCategories
            If m_ItemOptionCategories Is Nothing Then
                LoadOptionCategories()
            End If
            Dim ItemOptionCategories As OptionsCategoryCollection = m_ItemOptionCategories.GetClone
            ' The "All Option Categories" row is built with an object initializer using
            ' Options_Category_ID 0. Like the other sentinels, it is passed to ValidateAll before
            ' being inserted at index 0.
            Dim itemOptionCategoryAll As New OptionsCategory With _
            {.Options_Category_ID = 0, .Name_TX = "All Option Categories"}
            itemOptionCategoryAll.ValidateAll()
            ItemOptionCategories.Insert(0, itemOptionCategoryAll)
            GetOptionCategoriesAll = ItemOptionCategories

        End SyncLock

    End Function

    Public Function GetOptionCategoriesNone() As OptionsCategoryCollection
        SyncLock m_LockItemOptionCategories
            If m_ItemOptionCategories Is Nothing Then
                LoadOptionCategories()
            End If
            Dim itemOptionCategoriesX As OptionsCategoryCollection = m_ItemOptionCategories.GetClone

            Dim itemOptionCategory As New OptionsCategory
            With itemOptionCategory
                ' The "None" row uses Options_Category_ID Nothing, unlike the 0 of the "All Option
                ' Categories" row.
                .Options_Category_ID = Nothing
                .Name_TX = "None"
                .ValidateAll()
            End With
            itemOptionCategoriesX.Insert(0, itemOptionCategory)

            GetOptionCategoriesNone = itemOptionCategoriesX

        End SyncLock

    End Function
#End Region

#Region "Item Attributes"

    ''' <summary>
    ''' Loads active option values ordered by LookupValue into m_ItemOptionValues. Like the other
    ''' Load routines it takes no lock of its own, and it assigns the field only after the query
    ''' completes.
    ''' </summary>
    Private Sub LoadOptionValues()
        Dim optionValues As New V_OptionValueCollection(m_Datamanager)

        With optionValues.Query


            .DataQuery.OrderBy = "LookupValue"

            .SetWhere_Activ_YN_Equals("Y")

            optionValues.LoadDataUsingQuery()
        End With
        m_ItemOptionValues = optionValues

    End Sub

#End Region

End Class
