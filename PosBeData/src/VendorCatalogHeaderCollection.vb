' Keeps a bindable list of VendorCatalogHeader objects in step with the remote service reached
' through DataManager.DataService. Loads replace the whole list with items built from DTOs. Update
' sends changed, inserted and deleted items in one batch and merges the returned DTOs back by
' DtoGUID. Every item is created through NewVendorCatalogHeader, which sets ParentList and adds
' the item to this list.
Imports FileHelpers
Imports GalriVik
Imports PosCommon

Public Class VendorCatalogHeaderCollection
    Inherits BindingListView(Of VendorCatalogHeader)

    Private m_QueryHelper As New VendorCatalogHeaderQueryHelper

    Private m_OrderByField As String = ""

    ''' <summary>
    ''' Supplies the service client and UserAuth; it stays Nothing after the parameterless
    ''' constructor, so the load and update methods then fail.
    ''' </summary>
    Private m_DataManager As DataManager

    Sub New(ByVal dm As DataManager)
        MyBase.new()
        m_DataManager = dm
    End Sub

    Sub New()
        MyBase.new()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Routes the list's add-new requests through NewVendorCatalogHeader, so a row added from a
    ''' bound grid gets a fresh DtoGUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewVendorCatalogHeader()
    End Function

    Public Function NewVendorCatalogHeader() As VendorCatalogHeader
        Return NewVendorCatalogHeader(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults False no GUID or defaults are set; each such call in this file is followed
    ''' by LoadDataFromDto, which fills the item from a DTO.
    ''' </summary>
    Public Function NewVendorCatalogHeader(ByVal LoadDefaults As Boolean) As VendorCatalogHeader
        Dim dBo As New VendorCatalogHeader
        dBo.ParentList = Me
        If LoadDefaults Then
            dBo.DtoGUID = Guid.NewGuid
            dBo.LoadDefaults()
        End If
        Add(dBo)
        Return dBo
    End Function

    Public ReadOnly Property Query() As VendorCatalogHeaderQueryHelper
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

    ''' <summary>
    ''' Clears first, so a failing service call leaves the list empty; Finally closes the client
    ''' whether or not the call succeeds.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim bSvc As PosBeServiceClient = m_DataManager.DataService
        Dim objs() As PosCommon.dtoVendorCatalogHeader = Nothing
        Try
            objs = bSvc.GetVendorCatalogHeaders(Query.DataQuery(), m_DataManager.UserAuth)
        Finally
            bSvc.Close()
        End Try

        For Each dtodBo In objs
            Me.NewVendorCatalogHeader(False).LoadDataFromDto(dtodBo)
        Next

    End Sub

    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim bSvc As PosBeServiceClient = m_DataManager.DataService
        Dim objs() As PosCommon.dtoVendorCatalogHeader = Nothing
        Try
            objs = bSvc.GetVendorCatalogHeaderWithDetails(CInt(Id), m_DataManager.UserAuth)
        Finally
            bSvc.Close()
        End Try

        For Each dtodBo In objs
            Me.NewVendorCatalogHeader(False).LoadDataFromDto(dtodBo)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim prods As New List(Of dtoVendorCatalogHeader)
        ' Deleted items are sent too, so one service call carries updates, inserts and deletions.
        prods.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        prods.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)

        Dim bSvc As PosBeServiceClient = m_DataManager.DataService
        Dim ml As dtoVendorCatalogHeader() = Nothing
        Try
            ml = bSvc.UpdateVendorCatalogHeaders(prods.ToArray, m_DataManager.UserAuth)
        Finally
            bSvc.Close()
        End Try

        MergeDtos(ml)

    End Sub

    ''' <summary>
    ''' Deleted DTOs remove their entry from DeletedItems; others refresh the member with the same
    ''' DtoGUID, so a returned DTO whose GUID is absent from the list becomes a new item.
    ''' </summary>
    Public Overloads Sub MergeDtos(dtoList() As dtoVendorCatalogHeader)
        For Each dtodBo In dtoList
            Dim qbo As dtoVendorCatalogHeader = dtodBo
            If qbo.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(qbo.DtoGUID)
            Else
                Me.GetMatchingOrNewMemberByGUID(qbo.DtoGUID).LoadDataFromDto(dtodBo)
            End If

        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As VendorCatalogHeader
        Dim prod As VendorCatalogHeader = Nothing
        Dim items As IEnumerable(Of VendorCatalogHeader) = (From s In Me Where s.DtoGUID = g Select s)
        If items IsNot Nothing AndAlso items.Count > 0 Then
            prod = items(0)
        Else
            prod = Me.NewVendorCatalogHeader(False)
        End If
        Return prod
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For index = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(index).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(index)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' The copy shares the DataManager but starts with its own query helper and an empty
    ''' OrderbyField.
    ''' </summary>
    Public Function GetClone() As VendorCatalogHeaderCollection
        Dim clones As VendorCatalogHeaderCollection = New VendorCatalogHeaderCollection(m_DataManager)

        For Each prod In Me
            clones.Add(prod.GetClone())
        Next
        Return clones
    End Function
End Class
