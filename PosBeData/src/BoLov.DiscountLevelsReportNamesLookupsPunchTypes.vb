' Caches lookup lists for users, discount levels, report names, customer lookups, punch types and
' custom dropdown 1 values in fields of BoLov, each with its own lock object. When a field is
' Nothing, a Get method fills it by calling the matching Load method under that lock. It then
' returns a clone or a filtered copy, so callers never hold the cached collection itself. When a
' list is already cached, a Reload method fetches only rows with Mod_DT after m_CacheUpdateTime
' and merges them into a clone outside the lock, then swaps the field under the lock; with no
' cached list it does a full load instead.
Partial Public Class BoLov


#Region "Get V_Users"

	''' <summary>
	''' Copies the matching users from a clone of the cache into a new collection, keeping cache
	''' order. The result is empty if no user has this Store_ID.
	''' </summary>
	Public Function GetV_UsersNoAll(ByVal StoreID As Decimal) As V_UserCollection
		SyncLock m_LockV_Users
			If m_V_Users Is Nothing Then LoadV_Users()
			Dim customers = m_V_Users.GetClone
			Dim response As New V_UserCollection(m_Datamanager)
			For Each m As V_User In customers
				If m.Store_ID = StoreID Then response.Add(m)
			Next
			Return response
		End SyncLock
	End Function

#End Region

#Region "Get RefDiscountLevel"

	''' <summary>
	''' Readers keep getting the old list while the merge runs on a clone, because the field is only
	''' replaced in one assignment at the end.
	''' </summary>
	Public Sub ReloadRefDiscountLevels()
		If Not m_RefDiscountLevels Is Nothing Then
			Dim SpecLov = m_RefDiscountLevels.GetClone
			Dim UpdateSpecLov As New RefDiscountLevelCollection(m_Datamanager)
			' This query does not filter on Activ_YN, so rows deactivated since m_CacheUpdateTime
			' also come back and can be taken out of the list.
			UpdateSpecLov.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
			UpdateSpecLov.LoadDataUsingQuery()
			If UpdateSpecLov.Count > 0 Then
				For Each g As RefDiscountLevel In UpdateSpecLov
					Dim item = g
					' The match is by Ref_Discount_Level_ID, using the copy held in item. The
					' query runs when Count and row(0) are evaluated, and only the first match is
					' used.
					Dim row = (From s In SpecLov Where s.Ref_Discount_Level_ID = item.Ref_Discount_Level_ID Select s)
					If (Not row Is Nothing) AndAlso (row.Count > 0) Then
						Dim r = row(0)
						Dim idx As Integer = 0
						' The old entry is replaced in its own position. For example, if level 5
						' sits at index 2 and comes back active, the new object goes back in at
						' index 2. If it comes back inactive, it is only removed and later entries
						' move up by one.
						idx = SpecLov.IndexOf(r)
						SpecLov.RemoveAt(idx)
						If g.Activ_YN = "Y" Then
							SpecLov.Insert(idx, g)
						End If
					Else
						If g.Activ_YN = "Y" Then
							' New active rows are added at the end, so after a reload the list may
							' no longer be in Name_TX order as a full load leaves it.
							SpecLov.Insert(SpecLov.Count, g)
						End If
					End If
				Next
			End If

			' The lock only guards the reference swap; the merge above ran without it.
			SyncLock m_LockRefDiscountLevels
				m_RefDiscountLevels = SpecLov
			End SyncLock
		Else
			SyncLock m_LockRefDiscountLevels
				' With nothing cached, this does a full load of active rows under the lock.
				LoadRefDiscountLevels()
			End SyncLock
		End If
	End Sub

	''' <summary>
	''' Loads only active rows, sorted by Name_TX, and assigns the field directly; every caller here
	''' holds m_LockRefDiscountLevels while calling it.
	''' </summary>
	Private Sub LoadRefDiscountLevels()
		Dim response As New RefDiscountLevelCollection(m_Datamanager)
		response.Query.SetWhere_Activ_YN_Equals("Y")
		response.Query.DataQuery.OrderBy = "Name_TX"
		response.LoadDataUsingQuery()
		m_RefDiscountLevels = response
	End Sub

	''' <summary>
	''' Loads the list on first use, then returns a clone, so callers can change the result without
	''' touching the cache.
	''' </summary>
	Public Function GetRefDiscountLevelsNoAll() As RefDiscountLevelCollection
		SyncLock m_LockRefDiscountLevels
			If m_RefDiscountLevels Is Nothing Then
				LoadRefDiscountLevels()
			End If
			Return m_RefDiscountLevels.GetClone
		End SyncLock
	End Function

#End Region

#Region "Get ReportNames"

	''' <summary>
	''' Uses the same delta merge as discount levels, keyed by Report_ID.
	''' </summary>
	Public Sub ReloadReportNames()

		If Not m_ReportNames Is Nothing Then
			Dim SpecLov = m_ReportNames.GetClone
			Dim UpdateSpecLov As New ReportNameCollection(m_Datamanager)
			UpdateSpecLov.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
			UpdateSpecLov.LoadDataUsingQuery()
			If UpdateSpecLov.Count > 0 Then
				For Each g As ReportName In UpdateSpecLov
					Dim item = g
					Dim row = (From s In SpecLov Where s.Report_ID = item.Report_ID Select s)
					If (Not row Is Nothing) AndAlso (row.Count > 0) Then
						Dim r = row(0)
						Dim idx As Integer = 0
						idx = SpecLov.IndexOf(r)
						SpecLov.RemoveAt(idx)
						If g.Activ_YN = "Y" Then
							SpecLov.Insert(idx, g)
						End If
					Else
						If g.Activ_YN = "Y" Then
							SpecLov.Insert(SpecLov.Count, g)
						End If
					End If
				Next
			End If

			SyncLock m_LockReportNames
				m_ReportNames = SpecLov
			End SyncLock
		Else
			SyncLock m_LockReportNames
				LoadReportNames()
			End SyncLock
		End If

	End Sub

	Private Sub LoadReportNames()
		Dim response As New ReportNameCollection(m_Datamanager)
		response.Query.SetWhere_Activ_YN_Equals("Y")
		' A full load sorts by Report_Name_TX, while rows added by ReloadReportNames go to the
		' end.
		response.Query.DataQuery.OrderBy = "Report_Name_TX"
		response.LoadDataUsingQuery()
		m_ReportNames = response
	End Sub

	Public Function GetReportNamesNoAll() As ReportNameCollection
		SyncLock m_LockReportNames
			If m_ReportNames Is Nothing Then
				LoadReportNames()
			End If
			Return m_ReportNames.GetClone
		End SyncLock
	End Function

	''' <summary>
	''' This and the RECEIPT, TIME and TRANSFER getters below compare Report_Category_CD exactly, so
	''' case matters, and the result keeps cache order.
	''' </summary>
	Public Function GetReportNamesInvoice() As ReportNameCollection
		SyncLock m_LockReportNames
			If m_ReportNames Is Nothing Then LoadReportNames()
			Dim responseTMP = m_ReportNames.GetClone
			Dim response As New ReportNameCollection(m_Datamanager)
			For Each item As ReportName In responseTMP
				If item.Report_Category_CD = "INVOICE" Then response.Add(item)
			Next
			Return response
		End SyncLock
	End Function

	Public Function GetReportNamesReceipt() As ReportNameCollection
		SyncLock m_LockReportNames
			If m_ReportNames Is Nothing Then LoadReportNames()
			Dim responseTMP = m_ReportNames.GetClone
			Dim response As New ReportNameCollection(m_Datamanager)
			For Each item As ReportName In responseTMP
				If item.Report_Category_CD = "RECEIPT" Then response.Add(item)
			Next
			Return response
		End SyncLock
	End Function

	Public Function GetReportNamesTime() As ReportNameCollection
		SyncLock m_LockReportNames
			If m_ReportNames Is Nothing Then LoadReportNames()
			Dim responseTMP = m_ReportNames.GetClone
			Dim response As New ReportNameCollection(m_Datamanager)
			For Each item As ReportName In responseTMP
				If item.Report_Category_CD = "TIME" Then response.Add(item)
			Next
			Return response
		End SyncLock
	End Function

	Public Function GetReportNamesTimeDevexpress() As ReportNameCollection
		SyncLock m_LockReportNames
			If m_ReportNames Is Nothing Then LoadReportNames()
			Dim responseTMP = m_ReportNames.GetClone
			Dim response As New ReportNameCollection(m_Datamanager)
			For Each item As ReportName In responseTMP
				' Both conditions are always checked; an item is kept only when its category is
				' TIME and its type is XTRARPT.
				If item.Report_Category_CD = "TIME" And item.Report_Type_CD = "XTRARPT" Then response.Add(item)
			Next
			Return response
		End SyncLock
	End Function

	Public Function GetReportNamesTransfer() As ReportNameCollection
		SyncLock m_LockReportNames
			If m_ReportNames Is Nothing Then LoadReportNames()
			Dim responseTMP = m_ReportNames.GetClone
			Dim response As New ReportNameCollection(m_Datamanager)
			For Each item As ReportName In responseTMP
				If item.Report_Category_CD = "TRANSFER" Then response.Add(item)
			Next
			Return response
		End SyncLock
	End Function

	Public Function GetReportNamesByCategoryCode(categoryCode As String) As ReportNameCollection
		SyncLock m_LockReportNames
			If m_ReportNames Is Nothing Then LoadReportNames()
			Dim responseTMP = m_ReportNames.GetClone
			Dim response As New ReportNameCollection(m_Datamanager)
			For Each item As ReportName In responseTMP
				' Both sides are uppercased, so "invoice" matches "INVOICE". categoryCode and each
				' Report_Category_CD must not be Nothing, or ToUpper throws.
				If item.Report_Category_CD.ToUpper = categoryCode.ToUpper Then response.Add(item)
			Next
			Return response
		End SyncLock
	End Function
#End Region

#Region "Get V_CustomerLookups"

	''' <summary>
	''' Unlike the other reloads, this one ignores Activ_YN: each changed row, matched by Cust_ID,
	''' replaces the old entry in place or is appended, and none is removed.
	''' </summary>
	Public Sub ReloadV_CustomerLookups()
		If Not m_V_CustomerLookups Is Nothing Then
			Dim SpecLov = m_V_CustomerLookups.GetClone
			Dim UpdateSpecLov As New V_CustomerLookupCollection(m_Datamanager)
			UpdateSpecLov.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
			UpdateSpecLov.LoadDataUsingQuery()
			If UpdateSpecLov.Count > 0 Then
				For Each g As V_CustomerLookup In UpdateSpecLov
					Dim item = g
					Dim row = (From s In SpecLov Where s.Cust_ID = item.Cust_ID Select s)
					If (Not row Is Nothing) AndAlso (row.Count > 0) Then
						Dim r = row(0)
						Dim idx As Integer = 0
						idx = SpecLov.IndexOf(r)
						SpecLov.RemoveAt(idx)
						SpecLov.Insert(idx, g)
					Else
						SpecLov.Insert(SpecLov.Count, g)
					End If
				Next
			End If

			SyncLock m_LockV_CustomerLookups
				m_V_CustomerLookups = SpecLov
			End SyncLock
		Else
			SyncLock m_LockV_CustomerLookups
				LoadV_CustomerLookups()
			End SyncLock
		End If
	End Sub

	''' <summary>
	''' The full load has no active filter and sorts by Name_TX.
	''' </summary>
	Private Sub LoadV_CustomerLookups()
		Dim response As New V_CustomerLookupCollection(m_Datamanager)
		response.Query.DataQuery.OrderBy = "Name_TX"
		response.LoadDataUsingQuery()
		m_V_CustomerLookups = response
	End Sub

	Public Function GetV_CustomerLookupsNoAll() As V_CustomerLookupCollection
		SyncLock m_LockV_CustomerLookups
			If m_V_CustomerLookups Is Nothing Then LoadV_CustomerLookups()

			Return m_V_CustomerLookups.GetClone
		End SyncLock
	End Function

	''' <summary>
	''' The placeholder goes only into the returned clone, at index 0, with Cust_ID 0 and its other
	''' fields at their defaults; the cache is left unchanged.
	''' </summary>
	Public Function GetV_CustomerLookupsNone() As V_CustomerLookupCollection
		SyncLock m_LockV_CustomerLookups
			If m_V_CustomerLookups Is Nothing Then LoadV_CustomerLookups()

			Dim response = m_V_CustomerLookups.GetClone

			Dim item As New V_CustomerLookup
			item.Cust_ID = 0
			item.Name_TX = "No Customer Selected"

			response.Insert(0, item)
			Return response
		End SyncLock
	End Function

#End Region


#Region "Get RefPunchTypes"

	''' <summary>
	''' Uses the same delta merge as discount levels, keyed by Ref_Punch_Type_CD, and drops rows
	''' that come back with Activ_YN other than "Y".
	''' </summary>
	Public Sub ReloadRefPunchTypes()
		If Not m_RefPunchTypes Is Nothing Then
			Dim SpecLov = m_RefPunchTypes.GetClone
			Dim UpdateSpecLov As New RefPunchTypeCollection(m_Datamanager)
			UpdateSpecLov.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
			UpdateSpecLov.LoadDataUsingQuery()
			If UpdateSpecLov.Count > 0 Then
				For Each g As RefPunchType In UpdateSpecLov
					Dim item = g
					Dim row = (From s In SpecLov Where s.Ref_Punch_Type_CD = item.Ref_Punch_Type_CD Select s)
					If (Not row Is Nothing) AndAlso (row.Count > 0) Then
						Dim r = row(0)
						Dim idx As Integer = 0
						idx = SpecLov.IndexOf(r)
						SpecLov.RemoveAt(idx)
						If g.Activ_YN = "Y" Then
							SpecLov.Insert(idx, g)
						End If
					Else
						If g.Activ_YN = "Y" Then
							SpecLov.Insert(SpecLov.Count, g)
						End If
					End If
				Next
			End If

			SyncLock m_LockRefPunchTypes
				m_RefPunchTypes = SpecLov
			End SyncLock
		Else
			SyncLock m_LockRefPunchTypes
				LoadRefPunchTypes()
			End SyncLock
		End If
	End Sub

	Private Sub LoadRefPunchTypes()
		Dim response As New RefPunchTypeCollection(m_Datamanager)
		response.Query.SetWhere_Activ_YN_Equals("Y")
		response.Query.DataQuery.OrderBy = "Name_TX"
		response.LoadDataUsingQuery()
		' Only active punch types, sorted by Name_TX, are loaded; callers hold
		' m_LockRefPunchTypes.
		m_RefPunchTypes = response
	End Sub

	Public Function GetRefPunchTypesNoAllNoOvertime() As RefPunchTypeCollection
		SyncLock m_LockRefPunchTypes
			If m_RefPunchTypes Is Nothing Then
				LoadRefPunchTypes()
			End If
			' Only this clone is changed; the cached list still holds the "OVER" entry.
			Dim retCollection As RefPunchTypeCollection = m_RefPunchTypes.GetClone
			For Each rec As RefPunchType In retCollection
				' Only the first entry with code "OVER" is removed. Exit For stops the loop right
				' after Remove, so it never goes on over a collection it has just changed.
				If rec.Ref_Punch_Type_CD = "OVER" Then
					retCollection.Remove(rec)
					Exit For
				End If
			Next
			Return retCollection
		End SyncLock
	End Function

#End Region

#Region "Get refCustomUserDropdown1s"

	''' <summary>
	''' Uses the same delta merge as discount levels, keyed by Ref_Custom_User_Dropdown_1_CD.
	''' </summary>
	Public Sub ReloadrefCustomUserDropdown1s()
		If Not m_refCustomUserDropdown1s Is Nothing Then
			Dim SpecLov = m_refCustomUserDropdown1s.GetClone
			Dim UpdateSpecLov As New RefCustomUserDropdown1Collection(m_Datamanager)
			UpdateSpecLov.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
			UpdateSpecLov.LoadDataUsingQuery()
			If UpdateSpecLov.Count > 0 Then
				For Each g As RefCustomUserDropdown1 In UpdateSpecLov
					Dim item = g
					Dim row = (From s In SpecLov Where s.Ref_Custom_User_Dropdown_1_CD = item.Ref_Custom_User_Dropdown_1_CD Select s)
					If (Not row Is Nothing) AndAlso (row.Count > 0) Then
						Dim r = row(0)
						Dim idx As Integer = 0
						idx = SpecLov.IndexOf(r)
						SpecLov.RemoveAt(idx)
						If g.Activ_YN = "Y" Then
							SpecLov.Insert(idx, g)
						End If
					ElseIf g.Activ_YN = "Y" Then
						SpecLov.Insert(SpecLov.Count, g)
					End If
				Next
			End If

			SyncLock m_LockrefCustomUserDropdown1s
				m_refCustomUserDropdown1s = SpecLov
			End SyncLock
		Else
			SyncLock m_LockrefCustomUserDropdown1s
				' With nothing cached, a full load runs under the lock, so the field is set while
				' the lock is held.
				LoadrefCustomUserDropdown1s()
			End SyncLock
		End If
	End Sub


#End Region

End Class
