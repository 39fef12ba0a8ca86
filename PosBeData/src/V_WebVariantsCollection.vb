' Keeps a bindable list of V_WebVariants rows in step with a back end reached through a
' DataManager. It uses the DataManager's EmitterDataService when one is set and otherwise its
' DataService, which is closed in a Finally after each call. LoadDataUsingQuery rebuilds the list
' from the query helper's DataQuery. Update sends one batch of changed, inserted and deleted rows,
' and MergeDtos applies what comes back, keyed on DtoGUID. Rows from NewV_WebVariants() get a
' fresh GUID, so the returned dto lands on the same row instead of creating a duplicate.
Imports GalriVik
Imports PosCommon
Imports PosCommon.ApiDtos

Public Class V_WebVariantsCollection 
    Inherits BindingListView(Of V_WebVariants)

Private m_QueryHelper As New V_WebVariantsQueryHelper
Private m_OrderByField As String = ""

Private m_DataManager as DataManager 

Public Sub New (dm as DataManager)
    m_DataManager = dm
End Sub 

Public Sub New()
    MyBase.New

End Sub

Public ReadOnly Property DataManager as DataManager 
Get 
    Return m_DataManager 
End Get 
End Property 


Protected Overrides Function AddNewCore() As Object
    Return NewV_WebVariants()
    
End Function

Public Function NewV_WebVariants(ByVal LoadDefaults As Boolean) As V_WebVariants
    Dim n As New V_WebVariants
    n.ParentList = Me

    If LoadDefaults Then
        n.DtoGUID = Guid.NewGuid
        n.loadDefaults 
    End If
    Me.Add(n)

    Return n
End Function

Public Function NewV_WebVariants() As V_WebVariants

    Return NewV_WebVariants(True)
End Function


Public ReadOnly Property Query as V_WebVariantsQueryHelper
    Get 
        Return m_QueryHelper
    End Get

End Property

Public Property OrderbyField() as String
    Get
        Return m_OrderByField
    End Get
    Set(value As String)
        m_OrderByField = value
    End Set
End Property


''' <summary>
''' The list is cleared first, so if the service call throws, the list stays empty rather than
''' holding the old rows.
''' </summary>
Public Sub LoadDataUsingQuery()
    MyBase.Clear 

    Dim emitterService = m_DataManager.EmitterDataService
    If emitterService IsNot Nothing Then 
        Dim dtos() = emitterService.GetV_WebVariantss(query.DataQuery, m_DataManager.UserAuth).ToArray
        For Each dto In dtos
            NewV_WebVariants(False).LoadDataFromDto(dto)
        Next 
    Else 
        Dim dtos() As PosCommon.dtoV_WebVariants = Nothing
        With m_DataManager.DataService
            Try
                dtos = .GetV_WebVariantss(query.DataQuery, m_DataManager.UserAuth)
            Finally
                .Close()
            End Try
            For Each dto In dtos
                NewV_WebVariants(False).LoadDataFromDto(dto)
            Next 
        End With
    End If  

    
End Sub 

Public Overrides Sub Update()

    Dim dtoList As New List(Of dtoV_WebVariants)
     
    ' Rows with neither HasChanges nor IsInserted are left out; the DeletedItems are appended
    ' after them, so one batch can carry changed, inserted and deleted rows together.
    dtoList.AddRange(Me.Where(Function(s) s.HasChanges or s.IsInserted).
        Select(Function(s) s.GetDto))

    dtoList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))

    Dim emitterService = m_DataManager.EmitterDataService
    If emitterService IsNot Nothing Then 
        Dim returnDtos = emitterService.UpdateV_WebVariantss(dtoList.ToArray(), m_DataManager.UserAuth).ToArray
        MergeDtos(returnDtos)
    Else 
        Dim returnDtos As PosCommon.dtoV_WebVariants() = Nothing
        With m_DataManager.DataService
            Try
                returnDtos = .UpdateV_WebVariantss(dtoList.ToArray(), m_DataManager.UserAuth)
            Finally
                .Close()
            End Try
            MergeDtos(returnDtos)
        End  With 
    End If 
End Sub 


Public Sub MergeDtos(dtoList() As dtoV_WebVariants)
    For Each dto In dtoList 
        With dto 
            If .IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
            Else 
                GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
            End If 
        End With 
    Next 
End Sub 


     
Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_WebVariants
    Dim member As V_WebVariants = Nothing
    Dim query = From s In Me Where s.DtoGUID = g Select s

    ' Example: returned dtos with GUIDs A and B, where only A matches a row here, reload that row
    ' and append a new row for B; if two rows share A, the first one is used.
    If query IsNot Nothing AndAlso query.Count > 0 Then
        member = query(0)
    Else
        member =  NewV_WebVariants(False)
    End If 
    Return member
End Function 

Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid) 
    For i = DeletedItems.Count - 1 To 0 Step -1
        If DeletedItems.Item(i).DtoGUID = g Then
            DeletedItems.RemoveAt(i)
            Return
        End If 
    Next 
End Sub 


''' <summary>
''' The clone shares this DataManager and holds copies made by each item's GetClone, but gets its
''' own new query helper, an empty OrderbyField and none of the pending DeletedItems.
''' </summary>
Public Function GetClone() As V_WebVariantsCollection

    Dim clone As New V_WebVariantsCollection(m_DataManager)
    
    For Each item As V_WebVariants In Me 
        clone.Add(item.GetClone)
    Next 

    Return clone
End Function


End Class 
