' Mirrors a bindable list of RefSetting items against the back-end service, replacing the list on
' load and sending changed, new and deleted items on Update before merging the server's reply by
' GUID. Query loads and updates prefer the DataManager's EmitterDataService and fall back to a
' PosBeServiceClient. The details load goes only through the client, and every client is closed in
' a Finally block even when the call throws.
Imports PosCommon

Partial Public Class RefSettingCollection
	Inherits GalriVik.BindingListView(Of RefSetting)

	Private m_QueryHelper As New PosCommon.RefSettingQueryHelper
	Private m_OrderByField As String = "Name_TX"
	Private m_DataManager As DataManager

	Public Sub New(ByVal dm As DataManager)
		MyBase.New()
		m_DataManager = dm
	End Sub
	Public Sub New()
		MyBase.New()
	End Sub

	Public ReadOnly Property DataManager() As DataManager
		Get
			Return m_DataManager
		End Get
	End Property

	''' <summary>
	''' Gives bound controls a new row that already carries a fresh GUID and defaults and sits in
	''' the list.
	''' </summary>
	Protected Overrides Function AddNewCore() As Object
		Return NewRefSetting()
	End Function

	Public Function NewRefSetting() As RefSetting
		Return NewRefSetting(True)
	End Function

	''' <summary>
	''' Loaders pass False to skip the GUID and defaults, since LoadDataFromDto fills the item
	''' straight after.
	''' </summary>
	Public Function NewRefSetting(ByVal LoadDefaults As Boolean) As RefSetting

		Dim item As RefSetting = New RefSetting
		item.ParentList = Me
		If LoadDefaults = True Then
			item.DtoGUID = Guid.NewGuid
			item.LoadDefaults()
		End If
		Add(item)
		Return item

	End Function

	Public ReadOnly Property Query() As PosCommon.RefSettingQueryHelper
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
		' Clearing first means a thrown service error leaves the list empty rather than holding
		' stale rows.
		ClearItems()
		Dim es As EmitterDataService = m_DataManager.EmitterDataService
		Dim dtol As dtoRefSetting()

		If es IsNot Nothing Then
			dtol = es.GetRefSettings(Query.DataQuery, m_DataManager.UserAuth).ToArray()
		Else
			Dim bes As PosBeServiceClient = m_DataManager.DataService
			Try
			    dtol = bes.GetRefSettings(Query.DataQuery, m_DataManager.UserAuth)
			Finally
			    bes.Close()
			End Try
		End If

		For Each dto In dtol
			NewRefSetting(False).LoadDataFromDto(dto)
		Next
	End Sub

	Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
		ClearItems()
		Dim dtol As dtoRefSetting()

		Dim bes As PosBeServiceClient = m_DataManager.DataService
		Try
		    ' CInt parses and rounds the string Id with ties to even, e.g. "12.5" becomes 12. Text
		    ' that is not numeric throws InvalidCastException after the list has already been
		    ' cleared.
		    dtol = bes.GetRefSettingWithDetails(CInt(Id), m_DataManager.UserAuth)
		Finally
		    bes.Close()
		End Try

		For Each dto In dtol
			NewRefSetting(False).LoadDataFromDto(dto)
		Next
	End Sub

	Public Overrides Sub Update()
		'Get list of DTO's to Update
		Dim updList As New List(Of dtoRefSetting)
		' Only items flagged as changed or inserted are sent; Or checks both flags.
		updList.AddRange((From s As RefSetting In Me Where s.HasChanges = True Or s.IsInserted Select s.GetDto()))
		'Add deleted records and then update on server
		updList.AddRange((From dbo As RefSetting In DeletedItems Select dbo.GetDto()))
		Dim es As EmitterDataService = m_DataManager.EmitterDataService
		Dim dtol As dtoRefSetting()

		If es IsNot Nothing Then
			dtol = es.UpdateRefSettings(updList.ToArray(), m_DataManager.UserAuth).ToArray()
		Else
			Dim bes As PosBeServiceClient = m_DataManager.DataService
			Try
			    dtol = bes.UpdateRefSettings(updList.ToArray(), m_DataManager.UserAuth)
			Finally
			    bes.Close()
			End Try
		End If

		' The server's reply decides what stays: deleted DTOs clear DeletedItems, others update or
		' add live items.
		MergeDtos(dtol)

	End Sub

	Public Sub MergeDtos(ByVal dtoList As dtoRefSetting())
		For Each dto In dtoList
			With dto
				If .IsDeleted = True Then
					RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
				Else
					GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
				End If
			End With
		Next
	End Sub

	Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As RefSetting
		Dim item As RefSetting = Nothing
		' The first item with a matching GUID is reused; otherwise an empty item is appended for
		' the DTO to fill.
		Dim sel = (From s As RefSetting In Me Where s.DtoGUID = g Select s)
		If sel IsNot Nothing AndAlso sel.Count > 0 Then
			item = sel(0)
		Else
			item = NewRefSetting(False)
		End If
		Return item
	End Function

	Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
		' Walks backwards so removal keeps the remaining indexes valid, removing only the last
		' matching entry.
		For i As Integer = DeletedItems.Count - 1 To 0 Step -1
			If DeletedItems.Item(i).DtoGUID = g Then
				DeletedItems.RemoveAt(i)
				Exit For
			End If
		Next
	End Sub

	Public Function GetClone() As RefSettingCollection
		' Only live items are cloned; the copy reuses the DataManager and starts with the default
		' "Name_TX" order field and a new query helper.
		Dim newCol As New RefSettingCollection(m_DataManager)
		For Each dbo As RefSetting In Me
			newCol.Add(dbo.GetClone)
		Next
		Return newCol
	End Function


End Class
