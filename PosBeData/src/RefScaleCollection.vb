' Keeps client-side lists of RefScale, RefScaleDept and RefScaleLocationType objects in step with
' a remote data service reached through a DataManager. To load, a collection clears itself,
' fetches an array of DTOs and wraps each DTO in a new member created without defaults. Update
' sends the DTOs of changed, inserted and deleted members, then merges the reply back by DtoGUID.
' The Dept and LocationType collections use the DataManager's EmitterDataService when it is not
' Nothing and otherwise fall back to DataService, which is closed after each call.
' RefScaleCollection uses DataService only.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Class RefScaleCollection
    Inherits BindingListView(Of RefScale)
    ''' <summary>
    ''' LoadDataUsingQuery sends this helper's DataQuery, so callers set criteria through Query
    ''' before loading.
    ''' </summary>
    Private m_QueryHelper As New RefScaleQueryHelper
    ''' <summary>
    ''' Only stored and returned here; none of the shown methods reads it to sort anything.
    ''' </summary>
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    ''' <summary>
    ''' The DataManager supplies the services and the UserAuth value passed on every load and
    ''' update.
    ''' </summary>
    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' Leaves m_DataManager as Nothing, so any method that reaches m_DataManager.DataService raises
    ''' a NullReferenceException.
    ''' </summary>
    Sub New()

    End Sub

	Public ReadOnly Property DataManager As DataManager
		Get
			Return m_DataManager
		End Get
	End Property

	''' <summary>
	''' Routes binding-driven adds, such as a grid's new row, through NewRefScale so the item gets
	''' its parent list, a fresh GUID and defaults.
	''' </summary>
	Protected Overrides Function AddNewCore() As Object
		Return NewRefScale()
    End Function

    Public Function NewRefScale() As RefScale
        Return NewRefScale(True)
    End Function

    ''' <summary>
    ''' True is for user-created items: the new GUID is what lets MergeDtos match the server's reply
    ''' later. False skips the GUID and defaults because the caller fills the item from a DTO
    ''' straight afterwards.
    ''' </summary>
    Public Function NewRefScale(ByVal LoadDefaults As Boolean) As RefScale
        Dim dBo As New RefScale
        dBo.ParentList = Me
        If LoadDefaults Then
            dBo.DtoGUID = System.Guid.NewGuid()
            dBo.LoadDefaults()
        End If
        ' The item is always added before it is returned, so every call grows the collection by
        ' one, including calls made from GetMatchingOrNewMemberByGUID.
        Me.Add(dBo)
        Return dBo
    End Function

    Public ReadOnly Property Query() As RefScaleQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal Value As String)
            m_OrderByField = Value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        ' Clearing first makes the loaded results replace the current contents rather than append
        ' to them. If the service call then throws, the collection is left empty.
        Me.ClearItems()
        Dim Svc = Me.m_DataManager.DataService
        Dim dtoList As PosCommon.dtoRefScale() = Nothing
        Try
            dtoList = Svc.GetRefScales(Query.DataQuery, Me.m_DataManager.UserAuth)
        Finally
            ' Closing in Finally releases the service even when the call throws; the exception
            ' still propagates to the caller.
            Svc.Close()
        End Try

        For Each dto In dtoList
            NewRefScale(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        Me.ClearItems()
        Dim Svc = Me.m_DataManager.DataService
        Dim dtoList As PosCommon.dtoRefScale() = Nothing
        Try
            ' CInt converts the string Id before the call: "42" becomes 42 and "42.5" becomes 42
            ' by banker's rounding. A non-numeric Id raises InvalidCastException after the list
            ' has already been cleared.
            dtoList = Svc.GetRefScaleWithDetails(CInt(Id), Me.m_DataManager.UserAuth)
        Finally
            Svc.Close()
        End Try

        For Each dto In dtoList
            NewRefScale(False).LoadDataFromDto(dto)

        Next
    End Sub

    Public Overrides Sub Update()
        Dim Dtos As New List(Of PosCommon.dtoRefScale)
        Dtos.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto).ToList)
        Dtos.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto).ToList)
        Dim Svc = Me.m_DataManager.DataService
        Dim updatedDtos As PosCommon.dtoRefScale() = Nothing
        Try
            updatedDtos = Svc.UpdateRefScales(Dtos.ToArray, Me.m_DataManager.UserAuth)
        Finally
            Svc.Close()
        End Try
        ' The reply is merged by GUID, so members updated or inserted here are refreshed in place
        ' rather than duplicated.
        MergeDtos(updatedDtos)
    End Sub

    ''' <summary>
    ''' A DTO flagged IsDeleted drops its entry from DeletedItems so it is not sent again. Any other
    ''' DTO overwrites the member with the same DtoGUID, or is appended as a new member when no
    ''' member has that GUID.
    ''' </summary>
    Public Sub MergeDtos(dtoList() As PosCommon.dtoRefScale)
        For Each dto In dtoList
            Dim mdto = dto
            If mdto.IsDeleted Then
                Me.RemoveDeletedItemFromCollectionByGUID(mdto.DtoGUID)
            Else
                Me.GetMatchingOrNewMemberByGUID(mdto.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As RefScale
        ' Linear scan over the members. ToList never returns Nothing, so in practice only the
        ' Count test matters, and if two members share a GUID the first one wins.
        Dim Item = (From s In Me Where s.DtoGUID = g Select s).ToList
        If Not Item Is Nothing AndAlso Item.Count > 0 Then
            Return Item.Item(0)

        End If

        Return Me.NewRefScale(False)


    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' Walks backwards and returns after the first match, so at most one DeletedItems entry is
        ' removed per GUID.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(i).DtoGUID = g Then Me.DeletedItems.RemoveAt(i) : Return
        Next
    End Sub

    ''' <summary>
    ''' The copy shares the same DataManager but gets a fresh query helper and an empty
    ''' OrderbyField. Items go in through Add rather than NewRefScale, so no GUIDs or defaults are
    ''' generated here.
    ''' </summary>
    Public Function GetClone() As RefScaleCollection
        Dim List As New RefScaleCollection(m_DataManager)

        For Each o In Me
            List.Add(o.GetClone)

        Next
        
        Return List
    End Function

End Class

''' <summary>
''' Same pattern as RefScaleCollection, except that loading and updating try EmitterDataService
''' first.
''' </summary>
Public Class RefScaleDeptCollection
    Inherits BindingListView(Of RefScaleDept)
    Private m_QueryHelper As New RefScaleDeptQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Sub New()

    End Sub

	Public ReadOnly Property DataManager As DataManager
		Get
			Return m_DataManager
		End Get
	End Property

	Protected Overrides Function AddNewCore() As Object
		Return NewRefScaleDept()
    End Function

    Public Function NewRefScaleDept() As RefScaleDept
        Return NewRefScaleDept(True)
    End Function

    Public Function NewRefScaleDept(ByVal LoadDefaults As Boolean) As RefScaleDept
        Dim dBo As New RefScaleDept
        dBo.ParentList = Me
        If LoadDefaults Then
            dBo.DtoGUID = System.Guid.NewGuid()
            dBo.LoadDefaults()
        End If
        Me.Add(dBo)
        Return dBo
    End Function

    Public ReadOnly Property Query() As RefScaleDeptQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal Value As String)
            m_OrderByField = Value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        ' When EmitterDataService is present, its result is turned into an array with ToArray and
        ' it is not closed. Only the DataService fallback is wrapped in Try/Finally with Close.
        Dim Svc = Me.m_DataManager.EmitterDataService
        Dim dtoList As PosCommon.dtoRefScaleDept()
        If Svc IsNot Nothing Then
            dtoList = Svc.GetRefScaleDepts(Query.DataQuery, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim DataSvc = Me.m_DataManager.DataService
            Try
                dtoList = DataSvc.GetRefScaleDepts(Query.DataQuery, Me.m_DataManager.UserAuth)
            Finally
                DataSvc.Close()
            End Try
        End If

		For Each dto In dtoList
            NewRefScaleDept(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Id is a Decimal here. The emitter path receives it unchanged, while the fallback rounds it
    ''' with CInt: 7.5 becomes 8 and 6.5 becomes 6.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim Svc = Me.m_DataManager.EmitterDataService
        Dim dtoList As PosCommon.dtoRefScaleDept()
        If Svc IsNot Nothing Then
            dtoList = Svc.GetRefScaleDeptWithDetails(Id, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim DataSvc = Me.m_DataManager.DataService
            Try
                dtoList = DataSvc.GetRefScaleDeptWithDetails(CInt(Id), Me.m_DataManager.UserAuth)
            Finally
                DataSvc.Close()
            End Try
        End If

		For Each dto In dtoList
            NewRefScaleDept(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim Dtos As New List(Of PosCommon.dtoRefScaleDept)
        Dtos.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto).ToList)
        Dtos.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto).ToList)
        ' The service is chosen the same way as in loading, so the updates go to the same service
        ' the data came from whenever EmitterDataService is set.
        Dim Svc = Me.m_DataManager.EmitterDataService
        Dim updatedDtos As PosCommon.dtoRefScaleDept()
        If Svc IsNot Nothing Then
            updatedDtos = Svc.UpdateRefScaleDepts(Dtos.ToArray, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim DataSvc = Me.m_DataManager.DataService
            Try
                updatedDtos = DataSvc.UpdateRefScaleDepts(Dtos.ToArray, Me.m_DataManager.UserAuth)
            Finally
                DataSvc.Close()
            End Try
        End If
		MergeDtos(updatedDtos)
    End Sub

    ''' <summary>
    ''' Merges by DtoGUID exactly as RefScaleCollection.MergeDtos does.
    ''' </summary>
    Public Sub MergeDtos(dtoList() As PosCommon.dtoRefScaleDept)
        For Each dto In dtoList
            Dim mdto = dto
            If mdto.IsDeleted Then
                Me.RemoveDeletedItemFromCollectionByGUID(mdto.DtoGUID)
            Else
                Me.GetMatchingOrNewMemberByGUID(mdto.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As RefScaleDept
        Dim Item = (From s In Me Where s.DtoGUID = g Select s).ToList
        If Not Item Is Nothing AndAlso Item.Count > 0 Then
            Return Item.Item(0)

        End If

        Return Me.NewRefScaleDept(False)


    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(i).DtoGUID = g Then Me.DeletedItems.RemoveAt(i) : Return
        Next
    End Sub

    Public Function GetClone() As RefScaleDeptCollection
        Dim List As New RefScaleDeptCollection(m_DataManager)

        For Each o In Me
            List.Add(o.GetClone)

        Next
        
        Return List
    End Function

End Class

''' <summary>
''' Query loads and updates choose between EmitterDataService and DataService, but
''' LoadDataWithDetails always uses DataService.
''' </summary>
Public Class RefScaleLocationTypeCollection
    Inherits BindingListView(Of RefScaleLocationType)
    Private m_QueryHelper As New RefScaleLocationTypeQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Sub New()

    End Sub

	Public ReadOnly Property DataManager As DataManager
		Get
			Return m_DataManager
		End Get
	End Property

	Protected Overrides Function AddNewCore() As Object
		Return NewRefScaleLocationType()
    End Function

    Public Function NewRefScaleLocationType() As RefScaleLocationType
        Return NewRefScaleLocationType(true)
    End Function

    Public Function NewRefScaleLocationType(ByVal LoadDefaults As Boolean) As RefScaleLocationType
        Dim dBo As New RefScaleLocationType
        dBo.ParentList = Me
		If LoadDefaults Then
			dBo.DtoGUID = System.Guid.NewGuid()
			dBo.LoadDefaults()
		End If
        Me.Add(dBo)
        Return dBo
    End Function

    Public ReadOnly Property Query() As RefScaleLocationTypeQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal Value As String)
            m_OrderByField = Value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim Svc = Me.m_DataManager.EmitterDataService
        Dim dtoList As PosCommon.dtoRefScaleLocationType()
        If Svc IsNot Nothing Then
            dtoList = Svc.GetRefScaleLocationTypes(Query.DataQuery, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim DataSvc = Me.m_DataManager.DataService
            Try
                dtoList = DataSvc.GetRefScaleLocationTypes(Query.DataQuery, Me.m_DataManager.UserAuth)
            Finally
                DataSvc.Close()
            End Try
        End If

		For Each dto In dtoList
            NewRefScaleLocationType(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Takes a string Id and converts it with CInt, with the same rounding and cast rules as
    ''' RefScaleCollection.LoadDataWithDetails.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        Me.ClearItems()
        Dim Svc = Me.m_DataManager.DataService
        Dim dtoList As PosCommon.dtoRefScaleLocationType() = Nothing
        Try
            dtoList = Svc.GetRefScaleLocationTypeWithDetails(CInt(Id), Me.m_DataManager.UserAuth)
        Finally
            Svc.Close()
        End Try

        For Each dto In dtoList
            NewRefScaleLocationType(False).LoadDataFromDto(dto)

        Next
    End Sub

    Public Overrides Sub Update()
        Dim Dtos As New List(Of PosCommon.dtoRefScaleLocationType)
        Dtos.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto).ToList)
        Dtos.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto).ToList)
        ' Uses EmitterDataService when available. Otherwise DataService is used and closed in
        ' Finally before the reply is merged.
        Dim Svc = Me.m_DataManager.EmitterDataService
        Dim updatedDtos As PosCommon.dtoRefScaleLocationType()
        If Svc IsNot Nothing Then
            updatedDtos = Svc.UpdateRefScaleLocationTypes(Dtos.ToArray, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim DataSvc = Me.m_DataManager.DataService
            Try
                updatedDtos = DataSvc.UpdateRefScaleLocationTypes(Dtos.ToArray, Me.m_DataManager.UserAuth)
            Finally
                DataSvc.Close()
            End Try
        End If
		MergeDtos(updatedDtos)
    End Sub

    Public Sub MergeDtos(dtoList() As PosCommon.dtoRefScaleLocationType)
        For Each dto In dtoList
            Dim mdto = dto
            If mdto.IsDeleted Then
                Me.RemoveDeletedItemFromCollectionByGUID(mdto.DtoGUID)
            Else
                Me.GetMatchingOrNewMemberByGUID(mdto.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns the first member with the given GUID. Otherwise it appends and returns an empty
    ''' member, which MergeDtos then fills.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As RefScaleLocationType
        Dim Item = (From s In Me Where s.DtoGUID = g Select s).ToList
        If Not Item Is Nothing AndAlso Item.Count > 0 Then
            Return Item.Item(0)

        End If

        Return Me.NewRefScaleLocationType(False)


    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(i).DtoGUID = g Then Me.DeletedItems.RemoveAt(i) : Return
        Next
    End Sub

    ''' <summary>
    ''' Clones each member into a new collection bound to the same DataManager. Query criteria and
    ''' OrderbyField are not carried over.
    ''' </summary>
    Public Function GetClone() As RefScaleLocationTypeCollection
        Dim List As New RefScaleLocationTypeCollection(m_DataManager)

        For Each o In Me
            List.Add(o.GetClone)

        Next
        
        Return List
    End Function

End Class
