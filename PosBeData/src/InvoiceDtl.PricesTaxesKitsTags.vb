' Extends an invoice line with pricing, discount, tax checks, kit components and option tags.
' ExtPrice subtracts TotalDiscount, which multiplies the quantity by UnitDiscount. UnitDiscount
' finds Ref_Discount_ID among the parent list's discount levels. Validate asks the parent invoice
' to recompute totals when quantity, amount, tax flag, discountable flag or discount id changes.
' The kit and tag child collections are registered in LoadNew, sent out by GetChildDtos as
' changed, inserted or deleted rows only, and merged back by LoadDataInChildDtos. UpdateItemTags
' rebuilds tag text from the tags, while CreateInvoiceDtlKits and SetItemOnDtlKit fill the kits by
' querying through the parent list's DataManager, so both need a parent list.
Imports GalriVik
Imports PosCommon

Partial Public Class InvoiceDtl
    Inherits BaseBizDataObject

    ''' <summary>
    ''' The line passes itself as owner of its kit rows. LoadNew adds this instance to
    ''' ChildCollections.
    ''' </summary>
    Private m_InvoiceDtlKits As New InvoiceDtlKitCollection(Me)
    Private m_InvoiceDtlItemTags As New V_InvoiceItemTagsCollection(Me)

    Dim m_HtmlText As String = String.Empty
    ''' <summary>
    ''' Until a value is set, the getter rebuilds the markup from InvoiceDescr on every read and
    ''' never stores it. Any non-empty value that is set wins over the computed text.
    ''' </summary>
    Public Property HtmlText() As String
        Get
            If String.IsNullOrEmpty(m_HtmlText) Then
                ' Encoding happens before the breaks are swapped in. The inserted <br/> tags
                ' therefore stay markup, while brackets in the name are escaped: "A<B" becomes
                ' "A&lt;B".
                Dim tmp As String = System.Net.WebUtility.HtmlEncode(InvoiceDescr)
                ' Empty text skips the replacements, and the result is then the bare
                ' "<div></div>".
                If Not String.IsNullOrEmpty(tmp) Then
                    ' CRLF is replaced before LF. A Windows break then becomes one tag, not a
                    ' stray CR followed by a tag.
                    tmp = tmp.Replace(vbCrLf, "<br/>")
                    tmp = tmp.Replace(vbLf, "<br/>")
                End If
                Return String.Format("<div>{0}</div>", tmp)
            Else
                Return m_HtmlText
            End If
        End Get
        Set(value As String)
            m_HtmlText = value
        End Set
    End Property
    ''' <summary>
    ''' New lines start with quantity and order quantity 1 and are active.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Qty_NR = 1
        Order_Qty_NR = 1
        Activ_YN = "Y"
    End Sub

    Public Overrides Sub LoadNew()
        Me.ChildCollections.Add(m_InvoiceDtlKits)
        Me.ChildCollections.Add(m_InvoiceDtlItemTags)
    End Sub

    ''' <summary>
    ''' This property and the ones down to IsKitchenPrint only store a value. Their setters call
    ''' nothing else, so setting them never reaches Validate or a totals update.
    ''' </summary>
    Private _MfgQty As Decimal
    Public Property MfgQty() As Decimal
        Get
            Return _MfgQty
        End Get
        Set(ByVal value As Decimal)
            _MfgQty = value
        End Set
    End Property

    Private _CurrentInventoryQty As Decimal
    Public Property CurrentInventoryQty() As Decimal
        Get
            Return _CurrentInventoryQty
        End Get
        Set(ByVal value As Decimal)
            _CurrentInventoryQty = value
        End Set
    End Property


    Private _BaseItemId As Integer
    Public Property BaseItemId() As Integer
        Get
            Return _BaseItemId
        End Get
        Set(ByVal value As Integer)
            _BaseItemId = value
        End Set
    End Property


    Private _CurrentBaseItemInventoryQty As Decimal
    Public Property CurrentBaseItemInventoryQty() As Decimal
        Get
            Return _CurrentBaseItemInventoryQty
        End Get
        Set(ByVal value As Decimal)
            _CurrentBaseItemInventoryQty = value
        End Set
    End Property


    Private _CaseQty As Decimal
    Public Property CaseQty() As Decimal
        Get
            Return _CaseQty
        End Get
        Set(ByVal value As Decimal)
            _CaseQty = value
        End Set
    End Property

    Private _ItemNamewithCustomerName As String
    Public Property ItemNamewithCustomerName() As String
        Get
            Return _ItemNamewithCustomerName
        End Get
        Set(ByVal value As String)
            _ItemNamewithCustomerName = value
        End Set
    End Property


    Private _Selected As Boolean
    Public Property Selected() As Boolean
        Get
            Return _Selected
        End Get
        Set(ByVal value As Boolean)
            _Selected = value
        End Set
    End Property

    Private _IsKitchenPrint As Boolean
    Public Property IsKitchenPrint() As Boolean
        Get
            Return _IsKitchenPrint
        End Get
        Set(ByVal value As Boolean)
            _IsKitchenPrint = value
        End Set
    End Property

    ''' <summary>
    ''' Appends the serial after three spaces, so "Drill" with serial "A1" gives "Drill   S/N: A1".
    ''' In VB a Nothing serial compares equal to String.Empty, so it leaves just the name.
    ''' </summary>
    Public ReadOnly Property InvoiceDescr() As String
        Get
            Dim retval As String = Item_Name_TX
            If Serial_TX <> String.Empty Then retval = Item_Name_TX + "   S/N: " + Serial_TX
            Return retval
        End Get
    End Property

    ''' <summary>
    ''' Example: quantity 3, amount 9.99 and a 10 percent level give UnitDiscount 1.00,
    ''' TotalDiscount 3.00 and a result of 29.97 - 3.00 = 26.97. With no discount id the result is
    ''' 29.97. A missing quantity or amount gives 0.
    ''' </summary>
    Public ReadOnly Property ExtPrice() As Decimal
        Get
            If Qty_NR.HasValue AndAlso Amnt_NR.HasValue AndAlso Ref_Discount_ID.HasValue Then
                Return Math.Round(Qty_NR.Value * Amnt_NR.Value - TotalDiscount, 2, MidpointRounding.AwayFromZero)
            ElseIf Qty_NR.HasValue AndAlso Amnt_NR.HasValue Then
                Return Math.Round(Qty_NR.Value * Amnt_NR.Value, 2, MidpointRounding.AwayFromZero)
            Else
                Return 0.0
            End If
        End Get
    End Property

    ''' <summary>
    ''' The first two branches compute the same value. Only when Qty_NR is null does Order_Qty_NR
    ''' stand in, so order quantity 2 at 5.00 gives 10.00.
    ''' </summary>
    Public ReadOnly Property ExtPriceWithoutDiscount() As Decimal
        Get
            If Qty_NR.HasValue AndAlso Amnt_NR.HasValue AndAlso Ref_Discount_ID.HasValue Then
                Return Math.Round(Qty_NR.Value * Amnt_NR.Value, 2, MidpointRounding.AwayFromZero)
            ElseIf Qty_NR.HasValue AndAlso Amnt_NR.HasValue Then
                Return Math.Round(Qty_NR.Value * Amnt_NR.Value, 2, MidpointRounding.AwayFromZero)
            ElseIf Order_Qty_NR.HasValue AndAlso Amnt_NR.HasValue Then
                Return Math.Round(Order_Qty_NR.Value * Amnt_NR.Value, 2, MidpointRounding.AwayFromZero)
            Else
                Return 0.0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Scans the parent list's RefDiscounts and stops at the first level whose id matches. "DOL"
    ''' adds a fixed per-unit amount, "PER" takes a percent of the unit amount, and any other type
    ''' leaves 0. With no parent list or no match, the result is 0.
    ''' </summary>
    Public ReadOnly Property UnitDiscount() As Decimal
        Get
            If Amnt_NR.HasValue AndAlso Ref_Discount_ID.HasValue Then
                Dim lUnitCost As Decimal = Amnt_NR
                Dim lDiscount As Decimal = 0

                If ParentList Is Nothing Then Return 0.0

                For Each lDisc As RefDiscountLevel In ParentList.RefDiscounts()
                    If lDisc.Ref_Discount_Level_ID = Ref_Discount_ID Then
                        If lDisc.Ref_Discount_Type_CD = "DOL" Then
                            lDiscount = lDiscount + lDisc.Discount_Amnt_NR
                            Exit For
                        ElseIf lDisc.Ref_Discount_Type_CD = "PER" Then
                            ' The percent is computed in Double and converted back to Decimal. A
                            ' "PER" level of 25 on an amount of 20.00 gives 5.00.
                            lDiscount = CDbl(lDiscount) + CDbl(lUnitCost) * (CDbl(lDisc.Discount_Amnt_NR) * 0.01)
                            Exit For
                        Else
                            Exit For
                        End If
                    End If
                Next
                Return Math.Round(lDiscount, 2, MidpointRounding.AwayFromZero)
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' UnitDiscount is evaluated twice here, so the discount lookup runs twice per read. Quantity 3
    ''' with a unit discount of 1.25 gives 3.75.
    ''' </summary>
    Public ReadOnly Property TotalDiscount() As Decimal
        Get
            If Qty_NR.HasValue AndAlso UnitDiscount <> 0 Then
                Return Math.Round(Qty_NR.Value * UnitDiscount, 2, MidpointRounding.AwayFromZero)
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Base validation runs first.
    ''' </summary>
    Protected Overrides Sub Validate(ByVal prop As String)
        MyBase.Validate(prop)
        'Insert your custom validation code here.
        If Not m_RequiredFieldsInitiallized Then
            m_RequiredFieldsInitiallized = True
        End If
        ' A cleared quantity is forced to 0, so the price properties keep a value to multiply.
        If prop = "Qty_NR" Then
            If Not Qty_NR.HasValue Then
                Qty_NR = 0
            End If
        End If
        ' Only these five properties trigger a totals refresh. Each change of one of them
        ' recalculates the whole invoice when both a parent list and a parent invoice exist.
        If prop = "Qty_NR" OrElse prop = "Amnt_NR" OrElse prop = "Tax_YN" OrElse prop = "Discountable_YN" OrElse prop = "Ref_Discount_ID" Then
            If ParentList IsNot Nothing Then
                If ParentList.ParentInvoice IsNot Nothing Then
                    ParentList.ParentInvoice.UpdateTotals()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unchanged rows are left out. A line with no edits therefore sends empty kit and tag arrays,
    ''' not its full children.
    ''' </summary>
    Public Overrides Sub GetChildDtos()
        Dim kits As New List(Of dtoInvoiceDtlKit)
        kits.AddRange((From d As InvoiceDtlKit In InvoiceDtlKits Where d.HasChanges = True Or d.IsInserted = True Select d.GetDto))
        ' Deleted rows are appended after the live ones so the receiver also gets the removals.
        kits.AddRange((From d As InvoiceDtlKit In InvoiceDtlKits.DeletedItems Select d.GetDto))
        m_Dto.InvoiceDtlKits = kits.ToArray

        Dim tags As New List(Of dtoV_InvoiceItemTags)
        tags.AddRange((From d As V_InvoiceItemTags In InvoiceDtlItemTags Where d.HasChanges = True Or d.IsInserted = True Select d.GetDto))
        tags.AddRange((From d As V_InvoiceItemTags In InvoiceDtlItemTags.DeletedItems Select d.GetDto))
        m_Dto.InvoiceItemTags = tags.ToArray
    End Sub

    ''' <summary>
    ''' A null DTO array leaves the matching collection untouched rather than clearing it.
    ''' </summary>
    Public Overrides Sub LoadDataInChildDtos()
        If m_Dto.InvoiceDtlKits IsNot Nothing Then
            InvoiceDtlKits.MergeDtos(m_Dto.InvoiceDtlKits)
        End If

        If m_Dto.InvoiceItemTags IsNot Nothing Then
            InvoiceDtlItemTags.MergeDtos(m_Dto.InvoiceItemTags)
        End If
    End Sub

    Public Property InvoiceDtlKits() As InvoiceDtlKitCollection
        Get
            Return m_InvoiceDtlKits
        End Get
        Set(ByVal value As InvoiceDtlKitCollection)
            m_InvoiceDtlKits = value
        End Set
    End Property

    Public Property InvoiceDtlItemTags() As V_InvoiceItemTagsCollection
        Get
            Return m_InvoiceDtlItemTags
        End Get
        Set(ByVal value As V_InvoiceItemTagsCollection)
            m_InvoiceDtlItemTags = value
        End Set
    End Property

    ''' <summary>
    ''' Returns False only when all six tax ids are null or 0. One non-zero id is enough for True.
    ''' </summary>
    Public ReadOnly Property HasTaxID() As Boolean
        Get
            ' With Or both operands are evaluated. A null id gives Nothing for "= 0", and Nothing
            ' Or True is True, so the null case still counts as empty.
            If Tax1_ID Is Nothing Or Tax1_ID = 0 Then
                If Tax2_ID Is Nothing Or Tax2_ID = 0 Then
                    If Tax3_ID Is Nothing Or Tax3_ID = 0 Then
                        If Tax4_ID Is Nothing Or Tax4_ID = 0 Then
                            If Tax5_ID Is Nothing Or Tax5_ID = 0 Then
                                If Tax6_ID Is Nothing Or Tax6_ID = 0 Then
                                    Return False
                                End If
                            End If
                        End If
                    End If
                End If
            End If
            Return True
        End Get
    End Property

    ''' <summary>
    ''' This is the default property, so detail(5) reads it. A null tax id makes the comparison
    ''' Nothing, which If treats as False, so null slots never match. A TaxID of 0 matches any slot
    ''' holding 0.
    ''' </summary>
    Default Public ReadOnly Property HasTaxIDMatch(ByVal TaxID As Int32) As Boolean
        Get

            If Tax1_ID = TaxID Then
                Return True
            ElseIf Tax2_ID = TaxID Then
                Return True
            ElseIf Tax3_ID = TaxID Then
                Return True
            ElseIf Tax4_ID = TaxID Then
                Return True
            ElseIf Tax5_ID = TaxID Then
                Return True
            ElseIf Tax6_ID = TaxID Then
                Return True
            Else
                Return False
            End If

        End Get
    End Property

    ''' <summary>
    ''' Only an exact "Y" counts. "y" or null give False.
    ''' </summary>
    Public ReadOnly Property Taxable() As Boolean
        Get
            If Tax_YN = "Y" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property


    ''' <summary>
    ''' Builds Item_Tags_TX as category groups such as "Size:Large;Small;". Each group after the
    ''' first is prefixed by a space.
    ''' </summary>
    Public Sub UpdateItemTags()
        Try
            ' With no tags at all, the tag text is cleared and any option text is dropped from the
            ' item name.
            If InvoiceDtlItemTags Is Nothing OrElse InvoiceDtlItemTags.Count = 0 Then
                Item_Tags_TX = String.Empty
                If Item_Name_TX IsNot Nothing AndAlso Item_Name_TX.Contains(" -- ") Then
                    Item_Name_TX = Item_Name_TX.Remove(Item_Name_TX.IndexOf(" -- "))
                End If
                Exit Sub
            End If

            ' Keeps the first " -- " marker (IndexOf + 4 covers its length) but drops the old
            ' option text after it. The groups appended below then replace earlier ones instead of
            ' piling up.
            If Item_Name_TX.Contains(" -- ") Then
                Item_Name_TX = Item_Name_TX.Substring(0, Item_Name_TX.IndexOf(" -- ") + 4)
            End If
            Dim dic As Dictionary(Of String, List(Of String)) =
                New Dictionary(Of String, List(Of String))

            For Each lTag As V_InvoiceItemTags In InvoiceDtlItemTags
                Dim ValName As Boolean = Not String.IsNullOrEmpty(lTag.Options_Value_Name_TX)
                Dim ValNotes As Boolean = Not String.IsNullOrEmpty(lTag.Notes_TX)
                ' Tags are skipped when they are inactive, lack a category, or have neither a
                ' value name nor notes.
                If lTag IsNot Nothing AndAlso Not String.IsNullOrEmpty(lTag.Options_Category_Name_TX) AndAlso
                    (ValName Or ValNotes) AndAlso lTag.Activ_YN = "Y" Then
                    Dim Value As String = lTag.Options_Value_Name_TX
                    ' Notes go in parentheses after a value name, as in "Cheese(light)". Without a
                    ' value name they stand alone.
                    If ValNotes Then
                        If ValName Then
                            Value = Value + "(" + lTag.Notes_TX + ")"
                        Else
                            Value = Value + lTag.Notes_TX
                        End If
                    End If

                    ' A repeated value is removed and added again, so it appears once per
                    ' category, at the position of its latest occurrence.
                    If dic.ContainsKey(lTag.Options_Category_Name_TX) Then
                        dic(lTag.Options_Category_Name_TX).Remove(Value)
                        dic(lTag.Options_Category_Name_TX).Add(Value)
                    Else
                        Dim tagList As New List(Of String)({Value})
                        dic.Add(lTag.Options_Category_Name_TX, tagList)
                    End If
                End If
            Next

            If dic.Count > 0 Then
                Item_Tags_TX = String.Empty
                For Each kvp As KeyValuePair(Of String, List(Of String)) In dic


                    Dim result As String = String.Empty
                    If Item_Tags_TX = String.Empty Then
                        result = (kvp.Key & ":")
                    Else
                        result = (" " & kvp.Key & ":")

                    End If


                    For Each lVal In kvp.Value
                        result += (lVal + ";")
                    Next
                    Item_Tags_TX += result
                    ' When the setting is on, each group is also appended to the name, for example
                    ' "Burger -- Size:Large;". The marker is added only before the first group.
                    If m_ParentList IsNot Nothing AndAlso m_ParentList.DataManager IsNot Nothing AndAlso m_ParentList.DataManager.Settings IsNot Nothing AndAlso m_ParentList.DataManager.Settings.InvoiceAddOptionsToItemName Then
                        If Not Item_Name_TX.Contains(" -- ") Then
                            Item_Name_TX += " -- "
                        End If
                        Item_Name_TX += result
                    End If
                Next

            Else
                ' Reached when tags exist but none qualify. The text is cut at the last marker
                ' here, while the no-tags branch cuts at the first.
                If Item_Name_TX.Contains(" -- ") Then
                    Item_Name_TX = Item_Name_TX.Remove(Item_Name_TX.LastIndexOf(" -- "))
                End If
                Item_Tags_TX = String.Empty
            End If
        Catch ex As Exception
            ' Errors are logged only when a parent list and DataManager exist, and are otherwise
            ' swallowed. Either way the method returns normally, possibly with the name and tags
            ' half updated.
            If m_ParentList IsNot Nothing AndAlso m_ParentList.DataManager IsNot Nothing Then
                Logging.WriteException("Error setting item tags for invoice dtl.", ex, m_ParentList.DataManager)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Lines without an Item_ID are ignored.
    ''' </summary>
    Public Sub CreateInvoiceDtlKits()
        If Item_ID.HasValue Then
            Dim formula As String = String.Empty
            Dim idtlItem As New ItemCollection(m_ParentList.DataManager)
            idtlItem.Query.SetWhere_Item_ID_Equals(Item_ID.Value)
            idtlItem.LoadDataUsingQuery()

            If idtlItem.Count > 0 Then
                Dim pColl As New PriceCollection(m_ParentList.DataManager)
                pColl.Query.SetWhere_Item_ID_Equals(Item_ID.Value)
                pColl.Query.SetWhere_Activ_YN_Equals("Y")
                ' The In clause is passed as a ready-quoted list of the two price codes.
                pColl.Query.SetWhere_Ref_Price_CD_In(" 'OTSSP', 'SLPRC' ")
                ' A price applies when it started strictly before now and its end is later than
                ' now or unset.
                pColl.Query.SetWhere_Start_Time_DT_LessThan(Date.Now)
                pColl.Query.SetWhere_End_Time_DT_Greater_Than_OR_NULL(Date.Now)

                pColl.LoadDataUsingQuery()

                If pColl.Count > 0 Then
                    ' Later prices overwrite earlier ones, so the last non-empty formula in load
                    ' order is used.
                    For Each objPrice As Price In pColl
                        If objPrice.Formula_TX <> String.Empty Then
                            formula = objPrice.Formula_TX
                        End If
                    Next
                End If
            End If

            ' If no item row is found, nothing is thrown and kit loading still goes ahead.
            If idtlItem.Count > 0 AndAlso idtlItem.Item(0).Ref_Item_CD <> "KIT" Then
                Throw New Exception("Selected Item Is Not A Kit Item!")
            End If

            ' Kits are built only when the line has none, so a second call creates no duplicates.
            If InvoiceDtlKits.Count = 0 Then
                Dim kitColl As New KitCollection(m_ParentList.DataManager)
                kitColl.Query.SetWhere_Item_ID_Equals(Item_ID.Value)
                kitColl.Query.SetWhere_Activ_YN_Equals("Y")
                kitColl.LoadDataUsingQuery()
                For Each lKit As Kit In kitColl
                    Dim idtlKit As InvoiceDtlKit = InvoiceDtlKits.NewInvoiceDtlKit
                    idtlKit.Activ_YN = "Y"
                    idtlKit.Invoice_Dtl_ID = Invoice_Dtl_ID
                    idtlKit.Kit_Item_ID = lKit.Kit_Item_ID
                    idtlKit.Name_TX = lKit.Name_TX
                    idtlKit.Qty_NR = lKit.Qty_NR
                    idtlKit.ItemNum = lKit.ItemNum

                    ' The kit's values replace the tokens, and DataTable.Compute evaluates the
                    ' resulting text. With the formula "@PRICE*0.9" and a detail price of 20, the
                    ' text becomes "20*0.9" and the stored price is 18.00. Decimals are turned
                    ' into text with the invariant culture.
                    If formula <> String.Empty Then
                        Dim regionformula As String = formula.ToUpperInvariant
                        If lKit.Reg_Kit_Dtl_Price_NR.HasValue Then
                            ' The formula is upper-cased before any replacement, so tokens match
                            ' in any case. When a token's kit value is null, the token stays in
                            ' the text and the catalog detail price is copied as is.
                            regionformula = regionformula.Replace("@PRICE", lKit.Reg_Kit_Dtl_Price_NR.Value.ToString(System.Globalization.CultureInfo.InvariantCulture))
                        End If

                        If lKit.Reg_Price_NR.HasValue Then
                            regionformula = regionformula.Replace("@REGPRICE", lKit.Reg_Price_NR.Value.ToString(System.Globalization.CultureInfo.InvariantCulture))
                        End If

                        If lKit.Cost_NR.HasValue Then
                            regionformula = regionformula.Replace("@CATCOST", lKit.Cost_NR.Value.ToString(System.Globalization.CultureInfo.InvariantCulture))
                        End If

                        ' Any token left with "@" means a value was missing or the token was
                        ' unknown. In that case the catalog detail price is copied unchanged
                        ' instead of evaluating the text.
                        If regionformula.Contains("@") Then
                            idtlKit.Reg_Kit_Dtl_Price_NR = lKit.Reg_Kit_Dtl_Price_NR
                        Else
                            Dim dt As New DataTable
                            ' Compute returns an Object that is converted to Double. The result is
                            ' rounded to two places, away from zero.
                            Dim calc As Double = dt.Compute(regionformula, Nothing)

                            idtlKit.Reg_Kit_Dtl_Price_NR = Math.Round(calc, 2, MidpointRounding.AwayFromZero)
                        End If
                    Else
                        idtlKit.Reg_Kit_Dtl_Price_NR = lKit.Reg_Kit_Dtl_Price_NR
                    End If

                    ' Regular price and cost are copied directly, whether or not a formula was
                    ' applied.
                    idtlKit.Reg_Price_NR = lKit.Reg_Price_NR
                    idtlKit.Cost_NR = lKit.Cost_NR

                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Does nothing for an empty sku. An sku with no active UPC row throws, with the sku in the
    ''' message.
    ''' </summary>
    Public Sub SetItemOnDtlKit(ByVal sku As String)
        If sku <> String.Empty Then
            Dim uColl As New UPCCollection(m_ParentList.DataManager)
            uColl.Query.SetWhere_UPC_TX_Equals(sku)
            uColl.Query.SetWhere_Activ_YN_Equals("Y")
            uColl.LoadDataUsingQuery()
            Dim FoundKit As Boolean = False
            If uColl.Count > 0 Then
                For Each idtlKit As InvoiceDtlKit In InvoiceDtlKits
                    ' Only the first matching UPC row is used. Every existing kit row for that
                    ' item has its quantity reset to 1, not incremented.
                    If idtlKit.Kit_Item_ID = uColl(0).Item_ID Then
                        idtlKit.Qty_NR = 1
                        FoundKit = True
                    End If
                Next
                ' The new row gets only the item id and quantity 1. No name, prices or cost are
                ' filled in here.
                If Not FoundKit Then
                    Dim idtlKit As InvoiceDtlKit = InvoiceDtlKits.NewInvoiceDtlKit
                    idtlKit.Activ_YN = "Y"
                    idtlKit.Invoice_Dtl_ID = Invoice_Dtl_ID
                    idtlKit.Kit_Item_ID = uColl(0).Item_ID
                    idtlKit.Qty_NR = 1
                End If
            Else
                Throw New Exception("Item " & sku & " Not Found")
            End If
        End If
    End Sub

End Class
