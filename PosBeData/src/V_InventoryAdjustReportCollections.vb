' Two list classes bind inventory adjustment report rows to the UI and move them to and from a
' data service as dto arrays. Each load clears the list and rebuilds it with one item per returned
' dto. Each Update sends the changed, inserted and deleted items in one batch and merges the
' returned dtos back by GUID. Every service call goes through the DataManager: it prefers
' EmitterDataService, and otherwise opens a DataService that is closed in a Finally block even
' when the call throws.
Option Strict On
Option Explicit On
Imports System.Linq
Imports System.ServiceModel
Imports PosCommon
Imports GalriVik


Partial Public Class V_InventoryAdjustDtlReportCollection
    Inherits BindingListView(Of V_InventoryAdjustDtlReport)

    ''' <summary>
    ''' Holds the criteria whose DataQuery LoadDataUsingQuery sends. Callers fill it through the
    ''' Query property before loading.
    ''' </summary>
    Dim m_QueryHelper As New PosCommon.V_InventoryAdjustDtlReportQueryHelper
    Dim m_OrderByField As String = ""
    Dim m_DataManager As DataManager

    ''' <summary>
    ''' Use this constructor for any collection that loads or saves, because those methods read the
    ''' services and UserAuth from this DataManager.
    ''' </summary>
    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Leaves m_DataManager as Nothing, and no setter exists. A collection built this way cannot
    ''' load or update, because those methods dereference the DataManager.
    ''' </summary>
    Sub New()

    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' BindingList.AddNew calls this, for example when a bound grid adds a row. Rows created in the
    ''' UI therefore get a fresh GUID and defaults, the same as rows created in code.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_InventoryAdjustDtlReport()
    End Function

    Public Function NewV_InventoryAdjustDtlReport() As V_InventoryAdjustDtlReport
        Return NewV_InventoryAdjustDtlReport(True)
    End Function

    ''' <summary>
    ''' LoadDefaults True marks a brand-new row, which gets a fresh DtoGUID and default values.
    ''' False is used when the item will be filled from a dto, so no GUID is generated here.
    ''' ParentList is set before Add, so the item knows its owner when the list raises its change
    ''' events.
    ''' </summary>
    Public Function NewV_InventoryAdjustDtlReport(ByVal LoadDefaults As Boolean) As V_InventoryAdjustDtlReport
        Dim newE As New V_InventoryAdjustDtlReport
        newE.ParentList = Me
        If LoadDefaults Then
            newE.DtoGUID = Guid.NewGuid
            newE.LoadDefaults()
        End If
        Me.Add(newE)
        Return newE
    End Function

    Public ReadOnly Property Query() As PosCommon.V_InventoryAdjustDtlReportQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal Value As String)
            m_OrderByField = Value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        ' Clearing first makes the query results replace the current contents rather than add to
        ' them. An empty result leaves the list empty.
        Me.ClearItems()
        Dim dtos As dtoV_InventoryAdjustDtlReport()
        Dim dm = Me.DataManager()
        Dim EmitterDB = dm.EmitterDataService
        If EmitterDB IsNot Nothing Then
            ' ToArray lets EmitterDataService return any sequence, while the DataService path
            ' returns an array directly.
            dtos = EmitterDB.GetV_InventoryAdjustDtlReports(Me.Query.DataQuery, dm.UserAuth).ToArray
        Else
            Dim st = Me.DataManager.DataService
            Try
                dtos = st.GetV_InventoryAdjustDtlReports(Me.Query.DataQuery, dm.UserAuth)
            Finally
                ' Close runs whether or not the call throws. An exception still propagates after
                ' Close, and the list stays cleared.
                st.Close()
            End Try
        End If
        For Each dto As dtoV_InventoryAdjustDtlReport In dtos
            NewV_InventoryAdjustDtlReport(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoV_InventoryAdjustDtlReport)
        ' Only rows with HasChanges or IsInserted are sent, so unchanged rows cost nothing. Or
        ' evaluates both properties without short-circuiting. If nothing changed and nothing was
        ' deleted, an empty array is still sent.
        dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        ' Deleted rows are appended after the changed ones so the server learns of them in the
        ' same batch.
        dtoList.AddRange(From dBo In DeletedItems Select dBo.GetDto)
        Dim dm = Me.DataManager
        Dim EmitterDb = dm.EmitterDataService
        Dim dtos As dtoV_InventoryAdjustDtlReport()
        If EmitterDb IsNot Nothing Then
            dtos = EmitterDb.UpdateV_InventoryAdjustDtlReports(dtoList.ToArray, dm.UserAuth).ToArray
        Else
            Dim st = Me.DataManager.DataService
            Try
                dtos = st.UpdateV_InventoryAdjustDtlReports(dtoList.ToArray, dm.UserAuth)
            Finally
                st.Close()
            End Try
        End If
        ' The server's reply is merged back so that values assigned by the server replace the
        ' local ones.
        Me.MergeDtos(dtos)
    End Sub

    ''' <summary>
    ''' Example: a reply holding GUID A (changed) and GUID B (IsDeleted) reloads item A in place and
    ''' drops B from DeletedItems. A GUID with no matching item is appended as a new row.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoV_InventoryAdjustDtlReport)
        For Each dto As dtoV_InventoryAdjustDtlReport In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim item = GetMatchingOrNewMemberByGUID(.DtoGUID)
                    item.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' When several items share the GUID, the first in list order is used. When none match, a new
    ''' item without defaults is appended and returned, and the caller must fill it.
    ''' </summary>
    Public Overloads Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_InventoryAdjustDtlReport
        Dim item As V_InventoryAdjustDtlReport = Nothing
        Dim matchQuery = (From s In Me Where s.DtoGUID = g Select s)
        If matchQuery IsNot Nothing AndAlso matchQuery.Count > 0 Then
            item = matchQuery(0)
        Else
            item = NewV_InventoryAdjustDtlReport(False)
        End If
        Return item
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Scans from the end and removes only one matching entry. A GUID with no match leaves
        ' DeletedItems unchanged.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' The clone shares this collection's DataManager. Cloned items go in through Add rather than
    ''' NewV_InventoryAdjustDtlReport, so this method applies no new GUID or defaults.
    ''' </summary>
    Public Function GetClone() As V_InventoryAdjustDtlReportCollection
        Dim cln As New V_InventoryAdjustDtlReportCollection(Me.m_DataManager)
        For Each item As V_InventoryAdjustDtlReport In Me
            cln.Add(item.GetClone)
        Next
        Return cln
    End Function

End Class

Partial Public Class V_InventoryAdjustmentReportCollection
    Inherits BindingListView(Of V_InventoryAdjustmentReport)

    Dim m_QueryHelper As New PosCommon.V_InventoryAdjustmentReportQueryHelper
    Dim m_OrderByField As String = ""
    Dim m_DataManager As DataManager

    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' As with the detail collection, this leaves the DataManager as Nothing, so loading, updating
    ''' and loading with details cannot run.
    ''' </summary>
    Sub New()

    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewV_InventoryAdjustmentReport()
    End Function

    Public Function NewV_InventoryAdjustmentReport() As V_InventoryAdjustmentReport
        Return NewV_InventoryAdjustmentReport(True)
    End Function

    Public Function NewV_InventoryAdjustmentReport(ByVal LoadDefaults As Boolean) As V_InventoryAdjustmentReport
        Dim newE As New V_InventoryAdjustmentReport
        newE.ParentList = Me
        If LoadDefaults Then
            newE.DtoGUID = Guid.NewGuid
            newE.LoadDefaults()
        End If
        Me.Add(newE)
        Return newE
    End Function

    Public ReadOnly Property Query() As PosCommon.V_InventoryAdjustmentReportQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal Value As String)
            m_OrderByField = Value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim dtos As dtoV_InventoryAdjustmentReport()
        Dim dm = Me.DataManager()
        Dim EmitterDB = dm.EmitterDataService
        If EmitterDB IsNot Nothing Then
            dtos = EmitterDB.GetV_InventoryAdjustmentReports(Me.Query.DataQuery, dm.UserAuth).ToArray
        Else
            Dim st = Me.DataManager.DataService
            Try
                dtos = st.GetV_InventoryAdjustmentReports(Me.Query.DataQuery, dm.UserAuth)
            Finally
                st.Close()
            End Try
        End If
        For Each dto As dtoV_InventoryAdjustmentReport In dtos
            NewV_InventoryAdjustmentReport(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Replaces the contents with the rows the service returns for one Id. EmitterDataService
    ''' receives the Id as a Decimal, and DataService receives it converted to Integer.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim dtos As dtoV_InventoryAdjustmentReport()
        Dim dm = Me.DataManager()
        Dim EmitterDB = dm.EmitterDataService
        If EmitterDB IsNot Nothing Then
            dtos = EmitterDB.GetV_InventoryAdjustmentReportWithDetails(Id, dm.UserAuth).ToArray
        Else
            Dim st = Me.DataManager.DataService
            Try
                ' Convert.ToInt32 rounds a fractional Id to the nearest even integer, so 2.5
                ' becomes 2 and 3.5 becomes 4. It throws OverflowException for values outside the
                ' Int32 range.
                dtos = st.GetV_InventoryAdjustmentReportWithDetails(Convert.ToInt32(Id), dm.UserAuth)
            Finally
                st.Close()
            End Try
        End If
        For Each dto As dtoV_InventoryAdjustmentReport In dtos
            NewV_InventoryAdjustmentReport(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoV_InventoryAdjustmentReport)
        ' This uses the same change filter as the detail collection: only rows with HasChanges or
        ' IsInserted, followed by every deleted item.
        dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        dtoList.AddRange(From dBo In DeletedItems Select dBo.GetDto)
        Dim dm = Me.DataManager
        Dim EmitterDb = dm.EmitterDataService
        Dim dtos As dtoV_InventoryAdjustmentReport()
        If EmitterDb IsNot Nothing Then
            dtos = EmitterDb.UpdateV_InventoryAdjustmentReports(dtoList.ToArray, dm.UserAuth).ToArray
        Else
            Dim st = Me.DataManager.DataService
            Try
                dtos = st.UpdateV_InventoryAdjustmentReports(dtoList.ToArray, dm.UserAuth)
            Finally
                st.Close()
            End Try
        End If
        Me.MergeDtos(dtos)
    End Sub

    Public Sub MergeDtos(ByVal dtoList() As dtoV_InventoryAdjustmentReport)
        For Each dto As dtoV_InventoryAdjustmentReport In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim item = GetMatchingOrNewMemberByGUID(.DtoGUID)
                    item.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' This gives the same matching rule as the detail collection: the first item with the GUID, or
    ''' else a newly appended item without defaults.
    ''' </summary>
    Public Overloads Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_InventoryAdjustmentReport
        Dim item As V_InventoryAdjustmentReport = Nothing
        Dim matchQuery = (From s In Me Where s.DtoGUID = g Select s)
        If matchQuery IsNot Nothing AndAlso matchQuery.Count > 0 Then
            item = matchQuery(0)
        Else
            item = NewV_InventoryAdjustmentReport(False)
        End If
        Return item
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' The clone keeps the same DataManager and holds item clones, so editing the clone's rows does
    ''' not touch this list's items, provided GetClone copies them.
    ''' </summary>
    Public Function GetClone() As V_InventoryAdjustmentReportCollection
        Dim cln As New V_InventoryAdjustmentReportCollection(Me.m_DataManager)
        For Each item As V_InventoryAdjustmentReport In Me
            cln.Add(item.GetClone)
        Next
        Return cln
    End Function

End Class
