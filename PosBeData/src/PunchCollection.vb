' Keeps a bindable list of punches in step with a backend service through DTOs. Loading clears the
' list and fetches DTOs from the DataManager's emitter service if present, otherwise from a
' service client that is closed when done, creating one punch per DTO. Update sends new, changed
' and deleted punches in a single batch, and MergeDtos applies the service's reply by matching
' GUIDs. Every service path needs the DataManager passed to the constructor.
Option Strict On
Imports PosCommon
imports GalriVik

Public Class PunchCollection
    Inherits BindingListView(Of Punch)

    Private m_QueryHelper As New PunchQueryHelper()
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    Public Sub New(dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New()

    End Sub


    ''' <summary>
    ''' This returns only the constructor's value. After the parameterless constructor it is
    ''' Nothing, and every load or update fails on it.
    ''' </summary>
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewPunch()
    End Function

    Public Function NewPunch() As Punch
        Return NewPunch(True)
    End Function
    ''' <summary>
    ''' True gives a new punch a fresh GUID and its default values. False leaves that to the DTO
    ''' load that follows.
    ''' </summary>
    Public Function NewPunch(LoadDefaults As Boolean) As Punch

        Dim dbO As New Punch()
        dbO.ParentList = Me
        If (LoadDefaults) Then
            dbO.DtoGUID = System.Guid.NewGuid
            dbO.LoadDefaults()
        End If
        Me.Add(dbO)
        Return dbO
    End Function

    Public ReadOnly Property Query As PunchQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property
    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim dtoList() As dtoPunch
        Dim ds As PosBeServiceClient = Nothing

        Dim eds As EmitterDataService = DataManager.EmitterDataService

        If (eds IsNot Nothing) Then
            dtoList = eds.GetPunchs(Me.Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            ds = DataManager.DataService
            Try
                ' Finally closes the client whether or not the fetch throws.
                dtoList = ds.GetPunchs(Me.Query.DataQuery, DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        For Each dto In dtoList
            NewPunch(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim dtoList() As dtoPunch
        Dim ds As PosBeServiceClient = Nothing

        Dim eds As EmitterDataService = DataManager.EmitterDataService

        If (eds IsNot Nothing) Then
            dtoList = eds.GetPunchWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            ds = DataManager.DataService
            Try
                ' Id goes to the emitter service as a Decimal but to the client as an Int32
                ' rounded half to even, so 3.5 becomes 4 and 4.5 becomes 4.
                dtoList = ds.GetPunchWithDetails(Convert.ToInt32(Id), DataManager.UserAuth)
            Finally
                ds.Close()
            End Try

        End If

        For Each dto In dtoList
            NewPunch(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoPunch)
        ' Existing punches without changes are left out. Deleted punches still go, taken from
        ' DeletedItems.
        dtoList.AddRange(From dBo In Me Where dBo.HasChanges Or dBo.IsInserted Select dBo.GetDto)
        dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)


        Dim ds As PosBeServiceClient = Nothing
        Dim retList() As dtoPunch
        Dim eds As EmitterDataService = DataManager.EmitterDataService

        If (eds IsNot Nothing) Then
            retList = eds.UpdatePunchs(dtoList.ToArray, DataManager.UserAuth).ToArray
        Else
            ds = DataManager.DataService
            Try
                retList = ds.UpdatePunchs(dtoList.ToArray, DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If
        MergeDtos(retList)

    End Sub
    ''' <summary>
    ''' A deleted DTO removes its GUID from DeletedItems and is not added back. A DTO whose GUID no
    ''' live punch has becomes a new punch at the end.
    ''' </summary>
    Public Sub MergeDtos(dtoList() As dtoPunch)
        For Each dto In dtoList
            Dim chkDto As dtoPunch = dto
            If (chkDto.IsDeleted) Then
                RemoveDeletedItemFromCollectionByGUID(chkDto.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(chkDto.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub


    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As Punch
        Dim retO As Punch = Nothing

        ' The deferred query runs once for Count and again for the index. A GUID shared by several
        ' punches resolves to the first.
        Dim mList = From s As Punch In Me Where s.DtoGUID = g Select s

        If (mList IsNot Nothing AndAlso mList.Count > 0) Then
            retO = mList(0)
        Else
            retO = NewPunch(False)
        End If

        Return retO
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Removes at most one entry, searching from the end.
        For ctr = Me.DeletedItems.Count - 1 To 0 Step -1
            Dim nO = Me.DeletedItems(ctr)
            If (nO.DtoGUID = g) Then
                Me.DeletedItems.RemoveAt(ctr)
                Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As PunchCollection
        ' The clone shares the DataManager and holds a clone of each punch, added directly rather
        ' than through NewPunch.
        Dim newList As New PunchCollection(m_DataManager)
        For Each oBj In Me
            newList.Add(oBj.GetClone)
        Next
        Return newList
    End Function
End Class
