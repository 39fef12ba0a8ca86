' Holds a bindable list of UPCSearch items and keeps it in step with the data service.
' LoadDataUsingQuery replaces the contents with the rows the service returns for the Query
' helper's DataQuery. Update sends pending inserts, edits and deletions back, and passes the rows
' that come back to MergeDtos, which matches them to items by DtoGUID. Both calls use the
' DataManager's EmitterDataService when it is set, and otherwise a PosBeServiceClient taken from
' DataManager.DataService.
Option Strict On

Imports GalriVik
Imports PosCommon

Public Class UPCSearchCollection
	Inherits BindingListView(Of UPCSearch)

       Private m_QueryHelper As New PosCommon.UPCSearchQueryHelper
       Private m_OrderByField As String = ""
       Private m_DataManager As DataManager

       ''' <summary>
       ''' The load and update methods read m_DataManager without a null check, so they need an
       ''' instance built here with a non-null manager; passing Nothing leaves the field Nothing.
       ''' </summary>
       Public Sub New(ByVal dm As DataManager)
           If (dm IsNot Nothing) Then m_DataManager = dm
       End Sub

       Public Sub New()
       End Sub

       Public ReadOnly Property DataManager() As DataManager
           Get
               Return m_DataManager
           End Get
       End Property

       ''' <summary>
       ''' The binding list calls this when a bound control adds a row. The returned item already
       ''' has a fresh GUID and defaults, and NewUPCSearch has already added it to the list.
       ''' </summary>
       Protected Overrides Function AddNewCore() As Object
           Return NewUPCSearch()
       End Function


       Public Function NewUPCSearch() As UPCSearch
           Return NewUPCSearch(True)
       End Function

       ''' <summary>
       ''' With LoadDefaults False the item gets no GUID and no defaults, which suits callers that
       ''' fill it from a dto straight after. Either way the item is linked to this list and
       ''' appended before it is returned.
       ''' </summary>
       Public Function NewUPCSearch(ByVal LoadDefaults As Boolean) As UPCSearch

		Dim tBo As New UPCSearch
           tBo.ParentList = Me

           If LoadDefaults Then
               tBo.DtoGUID = System.Guid.NewGuid
               tBo.LoadDefaults()
           End If

           Me.Add(tBo)
           Return tBo

       End Function


       Public ReadOnly Property Query() As UPCSearchQueryHelper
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

           ' Clearing first makes the result a replacement rather than an append; each dto below
           ' is added through NewUPCSearch(False) and then filled.
           Me.ClearItems()

		Dim emitterService As EmitterDataService = m_DataManager.EmitterDataService

		Dim dtos() As dtoUPCSearch

		If Not emitterService Is Nothing Then
			dtos = (emitterService.GetUPCSearchs(Query.DataQuery, Me.m_DataManager.UserAuth).ToArray)
		Else
			' Only ever one user so we can safely just open a new dataService.
			Using ds As PosBeServiceClient = m_DataManager.DataService
				dtos = ds.GetUPCSearchs(Query.DataQuery, Me.m_DataManager.UserAuth)
			End Using
		End If

		For Each dto In dtos
               Dim tBo As UPCSearch = NewUPCSearch(False)
               tBo.LoadDataFromDto(dto)
           Next

       End Sub

       Public Overrides Sub Update()

           Dim t As New List(Of dtoUPCSearch)

           ' Changed and newly inserted items go first, then every item in DeletedItems, so one
           ' service call carries all three kinds of change.
           t.AddRange((From s In Me Where (s.HasChanges = True) Or (s.IsInserted = True) Select s.GetDto))

           t.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

		Dim emitterService As EmitterDataService = m_DataManager.EmitterDataService

		Dim dtos() As dtoUPCSearch

		If Not emitterService Is Nothing Then
			dtos = (emitterService.UpdateUPCSearchs(t.ToArray, Me.m_DataManager.UserAuth).ToArray)
		Else
			' Only ever one user so we can safely just open a new dataService.
			Dim ds As PosBeServiceClient = m_DataManager.DataService
			' The client is closed in Finally, so it is closed even when the update call throws.
			Try
			    dtos = ds.UpdateUPCSearchs(t.ToArray, Me.m_DataManager.UserAuth)
			Finally
			    ds.Close()
			End Try
		End If

           MergeDtos(dtos)

       End Sub

       Public Sub MergeDtos(ByVal dtoList() As dtoUPCSearch)

           ' A row flagged deleted only drops its entry from DeletedItems. Any other row refreshes
           ' the item with the same DtoGUID, or becomes a new item if no item has it.
           For Each tDto In dtoList

               With tDto
                   If .IsDeleted Then
                       RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                   Else
                       Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(tDto)
                   End If
               End With

           Next

       End Sub


       Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As UPCSearch
           Dim ret As UPCSearch = Nothing
           Dim ll As IEnumerable(Of UPCSearch) = (From s In Me Where s.DtoGUID = g Select s)

           ' The query never yields Nothing, so the count is the real test. If two items share a
           ' GUID, the first in list order is returned. An unmatched GUID adds a new item without
           ' defaults.
           If (Not ll Is Nothing) AndAlso (ll.Count > 0) Then
               ret = ll(0)
           Else
               ret = NewUPCSearch(False)
           End If
           Return ret
       End Function

       Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
           ' Scans from the end and stops at the first hit, so for a GUID listed twice only the
           ' later entry is removed; an unknown GUID changes nothing.
           For i As Integer = (Me.DeletedItems.Count - 1) To 0 Step -1
               If (Me.DeletedItems(i).DtoGUID = g) Then
                   Me.DeletedItems.RemoveAt(i)
                   Exit For
               End If
           Next
       End Sub

       ''' <summary>
       ''' The copy shares the DataManager and gets a clone of each live item; entries in
       ''' DeletedItems and the OrderbyField value are not copied.
       ''' </summary>
       Public Function GetClone() As UPCSearchCollection
           Dim l As New UPCSearchCollection(m_DataManager)

           For Each t As UPCSearch In Me
               l.Add(t.GetClone)
           Next

           Return l

       End Function

   End Class
