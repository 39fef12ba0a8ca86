' Mirrors the other reference collections for RefTicketType items: loads replace the list with
' items built from back-end DTOs, and Update posts pending changes and merges the reply. Items are
' matched across a save by DtoGUID, so an item keeps its identity only if the server echoes its
' GUID. Service calls go through EmitterDataService when present, else a PosBeServiceClient proxy
' that is always closed in a Finally.
Imports GalriVik
Imports PosCommon
Imports Newtonsoft.Json

Partial Public Class RefTicketTypeCollection
    Inherits BindingListView(Of RefTicketType)

#Region " Properties "

    Private m_QueryHelper As RefTicketTypeQueryHelper = New RefTicketTypeQueryHelper
	Private m_OrderByField As String = "Ticket_Name_TX"

	Private m_DataManager As DataManager

	Public Sub New(dm As DataManager)
		m_DataManager = dm
	End Sub


	Public Sub New()
	End Sub

	Public ReadOnly Property DataManager As DataManager
		Get
			DataManager = m_DataManager
		End Get
	End Property

#End Region

#Region " Core Functions "

#Region " CRUD Operations "

#Region " AddNew "

	''' <summary>
	''' Routes the list's AddNew through NewRefTicketType, so items added that way get a fresh
	''' DtoGUID and their defaults.
	''' </summary>
	Protected Overrides Function AddNewCore() As Object

		Return NewRefTicketType()

	End Function

	Public Function NewRefTicketType() As RefTicketType

		Return NewRefTicketType(True)

	End Function


	Public Function NewRefTicketType(LoadDefaults As Boolean) As RefTicketType

		Dim o As New RefTicketType()
		o.ParentList = Me
		If LoadDefaults Then
			o.DtoGUID = Guid.NewGuid()
			o.LoadDefaults()
		End If
		Me.Add(o)
		Return o
	End Function


#End Region

#Region " Get Query Helper "
	Public ReadOnly Property Query As RefTicketTypeQueryHelper
		Get
			Return m_QueryHelper
		End Get
	End Property

#End Region

#Region " Data Load "
	Public Property OrderbyField As String
		Get
			Return m_OrderByField
		End Get
		Set(value As String)
			m_OrderByField = value
		End Set
	End Property

	Public Sub LoadDataUsingQuery()

		Me.ClearItems()


		Dim lService As EmitterDataService = m_DataManager.EmitterDataService
		Dim lList As dtoRefTicketType()

		If lService IsNot Nothing Then
			lList = lService.GetRefTicketTypes(Query.DataQuery, m_DataManager.UserAuth).ToArray
		Else
			Dim lProxy As PosBeServiceClient = m_DataManager.DataService
			Try
			    lList = lProxy.GetRefTicketTypes(Query.DataQuery, m_DataManager.UserAuth)
			Finally
			    lProxy.Close()
			End Try
		End If

		For Each lDto In lList
			Dim lNew As RefTicketType = NewRefTicketType(False)
			lNew.LoadDataFromDto(lDto)
		Next

	End Sub

	''' <summary>
	''' Unlike LoadDataUsingQuery, this uses only the DataService proxy, never EmitterDataService.
	''' CInt turns "7" into 7 but throws InvalidCastException on a non-numeric string; the list is
	''' already cleared by then.
	''' </summary>
	Public Overrides Sub LoadDataWithDetails(Id As String)

		Me.ClearItems()

		Dim lProxy As PosBeServiceClient = m_DataManager.DataService
		Dim lList As dtoRefTicketType() = Nothing
		Try
		    lList = lProxy.GetRefTicketTypeWithDetails(CInt(Id), m_DataManager.UserAuth)
		Finally
		    lProxy.Close()
		End Try


		For Each lDto In lList
			Dim lNew As RefTicketType = NewRefTicketType(False)
			lNew.LoadDataFromDto(lDto)
		Next

	End Sub
#End Region

#Region " Save / Update "

	''' <summary>
	''' Deleted items go out alongside the changed and inserted ones; the server's reply then
	''' decides, through MergeDtos, which deleted entries are dropped.
	''' </summary>
	Public Overrides Sub Update()
		Dim lList As New List(Of dtoRefTicketType)

		lList.AddRange((From S In Me
						Where S.HasChanges Or S.IsInserted
						Select S.GetDto))
		lList.AddRange((From dBo In DeletedItems
						Select dBo.GetDto))

		Dim lUpdatedDtos As dtoRefTicketType()
		Dim lService As EmitterDataService = m_DataManager.EmitterDataService

		If lService IsNot Nothing Then
			lUpdatedDtos = lService.UpdateRefTicketTypes(lList.ToArray, m_DataManager.UserAuth).ToArray
		Else
			Dim lProxy As PosBeServiceClient = m_DataManager.DataService
			Try
			    lUpdatedDtos = lProxy.UpdateRefTicketTypes(lList.ToArray, m_DataManager.UserAuth)
			Finally
			    lProxy.Close()
			End Try
		End If
		Me.MergeDtos(lUpdatedDtos)
	End Sub

	Public Sub MergeDtos(dtoList As dtoRefTicketType())
		For Each dto In dtoList
			With dto
				If .IsDeleted Then
					Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
				Else
					Dim lChild As RefTicketType = Me.GetMatchingOrNewMemberByGUID(.DtoGUID)
					lChild.LoadDataFromDto(dto)
				End If
			End With
		Next
	End Sub

	''' <summary>
	''' When nothing matches, a new item without defaults is appended and returned for the caller to
	''' fill.
	''' </summary>
	Public Function GetMatchingOrNewMemberByGUID(g As Guid) As RefTicketType
		Dim lChild As RefTicketType = Nothing
		Dim lResults = From s In Me
				   Where s.DtoGUID = g
		Select s
		If lResults IsNot Nothing AndAlso lResults.Count > 0 Then
			lChild = lResults(0)
		Else
			lChild = NewRefTicketType(False)
		End If
		Return lChild
	End Function

	Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
		For lIdx As Integer = DeletedItems.Count - 1 To 0 Step -1
			If DeletedItems(lIdx).DtoGUID = g Then
				DeletedItems.RemoveAt(lIdx)
				Exit For
			End If
		Next
	End Sub

	''' <summary>
	''' Items are put in with Add rather than NewRefTicketType, so this method does not set their
	''' ParentList; the copy shares this list's DataManager.
	''' </summary>
	Public Function GetClone() As RefTicketTypeCollection
        Dim lColl As New RefTicketTypeCollection(m_DataManager)
        For Each item As RefTicketType In Me
            lColl.Add(item.GetClone)
        Next
		Return lColl
	End Function

#End Region

#End Region

#End Region

End Class
