' Holds a bindable list of V_Sales_Summary_With_Margin_Disc rows that is synchronised with the
' DataManager's data service. LoadDataUsingQuery rebuilds the list from the Query helper's
' DataQuery. Update ships pending inserts, edits and deletions and then merges the service's
' reply. MergeDtos uses DtoGUID to pair each returned DTO with a local row or to create one.
Imports System.ComponentModel
Imports PosCommon


Public Class V_Sales_Summary_With_Margin_DiscCollection
  Inherits GalriVik.BindingListView(Of V_Sales_Summary_With_Margin_Disc)


  Public Sub New(ByVal dm As DataManager)
    MyBase.New()
    m_DataManager = dm

  End Sub
  Public Sub New()
    MyBase.new
  End Sub

  Private m_DataManager As DataManager
  Public ReadOnly Property DataManager As DataManager
    Get
      Return m_DataManager
    End Get
  End Property

  Protected Overrides Function AddNewCore() As Object
    Return Me.NewV_Sales_Summary_With_Margin_Disc()
  End Function


  Public Function NewV_Sales_Summary_With_Margin_Disc() As V_Sales_Summary_With_Margin_Disc
    Return Me.NewV_Sales_Summary_With_Margin_Disc(True)
  End Function

  ''' <summary>
  ''' Passing True assigns a new DtoGUID and loads defaults; AddNewCore takes this path for rows
  ''' created by a bound control. Passing False leaves the row empty for LoadDataFromDto. The row is
  ''' linked through ParentList before Add puts it in the list.
  ''' </summary>
  Public Function NewV_Sales_Summary_With_Margin_Disc(ByVal LoadDefaults As Boolean) As V_Sales_Summary_With_Margin_Disc
    Dim ret As V_Sales_Summary_With_Margin_Disc
    ret = New V_Sales_Summary_With_Margin_Disc()
    ret.ParentList=Me
    If LoadDefaults = True Then
             ret.DtoGUID = System.Guid.NewGuid()
       ret.LoadDefaults()
    End If
    Me.Add(ret)
    Return ret
  End Function


  Private m_QueryHelper As New V_Sales_Summary_With_Margin_DiscQueryHelper()
  Public ReadOnly Property Query As V_Sales_Summary_With_Margin_DiscQueryHelper
    Get
      Return m_QueryHelper
    End Get
  End Property

  Private m_OrderByField As String = ""
  Public Property OrderbyField As String
    Get
      Return m_OrderByField
    End Get
    Set(value As String)
      m_OrderByField = value
    End Set
  End Property

  ''' <summary>
  ''' Clears first, then calls the service and closes it in Finally. A failed call therefore leaves
  ''' the list empty and rethrows. It needs the DataManager passed to the constructor.
  ''' </summary>
  Public Sub LoadDataUsingQuery()

    Me.ClearItems()
    Dim poBeService = Me.DataManager.DataService()
    Dim dtoAry As PosCommon.dtoV_Sales_Summary_With_Margin_Disc() = Nothing
    Try
        dtoAry = poBeService.GetV_Sales_Summary_With_Margin_Discs(Query.DataQuery, Me.DataManager.UserAuth)
    Finally
        poBeService.Close()
    End Try
    ' Rows are built without defaults, so each row's GUID and values come only from its DTO.
    For Each dto As dtoV_Sales_Summary_With_Margin_Disc In dtoAry
      With Me.NewV_Sales_Summary_With_Margin_Disc(False)
        .LoadDataFromDto(dto)
      End With
    Next
  End Sub

  ''' <summary>
  ''' A DTO marked deleted removes its entry from DeletedItems. Any other DTO is loaded into the row
  ''' sharing its GUID, or into a newly appended one.
  ''' </summary>
  Public Sub MergeDtos(ByVal dtoList() As dtoV_Sales_Summary_With_Margin_Disc)

    For Each s As dtoV_Sales_Summary_With_Margin_Disc In dtoList
      With s
        If s.IsDeleted = True Then
          RemoveDeletedItemFromCollectionByGUID(s.DtoGUID)
        Else
          Me.GetMatchingOrNewMemberByGUID(s.DtoGUID).LoadDataFromDto(s)
        End If
      End With
    Next
  End Sub

  ''' <summary>
  ''' If several rows share the GUID, the first is used. If none does, the appended row has no GUID
  ''' until a DTO is loaded.
  ''' </summary>
  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_Sales_Summary_With_Margin_Disc
    Dim ret As V_Sales_Summary_With_Margin_Disc = Nothing
    Dim results = From s As V_Sales_Summary_With_Margin_Disc In Me
                  Where s.DtoGUID = g
                  Select s
    If results Is Nothing OrElse results.Count = 0 Then
      ret = Me.NewV_Sales_Summary_With_Margin_Disc(False)
    Else
      ret = results(0)
    End If
    Return ret
  End Function

  ''' <summary>
  ''' Searches backwards and removes a single matching entry.
  ''' </summary>
  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems.Item(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Exit For
      End If
    Next
  End Sub

  ''' <summary>
  ''' For example, with one inserted row, one untouched row and one deleted row, two DTOs are sent;
  ''' the untouched row is skipped.
  ''' </summary>
  Public Overrides Sub Update()

    Dim dtoList As New List(Of dtoV_Sales_Summary_With_Margin_Disc)

    dtoList.AddRange((From s In Me
                      Where (s.HasChanges = True Or s.IsInserted = True)
                      Select s.GetDto()))

    dtoList.AddRange((From dBo In Me.DeletedItems
                      Select dBo.GetDto()))

    Dim poBeService = Me.DataManager.DataService()
    Dim updatedDtos() As dtoV_Sales_Summary_With_Margin_Disc = Nothing
    Try
        updatedDtos = poBeService.UpdateV_Sales_Summary_With_Margin_Discs(dtoList.ToArray(), Me.DataManager.UserAuth)
    Finally
        poBeService.Close()
    End Try
    Me.MergeDtos(updatedDtos)

  End Sub

  ''' <summary>
  ''' Builds a new collection on the same DataManager and adds a clone of each row in list order.
  ''' </summary>
  Public Function GetClone() As V_Sales_Summary_With_Margin_DiscCollection
    Dim ret As New V_Sales_Summary_With_Margin_DiscCollection(m_DataManager)
    For Each lVal As V_Sales_Summary_With_Margin_Disc In Me
      ret.Add(lVal.GetClone)
    Next
    Return ret
  End Function

  
End Class
