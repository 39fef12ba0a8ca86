' Holds ReportSortParam objects in a bindable list and loads and saves them through the
' DataManager's services. Loading clears the list first, then fills it from DTOs returned either
' by the EmitterDataService, when the manager has one, or by a PosBeServiceClient that is always
' closed after the call. Saving collects DTOs for changed, inserted and deleted items, sends them
' in one call, and merges the reply back by DtoGUID. Rows created for loaded or merged DTOs come
' from NewReportSortParam(False), which links them to this list through ParentList.
Imports GalriVik
Imports PosCommon
Imports System.ComponentModel
Imports System.Linq.Expressions
Public Class ReportSortParamCollection
        Inherits BindingListView(Of ReportSortParam)

        ''' <summary>
        ''' The same helper instance is kept, so criteria set on Query stay in place between calls
        ''' to LoadDataUsingQuery.
        ''' </summary>
        Private m_QueryHelper As New ReportSortParamQueryHelper
        Private m_OrderByField As String = ""

        'parent reference
        Private m_DataManager As DataManager
        Public Sub New(ByVal dm As DataManager)
            m_DataManager = dm
        End Sub
        ''' <summary>
        ''' With no DataManager, the later calls to m_DataManager in loading and Update have nothing
        ''' to use, so those methods need the constructor that takes one.
        ''' </summary>
        Public Sub New()


        End Sub
        Public ReadOnly Property DataManager() As DataManager
            Get
                Return m_DataManager
            End Get
        End Property


        ''' <summary>
        ''' Binding-list additions are sent through NewReportSortParam so that UI-created rows get a
        ''' GUID, defaults and ParentList.
        ''' </summary>
        Protected Overrides Function AddNewCore() As Object
            Return NewReportSortParam()
        End Function

        Public Function NewReportSortParam() As ReportSortParam
            Return NewReportSortParam(True)
        End Function
        ''' <summary>
        ''' Sets ParentList before Add, and with LoadDefaults True assigns a new GUID before
        ''' LoadDefaults runs.
        ''' </summary>
        Public Function NewReportSortParam(ByVal LoadDefaults As Boolean) As ReportSortParam
            Dim nObject As New ReportSortParam
            nObject.ParentList = Me


            If LoadDefaults Then
                nObject.DtoGUID = Guid.NewGuid
                nObject.LoadDefaults()
            End If

            ' Every row made here is added to this list and also returned, so callers such as
            ' MergeDtos can fill it afterwards.
            Me.Add(nObject)
            Return nObject
        End Function
        Public ReadOnly Property Query() As ReportSortParamQueryHelper
            Get
                Return Me.m_QueryHelper
            End Get
        End Property
        Public Property OrderbyField() As String
            Get
                Return Me.m_OrderByField
            End Get
            Set(ByVal value As String)
                Me.m_OrderByField = value
            End Set
        End Property
        Public Sub LoadDataUsingQuery()

            Me.ClearItems()

            ' If the emitter service is present, its result is turned into an array; otherwise the
            ' client's array is used, and Finally closes the client whether the call succeeds or
            ' throws.
            Dim r As EmitterDataService = m_DataManager.EmitterDataService
            Dim aList() As dtoReportSortParam
            If r IsNot Nothing Then
                aList = r.GetReportSortParams(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
            Else
                Dim ds As PosBeServiceClient = m_DataManager.DataService
                Try
                    aList = ds.GetReportSortParams(Me.Query.DataQuery, m_DataManager.UserAuth)
                Finally
                    ds.Close()
                End Try
            End If

            ' Each DTO becomes a fresh row without defaults; an empty result leaves the list empty
            ' after the earlier ClearItems.
            For Each aa In aList
                NewReportSortParam(False).LoadDataFromDto(aa)
            Next
        End Sub


        Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
            Me.ClearItems()
            Dim r As EmitterDataService = m_DataManager.EmitterDataService
            Dim aList() As dtoReportSortParam
            If r IsNot Nothing Then
                aList = r.GetReportSortParamWithDetails(Id, m_DataManager.UserAuth).ToArray
            Else
                Dim ds As PosBeServiceClient = m_DataManager.DataService
                Try
                    ' CInt rounds half to even, so an Id of 6.5 is sent as 6 and 7.5 as 8; an Id
                    ' beyond the Integer range throws OverflowException before any request.
                    aList = ds.GetReportSortParamWithDetails(CInt(Id), m_DataManager.UserAuth)
                Finally
                    ds.Close()
                End Try
            End If

            For Each aa In aList
                NewReportSortParam(False).LoadDataFromDto(aa)
            Next
        End Sub
        Public Overrides Sub Update()
            Dim alist As New List(Of dtoReportSortParam)
            ' Both HasChanges and IsInserted are checked because Or does not short-circuit, and a
            ' row qualifies if either is true.
            alist.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
            ' Items already removed from the list are still saved, through their DTOs held in
            ' DeletedItems.
            alist.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
            Dim r As EmitterDataService = m_DataManager.EmitterDataService
            Dim d() As dtoReportSortParam
            If r IsNot Nothing Then
                d = r.UpdateReportSortParams(alist.ToArray, m_DataManager.UserAuth).ToArray
            Else
                Dim ds As PosBeServiceClient = m_DataManager.DataService
                Try
                    d = ds.UpdateReportSortParams(alist.ToArray, m_DataManager.UserAuth)
                Finally
                    ds.Close()
                End Try
            End If

            ' The reply, not the outgoing batch, is merged, so each row takes on the values the
            ' service returned.
            Me.MergeDtos(d)
        End Sub
        Public Sub MergeDtos(ByVal dtoList() As dtoReportSortParam)

            Dim eDto As dtoReportSortParam

            For Each eDto In dtoList

                With eDto
                    ' Deleted DTOs in the reply clear the matching DeletedItems entry; other DTOs
                    ' update or create a live row.
                    If .IsDeleted Then
                        Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                    Else
                        Dim nDBo As ReportSortParam = Me.GetMatchingOrNewMemberByGUID(.DtoGUID())
                        nDBo.LoadDataFromDto(eDto)
                    End If
                End With

            Next

        End Sub

        ''' <summary>
        ''' A linear search that takes the first row with the given GUID; when none matches, a new
        ''' row without defaults is appended and returned.
        ''' </summary>
        Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As ReportSortParam
            Dim d As ReportSortParam = Nothing
            Dim a = (From s In Me Where s.DtoGUID = g Select s)
            If Not IsNothing(a) AndAlso a.Count > 0 Then
                d = a(0)
            Else
                d = NewReportSortParam(False)
            End If
            Return d
        End Function
        ''' <summary>
        ''' Iterates backwards and stops after one removal, so only the last matching entry is
        ''' dropped.
        ''' </summary>
        Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
            For i = Me.DeletedItems.Count - 1 To 0 Step -1
                If Me.DeletedItems(i).DtoGUID = g Then
                    Me.DeletedItems.RemoveAt(i)
                    Exit Sub
                End If
            Next
        End Sub
        Public Function GetClone() As ReportSortParamCollection
            ' The copy keeps the same DataManager, and each row is copied by its own GetClone.
            Dim n As New ReportSortParamCollection(m_DataManager)
            For Each v In Me
                n.Add(v.GetClone)
            Next
            Return n
        End Function

End Class
