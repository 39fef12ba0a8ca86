''' <summary>
''' Keeps a bindable list of V_SalesTaxTotalReport items synchronised with a data service through a
''' DataManager. Both LoadDataUsingQuery and Update use the EmitterDataService when the DataManager
''' supplies one, and otherwise open a PosBeServiceClient and close it afterwards. Loading replaces
''' the contents with rows matching the Query helper's DataQuery. Saving sends changed, inserted and
''' deleted items together, then MergeDtos reconciles the returned DTOs by DtoGUID.
''' NewV_SalesTaxTotalReport is the single place items are built, and it sets ParentList to this
''' list.
''' </summary>
Public Class V_SalesTaxTotalReportCollection
	Inherits GalriVik.BindingListView(Of V_SalesTaxTotalReport)
	Private m_QueryHelper As New PosCommon.V_SalesTaxTotalReportQueryHelper
	Private m_OrderByField As String = ""
	Private m_DataManager As DataManager

	''' <summary>
	''' The DataManager given here supplies both service choices and the UserAuth passed on every
	''' call.
	''' </summary>
	Public Sub New(dm As DataManager)
		m_DataManager = dm
	End Sub

	''' <summary>
	''' m_DataManager stays Nothing here, so service calls need a list built with the other
	''' constructor.
	''' </summary>
	Public Sub New()
	End Sub

	Public ReadOnly Property DataManager As DataManager
		Get
			Return m_DataManager
		End Get
	End Property

	''' <summary>
	''' A binding-driven add goes through the defaults path, so the row gets a fresh GUID and
	''' LoadDefaults values.
	''' </summary>
	Protected Overrides Function AddNewCore() As Object
		Return NewV_SalesTaxTotalReport()
	End Function

	Public Function NewV_SalesTaxTotalReport() As V_SalesTaxTotalReport
		Return NewV_SalesTaxTotalReport(True)
	End Function


	''' <summary>
	''' False skips the GUID and defaults for rows that LoadDataFromDto will fill. Either way the
	''' item is added before it is returned.
	''' </summary>
	Public Function NewV_SalesTaxTotalReport(LoadDefaults As Boolean) As V_SalesTaxTotalReport
		Dim retItem As New V_SalesTaxTotalReport
        retItem.ParentList = Me
		If LoadDefaults Then
			retItem.DtoGUID = Guid.NewGuid
			retItem.LoadDefaults()
		End If
		Me.Add(retItem)
		Return retItem
	End Function
	Public ReadOnly Property Query As PosCommon.V_SalesTaxTotalReportQueryHelper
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
		' Emptying the list first means a thrown service error leaves it empty rather than holding
		' stale rows.
		Me.ClearItems()
		Dim emitterWS As EmitterDataService = m_DataManager.EmitterDataService
		Dim dtoList1() As PosCommon.dtoV_SalesTaxTotalReport
		' The emitter path's result is turned into an array with ToArray. Only the fallback client
		' needs closing, which the Finally does even on failure.
		If emitterWS IsNot Nothing Then
			dtoList1 = emitterWS.GetV_SalesTaxTotalReports(Query.DataQuery, m_DataManager.UserAuth).ToArray
		Else
			Dim ws As PosBeServiceClient = m_DataManager.DataService
			Try
			    dtoList1 = ws.GetV_SalesTaxTotalReports(Query.DataQuery, m_DataManager.UserAuth)
			Finally
			    ws.Close()
			End Try
		End If

        Dim dtoList As PosCommon.dtoV_SalesTaxTotalReport()  = dtoList1
		For Each dto In dtoList
			Dim item As V_SalesTaxTotalReport = NewV_SalesTaxTotalReport(False)
			item.LoadDataFromDto(dto)
		Next
	End Sub

	Public Overrides Sub Update()
        Dim list As New List(Of PosCommon.dtoV_SalesTaxTotalReport)
		' The Or here evaluates both flags; an item is sent if either is set. All DeletedItems
		' entries follow in the same batch.
		list.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
		list.AddRange(From dBo In DeletedItems Select dBo.GetDto())


        Dim emitterWS As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList1() As PosCommon.dtoV_SalesTaxTotalReport
        ' This follows the same service choice as loading. The returned DTOs are merged so the
        ' service's values land on the existing items.
        If emitterWS IsNot Nothing Then
            dtoList1 = emitterWS.UpdateV_SalesTaxTotalReports(list.ToArray(), m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList1 = ws.UpdateV_SalesTaxTotalReports(list.ToArray(), m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If

        Dim dtoList As PosCommon.dtoV_SalesTaxTotalReport()  = dtoList1
		MergeDtos(dtoList)
	End Sub

	''' <summary>
	''' Example: a DTO with IsDeleted set removes the tracking entry with its GUID. An unknown GUID
	''' adds a new item, and a known one reloads that item in place.
	''' </summary>
	Public Sub MergeDtos(dtoList As PosCommon.dtoV_SalesTaxTotalReport())
		For Each dto In dtoList
			Dim i As PosCommon.dtoV_SalesTaxTotalReport = dto

			If i.IsDeleted Then
				RemoveDeletedItemFromCollectionByGUID(i.DtoGUID)
			Else
				Dim member As V_SalesTaxTotalReport = GetMatchingOrNewMemberByGUID(i.DtoGUID)
				member.LoadDataFromDto(dto)
			End If
Next
	End Sub

	''' <summary>
	''' Among duplicates, the first item in list order is returned. If no item matches, a new
	''' defaults-free item is appended and returned for the caller to load.
	''' </summary>
	Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_SalesTaxTotalReport
		Dim retItem As V_SalesTaxTotalReport = Nothing
		Dim x = (From s In (From s1 In Me Where s1.DtoGUID = g) Select s)
		If x IsNot Nothing AndAlso x.Count > 0 Then
			retItem = x(0)
		Else
			retItem = NewV_SalesTaxTotalReport(False)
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
	''' Builds the copy with the same DataManager and adds item.GetClone for each item in order;
	''' DeletedItems is left out.
	''' </summary>
	Public Function GetClone() As V_SalesTaxTotalReportCollection
		Dim cloneList As V_SalesTaxTotalReportCollection
		cloneList = New V_SalesTaxTotalReportCollection(m_DataManager)
		For Each item As V_SalesTaxTotalReport In Me
			cloneList.Add(item.GetClone)
		Next
		Return cloneList
	End Function
End Class
