' Keeps a bindable list of RefAccountingPayCodes items in step with a data service reached through
' a DataManager. A load empties the list and rebuilds it from DTOs, fetched either by the Query
' helper's DataQuery or by an Id with details. Update sends changed, inserted and deleted items as
' DTOs, then MergeDtos folds the returned DTOs back in by DtoGUID. Each service call uses the
' DataManager's EmitterDataService when it is set and otherwise DataService, which is closed after
' the call. The parameterless constructor leaves the DataManager Nothing, so loads and updates
' need the other constructor.
Imports PosCommon

Imports System.ComponentModel
Imports System.Data.SQLite
Imports GalriVik

'
'MUST follow all comments   "ItemBui"ld" are points showing where object specific changes are optional
'
Public Class RefAccountingPayCodesCollection
    Inherits GalriVik.BindingListView(Of RefAccountingPayCodes)

    'Query Helper
    Private m_QueryHelper As New PosCommon.RefAccountingPayCodesQueryHelper

    'Sorting fields
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' GetClone passes this same DataManager to the clone, so both collections use it.
    ''' </summary>
    Private m_DataManager As DataManager

    Public Sub New(dm As PosBeData.DataManager)
        m_DataManager = dm
        'Do Optional Stuff when created by datamanager
    End Sub
    Public Sub New()
        'Do Optional Stuff when created
    End Sub

    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

#Region "Collection New Functions"
    'do not add new type specific functions above

    Protected Overrides Function AddNewCore() As Object
        ' New items made through the base list's add-new hook get a fresh GUID and defaults, and
        ' are already in the list when returned.
        Return Me.NewRefAccountingPayCodes()
    End Function

    Public Function NewRefAccountingPayCodes() As RefAccountingPayCodes
        Return NewRefAccountingPayCodes(True)
    End Function
    ''' <summary>
    ''' With LoadDefaults False, no GUID is made and LoadDefaults is not run. The caller must fill
    ''' the item, as each loader here does with LoadDataFromDto.
    ''' </summary>
    Public Function NewRefAccountingPayCodes(ByVal LoadDefaults As Boolean) As RefAccountingPayCodes
        Dim dBo As New PosBeData.RefAccountingPayCodes
        dBo.ParentList = Me

        If LoadDefaults Then
            dBo.DtoGUID = System.Guid.NewGuid
            dBo.LoadDefaults()
        End If

        Me.Add(dBo)

        'DO Optional Stuff
        Return dBo
    End Function

#End Region


    Public ReadOnly Property Query As PosCommon.RefAccountingPayCodesQueryHelper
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
        ' The list is cleared before the fetch, so if the service call throws, the list is left
        ' empty.
        Me.ClearItems()
        Dim dtolist As PosCommon.dtoRefAccountingPayCodes()
        ' A non-Nothing emitter takes precedence. Its result is copied to an array, and it is not
        ' closed here.
        Dim es = m_DataManager.EmitterDataService
        If es IsNot Nothing Then
            dtolist = es.GetRefAccountingPayCodess(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim ds = m_DataManager.DataService

            ' The Finally block closes the service even when the call throws.
            Try
                dtolist = ds.GetRefAccountingPayCodess(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        ' Each DTO becomes one new item, appended in the order the service returned them.
        For Each dto In dtolist
            Dim dbo = Me.NewRefAccountingPayCodes(False)
            dbo.LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim dtolist As PosCommon.dtoRefAccountingPayCodes()

        Dim es = m_DataManager.EmitterDataService
        If es IsNot Nothing Then
            dtolist = es.GetRefAccountingPayCodesWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else

            Dim ds = m_DataManager.DataService

            Try
                ' CInt rounds the Decimal Id to the nearest integer, with halves going to even,
                ' and throws OverflowException outside the Int32 range. The emitter path receives
                ' the Decimal unchanged.
                dtolist = ds.GetRefAccountingPayCodesWithDetails(CInt(Id), m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If

        For Each dto In dtolist
            Dim dbo = Me.NewRefAccountingPayCodes(False)
            dbo.LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub Update()
        Dim dtolist As New List(Of PosCommon.dtoRefAccountingPayCodes)
        ' Unchanged items are skipped. With two edited rows, one new row and one pending deletion,
        ' three DTOs are sent.
        dtolist.AddRange(From s In Me Where (s.HasChanges Or s.IsInserted) Select s.GetDto())
        dtolist.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto()))

        Dim dtoresult As PosCommon.dtoRefAccountingPayCodes()

        Dim es = m_DataManager.EmitterDataService
        If es IsNot Nothing Then
            dtoresult = es.UpdateRefAccountingPayCodess(dtolist.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ds = m_DataManager.DataService
            Try
                dtoresult = ds.UpdateRefAccountingPayCodess(dtolist.ToArray, m_DataManager.UserAuth)
            Finally
                ds.Close()
            End Try
        End If


        ' Returned DTOs are matched to items by DtoGUID, so each item sent must keep its GUID
        ' until this merge.
        Me.MergeDtos(dtoresult)

    End Sub


    Public Sub MergeDtos(ByVal dtoList As dtoRefAccountingPayCodes())
        For Each dto In dtoList
            Dim u = dto
            ' A deleted DTO only drops the matching entry from DeletedItems. Live items are not
            ' searched.
            If u.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(u.DtoGUID)
            Else
                ' A GUID with no matching item appends a new item, built without defaults, and
                ' fills it from the DTO.
                Me.GetMatchingOrNewMemberByGUID(u.DtoGUID).LoadDataFromDto(dto)
            End If
        Next

    End Sub

    Public Overloads Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As RefAccountingPayCodes
        Dim foundObj As RefAccountingPayCodes = Nothing
        Dim res = From s In Me Where s.DtoGUID = g Select s
        ' res is a query and is never Nothing. Count runs it once and res(0) runs it again, so
        ' only the first of any duplicate GUIDs is used.
        If res IsNot Nothing AndAlso res.Count > 0 Then
            foundObj = res(0) 'return first item in list whether there are 1 or more
        Else
            foundObj = NewRefAccountingPayCodes(False)
        End If
        Return foundObj
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' The loop walks backwards and stops at the first hit, so only the last entry with that
        ' GUID is removed.
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    Public Function GetClone() As PosBeData.RefAccountingPayCodesCollection
        ' The clone gets a fresh Query helper and the default OrderbyField, and DeletedItems are
        ' not copied over.
        Dim retobj As New PosBeData.RefAccountingPayCodesCollection(m_DataManager)
        For Each dbo In Me
            retobj.Add(dbo.GetClone)
        Next
        Return retobj
    End Function

    'add list specific commands here
    'add commands to set query defaults (ie PCards get by cardnumber method to set do a clearquery, then set fields in the query object whatever search fields make sense for the object
    '


End Class 'RefAccountingPayCodesCollection
