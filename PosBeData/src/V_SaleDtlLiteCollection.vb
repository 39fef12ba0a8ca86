' Keeps a bindable list of V_SaleDtlLite items in step with the back-end service. Each load
' replaces the list's contents with items built from DTOs. Those DTOs come from the DataManager's
' EmitterDataService when one is set, and otherwise from a PosBeServiceClient taken from
' DataManager.DataService. Update sends the changed, inserted and pending-deleted items in one
' call, then merges the returned DTOs back by DtoGUID. Loads and Update read m_DataManager
' directly, so they need the DataManager constructor.
Imports GalriVik

Public Class V_SaleDtlLiteCollection
	Inherits BindingListView(Of V_SaleDtlLite)

	Private m_QueryHelper As PosCommon.V_SaleDtlLiteQueryHelper = New PosCommon.V_SaleDtlLiteQueryHelper()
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
	''' Rows added through the binding list's add-new path go through NewV_SaleDtlLite(True), so
	''' they get a fresh DtoGUID and defaults.
	''' </summary>
	Protected Overrides Function AddNewCore() As Object
		Return NewV_SaleDtlLite()
	End Function

	Public Function NewV_SaleDtlLite() As V_SaleDtlLite
		Return NewV_SaleDtlLite(True)
	End Function

	''' <summary>
	''' With LoadDefaults False, no DtoGUID is assigned here; the DTO loaded next supplies it.
	''' Loading and merging use this form. In both cases the item is linked to this list and
	''' appended.
	''' </summary>
	Public Function NewV_SaleDtlLite(ByVal LoadDefaults As Boolean) As V_SaleDtlLite
		Dim O As New V_SaleDtlLite()
		O.ParentList = Me
		If LoadDefaults Then
			O.DtoGUID = Guid.NewGuid
			O.LoadDefaults()
		End If
		Me.Add(O)
		Return O
	End Function


	Public ReadOnly Property Query() As PosCommon.V_SaleDtlLiteQueryHelper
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


		Dim results() As PosCommon.dtoV_SaleDtlLite = Nothing

		' An emitter service, when present, takes priority. Its result is turned into an array
		' with ToArray, while the client call already returns one.
		Dim service = m_DataManager.EmitterDataService
		If service IsNot Nothing Then
			results = service.GetV_SaleDtlLites(Me.Query.DataQuery, Me.m_DataManager.UserAuth).ToArray
		Else
            Using DataService As PosBeServiceClient = Me.m_DataManager.DataService
                results = DataService.GetV_SaleDtlLites(Me.Query.DataQuery, Me.m_DataManager.UserAuth)
            End Using
        End If

		For Each dto As PosCommon.dtoV_SaleDtlLite In results
			Me.NewV_SaleDtlLite(False).LoadDataFromDto(dto)
		Next
	End Sub

	''' <summary>
	''' Id arrives as Decimal. The emitter path passes it unchanged, but the client path converts it
	''' with Convert.ToInt32, which rounds halves to even: 7.5 becomes 8 and 6.5 becomes 6.
	''' </summary>
	Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)

		Me.ClearItems()


		Dim results() As PosCommon.dtoV_SaleDtlLite = Nothing

		Dim service = m_DataManager.EmitterDataService
		If service IsNot Nothing Then
			results = service.GetV_SaleDtlLiteWithDetails(Id, m_DataManager.UserAuth).ToArray
		Else
            Using DataService As PosBeServiceClient = Me.m_DataManager.DataService
                results = DataService.GetV_SaleDtlLiteWithDetails(Convert.ToInt32(Id), Me.m_DataManager.UserAuth)
            End Using
        End If

		For Each dto As PosCommon.dtoV_SaleDtlLite In results
			Me.NewV_SaleDtlLite(False).LoadDataFromDto(dto)
		Next
	End Sub


	Public Overrides Sub Update()

		' Changed or inserted items come first, then every item in DeletedItems, so one call
		' carries all pending work.
		Dim modifiedList As New List(Of PosCommon.dtoV_SaleDtlLite)
		modifiedList.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
		modifiedList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

		Dim results() As PosCommon.dtoV_SaleDtlLite = Nothing
		Dim service = m_DataManager.EmitterDataService
		If service IsNot Nothing Then
			results = service.UpdateV_SaleDtlLites(modifiedList.ToArray, m_DataManager.UserAuth).ToArray
		Else
            Dim DataService As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                results = DataService.UpdateV_SaleDtlLites(modifiedList.ToArray, m_DataManager.UserAuth)
            Finally
                DataService.Close()
            End Try
        End If
		MergeDtos(results)

	End Sub

	''' <summary>
	''' A DTO flagged IsDeleted removes its entry from DeletedItems, so the next Update does not
	''' send it again. Any other DTO refreshes the item with the same DtoGUID, or is added as a new
	''' item when none matches.
	''' </summary>
	Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_SaleDtlLite)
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
	''' If several items share the GUID, the first in list order is returned. With no match, an item
	''' without defaults is appended, ready for LoadDataFromDto.
	''' </summary>
	Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_SaleDtlLite

		Dim SubList As IEnumerable(Of V_SaleDtlLite) = (From s In Me Where s.DtoGUID = g Select s)

		Dim result As V_SaleDtlLite = Nothing
		If SubList IsNot Nothing AndAlso SubList.Count > 0 Then
			result = SubList(0)
		Else
			result = Me.NewV_SaleDtlLite(False)
		End If
		Return result

	End Function

	Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
		' The scan runs from the end and stops at the first hit, so only the last entry with that
		' GUID is removed.
		For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
			If Me.DeletedItems(i).DtoGUID = g Then
				Me.DeletedItems.RemoveAt(i)
				Exit Sub
			End If
		Next

	End Sub

    ''' <summary>
    ''' The clone shares the DataManager but gets its own query helper and an empty OrderbyField. It
    ''' holds clones of the current items only, not of DeletedItems.
    ''' </summary>
    Public Function GetClone() As V_SaleDtlLiteCollection

        Dim result As New V_SaleDtlLiteCollection(m_DataManager)

        For Each O In Me
            result.Add(O.GetClone)
        Next

        Return result

    End Function

End Class
