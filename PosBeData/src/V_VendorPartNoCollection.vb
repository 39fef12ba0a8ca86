' A bindable list of vendor part-number rows that may belong to a V_Item and is loaded from and
' saved to a data service. Loads empty the list and rebuild it from DTOs, and Update sends
' changed, inserted and deleted rows and then merges the reply by DtoGUID. Every service call gets
' its DataManager through the property, which falls back to the parent item's list when none was
' given. GetClone copies the rows into a new collection with the same owner.
Imports GalriVik
Imports PosCommon

Public Class V_VendorPartNoCollection
	Inherits BindingListView(Of V_VendorPartNo)

	Private m_QueryHelper As New V_VendorPartNoQueryHelper
	Private m_OrderByField As String = ""

	Private m_DataManager As DataManager
	''' <summary>
	''' Owner item, used to find a DataManager and carried over into clones.
	''' </summary>
	Private m_ParentV_Item As V_Item

	Public Sub New(ByVal dm As DataManager)
		m_DataManager = dm
	End Sub
	Public Sub New(ByVal parentO As V_Item)
		m_ParentV_Item = parentO
	End Sub

	Public Sub New()

	End Sub

	Public ReadOnly Property DataManager() As DataManager
		Get
			' Requires either a DataManager or a parent item whose ParentList exposes one.
			If m_DataManager Is Nothing Then
				Return m_ParentV_Item.ParentList.DataManager
			Else
				Return m_DataManager
			End If
		End Get
	End Property

	Protected Overrides Function AddNewCore() As Object
		' Binding-driven adds go through the factory, so those rows get ParentList, a GUID and
		' defaults.
		Return NewV_VendorPartNo()
	End Function

	Public Function NewV_VendorPartNo() As V_VendorPartNo
		Return NewV_VendorPartNo(True)
	End Function

	Public Function NewV_VendorPartNo(ByVal LoadDefaults As Boolean) As V_VendorPartNo
		Dim dbObj As New V_VendorPartNo
		dbObj.ParentList = Me

		If LoadDefaults Then
			dbObj.DtoGUID = Guid.NewGuid
			dbObj.LoadDefaults()
		End If

		Me.Add(dbObj)
		Return dbObj
	End Function

	Public ReadOnly Property Query() As V_VendorPartNoQueryHelper
		Get
			Return m_QueryHelper
		End Get
	End Property

	Public Property OrderbyField() As String
		Get
			Return m_OrderByField
		End Get
		Set(ByVal Value As String)
			m_OrderByField = Value
		End Set
	End Property

	Public Sub LoadDataUsingQuery()
		ClearItems()
		Dim vendorpartnos() As dtoV_VendorPartNo

		' Reading through the property rather than the field lets collections built from a parent
		' item use that item's manager.
		Dim ds = DataManager.EmitterDataService
		If ds IsNot Nothing Then
			vendorpartnos = ds.GetV_VendorPartNos(Query.DataQuery, DataManager.UserAuth).ToArray
		Else
			Dim ws = DataManager.DataService
			Try
			    vendorpartnos = ws.GetV_VendorPartNos(Query.DataQuery, DataManager.UserAuth)
			Finally
			    ' The client is closed even if the call throws.
			    ws.Close()
			End Try
		End If

		For Each dto In vendorpartnos
			Dim bo = NewV_VendorPartNo(False)
			bo.LoadDataFromDto(dto)
		Next
	End Sub

	Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
		' Replaces the contents with the rows the service returns for Id.
		ClearItems()
		Dim vendorpartnos() As dtoV_VendorPartNo

		Dim ds = DataManager.EmitterDataService
		If ds IsNot Nothing Then
			vendorpartnos = ds.GetV_VendorPartNoWithDetails(Id, DataManager.UserAuth).ToArray
		Else
			Dim ws = DataManager.DataService
			Try
			    vendorpartnos = ws.GetV_VendorPartNoWithDetails(Id, DataManager.UserAuth)
			Finally
			    ws.Close()
			End Try
		End If

		For Each dto In vendorpartnos
			Dim bo = NewV_VendorPartNo(False)
			bo.LoadDataFromDto(dto)
		Next
	End Sub

	Public Overrides Sub Update()
		Dim updates As New List(Of dtoV_VendorPartNo)
		' Changed or inserted live rows come first, then all pending deletions, sent as one batch.
		updates.AddRange((From s In Me _
						 Where s.HasChanges = True _
						 Or s.IsInserted = True _
						 Select s.GetDto))
		updates.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

		Dim updatedList() As dtoV_VendorPartNo

		Dim ds = DataManager.EmitterDataService
		If ds IsNot Nothing Then
			updatedList = ds.UpdateV_VendorPartNos(updates.ToArray, DataManager.UserAuth).ToArray
		Else
			Dim ws = DataManager.DataService
			Try
			    updatedList = ws.UpdateV_VendorPartNos(updates.ToArray, DataManager.UserAuth)
			Finally
			    ws.Close()
			End Try
		End If

		Me.MergeDtos(updatedList)
	End Sub

	''' <summary>
	''' A deleted DTO clears its matching entry from DeletedItems. Any other DTO updates the member
	''' with the same GUID, or is appended as a new member.
	''' </summary>
	Public Sub MergeDtos(ByVal dtoList() As dtoV_VendorPartNo)
		For Each dto In dtoList
			With dto
				If .IsDeleted = True Then
					Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
				Else
					Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
				End If
			End With
		Next
	End Sub

	Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_VendorPartNo
		Dim mbr As V_VendorPartNo = Nothing

		Dim lst = From s In Me Where s.DtoGUID = g Select s
		If lst IsNot Nothing AndAlso lst.Count > 0 Then
			mbr = lst(0)
		Else
			mbr = NewV_VendorPartNo(False)
		End If

		Return mbr
	End Function

	Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
		' Runs backwards and removes only the first entry with the GUID.
		For i = DeletedItems.Count - 1 To 0 Step -1
			If DeletedItems.Item(i).DtoGUID = g Then
				DeletedItems.RemoveAt(i)
				Exit For
			End If
		Next
	End Sub

	''' <summary>
	''' The new collection gets the raw field, which may be Nothing, plus the same parent, so it
	''' resolves DataManager as this one does. Copies are added with Add rather than the factory, so
	''' this method sets no ParentList on them, and DeletedItems is not copied.
	''' </summary>
	Public Function GetClone() As V_VendorPartNoCollection
		Dim newCol As New V_VendorPartNoCollection(m_DataManager)
		newCol.m_ParentV_Item = m_ParentV_Item
		For Each bo In Me
			newCol.Add(bo.GetClone)
		Next

		Return newCol
	End Function

End Class
