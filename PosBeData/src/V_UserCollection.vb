' Keeps a bindable list of V_User items in step with the back-end data service. Loads clear the
' list and rebuild it from returned DTOs. Update sends changed, inserted and deleted items, then
' merges the returned DTOs back by GUID. Each call uses the DataManager's EmitterDataService when
' it is set. Otherwise it uses the PosBeServiceClient from DataService, which is closed afterwards
' even when the call throws.
Option Strict On
Imports PosCommon
Public Class V_UserCollection
    Inherits GalriVik.BindingListView(Of V_User)

    Private m_QueryHelper As New V_UserQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Every load and update reads this. The parameterless constructor leaves it Nothing, so a list
    ''' built that way must not load or update.
    ''' </summary>
    Private m_DataManager As DataManager

    Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub

    Sub New()
        'Allow V_User List not attached to a DataManager for serialization
    End Sub

    ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewV_User()
    End Function

    Public Function NewV_User() As V_User
        Return NewV_User(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults False the item gets neither a new GUID nor defaults; the load and merge
    ''' paths use this because LoadDataFromDto fills the item right after. Either way the item is
    ''' linked to this list and appended to it.
    ''' </summary>
    Public Function NewV_User(ByVal LoadDefaults As Boolean) As V_User
        Dim newItem As New V_User
        newItem.ParentList = Me
        If LoadDefaults Then
            newItem.DtoGUID = System.Guid.NewGuid()
            newItem.LoadDefaults()
        End If
        Me.Add(newItem)

        Return newItem
    End Function

    Public ReadOnly Property Query() As V_UserQueryHelper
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
    ''' Clearing first makes a load replace the contents instead of adding to them; the filter comes
    ''' from Query.DataQuery.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()

        Dim EmitterSvc As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList() As dtoV_User
        If EmitterSvc IsNot Nothing Then
            dtoList = EmitterSvc.GetV_Users(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim Svc As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = Svc.GetV_Users(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                Svc.Close()
            End Try
        End If

        For Each dtoItem As dtoV_User In dtoList
            NewV_User(False).LoadDataFromDto(dtoItem)
        Next
    End Sub

    ''' <summary>
    ''' The emitter gets Id as a Decimal, but the client path converts it with CInt. CInt rounds
    ''' ties to even (12.5 becomes 12, 13.5 becomes 14) and throws OverflowException outside the
    ''' Int32 range.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()

        Dim EmitterSvc As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList() As dtoV_User
        If EmitterSvc IsNot Nothing Then
            dtoList = EmitterSvc.GetV_UserWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim Svc As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = Svc.GetV_UserWithDetails(CInt(Id), m_DataManager.UserAuth)
            Finally
                Svc.Close()
            End Try
        End If

        For Each dtoItem As dtoV_User In dtoList
            NewV_User(False).LoadDataFromDto(dtoItem)
        Next
    End Sub

    ''' <summary>
    ''' With one edited item, one new item and two entries in DeletedItems, four DTOs are sent;
    ''' unchanged items are left out.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoV_User)
        dtoList.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
        dtoList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))

        Dim EmitterSvc As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoResults() As dtoV_User
        If EmitterSvc IsNot Nothing Then
            dtoResults = EmitterSvc.UpdateV_Users(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim Svc As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoResults = Svc.UpdateV_Users(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                Svc.Close()
            End Try
        End If
        MergeDtos(dtoResults)
    End Sub

    ''' <summary>
    ''' Deleted results are taken off DeletedItems. Any other result is loaded into the member with
    ''' its GUID, or into a new member appended to the list.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoV_User)
        For Each dItem As dtoV_User In dtoList
            With dItem
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dItem)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_User
        Dim v As V_User = Nothing
        Dim dBo = (From s In Me Where s.DtoGUID = g Select s)

        If dBo IsNot Nothing AndAlso dBo.Count > 0 Then
            v = dBo(0)
        Else
            v = NewV_User(False)
        End If
        Return v
    End Function


    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    Public Function GetClone() As V_UserCollection
        Dim retVal As New V_UserCollection(m_DataManager)

        For Each dBo As V_User In Me
            retVal.Add(dBo.GetClone)
        Next
        Return retVal
    End Function

End Class
