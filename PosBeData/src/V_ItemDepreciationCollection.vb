' Holds V_ItemDepreciation objects in a bindable list and moves them to and from a data service as
' DTOs. Loading clears the list, fetches DTOs through the DataManager's EmitterDataService when it
' has one, or else through a DataService that is closed afterwards, and wraps each DTO in a new
' member. Update sends changed, inserted and deleted members the same way and merges the returned
' array back by DtoGUID. Every load and update reads the DataManager passed to the constructor.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Class V_ItemDepreciationCollection
    Inherits BindingListView(Of V_ItemDepreciation)


    Private m_QueryHelper As New V_ItemDepreciationQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager


    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm

    End Sub

    ''' <summary>
    ''' Leaves m_DataManager as Nothing, so loading or updating through a collection built this way
    ''' fails on its first DataManager access.
    ''' </summary>
    Public Sub New()

    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property


    Protected Overrides Function AddNewCore() As Object
        Return NewV_ItemDepreciation()

    End Function
    Public Function NewV_ItemDepreciation() As V_ItemDepreciation
        Return NewV_ItemDepreciation(True)

    End Function

    ''' <summary>
    ''' With LoadDefaults False the item gets no GUID or defaults here; the loaders pass False
    ''' because they call LoadDataFromDto on the returned item immediately.
    ''' </summary>
    Public Function NewV_ItemDepreciation(LoadDefaults As Boolean) As V_ItemDepreciation
        Dim newItem As New V_ItemDepreciation
        newItem.ParentList = Me

        If LoadDefaults Then
            newItem.DtoGUID = System.Guid.NewGuid
            newItem.LoadDefaults()

        End If
        MyBase.Add(newItem)

        Return newItem

    End Function
    Public ReadOnly Property Query As V_ItemDepreciationQueryHelper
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
        Dim dtoList As dtoV_ItemDepreciation()

        If eds IsNot Nothing Then
            dtoList = eds.GetV_ItemDepreciations(Me.Query.DataQuery, DataManager.UserAuth).ToArray

        Else
            Dim ds = DataManager.DataService
            ' Finally closes the service even when the call throws, so the exception reaches the
            ' caller with the service closed and the list already cleared.
            Try
                dtoList = ds.GetV_ItemDepreciations(Me.Query.DataQuery, DataManager.UserAuth)
            Finally
                ds.Close()
            End Try

        End If


        For Each dto In dtoList
            NewV_ItemDepreciation(False).LoadDataFromDto(dto)

        Next
    End Sub

    ''' <summary>
    ''' Unlike the query path, the emitter receives Id as a Decimal while the DataService receives
    ''' CInt(Id), which rounds to the nearest integer with ties to even (2.5 gives 2, 3.5 gives 4)
    ''' and throws OverflowException outside the Int32 range.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        MyBase.ClearItems()

        Dim eds = DataManager.EmitterDataService
        Dim dtoList As dtoV_ItemDepreciation()

        If eds IsNot Nothing Then
            dtoList = eds.GetV_ItemDepreciationWithDetails(Id, DataManager.UserAuth).ToArray

        Else
            Dim ds = DataManager.DataService
            Try
                dtoList = ds.GetV_ItemDepreciationWithDetails(CInt(Id), DataManager.UserAuth)
            Finally
                ds.Close()
            End Try

        End If
        For Each dto In dtoList
            NewV_ItemDepreciation(False).LoadDataFromDto(dto)

        Next

    End Sub


    Public Overrides Sub Update()

        Dim DtoList As New List(Of dtoV_ItemDepreciation)
        DtoList.AddRange((From s In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto))
        DtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

        Dim eds = DataManager.EmitterDataService
        Dim dtoArray As dtoV_ItemDepreciation()

        If eds IsNot Nothing Then
            dtoArray = eds.UpdateV_ItemDepreciations(DtoList.ToArray, DataManager.UserAuth).ToArray

        Else
            Dim ds = DataManager.DataService
            Try
                dtoArray = ds.UpdateV_ItemDepreciations(DtoList.ToArray, DataManager.UserAuth)
            Finally
                ds.Close()
            End Try

        End If
        MergeDtos(dtoArray)
    End Sub
    Public Sub MergeDtos(ByVal dtoList As dtoV_ItemDepreciation())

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

    ''' <summary>
    ''' The query is re-run by Count and again by the index, and with duplicate GUIDs the first in
    ''' list order wins; a miss appends an item without defaults, which the caller then loads.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_ItemDepreciation

        Dim temp = (From s In Me Where s.DtoGUID = g Select s)

        Dim rItem As V_ItemDepreciation = Nothing
        If temp IsNot Nothing AndAlso temp.Count > 0 Then
            rItem = temp(0)

        Else
            rItem = NewV_ItemDepreciation(False)

        End If

        Return rItem
    End Function


    ' search the deleted list backwards and remove the first item found with the given GUID
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)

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

    Public Function GetClone() As V_ItemDepreciationCollection
        Dim newList = New V_ItemDepreciationCollection(m_DataManager)
        For Each itm In Me
            newList.Add(itm.GetClone)

        Next
        Return newList

    End Function

End Class
