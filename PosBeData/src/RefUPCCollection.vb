' Keeps a bindable list of RefUPC objects in step with a data service that exchanges dtoRefUPC
' records. Loads clear the list and rebuild it through NewRefUPC(False). Update sends pending
' changes and passes the service's reply to MergeDtos, which matches results back by DtoGUID.
' Calls prefer the DataManager's EmitterDataService and fall back to a DataService client that is
' closed after each call.
Imports GalriVik
Imports PosCommon
Imports Emitter

Public Class RefUPCCollection
    Inherits BindingListView(Of RefUPC)

    Private m_QueryHelper As New RefUPCQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Left Nothing by the parameterless constructor, so loading and updating need the other
    ''' constructor.
    ''' </summary>
    Private m_DataManager As DataManager


    Public Sub New(ByVal dm As DataManager)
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
    ''' The binding list's add-new path comes here, so such rows get a fresh GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewRefUPC()
    End Function

    Public Function NewRefUPC() As RefUPC
        Return NewRefUPC(True)
    End Function

    ''' <summary>
    ''' True is for user-created rows and assigns a new DtoGUID and defaults; False leaves both for
    ''' LoadDataFromDto when filling from service data.
    ''' </summary>
    Public Function NewRefUPC(ByVal LoadDefaults As Boolean) As RefUPC
        Dim n As New RefUPC
        n.ParentList = Me
        If LoadDefaults Then
            n.DtoGUID = Guid.NewGuid
            n.LoadDefaults()
        End If
        Me.Add(n)
        Return n
    End Function

    Public ReadOnly Property Query() As RefUPCQueryHelper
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
        Dim svc = m_DataManager.EmitterDataService
        Dim data() As dtoRefUPC
        If svc IsNot Nothing Then
            data = svc.GetRefUPCs(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim c = m_DataManager.DataService
            ' Finally closes the client even if the call throws, which leaves the list already
            ' cleared and empty.
            Try
                data = c.GetRefUPCs(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                c.Close()
            End Try
        End If
        For Each dso In data
            NewRefUPC(False).LoadDataFromDto(dso)
        Next
    End Sub

    ''' <summary>
    ''' Uses only the DataService client and takes a string Id.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As String)
        Me.ClearItems()
        Dim c = m_DataManager.DataService
        Dim data As PosCommon.dtoRefUPC() = Nothing
        Try
            data = c.GetRefUPCWithDetails(Id, m_DataManager.UserAuth)
        Finally
            c.Close()
        End Try
        For Each dso In data
            NewRefUPC(False).LoadDataFromDto(dso)
        Next
    End Sub

    ''' <summary>
    ''' Only changed or inserted items are sent, along with the DeletedItems, and the list is
    ''' refreshed from the returned dtos rather than the sent ones.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoRefUPC)
        dtoList.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto())
        dtoList.AddRange(From dBo In DeletedItems Select dBo.GetDto())
        Dim svc = m_DataManager.EmitterDataService
        Dim resultDtoList() As dtoRefUPC
        If svc IsNot Nothing Then
            resultDtoList = svc.UpdateRefUPCs(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim c = m_DataManager.DataService
            Try
                resultDtoList = c.UpdateRefUPCs(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                c.Close()
            End Try
        End If
        MergeDtos(resultDtoList)
    End Sub

    ''' <summary>
    ''' Deleted results only prune DeletedItems; every other result updates or appends a list item
    ''' by DtoGUID.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoRefUPC)
        For Each ldto In dtoList
            With ldto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(ldto.DtoGUID).LoadDataFromDto(ldto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RefUPC
        Dim result As RefUPC = Nothing
        Dim matches = From s In Me Where s.DtoGUID = g Select s
        If matches IsNot Nothing AndAlso matches.Count > 0 Then
            result = matches(0)
        Else
            result = NewRefUPC(False)
        End If
        Return result
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Walks backwards and stops at the first hit, so for DeletedItems [A, B, A] and g = A only
        ' index 2 is removed.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub
    ''' <summary>
    ''' The copy shares the DataManager but has a fresh Query helper and an empty OrderbyField.
    ''' </summary>
    Public Function GetClone() As RefUPCCollection
        Dim l = New RefUPCCollection(m_DataManager)
        For Each srcBo In Me
            l.Add(srcBo.GetClone)
        Next
        Return l
    End Function

End Class
