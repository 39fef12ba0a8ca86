' Holds a bindable list of V_Pos_Settings_Manager members, loaded and saved through whichever
' service the DataManager offers. Every load and Update first checks EmitterDataService and uses
' it when present, otherwise it opens the PosBeServiceClient from DataService and closes it
' afterwards. Loaded DTOs become members through the factory method without defaults. Update sends
' changed, inserted and deleted members and hands the reply to MergeDtos, which pairs DTOs with
' members by DtoGUID and clears matching deleted entries.
Imports GalriVik
Imports System.Collections.ObjectModel
Imports System.Collections.Generic
Imports System.Linq
Imports System.Runtime.CompilerServices

Public Class V_Pos_Settings_ManagerCollection
Inherits BindingListView(Of V_Pos_Settings_Manager)
    
    
    'Properties
    Dim m_QueryHelper As New PosCommon.V_Pos_Settings_ManagerQueryHelper
    Dim m_OrderByField As String = ""
    ''' <summary>
    ''' Set only by the DataManager constructor; the load and Update methods read it without a
    ''' check, so a list made with the parameterless constructor cannot load or save.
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
    
    ''' <summary>
    ''' AddNew requests from the binding list go through the factory with defaults, so such rows get
    ''' a fresh DtoGUID that later lets MergeDtos find them.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_Pos_Settings_Manager()
    End Function
    
    Public Function NewV_Pos_Settings_Manager() As V_Pos_Settings_Manager
        Return NewV_Pos_Settings_Manager(True)
    End Function
    
    Public Function NewV_Pos_Settings_Manager(ByVal LoadDefaults As Boolean) As V_Pos_Settings_Manager
        Dim new_V_Pos_Settings_Manager As New V_Pos_Settings_Manager
        new_V_Pos_Settings_Manager.ParentList = Me
        
        If LoadDefaults = True Then
            new_V_Pos_Settings_Manager.DtoGUID = Guid.NewGuid
            new_V_Pos_Settings_Manager.LoadDefaults()
        End If
        
        Me.Add(new_V_Pos_Settings_Manager)
        Return new_V_Pos_Settings_Manager
    End Function
    
    Public ReadOnly Property Query As PosCommon.V_Pos_Settings_ManagerQueryHelper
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
        Dim newData() As PosCommon.dtoV_Pos_Settings_Manager
        ' The emitter result is turned into an array with ToArray so both branches fill the same
        ' array variable; only the client branch is closed afterwards.
        If eServer IsNot Nothing Then
            newData = eServer.GetV_Pos_Settings_Managers(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim server As PosBeServiceClient = m_DataManager.DataService
            Try
                newData = server.GetV_Pos_Settings_Managers(Me.Query.DataQuery, m_DataManager.UserAuth)
            Finally
                server.Close()
            End Try
        End If
        
        For Each dto As PosCommon.dtoV_Pos_Settings_Manager In newData
            Me.NewV_Pos_Settings_Manager(False).LoadDataFromDto(dto)
        Next
        
    End Sub
    
    
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        
        Me.ClearItems()
        
        
        Dim eServer As EmitterDataService = m_DataManager.EmitterDataService
        Dim newData() As PosCommon.dtoV_Pos_Settings_Manager
        If eServer IsNot Nothing Then
            ' Here the Decimal Id is passed unchanged, while the client branch below converts it
            ' with CInt, which rounds halves to even (7.5 gives 8) and throws beyond the Int32
            ' range.
            newData = eServer.GetV_Pos_Settings_ManagerWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim server As PosBeServiceClient = m_DataManager.DataService
            Try
                newData = server.GetV_Pos_Settings_ManagerWithDetails(CInt(Id), m_DataManager.UserAuth)
            Finally
                server.Close()
            End Try
        End If
        
        For Each dto As PosCommon.dtoV_Pos_Settings_Manager In newData
            Me.NewV_Pos_Settings_Manager(False).LoadDataFromDto(dto)
        Next
        
    End Sub
    
    Public Overrides Sub Update()
        Dim updatedData As New List(Of PosCommon.dtoV_Pos_Settings_Manager)
        ' New members count as well as edited ones, then every entry in DeletedItems follows;
        ' three edited, one inserted and two deleted members give six DTOs.
        updatedData.AddRange(From s As V_Pos_Settings_Manager In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
        updatedData.AddRange(From dBo As V_Pos_Settings_Manager In Me.DeletedItems Select dBo.GetDto)
        
        Dim eServer As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList() As PosCommon.dtoV_Pos_Settings_Manager
        If eServer IsNot Nothing Then
            dtoList = eServer.UpdateV_Pos_Settings_Managers(updatedData.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim server As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = server.UpdateV_Pos_Settings_Managers(updatedData.ToArray, m_DataManager.UserAuth)
            Finally
                server.Close()
            End Try
        End If
        ' Reached only when the service call returns; a throw in either branch skips the merge and
        ' leaves every member and deleted entry as it was.
        MergeDtos(dtoList)
    End Sub
    
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_Pos_Settings_Manager)
        
        
        For Each dto As PosCommon.dtoV_Pos_Settings_Manager In dtoList
            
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
    
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_Pos_Settings_Manager
        
        Dim item As V_Pos_Settings_Manager = Nothing
        
        Dim l = From s In Me Where s.DtoGUID = g Select s
        If l IsNot Nothing AndAlso l.Count > 0 Then
            item = l(0)
        Else
            'IF NOT FOUND THEN CREATE NEW
            item = NewV_Pos_Settings_Manager(False)
        End If
        
        Return item
    End Function
    
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        
        ' Scanning from the end and leaving at the first hit removes at most one entry per call; a
        ' GUID not in DeletedItems changes nothing.
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub
    
    Public Function GetClone() As V_Pos_Settings_ManagerCollection
        
        ' The copy shares this DataManager but gets a fresh query helper and order field;
        ' DeletedItems is not copied, and members are added with Add rather than the factory, so
        ' no GUIDs or defaults are made.
        Dim newColl As New V_Pos_Settings_ManagerCollection(m_DataManager)
        
        'populate with copy of data
        For Each dbo As V_Pos_Settings_Manager In Me
            newColl.Add(dbo.GetClone)
        Next
        
        Return newColl
    End Function
    
    
End Class
