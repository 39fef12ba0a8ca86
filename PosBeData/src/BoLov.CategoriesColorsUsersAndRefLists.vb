' Serves lookup lists for pick lists and filters: categories, sub-categories, shelf locations,
' colours, item types, custom types, units, registers, users, payment and card types, and several
' reference tables. Categories, sub-categories, shelf locations, colours, item types, custom types
' and unit types are cached in member fields on first use. Each of those getters reads its cache
' inside a SyncLock and returns the result of GetClone, and some also insert a placeholder row
' such as "All ..." or "No ..." at index 0 whose key is 0, Nothing or a fixed code. Every other
' list is queried afresh on each call. The private Load routines for shelf locations, colours,
' item types, custom types and units take no lock of their own, so they depend on their public
' getters holding the matching lock.
Imports System.Data.SqlClient
Imports PosCommon
Imports System.Windows.Forms
Imports GalriVik

Partial Public Class BoLov



#Region "Categories"

    ''' <summary>
    ''' Returns what GetClone(DeptID) yields, with an "All Categories" row keyed Category_ID 0 in
    ''' front of it. Real categories keep their own IDs behind that row.
    ''' </summary>
    Public Function GetCategoriesByDept(ByVal DeptID As Integer) As CategoryCollection
        Dim retColl As CategoryCollection
        SyncLock m_LockDepts
            ' Reloads when the cache is missing or holds no rows, so an empty category table
            ' triggers LoadCategories on every call. The sub-category getters below test only for
            ' Nothing.
            If Me.m_Categories Is Nothing OrElse _
                Me.m_Categories.Count = 0 Then
                LoadCategories()
            End If
            ' The check, clone and insert all run inside m_LockDepts, so no other path that takes
            ' that lock can replace m_Categories between the load test and GetClone.
            retColl = Me.m_Categories.GetClone(DeptID)
            Dim ret As New Category
            ret.Name_TX = "All Categories"
            ret.Category_ID = 0
            ret.ValidateAll()
            retColl.Insert(0, ret)
            Return retColl
        End SyncLock
    End Function

    ''' <summary>
    ''' Same pattern, but GetClone gets no department and the 0-keyed row is labelled "All No
    ''' Category".
    ''' </summary>
    Public Function GetCategoriesNone() As CategoryCollection
        Dim retColl As CategoryCollection
        SyncLock m_LockDepts
            If Me.m_Categories Is Nothing OrElse _
                Me.m_Categories.Count = 0 Then
                LoadCategories()
            End If
            retColl = Me.m_Categories.GetClone()
            Dim ret As New Category
            ret.Name_TX = "All No Category"
            ret.Category_ID = 0
            ret.ValidateAll()
            retColl.Insert(0, ret)
            Return retColl
        End SyncLock
    End Function

    ''' <summary>
    ''' Differs from GetCategoriesByDept only in the placeholder text. Both rows use Category_ID 0,
    ''' so the key alone cannot tell "all" from "none".
    ''' </summary>
    Public Function GetCategoriesNoneByDept(ByVal DeptID As Integer) As CategoryCollection
        Dim retColl As CategoryCollection
        SyncLock m_LockDepts
            If Me.m_Categories Is Nothing OrElse _
                Me.m_Categories.Count = 0 Then
                LoadCategories()
            End If
            retColl = Me.m_Categories.GetClone(DeptID)
            Dim ret As New Category
            ret.Name_TX = "No Category"
            ret.Category_ID = 0
            ret.ValidateAll()
            retColl.Insert(0, ret)
            Return retColl
        End SyncLock
    End Function

    ''' <summary>
    ''' No placeholder is added; the caller receives only what GetClone returns from the cache.
    ''' </summary>
    Public Function GetCategoriesNoAll() As CategoryCollection
        SyncLock m_LockDepts
            If Me.m_Categories Is Nothing OrElse _
                Me.m_Categories.Count = 0 Then
                LoadCategories()
            End If
            Return Me.m_Categories.GetClone()
        End SyncLock
    End Function

    ''' <summary>
    ''' Department-filtered form of GetCategoriesNoAll, again with no placeholder row.
    ''' </summary>
    Public Function GetCategoriesByDeptNoAll(ByVal DeptID As Integer) As CategoryCollection
        SyncLock m_LockDepts
            If Me.m_Categories Is Nothing OrElse _
                Me.m_Categories.Count = 0 Then
                LoadCategories()
            End If
            Return Me.m_Categories.GetClone(DeptID)
        End SyncLock
    End Function
#End Region

#Region "SubCategories"

    ''' <summary>
    ''' Fills m_SubCategories with active sub-categories ordered by Name_TX. It skips any row whose
    ''' Sub_Category_ID is 0, which is also the key the getters give their placeholder rows. It
    ''' takes m_LockDepts itself, and SyncLock is re-entrant for the same thread, so calling it from
    ''' getters that already hold that lock does not deadlock.
    ''' </summary>
    Private Sub LoadSubCategories()
        SyncLock m_LockDepts
            Dim oSubCats As New SubCategoryCollection(m_Datamanager)
            oSubCats.Query.DataQuery.AddCriteria("Sub_Category_ID", 0, DataqueryOps.NotEqual)
            oSubCats.Query.SetWhere_Activ_YN_Equals("Y")
            oSubCats.Query.DataQuery.OrderBy = "Name_TX"
            oSubCats.LoadDataUsingQuery()
            ' The field is assigned only after loading finishes, so if LoadDataUsingQuery throws,
            ' m_SubCategories keeps its old value and the next getter tries again.
            Me.m_SubCategories = oSubCats
        End SyncLock
    End Sub


    Public Function GetSubCategories() As SubCategoryCollection
        SyncLock m_LockDepts
            ' Only Nothing triggers a load, so an empty result is kept and is not re-queried.
            If Me.m_SubCategories Is Nothing Then
                LoadSubCategories()
            End If
            Dim retColl As SubCategoryCollection = Me.m_SubCategories.GetClone()
            Dim ret As New SubCategory
            ret.Name_TX = "All Sub-Categories"
            ret.Sub_Category_ID = 0
            ret.ValidateAll()
            retColl.Insert(0, ret)
            Return retColl
        End SyncLock
    End Function

    ''' <summary>
    ''' For a given CategoryID, the list is the "All Sub-Categories" row (Sub_Category_ID 0)
    ''' followed by whatever GetClone(CategoryID) returns.
    ''' </summary>
    Public Function GetSubCategoriesByCategory(ByVal CategoryID As Integer) As SubCategoryCollection
        SyncLock m_LockDepts
            If Me.m_SubCategories Is Nothing Then
                LoadSubCategories()
            End If
            Dim retColl As SubCategoryCollection = Me.m_SubCategories.GetClone(CategoryID)
            Dim ret As New SubCategory
            ret.Name_TX = "All Sub-Categories"
            ret.Sub_Category_ID = 0
            ret.ValidateAll()
            retColl.Insert(0, ret)
            Return retColl
        End SyncLock
    End Function

    ''' <summary>
    ''' Unfiltered cached sub-categories, with no placeholder row.
    ''' </summary>
    Public Function GetSubCategoriesNoAll() As SubCategoryCollection
        SyncLock m_LockDepts
            If Me.m_SubCategories Is Nothing Then
                LoadSubCategories()
            End If
            Return Me.m_SubCategories.GetClone()
        End SyncLock
    End Function

    ''' <summary>
    ''' Category-filtered cached sub-categories, with no placeholder row.
    ''' </summary>
    Public Function GetSubCategoriesByCategoryNoAll(ByVal CategoryID As Integer) As SubCategoryCollection
        SyncLock m_LockDepts
            If Me.m_SubCategories Is Nothing Then
                LoadSubCategories()
            End If
            Return Me.m_SubCategories.GetClone(CategoryID)
        End SyncLock
    End Function

    ''' <summary>
    ''' "No Sub-Category" shares key 0 with "All Sub-Categories", so callers can tell them apart
    ''' only by which getter produced the list.
    ''' </summary>
    Public Function GetSubCategoriesNone() As SubCategoryCollection
        SyncLock m_LockDepts
            If Me.m_SubCategories Is Nothing Then
                LoadSubCategories()
            End If
            Dim retColl As SubCategoryCollection = Me.m_SubCategories.GetClone()
            Dim ret As New SubCategory
            ret.Name_TX = "No Sub-Category"
            ret.Sub_Category_ID = 0
            ret.ValidateAll()
            retColl.Insert(0, ret)
            Return retColl
        End SyncLock
    End Function

    ''' <summary>
    ''' Category-filtered form of GetSubCategoriesNone, with the same 0-keyed "No Sub-Category" row.
    ''' </summary>
    Public Function GetSubCategoriesNoneByCategory(ByVal CategoryID As Integer) As SubCategoryCollection
        SyncLock m_LockDepts
            If Me.m_SubCategories Is Nothing Then
                LoadSubCategories()
            End If
            Dim retColl As SubCategoryCollection = Me.m_SubCategories.GetClone(CategoryID)
            Dim ret As New SubCategory
            ret.Name_TX = "No Sub-Category"
            ret.Sub_Category_ID = 0
            ret.ValidateAll()
            retColl.Insert(0, ret)
            Return retColl
        End SyncLock
    End Function

#End Region

#Region "ShelfLocations"
    ''' <summary>
    ''' The shelf cache is guarded by m_LockOther. This getter and GetShelfLocationsNoAll keep
    ''' LoadShelfLocations and the read of m_ShelfLocations under that lock.
    ''' </summary>
    Public Function GetShelfLocationsAll() As WarehouseLocationCollection
        SyncLock m_LockOther
            If Me.m_ShelfLocations Is Nothing Then
                LoadShelfLocations()
            End If
            Dim retColl As WarehouseLocationCollection = Me.m_ShelfLocations.GetClone()
            Dim ret As New WarehouseLocation
            ret.Location_Name_TX = "All Shelf Locations"
            ret.Warehouse_Location_ID = 0
            ret.ValidateAll()
            retColl.Insert(0, ret)
            Return retColl
        End SyncLock
    End Function
    Public Function GetShelfLocationsNoAll() As WarehouseLocationCollection
        SyncLock m_LockOther
            If Me.m_ShelfLocations Is Nothing Then
                LoadShelfLocations()
            End If
            Return Me.m_ShelfLocations.GetClone()
        End SyncLock
    End Function

    ''' <summary>
    ''' Loads active locations whose Ref_Warehouse_Loc_Type_CD is SHELF. No OrderBy is set, so row
    ''' order is whatever the query returns. Must run with m_LockOther held.
    ''' </summary>
    Private Sub LoadShelfLocations()
        Dim oShelfLocs As New WarehouseLocationCollection(m_Datamanager)
        oShelfLocs.Query.SetWhere_Activ_YN_Equals("Y")
        oShelfLocs.Query.SetWhere_Ref_Warehouse_Loc_Type_CD_Equals("SHELF")
        oShelfLocs.LoadDataUsingQuery()
        Me.m_ShelfLocations = oShelfLocs
    End Sub
#End Region


#Region "Colors"

    ''' <summary>
    ''' Loads active colours ordered by NAME_TX into m_Colors. The caller must hold m_LockColors.
    ''' </summary>
    Private Sub LoadColors()
        Dim oDepts As New ColorCollection(m_Datamanager)
        oDepts.Query.SetWhere_Activ_YN_Equals("Y")
        oDepts.Query.DataQuery.OrderBy = "NAME_TX"
        oDepts.LoadDataUsingQuery()
        Me.m_Colors = oDepts
    End Sub


    ''' <summary>
    ''' The "All Colors" row uses an explicit Color_ID of 0.
    ''' </summary>
    Public Function GetColors() As ColorCollection
        SyncLock m_LockColors
            If Me.m_Colors Is Nothing Then
                LoadColors()
            End If
            Dim retColl As ColorCollection = Me.m_Colors.GetClone()
            Dim ret As New Color
            ret.Name_TX = "All Colors"
            ret.Color_ID = 0
            ret.ValidateAll()
            retColl.Insert(0, ret)
            Return retColl
        End SyncLock
    End Function

    ''' <summary>
    ''' Color_ID is set to Nothing, which is the default of its type: 0 for a plain numeric, or no
    ''' value for a nullable one. GetColors uses an explicit 0 instead.
    ''' </summary>
    Public Function GetColorsNone() As ColorCollection
        SyncLock m_LockColors
            If Me.m_Colors Is Nothing Then
                LoadColors()
            End If
            Dim retColl As ColorCollection = Me.m_Colors.GetClone()
            Dim ret As New Color
            ret.Name_TX = "No Color"
            ret.Color_ID = Nothing
            ret.ValidateAll()
            retColl.Insert(0, ret)
            Return retColl
        End SyncLock
    End Function

    ''' <summary>
    ''' Cached colours with no placeholder row.
    ''' </summary>
    Public Function GetColorsNoAll() As ColorCollection
        SyncLock m_LockColors
            If Me.m_Colors Is Nothing Then
                LoadColors()
            End If
            Return Me.m_Colors.GetClone()
        End SyncLock
    End Function

#End Region
#Region "Ref_Price"
    ''' <summary>
    ''' Not cached: each call builds a new collection and runs the query, so callers see current
    ''' rows but pay a database round trip.
    ''' </summary>
    Public Function GetRefPricesNoAll() As RefPriceCollection
        Dim oRefPrices As New RefPriceCollection(m_Datamanager)
        oRefPrices.Query.DataQuery.OrderBy = "NAME_TX"
        oRefPrices.LoadDataUsingQuery()
        Return oRefPrices
    End Function
    ''' <summary>
    ''' Same as GetRefPricesNoAll, except that three NotEqual criteria on Ref_Price_CD leave out the
    ''' OTSSP, COST and MIX codes.
    ''' </summary>
    Public Function GetRefPricesNoAllNoSpecial() As RefPriceCollection
        Dim oRefPrices As New RefPriceCollection(m_Datamanager)
        oRefPrices.Query.DataQuery.AddCriteria("Ref_Price_CD", "OTSSP", DataqueryOps.NotEqual)
        oRefPrices.Query.DataQuery.AddCriteria("Ref_Price_CD", "COST", DataqueryOps.NotEqual)
        oRefPrices.Query.DataQuery.AddCriteria("Ref_Price_CD", "MIX", DataqueryOps.NotEqual)
        oRefPrices.Query.DataQuery.OrderBy = "NAME_TX"
        oRefPrices.LoadDataUsingQuery()
        Return oRefPrices
    End Function
#End Region

#Region "Ref_Pos_Admin_Setting"
    ''' <summary>
    ''' Uncached. Each call reloads every admin setting row ordered by NAME_TX, with no Activ_YN
    ''' filter.
    ''' </summary>
    Public Function GetRefPOSAdminSettingsNoAll() As RefPOSAdminSettingCollection
        Dim oRefDataDict As New RefPOSAdminSettingCollection(m_Datamanager)
        oRefDataDict.Query.DataQuery.OrderBy = "NAME_TX"
        oRefDataDict.LoadDataUsingQuery()
        Return oRefDataDict
    End Function

#End Region

#Region "Ref_Setting"
    ''' <summary>
    ''' Uncached. Each call loads all settings ordered by NAME_TX, including inactive ones.
    ''' </summary>
    Public Function GetRefSettingsNoAll() As RefSettingCollection
        Dim oRefSettings As New RefSettingCollection(m_Datamanager)
        oRefSettings.Query.DataQuery.OrderBy = "NAME_TX"
        oRefSettings.LoadDataUsingQuery()
        Return oRefSettings
    End Function

    ''' <summary>
    ''' Uncached. Loads only active setting types; GetSettingTypes builds on this list.
    ''' </summary>
    Public Function GetSettingTypesNoAll() As RefSettingsTypeCollection
        Dim oRefSettingTypes As New RefSettingsTypeCollection(m_Datamanager)
        oRefSettingTypes.Query.SetWhere_Activ_YN_Equals("Y")
        oRefSettingTypes.Query.DataQuery.OrderBy = "NAME_TX"
        oRefSettingTypes.LoadDataUsingQuery()
        Return oRefSettingTypes
    End Function

    ''' <summary>
    ''' The first row is keyed with the fixed code NONESELECTED rather than Nothing, so a selection
    ''' of that row can be recognised by comparing Ref_Settings_Type_CD with this text.
    ''' </summary>
    Public Function GetSettingTypes() As RefSettingsTypeCollection
        Dim retColl As RefSettingsTypeCollection = GetSettingTypesNoAll()
        Dim oRecord As New RefSettingsType
        oRecord.Name_TX = "No Settings Group Selected"
        oRecord.Ref_Settings_Type_CD = "NONESELECTED"
        retColl.Insert(0, oRecord)
        Return retColl
    End Function
#End Region

#Region "Ref_Key_Action"
    ''' <summary>
    ''' Uncached. Loads every key action ordered by NAME_TX.
    ''' </summary>
    Public Function GetRefKeyActionsNoAll() As RefKeyActionCollection
        Dim oRecs As New RefKeyActionCollection(m_Datamanager)
        oRecs.Query.DataQuery.OrderBy = "NAME_TX"
        oRecs.LoadDataUsingQuery()
        Return oRecs
    End Function
#End Region


#Region "ItemTypes"

    ''' <summary>
    ''' Loads every item type ordered by NAME_TX, with no Activ_YN filter. The caller must hold
    ''' m_LockItemTypes.
    ''' </summary>
    Private Sub LoadItemTypes()
        Dim oDepts As New RefItemCollection(m_Datamanager)
        oDepts.Query.DataQuery.OrderBy = "NAME_TX"
        oDepts.LoadDataUsingQuery()
        Me.m_ItemTypes = oDepts
    End Sub


    ''' <summary>
    ''' The placeholder's key is the text "None" in Ref_Item_CD, so a stored item type with that
    ''' code would look the same as the "All Item Types" row.
    ''' </summary>
    Public Function GetRefItems() As RefItemCollection
        SyncLock m_LockItemTypes
            If Me.m_ItemTypes Is Nothing Then
                LoadItemTypes()
            End If
            Dim retColl As RefItemCollection = Me.m_ItemTypes.GetClone()
            Dim ret As New RefItem
            ret.Ref_Item_CD = "None"
            ret.Name_TX = "All Item Types"
            ret.ValidateAll()
            retColl.Insert(0, ret)
            Return retColl
        End SyncLock
    End Function

    Public Function GetRefItemsNoKit() As RefItemCollection
        SyncLock m_LockItemTypes
            If Me.m_ItemTypes Is Nothing Then
                LoadItemTypes()
            End If
            Dim retColl As RefItemCollection = Me.m_ItemTypes.GetClone()
            ' Removes only the first row coded KIT. Exit For is needed because the loop's upper
            ' bound is fixed at the start, so continuing after Remove shrinks the list could index
            ' past its end. With rows A, KIT, B, the loop removes index 1 and stops, returning A,
            ' B.
            For i As Integer = 0 To retColl.Count - 1
                If retColl(i).Ref_Item_CD = "KIT" Then
                    retColl.Remove(retColl(i))
                    Exit For
                End If
            Next
            Return retColl
        End SyncLock
    End Function


    ''' <summary>
    ''' Cached item types with no placeholder and no KIT removal.
    ''' </summary>
    Public Function GetRefItemsNoAll() As RefItemCollection
        SyncLock m_LockItemTypes
            If Me.m_ItemTypes Is Nothing Then
                LoadItemTypes()
            End If
            Return Me.m_ItemTypes.GetClone()
        End SyncLock
    End Function

#End Region

#Region "Ref_Mix_Match_Types"
    ''' <summary>
    ''' Uncached. Loads all mix-and-match types ordered by NAME_TX.
    ''' </summary>
    Public Function GetRefMixMatchTypesNoAll() As RefMixMatchCollection
        Dim oRefMixMatchCollection As New RefMixMatchCollection(m_Datamanager)
        oRefMixMatchCollection.Query.DataQuery.OrderBy = "NAME_TX"
        oRefMixMatchCollection.LoadDataUsingQuery()
        Return oRefMixMatchCollection
    End Function

    Public Function GetRefMixMatchPromoTypesNoAll() As RefMixMatchCollection
        Dim oRefMixMatchCollection As New RefMixMatchCollection(m_Datamanager)

        ' Builds an InQuery criterion on Ref_Mix_Match_CD whose NamedSubQuery text is a quoted,
        ' comma-separated list of codes. All of this is set before LoadDataUsingQuery runs.
        Dim crit As DataQueryCriteria = oRefMixMatchCollection.Query.DataQuery.NewQueryCriteria
        crit.colname = "Ref_Mix_Match_CD"
        crit.op = DataqueryOps.InQuery
        crit.NamedSubQuery = "'BOGOF','BXGOF','BXGOP'"


        oRefMixMatchCollection.Query.DataQuery.OrderBy = "NAME_TX"
        oRefMixMatchCollection.LoadDataUsingQuery()
        Return oRefMixMatchCollection
    End Function

    ''' <summary>
    ''' Uncached. Rows are ordered by the Order_By_NR column rather than by name.
    ''' </summary>
    Public Function GetRefPromoTypesNoAll() As RefPromoTypeCollection
        Dim oRefMixMatchCollection As New RefPromoTypeCollection(m_Datamanager)

        oRefMixMatchCollection.Query.DataQuery.OrderBy = "Order_By_NR"
        oRefMixMatchCollection.LoadDataUsingQuery()
        Return oRefMixMatchCollection
    End Function
#End Region

#Region "Customs"

    ''' <summary>
    ''' Loads active custom types ordered by NAME_TX into m_Customs. The caller must hold
    ''' m_LockCustoms.
    ''' </summary>
    Private Sub LoadCustoms()
        Dim oCustoms As New RefCustomCollection(m_Datamanager)
        oCustoms.Query.DataQuery.OrderBy = "NAME_TX"
        oCustoms.Query.SetWhere_Activ_YN_Equals("Y")
        oCustoms.LoadDataUsingQuery()
        Me.m_Customs = oCustoms
    End Sub

    Public Function GetRefCustomTypes() As RefCustomCollection
        SyncLock m_LockCustoms
            If Me.m_Customs Is Nothing Then
                LoadCustoms()
            End If
            Dim retColl As RefCustomCollection = Me.m_Customs.GetClone()
            Dim ret As New RefCustom
            ' The label comes from settings at call time. If CustomLabel is "Style", this row
            ' reads "All Styles".
            ret.Name_TX = "All " & m_Datamanager.PosSettings.CustomLabel & "s"
            ret.Ref_Custom_ID = 0
            ret.ValidateAll()
            retColl.Insert(0, ret)
            Return retColl
        End SyncLock
    End Function

    Public Function GetRefCustomTypesNone() As RefCustomCollection
        SyncLock m_LockCustoms
            If Me.m_Customs Is Nothing Then
                LoadCustoms()
            End If
            Dim retColl As RefCustomCollection = Me.m_Customs.GetClone()
            Dim ret As New RefCustom
            ' Built the same way, for example "No Styles". Ref_Custom_ID is Nothing here, whereas
            ' GetRefCustomTypes uses 0.
            ret.Name_TX = "No " & m_Datamanager.PosSettings.CustomLabel & "s"
            ret.Ref_Custom_ID = Nothing
            ret.ValidateAll()
            retColl.Insert(0, ret)
            Return retColl
        End SyncLock
    End Function

#End Region


#Region "Ref_Ticket_Type"
    ''' <summary>
    ''' Uncached. Loads active ticket types whose Hidden_YN is null or N, ordered by Ticket_Name_TX.
    ''' </summary>
    Public Function GetRefTicketTypesNoAll() As RefTicketTypeCollection
        Dim oColl As New RefTicketTypeCollection(m_Datamanager)
        oColl.Query.DataQuery.OrderBy = "Ticket_Name_TX"
        oColl.Query.SetWhere_Activ_YN_Equals("Y")
        oColl.Query.SetWhere_Hidden_YN_IsNull_Or_N()
        oColl.LoadDataUsingQuery()
        Return oColl
    End Function

    ''' <summary>
    ''' Unlike GetRefTicketTypesNoAll, there is no hidden filter, so hidden active types appear
    ''' after the "No Ticket Type" row, whose Ticket_CD is Nothing.
    ''' </summary>
    Public Function GetRefTicketTypesNone() As RefTicketTypeCollection
        Dim oColl As New RefTicketTypeCollection(m_Datamanager)
        oColl.Query.DataQuery.OrderBy = "Ticket_Name_TX"
        oColl.Query.SetWhere_Activ_YN_Equals("Y")
        oColl.LoadDataUsingQuery()
        Dim retRec As New RefTicketType
        retRec.Ticket_Name_TX = "No Ticket Type"
        retRec.Ticket_CD = Nothing
        retRec.ValidateAll()
        oColl.Insert(0, retRec)
        Return oColl
    End Function

#End Region

#Region "Report Categories"
    ''' <summary>
    ''' Uncached. Loads all report categories ordered by Report_Category_Name_TX.
    ''' </summary>
    Public Function GetReportCategories() As ReportCategoryCollection
        Dim ret As New ReportCategoryCollection(m_Datamanager)
        ret.Query.DataQuery.OrderBy = "Report_Category_Name_TX"
        ret.LoadDataUsingQuery()
        Return ret
    End Function


#End Region

#Region "Regs"
    ''' <summary>
    ''' Registers are ordered by Reg_No_NR. The leading row is a Reg whose only assigned field is
    ''' Reg_No_NR = Nothing, so it carries no label text of its own.
    ''' </summary>
    Public Function GetRegisters() As RegCollection
        Dim retColl As New RegCollection(m_Datamanager)
        retColl.Query.DataQuery.OrderBy = "Reg_No_NR"
        retColl.LoadDataUsingQuery()
        Dim ret As New Reg
        ret.Reg_No_NR = Nothing
        ret.ValidateAll()
        retColl.Insert(0, ret)
        Return retColl
    End Function

    ''' <summary>
    ''' The same register query with no leading row.
    ''' </summary>
    Public Function GetRegistersNoAll() As RegCollection
        Dim retColl As New RegCollection(m_Datamanager)
        retColl.Query.DataQuery.OrderBy = "Reg_No_NR"
        retColl.LoadDataUsingQuery()
        Return retColl
    End Function

#End Region

#Region "Users"
    ''' <summary>
    ''' The user getters differ only in the Activ_YN filter and in whether an "All Users" or "No
    ''' Sales Person" row, with UserId Nothing, is put first. None of them cache results.
    ''' </summary>
    Public Function GetUsers() As V_UserCollection
        Dim retColl As New V_UserCollection(m_Datamanager)
        retColl.Query.DataQuery.OrderBy = "Name"
        retColl.LoadDataUsingQuery()
        Dim ret As New V_User
        ret.Name = "All Users"
        ret.UserId = Nothing
        ret.ValidateAll()
        retColl.Insert(0, ret)
        Return retColl
    End Function
    ''' <summary>
    ''' Only users with Activ_YN = Y appear after the placeholder.
    ''' </summary>
    Public Function GetActiveUsers() As V_UserCollection
        Dim retColl As New V_UserCollection(m_Datamanager)
        retColl.Query.SetWhere_Activ_YN_Equals("Y")
        retColl.Query.DataQuery.OrderBy = "Name"
        retColl.LoadDataUsingQuery()
        Dim ret As New V_User
        ret.Name = "All Users"
        ret.UserId = Nothing
        ret.ValidateAll()
        retColl.Insert(0, ret)
        Return retColl
    End Function
    ''' <summary>
    ''' Includes inactive users, headed by "No Sales Person".
    ''' </summary>
    Public Function GetUsersNone() As V_UserCollection
        Dim retColl As New V_UserCollection(m_Datamanager)
        retColl.Query.DataQuery.OrderBy = "Name"
        retColl.LoadDataUsingQuery()
        Dim ret As New V_User
        ret.Name = "No Sales Person"
        ret.UserId = Nothing
        ret.ValidateAll()
        retColl.Insert(0, ret)
        Return retColl
    End Function

    ''' <summary>
    ''' Active users only, headed by "No Sales Person".
    ''' </summary>
    Public Function GetActiveUsersNone() As V_UserCollection
        Dim retColl As New V_UserCollection(m_Datamanager)
        retColl.Query.SetWhere_Activ_YN_Equals("Y")
        retColl.Query.DataQuery.OrderBy = "Name"
        retColl.LoadDataUsingQuery()
        Dim ret As New V_User
        ret.Name = "No Sales Person"
        ret.UserId = Nothing
        ret.ValidateAll()
        retColl.Insert(0, ret)
        Return retColl
    End Function

    ''' <summary>
    ''' All users by Name, with no placeholder.
    ''' </summary>
    Public Function GetUsersNoAll() As V_UserCollection
        Dim retColl As New V_UserCollection(m_Datamanager)
        retColl.Query.DataQuery.OrderBy = "Name"
        retColl.LoadDataUsingQuery()
        Return retColl
    End Function

    ''' <summary>
    ''' Active users by Name, with no placeholder.
    ''' </summary>
    Public Function GetActiveUsersNoAll() As V_UserCollection
        Dim retColl As New V_UserCollection(m_Datamanager)
        retColl.Query.SetWhere_Activ_YN_Equals("Y")
        retColl.Query.DataQuery.OrderBy = "Name"
        retColl.LoadDataUsingQuery()
        Return retColl
    End Function

#End Region
#Region "Ref_Pymt"
    ''' <summary>
    ''' Uncached. Loads all pay types with no active filter, headed by "All Pay Types", whose
    ''' Ref_Sale_Pay_CD is Nothing.
    ''' </summary>
    Public Function GetPayTypes() As RefPymtCollection
        Dim colPayTypes As New RefPymtCollection(m_Datamanager)
        colPayTypes.Query.DataQuery.OrderBy = "Name_Tx"
        colPayTypes.LoadDataUsingQuery()
        Dim payType As New RefPymt
        payType.Name_TX = "All Pay Types"
        payType.Ref_Sale_Pay_CD = Nothing
        payType.ValidateAll()
        colPayTypes.Insert(0, payType)
        Return colPayTypes
    End Function
#End Region

#Region "Ref_Card_Co"
    ''' <summary>
    ''' Uncached. Loads all card companies, headed by "All Card Types", whose Ref_Card_Co_CD is
    ''' Nothing.
    ''' </summary>
    Public Function GetCardTypes() As RefCardCoCollection
        Dim colCardTypes As New RefCardCoCollection(m_Datamanager)
        colCardTypes.Query.DataQuery.OrderBy = "Name_Tx"
        colCardTypes.LoadDataUsingQuery()
        Dim cardType As New RefCardCo
        cardType.Name_TX = "All Card Types"
        cardType.Ref_Card_Co_CD = Nothing
        cardType.ValidateAll()
        colCardTypes.Insert(0, cardType)
        Return colCardTypes
    End Function

#End Region
#Region "Units"

    ''' <summary>
    ''' Loads active units ordered by Unit_Name_TX into m_UnitTypes. The caller must hold
    ''' m_LockUnitTypes.
    ''' </summary>
    Private Sub LoadUnitTypes()
        Dim UnitTypes As New RefUnitCollection(m_Datamanager)
        UnitTypes.Query.SetWhere_Activ_YN_Equals("Y")
        UnitTypes.Query.DataQuery.OrderBy = "Unit_Name_TX"
        UnitTypes.LoadDataUsingQuery()
        Me.m_UnitTypes = UnitTypes
    End Sub
    ''' <summary>
    ''' The "All Unit Types" row uses Unit_ID 0.
    ''' </summary>
    Public Function GetUnitTypes() As RefUnitCollection
        SyncLock m_LockUnitTypes
            If Me.m_UnitTypes Is Nothing Then
                LoadUnitTypes()
            End If
            Dim retColl As RefUnitCollection = Me.m_UnitTypes.GetClone()
            Dim ret As New RefUnit
            ret.Unit_ID = 0
            ret.Unit_Name_TX = "All Unit Types"
            ret.ValidateAll()
            retColl.Insert(0, ret)
            Return retColl
        End SyncLock
    End Function

    ''' <summary>
    ''' The "No Unit Type" row sets Unit_ID to Nothing rather than the explicit 0 used by
    ''' GetUnitTypes.
    ''' </summary>
    Public Function GetUnitTypesNone() As RefUnitCollection
        SyncLock m_LockUnitTypes
            If Me.m_UnitTypes Is Nothing Then
                LoadUnitTypes()
            End If
            Dim retColl As RefUnitCollection = Me.m_UnitTypes.GetClone()
            Dim ret As New RefUnit
            ret.Unit_ID = Nothing
            ret.Unit_Name_TX = "No Unit Type"
            ret.ValidateAll()
            retColl.Insert(0, ret)
            Return retColl
        End SyncLock
    End Function

#End Region


End Class
