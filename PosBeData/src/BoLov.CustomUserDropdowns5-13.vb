' Caches the active rows of custom user dropdowns 5 through 8 and 13 in per-dropdown fields, each
' guarded by its own lock object. The getters load a cache on first use while holding its lock,
' then return the collection from GetClone, sometimes with a code-0 placeholder row labelled "All"
' or "None" placed first. Each Reload method patches its cache using rows whose Mod_DT is later
' than m_CacheUpdateTime. It edits a clone and then swaps the field's reference under the lock. If
' nothing has been cached yet, it does a full load instead. Full loads keep only rows with
' Activ_YN = "Y", sorted by Name_TX.
Imports PosDataObject
Imports PosDataObject.DTO

Partial Public Class BoLov


#Region "RefCustomUserDropdown5"

	''' <summary>
	''' Returns the cached dropdown 5 rows with a "None" row of code 0 at index 0; for example,
	''' three cached rows yield a four-row result whose first entry is None.
	''' </summary>
	Public Function GetRefCustomUserDropdown5sNone() As RefCustomUserDropdown5Collection

		Dim lReturn As RefCustomUserDropdown5Collection
		' The lock covers both the lazy load and the clone. This stops two first callers from both
		' loading, and stops a caller from cloning while the field is being reassigned.
		SyncLock m_LockRefCustomUserDropdown5s
			If m_RefCustomUserDropdown5s Is Nothing Then
				LoadRefCustomUserDropdown5s()
			End If

			' The placeholder below is inserted into the collection returned by GetClone, not into
			' m_RefCustomUserDropdown5s, so repeated calls do not stack extra None rows in the
			' cache.
			lReturn = m_RefCustomUserDropdown5s.GetClone()
			Dim dRefCustomUserDropdown5 As New RefCustomUserDropdown5
			dRefCustomUserDropdown5.Ref_Custom_User_Dropdown_5_CD = 0
			dRefCustomUserDropdown5.Name_TX = "None"
			dRefCustomUserDropdown5.ValidateAll()
			lReturn.Insert(0, dRefCustomUserDropdown5)


		End SyncLock
		Return lReturn

	End Function

#End Region

#Region "RefCustomUserDropdown6"
	''' <summary>
	''' Refreshes the dropdown 6 cache. If it is already loaded, only changed rows are merged in; if
	''' not, the full active list is loaded.
	''' </summary>
	Public Sub ReloadRefCustomUserDropdown6s()
		If (Not m_RefCustomUserDropdown6s Is Nothing) Then

			' Edits go to a clone, so getters keep cloning the old list until the finished one
			' replaces it in a single assignment under the lock.
			Dim lReturn12 As RefCustomUserDropdown6Collection = m_RefCustomUserDropdown6s.GetClone()

			Dim lChangedTimeCollection As New RefCustomUserDropdown6Collection(m_Datamanager)
			' This query has no Activ_YN filter, so rows that were deactivated since
			' m_CacheUpdateTime come back too and can be removed from the cache below.
			lChangedTimeCollection.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
			lChangedTimeCollection.LoadDataUsingQuery()

			If lChangedTimeCollection.Count > 0 Then
				' Example: cache [A cd 3, B cd 7, C cd 9] and changed rows cd 7 inactive, cd 9
				' active, cd 12 active. Removing cd 7 gives [A, C]. Cd 9 then replaces C at index
				' 1, and cd 12 is appended, giving [A, cd 9, cd 12].
				For Each Element As RefCustomUserDropdown6 In lChangedTimeCollection

					Dim ToFind As RefCustomUserDropdown6 = Nothing
					' Rows are matched on the dropdown 6 code alone; only the first match is used.
					Dim lFound = (From s In lReturn12 Where s.Ref_Custom_User_Dropdown_6_CD = Element.Ref_Custom_User_Dropdown_6_CD Select s)
					If lFound IsNot Nothing AndAlso lFound.Count > 0 Then
						ToFind = lFound(0)
						' The row's index is taken before removal, so re-inserting there keeps its
						' position in the list even if its Name_TX changed. An inactive row is
						' only removed.
						Dim toRemoveIndex As Integer = 0
						toRemoveIndex = lReturn12.IndexOf(ToFind)
						lReturn12.RemoveAt(toRemoveIndex)
						If Element.Activ_YN = "Y" Then
							lReturn12.Insert(toRemoveIndex, Element)
						End If
					ElseIf Element.Activ_YN = "Y" Then
						' Inserting at Count appends, so a newly added row sits at the end rather
						' than in Name_TX order until a full load happens.
						lReturn12.Insert(lReturn12.Count, Element)
					End If

				Next
			End If
			SyncLock m_LockRefCustomUserDropdown6s

				' Only this reference assignment happens under the lock. Callers that already hold
				' a clone keep their own copy.
				m_RefCustomUserDropdown6s = lReturn12

			End SyncLock
		Else
			' With no cache yet, this path does a full load under the same lock the getters use.
			SyncLock m_LockRefCustomUserDropdown6s
				LoadRefCustomUserDropdown6s()
			End SyncLock
		End If
	End Sub

	''' <summary>
	''' Builds a fresh collection of rows with Activ_YN = "Y", ordered by Name_TX, and assigns it to
	''' m_RefCustomUserDropdown6s. Every caller shown invokes it while holding
	''' m_LockRefCustomUserDropdown6s.
	''' </summary>
	Private Sub LoadRefCustomUserDropdown6s()

		Dim lReturn As New RefCustomUserDropdown6Collection(m_Datamanager)
		lReturn.Query.SetWhere_Activ_YN_Equals("Y")
		lReturn.Query.DataQuery.OrderBy = "Name_TX"
		lReturn.LoadDataUsingQuery()
		m_RefCustomUserDropdown6s = lReturn

	End Sub

	''' <summary>
	''' Returns only the real rows, with no placeholder, loading them first if needed.
	''' </summary>
	Public Function GetRefCustomUserDropdown6sNoAll() As RefCustomUserDropdown6Collection

		Dim lReturn As RefCustomUserDropdown6Collection
		SyncLock m_LockRefCustomUserDropdown6s
			If m_RefCustomUserDropdown6s Is Nothing Then
				LoadRefCustomUserDropdown6s()
			End If

			lReturn = m_RefCustomUserDropdown6s.GetClone()

		End SyncLock
		Return lReturn

	End Function

	''' <summary>
	''' Adds an "All" row with code 0 ahead of the real rows; two cached rows give three returned.
	''' </summary>
	Public Function GetRefCustomUserDropdown6sWithAll() As RefCustomUserDropdown6Collection

		Dim lReturn As RefCustomUserDropdown6Collection
		SyncLock m_LockRefCustomUserDropdown6s
			If m_RefCustomUserDropdown6s Is Nothing Then
				LoadRefCustomUserDropdown6s()
			End If

			lReturn = m_RefCustomUserDropdown6s.GetClone()
			Dim dRefCustomUserDropdown6 As New RefCustomUserDropdown6
			dRefCustomUserDropdown6.Ref_Custom_User_Dropdown_6_CD = 0
			dRefCustomUserDropdown6.Name_TX = "All"
			dRefCustomUserDropdown6.ValidateAll()
			lReturn.Insert(0, dRefCustomUserDropdown6)

		End SyncLock
		Return lReturn

	End Function


	''' <summary>
	''' Matches GetRefCustomUserDropdown6sWithAll except that the code-0 placeholder is labelled
	''' "None".
	''' </summary>
	Public Function GetRefCustomUserDropdown6sNone() As RefCustomUserDropdown6Collection

		Dim lReturn As RefCustomUserDropdown6Collection
		SyncLock m_LockRefCustomUserDropdown6s
			If m_RefCustomUserDropdown6s Is Nothing Then
				LoadRefCustomUserDropdown6s()
			End If

			lReturn = m_RefCustomUserDropdown6s.GetClone()
			Dim dRefCustomUserDropdown6 As New RefCustomUserDropdown6
			dRefCustomUserDropdown6.Ref_Custom_User_Dropdown_6_CD = 0
			dRefCustomUserDropdown6.Name_TX = "None"
			dRefCustomUserDropdown6.ValidateAll()
			lReturn.Insert(0, dRefCustomUserDropdown6)

		End SyncLock
		Return lReturn

	End Function


#End Region

#Region "RefCustomUserDropdown7"
	''' <summary>
	''' Does the same incremental or full refresh for dropdown 7, guarded by
	''' m_LockRefCustomUserDropdown7s.
	''' </summary>
	Public Sub ReloadRefCustomUserDropdown7s()
		If (Not m_RefCustomUserDropdown7s Is Nothing) Then

			Dim lReturn12 As RefCustomUserDropdown7Collection = m_RefCustomUserDropdown7s.GetClone()

			Dim lChangedTimeCollection As New RefCustomUserDropdown7Collection(m_Datamanager)
			' Rows are selected by modification time alone, whatever their Activ_YN value. That is
			' how a dropdown 7 row that was switched off gets dropped from the clone.
			lChangedTimeCollection.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
			lChangedTimeCollection.LoadDataUsingQuery()

			If lChangedTimeCollection.Count > 0 Then
				For Each Element As RefCustomUserDropdown7 In lChangedTimeCollection

					Dim ToFind As RefCustomUserDropdown7 = Nothing
					Dim lFound = (From s In lReturn12 Where s.Ref_Custom_User_Dropdown_7_CD = Element.Ref_Custom_User_Dropdown_7_CD Select s)
					If lFound IsNot Nothing AndAlso lFound.Count > 0 Then
						ToFind = lFound(0)
						Dim toRemoveIndex As Integer = 0
						toRemoveIndex = lReturn12.IndexOf(ToFind)
						' After the removal, the index still points at the neighbour that followed
						' the old row, so inserting there puts the updated row back where it was.
						lReturn12.RemoveAt(toRemoveIndex)
						If Element.Activ_YN = "Y" Then
							lReturn12.Insert(toRemoveIndex, Element)
						End If
					ElseIf Element.Activ_YN = "Y" Then
						lReturn12.Insert(lReturn12.Count, Element)
					End If

				Next
			End If
			SyncLock m_LockRefCustomUserDropdown7s

				' Readers that took the lock earlier received clones of the previous list, so
				' replacing the field does not change what they hold.
				m_RefCustomUserDropdown7s = lReturn12

			End SyncLock
		Else
			SyncLock m_LockRefCustomUserDropdown7s
				LoadRefCustomUserDropdown7s()
			End SyncLock
		End If
	End Sub

	''' <summary>
	''' Loads active dropdown 7 rows sorted by Name_TX; it takes no lock itself and relies on the
	''' caller's SyncLock.
	''' </summary>
	Private Sub LoadRefCustomUserDropdown7s()

		Dim lReturn As New RefCustomUserDropdown7Collection(m_Datamanager)
		lReturn.Query.SetWhere_Activ_YN_Equals("Y")
		lReturn.Query.DataQuery.OrderBy = "Name_TX"
		lReturn.LoadDataUsingQuery()
		m_RefCustomUserDropdown7s = lReturn

	End Sub

	Public Function GetRefCustomUserDropdown7sNoAll() As RefCustomUserDropdown7Collection

		Dim lReturn As RefCustomUserDropdown7Collection
		SyncLock m_LockRefCustomUserDropdown7s
			If m_RefCustomUserDropdown7s Is Nothing Then
				LoadRefCustomUserDropdown7s()
			End If

			lReturn = m_RefCustomUserDropdown7s.GetClone()

		End SyncLock
		Return lReturn

	End Function

	''' <summary>
	''' A caller selecting the first row of this result gets code 0, not a real dropdown 7 code.
	''' </summary>
	Public Function GetRefCustomUserDropdown7sWithAll() As RefCustomUserDropdown7Collection

		Dim lReturn As RefCustomUserDropdown7Collection
		SyncLock m_LockRefCustomUserDropdown7s
			If m_RefCustomUserDropdown7s Is Nothing Then
				LoadRefCustomUserDropdown7s()
			End If

			lReturn = m_RefCustomUserDropdown7s.GetClone()
			Dim dRefCustomUserDropdown7 As New RefCustomUserDropdown7
			dRefCustomUserDropdown7.Ref_Custom_User_Dropdown_7_CD = 0
			dRefCustomUserDropdown7.Name_TX = "All"
			dRefCustomUserDropdown7.ValidateAll()
			lReturn.Insert(0, dRefCustomUserDropdown7)

		End SyncLock
		Return lReturn

	End Function


	''' <summary>
	''' With an empty cache, the result holds just the "None" row.
	''' </summary>
	Public Function GetRefCustomUserDropdown7sNone() As RefCustomUserDropdown7Collection

		Dim lReturn As RefCustomUserDropdown7Collection
		SyncLock m_LockRefCustomUserDropdown7s
			If m_RefCustomUserDropdown7s Is Nothing Then
				LoadRefCustomUserDropdown7s()
			End If

			lReturn = m_RefCustomUserDropdown7s.GetClone()
			Dim dRefCustomUserDropdown7 As New RefCustomUserDropdown7
			dRefCustomUserDropdown7.Ref_Custom_User_Dropdown_7_CD = 0
			dRefCustomUserDropdown7.Name_TX = "None"
			dRefCustomUserDropdown7.ValidateAll()
			lReturn.Insert(0, dRefCustomUserDropdown7)

		End SyncLock
		Return lReturn

	End Function


#End Region

#Region "RefCustomUserDropdown8"
	''' <summary>
	''' Dropdown 8 uses the same merge: changed active rows replace or append, and changed inactive
	''' rows are removed.
	''' </summary>
	Public Sub ReloadRefCustomUserDropdown8s()
		If (Not m_RefCustomUserDropdown8s Is Nothing) Then

			Dim lReturn12 As RefCustomUserDropdown8Collection = m_RefCustomUserDropdown8s.GetClone()

			Dim lChangedTimeCollection As New RefCustomUserDropdown8Collection(m_Datamanager)
			lChangedTimeCollection.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
			lChangedTimeCollection.LoadDataUsingQuery()

			If lChangedTimeCollection.Count > 0 Then
				For Each Element As RefCustomUserDropdown8 In lChangedTimeCollection

					Dim ToFind As RefCustomUserDropdown8 = Nothing
					' If the changed set holds a code twice, the second element finds the first
					' one's replacement and overwrites it in place.
					Dim lFound = (From s In lReturn12 Where s.Ref_Custom_User_Dropdown_8_CD = Element.Ref_Custom_User_Dropdown_8_CD Select s)
					If lFound IsNot Nothing AndAlso lFound.Count > 0 Then
						ToFind = lFound(0)
						Dim toRemoveIndex As Integer = 0
						toRemoveIndex = lReturn12.IndexOf(ToFind)
						lReturn12.RemoveAt(toRemoveIndex)
						If Element.Activ_YN = "Y" Then
							lReturn12.Insert(toRemoveIndex, Element)
						End If
					ElseIf Element.Activ_YN = "Y" Then
						' The appended position does not follow Name_TX order; only
						' LoadRefCustomUserDropdown8s sorts.
						lReturn12.Insert(lReturn12.Count, Element)
					End If

				Next
			End If
			SyncLock m_LockRefCustomUserDropdown8s

				m_RefCustomUserDropdown8s = lReturn12

			End SyncLock
		Else
			SyncLock m_LockRefCustomUserDropdown8s
				LoadRefCustomUserDropdown8s()
			End SyncLock
		End If
	End Sub

	''' <summary>
	''' Replaces m_RefCustomUserDropdown8s with a newly queried collection rather than editing the
	''' existing one.
	''' </summary>
	Private Sub LoadRefCustomUserDropdown8s()

		Dim lReturn As New RefCustomUserDropdown8Collection(m_Datamanager)
		lReturn.Query.SetWhere_Activ_YN_Equals("Y")
		lReturn.Query.DataQuery.OrderBy = "Name_TX"
		lReturn.LoadDataUsingQuery()
		m_RefCustomUserDropdown8s = lReturn

	End Sub

	''' <summary>
	''' Plain cloned dropdown 8 list for callers that need no placeholder row.
	''' </summary>
	Public Function GetRefCustomUserDropdown8sNoAll() As RefCustomUserDropdown8Collection

		Dim lReturn As RefCustomUserDropdown8Collection
		SyncLock m_LockRefCustomUserDropdown8s
			If m_RefCustomUserDropdown8s Is Nothing Then
				LoadRefCustomUserDropdown8s()
			End If

			lReturn = m_RefCustomUserDropdown8s.GetClone()

		End SyncLock
		Return lReturn

	End Function

	''' <summary>
	''' The "All" row is added to the clone only, so GetRefCustomUserDropdown8sNoAll never sees it.
	''' </summary>
	Public Function GetRefCustomUserDropdown8sWithAll() As RefCustomUserDropdown8Collection

		Dim lReturn As RefCustomUserDropdown8Collection
		SyncLock m_LockRefCustomUserDropdown8s
			If m_RefCustomUserDropdown8s Is Nothing Then
				LoadRefCustomUserDropdown8s()
			End If

			lReturn = m_RefCustomUserDropdown8s.GetClone()
			Dim dRefCustomUserDropdown8 As New RefCustomUserDropdown8
			dRefCustomUserDropdown8.Ref_Custom_User_Dropdown_8_CD = 0
			dRefCustomUserDropdown8.Name_TX = "All"
			dRefCustomUserDropdown8.ValidateAll()
			lReturn.Insert(0, dRefCustomUserDropdown8)

		End SyncLock
		Return lReturn

	End Function


	''' <summary>
	''' Callers must treat code 0 in this result as the None choice rather than a real dropdown 8
	''' row.
	''' </summary>
	Public Function GetRefCustomUserDropdown8sNone() As RefCustomUserDropdown8Collection

		Dim lReturn As RefCustomUserDropdown8Collection
		SyncLock m_LockRefCustomUserDropdown8s
			If m_RefCustomUserDropdown8s Is Nothing Then
				LoadRefCustomUserDropdown8s()
			End If

			lReturn = m_RefCustomUserDropdown8s.GetClone()
			Dim dRefCustomUserDropdown8 As New RefCustomUserDropdown8
			dRefCustomUserDropdown8.Ref_Custom_User_Dropdown_8_CD = 0
			dRefCustomUserDropdown8.Name_TX = "None"
			dRefCustomUserDropdown8.ValidateAll()
			lReturn.Insert(0, dRefCustomUserDropdown8)

		End SyncLock
		Return lReturn

	End Function


#End Region

#Region "RefCustomUserDropdown13"
	''' <summary>
	''' Dropdown 13 refresh follows the same steps as the other dropdowns.
	''' </summary>
	Public Sub ReloadRefCustomUserDropdown13s()
		If (Not m_RefCustomUserDropdown13s Is Nothing) Then

			' Visual Basic identifiers are case-insensitive, so refCustomUserDropdown13Collection
			' names the same type as RefCustomUserDropdown13Collection.
			Dim lReturn12 As refCustomUserDropdown13Collection = m_RefCustomUserDropdown13s.GetClone()

			Dim lChangedTimeCollection As New refCustomUserDropdown13Collection(m_Datamanager)
			lChangedTimeCollection.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
			lChangedTimeCollection.LoadDataUsingQuery()

			If lChangedTimeCollection.Count > 0 Then
				For Each Element As RefCustomUserDropdown13 In lChangedTimeCollection

					Dim ToFind As RefCustomUserDropdown13 = Nothing
					Dim lFound = (From s In lReturn12 Where s.Ref_Custom_User_Dropdown_13_CD = Element.Ref_Custom_User_Dropdown_13_CD Select s)
					If lFound IsNot Nothing AndAlso lFound.Count > 0 Then
						ToFind = lFound(0)
						Dim toRemoveIndex As Integer = 0
						' IndexOf finds the element returned by the query, so the removal targets
						' the matched row itself.
						toRemoveIndex = lReturn12.IndexOf(ToFind)
						lReturn12.RemoveAt(toRemoveIndex)
						If Element.Activ_YN = "Y" Then
							lReturn12.Insert(toRemoveIndex, Element)
						End If
					ElseIf Element.Activ_YN = "Y" Then
						lReturn12.Insert(lReturn12.Count, Element)
					End If

				Next
			End If
			SyncLock m_LockRefCustomUserDropdown13s

				m_RefCustomUserDropdown13s = lReturn12

			End SyncLock
		Else
			SyncLock m_LockRefCustomUserDropdown13s
				LoadRefCustomUserDropdown13s()
			End SyncLock
		End If
	End Sub

	''' <summary>
	''' The full load assigns the field directly; ReloadRefCustomUserDropdown13s and the getters
	''' call it while holding m_LockRefCustomUserDropdown13s.
	''' </summary>
	Private Sub LoadRefCustomUserDropdown13s()

		Dim lReturn As New refCustomUserDropdown13Collection(m_Datamanager)
		lReturn.Query.SetWhere_Activ_YN_Equals("Y")
		lReturn.Query.DataQuery.OrderBy = "Name_TX"
		lReturn.LoadDataUsingQuery()
		m_RefCustomUserDropdown13s = lReturn

	End Sub

	Public Function GetRefCustomUserDropdown13sNoAll() As refCustomUserDropdown13Collection

		Dim lReturn As refCustomUserDropdown13Collection
		SyncLock m_LockRefCustomUserDropdown13s
			If m_RefCustomUserDropdown13s Is Nothing Then
				LoadRefCustomUserDropdown13s()
			End If

			lReturn = m_RefCustomUserDropdown13s.GetClone()

		End SyncLock
		Return lReturn

	End Function

	''' <summary>
	''' "All" is placed at index 0, ahead of the Name_TX-sorted rows.
	''' </summary>
	Public Function GetRefCustomUserDropdown13sWithAll() As refCustomUserDropdown13Collection

		Dim lReturn As refCustomUserDropdown13Collection
		SyncLock m_LockRefCustomUserDropdown13s
			If m_RefCustomUserDropdown13s Is Nothing Then
				LoadRefCustomUserDropdown13s()
			End If

			lReturn = m_RefCustomUserDropdown13s.GetClone()
			Dim dRefCustomUserDropdown13 As New RefCustomUserDropdown13
			dRefCustomUserDropdown13.Ref_Custom_User_Dropdown_13_CD = 0
			dRefCustomUserDropdown13.Name_TX = "All"
			dRefCustomUserDropdown13.ValidateAll()
			lReturn.Insert(0, dRefCustomUserDropdown13)

		End SyncLock
		Return lReturn

	End Function


	''' <summary>
	''' Returns a clone led by a code-0 "None" row, loading the cache first if it is Nothing.
	''' </summary>
	Public Function GetRefCustomUserDropdown13sNone() As refCustomUserDropdown13Collection

		Dim lReturn As refCustomUserDropdown13Collection
		SyncLock m_LockRefCustomUserDropdown13s
			If m_RefCustomUserDropdown13s Is Nothing Then
				LoadRefCustomUserDropdown13s()
			End If

			lReturn = m_RefCustomUserDropdown13s.GetClone()
			Dim dRefCustomUserDropdown13 As New RefCustomUserDropdown13
			dRefCustomUserDropdown13.Ref_Custom_User_Dropdown_13_CD = 0
			dRefCustomUserDropdown13.Name_TX = "None"
			dRefCustomUserDropdown13.ValidateAll()
			lReturn.Insert(0, dRefCustomUserDropdown13)

		End SyncLock
		Return lReturn

	End Function


#End Region

End Class
