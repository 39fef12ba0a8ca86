' Holds V_ItemInventoryActivity objects in a bindable list and moves them to and from a data
' service as DTOs. LoadDataUsingQuery clears the list and rebuilds it from DTOs fetched by the
' query helper's criteria, preferring the DataManager's EmitterDataService over a DataService that
' is closed after use. Update sends changed, inserted and deleted members through the same choice
' of service and merges the returned DTOs back by DtoGUID.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Class V_ItemInventoryActivityCollection
    Inherits BindingListView(Of V_ItemInventoryActivity)


    Private m_QueryHelper As New V_ItemInventoryActivityQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager


    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm

    End Sub

    ''' <summary>
    ''' A collection built without a DataManager cannot load or update, since both read DataManager
    ''' first.
    ''' </summary>
    Public Sub New()

    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property


    Protected Overrides Function AddNewCore() As Object
        Return NewV_ItemInventoryActivity()

    End Function
    Public Function NewV_ItemInventoryActivity() As V_ItemInventoryActivity
        Return NewV_ItemInventoryActivity(True)

    End Function

    Public Function NewV_ItemInventoryActivity(LoadDefaults As Boolean) As V_ItemInventoryActivity
        Dim newItem As New V_ItemInventoryActivity
        newItem.ParentList = Me

        If LoadDefaults Then
            newItem.DtoGUID = System.Guid.NewGuid
            newItem.LoadDefaults()

        End If
        MyBase.Add(newItem)

        Return newItem

    End Function
    ''' <summary>
    ''' Returns the same helper instance each time, so criteria set through it before
    ''' LoadDataUsingQuery decide what that load fetches.
    ''' </summary>
    Public ReadOnly Property Query As V_ItemInventoryActivityQueryHelper
        Get
            Return m_QueryHelper

        End Get
    End Property

    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()

        MyBase.ClearItems()

        Dim eds = DataManager.EmitterDataService
        Dim dtoList As dtoV_ItemInventoryActivity()

        If eds IsNot Nothing Then
            ' The emitter result is copied into an array with ToArray; the DataService path
            ' already yields an array.
            dtoList = eds.GetV_ItemInventoryActivitys(Me.Query.DataQuery, DataManager.UserAuth).ToArray

        Else
            Dim ds = DataManager.DataService
            ' Finally closes the DataService whether or not the call throws; the emitter branch
            ' opens nothing to close.
            Try
                dtoList = ds.GetV_ItemInventoryActivitys(Me.Query.DataQuery, DataManager.UserAuth)
            Finally
                ds.Close()
            End Try

        End If


        For Each dto In dtoList
            NewV_ItemInventoryActivity(False).LoadDataFromDto(dto)

        Next
    End Sub


    Public Overrides Sub Update()

        Dim DtoList As New List(Of dtoV_ItemInventoryActivity)
        DtoList.AddRange((From s In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto))
        DtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

        Dim eds = DataManager.EmitterDataService
        Dim dtoArray As dtoV_ItemInventoryActivity()

        If eds IsNot Nothing Then
            dtoArray = eds.UpdateV_ItemInventoryActivitys(DtoList.ToArray, DataManager.UserAuth).ToArray

        Else
            Dim ds = DataManager.DataService
            Try
                dtoArray = ds.UpdateV_ItemInventoryActivitys(DtoList.ToArray, DataManager.UserAuth)
            Finally
                ds.Close()
            End Try

        End If
        MergeDtos(dtoArray)
    End Sub
    ''' <summary>
    ''' Matching is only by DtoGUID, so a returned DTO whose GUID matches no member becomes an extra
    ''' member rather than being dropped.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoV_ItemInventoryActivity())

        For Each dto In dtoList
            With dto
                If .IsDeleted Then

                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)

                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)


                End If

            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_ItemInventoryActivity

        Dim temp = (From s In Me Where s.DtoGUID = g Select s)

        Dim rItem As V_ItemInventoryActivity = Nothing
        If temp IsNot Nothing AndAlso temp.Count > 0 Then
            rItem = temp(0)

        Else
            rItem = NewV_ItemInventoryActivity(False)

        End If

        Return rItem
    End Function


    ' search the deleted list backwards and remove the first item found with the given GUID
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)

        ' Only one entry is removed per call: for DeletedItems [A, B, A] and g = A, index 2 goes
        ' and [A, B] remains.
        Dim i As Integer = Me.DeletedItems.Count - 1
        Do Until i < 0
            With Me.DeletedItems(i)
                If .DtoGUID = g Then
                    Me.DeletedItems.RemoveAt(i)
                    Return
                End If
            End With
            i -= 1

        Loop


    End Sub

    ''' <summary>
    ''' Only the cloned items and the DataManager carry over; the copy gets its own empty query
    ''' helper and order field, and items are added with Add rather than the factory method.
    ''' </summary>
    Public Function GetClone() As V_ItemInventoryActivityCollection
        Dim newList = New V_ItemInventoryActivityCollection(m_DataManager)
        For Each itm In Me
            newList.Add(itm.GetClone)

        Next
        Return newList

    End Function

End Class
