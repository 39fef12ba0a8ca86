Partial Public Class CostChangeQueryHelper
   Inherits GalriVik.BaseQueryHelper
   Public Sub SetWhere_Item_ID_IN_VendorPartNo(ByVal Vendor_ID As Integer, ByVal Default_YN As Boolean)
      If Vendor_ID > 0 Then
         Dim qcCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
         qcCriteria.colname = "Item_ID"
         qcCriteria.op = GalriVik.DataqueryOps.InQuery
         qcCriteria.NamedSubQuery = "Select Item_ID from VendorPartNo"
         Dim qLinkCriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
         qLinkCriteria.colname = "Vendor_ID"
         qLinkCriteria.op = GalriVik.DataqueryOps._Equals
         qLinkCriteria.value = Vendor_ID
         qcCriteria.NameSubQueryCriteria.Add(qLinkCriteria)
         If Default_YN Then
            Dim qDefaultCriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
            qDefaultCriteria.colname = "Default_Vendor_YN"
            qDefaultCriteria.op = GalriVik.DataqueryOps._Equals
            qDefaultCriteria.value = "Y"
            qcCriteria.NameSubQueryCriteria.Add(qDefaultCriteria)
         End If
         ' Activ_YN = 'Y' is added whatever Default_YN is, so inactive part number rows never
         ' qualify an item here.
         Dim aYNCriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
         aYNCriteria.colname = "Activ_YN"
         aYNCriteria.op = GalriVik.DataqueryOps._Equals
         aYNCriteria.value = "Y"
         qcCriteria.NameSubQueryCriteria.Add(aYNCriteria)
      End If
   End Sub

   ''' <summary>
   ''' Same subquery as SetWhere_Item_ID_IN_VendorPartNo but without the Vendor_ID &gt; 0 guard, so
   ''' a zero or negative id still adds a filter, matching only VendorPartNo rows that carry that
   ''' vendor id.
   ''' </summary>
   Public Sub SetWhere_Item_ID_IN_DefaultVendorPartNo(ByVal Vendor_ID As Integer, ByVal Default_YN As Boolean)
      ' The outer criterion from NewQueryCriteria is configured in place and never added by hand,
      ' whereas the subquery conditions below are built with New and attached to its
      ' NameSubQueryCriteria, so they apply inside the subquery rather than to the main query.
      Dim qcCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
      qcCriteria.colname = "Item_ID"
      qcCriteria.op = GalriVik.DataqueryOps.InQuery
      qcCriteria.NamedSubQuery = "Select Item_ID from VendorPartNo"
      Dim qLinkCriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
      qLinkCriteria.colname = "Vendor_ID"
      qLinkCriteria.op = GalriVik.DataqueryOps._Equals
      qLinkCriteria.value = Vendor_ID
      qcCriteria.NameSubQueryCriteria.Add(qLinkCriteria)
      ' Default_YN False leaves the default-vendor column untested, so any active part number row
      ' for the vendor qualifies the item.
      If Default_YN Then
         Dim qDefaultCriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
         qDefaultCriteria.colname = "Default_Vendor_YN"
         qDefaultCriteria.op = GalriVik.DataqueryOps._Equals
         qDefaultCriteria.value = "Y"
         qcCriteria.NameSubQueryCriteria.Add(qDefaultCriteria)
      End If
      Dim aYNCriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
      aYNCriteria.colname = "Activ_YN"
      aYNCriteria.op = GalriVik.DataqueryOps._Equals
      aYNCriteria.value = "Y"
      qcCriteria.NameSubQueryCriteria.Add(aYNCriteria)
   End Sub

   ''' <summary>
   ''' Limits items to those on one purchase order's PO_Detail lines with Activ_YN = 'Y'; a PO_ID of
   ''' zero or below adds nothing.
   ''' </summary>
   Public Sub SetWhere_Item_ID_IN_PO(ByVal PO_ID As Integer)
      If PO_ID > 0 Then
         Dim qcCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
         qcCriteria.colname = "Item_ID"
         qcCriteria.op = GalriVik.DataqueryOps.InQuery
         qcCriteria.NamedSubQuery = "Select Item_ID from PO_Detail"
         Dim qLinkCriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
         qLinkCriteria.colname = "PO_ID"
         qLinkCriteria.op = GalriVik.DataqueryOps._Equals
         qLinkCriteria.value = PO_ID
         qcCriteria.NameSubQueryCriteria.Add(qLinkCriteria)
         Dim aYNCriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
         aYNCriteria.colname = "Activ_YN"
         aYNCriteria.op = GalriVik.DataqueryOps._Equals
         aYNCriteria.value = "Y"
         qcCriteria.NameSubQueryCriteria.Add(aYNCriteria)
      End If
   End Sub

   ''' <summary>
   ''' Limits items to those on one inventory receipt's Inventory_Receive_Dtl lines that are active;
   ''' a Receive_ID of zero or below adds nothing.
   ''' </summary>
   Public Sub SetWhere_Item_ID_IN_Inventory_Receive_ID(ByVal Receive_ID As Integer)
      If Receive_ID > 0 Then
         Dim qcCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
         qcCriteria.colname = "Item_ID"
         qcCriteria.op = GalriVik.DataqueryOps.InQuery
         qcCriteria.NamedSubQuery = "Select Item_ID from Inventory_Receive_Dtl"
         Dim qLinkCriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
         qLinkCriteria.colname = "Inventory_Receive_ID"
         qLinkCriteria.op = GalriVik.DataqueryOps._Equals
         qLinkCriteria.value = Receive_ID
         qcCriteria.NameSubQueryCriteria.Add(qLinkCriteria)
         Dim aYNCriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
         aYNCriteria.colname = "Activ_YN"
         aYNCriteria.op = GalriVik.DataqueryOps._Equals
         aYNCriteria.value = "Y"
         qcCriteria.NameSubQueryCriteria.Add(aYNCriteria)
      End If
   End Sub

   ''' <summary>
   ''' Matches items by an exact vendor part number for one vendor; all three subquery conditions
   ''' (vendor, part number, active flag) are attached to the same subquery.
   ''' </summary>
   Public Sub SetWhere_Item_ID_IN_VendorPartNum(ByVal Vendor_ID As Integer, ByVal VendorPartNo As String)
      ' Both operands are always evaluated because And does not short-circuit; a Nothing
      ' VendorPartNo is skipped too, because Visual Basic compares Nothing equal to String.Empty.
      If Vendor_ID > 0 And VendorPartNo <> String.Empty Then
         Dim qcCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
         qcCriteria.colname = "Item_ID"
         qcCriteria.op = GalriVik.DataqueryOps.InQuery
         qcCriteria.NamedSubQuery = "Select Item_ID from VendorPartNo"
         Dim qLinkCriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
         qLinkCriteria.colname = "Vendor_ID"
         qLinkCriteria.op = GalriVik.DataqueryOps._Equals
         qLinkCriteria.value = Vendor_ID
         qcCriteria.NameSubQueryCriteria.Add(qLinkCriteria)
         Dim qDefaultCriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
         qDefaultCriteria.colname = "VendorPartNo"
         qDefaultCriteria.op = GalriVik.DataqueryOps._Equals
         qDefaultCriteria.value = VendorPartNo
         qcCriteria.NameSubQueryCriteria.Add(qDefaultCriteria)
         Dim aYNCriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
         aYNCriteria.colname = "Activ_YN"
         aYNCriteria.op = GalriVik.DataqueryOps._Equals
         aYNCriteria.value = "Y"
         qcCriteria.NameSubQueryCriteria.Add(aYNCriteria)
      End If
   End Sub

   ''' <summary>
   ''' Builds the bracketed pair TransmitToScale_YN = 'Y' or 'A': the first criterion opens the
   ''' bracket and carries _Or, the second closes it and carries _And, the same bracket pattern the
   ''' search methods below use to keep an either-or test apart from neighbouring criteria.
   ''' </summary>
   Public Sub SetWhere_Transmit_To_Scale_YA()
      Dim qaCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
      qaCriteria.colname = "TransmitToScale_YN"
      qaCriteria.value = "Y"
      qaCriteria.op = GalriVik.DataqueryOps._Equals
      qaCriteria.StartParen = True
      qaCriteria.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
      Dim qaaCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
      qaaCriteria.colname = "TransmitToScale_YN"
      qaaCriteria.value = "A"
      qaaCriteria.op = GalriVik.DataqueryOps._Equals
      qaaCriteria.EndParen = True
      qaaCriteria.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
   End Sub

   ''' <summary>
   ''' Selects items whose vendor catalog row, joined to VendorPartNo on part number text
   ''' (VendorPartNo.VendorPartNo = Vendor_Catalog.Vendor_Num_TX), has Last_Puchase_DT equal to
   ''' OrderDate for the given vendor.
   ''' </summary>
   Public Sub SetWhere_OnMostRecentOrder(ByVal Vendor_ID As Integer, ByVal OrderDate As Date)
      Dim qcCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
      qcCriteria.colname = "Item_ID"
      qcCriteria.op = GalriVik.DataqueryOps.InQuery
      qcCriteria.NamedSubQuery = "Select Item_ID From VendorPartNo INNER JOIN Vendor_Catalog ON VendorPartNo.VendorPartNo = Vendor_Catalog.Vendor_Num_TX"
      Dim LDCrit As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
      ' Column names are table-qualified because both joined tables are in the subquery; the
      ' spellings must match the catalog columns exactly as they stand.
      LDCrit.colname = "Vendor_Catalog.Last_Puchase_DT"
      LDCrit.value = OrderDate
      LDCrit.op = GalriVik.DataqueryOps._Equals
      qcCriteria.NameSubQueryCriteria.Add(LDCrit)
      Dim ViDCrit As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
      ViDCrit.colname = "VendorPartNo.Vendor_ID"
      ViDCrit.value = Vendor_ID
      ViDCrit.op = GalriVik.DataqueryOps._Equals
      qcCriteria.NameSubQueryCriteria.Add(ViDCrit)
   End Sub

   ''' <summary>
   ''' Like SetWhere_OnMostRecentOrder but keyed on Puchase_Price_Start_DT, so it picks items whose
   ''' catalog price took effect on OrderDate.
   ''' </summary>
   Public Sub SetWhere_PriceChangesOnMostRecentOrder(ByVal Vendor_ID As Integer, ByVal OrderDate As Date)
      Dim qcCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
      qcCriteria.colname = "Item_ID"
      qcCriteria.op = GalriVik.DataqueryOps.InQuery
      qcCriteria.NamedSubQuery = "Select Item_ID From VendorPartNo INNER JOIN Vendor_Catalog ON VendorPartNo.VendorPartNo = Vendor_Catalog.Vendor_Num_TX"
      Dim LDCrit As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
      LDCrit.colname = "Vendor_Catalog.Puchase_Price_Start_DT"
      LDCrit.value = OrderDate
      LDCrit.op = GalriVik.DataqueryOps._Equals
      qcCriteria.NameSubQueryCriteria.Add(LDCrit)
      ' Requiring a previous purchase price keeps only catalog rows that have an earlier price
      ' recorded, so an item priced for the first time on that date is left out.
      Dim NotNullCrit As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
      NotNullCrit.colname = "Vendor_Catalog.Prev_Puchase_Price_NR"
      NotNullCrit.op = GalriVik.DataqueryOps.IsNotNull
      qcCriteria.NameSubQueryCriteria.Add(NotNullCrit)
      Dim ViDCrit As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
      ViDCrit.colname = "VendorPartNo.Vendor_ID"
      ViDCrit.value = Vendor_ID
      ViDCrit.op = GalriVik.DataqueryOps._Equals
      qcCriteria.NameSubQueryCriteria.Add(ViDCrit)
   End Sub

   ''' <summary>
   ''' Items this vendor has a purchase date for: any joined catalog row with a non-null
   ''' Last_Puchase_DT qualifies, whatever the date.
   ''' </summary>
   Public Sub SetWhere_IsPurchasedItems(ByVal Vendor_ID As Integer)
      Dim qcCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
      qcCriteria.colname = "Item_ID"
      qcCriteria.op = GalriVik.DataqueryOps.InQuery
      qcCriteria.NamedSubQuery = "Select Item_ID From VendorPartNo INNER JOIN Vendor_Catalog ON VendorPartNo.VendorPartNo = Vendor_Catalog.Vendor_Num_TX"
      Dim LDCrit As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
      LDCrit.colname = "Vendor_Catalog.Last_Puchase_DT"
      LDCrit.op = GalriVik.DataqueryOps.IsNotNull
      qcCriteria.NameSubQueryCriteria.Add(LDCrit)
      Dim ViDCrit As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
      ViDCrit.colname = "VendorPartNo.Vendor_ID"
      ViDCrit.value = Vendor_ID
      ViDCrit.op = GalriVik.DataqueryOps._Equals
      qcCriteria.NameSubQueryCriteria.Add(ViDCrit)
   End Sub

   ''' <summary>
   ''' Items whose Last_Puchase_DT is on or after StartDate; the bound is inclusive, so a purchase
   ''' dated exactly StartDate counts.
   ''' </summary>
   Public Sub SetWhere_PurchasedItemsWithChangesAfter(ByVal Vendor_ID As Integer, ByVal StartDate As Date)
      Dim qcCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
      qcCriteria.colname = "Item_ID"
      qcCriteria.op = GalriVik.DataqueryOps.InQuery
      qcCriteria.NamedSubQuery = "Select Item_ID From VendorPartNo INNER JOIN Vendor_Catalog ON VendorPartNo.VendorPartNo = Vendor_Catalog.Vendor_Num_TX"
      Dim LDCrit As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
      LDCrit.colname = "Vendor_Catalog.Last_Puchase_DT"
      LDCrit.value = StartDate
      LDCrit.op = GalriVik.DataqueryOps.GreaterThanOrEqualTo
      qcCriteria.NameSubQueryCriteria.Add(LDCrit)
      Dim ViDCrit As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
      ViDCrit.colname = "VendorPartNo.Vendor_ID"
      ViDCrit.value = Vendor_ID
      ViDCrit.op = GalriVik.DataqueryOps._Equals
      qcCriteria.NameSubQueryCriteria.Add(ViDCrit)
   End Sub

   ''' <summary>
   ''' Price-change counterpart of SetWhere_PurchasedItemsWithChangesAfter: Puchase_Price_Start_DT
   ''' on or after StartDate (inclusive), plus a non-null previous price.
   ''' </summary>
   Public Sub SetWhere_PurchasedItemsWithPriceChangesAfter(ByVal Vendor_ID As Integer, ByVal StartDate As Date)
      Dim qcCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
      qcCriteria.colname = "Item_ID"
      qcCriteria.op = GalriVik.DataqueryOps.InQuery
      qcCriteria.NamedSubQuery = "Select Item_ID From VendorPartNo INNER JOIN Vendor_Catalog ON VendorPartNo.VendorPartNo = Vendor_Catalog.Vendor_Num_TX"
      Dim LDCrit As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
      LDCrit.colname = "Vendor_Catalog.Puchase_Price_Start_DT"
      LDCrit.value = StartDate
      LDCrit.op = GalriVik.DataqueryOps.GreaterThanOrEqualTo
      qcCriteria.NameSubQueryCriteria.Add(LDCrit)
      Dim NotNullCrit As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
      NotNullCrit.colname = "Vendor_Catalog.Prev_Puchase_Price_NR"
      NotNullCrit.op = GalriVik.DataqueryOps.IsNotNull
      qcCriteria.NameSubQueryCriteria.Add(NotNullCrit)
      Dim ViDCrit As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
      ViDCrit.colname = "VendorPartNo.Vendor_ID"
      ViDCrit.value = Vendor_ID
      ViDCrit.op = GalriVik.DataqueryOps._Equals
      qcCriteria.NameSubQueryCriteria.Add(ViDCrit)
   End Sub

   ''' <summary>
   ''' Uses the catalog row's Mod_DT instead of a purchase or price date, so the date test is on
   ''' Mod_DT alone and does not require Last_Puchase_DT to be set.
   ''' </summary>
   Public Sub SetWhere_ItemsWithChangesAfter(ByVal Vendor_ID As Integer, ByVal StartDate As Date)
      Dim qcCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
      qcCriteria.colname = "Item_ID"
      qcCriteria.op = GalriVik.DataqueryOps.InQuery
      qcCriteria.NamedSubQuery = "Select Item_ID From VendorPartNo INNER JOIN Vendor_Catalog ON VendorPartNo.VendorPartNo = Vendor_Catalog.Vendor_Num_TX"
      Dim LDCrit As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
      LDCrit.colname = "Vendor_Catalog.Mod_DT"
      LDCrit.value = StartDate
      LDCrit.op = GalriVik.DataqueryOps.GreaterThanOrEqualTo
      qcCriteria.NameSubQueryCriteria.Add(LDCrit)
      Dim ViDCrit As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
      ViDCrit.colname = "VendorPartNo.Vendor_ID"
      ViDCrit.value = Vendor_ID
      ViDCrit.op = GalriVik.DataqueryOps._Equals
      qcCriteria.NameSubQueryCriteria.Add(ViDCrit)
   End Sub

   ''' <summary>
   ''' Matches an item when the value equals one of its active UPC_TX codes or one of its active
   ''' vendor part numbers, as a bracketed (Item_ID IN UPC subquery OR Item_ID IN VendorPartNo
   ''' subquery). Blank or whitespace-only input adds nothing.
   ''' </summary>
   Public Sub SetWhere_SKUorUPCorVendorPartNum_Equals(ByVal value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
         Exit Sub
      End If
      Dim qiCriteria0 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
      qiCriteria0.colname = "Item_ID"
      qiCriteria0.op = GalriVik.DataqueryOps.InQuery
      qiCriteria0.NamedSubQuery = "Select Item_ID from UPC"
      qiCriteria0.StartParen = True
      qiCriteria0.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
      Dim qaCriteria0 As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
      qaCriteria0.colname = "UPC_TX"
      ' The value is compared untrimmed; the Trim above only decides whether the input counts as
      ' blank.
      qaCriteria0.value = value
      qaCriteria0.op = GalriVik.DataqueryOps._Equals
      qiCriteria0.NameSubQueryCriteria.Add(qaCriteria0)
      Dim qAYNCriteria1 As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
      qAYNCriteria1.colname = "Activ_YN"
      qAYNCriteria1.value = "Y"
      qAYNCriteria1.op = GalriVik.DataqueryOps._Equals
      qiCriteria0.NameSubQueryCriteria.Add(qAYNCriteria1)
      ' Second half of the bracket: EndParen closes the OR group opened by qiCriteria0, and _And
      ' joins the group to whatever criterion follows.
      Dim qiCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
      qiCriteria.colname = "Item_ID"
      qiCriteria.op = GalriVik.DataqueryOps.InQuery
      qiCriteria.NamedSubQuery = "Select Item_ID from VendorPartNo"
      qiCriteria.EndParen = True
      qiCriteria.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
      Dim qaCriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
      qaCriteria.colname = "VendorPartNo"
      qaCriteria.value = value
      qaCriteria.op = GalriVik.DataqueryOps._Equals
      qiCriteria.NameSubQueryCriteria.Add(qaCriteria)
      Dim qAYNCriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
      qAYNCriteria.colname = "Activ_YN"
      qAYNCriteria.value = "Y"
      qAYNCriteria.op = GalriVik.DataqueryOps._Equals
      qiCriteria.NameSubQueryCriteria.Add(qAYNCriteria)
   End Sub

   ''' <summary>
   ''' InSearch lists part numbers separated by commas, each bare or in single quotes ('A1','O''Neil').
   ''' Each part number is bound as a value of its own, in one bracketed OR group.
   ''' </summary>
   Public Sub SetWhere_Item_ID_IN_VendorPartNoInSearch(ByVal Vendor_ID As Integer, ByVal InSearch As String)
      ' The vendor id and active flag are written directly into the subquery text, so only the
      ' part numbers below go through NameSubQueryCriteria.
      Dim qcCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
      qcCriteria.colname = "Item_ID"
      qcCriteria.op = GalriVik.DataqueryOps.InQuery
      qcCriteria.NamedSubQuery = "Select Item_ID from VendorPartNo Where VendorPartNo.Vendor_ID = " + CStr(Vendor_ID) + " and Activ_YN = 'Y'"
      ' Split always returns at least one element, so the loop adds at least one criterion and the
      ' EndParen step after it has a last element to mark; an empty InSearch yields one criterion
      ' with an empty part number, and a Nothing InSearch throws here.
      For Each s As String In InSearch.Split(","c)
         Dim partNo As String = s.Trim()
         ' Only a token at least two characters long and wrapped in single quotes is unwrapped,
         ' and doubled quotes inside become one: 'O''Neil' gives O'Neil, 'A1' gives A1, while a
         ' lone ' or a bare A1 stays as typed.
         If partNo.Length > 1 AndAlso partNo.StartsWith("'") AndAlso partNo.EndsWith("'") Then partNo = partNo.Substring(1, partNo.Length - 2).Replace("''", "'")
         Dim qpCriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
         qpCriteria.TableName = "VendorPartNo"
         qpCriteria.colname = "VendorPartNo"
         qpCriteria.value = partNo
         qpCriteria.op = GalriVik.DataqueryOps._Equals
         ' Only the first part number opens the bracket, because the collection is empty just
         ' then; every one carries _Or, so "A1,B2" becomes (VendorPartNo = A1 OR VendorPartNo =
         ' B2).
         qpCriteria.StartParen = (qcCriteria.NameSubQueryCriteria.Count = 0)
         qpCriteria.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
         qcCriteria.NameSubQueryCriteria.Add(qpCriteria)
      Next
      ' Closes the group on whichever criterion was added last; with a single part number that
      ' criterion both opens and closes it.
      qcCriteria.NameSubQueryCriteria(qcCriteria.NameSubQueryCriteria.Count - 1).EndParen = True
   End Sub

   ''' <summary>
   ''' Adds a bracketed pair matching the given Store_ID or Store_ID 0. Unlike the text filters
   ''' there is no blank guard, so the pair is always added, with value passed through as given.
   ''' </summary>
   Public Sub SetWhere_PriceStoreIdEquals(ByVal value As String)
      Dim sid1Criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
      sid1Criteria.colname = "Store_ID"
      sid1Criteria.op = GalriVik.DataqueryOps._Equals
      sid1Criteria.value = value
      sid1Criteria.StartParen = True
      sid1Criteria.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
      Dim sid2Criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
      sid2Criteria.colname = "Store_ID"
      sid2Criteria.op = GalriVik.DataqueryOps._Equals
      sid2Criteria.value = 0
      sid2Criteria.EndParen = True
   End Sub

   ''' <summary>
   ''' Parses one search box into Style_TX criteria. Wrapped in double quotes means an exact match
   ''' ("red" gives red with _Equals); a leading % means ends-with (%red gives red); a trailing %
   ''' means starts-with (red% gives red); otherwise each space-separated word becomes its own
   ''' Contains criterion, e.g. red shirt gives red and shirt.
   ''' </summary>
   Public Sub SetWhere_Style_Search(ByVal value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
         Return
      End If
      ' After this trim the later Trim calls see the same text, so Substring lengths taken from
      ' value agree with the tests made on value.Trim().
      value = value.Trim()
      Dim defaultDvOp As GalriVik.DataqueryOps = GalriVik.DataqueryOps.Contains
      Dim delimitedStringArray As List(Of String) = New List(Of String)()
      ' The quoted test comes first, so a double-quoted %x% is an exact match on %x% rather than a
      ' wildcard; a leading % wins over a trailing one, so %red% gives red% with EndsWith.
      If value.Trim().Length > 1 AndAlso value.Trim().StartsWith("""") AndAlso value.Trim().EndsWith("""") Then
         delimitedStringArray.Add(value.Trim().Substring(1, value.Trim().Length - 2))
         defaultDvOp = GalriVik.DataqueryOps._Equals
      ElseIf value.Trim().StartsWith("%") Then
         delimitedStringArray.Add(value.Substring(1, value.Length - 1))
         defaultDvOp = GalriVik.DataqueryOps.EndsWith
      ElseIf value.Trim().EndsWith("%") Then
         delimitedStringArray.Add(value.Substring(0, value.Length - 1))
         defaultDvOp = GalriVik.DataqueryOps.StartsWith
      Else
         delimitedStringArray = value.Split(" "c).ToList()
      End If
      For Each s As String In delimitedStringArray
         ' One criterion per term, all with the operator chosen above and the trailing True flag
         ' passed to AddCriteria.
         m_DataQuery.AddCriteria("Style_TX", s, "String", defaultDvOp, True)
      Next
   End Sub

   ''' <summary>
   ''' Applies the same quote and % parsing as SetWhere_Style_Search, then for each term adds a
   ''' bracketed (UPC_TX match OR VendorPartNo match) group over active rows, using the chosen
   ''' operator inside both subqueries.
   ''' </summary>
   Public Sub SetWhere_SKUorUPCorVendorPartNum_Contains(ByVal value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
         Exit Sub
      End If
      value = value.Trim()
      Dim defaultDvOp As GalriVik.DataqueryOps = GalriVik.DataqueryOps.Contains
      Dim delimitedStringArray As List(Of String) = New List(Of String)()
      If value.Trim().Length > 1 AndAlso value.Trim().StartsWith("""") AndAlso value.Trim().EndsWith("""") Then
         delimitedStringArray.Add(value.Trim().Substring(1, value.Trim().Length - 2))
         defaultDvOp = GalriVik.DataqueryOps._Equals
      ElseIf value.Trim().StartsWith("%") Then
         delimitedStringArray.Add(value.Substring(1, value.Length - 1))
         defaultDvOp = GalriVik.DataqueryOps.EndsWith
      ElseIf value.Trim().EndsWith("%") Then
         delimitedStringArray.Add(value.Substring(0, value.Length - 1))
         defaultDvOp = GalriVik.DataqueryOps.StartsWith
      Else
         delimitedStringArray = value.Split(" "c).ToList()
      End If
      ' Each term gets its own bracketed group whose closing criterion carries _And, so "ab cd"
      ' builds two groups joined by AND, one testing ab and one testing cd.
      For Each s As String In delimitedStringArray
         Dim qiCriteria0 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
         qiCriteria0.colname = "Item_ID"
         qiCriteria0.op = GalriVik.DataqueryOps.InQuery
         qiCriteria0.NamedSubQuery = "Select Item_ID from UPC"
         qiCriteria0.StartParen = True
         qiCriteria0.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
         Dim qaCriteria0 As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
         qaCriteria0.colname = "UPC_TX"
         qaCriteria0.value = s
         qaCriteria0.op = defaultDvOp
         qiCriteria0.NameSubQueryCriteria.Add(qaCriteria0)
         Dim qAYNCriteria1 As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
         qAYNCriteria1.colname = "Activ_YN"
         qAYNCriteria1.value = "Y"
         qAYNCriteria1.op = GalriVik.DataqueryOps._Equals
         qiCriteria0.NameSubQueryCriteria.Add(qAYNCriteria1)
         Dim qiCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
         qiCriteria.colname = "Item_ID"
         qiCriteria.op = GalriVik.DataqueryOps.InQuery
         qiCriteria.NamedSubQuery = "Select Item_ID from VendorPartNo"
         qiCriteria.EndParen = True
         qiCriteria.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
         Dim qaCriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
         qaCriteria.colname = "VendorPartNo"
         qaCriteria.value = s
         qaCriteria.op = defaultDvOp
         qiCriteria.NameSubQueryCriteria.Add(qaCriteria)
         Dim qAYNCriteria As GalriVik.DataQueryCriteria = New GalriVik.DataQueryCriteria()
         qAYNCriteria.colname = "Activ_YN"
         qAYNCriteria.value = "Y"
         qAYNCriteria.op = GalriVik.DataqueryOps._Equals
         qiCriteria.NameSubQueryCriteria.Add(qAYNCriteria)
      Next
   End Sub

   ''' <summary>
   ''' Same parsing as SetWhere_Style_Search; each term then becomes a bracketed (Name_TX OR
   ''' Style_TX OR Desc_TX) test with the chosen operator, so a term can match in any of the three
   ''' columns.
   ''' </summary>
   Public Sub SetWhere_NameStyleDescription_Contains(ByVal value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
         Exit Sub
      End If
      value = value.Trim()
      Dim defaultDvOp As GalriVik.DataqueryOps = GalriVik.DataqueryOps.Contains
      Dim delimitedStringArray As List(Of String) = New List(Of String)()
      If value.Trim().Length > 1 AndAlso value.Trim().StartsWith("""") AndAlso value.Trim().EndsWith("""") Then
         delimitedStringArray.Add(value.Trim().Substring(1, value.Trim().Length - 2))
         defaultDvOp = GalriVik.DataqueryOps._Equals
      ElseIf value.Trim().StartsWith("%") Then
         delimitedStringArray.Add(value.Substring(1, value.Length - 1))
         defaultDvOp = GalriVik.DataqueryOps.EndsWith
      ElseIf value.Trim().EndsWith("%") Then
         delimitedStringArray.Add(value.Substring(0, value.Length - 1))
         defaultDvOp = GalriVik.DataqueryOps.StartsWith
      Else
         delimitedStringArray = value.Split(" "c).ToList()
      End If
      For Each s As String In delimitedStringArray
         Dim nameCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
         nameCriteria.colname = "Name_TX"
         nameCriteria.value = s
         nameCriteria.op = defaultDvOp
         nameCriteria.StartParen = True
         nameCriteria.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
         ' The middle criterion has neither bracket flag and carries _Or, keeping all three
         ' columns inside one group.
         Dim styleCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
         styleCriteria.colname = "Style_TX"
         styleCriteria.value = s
         styleCriteria.op = defaultDvOp
         styleCriteria.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
         Dim descCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
         descCriteria.colname = "Desc_TX"
         descCriteria.value = s
         descCriteria.op = defaultDvOp
         descCriteria.EndParen = True
         descCriteria.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
      Next
   End Sub

   ''' <summary>
   ''' Builds a literal comma-separated id list as the InQuery text instead of a subquery; entries
   ''' that are not numeric are skipped, e.g. {"12", "abc", " 7"} gives 12, 7. An empty list adds
   ''' nothing, and a Nothing list throws on Count.
   ''' </summary>
   Public Sub SetWhere_Item_ID_In_List2(ByVal itemIds As List(Of String))
      If itemIds.Count > 0 Then
         Dim qiCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
         qiCriteria.colname = "Item_ID"
         qiCriteria.op = GalriVik.DataqueryOps.InQuery
         Dim itemIdString As String = String.Empty
         For Each itemId As String In itemIds
            If Not IsNumeric(itemId) Then Continue For
            If itemIdString <> String.Empty Then
               itemIdString += ", "
            End If
            ' CDec followed by invariant formatting keeps the decimal separator a period whatever
            ' the current culture; IsNumeric accepts surrounding spaces and CDec parses them away.
            itemIdString += CDec(itemId).ToString(System.Globalization.CultureInfo.InvariantCulture)
         Next
         ' When every entry was rejected, the text becomes NULL instead of staying empty, so the
         ' criterion still carries some value.
         If itemIdString = String.Empty Then itemIdString = "NULL"
         qiCriteria.NamedSubQuery = itemIdString
         qiCriteria.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
      End If
   End Sub

   ''' <summary>
   ''' Adds Item_ID = value only for numeric, non-zero input; "0", "abc" or blank add nothing.
   ''' OrElse makes CDbl run only after IsNumeric has passed.
   ''' </summary>
   Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
         Return
      End If
      If Not IsNumeric(value) OrElse CDbl(value) = 0 Then
         'Nothing To Do
      Else
         m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
      End If
   End Sub

   ''' <summary>
   ''' Unlike SetWhere_Item_ID_Equals, zero is allowed, and the string itself rather than a
   ''' converted decimal is passed to AddCriteria.
   ''' </summary>
   Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
         Exit Sub
      End If
      If Not IsNumeric(value) Then
         'Nothing To Do
      Else
         m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
      End If
   End Sub

   ''' <summary>
   ''' Passes the list as StaticInValues unfiltered, unlike SetWhere_Item_ID_In_List2, which checks
   ''' each id; an empty list adds nothing and a Nothing list throws on Count.
   ''' </summary>
   Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim qcCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
         qcCriteria.colname = "Item_ID"
         qcCriteria.op = GalriVik.DataqueryOps.InQuery
         qcCriteria.StaticInValues = values
      End If
   End Sub

   ''' <summary>
   ''' The null tests add their criterion unconditionally, with String.Empty as the value argument.
   ''' </summary>
   Public Sub SetWhere_Item_ID_IsNull()
      m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
   End Sub

   Public Sub SetWhere_Item_ID_IsNotNull()
      m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
   End Sub

   ''' <summary>
   ''' Each Name_TX method skips blank input. Equals omits the trailing True flag that Contains,
   ''' StartsWith, EndsWith and EqualsNoCase pass to AddCriteria; that flag is the only difference
   ''' between Equals and EqualsNoCase.
   ''' </summary>
   Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
         Exit Sub
      End If
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
   End Sub

   Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
         Exit Sub
      End If
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
   End Sub

   Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
         Exit Sub
      End If
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
   End Sub

   Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
         Exit Sub
      End If
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
   End Sub

   Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
         Exit Sub
      End If
      m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
   End Sub

   ''' <summary>
   ''' Chooses the operator from QueryOption: C is contains, E or empty is equals, SW is
   ''' starts-with, EW is ends-with, and ENC is equals with the True flag. A Nothing QueryOption
   ''' compares equal to String.Empty and takes the E branch; any other code adds nothing.
   ''' </summary>
   Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
         Exit Sub
      End If
      If QueryOption = "C" Then 'Contains
         m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
      ElseIf QueryOption = "E" Or QueryOption = String.Empty Then 'Equals exactly.
         m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
      ElseIf QueryOption = "SW" Then 'Start With
         m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
      ElseIf QueryOption = "EW" Then 'End With
         m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
      ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then 'Equals no case
         m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
      End If
   End Sub

   ''' <summary>
   ''' Same as SetWhere_Item_ID_IN_List but on Name_TX; the values go in unchanged, and an empty
   ''' list adds nothing.
   ''' </summary>
   Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
      If values.Count > 0 Then
         Dim qcCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
         qcCriteria.colname = "Name_TX"
         qcCriteria.op = GalriVik.DataqueryOps.InQuery
         qcCriteria.StaticInValues = values
      End If
   End Sub

   Public Sub SetWhere_Name_TX_IsNull()
      m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
   End Sub

   Public Sub SetWhere_Name_TX_IsNotNull()
      m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
   End Sub

   ''' <summary>
   ''' The Desc_TX methods mirror the Name_TX ones: blank input adds nothing, and only the Equals
   ''' form omits the trailing True flag.
   ''' </summary>
   Public Sub SetWhere_Desc_TX_Equals(ByVal value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
         Exit Sub
      End If
      m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps._Equals)
   End Sub

   Public Sub SetWhere_Desc_TX_Contains(ByVal value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
         Exit Sub
      End If
      m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
   End Sub

   Public Sub SetWhere_Desc_TX_StartsWith(ByVal value As String)
      If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
         Exit Sub
      End If
      m_DataQuery.AddCriteria("Desc_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
   End Sub

End Class
