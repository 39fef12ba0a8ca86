' Loads, edits and saves a bindable list of RefSettingsType items through the DataManager's
' PosBeServiceClient, with no emitter path. Loads clear the list and append one item per returned
' DTO. Update sends changed, inserted and deleted items and merges the reply by GUID, and each
' client is closed in a Finally block even if its call throws.
Imports PosCommon

Partial Public Class RefSettingsTypeCollection
	Inherits GalriVik.BindingListView(Of RefSettingsType)

	Private m_QueryHelper As New PosCommon.RefSettingsTypeQueryHelper
	Private m_OrderByField As String = ""
	Private m_DataManager As DataManager

	Public Sub New(ByVal dm As DataManager)
		MyBase.New()
		m_DataManager = dm
	End Sub
	Public Sub New()
		MyBase.New()
	End Sub

	Public ReadOnly Property DataManager() As DataManager
		Get
			Return m_DataManager
		End Get
	End Property

	''' <summary>
	''' A bound grid's new row comes from NewRefSettingsType, so it gets a fresh GUID and defaults
	''' and is already added.
	''' </summary>
	Protected Overrides Function AddNewCore() As Object
		Return NewRefSettingsType()
	End Function

	Public Function NewRefSettingsType() As RefSettingsType
		Return NewRefSettingsType(True)
	End Function

	''' <summary>
	''' Passing False skips the GUID and defaults for items about to be loaded from a DTO.
	''' </summary>
	Public Function NewRefSettingsType(ByVal LoadDefaults As Boolean) As RefSettingsType

		Dim item As RefSettingsType = New RefSettingsType
		item.ParentList = Me
		If LoadDefaults = True Then
			item.DtoGUID = Guid.NewGuid
			item.LoadDefaults()
		End If
		Add(item)
		Return item

	End Function

	Public ReadOnly Property Query() As PosCommon.RefSettingsTypeQueryHelper
		Get
			Return m_QueryHelper
		End Get
	End Property
	Public Property OrderbyField() As String
		Get
			Return m_OrderByField
		End Get
		Set(ByVal value As String)
			m_OrderByField = value
		End Set
	End Property

	Public Sub LoadDataUsingQuery()
		ClearItems()

		Dim bes As PosBeServiceClient = m_DataManager.DataService
		Dim dtol As dtoRefSettingsType() = Nothing
		Try
		    ' If this call throws, the exception leaves the method after Close, so the loop below
		    ' never sees the Nothing array; the list stays cleared.
		    dtol = bes.GetRefSettingsTypes(Query.DataQuery, m_DataManager.UserAuth)
		Finally
		    bes.Close()
		End Try

		For Each dto In dtol
			NewRefSettingsType(False).LoadDataFromDto(dto)
		Next
	End Sub

	Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
		ClearItems()

		Dim bes As PosBeServiceClient = m_DataManager.DataService
		Dim dtol As dtoRefSettingsType() = Nothing
		Try
		    ' CInt parses and rounds the string Id with ties to even, e.g. "7.5" becomes 8. A
		    ' non-numeric Id throws after the list is cleared.
		    dtol = bes.GetRefSettingsTypeWithDetails(CInt(Id), m_DataManager.UserAuth)
		Finally
		    bes.Close()
		End Try

		For Each dto In dtol
			NewRefSettingsType(False).LoadDataFromDto(dto)
		Next

	End Sub

	Public Overrides Sub Update()
		'Get list of DTO's to Update
		Dim updList As New List(Of dtoRefSettingsType)
		' An item is sent when either flag is set; Or evaluates both.
		updList.AddRange((From s As RefSettingsType In Me Where s.HasChanges = True Or s.IsInserted Select s.GetDto()))
		'Add deleted records and then update on server
		updList.AddRange((From dbo As RefSettingsType In DeletedItems Select dbo.GetDto()))

		Dim bes As PosBeServiceClient = m_DataManager.DataService
		Dim dtol As dtoRefSettingsType() = Nothing
		Try
		    dtol = bes.UpdateRefSettingsTypes(updList.ToArray(), m_DataManager.UserAuth)
		Finally
		    bes.Close()
		End Try

		' Reached only when the call returned; deleted DTOs leave DeletedItems, the rest refresh
		' or add items by GUID.
		MergeDtos(dtol)

	End Sub

	Public Sub MergeDtos(ByVal dtoList As dtoRefSettingsType())
		For Each dto In dtoList
			With dto
				If .IsDeleted = True Then
					RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
				Else
					GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
				End If
			End With
		Next
	End Sub

	Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As RefSettingsType
		Dim item As RefSettingsType = Nothing
		' Duplicates resolve to the first matching item; a missing GUID yields a new empty item in
		' the list.
		Dim sel = (From s As RefSettingsType In Me Where s.DtoGUID = g Select s)
		If sel IsNot Nothing AndAlso sel.Count > 0 Then
			item = sel(0)
		Else
			item = NewRefSettingsType(False)
		End If
		Return item
	End Function

	Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
		' The backwards walk keeps indexes valid after RemoveAt, and Exit For limits removal to
		' one entry.
		For i As Integer = DeletedItems.Count - 1 To 0 Step -1
			If DeletedItems.Item(i).DtoGUID = g Then
				DeletedItems.RemoveAt(i)
				Exit For
			End If
		Next
	End Sub

	Public Function GetClone() As RefSettingsTypeCollection
		' The clone shares the DataManager and copies live items through their GetClone, with a
		' new query helper and empty order field.
		Dim newCol As New RefSettingsTypeCollection(m_DataManager)
		For Each dbo As RefSettingsType In Me
			newCol.Add(dbo.GetClone)
		Next
		Return newCol
	End Function


End Class
