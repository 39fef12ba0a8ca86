' Holds a bindable list of V_Production items and synchronises it with a backend through DTOs.
' Reads clear the list and rebuild it from DTO arrays returned either by the DataManager's
' EmitterDataService, when set, or by a PosBeServiceClient. Update gathers inserted, changed and
' deleted items into one DTO array, sends it, and feeds the reply to MergeDtos, which reconciles
' by DtoGUID. GetClone copies the list item by item under the same DataManager.
Imports PosCommon

Public Class V_ProductionCollection
    Inherits GalriVik.BindingListView(Of PosBeData.V_Production)

    Private m_QueryHelper As V_ProductionQueryHelper = New V_ProductionQueryHelper()
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Shared with clones made by GetClone. Required before loading or updating, since it is
    ''' dereferenced without a null check.
    ''' </summary>
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub

#Region "Properties"
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
         End Get
    End Property
#End Region

    ''' <summary>
    ''' Lets a bound grid create rows; NewV_Production already appends the item, so the returned
    ''' object is in the list.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_Production()
    End Function

    Public Function NewV_Production() As PosBeData.V_Production
        Return NewV_Production(True)
    End Function

    ''' <summary>
    ''' LoadDefaults True gives the item a new GUID and its defaults. False skips both and is the
    ''' form used when a DTO will supply the state next.
    ''' </summary>
    Public Function NewV_Production(ByVal LoadDefaults As Boolean) As PosBeData.V_Production
        Dim o As New PosBeData.V_Production()
        o.ParentList = Me
        If LoadDefaults Then
            o.DtoGUID = System.Guid.NewGuid
            o.LoadDefaults()
        End If
        MyBase.Add(o)
        Return o
    End Function


    Public ReadOnly Property Query() As V_ProductionQueryHelper
        Get
            Return Me.m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return Me.m_OrderByField
        End Get
        Set(ByVal value As String)
            Me.m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()

        Me.ClearItems()

        Dim dtoCol As dtoV_Production()
        Dim ed As EmitterDataService = Me.m_DataManager.EmitterDataService
        If ed IsNot Nothing Then
            ' The emitter path returns a sequence that is copied to an array. The client path
            ' returns an array directly and always closes the client, whether or not the call
            ' succeeds.
            dtoCol = ed.GetV_Productions(Me.Query.DataQuery, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim DS As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                dtoCol = DS.GetV_Productions(Me.Query.DataQuery, Me.m_DataManager.UserAuth)
            Finally
                DS.Close()
            End Try
        End If

        For Each dto As PosCommon.dtoV_Production In dtoCol
            NewV_Production(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the list from the DTOs returned for a single Id, using the same service choice as
    ''' LoadDataUsingQuery.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()

        Dim ed As EmitterDataService = Me.m_DataManager.EmitterDataService

        Dim dtoCol As dtoV_Production()
        If ed IsNot Nothing Then
            dtoCol = ed.GetV_ProductionWithDetails(Id, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim DS As PosBeServiceClient = Me.m_DataManager.DataService
            Try
                dtoCol = DS.GetV_ProductionWithDetails(Id, Me.m_DataManager.UserAuth)
            Finally
                DS.Close()
            End Try
        End If

        For Each dto As PosCommon.dtoV_Production In dtoCol
            NewV_Production(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()

        'Build a list of DTO objects for any objects in the collection that are
        'either New or Dirty i.e. have changed.
        Dim ChangedList As New List(Of dtoV_Production)
        ' An item counts once even if both HasChanges and IsInserted are true, because each item
        ' is tested once.
        ChangedList.AddRange(From s As V_Production In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)

        'Add all deleted items to the DTO List
        ChangedList.AddRange(From dBo As V_Production In DeletedItems Select dBo.GetDto())

        Dim ed As EmitterDataService = Me.m_DataManager.EmitterDataService
        Dim dtoCol() As dtoV_Production
        If ed IsNot Nothing Then
            dtoCol = ed.UpdateV_Productions(ChangedList.ToArray, Me.m_DataManager.UserAuth).ToArray
        Else

            Dim DS As PosBeServiceClient = Me.m_DataManager.DataService

            Try
                dtoCol = DS.UpdateV_Productions(ChangedList.ToArray, Me.m_DataManager.UserAuth)
            Finally
                DS.Close()
            End Try
        End If
        'Merge the dtoList to the controls
        MergeDtos(dtoCol)

    End Sub


    ''' <summary>
    ''' Reconciles the server reply. IsDeleted DTOs clear their entry from DeletedItems, and others
    ''' are loaded into the item with the matching DtoGUID or into a new one.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoV_Production())
        For Each dto As dtoV_Production In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_Production
        Dim result As V_Production = Nothing
        ' Matching is by DtoGUID only; the first matching item is taken when duplicates exist.
        Dim memberCol = From s As V_Production In Me Where s.DtoGUID = g Select s
        If (memberCol IsNot Nothing AndAlso memberCol.Count > 0) Then
            result = memberCol(0)
        Else
            result = Me.NewV_Production(False)
        End If
        Return result
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As System.Guid)
        ' Iterating from the last index means the most recently recorded deletion with this GUID
        ' is the one removed, and the loop ends there.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Clones are added with Add rather than NewV_Production, so this method neither assigns
    ''' ParentList nor generates new GUIDs for them.
    ''' </summary>
    Public Function GetClone() As V_ProductionCollection
        Dim newO As V_ProductionCollection = New V_ProductionCollection(Me.m_DataManager)
        For Each oBo As PosBeData.V_Production In Me
            newO.Add(oBo.GetClone())
        Next
        Return newO
    End Function
End Class
