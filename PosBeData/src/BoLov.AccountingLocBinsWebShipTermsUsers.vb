Imports GalriVik

Partial Public Class BoLov

#Region " Data Members "

#End Region

#Region " Public Functions "

#Region " Accounting "

  ''' <summary>
  ''' Get the Accounting_Account lov collection.
  ''' </summary>
  ''' <returns>Accounting_AccountCollection</returns>
  ''' <remarks>Inserts the "All Accounts" at the beginning of the return list.</remarks>
  Public Function GetAccountingAccounts() As Accounting_AccountCollection
    Dim lovColl As New Accounting_AccountCollection(Me.m_Datamanager)

    ' Load Query 
    lovColl.Query.DataQuery.OrderBy = "Name_TX"
    lovColl.Query.SetWhere_Activ_YN_Equals("Y")

    ' Load data in collection
    lovColl.LoadDataUsingQuery()

    ' Add a row for all
    Dim row As New Accounting_Account
    ' The "All" row is inserted after the load, so it stays first whatever the Name_TX order is.
    ' Its ID is Nothing so it matches no real account.
    row.Accounting_Account_ID = Nothing
    row.Name_TX = ("All Accounts")
    row.ValidateAll()
    lovColl.Insert(0, row)

    Return lovColl
  End Function

  ''' <summary>
  ''' Get the Accounting_Account lov collection.
  ''' </summary>
  ''' <returns>Accounting_AccountCollection</returns>
  ''' <remarks>Inserts the "No Accounting Items" at the beginning of the return list.</remarks>
  Public Function GetAccountingAccountsNone() As Accounting_AccountCollection
    Dim lovColl As New Accounting_AccountCollection(Me.m_Datamanager)

    ' Load Query 
    lovColl.Query.DataQuery.OrderBy = "Name_TX"
    lovColl.Query.SetWhere_Activ_YN_Equals("Y")

    ' Load data in collection
    lovColl.LoadDataUsingQuery()

    ' Add a row for none
    Dim row As New Accounting_Account
    ' Same placement as the "All" row, but with "None" wording. Callers see a Nothing ID either
    ' way and must know which method they called.
    row.Accounting_Account_ID = Nothing
    row.Name_TX = ("No Accounting Items")
    row.ValidateAll()
    lovColl.Insert(0, row)
    Return lovColl
  End Function

  ''' <summary>
  ''' Get the Accounting_account LOV collection ready to use in
  ''' a drop down list.
  ''' </summary>
  ''' <returns>Accounting_AccountCollection</returns>
  ''' <remarks>
  ''' The All rows are NOT added.
  ''' </remarks>
  Public Function GetAccountingAccountsNoAll() As Accounting_AccountCollection

    Dim lovColl As New Accounting_AccountCollection(Me.m_Datamanager)

    ' Load Query
    With lovColl
      .Query.DataQuery.OrderBy = "Name_TX"

      .Query.SetWhere_Activ_YN_Equals("Y")

      ' Load data in collection
      .LoadDataUsingQuery()
    End With

    Return lovColl
  End Function

  ''' <summary>
  ''' Get the Accounting Departments lov collection.
  ''' </summary>
  ''' <returns>AccountingDeptCollection</returns>
  ''' <remarks>Inserts the "All Accounting Classes" at the beginning of the return list.</remarks>
  Public Function GetAccountingDepts() As AccountingDeptCollection
    Dim lovColl As New AccountingDeptCollection(Me.m_Datamanager)

    ' Load Query 
    lovColl.Query.DataQuery.OrderBy = "Accounting_Dept_Name_TX"
    lovColl.Query.SetWhere_Activ_YN_Equals("Y")

    ' Load data in collection
    lovColl.LoadDataUsingQuery()

    ' Add a row for all
    Dim row As New AccountingDept
    row.Accounting_Dept_ID = Nothing
    row.Accounting_Dept_Name_TX = ("All Accounting Classes")
    row.ValidateAll()
    lovColl.Insert(0, row)

    Return lovColl
  End Function

  ''' <summary>
  ''' Get the Accounting Departments lov collection.
  ''' </summary>
  ''' <returns>AccountingDeptCollection</returns>
  ''' <remarks>Inserts the "No Accounting Class" at the beginning of the return list.</remarks>
  Public Function GetAccountingDeptsNone() As AccountingDeptCollection
    Dim lovColl As New AccountingDeptCollection(Me.m_Datamanager)

    ' Load Query 
    lovColl.Query.DataQuery.OrderBy = "Accounting_Dept_Name_TX"
    lovColl.Query.SetWhere_Activ_YN_Equals("Y")

    ' Load data in collection
    lovColl.LoadDataUsingQuery()

    ' Add a row for none
    Dim row As New AccountingDept
    row.Accounting_Dept_ID = Nothing
    row.Accounting_Dept_Name_TX = ("No Accounting Class")
    row.ValidateAll()
    lovColl.Insert(0, row)
    Return lovColl
  End Function

  ''' <summary>
  ''' Get the Accounting_Dept LOV collection.
  ''' </summary>
  ''' <returns>AccountingDeptCollection;</returns>
  ''' <remarks>
  ''' The All rows are NOT added.
  ''' </remarks>
  Public Function GetAccountingDeptsNoAll() As AccountingDeptCollection

    Dim lovColl As New AccountingDeptCollection(Me.m_Datamanager)

    ' Load Query
    With lovColl
      .Query.DataQuery.OrderBy = "Accounting_Dept_Name_TX"

      .Query.SetWhere_Activ_YN_Equals("Y")

      ' Load data in collection
      .LoadDataUsingQuery()
    End With

    Return lovColl
  End Function

  ''' <summary>
  ''' Get the Accounting Batches lov collection.
  ''' </summary>
  ''' <returns>AccountingBatchCollection</returns>
  ''' <remarks>Inserts the "Open Account Batches" at the beginning of the return list.</remarks>
  Public Function GetAccountingBatchesNone() As AccountingBatchCollection
    Dim lovColl As New AccountingBatchCollection(Me.m_Datamanager)

    ' Load Query 
    lovColl.Query.DataQuery.OrderBy = "Batch_Name_TX"
    lovColl.Query.SetWhere_Activ_YN_Equals("Y")

    ' Load data in collection
    lovColl.LoadDataUsingQuery()

    ' Add a row for all
    Dim row As New AccountingBatch
    ' Despite its wording, this first row carries a Nothing ID like the "None" rows elsewhere.
    row.Accounting_Batch_ID = Nothing
    row.Batch_Name_TX = ("Open Account Batches")
    row.ValidateAll()
    lovColl.Insert(0, row)

    Return lovColl
  End Function

#End Region

  ''' <summary>
  ''' Button sizes have no Activ_YN filter and are sorted by Height_NR, smallest first.
  ''' </summary>
  Public Function GetRefButtonSizes() As Ref_Button_SizesCollection

    Dim lovColl As New Ref_Button_SizesCollection(Me.m_Datamanager)

    ' Load Query
    lovColl.Query.DataQuery.OrderBy = "Height_NR"
    lovColl.LoadDataUsingQuery()

    Return lovColl
  End Function

  Public Function GetRefDiscountLevels() As RefDiscountLevelCollection
    Dim lovColl As New RefDiscountLevelCollection(Me.m_Datamanager)

    ' Load Query 
    lovColl.Query.DataQuery.OrderBy = "Ref_Discount_Level_ID"
    lovColl.Query.SetWhere_Activ_YN_Equals("Y")

    ' Load data in collection
    lovColl.LoadDataUsingQuery()

    ' Add a row for all
    Dim row As New RefDiscountLevel
    row.Ref_Discount_Level_ID = Nothing
    row.Name_TX = ("All Discount Levels")
    row.ValidateAll()
    lovColl.Insert(0, row)

    Return lovColl

  End Function

  Public Function GetRefDiscountLevelsNone() As RefDiscountLevelCollection

    ' Reads the cached discount levels under m_LockRefDiscountLevels. Unlike GetRefDiscountLevels,
    ' this does not query the database on every call.
    SyncLock Me.m_LockRefDiscountLevels
      If IsNothing(Me.m_RefDiscountLevels) Then
        Me.LoadRefDiscountLevels()
      End If

      ' The "No Discount Level" row goes into a clone, so the cached list never contains it and
      ' repeated calls do not pile up extra rows.
      Dim output As RefDiscountLevelCollection = Me.m_RefDiscountLevels.GetClone
      Dim row As New RefDiscountLevel
      row.Ref_Discount_Level_ID = Nothing
      row.Name_TX = ("No Discount Level")
      row.ValidateAll()
      output.Insert(0, row)

      Return output
    End SyncLock

  End Function

  Public Function GetRefMixMatchCriteriaNoDol() As RefMixMatchCriteriaCollection

    Dim lovColl As New RefMixMatchCriteriaCollection(Me.m_Datamanager)

    ' Load Query
    lovColl.Query.DataQuery.AddCriteria("Ref_Mix_Match_Criteria_CD", "DOL", DataqueryOps.NotEqual)
    lovColl.Query.DataQuery.OrderBy = "Ref_Mix_Match_Criteria_CD"
    lovColl.Query.SetWhere_Activ_YN_Equals("Y")
    lovColl.LoadDataUsingQuery()

    Return lovColl

  End Function

  Public Function GetRefMixMatchCriteriaNoAll() As RefMixMatchCriteriaCollection

    Dim lovColl As New RefMixMatchCriteriaCollection(Me.m_Datamanager)

    ' Load Query
    lovColl.Query.DataQuery.OrderBy = "Ref_Mix_Match_Criteria_CD"
    lovColl.Query.SetWhere_Activ_YN_Equals("Y")
    lovColl.LoadDataUsingQuery()

    Return lovColl

  End Function

  Public Function GetRefDiscountType() As RefDiscountTypeCollection

    Dim lovColl As New RefDiscountTypeCollection(Me.m_Datamanager)

    ' Load Query
    lovColl.Query.DataQuery.OrderBy = "Ref_Discount_Type_CD"
    lovColl.Query.SetWhere_Activ_YN_Equals("Y")

    ' Load data in collection
    lovColl.LoadDataUsingQuery()

    ' Add a row for all
    Dim row As New RefDiscountType
    row.Ref_Discount_Type_CD = Nothing
    row.Name_TX = ("All Discount Types")
    row.ValidateAll()
    lovColl.Insert(0, row)

    Return lovColl

  End Function

  Public Function GetRefDiscountTypeNoAll() As RefDiscountTypeCollection

    Dim lovColl As New RefDiscountTypeCollection(Me.m_Datamanager)

    ' Load Query
    lovColl.Query.DataQuery.OrderBy = "Ref_Discount_Type_CD"
    lovColl.Query.SetWhere_Activ_YN_Equals("Y")

    ' Load data in collection
    lovColl.LoadDataUsingQuery()

    Return lovColl

  End Function

  Public Function GetCustomerType() As RefCustomerCollection
    Dim lovColl As New RefCustomerCollection(Me.m_Datamanager)

    ' Load Query 
    lovColl.Query.DataQuery.OrderBy = "Ref_Customer_CD"
    lovColl.Query.SetWhere_Activ_YN_Equals("Y")

    ' Load data in collection
    lovColl.LoadDataUsingQuery()

    ' Add a row for all
    Dim row As New RefCustomer
    row.Ref_Customer_CD = Nothing
    row.Name_TX = ("All Customer Types")
    row.ValidateAll()
    lovColl.Insert(0, row)

    Return lovColl
  End Function

  Public Function GetCustomerTypeNone() As RefCustomerCollection
    Dim lovColl As New RefCustomerCollection(Me.m_Datamanager)

    ' Load Query 
    lovColl.Query.DataQuery.OrderBy = "Ref_Customer_CD"
    lovColl.Query.SetWhere_Activ_YN_Equals("Y")

    ' Load data in collection
    lovColl.LoadDataUsingQuery()

    ' Add a row for none
    Dim row As New RefCustomer
    row.Ref_Customer_CD = Nothing
    row.Name_TX = ("No Customer Type")
    row.ValidateAll()
    lovColl.Insert(0, row)

    Return lovColl
  End Function

  Public Function GetRefLocRowNone() As RefLocRowCollection

    Dim lovColl As New RefLocRowCollection(Me.m_Datamanager)

    ' Load Query
    lovColl.Query.DataQuery.OrderBy = "Name_TX"
    lovColl.Query.SetWhere_Activ_YN_Equals("Y")
    lovColl.LoadDataUsingQuery()
    Dim row As New RefLocRow
    ' The "None" row is keyed Nothing, while the "All Rows" row in GetRefLocRow is keyed 0. The
    ' two placeholders can be told apart by key.
    row.Loc_Row_ID = Nothing
    row.Name_TX = ("None")
    row.ValidateAll()
    lovColl.Insert(0, row)

    Return lovColl

  End Function

  Public Function GetRefLocLevelNone() As RefLocLevelCollection

    Dim lovColl As New RefLocLevelCollection(Me.m_Datamanager)

    ' Load Query
    lovColl.Query.DataQuery.OrderBy = "Name_TX"
    lovColl.Query.SetWhere_Activ_YN_Equals("Y")
    lovColl.LoadDataUsingQuery()
    Dim row As New RefLocLevel
    row.Loc_Level_ID = Nothing
    row.Name_TX = ("None")
    row.ValidateAll()
    lovColl.Insert(0, row)

    Return lovColl

  End Function

  Public Function GetRefLocBinNone() As RefLocBinCollection

    Dim lovColl As New RefLocBinCollection(Me.m_Datamanager)

    ' Load Query
    lovColl.Query.DataQuery.OrderBy = "Name_TX"
    lovColl.Query.SetWhere_Activ_YN_Equals("Y")
    lovColl.LoadDataUsingQuery()
    Dim row As New RefLocBin
    row.Loc_Bin_ID = Nothing
    row.Name_TX = ("None")
    row.ValidateAll()
    lovColl.Insert(0, row)

    Return lovColl

  End Function

  ''' <summary>
  ''' Get the RefLocBin LOV collection.
  ''' </summary>
  ''' <returns>RefLocBinCollection;</returns>
  ''' <remarks>
  ''' The All rows are added.
  ''' </remarks>
  Public Function GetRefLocBin() As RefLocBinCollection

    Dim lovColl As New RefLocBinCollection(Me.m_Datamanager)

    ' Load Query
    With lovColl
      .Query.DataQuery.OrderBy = "Name_TX"

      .Query.SetWhere_Activ_YN_Equals("Y")

      ' Load data in collection
      .LoadDataUsingQuery()

      ' Add a row for all
      Dim row As New RefLocBin
      ' The "All" row here uses 0 rather than Nothing, unlike the accounting "All" rows. Callers
      ' filtering on this key must test for 0.
      row.Loc_Bin_ID = 0
      row.Name_TX = ("All Bins")
      row.ValidateAll()
      .Insert(0, row)
    End With

    Return lovColl
  End Function

  ''' <summary>
  ''' Get the RefLocLevel LOV collection.
  ''' </summary>
  ''' <returns>RefLocLevelCollection;</returns>
  ''' <remarks>
  ''' The All rows are added.
  ''' </remarks>
  Public Function GetRefLocLevel() As RefLocLevelCollection

    Dim lovColl As New RefLocLevelCollection(Me.m_Datamanager)

    ' Load Query
    With lovColl
      .Query.DataQuery.OrderBy = "Name_TX"

      .Query.SetWhere_Activ_YN_Equals("Y")

      ' Load data in collection
      .LoadDataUsingQuery()

      ' Add a row for all
      Dim row As New RefLocLevel
      row.Loc_Level_ID = 0
      row.Name_TX = ("All Levels")
      row.ValidateAll()
      .Insert(0, row)
    End With

    Return lovColl
  End Function

  ''' <summary>
  ''' Get the RefLocRow LOV collection.
  ''' </summary>
  ''' <returns>RefLocRowCollection;</returns>
  ''' <remarks>
  ''' The All rows are added.
  ''' </remarks>
  Public Function GetRefLocRow() As RefLocRowCollection

    Dim lovColl As New RefLocRowCollection(Me.m_Datamanager)

    ' Load Query
    With lovColl
      .Query.DataQuery.OrderBy = "Name_TX"

      .Query.SetWhere_Activ_YN_Equals("Y")

      ' Load data in collection
      .LoadDataUsingQuery()

      ' Add a row for all
      Dim row As New RefLocRow
      row.Loc_Row_ID = 0
      row.Name_TX = ("All Rows")
      row.ValidateAll()
      .Insert(0, row)
    End With

    Return lovColl
  End Function

  ''' <summary>
  ''' Get the Warehouse Location Type LOV collection, ready to use in a drop down list.
  ''' </summary>
  ''' <returns>RefWarehouseLocTypeCollection</returns>
  ''' <remarks>
  ''' The All Types are NOT added.
  ''' </remarks>
  Public Function GetRefWarehouseLocTypeNoAll() As RefWarehouseLocTypeCollection

    Dim lovColl As New RefWarehouseLocTypeCollection(Me.m_Datamanager)

    ' Load Query
    lovColl.Query.DataQuery.OrderBy = "Name_TX"
    lovColl.Query.SetWhere_Activ_YN_Equals("Y")

    ' Load data in collection
    lovColl.LoadDataUsingQuery()

    Return lovColl
  End Function

  ''' <summary>
  ''' Get the Ref_Web_Tags LOV collection, ready to use in a drop down list.
  ''' </summary>
  ''' <returns>RefWebTagsCollection</returns>
  ''' <remarks>
  ''' The All rows are NOT added.
  ''' </remarks>
  Public Function GetRefWebTagsNoAll() As RefWebTagsCollection
    Dim lovColl As New RefWebTagsCollection(Me.m_Datamanager)

    'Load Query
    lovColl.Query.DataQuery.OrderBy = "Name_TX"
    lovColl.Query.SetWhere_Activ_YN_Equals("Y")

    'Load data in collection
    lovColl.LoadDataUsingQuery()

    Return lovColl
  End Function

  ''' <summary>
  ''' Get the Ref_Web_Tags LOV collection, ready to use in a drop down list.
  ''' </summary>
  ''' <returns>RefWebTagsCollection</returns>
  ''' <remarks>
  ''' A row representing None will be added to the beginning of the collection
  ''' </remarks>
  Public Function GetRefWebTagsNone() As RefWebTagsCollection
    ' Builds on a freshly loaded collection, so inserting the "None" row changes nothing shared.
    Dim lovColl As RefWebTagsCollection = Me.GetRefWebTagsNoAll
    Dim row As New RefWebTags
    row.Ref_Web_Tags_ID = Nothing
    row.Name_TX = "None"
    row.ValidateAll()
    lovColl.Insert(0, row)

    Return lovColl
  End Function

  ''' <summary>
  ''' Get the Ref_Variant_Type LOV collection, ready to use in a
  ''' drop down list.
  ''' </summary>
  ''' <returns>RefVariantTypesCollection</returns>
  ''' <remarks>
  ''' The All rows are NOT added. 
  ''' Accepts a list of type codes that are not wanted.
  ''' </remarks>
  Public Function GetRefVariantTypesNoAll(Optional TypesToNotGet As List(Of String) = Nothing) As RefVariantTypesCollection

    Dim lovColl As New RefVariantTypesCollection(Me.m_Datamanager)

    ' Load Query
    lovColl.Query.DataQuery.OrderBy = "Name_TX"
    ' Nothing and an empty list both mean no exclusion. Otherwise one not-equal condition is set
    ' per code in the list.
    If TypesToNotGet IsNot Nothing AndAlso TypesToNotGet.Count > 0 Then
      For Each Type As String In TypesToNotGet
        lovColl.Query.SetWhere_Ref_Variant_Type_CD_Not_Equal_To(Type)
      Next
    End If
    lovColl.Query.SetWhere_Activ_YN_Equals("Y")

    lovColl.LoadDataUsingQuery()

    Return lovColl

  End Function

  ''' <summary>
  ''' Get the Ref_Variant_types LOV collection, ready to use in a
  ''' drop down list.
  ''' </summary>
  ''' <returns>RefVariantTypesCollection</returns>
  ''' <remarks>
  ''' A row representing None will be added to the beginning.
  ''' </remarks>
  Public Function GetRefVariantTypesNone(Optional TypesToNotGet As List(Of String) = Nothing) As RefVariantTypesCollection

    Dim lovColl As New RefVariantTypesCollection(Me.m_Datamanager)

    ' Nothing and an empty list both end up as the unfiltered active list. The "None" row is then
    ' keyed String.Empty rather than Nothing.
    If TypesToNotGet IsNot Nothing AndAlso TypesToNotGet.Count > 0 Then
      lovColl = Me.GetRefVariantTypesNoAll(TypesToNotGet)
    Else
      lovColl = Me.GetRefVariantTypesNoAll()
    End If
    Dim row As New RefVariantTypes
    row.Ref_Variant_Type_CD = String.Empty
    row.Name_TX = "No Variant Type"
    row.ValidateAll()
    lovColl.Insert(0, row)

    Return lovColl

  End Function

#Region " Web "

  ''' <summary>
  ''' Get the Web Type LOV collection.
  ''' </summary>
  ''' <returns>
  ''' RefWebTypeCollection
  ''' </returns>
  ''' <remarks>Only active items are returned.</remarks>
  Public Function GetRefWebTypesNoAll() As RefWebTypeCollection
    Dim lovColl As New RefWebTypeCollection(Me.m_Datamanager)
    lovColl.Query.SetWhere_Activ_YN_Equals("Y")
    lovColl.Query.OrderBy = "Type_Name_TX"
    lovColl.Query.DataQuery.OrderBy = "Type_Name_TX"

    lovColl.LoadDataUsingQuery()
    Return lovColl
  End Function

  ''' <summary>
  ''' Get the Web Integrations LOV collection.
  ''' </summary>
  ''' <returns>
  ''' WebIntegrationCollection
  ''' </returns>
  ''' <remarks>Only active items are returned.</remarks>
  Public Function GetWebIntegrationsNoAll() As WebIntegrationCollection
    Dim lovColl As New WebIntegrationCollection(Me.m_Datamanager)
    lovColl.Query.SetWhere_Activ_YN_Equals("Y")
    ' No OrderBy is set, so this method does not fix the order of the integrations.
    lovColl.LoadDataUsingQuery()
    Return lovColl
  End Function

#End Region

#Region " RefShipType "

  ''' <summary>
  ''' Merges recent edits into the cached ship types instead of reloading the whole list. The merge
  ''' works on a clone, so readers keep getting the old list until the swap at the end. Example:
  ''' cache [A, B, C], where B was since made inactive and D was newly added. The merge drops B and
  ''' appends D, giving [A, C, D].
  ''' </summary>
  Public Sub ReloadRefShipTypes()
    Dim output As RefShipTypeCollection
    If Not IsNothing(Me.m_RefShipTypes) Then
      output = Me.m_RefShipTypes.GetClone()

      'Find any changes that might be out of sync with the lov if the user id coming out of live
      Dim tempRefShipTypes As New RefShipTypeCollection(Me.m_Datamanager)
      ' There is no Activ_YN filter here on purpose. Rows that were deactivated since
      ' m_CacheUpdateTime must come back so they can be taken out of the cache.
      tempRefShipTypes.Query.SetWhere_Mod_DT_GreaterThan(Me.m_CacheUpdateTime)
      tempRefShipTypes.LoadDataUsingQuery()

      If tempRefShipTypes.Count > 0 Then
        For Each RefShipType As RefShipType In tempRefShipTypes
          Dim tempId As String = RefShipType.Ref_Ship_CD
          Dim Lsv As RefShipType = Nothing
          Dim lvQuery = From s In output Where s.Ref_Ship_CD = tempId
                              Select s

          ' A cached row with the same Ref_Ship_CD is replaced at its own index. An edited Name_TX
          ' therefore keeps its old position rather than being re-sorted.
          If Not lvQuery Is Nothing AndAlso lvQuery.Count > 0 Then
            Lsv = lvQuery(0)
            Dim index As Integer = 0
            index = output.IndexOf(Lsv)
            output.RemoveAt(index)
            ' An inactive row is only removed, never reinserted, so the cache keeps holding active
            ' codes only.
            If RefShipType.Activ_YN = "Y" Then
              output.Insert(index, RefShipType)
            End If
          ElseIf RefShipType.Activ_YN = "Y" Then
            ' A code not already in the cache goes to the end, so it sits outside the Name_TX
            ' order until the next full load.
            output.Insert(output.Count, RefShipType)
          End If
        Next
      End If

      ' Only the reference swap is locked. Readers clone under the same lock, so they see either
      ' the old list or the merged one, never a half-merged list.
      SyncLock Me.m_LockRefShipTypes
        Me.m_RefShipTypes = output
      End SyncLock
    Else
      ' With no cache yet there is nothing to merge, so a full load runs under the lock that
      ' LoadRefShipTypes requires.
      SyncLock Me.m_LockRefShipTypes
        LoadRefShipTypes()
      End SyncLock
    End If

  End Sub

  ' Note, should only get called from a SyncLock statement that
  ' locks the m_LockRefShipTypes member.
  Private Sub LoadRefShipTypes()
    ' Replaces the whole cache with the active rows sorted by Name_TX.
    Dim ref As New RefShipTypeCollection(Me.m_Datamanager)

    ref.Query.SetWhere_Activ_YN_Equals("Y")
    ref.Query.DataQuery.OrderBy = "Name_TX"

    ref.LoadDataUsingQuery()

    Me.m_RefShipTypes = ref
  End Sub

  ''' <summary>
  ''' Get the Ship Type lov collection ready to use in
  ''' a drop down list.
  ''' </summary>
  ''' <returns>RefShipTypeCollection</returns>
  ''' <remarks>
  ''' The All row is NOT added.
  ''' </remarks>
  Public Function GetRefShipTypesNoAll() As RefShipTypeCollection
    Dim output As RefShipTypeCollection

    SyncLock Me.m_LockRefShipTypes
      If IsNothing(Me.m_RefShipTypes) Then
        Me.LoadRefShipTypes()
      End If

      ' Callers get a clone, so any rows they insert or remove never reach the shared cache.
      output = Me.m_RefShipTypes.GetClone
    End SyncLock

    Return output

  End Function

  Public Function GetRefShipTypesWithAll() As RefShipTypeCollection

    SyncLock Me.m_LockRefShipTypes
      If IsNothing(Me.m_RefShipTypes) Then
        Me.LoadRefShipTypes()
      End If

      Dim output As RefShipTypeCollection = Me.m_RefShipTypes.GetClone
      Dim row As New RefShipType
      ' The "All" row is keyed 0 and the "None" row is keyed String.Empty. Callers must test for
      ' the key that matches the method they called.
      row.Ref_Ship_CD = 0
      row.Name_TX = ("All Shipping Types")
      row.ValidateAll()
      output.Insert(0, row)

      Return output
    End SyncLock

  End Function

  Public Function GetRefShipTypesNone() As RefShipTypeCollection

    SyncLock Me.m_LockRefShipTypes
      If IsNothing(Me.m_RefShipTypes) Then
        Me.LoadRefShipTypes()
      End If

      Dim output As RefShipTypeCollection = Me.m_RefShipTypes.GetClone
      Dim row As New RefShipType
      row.Ref_Ship_CD = String.Empty
      row.Name_TX = ("No Ship Type")
      row.ValidateAll()
      output.Insert(0, row)

      Return output
    End SyncLock

  End Function

#End Region

#Region " Ref Terms "
  ''' <summary>
  ''' Same merge as ReloadRefShipTypes, keyed on Terms_ID. A changed term keeps its index, an
  ''' inactive one is dropped, and a new one is appended.
  ''' </summary>
  Public Sub ReloadRefTerms()
    Dim output As RefTermCollection
    If Not IsNothing(Me.m_RefTerms) Then
      output = Me.m_RefTerms.GetClone()

      'Find any changes that might be out of sync with the lov if the user id coming out of live
      Dim tempRefTerms As New RefTermCollection(Me.m_Datamanager)
      ' Deactivated terms are fetched too, so the merge can remove them.
      tempRefTerms.Query.SetWhere_Mod_DT_GreaterThan(Me.m_CacheUpdateTime)
      tempRefTerms.LoadDataUsingQuery()

      If tempRefTerms.Count > 0 Then
        For Each RefTerm As RefTerm In tempRefTerms
          Dim tempId As String = RefTerm.Terms_ID
          Dim Lsv As RefTerm = Nothing
          Dim lvQuery = From s In output Where s.Terms_ID = tempId
                              Select s

          If Not lvQuery Is Nothing AndAlso lvQuery.Count > 0 Then
            Lsv = lvQuery(0)
            Dim index As Integer = 0
            index = output.IndexOf(Lsv)
            output.RemoveAt(index)
            If RefTerm.Activ_YN = "Y" Then
              output.Insert(index, RefTerm)
            End If
          ElseIf RefTerm.Activ_YN = "Y" Then
            output.Insert(output.Count, RefTerm)
          End If
        Next
      End If

      SyncLock Me.m_LockRefTerms
        Me.m_RefTerms = output
      End SyncLock
    Else
      SyncLock Me.m_LockRefTerms
        LoadRefTerms()
      End SyncLock
    End If

  End Sub

  ' Note, should only get called from a SyncLock statement that
  ' locks the m_LockRefTerms member.
  Private Sub LoadRefTerms()
    ' Replaces the whole terms cache with the active rows sorted by Name_TX.
    Dim ref As New RefTermCollection(Me.m_Datamanager)

    ref.Query.SetWhere_Activ_YN_Equals("Y")
    ref.Query.DataQuery.OrderBy = "Name_TX"

    ref.LoadDataUsingQuery()

    Me.m_RefTerms = ref
  End Sub

  ''' <summary>
  ''' Get the Terms lov collection ready to use in
  ''' a drop down list.
  ''' </summary>
  ''' <returns>RefTermCollection</returns>
  ''' <remarks>
  ''' The All row is NOT added.
  ''' </remarks>
  Public Function GetRefTermsNoAll() As RefTermCollection
    Dim output As RefTermCollection

    SyncLock Me.m_LockRefTerms
      If IsNothing(Me.m_RefTerms) Then
        Me.LoadRefTerms()
      End If

      ' A clone, so the caller can change its copy without touching m_RefTerms.
      output = Me.m_RefTerms.GetClone
    End SyncLock

    Return output

  End Function

#End Region 'Ref Terms

#Region " Users "

  ''' <summary>
  ''' Same merge as the other reloads, except the delta is selected by Change_Dt and rows are
  ''' matched on the Decimal UserId.
  ''' </summary>
  Public Sub ReloadV_Users()
    Dim output As V_UserCollection
    If Not IsNothing(Me.m_V_Users) Then
      output = Me.m_V_Users.GetClone()

      'Find any changes that might be out of sync with the lov if the user id coming out of live
      Dim temp_UsersColl As New V_UserCollection(Me.m_Datamanager)
      ' No Activ_YN filter, so users deactivated since m_CacheUpdateTime are returned and then
      ' removed below.
      temp_UsersColl.Query.SetWhere_Change_Dt_GreaterThan(Me.m_CacheUpdateTime)
      temp_UsersColl.LoadDataUsingQuery()

      If temp_UsersColl.Count > 0 Then
        For Each vUser As V_User In temp_UsersColl
          Dim tempId As Decimal = vUser.UserId
          Dim vuser1 As V_User = Nothing
          Dim freightcodeQuery = From s In output Where s.UserId = tempId
                                Select s

          If Not freightcodeQuery Is Nothing AndAlso freightcodeQuery.Count > 0 Then
            vuser1 = freightcodeQuery(0)
            Dim index As Integer = 0
            index = output.IndexOf(vuser1)
            output.RemoveAt(index)
            ' A user who is no longer active is dropped from the cache but not reinserted.
            If vUser.Activ_YN = "Y" Then
              output.Insert(index, vUser)
            End If
          ElseIf vUser.Activ_YN = "Y" Then
            output.Insert(output.Count, vUser)
          End If
        Next
      End If
      SyncLock Me.m_LockV_Users
        Me.m_V_Users = output
      End SyncLock

    Else
      SyncLock Me.m_LockV_Users
        LoadV_Users()
      End SyncLock
    End If


  End Sub

  ' Note, should only get called from a SyncLock statement that
  ' locks the m_LockV_Users member.
  Private Sub LoadV_Users()
    ' Replaces the whole users cache with the active users sorted by Name.
    Dim ref As New V_UserCollection(Me.m_Datamanager)

    ref.Query.SetWhere_Activ_YN_Equals("Y")
    ref.Query.DataQuery.OrderBy = "Name"

    ref.LoadDataUsingQuery()

    Me.m_V_Users = ref

  End Sub

  ''' <summary>
  ''' Get the Users lov collection ready to use in
  ''' a drop down list.
  ''' </summary>
  ''' <returns>V_UserCollection</returns>
  ''' <remarks>
  ''' The All row is NOT added.
  ''' </remarks>
  Public Function GetV_UsersNoAll() As V_UserCollection
    Dim output As V_UserCollection

    SyncLock Me.m_LockV_Users
      If IsNothing(Me.m_V_Users) Then
        Me.LoadV_Users()
      End If

      ' Returned as a clone so the cached list is not shared with callers.
      output = Me.m_V_Users.GetClone
    End SyncLock

    Return output

  End Function


#End Region

#End Region

End Class
