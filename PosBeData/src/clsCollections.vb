' Keeps scale-related business objects in bindable lists and syncs them with a back-end data
' service through DTO arrays. The three query-backed collections clear themselves, fetch DTOs and
' wrap each one in a new item. On save they send changed, inserted and deleted items, then merge
' the returned DTOs back by DtoGUID, which must therefore stay the same between an item and its
' DTO. Only the scale batch detail list tries EmitterDataService first and falls back to a
' PosBeServiceClient, which is closed in a Finally block. The address and scale-object lists hold
' items without any service access.
Imports PosCommon
''' <summary>
''' Items created here get ParentList pointing back to this list, and the service calls use the
''' DataManager it resolves.
''' </summary>
Public Class ScaleBatchDetailCollection
    Inherits GalriVik.BindingListView(Of ScaleBatchDetail)

    Dim m_QueryHelper As New PosCommon.ScaleBatchDetailQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Set only by the DataManager constructor; when it is Nothing, the manager is taken through
    ''' the parent batch instead.
    ''' </summary>
    Dim m_DataManager As DataManager
    Dim m_ParentScaleBatch As V_ScaleBatch
    Public Sub New(ByVal dm As DataManager)
        MyBase.New
        Me.m_DataManager = dm
    End Sub
    Public Sub New(ByVal parentO As V_ScaleBatch)
        MyBase.New
        Me.m_ParentScaleBatch = parentO
    End Sub

    Public Sub New()
        MyBase.New
    End Sub
    ''' <summary>
    ''' Needs either the manager constructor or a parent whose ParentList has a manager; after the
    ''' parameterless constructor both fields are Nothing, so reading this throws a
    ''' NullReferenceException.
    ''' </summary>
    Public ReadOnly Property DataManager As DataManager
        Get
            Dim value As DataManager
            If (Me.m_DataManager Is Nothing) Then
                value = Me.m_ParentScaleBatch.ParentList.DataManager
            Else
                value = Me.m_DataManager
            End If
            Return value
        End Get
    End Property

    ''' <summary>
    ''' The add-new path of bound controls goes through the defaults overload, so rows added from a
    ''' UI get a fresh GUID and default values.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewScaleBatchDetail
    End Function

    Public Function NewScaleBatchDetail() As ScaleBatchDetail
        Return Me.NewScaleBatchDetail(True)
    End Function

    ''' <summary>
    ''' Pass True for a brand-new record, which gets a new DtoGUID and defaults. The load and merge
    ''' paths pass False and then fill the item with LoadDataFromDto. The item is added to the list
    ''' before it is returned.
    ''' </summary>
    Public Function NewScaleBatchDetail(ByVal LoadDefaults As Boolean) As ScaleBatchDetail
        Dim tI As New ScaleBatchDetail
        tI.ParentList = Me
        If LoadDefaults Then
            tI.DtoGUID = Guid.NewGuid
            tI.LoadDefaults()
        End If
        Me.Add(tI)
        Return tI
    End Function


    Public ReadOnly Property Query As PosCommon.ScaleBatchDetailQueryHelper
        Get
            Return Me.m_QueryHelper
        End Get

    End Property
    Public Property OrderbyField As String
        Get
            Return Me.m_OrderByField
        End Get
        Set(ByVal value As String)
            Me.m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        ' Clearing first means the query result replaces the current contents rather than being
        ' appended to them.
        Me.ClearItems()
        Dim dtos() As dtoScaleBatchDetail

        ' The emitter service's result is turned into an array with ToArray, while the client call
        ' already returns an array.
        If Not Me.DataManager.EmitterDataService Is Nothing Then
            dtos = Me.DataManager.EmitterDataService.GetScaleBatchDetails(Me.Query.DataQuery, Me.DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = Me.DataManager.DataService
            Try
                dtos = svc.GetScaleBatchDetails(Me.Query.DataQuery, Me.DataManager.UserAuth)

            Finally
                ' Closing in Finally releases the client even when the call throws; the exception
                ' still propagates, so the loop below never runs on a failed fetch.
                svc.Close()
            End Try
        End If
        For Each dto As dtoScaleBatchDetail In dtos
            Me.NewScaleBatchDetail(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim dtos() As dtoScaleBatchDetail

        If Not Me.DataManager.EmitterDataService Is Nothing Then
            dtos = Me.DataManager.EmitterDataService.GetScaleBatchDetailWithDetails(Id, Me.DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = Me.DataManager.DataService
            Try
                ' Only this branch narrows Id with Convert.ToInt32, which rounds to the nearest
                ' even integer, so an Id of 7.5 becomes 8; the emitter branch receives the Decimal
                ' unchanged.
                dtos = svc.GetScaleBatchDetailWithDetails(Convert.ToInt32(Id), Me.DataManager.UserAuth)

            Finally
                svc.Close()
            End Try
        End If
        For Each dto As dtoScaleBatchDetail In dtos
            Me.NewScaleBatchDetail(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoScaleBatchDetail)
        ' Or is not short-circuit, so both flags are read for each item; an item counts once even
        ' if both are True.
        dtoList.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        ' Deleted items are sent as well, so the service can apply their deletions in the same
        ' batch.
        dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
        Dim dtos() As PosCommon.dtoScaleBatchDetail
        Dim eds As EmitterDataService = Me.DataManager.EmitterDataService
        If Not eds Is Nothing Then
            dtos = eds.UpdateScaleBatchDetails(dtoList.ToArray, Me.DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = Me.DataManager.DataService
            Try
                dtos = svc.UpdateScaleBatchDetails(dtoList.ToArray, Me.DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        ' The returned DTOs carry the saved state and are merged back by GUID, not by position.
        Me.MergeDtos(dtos)
    End Sub

    ''' <summary>
    ''' A DTO marked deleted only drops the matching entry from DeletedItems. Any other DTO
    ''' refreshes the live item with the same DtoGUID, or is appended as a new item when none
    ''' matches. For example, a DTO whose GUID belongs to an item inserted just before Update
    ''' refreshes that same item in place.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoScaleBatchDetail)
        For Each d In dtoList
            With d
                If .IsDeleted = True Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim dbo As ScaleBatchDetail = Me.GetMatchingOrNewMemberByGUID(.DtoGUID)
                    dbo.LoadDataFromDto(d)
                End If
            End With
        Next
    End Sub


    ''' <summary>
    ''' The query is never Nothing, so the check depends on Count, which runs the query; q2(0) then
    ''' runs it again and takes the first match. When several items share the GUID, only the first
    ''' is returned.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As ScaleBatchDetail
        Dim result As ScaleBatchDetail = Nothing
        Dim q2 = From s In Me Where s.DtoGUID = g Select s
        If Not q2 Is Nothing AndAlso q2.Count > 0 Then
            result = q2(0)
        Else
            ' A GUID not yet in the list produces a new item without defaults, which the caller
            ' then fills from the DTO.
            result = Me.NewScaleBatchDetail(False)
        End If
        Return result
    End Function


    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        'remove from deleted items list
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As ScaleBatchDetailCollection
        ' The clone gets only the stored manager field, not the parent batch, so a list built from
        ' a parent produces a clone with neither set.
        Dim clonedColl As New ScaleBatchDetailCollection(Me.m_DataManager)
        For Each curr As ScaleBatchDetail In Me
            ' Each element is copied with its own GetClone, so the new list holds separate item
            ' objects.
            clonedColl.Add(curr.GetClone)
        Next
        Return clonedColl
    End Function
End Class
''' <summary>
''' Follows the same load, save and merge pattern as the batch detail list, but every call goes to
''' the PosBeServiceClient, with no emitter branch.
''' </summary>
Public Class ScaleCollection
    Inherits GalriVik.BindingListView(Of Scale)

    Dim m_QueryHelper As New PosCommon.ScaleQueryHelper
    Private m_OrderByField As String = ""
    Dim m_DataManager As DataManager
    ''' <summary>
    ''' The fallback source of the DataManager when no manager was passed in.
    ''' </summary>
    Dim m_ParentScale_Location As ScaleLocation
    Public Sub New(ByVal dm As DataManager)
        MyBase.New
        Me.m_DataManager = dm
    End Sub
    Public Sub New(ByVal parentO As ScaleLocation)
        MyBase.New
        Me.m_ParentScale_Location = parentO
    End Sub

    Public Sub New()
        MyBase.New
    End Sub
    Public ReadOnly Property DataManager As DataManager
        Get
            Dim value As DataManager
            If (Me.m_DataManager Is Nothing) Then
                ' Resolving through the parent location's list lets a child collection share its
                ' parent's manager without receiving it directly.
                value = Me.m_ParentScale_Location.ParentList.DataManager
            Else
                value = Me.m_DataManager
            End If
            Return value
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return Me.NewScale
    End Function

    Public Function NewScale() As Scale
        Return Me.NewScale(True)
    End Function

    Public Function NewScale(ByVal LoadDefaults As Boolean) As Scale
        Dim tI As New Scale
        tI.ParentList = Me
        If LoadDefaults Then
            tI.DtoGUID = Guid.NewGuid
            tI.LoadDefaults()
        End If
        Me.Add(tI)
        Return tI
    End Function


    Public ReadOnly Property Query As PosCommon.ScaleQueryHelper
        Get
            Return Me.m_QueryHelper
        End Get

    End Property
    Public Property OrderbyField As String
        Get
            Return Me.m_OrderByField
        End Get
        Set(ByVal value As String)
            Me.m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim svc As PosBeServiceClient = Me.DataManager.DataService
        ' Starting at Nothing lets the variable be used after the Try; a throwing call leaves the
        ' loop unreached.
        Dim dtos() As dtoScale = Nothing
        Try
            dtos = svc.GetScales(Me.Query.DataQuery, Me.DataManager.UserAuth)
        Finally
            svc.Close()
        End Try

        For Each dto As dtoScale In dtos
            Me.NewScale(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim svc As PosBeServiceClient = Me.DataManager.DataService
        Dim dtos() As dtoScale = Nothing
        Try
            ' Convert.ToInt32 rounds a fractional Id to the nearest even integer, for example 2.5
            ' becomes 2.
            dtos = svc.GetScaleWithDetails(Convert.ToInt32(Id), Me.DataManager.UserAuth)

        Finally
            svc.Close()
        End Try


        For Each dto As dtoScale In dtos
            Me.NewScale(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoScale)
        ' Changed and inserted items are gathered first, followed by DeletedItems.
        dtoList.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
        Dim svc As PosBeServiceClient = Me.DataManager.DataService
        Dim dtos() As PosCommon.dtoScale = Nothing
        Try
            dtos = svc.UpdateScales(dtoList.ToArray, Me.DataManager.UserAuth)
        Finally
            svc.Close()
        End Try

        ' Merging the response matches the returned DTOs to live items by DtoGUID.
        Me.MergeDtos(dtos)
    End Sub

    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoScale)
        For Each d In dtoList
            With d
                If .IsDeleted = True Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim dbo As Scale = Me.GetMatchingOrNewMemberByGUID(.DtoGUID)
                    dbo.LoadDataFromDto(d)
                End If
            End With
        Next
    End Sub


    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As Scale
        Dim result As Scale = Nothing
        Dim q2 = From s In Me Where s.DtoGUID = g Select s
        ' Count runs the query and q2(0) runs it again to take the first match.
        If Not q2 Is Nothing AndAlso q2.Count > 0 Then
            result = q2(0)
        Else
            result = Me.NewScale(False)
        End If
        Return result
    End Function


    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        'remove from deleted items list
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As ScaleCollection
        ' Copies the stored manager field; a list created from a ScaleLocation gives a clone
        ' without a parent link.
        Dim clonedColl As New ScaleCollection(Me.m_DataManager)
        For Each curr As Scale In Me
            clonedColl.Add(curr.GetClone)
        Next
        Return clonedColl
    End Function
End Class
''' <summary>
''' Holds address items with no service access; only cloning is provided.
''' </summary>
Public Class AddressLiteCustomCollection
    Inherits GalriVik.BindingListView(Of AddressLiteCustom)
    Public Sub New()
        MyBase.New
    End Sub

    Public Function GetClone() As AddressLiteCustomCollection
        Dim clonedColl As New AddressLiteCustomCollection()
        For Each curr As AddressLiteCustom In Me
            ' Each element is copied with its own GetClone into the new list.
            clonedColl.Add(curr.GetClone)
        Next
        Return clonedColl
    End Function
End Class
''' <summary>
''' Same pattern as the other query-backed lists, but with no parent constructor, so the manager
''' must be supplied to the constructor.
''' </summary>
Public Class ScaleLabelMappingCollection
    Inherits GalriVik.BindingListView(Of ScaleLabelMapping)

    Dim m_QueryHelper As New PosCommon.ScaleLabelMappingQueryHelper
    Private m_OrderByField As String = ""
    Dim m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        MyBase.New
        Me.m_DataManager = dm
    End Sub

    Public Sub New()
        MyBase.New
    End Sub
    ''' <summary>
    ''' Returns the stored field only; after the parameterless constructor it is Nothing, and every
    ''' service method here then fails when it reads DataService.
    ''' </summary>
    Public ReadOnly Property DataManager As DataManager
        Get
            Return Me.m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return Me.NewScaleLabelMapping
    End Function

    Public Function NewScaleLabelMapping() As ScaleLabelMapping
        Return Me.NewScaleLabelMapping(True)
    End Function

    ''' <summary>
    ''' True creates a new record with a fresh DtoGUID and defaults; False leaves it empty for
    ''' LoadDataFromDto.
    ''' </summary>
    Public Function NewScaleLabelMapping(ByVal LoadDefaults As Boolean) As ScaleLabelMapping
        Dim tI As New ScaleLabelMapping
        tI.ParentList = Me
        If LoadDefaults Then
            tI.DtoGUID = Guid.NewGuid
            tI.LoadDefaults()
        End If
        Me.Add(tI)
        Return tI
    End Function


    Public ReadOnly Property Query As PosCommon.ScaleLabelMappingQueryHelper
        Get
            Return Me.m_QueryHelper
        End Get

    End Property
    Public Property OrderbyField As String
        Get
            Return Me.m_OrderByField
        End Get
        Set(ByVal value As String)
            Me.m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        ' Clearing first makes the fetched mappings replace the current contents.
        Me.ClearItems()
        Dim svc As PosBeServiceClient = Me.m_DataManager.DataService
        Dim dtos() As dtoScaleLabelMapping = Nothing
        Try
            dtos = svc.GetScaleLabelMappings(Me.Query.DataQuery, Me.m_DataManager.UserAuth)
        Finally
            svc.Close()
        End Try

        For Each dto As dtoScaleLabelMapping In dtos
            Me.NewScaleLabelMapping(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim svc As PosBeServiceClient = Me.m_DataManager.DataService
        Dim dtos() As dtoScaleLabelMapping = Nothing
        Try
            ' The Decimal Id is rounded to an Int32 for the service, so 3.5 becomes 4.
            dtos = svc.GetScaleLabelMappingWithDetails(Convert.ToInt32(Id), Me.m_DataManager.UserAuth)

        Finally
            svc.Close()
        End Try


        For Each dto As dtoScaleLabelMapping In dtos
            Me.NewScaleLabelMapping(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoScaleLabelMapping)
        ' Changed or inserted items come first, then the deleted ones, all in one request.
        dtoList.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
        Dim svc As PosBeServiceClient = Me.m_DataManager.DataService
        Dim dtos() As PosCommon.dtoScaleLabelMapping = Nothing
        Try
            dtos = svc.UpdateScaleLabelMappings(dtoList.ToArray, Me.m_DataManager.UserAuth)
        Finally
            svc.Close()
        End Try

        Me.MergeDtos(dtos)
    End Sub

    ''' <summary>
    ''' Deleted DTOs are removed from DeletedItems; the rest are matched or appended by DtoGUID and
    ''' refreshed from the DTO.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoScaleLabelMapping)
        For Each d In dtoList
            With d
                If .IsDeleted = True Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim dbo As ScaleLabelMapping = Me.GetMatchingOrNewMemberByGUID(.DtoGUID)
                    dbo.LoadDataFromDto(d)
                End If
            End With
        Next
    End Sub


    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As ScaleLabelMapping
        Dim result As ScaleLabelMapping = Nothing
        Dim q2 = From s In Me Where s.DtoGUID = g Select s
        ' Count and the index each run the query; the first match wins when several items share a
        ' GUID.
        If Not q2 Is Nothing AndAlso q2.Count > 0 Then
            result = q2(0)
        Else
            result = Me.NewScaleLabelMapping(False)
        End If
        Return result
    End Function


    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        'remove from deleted items list
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As ScaleLabelMappingCollection
        ' The clone shares this list's manager, so it can load and save through the same service.
        Dim clonedColl As New ScaleLabelMappingCollection(Me.m_DataManager)
        For Each curr As ScaleLabelMapping In Me
            clonedColl.Add(curr.GetClone)
        Next
        Return clonedColl
    End Function
End Class
''' <summary>
''' A bindable list of scale objects with no service access or cloning.
''' </summary>
Public Class ScaleObjectCollection
    Inherits GalriVik.BindingListView(Of PosBeData.ScaleObject)
    Public Sub New()
        MyBase.New
    End Sub

End Class
