' Mirrors the InventoryIn collection for InventoryLocation objects: it loads dtoInventoryLocation
' records by query or by Id, tracks local edits and deletions, and sends them back in one batch.
' The data path again prefers the DataManager's EmitterDataService and otherwise uses a fresh
' PosBeServiceClient for each call. Here, a failed remote call aborts the client and rethrows the
' exception. A successful call closes the client. Returned records are merged by DtoGUID, so
' members keep their identity across saves.
Imports GalriVik
Imports PosCommon

Public Class InventoryLocationCollection
    Inherits BindingListView(Of InventoryLocation)
    ''' <summary>
    ''' Each collection owns its own helper. LoadDataUsingQuery sends only its DataQuery, so callers
    ''' set filters here before loading.
    ''' </summary>
    Private m_QueryHelper As New PosCommon.InventoryLocationQueryHelper()
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    ''' <summary>
    ''' Leaves m_DataManager as Nothing. The loading and Update methods read it, so they need the
    ''' constructor that takes a DataManager.
    ''' </summary>
    Public Sub New()
                
        MyBase.new()
        
    End Sub
    
    Public ReadOnly Property DataManager() As DataManager 
        Get 
            Return m_DataManager 
        End Get
    End Property          

    ''' <summary>
    ''' A row added through the binding add-new hook gets a fresh GUID and defaults, the same as
    ''' NewInventoryLocation().
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewInventoryLocation()
    End Function
             
    Public Function NewInventoryLocation() As InventoryLocation
        Return NewInventoryLocation(True)
    End Function

    Public Function NewInventoryLocation(ByVal LoadDefaults As Boolean) As InventoryLocation                                    
        Dim s As New InventoryLocation()
        s.ParentList = Me
        If LoadDefaults = True Then
            s.DtoGUID = System.Guid.NewGuid
            s.LoadDefaults()
        End If
        Add(s)
        Return s
        
    End Function
    
    Public ReadOnly Property Query() As PosCommon.InventoryLocationQueryHelper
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
        Dim dList() As dtoInventoryLocation        

        if ds isNot Nothing Then
            dList = ds.GetInventoryLocations(Query.DataQuery, m_DataManager.UserAuth).ToArray()
        Else        
        
            Dim c As PosBeServiceClient = m_DataManager.DataService
            ' Close is reached only when the call returns normally. On any exception the client is
            ' aborted instead, and Throw rethrows the original exception with its stack, so the
            ' list stays cleared and unfilled.
            Try
                dList = c.GetInventoryLocations(Query.DataQuery, m_DataManager.UserAuth)
                c.Close()
            Catch
                c.Abort()
                Throw
            End Try
        End If
    
            
            ' Members are built with LoadDefaults False, so no GUID or defaults are generated
            ' before LoadDataFromDto fills each one from its record.
            For Each dtoInventoryLocation As dtoInventoryLocation In dList
                NewInventoryLocation(False).LoadDataFromDto(dtoInventoryLocation)    
            Next

    End Sub

    ''' <summary>
    ''' Works like LoadDataUsingQuery but is keyed by Id. Every record in the returned array becomes
    ''' a member, so a detail load can yield several.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)                                
        
        ClearItems()
        Dim ds = m_DataManager.EmitterDataService        
        Dim dList() As dtoInventoryLocation

        if ds isNot Nothing Then
            dList = ds.GetInventoryLocationWithDetails(Id, m_DataManager.UserAuth).ToArray()
        
        Else

        Dim c As PosBeServiceClient = m_DataManager.DataService
        Try
            dList = c.GetInventoryLocationWithDetails(Id, m_DataManager.UserAuth)
            c.Close()
        Catch
            c.Abort()
            Throw
        End Try
        End If

        For Each dtoInventoryLocation As dtoInventoryLocation In dList
            NewInventoryLocation(False).LoadDataFromDto(dtoInventoryLocation)    
        Next

    End Sub

    Public Overrides Sub Update()                        
        Dim Updates As New System.Collections.Generic.List(Of dtoInventoryLocation)
        Updates.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto())        
        Updates.AddRange(From dBo In DeletedItems Select dBo.GetDto())                
        Dim ds = m_DataManager.EmitterDataService
        Dim retList() As dtoInventoryLocation
        If ds isNot Nothing Then
            retList = ds.UpdateInventoryLocations(Updates.ToArray(), m_DataManager.UserAuth).ToArray()        
        Else
            Dim ServiceClient As PosBeServiceClient = m_DataManager.DataService        
            Try
                retList = ServiceClient.UpdateInventoryLocations(Updates.ToArray(), m_DataManager.UserAuth)
                ServiceClient.Close()
            Catch
                ServiceClient.Abort()
                Throw
            End Try
        End If        
        ' The reply is merged rather than reloaded, so members that the reply does not mention
        ' stay as they are.
        MergeDtos(retList)        
    End Sub

    Public Sub MergeDtos(ByVal dtoList As dtoInventoryLocation())        
        For Each dto As dtoInventoryLocation In dtoList
            Dim d = dto
            If d.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(d.DtoGUID)            
            Else
                GetMatchingOrNewMemberByGUID(d.DtoGUID).LoadDataFromDto(dto)

            End If

        Next        
    End Sub

    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As InventoryLocation
        Dim item As InventoryLocation = Nothing
        

        ' Count and q(0) each re-run the query. With duplicate GUIDs, the first member in list
        ' order wins. With no match, a bare member without defaults is appended and then filled by
        ' the caller.
        Dim q = (From s As InventoryLocation In Me Where s.DtoGUID = g Select s)
        If q IsNot Nothing AndAlso q.Count > 0 Then
            item = q(0)
        
        Else
            item = NewInventoryLocation(False)
        End If

        Return item
        
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For ix As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(ix).DtoGUID = g Then
                DeletedItems.RemoveAt(ix)
                Exit For
            End If
        Next
        
    End Sub

    Public Function GetClone() As InventoryLocationCollection
        Dim NewCollection As New InventoryLocationCollection(m_DataManager)
        For Each sx As InventoryLocation In Me
            NewCollection.Add(sx.GetClone())
        Next

        Return NewCollection
    End Function

End Class
