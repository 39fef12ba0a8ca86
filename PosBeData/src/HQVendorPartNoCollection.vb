' Keeps an editable, bindable list of vendor part number records and keeps it in step with the
' data service. Each load clears the list and rebuilds it from the DTOs the service returns,
' wrapping each one with NewHQVendorPartNo(False). Update sends every changed, inserted or deleted
' record as a DTO in one call, and MergeDtos then applies the server's reply, matching records by
' DtoGUID. The service taken from DataManager.DataService is closed in a Finally after each call,
' so loads and updates need a DataManager from the constructor.
Imports GalriVik
Imports PosCommon
Imports PosCommon.APIEventModule

Public Class HQVendorPartNoCollection
    Inherits BindingListView(Of HQVendorPartNo)
    Private m_QueryHelper As New PosCommon.HQVendorPartNoQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' This constructor leaves m_DataManager as Nothing, but the load and update methods read it,
    ''' so they need the other constructor.
    ''' </summary>
    Public Sub New()
    End Sub
    Public ReadOnly Property DataManager As DataManager
        Get
            Return (m_DataManager)
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewHQVendorPartNo()
    End Function

    Public Function NewHQVendorPartNo() As HQVendorPartNo
        Return NewHQVendorPartNo(True)
    End Function

    ''' <summary>
    ''' Sets ParentList so the item refers back to this list. Only items created with LoadDefaults
    ''' True get a new DtoGUID and their defaults. Items about to be filled from a DTO pass False
    ''' and skip both steps. The item is appended before it is returned.
    ''' </summary>
    Public Function NewHQVendorPartNo(ByVal LoadDefaults As Boolean) As HQVendorPartNo
        Dim cRes As New HQVendorPartNo
        cRes.ParentList = Me

        If LoadDefaults Then
            cRes.DtoGUID = Guid.NewGuid
            cRes.LoadDefaults()
        End If
        Me.Add(cRes)
        Return cRes
    End Function
    ReadOnly Property Query As PosCommon.HQVendorPartNoQueryHelper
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
        ' The list is cleared before the fetch, so if the service call throws, the list is left
        ' empty rather than holding stale rows.
        Me.ClearItems()

        Dim mds = m_DataManager.DataService
        Try
            Dim rc = mds.GetHQVendorPartNos(Me.Query.DataQuery, m_DataManager.UserAuth)

            For Each dto In rc
                NewHQVendorPartNo(False).LoadDataFromDto(dto)
            Next
        Finally
            mds.Close()
        End Try
    End Sub

    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()

        Dim mds = m_DataManager.DataService
        Try
            Dim rc = mds.GetHQVendorPartNoWithDetails(Id, m_DataManager.UserAuth)

            For Each dto In rc
                NewHQVendorPartNo(False).LoadDataFromDto(dto)
            Next
        Finally
            mds.Close()
        End Try
    End Sub

    Public Overrides Sub Update()
        Dim changes As New List(Of PosCommon.dtoHQVendorPartNo)
        ' Example: with one edited row, one new row and one removed row, changes holds three DTOs,
        ' and unchanged rows are not sent.
        changes.AddRange((From s In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto()))
        'send deletes to the server
        changes.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto()))

        Dim mds = m_DataManager.DataService

        Try
            Dim rList = mds.UpdateHQVendorPartNos(changes.ToArray(), m_DataManager.UserAuth)

            MergeDtos(rList)
        Finally
            mds.Close()
        End Try


    End Sub

    Public Sub MergeDtos(ByVal dtoList As dtoHQVendorPartNo())
        For Each dto In dtoList
            Dim dBo = dto 'no idea why I have to do this !!
            If dBo.IsDeleted Then
                'the object has been deleted successfully
                RemoveDeletedItemFromCollectionByGUID(dBo.DtoGUID)
            Else
                ' If a returned DTO's GUID is found, that item is reloaded in place. Otherwise a
                ' new item without defaults is appended and filled.
                GetMatchingOrNewMemberByGUID(dBo.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As HQVendorPartNo
        Dim rc As HQVendorPartNo = Nothing
        Dim found = From s In Me Where s.DtoGUID = g Select s
        ' If several members share the same GUID, the first in list order is returned.
        If (found IsNot Nothing) AndAlso (found.Count > 0) Then
            rc = found(0)
        Else
            'must be an insert
            rc = NewHQVendorPartNo(False)
        End If
        Return rc
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        'see
        ' http://stackoverflow.com/questions/108366/c-bindinglistt-how-to-fire-listchanged-event-when-item-added-changed-or-deleted
        'for information on firing listchange events
        'as a sanity measure loop around the array backwards
        'and removing the first one encountered with the matching GUID
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                'see http://stackoverflow.com/questions/1400237/what-is-cooked-data-in-a-queue-collection
                'for more about this little problem
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub


    ''' <summary>
    ''' The clone shares this DataManager but gets a fresh query helper and an empty order-by field.
    ''' Clones are added with Add, so no new GUID or defaults are applied.
    ''' </summary>
    Public Function GetClone() As HQVendorPartNoCollection
        Dim rc As New HQVendorPartNoCollection(m_DataManager)
        For Each cdo In Me
            rc.Add(cdo.GetClone())
        Next
        Return rc
    End Function
End Class
