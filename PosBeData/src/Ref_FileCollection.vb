''' <summary>
''' Keeps a bindable list of Ref_File items in step with the data service, which exchanges them as
''' dtoRef_File arrays. Loads clear the list, fetch dtos by query criteria or by id, and append one
''' item per dto. Update batches changed, inserted and deleted items into one service call and
''' merges the returned dtos back by DtoGUID. Every service call is closed in a Finally block, even
''' when it throws.
''' </summary>
Public Class Ref_FileCollection
  Inherits GalriVik.BindingListView(Of Ref_File)


  Private m_QueryHelper As New PosCommon.Ref_FileQueryHelper
  Private m_OrderByField As String = ""
  Private m_DataManager As DataManager
  Public Sub New(dm As DataManager)
    ' Loading and updating go through this manager's DataService and UserAuth, so they need this
    ' constructor.
    m_DataManager = dm
  End Sub
  Public Sub New()
  End Sub

  Public ReadOnly Property DataManager As DataManager
    Get
      Return m_DataManager
    End Get
  End Property

  ''' <summary>
  ''' Create a new Ref_File object and add it to the collection.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return Me.NewRef_File()
  End Function

  ''' <summary>
  ''' Create a new Ref_File object and add it to the collection.
  ''' </summary>
  Public Function NewRef_File() As Ref_File
    Return Me.NewRef_File(True)
  End Function

  ''' <summary>
  ''' Create a new Ref_File object and add it to the collection.
  ''' </summary>
  ''' <param name="LoadDefaults">Determines whether to call LoadDefaults</param>
  Public Function NewRef_File(ByVal LoadDefaults As Boolean) As Ref_File

    Dim r As Ref_File = New Ref_File()
    r.ParentList = Me

    ' Dto-filled items skip the new GUID and defaults, leaving LoadDataFromDto to set their state.
    If LoadDefaults Then
      'Set guid here as used in reference type load
      r.DtoGUID = Guid.NewGuid
      r.LoadDefaults()
    End If
    Me.Add(r)

    Return r

  End Function

  ''' <summary>
  ''' The same helper instance is returned each time; criteria set on it are read as Query.DataQuery
  ''' by LoadDataUsingQuery.
  ''' </summary>
  Public ReadOnly Property Query() As PosCommon.Ref_FileQueryHelper
    Get
      Return Me.m_QueryHelper
    End Get
  End Property
  Public Property OrderbyField() As String
    Get
      Return Me.m_OrderByField
    End Get
    Set(ByVal value As String)
      Me.m_OrderByField = value
    End Set
  End Property

  Public Overloads Sub LoadDataUsingQuery()
    Me.ClearItems()
    Dim Service = Me.m_DataManager.DataService
    Dim dtoList As PosCommon.dtoRef_File() = Nothing
    ' A failing call still closes the service; the exception then leaves before the loop, so the
    ' list stays cleared.
    Try
        dtoList = Service.GetRef_Files(Query.DataQuery, m_DataManager.UserAuth)
    Finally
        Service.Close()
    End Try
    For Each dto In dtoList
      Me.NewRef_File(False).LoadDataFromDto(dto)
    Next
  End Sub

  Public Overrides Sub LoadDataWithDetails(Id As Decimal)
    Me.ClearItems()
    Dim Service = Me.m_DataManager.DataService
    Dim dtoList As PosCommon.dtoRef_File() = Nothing
    Try
        ' CInt rounds halves to even, so an Id of 4.5 fetches 4 and 5.5 fetches 6; ids beyond
        ' Int32 range throw OverflowException.
        dtoList = Service.GetRef_FileWithDetails(CInt(Id), m_DataManager.UserAuth)
    Finally
        Service.Close()
    End Try
    For Each dto In dtoList
      Me.NewRef_File(False).LoadDataFromDto(dto)
    Next
  End Sub

  Public Overrides Sub Update()

    Dim UpdateList As New List(Of PosCommon.dtoRef_File)
    ' One call carries all changes: one edited item plus two deletions send three dtos to
    ' UpdateRef_Files.
    UpdateList.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
    UpdateList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
    Dim Service = Me.m_DataManager.DataService
    Dim updatedDtos As PosCommon.dtoRef_File() = Nothing
    Try
        updatedDtos = Service.UpdateRef_Files(UpdateList.ToArray, m_DataManager.UserAuth)
    Finally
        Service.Close()
    End Try
    Me.MergeDtos(updatedDtos)
  End Sub
  Public Sub MergeDtos(dtoList As PosCommon.dtoRef_File())

    ' A deleted dto clears its pending entry in DeletedItems; any other dto updates the matching
    ' member or adds one.
    For Each dto In dtoList
      With dto
        If .IsDeleted = True Then
          Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
        Else
          Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
        End If
      End With
    Next
  End Sub
  Public Function GetMatchingOrNewMemberByGUID(g As Guid) As Ref_File

    Dim r As Ref_File = Nothing
    Dim q = From s In Me Where s.DtoGUID = g Select s
    ' Only the first match is used; without one, a new member is appended and later filled by the
    ' caller.
    If q IsNot Nothing AndAlso q.Count > 0 Then
      r = q(0)
    Else
      r = Me.NewRef_File(False)
    End If
    Return r
  End Function
  Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)

    ' Walks backward and removes at most one entry, the last-added one with this GUID.
    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Exit Sub
      End If
    Next

  End Sub

  Public Function GetClone() As Ref_FileCollection

    ' Items are cloned one by one into a collection sharing this DataManager; the query helper,
    ' order field and deleted items are not carried over.
    Dim r As New Ref_FileCollection(m_DataManager)
    For Each dbo In Me
      r.Add(dbo.GetClone)
    Next
    Return r
  End Function

End Class
