''' <summary>
''' Keeps a bindable list of V_SalesTaxBreakdownReport items in step with the PosBeServiceClient
''' data service reached through a DataManager. LoadDataUsingQuery replaces the contents with the
''' rows the service returns for the Query helper's DataQuery. Update sends changed, inserted and
''' deleted items back in one call, and MergeDtos then folds the returned DTOs in by DtoGUID. Items
''' are created through NewV_SalesTaxBreakdownReport, so each has ParentList set to this list. Only
''' rows made with defaults get a fresh GUID; loaded rows take theirs from the DTO.
''' </summary>
Public Class V_SalesTaxBreakdownReportCollection
	Inherits GalriVik.BindingListView(Of V_SalesTaxBreakdownReport)
	Private m_QueryHelper As New PosCommon.V_SalesTaxBreakdownReportQueryHelper
	Private m_OrderByField As String = ""
	Private m_DataManager As DataManager

	Public Sub New(dm As DataManager)
		m_DataManager = dm
	End Sub

	''' <summary>
	''' Leaves m_DataManager as Nothing, so LoadDataUsingQuery and Update have no service to call;
	''' use the other constructor before loading or saving.
	''' </summary>
	Public Sub New()
	End Sub

	Public ReadOnly Property DataManager As DataManager
		Get
			Return m_DataManager
		End Get
	End Property

	''' <summary>
	''' Runs when a bound control adds a row, so such rows get defaults and a new GUID.
	''' </summary>
	Protected Overrides Function AddNewCore() As Object
		Return NewV_SalesTaxBreakdownReport()
	End Function

	Public Function NewV_SalesTaxBreakdownReport() As V_SalesTaxBreakdownReport
		Return NewV_SalesTaxBreakdownReport(True)
	End Function


	''' <summary>
	''' With LoadDefaults False no GUID is assigned, so the caller must fill the item, as
	''' LoadDataFromDto does here. In both cases the item is added to the list before it is
	''' returned.
	''' </summary>
	Public Function NewV_SalesTaxBreakdownReport(LoadDefaults As Boolean) As V_SalesTaxBreakdownReport
		Dim retItem As New V_SalesTaxBreakdownReport
        retItem.ParentList = Me
		If LoadDefaults Then
			retItem.DtoGUID = Guid.NewGuid
			retItem.LoadDefaults()
		End If
		Me.Add(retItem)
		Return retItem
	End Function
	Public ReadOnly Property Query As PosCommon.V_SalesTaxBreakdownReportQueryHelper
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

	''' <summary>
	''' Clears first, so if the service call throws, the list stays empty. The client is closed in
	''' the Finally whether or not the call succeeds.
	''' </summary>
	Public Sub LoadDataUsingQuery()
		Me.ClearItems()
		Dim ws As PosBeServiceClient = m_DataManager.DataService
		Dim dtoList1() As PosCommon.dtoV_SalesTaxBreakdownReport
		Try
			dtoList1 = ws.GetV_SalesTaxBreakdownReports(Query.DataQuery, m_DataManager.UserAuth)
		Finally
			ws.Close()
		End Try

        Dim dtoList As PosCommon.dtoV_SalesTaxBreakdownReport()  = dtoList1
		For Each dto In dtoList
			Dim item As V_SalesTaxBreakdownReport = NewV_SalesTaxBreakdownReport(False)
			item.LoadDataFromDto(dto)
		Next
	End Sub

	''' <summary>
	''' Changed or inserted items and every entry in DeletedItems go in one batch. The returned DTOs
	''' are merged back so that service-side values reach the same objects.
	''' </summary>
	Public Overrides Sub Update()
        Dim list As New List(Of PosCommon.dtoV_SalesTaxBreakdownReport)
		list.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
		list.AddRange(From dBo In DeletedItems Select dBo.GetDto())


        Dim ws As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList1() As PosCommon.dtoV_SalesTaxBreakdownReport
        Try
            dtoList1 = ws.UpdateV_SalesTaxBreakdownReports(list.ToArray(), m_DataManager.UserAuth)
        Finally
            ws.Close()
        End Try

        Dim dtoList As PosCommon.dtoV_SalesTaxBreakdownReport()  = dtoList1
		MergeDtos(dtoList)
	End Sub

	''' <summary>
	''' Example: a returned DTO marked deleted drops the matching entry from DeletedItems. One with
	''' a GUID not in the list is appended as a new item, and any other reloads the existing item.
	''' </summary>
	Public Sub MergeDtos(dtoList As PosCommon.dtoV_SalesTaxBreakdownReport())
		For Each dto In dtoList
			Dim i As PosCommon.dtoV_SalesTaxBreakdownReport = dto

			If i.IsDeleted Then
				RemoveDeletedItemFromCollectionByGUID(i.DtoGUID)
			Else
				Dim member As V_SalesTaxBreakdownReport = GetMatchingOrNewMemberByGUID(i.DtoGUID)
				member.LoadDataFromDto(dto)
			End If
Next
	End Sub

	''' <summary>
	''' When several items share the GUID, the first in list order wins. Count runs the query once,
	''' and x(0) runs it again.
	''' </summary>
	Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_SalesTaxBreakdownReport
		Dim retItem As V_SalesTaxBreakdownReport = Nothing
		Dim x = (From s In (From s1 In Me Where s1.DtoGUID = g) Select s)
		If x IsNot Nothing AndAlso x.Count > 0 Then
			retItem = x(0)
		Else
			retItem = NewV_SalesTaxBreakdownReport(False)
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
	''' The copy shares the same DataManager and holds item.GetClone results in the same order. Only
	''' enumerated items are copied; DeletedItems is not carried over.
	''' </summary>
	Public Function GetClone() As V_SalesTaxBreakdownReportCollection
		Dim cloneList As V_SalesTaxBreakdownReportCollection
		cloneList = New V_SalesTaxBreakdownReportCollection(m_DataManager)
		For Each item As V_SalesTaxBreakdownReport In Me
			cloneList.Add(item.GetClone)
		Next
		Return cloneList
	End Function
End Class
