' Keeps a bindable list of VendorCategory objects in step with a data service. Queries and updates
' use DataManager.EmitterDataService when it is set and PosBeServiceClient otherwise. Loads
' replace the list with items built from DTOs. Update sends changed, inserted and deleted items
' together and merges the returned DTOs back by DtoGUID, adding members for GUIDs not yet present.
Imports FileHelpers
Imports GalriVik
Imports PosCommon

Public Class VendorCategoryCollection
    Inherits BindingListView(Of VendorCategory)

    Private m_QueryHelper As New VendorCategoryQueryHelper

    Private m_OrderByField As String = "Category_CD"

    Private m_DataManager As DataManager

    ''' <summary>
    ''' Give the DataManager here; all load and update methods read the services and UserAuth from
    ''' it.
    ''' </summary>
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

    Protected Overrides Function AddNewCore() As Object
        Return NewVendorCategory()
    End Function

    Public Function NewVendorCategory() As VendorCategory
        Return NewVendorCategory(True)
    End Function

    ''' <summary>
    ''' Appends before returning, so even items later filled by LoadDataFromDto already count as
    ''' members.
    ''' </summary>
    Public Function NewVendorCategory(ByVal LoadDefaults As Boolean) As VendorCategory
        Dim dBo As New VendorCategory
        dBo.ParentList = Me
        If LoadDefaults Then
            dBo.DtoGUID = Guid.NewGuid
            dBo.LoadDefaults()
        End If
        Add(dBo)
        Return dBo
    End Function

    Public ReadOnly Property Query() As VendorCategoryQueryHelper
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
        Dim eSvc As EmitterDataService = m_DataManager.EmitterDataService
        Dim objs As dtoVendorCategory()
        ' Only the PosBeServiceClient branch is closed; the emitter result is turned into an array
        ' with ToArray.
        If eSvc IsNot Nothing Then
            objs = eSvc.GetVendorCategorys(Query.DataQuery(), m_DataManager.UserAuth).ToArray
        Else
            Dim bSvc As PosBeServiceClient = m_DataManager.DataService
            Try
                objs = bSvc.GetVendorCategorys(Query.DataQuery(), m_DataManager.UserAuth)
            Finally
                bSvc.Close()
            End Try
        End If

        For Each dtodBo In objs
            Me.NewVendorCategory(False).LoadDataFromDto(dtodBo)
        Next

    End Sub

    ''' <summary>
    ''' Always uses the service client, even when an emitter is set. CInt parses the string Id, so
    ''' "12" becomes 12; a non-numeric Id throws after the list has been cleared, and Finally still
    ''' closes the client.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As String)
        Me.ClearItems()
        Dim bSvc As PosBeServiceClient = m_DataManager.DataService
        Dim objs() As PosCommon.dtoVendorCategory = Nothing
        Try
            objs = bSvc.GetVendorCategoryWithDetails(CInt(Id), m_DataManager.UserAuth)
        Finally
            bSvc.Close()
        End Try

        For Each dtodBo In objs
            Me.NewVendorCategory(False).LoadDataFromDto(dtodBo)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim prods As New List(Of dtoVendorCategory)
        ' HasChanges or IsInserted picks out edited and new items, so unchanged items are not
        ' sent.
        prods.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        prods.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)

        Dim eSvc As EmitterDataService = m_DataManager.EmitterDataService
        Dim ml As dtoVendorCategory()
        If eSvc IsNot Nothing Then
            ml = eSvc.UpdateVendorCategorys(prods.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim bSvc As PosBeServiceClient = m_DataManager.DataService
            Try
                ml = bSvc.UpdateVendorCategorys(prods.ToArray, m_DataManager.UserAuth)
            Finally
                bSvc.Close()
            End Try
        End If

        MergeDtos(ml)

    End Sub

    Public Overloads Sub MergeDtos(dtoList() As dtoVendorCategory)
        For Each dtodBo In dtoList
            Dim qbo As dtoVendorCategory = dtodBo
            ' A deleted DTO only clears its DeletedItems entry; it is never added back to the
            ' list.
            If qbo.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(qbo.DtoGUID)
            Else
                Me.GetMatchingOrNewMemberByGUID(qbo.DtoGUID).LoadDataFromDto(dtodBo)
            End If

        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As VendorCategory
        Dim prod As VendorCategory = Nothing
        Dim items As IEnumerable(Of VendorCategory) = (From s In Me Where s.DtoGUID = g Select s)
        ' items is a query and is never Nothing here, so Count alone decides between reusing a
        ' member and creating one.
        If items IsNot Nothing AndAlso items.Count > 0 Then
            prod = items(0)
        Else
            prod = Me.NewVendorCategory(False)
        End If
        Return prod
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Walking backwards with Exit For removes a single matching entry, the one nearest the
        ' end.
        For index = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(index).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(index)
                Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As VendorCategoryCollection
        Dim clones As VendorCategoryCollection = New VendorCategoryCollection(m_DataManager)

        For Each prod In Me
            ' Items come from each item's GetClone and go in through Add, not NewVendorCategory,
            ' so this method does not set their ParentList.
            clones.Add(prod.GetClone())
        Next
        Return clones
    End Function
End Class
