' Lists a register balance's non-card payments for binding. It loads them by query through
' whichever data service the DataManager exposes, or merges DTOs keyed by GUID. All creation paths
' go through NewRegBalNonCardPymt, which sets ParentList before adding the row. With a RegBal
' parent and no own manager, the service is reached through that RegBal's list.
Imports System.ComponentModel
Imports GalriVik
Imports Emitter
Imports PosCommon

Public Class RegBalNonCardPymtCollection
  Inherits BindingListView(Of RegBalNonCardPymt)

  Private m_QueryHelper As New RegBalNonCardPymtQueryHelper
  ''' <summary>
  ''' Defaults to the name field. Nothing else in this list reads it.
  ''' </summary>
  Private m_OrderByField As String = "Name_TX"

  Private m_DataManager As DataManager
  Private m_ParentRegBal As RegBal

#Region "Constructors"

  Public Sub New(ByVal dm As DataManager)
    MyBase.New()
    m_DataManager = dm
  End Sub

  Public Sub New(ByVal parentO As RegBal)
    MyBase.New()
    m_ParentRegBal = parentO
  End Sub

  Public Sub New()
    MyBase.New()
  End Sub

#End Region

#Region "Properties"

  ''' <summary>
  ''' The parent path assumes the owning RegBal already sits in a list that has a data manager.
  ''' </summary>
  Public ReadOnly Property DataManager As DataManager
    Get
      If m_DataManager Is Nothing Then
        Return m_ParentRegBal.ParentList.DataManager
      Else
        Return m_DataManager
      End If
    End Get
  End Property
  Protected Overrides Function AddNewCore() As Object
    Return NewRegBalNonCardPymt()
  End Function

  Public Function NewRegBalNonCardPymt() As RegBalNonCardPymt
    Return NewRegBalNonCardPymt(True)
  End Function

  ''' <summary>
  ''' ParentList is assigned before Add, so the row already knows its list during Add. Defaults and
  ''' a new GUID are given only when LoadDefaults is True.
  ''' </summary>
  Public Function NewRegBalNonCardPymt(ByVal LoadDefaults As Boolean) As RegBalNonCardPymt
    Dim dBo As New RegBalNonCardPymt
    dBo.ParentList = Me
    If LoadDefaults Then
      dBo.DtoGUID = Guid.NewGuid
      dBo.LoadDefaults()
    End If

    Me.Add(dBo)
    Return dBo
  End Function

  Public ReadOnly Property Query() As RegBalNonCardPymtQueryHelper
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
  ''' The list is cleared first, so the query result replaces rows rather than adding to them. The
  ''' emitter service's result is copied to an array so both branches feed the same loop.
  ''' </summary>
  Public Overloads Sub LoadDataUsingQuery()

    ClearItems()

    Dim dtos() As dtoRegBalNonCardPymt
    Dim ServiceLayer As EmitterDataService = DataManager.EmitterDataService
    If ServiceLayer IsNot Nothing Then
      dtos = ServiceLayer.GetRegBalNonCardPymts(Query.DataQuery, DataManager.UserAuth).ToArray
    Else
      With DataManager.DataService
        Try
            dtos = .GetRegBalNonCardPymts(Query.DataQuery, DataManager.UserAuth)
        Finally
            .Close()
        End Try
      End With
    End If

    For Each dto As dtoRegBalNonCardPymt In dtos
      NewRegBalNonCardPymt(False).LoadDataFromDto(dto)
    Next

  End Sub
#End Region

#Region "DtoMerge"

  ''' <summary>
  ''' A deleted DTO is only dropped from the pending-deletion list. Any other DTO updates the row
  ''' with the same GUID or creates one.
  ''' </summary>
  Public Sub MergeDtos(ByVal dtoList As dtoRegBalNonCardPymt())

    For Each Dto As dtoRegBalNonCardPymt In dtoList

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
  ''' If nothing matches, the returned item is already in the list but still has no values until the
  ''' caller loads the DTO.
  ''' </summary>
  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RegBalNonCardPymt

    Dim dBo As RegBalNonCardPymt = Nothing
    Dim selected = From s As RegBalNonCardPymt In Me Where s.DtoGUID = g Select s

    If selected IsNot Nothing AndAlso selected.Count > 0 Then
      dBo = selected(0)
    Else
      dBo = NewRegBalNonCardPymt(False)
    End If

    Return dBo

  End Function

  ''' <summary>
  ''' The search runs from the last index and exits on the first hit.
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
