' Maintains a bindable list of notes for a customer, fetched from and written back to the back-end
' service. Each call picks the DataManager's in-process EmitterDataService if present, otherwise a
' PosBeServiceClient. A list created for a V_Customer has no DataManager of its own and uses the
' one on that customer's parent list. Loads clear the list and add one item per dto; Update sends
' a single batch of edited, new and pending-deleted notes, and MergeDtos matches the reply to
' items by DtoGUID.
Imports PosCommon
Imports GalriVik

Public Class CustomerNoteCollection
	Inherits GalriVik.BindingListView(Of CustomerNote)


	Private m_QueryHelper As New CustomerNoteQueryHelper
	Private m_OrderByField As String = ""
	Private m_DataManager As DataManager
	''' <summary>
	''' Holds the owning customer when the list was built from one; the DataManager property falls
	''' back to it.
	''' </summary>
	Private m_ParentV_Customer As V_Customer

	Public Sub New(dm As DataManager)
		m_DataManager = dm
	End Sub

	Public Sub New(parentO As V_Customer)

		m_ParentV_Customer = parentO

	End Sub

	Public Sub New()

	End Sub

	''' <summary>
	''' Returns the list's own DataManager or, if none, the owning customer's list DataManager, so
	''' one of them must be set or this throws; Shadows hides any base member of the same name.
	''' </summary>
	Public Shadows ReadOnly Property DataManager() As DataManager
		Get

			If m_DataManager Is Nothing Then
				Return m_ParentV_Customer.ParentList.DataManager
			Else
				Return m_DataManager
			End If

		End Get
	End Property
	''' <summary>
	''' New rows from binding use the defaults path, so they get a fresh DtoGUID.
	''' </summary>
	Protected Overrides Function AddNewCore() As Object
		Return NewCustomerNote()
	End Function
	''' <summary>
	''' Add New CustomerNote object to list
	''' </summary>
	Public Function NewCustomerNote() As CustomerNote
		Return NewCustomerNote(True)
	End Function
	''' <summary>
	''' Without defaults the item is left blank for the dto that the load and merge paths apply
	''' next; ParentList is set before the item is added.
	''' </summary>
	Public Function NewCustomerNote(LoadDefaults As Boolean) As CustomerNote
		Dim o As New CustomerNote With {.ParentList = Me}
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
	Public ReadOnly Property Query As CustomerNoteQueryHelper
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
	''' Load list of CustomerNote using the Query helper
	''' </summary>
  Public Sub LoadDataUsingQuery()

    ' Existing notes are removed first, so the loaded set fully replaces them.
    Me.ClearItems()

		Dim eds As EmitterDataService = Me.DataManager.EmitterDataService
		Dim objs() As dtoCustomerNote
		If eds IsNot Nothing Then
			objs = eds.GetCustomerNotes(Query.DataQuery, Me.DataManager.UserAuth).ToArray
		Else
			Dim client As PosBeServiceClient = Me.DataManager.DataService
			' Because Close is in Finally, it runs after both success and failure, and a thrown
			' exception still reaches the caller.
			Try
				objs = client.GetCustomerNotes(Query.DataQuery, Me.DataManager.UserAuth)
			Finally
				client.Close()
			End Try
		End If
    For Each dto In objs
      Me.NewCustomerNote(LoadDefaults:=False).LoadDataFromDto(dto)
    Next


  End Sub

	Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)

		Me.ClearItems()

		Dim eds As EmitterDataService = Me.DataManager.EmitterDataService
		Dim objs() As dtoCustomerNote
		If eds IsNot Nothing Then
			objs = eds.GetCustomerNoteWithDetails(Id, Me.DataManager.UserAuth).ToArray
		Else
			Dim client As PosBeServiceClient = Me.DataManager.DataService
			Try
				' CInt rounds half to even and throws beyond Int32 range, e.g. Id 4.5 is sent as
				' 4; the in-process service receives the Decimal as is.
				objs = client.GetCustomerNoteWithDetails(CInt(Id), Me.DataManager.UserAuth)
			Finally
				client.Close()
			End Try
		End If
		For Each dto In objs
			Me.NewCustomerNote(LoadDefaults:=False).LoadDataFromDto(dto)
		Next


	End Sub

	Public Overrides Sub Update()
    Dim dtos As New List(Of dtoCustomerNote)
		' Both flags are evaluated for each note, and pending deletions are appended after edited
		' and new notes.
		dtos.AddRange(Me.Where(Function(s) s.HasChanges Or s.IsInserted).Select(Function(s) s.GetDto()))
    dtos.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto()))

		Dim eds As EmitterDataService = Me.DataManager.EmitterDataService
		Dim updDtos() As dtoCustomerNote
		If eds IsNot Nothing Then
			updDtos = eds.UpdateCustomerNotes(dtos.ToArray, Me.DataManager.UserAuth).ToArray
		Else
			Dim client As PosBeServiceClient = Me.DataManager.DataService
			Try
				updDtos = client.UpdateCustomerNotes(dtos.ToArray, Me.DataManager.UserAuth)
			Finally
				client.Close()
			End Try
		End If

    MergeDtos(updDtos)
  End Sub
	Public Sub MergeDtos(ByVal dtoList As dtoCustomerNote())

		' A deleted dto only clears its pending deletion, while others refresh the note with that
		' GUID or add a new note.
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

	Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As CustomerNote

		Dim d As CustomerNote = Nothing
		' With repeated GUIDs, the first matching note in list order is the one returned.
		Dim res = From s In Me Where s.DtoGUID = g Select s

		If (res IsNot Nothing) AndAlso (res.Count > 0) Then
			d = res(0)
		Else
			'Didn't find matching item in collection so must be a new addition.
			d = Me.NewCustomerNote(LoadDefaults:=False)

		End If


		Return d
	End Function
	Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)

		' The backward walk stops after one removal, so only the last pending deletion with this
		' GUID goes.
		For i = Me.DeletedItems.Count - 1 To 0 Step -1
			With Me.DeletedItems(i)
				If .DtoGUID = g Then
					Me.DeletedItems.RemoveAt(i)
					Exit Sub
				End If
			End With
		Next

	End Sub

	Public Function GetClone() As CustomerNoteCollection

		' Only current rows are cloned and pending deletions are not carried over. The clone keeps
		' this list's DataManager but no owning customer.
		Dim newList = New CustomerNoteCollection(If(m_ParentV_Customer Is Nothing, m_DataManager, Me.DataManager))

		' Notes are copied with Add, not NewCustomerNote, so no defaults or new GUIDs are applied
		' to the clones here.
		For Each obj In Me
			newList.Add(obj.GetClone)
		Next


		Return newList
	End Function


End Class
