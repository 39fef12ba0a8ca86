''' <summary>
''' Holds a bindable list of vendor catalog rows and moves them to and from a data service as DTOs.
''' Each load clears the list, then fetches DTOs through the data manager's emitter service if it
''' has one, or else through a new service client that is closed afterwards, and wraps each DTO in a
''' row made by NewV_VendorCatalog(False). Update sends changed, inserted and deleted rows and
''' passes the returned DTOs to MergeDtos, which matches them to rows by DtoGUID, so a row's GUID
''' must not change between sending and merging. The remaining functions scan the loaded rows by
''' vendor part number, UPC or PLU to pick costs and to decide which of several rows sharing a PLU
''' should win.
''' </summary>
Public Class V_VendorCatalogCollection
    Inherits GalriVik.BindingListView(Of V_VendorCatalog)

    ''' <summary>
    ''' Supplies the filter for LoadDataUsingQuery through its DataQuery() result, so callers set
    ''' criteria through the Query property before loading.
    ''' </summary>
    Private m_QueryHelper As New PosCommon.V_VendorCatalogQueryHelper
    Private m_OrderByField As String = ""
    ''' <summary>
    ''' Only the constructor taking a DataManager sets this, and every load, save and add method
    ''' dereferences it, so a collection built with the parameterless constructor must not call
    ''' them.
    ''' </summary>
    Private m_DataManager As DataManager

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

    ''' <summary>
    ''' Lets a bound grid's new-row action go through the same path as code, so such rows also get a
    ''' fresh GUID and defaults.
    ''' </summary>
    Protected Overrides Function AddNewCore() As Object
        Return NewV_VendorCatalog()
    End Function

    Public Function NewV_VendorCatalog() As V_VendorCatalog
        Return NewV_VendorCatalog(True)
    End Function

    ''' <summary>
    ''' True gives the row a new DtoGUID and its defaults, as for a user-created row; False is for
    ''' rows filled from a DTO straight away. ParentList is set before Add in both cases, so the row
    ''' is already linked to this list when it joins it.
    ''' </summary>
    Public Function NewV_VendorCatalog(LoadDefaults As Boolean) As V_VendorCatalog
        Dim result As New V_VendorCatalog
        result.ParentList = Me
        If LoadDefaults Then
            result.DtoGUID = Guid.NewGuid
            result.LoadDefaults()
        End If
        Add(result)
        Return result
    End Function

    Public ReadOnly Property Query As PosCommon.V_VendorCatalogQueryHelper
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

    ''' <summary>
    ''' Clearing first makes a reload replace the rows instead of appending to them.
    ''' </summary>
    Public Sub LoadDataUsingQuery()
        Me.Clear()
        Dim es As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList As PosCommon.dtoV_VendorCatalog()
        ' The emitter service is used when present; otherwise a new client is taken from
        ' DataService and closed in Finally even if the call throws.
        If es IsNot Nothing Then
            dtoList = es.GetV_VendorCatalogs(Query.DataQuery(), m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = ws.GetV_VendorCatalogs(Query.DataQuery(), m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        For Each dto As PosCommon.dtoV_VendorCatalog In dtoList
            ' False skips the new GUID and the defaults, because the row is filled from the DTO at
            ' once.
            NewV_VendorCatalog(False).LoadDataFromDto(dto)
        Next
    End Sub

    ''' <summary>
    ''' Same flow as LoadDataUsingQuery, but the DTOs are fetched by Id instead of by the query.
    ''' </summary>
    Public Overrides Sub LoadDataWithDetails(Id As Decimal)
        Me.Clear()
        Dim es As EmitterDataService = m_DataManager.EmitterDataService
        Dim dtoList As PosCommon.dtoV_VendorCatalog()
        If es IsNot Nothing Then
            dtoList = es.GetV_VendorCatalogWithDetails(Id, m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                dtoList = ws.GetV_VendorCatalogWithDetails(Id, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        For Each dto As PosCommon.dtoV_VendorCatalog In dtoList
            NewV_VendorCatalog(False).LoadDataFromDto(dto)
        Next
    End Sub

    ' Save
    Public Overrides Sub Update()
        Dim ds As New List(Of PosCommon.dtoV_VendorCatalog)
        ' A row is sent when it has changes or is newly inserted; unchanged rows are left out of
        ' the request.
        ds.AddRange(Me.Where(Function(s) s.HasChanges Or s.IsInserted).[Select](Function(s) s.GetDto))
        ' Rows removed from the list are kept in DeletedItems and are sent as well, so the service
        ' also receives the deletions.
        ds.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))
        Dim es As EmitterDataService = m_DataManager.EmitterDataService
        Dim RVds As PosCommon.dtoV_VendorCatalog()
        If es IsNot Nothing Then
            RVds = es.UpdateV_VendorCatalogs(ds.ToArray, m_DataManager.UserAuth).ToArray
        Else
            Dim ws As PosBeServiceClient = m_DataManager.DataService
            Try
                RVds = ws.UpdateV_VendorCatalogs(ds.ToArray, m_DataManager.UserAuth)
            Finally
                ws.Close()
            End Try
        End If
        ' The returned DTOs are merged into the existing rows by GUID instead of reloading, so row
        ' objects already bound to views are updated in place.
        Me.MergeDtos(RVds)
    End Sub

    ''' <summary>
    ''' Sends the selected rows plus any pending deletions, together with the department, category
    ''' and default settings, always through the service client and never the emitter service; the
    ''' local list is not changed.
    ''' </summary>
    Public Sub AddSelectedItems(Import_CD As String, Dept_ID As Integer,
                                Category_ID As Integer, Sub_Category_ID As Integer,
                                CreateInventory As Boolean, CreateCase As Boolean,
                                Default_Mfg As String, Default_Vendor_YN As String,
                                Optional StoreCatalogID As Integer = 0)
        Dim cD As New List(Of PosCommon.dtoV_VendorCatalog)
        cD.AddRange(Me.Where(Function(s) s.Selected).[Select](Function(s) s.GetDto))
        cD.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))
        Dim ws As PosBeServiceClient = m_DataManager.DataService
        Try
            ws.GetAddCatalogItems(cD.ToArray, Import_CD, Dept_ID,
                                  Category_ID, Sub_Category_ID,
                                  CreateInventory, CreateCase, Default_Mfg,
                                  Default_Vendor_YN, m_DataManager.UserAuth, StoreCatalogID)
        Finally
            ws.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same selection as AddSelectedItems and sends it with Vendor_ID to
    ''' GetAddCatalogNutrifacts through the service client.
    ''' </summary>
    Public Sub AddSelectedNutrifacts(Vendor_ID As Integer)
        Dim cD As New List(Of PosCommon.dtoV_VendorCatalog)
        cD.AddRange(Me.Where(Function(s) s.Selected).[Select](Function(s) s.GetDto))
        cD.AddRange(Me.DeletedItems.Select(Function(dBo) dBo.GetDto))
        Dim ws As PosBeServiceClient = m_DataManager.DataService
        Try
            ws.GetAddCatalogNutrifacts(cD.ToArray, Vendor_ID, m_DataManager.UserAuth)
        Finally
            ws.Close()
        End Try
    End Sub

    ''' <summary>
    ''' A DTO flagged as deleted drops its pending deletion from DeletedItems; any other DTO
    ''' refreshes the row with the same GUID, or fills a newly added row when none matches.
    ''' </summary>
    Public Sub MergeDtos(dtoList() As PosCommon.dtoV_VendorCatalog)
        For Each dto As PosCommon.dtoV_VendorCatalog In dtoList
            With dto
                If .IsDeleted Then
                    RemoveDeletedItemFromCollectionByGUID(.DtoGUID)
                Else
                    GetMatchingOrNewMemberByGUID(.DtoGUID).LoadDataFromDto(dto)
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Linear search over the list; if several rows share the GUID, the first one in list order is
    ''' used.
    ''' </summary>
    Public Function GetMatchingOrNewMemberByGUID(ByVal g As Guid) As V_VendorCatalog
        Dim result As V_VendorCatalog = Nothing
        Dim ds = From s In Me Where s.DtoGUID = g Select s
        If ds IsNot Nothing AndAlso ds.Count > 0 Then
            result = ds(0)
        Else
            ' The new row gets no GUID or defaults here; MergeDtos fills it from the DTO right
            ' after.
            result = NewV_VendorCatalog(False)
        End If
        Return result
    End Function

    Private Sub RemoveDeletedItemFromCollectionByGUID(ByVal g As Guid)
        ' Walks backwards and stops at the first match, so only the last entry with that GUID is
        ' removed.
        For index As Integer = Me.DeletedItems.Count - 1 To 0 Step -1
            If Me.DeletedItems(index).DtoGUID = g Then
                Me.DeletedItems.RemoveAt(index)
                Return
            End If
        Next
    End Sub
    ''' <summary>
    ''' Returns the price of the first row in list order with this part number and a non-zero price;
    ''' Nothing means no row had one, which callers can tell apart from zero.
    ''' </summary>
    Public Function GetLastPurchaseUnitPrice(Vendor_Num_TX As String) As Decimal?
        For Each dt As V_VendorCatalog In Me
            If dt.Vendor_Num_TX = Vendor_Num_TX _
                AndAlso dt.PurchaseUnitPrice <> 0 Then
                Return dt.PurchaseUnitPrice
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Same pattern using Cost_NR; a missing cost counts as zero and the row is skipped.
    ''' </summary>
    Public Function GetCostByMatchingVendorPartNo(Vendor_Num_TX As String) As Decimal?
        For Each dt As V_VendorCatalog In Me
            If dt.Vendor_Num_TX = Vendor_Num_TX _
            AndAlso dt.Cost_NR.GetValueOrDefault <> 0 Then
                Return dt.Cost_NR
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Same as GetCostByMatchingVendorPartNo, but rows are matched by UPC_TX.
    ''' </summary>
    Public Function GetCostByMatchingUPC(UPC As String) As Decimal?
        For Each dt As V_VendorCatalog In Me
            If dt.UPC_TX = UPC _
            AndAlso dt.Cost_NR.GetValueOrDefault <> 0 Then
                Return dt.Cost_NR
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' The row is chosen by a non-zero Price_NR, but the value returned is that row's
    ''' Last_Puchase_Price_NR.
    ''' </summary>
    Public Function GetLastPurchaseCaseOrItemPrice(Vendor_Num_TX As String) As Decimal?
        For Each dt As V_VendorCatalog In Me
            If dt.Vendor_Num_TX = Vendor_Num_TX _
            AndAlso dt.Price_NR.HasValue _
            AndAlso dt.Price_NR.GetValueOrDefault <> 0 Then
                Return dt.Last_Puchase_Price_NR
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Same pattern as the cost lookups, using Last_Freight_Cost_NR, with a missing value treated
    ''' as zero.
    ''' </summary>
    Public Function GetLastFreightCost(Vendor_Num_TX As String) As Decimal?
        For Each dt As V_VendorCatalog In Me
            If dt.Vendor_Num_TX = Vendor_Num_TX _
                AndAlso dt.Last_Freight_Cost_NR.GetValueOrDefault <> 0 Then
                Return dt.Last_Freight_Cost_NR
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' True when some selected row shares dtl's PLU under a different vendor part number; rows with
    ''' the same part number, dtl included, never count. An empty or Nothing PLU compares equal to
    ''' String.Empty in VB and returns False.
    ''' </summary>
    Public Function IsDuplicatePLUSelected(dtl As V_VendorCatalog) As Boolean
        If dtl.PLU_TX = String.Empty Then
            Return False
        End If
        Dim selectedlist = From p As V_VendorCatalog In Me Where p.PLU_TX = dtl.PLU_TX And p.Vendor_Num_TX <> dtl.Vendor_Num_TX And p.Selected Select p
        For Each itm In selectedlist
            Return True
        Next
        Return False
    End Function
    ''' <summary>
    ''' Same as IsDuplicatePLUSelected, but only rows with the same Store_Catalog_ID count, and a
    ''' missing ID is treated as 0 on both sides.
    ''' </summary>
    Public Function IsDuplicatePLUSelectedHQ(dtl As V_VendorCatalog) As Boolean
        If dtl.PLU_TX = String.Empty Then
            Return False
        End If
        Dim selectedlist = From p As V_VendorCatalog In Me Where p.Store_Catalog_ID.GetValueOrDefault = dtl.Store_Catalog_ID.GetValueOrDefault AndAlso p.PLU_TX = dtl.PLU_TX AndAlso p.Vendor_Num_TX <> dtl.Vendor_Num_TX AndAlso p.Selected Select p
        For Each itm In selectedlist
            Return True
        Next
        Return False
    End Function
    ''' <summary>
    ''' Decides whether dtl wins among rows sharing its PLU under other part numbers, taken from all
    ''' rows or, with InSelected, only selected ones. dtl loses if a rival was purchased and dtl was
    ''' not, or if both have the same purchase status and the rival's size beats dtl's. Example:
    ''' both never purchased, dtl "12", rival "16" gives False, and dtl "16", rival "12" gives True.
    ''' An empty PLU returns True.
    ''' </summary>
    Public Function IsPurchasedOrLargestPLU(dtl As V_VendorCatalog, InSelected As Boolean) As Boolean
        If dtl.PLU_TX = String.Empty Then
            Return True
        End If
        Dim selectedlist As IEnumerable(Of V_VendorCatalog)
        If InSelected Then
            selectedlist = From p As V_VendorCatalog In Me Where p.PLU_TX = dtl.PLU_TX AndAlso p.Vendor_Num_TX <> dtl.Vendor_Num_TX AndAlso p.Selected Select p
        Else
            selectedlist = From p As V_VendorCatalog In Me Where p.PLU_TX = dtl.PLU_TX AndAlso p.Vendor_Num_TX <> dtl.Vendor_Num_TX Select p
        End If
        For Each itm In selectedlist
            If itm.Last_Puchase_DT.HasValue Then
                If Not dtl.Last_Puchase_DT.HasValue Then
                    'itm is the last purchased item, return false.  
                    Return False
                End If
            End If
            ' Only the presence of a purchase date is compared, not the dates themselves. A
            ' purchased dtl facing an unpurchased rival skips this block and keeps winning.
            If dtl.Last_Puchase_DT.HasValue AndAlso itm.Last_Puchase_DT.HasValue _
                OrElse Not dtl.Last_Puchase_DT.HasValue AndAlso Not itm.Last_Puchase_DT.HasValue Then
                'if both last purchased, go to size
                'both never purchased, go to size
                ' if both numeric compare size
                If IsNumeric(dtl.Size_TX) AndAlso IsNumeric(itm.Size_TX) Then
                    ' if current size is larger than dtlsize return false
                    If CDec(itm.Size_TX) > CDec(dtl.Size_TX) Then
                        ' Equal sizes do not disqualify, so two rows of the same size both return
                        ' True.
                        Return False
                    End If
                ElseIf IsNumeric(itm.Size_TX) Then
                    ' A numeric rival size beats a non-numeric dtl size; if neither size is
                    ' numeric, dtl still wins.
                    Return False
                End If
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Same rules as IsPurchasedOrLargestPLU, with rivals limited to rows of the same
    ''' Store_Catalog_ID and a missing ID treated as 0.
    ''' </summary>
    Public Function IsPurchasedOrLargestPLUHQ(dtl As V_VendorCatalog, InSelected As Boolean) As Boolean
        If dtl.PLU_TX = String.Empty Then
            Return True
        End If
        Dim selectedlist As IEnumerable(Of V_VendorCatalog)
        If InSelected Then
            selectedlist = From p As V_VendorCatalog In Me Where p.Store_Catalog_ID.GetValueOrDefault = dtl.Store_Catalog_ID.GetValueOrDefault AndAlso p.PLU_TX = dtl.PLU_TX AndAlso p.Vendor_Num_TX <> dtl.Vendor_Num_TX AndAlso p.Selected Select p
        Else
            selectedlist = From p As V_VendorCatalog In Me Where p.Store_Catalog_ID.GetValueOrDefault = dtl.Store_Catalog_ID.GetValueOrDefault AndAlso p.PLU_TX = dtl.PLU_TX AndAlso p.Vendor_Num_TX <> dtl.Vendor_Num_TX Select p
        End If
        For Each itm In selectedlist
            If itm.Last_Puchase_DT.HasValue Then
                If Not dtl.Last_Puchase_DT.HasValue Then
                    'itm is the last purchased item, return false.  
                    Return False
                End If
            End If
            If dtl.Last_Puchase_DT.HasValue AndAlso itm.Last_Puchase_DT.HasValue _
                OrElse Not dtl.Last_Puchase_DT.HasValue AndAlso Not itm.Last_Puchase_DT.HasValue Then
                'if both last purchased, go to size
                'both never purchased, go to size
                ' if both numeric compare size
                If IsNumeric(dtl.Size_TX) AndAlso IsNumeric(itm.Size_TX) Then
                    ' if current size is larger than dtlsize return false
                    If CDec(itm.Size_TX) > CDec(dtl.Size_TX) Then
                        Return False
                    End If
                ElseIf IsNumeric(itm.Size_TX) Then
                    Return False
                End If
            End If
        Next
        Return True
    End Function

End Class
