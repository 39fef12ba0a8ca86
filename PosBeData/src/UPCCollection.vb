' Keeps one bindable list of UPC members for loading, editing and saving through the data
' services. Members come from dtos after the list is emptied, and saving sends only changed,
' inserted or deleted members. The replies are then folded back by DtoGUID. The list may own its
' DataManager or borrow it from the V_Item that owns it, and either the emitter service or the
' data service handles each call.
Option Explicit On
Option Strict On

Imports GalriVik
Imports PosCommon

Public Class UPCCollection
    Inherits BindingListView(Of UPC)

#Region "Fields"
    Private m_QueryHelper As New UPCQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    ''' <summary>
    ''' Set only through the V_Item constructor or GetClone, and read only to find a DataManager.
    ''' </summary>
    Private m_ParentV_Item As V_Item
#End Region

#Region "Constructors"
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New(ByVal parentO As V_Item)
        m_ParentV_Item = parentO
    End Sub
    Sub New()
    End Sub

#End Region

    ''' <summary>
    ''' A DataManager passed to the constructor takes priority. Otherwise the parent V_Item's
    ''' ParentList supplies it, and the read fails when neither is set.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            If m_DataManager Is Nothing Then
                Return m_ParentV_Item.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property

#Region "Data Methods"
    ''' <summary>
    ''' Rows added through data binding go through NewUPC, so they get a new GUID and defaults like
    ''' rows added in code.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewUPC()
    End Function

    Public Function NewUPC() As UPC
        Return NewUPC(True)
    End Function
    ''' <summary>
    ''' Only True assigns a new DtoGUID and calls LoadDefaults; either way the item joins the list
    ''' at once.
    ''' </summary>
    Public Function NewUPC(ByVal LoadDefaults As Boolean) As UPC
        Dim NewItem As New UPC
        NewItem.ParentList = Me

        If LoadDefaults = True Then
            NewItem.DtoGUID = Guid.NewGuid
            NewItem.LoadDefaults()
        End If

        Me.Add(NewItem)

        Return NewItem
    End Function
    Public ReadOnly Property Query() As UPCQueryHelper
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

        '  Reset the collection to empty
        Me.ClearItems()

        Dim emsClient As EmitterDataService = DataManager.EmitterDataService
        Dim dtos As dtoUPC()
        If emsClient IsNot Nothing Then
            ' ToArray turns the emitter result into the array that the loop below needs.
            dtos = emsClient.GetUPCs(Me.Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            ' This client is closed in Finally, so a failed call still closes it before the
            ' exception propagates.
            With DataManager.DataService
                Try
                    dtos = .GetUPCs(Me.Query.DataQuery, DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If

        ' Members are built without defaults, so their GUIDs and values come only from the
        ' returned dtos.
        For Each dto As dtoUPC In dtos
            Me.NewUPC(False).LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)

        '  Reset the collection to empty
        Me.ClearItems()

        Dim emsClient As EmitterDataService = DataManager.EmitterDataService
        Dim dtos As dtoUPC()
        If emsClient IsNot Nothing Then
            dtos = emsClient.GetUPCWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            With DataManager.DataService
                Try
                    ' CInt rounds a fractional Id to the nearest even value on a tie and throws
                    ' for values beyond Int32.
                    dtos = .GetUPCWithDetails(CInt(Id), DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If

        For Each dto As dtoUPC In dtos
            Me.NewUPC(False).LoadDataFromDto(dto)
        Next

    End Sub
    Public Overrides Sub Update()

        'Create a list of dtos from the collection
        Dim list As New List(Of dtoUPC)
        ' The Or makes a member count when it has changes, is newly inserted, or both.
        list.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
        list.AddRange((From dBo As UPC In Me.DeletedItems Select dBo.GetDto))

        ' Update
        Dim returnDtos As dtoUPC()
        Dim emsClient As EmitterDataService = DataManager.EmitterDataService
        If emsClient IsNot Nothing Then
            returnDtos = emsClient.UpdateUPCs(list.ToArray, DataManager.UserAuth).ToArray
        Else
            With DataManager.DataService
                Try
                    returnDtos = .UpdateUPCs(list.ToArray, DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If

        'Merge the returned dtos back into the collection
        Me.MergeDtos(returnDtos)

    End Sub

    ''' <summary>
    ''' Deleted replies remove the matching DeletedItems entry. Other replies overwrite an existing
    ''' member or add one, so a newly inserted UPC is matched by the GUID it was sent with.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoUPC)
        For Each dto As dtoUPC In dtoList
            With dto
                If .IsDeleted = True Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim ExistingChildDto As UPC = Me.GetMatchingOrNewMemberByGUID(.DtoGUID)
                    ExistingChildDto.LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As UPC
        Dim dto As UPC = Nothing

        ' A GUID shared by several members resolves to the first one in list order.
        Dim Result = (From s In Me Where s.DtoGUID = g Select s)
        If Result IsNot Nothing AndAlso Result.Count > 0 Then
            dto = Result(0)
        Else
            dto = Me.NewUPC(False)
        End If
        Return dto
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' The loop runs from the end and removes at most one entry; with no match, DeletedItems is
        ' left as it was.
        For n As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(n).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(n)
                Exit For
            End If
        Next
    End Sub
#End Region

#Region "Clone"
    ''' <summary>
    ''' Members are cloned one by one with the same DataManager field and parent V_Item, so a clone
    ''' of a V_Item-owned list still finds its DataManager. DeletedItems, the query and
    ''' OrderbyField start fresh in the clone.
    ''' </summary>
    Public Function GetClone() As UPCCollection
        GetClone = New UPCCollection(m_DataManager)
        GetClone.m_ParentV_Item = m_ParentV_Item
        For Each s As UPC In Me
            GetClone.Add(s.GetClone)
        Next
    End Function
#End Region

End Class
