' Keeps a bindable, editable list of Reg objects in step with a backend service. Each load clears
' the list and adds one member per DTO returned. Update sends changed, inserted and deleted
' members, then merges the service's reply back in by DtoGUID. Every call uses EmitterDataService
' when the DataManager has one, otherwise a DataService client that is closed afterwards, so a
' DataManager must be supplied before any load or update.
Imports PosCommon
Imports GalriVik

Public Class RegCollection

    Inherits BindingListView(Of Reg)

    Private m_QueryHelper As New RegQueryHelper
    Private m_OrderByField As String = "Reg_No_NR" ' You can set a default order like this
    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' Leaves m_DataManager as Nothing, so loading or updating such an instance fails on the first
    ''' service call.
    ''' </summary>
    Public Sub New()
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property


    ''' <summary>
    ''' Rows added through binding go through NewReg(True), so they get a fresh GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewReg()
    End Function

    Public Function NewReg() As Reg
        Return NewReg(True)
    End Function
    ''' <summary>
    ''' The load and merge paths pass False, so no GUID or defaults are set here and the member is
    ''' filled from a DTO afterwards.
    ''' </summary>
    Public Function NewReg(LoadDefaults As Boolean) As Reg
        Dim newMember As New Reg()

        newMember.ParentList = Me
        If LoadDefaults = True Then
            newMember.DtoGUID = Guid.NewGuid
            newMember.LoadDefaults()
        End If

        Me.Add(newMember)
        Return newMember
    End Function

    Public ReadOnly Property Query As RegQueryHelper
        Get
            Return m_QueryHelper
        End Get

    End Property
    Public Property OrderbyField As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()

        Dim dtoList As PosCommon.dtoReg()
        If m_DataManager.EmitterDataService IsNot Nothing Then
            dtoList = m_DataManager.EmitterDataService.GetRegs(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Using ws As PosBeServiceClient = m_DataManager.DataService
                dtoList = ws.GetRegs(Me.Query.DataQuery, m_DataManager.UserAuth)
            End Using
        End If

        For Each dto In dtoList
            NewReg(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()

        Dim dtoList As PosCommon.dtoReg()
        If m_DataManager.EmitterDataService IsNot Nothing Then
            dtoList = m_DataManager.EmitterDataService.GetRegWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Using ws As PosBeServiceClient = m_DataManager.DataService
                ' CInt rounds half to even, so an Id of 2.5 reaches this client as 2, while the
                ' emitter path gets the Decimal unchanged.
                dtoList = ws.GetRegWithDetails(CInt(Id), m_DataManager.UserAuth)
            End Using
        End If

        For Each dto In dtoList
            NewReg(False).LoadDataFromDto(dto)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoReg)
        ' Untouched members are skipped; pending deletions come from DeletedItems, so one call
        ' carries edits, inserts and deletes.
        dtoList.AddRange(Me.Where(Function(s) s.HasChanges Or s.IsInserted).Select(Function(s) s.GetDto))
        dtoList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))

        Dim retDtoList As PosCommon.dtoReg()
        If m_DataManager.EmitterDataService IsNot Nothing Then
            retDtoList = m_DataManager.EmitterDataService.UpdateRegs(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                retDtoList = ws.UpdateRegs(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        MergeDtos(retDtoList)
    End Sub
    Public Sub MergeDtos(ByVal dtoList() As dtoReg)
        ' A deleted DTO only clears its entry from DeletedItems; any other DTO updates the member
        ' with the same DtoGUID, or a new member if none matches.
        For Each dto As dtoReg In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub


    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As Reg
        Dim matchingMmbr As Reg = Nothing
        Dim foundMmbrs = From s In Me Where s.DtoGUID = g Select s
        ' With duplicate GUIDs the first match in list order wins.
        If foundMmbrs IsNot Nothing AndAlso foundMmbrs.Count > 0 Then
            matchingMmbr = foundMmbrs(0)
        Else
            matchingMmbr = Me.NewReg(False)
        End If
        Return matchingMmbr
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        ' Walks backwards and stops at the first hit, so only the last entry with that GUID is
        ' removed.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub


    Public Function GetClone() As RegCollection
        ' The copy shares the DataManager but gets a fresh query helper and the default order
        ' field.
        Dim col As New RegCollection(m_DataManager)
        For Each oBo In Me
            col.Add(oBo.GetClone())
        Next
        Return col
    End Function

End Class
