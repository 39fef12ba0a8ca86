' Holds a bindable list of V_SalesWithLocation rows that is loaded from, and saved through, the
' DataManager's data service. Rows are matched to DTOs by DtoGUID. Update sends local changes and
' deletions, then merges the service's reply back in, so callers call it after editing. Every row
' the shown code creates goes through NewV_SalesWithLocation, which ties the row to this list.
Imports System.ComponentModel
Imports PosCommon


Public Class V_SalesWithLocationCollection
  Inherits GalriVik.BindingListView(Of V_SalesWithLocation)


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
    Return Me.NewV_SalesWithLocation()
  End Function


  Public Function NewV_SalesWithLocation() As V_SalesWithLocation
    Return Me.NewV_SalesWithLocation(True)
  End Function

  ''' <summary>
  ''' With LoadDefaults True the row gets a new DtoGUID and its defaults, as for rows added by a
  ''' bound control. With False, LoadDataFromDto must supply them.
  ''' </summary>
  Public Function NewV_SalesWithLocation(ByVal LoadDefaults As Boolean) As V_SalesWithLocation
    Dim ret As V_SalesWithLocation
    ret = New V_SalesWithLocation()
    ret.ParentList=Me
    If LoadDefaults = True Then
             ret.DtoGUID = System.Guid.NewGuid()
       ret.LoadDefaults()
    End If
    Me.Add(ret)
    Return ret
  End Function


  Private m_QueryHelper As New V_SalesWithLocationQueryHelper()
  Public ReadOnly Property Query As V_SalesWithLocationQueryHelper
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
  ''' The list is cleared before the service is called, so if the call throws, the list stays empty
  ''' and the exception propagates after Close runs. The collection must have been built with a
  ''' DataManager.
  ''' </summary>
  Public Sub LoadDataUsingQuery()

    Me.ClearItems()
    Dim poBeService = Me.DataManager.DataService()
    Dim dtoAry As PosCommon.dtoV_SalesWithLocation() = Nothing
    Try
        dtoAry = poBeService.GetV_SalesWithLocations(Query.DataQuery, Me.DataManager.UserAuth)
    Finally
        poBeService.Close()
    End Try
    For Each dto As dtoV_SalesWithLocation In dtoAry
      With Me.NewV_SalesWithLocation(False)
        .LoadDataFromDto(dto)
      End With
    Next
  End Sub

  ''' <summary>
  ''' Deleted DTOs only leave DeletedItems; others update or append the row carrying their GUID.
  ''' </summary>
  Public Sub MergeDtos(ByVal dtoList() As dtoV_SalesWithLocation)

    For Each s As dtoV_SalesWithLocation In dtoList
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
  ''' Returns the first row with DtoGUID g, otherwise an appended row left blank for the caller to
  ''' load.
  ''' </summary>
  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_SalesWithLocation
    Dim ret As V_SalesWithLocation = Nothing
    Dim results = From s As V_SalesWithLocation In Me
                  Where s.DtoGUID = g
                  Select s
    If results Is Nothing OrElse results.Count = 0 Then
      ret = Me.NewV_SalesWithLocation(False)
    Else
      ret = results(0)
    End If
    Return ret
  End Function

  ''' <summary>
  ''' Walks from the end and removes only the first match found.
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
  ''' Sends the DTOs of rows that are changed or inserted, plus every row in DeletedItems, in one
  ''' call, and merges the returned array.
  ''' </summary>
  Public Overrides Sub Update()

    Dim dtoList As New List(Of dtoV_SalesWithLocation)

    dtoList.AddRange((From s In Me
                      Where (s.HasChanges = True Or s.IsInserted = True)
                      Select s.GetDto()))

    dtoList.AddRange((From dBo In Me.DeletedItems
                      Select dBo.GetDto()))

    Dim poBeService = Me.DataManager.DataService()
    Dim updatedDtos() As dtoV_SalesWithLocation = Nothing
    Try
        updatedDtos = poBeService.UpdateV_SalesWithLocations(dtoList.ToArray(), Me.DataManager.UserAuth)
    Finally
        poBeService.Close()
    End Try
    Me.MergeDtos(updatedDtos)

  End Sub

  ''' <summary>
  ''' The copy uses the same DataManager and receives each row's GetClone through Add.
  ''' </summary>
  Public Function GetClone() As V_SalesWithLocationCollection
    Dim ret As New V_SalesWithLocationCollection(m_DataManager)
    For Each lVal As V_SalesWithLocation In Me
      ret.Add(lVal.GetClone)
    Next
    Return ret
  End Function

  
End Class
