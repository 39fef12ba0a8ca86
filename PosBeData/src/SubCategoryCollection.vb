' Keeps a bindable list of SubCategory objects in step with a data service and can belong to a
' Category. The load, detail-load and Update paths all try EmitterDataService first and fall back
' to DataService, closing DataService in a Finally. Update batches changed, inserted and deleted
' items, then MergeDtos matches the reply to members by DtoGUID. FindOrAddCategoryByName reuses
' the Query helper and the load and update paths to return an existing active subcategory or
' create one. When no DataManager is given, the parent category's list supplies it.
Imports Newtonsoft.Json
Public Class SubCategoryCollection
    Inherits GalriVik.BindingListView(Of SubCategory)

    Private m_QueryHelper As New PosCommon.SubCategoryQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    ''' <summary>
    ''' Set only by the Category constructor; DataManager falls back to it when m_DataManager is
    ''' Nothing.
    ''' </summary>
    Private m_ParentCategory As Category

#Region "Constructors..."
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New(ByVal parentO As Category)
        m_ParentCategory = parentO
    End Sub
    Public Sub New()
    End Sub
#End Region

    ''' <summary>
    ''' A collection built with New(parentO) holds no DataManager of its own, so it borrows the one
    ''' from the list that owns its parent category. Built with the empty constructor, neither field
    ''' is set.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            If m_DataManager Is Nothing Then
                Return m_ParentCategory.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property

#Region "Collection overrides ..."
    Protected Overrides Function AddNewCore() As Object
        Return NewSubCategory()
    End Function

    Public Function NewSubCategory() As SubCategory
        Return NewSubCategory(True)
    End Function
    ''' <summary>
    ''' Creates a member owned by this list and appends it. With LoadDefaults True it gets a fresh
    ''' GUID and defaults. Callers that fill the item from a dto right afterwards pass False.
    ''' </summary>
    Public Function NewSubCategory(ByVal LoadDefaults As Boolean) As SubCategory
        Dim newSc As New SubCategory
        newSc.ParentList = Me
        If LoadDefaults Then
            newSc.DtoGUID = Guid.NewGuid
            newSc.LoadDefaults()
        End If
        Me.Add(newSc)
        Return newSc
    End Function
#End Region

#Region "Query helper methods..."
    Public ReadOnly Property Query() As PosCommon.SubCategoryQueryHelper
        Get
            Return m_QueryHelper
        End Get
    End Property

    Public Property OrderbyField() As String
        Get
            Return m_OrderByField
        End Get
        Set(ByVal value As String)
            m_OrderByField = value
        End Set
    End Property

    ''' <summary>
    ''' ClearItems first, so results replace the list. The emitter path converts its result with
    ''' ToArray and needs no Close. The DataService path closes in Finally even when the call
    ''' throws.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        Dim dtosFromDb As PosCommon.dtoSubCategory()

        With DataManager.EmitterDataService

            If DataManager.EmitterDataService IsNot Nothing Then
                dtosFromDb = .GetSubCategorys(Me.Query.DataQuery, DataManager.UserAuth).ToArray
            Else

                With DataManager.DataService
                    Try
                        dtosFromDb = .GetSubCategorys(Me.Query.DataQuery, DataManager.UserAuth)

                    Finally
                        .Close()
                    End Try
                End With
            End If

            For Each dto As PosCommon.dtoSubCategory In dtosFromDb
                NewSubCategory(False).LoadDataFromDto(dto)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Same flow as LoadDataUsingQuery, but fetches by Id through the WithDetails calls instead of
    ''' the Query filters.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()
        Dim dtosFromDb As PosCommon.dtoSubCategory()

        With DataManager.EmitterDataService

            If DataManager.EmitterDataService IsNot Nothing Then
                dtosFromDb = .GetSubCategoryWithDetails(Id, DataManager.UserAuth).ToArray
            Else

                With DataManager.DataService
                    Try
                        dtosFromDb = .GetSubCategoryWithDetails(Id, DataManager.UserAuth)

                    Finally
                        .Close()
                    End Try
                End With
            End If

            For Each dto As PosCommon.dtoSubCategory In dtosFromDb
                NewSubCategory(False).LoadDataFromDto(dto)
            Next
        End With
    End Sub
#End Region

#Region "Update and merge methods..."
    ''' <summary>
    ''' Only items with HasChanges or IsInserted go out, plus every entry in DeletedItems. The reply
    ''' goes to MergeDtos whichever service answered.
    ''' </summary>
    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoSubCategory)
        dtoList.AddRange( _
            From s In Me
            Where (s.HasChanges Or s.IsInserted)
            Select s.GetDto)
        dtoList.AddRange( _
            From dBo In Me.DeletedItems
            Select dBo.GetDto)
        Dim dtosFromService As PosCommon.dtoSubCategory()

        With DataManager.EmitterDataService

            If DataManager.EmitterDataService IsNot Nothing Then

                dtosFromService = .UpdateSubCategorys(dtoList.ToArray, DataManager.UserAuth).ToArray
            Else

                With DataManager.DataService
                    Try
                        dtosFromService = .UpdateSubCategorys(dtoList.ToArray, DataManager.UserAuth)

                    Finally
                        .Close()
                    End Try
                End With
            End If

            MergeDtos(dtosFromService)
        End With
    End Sub

    ''' <summary>
    ''' A deleted dto only clears its DeletedItems entry. Other dtos refresh the member with the
    ''' same GUID or a newly appended one.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoSubCategory())
        For Each t As PosCommon.dtoSubCategory In dtoList
            With t
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(t)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Returns the first member with a matching DtoGUID, or appends and returns a blank one, so an
    ''' unknown GUID adds a member.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As SubCategory

        Dim scs = From s In Me Where s.DtoGUID = g Select s
        Dim sc As SubCategory = Nothing

        If scs IsNot Nothing AndAlso scs.Count > 0 Then
            sc = scs(0)
        Else
            sc = NewSubCategory(False)
        End If

        Return sc

    End Function

    ''' <summary>
    ''' Runs backwards so RemoveAt does not shift unvisited indexes, and removes only the first
    ''' entry with the GUID.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        'It is not necessary to remove the deleted items from the collection,
        'but in my experience it is better if you do.

        'Iterate through the BindingList onject
        For i = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems.Item(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub
#End Region

#Region "Clone method..."

    ''' <summary>
    ''' Copies m_ParentCategory as well, so the clone's DataManager fallback still works when
    ''' m_DataManager is Nothing.
    ''' </summary>
    Public Function GetClone() As SubCategoryCollection
        Dim clone As New SubCategoryCollection(m_DataManager)
        clone.m_ParentCategory = m_ParentCategory
        For Each bizObject In Me
            clone.Add(bizObject.GetClone)
        Next
        Return clone
    End Function
    ''' <summary>
    ''' Keeps only members whose Category_ID has a value equal to CatId; members with no Category_ID
    ''' are skipped.
    ''' </summary>
    Public Function GetClone(CatId As Decimal) As SubCategoryCollection

        Dim clone As New SubCategoryCollection(m_DataManager)
        clone.m_ParentCategory = m_ParentCategory
        For Each bizObject In Me
            If bizObject.Category_ID.HasValue Then
                If bizObject.Category_ID.Value = CatId Then
                    clone.Add(bizObject.GetClone)
                End If
            End If
        Next
        Return clone
    End Function


#End Region
    ''' <summary>
    ''' Loads matching rows into this list, replacing its contents, and returns the first active
    ''' subcategory with the trimmed name in the given category. If none exists, it creates, saves
    ''' and returns a new one.
    ''' </summary>
    Public Function FindOrAddCategoryByName(ByVal CategoryId As Integer, ByVal Name_Tx As String) As SubCategory
        ' In VB a Nothing string equals String.Empty, so a Nothing name also returns Nothing. A
        ' name of only spaces passes this check and is trimmed before querying.
        If Name_Tx <> String.Empty Then
            Query.Clear() 'reset query and filters
            Query.SetWhere_Name_TX_Equals(Name_Tx.Trim)
            Query.SetWhere_Category_ID_Equals(CategoryId)
            Query.SetWhere_Activ_YN_Equals("Y")
            LoadDataUsingQuery()

            ' Count reflects only the freshly loaded rows, because LoadDataUsingQuery cleared the
            ' list.
            If Count > 0 Then
                Return MyBase.Item(0)
            Else
                ' NewSubCategory with defaults gives the item a GUID, so Update sends it as
                ' inserted and MergeDtos can match the reply back to this same object.
                Dim Newcat As SubCategory = NewSubCategory()
                Newcat.Activ_YN = "Y"
                Newcat.Name_TX = Name_Tx.Trim
                Newcat.Category_ID = CategoryId
                ' Update runs before ReloadDepts so the reload can see the saved record.
                Update()
                DataManager.BoLov.ReloadDepts(True)
                Return Newcat
            End If
        Else
            Return Nothing
        End If
    End Function

End Class
