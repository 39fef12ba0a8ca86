' Keeps a bindable list of AccountingItem items in step with a backend. That backend is the
' DataManager's EmitterDataService, or the PosBe DataService client when the emitter is Nothing.
' Each load and each Update checks for the emitter again at call time and then follows the same
' path on either backend. Loads replace the contents, Update sends inserted, changed and deleted
' items, and MergeDtos folds the reply back by DtoGUID. Every item is created through
' NewAccountingItem, which sets this list as ParentList and adds the item. A DataManager from the
' constructor is needed for any load or update.
Imports PosCommon.ApiClient
Imports Newtonsoft.Json

Public Class AccountingItemCollection
    Inherits GalriVik.BindingListView(Of AccountingItem)

    Private m_QueryHelper As New PosCommon.AccountingItemQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        MyBase.New()
        m_DataManager = dm
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub
    ''' <summary>
    ''' Accessor method for Datamanager.
    ''' </summary>

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return Me.NewAccountingItem
    End Function
    Public Function NewAccountingItem() As AccountingItem
        Return Me.NewAccountingItem(True)
    End Function

    ''' <summary>
    ''' True gives a fresh GUID and defaults. False skips both because a load or merge calls
    ''' LoadDataFromDto right after.
    ''' </summary>
    Public Function NewAccountingItem(ByVal LoadDefaults As Boolean) As AccountingItem
        Dim oAccountingItem As New AccountingItem
        oAccountingItem.ParentList = Me
        If LoadDefaults Then
            oAccountingItem.DtoGUID = System.Guid.NewGuid
            oAccountingItem.LoadDefaults()
        End If
        Me.Add(oAccountingItem)
        Return oAccountingItem
    End Function
    ''' <summary>
    ''' Accessor method for Query Helper
    ''' </summary>

    Public ReadOnly Property Query() As PosCommon.AccountingItemQueryHelper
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
        Me.ClearItems()
        ' The emitter is used whenever present, and its result is turned into an array. Only the
        ' DataService path opens a client, which is closed in Finally even if the call throws.
        Dim emt = m_DataManager.EmitterDataService
        Dim oDbos As PosCommon.dtoAccountingItem()
        If Not emt Is Nothing Then
            oDbos = emt.GetAccountingItems(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim mgr As PosBeServiceClient = m_DataManager.DataService
            Try
                oDbos = mgr.GetAccountingItems(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                mgr.Close()
            End Try
        End If

        For Each oDbo As PosCommon.dtoAccountingItem In oDbos
            Me.NewAccountingItem(False).LoadDataFromDto(oDbo)

        Next

    End Sub
    ''' <summary>
    ''' Same backend choice and replace-then-fill as LoadDataUsingQuery, with the rows picked by Id.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim emt = m_DataManager.EmitterDataService
        Dim oDtos As PosCommon.dtoAccountingItem()
        If Not emt Is Nothing Then
            oDtos = emt.GetAccountingItemWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else

            Dim mgr As PosBeServiceClient = m_DataManager.DataService
            Try
                oDtos = mgr.GetAccountingItemWithDetails(Id, m_DataManager.UserAuth)
            Finally
                mgr.Close()
            End Try
        End If
        For Each dto As PosCommon.dtoAccountingItem In oDtos

            Me.NewAccountingItem(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        'Build a list of DTOs
        Dim oPendingChanges As New List(Of PosCommon.dtoAccountingItem)
        ' Inserted or changed rows, then every pending deletion, make up the batch; unchanged rows
        ' are never sent.
        oPendingChanges.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        oPendingChanges.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
        'pass them to the service for update
        Dim emt = m_DataManager.EmitterDataService

        Dim dtos As PosCommon.dtoAccountingItem()
        ' Both backends take the same array and UserAuth, and their replies go through the same
        ' MergeDtos.
        If Not emt Is Nothing Then
            dtos = emt.UpdateAccountingItems(oPendingChanges.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim mgr As PosBeServiceClient = m_DataManager.DataService
            Try
                dtos = mgr.UpdateAccountingItems(oPendingChanges.ToArray, m_DataManager.UserAuth)
            Finally
                mgr.Close()
            End Try
        End If

        Me.MergeDtos(dtos)
    End Sub
    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoAccountingItem())
        Dim oBo As PosBeData.AccountingItem
        For Each dto As PosCommon.dtoAccountingItem In dtoList
            ' A deleted DTO only removes its GUID from DeletedItems. Any other DTO refreshes the
            ' matching item or appends a new one.
            Select Case True
                Case dto.IsDeleted = True
                    Me.RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
                Case Else
                    oBo = Me.GetMatchingOrNewMemberByGUID(dto.DtoGUID)
                    oBo.LoadDataFromDto(dto)

            End Select
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As AccountingItem
        Dim oAccountingItem As AccountingItem = Nothing
        ' Only the first match is used. With none, NewAccountingItem(False) adds an empty item, so
        ' a reply GUID unknown here grows the list by one.
        Dim oCollection = From s In Me Where s.DtoGUID = g Select s
        If oCollection IsNot Nothing AndAlso oCollection.Count > 0 Then
            oAccountingItem = oCollection(0)
        Else
            oAccountingItem = Me.NewAccountingItem(False)
        End If
        Return oAccountingItem
    End Function
    ''' <summary>
    ''' Removes deleted items from the collection.
    ''' </summary>

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' With three pending deletions, i runs 2, 1, 0. The loop exits at the first hit, so at
        ' most one entry is removed, and none when DeletedItems is empty.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub
    Public Function GetClone() As AccountingItemCollection
        ' The clone shares this DataManager, and so the same backend choice. It holds GetClone
        ' copies of the current items and carries no pending deletions.
        Dim oNewCollection As New AccountingItemCollection(Me.m_DataManager)
        For Each oAccountingItem As AccountingItem In Me
            oNewCollection.Add(oAccountingItem.GetClone)
        Next
        Return oNewCollection
    End Function
End Class
