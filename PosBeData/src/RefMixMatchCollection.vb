''' <summary>
''' Binding list of RefMixMatch rows. It loads them from the data service, tracks edits and
''' deletions, and sends them all back in one Update call.
''' </summary>
Public Class RefMixMatchCollection
    Inherits GalriVik.BindingListView(Of RefMixMatch)

#Region " Declarations "

	Private m_QueryHelper As PosCommon.RefMixMatchQueryHelper = New PosCommon.RefMixMatchQueryHelper

	Private m_OrderByField As String = ""

	''' <summary>
	''' The parameterless constructor leaves this Nothing, so loading and Update need the
	''' DataManager overload.
	''' </summary>
	Private m_DataManager As DataManager

#End Region

#Region " Constructors / Initialization "

	''' <summary>
	''' Initializes a new instance of the RefMixMatchCollection class.
	''' </summary>
	Public Sub New(ByVal dm As DataManager)
		MyBase.new()
		m_DataManager = dm
	End Sub

	''' <summary>
	''' Initializes a new instance of the RefMixMatchCollection class.
	''' </summary>
	Public Sub New()
		MyBase.new()
	End Sub

	''' <summary>
	''' Returns a reference to the DataManager associated with this collection
	''' </summary>
	Public ReadOnly Property DataManager() As DataManager
		Get
			Return m_DataManager
		End Get
	End Property

#End Region

#Region " Collection methods and properties "

	''' <summary>
	''' Handles the adding of a new item to the collection
	''' </summary>
	Protected Overrides Function AddNewCore() As Object
		' Rows added through data binding get a fresh GUID and defaults, the same as
		' NewRefMixMatch().
		Return NewRefMixMatch()
	End Function

	''' <summary>
	''' Return a new instance of RefMixMatch
	''' </summary>
	Public Function NewRefMixMatch() As RefMixMatch
		Return NewRefMixMatch(True)
	End Function

	''' <summary>
	''' Return a new instance of RefMixMatch
	''' </summary>
	Public Function NewRefMixMatch(ByVal LoadDefaults As Boolean) As RefMixMatch
		Dim thisRefMixMatch As New RefMixMatch
		' ParentList is set before the row enters the list. With LoadDefaults False the GUID stays
		' unset, so the caller must fill it from a DTO.
		thisRefMixMatch.ParentList = Me
		If LoadDefaults Then
			thisRefMixMatch.DtoGUID = System.Guid.NewGuid
			thisRefMixMatch.LoadDefaults()
		End If
		MyBase.Add(thisRefMixMatch)
		Return thisRefMixMatch
	End Function

	''' <summary>
	''' Returns reference to query helper
	''' </summary>
	Public ReadOnly Property Query() As PosCommon.RefMixMatchQueryHelper
		Get
			Return m_QueryHelper
		End Get
	End Property

	''' <summary>
	''' Defines query order (see internal QueryHelper for filtering).
	''' </summary>
	Public Property OrderbyField() As String
		Get
			Return m_OrderByField
		End Get
		Set(ByVal value As String)
			m_OrderByField = value
		End Set
	End Property

	''' <summary>
	''' Loads the collection with a restricted query.
	''' <remarks>
	''' Default order is DtoGuidentifier.  Default limit is all rows.  Default filter is defined by process.
	''' </remarks>
	''' </summary>
	Public Sub LoadDataUsingQuery()
		' clear the current list incase there was stuff there before
		ClearItems()

		' Rows are created without defaults because each DTO brings its own GUID and values.
		Dim client As PosBeServiceClient = m_DataManager.DataService
		Dim results() As PosCommon.dtoRefMixMatch
		Try
			results = client.GetRefMixMatchs(m_QueryHelper.DataQuery, m_DataManager.UserAuth)
		Finally
			client.Close()
		End Try
		For Each dto As PosCommon.dtoRefMixMatch In results
			NewRefMixMatch(False).LoadDataFromDto(dto)
		Next
	End Sub

	''' <summary>
	''' Loads the collection with all of the RefMixMatch belonging to a RefMixMatch id
	''' <remarks>
	''' For performance reasons, particular attention is paid to not loading all
	''' child structures, instead only loading them as needed and building the connection.
	''' </remarks>
	''' </summary>
	Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
		' clear the current list incase there was stuff there before
		ClearItems()

		' The list is replaced, not merged, with whatever the service returns for this id.
		Dim client As PosBeServiceClient = m_DataManager.DataService
		Dim results() As PosCommon.dtoRefMixMatch
		Try
			results = client.GetRefMixMatchWithDetails(Id, m_DataManager.UserAuth)
		Finally
			client.Close()
		End Try
		For Each dto As PosCommon.dtoRefMixMatch In results
			NewRefMixMatch(False).LoadDataFromDto(dto)
		Next
	End Sub

	''' <summary>
	''' Creates a collection of dto objects and calls the service to update the database.
	''' </summary>
	Public Overrides Sub Update()
		'create an array of dto structures to send to the data service
		Dim dtoList As New List(Of PosCommon.dtoRefMixMatch)
		' Changed or inserted rows and pending deletions go in one array, so the reply covers all
		' three kinds.
		dtoList.AddRange(Me.Where(Function(s) (s.HasChanges Or s.IsInserted)).Select(Function(s) s.GetDto))
		dtoList.AddRange((From dBo In DeletedItems Select dBo.GetDto))
		Dim emitterService As EmitterDataService = m_DataManager.EmitterDataService
		Dim results() As PosCommon.dtoRefMixMatch
		' When an emitter service is present it is used instead of the WCF client.
		If emitterService IsNot Nothing Then
			results = emitterService.UpdateRefMixMatchs(dtoList.ToArray, m_DataManager.UserAuth).ToArray
		Else
			Dim client As PosBeServiceClient = m_DataManager.DataService
			Try
			    results = client.UpdateRefMixMatchs(dtoList.ToArray, m_DataManager.UserAuth)
			Finally
			    client.Close()
			End Try
		End If
		' Merging the reply writes the service's values back onto rows matched by GUID.
		MergeDtos(results)
	End Sub

	''' <summary>
	''' Handles the response from the web service.
	''' </summary>
	Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoRefMixMatch)
		For Each dto As PosCommon.dtoRefMixMatch In dtoList
			With dto
				' A deleted DTO only clears its entry from DeletedItems. A non-deleted DTO with an
				' unknown GUID is appended as a new row.
				If .IsDeleted Then
					RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
				Else
					GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
				End If
			End With
		Next
	End Sub

	''' <summary>
	''' Returns a reference to the RefMixMatch if it exists in the RefMixMatchCollection otherwise it will create a 
	''' new RefMixMatch and add it to the list.
	''' </summary>
	''' <param name="g">The GUID to search for</param>
	''' <returns>A RefMixMatch</returns>
	Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As RefMixMatch
		Dim thisRefMixMatch As RefMixMatch = Nothing

		'This routine takes advantage of Linq query.
		Dim query = From s In Me
					Where s.DtoGUID = g
					Select s

		'If we have a list, return the member of it.
		If Not query Is Nothing AndAlso query.Count > 0 Then
			thisRefMixMatch = query(0)
		Else
			thisRefMixMatch = NewRefMixMatch(False)
		End If

		Return thisRefMixMatch
	End Function

	Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
		' Stops after one removal, so with duplicate GUIDs only the entry at the highest index is
		' removed.
		For i As Integer = DeletedItems.Count - 1 To 0 Step -1
			If DeletedItems(i).DtoGUID = g Then
				DeletedItems.RemoveAt(i)
				Return
			End If
		Next
	End Sub

	''' <summary>
	''' Creates a copy of the RefMixMatch collection.
	''' </summary>
	''' <returns>A RefMixMatchCollection</returns>
	''' <remarks>
	''' This method should be used in SaveConfirmation cases only and relies upon
	''' the clone elements to raise property changed events in order to force
	''' the save operation.
	''' </remarks>
	Public Function GetClone() As RefMixMatchCollection
		Dim clone As New RefMixMatchCollection(m_DataManager)

		' Items go in through Add rather than NewRefMixMatch, so this method sets no ParentList or
		' GUID, and DeletedItems is not copied.
		For Each RefMixMatchItem As RefMixMatch In Me
			clone.Add(RefMixMatchItem.GetClone)
		Next

		Return clone
	End Function

#End Region

End Class
