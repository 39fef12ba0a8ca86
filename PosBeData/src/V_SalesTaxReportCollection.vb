''' <summary>
''' Keeps a bindable list of V_SalesTaxReport items loaded from and saved to a data service through
''' a DataManager. Loading and saving both prefer the DataManager's EmitterDataService when it is
''' set, and otherwise fall back to a PosBeServiceClient. LoadDataUsingQuery replaces the contents
''' with rows matching the Query helper's DataQuery. Update sends changed, inserted and deleted
''' items in one call and merges the returned DTOs by DtoGUID. New items always come from
''' NewV_SalesTaxReport, which links them to this list through ParentList.
''' </summary>
Public Class V_SalesTaxReportCollection
	Inherits GalriVik.BindingListView(Of V_SalesTaxReport)
	Private m_QueryHelper As New PosCommon.V_SalesTaxReportQueryHelper
	Private m_OrderByField As String = ""
	Private m_DataManager As DataManager

	Public Sub New(dm As DataManager)
		m_DataManager = dm
	End Sub

	''' <summary>
	''' With no DataManager, the loading and saving methods cannot reach either service, so create
	''' the list with the other constructor before calling them.
	''' </summary>
	Public Sub New()
	End Sub

	Public ReadOnly Property DataManager As DataManager
		Get
			Return m_DataManager
		End Get
	End Property

	''' <summary>
	''' Rows added through data binding get defaults and a fresh GUID via the parameterless
	''' overload.
	''' </summary>
	Protected Overrides Function AddNewCore() As Object
		Return NewV_SalesTaxReport()
	End Function

	Public Function NewV_SalesTaxReport() As V_SalesTaxReport
		Return NewV_SalesTaxReport(True)
	End Function


	''' <summary>
	''' When LoadDefaults is False the GUID stays unassigned until LoadDataFromDto supplies it. The
	''' item is in the list before the method returns.
	''' </summary>
	Public Function NewV_SalesTaxReport(LoadDefaults As Boolean) As V_SalesTaxReport
		Dim retItem As New V_SalesTaxReport
        retItem.ParentList = Me
		If LoadDefaults Then
			retItem.DtoGUID = Guid.NewGuid
			retItem.LoadDefaults()
		End If
		Me.Add(retItem)
		Return retItem
	End Function
	Public ReadOnly Property Query As PosCommon.V_SalesTaxReportQueryHelper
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
		' Clearing happens before the fetch, so a failed call leaves the list empty.
		Me.ClearItems()
		Dim emitterWS As EmitterDataService = m_DataManager.EmitterDataService
		Dim dtoList1() As PosCommon.dtoV_SalesTaxReport
		' The emitter result is converted with ToArray to match the array type the fallback
		' returns. Only the PosBeServiceClient is closed, in a Finally, so it closes even when the
		' call throws.
		If emitterWS IsNot Nothing Then
			dtoList1 = emitterWS.GetV_SalesTaxReports(Query.DataQuery, m_DataManager.UserAuth).ToArray
		Else
			Dim ws As PosBeServiceClient = m_DataManager.DataService
			Try
			    dtoList1 = ws.GetV_SalesTaxReports(Query.DataQuery, m_DataManager.UserAuth)
			Finally
			    ws.Close()
			End Try
		End If

        Dim dtoList As PosCommon.dtoV_SalesTaxReport()  = dtoList1
		For Each dto In dtoList
			Dim item As V_SalesTaxReport = NewV_SalesTaxReport(False)
			item.LoadDataFromDto(dto)
		Next
	End Sub

	Public Overrides Sub Update()
        Dim list As New List(Of PosCommon.dtoV_SalesTaxReport)
		' Every DeletedItems entry is sent alongside changed or inserted items, so the service
		' sees deletions in the same batch.
		list.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
		list.AddRange(From dBo In DeletedItems Select dBo.GetDto())


        Dim emitterWS As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList1() As PosCommon.dtoV_SalesTaxReport
        ' The same service choice as loading applies. Whichever path answers, its DTOs go through
        ' MergeDtos so service-side values land on the existing items.
        If emitterWS IsNot Nothing Then
            dtoList1 = emitterWS.UpdateV_SalesTaxReports(list.ToArray(), m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList1 = ws.UpdateV_SalesTaxReports(list.ToArray(), m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If

        Dim dtoList As PosCommon.dtoV_SalesTaxReport()  = dtoList1
		MergeDtos(dtoList)
	End Sub

	''' <summary>
	''' Deleted DTOs only clear the tracking entry in DeletedItems. Other DTOs update the item with
	''' the same GUID, or append a new one when none matches.
	''' </summary>
	Public Sub MergeDtos(dtoList As PosCommon.dtoV_SalesTaxReport())
		For Each dto In dtoList
			Dim i As PosCommon.dtoV_SalesTaxReport = dto

			If i.IsDeleted Then
				RemoveDeletedItemFromCollectionByGUID(i.DtoGUID)
			Else
				Dim member As V_SalesTaxReport = GetMatchingOrNewMemberByGUID(i.DtoGUID)
				member.LoadDataFromDto(dto)
			End If
Next
	End Sub

	''' <summary>
	''' Example: with two items sharing GUID g, the one earlier in the list is returned. With none,
	''' a new item without defaults is added and returned.
	''' </summary>
	Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_SalesTaxReport
		Dim retItem As V_SalesTaxReport = Nothing
		Dim x = (From s In (From s1 In Me Where s1.DtoGUID = g) Select s)
		If x IsNot Nothing AndAlso x.Count > 0 Then
			retItem = x(0)
		Else
			retItem = NewV_SalesTaxReport(False)
		End If
		Return retItem
	End Function
	Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
		'Check if in delete list
		For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
			If DeletedItems(i).DtoGUID = g Then
				DeletedItems.RemoveAt(i)
				Exit For
			End If
		Next
	End Sub


	''' <summary>
	''' Each item is copied with its own GetClone into a list sharing this DataManager; DeletedItems
	''' is not copied.
	''' </summary>
	Public Function GetClone() As V_SalesTaxReportCollection
		Dim cloneList As V_SalesTaxReportCollection
		cloneList = New V_SalesTaxReportCollection(m_DataManager)
		For Each item As V_SalesTaxReport In Me
			cloneList.Add(item.GetClone)
		Next
		Return cloneList
	End Function
End Class
