''' <summary>
''' Holds TabletPurchaseOrderDtl line items as a bindable list and synchronises them with the back
''' end. Loading clears the list, obtains DTOs from the DataManager's EmitterDataService or, if
''' none, from a PosBeServiceClient that is always closed, and turns each DTO into an item. Saving
''' gathers DTOs for edited, new and deleted lines, submits them by the same route, and merges the
''' reply by DtoGUID. That merge refreshes matching lines, appends unknown ones and clears confirmed
''' deletions from DeletedItems. Items created here go through NewTabletPurchaseOrderDtl so their
''' ParentList refers to this collection.
''' </summary>
Public Class TabletPurchaseOrderDtlCollection
    Inherits GalriVik.BindingListView(Of TabletPurchaseOrderDtl)

    Private m_QueryHelper As New PosCommon.TabletPurchaseOrderDtlQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Gives access to the data services and UserAuth. It stays Nothing when the parameterless
    ''' constructor is used, and the load and update methods need it set.
    ''' </summary>
    Private m_DataManager As DataManager

#Region " Constructors "

    Public Sub New(ByVal dm As DataManager) ' constructor
        m_DataManager = dm
    End Sub

    Public Sub New() ' constructor
    End Sub

#End Region

#Region " Properties "

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

#End Region

#Region " Data Methods "

    ''' <summary>
    ''' Serves binding's add-row request with a line already appended, given a fresh GUID and its
    ''' defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewTabletPurchaseOrderDtl()
    End Function

    Public Function NewTabletPurchaseOrderDtl() As TabletPurchaseOrderDtl
        Return NewTabletPurchaseOrderDtl(True)
    End Function

    ''' <summary>
    ''' True gives the line a new GUID and then defaults; False skips both so a DTO can fill it.
    ''' Either way ParentList is set first and the line is appended to this collection.
    ''' </summary>
    Public Function NewTabletPurchaseOrderDtl(ByVal LoadDefaults As Boolean) As TabletPurchaseOrderDtl
        Dim o As New TabletPurchaseOrderDtl
        ' we need to add ParentList since child object may need to traverse up the object hierarchy
        o.ParentList = Me
        If LoadDefaults Then
            ' assign new guid
            ' load defaults from dictionaries
            o.DtoGUID = System.Guid.NewGuid
            o.LoadDefaults()
        End If
        Add(o)
        Return o
    End Function

    Public ReadOnly Property Query() As PosCommon.TabletPurchaseOrderDtlQueryHelper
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

    ''' <summary>
    ''' Clears the collection and reloads lines chosen by Query.DataQuery, whose criteria must
    ''' already be set.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        ' clear existing collection
        MyBase.ClearItems()
        Dim dtoList As PosCommon.dtoTabletPurchaseOrderDtl()
        ' A present EmitterDataService bypasses the remote client entirely, and its reply is
        ' turned into an array with ToArray.
        Dim eds As EmitterDataService = Me.DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtoList = eds.GetTabletPurchaseOrderDtls(Query.DataQuery, Me.DataManager.UserAuth).ToArray()
        Else
            Dim dss As PosBeServiceClient = Me.DataManager.DataService
            ' Close in Finally runs even if the call throws; the list is then left empty.
            Try
                dtoList = dss.GetTabletPurchaseOrderDtls(Query.DataQuery, Me.DataManager.UserAuth)
            Finally
                dss.Close()
            End Try
        End If
        ' Each line is created blank and filled solely from its DTO.
        For Each dto In dtoList
            NewTabletPurchaseOrderDtl(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Clears, then loads the lines returned for the given Id; one item is made per DTO.
    ''' </summary>
    Public Overloads Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        ' clear existing collection
        MyBase.ClearItems()
        Dim dtoList As PosCommon.dtoTabletPurchaseOrderDtl()
        Dim eds As EmitterDataService = Me.DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtoList = eds.GetTabletPurchaseOrderDtlWithDetails(Id, Me.DataManager.UserAuth).ToArray()
        Else
            Dim dss As PosBeServiceClient = Me.DataManager.DataService
            Try
                dtoList = dss.GetTabletPurchaseOrderDtlWithDetails(Id, Me.DataManager.UserAuth)
            Finally
                dss.Close()
            End Try
        End If
        For Each dto In dtoList
            NewTabletPurchaseOrderDtl(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Worked case: L1 edited, L2 unchanged, L3 added and L4 deleted give a batch of [L1, L3, L4],
    ''' and L2 is not sent.
    ''' </summary>
    Public Overrides Sub Update()
        ' skip update when there are no changes detected
        Dim dtoList As New List(Of PosCommon.dtoTabletPurchaseOrderDtl)
        dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        ' DTOs of lines in the base DeletedItems list are placed after the live ones.
        dtoList.AddRange(From dBo In DeletedItems Select dBo.GetDto)
        Dim dtoArr As PosCommon.dtoTabletPurchaseOrderDtl()

        Dim eds As EmitterDataService = Me.DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtoArr = eds.UpdateTabletPurchaseOrderDtls(dtoList.ToArray, Me.DataManager.UserAuth).ToArray()
        Else
            Dim dss As PosBeServiceClient = Me.DataManager.DataService
            Try
                dtoArr = dss.UpdateTabletPurchaseOrderDtls(dtoList.ToArray, Me.DataManager.UserAuth)
            Finally
                dss.Close()
            End Try
        End If
        ' The returned DTOs, not the ones sent, decide what changes locally.
        MergeDtos(dtoArr)
    End Sub

    ''' <summary>
    ''' With the example reply [L1', L3', L4 IsDeleted], L1 and L3 are reloaded in place and L4
    ''' leaves DeletedItems. A live DTO with a new GUID becomes an appended line.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoTabletPurchaseOrderDtl())
        For Each dto In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ' used for merging dtos
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As TabletPurchaseOrderDtl
        Dim o As TabletPurchaseOrderDtl = Nothing
        ' Matches lines by DtoGUID, and the first match in list order is returned.
        Dim qry = From s In Me Where s.DtoGUID = g Select s
        If qry IsNot Nothing AndAlso qry.Count > 0 Then
            o = qry(0I)
        Else
            ' No line matched, so a blank one is appended and MergeDtos loads the DTO into it.
            o = NewTabletPurchaseOrderDtl(False)
        End If
        Return o
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        Dim i As Integer = 0I
        ' Searches from the end and removes at most one entry with GUID g. If nothing matches,
        ' DeletedItems is unchanged.
        For i = MyBase.DeletedItems.Count - 1I To 0I Step -1I
            Select Case MyBase.DeletedItems(i).DtoGUID
                Case g
                    MyBase.DeletedItems.RemoveAt(i)
                    Exit For
                Case Else
                    ' not found
            End Select
        Next
    End Sub

#End Region

#Region " Clone Methods "

    ''' <summary>
    ''' The copy shares the DataManager. Each line is duplicated through its GetClone and appended
    ''' with Add, keeping the original order.
    ''' </summary>
    Public Function GetClone() As TabletPurchaseOrderDtlCollection
        Dim oClone As New TabletPurchaseOrderDtlCollection(m_DataManager)
        For Each f As TabletPurchaseOrderDtl In Me
            oClone.Add(f.GetClone())
        Next
        Return oClone
    End Function

#End Region


End Class
