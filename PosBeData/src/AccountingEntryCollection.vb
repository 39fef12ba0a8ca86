' Keeps a bindable list of AccountingEntry items, optionally owned by an AccountingBatch, in step
' with the PosBe service. Loads replace the contents with DTOs from either a query or a details
' call for one Id. Update and UpdateWithDatamanager send inserted, changed and deleted items, then
' MergeDtos matches the reply to items by DtoGUID. Service calls get their client and UserAuth
' through the DataManager property, which falls back to the parent batch's list when no
' DataManager was given. A batch-owned collection therefore needs no DataManager of its own. Every
' item is created in NewAccountingEntry, which sets ParentList and adds the item here.
Imports PosCommon.ApiClient
Imports Newtonsoft.Json

Public Class AccountingEntryCollection
    Inherits GalriVik.BindingListView(Of AccountingEntry)

    Private m_QueryHelper As New PosCommon.AccountingEntryQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    ''' <summary>
    ''' Set only by the batch constructor or by GetClone; read by DataManager when m_DataManager is
    ''' Nothing.
    ''' </summary>
    Private m_ParentAccountingBatch As PosBeData.AccountingBatch

    Public Sub New(ByVal dm As DataManager)
        MyBase.New()
        m_DataManager = dm
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub
    Public Sub New(ByVal parentO As PosBeData.AccountingBatch)
        MyBase.New()
        m_ParentAccountingBatch = parentO
    End Sub
    ''' <summary>
    ''' Needs either a DataManager from the constructor or a parent batch whose ParentList exposes
    ''' one; when both exist, the explicit DataManager wins.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            If m_DataManager Is Nothing Then
                Return m_ParentAccountingBatch.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewAccountingEntry
    End Function
    Public Function NewAccountingEntry() As AccountingEntry
        Return Me.NewAccountingEntry(True)
    End Function

    ''' <summary>
    ''' True gives a new item a fresh GUID and its defaults. False skips both, for loads and merges
    ''' where LoadDataFromDto follows at once.
    ''' </summary>
    Public Function NewAccountingEntry(ByVal LoadDefaults As Boolean) As AccountingEntry
        Dim oAccountingEntry As New AccountingEntry
        oAccountingEntry.ParentList = Me
        If LoadDefaults Then
            oAccountingEntry.DtoGUID = System.Guid.NewGuid
            oAccountingEntry.LoadDefaults()
        End If
        Me.Add(oAccountingEntry)
        Return oAccountingEntry
    End Function
    ''' <summary>
    ''' Accessor method for Query Helper
    ''' </summary>

    Public ReadOnly Property Query() As PosCommon.AccountingEntryQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property
    ''' <summary>
    ''' Holds any Orderby code
    ''' </summary>
    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal Value As String)
            m_OrderByField = Value
        End Set
    End Property


    ''' <summary>
    ''' Load Data into the collection using the Query object
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        ' Clearing first makes the load a replacement. The client is closed in Finally even if the
        ' call throws, and a throw skips the fill loop.
        Me.ClearItems()
        Dim mgr As PosBeServiceClient = DataManager.DataService
        Dim oDbos As PosCommon.dtoAccountingEntry() = Nothing
        Try
            oDbos = mgr.GetAccountingEntrys(Me.Query.DataQuery, DataManager.UserAuth)
        Finally
            mgr.Close()
        End Try

        For Each oDbo As PosCommon.dtoAccountingEntry In oDbos
            Me.NewAccountingEntry(False).LoadDataFromDto(oDbo)

        Next

    End Sub
    ''' <summary>
    ''' Same replace-then-fill pattern as LoadDataUsingQuery, but the service picks the rows by Id
    ''' instead of by the Query helper.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim mgr As PosBeServiceClient = DataManager.DataService
        Dim oDtos As PosCommon.dtoAccountingEntry() = Nothing
        Try
            oDtos = mgr.GetAccountingEntryWithDetails(Id, DataManager.UserAuth)
        Finally
            mgr.Close()
        End Try
        For Each dto As PosCommon.dtoAccountingEntry In oDtos

            Me.NewAccountingEntry(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        'Build a list of DTOs
        Dim oPendingChanges As New List(Of PosCommon.dtoAccountingEntry)
        ' Only inserted or changed rows plus every pending deletion are sent; unchanged rows stay
        ' local.
        oPendingChanges.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        oPendingChanges.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
        'pass them to the service for update
        Dim mgr As PosBeServiceClient = Me.DataManager.DataService
        Dim dtos As PosCommon.dtoAccountingEntry() = Nothing
        Try
            dtos = mgr.UpdateAccountingEntrys(oPendingChanges.ToArray, Me.DataManager.UserAuth)
        Finally
            mgr.Close()
        End Try
        Me.MergeDtos(dtos)
    End Sub
    ''' <summary>
    ''' Same as Update, except that the client and UserAuth come from dm for this call only. The
    ''' collection's own DataManager and parent batch are left as they are, and the reply is merged
    ''' the same way.
    ''' </summary>
    Public Overloads Sub UpdateWithDatamanager(ByVal dm As PosBeData.DataManager)
        'Build a list of DTOs
        Dim oPendingChanges As New List(Of PosCommon.dtoAccountingEntry)
        oPendingChanges.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        oPendingChanges.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
        'pass them to the service for update
        Dim mgr As PosBeServiceClient = dm.DataService
        Dim dtos As PosCommon.dtoAccountingEntry() = Nothing
        Try
            dtos = mgr.UpdateAccountingEntrys(oPendingChanges.ToArray, dm.UserAuth)
        Finally
            mgr.Close()
        End Try
        Me.MergeDtos(dtos)
    End Sub
    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoAccountingEntry())
        Dim oBo As PosBeData.AccountingEntry
        For Each dto As PosCommon.dtoAccountingEntry In dtoList
            ' A deleted DTO only drops its GUID from DeletedItems. Any other DTO refreshes the
            ' matching item or is appended as a new one.
            Select Case True
                Case dto.IsDeleted = True
                    Me.RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
                Case Else
                    oBo = Me.GetMatchingOrNewMemberByGUID(dto.DtoGUID)
                    oBo.LoadDataFromDto(dto)

            End Select
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As AccountingEntry
        Dim oAccountingEntry As AccountingEntry = Nothing
        ' The first match wins. With no match, an empty item is added, so the lookup itself can
        ' grow the list by one.
        Dim oCollection = From s In Me Where s.DtoGUID = g Select s
        If oCollection IsNot Nothing AndAlso oCollection.Count > 0 Then
            oAccountingEntry = oCollection(0)
        Else
            oAccountingEntry = Me.NewAccountingEntry(False)
        End If
        Return oAccountingEntry
    End Function
    ''' <summary>
    ''' Removes deleted items from the collection.
    ''' </summary>

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' A backwards scan that stops at the first match, removing at most one entry and none when
        ' DeletedItems is empty.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub
    Public Function GetClone() As AccountingEntryCollection
        ' Built from the field and also given the parent batch, so a clone of a batch-owned list
        ' still finds its DataManager. Pending deletions are not copied.
        Dim oNewCollection As New AccountingEntryCollection(Me.m_DataManager)
        oNewCollection.m_ParentAccountingBatch = m_ParentAccountingBatch
        For Each oAccountingEntry As AccountingEntry In Me
            oNewCollection.Add(oAccountingEntry.GetClone)
        Next
        Return oNewCollection
    End Function
End Class
