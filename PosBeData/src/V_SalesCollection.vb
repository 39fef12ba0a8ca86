' Holds a bindable, in-memory list of V_Sales rows that is filled from, and saved back through, a
' data service supplied by the DataManager. LoadDataUsingQuery replaces the contents with the
' result of the Query helper's DataQuery. Update sends the changed, inserted and deleted rows, and
' MergeDtos folds the returned DTOs back in by DtoGUID. Sorting on SKU_TX is handled here rather
' than by the base sort.
Imports System.ComponentModel
Imports PosCommon
Imports Emitter


Public Class V_SalesCollection
  Inherits GalriVik.BindingListView(Of V_Sales)

  ''' <summary>
  ''' For SKU_TX the backing list is sorted in place by CustomItemNoSortComparer, and the direction
  ''' argument is not read, so the order is always the comparer's. Every other property goes to the
  ''' base sort.
  ''' </summary>
  Protected Overrides Sub ApplySortCore(ByVal prop As System.ComponentModel.PropertyDescriptor, ByVal direction As System.ComponentModel.ListSortDirection)

    Dim SortByCustomItemNo = prop.Name = "SKU_TX"
    If SortByCustomItemNo Then
      Dim itemList = DirectCast(Me.Items, List(Of V_Sales))
      If itemList IsNot Nothing Then
        itemList.Sort(New CustomItemNoSortComparer())
        ' An in-place sort of the backing list raises no per-item events, so a Reset at index -1
        ' makes bound controls redraw everything.
        OnListChanged(New ListChangedEventArgs(ListChangedType.Reset, -1))
      End If
    Else
      MyBase.ApplySortCore(prop, direction)
    End If

  End Sub

  Private Class CustomItemNoSortComparer
    Implements IComparer(Of V_Sales)

    Public Function Compare(x As V_Sales, y As V_Sales) As Integer Implements IComparer(Of V_Sales).Compare
      Dim ret As Integer

      ret = PosCommon.SortHelperCommon.SortAlphaNumeric(x.SKU_TX, y.SKU_TX)

      Return ret
    End Function
  End Class

  ''' <summary>
  ''' Fetches the SKU_TX descriptor by name, so callers can run the custom SKU sort without a bound
  ''' grid.
  ''' </summary>
  Public Sub SortBySKU()
    Dim prop As PropertyDescriptor = TypeDescriptor.GetProperties(GetType(V_Sales))("SKU_TX")
    ApplySortCore(prop, ListSortDirection.Ascending)
  End Sub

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
    Return Me.NewV_Sales()
  End Function


  Public Function NewV_Sales() As V_Sales
    Return Me.NewV_Sales(True)
  End Function

  ''' <summary>
  ''' True gives the row a fresh DtoGUID and its defaults, which is what AddNewCore uses. False
  ''' leaves both for LoadDataFromDto. ParentList is set before Add, so the row already points at
  ''' this list when it joins.
  ''' </summary>
  Public Function NewV_Sales(ByVal LoadDefaults As Boolean) As V_Sales
    Dim ret As V_Sales
    ret = New V_Sales()
    ret.ParentList=Me
    If LoadDefaults = True Then
             ret.DtoGUID = System.Guid.NewGuid()
       ret.LoadDefaults()
    End If
    Me.Add(ret)
    Return ret
  End Function


  Private m_QueryHelper As New V_SalesQueryHelper()
  Public ReadOnly Property Query As V_SalesQueryHelper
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
  ''' Needs a collection built with a DataManager, because the parameterless constructor leaves
  ''' m_DataManager unset. The emitter service is used when one is returned; otherwise the data
  ''' service is used and is closed in Finally even if the call throws.
  ''' </summary>
  Public Sub LoadDataUsingQuery()
    Me.ClearItems()
    Dim svcDataService = Me.m_DataManager.EmitterDataService()
    Dim dtoAry As PosCommon.dtoV_Sales()

    If svcDataService IsNot Nothing Then
      dtoAry = svcDataService.GetV_Saless(Query.DataQuery, Me.DataManager.UserAuth).ToArray
    Else
      Dim poBeService = Me.DataManager.DataService()
      Try
        dtoAry = poBeService.GetV_Saless(Query.DataQuery, Me.DataManager.UserAuth)
      Finally
        poBeService.Close
      End Try
    End If

    For Each dto As dtoV_Sales In dtoAry
      With Me.NewV_Sales(False)
        .LoadDataFromDto(dto)
      End With
    Next
  End Sub

  ''' <summary>
  ''' A DTO flagged deleted only drops its entry from DeletedItems. Any other DTO refreshes the row
  ''' with the same DtoGUID, or a newly appended row when none matches.
  ''' </summary>
  Public Sub MergeDtos(ByVal dtoList() As dtoV_Sales)

    For Each s As dtoV_Sales In dtoList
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
  ''' When no row matches, the appended row has no defaults and no GUID until the caller loads a DTO
  ''' into it.
  ''' </summary>
  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_Sales
    Dim ret As V_Sales = Nothing
    Dim results = From s As V_Sales In Me
                  Where s.DtoGUID = g
                  Select s
    If results Is Nothing OrElse results.Count = 0 Then
      ret = Me.NewV_Sales(False)
    Else
      ret = results(0)
    End If
    Return ret
  End Function

  ''' <summary>
  ''' Scans backwards and stops at the first hit, so at most one entry, the last one with that GUID,
  ''' is removed.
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
  ''' For example, with one edited row and one removed row, two DTOs are sent, and the reply is
  ''' merged so the server's values replace local ones.
  ''' </summary>
  Public Overrides Sub Update()

    Dim dtoList As New List(Of dtoV_Sales)

    dtoList.AddRange((From s In Me
                      Where (s.HasChanges = True Or s.IsInserted = True)
                      Select s.GetDto()))

    dtoList.AddRange((From dBo In Me.DeletedItems
                      Select dBo.GetDto()))

    Dim svcDataService = Me.m_DataManager.EmitterDataService()
    Dim updatedDtos() As dtoV_Sales
    If svcDataService IsNot Nothing Then
      updatedDtos = svcDataService.UpdateV_Saless(dtoList.ToArray(), Me.DataManager.UserAuth).ToArray
    Else
      Dim poBeService = Me.DataManager.DataService()
      Try
        updatedDtos = poBeService.UpdateV_Saless(dtoList.ToArray(), Me.DataManager.UserAuth)
      Finally
        poBeService.Close
      End Try
    End If
    Me.MergeDtos(updatedDtos)

  End Sub

  ''' <summary>
  ''' The copy shares this DataManager; clones go in through Add, so this method does not set their
  ''' ParentList.
  ''' </summary>
  Public Function GetClone() As V_SalesCollection
    Dim ret As New V_SalesCollection(m_DataManager)
    For Each lVal As V_Sales In Me
      ret.Add(lVal.GetClone)
    Next
    Return ret
  End Function

  
End Class
