''' <summary>
''' Keeps a bindable list of RefZone items in step with a service, which exchanges them as
''' dtoRefZone arrays. Each load, and Update, uses the manager's EmitterDataService when one is
''' present and otherwise falls back to DataService, which is closed in a Finally block. Loads clear
''' the list and rebuild it from the dtos returned. Update sends changed, inserted and deleted items
''' in one batch, then merges the returned dtos back by DtoGUID. Items created for editing get a
''' fresh GUID and defaults, while those filled from dtos do not.
''' </summary>
Public Class RefZoneCollection
  Inherits GalriVik.BindingListView(Of RefZone)


  Private m_QueryHelper As New PosCommon.RefZoneQueryHelper
  ''' <summary>
  ''' Starts as "Name_TX" rather than empty.
  ''' </summary>
  Private m_OrderByField As String = "Name_TX"
  Private m_DataManager As DataManager
  Public Sub New(dm As DataManager)
    ' Loads and updates read both services and UserAuth from this manager, so the empty
    ' constructor leaves them unusable.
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
  ''' Create a new RefZone object and add it to the collection.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return Me.NewRefZone()
  End Function

  ''' <summary>
  ''' Create a new RefZone object and add it to the collection.
  ''' </summary>
  Public Function NewRefZone() As RefZone
    Return Me.NewRefZone(True)
  End Function

  ''' <summary>
  ''' Create a new RefZone object and add it to the collection.
  ''' </summary>
  ''' <param name="LoadDefaults">Determines whether to call LoadDefaults</param>
  Public Function NewRefZone(ByVal LoadDefaults As Boolean) As RefZone

    Dim r As RefZone = New RefZone()
    r.ParentList = Me

    ' False is passed for dto-filled items so LoadDataFromDto, not defaults, sets their GUID and
    ' values.
    If LoadDefaults Then
      'Set guid here as used in reference type load
      r.DtoGUID = Guid.NewGuid
      r.LoadDefaults()
    End If
    Me.Add(r)

    Return r

  End Function

  Public ReadOnly Property Query() As PosCommon.RefZoneQueryHelper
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
    ' The emitter service wins whenever it exists; only the DataService fallback gets a Close
    ' call.
    Dim Service As EmitterDataService = Me.m_DataManager.EmitterDataService

    Dim dtoList As PosCommon.dtoRefZone()
    If Service IsNot Nothing Then
      ' The emitter's result is copied into an array so both branches yield the same dtoRefZone()
      ' type.
      dtoList = Service.GetRefZones(Query.DataQuery, m_DataManager.UserAuth).ToArray
    Else
      Dim posBeService = Me.m_DataManager.DataService
      Try
          dtoList = posBeService.GetRefZones(Query.DataQuery, m_DataManager.UserAuth)
      Finally
          posBeService.Close()
      End Try
    End If
    For Each dto In dtoList
      Me.NewRefZone(False).LoadDataFromDto(dto)
    Next
  End Sub

  Public Overrides Sub LoadDataWithDetails(Id As Decimal)
    Me.ClearItems()
    Dim Service As EmitterDataService = Me.m_DataManager.EmitterDataService

    Dim dtoList As PosCommon.dtoRefZone()
    If Service IsNot Nothing Then
      ' CInt rounds the Decimal id to the nearest integer, halves to even: 2.5 gives 2 and 3.5
      ' gives 4; values beyond Int32 range throw OverflowException.
      dtoList = Service.GetRefZoneWithDetails(CInt(Id), m_DataManager.UserAuth).ToArray
    Else
      Dim posBeService = Me.m_DataManager.DataService
      Try
          dtoList = posBeService.GetRefZoneWithDetails(CInt(Id), m_DataManager.UserAuth)
      Finally
          posBeService.Close()
      End Try
    End If
    For Each dto In dtoList
      Me.NewRefZone(False).LoadDataFromDto(dto)
    Next
  End Sub

  Public Overrides Sub Update()

    Dim UpdateList As New List(Of PosCommon.dtoRefZone)
    ' Edited and new items plus every pending deletion go out together; three edits and one
    ' deletion send four dtos.
    UpdateList.AddRange(From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto)
    UpdateList.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)

    Dim Service As EmitterDataService = Me.m_DataManager.EmitterDataService

    Dim updatedDtos As PosCommon.dtoRefZone()
    If Service IsNot Nothing Then
      updatedDtos = Service.UpdateRefZones(UpdateList.ToArray, m_DataManager.UserAuth).ToArray
    Else
      Dim PosBeService = Me.m_DataManager.DataService
      Try
          updatedDtos = PosBeService.UpdateRefZones(UpdateList.ToArray, m_DataManager.UserAuth)
      Finally
          PosBeService.Close()
      End Try
    End If
    ' Returned dtos are merged the same way whichever service answered.
    Me.MergeDtos(updatedDtos)
  End Sub
  Public Sub MergeDtos(dtoList As PosCommon.dtoRefZone())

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
  Public Function GetMatchingOrNewMemberByGUID(g As Guid) As RefZone

    Dim r As RefZone = Nothing
    Dim q = From s In Me Where s.DtoGUID = g Select s
    If q IsNot Nothing AndAlso q.Count > 0 Then
      r = q(0)
    Else
      r = Me.NewRefZone(False)
    End If
    Return r
  End Function
  Private Sub RemoveDeletedItemFromCollectionByGUID(g As Guid)

    ' Scans from the end and removes only the last-added entry with this GUID, then stops.
    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Exit Sub
      End If
    Next

  End Sub

  Public Function GetClone() As RefZoneCollection

    ' The clone reuses the DataManager and copies items through their GetClone, while query
    ' criteria, the order field and deleted items start fresh.
    Dim r As New RefZoneCollection(m_DataManager)
    For Each dbo In Me
      r.Add(dbo.GetClone)
    Next
    Return r
  End Function

End Class
