Imports GalriVik
Imports PosCommon

''' <summary>
''' Bindable list of units that are loaded from and saved to the data service. Rows are matched to
''' service records by DtoGUID.
''' </summary>
Public Class HQRefUnitCollection
    Inherits BindingListView(Of HQRefUnit)

    Private m_QueryHelper As New HQRefUnitQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' This leaves m_DataManager Nothing, so the load methods and Update fail on such an instance.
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
    ''' Rows added through binding go through NewHQRefUnit, so they get a fresh GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewHQRefUnit()
    End Function

    Public Function NewHQRefUnit() As HQRefUnit
        Return NewHQRefUnit(True)
    End Function

    ''' <summary>
    ''' The row is added to this list in both cases. With False, neither a GUID nor defaults are set
    ''' here.
    ''' </summary>
    Public Function NewHQRefUnit(ByVal LoadDefaults As Boolean) As HQRefUnit
        Dim av As New HQRefUnit
        av.ParentList = Me
        If LoadDefaults Then
            av.DtoGUID = Guid.NewGuid
            av.LoadDefaults()
        End If
        Me.Add(av)
        Return av
    End Function

    Public ReadOnly Property Query() As HQRefUnitQueryHelper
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
    ''' Current rows are cleared before the call, so an empty result leaves the list empty.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        'dim the List
        Me.ClearItems()
        'Get the Array of Dto objects from the database
        Dim _ds As PosBeServiceClient = m_DataManager.DataService
        Dim _resultList() As dtoHQRefUnit = Nothing
        Try
            _resultList = _ds.GetHQRefUnits(Me.Query.DataQuery, m_DataManager.UserAuth)
        Finally
            _ds.Close()
        End Try
        For Each av As dtoHQRefUnit In _resultList
            Dim newobj As HQRefUnit = Me.NewHQRefUnit(False)
            newobj.LoadDataFromDto(av)
        Next

    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        'dim the List
        Me.ClearItems()
        'Get the Array of Dto objects from the database
        Dim _ds As PosBeServiceClient = m_DataManager.DataService
        Dim _resultList() As dtoHQRefUnit = Nothing
        Try
            _resultList = _ds.GetHQRefUnitWithDetails(Id, m_DataManager.UserAuth)
        Finally
            _ds.Close()
        End Try
        For Each av As dtoHQRefUnit In _resultList
            Dim newobj As HQRefUnit = Me.NewHQRefUnit(False)
            newobj.LoadDataFromDto(av)
        Next

    End Sub


    Public Overrides Sub Update()
        'Collect the new or modified items and the deleted items,
        'then send them all to our services in one call
        Dim _dtoList As New List(Of dtoHQRefUnit)

        ' Changed and inserted rows are sent before deletions. An empty array is still sent when
        ' nothing changed.
        _dtoList.AddRange((From s As HQRefUnit In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto))
        _dtoList.AddRange((From dBo As HQRefUnit In Me.DeletedItems Select dBo.GetDto))

        Dim _ds As PosBeServiceClient = m_DataManager.DataService
        Dim _resultList() As dtoHQRefUnit = Nothing
        Try
            _resultList = _ds.UpdateHQRefUnits(_dtoList.ToArray, m_DataManager.UserAuth)
        Finally
            _ds.Close()
        End Try

        ' Deleted rows stay in DeletedItems until returned flagged IsDeleted. Unconfirmed ones are
        ' resent on the next Update.
        Me.MergeDtos(_resultList)

    End Sub

    Public Sub MergeDtos(ByVal dtoList() As dtoHQRefUnit)
        'Loop thru each dto checking the Marked for Deletion flag
        For Each _dto As dtoHQRefUnit In dtoList

            Dim _obj As dtoHQRefUnit = _dto
            If _obj.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(_obj.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(_obj.DtoGUID).LoadDataFromDto(_dto)
            End If

        Next

    End Sub


    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As HQRefUnit
        'get the member by Guid; if it does not exist then
        'this must be a new member for this collection; Add it.
        Dim _rtn As HQRefUnit = Nothing

        ' With duplicate GUIDs only the first match is used. A GUID not in the list adds a new
        ' row.
        Dim _list = (From s As HQRefUnit In Me Where s.DtoGUID = g Select s)
        If _list IsNot Nothing AndAlso _list.Count > 0 Then
            _rtn = _list(0)
        Else : _rtn = Me.NewHQRefUnit(False)
        End If

        Return _rtn

    End Function

    ''' <summary>
    ''' At most one entry is removed, the last added with that GUID. An unmatched GUID is ignored.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        'Loop thru the DeletedItems collectoion looking for an Item
        'Matching the Guid.
        'Once found, remove it the servers let us know it was tested 
        'ok to delete should a test be necessary
        For i As Integer = (Me.DeletedItems.Count - 1) To 0 Step -1
            Dim _item As HQRefUnit = Me.DeletedItems(i)
            If _item.DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub


    ''' <summary>
    ''' DeletedItems, Query and OrderbyField are not carried over. The clone uses the same
    ''' DataManager.
    ''' </summary>
    Public Function GetClone() As HQRefUnitCollection
        Dim newcol As New HQRefUnitCollection(Me.m_DataManager)

        For Each s As HQRefUnit In Me

            newcol.Add(s.GetClone)

        Next

        Return newcol

    End Function


End Class
