' Keeps the payments of a V_Sale in a bindable list and syncs them with the back end as dtoPymt
' objects. The DataManager is given directly or found through the parent sale's ParentList. Every
' fetch and save prefers the EmitterDataService and falls back to a PosBeServiceClient that is
' closed in a Finally block. Update sends inserted, changed and deleted payments, and MergeDtos
' folds the reply in by DtoGUID. GetClone copies the member objects into a new list that has the
' same data source and parent.
Imports System.Data.SqlClient
Imports GalriVik
Imports System.Linq
Imports PosCommon

Public Class PymtCollection
    Inherits GalriVik.BindingListView(Of Pymt)

    Private m_QueryHelper As New PymtQueryHelper

    Private m_OrderByField As String = ""

    Private m_DataManager As DataManager

    Private m_ParentV_Sale As V_Sale

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New(ByVal parentO As V_Sale)
        m_ParentV_Sale = parentO
    End Sub

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Without a DataManager from the constructor this depends on m_ParentV_Sale; with neither set,
    ''' it throws NullReferenceException.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            If m_DataManager Is Nothing Then
                Return m_ParentV_Sale.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return Me.NewPymt()
    End Function
    Public Function NewPymt() As Pymt
        Return Me.NewPymt(True)
    End Function
    ''' <summary>
    ''' Only the defaulting path creates a new DtoGUID; with False the GUID stays at its default
    ''' until LoadDataFromDto sets it.
    ''' </summary>
    Public Function NewPymt(ByVal LoadDefaults As Boolean) As Pymt
        Dim o As New Pymt
        o.ParentList = Me
        If LoadDefaults Then
            o.DtoGUID = System.Guid.NewGuid
            o.LoadDefaults()
        End If
        Me.Add(o)
        Return o
    End Function

    Public ReadOnly Property Query() As PymtQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal Value As String)
            m_OrderByField = Value
        End Set
    End Property
    ''' <summary>
    ''' ClearItems runs before the fetch, so a call that throws does not bring the earlier rows
    ''' back.
    ''' </summary>
    Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim oDtoList() As dtoPymt

        Dim oEDS As EmitterDataService = DataManager.EmitterDataService
        If oEDS IsNot Nothing Then
            oDtoList = oEDS.GetPymts(Me.Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = DataManager.DataService()
            Try
                oDtoList = svc.GetPymts(Me.Query.DataQuery, DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        For Each aDto As dtoPymt In oDtoList
            Me.NewPymt(False).LoadDataFromDto(aDto)
        Next


    End Sub

    ''' <summary>
    ''' Does a query and loads everything including sub-objects
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim oDtoList() As dtoPymt

        Dim oEDS As EmitterDataService = DataManager.EmitterDataService
        ' The emitter gets the Decimal Id unchanged, but the service path narrows it with CInt, so
        ' 3.5 becomes 4 and values beyond Int32 throw OverflowException.
        If oEDS IsNot Nothing Then
            oDtoList = oEDS.GetPymtWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = DataManager.DataService()
            Try
                oDtoList = svc.GetPymtWithDetails(CInt(Id), DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        For Each aDto As dtoPymt In oDtoList
            Me.NewPymt(False).LoadDataFromDto(aDto)
        Next

    End Sub

    ''' <summary>
    ''' Deleted payments go in the same array as the others; the reply marks them with IsDeleted so
    ''' MergeDtos can drop them from DeletedItems.
    ''' </summary>
    Public Overrides Sub Update()
        Dim oDtoList As New List(Of dtoPymt)
        oDtoList.AddRange(From s As Pymt In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        oDtoList.AddRange(From dBo As Pymt In Me.DeletedItems Select dBo.GetDto)
        Dim ret() As dtoPymt

        Dim oEDS As EmitterDataService = DataManager.EmitterDataService
        If oEDS IsNot Nothing Then
            ret = oEDS.UpdatePymts(oDtoList.ToArray, DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = DataManager.DataService()
            Try
                ret = svc.UpdatePymts(oDtoList.ToArray, DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If
        MergeDtos(ret)
    End Sub

    ''' <summary>
    ''' Deleted DTOs are matched against DeletedItems, and every other DTO is matched against the
    ''' live members. A returned GUID with no live match is appended as a new payment.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoPymt)
        For Each aDto As dtoPymt In dtoList
            With aDto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(aDto)
                End If

            End With
        Next
    End Sub

    ''' <summary>
    ''' With duplicate GUIDs the first in list order is reused; a miss appends a bare Pymt for the
    ''' caller to fill.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As Pymt
        Dim ret As Pymt = Nothing
        Dim selection = From s As Pymt In Me Where s.DtoGUID = g Select s
        If selection IsNot Nothing AndAlso selection.Count > 0 Then
            ret = selection(0)
        Else
            ret = NewPymt(False)
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Removes only the last DeletedItems entry with the GUID and then stops.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' The clone shares m_DataManager and the parent sale, gets a fresh query helper and an empty
    ''' OrderbyField, and starts with no DeletedItems. Copies are added with Add, not NewPymt, so
    ''' this method does not set their ParentList.
    ''' </summary>
    Public Function GetClone() As PymtCollection
        Dim ret As New PymtCollection(m_DataManager)
        ret.m_ParentV_Sale = m_ParentV_Sale
        For Each o As Pymt In Me
            ret.Add(o.GetClone)
        Next
        Return ret
    End Function

End Class
