' Keeps a bindable list of V_Inventory_Items rows in step with a data service reached through a
' DataManager. Reads replace the whole list with the rows matching the shared query helper. Writes
' send the pending changes and fold the service's reply back in, matched on each row's DtoGUID.
Imports GalriVik

Public Class V_Inventory_ItemsCollection
    Inherits BindingListView(Of V_Inventory_Items)
    Dim m_QueryHelper As New PosCommon.V_Inventory_ItemsQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' The parameterless constructor leaves this Nothing, so such a collection cannot load or
    ''' update until it has one.
    ''' </summary>
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        Me.m_DataManager = dm
    End Sub
    Public Sub New()
    End Sub
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return Me.m_DataManager
        End Get
    End Property
    Protected Overrides Function AddNewCore() As Object
        Return NewV_Inventory_Items()
    End Function
    Public Function NewV_Inventory_Items() As V_Inventory_Items
        Return NewV_Inventory_Items(True)
    End Function
    ''' <summary>
    ''' The row's ParentList is set before it is added, so it points back at this collection from
    ''' the start.
    ''' </summary>
    Public Function NewV_Inventory_Items(ByVal LoadDefaults As Boolean) As V_Inventory_Items
        Dim cntrl As V_Inventory_Items = New V_Inventory_Items
        cntrl.ParentList = Me
        If LoadDefaults = True Then
            cntrl.DtoGUID = Guid.NewGuid()
            cntrl.LoadDefaults()
        End If
        Me.Add(cntrl)
        Return cntrl
    End Function
    Public ReadOnly Property Query() As PosCommon.V_Inventory_ItemsQueryHelper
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
        Me.ClearItems()

        Dim ds = m_DataManager.EmitterDataService
        Dim dtos() As PosCommon.dtoV_Inventory_Items
        ' The emitter result is turned into an array with ToArray, while the client call already
        ' returns an array and is used as is.
        If ds IsNot Nothing Then
            dtos = ds.GetV_Inventory_Itemss(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim client = m_DataManager.DataService
            ' Finally closes the client on success and on failure alike; an exception from the
            ' service still propagates after the close.
            Try
                dtos = client.GetV_Inventory_Itemss(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                client.Close()
            End Try
        End If
        For Each x In dtos
            Me.NewV_Inventory_Items(False).LoadDataFromDto(x)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoV_Inventory_Items)
        ' Both flags are read for every row, because Or does not short-circuit; a row with either
        ' flag set is sent once.
        dtoList.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto()))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto()))

        Dim ds = m_DataManager.EmitterDataService
        Dim dtos() As PosCommon.dtoV_Inventory_Items
        If ds IsNot Nothing Then
            dtos = ds.UpdateV_Inventory_Itemss(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim client = m_DataManager.DataService
            Try
                dtos = client.UpdateV_Inventory_Itemss(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                client.Close()
            End Try
        End If
        MergeDtos(dtos)
    End Sub
    ''' <summary>
    ''' For each returned DTO: if it is marked deleted, its entry leaves DeletedItems; otherwise the
    ''' row with the same GUID, or a newly appended one, is reloaded from it.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_Inventory_Items)
        For Each x In dtoList
            With x
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(x)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_Inventory_Items
        ' The query is counted and then indexed, so it is enumerated twice; the returned row is
        ' the first match in list order.
        Dim x = (From s In Me Where s.DtoGUID = g Select s)
        If x IsNot Nothing AndAlso x.Count > 0 Then
            Return x(0)
        End If
        Return Me.NewV_Inventory_Items(False)
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Runs backwards so RemoveAt cannot shift entries still to be checked, and only one entry
        ' is removed per call.
        For x = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(x).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(x)
                Return
            End If
        Next
    End Sub
    Public Function GetClone() As V_Inventory_ItemsCollection
        ' The copy shares this collection's DataManager but gets its own query helper and an empty
        ' OrderbyField.
        Dim xList As New V_Inventory_ItemsCollection(Me.m_DataManager)
        For Each obj In Me
            xList.Add(obj.GetClone())
        Next
        Return xList
    End Function
End Class
