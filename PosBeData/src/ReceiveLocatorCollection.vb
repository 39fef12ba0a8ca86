' Keeps ReceiveLocator records in a bindable list and syncs them with the back end as
' dtoReceiveLocator objects. It has no parent object, so the DataManager comes only from the
' constructor and is read through m_DataManager in every call. LoadDataUsingQuery replaces the
' contents with the rows matching Query.DataQuery. Update sends the pending rows and merges the
' reply by DtoGUID. GetClone copies the members into a new list that uses the same DataManager.
Imports System.Data.SqlClient
Imports GalriVik
Imports System.Linq
Imports PosCommon

Public Class ReceiveLocatorCollection
    Inherits GalriVik.BindingListView(Of ReceiveLocator)

    Private m_QueryHelper As New ReceiveLocatorQueryHelper

    Private m_OrderByField As String = ""

    Private m_DataManager As DataManager

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub

    ''' <summary>
    ''' There is no fallback source, so after the parameterless constructor this is Nothing and
    ''' loading or saving throws NullReferenceException.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return Me.NewReceiveLocator()
    End Function
    Public Function NewReceiveLocator() As ReceiveLocator
        Return Me.NewReceiveLocator(True)
    End Function
    ''' <summary>
    ''' False skips the new GUID and defaults for objects that a DTO fills straight away; ParentList
    ''' is set either way.
    ''' </summary>
    Public Function NewReceiveLocator(ByVal LoadDefaults As Boolean) As ReceiveLocator
        Dim o As New ReceiveLocator
        o.ParentList = Me
        If LoadDefaults Then
            o.DtoGUID = System.Guid.NewGuid
            o.LoadDefaults()
        End If
        Me.Add(o)
        Return o
    End Function

    Public ReadOnly Property Query() As ReceiveLocatorQueryHelper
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
    ''' ClearItems runs before the fetch, so a failing service call does not restore the earlier
    ''' rows.
    ''' </summary>
    Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim oDtoList() As dtoReceiveLocator

        Dim oEDS As EmitterDataService = m_DataManager.EmitterDataService
        If oEDS IsNot Nothing Then
            oDtoList = oEDS.GetReceiveLocators(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = m_DataManager.DataService()
            Try
                oDtoList = svc.GetReceiveLocators(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If

        For Each aDto As dtoReceiveLocator In oDtoList
            Me.NewReceiveLocator(False).LoadDataFromDto(aDto)
        Next


    End Sub


    ''' <summary>
    ''' Sends rows flagged HasChanges or IsInserted, then all DeletedItems, in one call, even when
    ''' there are none.
    ''' </summary>
    Public Overrides Sub Update()
        Dim oDtoList As New List(Of dtoReceiveLocator)
        oDtoList.AddRange(From s As ReceiveLocator In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        oDtoList.AddRange(From dBo As ReceiveLocator In Me.DeletedItems Select dBo.GetDto)
        Dim ret() As dtoReceiveLocator

        Dim oEDS As EmitterDataService = m_DataManager.EmitterDataService
        If oEDS IsNot Nothing Then
            ret = oEDS.UpdateReceiveLocators(oDtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim svc As PosBeServiceClient = m_DataManager.DataService()
            Try
                ret = svc.UpdateReceiveLocators(oDtoList.ToArray, m_DataManager.UserAuth)
            Finally
                svc.Close()
            End Try
        End If
        MergeDtos(ret)
    End Sub

    ''' <summary>
    ''' Deleted DTOs clear their DeletedItems entry; other DTOs reload the member with the same
    ''' DtoGUID, or append one when nothing matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoReceiveLocator)
        For Each aDto As dtoReceiveLocator In dtoList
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
    ''' The first member with the GUID wins; a miss appends a member without GUID or defaults.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As ReceiveLocator
        Dim ret As ReceiveLocator = Nothing
        Dim selection = From s As ReceiveLocator In Me Where s.DtoGUID = g Select s
        If selection IsNot Nothing AndAlso selection.Count > 0 Then
            ret = selection(0)
        Else
            ret = NewReceiveLocator(False)
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Stops after removing one entry, so any older duplicates of the GUID stay.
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
    ''' The copies are added with Add, not NewReceiveLocator, so this method does not set their
    ''' ParentList. Pending deletions and the query helper state are not carried over.
    ''' </summary>
    Public Function GetClone() As ReceiveLocatorCollection
        Dim ret As New ReceiveLocatorCollection(m_DataManager)
        For Each o As ReceiveLocator In Me
            ret.Add(o.GetClone)
        Next
        Return ret
    End Function

End Class
