' Keeps a bindable list of customer groups that is filled from, and saved back to, a back-end data
' service reached through the DataManager. Loading clears the list, fetches dtos from the
' DataManager's in-process EmitterDataService when it has one, or else from a PosBeServiceClient,
' and turns each dto into a new item. Update sends changed, inserted and pending-deleted items as
' one batch, then MergeDtos matches the returned dtos back to items by DtoGUID. Every call uses
' the DataManager given to the constructor, so a list built with the parameterless constructor
' cannot load or save.
Imports PosCommon
Imports GalriVik

Public Class CustGroupCollection
	Inherits GalriVik.BindingListView(Of CustGroup)


	''' <summary>
	''' Each list gets its own query helper, and LoadDataUsingQuery sends its DataQuery, so criteria
	''' must be set on Query before loading.
	''' </summary>
	Private m_QueryHelper As New CustGroupQueryHelper
	Private m_OrderByField As String = ""
	Private m_DataManager As DataManager

	Public Sub New(dm As DataManager)
		m_DataManager = dm
	End Sub
	Public Sub New()

	End Sub

	ReadOnly Property DataManager() As DataManager
		Get
			Return m_DataManager
		End Get
	End Property
	''' <summary>
	''' Rows added through binding take the defaults path, so each gets a new DtoGUID and default
	''' values.
	''' </summary>
	Protected Overrides Function AddNewCore() As Object
		Return NewCustGroup()
	End Function
	''' <summary>
	''' Add New CustGroup object to list
	''' </summary>
	Public Function NewCustGroup() As CustGroup
		Return NewCustGroup(True)
	End Function
	''' <summary>
	''' With LoadDefaults False the item gets no new GUID and no defaults, because the load and
	''' merge paths fill it from a dto right afterwards; ParentList is set before Add so the item is
	''' already linked to this list when it joins.
	''' </summary>
	Public Function NewCustGroup(LoadDefaults As Boolean) As CustGroup
		Dim o As New CustGroup With {.ParentList = Me}
		If (LoadDefaults) Then
			o.DtoGUID = System.Guid.NewGuid
			o.LoadDefaults()
		End If

		Me.Add(o)
		Return o
	End Function

  ''' <summary>
	''' Query helper for calling the LoadDataUsingQuery function
	''' </summary>
	Public ReadOnly Property Query As CustGroupQueryHelper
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
	''' Load list of CustGroup using the Query helper
	''' </summary>
  Public Sub LoadDataUsingQuery()

    ' Current items are dropped first, so a load replaces the list rather than appending to it.
    Me.ClearItems()

		Dim eds As EmitterDataService = m_DataManager.EmitterDataService
		Dim objs() As dtoCustGroup
		' The in-process service returns a sequence, hence ToArray, while the client returns an
		' array; the client is closed on success and aborted on failure, and the exception is then
		' rethrown.
		If eds IsNot Nothing Then
			objs = eds.GetCustGroups(Query.DataQuery, m_DataManager.UserAuth).ToArray
		Else
			Dim client As PosBeServiceClient = m_DataManager.DataService
			Try
				objs = client.GetCustGroups(Query.DataQuery, m_DataManager.UserAuth)
				client.Close()
			Catch
				client.Abort()
				Throw
			End Try
		End If
    For Each dto In objs
      Me.NewCustGroup(LoadDefaults:=False).LoadDataFromDto(dto)
    Next


  End Sub

	Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)

		Me.ClearItems()

		Dim eds As EmitterDataService = m_DataManager.EmitterDataService
		Dim objs() As dtoCustGroup
		If eds IsNot Nothing Then
			objs = eds.GetCustGroupWithDetails(Id, m_DataManager.UserAuth).ToArray
		Else
			Dim client As PosBeServiceClient = m_DataManager.DataService
			Try
				' CInt rounds half to even and throws OverflowException outside Int32 range, so Id
				' 7.5 becomes 8 and 6.5 becomes 6; the in-process path gets the Decimal unchanged.
				objs = client.GetCustGroupWithDetails(CInt(Id), m_DataManager.UserAuth)
				client.Close()
			Catch
				client.Abort()
				Throw
			End Try
		End If
		For Each dto In objs
			Me.NewCustGroup(LoadDefaults:=False).LoadDataFromDto(dto)
		Next


	End Sub

	Public Overrides Sub Update()
    Dim dtos As New List(Of dtoCustGroup)
		' Or does not short-circuit, so both flags are read for each item; with 2 edited rows, 1
		' new row and 1 pending deletion the batch holds 4 dtos.
		dtos.AddRange(Me.Where(Function(s) s.HasChanges Or s.IsInserted).Select(Function(s) s.GetDto()))
    dtos.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto()))

		Dim eds As EmitterDataService = m_DataManager.EmitterDataService
		Dim updDtos() As dtoCustGroup
		If eds IsNot Nothing Then
			updDtos = eds.UpdateCustGroups(dtos.ToArray, m_DataManager.UserAuth).ToArray
		Else
			Dim client As PosBeServiceClient = m_DataManager.DataService
			Try
				updDtos = client.UpdateCustGroups(dtos.ToArray, m_DataManager.UserAuth)
				client.Close()
			Catch
				client.Abort()
				Throw
			End Try
		End If

    MergeDtos(updDtos)
  End Sub
	Public Sub MergeDtos(ByVal dtoList As dtoCustGroup())

		' A dto flagged deleted only clears the matching pending deletion; any other dto refreshes
		' the item with its GUID, or is appended as a new item when none matches.
		For Each dto In dtoList
			With dto
				If .IsDeleted Then
					RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
				Else
					Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
				End If
			End With
		Next

	End Sub

	Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As CustGroup

		Dim d As CustGroup = Nothing
		' Indexing the query takes the first match, so if GUIDs are duplicated only the earliest
		' item is refreshed.
		Dim res = From s In Me Where s.DtoGUID = g Select s

		If (res IsNot Nothing) AndAlso (res.Count > 0) Then
			d = res(0)
		Else
			'Didn't find matching item in collection so must be a new addition.
			d = Me.NewCustGroup(LoadDefaults:=False)

		End If


		Return d
	End Function
	Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)

		' Walks from the end and stops after one removal, so only the last pending deletion with
		' this GUID is dropped.
		For i = Me.DeletedItems.Count - 1 To 0 Step -1
			With Me.DeletedItems(i)
				If .DtoGUID = g Then
					Me.DeletedItems.RemoveAt(i)
					Exit Sub
				End If
			End With
		Next

	End Sub

	''' <summary>
	''' Copies each current item into a new list that shares this DataManager; pending deletions,
	''' query criteria and OrderbyField are not carried over.
	''' </summary>
	Public Function GetClone() As CustGroupCollection

		Dim newList = New CustGroupCollection(Me.m_DataManager)

		For Each obj In Me
			newList.Add(obj.GetClone)
		Next


		Return newList
	End Function


End Class
