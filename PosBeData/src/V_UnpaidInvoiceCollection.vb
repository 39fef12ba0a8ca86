' Keeps a bindable, in-memory list of V_UnpaidInvoice items in step with the back end. Each load
' clears the list, then fetches DTOs through the DataManager's EmitterDataService when one is set,
' or else through a PosBeServiceClient that is closed after the call. It wraps each DTO in a new
' item. Update sends changed, inserted and deleted items in one batch and hands the returned rows
' to MergeDtos, which matches them to items by DtoGUID.
Imports GalriVik
Imports PosCommon

Public Class V_UnpaidInvoiceCollection
    Inherits BindingListView(Of V_UnpaidInvoice)
    Private m_QueryHelper As New V_UnpaidInvoiceQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Stays Nothing after the parameterless constructor, so loading, updating or cloning needs the
    ''' other constructor first or fails with a NullReferenceException.
    ''' </summary>
    Private m_DataManager As DataManager

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    'Overrides because base calls this with "Nothing"
    Protected Overrides Function AddNewCore() As Object
        Return NewV_UnpaidInvoice()
    End Function
    Public Function NewV_UnpaidInvoice() As V_UnpaidInvoice
        Return NewV_UnpaidInvoice(True)
    End Function
    ''' <summary>
    ''' True gives a user-created item a fresh DtoGUID and default values. False is for items a DTO
    ''' fills straight after, so the GUID comes from server data. Either way the item is linked to
    ''' and added to this list.
    ''' </summary>
    Public Function NewV_UnpaidInvoice(LoadDefaults As Boolean) As V_UnpaidInvoice
        Dim ret As New V_UnpaidInvoice
        ret.ParentList = Me
        If LoadDefaults Then
            'must allocate a DtoGUID when we create a new object incase we don't ever refresh it from server before saving changes to server.
            ret.DtoGUID = System.Guid.NewGuid

            ret.LoadDefaults()
        End If
        Me.Add(ret)
        Return ret
    End Function


    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Sub New()
    End Sub

    Public ReadOnly Property Query() As V_UnpaidInvoiceQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property
    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property
    Public Sub LoadDataUsingQuery()
        ' Clearing comes first, so if the service call throws, the list is left empty rather than
        ' holding the old rows.
        Me.ClearItems()

        Dim args() As dtoV_UnpaidInvoice
        If (m_DataManager.EmitterDataService IsNot Nothing) Then
            args = m_DataManager.EmitterDataService.GetV_UnpaidInvoices(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim DataService As PosBeServiceClient = m_DataManager.DataService
            Try
                args = DataService.GetV_UnpaidInvoices(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                DataService.Close()
            End Try
        End If

        For Each arg As dtoV_UnpaidInvoice In args
            Me.NewV_UnpaidInvoice(False).LoadDataFromDto(arg)
        Next
    End Sub

    'Load Data based on search criteria of the PK.
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()

        Dim args() As dtoV_UnpaidInvoice
        If (m_DataManager.EmitterDataService IsNot Nothing) Then
            args = m_DataManager.EmitterDataService.GetV_UnpaidInvoiceWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim DataService As PosBeServiceClient = m_DataManager.DataService
            Try
                ' Only this path narrows Id. Convert.ToInt32 rounds halves to even (2.5 gives 2)
                ' and throws OverflowException outside the Int32 range.
                args = DataService.GetV_UnpaidInvoiceWithDetails(Convert.ToInt32(Id), m_DataManager.UserAuth)
            Finally
                DataService.Close()
            End Try
        End If

        For Each arg As dtoV_UnpaidInvoice In args
            Me.NewV_UnpaidInvoice(False).LoadDataFromDto(arg)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtos As New List(Of dtoV_UnpaidInvoice)
        ' Changed or inserted items come first, then everything in DeletedItems, all in one array;
        ' unchanged items are not sent.
        dtos.AddRange(From s As V_UnpaidInvoice In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        dtos.AddRange(From dBo As V_UnpaidInvoice In DeletedItems Select dBo.GetDto)

        Dim EmitterService As EmitterDataService = m_DataManager.EmitterDataService
        Dim retRows() As dtoV_UnpaidInvoice
        If (EmitterService IsNot Nothing) Then
            retRows = EmitterService.UpdateV_UnpaidInvoices(dtos.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim DataService As PosBeServiceClient = m_DataManager.DataService
            Try
                retRows = DataService.UpdateV_UnpaidInvoices(dtos.ToArray, m_DataManager.UserAuth)
            Finally
                DataService.Close()
            End Try
        End If

        MergeDtos(retRows)
    End Sub

    'accepts a subset of data returned by the server and merges it into existing records in memory
    Public Sub MergeDtos(dtoList As dtoV_UnpaidInvoice())
        For Each dto As dtoV_UnpaidInvoice In dtoList
            With dto
                ' Example: the server returns item A with IsDeleted set, and A leaves DeletedItems
                ' so a later Update won't send it again. A row with an unknown GUID B instead
                ' becomes a new item.
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_UnpaidInvoice
        Dim ret As V_UnpaidInvoice = Nothing
        Dim q = From s As V_UnpaidInvoice In Me Where s.DtoGUID = g Select s
        If q IsNot Nothing AndAlso q.Count > 0 Then
            ret = q(0)
        Else
            ret = Me.NewV_UnpaidInvoice(False)
        End If
        Return ret

    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        'if a item was previously deleted from the Be then we will no longer need to track that item for deletion
        For j As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            ' Scans from the end and returns at the first match, so at most one tracked deletion
            ' is dropped per GUID.
            If Me.DeletedItems(j).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(j)
                Return
            End If
        Next
    End Sub
    Public Function GetClone() As V_UnpaidInvoiceCollection
        ' The clone shares the DataManager but gets a new query helper and an empty order field.
        ' Add keeps each cloned item's data instead of loading defaults.
        Dim newCol As New V_UnpaidInvoiceCollection(m_DataManager)
        For Each dBo As V_UnpaidInvoice In Me
            newCol.Add(dBo.GetClone)
        Next
        Return newCol
    End Function

End Class
