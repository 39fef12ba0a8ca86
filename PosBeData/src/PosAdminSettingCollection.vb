' Holds PosAdminSetting objects in a bindable list and moves them to and from the server as
' dtoPosAdminSetting records. Each load clears the list and rebuilds it from the dtos returned for
' a query or an Id. Update sends only changed, inserted and deleted items, then folds the server's
' reply back in through MergeDtos, matching items by DtoGUID. Every server call goes to the
' DataManager's EmitterDataService when it has one, otherwise to a PosBeServiceClient that is
' closed after the call.
Imports System.Net.Http
Imports PosCommon
Imports GalriVik

Public Class PosAdminSettingCollection
	Inherits BindingListView(Of PosAdminSetting)

	''' <summary>
	''' LoadDataUsingQuery reads this helper and sends its DataQuery() to the server; the same
	''' helper instance lasts for the life of the collection.
	''' </summary>
	Private m_QueryHelper As New PosAdminSettingQueryHelper
	Private m_OrderByField As String = ""
	''' <summary>
	''' The parameterless constructor leaves this Nothing, and the load and update methods
	''' dereference it, so those methods need the DataManager constructor.
	''' </summary>
	Private m_DataManager As DataManager

	Public Sub New(dm As DataManager)
		m_DataManager = dm
	End Sub

	Public Sub New()
	End Sub

	Public ReadOnly Property DataManager As DataManager
		Get
			Return m_DataManager
		End Get
	End Property


	''' <summary>
	''' Creates a new Object, adds it to the Collection, and returns its reference.
	''' </summary>
	Protected Overrides Function AddNewCore() As Object
		Return NewPosAdminSetting()
	End Function

	Public Function NewPosAdminSetting() As PosAdminSetting
		Return NewPosAdminSetting(True)
	End Function

	''' <summary>
	''' With LoadDefaults False, no GUID or defaults are set, because the load and merge paths fill
	''' the item from a dto right afterwards; in both cases the item is linked through ParentList
	''' and added before it is returned.
	''' </summary>
	Public Function NewPosAdminSetting(LoadDefaults As Boolean) As PosAdminSetting
		Dim r As New PosAdminSetting
		r.ParentList = Me
		If LoadDefaults Then
			r.DtoGUID = Guid.NewGuid
			r.LoadDefaults()
		End If
		Add(r)

		Return r
	End Function

	Public ReadOnly Property Query As PosAdminSettingQueryHelper
		Get
			Return m_QueryHelper
		End Get
	End Property

	Public Property OrderbyField As String
		Get
			Return m_OrderByField
		End Get
		Set(value As String)
			m_OrderByField = value
		End Set
	End Property


	Public Sub LoadDataUsingQuery()

		ClearItems()

		Dim dsv As EmitterDataService = m_DataManager.EmitterDataService
		Dim dtos() As dtoPosAdminSetting
		' Example: a DataManager with an EmitterDataService never opens a PosBeServiceClient;
		' without one, the client is closed in Finally even if the call throws.
		If Not dsv Is Nothing Then
			dtos = dsv.GetPosAdminSettings(Query.DataQuery(), m_DataManager.UserAuth).ToArray
		Else
			Dim ds As PosBeServiceClient = m_DataManager.DataService
			Try
			    dtos = ds.GetPosAdminSettings(Query.DataQuery(), m_DataManager.UserAuth)
			Finally
			    ds.Close()
			End Try
		End If

		' Each dto becomes a new item through NewPosAdminSetting(False), so the list keeps the
		' order in which the server returned the dtos.
		For Each dto As dtoPosAdminSetting In dtos
			NewPosAdminSetting(False).LoadDataFromDto(dto)
		Next

	End Sub

	Public Overrides Sub LoadDataWithDetails(Id As Decimal)

		ClearItems()

		Dim dsv As EmitterDataService = m_DataManager.EmitterDataService
		Dim dtos() As dtoPosAdminSetting
		If Not dsv Is Nothing Then
			dtos = dsv.GetPosAdminSettingWithDetails(Id, m_DataManager.UserAuth).ToArray
		Else
			Dim ds As PosBeServiceClient = m_DataManager.DataService
			Try
			    dtos = ds.GetPosAdminSettingWithDetails(Id, m_DataManager.UserAuth)
			Finally
			    ds.Close()
			End Try
		End If

		For Each dto As dtoPosAdminSetting In dtos
			NewPosAdminSetting(False).LoadDataFromDto(dto)
		Next

	End Sub

	Public Overrides Sub Update()

		' Example: five items, of which two have changes and one is inserted, plus one entry in
		' DeletedItems, send four dtos; Or evaluates both flags on every item.
		Dim dtos As New List(Of dtoPosAdminSetting)

		'Send servver only changed items. 
		'Do Not send entire Collection.
		dtos.AddRange((From s As PosAdminSetting In Me
					   Where s.HasChanges Or s.IsInserted
					   Select s.GetDto()))

		'Send servver deleted items
		dtos.AddRange((From dBo As PosAdminSetting In Me.DeletedItems
					   Select dBo.GetDto()))


		Dim updatedDtos() As dtoPosAdminSetting
		Dim dsv As EmitterDataService = m_DataManager.EmitterDataService
		If Not dsv Is Nothing Then
			updatedDtos = dsv.UpdatePosAdminSettings(dtos.ToArray, m_DataManager.UserAuth).ToArray
		Else
			Dim ds As PosBeServiceClient = m_DataManager.DataService
			Try
			    updatedDtos = ds.UpdatePosAdminSettings(dtos.ToArray, m_DataManager.UserAuth)
			Finally
			    ds.Close()
			End Try
		End If
		' Merging instead of reloading keeps the existing item objects and refreshes them in
		' place.
		MergeDtos(updatedDtos)

	End Sub

	Public Sub MergeDtos(dtoList() As dtoPosAdminSetting)

		For Each dto As dtoPosAdminSetting In dtoList
			Dim dbo As PosAdminSetting
			With dto
				' A deleted dto only clears its entry from DeletedItems; live items are not
				' touched.
				If .IsDeleted Then
					RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
				Else
					dbo = GetMatchingOrNewMemberByGUID(.DtoGUID)
					dbo.LoadDataFromDto(dto)
				End If
			End With
		Next

	End Sub

	Public Function GetMatchingOrNewMemberByGUID(g As Guid) As PosAdminSetting
		Dim r As PosAdminSetting = Nothing
		Dim matchingItems = (From s As PosAdminSetting In Me
							 Where s.DtoGUID = g
							 Select s)

		' The query is never Nothing, so the real test is Count, which runs the query; if several
		' items share the GUID, only the first is used.
		If Not matchingItems Is Nothing AndAlso matchingItems.Count > 0 Then
			r = matchingItems(0)
		Else
			r = NewPosAdminSetting(False)
		End If

		Return r
	End Function

	'Deletes an Item from the Collection in the Deleted Items list.
	'When the collection is updated (Update sub above), the server 
	'interprets this as an item to delete in the database.
	Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)

		' Scans from the end and stops at the first match, so each call removes at most one entry.
		For idx As Integer = DeletedItems.Count - 1 To 0 Step -1
			Dim dbo As PosAdminSetting = DeletedItems.Item(idx)

			If dbo.DtoGUID = g Then
				DeletedItems.RemoveAt(idx)
				Exit For
			End If
		Next

	End Sub

	''' <summary>
	''' The clone shares this DataManager but holds each item's GetClone result, added with Add, so
	''' no GUIDs or defaults are generated.
	''' </summary>
	Public Function GetClone() As PosAdminSettingCollection
		Dim r As New PosAdminSettingCollection(m_DataManager)

		For Each item As PosAdminSetting In Me
			r.Add(item.GetClone)
		Next

		Return r

	End Function


End Class
