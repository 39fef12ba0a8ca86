' Holds manager sessions in a bindable list and moves them to and from a data service as DTO
' arrays. The DataManager comes only from the constructor, and every service call goes through it.
' Calls use EmitterDataService when present, otherwise a DataService client that is closed after
' each call. A load rebuilds the list from the returned DTOs. Update sends pending inserts, edits
' and deletes, then MergeDtos reconciles the reply by DtoGUID. Items created here have ParentList
' set to this list.
Imports System.ServiceModel
Imports GalriVik
Imports PosCommon


Public Class ManagerSessionCollection
    Inherits BindingListView(Of ManagerSession)

    Private m_QueryHelper As New ManagerSessionQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Nothing when the parameterless constructor is used; only LoadDataUsingQuery tolerates that.
    ''' </summary>
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property


    ''' <summary>
    ''' Items added through the base list's add-new path, such as a bound grid's new row, go through
    ''' NewManagerSession and so get a GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object

        Return NewManagerSession()
    End Function

    Public Function NewManagerSession() As ManagerSession
        Return NewManagerSession(True)
    End Function

    ''' <summary>
    ''' False skips the new GUID and defaults because the caller loads a DTO that already holds
    ''' them; True gives the item the GUID later used to match the service reply.
    ''' </summary>
    Public Function NewManagerSession(ByVal LoadDefaults As Boolean) As ManagerSession
        Dim dBo As New ManagerSession
        dBo.ParentList = Me
        If LoadDefaults = True Then
            dBo.DtoGUID = Guid.NewGuid
            dBo.LoadDefaults()
        End If
        Me.Add(dBo)
        Return dBo
    End Function

    Public ReadOnly Property Query As ManagerSessionQueryHelper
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
        ' Without a DataManager the list is only cleared and no service is called.
        If m_DataManager IsNot Nothing Then
            Dim dtoList As dtoManagerSession()
            Dim eSvc = m_DataManager.EmitterDataService
            If eSvc IsNot Nothing Then
                dtoList = eSvc.GetManagerSessions(Query.DataQuery, m_DataManager.UserAuth).ToArray
            Else
                Dim dSvc = m_DataManager.DataService
                Try
                    dtoList = dSvc.GetManagerSessions(Query.DataQuery, m_DataManager.UserAuth)
                Finally
                    dSvc.Close()
                End Try
            End If
            For Each dto In dtoList
                NewManagerSession(False).LoadDataFromDto(dto)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Needs the DataManager constructor: m_DataManager is read without a check.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim dtoList As dtoManagerSession()
        Dim eSvc = m_DataManager.EmitterDataService
        If eSvc IsNot Nothing Then
            dtoList = eSvc.GetManagerSessionWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim dSvc = m_DataManager.DataService
            Try
                ' Convert.ToInt32 rounds half to even, so 2.5 becomes 2 and 3.5 becomes 4, and
                ' values beyond Int32 throw OverflowException.
                dtoList = dSvc.GetManagerSessionWithDetails(Convert.ToInt32(Id), m_DataManager.UserAuth)
            Finally
                dSvc.Close()
            End Try
        End If
        For Each dto In dtoList
            NewManagerSession(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoManagerSession)
        ' Only items with HasChanges or IsInserted are sent, followed by every entry of
        ' DeletedItems.
        dtoList.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted Select s.GetDto))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        Dim dtoArr As dtoManagerSession()
        Dim eSvc As EmitterDataService = m_DataManager.EmitterDataService
        If eSvc IsNot Nothing Then
            dtoArr = eSvc.UpdateManagerSessions(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim dSvc = m_DataManager.DataService
            Try
                dtoArr = dSvc.UpdateManagerSessions(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                dSvc.Close()
            End Try
        End If
        ' The reply is merged into the existing item objects instead of reloading, so bound
        ' controls keep the same instances.
        MergeDtos(dtoArr)
    End Sub

    ''' <summary>
    ''' Deleted DTOs clear their DeletedItems entry; other DTOs update the matching item or, for an
    ''' unknown GUID, add one, so the list can grow by the number of unmatched DTOs.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoManagerSession())
        For Each dto As dtoManagerSession In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next

    End Sub

    ''' <summary>
    ''' Returns the first item whose DtoGUID equals g; when none matches, a bare item without
    ''' defaults is appended and returned.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As ManagerSession
        Dim mList As ManagerSession = Nothing
        Dim colView As IEnumerable(Of ManagerSession) = (From s In Me Where (s.DtoGUID = g) Select s)
        If (colView IsNot Nothing) AndAlso (colView.Count > 0) Then
            mList = colView.ElementAtOrDefault(0)
        Else
            mList = Me.NewManagerSession(False)
        End If
        Return mList

    End Function

    ''' <summary>
    ''' Backward scan that removes one entry, the last one holding that GUID, and then returns.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        Dim i As Integer
        For i = (Me.DeletedItems.Count - 1) To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Return
            End If
        Next

    End Sub

    ''' <summary>
    ''' The copy shares this list's DataManager and holds clones of the current items only;
    ''' DeletedItems are not carried over.
    ''' </summary>
    Public Function GetClone() As ManagerSessionCollection
        Dim newColl As New ManagerSessionCollection(m_DataManager)

        For Each child As ManagerSession In Me
            newColl.Add(child.GetClone)
        Next
        Return newColl
    End Function

End Class
