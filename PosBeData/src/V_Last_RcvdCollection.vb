' Keeps a bindable list of V_Last_Rcvd items in step with a data service that exchanges them as
' dtoV_Last_Rcvd DTOs. Each load clears the list, fetches DTOs from the DataManager's
' EmitterDataService when one is set or from its DataService otherwise, and builds one item per
' DTO. Update sends changed, inserted and deleted items in one batch. It then hands the returned
' DTOs to MergeDtos, which matches them to items by DtoGUID. Loads and Update read m_DataManager,
' so the list must be built with a DataManager before they are called.
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon
Imports System.Linq
Imports Emitter


Public Class V_Last_RcvdCollection
    Inherits BindingListView(Of V_Last_Rcvd)
    

#Region "Manually Updatable Code Region"
#End Region


    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    ''' <summary>
    ''' Leaves m_DataManager as Nothing, so this form suits only in-memory use; the load methods and
    ''' Update dereference the DataManager.
    ''' </summary>
    Public Sub New()
        
    End Sub


    Private m_DataManager As DataManager
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property


    ''' <summary>
    ''' Runs when the binding list's AddNew is used, so a row added from a bound control gets a
    ''' fresh DtoGUID and defaults and is appended to the list.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewV_Last_Rcvd()
    End Function

    Public Function NewV_Last_Rcvd() As V_Last_Rcvd
        Return Me.NewV_Last_Rcvd(True)
    End Function

    ''' <summary>
    ''' When LoadDefaults is False, no GUID is made and no defaults are loaded; the loaders pass
    ''' False because the DTO supplies the data right after. In both cases the item gets this list
    ''' as ParentList and is already in the list when returned.
    ''' </summary>
    Public Function NewV_Last_Rcvd(ByVal LoadDefaults As Boolean) As V_Last_Rcvd
        Dim o As New V_Last_Rcvd()
        o.ParentList = Me
        If LoadDefaults Then
            o.DtoGUID = Guid.NewGuid()
            o.LoadDefaults()
        End If
        Me.Add(o)
        Return o
    End Function

    Private m_QueryHelper As New PosCommon.V_Last_RcvdQueryHelper()
    Public ReadOnly Property Query() As PosCommon.V_Last_RcvdQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property
    Private m_OrderByField As String = ""
    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property

    Public Sub LoadDataUsingQuery()
        ' Clearing first makes a load replace the current rows instead of adding to them.
        Me.ClearItems()

        Dim eds As EmitterDataService = Me.m_DataManager.EmitterDataService
        Dim dtos() As PosCommon.dtoV_Last_Rcvd
        ' The emitter service is tried first; its result goes through ToArray so both branches
        ' fill the same array type.
        If eds IsNot Nothing Then
            dtos = eds.GetV_Last_Rcvds(Me.Query.DataQuery, Me.m_DataManager.UserAuth).ToArray
        Else
            With Me.m_DataManager.DataService
                Try
                    dtos = .GetV_Last_Rcvds(Me.Query.DataQuery, Me.m_DataManager.UserAuth)
                Finally
                    ' Closing in Finally releases the service even when the fetch throws; the
                    ' exception still propagates and the list is left empty.
                    .Close()
                End Try
            End With
        End If
        For Each dto In dtos
            Me.NewV_Last_Rcvd(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Follows the same flow as LoadDataUsingQuery but selects by Id; every DTO returned becomes
    ''' one item.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()

        Dim eds As EmitterDataService = Me.m_DataManager.EmitterDataService
        Dim dtos() As PosCommon.dtoV_Last_Rcvd
        If eds IsNot Nothing Then
            dtos = eds.GetV_Last_RcvdWithDetails(Id, Me.m_DataManager.UserAuth).ToArray
        Else
            With Me.m_DataManager.DataService
                Try
                    dtos = .GetV_Last_RcvdWithDetails(Id, Me.m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        For Each dto In dtos
            Me.NewV_Last_Rcvd(False).LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoV_Last_Rcvd)
        ' Unchanged rows stay out of the batch. Example: with five rows, one edited, one new and
        ' one in DeletedItems, three DTOs are sent.
        dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
        dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)

        Dim eds As EmitterDataService = Me.m_DataManager.EmitterDataService
        Dim results() As PosCommon.dtoV_Last_Rcvd
        If eds IsNot Nothing Then
            results = eds.UpdateV_Last_Rcvds(dtoList.ToArray, Me.m_DataManager.UserAuth).ToArray
        Else
            With Me.m_DataManager.DataService
                Try
                    results = .UpdateV_Last_Rcvds(dtoList.ToArray, Me.m_DataManager.UserAuth)
                Finally
                    .Close()
                End Try
            End With
        End If
        ' The results are merged rather than reloaded, so rows outside the batch keep their state.
        Me.MergeDtos(results)
    End Sub

    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_Last_Rcvd)
        For Each dto In dtoList
            ' Select Case True runs the first branch whose condition is true.
            Select Case True
                Case dto.IsDeleted = True
                    ' A DTO flagged as deleted only drops its entry from DeletedItems; live rows
                    ' are not touched.
                    Me.RemoveDeletedItemFromCollectionByGUID(dto.DtoGUID)
                Case Else
                    Me.GetMatchingOrNewMemberByGUID(dto.DtoGUID).LoadDataFromDto(dto)
            End Select
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_Last_Rcvd
        Dim myO As V_Last_Rcvd = Nothing
        ' The first item with the GUID wins if several share it. With no match, a blank item is
        ' appended, so a returned DTO with an unknown GUID becomes a new row.
        With (From s In Me Where s.DtoGUID = g Select s)
            If .Count > 0 Then
                myO = .ElementAt(0)
            Else
                myO = Me.NewV_Last_Rcvd(False)
            End If
        End With
        Return myO
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Scans from the end and stops at the first hit, so at most one entry is removed; a GUID
        ' not present is ignored.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    Public Function GetClone() As V_Last_RcvdCollection
        'This function returns a clone of the in-memory collection
        'in a new instance of the collection object.

        Dim myClone As New PosBeData.V_Last_RcvdCollection(m_DataManager)
        ' Each item is copied through its own GetClone. The clone shares m_DataManager, and this
        ' list's DeletedItems are not copied to it.
        For Each myV As V_Last_Rcvd In Me
            myClone.Add(myV.GetClone())
        Next

        Return myClone
    End Function


End Class
