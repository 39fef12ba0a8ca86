' A bindable list of vendor PLU and part-number rows that is filled from a data service and saved
' back to it. Each load first empties the list, then builds one member per returned DTO through
' NewV_VendorPLUPartNo(False), so no new GUID or defaults are assigned. Update sends changed,
' inserted and deleted rows, and MergeDtos folds the server's reply back in by DtoGUID. Every
' service call uses EmitterDataService when it is present and otherwise opens DataService and
' closes it afterwards. Loading and saving need the DataManager constructor, because they read
' m_DataManager directly.
Imports GalriVik
Imports PosCommon

Public Class V_VendorPLUPartNoCollection
	Inherits BindingListView(Of V_VendorPLUPartNo)

	''' <summary>
	''' Holds the query whose DataQuery is what LoadDataUsingQuery sends to the service.
	''' </summary>
	Private m_QueryHelper As New V_VendorPLUPartNoQueryHelper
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
	''' Routes binding-driven adds through the factory, so those rows get ParentList, a fresh
	''' DtoGUID and defaults.
	''' </summary>
	Protected Overrides Function AddNewCore() As Object
		Return NewV_VendorPLUPartNo()
	End Function

	Public Function NewV_VendorPLUPartNo() As V_VendorPLUPartNo
		Return NewV_VendorPLUPartNo(True)
	End Function

	''' <summary>
	''' Pass False when the caller fills the row from a DTO that already carries its GUID. Every row
	''' made here is appended to the list at once.
	''' </summary>
	Public Function NewV_VendorPLUPartNo(ByVal LoadDefaults As Boolean) As V_VendorPLUPartNo
		Dim dbObj As New V_VendorPLUPartNo
		dbObj.ParentList = Me

		If LoadDefaults Then
			dbObj.DtoGUID = Guid.NewGuid
			dbObj.LoadDefaults()
		End If

		Me.Add(dbObj)
		Return dbObj
	End Function

	Public ReadOnly Property Query() As V_VendorPLUPartNoQueryHelper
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
		' Clearing first makes the query result replace the list rather than add to it.
		ClearItems()
		Dim vendorpluparnos() As dtoV_VendorPLUPartNo

		Dim ds = m_DataManager.EmitterDataService
		If ds IsNot Nothing Then
			' The emitter's result is turned into an array with ToArray to fit the declared array
			' type.
			vendorpluparnos = ds.GetV_VendorPLUPartNos(Query.DataQuery, m_DataManager.UserAuth).ToArray
		Else
			Dim ws = m_DataManager.DataService
			Try
			    vendorpluparnos = ws.GetV_VendorPLUPartNos(Query.DataQuery, m_DataManager.UserAuth)
			Finally
			    ' Finally closes the service client even when the call throws, and the exception
			    ' still propagates.
			    ws.Close()
			End Try
		End If

		For Each dto In vendorpluparnos
			Dim bo = NewV_VendorPLUPartNo(False)
			bo.LoadDataFromDto(dto)
		Next
	End Sub

	Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
		' Same flow as LoadDataUsingQuery, but the service selects the rows by Id.
		ClearItems()
		Dim vendorpluPartnos() As dtoV_VendorPLUPartNo

		Dim ds = m_DataManager.EmitterDataService
		If ds IsNot Nothing Then
			vendorpluPartnos = ds.GetV_VendorPLUPartNoWithDetails(Id, m_DataManager.UserAuth).ToArray
		Else
			Dim ws = m_DataManager.DataService
			Try
			    vendorpluPartnos = ws.GetV_VendorPLUPartNoWithDetails(Id, m_DataManager.UserAuth)
			Finally
			    ws.Close()
			End Try
		End If

		For Each dto In vendorpluPartnos
			Dim bo = NewV_VendorPLUPartNo(False)
			bo.LoadDataFromDto(dto)
		Next
	End Sub

	Public Overrides Sub Update()
		' Live rows marked changed or inserted go first, then everything in DeletedItems, all sent
		' as one batch.
		Dim updates As New List(Of dtoV_VendorPLUPartNo)
		updates.AddRange((From s In Me _
						 Where s.HasChanges = True _
						 Or s.IsInserted = True _
						 Select s.GetDto))
		updates.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

		Dim updatedList() As dtoV_VendorPLUPartNo

		Dim ds = m_DataManager.EmitterDataService
		If ds IsNot Nothing Then
			updatedList = ds.UpdateV_VendorPLUPartNos(updates.ToArray, m_DataManager.UserAuth).ToArray
		Else
			Dim ws = m_DataManager.DataService
			Try
			    updatedList = ws.UpdateV_VendorPLUPartNos(updates.ToArray, m_DataManager.UserAuth)
			Finally
			    ws.Close()
			End Try
		End If

		' The reply is merged so that rows the server created or changed match their local objects
		' by GUID.
		Me.MergeDtos(updatedList)
	End Sub

	''' <summary>
	''' A DTO flagged IsDeleted drops its pending deletion from DeletedItems. Any other DTO reloads
	''' the member with the same GUID, or is appended as a new member when no member has that GUID.
	''' </summary>
	Public Sub MergeDtos(ByVal dtoList() As dtoV_VendorPLUPartNo)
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

	Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_VendorPLUPartNo
		Dim mbr As V_VendorPLUPartNo = Nothing

		' If several members share the GUID, the first one is used. With no match, an unseeded
		' member is created for the caller to fill.
		Dim lst = From s In Me Where s.DtoGUID = g Select s
		If lst IsNot Nothing AndAlso lst.Count > 0 Then
			mbr = lst(0)
		Else
			mbr = NewV_VendorPLUPartNo(False)
		End If

		Return mbr
	End Function

	Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
		' Walks backwards and stops after the first hit, so at most one pending deletion per GUID
		' is removed.
		For i = DeletedItems.Count - 1 To 0 Step -1
			If DeletedItems.Item(i).DtoGUID = g Then
				DeletedItems.RemoveAt(i)
				Exit For
			End If
		Next
	End Sub

	''' <summary>
	''' Chooses the catalog scope in one of three ways. A positive StoreCatalogID is used as given.
	''' A StoreCatalogID of 0 falls back to dtl's own positive Store_Catalog_ID. Otherwise only the
	''' vendor number is matched. For example, StoreCatalogID 0, dtl.Store_Catalog_ID 7 and
	''' Vendor_Num_TX "A1" return True only for a member with catalog 7 and VendorPartNo "A1". An
	''' empty Vendor_Num_TX never matches.
	''' </summary>
	Public Function IsImportInItemListOnDVandWC(dtl As V_VendorCatalog, StoreCatalogID As Integer) As Boolean
		If StoreCatalogID > 0 Then
			For Each vpPartNo In Me
				If vpPartNo.Store_Catalog_ID = StoreCatalogID Then
					If dtl.Vendor_Num_TX <> String.Empty Then
						If dtl.Vendor_Num_TX = vpPartNo.VendorPartNo Then
							'matching StoreCatalog found in List
							Return True
						End If
					End If
				End If
			Next
		ElseIf StoreCatalogID = 0 AndAlso dtl.Store_Catalog_ID.HasValue AndAlso dtl.Store_Catalog_ID > 0 Then
			For Each vpPartNo In Me
				If vpPartNo.Store_Catalog_ID = dtl.Store_Catalog_ID Then
					If dtl.Vendor_Num_TX <> String.Empty Then
						If dtl.Vendor_Num_TX = vpPartNo.VendorPartNo Then
							'matching StoreCatalog found in List
							Return True
						End If
					End If
				End If
			Next
		Else
			For Each vpPartNo In Me
				If dtl.Vendor_Num_TX <> String.Empty Then
					If dtl.Vendor_Num_TX = vpPartNo.VendorPartNo Then
						'matching StoreCatalog found in List
						Return True
					End If
				End If
			Next
		End If
		Return False
	End Function

	''' <summary>
	''' Returns the VendorPartNo of the first member whose PLU_TX equals dtl.PLU_TX. The search is
	''' limited to dtl's catalog when that value is set and nonzero. Members whose VendorPartNo is
	''' Nothing are skipped. It returns String.Empty when nothing matches or when dtl.PLU_TX is
	''' empty.
	''' </summary>
	Public Function IsImportInItemListOnPLUAndDVandWCIsNotNothing(dtl As V_VendorCatalog) As String
		If dtl.Store_Catalog_ID Is Nothing OrElse dtl.Store_Catalog_ID = 0 Then
			For Each vpPartNo In Me
				If dtl.PLU_TX <> String.Empty Then
					If dtl.PLU_TX = vpPartNo.PLU_TX Then
						If vpPartNo.VendorPartNo IsNot Nothing Then
							Return vpPartNo.VendorPartNo
						End If
					End If
				End If
			Next
			Return String.Empty
		Else
			For Each vpPartNo In Me
				If vpPartNo.Store_Catalog_ID = dtl.Store_Catalog_ID Then
					If dtl.PLU_TX <> String.Empty Then
						If dtl.PLU_TX = vpPartNo.PLU_TX Then
							If vpPartNo.VendorPartNo IsNot Nothing Then
								Return vpPartNo.VendorPartNo
							End If
						End If
					End If
				End If
			Next
			Return String.Empty
		End If
	End Function

End Class
