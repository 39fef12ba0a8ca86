' Binds a list of V_AccountingTransfer items to a data service. Rows are loaded through the Query
' helper, changes are pushed back with Update, and the service's reply is merged in by DtoGUID.
' Both service paths read m_DataManager, so the list must be built with a DataManager before
' either is called.
Option Explicit Off
Imports System
Imports System.Linq
Imports System.Data.SqlClient
Imports GalriVik
Imports System.Collections.Generic
Imports System.ComponentModel
Imports PosCommon

Public Class  V_AccountingTransferCollection
Inherits BindingListView(Of V_AccountingTransfer)
    ''' <summary>
    ''' Its DataQuery is what LoadDataUsingQuery passes to the service.
    ''' </summary>
    Private m_QueryHelper As V_AccountingTransferQueryHelper = New V_AccountingTransferQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
	Public Sub New(ByVal dm As DataManager)
		m_DataManager = dm
	End Sub
    Public Sub New()
    	'this is used for serialization
    End Sub
	Public ReadOnly Property DataManager As DataManager
			Get
				Return m_DataManager
			End Get
	End Property


    ''' <summary>
    ''' Rows added through data binding go through the factory, so they get a fresh DtoGUID and
    ''' defaults like any other new item.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_AccountingTransfer()
    End Function
    'notes: added 1/27/08 makes factory add transparent to user
    Public Function NewV_AccountingTransfer() As V_AccountingTransfer
        Return NewV_AccountingTransfer(True)
    End Function
    Public Function NewV_AccountingTransfer(LoadDefaults As Boolean) As V_AccountingTransfer
        Dim o As New V_AccountingTransfer
        o.ParentList = Me
        If LoadDefaults Then
			o.DtoGUID = Guid.NewGuid
            o.LoadDefaults()
        End If
        
        MyBase.Add(o)
        Return o
    End Function




    Public ReadOnly Property Query() As V_AccountingTransferQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property
    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        ' The current items are cleared first, so any unsaved edits to them are lost when the list
        ' is reloaded.
        MyBase.ClearItems()
        Dim dservice As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList As dtoV_AccountingTransfer()
        If dservice IsNot Nothing Then
            dtoList = dservice.GetV_AccountingTransfers(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else

            With m_DataManager.DataService
                Try
                    dtoList = .GetV_AccountingTransfers(Me.Query.DataQuery, m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
		' An empty result leaves the list empty.
		For Each dto In dtoList
			NewV_AccountingTransfer(False).LoadDataFromDto(dto)
		Next

    End Sub


    Public Overrides Sub Update()

        Dim updateDTOList As New List(Of dtoV_AccountingTransfer)
        ' Unchanged items that are not inserted are left out of the request.
        updateDTOList.AddRange((From s In Me Where ((s.HasChanges) Or s.IsInserted) Select s.GetDto))
        updateDTOList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        Dim dtoList As dtoV_AccountingTransfer()
        'Update to Server
        Dim dservice As EmitterDataService = m_DataManager.EmitterDataService
        If dservice IsNot Nothing Then
            dtoList = dservice.UpdateV_AccountingTransfers(updateDTOList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            With m_DataManager.DataService
                Try
                    dtoList = .UpdateV_AccountingTransfers(updateDTOList.ToArray, m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        ' The reply is merged rather than reloaded, so items the service did not return keep their
        ' current state.
        MergeDtos(dtoList)
    End Sub

    Public Sub MergeDtos(ByVal dtoList As dtoV_AccountingTransfer())
        For Each dto In dtoList
            With dto
				If .IsDeleted Then
					Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
				Else
					'get matching or new object by PK
					GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
				End If

            End With
        Next

    End Sub
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_AccountingTransfer
        Dim p As V_AccountingTransfer = Nothing
        Dim result = (From s In Me Where s.DtoGUID = g Select s)
        ' With duplicate GUIDs, only the first match in list order is updated.
        If result IsNot Nothing AndAlso result.Count > 0 Then
            p = result(0)
        Else
            p = NewV_AccountingTransfer(False)
        End If
        Return p
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        'Need to remove the item from the deleted items collection
        For i = DeletedItems.Count - 1 To 0 Step -1
            If (DeletedItems(i).DtoGUID = g) Then
                DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    Public Function GetClone() As V_AccountingTransferCollection
        ' The copy shares this DataManager but gets its own new Query helper and an empty
        ' OrderbyField; only the items are cloned.
        Dim c As New V_AccountingTransferCollection(m_DataManager)

        For Each dBo In Me
            c.Add(dBo.GetClone)
        Next

        Return c
    End Function

End Class
