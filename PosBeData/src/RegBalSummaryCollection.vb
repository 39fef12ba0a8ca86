' Top-level list of register balance summaries, always owned by a DataManager rather than a parent
' object. It can load rows by query, by id with details, or by id narrowed to one register or one
' user. Update sends changed, inserted and deleted rows in one batch, then feeds the returned DTOs
' to MergeDtos to refresh rows and clear settled deletions. All new rows come from
' NewRegBalSummary.
Imports System.ComponentModel
Imports GalriVik
Imports Emitter
Imports PosCommon

Public Class RegBalSummaryCollection
  Inherits BindingListView(Of RegBalSummary)

  Private m_QueryHelper As New RegBalSummaryQueryHelper
  Private m_OrderByField As String = ""

  Private m_DataManager As DataManager

#Region "Constructors"

  Public Sub New(ByVal dm As DataManager)
    MyBase.New()
    m_DataManager = dm
  End Sub

  Public Sub New()
    MyBase.New()
  End Sub

#End Region

#Region "Properties"

  ''' <summary>
  ''' There is no parent fallback here, so after the parameterless constructor this is Nothing and
  ''' every load or update throws.
  ''' </summary>
  Public ReadOnly Property DataManager As DataManager
    Get
      Return m_DataManager
    End Get
  End Property
  Protected Overrides Function AddNewCore() As Object
    Return NewRegBalSummary()
  End Function

  Public Function NewRegBalSummary() As RegBalSummary
    Return NewRegBalSummary(True)
  End Function

  Public Function NewRegBalSummary(ByVal LoadDefaults As Boolean) As RegBalSummary
    Dim dBo As New RegBalSummary
    dBo.ParentList = Me
    If LoadDefaults Then
      dBo.DtoGUID = Guid.NewGuid
      dBo.LoadDefaults()
    End If

    Me.Add(dBo)
    Return dBo
  End Function

  Public ReadOnly Property Query() As RegBalSummaryQueryHelper
    Get
      Return m_QueryHelper
    End Get
  End Property


  Public Property OrderbyField As String
    Get
      Return m_OrderByField
    End Get
    Set(value As String)
      m_OrderByField = value
    End Set
  End Property
#End Region

#Region "DataLoad"
  ''' <summary>
  ''' This reads m_DataManager directly for the emitter check, but both name the same object.
  ''' </summary>
  Public Overloads Sub LoadDataUsingQuery()

    ClearItems()

    Dim dtos() As dtoRegBalSummary
    Dim ServiceLayer As EmitterDataService = m_DataManager.EmitterDataService
    If ServiceLayer IsNot Nothing Then
      dtos = ServiceLayer.GetRegBalSummarys(Query.DataQuery, DataManager.UserAuth).ToArray
    Else
      With DataManager.DataService
        Try
            dtos = .GetRegBalSummarys(Query.DataQuery, DataManager.UserAuth)
        Finally
            .Close()
        End Try
      End With
    End If

    For Each dto As dtoRegBalSummary In dtos
      NewRegBalSummary(False).LoadDataFromDto(dto)
    Next

  End Sub

  ''' <summary>
  ''' Replaces the current rows with the summary for this id and its details. The emitter service is
  ''' used when present, and the DataService otherwise.
  ''' </summary>
  Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)

    ClearItems()

    Dim dtos() As dtoRegBalSummary
    Dim ServiceLayer As EmitterDataService = m_DataManager.EmitterDataService
    If ServiceLayer IsNot Nothing Then
      dtos = ServiceLayer.GetRegBalSummaryWithDetails(id, DataManager.UserAuth).ToArray
    Else
      With DataManager.DataService
        Try
            dtos = .GetRegBalSummaryWithDetails(id, DataManager.UserAuth)
        Finally
            .Close()
        End Try
      End With
    End If

    For Each dto As dtoRegBalSummary In dtos
      NewRegBalSummary(False).LoadDataFromDto(dto)
    Next

  End Sub

  ''' <summary>
  ''' This only calls the DataService and closes it afterward, even if the call throws. The
  ''' EmitterDataService is not consulted.
  ''' </summary>
  Public Sub LoadDataWithDetailsOneRegNo(ByVal Id As Decimal, ByVal RegNoNr As Integer)

    ClearItems()

    Dim dtos() As dtoRegBalSummary
    With DataManager.DataService
      Try
          dtos = .GetRegBalSummaryWithDetailsOneReg(id, RegNoNr, DataManager.UserAuth)
      Finally
          .Close()
      End Try
    End With

    For Each dto As dtoRegBalSummary In dtos
      NewRegBalSummary(False).LoadDataFromDto(dto)
    Next

  End Sub

  ''' <summary>
  ''' Like the one-register load, this goes only through the DataService, narrowed to a single
  ''' user's data for the given id.
  ''' </summary>
  Public Sub LoadDataWithDetailsOneUser(ByVal Id As Decimal, ByVal UserID As Integer)

    ClearItems()

    Dim dtos() As dtoRegBalSummary
    with DataManager.DataService
      Try
          dtos = .GetRegBalSummaryWithDetailsOneUser(id, UserID, DataManager.UserAuth)
      Finally
          .Close()
      End Try
    End With

    For Each dto As dtoRegBalSummary In dtos
      NewRegBalSummary(False).LoadDataFromDto(dto)
    Next

  End Sub

  ''' <summary>
  ''' Example: with rows A unchanged, B changed and C inserted, plus D in DeletedItems, the batch
  ''' holds B, C and D. A is not sent. The service's reply is then merged by GUID.
  ''' </summary>
  Public Overrides Sub Update()

      Dim dtoList As New List(Of dtoRegBalSummary)
      ' Or does not short-circuit, so both HasChanges and IsInserted are read on every row.
      dtoList.AddRange(From s As RegBalSummary In Me Where s.HasChanges Or s.IsInserted Select s.GetDto)
      dtoList.AddRange(From dBo As RegBalSummary In DeletedItems Select dBo.GetDto)
      Dim ServiceLayer As EmitterDataService = m_DataManager.EmitterDataService
      Dim dtos() As dtoRegBalSummary
      If ServiceLayer IsNot Nothing Then
        dtos = ServiceLayer.UpdateRegBalSummarys(dtoList.ToArray, DataManager.UserAuth).ToArray
      Else
        With DataManager.DataService
          Try
              dtos = .UpdateRegBalSummarys(dtoList.ToArray, DataManager.UserAuth)
          Finally
              .Close()
          End Try
        End With
      End If
      ' The reply is matched to existing rows by GUID. Returned GUIDs that match no row are
      ' appended as new rows.
      MergeDtos(dtos)

  End Sub

#End Region

#Region "DtoMerge"

  ''' <summary>
  ''' Each DTO is handled in turn, so when GUIDs repeat, the last DTO's values end up on the matched
  ''' row.
  ''' </summary>
  Public Sub MergeDtos(ByVal dtoList As dtoRegBalSummary())

    For Each Dto As dtoRegBalSummary In dtoList

      With Dto
        If .IsDeleted Then
          RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
        Else
          Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(Dto)
        End If
      End With
    Next
  End Sub


  ''' <summary>
  ''' Materializes the query twice, once in Count and once by index, and each pass scans the whole
  ''' list.
  ''' </summary>
  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RegBalSummary

    Dim dBo As RegBalSummary = Nothing
    Dim selected = From s As RegBalSummary In Me Where s.DtoGUID = g Select s

    If selected IsNot Nothing AndAlso selected.Count > 0 Then
      dBo = selected(0)
    Else
      dBo = NewRegBalSummary(False)
    End If

    Return dBo

  End Function

  ''' <summary>
  ''' Only entries in DeletedItems are searched. A confirmed deletion is removed there once.
  ''' </summary>
  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    For i As Integer = DeletedItems.Count - 1 To 0 Step -1
      If DeletedItems(i).DtoGUID = g Then
        DeletedItems.RemoveAt(i)
        Exit For
      End If
    Next
  End Sub

#End Region

End Class
