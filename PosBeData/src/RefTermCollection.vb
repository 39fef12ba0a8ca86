' Keeps a bindable list of RefTerm items in step with the back end, with the DataManager passed at
' construction supplying the services and UserAuth. Loads clear the list and rebuild it from DTOs,
' fetched through EmitterDataService when the DataManager has one and otherwise through a
' PosBeServiceClient proxy that is closed afterwards. Update sends the DTOs of edited, inserted
' and deleted items and passes the returned DTOs to MergeDtos, which matches them to items by
' DtoGUID.
Imports GalriVik
Imports PosCommon
Imports Newtonsoft.Json

Partial Public Class RefTermCollection
    Inherits BindingListView(Of RefTerm)

#Region " Properties "

    Private m_QueryHelper As RefTermQueryHelper = New RefTermQueryHelper
	Private m_OrderByField As String = "Name_TX"

	Private m_DataManager As DataManager

	''' <summary>
	''' Loads and Update read everything through this DataManager; the parameterless constructor
	''' leaves it Nothing, so those calls throw NullReferenceException on such an instance.
	''' </summary>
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

	Protected Overrides Function AddNewCore() As Object

		Return NewRefTerm()

	End Function

	Public Function NewRefTerm() As RefTerm

		Return NewRefTerm(True)

	End Function


	''' <summary>
	''' With LoadDefaults False the item gets no GUID or defaults, because callers here fill it from
	''' a DTO right after; ParentList is set before the item joins the list.
	''' </summary>
	Public Function NewRefTerm(LoadDefaults As Boolean) As RefTerm

		Dim o As New RefTerm()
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
	Public ReadOnly Property Query As RefTermQueryHelper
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

	''' <summary>
	''' Clearing first makes repeated calls replace the contents rather than append; the Finally
	''' closes the proxy even when the call throws.
	''' </summary>
	Public Sub LoadDataUsingQuery()

		Me.ClearItems()


		Dim lService As EmitterDataService = m_DataManager.EmitterDataService
		Dim lList As dtoRefTerm()

		If lService IsNot Nothing Then
			lList = lService.GetRefTerms(Query.DataQuery, m_DataManager.UserAuth).ToArray
		Else
			Dim lProxy As PosBeServiceClient = m_DataManager.DataService
			Try
			    lList = lProxy.GetRefTerms(Query.DataQuery, m_DataManager.UserAuth)
			Finally
			    lProxy.Close()
			End Try
		End If

		For Each lDto In lList
			Dim lNew As RefTerm = NewRefTerm(False)
			lNew.LoadDataFromDto(lDto)
		Next

	End Sub

	''' <summary>
	''' The service path passes Id as a Decimal, while the proxy path converts it with CInt, which
	''' rounds half to even (12.5 gives 12, 13.5 gives 14) and throws OverflowException outside the
	''' Integer range.
	''' </summary>
	Public Overrides Sub LoadDataWithDetails(Id As Decimal)

        Me.ClearItems()

        Dim lService As EmitterDataService = m_DataManager.EmitterDataService
        Dim lList As dtoRefTerm()

        If lService IsNot Nothing Then
            lList = lService.GetRefTermWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim lProxy As PosBeServiceClient = m_DataManager.DataService
            Try
                lList = lProxy.GetRefTermWithDetails(CInt(Id), m_DataManager.UserAuth)
            Finally
                lProxy.Close()
            End Try
        End If

        For Each lDto In lList
            Dim lNew As RefTerm = NewRefTerm(False)
            lNew.LoadDataFromDto(lDto)
        Next

    End Sub
#End Region

#Region " Save / Update "

	Public Overrides Sub Update()
		Dim lList As New List(Of dtoRefTerm)

		lList.AddRange((From S In Me
						Where S.HasChanges Or S.IsInserted
						Select S.GetDto))
		lList.AddRange((From dBo In DeletedItems
						Select dBo.GetDto))

		Dim lUpdatedDtos As dtoRefTerm()
		Dim lService As EmitterDataService = m_DataManager.EmitterDataService

		If lService IsNot Nothing Then
			lUpdatedDtos = lService.UpdateRefTerms(lList.ToArray, m_DataManager.UserAuth).ToArray
		Else
			Dim lProxy As PosBeServiceClient = m_DataManager.DataService
			Try
			    lUpdatedDtos = lProxy.UpdateRefTerms(lList.ToArray, m_DataManager.UserAuth)
			Finally
			    lProxy.Close()
			End Try
		End If
		Me.MergeDtos(lUpdatedDtos)
	End Sub

	''' <summary>
	''' Example: a request holding edited item A (GUID g1) and deleted B (g2) that returns g1
	''' unflagged and g2 with IsDeleted reloads A in place and drops B from DeletedItems; a returned
	''' GUID matching no item becomes a new member.
	''' </summary>
	Public Sub MergeDtos(dtoList As dtoRefTerm())
		For Each dto In dtoList
			With dto
				If .IsDeleted Then
					Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
				Else
					Dim lChild As RefTerm = Me.GetMatchingOrNewMemberByGUID(.DtoGUID)
					lChild.LoadDataFromDto(dto)
				End If
			End With
		Next
	End Sub

	Public Function GetMatchingOrNewMemberByGUID(g As Guid) As RefTerm
		Dim lChild As RefTerm = Nothing
		Dim lResults = From s In Me
				   Where s.DtoGUID = g
		Select s
		If lResults IsNot Nothing AndAlso lResults.Count > 0 Then
			lChild = lResults(0)
		Else
			lChild = NewRefTerm(False)
		End If
		Return lChild
	End Function

	Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
		' Walks from the end and stops at the first match, so one entry per GUID is removed.
		For lIdx As Integer = DeletedItems.Count - 1 To 0 Step -1
			If DeletedItems(lIdx).DtoGUID = g Then
				DeletedItems.RemoveAt(lIdx)
				Exit For
			End If
		Next
	End Sub

	Public Function GetClone() As RefTermCollection
        Dim lColl As New RefTermCollection(m_DataManager)
        For Each item As RefTerm In Me
            lColl.Add(item.GetClone)
        Next
		Return lColl
	End Function

#End Region

#End Region

#End Region

End Class
