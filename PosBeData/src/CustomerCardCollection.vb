' Keeps a bindable list of CustomerCard items, either on its own with a DataManager or owned by a
' V_Customer parent, and moves the items to and from the back end as dtoCustomerCard arrays. Every
' data call reaches the DataManager property rather than the field, so a list built with a parent
' uses the parent's list's manager. Loads clear the list and rebuild it from DTOs, and Update
' sends changed, inserted and deleted items together and merges the reply by DtoGUID. When no
' EmitterDataService is available, a PosBeServiceClient is closed after a successful call and
' aborted on failure before the exception is rethrown.
Imports System.Data.SqlClient
Imports System.Net.Http
Imports PosCommon
Imports GalriVik
Imports EmitterLib

Public Class CustomerCardCollection
    Inherits BindingListView(Of PosBeData.CustomerCard)

    Private m_QueryHelper As New CustomerCardQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    ''' <summary>
    ''' Set only by the parent constructor; the DataManager property uses it as a fallback when
    ''' m_DataManager is Nothing.
    ''' </summary>
    Private m_ParentV_Customer As PosBeData.V_Customer

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New(ByVal parentO As PosBeData.V_Customer)
        MyBase.New()
        m_ParentV_Customer = parentO
    End Sub

    Public Sub New()
    End Sub


    ''' <summary>
    ''' Prefers the manager passed in directly, otherwise the one on the parent customer's list. A
    ''' list built with the parameterless constructor has neither, so reading this throws
    ''' NullReferenceException.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            If m_DataManager Is Nothing Then
                Return m_ParentV_Customer.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewCustomerCard()
    End Function

    Public Function NewCustomerCard() As CustomerCard
        Return NewCustomerCard(True)
    End Function

    Public Function NewCustomerCard(ByVal LoadDefaults As Boolean) As CustomerCard
        Dim nItem As New PosBeData.CustomerCard
        nItem.ParentList = Me
        If LoadDefaults = True Then
            nItem.DtoGUID = Guid.NewGuid
            nItem.LoadDefaults()
        End If
        MyBase.Add(nItem)
        Return nItem
    End Function


    Public ReadOnly Property Query() As CustomerCardQueryHelper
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
        Dim emData As EmitterDataService = DataManager.EmitterDataService
        Dim dtoList As dtoCustomerCard()
        If emData IsNot Nothing Then
            dtoList = emData.GetCustomerCards(Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            Dim svcClient As PosBeServiceClient = DataManager.DataService
            ' Close runs only when the call succeeds; on any exception the client is aborted and
            ' the original exception is rethrown unchanged.
            Try
                dtoList = svcClient.GetCustomerCards(Query.DataQuery, DataManager.UserAuth)
                svcClient.Close()
            Catch
                svcClient.Abort()
                Throw
            End Try
        End If
        For Each Dto As dtoCustomerCard In dtoList
            NewCustomerCard(False).LoadDataFromDto(Dto)
        Next
    End Sub

    ''' <summary>
    ''' The emitter path gets the Decimal as is, but the service path converts it with CInt, which
    ''' rounds half to even: an Id of 7.5 reaches the service as 8 and 6.5 as 6.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        'CAREFUL
        Me.ClearItems()
        Dim emData As EmitterDataService = DataManager.EmitterDataService
        Dim dtoList As dtoCustomerCard()
        If emData IsNot Nothing Then
            dtoList = emData.GetCustomerCardWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            Dim svcClient As PosBeServiceClient = DataManager.DataService
            Try
                dtoList = svcClient.GetCustomerCardWithDetails(CInt(Id), DataManager.UserAuth)
                svcClient.Close()
            Catch
                svcClient.Abort()
                Throw
            End Try
        End If
        For Each Dto As dtoCustomerCard In dtoList
            NewCustomerCard(False).LoadDataFromDto(Dto)
        Next
    End Sub

    ''' <summary>
    ''' Unchanged items are left out of the batch; deleted items are sent after the live ones, and
    ''' the reply goes through MergeDtos.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoCustomerCard)
        dtoList.AddRange((From s As CustomerCard In Me Where s.HasChanges Or s.IsInserted Select s.GetDto).ToArray)
        dtoList.AddRange((From dBo As CustomerCard In DeletedItems Select dBo.GetDto).ToArray)
        Dim emData As EmitterDataService = DataManager.EmitterDataService
        Dim ret As dtoCustomerCard()
        If emData IsNot Nothing Then
            ret = emData.UpdateCustomerCards(dtoList.ToArray, DataManager.UserAuth).ToArray
        Else
            Dim svcClient As PosBeServiceClient = DataManager.DataService
            Try
                ret = svcClient.UpdateCustomerCards(dtoList.ToArray, DataManager.UserAuth)
                svcClient.Close()
            Catch
                svcClient.Abort()
                Throw
            End Try
        End If
        MergeDtos(ret)
    End Sub

    Public Sub MergeDtos(ByVal dtoList As dtoCustomerCard())
        For Each r As dtoCustomerCard In dtoList
            With r
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(r)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Returns the first item whose DtoGUID matches; otherwise it appends a blank item without
    ''' defaults, which the caller then fills from a DTO.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As CustomerCard
        Dim rtn As CustomerCard = Nothing
        Dim listMatch = (From s As CustomerCard In Me Where s.DtoGUID = g Select s).ToArray
        If listMatch IsNot Nothing AndAlso listMatch.Count > 0 Then
            rtn = listMatch(0)
        Else
            rtn = NewCustomerCard(False)
        End If
        Return rtn
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems.Item(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    Public Function GetClone() As CustomerCardCollection
        ' Without a parent the raw field is passed, which may be Nothing; with a parent the
        ' DataManager property resolves it. The clone keeps only that manager, not the parent
        ' link.
        Dim clone As New CustomerCardCollection(If(m_ParentV_Customer Is Nothing, m_DataManager, DataManager))
        For Each itm As CustomerCard In Me
            clone.Add(itm.GetClone)
        Next
        Return clone
    End Function

End Class
