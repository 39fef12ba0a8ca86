' Holds a bindable list of V_UserStartingCash items and moves them to and from the data service as
' DTOs. Creation goes through NewV_UserStartingCash, so each item is linked to this list. Loads
' rebuild the list, and Update round-trips pending changes and then matches the results to members
' by DtoGUID. The DataManager passed in supplies the services and UserAuth for every call, and its
' EmitterDataService takes precedence over the client when present.
Option Strict On
Imports PosCommon
Public Class V_UserStartingCashCollection
    Inherits GalriVik.BindingListView(Of V_UserStartingCash)

    Private m_QueryHelper As New V_UserStartingCashQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub

    Sub New()
        'Allow V_UserStartingCash List not attached to a DataManager for serialization
    End Sub

    ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Items from the base list's add-new path go through the True overload, so they receive a
    ''' fresh GUID and their defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_UserStartingCash()
    End Function

    Public Function NewV_UserStartingCash() As V_UserStartingCash
        Return NewV_UserStartingCash(True)
    End Function

    Public Function NewV_UserStartingCash(ByVal LoadDefaults As Boolean) As V_UserStartingCash
        Dim newItem As New V_UserStartingCash
        newItem.ParentList = Me
        If LoadDefaults Then
            newItem.DtoGUID = System.Guid.NewGuid()
            newItem.LoadDefaults()
        End If
        Me.Add(newItem)

        Return newItem
    End Function

    ''' <summary>
    ''' LoadDataUsingQuery reads the filters set on this helper as DataQuery.
    ''' </summary>
    Public ReadOnly Property Query() As V_UserStartingCashQueryHelper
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

        Dim EmitterSvc As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList() As dtoV_UserStartingCash
        If EmitterSvc IsNot Nothing Then
            dtoList = EmitterSvc.GetV_UserStartingCashs(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim Svc As PosBeServiceClient = m_DataManager.DataService
            ' The Finally closes the client whether or not the call throws.
            Try
                dtoList = Svc.GetV_UserStartingCashs(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                Svc.Close()
            End Try
        End If

        For Each dtoItem As dtoV_UserStartingCash In dtoList
            NewV_UserStartingCash(False).LoadDataFromDto(dtoItem)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()

        Dim EmitterSvc As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList() As dtoV_UserStartingCash
        If EmitterSvc IsNot Nothing Then
            dtoList = EmitterSvc.GetV_UserStartingCashWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim Svc As PosBeServiceClient = m_DataManager.DataService
            Try
                ' CInt rounds to the nearest integer and throws OverflowException for values
                ' outside Int32, unlike the Decimal passed to the emitter.
                dtoList = Svc.GetV_UserStartingCashWithDetails(CInt(Id), m_DataManager.UserAuth)
            Finally
                Svc.Close()
            End Try
        End If

        For Each dtoItem As dtoV_UserStartingCash In dtoList
            NewV_UserStartingCash(False).LoadDataFromDto(dtoItem)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoV_UserStartingCash)
        ' Or evaluates both flags, and an item counts when either is True, so an inserted item
        ' with no further edits is still sent.
        dtoList.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto))
        dtoList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))

        Dim EmitterSvc As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoResults() As dtoV_UserStartingCash
        If EmitterSvc IsNot Nothing Then
            dtoResults = EmitterSvc.UpdateV_UserStartingCashs(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim Svc As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoResults = Svc.UpdateV_UserStartingCashs(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                Svc.Close()
            End Try
        End If
        ' Merging brings the server's results back into the list, including rows it marks as
        ' deleted.
        MergeDtos(dtoResults)
    End Sub

    Public Sub MergeDtos(ByVal dtoList() As dtoV_UserStartingCash)
        For Each dItem As dtoV_UserStartingCash In dtoList
            With dItem
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dItem)
                End If
            End With
        Next
    End Sub
    ''' <summary>
    ''' If several members share the GUID, the first in list order wins. A miss appends a new item
    ''' with no defaults and no new GUID.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_UserStartingCash
        Dim v As V_UserStartingCash = Nothing
        Dim dBo = (From s In Me Where s.DtoGUID = g Select s)

        If dBo IsNot Nothing AndAlso dBo.Count > 0 Then
            v = dBo(0)
        Else
            v = NewV_UserStartingCash(False)
        End If
        Return v
    End Function


    ''' <summary>
    ''' Scans from the end and removes only the first match it meets, so an entry the server
    ''' confirms as deleted is not sent again by a later Update.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' The clone shares this DataManager. Each item is copied with its own GetClone and added with
    ''' Add, so ParentList is not set here and DeletedItems is not carried over.
    ''' </summary>
    Public Function GetClone() As V_UserStartingCashCollection
        Dim retVal As New V_UserStartingCashCollection(m_DataManager)

        For Each dBo As V_UserStartingCash In Me
            retVal.Add(dBo.GetClone)
        Next
        Return retVal
    End Function

End Class
