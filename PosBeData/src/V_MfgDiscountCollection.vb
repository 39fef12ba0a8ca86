Imports GalriVik
Imports System.Linq
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Web.Services
Imports System.Web
Imports System.Security.Principal
Imports PosCommon

''' <summary>
''' Bindable list of V_MfgDiscount rows, keyed by DtoGUID when update results are merged back.
''' </summary>
Public Class V_MfgDiscountCollection

  Inherits BindingListView(Of V_MfgDiscount)

  Private m_QueryHelper As New V_MfgDiscountQueryHelper
  Private m_OrderByField As String = ""
  Private m_DataManager As DataManager

  Public Sub New(ByVal dm As DataManager)
    m_DataManager = dm
  End Sub

  ''' <summary>
  ''' This constructor leaves m_DataManager as Nothing; loading or updating needs the other
  ''' constructor.
  ''' </summary>
  Public sub New()
  
  End Sub

  Public ReadOnly Property DataManager() As DataManager
    Get
      Return m_DataManager
    End Get
  End Property
  
  ''' <summary>
  ''' Rows added through data binding get a fresh DtoGUID and defaults.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return NewV_MfgDiscount()
  End Function

  ' Add a New V_MfgDiscount to the collection and set it's parent List property.
  Public Function NewV_MfgDiscount() As V_MfgDiscount
    Return NewV_MfgDiscount(True)
  End Function
  
  ' Add a New V_MfgDiscount to the collection and set it's parent List property.
  Public Function NewV_MfgDiscount(ByVal LoadDefaults As Boolean) As V_MfgDiscount

    Dim newItem As V_MfgDiscount = New V_MfgDiscount
    ' ParentList is set before Add so that handlers raised by Add see the parent.
    newItem.ParentList = Me

    ' With False there is no GUID and no defaults; the row is filled from a dto next.
    If LoadDefaults Then
      newItem.DtoGUID = GUID.NewGuid
      newItem.LoadDefaults()
    End If
    Me.Add(newItem)

    Return newItem

  End Function
  
  ' Read Only Property Use to access and set query 
  ' parameters for current query. 
  Public ReadOnly Property Query() As V_MfgDiscountQueryHelper
    Get
      Return m_QueryHelper
    End Get
  End Property
  
  ' Property holding the orderby field for Linq to Sql
  Public Property OrderbyField() As String
    Get
      Return m_OrderByField
    End Get
    Set (ByVal Value As String)
      m_OrderByField = Value
    End Set
  End Property
  
  ' Pass Current query to web service and load result into the current collection
  Public Sub LoadDataUsingQuery()
    ' Clear current list before populating it
    Me.ClearItems()
    

      ' Results replace the cleared list. If the call throws, the list stays empty.
      Dim data = m_DataManager.EmitterDataService
      If data IsNot Nothing Then
        For Each dto as dtoV_MfgDiscount in data.GetV_MfgDiscounts(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray()
          NewV_MfgDiscount(False).LoadDataFromDto(dto)
        Next
      Else
        Dim service = m_DataManager.DataService
        Try
            For Each dto as dtoV_MfgDiscount in service.GetV_MfgDiscounts(Me.Query.DataQuery, m_DataManager.UserAuth)
              NewV_MfgDiscount(False).LoadDataFromDto(dto)
            Next
        Finally
            service.Close()
        End Try
      End If
      

  End Sub

  
  
  ' Update the database by converting each cheked out or New V_MfgDiscount to a dto 
  ' and add it to a list of dto's. From this list of dto's we then call
  ' the webservice UpdateV_MfgDiscounts(...) to update database. When done,
  ' this routine merges the returned array of dtoV_MfgDiscount into the
  ' collection.
  Overrides Sub Update()

    ' Create list of dto's
    Dim dtoList As New List(Of dtoV_MfgDiscount)

    ' Add all members of list to dto list
    dtoList.AddRange(Me.Where(Function(s) s.HasChanges Or s.IsInserted).Select(Function(s) s.GetDto))
    ' Deleted rows go in the same call and stay in DeletedItems until a returned dto marked
    ' deleted clears them. An empty array is still sent when nothing changed.
    dtoList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto()))


      ' Update all dto objects
      Dim data = m_DataManager.EmitterDataService
      Dim list As dtoV_MfgDiscount()

      If data IsNot Nothing Then
        list = data.UpdateV_MfgDiscounts(dtoList.ToArray(), m_DataManager.UserAuth).ToArray()
      Else
        Dim service = m_DataManager.DataService
        Try
            list = service.UpdateV_MfgDiscounts(dtoList.ToArray(), m_DataManager.UserAuth)
        Finally
            service.Close()
        End Try
      End If

      MergeDtos(list)

  End Sub
  
  ' Merge the dto's we updated back into the current collection...
  Public Sub MergeDtos(ByVal dtoList() As dtoV_MfgDiscount)
    For Each dto As dtoV_MfgDiscount In dtoList
      With dto
        If .IsDeleted Then
          ' A deleted dto only touches DeletedItems.
          RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
        Else
          ' An unmatched GUID adds a new row without defaults.
          GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
        End If
      End With
    Next
  End Sub

  ' Find a matching member of list by DtoGUID or return a new object.
  Public Function GetMatchingOrNewMemberByGUID(ByVal g As GUID) As V_MfgDiscount
    Dim ret As V_MfgDiscount = Nothing
    Dim rows As IEnumerable(Of V_MfgDiscount) = From s In Me Where s.DtoGUID = g Select s
    ' With duplicate GUIDs the first match wins.
    If rows IsNot Nothing AndAlso rows.Count > 0 Then
      ret = rows(0)
    Else
      ret = Me.NewV_MfgDiscount(False)
    End If
    Return ret
  End Function

  ' Use the Dto guid to remove any matching object from DeletedItems collection
  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    ' Going backward keeps RemoveAt from shifting unvisited indexes. Only the last match is
    ' removed.
    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Exit Sub
      End If
    Next
  End Sub

  ' Return current collection as clone
  Public Function GetClone() As V_MfgDiscountCollection
    Dim ret As New V_MfgDiscountCollection(m_DataManager)
    For Each item As V_MfgDiscount in Me
      ' Clones are added directly, so this method sets no ParentList or GUID. The query starts
      ' fresh and OrderbyField starts empty.
      ret.Add(item.GetClone)
    Next
    return ret
  End Function

  
End Class
