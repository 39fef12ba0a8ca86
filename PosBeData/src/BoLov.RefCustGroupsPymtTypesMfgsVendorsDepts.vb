' Caches lookup lists on the partial BoLov class for option values, customer groups, nutrition
' facts, report names, manufacturers, vendors, departments and categories. Each list loads from
' m_Datamanager on first request, inside its own SyncLock, and callers get a GetClone copy with a
' sentinel row such as "All" or "None" inserted into that copy. The shown Load subs take no lock
' themselves, so they run inside the caller's SyncLock. Payment-type lists are never cached and
' are queried again on every call. Department loading also filters rows by the current user's
' security rights.
Imports Common.XChange
Imports GalriVik
Imports PosCommon

Partial Public Class BoLov

    ''' <summary>
    ''' Loads the option-value cache on first use and returns a clone of it with a "None" row at
    ''' index 0. That row's Options_Value_ID is Nothing. The row goes into the clone, not into
    ''' m_ItemOptionValues.
    ''' </summary>
    Public Function GetOptionValuesNone() As V_OptionValueCollection
        SyncLock m_LockItemOptionValues
            ' The null check and the load both happen inside the lock, so concurrent first callers
            ' trigger only one LoadOptionValues.
            If m_ItemOptionValues Is Nothing Then
                LoadOptionValues()
            End If
            GetOptionValuesNone = m_ItemOptionValues.GetClone
            Dim ov As New V_OptionValue
            ov.Options_Value_ID = Nothing
            ov.Name_TX = "None"
            ov.ValidateAll()
            GetOptionValuesNone.Insert(0, ov) 'add an option value of 'None' at the top of the list
        End SyncLock
    End Function

    ''' <summary>
    ''' Returns a plain clone of the cached option values, with no sentinel row added.
    ''' </summary>
    Public Function GetV_OptionValuesNoAll() As V_OptionValueCollection
        SyncLock m_LockItemOptionValues
            If m_ItemOptionValues Is Nothing Then
                LoadOptionValues()
            End If
            GetV_OptionValuesNoAll = m_ItemOptionValues.GetClone
        End SyncLock
    End Function

    ''' <summary>
    ''' Clones the cache and then copies only rows whose Options_Category_ID equals CategoryID. If
    ''' no row matches, the result is an empty collection with no sentinel row.
    ''' </summary>
    Public Function GetOptionValuesNoAllByCategoryID(CategoryID As Integer) As V_OptionValueCollection
        SyncLock m_LockItemOptionValues
            If m_ItemOptionValues Is Nothing Then
                LoadOptionValues()
            End If
            Dim OptionValues As V_OptionValueCollection = m_ItemOptionValues.GetClone
            Dim FilteredOptionValues As New V_OptionValueCollection

            For Each option_Value As V_OptionValue In OptionValues
                If option_Value.Options_Category_ID = CategoryID Then
                    FilteredOptionValues.Add(option_Value)
                End If
            Next
            GetOptionValuesNoAllByCategoryID = FilteredOptionValues
        End SyncLock
    End Function


    ''' <summary>
    ''' Queries active invoice statuses ordered by Name_TX and stores them in m_RefInvoiceStatuses.
    ''' It takes no lock of its own.
    ''' </summary>
    Private Sub LoadRefInvoiceSts()
        Dim col As New RefInvoiceStsCollection(m_Datamanager)
        col.Query.DataQuery.OrderBy = "Name_TX"
        col.Query.SetWhere_Activ_YN_Equals("Y")
        col.LoadDataUsingQuery()
        m_RefInvoiceStatuses = col
    End Sub

    ''' <summary>
    ''' Fills m_RefCustGroups with active customer groups sorted by name. The Get methods below call
    ''' it while holding m_LockRefCustGroups.
    ''' </summary>
    Private Sub LoadRefCustGroups()
        Dim col As New RefCustGroupCollection(m_Datamanager)
        col.Query.DataQuery.OrderBy = "Name_TX"
        col.Query.SetWhere_Activ_YN_Equals("Y")
        col.LoadDataUsingQuery()
        m_RefCustGroups = col
    End Sub

    ''' <summary>
    ''' Returns the cached groups with an "All Groups" row at the top, using ID -1.
    ''' </summary>
    Public Overloads Function GetRefCustGroups() As RefCustGroupCollection
        SyncLock m_LockRefCustGroups
            If m_RefCustGroups Is Nothing Then
                LoadRefCustGroups()
            End If
            GetRefCustGroups = m_RefCustGroups.GetClone
            Dim nuls As New RefCustGroup
            nuls.Ref_Cust_Group_ID = -1
            nuls.Name_TX = "All Groups"
            nuls.ValidateAll()
            GetRefCustGroups.Insert(0, nuls) 'add an option value of 'All' at the top of the list
        End SyncLock
    End Function

    ''' <summary>
    ''' Builds a list with three sentinel rows. "In Any Group" (-1) is inserted at 0, then a blank
    ''' row (0) is inserted at 0 ahead of it, and "Not in Any Group" (-2) is appended. With groups A
    ''' and B the result is: blank, In Any Group, A, B, Not in Any Group.
    ''' </summary>
    Public Function GetRefCustGroupsAllAndNone() As RefCustGroupCollection
        SyncLock m_LockRefCustGroups
            If m_RefCustGroups Is Nothing Then
                LoadRefCustGroups()
            End If
            GetRefCustGroupsAllAndNone = m_RefCustGroups.GetClone

            Dim nuls As New RefCustGroup
            nuls.Ref_Cust_Group_ID = -1
            nuls.Name_TX = "In Any Group"
            nuls.ValidateAll()
            GetRefCustGroupsAllAndNone.Insert(0, nuls) 'add an option value of 'In Any Group' at the top of the list

            nuls = New RefCustGroup
            nuls.Ref_Cust_Group_ID = 0
            nuls.Name_TX = ""
            nuls.ValidateAll()
            GetRefCustGroupsAllAndNone.Insert(0, nuls) 'add a blank option value at the top of the list

            nuls = New RefCustGroup
            nuls.Ref_Cust_Group_ID = -2
            nuls.Name_TX = "Not in Any Group"
            nuls.ValidateAll()
            ' Inserting at Count places the row after the last element, which is the same as
            ' appending.
            GetRefCustGroupsAllAndNone.Insert(GetRefCustGroupsAllAndNone.Count, nuls) 'add an option value of 'Not in Any Group' at the end of the list

        End SyncLock
    End Function

    ''' <summary>
    ''' The "No Group" row has a Nothing ID, which keeps it apart from the -1 "All" row returned by
    ''' GetRefCustGroups.
    ''' </summary>
    Public Function GetRefCustGroupsNone() As RefCustGroupCollection
        SyncLock m_LockRefCustGroups
            If m_RefCustGroups Is Nothing Then
                LoadRefCustGroups()
            End If
            GetRefCustGroupsNone = m_RefCustGroups.GetClone
            Dim nuls As New RefCustGroup
            nuls.Ref_Cust_Group_ID = Nothing
            nuls.Name_TX = "No Group"
            nuls.ValidateAll()
            GetRefCustGroupsNone.Insert(0, nuls) 'add an option value of 'None' at the top of the list
        End SyncLock
    End Function

    Public Function GetRefCustGroupsNoAll() As RefCustGroupCollection
        SyncLock m_LockRefCustGroups
            If m_RefCustGroups Is Nothing Then
                LoadRefCustGroups()
            End If
            GetRefCustGroupsNoAll = m_RefCustGroups.GetClone
        End SyncLock
    End Function

    ''' <summary>
    ''' Returns a clone of the nutrition-facts cache, loading it under m_LockNutriFacts on first
    ''' use.
    ''' </summary>
    Public Function GetRefNutriFactsNoAll() As RefNutritionFactsCollection
        SyncLock m_LockNutriFacts
            If m_RefNutritionFacts Is Nothing Then
                LoadRefNutriFacts()
            End If
            GetRefNutriFactsNoAll = m_RefNutritionFacts.GetClone
        End SyncLock
    End Function

    Public Function GetRefNutriFactsNone() As RefNutritionFactsCollection
        SyncLock m_LockNutriFacts
            If m_RefNutritionFacts Is Nothing Then
                LoadRefNutriFacts()
            End If
            GetRefNutriFactsNone = m_RefNutritionFacts.GetClone
            Dim nuls As New RefNutritionFacts
            nuls.Ref_Nutrition_Facts_ID = Nothing
            nuls.Name_TX = "None"
            nuls.ValidateAll()
            GetRefNutriFactsNone.Insert(0, nuls) 'add an option value of 'None' at the top of the list
        End SyncLock
    End Function

    ''' <summary>
    ''' Unlike the other lookup loads, this one orders by Sort_Order_TX rather than by name.
    ''' </summary>
    Private Sub LoadRefNutriFacts()
        Dim col As New RefNutritionFactsCollection(m_Datamanager)
        col.Query.SetWhere_Activ_YN_Equals("Y")
        col.Query.DataQuery.OrderBy = "Sort_Order_TX"
        col.LoadDataUsingQuery()
        m_RefNutritionFacts = col
    End Sub

    ''' <summary>
    ''' Collects the rows from m_ReportNames whose Report_Category_CD is "ITEM" and whose Activ_YN
    ''' is "Y" into a new collection. Inactive rows are filtered here, not at load time.
    ''' </summary>
    Public Function GetItemReports() As ReportNameCollection
        SyncLock m_LockItemReports
            If m_ReportNames Is Nothing Then LoadReportNames()
            GetItemReports = New ReportNameCollection
            For Each r As ReportName In m_ReportNames
                If r.Report_Category_CD = "ITEM" AndAlso r.Activ_YN = "Y" Then
                    GetItemReports.Add(r)
                End If
            Next
        End SyncLock
    End Function


    ''' <summary>
    ''' Not cached: every call runs a fresh query for active payment types ordered by NAME_TX.
    ''' </summary>
    Public Function GetRefPymtTypesNoAll() As RefPymtCollection
        Dim col As New RefPymtCollection(m_Datamanager)
        col.Query.SetWhere_Activ_YN_Equals("Y")
        col.Query.DataQuery.OrderBy = "NAME_TX"
        col.LoadDataUsingQuery()
        Return col
    End Function

    ''' <summary>
    ''' Same query as GetRefPymtTypesNoAll, with the added criterion that excludes the PAYOUT code.
    ''' </summary>
    Public Function GetRefPymtTypesNoAllOrPayOut() As RefPymtCollection
        Dim col As New RefPymtCollection(m_Datamanager)
        col.Query.DataQuery.AddCriteria("Ref_Sale_Pay_CD", "PAYOUT", DataqueryOps.NotEqual)
        col.Query.SetWhere_Activ_YN_Equals("Y")
        col.Query.DataQuery.OrderBy = "NAME_TX"
        col.LoadDataUsingQuery()
        Return col
    End Function

    ''' <summary>
    ''' Queries every payment type except EBT and EBTDEBIT, with no Activ_YN filter. It then adds
    ''' those two codes back with names taken from PosSettings, so their displayed text follows the
    ''' settings rather than the stored Name_TX.
    ''' </summary>
    Public Function GetRefPymtTypes() As RefPymtCollection
        Dim col As New RefPymtCollection(m_Datamanager)
        col.Query.DataQuery.AddCriteria("Ref_Sale_Pay_CD", "EBT", DataqueryOps.NotEqual)
        col.Query.DataQuery.AddCriteria("Ref_Sale_Pay_CD", "EBTDEBIT", DataqueryOps.NotEqual)
        col.Query.DataQuery.OrderBy = "NAME_TX"
        col.LoadDataUsingQuery()

        Dim n1 As New RefPymt
        n1.Name_TX = m_Datamanager.PosSettings.DisplayValueFoodstamps
        n1.Ref_Sale_Pay_CD = "EBT"
        n1.ValidateAll()
        col.Insert(0, n1) 'add the EBT payment type with its display name
        Dim n2 As New RefPymt
        n2.Name_TX = m_Datamanager.PosSettings.DisplayValueEBTDebit
        n2.Ref_Sale_Pay_CD = "EBTDEBIT"
        n2.ValidateAll()
        col.Insert(0, n2) 'add the EBT debit payment type with its display name

        ' sort ALL pymt methods alphabetically
        Dim sortedList = (From x As RefPymt In col Order By x.Name_TX).ToList
        ' The collection is emptied and refilled in sorted order. The "All" row is inserted only
        ' afterwards, so it stays at index 0 whatever its name sorts to.
        col.Clear()
        For Each pymt As RefPymt In sortedList
            col.Add(pymt)
        Next

        Dim n As New RefPymt
        n.Name_TX = "All Payment Types"
        n.Ref_Sale_Pay_CD = "ALL"
        n.ValidateAll()
        ' The "All" row carries code "ALL" rather than an ID, since payment rows here are keyed by
        ' Ref_Sale_Pay_CD.
        col.Insert(0, n) 'add an option value of 'All' at the top of the list

        Return col
    End Function


    ''' <summary>
    ''' Builds a list of only those payment codes that appear in the Pymt table. The reference rows
    ''' in elecCol supply display names, and elecCol is then reused as the container for the result.
    ''' </summary>
    Public Function GetUsedRefPymtTypesAllElectronicNoAll() As RefPymtCollection
        Dim col As New RefPymtCollection(m_Datamanager)
        ' Overriding SelectStr makes the first collection hold only distinct codes from Pymt. Its
        ' Name_TX values are then filled in by the loop below.
        col.Query.DataQuery.SelectStr = "SELECT DISTINCT Ref_Sale_Pay_CD FROM Pymt"
        col.LoadDataUsingQuery()

        Dim elecCol As New RefPymtCollection(m_Datamanager)
        elecCol.Query.DataQuery.AddCriteria("Ref_Sale_Pay_CD", "EBT", DataqueryOps.NotEqual)
        elecCol.Query.DataQuery.AddCriteria("Ref_Sale_Pay_CD", "EBTDEBIT", DataqueryOps.NotEqual)
        elecCol.Query.DataQuery.OrderBy = "NAME_TX"

        elecCol.LoadDataUsingQuery()

        For Each pymt As RefPymt In col
            Dim paymentDesc As String = String.Empty

            ' EBT codes take their names from PosSettings. Any other code copies Name_TX from the
            ' first elecCol row with the same code. A code with no match keeps whatever name the
            ' distinct query left.
            Select Case pymt.Ref_Sale_Pay_CD
                Case "EBT"
                    pymt.Name_TX = m_Datamanager.PosSettings.DisplayValueFoodstamps
                Case "EBTDEBIT"
                    pymt.Name_TX = m_Datamanager.PosSettings.DisplayValueEBTDebit
                Case Else
                    For Each pymt2 As RefPymt In elecCol
                        If pymt.Ref_Sale_Pay_CD = pymt2.Ref_Sale_Pay_CD Then
                            pymt.Name_TX = pymt2.Name_TX
                            Exit For
                        End If
                    Next
            End Select
        Next

        'Sort List
        Dim sortedList = (From x As RefPymt In col Order By x.Name_TX).ToList
        ' The clear must come after the naming loop, because that loop reads elecCol. From here on
        ' elecCol holds the used codes, not the reference list.
        elecCol.Clear()
        For Each pymt As RefPymt In sortedList
            elecCol.Add(pymt)
        Next

        Dim n As New RefPymt
        n.Name_TX = "All Credit/Debit Payment Types"
        n.Ref_Sale_Pay_CD = "C/D"
        n.ValidateAll()
        ' The sentinel row uses code "C/D" and sits at index 0 after sorting.
        elecCol.Insert(0, n) 'add an option value of 'All' at the top of the list

        Return elecCol
    End Function


    ''' <summary>
    ''' Caches active manufacturers ordered by Vendor_Name_TX in m_Mfgs.
    ''' </summary>
    Private Sub LoadMfgs()
        Dim col As New V_Mfg_LovCollection(m_Datamanager)
        col.Query.SetWhere_Activ_YN_Equals("Y")
        col.Query.DataQuery.OrderBy = "Vendor_Name_TX"
        col.LoadDataUsingQuery()
        m_Mfgs = col
    End Sub

    Public Function GetMfgsNoAll() As V_Mfg_LovCollection
        Return GetMfgsNoAll(False)
    End Function
    ''' <summary>
    ''' Passing ReloadAll as True forces a fresh query even when the cache exists. The parameterless
    ''' overload passes False.
    ''' </summary>
    Public Function GetMfgsNoAll(ReloadAll As Boolean) As V_Mfg_LovCollection
        SyncLock m_LockMfgs
            If m_Mfgs Is Nothing Or ReloadAll Then
                LoadMfgs()
            End If
            GetMfgsNoAll = m_Mfgs.GetClone
        End SyncLock
    End Function

    ''' <summary>
    ''' The "No Manufacturer" row has Vendor_ID Nothing, while the "All" row in GetMfgs uses 0, so
    ''' callers can tell the two apart.
    ''' </summary>
    Public Function GetMfgsNone() As V_Mfg_LovCollection
        SyncLock m_LockMfgs
            If m_Mfgs Is Nothing Then
                LoadMfgs()
            End If
            GetMfgsNone = m_Mfgs.GetClone
            Dim r As New V_Mfg_Lov
            r.Vendor_Name_TX = "No Manufacturer"
            r.Vendor_ID = Nothing
            r.ValidateAll()
            GetMfgsNone.Insert(0, r) 'add an option value of 'None' at the top of the list
        End SyncLock
    End Function

    Public Function GetMfgs() As V_Mfg_LovCollection
        SyncLock m_LockMfgs
            If m_Mfgs Is Nothing Then
                LoadMfgs()
            End If
            GetMfgs = m_Mfgs.GetClone
            Dim r As New V_Mfg_Lov
            r.Vendor_Name_TX = "All Manufacturers"
            r.Vendor_ID = 0
            r.ValidateAll()
            GetMfgs.Insert(0, r) 'add an option value of 'All' at the top of the list
        End SyncLock
    End Function

    ''' <summary>
    ''' Caches active vendors ordered by Vendor_Name_TX in m_Vendors, under m_LockVendors held by
    ''' the callers.
    ''' </summary>
    Private Sub LoadVendors()
        Dim col As New V_Vendor_LOVCollection(m_Datamanager)
        col.Query.SetWhere_Activ_YN_Equals("Y")
        col.Query.DataQuery.OrderBy = "Vendor_Name_TX"
        col.LoadDataUsingQuery()
        m_Vendors = col
    End Sub

    Public Function GetVendorsNoAll() As V_Vendor_LOVCollection
        SyncLock m_LockVendors
            If m_Vendors Is Nothing Then
                LoadVendors()
            End If
            GetVendorsNoAll = m_Vendors.GetClone
        End SyncLock
    End Function


    Public Function GetVendorsNone() As V_Vendor_LOVCollection
        Return GetVendorsNone(False)
    End Function
    ''' <summary>
    ''' ReloadAll forces LoadVendors even when m_Vendors is already filled. The sentinel row has
    ''' Vendor_ID Nothing.
    ''' </summary>
    Public Function GetVendorsNone(ReloadAll As Boolean) As V_Vendor_LOVCollection
        SyncLock m_LockVendors
            If m_Vendors Is Nothing Or ReloadAll Then
                LoadVendors()
            End If
            GetVendorsNone = m_Vendors.GetClone
            Dim r As New V_Vendor_LOV
            r.Vendor_Name_TX = "No Vendor"
            r.Vendor_ID = Nothing
            r.ValidateAll()
            GetVendorsNone.Insert(0, r) 'add an option value of 'None' at the top of the list
        End SyncLock
    End Function

    ''' <summary>
    ''' The "All Vendors" row uses Vendor_ID 0.
    ''' </summary>
    Public Function GetVendors() As V_Vendor_LOVCollection
        SyncLock m_LockVendors
            If m_Vendors Is Nothing Then
                LoadVendors()
            End If
            GetVendors = m_Vendors.GetClone
            Dim r As New V_Vendor_LOV
            r.Vendor_Name_TX = "All Vendors"
            r.Vendor_ID = 0
            r.ValidateAll()
            GetVendors.Insert(0, r) 'add an option value of 'All' at the top of the list
        End SyncLock
    End Function

    ''' <summary>
    ''' Loads active departments and caches either all of them or only the ones the current user may
    ''' read. m_AllowAllDepts is set True when the user can see every department.
    ''' </summary>
    Private Sub LoadDepts()
        Dim col As New DeptCollection(m_Datamanager)
        col.Query.DataQuery.OrderBy = "Name_TX"
        col.Query.SetWhere_Activ_YN_Equals("Y")
        col.LoadDataUsingQuery()

        ' A user with READ on "frmViewAllDept" receives the full active list without any
        ' per-department check.
        If m_Datamanager.AppSecurity.IsUserValid("frmViewAllDept", DB_Ref_User_Action_CD.READ) Then
            m_Dept = col
            m_AllowAllDepts = True
            Dim hiddenDepts As New List(Of String)
            For Each d As Dept In col
                If d.Dept_ID IsNot Nothing Then
                    hiddenDepts.Add(d.Dept_ID)
                End If
            Next
        Else
            Dim xx As New DeptCollection(m_Datamanager)
            Dim valid_depts As New List(Of String)
            Dim all_dept_count As Integer = 0
            For Each d As Dept In col
                ' Each department is checked under a key made from "Dept" plus its name; for a
                ' department named Produce the key is "DeptProduce". Its ID is passed along as a
                ' nullable integer.
                If m_Datamanager.AppSecurity.IsUserValidForDept("Dept" & d.Name_TX, DB_Ref_User_Action_CD.READ, CType(d.Dept_ID, Integer?)) Then
                    xx.Add(d)
                    If d.Dept_ID IsNot Nothing AndAlso d.Dept_ID > 0 Then
                        valid_depts.Add(d.Dept_ID)
                    End If
                    all_dept_count += 1
                End If
            Next
            ' Example: with 5 active departments, m_AllowAllDepts becomes True only if all 5 pass
            ' the check. If 4 pass, this line leaves the flag as it was.
            If all_dept_count = col.Count Then
                m_AllowAllDepts = True
            End If
            m_Dept = xx
        End If
    End Sub

    ''' <summary>
    ''' An empty cache counts the same as a missing one, so a user who may read no departments
    ''' triggers LoadDepts on every call. The result gets "All Departments" with ID 0.
    ''' </summary>
    Public Function GetDepts() As DeptCollection
        SyncLock m_LockDepts
            If m_Dept Is Nothing OrElse m_Dept.Count = 0 Then
                LoadDepts()
            End If
            GetDepts = m_Dept.GetClone
            Dim r As New Dept
            r.Name_TX = "All Departments"
            r.Dept_ID = 0
            r.ValidateAll()
            GetDepts.Insert(0, r) 'add an option value of 'All' at the top of the list
        End SyncLock
    End Function

    ''' <summary>
    ''' The "No Departments" row uses ID 0, the same ID as the "All Departments" row in GetDepts.
    ''' Callers know which one they have only by the method they called.
    ''' </summary>
    Public Function GetDeptsNone() As DeptCollection
        SyncLock m_LockDepts
            If m_Dept Is Nothing OrElse m_Dept.Count = 0 Then
                LoadDepts()
            End If
            GetDeptsNone = m_Dept.GetClone
            Dim r As New Dept
            r.Name_TX = "No Departments"
            r.Dept_ID = 0
            r.ValidateAll()
            GetDeptsNone.Insert(0, r) 'add an option value of 'None' at the top of the list
        End SyncLock
    End Function

    Public Function GetDeptsNoAll() As DeptCollection
        SyncLock m_LockDepts
            If m_Dept Is Nothing OrElse m_Dept.Count = 0 Then
                LoadDepts()
            End If
            GetDeptsNoAll = m_Dept.GetClone
        End SyncLock
    End Function

    Private Sub LoadCategories()
        Dim col As New CategoryCollection(m_Datamanager)
        col.Query.DataQuery.OrderBy = "Name_TX"
        col.Query.SetWhere_Activ_YN_Equals("Y")
        col.LoadDataUsingQuery()
        m_Categories = col
    End Sub

    ''' <summary>
    ''' Category access is guarded by m_LockDepts, so loading categories and reading departments
    ''' wait on each other. As with departments, an empty cache triggers a reload.
    ''' </summary>
    Public Function GetCategories() As CategoryCollection
        SyncLock m_LockDepts
            If m_Categories Is Nothing OrElse m_Categories.Count = 0 Then
                LoadCategories()
            End If
            GetCategories = m_Categories.GetClone
            Dim r As New Category
            r.Name_TX = "All Categories"
            r.Category_ID = 0
            r.ValidateAll()
            GetCategories.Insert(0, r) 'add an option value of 'All' at the top of the list
        End SyncLock
    End Function


End Class
