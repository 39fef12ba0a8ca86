' Keeps a bindable list of RefCustomLabelName objects in step with the back-end service.
' LoadDataUsingQuery and LoadDataWithDetails clear the list and rebuild it from the DTOs the
' service returns. Update sends the changed, inserted and deleted items, then folds the returned
' DTOs back in through MergeDtos. Items are matched between the list and the service by DtoGUID.
' The DataManager given to the constructor supplies the service and the user credentials, so
' loading and updating need that constructor rather than the empty one.
Imports GalriVik

Public Class RefCustomLabelNameCollection
    Inherits BindingListView(Of RefCustomLabelName)

#Region "Constructors"

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
        ' No DataManager
    End Sub

#End Region

#Region "Constructor Properties"

    Private m_DataManager As DataManager

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

#End Region

#Region "Overrides"

    ''' <summary>
    ''' New rows added through data binding come through here, so they get a fresh GUID and default
    ''' values.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewRefCustomLabelName()
    End Function

#End Region

#Region "NewRefCustomLabelName"

    Public Function NewRefCustomLabelName() As RefCustomLabelName
        Return NewRefCustomLabelName(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults False, neither the DtoGUID nor the defaults are set; every caller in this
    ''' class that passes False fills the object at once with LoadDataFromDto.
    ''' </summary>
    Public Function NewRefCustomLabelName(ByVal LoadDefaults As Boolean) As RefCustomLabelName
        Dim obj As New RefCustomLabelName
        obj.ParentList = Me
        If LoadDefaults Then
            obj.DtoGUID = System.Guid.NewGuid()
            obj.LoadDefaults()
        End If
        Me.Add(obj)
        Return obj
    End Function

#End Region

#Region "Query Properties"

    ''' <summary>
    ''' Callers set criteria on this helper, and LoadDataUsingQuery sends its DataQuery to the
    ''' service.
    ''' </summary>
    Private m_QueryHelper As New PosCommon.RefCustomLabelNameQueryHelper

    Public ReadOnly Property Query() As PosCommon.RefCustomLabelNameQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property


    ''' <summary>
    ''' Holds a sort field name, starting as "name_tx".
    ''' </summary>
    Private m_OrderByField As String = "name_tx"

    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal Value As String)
            m_OrderByField = Value
        End Set
    End Property

#End Region

#Region "LoadData"

    Public Sub LoadDataUsingQuery()
        ' The list is emptied before the service call, so if the call throws, the list stays empty
        ' and the exception reaches the caller.
        Me.ClearItems()
        Dim dtoArray As PosCommon.dtoRefCustomLabelName()

        Dim dataService As EmitterDataService = m_DataManager.EmitterDataService

        ' An in-process EmitterDataService is used when the DataManager has one; otherwise a
        ' PosBeServiceClient is opened and closed in Finally, even when the call fails.
        If dataService IsNot Nothing Then
            dtoArray = dataService.GetRefCustomLabelNames(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoArray = ds.GetRefCustomLabelNames(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        For Each dto As PosCommon.dtoRefCustomLabelName In dtoArray
            Call Me.NewRefCustomLabelName(False).LoadDataFromDto(dto)
        Next

    End Sub

    ''' <summary>
    ''' Id must convert with CInt, so "42" works but "abc" throws; this path always uses the
    ''' PosBeServiceClient and never the EmitterDataService.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)

        Me.ClearItems()

        Dim ds As PosBeServiceClient = m_DataManager.DataService
        Dim dtoArray As PosCommon.dtoRefCustomLabelName() = Nothing
        Try
            dtoArray = ds.GetRefCustomLabelNameWithDetails(CInt(Id), m_DataManager.UserAuth)
        Finally
            ds.Close()
        End Try
        For Each dto As PosCommon.dtoRefCustomLabelName In dtoArray
            Call Me.NewRefCustomLabelName(False).LoadDataFromDto(dto)
        Next
    End Sub

#End Region


#Region "UpdateData"

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoRefCustomLabelName)

        ' Only members with HasChanges or IsInserted are sent, so unchanged members stay out of
        ' the request; deleted items follow the live ones in the same array.
        dtoList.AddRange((From s As RefCustomLabelName In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto()).ToArray())
        dtoList.AddRange((From dBo As RefCustomLabelName In Me.DeletedItems Select dBo.GetDto()).ToArray())

        Dim dataService As EmitterDataService = m_DataManager.EmitterDataService

        Dim newDtos As PosCommon.dtoRefCustomLabelName()
        If dataService IsNot Nothing Then
            newDtos = dataService.UpdateRefCustomLabelNames(dtoList.ToArray(), m_DataManager.UserAuth).ToArray()
        Else
            Dim ds As PosBeServiceClient = m_DataManager.DataService
            Try
                newDtos = ds.UpdateRefCustomLabelNames(dtoList.ToArray(), m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If
        ' Example: member A (GUID g1) was edited and D (g2) was deleted, so the request holds A
        ' and D; if the reply marks D IsDeleted, D leaves DeletedItems, while A is reloaded from
        ' its returned DTO.
        Me.MergeDtos(newDtos)

    End Sub

    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoRefCustomLabelName)
        For Each Dto As PosCommon.dtoRefCustomLabelName In dtoList
            With Dto
                If .IsDeleted Then
                    'This Object was marked for deletion, so we should remove this dto object from the lists to avoid duplication
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else

                    'Populate Existing Object or Create New One as Needed

                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(Dto)

                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' A member with the same GUID is reloaded in place; without one, a new member is appended
    ''' without defaults, so returned DTOs for rows the list never held still show up. If several
    ''' members share the GUID, the first wins.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RefCustomLabelName
        Dim obj As RefCustomLabelName = Nothing
        'Check current list of objects for any match. This is not nec. for all routines.
        Dim matchingObjs = (From s As RefCustomLabelName In Me Where s.DtoGUID = g Select s)
        If matchingObjs IsNot Nothing AndAlso matchingObjs.Count > 0 Then
            obj = matchingObjs(0)
        Else
            obj = Me.NewRefCustomLabelName(False)
        End If
        Return obj
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        Dim iCount As Integer = 0
        ' Walks backwards and stops at the first match, so at most one deleted entry per GUID is
        ' removed, and a GUID with no entry changes nothing.
        For iCount = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(iCount).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(iCount)
                Exit Sub
            End If
        Next
    End Sub

#End Region

#Region "Hard Coded Code"

    ''' <summary>
    ''' The copy shares this collection's DataManager; items are cloned by their own GetClone and
    ''' added with Add, and DeletedItems, Query and OrderbyField are not carried over.
    ''' </summary>
    Public Function GetClone() As RefCustomLabelNameCollection
        Dim obj As New RefCustomLabelNameCollection(m_DataManager)
        For Each s As RefCustomLabelName In Me
            obj.Add(s.GetClone)
        Next
        Return obj
    End Function

#End Region


End Class
