' Holds the register balances under one summary as a bindable list, filled from a query or by
' merging service DTOs matched on GUID. Each new row is built by NewRegBal, so it always has this
' list as its ParentList. The data manager is given directly or borrowed from the owning
' RegBalSummary's list. Child check and payment lists reach the service through this lookup.
Imports System.ComponentModel
Imports GalriVik
Imports Emitter
Imports PosCommon

Public Class RegBalCollection
  Inherits BindingListView(Of RegBal)

  Private m_QueryHelper As New RegBalQueryHelper
  ''' <summary>
  ''' Defaults to the register number field. Setting the property only stores the new name.
  ''' </summary>
  Private m_OrderByField As String = "Reg_No_NR"

  Private m_DataManager As DataManager
  Private m_ParentRegBalSummary As RegBalSummary

#Region "Constructors"

  Public Sub New(ByVal dm As DataManager)
    MyBase.New()
    m_DataManager = dm
  End Sub

  Public Sub New(ByVal parentO As RegBalSummary)
    MyBase.New()
    m_ParentRegBalSummary = parentO
  End Sub

  Public Sub New()
    MyBase.New()
  End Sub

#End Region

#Region "Properties"

  ''' <summary>
  ''' A list owned by a RegBalSummary gets its data manager from that summary's parent list. With no
  ''' owner and no manager, this getter throws.
  ''' </summary>
  Public ReadOnly Property DataManager As DataManager
    Get
      If m_DataManager Is Nothing Then
        Return m_ParentRegBalSummary.ParentList.DataManager
      Else
        Return m_DataManager
      End If
    End Get
  End Property
  Protected Overrides Function AddNewCore() As Object
    Return NewRegBal()
  End Function

  Public Function NewRegBal() As RegBal
    Return NewRegBal(True)
  End Function

  ''' <summary>
  ''' Passing False skips the new GUID and the defaults, so a row built for a DTO keeps the DTO's
  ''' identity.
  ''' </summary>
  Public Function NewRegBal(ByVal LoadDefaults As Boolean) As RegBal
    Dim dBo As New RegBal
    dBo.ParentList = Me
    If LoadDefaults Then
      dBo.DtoGUID = Guid.NewGuid
      dBo.LoadDefaults()
    End If

    Me.Add(dBo)
    Return dBo
  End Function

  Public ReadOnly Property Query() As RegBalQueryHelper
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
  ''' The criteria must be set on Query before calling this. Each returned DTO becomes a new row,
  ''' kept in the order the service gave.
  ''' </summary>
  Public Overloads Sub LoadDataUsingQuery()

    ClearItems()

    Dim dtos() As dtoRegBal
    Dim ServiceLayer As EmitterDataService = DataManager.EmitterDataService
    If ServiceLayer IsNot Nothing Then
      dtos = ServiceLayer.GetRegBals(Query.DataQuery, DataManager.UserAuth).ToArray
    Else
      With DataManager.DataService
        Try
            dtos = .GetRegBals(Query.DataQuery, DataManager.UserAuth)
        Finally
            .Close()
        End Try
      End With
    End If

    For Each dto As dtoRegBal In dtos
      NewRegBal(False).LoadDataFromDto(dto)
    Next

  End Sub
#End Region

#Region "DtoMerge"

  ''' <summary>
  ''' For example, a DTO flagged IsDeleted with GUID g only clears g from DeletedItems. An unflagged
  ''' DTO with an unknown GUID adds a new row.
  ''' </summary>
  Public Sub MergeDtos(ByVal dtoList As dtoRegBal())

    For Each Dto As dtoRegBal In dtoList

      With Dto
        If .IsDeleted Then
          RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
        Else
          Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(Dto)
        End If
      End With
    Next
  End Sub


  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As RegBal

    Dim dBo As RegBal = Nothing
    Dim selected = From s As RegBal In Me Where s.DtoGUID = g Select s

    If selected IsNot Nothing AndAlso selected.Count > 0 Then
      dBo = selected(0)
    Else
      dBo = NewRegBal(False)
    End If

    Return dBo

  End Function

  ''' <summary>
  ''' Stops after the first match found from the back, so a GUID listed twice leaves one entry
  ''' behind.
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
