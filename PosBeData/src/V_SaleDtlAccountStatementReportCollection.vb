' Holds account statement report rows and moves them between this list and a data service. It uses
' the DataManager's EmitterDataService whenever that is set, and falls back to DataService
' otherwise. LoadDataUsingQuery fetches rows through the Query helper, while LoadDataWithDetails
' fetches them by a single Id; both clear the list first. Update posts changed, inserted and
' deleted rows, then hands the service's reply to MergeDtos, which matches rows by DtoGUID. Only
' the DataService client is closed after its call, in a Finally block.
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Class V_SaleDtlAccountStatementReportCollection
    Inherits BindingListView(Of V_SaleDtlAccountStatementReport)
    'you can override default value here
    Private m_QueryHelper As New V_SaleDtlAccountStatementReportQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As PosBeData.DataManager

    Sub New(ByVal dm As PosBeData.DataManager)
        m_DataManager = dm
    End Sub

    Sub New()
        MyBase.New()
    End Sub

    Public ReadOnly Property DataManager() As PosBeData.DataManager
        Get
            Return m_DataManager
        End Get

    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewV_SaleDtlAccountStatementReport()
    End Function

    Public Function NewV_SaleDtlAccountStatementReport() As V_SaleDtlAccountStatementReport
        Return NewV_SaleDtlAccountStatementReport(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults True the row gets a new GUID and default values. With False it gets
    ''' neither, and loading and merging pass False because the dto loaded next supplies them. The
    ''' row is linked to this list and appended in both cases.
    ''' </summary>
    Public Function NewV_SaleDtlAccountStatementReport(ByVal LoadDefaults As Boolean) As V_SaleDtlAccountStatementReport

        Dim xBO As New V_SaleDtlAccountStatementReport
        xBO.ParentList = Me
        If LoadDefaults Then
            xBO.DtoGUID = System.Guid.NewGuid
            xBO.LoadDefaults()
        End If
        Me.Add(xBO)

        Return xBO
    End Function

    Public ReadOnly Property Query As V_SaleDtlAccountStatementReportQueryHelper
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

        Dim dtoList() As PosCommon.dtoV_SaleDtlAccountStatementReport
        Dim EmiClient = Me.m_DataManager.EmitterDataService

        ' The emitter result is turned into an array so both branches fill the same variable; this
        ' client is not closed here, unlike the DataService client below.
        If EmiClient IsNot Nothing Then 'At first try Emitter Db
            dtoList = EmiClient.GetV_SaleDtlAccountStatementReports(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim BeClient = Me.m_DataManager.DataService
            Try
                dtoList = BeClient.GetV_SaleDtlAccountStatementReports(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                BeClient.Close()
            End Try
        End If


        ' Each dto becomes a new row without defaults, so its GUID and values come from the dto.
        For Each dto As PosCommon.dtoV_SaleDtlAccountStatementReport In dtoList
            Me.NewV_SaleDtlAccountStatementReport(False).LoadDataFromDto(dto)
        Next

    End Sub

	''' <summary>
	''' Follows the same flow as LoadDataUsingQuery, but the service selects rows by the given Id
	''' instead of the query filter.
	''' </summary>
	Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)

        Me.ClearItems()

        Dim dtoList() As PosCommon.dtoV_SaleDtlAccountStatementReport
        Dim EmiClient = Me.m_DataManager.EmitterDataService

        If EmiClient IsNot Nothing Then 'At first try Emitter Db
            dtoList = EmiClient.GetV_SaleDtlAccountStatementReportWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim BeClient = Me.m_DataManager.DataService
            Try
                dtoList = BeClient.GetV_SaleDtlAccountStatementReportWithDetails(Id, m_DataManager.UserAuth)
            Finally
                BeClient.Close()
            End Try
        End If

        For Each dto As PosCommon.dtoV_SaleDtlAccountStatementReport In dtoList
            Me.NewV_SaleDtlAccountStatementReport(False).LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoV_SaleDtlAccountStatementReport)

        ' Changed or inserted rows and the rows in DeletedItems go to the service in one array;
        ' unchanged rows are not sent.
        dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto())

        Dim dtos() As PosCommon.dtoV_SaleDtlAccountStatementReport
        Dim EmiClient = Me.m_DataManager.EmitterDataService

        ' The same emitter-first choice as loading applies, so with an emitter set the DataService
        ' is not contacted at all.
        If EmiClient IsNot Nothing Then 'At first try Emitter Db
            dtos = EmiClient.UpdateV_SaleDtlAccountStatementReports(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim BeClient = Me.m_DataManager.DataService
            Try
                dtos = BeClient.UpdateV_SaleDtlAccountStatementReports(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                BeClient.Close()
            End Try
        End If


        MergeDtos(dtos)
    End Sub

    ''' <summary>
    ''' A dto flagged deleted only removes the matching entry from DeletedItems. Others update the
    ''' row with the same DtoGUID, or are appended as new rows when no row matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_SaleDtlAccountStatementReport)
        For Each dto As PosCommon.dtoV_SaleDtlAccountStatementReport In dtoList
            With dto
                If .IsDeleted Then
                    'remove deleted members from list
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_SaleDtlAccountStatementReport
        Dim retObj As V_SaleDtlAccountStatementReport = Nothing
        ' If several rows share the GUID, the first in list order is returned.
        Dim v = (From s In Me Where s.DtoGUID = g Select s)
        If Not v Is Nothing AndAlso v.count > 0 Then
            retObj = v(0)
        Else
            retObj = NewV_SaleDtlAccountStatementReport(False) 'create, but do not add loadefaults values
        End If
        Return retObj
    End Function

    ''' <summary>
    ''' Scans from the end and stops at the first match, so at most one deleted entry is removed per
    ''' call.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        'Must iterate backward thru the list because removing items causes following items position to change
        For I As Integer = Me.DeletedItems.Count - 1 To 0 Step (-1)
            If Me.DeletedItems(I).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(I)
                Exit For 'DtoGUID should be a unique member
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rows are copied through their own GetClone into a new collection on the same DataManager;
    ''' query settings are not copied.
    ''' </summary>
    Public Function GetClone() As V_SaleDtlAccountStatementReportCollection
        Dim retColl As New V_SaleDtlAccountStatementReportCollection(Me.m_DataManager)

        For Each xObj As V_SaleDtlAccountStatementReport In Me
            retColl.Add(xObj.GetClone)
        Next

        Return retColl
    End Function

End Class
