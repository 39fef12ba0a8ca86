Imports GalriVik
Imports PosCommon

''' <summary>
''' Bindable list of scale departments that are loaded from and saved to the data service. Rows are
''' matched to service records by DtoGUID.
''' </summary>
Public Class HQRefScaleDeptCollection
    Inherits BindingListView(Of HQRefScaleDept)

    Private m_QueryHelper As New HQRefScaleDeptQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' This leaves m_DataManager Nothing, so loading and Update fail on an instance built this way.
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
    ''' Rows added through binding take the NewHQRefScaleDept path, so they also get a fresh GUID
    ''' and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewHQRefScaleDept()
    End Function

    Public Function NewHQRefScaleDept() As HQRefScaleDept
        Return NewHQRefScaleDept(True)
    End Function

    ''' <summary>
    ''' The row joins this list either way. With False, no GUID and no defaults are set here.
    ''' </summary>
    Public Function NewHQRefScaleDept(ByVal LoadDefaults As Boolean) As HQRefScaleDept
        Dim av As New HQRefScaleDept
        av.ParentList = Me
        If LoadDefaults Then
            av.DtoGUID = Guid.NewGuid
            av.LoadDefaults()
        End If
        Me.Add(av)
        Return av
    End Function

    Public ReadOnly Property Query() As HQRefScaleDeptQueryHelper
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
    ''' Existing rows are dropped first, so an empty result leaves the list empty.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        'dim the List
        Me.ClearItems()
        'Get the Array of Dto objects from the database
        Dim _ds As PosBeServiceClient = m_DataManager.DataService
        Dim _resultList() As dtoHQRefScaleDept = Nothing
        Try
            _resultList = _ds.GetHQRefScaleDepts(Me.Query.DataQuery, m_DataManager.UserAuth)
        Finally
            _ds.Close()
        End Try
        For Each av As dtoHQRefScaleDept In _resultList
            Dim newobj As HQRefScaleDept = Me.NewHQRefScaleDept(False)
            newobj.LoadDataFromDto(av)
        Next

    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        'dim the List
        Me.ClearItems()
        'Get the Array of Dto objects from the database
        Dim _ds As PosBeServiceClient = m_DataManager.DataService
        Dim _resultList() As dtoHQRefScaleDept = Nothing
        Try
            _resultList = _ds.GetHQRefScaleDeptWithDetails(Id, m_DataManager.UserAuth)
        Finally
            _ds.Close()
        End Try
        For Each av As dtoHQRefScaleDept In _resultList
            Dim newobj As HQRefScaleDept = Me.NewHQRefScaleDept(False)
            newobj.LoadDataFromDto(av)
        Next

    End Sub


    Public Overrides Sub Update()
        'Collect the new or modified items and the deleted items,
        'then send them all to our services in one call
        Dim _dtoList As New List(Of dtoHQRefScaleDept)

        ' Changed and inserted rows go first, then deletions. The call is still made with an empty
        ' array when nothing changed.
        _dtoList.AddRange((From s As HQRefScaleDept In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto))
        _dtoList.AddRange((From dBo As HQRefScaleDept In Me.DeletedItems Select dBo.GetDto))

        Dim _ds As PosBeServiceClient = m_DataManager.DataService
        Dim _resultList() As dtoHQRefScaleDept = Nothing
        Try
            _resultList = _ds.UpdateHQRefScaleDepts(_dtoList.ToArray, m_DataManager.UserAuth)
        Finally
            _ds.Close()
        End Try

        ' A deleted row leaves DeletedItems only when the service returns it flagged IsDeleted.
        ' Any others are sent again on the next Update.
        Me.MergeDtos(_resultList)

    End Sub

    Public Sub MergeDtos(ByVal dtoList() As dtoHQRefScaleDept)
        'Loop thru each dto checking the Marked for Deletion flag
        For Each _dto As dtoHQRefScaleDept In dtoList

            Dim _obj As dtoHQRefScaleDept = _dto
            If _obj.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(_obj.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(_obj.DtoGUID).LoadDataFromDto(_dto)
            End If

        Next

    End Sub


    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As HQRefScaleDept
        'get the member by Guid; if it does not exist then
        'this must be a new member for this collection; Add it.
        Dim _rtn As HQRefScaleDept = Nothing

        ' On duplicate GUIDs the first match wins. An unknown GUID appends a new row.
        Dim _list = (From s As HQRefScaleDept In Me Where s.DtoGUID = g Select s)
        If _list IsNot Nothing AndAlso _list.Count > 0 Then
            _rtn = _list(0)
        Else : _rtn = Me.NewHQRefScaleDept(False)
        End If

        Return _rtn

    End Function

    ''' <summary>
    ''' This removes at most one entry, the last one added for that GUID. An unknown GUID changes
    ''' nothing.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        'Loop thru the DeletedItems collectoion looking for an Item
        'Matching the Guid.
        'Once found, remove it the servers let us know it was tested 
        'ok to delete should a test be necessary
        For i As Integer = (Me.DeletedItems.Count - 1) To 0 Step -1
            Dim _item As HQRefScaleDept = Me.DeletedItems(i)
            If _item.DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub


    ''' <summary>
    ''' DeletedItems, Query and OrderbyField are not copied. The clone shares this DataManager.
    ''' </summary>
    Public Function GetClone() As HQRefScaleDeptCollection
        Dim newcol As New HQRefScaleDeptCollection(Me.m_DataManager)

        For Each s As HQRefScaleDept In Me

            newcol.Add(s.GetClone)

        Next

        Return newcol

    End Function


End Class
