Imports GalriVik
Imports System.Linq
Imports System.Collections.Generic
Imports System.Collections.ObjectModel
Imports System.Web.Services
Imports System.Web
Imports System.Security.Principal
Imports PosCommon
Imports System.Text

''' <summary>
''' Bindable list of V_MfgOrderReport rows. Each row's DtoGUID is the key that pairs it with the dto
''' returned by an update.
''' </summary>
Public Class V_MfgOrderReportCollection

  Inherits BindingListView(Of V_MfgOrderReport)

  Private m_QueryHelper As New V_MfgOrderReportQueryHelper
  Private m_OrderByField As String = ""
  Private m_DataManager As DataManager

  Public Sub New(ByVal dm As DataManager)
    m_DataManager = dm
  End Sub

  ''' <summary>
  ''' This constructor leaves m_DataManager as Nothing, so loading or updating needs the other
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
    Return NewV_MfgOrderReport()
  End Function

  ' Add a New V_MfgOrderReport to the collection and set it's parent List property.
  Public Function NewV_MfgOrderReport() As V_MfgOrderReport
    Return NewV_MfgOrderReport(True)
  End Function
  
  ' Add a New V_MfgOrderReport to the collection and set it's parent List property.
  Public Function NewV_MfgOrderReport(ByVal LoadDefaults As Boolean) As V_MfgOrderReport

    Dim newItem As V_MfgOrderReport = New V_MfgOrderReport
    ' ParentList is set before Add so that handlers raised by Add already see the parent.
    newItem.ParentList = Me

    ' Rows created with False get no GUID and no defaults. Callers fill them from a dto right
    ' after.
    If LoadDefaults Then
      newItem.DtoGUID = GUID.NewGuid
      newItem.LoadDefaults()
    End If
    Me.Add(newItem)

    Return newItem

  End Function
  
  ' Read Only Property Use to access and set query 
  ' parameters for current query. 
  Public ReadOnly Property Query() As V_MfgOrderReportQueryHelper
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
    

      ' Because the list was cleared first, results replace it rather than append. If the service
      ' call throws, the list stays empty.
      Dim data = m_DataManager.EmitterDataService
      If data IsNot Nothing Then
        For Each dto as dtoV_MfgOrderReport in data.GetV_MfgOrderReports(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray()
          NewV_MfgOrderReport(False).LoadDataFromDto(dto)
        Next
      Else
        Dim service = m_DataManager.DataService
        Try
            For Each dto as dtoV_MfgOrderReport in service.GetV_MfgOrderReports(Me.Query.DataQuery, m_DataManager.UserAuth)
              NewV_MfgOrderReport(False).LoadDataFromDto(dto)
            Next
        Finally
            service.Close()
        End Try
      End If
      

  End Sub

  ' Rereive a single data record and its LineItem records using 
  ' the Key of the master table.  The current list is cleared before 
  ' the data is retrieved
  Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
    ' Clear current list before populating it
    Me.ClearItems()
    
    
      Dim data = m_DataManager.EmitterDataService
      If data IsNot Nothing Then

        For Each dto as dtoV_MfgOrderReport in data.GetV_MfgOrderReportWithDetails(Id, m_DataManager.UserAuth).ToArray()
          NewV_MfgOrderReport(False).LoadDataFromDto(dto)
        Next
      Else
        Dim service = m_DataManager.DataService
        Try
            ' Convert.ToInt32 rounds a fractional Id to the nearest even number (2.5 becomes 2, 3.5
            ' becomes 4). It throws OverflowException outside the Int32 range. The emitter path gets
            ' the Decimal unchanged.
            For Each dto as dtoV_MfgOrderReport in service.GetV_MfgOrderReportWithDetails(System.Convert.ToInt32(Id), m_DataManager.UserAuth)
              NewV_MfgOrderReport(False).LoadDataFromDto(dto)
            Next
        Finally
            service.Close()
        End Try
      End If
    
  End Sub
  
  
  ' Update the database by converting each cheked out or New V_MfgOrderReport to a dto 
  ' and add it to a list of dto's. From this list of dto's we then call
  ' the webservice UpdateV_MfgOrderReports(...) to update database. When done,
  ' this routine merges the returned array of dtoV_MfgOrderReport into the
  ' collection.
  Overrides Sub Update()

    ' Create list of dto's
    Dim dtoList As New List(Of dtoV_MfgOrderReport)

    ' Add all members of list to dto list
    dtoList.AddRange(Me.Where(Function(s) s.HasChanges Or s.IsInserted).Select(Function(s) s.GetDto))
    ' Deleted rows go in the same call and stay in DeletedItems until a returned dto marked
    ' deleted clears them. An empty array is still sent when nothing changed.
    dtoList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto()))


      ' Update all dto objects
      Dim data = m_DataManager.EmitterDataService
      Dim list As dtoV_MfgOrderReport()

      If data IsNot Nothing Then
        list = data.UpdateV_MfgOrderReports(dtoList.ToArray(), m_DataManager.UserAuth).ToArray()
      Else
        Dim service = m_DataManager.DataService
        Try
            list = service.UpdateV_MfgOrderReports(dtoList.ToArray(), m_DataManager.UserAuth)
        Finally
            service.Close()
        End Try
      End If

      MergeDtos(list)

  End Sub
  
  ' Merge the dto's we updated back into the current collection...
  Public Sub MergeDtos(ByVal dtoList() As dtoV_MfgOrderReport)
    For Each dto As dtoV_MfgOrderReport In dtoList
      With dto
        If .IsDeleted Then
          ' A deleted dto only touches DeletedItems; the visible rows are not searched.
          RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
        Else
          ' A returned dto whose GUID matches no row is appended as a new row without defaults.
          GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
        End If
      End With
    Next
  End Sub

  ' Find a matching member of list by DtoGUID or return a new object.
  Public Function GetMatchingOrNewMemberByGUID(ByVal g As GUID) As V_MfgOrderReport
    Dim ret As V_MfgOrderReport = Nothing
    Dim rows As IEnumerable(Of V_MfgOrderReport) = From s In Me Where s.DtoGUID = g Select s
    ' With duplicate GUIDs the first match in list order is taken.
    If rows IsNot Nothing AndAlso rows.Count > 0 Then
      ret = rows(0)
    Else
      ret = Me.NewV_MfgOrderReport(False)
    End If
    Return ret
  End Function

  ' Use the Dto guid to remove any matching object from DeletedItems collection
  Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
    ' Walking backward keeps RemoveAt from shifting indexes not yet visited. Only one entry is
    ' removed, the last match.
    For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
      If Me.DeletedItems(i).DtoGUID = g Then
        Me.DeletedItems.RemoveAt(i)
        Exit Sub
      End If
    Next
  End Sub

  ' Return current collection as clone
  Public Function GetClone() As V_MfgOrderReportCollection
    Dim ret As New V_MfgOrderReportCollection(m_DataManager)
    For Each item As V_MfgOrderReport in Me
      ' Clones go in through Add, not NewV_MfgOrderReport, so this method sets no ParentList or
      ' GUID. The new list also starts with a fresh query and an empty OrderbyField.
      ret.Add(item.GetClone)
    Next
    return ret
  End Function

  
End Class
