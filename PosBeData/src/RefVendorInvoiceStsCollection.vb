' Keeps a bindable list of RefVendorInvoiceSts items in step with a data service. It fills the
' list from query or detail results and pushes edits through Update. The DTOs that come back are
' merged in by DtoGUID, so each item's GUID is how server results find their item.
Option Explicit On

Imports PosCommon
Imports GalriVik

Public Class RefVendorInvoiceStsCollection
Inherits BindingListView(Of RefVendorInvoiceSts)
	Sub New(dm As DataManager)
		MyBase.New()
		m_DataManager = dm
	End Sub
	''' <summary>
	''' Leaves m_DataManager as Nothing, so loading or updating from this instance fails when it
	''' reaches the DataManager.
	''' </summary>
	Sub New()
		MyBase.New()
	End Sub
	Private m_QueryHelper As New RefVendorInvoiceStsQueryHelper
	Private m_OrderByField As String = ""
	Private m_DataManager As DataManager
	Public ReadOnly Property DataManager() As DataManager
		Get
			Return m_DataManager
		End Get
	End Property
	''' <summary>
	''' Rows the binding list creates get a fresh DtoGUID and default values.
	''' </summary>
	Protected Overrides Function AddNewCore() As Object
		Return NewRefVendorInvoiceSts()
	End Function
	Public Function NewRefVendorInvoiceSts() As RefVendorInvoiceSts
		Return NewRefVendorInvoiceSts(True)
	End Function
	Public Function NewRefVendorInvoiceSts(LoadDefaults As Boolean) As RefVendorInvoiceSts
		Dim result As New RefVendorInvoiceSts()
		result.ParentList = Me
		If LoadDefaults Then
			result.DtoGUID = Guid.NewGuid()
			result.LoadDefaults()
		End If
		Me.Add(result)
		Return result
	End Function
	Public ReadOnly Property Query As RefVendorInvoiceStsQueryHelper
		Get
			Return m_QueryHelper
		End Get
	End Property
	Public Property OrderbyField As String
		Get
			Return m_OrderByField
		End Get
		Set(ByVal value As String)
			m_OrderByField = value
		End Set
	End Property
	Public Sub LoadDataUsingQuery()
		MyBase.ClearItems()
		Dim proxy As EmitterDataService = m_DataManager.EmitterDataService
		If proxy IsNot Nothing Then
			For Each dto As dtoRefVendorInvoiceSts In proxy.GetRefVendorInvoiceStss(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray()
				NewRefVendorInvoiceSts(False).LoadDataFromDto(dto)
			Next
		Else
			Dim dc As PosBeServiceClient = m_DataManager.DataService
			Try
    			For Each dto As dtoRefVendorInvoiceSts In dc.GetRefVendorInvoiceStss(Me.Query.DataQuery, m_DataManager.UserAuth)
    				NewRefVendorInvoiceSts(False).LoadDataFromDto(dto)
    			Next
			Finally
			    dc.Close()
			End Try
		End If
	End Sub
	''' <summary>
	''' CInt throws if Id is not numeric text. Unlike LoadDataUsingQuery, this always goes through
	''' the service client and never through the EmitterDataService.
	''' </summary>
	Public Overrides Sub LoadDataWithDetails(Id As String)
		MyBase.ClearItems()
		Dim dc As PosBeServiceClient = m_DataManager.DataService
		Try
    		For Each dto As dtoRefVendorInvoiceSts In dc.GetRefVendorInvoiceStsWithDetails(CInt(Id), m_DataManager.UserAuth)
    			NewRefVendorInvoiceSts(False).LoadDataFromDto(dto)
    		Next
		Finally
		    dc.Close()
		End Try
	End Sub
	Public Overrides Sub Update()
		Dim dtoList As New List(Of dtoRefVendorInvoiceSts)()
		' Unchanged items are skipped. The deleted items' DTOs go in the same batch, so one call
		' both saves and deletes.
		dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
		dtoList.AddRange(From dBo In MyBase.DeletedItems Select dBo.GetDto())
		Dim proxy As EmitterDataService = m_DataManager.EmitterDataService
		Dim updateResultDtos As dtoRefVendorInvoiceSts() = Nothing
		If proxy IsNot Nothing Then
			updateResultDtos = proxy.UpdateRefVendorInvoiceStss(dtoList.ToArray, m_DataManager.UserAuth).ToArray()
		Else
			Dim dc As PosBeServiceClient = m_DataManager.DataService
			Try
			    updateResultDtos = dc.UpdateRefVendorInvoiceStss(dtoList.ToArray, m_DataManager.UserAuth)
			Finally
			    dc.Close()
			End Try
		End If
		MergeDtos(updateResultDtos)
	End Sub
	''' <summary>
	''' A deleted result only clears its entry from DeletedItems. Every other result updates the
	''' matching item, or a new one added to the list.
	''' </summary>
	Public Sub MergeDtos(dtoList() As dtoRefVendorInvoiceSts)
		For Each dto As dtoRefVendorInvoiceSts In dtoList
			With dto
				If .IsDeleted Then
					RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
				Else
					GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
				End If
			End With
		Next
	End Sub
	Public Function GetMatchingOrNewMemberByGUID(g As Guid) As RefVendorInvoiceSts
		Dim result As RefVendorInvoiceSts = Nothing
		Dim q = From s In Me Where s.DtoGUID = g Select s
		' The first match wins if several items share a GUID.
		If q IsNot Nothing AndAlso q.Count > 0 Then
			result = q(0)
		Else
			result = NewRefVendorInvoiceSts(False)
		End If
		Return result
	End Function
	Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
		' Walks backwards and stops after the first removal from the end.
		For i As Integer = MyBase.DeletedItems.Count - 1 To 0 Step -1
			If MyBase.DeletedItems(i).DtoGUID = g Then
				MyBase.DeletedItems.RemoveAt(i)
				Exit For
			End If
		Next
	End Sub
	''' <summary>
	''' Each item is copied with its own GetClone. Entries in DeletedItems stay only in the source.
	''' </summary>
	Public Function GetClone() As RefVendorInvoiceStsCollection
		Dim result As New RefVendorInvoiceStsCollection(m_DataManager)
		For Each item As RefVendorInvoiceSts In Me
			result.Add(item.GetClone)
		Next
		Return result
	End Function
End Class
