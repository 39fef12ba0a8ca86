Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

'''<summary>
''' This is the generated bindinglist class for V_PromoSalesByItemReport business object.
'''</summary>
Partial Public Class V_PromoSalesByItemReportCollection
    Inherits BindingListView(Of V_PromoSalesByItemReport)

#Region " Business Methods "
    Private m_QueryHelper As New PosCommon.V_PromoSalesByItemReportQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager

    'The datamanager is merely a common field we have put on the collection so we
    'can always easily get at it. It's a reference to the data we came from. It
    'should always be there if we used the datamanager to add this list to the form.
    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub

    Public Sub New()
    End Sub
    Public ReadOnly Property DataManager() As DataManager
        Get
            Return m_DataManager
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewV_PromoSalesByItemReport()
    End Function

    Public Function NewV_PromoSalesByItemReport() As V_PromoSalesByItemReport
        Return NewV_PromoSalesByItemReport(True)
    End Function
    ''' <summary>
    ''' Pass False for rows coming from the service, so no new GUID or defaults are set before
    ''' LoadDataFromDto fills them. A row added through binding takes the True path.
    ''' </summary>
    Public Function NewV_PromoSalesByItemReport(LoadDefaults As Boolean) As V_PromoSalesByItemReport
        Dim newobj As New V_PromoSalesByItemReport
        newobj.ParentList = Me
        If LoadDefaults Then
            newobj.DtoGUID = Guid.NewGuid
            newobj.LoadDefaults()
        End If
        Me.Add(newobj)
        Return newobj
    End Function

    Public ReadOnly Property Query() As V_PromoSalesByItemReportQueryHelper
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
      ' Clearing first makes a reload replace the rows instead of appending.
      Me.ClearItems()

      Dim dtolist() As dtoV_PromoSalesByItemReport
      ' EmitterDataService is used when present; otherwise DataService is closed after the one
      ' call. The parameterless constructor leaves m_DataManager Nothing, so this throws.
      Dim ds = m_DataManager.EmitterDataService
      If ds IsNot Nothing Then
          dtolist = ds.GetV_PromoSalesByItemReports(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray()
      Else
        With m_DataManager.DataService
          Try
              dtolist = .GetV_PromoSalesByItemReports(Me.Query.DataQuery, m_DataManager.UserAuth)
          Finally
              .Close()
          End Try
        End With
      End If
        For Each dto In dtolist
        Me.NewV_PromoSalesByItemReport(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Changed or inserted rows go first, then every deleted row; an empty batch is still sent. The
    ''' reply is merged back by GUID.
    ''' </summary>
    Public Overrides Sub Update()
        'Convert to array
				Dim dtoList As New List(Of dtoV_PromoSalesByItemReport)
				dtoList.AddRange(Me.Where(Function(s) s.HasChanges Or s.IsInserted) _
                         .Select(Function(s) s.GetDto))
				'Add any deleted items
				dtoList.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))
	      Dim dtoarray As dtoV_PromoSalesByItemReport()

	      Dim ds = m_DataManager.EmitterDataService
	      If ds IsNot Nothing Then
	          dtoarray= ds.UpdateV_PromoSalesByItemReports(dtoList.ToArray, m_DataManager.UserAuth).ToArray()
	      Else
	        With m_DataManager.DataService
	          Try
	              dtoarray = .UpdateV_PromoSalesByItemReports(dtoList.ToArray(), m_DataManager.UserAuth)
	          Finally
	              .Close()
	          End Try
	        End With
	      End If
		    Me.MergeDtos(dtoarray)
    End Sub

    Public Sub MergeDtos(ByVal dtoList() As dtoV_PromoSalesByItemReport)
        For Each dto As dtoV_PromoSalesByItemReport In dtoList
            With dto
                If .IsDeleted Then
                    'The database has indicated that the row is deleted for some reason
                    'Regardless of local changes, it has to go. Just remove it if still here.
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub
    ''' <summary>
    ''' Matches on DtoGUID only; with duplicate GUIDs the first is used, and an unknown GUID appends
    ''' a new row without defaults. Each call scans the whole list.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As V_PromoSalesByItemReport
        Dim retval As V_PromoSalesByItemReport = Nothing
        'Scan through existing members looking for a real match
        Dim query = From s In Me Where s.DtoGUID = g
                    Select s
        If query IsNot Nothing AndAlso query.Count > 0 Then
            retval = query(0)
        Else
            'If the record is not found, then it must be a new record from the datasource
            retval = Me.NewV_PromoSalesByItemReport(False)
        End If
        Return retval
    End Function

    ''' <summary>
    ''' Only DeletedItems is searched, from the end, and only the first match is removed; clearing
    ''' it keeps Update from sending the same deletion again.
    ''' </summary>
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        For i As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(i).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(i)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only the rows are copied; DeletedItems, Query and OrderbyField start fresh, and the
    ''' DataManager is shared.
    ''' </summary>
    Public Function GetClone() As V_PromoSalesByItemReportCollection
        Dim newBindingList As New V_PromoSalesByItemReportCollection(m_DataManager)
        For Each s As V_PromoSalesByItemReport In Me
            newBindingList.Add(s.GetClone)
        Next
        Return newBindingList
    End Function
#End Region

End Class
