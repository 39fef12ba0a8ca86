' Holds V_ItemDiscountReport objects in a bindable list and syncs them through the DataService
' only. LoadDataUsingQuery clears the list and appends one member per fetched DTO, and Update
' sends changed, inserted and deleted members and merges the returned array by DtoGUID. Each call
' closes the service in a Finally block, and both need the DataManager given to the constructor.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Class V_ItemDiscountReportCollection
    Inherits BindingListView(Of V_ItemDiscountReport)


    ''' <summary>
    ''' One helper instance lives as long as the collection, so criteria set on it stay in place
    ''' across repeated loads.
    ''' </summary>
    Private m_QueryHelper As New V_ItemDiscountReportQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager


    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm

    End Sub

    Public Sub New()

    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property


    ''' <summary>
    ''' The item returned is already in the list with a fresh GUID and defaults, created by
    ''' NewV_ItemDiscountReport.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_ItemDiscountReport()

    End Function
    Public Function NewV_ItemDiscountReport() As V_ItemDiscountReport
        Return NewV_ItemDiscountReport(True)

    End Function

    Public Function NewV_ItemDiscountReport(LoadDefaults As Boolean) As V_ItemDiscountReport
        Dim newItem As New V_ItemDiscountReport
        newItem.ParentList = Me

        If LoadDefaults Then
            newItem.DtoGUID = System.Guid.NewGuid
            newItem.LoadDefaults()

        End If
        MyBase.Add(newItem)

        Return newItem

    End Function
    Public ReadOnly Property Query As V_ItemDiscountReportQueryHelper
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
        Dim ds = DataManager.DataService
        Dim dtoList As PosCommon.dtoV_ItemDiscountReport() = Nothing
        ' dtoList starts as Nothing, but an exception from the call propagates after Close, so the
        ' loop only runs after a successful fetch.
        Try
            dtoList = ds.GetV_ItemDiscountReports(Me.Query.DataQuery, DataManager.UserAuth)
        Finally
            ds.Close()
        End Try

        For Each dto In dtoList
            NewV_ItemDiscountReport(False).LoadDataFromDto(dto)

        Next
    End Sub


    Public Overrides Sub Update()

        Dim DtoList As New List(Of dtoV_ItemDiscountReport)
        ' Changed or newly inserted members plus every member in DeletedItems go out in one batch;
        ' unchanged members are not sent.
        DtoList.AddRange((From s In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto))
        DtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

        Dim ds = DataManager.DataService
        Dim dtoArray As PosCommon.dtoV_ItemDiscountReport() = Nothing
        Try
            dtoArray = ds.UpdateV_ItemDiscountReports(DtoList.ToArray, DataManager.UserAuth)
        Finally
            ds.Close()
        End Try
        ' The DTOs the service returns, not the ones sent, are what update the list.
        MergeDtos(dtoArray)
    End Sub
    ''' <summary>
    ''' Each DTO flagged deleted drops one matching entry from DeletedItems; every other DTO
    ''' overwrites the member with the same DtoGUID, or a newly appended member if none matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoV_ItemDiscountReport())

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

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_ItemDiscountReport

        Dim temp = (From s In Me Where s.DtoGUID = g Select s)

        Dim rItem As V_ItemDiscountReport = Nothing
        If temp IsNot Nothing AndAlso temp.Count > 0 Then
            rItem = temp(0)

        Else
            rItem = NewV_ItemDiscountReport(False)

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

    Public Function GetClone() As V_ItemDiscountReportCollection
        Dim newList = New V_ItemDiscountReportCollection(m_DataManager)
        For Each itm In Me
            newList.Add(itm.GetClone)

        Next
        Return newList

    End Function

End Class
