' Keeps V_Reg business objects in a bindable list and moves them to and from a backend service as
' dtoV_Reg records. Both load methods clear the list and then build one item per returned dto.
' Update sends every changed, inserted or deleted item in a single call and merges the returned
' dtos back by DtoGUID. Each service call uses DataManager.EmitterDataService when it is set;
' otherwise it uses a PosBeServiceClient from DataManager.DataService and closes that client in a
' Finally block. The parameterless constructor leaves DataManager as Nothing, so loading or
' updating needs the constructor that takes a DataManager.
Imports GalriVik
Imports PosBeData.PosCommon
Imports System.ServiceModel

Public Class V_RegCollection
    Inherits BindingListView(Of V_Reg)

    ''' <summary>
    ''' Filter holder whose DataQuery is what LoadDataUsingQuery sends to the service.
    ''' </summary>
    Private m_QueryHelper As New PosCommon.V_RegQueryHelper()
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Rows added through the binding list's add-new path get a fresh GUID and defaults, because
    ''' this goes through the True overload.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_Reg()
    End Function

    Public Function NewV_Reg() As V_Reg
        Return NewV_Reg(True)
    End Function

    ''' <summary>
    ''' True is for brand-new records, which get a new DtoGUID and defaults. False is for records
    ''' about to be filled from a dto, which supplies the GUID. Either way the item gets this list
    ''' as its ParentList and is appended before it is returned.
    ''' </summary>
    Public Function NewV_Reg(ByVal LoadDefaults As Boolean) As V_Reg
        Dim a_V_Reg As New V_Reg()

        a_V_Reg.ParentList = Me

        If LoadDefaults Then
            a_V_Reg.DtoGUID = Guid.NewGuid
            a_V_Reg.LoadDefaults()
        End If

        Add(a_V_Reg)

        Return a_V_Reg
    End Function

    Public ReadOnly Property Query As PosCommon.V_RegQueryHelper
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
        ' Loading replaces rather than appends, so calling this twice leaves only the second
        ' result set.
        ClearItems()

        Dim aV_RegList() As PosCommon.dtoV_Reg

        If m_DataManager.EmitterDataService IsNot Nothing Then
            ' The emitter result goes through ToArray so that both branches fill the same array
            ' variable.
            aV_RegList = m_DataManager.EmitterDataService.GetV_Regs(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim s As PosBeServiceClient = m_DataManager.DataService
            Try
                aV_RegList = s.GetV_Regs(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ' The Finally block closes the client even when the call throws; the exception
                ' still propagates and leaves the list cleared.
                s.Close()
            End Try
        End If

        For Each t As PosCommon.dtoV_Reg In aV_RegList
            ' False is used so that the GUID and the values come from the dto rather than from
            ' defaults.
            NewV_Reg(False).LoadDataFromDto(t)
        Next
    End Sub


    ''' <summary>
    ''' Same flow as LoadDataUsingQuery, but it asks for the records with details for a single Id.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        ClearItems()

        Dim aV_RegList() As PosCommon.dtoV_Reg

        If m_DataManager.EmitterDataService IsNot Nothing Then
            aV_RegList = m_DataManager.EmitterDataService.GetV_RegWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim s As PosBeServiceClient = m_DataManager.DataService
            Try
                aV_RegList = s.GetV_RegWithDetails(Id, m_DataManager.UserAuth)
            Finally
                s.Close()
            End Try
        End If

        For Each t As PosCommon.dtoV_Reg In aV_RegList
            NewV_Reg(False).LoadDataFromDto(t)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoV_Reg)

        ' Untouched items are not sent. For example, with one edited item, one new item and one
        ' item in DeletedItems, three dtos go out.
        dtoList.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
        dtoList.AddRange((From dBo In DeletedItems Select dBo.GetDto))

        'un solo cliente transazionale (quello corrente)
        Dim aV_RegList() As PosCommon.dtoV_Reg

        If m_DataManager.EmitterDataService IsNot Nothing Then
            aV_RegList = m_DataManager.EmitterDataService.UpdateV_Regs(dtoList.ToArray(), m_DataManager.UserAuth).ToArray
        Else
            Dim s As PosBeServiceClient = m_DataManager.DataService
            Try
                aV_RegList = s.UpdateV_Regs(dtoList.ToArray(), m_DataManager.UserAuth)
            Finally
                s.Close()
            End Try
        End If

        ' The reply is folded into the existing items instead of reloading the list.
        MergeDtos(aV_RegList)
    End Sub

    ''' <summary>
    ''' A dto marked deleted only removes the matching entry from DeletedItems. Any other dto
    ''' overwrites the item with the same GUID, or appends a new item when none matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_Reg)
        For Each dto As PosCommon.dtoV_Reg In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Linear search on DtoGUID in which the first match wins. It never returns Nothing, because a
    ''' miss appends a new item without defaults.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_Reg
        Dim aBo As V_Reg = Nothing

        Dim result = (From s In Me Where s.DtoGUID = g Select s)

        If result IsNot Nothing AndAlso result.Count > 0 Then
            aBo = result(0)
        Else
            aBo = NewV_Reg(False)
        End If

        Return aBo
    End Function

    ''' <summary>
    ''' Scans from the end and stops at the first hit, so it removes at most one entry per GUID.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)

        For i = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems.Item(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next i
    End Sub

    ''' <summary>
    ''' The copy shares the same DataManager and gets a clone of each item, but it starts with a
    ''' fresh Query and an empty OrderbyField.
    ''' </summary>
    Public Function GetClone() As V_RegCollection
        Dim tmpCollection As New V_RegCollection(m_DataManager)

        For Each bo As V_Reg In Me
            tmpCollection.Add(bo.GetClone)
        Next

        Return tmpCollection
    End Function
End Class
