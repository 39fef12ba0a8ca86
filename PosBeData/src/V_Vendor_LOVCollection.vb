' Keeps vendor list-of-values objects in a bindable list and syncs them with the backend as DTOs.
' The default order field is Vendor_Name_TX. Loads clear the list and rebuild it with one member
' per returned DTO. Update sends changed, inserted and deleted members and merges the reply by
' DtoGUID. Each call reads m_DataManager directly, using its EmitterDataService when set and
' otherwise a PosBeServiceClient closed in a Finally block.
Imports PosCommon
Imports GalriVik
Imports Newtonsoft.Json.JsonConvert
Imports System.ComponentModel
Public Class V_Vendor_LOVCollection
    Inherits BindingListView(Of V_Vendor_LOV)

    Private m_QueryHelper As V_Vendor_LOVQueryHelper = New V_Vendor_LOVQueryHelper
    Private m_OrderByField As String = "Vendor_Name_TX"
    Private m_DataManager As DataManager
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Returns the field as is. Only the DataManager constructor sets it, so loads and Update
    ''' depend on that constructor having been used.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    ''' <summary>
    ''' Items added through binding get a new GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_Vendor_LOV()
    End Function

    Public Function NewV_Vendor_LOV() As V_Vendor_LOV
        Return NewV_Vendor_LOV(True)
    End Function

    ''' <summary>
    ''' The True path is for user-created rows, and the False path is for members about to be filled
    ''' from a DTO.
    ''' </summary>
    Public Function NewV_Vendor_LOV(ByVal LoadDefaults As Boolean) As V_Vendor_LOV
        Dim dBo As New V_Vendor_LOV()

        dBo.ParentList = Me
        If LoadDefaults Then
            dBo.DtoGUID = Guid.NewGuid
            dBo.LoadDefaults()
        End If
        Me.Add(dBo)
        Return dBo
    End Function

    Public ReadOnly Property Query() As V_Vendor_LOVQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal Value As String)
            m_OrderByField = Value
        End Set
    End Property
    Public Sub LoadDataUsingQuery()

        ' Replaces the current contents with the query results.
        ClearItems()
        Dim dboArray() As dtoV_Vendor_LOV
        If m_DataManager.EmitterDataService IsNot Nothing Then
            dboArray = m_DataManager.EmitterDataService.GetV_Vendor_LOVs(Query.DataQuery, m_DataManager.UserAuth).ToArray
        Else
            Dim dService As PosBeServiceClient = m_DataManager.DataService
            Try
                dboArray = dService.GetV_Vendor_LOVs(Query.DataQuery, m_DataManager.UserAuth)
            Finally
                dService.Close()
            End Try
        End If

        For Each dbo As dtoV_Vendor_LOV In dboArray
            NewV_Vendor_LOV(False).LoadDataFromDto(dbo)
        Next
    End Sub

    ''' <summary>
    ''' Replaces the contents with whatever the backend returns for Id.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        ClearItems()
        Dim dboArray() As dtoV_Vendor_LOV
        If m_DataManager.EmitterDataService IsNot Nothing Then
            dboArray = m_DataManager.EmitterDataService.GetV_Vendor_LOVWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim dService As PosBeServiceClient = m_DataManager.DataService
            Try
                dboArray = dService.GetV_Vendor_LOVWithDetails(Id, m_DataManager.UserAuth)
            Finally
                dService.Close()
            End Try
        End If

        For Each dbo As dtoV_Vendor_LOV In dboArray
            NewV_Vendor_LOV(False).LoadDataFromDto(dbo)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of dtoV_Vendor_LOV)

        dtoList.AddRange((From s In Me
            Where s.HasChanges Or s.IsInserted
            Select s.GetDto()))

        ' Deletions go in the same request as changes, so one round trip saves both.
        dtoList.AddRange((From dBo In DeletedItems Select dBo.GetDto()))

        Dim resultArray() As dtoV_Vendor_LOV
        If m_DataManager.EmitterDataService IsNot Nothing Then
            resultArray = m_DataManager.EmitterDataService.UpdateV_Vendor_LOVs(dtoList.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim dService As PosBeServiceClient = m_DataManager.DataService
            Try
                resultArray = dService.UpdateV_Vendor_LOVs(dtoList.ToArray, m_DataManager.UserAuth)
            Finally
                dService.Close()
            End Try
        End If

        ' The reply is merged back so members reflect the backend's returned state.
        MergeDtos(resultArray)

    End Sub

    ''' <summary>
    ''' A deleted DTO drops its pending entry from DeletedItems. Any other DTO updates the member
    ''' with the same DtoGUID, or appends a new member if none matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As dtoV_Vendor_LOV)

        For Each dbo As dtoV_Vendor_LOV In dtoList

            Select Case True
                Case dbo.IsDeleted
                    RemoveDeletedItemFromCollectionByGUID(dbo.DtoGUID)
                Case Else
                    GetMatchingOrNewMemberByGUID(dbo.DtoGUID).LoadDataFromDto(dbo)
            End Select

        Next

    End Sub

    ''' <summary>
    ''' Example: with members whose GUIDs are A and B, asking for C adds a third, empty member and
    ''' returns it.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_Vendor_LOV
        Dim dbo As V_Vendor_LOV = Nothing
        Dim dboList = (From s In Me
            Where s.DtoGUID = g
            Select s)

        If dboList IsNot Nothing AndAlso dboList.Count > 0 Then
            dbo = dboList.ElementAtOrDefault(0)
        Else
            dbo = NewV_Vendor_LOV(False)
        End If
        Return dbo
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Removes at most one entry, the last one carrying the GUID.
        For i As Integer = DeletedItems.Count - 1 To 0 Step -1
            If DeletedItems(i).DtoGUID = g Then
                DeletedItems.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' The copy shares m_DataManager but starts with a new query helper and the default
    ''' Vendor_Name_TX order field. Each member is cloned into it.
    ''' </summary>
    Public Function GetClone() As V_Vendor_LOVCollection
        Dim c As New V_Vendor_LOVCollection(m_DataManager)
        For Each member As V_Vendor_LOV In Me
            c.Add(member.GetClone())
        Next
        Return c
    End Function

End Class
