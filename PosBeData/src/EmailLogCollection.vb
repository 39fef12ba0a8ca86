' Keeps a bindable list of EmailLog items in step with the backend service reached through the
' DataManager. The load methods empty the list and rebuild it from the DTO array the service
' returns. Update sends changed, inserted and deleted items in one call, then MergeDtos folds the
' returned DTOs back in. Items and DTOs are paired by DtoGUID throughout.
Imports PosCommon
Imports GalriVik
Imports System.Linq


Public Class EmailLogCollection
  Inherits BindingListView(Of EmailLog)

  Private m_QueryHelper As New EmailLogQueryHelper
  Private m_OrderByField As String = ""
  Private m_DataManager As DataManager

  Public Sub New(ByVal dm As DataManager)
    m_DataManager = dm
  End Sub

  ''' <summary>
  ''' m_DataManager stays Nothing here, and the load methods and Update both read it, so they need
  ''' the other constructor.
  ''' </summary>
  Public Sub New()
  End Sub

  Public ReadOnly Property DataManager As DataManager
    Get
      Return m_DataManager
    End Get
  End Property

  ''' <summary>
  ''' Hook behind the binding list's AddNew; the item returned is already in the list with a fresh
  ''' GUID and its defaults loaded.
  ''' </summary>
  Protected Overrides Function AddNewCore() As Object
    Return NewEmailLog()
  End Function

  Public Function NewEmailLog() As EmailLog
    Return NewEmailLog(True)
  End Function

  ''' <summary>
  ''' With LoadDefaults False no GUID or defaults are set, since the load and merge paths fill the
  ''' item from a DTO right after.
  ''' </summary>
  Public Function NewEmailLog(ByVal LoadDefaults As Boolean) As EmailLog
    Dim item As New EmailLog
    item.ParentList = Me
    If LoadDefaults Then
      item.DtoGUID = Guid.NewGuid
      item.LoadDefaults()
    End If
    Me.Add(item)
    Return item
  End Function


  Public ReadOnly Property Query As EmailLogQueryHelper
    Get
      Return m_QueryHelper
    End Get
  End Property

  Public Property OrderbyField() As String
    Get
      Return m_OrderByField
    End Get
    Set(ByVal value As String)
      m_OrderByField = value
    End Set
  End Property

  Public Sub LoadDataUsingQuery()
    Me.ClearItems()
    Dim client As PosBeServiceClient = m_DataManager.DataService
    Dim coll As dtoEmailLog() = Nothing
    ' The client is closed after a completed call and aborted on any failure, then the original
    ' exception is rethrown, so coll is read only after success.
    Try
      coll = client.GetEmailLogs(Me.Query.DataQuery, m_DataManager.UserAuth)
      client.Close()
    Catch
      client.Abort()
      Throw
    End Try
    For Each dto As dtoEmailLog In coll
      Me.NewEmailLog(False).LoadDataFromDto(dto)
    Next
  End Sub

  Public Overrides Sub LoadDataWithDetails(Id As Decimal)
    Me.ClearItems()
    Dim client As PosBeServiceClient = m_DataManager.DataService
    Dim coll As dtoEmailLog() = Nothing
    Try
      coll = client.GetEmailLogWithDetails(Id, m_DataManager.UserAuth)
      client.Close()
    Catch
      client.Abort()
      Throw
    End Try
    For Each dto As dtoEmailLog In coll
      Me.NewEmailLog(False).LoadDataFromDto(dto)
    Next
  End Sub

  Public Overrides Sub Update()
    Dim dtoList As New List(Of dtoEmailLog)
    ' Edited or inserted items and the DeletedItems entries travel together in one service call.
    dtoList.AddRange((From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto))
    dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto))
    Dim client As PosBeServiceClient = m_DataManager.DataService
    Dim rDtoList As dtoEmailLog() = Nothing
    Try
      rDtoList = client.UpdateEmailLogs(dtoList.ToArray, m_DataManager.UserAuth)
      client.Close()
    Catch
      client.Abort()
      Throw
    End Try
    MergeDtos(rDtoList)
  End Sub

  Public Sub MergeDtos(ByVal dtoList As dtoEmailLog())
    For Each itemDto In dtoList
      With itemDto
        ' A DTO marked deleted only drops its entry from DeletedItems; any other refreshes the
        ' item sharing its GUID, or a newly appended one when none matches.
        If .IsDeleted Then
          RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
        Else
          GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(itemDto)
        End If
      End With
    Next
  End Sub

  Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As EmailLog
    Dim item As EmailLog = Nothing
    Dim items = (From s As EmailLog In Me Where s.DtoGUID = g Select s)
    If items IsNot Nothing AndAlso items.Count > 0 Then
      item = items(0)
    Else
      item = Me.NewEmailLog(False)
    End If
    Return item
  End Function

  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    ' Scans from the end and returns at the first match, so at most one entry is removed.
    For i As Int32 = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems.Item(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Return
      End If
    Next
  End Sub

  Public Function GetClone() As EmailLogCollection
    ' The copy shares this DataManager but starts with a new query helper and clones only live
    ' items, not DeletedItems.
    Dim coll As New EmailLogCollection(m_DataManager)
    For Each item As EmailLog In Me
      coll.Add(item.GetClone)
    Next
    Return coll
  End Function


End Class
