' Keeps a bindable list of V_InventoryLite rows in step with the DataManager's DataService through
' DTOs, with no emitter path. LoadDataUsingQuery clears and refills the list from Query; Update
' sends changed, inserted and deleted rows in one call and hands the reply to MergeDtos, which
' matches rows by DtoGUID.
Imports PosCommon

Public Class V_InventoryLiteCollection
    Inherits GalriVik.BindingListView(Of V_InventoryLite)
    Dim m_QueryHelper As New PosCommon.V_InventoryLiteQueryHelper()
    Dim m_OrderByField As String = ""
    ''' <summary>
    ''' Stays Nothing under the parameterless constructor, so that instance cannot load or update.
    ''' </summary>
    Private m_DataManager As DataManager
    Public Sub New(dm As DataManager)
        MyBase.New()
        m_DataManager = dm
    End Sub
    Public Sub New()
    End Sub
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Returns a row already added to the list, with a new GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_InventoryLite()
    End Function
    Public Function NewV_InventoryLite() As V_InventoryLite
        Return NewV_InventoryLite(True)
    End Function
    ''' <summary>
    ''' False skips the GUID and defaults because LoadDataFromDto is called on the row right after.
    ''' </summary>
    Public Function NewV_InventoryLite(LoadDefaults As Boolean) As V_InventoryLite
        Dim itm As New V_InventoryLite()
        itm.ParentList = Me
        If (LoadDefaults) Then
            itm.DtoGUID = Guid.NewGuid
            itm.LoadDefaults()
        End If
        MyBase.Add(itm)
        Return itm
    End Function
    ReadOnly Property Query As V_InventoryLiteQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property
    Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property
    Public Sub LoadDataUsingQuery()
        ClearItems()
        Dim dtoCollection As dtoV_InventoryLite()
        ' The service is disposed when the Using block ends, before the rows are built.
        Using svc = m_DataManager.DataService
            dtoCollection = svc.GetV_InventoryLites(Query.DataQuery, m_DataManager.UserAuth)
        End Using
        For Each dto As dtoV_InventoryLite In dtoCollection
            NewV_InventoryLite(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub Update()
        Dim itms As New List(Of dtoV_InventoryLite)
        ' Either flag qualifies a row; DeletedItems is appended next so the batch also carries
        ' removals.
        itms.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        itms.AddRange(From dBo In MyBase.DeletedItems Select dBo.GetDto)
        Dim dtoCollection As dtoV_InventoryLite()
        Dim svc = m_DataManager.DataService
        Try
            dtoCollection = svc.UpdateV_InventoryLites(itms.ToArray, m_DataManager.UserAuth)
        Finally
            ' Closed even when the update call throws, in which case nothing is merged.
            svc.Close()
        End Try
        MergeDtos(dtoCollection)
    End Sub
    Public Overloads Sub MergeDtos(dtoList As dtoV_InventoryLite())
        For Each dto As dtoV_InventoryLite In dtoList
            With dto
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    ' An unknown GUID produces a new member rather than being skipped.
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_InventoryLite
        Dim itm As V_InventoryLite = Nothing
        Dim results = (From s In Me Where s.DtoGUID = g Select s)
        ' Duplicate GUIDs resolve to the first match.
        If results IsNot Nothing AndAlso results.Count > 0 Then
            itm = results(0)
        Else
            itm = NewV_InventoryLite(False)
        End If
        Return itm
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Backward scan ending at the first match, so only one deleted entry is dropped per DTO.
        For index = Me.DeletedItems.Count - 1 To 0 Step -1
            If (Me.DeletedItems(index).DtoGUID = g) Then
                Me.DeletedItems.RemoveAt(index)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rows are cloned one by one into a collection that shares this DataManager.
    ''' </summary>
    Public Function GetClone() As V_InventoryLiteCollection
        Dim col = New V_InventoryLiteCollection(m_DataManager)
        For Each itm In Me
            col.Add(itm.GetClone)
        Next
        Return col
    End Function
End Class
