' Keeps a bindable list of V_Sale_Suspend objects in step with a data service that exchanges them
' as DTOs. Loads clear the list and rebuild it from returned DTOs, while Update sends changed,
' inserted and deleted members in one batch and merges the reply back by DtoGUID. Each service
' call goes through the data manager, using EmitterDataService when present and otherwise a
' DataService client that is closed afterwards.
Option Explicit On
Option Strict On

Imports GalriVik
Imports System.ComponentModel

Public Class V_Sale_SuspendCollection
    Inherits BindingListView(Of V_Sale_Suspend)


    Private m_QueryHelper As PosCommon.V_Sale_SuspendQueryHelper
    Private m_OrderByField As String
    Private m_DataManager As PosBeData.DataManager


    Public Sub New(dm As PosBeData.DataManager)
        MyBase.New()
        Me.m_QueryHelper = New PosCommon.V_Sale_SuspendQueryHelper
        Me.m_OrderByField = ""
        Me.m_DataManager = dm
    End Sub


    ''' <summary>
    ''' Leaves the data manager as Nothing, so a list made this way can hold and bind items, but the
    ''' load and Update methods have no service to call.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.m_QueryHelper = New PosCommon.V_Sale_SuspendQueryHelper
        Me.m_OrderByField = ""
    End Sub


    Public ReadOnly Property DataManager As PosBeData.DataManager
        Get
            Return Me.m_DataManager
        End Get
    End Property


#Region " Standard CRUDL Methods "


    ''' <summary>
    ''' Runs when a bound control adds a row; the row gets a new GUID and defaults and is already in
    ''' the list on return.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_Sale_Suspend()
    End Function


    Public Function NewV_Sale_Suspend() As V_Sale_Suspend
        Return NewV_Sale_Suspend(True)
    End Function


    ''' <summary>
    ''' With LoadDefaults False no GUID or defaults are set; the load and merge paths pass False
    ''' because they fill the object from a DTO right after. ParentList is set before Add so the
    ''' item is linked when it joins the list.
    ''' </summary>
    Public Function NewV_Sale_Suspend(ByVal LoadDefaults As Boolean) As V_Sale_Suspend
        Dim newV_Sale_SuspendItem As New V_Sale_Suspend
        newV_Sale_SuspendItem.ParentList = Me

        If LoadDefaults Then
            newV_Sale_SuspendItem.DtoGUID = Guid.NewGuid
            newV_Sale_SuspendItem.LoadDefaults()
        End If

        Me.Add(newV_Sale_SuspendItem)
        Return newV_Sale_SuspendItem
    End Function


    Public ReadOnly Property Query As PosCommon.V_Sale_SuspendQueryHelper
        Get
            Return Me.m_QueryHelper
        End Get
    End Property


    Public Property OrderbyField As String
        Get
            Return Me.m_OrderByField
        End Get
        Set(value As String)
            Me.m_OrderByField = value
        End Set
    End Property


    ''' <summary>
    ''' Replaces the contents with the rows matching Query.DataQuery. The client is closed in
    ''' Finally even when the call throws, and in that case the list is left empty.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()

        Dim ds = Me.m_DataManager.EmitterDataService
        Dim dtoList As PosCommon.dtoV_Sale_Suspend()
        If ds IsNot Nothing Then
            dtoList = ds.GetV_Sale_Suspends(Me.Query.DataQuery, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim c = Me.m_DataManager.DataService
            Try
                dtoList = c.GetV_Sale_Suspends(Me.Query.DataQuery, Me.m_DataManager.UserAuth)
            Finally
                c.Close()
            End Try
        End If

        For Each dto In dtoList
            Dim BUSOBJ = Me.NewV_Sale_Suspend(False)
            BUSOBJ.LoadDataFromDto(dto)
        Next
    End Sub


    ''' <summary>
    ''' The fallback client takes an Integer id, so CInt rounds it (12.5 becomes 12) and throws
    ''' OverflowException outside the Integer range; the emitter path gets the Decimal as is.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()

        Dim ds = Me.m_DataManager.EmitterDataService
        Dim dtoList As PosCommon.dtoV_Sale_Suspend()
        If ds IsNot Nothing Then
            dtoList = ds.GetV_Sale_SuspendWithDetails(Id, Me.m_DataManager.UserAuth).ToArray
        Else
            Dim c = Me.m_DataManager.DataService
            Try
                dtoList = c.GetV_Sale_SuspendWithDetails(CInt(Id), Me.m_DataManager.UserAuth)
            Finally
                c.Close()
            End Try
        End If

        For Each dto In dtoList
            Dim BUSOBJ = Me.NewV_Sale_Suspend(False)
            BUSOBJ.LoadDataFromDto(dto)
        Next
    End Sub


    ''' <summary>
    ''' Unchanged members are not sent and deleted ones go at the end of the batch; the returned
    ''' DTOs, not the local objects, decide the list's final state through MergeDtos.
    ''' </summary>
    Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoV_Sale_Suspend)

        dtoList.AddRange((From s As V_Sale_Suspend In Me Where s.HasChanges Or s.IsInserted).Select(Function(s) s.GetDto))
        dtoList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))

        Dim ds = Me.m_DataManager.EmitterDataService
        Dim returnedDtoCollection As PosCommon.dtoV_Sale_Suspend()

        If ds IsNot Nothing Then
            returnedDtoCollection = ds.UpdateV_Sale_Suspends(dtoList.ToArray, Me.m_DataManager.UserAuth).ToArray()
        Else
            Dim c = Me.m_DataManager.DataService
            Try
                returnedDtoCollection = c.UpdateV_Sale_Suspends(dtoList.ToArray, Me.m_DataManager.UserAuth)
            Finally
                c.Close()
            End Try
        End If

        Me.MergeDtos(returnedDtoCollection)
    End Sub


    Public Sub MergeDtos(dtoList As PosCommon.dtoV_Sale_Suspend())

        For Each d As PosCommon.dtoV_Sale_Suspend In dtoList
            With d
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Dim busObj = Me.GetMatchingOrNewMemberByGUID(.DtoGUID)
                    busObj.LoadDataFromDto(d)
                End If
            End With
        Next

    End Sub


    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_Sale_Suspend
        Dim match As V_Sale_Suspend = Nothing
        Dim matchResult = (From s In Me Where s.DtoGUID = g Select s)

        If matchResult IsNot Nothing AndAlso matchResult.Count > 0 Then
            match = matchResult(0)
        Else
            match = Me.NewV_Sale_Suspend(False)
        End If

        Return match
    End Function


    ''' <summary>
    ''' Stops at the first hit from the end, so with duplicate GUIDs only the last matching entry
    ''' goes; no match leaves DeletedItems as it was.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            Dim item As V_Sale_Suspend = Me.DeletedItems(i)
            If item.DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Return
            End If
        Next
    End Sub


    ''' <summary>
    ''' The clone shares this list's data manager and holds a GetClone copy of each current member;
    ''' DeletedItems are not carried over.
    ''' </summary>
    Public Function GetClone() As V_Sale_SuspendCollection
        Dim newV_Sale_SuspendCollection As New V_Sale_SuspendCollection(Me.m_DataManager)

        For Each item As V_Sale_Suspend In Me
            newV_Sale_SuspendCollection.Add(item.GetClone)
        Next

        Return newV_Sale_SuspendCollection
    End Function

#End Region


End Class
