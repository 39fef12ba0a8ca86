' Keeps an invoice's detail lines as a bindable list and moves them to and from the back end as
' dto arrays. Each load or save first asks the DataManager for an in-process EmitterDataService
' and uses the PosBeServiceClient only when there is none. Loads rebuild the list from the
' returned dtos. Update sends pending changes in one call, and MergeDtos folds the returned dtos
' back in, matched by DtoGUID.
Imports GalriVik
Imports PosCommon

Public Class InvoiceDtlCollection
    Inherits BindingListView(Of InvoiceDtl)

    Private m_QueryHelper As New InvoiceDtlQueryHelper
    Private m_OrderByField As String = ""

    Private m_DataManager As PosBeData.DataManager
    ''' <summary>
    ''' Set only by the invoice-owned constructor; DataManager reads through it when no data manager
    ''' was given directly.
    ''' </summary>
    Private m_ParentInvoice As PosBeData.Invoice

    Private m_Ref_Discounts As RefDiscountLevelCollection = Nothing

    Public Sub New(ByVal dm As DataManager)
        m_DataManager = dm
    End Sub
    Public Sub New(ByVal parentO As Invoice)
        m_ParentInvoice = parentO
    End Sub
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Prefers the data manager passed to the constructor, else reaches it through the parent
    ''' invoice's list; with neither set, as after the parameterless constructor, reading it throws
    ''' a NullReferenceException.
    ''' </summary>
    Public ReadOnly Property DataManager() As DataManager
        Get
            If m_DataManager Is Nothing Then
                Return m_ParentInvoice.ParentList.DataManager
            Else
                Return m_DataManager
            End If
        End Get
    End Property
    Public ReadOnly Property ParentInvoice() As Invoice
        Get
            Return m_ParentInvoice
        End Get
    End Property

    Protected Overrides Function AddNewCore() As Object
        Return NewInvoiceDtl()
    End Function

    Public Function NewInvoiceDtl() As InvoiceDtl
        Return NewInvoiceDtl(True)
    End Function

    ''' <summary>
    ''' True gives the line a fresh DtoGUID and its defaults, as for a row a user adds; the loaders
    ''' pass False because LoadDataFromDto then supplies the GUID and values. Either way the line is
    ''' linked to this list and appended.
    ''' </summary>
    Public Function NewInvoiceDtl(ByVal LoadDefaults As Boolean) As InvoiceDtl
        Dim o As New InvoiceDtl
        o.ParentList = Me
        If LoadDefaults = True Then
            o.DtoGUID = System.Guid.NewGuid
            o.LoadDefaults()
        End If
        Me.Add(o)
        Return o
    End Function

    Public ReadOnly Property Query() As InvoiceDtlQueryHelper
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
        Dim ds As EmitterDataService = Me.DataManager.EmitterDataService
        Dim dtoList As dtoInvoiceDtl()
        If Not ds Is Nothing Then
            dtoList = ds.GetInvoiceDtls(Me.Query.DataQuery, Me.DataManager.UserAuth).ToArray
        Else
            Dim client As PosBeServiceClient = Me.DataManager.DataService
            Try
                dtoList = client.GetInvoiceDtls(Me.Query.DataQuery, Me.DataManager.UserAuth)
                client.Close()
            Catch
                client.Abort()
                Throw
            End Try
        End If
        For Each dto As dtoInvoiceDtl In dtoList
            Me.NewInvoiceDtl(False).LoadDataFromDto(dto)
        Next
    End Sub
    Public Overrides Sub LoadDataWithDetails(ByVal Id As Decimal)
        Me.ClearItems()
        Dim ds As EmitterDataService = Me.DataManager.EmitterDataService
        Dim dtoList As dtoInvoiceDtl()
        If Not ds Is Nothing Then
            dtoList = ds.GetInvoiceDtlWithDetails(Id, Me.DataManager.UserAuth).ToArray
        Else
            Dim client As PosBeServiceClient = Me.DataManager.DataService
            Try
                dtoList = client.GetInvoiceDtlWithDetails(Id, Me.DataManager.UserAuth)
                client.Close()
            Catch
                client.Abort()
                Throw
            End Try
        End If
        For Each dto As dtoInvoiceDtl In dtoList
            Me.NewInvoiceDtl(False).LoadDataFromDto(dto)
        Next

    End Sub
    Public Overrides Sub Update()
        'Update in SQL
        Dim dtoList As New List(Of dtoInvoiceDtl)
        ' Only changed or inserted lines are sent, followed by the dtos of deleted lines, so one
        ' call carries inserts, updates and deletes; with nothing pending an empty array is still
        ' sent.
        dtoList.AddRange(From s In Me Where s.HasChanges Or s.IsInserted Select s.GetDto())
        dtoList.AddRange(DeletedItems.Select(Function(dBo) dBo.GetDto))
        Dim ds As EmitterDataService = Me.DataManager.EmitterDataService
        Dim retDtos() As dtoInvoiceDtl
        If Not ds Is Nothing Then
            retDtos = ds.UpdateInvoiceDtls(dtoList.ToArray, Me.DataManager.UserAuth).ToArray
        Else
            Dim client As PosBeServiceClient = Me.DataManager.DataService
            Try
                retDtos = client.UpdateInvoiceDtls(dtoList.ToArray, Me.DataManager.UserAuth)
                client.Close()
            Catch
                client.Abort()
                Throw
            End Try
        End If


        MergeDtos(retDtos)

    End Sub
    ''' <summary>
    ''' For a returned dto marked deleted, its entry leaves DeletedItems; any other dto refreshes
    ''' the line with the same DtoGUID, or is appended as a new line if none matches.
    ''' </summary>
    Public Sub MergeDtos(ByVal dtoList As dtoInvoiceDtl())
        For Each dto As dtoInvoiceDtl In dtoList
            Dim dato As dtoInvoiceDtl = dto
            If dato.IsDeleted Then
                RemoveDeletedItemFromCollectionByGUID(dato.DtoGUID)
            Else
                GetMatchingOrNewMemberByGUID(dato.DtoGUID).LoadDataFromDto(dto)
            End If
        Next
    End Sub
    ''' <summary>
    ''' A GUID no member has yields a new line appended without defaults, which the caller must fill
    ''' from a dto.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(g As Guid) As InvoiceDtl
        Dim retItem As InvoiceDtl = Nothing
        Dim mItems = From s In Me Where s.DtoGUID = g Select s
        If Not mItems Is Nothing AndAlso mItems.Count > 0 Then
            retItem = mItems(0)
        Else
            retItem = Me.NewInvoiceDtl(False)
        End If
        Return retItem
    End Function
    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Walks from the end and stops at the first match, so one entry goes per call; with three
        ' deleted items and a match at index 1, it checks 2, then removes 1.
        For b As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(b).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(b)
                Return
            End If
        Next
    End Sub
    ''' <summary>
    ''' First call loads the levels whose Activ_YN equals "Y", ordered by Ref_Discount_Level_ID,
    ''' through this list's DataManager; later calls return that cached collection without
    ''' reloading.
    ''' </summary>
    Public Function RefDiscounts() As RefDiscountLevelCollection
        If (m_Ref_Discounts Is Nothing) Then
            Dim tmp As New RefDiscountLevelCollection(Me.DataManager)
            tmp.Query.DataQuery.OrderBy = "Ref_Discount_Level_ID"
            tmp.Query.SetWhere_Activ_YN_Equals("Y")
            tmp.LoadDataUsingQuery()
            m_Ref_Discounts = tmp
            Return m_Ref_Discounts
        Else
            Return m_Ref_Discounts

        End If
    End Function
    Public Function GetClone() As InvoiceDtlCollection
        ' The copy keeps the directly given data manager and the parent invoice, so a clone of an
        ' invoice-owned list still finds its data manager.
        Dim coll As New InvoiceDtlCollection(m_DataManager)
        coll.m_ParentInvoice = m_ParentInvoice
        ' Clones are added with Add, not NewInvoiceDtl, so no new GUIDs or defaults are made; the
        ' query helper and order-by field start fresh.
        For Each item As InvoiceDtl In Me
            coll.Add(item.GetClone)
        Next
        Return coll
    End Function
End Class
