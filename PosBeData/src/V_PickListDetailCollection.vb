''' <summary>
''' Keeps V_PickListDetail items in a bindable list and moves them to and from a data service as
''' dtoV_PickListDetail objects. Both load methods clear the list and wrap each fetched DTO in a new
''' item. Update sends the changed, inserted and deleted items, then hands the returned DTOs to
''' MergeDtos, which matches them to items by DtoGUID. Each service call uses EmitterDataService
''' when it is set and otherwise DataService, which is closed afterwards. The DataManager must come
''' from the first constructor, because the parameterless one leaves it Nothing and every service
''' call would then fail.
''' </summary>
Public Class V_PickListDetailCollection
    Inherits GalriVik.BindingListView(Of V_PickListDetail)

    Dim m_QueryHelper As New PosCommon.V_PickListDetailQueryHelper
    Private m_OrderByField As String = ""

    Private m_DataManager As DataManager

    Public Sub New(dm As DataManager)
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
    ''' The returned item is already in the list, and it has a fresh GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewV_PickListDetail
    End Function

    Public Function NewV_PickListDetail() As V_PickListDetail
        Return Me.NewV_PickListDetail(True)
    End Function

    ''' <summary>
    ''' Passing False skips the new GUID and the defaults, for items that LoadDataFromDto fills
    ''' right after. ParentList is set before the item is added.
    ''' </summary>
    Public Function NewV_PickListDetail(ByVal LoadDefaults As Boolean) As V_PickListDetail
        Dim obj As New V_PickListDetail()
        obj.ParentList = Me
        If LoadDefaults Then
            obj.DtoGUID = System.Guid.NewGuid
            obj.LoadDefaults()
        End If
        Me.Add(obj)
        Return obj
    End Function

    Public ReadOnly Property Query As PosCommon.V_PickListDetailQueryHelper
        Get
            Return m_QueryHelper
        End Get

    End Property

    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set

    End Property


    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim EDS = m_DataManager.EmitterDataService
        Dim data As PosCommon.dtoV_PickListDetail()

        If EDS IsNot Nothing Then
            data = EDS.GetV_PickListDetails(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else
            Dim DS = m_DataManager.DataService
            ' Finally closes the service even if the call throws. The exception then leaves the
            ' method with the list already cleared.
            Try
                data = DS.GetV_PickListDetails(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                DS.Close()
            End Try
        End If

        Dim V_PickListDetail As PosCommon.dtoV_PickListDetail

        For Each V_PickListDetail In data
            Me.NewV_PickListDetail(False).LoadDataFromDto(V_PickListDetail)
        Next

    End Sub

    ''' <summary>
    ''' Same flow as LoadDataUsingQuery, but the service selects the DTOs by Id instead of by the
    ''' query helper.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim EDS = m_DataManager.EmitterDataService
        Dim data As PosCommon.dtoV_PickListDetail()

        If EDS IsNot Nothing Then
            data = EDS.GetV_PickListDetailWithDetails(Id, m_DataManager.UserAuth).ToArray()
        Else
            Dim DS = m_DataManager.DataService
            Try
                data = DS.GetV_PickListDetailWithDetails(Id, m_DataManager.UserAuth)
            Finally
                DS.Close()
            End Try
        End If

        Dim V_PickListDetail As PosCommon.dtoV_PickListDetail

        For Each V_PickListDetail In data
            Me.NewV_PickListDetail(False).LoadDataFromDto(V_PickListDetail)
        Next

    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoV_PickListDetail)
        ' Items that are neither changed nor inserted are skipped. Deleted items go after the live
        ' ones in the array that is sent.
        dtoList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))

        Dim EDS = m_DataManager.EmitterDataService
        Dim data As PosCommon.dtoV_PickListDetail()

        If EDS IsNot Nothing Then
            data = EDS.UpdateV_PickListDetails(dtoList.ToArray(), m_DataManager.UserAuth).ToArray()
        Else
            Dim DS = m_DataManager.DataService
            Try
                data = DS.UpdateV_PickListDetails(dtoList.ToArray(), m_DataManager.UserAuth)
            Finally
                DS.Close()
            End Try
        End If

        ' The DTOs the service returns, not the ones that were sent, drive the merge.
        Me.MergeDtos(data)
    End Sub

    Public Sub MergeDtos(dtoList() As PosCommon.dtoV_PickListDetail)
        'merge the updated dtos back into the main table
        For Each V_PickListDetail In dtoList
            With V_PickListDetail
                If .IsDeleted Then
                    'handle deletes. If the record is deleted then delete it from the deleted Items tracker
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    'merge the updated dtos
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(V_PickListDetail)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_PickListDetail


        Dim retVal As V_PickListDetail = Nothing
        Dim q = (From s In Me Where s.DtoGUID = g Select s)

        ' q is never Nothing. Count and q(0) each run the query, and q(0) takes the first item
        ' with that DtoGUID. If two items share a GUID, the earlier one is updated. With no match,
        ' a blank item is appended for the caller to fill.
        If q IsNot Nothing AndAlso q.Count > 0 Then
            retVal = q(0)
        Else
            'insert the new record
            retVal = Me.NewV_PickListDetail(False)
        End If

        Return retVal
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Scans from the end and returns on the first hit, so only the last entry with that GUID
        ' is removed. A GUID with no match changes nothing.
        For i = Me.DeletedItems.Count() - 1 To 0 Step -1
            Dim V_PickListDetail = Me.DeletedItems(i)
            If V_PickListDetail.DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    Public Function GetClone() As V_PickListDetailCollection
        Dim retVal As New V_PickListDetailCollection(m_DataManager)
        For Each V_PickListDetail In Me
            retVal.Add(V_PickListDetail.GetClone)
        Next
        Return retVal
    End Function

End Class
