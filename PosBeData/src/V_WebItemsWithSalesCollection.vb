' Keeps a bindable list of V_WebItemsWithSales rows in step with the DataService of a DataManager.
' LoadDataUsingQuery replaces the contents with the dtos returned for the query helper's
' DataQuery. Update sends the changed, inserted and DeletedItems rows in one call, and MergeDtos
' then folds the returned dtos back in. DtoGUID links a local row to its returned dto: rows made
' by the parameterless NewV_WebItemsWithSales get a fresh GUID, while rows built from dtos are
' filled by LoadDataFromDto. Loading and saving need the DataManager passed to the constructor.
Imports GalriVik
Imports PosCommon
Imports PosCommon.ApiDtos

Public Class V_WebItemsWithSalesCollection 
    Inherits BindingListView(Of V_WebItemsWithSales)

Private m_QueryHelper As New V_WebItemsWithSalesQueryHelper
Private m_OrderByField As String = ""

Private m_DataManager as DataManager 

''' <summary>
''' Supplies the DataService and the UserAuth passed on each load and save call.
''' </summary>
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


''' <summary>
''' Routes the list's add-new path through the parameterless factory, so rows added this way get a
''' fresh DtoGUID and their defaults.
''' </summary>
Protected Overrides Function AddNewCore() As Object
    Return NewV_WebItemsWithSales()
    
End Function

Public Function NewV_WebItemsWithSales(ByVal LoadDefaults As Boolean) As V_WebItemsWithSales
    Dim n As New V_WebItemsWithSales
    n.ParentList = Me

    If LoadDefaults Then
        n.DtoGUID = Guid.NewGuid
        n.loadDefaults 
    End If
    Me.Add(n)

    Return n
End Function

Public Function NewV_WebItemsWithSales() As V_WebItemsWithSales

    Return NewV_WebItemsWithSales(True)
End Function


Public ReadOnly Property Query as V_WebItemsWithSalesQueryHelper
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
''' Clears before fetching, so a failed call leaves the list empty; Close runs in Finally even when
''' the call throws.
''' </summary>
Public Sub LoadDataUsingQuery()
    MyBase.Clear 

    Dim dtos() As PosCommon.dtoV_WebItemsWithSales = Nothing
    With m_DataManager.DataService
        Try
            dtos = .GetV_WebItemsWithSaless(query.DataQuery, m_DataManager.UserAuth)
        Finally
            .Close()
        End Try
        For Each dto In dtos
            NewV_WebItemsWithSales(False).LoadDataFromDto(dto)
        Next 
    End With 

    
End Sub 

Public Overrides Sub Update()

    Dim dtoList As New List(Of dtoV_WebItemsWithSales)
     
    dtoList.AddRange(Me.Where(Function(s) s.HasChanges or s.IsInserted).
        Select(Function(s) s.GetDto))

    dtoList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))

    Dim returnDtos As PosCommon.dtoV_WebItemsWithSales() = Nothing
    With m_DataManager.DataService
        Try
            returnDtos = .UpdateV_WebItemsWithSaless(dtoList.ToArray(), m_DataManager.UserAuth)
        Finally
            .Close()
        End Try
        MergeDtos(returnDtos)
    End  With 
End Sub 


Public Sub MergeDtos(dtoList() As dtoV_WebItemsWithSales)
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


     
''' <summary>
''' Matching is by DtoGUID, and the first match wins; with no match, a row without defaults is
''' appended. For example, a returned dto whose GUID no local row holds becomes a new member, while
''' one carrying the GUID of a row just made by NewV_WebItemsWithSales() reloads that same row.
''' </summary>
Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_WebItemsWithSales
    Dim member As V_WebItemsWithSales = Nothing
    Dim query = From s In Me Where s.DtoGUID = g Select s

    If query IsNot Nothing AndAlso query.Count > 0 Then
        member = query(0)
    Else
        member =  NewV_WebItemsWithSales(False)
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


Public Function GetClone() As V_WebItemsWithSalesCollection

    Dim clone As New V_WebItemsWithSalesCollection(m_DataManager)
    
    For Each item As V_WebItemsWithSales In Me 
        clone.Add(item.GetClone)
    Next 

    Return clone
End Function


End Class 
