''' <summary>
''' Keeps a bindable list of V_Web_Item_Deactivate objects in step with the DataManager's data
''' service. LoadDataUsingQuery replaces the contents with one item per DTO returned for the Query
''' criteria. Update sends changed, inserted and deleted items back in one call, and MergeDtos folds
''' the returned DTOs in, matching them to members by DtoGUID. That GUID is the shared key, so items
''' made through the default path get a fresh one.
''' </summary>
Public Class V_Web_Item_DeactivateCollection
    Inherits GalriVik.BindingListView(Of V_Web_Item_Deactivate)

    Private m_QueryHelper As New PosCommon.V_Web_Item_DeactivateQueryHelper

    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Load and Update take the data service and UserAuth from this DataManager, so it must be
    ''' supplied here before either is called.
    ''' </summary>
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New()
    End Sub
    Private m_DataManager As DataManager
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewV_Web_Item_Deactivate()
    End Function


    Public Function NewV_Web_Item_Deactivate() As V_Web_Item_Deactivate
        Return NewV_Web_Item_Deactivate(True)
    End Function

    Public Function NewV_Web_Item_Deactivate(ByVal LoadDefaults As Boolean) As V_Web_Item_Deactivate
        ' ParentList links the item back to this list. With LoadDefaults False nothing else is
        ' set, for callers that fill the item from a DTO next.
        Dim iI = New V_Web_Item_Deactivate With {.ParentList = Me}
        If LoadDefaults Then
            iI.DtoGUID = Guid.NewGuid
            iI.LoadDefaults()
        End If
        ' The item is appended on both paths, so even the merge path grows the list.
        Me.Add(iI)
        Return iI
    End Function

    Public ReadOnly Property Query() As PosCommon.V_Web_Item_DeactivateQueryHelper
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
        ' Old items are dropped first. If the service call throws, the list stays empty and Close
        ' still runs.
        Me.ClearItems()
        Dim iDs = m_DataManager.DataService
        Dim iDtos As PosCommon.dtoV_Web_Item_Deactivate() = Nothing
        Try
            iDtos = iDs.GetV_Web_Item_Deactivates(Query.DataQuery, m_DataManager.UserAuth)
        Finally
            iDs.Close()
        End Try
        For Each iDto In iDtos
            Me.NewV_Web_Item_Deactivate(False).LoadDataFromDto(iDto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList = New List(Of PosCommon.dtoV_Web_Item_Deactivate)
        ' Unchanged items are skipped but every deleted item is sent, so one edit, one insert and
        ' two deletions make a batch of four DTOs.
        dtoList.AddRange((From s In Me Where s.HasChanges Or
               s.IsInserted Select s.GetDto))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        Dim iDs = m_DataManager.DataService
        Dim iDtos As PosCommon.dtoV_Web_Item_Deactivate() = Nothing
        Try
            iDtos = iDs.UpdateV_Web_Item_Deactivates(dtoList.ToArray,
               m_DataManager.UserAuth)
        Finally
            iDs.Close()
        End Try
        MergeDtos(iDtos)
    End Sub

    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_Web_Item_Deactivate)
        For Each iDto In dtoList
            With iDto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(iDto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_Web_Item_Deactivate
        Dim iR As V_Web_Item_Deactivate = Nothing
        ' A new member is appended, so a later DTO with the same GUID in one batch updates it
        ' rather than adding a second. When GUIDs repeat, the first match wins.
        Dim iRs = (From s In Me Where s.DtoGUID = g Select s)
        If iRs IsNot Nothing AndAlso iRs.Count > 0 Then
            iR = iRs(0)
        Else
            iR = Me.NewV_Web_Item_Deactivate(False)
        End If
        Return iR
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Only the last entry with this GUID is removed. No match leaves DeletedItems unchanged.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    Public Function GetClone() As V_Web_Item_DeactivateCollection
        Dim iNewList = New V_Web_Item_DeactivateCollection(m_DataManager)
        For Each iItem In Me
            iNewList.Add(iItem.GetClone)
        Next
        Return iNewList
    End Function

End Class
