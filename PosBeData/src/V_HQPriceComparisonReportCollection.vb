Imports GalriVik

''' <summary>
''' Client-side list of V_HQPriceComparisonReport rows. Rows are fetched from the remote service by
''' query, and changes go back in one call. The service reply is merged into the list by DtoGUID, so
''' each row's GUID must stay unchanged.
''' </summary>
Public Class V_HQPriceComparisonReportCollection
    Inherits BindingListView(Of V_HQPriceComparisonReport)

    ' set Orderby field when using custom field
    ' leave blank for primary key sort order
    Private m_QueryHelper As New PosCommon.V_HQPriceComparisonReportQueryHelper
	Private m_OrderByField As String = ""

	' use the data manager as an internal, private field.
	Private m_DataManager As DataManager

	Public Sub New(ByVal dm As DataManager)
		m_DataManager = dm
	End Sub
	''' <summary>
	''' this constructor sets no DataManager, which LoadDataUsingQuery and Update both use.
	''' </summary>
	Public Sub New()
	End Sub
    Public ReadOnly Property DataManager As DataManager
        Get
			Return m_DataManager
		End Get
    End Property

    ''' <summary>
    ''' a row added by a bound control gets a fresh GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_HQPriceComparisonReport()
    End Function

    ' Add a new V_HQPriceComparisonReport object to the collection.
    Public Function NewV_HQPriceComparisonReport() As V_HQPriceComparisonReport
        Return NewV_HQPriceComparisonReport(True)
    End Function

    ' Add a new V_HQPriceComparisonReport object to the collection, passing 
    ' a flag indicating if LoadDefaults should be called.
    Public Function NewV_HQPriceComparisonReport(ByVal LoadDefaults As Boolean) As V_HQPriceComparisonReport
        Dim o As New V_HQPriceComparisonReport
        ' ParentList is set before the row joins the list.
        o.ParentList = Me
        ' a row created without defaults has no GUID of its own until a dto is loaded into it.
        If LoadDefaults Then
			o.DtoGUID = Guid.NewGuid
			o.LoadDefaults()
		End If
        Me.Add(o)
        Return o
    End Function

	Public ReadOnly Property Query As PosCommon.V_HQPriceComparisonReportQueryHelper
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
		' removes the current rows first, so the result holds only what this query returns.
		Me.ClearItems()
		Dim svc As PosBeServiceClient = m_DataManager.DataService

        Dim rspObjs() As PosCommon.dtoV_HQPriceComparisonReport
		Try
		    rspObjs = svc.GetV_HQPriceComparisonReports(Query.DataQuery, m_DataManager.UserAuth)
		Finally
		    svc.Close()
		End Try

        For Each dto In rspObjs
			NewV_HQPriceComparisonReport(False).LoadDataFromDto(dto)
		Next
    End Sub

    Public Overrides Sub Update()
		Dim dtoList As New List(Of PosCommon.dtoV_HQPriceComparisonReport)
		dtoList.AddRange(From s In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto)
		' both changed or inserted rows and deleted rows go to the service in this one call.
		dtoList.AddRange(From dBo In DeletedItems Select dBo.GetDto())
		' send the updates to the server
		Dim svc As PosBeServiceClient = m_DataManager.DataService
		Dim updDtos() As PosCommon.dtoV_HQPriceComparisonReport = Nothing
		Try
		    updDtos = svc.UpdateV_HQPriceComparisonReports(dtoList.ToArray, m_DataManager.UserAuth)
		Finally
		    svc.Close()
		End Try
		MergeDtos(updDtos)
	End Sub

    ' copies the updated V_HQPriceComparisonReport dtos from the web service
	' onto the appropriate business objects in the collection
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_HQPriceComparisonReport)
		For Each dto In dtoList
			With dto
				' a deleted reply only takes the row out of DeletedItems; any other reply is
				' copied onto the row with the same GUID.
				If .IsDeleted Then
					RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
				Else
					GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
				End If
			End With
		Next
	End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_HQPriceComparisonReport
        Dim retObj As V_HQPriceComparisonReport = Nothing

		' the first row with this GUID is returned; if none exists a new row is appended and
		' returned.
		Dim tmpList = (From s In Me Where s.DtoGUID = g Select s)
        If tmpList IsNot Nothing AndAlso tmpList.Count > 0 Then
            retObj = tmpList(0)
        Else
	    	retObj = NewV_HQPriceComparisonReport(False)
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
	Public Function GetClone() As V_HQPriceComparisonReportCollection
		' the copy holds clones of the rows and the same DataManager; a fresh query helper, blank
		' order-by field and no deleted rows.
		Dim retList As New V_HQPriceComparisonReportCollection(m_DataManager)
		For Each obj In Me
			retList.Add(obj.GetClone)
		Next
		Return retList
	End Function

End Class
