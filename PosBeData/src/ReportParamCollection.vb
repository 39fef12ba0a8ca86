' Keeps a bindable list of ReportParam objects in step with a backend data service reached through
' a DataManager. Each load clears the list and fetches DTOs, either from the manager's
' EmitterDataService when one is set or from a PosBeServiceClient that is closed afterwards. Each
' DTO is then wrapped in a new item. Update sends the DTOs of changed, inserted and deleted items,
' and MergeDtos matches the returned DTOs back to items by DtoGUID. Items that are loaded or
' merged are created through NewReportParam, which sets ParentList and adds the item to this list.
Imports GalriVik
Imports PosCommon
Imports System.ComponentModel
Imports System.Linq.Expressions
Public Class ReportParamCollection
        Inherits BindingListView(Of ReportParam)

        ''' <summary>
        ''' One helper lives for the whole life of the collection; callers set criteria on it, and
        ''' LoadDataUsingQuery sends its DataQuery.
        ''' </summary>
        Private m_QueryHelper As New ReportParamQueryHelper
        Private m_OrderByField As String = ""

        'parent reference
        Private m_DataManager As DataManager
        Public Sub New(ByVal dm As DataManager)
            m_DataManager = dm
        End Sub
        ''' <summary>
        ''' Leaves m_DataManager as Nothing, yet the load and update methods read it, so they need
        ''' the other constructor.
        ''' </summary>
        Public Sub New()


        End Sub
        Public ReadOnly Property DataManager() As DataManager
            Get
                Return m_DataManager
            End Get
        End Property


        ''' <summary>
        ''' Rows added by a bound control go through NewReportParam(True), so they get a fresh GUID
        ''' and defaults.
        ''' </summary>
        Protected Overrides Function AddNewCore() As Object
            Return NewReportParam()
        End Function

        Public Function NewReportParam() As ReportParam
            Return NewReportParam(True)
        End Function
        Public Function NewReportParam(ByVal LoadDefaults As Boolean) As ReportParam
            Dim nObject As New ReportParam
            nObject.ParentList = Me


            ' Only brand-new records get a new GUID and defaults; when loading, the GUID comes
            ' from the DTO given to LoadDataFromDto.
            If LoadDefaults Then
                nObject.DtoGUID = Guid.NewGuid
                nObject.LoadDefaults()
            End If

            Me.Add(nObject)
            Return nObject
        End Function
        Public ReadOnly Property Query() As ReportParamQueryHelper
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

            ' A non-null emitter service is called directly; otherwise a client comes from the
            ' DataManager and is closed in Finally even if the call throws.
            Dim r As EmitterDataService = m_DataManager.EmitterDataService
            Dim aList() As dtoReportParam
            If r IsNot Nothing Then
                aList = r.GetReportParams(Me.Query.DataQuery, m_DataManager.UserAuth).ToArray
            Else
                Dim ds As PosBeServiceClient = m_DataManager.DataService
                Try
                    aList = ds.GetReportParams(Me.Query.DataQuery, m_DataManager.UserAuth)
                Finally
                    ds.Close()
                End Try
            End If

            ' Items are created with LoadDefaults False because LoadDataFromDto fills in their
            ' GUID and values.
            For Each aa In aList
                NewReportParam(False).LoadDataFromDto(aa)
            Next
        End Sub


        Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
            Me.ClearItems()
            Dim r As EmitterDataService = m_DataManager.EmitterDataService
            Dim aList() As dtoReportParam
            If r IsNot Nothing Then
                aList = r.GetReportParamWithDetails(Id, m_DataManager.UserAuth).ToArray
            Else
                Dim ds As PosBeServiceClient = m_DataManager.DataService
                Try
                    ' The client takes an Integer, and CInt rounds to nearest with ties to even,
                    ' so 2.5 becomes 2 and 3.5 becomes 4; values outside the Integer range throw
                    ' OverflowException.
                    aList = ds.GetReportParamWithDetails(CInt(Id), m_DataManager.UserAuth)
                Finally
                    ds.Close()
                End Try
            End If

            For Each aa In aList
                NewReportParam(False).LoadDataFromDto(aa)
            Next
        End Sub
        Public Overrides Sub Update()
            Dim alist As New List(Of dtoReportParam)
            ' Or evaluates both flags, and an item is sent if either is set; untouched items stay
            ' out of the batch.
            alist.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
            ' Deleted items go in the same batch as DTOs, after the live ones.
            alist.AddRange(From dBo In Me.DeletedItems Select dBo.GetDto)
            Dim r As EmitterDataService = m_DataManager.EmitterDataService
            Dim d() As dtoReportParam
            If r IsNot Nothing Then
                d = r.UpdateReportParams(alist.ToArray, m_DataManager.UserAuth).ToArray
            Else
                Dim ds As PosBeServiceClient = m_DataManager.DataService
                Try
                    d = ds.UpdateReportParams(alist.ToArray, m_DataManager.UserAuth)
                Finally
                    ds.Close()
                End Try
            End If

            ' The DTOs the service returns, not the ones sent, are merged, so items end up holding
            ' what came back.
            Me.MergeDtos(d)
        End Sub
        Public Sub MergeDtos(ByVal dtoList() As dtoReportParam)

            Dim eDto As dtoReportParam

            For Each eDto In dtoList

                With eDto
                    ' A DTO marked deleted only removes its entry from DeletedItems and leaves the
                    ' live items alone.
                    If .IsDeleted Then
                        Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                    Else
                        ' Matching by DtoGUID updates the existing item in place; a GUID with no
                        ' live match becomes a new item.
                        Dim nDBo As ReportParam = Me.GetMatchingOrNewMemberByGUID(.DtoGUID())
                        nDBo.LoadDataFromDto(eDto)
                    End If
                End With

            Next

        End Sub

        ''' <summary>
        ''' Returns the first item whose DtoGUID equals g, or else adds a new item without defaults;
        ''' a LINQ query is never Nothing, so only the count decides.
        ''' </summary>
        Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As ReportParam
            Dim d As ReportParam = Nothing
            Dim a = (From s In Me Where s.DtoGUID = g Select s)
            If Not IsNothing(a) AndAlso a.Count > 0 Then
                d = a(0)
            Else
                d = NewReportParam(False)
            End If
            Return d
        End Function
        ''' <summary>
        ''' Searches from the end and removes only the first match found, so a GUID listed twice
        ''' loses just its last entry.
        ''' </summary>
        Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
            For i = Me.DeletedItems.Count - 1 To 0 Step -1
                If Me.DeletedItems(i).DtoGUID = g Then
                    Me.DeletedItems.RemoveAt(i)
                    Exit Sub
                End If
            Next
        End Sub
        Public Function GetClone() As ReportParamCollection
            Dim n As New ReportParamCollection(m_DataManager)
            For Each v In Me
                ' Clones are added with Add rather than NewReportParam, so this method sets no
                ' ParentList on them; the new collection shares this DataManager.
                n.Add(v.GetClone)
            Next
            Return n
        End Function

End Class
