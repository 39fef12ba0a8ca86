' Holds Promo objects in a bindable list tied to one DataManager and moves them to and from the
' server as dtoPromo records. Each load clears the list and rebuilds it from dtos returned for a
' query or an Id. Update sends only changed, inserted and deleted items, and MergeDtos applies the
' server's reply by matching DtoGUID. Server calls prefer the EmitterDataService and otherwise use
' a PosBeServiceClient that is closed in Finally.
Imports PosCommon
Imports GalriVik

Public Class PromoCollection
	Inherits BindingListView(Of Promo)

	Private m_QueryHelper As New PromoQueryHelper
	Private m_OrderByField As String = ""
	''' <summary>
	''' The load and update methods dereference this field, so they need the DataManager
	''' constructor; the parameterless one leaves it Nothing.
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
		' Going through NewPromo(True) gives items added by AddNew a fresh GUID and their
		' defaults.
		Return NewPromo()
	End Function

	Public Function NewPromo() As Promo
		Return NewPromo(True)
	End Function

	''' <summary>
	''' Passing False skips the GUID and defaults, which suits items that are filled from a dto
	''' right away.
	''' </summary>
	Public Function NewPromo(LoadDefaults As Boolean) As Promo
		Dim r As New Promo
		r.ParentList = Me
		If LoadDefaults Then
			r.DtoGUID = Guid.NewGuid
			r.LoadDefaults()
		End If
		Add(r)

		Return r
	End Function

	Public ReadOnly Property Query As PromoQueryHelper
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
		Dim dtos() As dtoPromo
		If Not dsv Is Nothing Then
			dtos = dsv.GetPromos(Query.DataQuery(), m_DataManager.UserAuth).ToArray
		Else
			Dim ds As PosBeServiceClient = m_DataManager.DataService
			Try
			    dtos = ds.GetPromos(Query.DataQuery(), m_DataManager.UserAuth)
			Finally
			    ds.Close()
			End Try
		End If

		' Items are rebuilt in the order the server returned them.
		For Each dto As dtoPromo In dtos
			NewPromo(False).LoadDataFromDto(dto)
		Next

	End Sub

	Public Overrides Sub LoadDataWithDetails(Id As Decimal)

		ClearItems()

		Dim dsv As EmitterDataService = m_DataManager.EmitterDataService
		Dim dtos() As dtoPromo
		If Not dsv Is Nothing Then
			dtos = dsv.GetPromoWithDetails(Id, m_DataManager.UserAuth).ToArray
		Else
			Dim ds As PosBeServiceClient = m_DataManager.DataService
			Try
			    dtos = ds.GetPromoWithDetails(Id, m_DataManager.UserAuth)
			Finally
			    ds.Close()
			End Try
		End If

		For Each dto As dtoPromo In dtos
			NewPromo(False).LoadDataFromDto(dto)
		Next

	End Sub

	Public Overrides Sub Update()

		Dim dtos As New List(Of dtoPromo)

		'Send servver only changed items. 
		'Do Not send entire Collection.
		dtos.AddRange((From s As Promo In Me
					   Where s.HasChanges Or s.IsInserted
					   Select s.GetDto()))

		'Send servver deleted items
		dtos.AddRange((From dBo As Promo In Me.DeletedItems
					   Select dBo.GetDto()))


		Dim updatedDtos() As dtoPromo
		Dim dsv As EmitterDataService = m_DataManager.EmitterDataService
		If Not dsv Is Nothing Then
			updatedDtos = dsv.UpdatePromos(dtos.ToArray, m_DataManager.UserAuth).ToArray
		Else
			Dim ds As PosBeServiceClient = m_DataManager.DataService
			Try
			    updatedDtos = ds.UpdatePromos(dtos.ToArray, m_DataManager.UserAuth)
			Finally
			    ds.Close()
			End Try
		End If
		' Merging keeps the existing Promo objects and refreshes them from the server's dtos.
		MergeDtos(updatedDtos)

	End Sub

	Public Sub MergeDtos(dtoList() As dtoPromo)

		For Each dto As dtoPromo In dtoList
			Dim dbo As Promo
			With dto
				' Deleted dtos only clear their entry from DeletedItems.
				If .IsDeleted Then
					RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
				Else
					dbo = GetMatchingOrNewMemberByGUID(.DtoGUID)
					dbo.LoadDataFromDto(dto)
				End If
			End With
		Next

	End Sub

	Public Function GetMatchingOrNewMemberByGUID(g As Guid) As Promo
		Dim r As Promo = Nothing
		Dim matchingItems = (From s As Promo In Me
							 Where s.DtoGUID = g
							 Select s)

		' Count runs the query; when no item matches, a new item is appended for the dto to fill.
		If Not matchingItems Is Nothing AndAlso matchingItems.Count > 0 Then
			r = matchingItems(0)
		Else
			r = NewPromo(False)
		End If

		Return r
	End Function

	'Deletes an Item from the Collection in the Deleted Items list.
	'When the collection is updated (Update sub above), the server 
	'interprets this as an item to delete in the database.
	Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)

		' Walks backwards and removes only the first match it finds.
		For idx As Integer = DeletedItems.Count - 1 To 0 Step -1
			Dim dbo As Promo = DeletedItems.Item(idx)

			If dbo.DtoGUID = g Then
				DeletedItems.RemoveAt(idx)
				Exit For
			End If
		Next

	End Sub

	Public Function GetClone() As PromoCollection
		' The copy shares this DataManager, and each item is cloned through GetClone and added
		' with Add, not NewPromo.
		Dim r As New PromoCollection(m_DataManager)

		For Each item As Promo In Me
			r.Add(item.GetClone)
		Next

		Return r

	End Function

End Class
