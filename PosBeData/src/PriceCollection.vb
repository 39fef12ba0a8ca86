' Holds Price objects in a bindable list that can belong either to a DataManager or to a parent
' V_Item, and moves them to and from the server as dtoPrice records. Each load clears the list and
' rebuilds it from server dtos. Update sends only changed, inserted and deleted items and merges
' the reply by DtoGUID. All server access goes through the DataManager property, which falls back
' to the parent item's list when no DataManager was passed in.
Imports System.Net.Http
Imports PosCommon
Imports GalriVik
Imports System.ComponentModel

Public Class PriceCollection
	Inherits BindingListView(Of Price)

	Private m_QueryHelper As New PriceQueryHelper
	Private m_OrderByField As String = ""
	Private m_DataManager As DataManager
	''' <summary>
	''' The V_Item constructors set this field, and the DataManager property uses it when
	''' m_DataManager is Nothing.
	''' </summary>
	Private m_ParentV_Item As V_Item

	Public Sub New(dm As DataManager)
		m_DataManager = dm
	End Sub

	Public Sub New(parentO As V_Item)
		m_ParentV_Item = parentO
	End Sub

	Public Sub New(parentO As V_Item, Ref_Price_CD As String)
		m_ParentV_Item = parentO
		' This constructor is the only place in the class that sets DefaultRef_Price_CD.
		DefaultRef_Price_CD = Ref_Price_CD
	End Sub


	Public Sub New()
	End Sub

	Public ReadOnly Property DataManager As DataManager
		Get
			' Example: with New(parentO), m_DataManager is Nothing, so the property returns
			' parentO.ParentList.DataManager; if neither is set, the property throws.
			If m_DataManager Is Nothing Then
				Return m_ParentV_Item.ParentList.DataManager
			Else
				Return m_DataManager
			End If

		End Get
	End Property

	''' <summary>
	''' Creates a new Object, adds it to the Collection, and returns its reference.
	''' </summary>
	Protected Overrides Function AddNewCore() As Object
		Return NewPrice()
	End Function

	Public Function NewPrice() As Price
		Return NewPrice(True)
	End Function

	''' <summary>
	''' Items made with False get no GUID or defaults, because the load and merge paths fill them
	''' from a dto right after creation.
	''' </summary>
	Public Function NewPrice(LoadDefaults As Boolean) As Price
		Dim r As New Price
		r.ParentList = Me
		If LoadDefaults Then
			r.DtoGUID = Guid.NewGuid
			r.LoadDefaults()
		End If
		Add(r)

		Return r
	End Function

	Public ReadOnly Property Query As PriceQueryHelper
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

		' Using the property instead of the field lets collections built under a V_Item load
		' through the parent's DataManager.
		Dim dsv As EmitterDataService = DataManager.EmitterDataService
		Dim dtos() As dtoPrice
		If Not dsv Is Nothing Then
			dtos = dsv.GetPrices(Query.DataQuery(), DataManager.UserAuth).ToArray
		Else
			Dim ds As PosBeServiceClient = DataManager.DataService
			Try
			    dtos = ds.GetPrices(Query.DataQuery(), DataManager.UserAuth)
			Finally
			    ' The client is closed even when GetPrices throws.
			    ds.Close()
			End Try
		End If

		For Each dto As dtoPrice In dtos
			NewPrice(False).LoadDataFromDto(dto)
		Next

	End Sub

	Public Overrides Sub LoadDataWithDetails(Id As Decimal)

		ClearItems()

		Dim dsv As EmitterDataService = DataManager.EmitterDataService
		Dim dtos() As dtoPrice
		If Not dsv Is Nothing Then
			dtos = dsv.GetPriceWithDetails(Id, DataManager.UserAuth).ToArray
		Else
			Dim ds As PosBeServiceClient = DataManager.DataService
			Try
			    dtos = ds.GetPriceWithDetails(Id, DataManager.UserAuth)
			Finally
			    ds.Close()
			End Try
		End If

		For Each dto As dtoPrice In dtos
			NewPrice(False).LoadDataFromDto(dto)
		Next

	End Sub

	Public Overrides Sub Update()

		Dim dtos As New List(Of dtoPrice)

		'Send servver only changed items. 
		'Do Not send entire Collection.
		dtos.AddRange((From s As Price In Me
					   Where s.HasChanges Or s.IsInserted
					   Select s.GetDto()))

		'Send servver deleted items
		dtos.AddRange((From dBo As Price In Me.DeletedItems
					   Select dBo.GetDto()))


		Dim updatedDtos() As dtoPrice
		Dim dsv As EmitterDataService = DataManager.EmitterDataService
		If Not dsv Is Nothing Then
			updatedDtos = dsv.UpdatePrices(dtos.ToArray, DataManager.UserAuth).ToArray
		Else
			Dim ds As PosBeServiceClient = DataManager.DataService
			Try
			    updatedDtos = ds.UpdatePrices(dtos.ToArray, DataManager.UserAuth)
			Finally
			    ds.Close()
			End Try
		End If
		' The reply updates the matching items in place and appends any DtoGUID not already in the
		' list.
		MergeDtos(updatedDtos)

	End Sub

	Public Sub MergeDtos(dtoList() As dtoPrice)

		For Each dto As dtoPrice In dtoList
			Dim dbo As Price
			With dto
				' A deleted dto only removes its entry from DeletedItems; items still in the list
				' stay.
				If .IsDeleted Then
					RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
				Else
					dbo = GetMatchingOrNewMemberByGUID(.DtoGUID)
					dbo.LoadDataFromDto(dto)
				End If
			End With
		Next

	End Sub

	Public Function GetMatchingOrNewMemberByGUID(g As Guid) As Price
		Dim r As Price = Nothing
		Dim matchingItems = (From s As Price In Me
							 Where s.DtoGUID = g
							 Select s)

		' Count runs the query; when several items share the GUID, the first is returned.
		If Not matchingItems Is Nothing AndAlso matchingItems.Count > 0 Then
			r = matchingItems(0)
		Else
			r = NewPrice(False)
		End If

		Return r
	End Function

	'Deletes an Item from the Collection in the Deleted Items list.
	'When the collection is updated (Update sub above), the server 
	'interprets this as an item to delete in the database.
	Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)

		' Walks backwards and stops after the first GUID match, so duplicate entries in
		' DeletedItems need one call each.
		For idx As Integer = DeletedItems.Count - 1 To 0 Step -1
			Dim dbo As Price = DeletedItems.Item(idx)

			If dbo.DtoGUID = g Then
				DeletedItems.RemoveAt(idx)
				Exit For
			End If
		Next

	End Sub

	Public Property DefaultRef_Price_CD As String

End Class
