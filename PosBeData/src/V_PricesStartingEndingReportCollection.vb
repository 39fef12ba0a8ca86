' Holds a bindable list of V_PricesStartingEndingReport members that can be loaded by query and
' saved back, choosing EmitterDataService when the DataManager has one and the PosBeServiceClient
' otherwise. Loading clears the list and rebuilds it from the returned DTOs through the factory
' method. Update gathers changed, inserted and deleted members, sends them in one call and merges
' the reply by DtoGUID. Members created with defaults get a new GUID, which is what lets the merge
' find them again.
Imports GalriVik
Imports System.Collections.ObjectModel
Imports System.Collections.Generic
Imports System.Linq
Imports System.Runtime.CompilerServices

Public Class V_PricesStartingEndingReportCollection
Inherits BindingListView(Of V_PricesStartingEndingReport)
    
    
    'Properties
    Dim m_QueryHelper As New PosCommon.V_PricesStartingEndingReportQueryHelper
    Dim m_OrderByField As String = ""
    Dim m_DataManager As DataManager
    
    'Constructors
    Sub New(ByVal dm As DataManager)
        
        m_DataManager = dm
    End Sub
    
    Public Sub New()
    End Sub
    
    'Methods
    
    Public ReadOnly Property DataManager As DataManager
        Get
            Return m_DataManager
        End Get
    End Property
    
    ''' <summary>
    ''' Binding-list AddNew goes through the factory with defaults, so each added row gets a GUID,
    ''' its defaults and this list as ParentList.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_PricesStartingEndingReport()
    End Function
    
    Public Function NewV_PricesStartingEndingReport() As V_PricesStartingEndingReport
        Return NewV_PricesStartingEndingReport(True)
    End Function
    
    ''' <summary>
    ''' The False form is used when a DTO will be loaded right away, so no GUID or defaults are set
    ''' before LoadDataFromDto runs.
    ''' </summary>
    Public Function NewV_PricesStartingEndingReport(ByVal LoadDefaults As Boolean) As V_PricesStartingEndingReport
        Dim new_V_PricesStartingEndingReport As New V_PricesStartingEndingReport
        new_V_PricesStartingEndingReport.ParentList = Me
        
        If LoadDefaults = True Then
            new_V_PricesStartingEndingReport.DtoGUID = Guid.NewGuid
            new_V_PricesStartingEndingReport.LoadDefaults()
        End If
        
        Me.Add(new_V_PricesStartingEndingReport)
        Return new_V_PricesStartingEndingReport
    End Function
    
    Public ReadOnly Property Query As PosCommon.V_PricesStartingEndingReportQueryHelper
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
        
        
        Dim eServer As EmitterDataService = m_DataManager.EmitterDataService
        Dim newData() As PosCommon.dtoV_PricesStartingEndingReport
        ' When the emitter is present the client is never opened, so only the else branch needs
        ' the Finally that closes it even if the call throws.
        If eServer IsNot Nothing Then
            newData = eServer.GetV_PricesStartingEndingReports(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim server As PosBeServiceClient = m_DataManager.DataService
            Try
                newData = server.GetV_PricesStartingEndingReports(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                server.Close()
            End Try
        End If
        
        For Each dto As PosCommon.dtoV_PricesStartingEndingReport In newData
            Me.NewV_PricesStartingEndingReport(False).LoadDataFromDto(dto)
        Next
        
    End Sub
    
    Public Overrides Sub Update()
        Dim updatedData As New List(Of PosCommon.dtoV_PricesStartingEndingReport)
        ' Members with neither changes nor the inserted flag are left out; two edited members and
        ' one entry in DeletedItems give three DTOs.
        updatedData.AddRange(From s As V_PricesStartingEndingReport In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        updatedData.AddRange(From dBo As V_PricesStartingEndingReport In Me.DeletedItems Select dBo.GetDto)
        
        Dim eServer As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoV_PricesStartingEndingReport
        If eServer IsNot Nothing Then
            dtoList = eServer.UpdateV_PricesStartingEndingReports(updatedData.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim server As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = server.UpdateV_PricesStartingEndingReports(updatedData.ToArray, m_DataManager.UserAuth)
            Finally
                server.Close()
            End Try
        End If
        ' The reply's GUIDs are matched against the list, so members created with defaults are
        ' found; replies with unknown GUIDs become new members.
        MergeDtos(dtoList)
    End Sub
    
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_PricesStartingEndingReport)
        
        
        For Each dto As PosCommon.dtoV_PricesStartingEndingReport In dtoList
            
            With dto
                If .IsDeleted = True Then
                    'IF DELETED THEN REMOVE FROM COLLECTION
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    'UPDATE THE BUSINESS OBJECT WITH NEW ID / CHANGESTAMP / ETC
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_PricesStartingEndingReport
        
        Dim item As V_PricesStartingEndingReport = Nothing
        
        ' Only the first member with the GUID is taken; with no match a member without defaults is
        ' appended and then filled by the caller's LoadDataFromDto.
        Dim l = From s In Me Where s.DtoGUID = g Select s
        If l IsNot Nothing AndAlso l.Count > 0 Then
            item = l(0)
        Else
            'IF NOT FOUND THEN CREATE NEW
            item = NewV_PricesStartingEndingReport(False)
        End If
        
        Return item
    End Function
    
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        
        ' Walks DeletedItems backwards and stops after removing one entry with the GUID, so
        ' duplicates need repeated calls.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub
    
    Public Function GetClone() As V_PricesStartingEndingReportCollection
        
        ' The copy shares this DataManager, gets its own query helper and holds only live members;
        ' DeletedItems stays behind, so calling Update on the copy sends no deletions.
        Dim newColl As New V_PricesStartingEndingReportCollection(m_DataManager)
        
        'populate with copy of data
        For Each dbo As V_PricesStartingEndingReport In Me
            newColl.Add(dbo.GetClone)
        Next
        
        Return newColl
    End Function
    
    
End Class
