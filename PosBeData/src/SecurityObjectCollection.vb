' Manages a bindable list of SecurityObject objects loaded from and saved to a data service. A
' present EmitterDataService is used directly; without one, each call opens a PosBeServiceClient
' from the DataManager and closes it after the call, whether or not it throws. Loading clears the
' list and adds a member per returned dto, created without defaults because the dto supplies the
' data. Saving batches changed, inserted and deleted members, and the service's reply is merged
' back by DtoGUID, adding members it cannot match.
Imports GalriVik
Imports PosCommon

Public Class SecurityObjectCollection
    Inherits BindingListView(Of SecurityObject)
    ''' <summary>
    ''' Query exposes this helper; its DataQuery is what LoadDataUsingQuery sends.
    ''' </summary>
    Private m_QueryHelper As New SecurityObjectQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Binding AddNew is redirected to NewSecurityObject so rows created from a bound control get a
    ''' DtoGUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewSecurityObject()

    End Function

    Public Shadows Function NewSecurityObject() As SecurityObject
        Return NewSecurityObject(True)
    End Function

    ''' <summary>
    ''' True gives a new GUID and defaults for a fresh object; False is for members about to be
    ''' filled from a dto. Either way the object is added to this list.
    ''' </summary>
    Public Shadows Function NewSecurityObject(ByVal LoadDefaults As Boolean) As SecurityObject
        Dim oBO As New SecurityObject
        oBO.ParentList = Me
        If LoadDefaults Then
            oBO.DtoGUID = System.Guid.NewGuid
            oBO.LoadDefaults()
        End If
        Me.Add(oBO)
        Return oBO

    End Function

    Public Shadows ReadOnly Property Query() As SecurityObjectQueryHelper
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

    Public Shadows Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim dtos() As dtoSecurityObject
        Dim eds As EmitterDataService = Me.m_DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtos = eds.GetSecurityObjects(Me.Query.DataQuery, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim ds As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                dtos = ds.GetSecurityObjects(Me.Query.DataQuery, Me.m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        For Each dto In dtos
            Me.NewSecurityObject(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' The Id selects what the service returns; each returned dto becomes its own member, so the
    ''' list can hold more than one.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim dtos() As dtoSecurityObject
        Dim eds As EmitterDataService = Me.m_DataManager.EmitterDataService
        If eds IsNot Nothing Then
            dtos = eds.GetSecurityObjectWithDetails(Id, Me.m_DataManager.UserAuth).ToArray
        Else

            Dim ds As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                dtos = ds.GetSecurityObjectWithDetails(Id, Me.m_DataManager.UserAuth)
            Finally
                ' Closing in Finally releases the client even if the call throws.
                ds.Close()
            End Try
        End If

        For Each dto In dtos
            Me.NewSecurityObject(False).LoadDataFromDto(dto)
        Next
    End Sub
    ''' <summary>
    ''' The reply, not the sent list, drives MergeDtos, so members are updated from whatever the
    ''' service returns for them.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dtos As New List(Of dtoSecurityObject)
        dtos.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        dtos.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
        Dim returnDtos() As dtoSecurityObject
        Dim eds As EmitterDataService = Me.m_DataManager.EmitterDataService
        If eds IsNot Nothing Then
            returnDtos = eds.UpdateSecurityObjects(dtos.ToArray, Me.m_DataManager.UserAuth).ToArray
        Else

            Dim ds As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                returnDtos = ds.UpdateSecurityObjects(dtos.ToArray, Me.m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        MergeDtos(returnDtos)
    End Sub
    Public Sub MergeDtos(ByVal dtoList() As dtoSecurityObject)
        For Each dto In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim l As SecurityObject = GetMatchingOrNewMemberByGUID(.DtoGUID)
                    l.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    ''' <summary>
    ''' Returns the first member carrying the GUID; when none has it, a new member is added and
    ''' returned without defaults, so callers must load data into it.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As SecurityObject
        Dim s As SecurityObject = Nothing
        Dim cc = From scale In Me Where scale.DtoGUID = g Select scale
        If cc IsNot Nothing AndAlso cc.Count > 0 Then
            s = cc(0)
        Else
            s = NewSecurityObject(False)
        End If
        Return s
    End Function
    ''' <summary>
    ''' Walks DeletedItems from the end and removes the first match it meets; other entries with the
    ''' same GUID stay.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        For idx As Integer = (Me.DeletedItems.Count - 1) To 0 Step -1
            If Me.DeletedItems(idx).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(idx)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Members are cloned one by one into a list sharing this DataManager; DeletedItems,
    ''' OrderbyField and the query helper's settings are not copied.
    ''' </summary>
    Public Function GetClone() As SecurityObjectCollection
        Dim newList As New SecurityObjectCollection(Me.m_DataManager)
        For Each oBo In Me
            newList.Add(oBo.GetClone)
        Next
        Return newList
    End Function
End Class
