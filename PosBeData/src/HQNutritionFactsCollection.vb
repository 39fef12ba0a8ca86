''' <summary>
''' Keeps an editable, bindable list of HQNutritionFacts items in step with the PosBeService back
''' end. Loads clear the list and rebuild it from DTOs fetched with the current query or an Id.
''' Update sends every changed, inserted and pending-deleted item in one call and merges the
''' returned DTOs back by GUID. The DataManager passed to the constructor supplies both the service
''' client and the user credentials, so it must be set before any load or update.
''' </summary>
Public Class HQNutritionFactsCollection
        Inherits GalriVik.BindingListView(Of HQNutritionFacts)
    Private m_QueryHelper As New PosCommon.HQNutritionFactsQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    ''' <summary>
    ''' Every load, update and clone goes through this DataManager; the parameterless constructor
    ''' leaves it Nothing.
    ''' </summary>
    Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Sub New()
        ' default constructor for databinding
    End Sub
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return Me.m_DataManager
        End Get
    End Property
    ''' <summary>
    ''' Rows created through the binding list's add-new path get a fresh GUID and default values.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewHQNutritionFacts()
    End Function
    Public Function NewHQNutritionFacts() As HQNutritionFacts
        Return NewHQNutritionFacts(True)
    End Function
    ''' <summary>
    ''' Passing False skips the new GUID and defaults, which is how loads and merges create items
    ''' they fill from a DTO straight afterwards; either way the item is linked back to this list
    ''' and appended.
    ''' </summary>
    Public Function NewHQNutritionFacts(ByVal LoadDefaults As Boolean) As HQNutritionFacts
        Dim o As New HQNutritionFacts
        o.ParentList = Me
        If LoadDefaults = True Then
            o.DtoGUID = System.Guid.NewGuid
            o.LoadDefaults()
        End If
        MyBase.Add(o)
        Return o
    End Function
        Public ReadOnly Property Query() As PosCommon.HQNutritionFactsQueryHelper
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
    Public Sub LoadDataUsingQuery()
        Me.ClearItems()
        ' The client is closed in Finally, so it is released even when the call throws; the
        ' exception still propagates and the list stays cleared.
        Dim s As PosBeServiceClient = m_DataManager.DataService
        Dim dtos() As PosCommon.dtoHQNutritionFacts
        Try
            dtos = s.GetHQNutritionFactss( _
      Me.Query.DataQuery, m_DataManager.UserAuth)
        Finally
            s.Close()
        End Try
        ' Each DTO becomes one new item at the end, in the order the service returned them.
        For Each dto In dtos
            NewHQNutritionFacts(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim s As PosBeServiceClient = m_DataManager.DataService
        Dim dtos() As PosCommon.dtoHQNutritionFacts
        Try
            ' Convert.ToInt32 rounds a Decimal to the nearest even integer, so an Id of 2.5 asks
            ' for 2 and 3.5 asks for 4; values outside the Int32 range throw OverflowException
            ' before any call is made.
            dtos = s.GetHQNutritionFactsWithDetails( _
            System.Convert.ToInt32(Id), m_DataManager.UserAuth)
        Finally
            s.Close()
        End Try
        For Each dto In dtos
            NewHQNutritionFacts(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub Update()
        Dim dtos As New List(Of PosCommon.dtoHQNutritionFacts)
        ' Or evaluates both flags on every item, and an item that is both changed and inserted is
        ' still sent once.
        dtos.AddRange((From bo In Me Where bo.HasChanges Or bo.IsInserted Select bo.GetDto))
        dtos.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
        Dim s As PosBeServiceClient = m_DataManager.DataService
        Dim ldtos() As PosCommon.dtoHQNutritionFacts
        Try
            ldtos = s.UpdateHQNutritionFactss(dtos.ToArray, m_DataManager.UserAuth)
        Finally
            s.Close()
        End Try
        ' The service's reply, not the sent list, decides what ends up in the collection.
        MergeDtos(ldtos)
    End Sub
    Public Sub MergeDtos(ByVal dtoList As PosCommon.dtoHQNutritionFacts())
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
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As HQNutritionFacts
        Dim lo As HQNutritionFacts = Nothing
        ' The query is deferred, so it is never Nothing; Count runs it and loc(0) runs it again to
        ' take the first match, so a duplicated GUID resolves to the earliest item.
        Dim loc = (From s In Me Where s.DtoGUID = g Select s)
        If loc IsNot Nothing AndAlso loc.Count > 0 Then
            lo = loc(0)
        Else
            lo = Me.NewHQNutritionFacts(False)
        End If
        Return lo
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i) : Exit For
            End If
        Next
    End Sub

    Public Function GetClone() As HQNutritionFactsCollection
        Dim retcol As New HQNutritionFactsCollection(m_DataManager)
        For Each dbo As HQNutritionFacts In Me
            retcol.Add(dbo.GetClone())
        Next
        Return retcol
    End Function
   End Class
