' Keeps the checks of one register balance as a bindable list. Rows come from a data service query
' or from merging DTOs by GUID. Every row, whether added by the binding layer, a load or a merge,
' is made by NewRegBalCheck, which links it back to this list. The data manager comes from the
' constructor or from the parent RegBal's list. NotifyParent passes item changes up to that
' RegBal.
Imports System.ComponentModel
Imports GalriVik
Imports Emitter
Imports PosCommon

Public Class RegBalCheckCollection
  Inherits BindingListView(Of RegBalCheck)

  Private m_QueryHelper As New RegBalCheckQueryHelper
  Private m_OrderByField As String = ""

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
  ''' Without its own data manager this borrows the parent RegBal's list's one. After the
  ''' parameterless constructor both fields are Nothing, so reading this throws.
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
    Return NewRegBalCheck()
  End Function

  Public Function NewRegBalCheck() As RegBalCheck
    Return NewRegBalCheck(True)
  End Function

  ''' <summary>
  ''' True marks a user-made row: it gets a fresh GUID and defaults. Loads and merges pass False,
  ''' because LoadDataFromDto then supplies the GUID and values.
  ''' </summary>
  Public Function NewRegBalCheck(ByVal LoadDefaults As Boolean) As RegBalCheck
    Dim dBo As New RegBalCheck
    dBo.ParentList = Me
    If LoadDefaults Then
      dBo.DtoGUID = Guid.NewGuid
      dBo.LoadDefaults()
    End If

    Me.Add(dBo)
    Return dBo
  End Function

  Public ReadOnly Property Query() As RegBalCheckQueryHelper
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
  Public Overloads Sub LoadDataUsingQuery()

    ClearItems()

    Dim dtos() As dtoRegBalCheck
    ' A non-null EmitterDataService is used first. Otherwise the DataService client is used and
    ' closed in Finally, even if the fetch throws.
    Dim ServiceLayer As EmitterDataService = DataManager.EmitterDataService
    If ServiceLayer IsNot Nothing Then
      dtos = ServiceLayer.GetRegBalChecks(Query.DataQuery, DataManager.UserAuth).ToArray
    Else
      With DataManager.DataService
        Try
            dtos = .GetRegBalChecks(Query.DataQuery, DataManager.UserAuth)
        Finally
            .Close()
        End Try
      End With
    End If

    For Each dto As dtoRegBalCheck In dtos
      NewRegBalCheck(False).LoadDataFromDto(dto)
    Next

  End Sub
#End Region

#Region "DtoMerge"

  Public Sub MergeDtos(ByVal dtoList As dtoRegBalCheck())

    For Each Dto As dtoRegBalCheck In dtoList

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
  ''' Scans linearly on DtoGUID, and the first match wins over duplicates. If nothing matches, a
  ''' blank item is appended for the caller to fill.
  ''' </summary>
  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RegBalCheck

    Dim dBo As RegBalCheck = Nothing
    Dim selected = From s As RegBalCheck In Me Where s.DtoGUID = g Select s

    If selected IsNot Nothing AndAlso selected.Count > 0 Then
      dBo = selected(0)
    Else
      dBo = NewRegBalCheck(False)
    End If

    Return dBo

  End Function

  ''' <summary>
  ''' Walks back from the end and removes at most one pending deletion with this GUID. Rows in the
  ''' main list are not touched.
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

#region "Helpers"

  Public Sub NotifyParent()
    If m_ParentRegBal IsNot Nothing Then
      m_ParentRegBal.NotifyOfCheckChanges()
    End If

  End Sub

#end region


End Class
