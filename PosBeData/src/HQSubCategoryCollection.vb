Imports GalriVik
Imports PosCommon

''' <summary>
''' Bindable list of subcategories that are loaded from and saved to the data service. Rows are
''' matched to service records by DtoGUID.
''' </summary>
Public Class HQSubCategoryCollection
    Inherits BindingListView(Of HQSubCategory)

    Private m_QueryHelper As New HQSubCategoryQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' m_DataManager stays Nothing here, so loading and Update fail unless the other constructor is
    ''' used.
    ''' </summary>
    Public Sub New()
        ' do not remove
    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Rows added by binding are built like NewHQSubCategory rows, with a fresh GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewHQSubCategory()
    End Function

    Public Function NewHQSubCategory() As HQSubCategory
        Return NewHQSubCategory(True)
    End Function

    ''' <summary>
    ''' The row is attached to this list either way. With False, this method sets no GUID and loads
    ''' no defaults.
    ''' </summary>
    Public Function NewHQSubCategory(ByVal LoadDefaults As Boolean) As HQSubCategory
        Dim av As New HQSubCategory
        av.ParentList = Me
        If LoadDefaults Then
            av.DtoGUID = Guid.NewGuid
            av.LoadDefaults()
        End If
        Me.Add(av)
        Return av
    End Function

    Public ReadOnly Property Query() As HQSubCategoryQueryHelper
        Get
            Return Me.m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return Me.m_OrderByField
        End Get
        Set(ByVal value As String)
            Me.m_OrderByField = value
        End Set
    End Property

    ''' <summary>
    ''' Previous rows are removed first, so an empty result leaves the list empty.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        'dim the List
        Me.ClearItems()
        'Get the Array of Dto objects from the database
        Dim _ds As PosBeServiceClient = m_DataManager.DataService
        Dim _resultList() As dtoHQSubCategory = Nothing
        Try
            _resultList = _ds.GetHQSubCategorys(Me.Query.DataQuery, m_DataManager.UserAuth)
        Finally
            _ds.Close()
        End Try
        For Each av As dtoHQSubCategory In _resultList
            Dim newobj As HQSubCategory = Me.NewHQSubCategory(False)
            newobj.LoadDataFromDto(av)
        Next

    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        'dim the List
        Me.ClearItems()
        'Get the Array of Dto objects from the database
        Dim _ds As PosBeServiceClient = m_DataManager.DataService
        Dim _resultList() As dtoHQSubCategory = Nothing
        Try
            _resultList = _ds.GetHQSubCategoryWithDetails(Id, m_DataManager.UserAuth)
        Finally
            _ds.Close()
        End Try
        For Each av As dtoHQSubCategory In _resultList
            Dim newobj As HQSubCategory = Me.NewHQSubCategory(False)
            newobj.LoadDataFromDto(av)
        Next

    End Sub


    Public Overrides Sub Update()
        'Collect the new or modified items and the deleted items,
        'then send them all to our services in one call
        Dim _dtoList As New List(Of dtoHQSubCategory)

        ' Changed and inserted rows are listed before deleted ones. One call is made even when the
        ' array is empty.
        _dtoList.AddRange((From s As HQSubCategory In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto))
        _dtoList.AddRange((From dBo As HQSubCategory In Me.DeletedItems Select dBo.GetDto))

        Dim _ds As PosBeServiceClient = m_DataManager.DataService
        Dim _resultList() As dtoHQSubCategory = Nothing
        Try
            _resultList = _ds.UpdateHQSubCategorys(_dtoList.ToArray, m_DataManager.UserAuth)
        Finally
            _ds.Close()
        End Try

        ' Deleted rows leave DeletedItems only when the service returns them flagged IsDeleted.
        ' The rest are sent again on the next Update.
        Me.MergeDtos(_resultList)

    End Sub

    Public Sub MergeDtos(ByVal dtoList() As dtoHQSubCategory)
        'Loop thru each dto checking the Marked for Deletion flag
        For Each _dto As dtoHQSubCategory In dtoList

            Dim _obj As dtoHQSubCategory = _dto
            If _obj.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(_obj.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(_obj.DtoGUID).LoadDataFromDto(_dto)
            End If

        Next

    End Sub


    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As HQSubCategory
        'get the member by Guid; if it does not exist then
        'this must be a new member for this collection; Add it.
        Dim _rtn As HQSubCategory = Nothing

        ' When GUIDs repeat, the first match is returned. A missing GUID appends a new row.
        Dim _list = (From s As HQSubCategory In Me Where s.DtoGUID = g Select s)
        If _list IsNot Nothing AndAlso _list.Count > 0 Then
            _rtn = _list(0)
        Else : _rtn = Me.NewHQSubCategory(False)
        End If

        Return _rtn

    End Function

    ''' <summary>
    ''' Only one entry is removed, the last added with the GUID. A GUID with no match changes
    ''' nothing.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        'Loop thru the DeletedItems collectoion looking for an Item
        'Matching the Guid.
        'Once found, remove it the servers let us know it was tested 
        'ok to delete should a test be necessary
        For i As Integer = (Me.DeletedItems.Count - 1) To 0 Step -1
            Dim _item As HQSubCategory = Me.DeletedItems(i)
            If _item.DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub


    ''' <summary>
    ''' DeletedItems, Query and OrderbyField are not copied. The clone shares this DataManager.
    ''' </summary>
    Public Function GetClone() As HQSubCategoryCollection
        Dim newcol As New HQSubCategoryCollection(Me.m_DataManager)

        For Each s As HQSubCategory In Me

            newcol.Add(s.GetClone)

        Next

        Return newcol

    End Function

End Class
