' Keeps a bindable list of AccountingEntriesDtl items in step with the PosBe service.
' LoadDataUsingQuery replaces the contents with what the service returns for the Query helper's
' DataQuery. Update sends inserted, changed and deleted items back, and MergeDtos folds the
' service's reply into the list by DtoGUID. Every item, whether made through AddNewCore, a load or
' a merge, is created in NewAccountingEntriesDtl, so it gets this list as ParentList and is added
' here. The DataManager given at construction supplies both the service client and UserAuth, so
' the parameterless constructor suits only uses that never reach the service.
Imports PosCommon.ApiClient
Imports Newtonsoft.Json

Public Class AccountingEntriesDtlCollection
    Inherits GalriVik.BindingListView(Of AccountingEntriesDtl)

    Private m_QueryHelper As New PosCommon.AccountingEntriesDtlQueryHelper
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
        Return Me.NewAccountingEntriesDtl
    End Function
    Public Function NewAccountingEntriesDtl() As AccountingEntriesDtl
        Return Me.NewAccountingEntriesDtl(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults True, a new item gets a fresh GUID and its defaults. With False, neither
    ''' is done; loads and merges use False because LoadDataFromDto follows at once. The item is
    ''' added to this list before it is returned.
    ''' </summary>
    Public Function NewAccountingEntriesDtl(ByVal LoadDefaults As Boolean) As AccountingEntriesDtl
        Dim oAccountingEntriesDtl As New AccountingEntriesDtl
        oAccountingEntriesDtl.ParentList = Me
        If LoadDefaults Then
            oAccountingEntriesDtl.DtoGUID = System.Guid.NewGuid
            oAccountingEntriesDtl.LoadDefaults()
        End If
        Me.Add(oAccountingEntriesDtl)
        Return oAccountingEntriesDtl
    End Function
    ''' <summary>
    ''' Accessor method for Query Helper
    ''' </summary>

    Public ReadOnly Property Query() As PosCommon.AccountingEntriesDtlQueryHelper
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
        ' Existing items are dropped first, so a load replaces the contents rather than appending
        ' to them.
        Me.ClearItems()
        Dim mgr As PosBeServiceClient = m_DataManager.DataService
        Dim oDbos As PosCommon.dtoAccountingEntriesDtl() = Nothing
        ' The client is closed in Finally even when the call throws; the exception then propagates
        ' before the loop runs, leaving the list empty.
        Try
            oDbos = mgr.GetAccountingEntriesDtls(Me.Query.DataQuery, m_DataManager.UserAuth)
        Finally
            mgr.Close()
        End Try

        For Each oDbo As PosCommon.dtoAccountingEntriesDtl In oDbos
            Me.NewAccountingEntriesDtl(False).LoadDataFromDto(oDbo)

        Next

    End Sub


    Public Overrides Sub Update()
        'Build a list of DTOs
        Dim oPendingChanges As New List(Of PosCommon.dtoAccountingEntriesDtl)
        ' Inserted or changed rows go first, then every item in DeletedItems, so one call carries
        ' all three kinds of change; unchanged rows are never sent.
        oPendingChanges.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        oPendingChanges.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
        'pass them to the service for update
        Dim mgr As PosBeServiceClient = m_DataManager.DataService
        Dim dtos As PosCommon.dtoAccountingEntriesDtl() = Nothing
        Try
            dtos = mgr.UpdateAccountingEntriesDtls(oPendingChanges.ToArray, m_DataManager.UserAuth)
        Finally
            mgr.Close()
        End Try
        ' The reply is merged rather than reloaded, so items absent from the reply keep their
        ' local state.
        Me.MergeDtos(dtos)
    End Sub
    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoAccountingEntriesDtl())
        Dim oBo As PosBeData.AccountingEntriesDtl
        For Each dto As PosCommon.dtoAccountingEntriesDtl In dtoList
            ' A DTO marked deleted only clears its entry from DeletedItems. Any other DTO
            ' refreshes the item with the same DtoGUID, or is appended as a new item when none
            ' matches.
            Select Case True
                Case dto.IsDeleted = True
                    Me.RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
                Case Else
                    oBo = Me.GetMatchingOrNewMemberByGUID(dto.DtoGUID)
                    oBo.LoadDataFromDto(dto)

            End Select
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As AccountingEntriesDtl
        Dim oAccountingEntriesDtl As AccountingEntriesDtl = Nothing
        ' Only the first item with the GUID is used. With no match, NewAccountingEntriesDtl(False)
        ' adds an empty item, so the lookup itself can grow the list by one.
        Dim oCollection = From s In Me Where s.DtoGUID = g Select s
        If oCollection IsNot Nothing AndAlso oCollection.Count > 0 Then
            oAccountingEntriesDtl = oCollection(0)
        Else
            oAccountingEntriesDtl = Me.NewAccountingEntriesDtl(False)
        End If
        Return oAccountingEntriesDtl
    End Function
    ''' <summary>
    ''' Removes deleted items from the collection.
    ''' </summary>

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' Walks backwards and stops at the first match, so at most one deleted entry with the GUID
        ' is removed; an empty DeletedItems does nothing.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub
    Public Function GetClone() As AccountingEntriesDtlCollection
        ' The clone shares this DataManager and holds GetClone copies of the current items.
        ' Pending deletions are not copied, so updating the clone sends none.
        Dim oNewCollection As New AccountingEntriesDtlCollection(Me.m_DataManager)
        For Each oAccountingEntriesDtl As AccountingEntriesDtl In Me
            oNewCollection.Add(oAccountingEntriesDtl.GetClone)
        Next
        Return oNewCollection
    End Function
End Class
