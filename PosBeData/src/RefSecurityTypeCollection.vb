' Keeps a bindable list of RefSecurityType items in step with the back-end service. Loads empty
' the list and rebuild it from returned DTOs, and Update sends changed, inserted and deleted
' items, then folds the returned DTOs back in by GUID. Each service call uses the DataManager's
' EmitterDataService when it has one, otherwise a PosBeServiceClient that a Finally block closes
' whether or not the call throws. Load and update dereference m_DataManager, so they need the
' constructor that takes a DataManager.
Imports PosCommon

Partial Public Class RefSecurityTypeCollection
	Inherits GalriVik.BindingListView(Of RefSecurityType)

	Private m_QueryHelper As New PosCommon.RefSecurityTypeQueryHelper
	Private m_OrderByField As String = ""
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
	''' Routes the binding list's AddNew, such as a grid's new row, through NewRefSecurityType, so
	''' the row gets a fresh GUID and defaults and is already in the list when returned.
	''' </summary>
	Protected Overrides Function AddNewCore() As Object
		Return NewRefSecurityType()
	End Function

	Public Function NewRefSecurityType() As RefSecurityType
		Return NewRefSecurityType(True)
	End Function

	''' <summary>
	''' With LoadDefaults False the item gets neither a GUID nor defaults, because the loaders fill
	''' it from a DTO right away; either way it is added before being returned.
	''' </summary>
	Public Function NewRefSecurityType(ByVal LoadDefaults As Boolean) As RefSecurityType

		Dim item As RefSecurityType = New RefSecurityType
		item.ParentList = Me
		If LoadDefaults = True Then
			item.DtoGUID = Guid.NewGuid
			item.LoadDefaults()
		End If
		Add(item)
		Return item

	End Function

	Public ReadOnly Property Query() As PosCommon.RefSecurityTypeQueryHelper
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
		' The list is cleared before the call, so a failing call leaves the collection empty.
		ClearItems()
		Dim es As EmitterDataService = m_DataManager.EmitterDataService
		Dim dtol As dtoRefSecurityType()

		If es IsNot Nothing Then
			dtol = es.GetRefSecurityTypes(Query.DataQuery, m_DataManager.UserAuth).ToArray()
		Else
			Dim bes As PosBeServiceClient = m_DataManager.DataService
			Try
			    dtol = bes.GetRefSecurityTypes(Query.DataQuery, m_DataManager.UserAuth)
			Finally
			    bes.Close()
			End Try
		End If

		For Each dto In dtol
			NewRefSecurityType(False).LoadDataFromDto(dto)
		Next
	End Sub

	Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
		ClearItems()
		Dim es As EmitterDataService = m_DataManager.EmitterDataService
		Dim dtol As dtoRefSecurityType()

		If es IsNot Nothing Then
			dtol = es.GetRefSecurityTypeWithDetails(Id, m_DataManager.UserAuth).ToArray()
		Else
			Dim bes As PosBeServiceClient = m_DataManager.DataService
			Try
			    ' Convert.ToInt32 rounds a fractional Id to the nearest integer with ties to even,
			    ' e.g. 2.5 becomes 2 and 3.5 becomes 4; only the emitter path receives the exact
			    ' Decimal.
			    dtol = bes.GetRefSecurityTypeWithDetails(Convert.ToInt32(Id), m_DataManager.UserAuth)
			Finally
			    bes.Close()
			End Try
		End If

		For Each dto In dtol
			NewRefSecurityType(False).LoadDataFromDto(dto)
		Next

	End Sub

	Public Overrides Sub Update()
		'Get list of DTO's to Update
		Dim updList As New List(Of dtoRefSecurityType)
		' Or evaluates both flags; an item is sent if it has changes or is new, and unchanged
		' loaded items stay out of the request.
		updList.AddRange((From s As RefSecurityType In Me Where s.HasChanges = True Or s.IsInserted Select s.GetDto()))
		'Add deleted records and then update on server
		updList.AddRange((From dbo As RefSecurityType In DeletedItems Select dbo.GetDto()))
		Dim es As EmitterDataService = m_DataManager.EmitterDataService
		Dim dtol As dtoRefSecurityType()

		If es IsNot Nothing Then
			dtol = es.UpdateRefSecurityTypes(updList.ToArray(), m_DataManager.UserAuth).ToArray()
		Else
			Dim bes As PosBeServiceClient = m_DataManager.DataService
			Try
			    dtol = bes.UpdateRefSecurityTypes(updList.ToArray(), m_DataManager.UserAuth)
			Finally
			    bes.Close()
			End Try
		End If

		' If the call throws, this merge is skipped and DeletedItems keeps its entries.
		MergeDtos(dtol)

	End Sub

	Public Sub MergeDtos(ByVal dtoList As dtoRefSecurityType())
		For Each dto In dtoList
			With dto
				' A DTO returned as deleted drops its entry from DeletedItems; any other DTO
				' refreshes the live item with its GUID or is appended as a new one.
				If .IsDeleted = True Then
					RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
				Else
					GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
				End If
			End With
		Next
	End Sub

	Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As RefSecurityType
		Dim item As RefSecurityType = Nothing
		' With duplicate GUIDs the first item in list order wins; with no match a bare item is
		' added, so rows returned by the server appear locally.
		Dim sel = (From s As RefSecurityType In Me Where s.DtoGUID = g Select s)
		If sel IsNot Nothing AndAlso sel.Count > 0 Then
			item = sel(0)
		Else
			item = NewRefSecurityType(False)
		End If
		Return item
	End Function

	Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
		' Scans from the end so RemoveAt doesn't shift unvisited indexes, and stops at the first
		' hit, so one entry per GUID is removed.
		For i As Integer = DeletedItems.Count - 1 To 0 Step -1
			If DeletedItems.Item(i).DtoGUID = g Then
				DeletedItems.RemoveAt(i)
				Exit For
			End If
		Next
	End Sub

	Public Function GetClone() As RefSecurityTypeCollection
		' The clone shares this DataManager but starts with a fresh query helper and order field,
		' and only items in the live list are copied, each through its own GetClone.
		Dim newCol As New RefSecurityTypeCollection(m_DataManager)
		For Each dbo As RefSecurityType In Me
			newCol.Add(dbo.GetClone)
		Next
		Return newCol
	End Function


End Class
