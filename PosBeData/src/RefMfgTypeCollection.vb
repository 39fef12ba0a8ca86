''' <summary>
''' Binding list of RefMfgType rows. It loads them from the data service, tracks edits and
''' deletions, and sends them all back in one Update call.
''' </summary>
Public Class RefMfgTypeCollection
    Inherits GalriVik.BindingListView(Of RefMfgType)

#Region " Declarations "

	Private m_QueryHelper As PosCommon.RefMfgTypeQueryHelper = New PosCommon.RefMfgTypeQueryHelper

	Private m_OrderByField As String = ""

	''' <summary>
	''' The parameterless constructor leaves this Nothing, so loading and Update need the
	''' DataManager overload.
	''' </summary>
	Private m_DataManager As DataManager

#End Region

#Region " Constructors / Initialization "

	''' <summary>
	''' Initializes a new instance of the RefMfgTypeCollection class.
	''' </summary>
	Public Sub New(ByVal dm As DataManager)
		MyBase.new()
		m_DataManager = dm
	End Sub

	''' <summary>
	''' Initializes a new instance of the RefMfgTypeCollection class.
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
		' NewRefMfgType().
		Return NewRefMfgType()
	End Function

	''' <summary>
	''' Return a new instance of RefMfgType
	''' </summary>
	Public Function NewRefMfgType() As RefMfgType
		Return NewRefMfgType(True)
	End Function

	''' <summary>
	''' Return a new instance of RefMfgType
	''' </summary>
	Public Function NewRefMfgType(ByVal LoadDefaults As Boolean) As RefMfgType
		Dim thisRefMfgType As New RefMfgType
		' ParentList is set before the row enters the list. With LoadDefaults False the GUID stays
		' unset, so the caller must fill it from a DTO.
		thisRefMfgType.ParentList = Me
		If LoadDefaults Then
			thisRefMfgType.DtoGUID = System.Guid.NewGuid
			thisRefMfgType.LoadDefaults()
		End If
		MyBase.Add(thisRefMfgType)
		Return thisRefMfgType
	End Function

	''' <summary>
	''' Returns reference to query helper
	''' </summary>
	Public ReadOnly Property Query() As PosCommon.RefMfgTypeQueryHelper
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
		Dim results() As PosCommon.dtoRefMfgType
		Try
			results = client.GetRefMfgTypes(m_QueryHelper.DataQuery, m_DataManager.UserAuth)
		Finally
			client.Close()
		End Try
		For Each dto As PosCommon.dtoRefMfgType In results
			NewRefMfgType(False).LoadDataFromDto(dto)
		Next
	End Sub

	''' <summary>
	''' Loads the collection with all of the RefMfgType belonging to a RefMfgType id
	''' <remarks>
	''' For performance reasons, particular attention is paid to not loading all
	''' child structures, instead only loading them as needed and building the connection.
	''' </remarks>
	''' </summary>
	Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
		' clear the current list incase there was stuff there before
		ClearItems()

		' The id here is a Decimal. The list is replaced, not merged, with what the service
		' returns.
		Dim client As PosBeServiceClient = m_DataManager.DataService
		Dim results() As PosCommon.dtoRefMfgType
		Try
			results = client.GetRefMfgTypeWithDetails(Id, m_DataManager.UserAuth)
		Finally
			client.Close()
		End Try
		For Each dto As PosCommon.dtoRefMfgType In results
			NewRefMfgType(False).LoadDataFromDto(dto)
		Next
	End Sub

	''' <summary>
	''' Creates a collection of dto objects and calls the service to update the database.
	''' </summary>
	Public Overrides Sub Update()
		'create an array of dto structures to send to the data service
		Dim dtoList As New List(Of PosCommon.dtoRefMfgType)
		' Changed or inserted rows and pending deletions go in one array, so the reply covers all
		' three kinds.
		dtoList.AddRange(Me.Where(Function(s) (s.HasChanges Or s.IsInserted)).Select(Function(s) s.GetDto))
		dtoList.AddRange((From dBo In DeletedItems Select dBo.GetDto))
		Dim emitterService As EmitterDataService = m_DataManager.EmitterDataService
		Dim results() As PosCommon.dtoRefMfgType
		' When an emitter service is present it is used instead of the WCF client.
		If emitterService IsNot Nothing Then
			results = emitterService.UpdateRefMfgTypes(dtoList.ToArray, m_DataManager.UserAuth).ToArray
		Else
			Dim client As PosBeServiceClient = m_DataManager.DataService
			Try
			    results = client.UpdateRefMfgTypes(dtoList.ToArray, m_DataManager.UserAuth)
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
	Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoRefMfgType)
		For Each dto As PosCommon.dtoRefMfgType In dtoList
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
	''' Returns a reference to the RefMfgType if it exists in the RefMfgTypeCollection otherwise it will create a 
	''' new RefMfgType and add it to the list.
	''' </summary>
	''' <param name="g">The GUID to search for</param>
	''' <returns>A RefMfgType</returns>
	Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As RefMfgType
		Dim thisRefMfgType As RefMfgType = Nothing

		'This routine takes advantage of Linq query.
		Dim query = From s In Me
					Where s.DtoGUID = g
					Select s

		'If we have a list, return the member of it.
		If Not query Is Nothing AndAlso query.Count > 0 Then
			thisRefMfgType = query(0)
		Else
			thisRefMfgType = NewRefMfgType(False)
		End If

		Return thisRefMfgType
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
	''' Creates a copy of the RefMfgType collection.
	''' </summary>
	''' <returns>A RefMfgTypeCollection</returns>
	''' <remarks>
	''' This method should be used in SaveConfirmation cases only and relies upon
	''' the clone elements to raise property changed events in order to force
	''' the save operation.
	''' </remarks>
	Public Function GetClone() As RefMfgTypeCollection
		Dim clone As New RefMfgTypeCollection(m_DataManager)

		' Items go in through Add rather than NewRefMfgType, so this method sets no ParentList or
		' GUID, and DeletedItems is not copied.
		For Each RefMfgTypeItem As RefMfgType In Me
			clone.Add(RefMfgTypeItem.GetClone)
		Next

		Return clone
	End Function

#End Region

End Class
