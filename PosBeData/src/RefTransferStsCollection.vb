' Holds RefTransferSts items as a bindable list and moves them to and from the back end as DTOs. A
' load clears the list, asks either EmitterDataService or a PosBeServiceClient proxy for DTOs, and
' turns each into an item through NewRefTransferSts(False). Update collects the DTOs of pending
' changes and deletions, sends them, and feeds the reply to MergeDtos, which updates matching
' items, adds unmatched ones and prunes confirmed deletions by DtoGUID.
Imports GalriVik
Imports PosCommon
Imports Newtonsoft.Json

Partial Public Class RefTransferStsCollection
    Inherits BindingListView(Of RefTransferSts)

#Region " Properties "

    Private m_QueryHelper As RefTransferStsQueryHelper = New RefTransferStsQueryHelper
    Private m_OrderByField As String = ""

    Private m_DataManager As DataManager

    ''' <summary>
    ''' The DataManager given here supplies the service, proxy and UserAuth for every load and save;
    ''' an instance built without it cannot reach the back end.
    ''' </summary>
    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub


    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            DataManager = m_DataManager
        End Get
    End Property

#End Region

#Region " Core Functions "

#Region " CRUD Operations "

#Region " AddNew "

    Protected Overrides Function AddNewCore() As Object

        Return NewRefTransferSts()

    End Function

    Public Function NewRefTransferSts() As RefTransferSts

        Return NewRefTransferSts(True)

    End Function


    ''' <summary>
    ''' The GUID is assigned only on the defaults path, since items built for a DTO receive theirs
    ''' from LoadDataFromDto; MergeDtos relies on that GUID to find the item again after Update.
    ''' </summary>
    Public Function NewRefTransferSts(LoadDefaults As Boolean) As RefTransferSts

        Dim o As New RefTransferSts()
        o.ParentList = Me
        If LoadDefaults Then
            o.DtoGUID = Guid.NewGuid()
            o.LoadDefaults()
        End If
        Me.Add(o)
        Return o
    End Function


#End Region

#Region " Get Query Helper "
    Public ReadOnly Property Query As RefTransferStsQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

#End Region

#Region " Data Load "
    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property

    ''' <summary>
    ''' The filter comes from Query.DataQuery; with no EmitterDataService the proxy is opened per
    ''' call and closed in the Finally whether or not the fetch succeeds.
    ''' </summary>
    Public Sub LoadDataUsingQuery()

        Me.ClearItems()


        Dim lService As EmitterDataService = m_DataManager.EmitterDataService
        Dim lList As dtoRefTransferSts()

        If lService IsNot Nothing Then
            lList = lService.GetRefTransferStss(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim lProxy As PosBeServiceClient = m_DataManager.DataService
            Try
                lList = lProxy.GetRefTransferStss(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                lProxy.Close()
            End Try
        End If

        For Each lDto In lList
            Dim lNew As RefTransferSts = NewRefTransferSts(False)
            lNew.LoadDataFromDto(lDto)
        Next

    End Sub

    ''' <summary>
    ''' Only the proxy is used here. Id must parse as an Integer through CInt, so "42" loads id 42,
    ''' while text such as "abc" throws before the fetch, leaving the list empty.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As String)

        Me.ClearItems()

        Dim lProxy As PosBeServiceClient = m_DataManager.DataService
        Dim lList As dtoRefTransferSts() = Nothing
        Try
            lList = lProxy.GetRefTransferStsWithDetails(CInt(Id), m_DataManager.UserAuth)
        Finally
            lProxy.Close()
        End Try


        For Each lDto In lList
            Dim lNew As RefTransferSts = NewRefTransferSts(False)
            lNew.LoadDataFromDto(lDto)
        Next

    End Sub
#End Region

#Region " Save / Update "

    ''' <summary>
    ''' Unchanged items are left out of the request; the Or evaluates both HasChanges and IsInserted
    ''' for each item.
    ''' </summary>
    Public Overrides Sub Update()
        Dim lList As New List(Of dtoRefTransferSts)

        lList.AddRange((From S In Me
                        Where S.HasChanges Or S.IsInserted
                        Select S.GetDto))
        lList.AddRange((From dBo In DeletedItems
                        Select dBo.GetDto))

        Dim lUpdatedDtos As dtoRefTransferSts()
        Dim lService As EmitterDataService = m_DataManager.EmitterDataService

        If lService IsNot Nothing Then
            lUpdatedDtos = lService.UpdateRefTransferStss(lList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim lProxy As PosBeServiceClient = m_DataManager.DataService
            Try
                lUpdatedDtos = lProxy.UpdateRefTransferStss(lList.ToArray, m_DataManager.UserAuth)
            Finally
                lProxy.Close()
            End Try
        End If
        Me.MergeDtos(lUpdatedDtos)
    End Sub

    ''' <summary>
    ''' Each returned DTO either removes its deleted counterpart or refreshes the matching live
    ''' item, so the server's values overwrite local ones after a save.
    ''' </summary>
    Public Sub MergeDtos(dtoList As dtoRefTransferSts())
        For Each dto In dtoList
            With dto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim lChild As RefTransferSts = Me.GetMatchingOrNewMemberByGUID(.DtoGUID)
                    lChild.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As RefTransferSts
        Dim lChild As RefTransferSts = Nothing
        Dim lResults = From s In Me
                   Where s.DtoGUID = g
        Select s
        If lResults IsNot Nothing AndAlso lResults.Count > 0 Then
            lChild = lResults(0)
        Else
            lChild = NewRefTransferSts(False)
        End If
        Return lChild
    End Function

    ''' <summary>
    ''' Searching backward with Exit For removes only the last entry with the given GUID, leaving
    ''' any earlier duplicate in place.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        For lIdx As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(lIdx).DtoGUID = g Then
                DeletedItems.RemoveAt(lIdx)
                Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As RefTransferStsCollection
        Dim lColl As New RefTransferStsCollection(m_DataManager)
        For Each item As RefTransferSts In Me
            lColl.Add(item.GetClone)
        Next
        Return lColl
    End Function

#End Region

#End Region

#End Region

End Class
