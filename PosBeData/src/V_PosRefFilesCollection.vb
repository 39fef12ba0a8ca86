' Holds a bindable list of V_PosRefFiles members that is loaded from, and saved back through, the
' PosBeServiceClient taken from the DataManager given at construction. Each load clears the list,
' fetches a DTO array by the query helper's DataQuery or by an Id, and turns every DTO into a
' member through the factory method. Update sends changed, inserted and deleted members in one
' call and passes the reply to MergeDtos, which matches DTOs back to members by DtoGUID. That GUID
' is therefore the key tying each member to its server reply.
Imports GalriVik
Imports System.Collections.ObjectModel
Imports System.Collections.Generic
Imports System.Linq
Imports System.Runtime.CompilerServices

Public Class V_PosRefFilesCollection
Inherits BindingListView(Of V_PosRefFiles)
    
    
    'Properties
    Dim m_QueryHelper As New PosCommon.V_PosRefFilesQueryHelper
    Dim m_OrderByField As String = ""
    ''' <summary>
    ''' Left Nothing by the parameterless constructor, yet both loads and Update read DataService
    ''' and UserAuth from it, so those calls need the DataManager constructor.
    ''' </summary>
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
    
    Protected Overrides Function AddNewCore() As Object
        Return NewV_PosRefFiles()
    End Function
    
    Public Function NewV_PosRefFiles() As V_PosRefFiles
        Return NewV_PosRefFiles(True)
    End Function
    
    ''' <summary>
    ''' With LoadDefaults False no GUID or defaults are set; the load and merge paths use that form
    ''' because LoadDataFromDto fills the member straight after. Either way the member is added to
    ''' this list before it is returned.
    ''' </summary>
    Public Function NewV_PosRefFiles(ByVal LoadDefaults As Boolean) As V_PosRefFiles
        Dim new_V_PosRefFiles As New V_PosRefFiles
        new_V_PosRefFiles.ParentList = Me
        
        If LoadDefaults = True Then
            new_V_PosRefFiles.DtoGUID = Guid.NewGuid
            new_V_PosRefFiles.LoadDefaults()
        End If
        
        Me.Add(new_V_PosRefFiles)
        Return new_V_PosRefFiles
    End Function
    
    Public ReadOnly Property Query As PosCommon.V_PosRefFilesQueryHelper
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
        
        
        Dim server As PosBeServiceClient = m_DataManager.DataService
        Dim newData() As PosCommon.dtoV_PosRefFiles = Nothing
        ' Close sits in Finally so the client is shut even when the call throws; the exception
        ' still propagates, leaving the list empty from the clear above.
        Try
            newData = server.GetV_PosRefFiles(Me.Query.DataQuery, m_DataManager.UserAuth)
        Finally
            server.Close()
        End Try
        
        For Each dto As PosCommon.dtoV_PosRefFiles In newData
            Me.NewV_PosRefFiles(False).LoadDataFromDto(dto)
        Next
        
    End Sub
    
    
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        
        Me.ClearItems()
        
        Dim server As PosBeServiceClient = m_DataManager.DataService
        Dim newData() As PosCommon.dtoV_PosRefFiles = Nothing
        Try
            ' CInt rounds the Decimal to the nearest Integer with halves going to even (12.5 gives
            ' 12, 13.5 gives 14) and throws OverflowException outside the Int32 range.
            newData = server.GetV_PosRefFilesWithDetails(CInt(Id), m_DataManager.UserAuth)
        Finally
            server.Close()
        End Try
        
        For Each dto As PosCommon.dtoV_PosRefFiles In newData
            Me.NewV_PosRefFiles(False).LoadDataFromDto(dto)
        Next
        
    End Sub
    
    Public Overrides Sub Update()
        Dim updatedData As New List(Of PosCommon.dtoV_PosRefFiles)
        ' Unchanged members are skipped: with five members of which two are changed and one is
        ' new, plus one in DeletedItems, four DTOs are sent.
        updatedData.AddRange(From s As V_PosRefFiles In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        updatedData.AddRange(From dBo As V_PosRefFiles In Me.DeletedItems Select dBo.GetDto)
        
        Dim server As PosBeServiceClient = m_DataManager.DataService
        Dim dtoList() As PosCommon.dtoV_PosRefFiles = Nothing
        Try
            dtoList = server.UpdateV_PosRefFiless(updatedData.ToArray, m_DataManager.UserAuth)
        Finally
            server.Close()
        End Try
        ' Only the returned array drives the merge, so a member or deleted entry the reply leaves
        ' out stays as it was.
        MergeDtos(dtoList)
    End Sub
    
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_PosRefFiles)
        
        
        For Each dto As PosCommon.dtoV_PosRefFiles In dtoList
            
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
    
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_PosRefFiles
        
        Dim item As V_PosRefFiles = Nothing
        
        ' Matching is by DtoGUID alone; when several members share a GUID only the first is used,
        ' and when none matches a blank member is appended, so a reply for an unknown GUID grows
        ' the list.
        Dim l = From s In Me Where s.DtoGUID = g Select s
        If l IsNot Nothing AndAlso l.Count > 0 Then
            item = l(0)
        Else
            'IF NOT FOUND THEN CREATE NEW
            item = NewV_PosRefFiles(False)
        End If
        
        Return item
    End Function
    
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub
    
    Public Function GetClone() As V_PosRefFilesCollection
        
        Dim newColl As New V_PosRefFilesCollection(m_DataManager)
        
        'populate with copy of data
        For Each dbo As V_PosRefFiles In Me
            newColl.Add(dbo.GetClone)
        Next
        
        Return newColl
    End Function
    
    
End Class
