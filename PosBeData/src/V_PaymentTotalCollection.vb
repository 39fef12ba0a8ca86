' Holds V_PaymentTotal rows as a bindable list and keeps them in step with a data service through
' the DataManager. LoadDataUsingQuery sends the Query helper's DataQuery to the service and
' rebuilds the list from the returned DTOs. Update sends every edited, inserted or deleted row in
' one batch. MergeDtos then matches the reply back to the rows by DtoGUID. Items are made through
' NewV_PaymentTotal, which links each one to this list as its parent.
Option Strict On
Imports PosCommon
Imports GalriVik

Partial Public Class V_PaymentTotalCollection
    Inherits BindingListView(Of V_PaymentTotal)

    ''' <summary>
    ''' LoadDataUsingQuery sends this helper's DataQuery to the service. Each collection builds its
    ''' own, so a clone starts with an empty query.
    ''' </summary>
    Dim m_QueryHelper As PosCommon.V_PaymentTotalQueryHelper = New PosCommon.V_PaymentTotalQueryHelper()

    Dim m_OrderByField As String = ""
    ''' <summary>
    ''' Gives the service endpoints and UserAuth. It stays Nothing under the parameterless
    ''' constructor, so loading and updating need the constructor that takes a DataManager.
    ''' </summary>
    Dim m_DataManager As DataManager
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub


    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' The binding list's AddNew calls this, so a row added from a bound grid gets a fresh GUID and
    ''' its defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return Me.NewV_PaymentTotal()
    End Function
    Public Overloads Function NewV_PaymentTotal() As V_PaymentTotal
        Return NewV_PaymentTotal(True)
    End Function
    ''' <summary>
    ''' When LoadDefaults is False, no GUID is assigned and no defaults are loaded. The caller must
    ''' fill the item, as LoadDataFromDto does for rows from the server.
    ''' </summary>
    Public Overloads Function NewV_PaymentTotal(ByVal LoadDefaults As Boolean) As V_PaymentTotal
        Dim V_PaymentTotalItem As New V_PaymentTotal
        V_PaymentTotalItem.ParentList = Me
        If LoadDefaults Then
            V_PaymentTotalItem.DtoGUID = Guid.NewGuid
            V_PaymentTotalItem.LoadDefaults()
        End If
        Me.Add(V_PaymentTotalItem)
        Return V_PaymentTotalItem
    End Function
    Public ReadOnly Property Query() As PosCommon.V_PaymentTotalQueryHelper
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
        ' Clearing first makes a reload replace the current rows rather than add to them.
        Me.ClearItems()
        Dim Service = m_DataManager.EmitterDataService
        Dim dtoList As PosCommon.dtoV_PaymentTotal()
        ' The emitter service is used when the DataManager has one. Otherwise a service client is
        ' opened and closed in Finally, even if the call throws.
        If Service IsNot Nothing Then
            dtoList = Service.GetV_PaymentTotals(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ws = m_DataManager.DataService
            Try
                dtoList = ws.GetV_PaymentTotals(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        For Each dto As dtoV_PaymentTotal In dtoList
            Me.NewV_PaymentTotal(False).LoadDataFromDto(dto)
        Next
    End Sub


    Public Overrides Sub Update()

        Dim Dtos As New List(Of PosCommon.dtoV_PaymentTotal)
        ' Changed and inserted rows go into one batch with the rows tracked as deleted, so one
        ' service call covers every edit.
        Dtos.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto()))
        Dtos.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto()))

        Dim Service = m_DataManager.EmitterDataService
        Dim dtoList As PosCommon.dtoV_PaymentTotal()
        If Service IsNot Nothing Then
            dtoList = Service.UpdateV_PaymentTotals(Dtos.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ws = m_DataManager.DataService
            Try
                dtoList = ws.UpdateV_PaymentTotals(Dtos.ToArray, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If

        Me.MergeDtos(dtoList)
    End Sub
    ''' <summary>
    ''' Each returned DTO either stops a deletion from being tracked or refreshes a row. For
    ''' example, an inserted row with GUID g gets the server's values in the same object, with no
    ''' duplicate added.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoV_PaymentTotal)
        For Each dto As dtoV_PaymentTotal In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' The scan is linear and takes the first match in list order. If nothing matches, a new member
    ''' is created and added, with no defaults.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_PaymentTotal
        Dim Result As V_PaymentTotal = Nothing
        Dim matchingmember = (From s In Me Where s.DtoGUID = g Select s)

        If matchingmember IsNot Nothing AndAlso matchingmember.Count > 0 Then
            Result = matchingmember(0)
        Else
            Result = NewV_PaymentTotal(False)
        End If
        Return Result
    End Function

    ''' <summary>
    ''' The scan runs from the end and stops at the first hit, so with duplicate GUIDs only the last
    ''' entry is dropped.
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
    ''' The clone shares the DataManager but holds per-item clones. Its query helper and order field
    ''' start fresh.
    ''' </summary>
    Public Function GetClone() As V_PaymentTotalCollection
        Dim Result As New V_PaymentTotalCollection(m_DataManager)
        For Each Item As V_PaymentTotal In Me
            Result.Add(Item.GetClone)
        Next
        Return Result
    End Function

End Class
