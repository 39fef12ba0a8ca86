' Keeps a bindable list of V_Customer rows and loads, refreshes and saves them as dtoV_Customer
' arrays. Each of the three data methods first asks the DataManager for an EmitterDataService and
' uses it when present. Otherwise it falls back to a PosBeServiceClient, which is closed in a
' Finally block. Loaded DTOs become new rows, while Update's reply goes through MergeDtos, which
' matches rows by DtoGUID.
Imports System.Data.SqlClient
Imports GalriVik
Imports PosCommon

Public Class V_CustomerCollection
    Inherits BindingListView(Of V_Customer)

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub

    Private m_QueryHelper As V_CustomerQueryHelper = New V_CustomerQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewV_Customer()
    End Function

    Public Function NewV_Customer() As V_Customer
        Return NewV_Customer(True)
    End Function

    ''' <summary>
    ''' AddNewCore and NewV_Customer() call this with True. It is called with False when a DTO will
    ''' supply the GUID and values.
    ''' </summary>
    Public Function NewV_Customer(LoadDefaults As Boolean) As V_Customer
        Dim item As V_Customer
        item = New V_Customer
        item.ParentList = Me
        If LoadDefaults Then
            item.DtoGUID = System.Guid.NewGuid
            item.LoadDefaults()
        End If
        Me.Add(item)
        Return item
    End Function

    Public ReadOnly Property Query As V_CustomerQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim eds As EmitterDataService = m_DataManager.EmitterDataService
        Dim Arr() As PosCommon.dtoV_Customer
        ' The emitter path returns a sequence that is converted with ToArray and is not closed
        ' here. Only the service-client branch opens and closes a connection.
        If eds IsNot Nothing Then
            Arr = eds.GetV_Customers(Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else
            Dim pds As PosBeServiceClient = m_DataManager.DataService
            Try
                Arr = pds.GetV_Customers(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                pds.Close()
            End Try
        End If

        For Each i In Arr
            NewV_Customer(False).LoadDataFromDto(i)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim eds As EmitterDataService = m_DataManager.EmitterDataService
        Dim Arr() As PosCommon.dtoV_Customer
        If eds IsNot Nothing Then
            ' The emitter receives the Decimal Id unchanged, while the service branch below
            ' narrows it with CInt. An Id such as 12.5 therefore reaches the two services as 12.5
            ' and 12.
            Arr = eds.GetV_CustomerWithDetails(Id, m_DataManager.UserAuth).ToArray()
        Else
            Dim pds As PosBeServiceClient = m_DataManager.DataService
            Try
                Arr = pds.GetV_CustomerWithDetails(CInt(Id), m_DataManager.UserAuth)
            Finally
                pds.Close()
            End Try
        End If

        For Each i In Arr
            NewV_Customer(False).LoadDataFromDto(i)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoV_Customer)
        ' Uses Or rather than OrElse, so both flags are read for every row. A row counts as
        ' pending when either flag is set.
        dtoList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        dtoList.AddRange((From dBo In DeletedItems() Select dBo.GetDto()))
        Dim eds As EmitterDataService = m_DataManager.EmitterDataService
        Dim Arr() As PosCommon.dtoV_Customer
        If eds IsNot Nothing Then
            Arr = eds.UpdateV_Customers(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim pds As PosBeServiceClient = m_DataManager.DataService
            Try
                Arr = pds.UpdateV_Customers(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                pds.Close()
            End Try
        End If
        ' Both branches leave Arr assigned by this point. If either service call throws, the
        ' exception passes out and nothing is merged.
        MergeDtos(Arr)
    End Sub

    Public Sub MergeDtos(dtoList() As PosCommon.dtoV_Customer)
        For Each t In dtoList
            Dim dtoT = t
            If dtoT.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(dtoT.DtoGUID)
            Else
                ' For example, a reply with one edited row and one deleted row refreshes the first
                ' in place and drops the second from DeletedItems.
                GetMatchingOrNewMemberByGUID(dtoT.DtoGUID).LoadDataFromDto(t)
            End If
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As System.Guid) As V_Customer
        Dim item As V_Customer
        item = Nothing
        Dim lv = (From s In Me Where s.DtoGUID = g Select s)
        If lv IsNot Nothing AndAlso lv.Count > 0 Then
            item = lv(0)
        Else
            item = NewV_Customer(False)
        End If
        Return item
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    Public Function GetClone() As V_CustomerCollection
        ' The clone shares this DataManager. Rows are cloned through GetClone and added with Add
        ' directly, so this method sets no ParentList or DtoGUID on them.
        Dim c As New V_CustomerCollection(m_DataManager)
        For Each i In Me
            c.Add(i.GetClone())
        Next
        Return c
    End Function
End Class
