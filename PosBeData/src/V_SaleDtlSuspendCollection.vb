' Keeps a bindable list of V_SaleDtlSuspend items in step with the back-end, using a
' PosBeServiceClient from DataManager.DataService. The list either stands alone with its own
' DataManager or is owned by a V_Sale_Suspend. Each load replaces the list's contents with items
' built from service DTOs. Update sends changed, inserted and pending-deleted items in one call
' and merges the returned DTOs back by DtoGUID. Every service call resolves the DataManager
' through the property, so a parent-owned list uses its parent's list's DataManager.
Imports GalriVik

Public Class V_SaleDtlSuspendCollection
	Inherits BindingListView(Of V_SaleDtlSuspend)

	Private m_QueryHelper As PosCommon.V_SaleDtlSuspendQueryHelper = New PosCommon.V_SaleDtlSuspendQueryHelper()
	Private m_OrderByField As String = ""
	Private m_DataManager As DataManager

	Private m_ParentV_Sale_Suspend As V_Sale_Suspend


	Public Sub New(ByVal dm As DataManager)
		m_DataManager = dm
	End Sub

	Public Sub New(ByVal parentO As V_Sale_Suspend)
		m_ParentV_Sale_Suspend = parentO
	End Sub

	Public Sub New()
	End Sub

	Public ReadOnly Property DataManager() As DataManager
		Get
			' For a list built with the parent constructor, m_DataManager is Nothing, so the
			' parent's ParentList supplies it. The parameterless constructor sets neither field.
			If m_DataManager Is Nothing Then Return m_ParentV_Sale_Suspend.ParentList.DataManager
			Return m_DataManager
		End Get
	End Property


	''' <summary>
	''' Binding-driven adds get a fresh DtoGUID and defaults through NewV_SaleDtlSuspend(True).
	''' </summary>
	Protected Overrides Function AddNewCore() As Object
		Return NewV_SaleDtlSuspend()
	End Function

	Public Function NewV_SaleDtlSuspend() As V_SaleDtlSuspend
		Return NewV_SaleDtlSuspend(True)
	End Function

	''' <summary>
	''' Without defaults, no DtoGUID is assigned here; the DTO loaded next provides it.
	''' </summary>
	Public Function NewV_SaleDtlSuspend(ByVal LoadDefaults As Boolean) As V_SaleDtlSuspend
		Dim O As New V_SaleDtlSuspend()
		O.ParentList = Me
		If LoadDefaults Then
			O.DtoGUID = Guid.NewGuid
			O.LoadDefaults()
		End If
		Me.Add(O)
		Return O
	End Function


	Public ReadOnly Property Query() As PosCommon.V_SaleDtlSuspendQueryHelper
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


		' Only the client service is used here, and the DTO loop runs inside the Using block,
		' before the client is disposed.
		Using DataService As PosBeServiceClient = Me.DataManager.DataService
			Dim results() As PosCommon.dtoV_SaleDtlSuspend = DataService.GetV_SaleDtlSuspends(Me.Query.DataQuery, Me.DataManager.UserAuth)

			For Each dto As PosCommon.dtoV_SaleDtlSuspend In results
				Me.NewV_SaleDtlSuspend(False).LoadDataFromDto(dto)
			Next
		End Using
	End Sub

	Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)

		Me.ClearItems()


		Using DataService As PosBeServiceClient = Me.DataManager.DataService
			' Convert.ToInt32 rounds halves to even: an Id of 4.5 becomes 4 and 5.5 becomes 6.
			Dim results() As PosCommon.dtoV_SaleDtlSuspend = DataService.GetV_SaleDtlSuspendWithDetails(Convert.ToInt32(Id), Me.DataManager.UserAuth)

			For Each dto As PosCommon.dtoV_SaleDtlSuspend In results
				Me.NewV_SaleDtlSuspend(False).LoadDataFromDto(dto)
			Next
		End Using
	End Sub


	Public Overrides Sub Update()

		Dim modifiedList As New List(Of PosCommon.dtoV_SaleDtlSuspend)
		' Changed or inserted items go first, then all pending deletions, in one call.
		modifiedList.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
		modifiedList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

		Dim results() As PosCommon.dtoV_SaleDtlSuspend
		' Closing in Finally closes the client even when the update throws. In that case the
		' exception propagates and MergeDtos is skipped.
		Dim DataService As PosBeServiceClient = Me.DataManager.DataService
		Try
		    results = DataService.UpdateV_SaleDtlSuspends(modifiedList.ToArray, DataManager.UserAuth)
		Finally
		    DataService.Close()
		End Try
		MergeDtos(results)

	End Sub

	''' <summary>
	''' Deleted DTOs drop their entry from DeletedItems. Every other DTO refreshes the item with the
	''' same DtoGUID, or a newly appended one.
	''' </summary>
	Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_SaleDtlSuspend)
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
	''' The first match in list order wins. With no match, a defaults-free item is appended for the
	''' caller to load.
	''' </summary>
	Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_SaleDtlSuspend

		Dim SubList As IEnumerable(Of V_SaleDtlSuspend) = (From s In Me Where s.DtoGUID = g Select s)

		Dim result As V_SaleDtlSuspend = Nothing
		If SubList IsNot Nothing AndAlso SubList.Count > 0 Then
			result = SubList(0)
		Else
			result = Me.NewV_SaleDtlSuspend(False)
		End If
		Return result

	End Function

	Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
		' The backward scan stops at the first hit, so only the last entry with that GUID is
		' removed.
		For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
			If Me.DeletedItems(i).DtoGUID = g Then
				Me.DeletedItems.RemoveAt(i)
				Exit Sub
			End If
		Next

	End Sub

    Public Function GetClone() As V_SaleDtlSuspendCollection

        ' The copy gets m_DataManager and the parent link (so a clone of a parent-owned list still
        ' finds its DataManager), a fresh query helper and an empty order field.
        Dim result As New V_SaleDtlSuspendCollection(m_DataManager)
        result.m_ParentV_Sale_Suspend = m_ParentV_Sale_Suspend

        For Each O In Me
            result.Add(O.GetClone)
        Next

        Return result

    End Function

End Class
