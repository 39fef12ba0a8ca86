' Keeps a bindable list of V_CustomerBalanceInfo rows in step with the PosBeServiceClient by
' exchanging dtoV_CustomerBalanceInfo arrays. Both load methods clear the list and rebuild it from
' the returned DTOs: one chooses rows with the Query helper and the other with a numeric Id.
' Update sends pending changes, and MergeDtos reconciles the reply by DtoGUID. Every call takes
' its client from the DataManager and closes it in a Finally block.
Imports System.Data.SqlClient
Imports GalriVik
Imports PosCommon

Public Class V_CustomerBalanceInfoCollection
    Inherits BindingListView(Of V_CustomerBalanceInfo)

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub

    ''' <summary>
    ''' There is one helper per collection. Callers set its criteria through Query before calling
    ''' LoadDataUsingQuery, which sends its DataQuery.
    ''' </summary>
    Private m_QueryHelper As V_CustomerBalanceInfoQueryHelper = New V_CustomerBalanceInfoQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewV_CustomerBalanceInfo()
    End Function

    Public Function NewV_CustomerBalanceInfo() As V_CustomerBalanceInfo
        Return NewV_CustomerBalanceInfo(True)
    End Function

    Public Function NewV_CustomerBalanceInfo(LoadDefaults As Boolean) As V_CustomerBalanceInfo
        Dim item As V_CustomerBalanceInfo
        item = New V_CustomerBalanceInfo
        item.ParentList = Me
        If LoadDefaults Then
            item.DtoGUID = System.Guid.NewGuid
            item.LoadDefaults()
        End If
        Me.Add(item)
        Return item
    End Function

    Public ReadOnly Property Query As V_CustomerBalanceInfoQueryHelper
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
        Dim pds As PosBeServiceClient = m_DataManager.DataService
        Dim Arr() As PosCommon.dtoV_CustomerBalanceInfo

        Try
            Arr = pds.GetV_CustomerBalanceInfos(Query.DataQuery, m_DataManager.UserAuth)
        Finally
            pds.Close()
        End Try

        ' Each DTO becomes a new row added with False, so its DtoGUID and values come from the DTO
        ' rather than from defaults.
        For Each i In Arr
            NewV_CustomerBalanceInfo(False).LoadDataFromDto(i)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim pds As PosBeServiceClient = m_DataManager.DataService
        Dim Arr() As PosCommon.dtoV_CustomerBalanceInfo

        Try
            ' CInt rounds the Decimal to the nearest integer with ties going to even, so 7.5 and
            ' 8.5 both ask for 8. Values outside the Int32 range throw OverflowException.
            Arr = pds.GetV_CustomerBalanceInfoWithDetails(CInt(Id), m_DataManager.UserAuth)
        Finally
            pds.Close()
        End Try

        For Each i In Arr
            NewV_CustomerBalanceInfo(False).LoadDataFromDto(i)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoV_CustomerBalanceInfo)
        dtoList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        dtoList.AddRange((From dBo In DeletedItems() Select dBo.GetDto()))
        Dim pds As PosBeServiceClient = m_DataManager.DataService
        Dim Arr() As PosCommon.dtoV_CustomerBalanceInfo
        Try
            Arr = pds.UpdateV_CustomerBalanceInfos(dtoList.ToArray, m_DataManager.UserAuth)
        Finally
            pds.Close()
        End Try
        MergeDtos(Arr)
    End Sub

    ''' <summary>
    ''' A deleted DTO drops its row from DeletedItems. Any other DTO refreshes the row with the same
    ''' DtoGUID, or appends a new row when none matches.
    ''' </summary>
    Public Sub MergeDtos(dtoList() As PosCommon.dtoV_CustomerBalanceInfo)
        For Each t In dtoList
            Dim dtoT = t
            If dtoT.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(dtoT.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(dtoT.DtoGUID).LoadDataFromDto(t)
            End If
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As System.Guid) As V_CustomerBalanceInfo
        Dim item As V_CustomerBalanceInfo
        item = Nothing
        Dim lv = (From s In Me Where s.DtoGUID = g Select s)
        ' The query is never Nothing. With duplicate GUIDs the first matching row in list order is
        ' taken; with no match, a bare row without defaults is appended for the DTO to fill.
        If lv IsNot Nothing AndAlso lv.Count > 0 Then
            item = lv(0)
        Else
            item = NewV_CustomerBalanceInfo(False)
        End If
        Return item
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Walks backwards and stops at the first hit, so only the last-positioned row with this
        ' GUID is removed and any duplicates stay.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    Public Function GetClone() As V_CustomerBalanceInfoCollection
        Dim c As New V_CustomerBalanceInfoCollection(m_DataManager)
        For Each i In Me
            c.Add(i.GetClone())
        Next
        Return c
    End Function
End Class
