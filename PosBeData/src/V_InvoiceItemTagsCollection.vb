' Manages a bindable list of V_InvoiceItemTags rows that can stand alone with its own DataManager
' or belong to an InvoiceDtl. Loading comes in two forms: by the query helper's criteria, or by an
' Id passed to the detail service call. Update sends pending changes and merges the reply by GUID.
' Every service call goes through the DataManager property, which falls back to the parent's list,
' so child lists reach the service without holding a DataManager of their own.
Imports GalriVik

Public Class V_InvoiceItemTagsCollection
    Inherits BindingListView(Of V_InvoiceItemTags)
    Dim m_QueryHelper As New PosCommon.V_InvoiceItemTagsQueryHelper
    Private m_OrderByField As String = ""
    Private m_DataManager As DataManager
    ''' <summary>
    ''' Set by the InvoiceDtl constructor, and copied by GetClone, so a cloned child list keeps the
    ''' same parent.
    ''' </summary>
    Private m_ParentInvoiceDtl As InvoiceDtl

    Public Sub New(ByVal dm As DataManager)
        Me.m_DataManager = dm
    End Sub
    Public Sub New()
    End Sub
    ''' <summary>
    ''' This constructor sets only the parent, so the DataManager property has to resolve through
    ''' that parent's ParentList.
    ''' </summary>
    Public Sub New(ByVal parentO As InvoiceDtl)
        Me.m_ParentInvoiceDtl = parentO
    End Sub
    Public ReadOnly Property DataManager() As DataManager
        Get
            ' Example: a list built with New(parent) has no DataManager field, so this returns
            ' parent.ParentList.DataManager. If neither a DataManager nor a parent was given, the
            ' lookup fails with a null reference.
            If m_DataManager Is Nothing Then
                Return Me.m_ParentInvoiceDtl.ParentList.DataManager
            Else
                Return Me.m_DataManager
            End If
        End Get
    End Property
    Public ReadOnly Property ParentInvoiceDtl() As InvoiceDtl
        Get
            Return Me.m_ParentInvoiceDtl
        End Get
    End Property
    Protected Overrides Function AddNewCore() As Object
        Return NewV_InvoiceItemTags()
    End Function
    Public Function NewV_InvoiceItemTags() As V_InvoiceItemTags
        Return NewV_InvoiceItemTags(True)
    End Function
    ''' <summary>
    ''' With LoadDefaults True, the row gets a new GUID and its defaults; the load and merge paths
    ''' pass False and fill the row from a DTO instead.
    ''' </summary>
    Public Function NewV_InvoiceItemTags(ByVal LoadDefaults As Boolean) As V_InvoiceItemTags
        Dim cntrl As V_InvoiceItemTags = New V_InvoiceItemTags
        cntrl.ParentList = Me
        If LoadDefaults = True Then
            cntrl.DtoGUID = Guid.NewGuid()
            cntrl.LoadDefaults()
        End If
        Me.Add(cntrl)
        Return cntrl
    End Function
    Public ReadOnly Property Query() As PosCommon.V_InvoiceItemTagsQueryHelper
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

        ' The property is read on each use rather than cached, so a DataManager resolved through
        ' the parent is fetched again for each call.
        Dim ds = DataManager.EmitterDataService
        Dim dtos() As PosCommon.dtoV_InvoiceItemTags
        If ds IsNot Nothing Then
            dtos = ds.GetV_InvoiceItemTagss(Query.DataQuery, DataManager.UserAuth).ToArray
        Else
            Dim client = DataManager.DataService
            Try
                dtos = client.GetV_InvoiceItemTagss(Query.DataQuery, DataManager.UserAuth)
            Finally
                client.Close()
            End Try
        End If
        For Each x In dtos
            Me.NewV_InvoiceItemTags(False).LoadDataFromDto(x)
        Next
    End Sub

    ''' <summary>
    ''' The list is cleared first, so on a failed call it stays empty rather than keeping the
    ''' earlier rows.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.ClearItems()

        Dim ds = DataManager.EmitterDataService
        Dim dtos() As PosCommon.dtoV_InvoiceItemTags
        If ds IsNot Nothing Then
            dtos = ds.GetV_InvoiceItemTagsWithDetails(Id, DataManager.UserAuth).ToArray
        Else
            Dim client = DataManager.DataService
            Try
                ' The client overload takes an Integer, so CInt rounds half to even: an Id of 12.5
                ' becomes 12 and 13.5 becomes 14. An Id outside the Integer range throws
                ' OverflowException before the call, though the client is still closed. The
                ' emitter path gets the Decimal unchanged.
                dtos = client.GetV_InvoiceItemTagsWithDetails(CInt(Id), DataManager.UserAuth)
            Finally
                client.Close()
            End Try
        End If
        For Each x In dtos
            Me.NewV_InvoiceItemTags(False).LoadDataFromDto(x)
        Next
    End Sub

    Public Overrides Sub Update()
        Dim dtoList As New List(Of PosCommon.dtoV_InvoiceItemTags)
        ' Changed or inserted rows and every deleted row go out in one array, so the service sees
        ' all pending work in a single call.
        dtoList.AddRange((From s In Me Where s.HasChanges = True Or s.IsInserted = True Select s.GetDto()))
        dtoList.AddRange((From dBo In Me.DeletedItems Select dBo.GetDto()))

        Dim ds = DataManager.EmitterDataService
        Dim dtos() As PosCommon.dtoV_InvoiceItemTags
        If ds IsNot Nothing Then
            dtos = ds.UpdateV_InvoiceItemTagss(dtoList.ToArray, DataManager.UserAuth).ToArray
        Else
            Dim client = DataManager.DataService
            Try
                dtos = client.UpdateV_InvoiceItemTagss(dtoList.ToArray, DataManager.UserAuth)
            Finally
                client.Close()
            End Try
        End If
        MergeDtos(dtos)
    End Sub
    ''' <summary>
    ''' The reply drives the merge: deleted DTOs clear their DeletedItems entry, and the rest update
    ''' or add list rows by GUID.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList() As PosCommon.dtoV_InvoiceItemTags)
        For Each x In dtoList
            With x
                If .IsDeleted Then
                    Me.RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    Me.GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(x)
                End If
            End With
        Next
    End Sub
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As System.Guid) As V_InvoiceItemTags
        ' When no row has the GUID, a new row without defaults is appended before being returned,
        ' so the list grows by one.
        Dim x = (From s In Me Where s.DtoGUID = g Select s)
        If x IsNot Nothing AndAlso x.Count > 0 Then
            Return x(0)
        End If
        Return Me.NewV_InvoiceItemTags(False)
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Only the last matching entry is removed; an earlier entry with the same GUID would
        ' remain.
        For x = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(x).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(x)
                Return
            End If
        Next
    End Sub
    Public Function GetClone() As V_InvoiceItemTagsCollection
        ' The copy is built from the data manager field and keeps the parent InvoiceDtl, so a copy
        ' of an InvoiceDtl-owned list still finds its data manager. Deleted rows are not copied.
        Dim xList As New V_InvoiceItemTagsCollection(Me.m_DataManager)
        xList.m_ParentInvoiceDtl = m_ParentInvoiceDtl
        For Each obj In Me
            xList.Add(obj.GetClone())
        Next
        Return xList
    End Function
End Class
