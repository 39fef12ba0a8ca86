' Holds location-amount rows for binding and moves them to and from a data service as DTOs.
' LoadDataUsingQuery empties the list and rebuilds it from Query, asking the DataManager's
' EmitterDataService first and its DataService when that yields Nothing. Update batches changed,
' inserted and deleted rows through the same two services, and MergeDtos applies the reply by
' matching DtoGUID values.
Imports PosCommon

Public Class V_InventoryLocationAmountCollection
    Inherits GalriVik.BindingListView(Of V_InventoryLocationAmount)
    Dim m_QueryHelper As New PosCommon.V_InventoryLocationAmountQueryHelper()
    Dim m_OrderByField As String = ""
    ''' <summary>
    ''' Only the DataManager constructor assigns this; every service call goes through it.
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
    ''' AddNew gets a row carrying a new GUID and defaults, already appended.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_InventoryLocationAmount()
    End Function
    Public Function NewV_InventoryLocationAmount() As V_InventoryLocationAmount
        Return NewV_InventoryLocationAmount(True)
    End Function
    ''' <summary>
    ''' Passing False leaves GUID and defaults alone for rows that are about to be filled from a
    ''' DTO.
    ''' </summary>
    Public Function NewV_InventoryLocationAmount(LoadDefaults As Boolean) As V_InventoryLocationAmount
        Dim itm As New V_InventoryLocationAmount()
        itm.ParentList = Me
        If (LoadDefaults) Then
            itm.DtoGUID = Guid.NewGuid
            itm.LoadDefaults()
        End If
        MyBase.Add(itm)
        Return itm
    End Function
    ReadOnly Property Query As V_InventoryLocationAmountQueryHelper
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
        ' The null-conditional calls yield Nothing when there is no emitter or when it returns
        ' nothing, which triggers the fallback below.
        Dim dtoCollection = m_DataManager.EmitterDataService?.GetV_InventoryLocationAmounts(Query.DataQuery, m_DataManager.UserAuth)?.ToArray
        If dtoCollection Is Nothing Then
            Using svc = m_DataManager.DataService
                dtoCollection = svc.GetV_InventoryLocationAmounts(Query.DataQuery, m_DataManager.UserAuth)
            End Using
        End If

        For Each dto As dtoV_InventoryLocationAmount In dtoCollection
            NewV_InventoryLocationAmount(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub Update()
        Dim itms As New List(Of dtoV_InventoryLocationAmount)
        ' Unchanged, non-inserted rows are left out, so an untouched list sends only its deleted
        ' rows.
        itms.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        itms.AddRange(From dBo In MyBase.DeletedItems Select dBo.GetDto)
        Dim emitter = m_DataManager.EmitterDataService
        Dim dtoCollection As dtoV_InventoryLocationAmount()
        ' When an emitter exists, its reply is used as is and the regular service is never opened.
        If emitter IsNot Nothing Then
            dtoCollection = emitter.UpdateV_InventoryLocationAmounts(itms.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim svc = m_DataManager.DataService
            Try
                dtoCollection = svc.UpdateV_InventoryLocationAmounts(itms.ToArray, m_DataManager.UserAuth)
            Finally
                ' Close runs even if the update throws, and then MergeDtos is skipped.
                svc.Close()
            End Try
        End If
        MergeDtos(dtoCollection)
    End Sub
    Public Overloads Sub MergeDtos(dtoList As dtoV_InventoryLocationAmount())
        For Each dto As dtoV_InventoryLocationAmount In dtoList
            With dto
                If .IsDeleted Then
                    ' A deleted DTO only clears its pending entry; live DTOs refresh an existing
                    ' member or add one.
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_InventoryLocationAmount
        Dim itm As V_InventoryLocationAmount = Nothing
        Dim results = (From s In Me Where s.DtoGUID = g Select s)
        ' The first member with the GUID wins if more than one matches.
        If results IsNot Nothing AndAlso results.Count > 0 Then
            itm = results(0)
        Else
            itm = NewV_InventoryLocationAmount(False)
        End If
        Return itm
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' From the last index down; exits after one removal.
        For index = Me.DeletedItems.Count - 1 To 0 Step -1
            If (Me.DeletedItems(index).DtoGUID = g) Then
                Me.DeletedItems.RemoveAt(index)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each row is copied with GetClone into a new collection that keeps this DataManager.
    ''' </summary>
    Public Function GetClone() As V_InventoryLocationAmountCollection
        Dim col = New V_InventoryLocationAmountCollection(m_DataManager)
        For Each itm In Me
            col.Add(itm.GetClone)
        Next
        Return col
    End Function
End Class
