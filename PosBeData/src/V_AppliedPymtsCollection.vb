Imports GalriVik

''' <summary>
''' Client-side list of V_AppliedPymts objects filled by query from the remote service; edits are
''' sent back and the reply is merged in, matched by DtoGUID.
''' </summary>
Public Class V_AppliedPymtsCollection
    Inherits BindingListView(Of V_AppliedPymts)

    ' set Orderby field when using custom field
    ' leave blank for primary key sort order
    Private m_QueryHelper As New PosCommon.V_AppliedPymtsQueryHelper
	Private m_OrderByField As String = ""

	' use the data manager as an internal, private field.
	Private m_DataManager As DataManager

	Public Sub New(ByVal dm As DataManager)
		m_DataManager = dm
	End Sub
	''' <summary>
	''' DataManager is left Nothing here; loading or updating this list then has no service to call.
	''' </summary>
	Public Sub New()
	End Sub
    Public ReadOnly Property DataManager As DataManager
        Get
			Return m_DataManager
		End Get
    End Property

    ''' <summary>
    ''' rows added through binding get a new GUID and their defaults, the same as
    ''' NewV_AppliedPymts().
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_AppliedPymts()
    End Function

    ' Add a new V_AppliedPymts object to the collection.
    Public Function NewV_AppliedPymts() As V_AppliedPymts
        Return NewV_AppliedPymts(True)
    End Function

    ' Add a new V_AppliedPymts object to the collection, passing 
    ' a flag indicating if LoadDefaults should be called.
    Public Function NewV_AppliedPymts(ByVal LoadDefaults As Boolean) As V_AppliedPymts
        Dim o As New V_AppliedPymts
        o.ParentList = Me
        ' skipped for loaded rows, whose GUID and values come from the dto straight after.
        If LoadDefaults Then
			o.DtoGUID = Guid.NewGuid
			o.LoadDefaults()
		End If
        Me.Add(o)
        Return o
    End Function

	Public ReadOnly Property Query As PosCommon.V_AppliedPymtsQueryHelper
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
		' clears the list before the call, so a reload never keeps earlier rows.
		Me.ClearItems()
		Dim svc As PosBeServiceClient = m_DataManager.DataService

        Dim rspObjs() As PosCommon.dtoV_AppliedPymts
		Try
		    rspObjs = svc.GetV_AppliedPymtss(Query.DataQuery, m_DataManager.UserAuth)
		Finally
		    svc.Close()
		End Try

        For Each dto In rspObjs
			NewV_AppliedPymts(False).LoadDataFromDto(dto)
		Next
    End Sub

    Public Overrides Sub Update()
		Dim dtoList As New List(Of PosCommon.dtoV_AppliedPymts)
		dtoList.AddRange(From s In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto)
		' deleted rows are sent along with the changed and inserted ones in a single call.
		dtoList.AddRange(From dBo In DeletedItems Select dBo.GetDto())
		' send the updates to the server
		Dim svc As PosBeServiceClient = m_DataManager.DataService
		Dim updDtos() As PosCommon.dtoV_AppliedPymts = Nothing
		Try
		    updDtos = svc.UpdateV_AppliedPymtss(dtoList.ToArray, m_DataManager.UserAuth)
		Finally
		    svc.Close()
		End Try
		MergeDtos(updDtos)
	End Sub

    ' copies the updated V_AppliedPymts dtos from the web service
	' onto the appropriate business objects in the collection
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_AppliedPymts)
		For Each dto In dtoList
			With dto
				' rows in the reply are matched by GUID; a deleted reply only clears the
				' DeletedItems entry.
				If .IsDeleted Then
					RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
				Else
					GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
				End If
			End With
		Next
	End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_AppliedPymts
        Dim retObj As V_AppliedPymts = Nothing

		' only the first match is used; an unknown GUID adds a new row at the end.
		Dim tmpList = (From s In Me Where s.DtoGUID = g Select s)
        If tmpList IsNot Nothing AndAlso tmpList.Count > 0 Then
            retObj = tmpList(0)
        Else
	    	retObj = NewV_AppliedPymts(False)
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
	Public Function GetClone() As V_AppliedPymtsCollection
		' items are cloned one by one into a list with the same DataManager; the query, order-by
		' field and deleted items are not copied.
		Dim retList As New V_AppliedPymtsCollection(m_DataManager)
		For Each obj In Me
			retList.Add(obj.GetClone)
		Next
		Return retList
	End Function

End Class
