' Mirrors the other inventory collections for InventoryOut objects, binding a list of them to the
' back-end service. Loads clear the list and rebuild it from dtoInventoryOut records. Update sends
' pending changes and deletions together and merges the reply by DtoGUID. Remote calls use a
' PosBeServiceClient created per call and closed in Finally. The in-process EmitterDataService is
' used instead whenever the DataManager supplies one.
Imports GalriVik
Imports PosCommon

Public Class InventoryOutCollection
    Inherits BindingListView(Of InventoryOut)
    Private m_QueryHelper As New PosCommon.InventoryOutQueryHelper()
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
                
        MyBase.new()
        
    End Sub
    
    Public ReadOnly Property DataManager() As DataManager 
        Get 
            Return m_DataManager 
        End Get
    End Property          

    Protected Overrides Function AddNewCore() As Object
        Return NewInventoryOut()
    End Function
             
    Public Function NewInventoryOut() As InventoryOut
        Return NewInventoryOut(True)
    End Function

    ''' <summary>
    ''' New members are appended immediately. With True they get a new GUID before LoadDefaults
    ''' runs, so defaults can see their identity.
    ''' </summary>
    Public Function NewInventoryOut(ByVal LoadDefaults As Boolean) As InventoryOut                                    
        Dim s As New InventoryOut()
        s.ParentList = Me
        If LoadDefaults = True Then
            s.DtoGUID = System.Guid.NewGuid
            s.LoadDefaults()
        End If
        Add(s)
        Return s
        
    End Function
    
    Public ReadOnly Property Query() As PosCommon.InventoryOutQueryHelper
        Get 
            Return m_QueryHelper 
        End Get
    End Property
    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set (ByVal Value As String)
            m_OrderByField = Value
        End Set
    End Property 

    Public Sub LoadDataUsingQuery()
        ClearItems()
        Dim ds = m_DataManager.EmitterDataService
        Dim dList() As dtoInventoryOut        

        if ds isNot Nothing Then
            dList = ds.GetInventoryOuts(Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else        
        
            ' Finally closes the client even when GetInventoryOuts throws, and the exception then
            ' propagates, leaving the list empty.
            Dim c As PosBeServiceClient = m_DataManager.DataService
            Try
                dList = c.GetInventoryOuts(Query.DataQuery, m_DataManager.UserAuth)        
            Finally
                c.Close()
            End Try
        End If
    
            
            For Each dtoInventoryOut As dtoInventoryOut In dList
                NewInventoryOut(False).LoadDataFromDto(dtoInventoryOut)    
            Next

    End Sub

    ''' <summary>
    ''' Clears first, so a detail load replaces whatever the list held. Each record returned for Id
    ''' becomes a member.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)                                
        
        ClearItems()
        Dim ds = m_DataManager.EmitterDataService        
        Dim dList() As dtoInventoryOut

        if ds isNot Nothing Then
            dList = ds.GetInventoryOutWithDetails(Id, m_DataManager.UserAuth).ToArray()
        
        Else

        Dim c As PosBeServiceClient = m_DataManager.DataService
        Try
            dList = c.GetInventoryOutWithDetails(Id, m_DataManager.UserAuth)
        Finally
            c.Close()
        End Try
        End If

        For Each dtoInventoryOut As dtoInventoryOut In dList
            NewInventoryOut(False).LoadDataFromDto(dtoInventoryOut)    
        Next

    End Sub

    ''' <summary>
    ''' Deleted members are sent as their own DTOs alongside changed and inserted ones. The service
    ''' tells them apart, and the reply drives MergeDtos.
    ''' </summary>
    Public Overrides Sub Update()                        
        Dim Updates As New System.Collections.Generic.List(Of dtoInventoryOut)
        Updates.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto())        
        Updates.AddRange(From dBo In DeletedItems Select dBo.GetDto())                
        Dim ds = m_DataManager.EmitterDataService
        Dim retList() As dtoInventoryOut
        If ds IsNot Nothing Then
            retList = ds.UpdateInventoryOuts(Updates.ToArray(), m_DataManager.UserAuth).ToArray()        
        Else
            Dim ServiceClient As PosBeServiceClient = m_DataManager.DataService        
            Try
                retList = ServiceClient.UpdateInventoryOuts(Updates.ToArray(), m_DataManager.UserAuth)
            Finally
                ServiceClient.Close()
            End Try
        End If        
        MergeDtos(retList)        
    End Sub

    ''' <summary>
    ''' Example: sending two edited members and one deleted member can return two records with
    ''' IsDeleted False, which reload the matching members, and one record with IsDeleted True,
    ''' which drops that GUID from DeletedItems. A record whose GUID matches no member becomes a new
    ''' member.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoInventoryOut())        
        For Each dto As dtoInventoryOut In dtoList
            Dim d = dto
            If d.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(d.DtoGUID)            
            Else
                GetMatchingOrNewMemberByGUID(d.DtoGUID).LoadDataFromDto(dto)

            End If

        Next        
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As InventoryOut
        Dim item As InventoryOut = Nothing
        

        Dim q = (From s As InventoryOut In Me Where s.DtoGUID = g Select s)
        If q IsNot Nothing AndAlso q.Count > 0 Then
            item = q(0)
        
        Else
            item = NewInventoryOut(False)
        End If

        Return item
        
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Walks backward and removes at most one entry.
        For ix As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(ix).DtoGUID = g Then
                DeletedItems.RemoveAt(ix)
                Exit For
            End If
        Next
        
    End Sub

    ''' <summary>
    ''' Each member is cloned and added with Add, so ParentList is not set here as it is in
    ''' NewInventoryOut. The clone shares this DataManager but starts with its own empty query
    ''' helper, an empty OrderbyField and no deleted items.
    ''' </summary>
    Public Function GetClone() As InventoryOutCollection
        Dim NewCollection As New InventoryOutCollection(m_DataManager)
        For Each sx As InventoryOut In Me
            NewCollection.Add(sx.GetClone())
        Next

        Return NewCollection
    End Function

End Class
