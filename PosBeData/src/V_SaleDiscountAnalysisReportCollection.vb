' Holds discount analysis report rows read from the back-end data service and sends their changes
' back to it. LoadDataUsingQuery replaces the list with rows matching the Query helper. Update
' posts changed, inserted and deleted rows, then MergeDtos folds the service's reply back in,
' matching rows by DtoGUID. Each service client is closed in a Finally block even when the call
' throws. Every service call goes through the DataManager given to the constructor.
Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Class V_SaleDiscountAnalysisReportCollection
    Inherits BindingListView(Of V_SaleDiscountAnalysisReport)
    'you can override default value here
    Private m_QueryHelper As New V_SaleDiscountAnalysisReportQueryHelper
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
        Return NewV_SaleDiscountAnalysisReport()
    End Function

    Public Function NewV_SaleDiscountAnalysisReport() As V_SaleDiscountAnalysisReport
        Return NewV_SaleDiscountAnalysisReport(True)
    End Function

    ''' <summary>
    ''' With LoadDefaults True the row gets a fresh GUID and default values. With False both are
    ''' skipped, which is how loading and merging create rows whose GUID then comes from a dto.
    ''' Either way the row is linked to this list and appended.
    ''' </summary>
    Public Function NewV_SaleDiscountAnalysisReport(ByVal LoadDefaults As Boolean) As V_SaleDiscountAnalysisReport

        Dim xBO As New V_SaleDiscountAnalysisReport
        xBO.ParentList = Me
        If LoadDefaults Then
            xBO.DtoGUID = System.Guid.NewGuid
            xBO.LoadDefaults()
        End If
        Me.Add(xBO)

        Return xBO
    End Function

    Public ReadOnly Property Query As V_SaleDiscountAnalysisReportQueryHelper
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
        ' Cleared first so that a reload replaces earlier rows instead of adding to them.
        Me.ClearItems()

        Dim BeClient = Me.m_DataManager.DataService
        Dim dtoList As PosCommon.dtoV_SaleDiscountAnalysisReport() = Nothing
        Try
            ' If this throws, Close still runs and the exception leaves the list empty, since it
            ' was already cleared.
            dtoList = BeClient.GetV_SaleDiscountAnalysisReports(Me.Query.DataQuery, m_DataManager.UserAuth)
        Finally
            BeClient.Close()
        End Try

        For Each dto As PosCommon.dtoV_SaleDiscountAnalysisReport In dtoList
            Me.NewV_SaleDiscountAnalysisReport(False).LoadDataFromDto(dto)
        Next

    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoV_SaleDiscountAnalysisReport)

        ' Changed or inserted rows and the rows in DeletedItems go to the service in one array;
        ' unchanged rows are not sent.
        dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        dtoList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto())

        Dim BeClient = Me.m_DataManager.DataService
        Dim dtos() As PosCommon.dtoV_SaleDiscountAnalysisReport = Nothing
        Try
            dtos = BeClient.UpdateV_SaleDiscountAnalysisReports(dtoList.ToArray, m_DataManager.UserAuth)
        Finally
            BeClient.Close()
        End Try


        MergeDtos(dtos)
    End Sub

    ''' <summary>
    ''' A dto flagged deleted only drops the matching entry from DeletedItems. Any other dto updates
    ''' the row with the same DtoGUID, or becomes a new row at the end if none matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_SaleDiscountAnalysisReport)
        For Each dto As PosCommon.dtoV_SaleDiscountAnalysisReport In dtoList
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

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_SaleDiscountAnalysisReport
        Dim retObj As V_SaleDiscountAnalysisReport = Nothing
        Dim v = (From s In Me Where s.DtoGUID = g Select s)
        If Not v Is Nothing AndAlso v.count > 0 Then
            retObj = v(0)
        Else
            retObj = NewV_SaleDiscountAnalysisReport(False) 'create, but do not add loadefaults values
        End If
        Return retObj
    End Function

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
    ''' Each row is copied through its own GetClone into a new collection bound to the same
    ''' DataManager; the query helper and OrderbyField are not carried over.
    ''' </summary>
    Public Function GetClone() As V_SaleDiscountAnalysisReportCollection
        Dim retColl As New V_SaleDiscountAnalysisReportCollection(Me.m_DataManager)

        For Each xObj As V_SaleDiscountAnalysisReport In Me
            retColl.Add(xObj.GetClone)
        Next

        Return retColl
    End Function

End Class
