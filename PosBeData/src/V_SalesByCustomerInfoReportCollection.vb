' Keeps a bindable list of V_SalesByCustomerInfoReport items in step with the back-end, using a
' PosBeServiceClient from the DataManager given to the constructor. LoadDataUsingQuery replaces
' the list's contents with items built from the DTOs returned for the Query helper's DataQuery.
' Update sends changed, inserted and pending-deleted items in one call. It then merges the
' returned DTOs back, matching existing items by DtoGUID and appending new ones.
Imports GalriVik

Public Class V_SalesByCustomerInfoReportCollection
	Inherits BindingListView(Of V_SalesByCustomerInfoReport)

	Private m_QueryHelper As PosCommon.V_SalesByCustomerInfoReportQueryHelper = New PosCommon.V_SalesByCustomerInfoReportQueryHelper()
	Private m_OrderByField As String = ""
	Private m_DataManager As DataManager


	Public Sub New(ByVal dm As DataManager)
		m_DataManager = dm
	End Sub

	Public Sub New()
	End Sub

	Public ReadOnly Property DataManager() As DataManager
		Get
			Return m_DataManager
		End Get
	End Property


	''' <summary>
	''' Binding-driven adds go through NewV_SalesByCustomerInfoReport(True), so they get a fresh
	''' DtoGUID and defaults.
	''' </summary>
	Protected Overrides Function AddNewCore() As Object
		Return NewV_SalesByCustomerInfoReport()
	End Function

	Public Function NewV_SalesByCustomerInfoReport() As V_SalesByCustomerInfoReport
		Return NewV_SalesByCustomerInfoReport(True)
	End Function

	''' <summary>
	''' Loading passes False, leaving the DtoGUID to the DTO. Either way the item is linked to this
	''' list and appended.
	''' </summary>
	Public Function NewV_SalesByCustomerInfoReport(ByVal LoadDefaults As Boolean) As V_SalesByCustomerInfoReport
		Dim O As New V_SalesByCustomerInfoReport()
		O.ParentList = Me
		If LoadDefaults Then
			O.DtoGUID = Guid.NewGuid
			O.LoadDefaults()
		End If
		Me.Add(O)
		Return O
	End Function


	Public ReadOnly Property Query() As PosCommon.V_SalesByCustomerInfoReportQueryHelper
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

		Me.ClearItems()


		' The DTO loop runs inside the Using block, so the client is disposed only after every
		' item is built.
		Using DataService As PosBeServiceClient = Me.m_DataManager.DataService
			Dim results() As PosCommon.dtoV_SalesByCustomerInfoReport = DataService.GetV_SalesByCustomerInfoReports(Me.Query.DataQuery, Me.m_DataManager.UserAuth)

			For Each dto As PosCommon.dtoV_SalesByCustomerInfoReport In results
				Me.NewV_SalesByCustomerInfoReport(False).LoadDataFromDto(dto)
			Next
		End Using
	End Sub


	Public Overrides Sub Update()

		Dim modifiedList As New List(Of PosCommon.dtoV_SalesByCustomerInfoReport)
		' Changed or inserted items go first, then every entry in DeletedItems.
		modifiedList.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
		modifiedList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

		Dim results() As PosCommon.dtoV_SalesByCustomerInfoReport
		' The client is closed in Finally, so it is closed even when the call throws, and
		' MergeDtos then does not run.
		Dim DataService As PosBeServiceClient = Me.m_DataManager.DataService
		Try
		    results = DataService.UpdateV_SalesByCustomerInfoReports(modifiedList.ToArray, m_DataManager.UserAuth)
		Finally
		    DataService.Close()
		End Try
		MergeDtos(results)

	End Sub

	''' <summary>
	''' Deleted DTOs clear their entry from DeletedItems so they are not resent. Other DTOs refresh
	''' the item with the matching DtoGUID, or one appended for it.
	''' </summary>
	Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_SalesByCustomerInfoReport)
		' Update or insert items from the DTO list
		For Each dto In dtoList
			With dto
				If .IsDeleted Then
					RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
				Else
					GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
				End If
			End With
		Next

	End Sub

	''' <summary>
	''' The first match in list order wins. No match appends an item without defaults.
	''' </summary>
	Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_SalesByCustomerInfoReport

		Dim SubList As IEnumerable(Of V_SalesByCustomerInfoReport) = (From s In Me Where s.DtoGUID = g Select s)

		Dim result As V_SalesByCustomerInfoReport = Nothing
		If SubList IsNot Nothing AndAlso SubList.Count > 0 Then
			result = SubList(0)
		Else
			result = Me.NewV_SalesByCustomerInfoReport(False)
		End If
		Return result

	End Function

	Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
		' Scanning backward and exiting on the first hit removes only the last entry with that
		' GUID.
		For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
			If Me.DeletedItems(i).DtoGUID = g Then
				Me.DeletedItems.RemoveAt(i)
				Exit Sub
			End If
		Next

	End Sub

    ''' <summary>
    ''' The clone shares the DataManager, gets a fresh query helper and holds clones of the current
    ''' items only.
    ''' </summary>
    Public Function GetClone() As V_SalesByCustomerInfoReportCollection

        Dim result As New V_SalesByCustomerInfoReportCollection(m_DataManager)

        For Each O In Me
            result.Add(O.GetClone)
        Next

        Return result

    End Function

End Class
