Imports GalriVik

''' <summary>
''' Client-side list of TaxStore objects. It is loaded from and saved to the remote service, and
''' service replies are matched to entries by DtoGUID.
''' </summary>
Public Class TaxStoreCollection
    Inherits BindingListView(Of TaxStore)

    ' set Orderby field when using custom field
    ' leave blank for primary key sort order
    Private m_QueryHelper As New PosCommon.TaxStoreQueryHelper
	Private m_OrderByField As String = ""

	' use the data manager as an internal, private field.
	Private m_DataManager As DataManager

	Public Sub New(ByVal dm As DataManager)
		m_DataManager = dm
	End Sub
	''' <summary>
	''' With this constructor DataManager stays Nothing, so LoadDataUsingQuery and Update need the
	''' other constructor.
	''' </summary>
	Public Sub New()
	End Sub
    Public ReadOnly Property DataManager As DataManager
        Get
			Return m_DataManager
		End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewTaxStore()
    End Function

    ' Add a new TaxStore object to the collection.
    Public Function NewTaxStore() As TaxStore
        Return NewTaxStore(True)
    End Function

    ' Add a new TaxStore object to the collection, passing 
    ' a flag indicating if LoadDefaults should be called.
    Public Function NewTaxStore(ByVal LoadDefaults As Boolean) As TaxStore
        Dim o As New TaxStore
        o.ParentList = Me
        ' only new objects get a fresh GUID and defaults; loaded objects take both from their dto.
        If LoadDefaults Then
			o.DtoGUID = Guid.NewGuid
			o.LoadDefaults()
		End If
        Me.Add(o)
        Return o
    End Function

	Public ReadOnly Property Query As PosCommon.TaxStoreQueryHelper
		Get
			Return m_QueryHelper
		End Get
	End Property

	Public Property OrderbyField As String
		Get
			Return m_OrderByField
		End Get
		Set(ByVal Value As String)
			m_OrderByField = Value
		End Set
	End Property

    Public Sub LoadDataUsingQuery()
		' the list is emptied first, so each load replaces the contents rather than adding to
		' them.
		Me.ClearItems()
		Dim svc As PosBeServiceClient = m_DataManager.DataService

        Dim rspObjs() As PosCommon.dtoTaxStore
		Try
		    rspObjs = svc.GetTaxStores(Query.DataQuery, m_DataManager.UserAuth)
		Finally
		    svc.Close()
		End Try

        For Each dto In rspObjs
			NewTaxStore(False).LoadDataFromDto(dto)
		Next
    End Sub

    Public Overrides Sub Update()
		Dim dtoList As New List(Of PosCommon.dtoTaxStore)
		' changed and inserted items go in the same call as deleted ones; the reply is merged back
		' by GUID.
		dtoList.AddRange(From s In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto)
		dtoList.AddRange(From dBo In DeletedItems Select dBo.GetDto())
		' send the updates to the server
		Dim svc As PosBeServiceClient = m_DataManager.DataService
		Dim updDtos() As PosCommon.dtoTaxStore = Nothing
		Try
		    updDtos = svc.UpdateTaxStores(dtoList.ToArray, m_DataManager.UserAuth)
		Finally
		    svc.Close()
		End Try
		MergeDtos(updDtos)
	End Sub

    ' copies the updated TaxStore dtos from the web service
	' onto the appropriate business objects in the collection
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoTaxStore)
		For Each dto In dtoList
			With dto
				' a deleted reply only drops the entry from DeletedItems; any other reply updates
				' the matching item or appends a new one.
				If .IsDeleted Then
					RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
				Else
					GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
				End If
			End With
		Next
	End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As TaxStore
        Dim retObj As TaxStore = Nothing

		' the first item with this GUID wins; with no match a new item is appended, so the list
		' grows.
		Dim tmpList = (From s In Me Where s.DtoGUID = g Select s)
        If tmpList IsNot Nothing AndAlso tmpList.Count > 0 Then
            retObj = tmpList(0)
        Else
	    	retObj = NewTaxStore(False)
        End If
        Return retObj
	End Function

	Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
		' delete the item from the DeletedItems collection
		For indx As Integer = DeletedItems.Count - 1 To 0 Step -1
			If DeletedItems.Item(indx).DtoGUID = g Then
				DeletedItems.RemoveAt(indx)
				Exit For
			End If
		Next
	End Sub
	Public Function GetClone() As TaxStoreCollection
		' the clone shares the DataManager but gets its own query helper and a blank order-by
		' field; deleted items are not carried over.
		Dim retList As New TaxStoreCollection(m_DataManager)
		For Each obj In Me
			retList.Add(obj.GetClone)
		Next
		Return retList
	End Function

End Class
