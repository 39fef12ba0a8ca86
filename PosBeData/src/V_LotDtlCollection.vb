' Keeps a bindable list of V_LotDtl items and exchanges them with a data service as dtoV_LotDtl
' DTOs. A list is either given a DataManager directly or owned by a parent V_Lot, and the
' DataManager property falls back to the parent's list. All loads, updates and merges go through
' that property. The load-and-save flow is otherwise the same: clear and rebuild on load, batch
' changed, inserted and deleted items on update, and match returned DTOs to items by DtoGUID.
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon
Imports System.Linq
Imports Emitter


Public Class V_LotDtlCollection
    Inherits BindingListView(Of V_LotDtl)
    

#Region "Manually Updatable Code Region"
#End Region


    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' Used when the list belongs to a V_Lot; m_DataManager stays Nothing and the DataManager
    ''' property reaches it through the parent.
    ''' </summary>
    Public Sub New(ByVal parentO As V_Lot)
        Me.m_ParentV_Lot = parentO
    End Sub
    Public Sub New()
        
    End Sub
    Private m_ParentV_Lot As V_Lot
    Private m_DataManager As DataManager
    ''' <summary>
    ''' Needs either a DataManager from the constructor or a parent V_Lot whose ParentList is set;
    ''' with neither, the getter dereferences Nothing.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            If m_DataManager Is Nothing Then
                Return m_ParentV_Lot.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property


    ''' <summary>
    ''' Lets a bound control's AddNew create a detail row with a new DtoGUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewV_LotDtl()
    End Function

    Public Function NewV_LotDtl() As V_LotDtl
        Return Me.NewV_LotDtl(True)
    End Function

    ''' <summary>
    ''' False is passed when the item is about to be filled from a DTO, so no GUID or defaults are
    ''' generated. The item joins this list with ParentList set before it is returned.
    ''' </summary>
    Public Function NewV_LotDtl(ByVal LoadDefaults As Boolean) As V_LotDtl
        Dim o As New V_LotDtl()
        o.ParentList = Me
        If LoadDefaults Then
            o.DtoGUID = Guid.NewGuid()
            o.LoadDefaults()
        End If
        Me.Add(o)
        Return o
    End Function

    Private m_QueryHelper As New PosCommon.V_LotDtlQueryHelper()
    Public ReadOnly Property Query() As PosCommon.V_LotDtlQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property
    Private m_OrderByField As String = ""
    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        ' Clearing first makes the load a replacement of the rows, not an addition.
        Me.ClearItems()

        ' Reads the DataManager property rather than the field so that parent-owned lists reach
        ' their lot's DataManager.
        Dim eds As EmitterDataService = Me.DataManager.EmitterDataService
        Dim dtos() As PosCommon.dtoV_LotDtl
        If eds IsNot Nothing Then
            dtos = eds.GetV_LotDtls(Me.Query.DataQuery, Me.DataManager.UserAuth).ToArray
        Else
            With Me.DataManager.DataService
                Try
                    dtos = .GetV_LotDtls(Me.Query.DataQuery, Me.DataManager.UserAuth)
                Finally
                    ' Always closes the service, even when the fetch throws; the list is then
                    ' empty.
                    .Close()
                End Try
            End With
        End If
        For Each dto In dtos
            Me.NewV_LotDtl(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Works like LoadDataUsingQuery but fetches by Id; each returned DTO becomes one detail item.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()

        Dim eds As EmitterDataService = Me.DataManager.EmitterDataService
        Dim dtos() As PosCommon.dtoV_LotDtl
        If eds IsNot Nothing Then
            dtos = eds.GetV_LotDtlWithDetails(Id, Me.DataManager.UserAuth).ToArray
        Else
            With Me.DataManager.DataService
                Try
                    dtos = .GetV_LotDtlWithDetails(Id, Me.DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        For Each dto In dtos
            Me.NewV_LotDtl(False).LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoV_LotDtl)
        ' Only rows that are changed or inserted, plus all of DeletedItems, are sent. Example: one
        ' new detail and one deleted detail make a batch of two DTOs.
        dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)

        Dim eds As EmitterDataService = Me.DataManager.EmitterDataService
        Dim results() As PosCommon.dtoV_LotDtl
        If eds IsNot Nothing Then
            results = eds.UpdateV_LotDtls(dtoList.ToArray, Me.DataManager.UserAuth).ToArray
        Else
            With Me.DataManager.DataService
                Try
                    results = .UpdateV_LotDtls(dtoList.ToArray, Me.DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        ' The reply is merged in place, so items keep their identity and get the server's values.
        Me.MergeDtos(results)
    End Sub

    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_LotDtl)
        For Each dto In dtoList
            Select Case True
                ' Select Case True takes the first true branch; a deleted result only drops its
                ' DeletedItems entry.
                Case dto.IsDeleted = True
                    Me.RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
                Case Else
                    Me.GetMatchingOrNewMemberByGUID(dto.DtoGUID).LoadDataFromDto(dto)
            End Select
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_LotDtl
        Dim myO As V_LotDtl = Nothing
        ' Returns the first item with the GUID; if none matches, an empty item is appended, so
        ' unknown GUIDs in the reply become new rows.
        With (From s In Me Where s.DtoGUID = g Select s)
            If .Count > 0 Then
                myO = .ElementAt(0)
            Else
                myO = Me.NewV_LotDtl(False)
            End If
        End With
        Return myO
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Walks backwards and exits after one removal; a GUID that is not found leaves
        ' DeletedItems unchanged.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    Public Function GetClone() As V_LotDtlCollection
        'This function returns a clone of the in-memory collection
        'in a new instance of the collection object.

        Dim myClone As New PosBeData.V_LotDtlCollection(m_DataManager)
        myClone.m_ParentV_Lot = m_ParentV_Lot
        ' Only live rows are cloned. The new list gets this list's DataManager field and parent
        ' V_Lot, so a clone of a V_Lot-owned list still finds its DataManager.
        For Each myV As V_LotDtl In Me
            myClone.Add(myV.GetClone())
        Next

        Return myClone
    End Function


End Class
