' Holds a bindable list of V_GLEntriesReport items and moves them to and from the PosBe data
' service as DTOs. LoadDataUsingQuery replaces the contents with the rows returned for the Query
' helper's filter. Update sends changed, inserted and deleted items in one batch, and MergeDtos
' folds the reply back in, matching items by DtoGUID. Both calls read DataService and UserAuth
' from the DataManager, so the collection must be built with one.
Option Strict Off
Imports System
Imports System.Linq
Imports PosCommon
Imports GalriVik


Public Class V_GLEntriesReportCollection
    Inherits BindingListView(Of V_GLEntriesReport)

	'declarations
    Private m_QueryHelper As V_GLEntriesReportQueryHelper = New V_GLEntriesReportQueryHelper
    ''' <summary>
    ''' Starts as an empty string and is not carried over by GetClone.
    ''' </summary>
    Private m_OrderByField As String = "" 'don't reference directly.. use the property.
    Private m_DataManager As DataManager
	
    'constructors
	
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' Leaves m_DataManager as Nothing, and LoadDataUsingQuery and Update dereference it, so those
    ''' calls need the other constructor.
    ''' </summary>
    Public Sub New()

    End Sub


    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property
    'command methods
	
    Protected Overrides Function AddNewCore() As Object
        ' Sends the binding list's add-new request down the defaults path, so a row added from a
        ' bound grid gets a fresh GUID and default values.
        Return Me.NewV_GLEntriesReport
    End Function
	
    Public Function NewV_GLEntriesReport() As V_GLEntriesReport
        Return NewV_GLEntriesReport(True)
    End Function
	
    ''' <summary>
    ''' True gives the item a new DtoGUID and its defaults. False leaves both for LoadDataFromDto to
    ''' fill, which is how loading and merging use it. In either case the item is parented to this
    ''' list and appended.
    ''' </summary>
    Public Function NewV_GLEntriesReport(ByVal LoadDefaults As Boolean) As V_GLEntriesReport
		
        Dim dBo As New V_GLEntriesReport
        dBo.ParentList = Me
        If LoadDefaults Then
            dBo.DtoGUID = System.Guid.NewGuid
            dBo.LoadDefaults()
            Me.Add(dBo)

        Else
            Me.Add(dBo)
        End If
		
        Return dBo
    End Function
	
    Public ReadOnly Property Query() As V_GLEntriesReportQueryHelper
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
	
    ''' <summary>
    ''' The list is cleared before the call, so if the service throws, the collection stays empty.
    ''' The client is closed in Finally either way.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
		' Clear the collection
		Me.ClearItems()
		
		' Get the data and populate.
		Dim theService As PosBeServiceClient = Me.m_DataManager.DataService
		
		Dim DtoList As dtoV_GLEntriesReport() = Nothing
		Try
		    DtoList = theService.GetV_GLEntriesReports(Me.Query.DataQuery,m_DataManager.UserAuth)
		Finally
		    theService.Close()
		End Try

        For Each dtoItem As dtoV_GLEntriesReport In DtoList
            ' Each DTO becomes a new item without defaults and keeps the DtoGUID the service sent,
            ' so later merges can find it.
            NewV_GLEntriesReport(False).LoadDataFromDto(dtoItem)
        Next
		
    End Sub
		
	Public Overrides Sub Update()
        Dim ToUpdate As New List(Of dtoV_GLEntriesReport)
		
        ' The batch holds changed or newly inserted live items first, then every entry in
        ' DeletedItems.
        ToUpdate.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        ToUpdate.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

        'Get the service client.
        Dim theService As PosBeServiceClient = Me.m_DataManager.DataService
        Dim returnList As dtoV_GLEntriesReport() = Nothing
        Try
            returnList = theService.UpdateV_GLEntriesReports(ToUpdate.ToArray,m_DataManager.UserAuth)
        Finally
            theService.Close()
        End Try

        'Merge in the changes
        Me.MergeDtos(returnList)
		
	End Sub
	
    Public Sub MergeDtos(ByVal dtoList As dtoV_GLEntriesReport())
        For Each dto As dtoV_GLEntriesReport In dtoList
            With dto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next

    End Sub
	
    ''' <summary>
    ''' Returns the first item whose DtoGUID equals g. If nothing matches, it appends a new item
    ''' without defaults, so a GUID in the reply that the list lacks becomes a new row.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_GLEntriesReport
		
		Dim returnV As V_GLEntriesReport = Nothing

        Dim matchingMembers = From s In Me Where s.DtoGUID = g
                             Select s
		
        If Not matchingMembers Is Nothing AndAlso matchingMembers.Count > 0 Then
			returnV = matchingMembers(0)
        Else
            returnV = Me.NewV_GLEntriesReport(False)
        End If
		
        Return returnV
		
    End Function
	
	'Removes the first record it finds in the deleted items collection with the specified g.
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' Walks backward and stops after one removal, so with duplicate GUIDs only the
        ' highest-index entry is removed.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds a new collection on the same DataManager from each item's own GetClone. DeletedItems
    ''' and OrderbyField are not copied, and the clone starts with a fresh query helper.
    ''' </summary>
    Public Function GetClone() As V_GLEntriesReportCollection
        GetClone = New V_GLEntriesReportCollection(m_DataManager)
        For Each item As V_GLEntriesReport In Me
            GetClone.Add(item.GetClone())
        Next
    End Function
	
End Class
