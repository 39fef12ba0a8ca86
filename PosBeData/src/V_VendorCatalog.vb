Imports GalriVik
Imports PosCommon

''' <summary>
''' Editable record for one vendor catalog line. Every persisted field exists three times: the live
''' m_ field, an m_Old copy taken by BeginEdit and restored by CancelEdit, and an m_Org copy taken
''' by AcceptChanges and exposed through the Original properties. A new persisted field has to be
''' added to the long constructor, AcceptChanges, BeginEdit, CancelEdit, LoadDataFromDto, GetDto and
''' GetClone together. Otherwise it silently drops out of undo, originals, transfer or cloning.
''' </summary>
Public Class V_VendorCatalog
    Inherits BaseBizDataObject
    ''' <summary>
    ''' These plain properties are screen and import state only. They raise no change notification,
    ''' and BeginEdit, AcceptChanges, GetDto, LoadDataFromDto and GetClone all leave them out.
    ''' CancelEdit therefore does not revert them.
    ''' </summary>
    Public Property Selected As Boolean = False
    ''' <summary>
    ''' Read by ActionText. It is a plain auto-property outside the DTO, so a choice of ReplaceItem
    ''' does not survive a round trip through GetDto and LoadDataFromDto. A record newly built and
    ''' then loaded from a DTO reads AddItem again.
    ''' </summary>
    Public Property Action As ImportAction
    ''' <summary>
    ''' A plain String with no change test. Assigning "" stores "", assigning Nothing stores
    ''' Nothing, and neither raises a notification, unlike the catalog text setters below, which
    ''' treat the two as the same value.
    ''' </summary>
    Public Property DupDutchValleyNum As String
    ''' <summary>
    ''' A non-nullable Decimal, so a new record reads 0 here rather than Nothing, and this property
    ''' alone cannot tell an unset quantity from a real zero. The price getters divide by the
    ''' nullable Order_Qty_NR, never by this value.
    ''' </summary>
    Public Property OrderQty As Decimal
    ''' <summary>
    ''' Set only from outside. No getter in this class compares it with OrderQty or Order_Qty_NR, so
    ''' no shortfall or overshipment is worked out here.
    ''' </summary>
    Public Property ShippedQty As Decimal
    ''' <summary>
    ''' Not derived from Last_Puchase_Price_NR or PurchaseUnitPrice. It holds whatever the caller
    ''' assigned, 0 by default, and a later change to the purchase fields leaves it as it was.
    ''' </summary>
    Public Property ActualUnitCost As Decimal
    ''' <summary>
    ''' Independent of LastUnitPriceWithFreight, like ActualUnitCost is of PurchaseUnitPrice. A
    ''' value copied here from that getter stays put when freight or price fields change afterwards.
    ''' </summary>
    Public Property ActualUnitwFreightCost As Decimal
    ''' <summary>
    ''' No code here multiplies ShippedQty or OrderQty by a cost to fill this total. It holds only
    ''' what is assigned, and it is 0 until then.
    ''' </summary>
    Public Property ActualExtended As Decimal

    ''' <summary>
    ''' The declaration sets it to False, and that initialiser runs for both constructors, so a
    ''' record from the long constructor also starts with False. Neither constructor takes a value
    ''' for it.
    ''' </summary>
    Private m_InStoreCatalog As Boolean = False
    ''' <summary>
    ''' Backed by a field but, unlike the catalog fields, raises no change notification and sits
    ''' outside the edit snapshot and the DTO.
    ''' </summary>
    Public Property InStoreCatalog As Boolean
        Get
            Return m_InStoreCatalog
        End Get
        Set(value As Boolean)
            m_InStoreCatalog = value
        End Set
    End Property

    ''' <summary>
    ''' Action is never initialised, so a new record reads as AddItem, the enum's zero value, and
    ''' shows "Add Item". A value outside the enum shows an empty string.
    ''' </summary>
    Public ReadOnly Property ActionText As String
        Get
            Select Case Action
                Case ImportAction.AddItem
                    Return "Add Item"
                Case ImportAction.ReplaceItem
                    Return "Replace Item"
                Case Else
                    Return ""
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Like the properties above, these play no part in edit snapshots, DTO transfer or cloning.
    ''' </summary>
    Public Property ParentItemID As Decimal
    ''' <summary>
    ''' Declared as Object, so it accepts any value, including non-strings. It has none of the
    ''' empty-equals-Nothing handling of the _TX catalog setters, so "" and Nothing stay distinct
    ''' here.
    ''' </summary>
    Public Property StoreCatalogName_TX As Object
    ''' <summary>
    ''' A plain Boolean that starts False. No method in this class reads or sets it, and it is not
    ''' tied to IsInserted or to the m_NewObject flag that CancelEdit checks.
    ''' </summary>
    Public Property IsAdded As Boolean
    ''' <summary>
    ''' The last purchase price times the last purchase quantity, rounded to cents with halves going
    ''' away from zero. Example: 0.045 × 5 = 0.225 gives 0.23, where banker's rounding would give
    ''' 0.22. Nothing in either field gives 0, and a zero in either gives 0 through the product.
    ''' </summary>
    Public ReadOnly Property ExtPurchasePrice() As Decimal
        Get
            ' IsNot Nothing on a Decimal? tests HasValue. Multiplying two Decimal? values gives a
            ' Decimal?, and CDec takes its value, which is present because both factors were
            ' checked. Example: price 3.10 and quantity 4 give 12.40, and price 1.333 and quantity
            ' 3 give 3.999, which rounds to 4.00.
            If Last_Puchase_Price_NR IsNot Nothing AndAlso Last_Puchase_Qty_NR IsNot Nothing Then
                ' A product outside the Decimal range throws OverflowException here; it does not
                ' return 0.
                Return Math.Round(CDec(Last_Puchase_Price_NR * Last_Puchase_Qty_NR), 2, MidpointRounding.AwayFromZero)
            End If

            ' A result of 0 here looks the same as a genuine zero product, so a caller cannot tell
            ' a missing price from a zero quantity by this value alone. The getter caches nothing
            ' and recomputes on every read.
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' The last purchase price divided by Order_Qty_NR, rounded to cents with halves going away
    ''' from zero. Example: 25.00 / 12 = 2.0833 gives 2.08, and 0.05 / 2 = 0.025 gives 0.03. Returns
    ''' 0 when either value is Nothing or either is zero. The separate OrderQty property plays no
    ''' part in this.
    ''' </summary>
    Public ReadOnly Property PurchaseUnitPrice() As Decimal
        Get
            ' Comparing the Decimal? price with 0 yields a Boolean?, which makes the whole
            ' expression a Boolean?. AndAlso stops at the first False, so that comparison runs
            ' only once both values are present, and bHaveLastPrice ends up True or False, never
            ' Nothing.
            Dim bHaveLastPrice As Boolean? = Last_Puchase_Price_NR IsNot Nothing AndAlso Order_Qty_NR IsNot Nothing AndAlso Last_Puchase_Price_NR <> 0

            ' The zero check on Order_Qty_NR keeps the getter from throwing DivideByZeroException.
            ' A zero price is treated like no price and also gives 0.
            If bHaveLastPrice AndAlso Order_Qty_NR <> 0 Then
                ' Decimal division keeps up to 28 or so significant digits before the rounding.
                ' Example: 10.00 over 3 is 3.3333… and gives 3.33, and 7.50 over 6 is exactly 1.25
                ' and stays 1.25. A price of 0.01 over 3 rounds down to 0.00, which reads the same
                ' as no price.
                Return Math.Round(CDec(Last_Puchase_Price_NR / Order_Qty_NR), 2, MidpointRounding.AwayFromZero)
            End If

            ' Negative values pass both checks and are divided like any other, so a price of -6.00
            ' over a quantity of 4 gives -1.50. Only Nothing or zero in either value ends up here.
            Return 0
        End Get
    End Property
    ''' <summary>
    ''' Turns SuggestedMarkup_NR from a percentage into a fraction, so 35 becomes 0.35 and 12.5
    ''' becomes 0.125. Nothing gives 0.
    ''' </summary>
    Public ReadOnly Property ConvertedMargin() As Decimal
        Get

            ' Negative markups are not filtered, so -10 becomes -0.1 by the same multiplication. A
            ' stored 0 takes this branch too and yields 0, the same result as Nothing.
            If SuggestedMarkup_NR IsNot Nothing Then
                ' The Decimal? converts implicitly to Double?, which holds only about 15 to 17
                ' significant digits. A markup with more digits than that loses its tail here,
                ' before the multiplication.
                Dim margin As Double? = SuggestedMarkup_NR

                ' This multiplication runs in Double, where 0.01 has no exact binary form. The
                ' result goes back to Decimal through an implicit narrowing conversion on return.
                margin = margin * 0.01

                ' margin cannot be Nothing here, because the markup was checked above. A Double
                ' converted to Decimal keeps at most 15 significant digits, so any tiny binary
                ' error from multiplying 35 by 0.01 does not reach the returned 0.35.
                Return margin
            End If

            ' Nothing and a stored 0 both come out as 0, so this value alone does not show whether
            ' a markup was set.
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' PurchaseUnitPrice plus the last freight cost as stored, with no further rounding: 2.08 +
    ''' 0.155 = 2.235. When PurchaseUnitPrice is 0 (no price, or a zero or missing order quantity),
    ''' the result is the freight alone. With no freight cost, the plain unit price is returned.
    ''' </summary>
    Public ReadOnly Property LastUnitPriceWithFreight() As Decimal
        Get
            If Last_Freight_Cost_NR IsNot Nothing Then
                ' Freight is a Decimal? and PurchaseUnitPrice a Decimal, so the sum is a Decimal?
                ' that is narrowed on assignment, and it has a value because freight was checked.
                ' Example: price 10.00, Order_Qty_NR 4 and freight 0.40 give 2.50 + 0.40 = 2.90. A
                ' negative freight lowers the result.
                Dim UnitPrice As Decimal = Last_Freight_Cost_NR + PurchaseUnitPrice

                Return UnitPrice
            End If

            ' A freight of 0 takes the branch above and gives the same figure as this line, so
            ' Nothing and 0 freight read alike here.
            Return PurchaseUnitPrice
        End Get
    End Property

    ''' <summary>
    ''' Numeric sizes are shown rounded to two decimals, halves going away from zero. "12.3456"
    ''' gives "12.35" and "0.125" gives "0.13", while a whole number such as "12" is not padded. The
    ''' numeric test, the parse and the implicit conversion back to String all follow the current
    ''' culture. Text that is not numeric, and Nothing, comes back unchanged.
    ''' </summary>
    Public ReadOnly Property FormattedSize As String
        Get
            ' Nothing fails IsNumeric, so a record with no size reaches the last line and returns
            ' Nothing rather than throwing in CDec.
            If IsNumeric(Size_TX) Then
                ' Math.Round on a Decimal only removes digits and keeps any trailing zeros already
                ' present. "12.50" stays "12.50", "12.5" stays "12.5", and "2.499" becomes "2.50".
                Return Math.Round(CDec(Size_TX), 2, MidpointRounding.AwayFromZero)
            End If

            ' Text such as "12 oz" is not numeric, so it is returned exactly as stored and the
            ' number inside it is not rounded.
            Return Size_TX
        End Get
    End Property

    ''' <summary>
    ''' Prefers the Category text. It falls back to the vendor's category name only when Category is
    ''' Nothing or empty; a whitespace-only Category is returned as it is.
    ''' </summary>
    Public ReadOnly Property CategoryVendorCategory() As String
        Get
            ' VB's = treats Nothing as equal to "", so this comparison on its own would also catch
            ' Nothing; the Is Nothing test comes first and short-circuits. Example: Category ""
            ' with Vendor_Category_Name_TX "Dairy" gives "Dairy".
            If Category Is Nothing OrElse Category = String.Empty Then
                ' The fallback is returned without a check of its own. When both texts are
                ' missing, the result is Nothing or "", whichever Vendor_Category_Name_TX holds.
                Return Vendor_Category_Name_TX
            End If

            Return Category
        End Get
    End Property

    ''' <summary>
    ''' Shows the stored scale code through DbYnHelper.YANDToYN. On a yes/no edit, it works out the
    ''' next code (Y, N, A or D) from the code already stored, then writes that code through the
    ''' TransmitToScale_YN setter.
    ''' </summary>
    Public Property TransmitToScale_YDN() As String
        Get
            ' DbYnHelper.YANDToYN decides which of the four codes read as yes. This getter passes
            ' the raw code, Nothing included, straight to it.
            Return DbYnHelper.YANDToYN(TransmitToScale_YN)
        End Get
        Set(value As String)
            ' Switching on: Y and A stay as they are, N becomes A, and D becomes Y. Anything else,
            ' including Nothing or an empty code, becomes A. Switching on from N and then off
            ' again gives N back; switching off from Y and then on again gives Y back.
            If DbYnHelper.FromYN(value) Then
                ' Reads the stored code through the TransmitToScale_YN getter. Each Case below
                ' writes, if it writes at all, through that property's setter, which raises a
                ' TransmitToScale_YN notification only when the code actually differs.
                Select Case TransmitToScale_YN
                    Case "Y"
                        ' Y needs nothing written, so no notification is raised, and the PLU_TX
                        ' step below still runs.
                        Exit Select
                    Case "N"
                        TransmitToScale_YN = "A"
                    Case "A"
                        Exit Select
                    Case "D"
                        TransmitToScale_YN = "Y"
                    Case Else
                        ' Traced from an empty code: Nothing becomes A here, and switching off
                        ' then turns A into N. One on-off cycle therefore leaves N where there was
                        ' Nothing before.
                        TransmitToScale_YN = "A"
                End Select

                ' When switching on with a blank PLU, PLU_TX takes UPC_TX's value, which may
                ' itself be Nothing. Whitespace counts as blank here, although the PLU_TX setter
                ' treats whitespace as a real value. A PLU that already holds text is kept.
                If String.IsNullOrWhiteSpace(PLU_TX) Then
                    ' Runs after the code is written, so listeners see the TransmitToScale_YN
                    ' notification before the PLU_TX one. With PLU_TX "  " and UPC_TX Nothing, the
                    ' setter clears PLU_TX to Nothing and notifies.
                    PLU_TX = UPC_TX
                End If
            Else

                ' Switching off: A goes back to N. Y, N, D and any other code, including Nothing,
                ' become D.
                If TransmitToScale_YN = "A" Then
                    ' Switching off never touches PLU_TX, so a PLU copied from UPC_TX when
                    ' switching on is still there after switching off.
                    TransmitToScale_YN = "N"
                Else
                    ' Switching off twice gives the same result: the second call finds D, which is
                    ' not A, and writes D again. The setter sees no change and raises nothing.
                    TransmitToScale_YN = "D"
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Goes through LoadNew; the long constructor below does not.
    ''' </summary>
    Public Sub New()
        ' The declared initial values, Selected and m_InStoreCatalog both False, are already set
        ' when LoadNew runs.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly, so no change notifications are raised and the setters' rule that
    ''' empty equals Nothing does not apply; an empty string stays empty here. LoadNew and
    ''' AcceptChanges are not called, so the Original properties stay Nothing until AcceptChanges
    ''' runs.
    ''' </summary>
    Public Sub New(nVendor_Catalog_ID As Decimal?, nName_TX As [String], nDept_ID As Decimal?, nCategory_ID As Decimal?, nVendor_Category_Name_TX As [String], _
        nSub_Category_ID As Decimal?, nSize_TX As [String], nRef_Unit_CD As Decimal?, nMfg_TX As [String], nImage_Url_TX As [String], _
        nCreat_BY As [String], nCreat_DT As Date?, nMod_BY As [String], nMod_DT As Date?, nActiv_YN As [String], _
        nDept As [String], nCategory As [String], nSub_Category As [String], nUnit_Name_TX As [String], nTransmitToScale_YN As [String], _
        nPLU_TX As [String], nWrapped_Tare_Wght_NR As Decimal?, nUnwrapped_Tare_Wght_NR As Decimal?, nIngredients_TX As [String], nIngredients_ID As Decimal?, _
        nShelf_Life_TX As [String], nProduct_Life_TX As [String], nUPC_TX As [String], nOrigin_TX As [String], nMin_Order_Qty_NR As Decimal?, _
        nOrder_Qty_NR As Decimal?, nCase_Qty_NR As Decimal?, nPrice_NR As Decimal?, nCost_NR As Decimal?, nSuggestedMarkup_NR As Decimal?, _
        nCaseUPC As [String], nUnit_Price_NR As Decimal?, nUnit_Cost_NR As Decimal?, nVendor_Num_TX As [String], nVendor_ID As Decimal?, _
        nLast_Puchase_DT As Date?, nLast_Puchase_Qty_NR As Decimal?, nLast_Puchase_Price_NR As Decimal?, nPrev_Puchase_Price_NR As Decimal?, nPuchase_Price_Start_DT As Date?, _
        nLast_Freight_Cost_NR As Decimal?, nLast_Price_Origin_TX As [String], nOn_Sale_YN As [String], nServings_Per_Container_TX As [String], nServing_Size_Description_TX As [String], _
        nItem_ID As Decimal?, nVendor_Category_CD As [String], nVendor_Catalog_Header_ID As Decimal?, nStore_Catalog_ID As Decimal?)
        ' The parameters follow the same field order as AcceptChanges, BeginEdit, CancelEdit,
        ' LoadDataFromDto, GetDto and GetClone, so those lists can be compared line by line when a
        ' field is added. No parameter is checked, and any of them may be Nothing.
        m_Vendor_Catalog_ID = nVendor_Catalog_ID
        m_Name_TX = nName_TX
        m_Dept_ID = nDept_ID
        m_Category_ID = nCategory_ID
        m_Vendor_Category_Name_TX = nVendor_Category_Name_TX
        m_Sub_Category_ID = nSub_Category_ID
        m_Size_TX = nSize_TX
        m_Ref_Unit_CD = nRef_Unit_CD
        m_Mfg_TX = nMfg_TX
        m_Image_Url_TX = nImage_Url_TX
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
        m_Activ_YN = nActiv_YN
        Me.m_Dept = nDept
        Me.m_Category = nCategory
        m_Sub_Category = nSub_Category
        m_Unit_Name_TX = nUnit_Name_TX
        ' The scale code is stored raw. A value outside Y, N, A and D is kept until the next
        ' TransmitToScale_YDN edit, which treats it like Nothing: A when switching on, D when
        ' switching off.
        m_TransmitToScale_YN = nTransmitToScale_YN
        m_PLU_TX = nPLU_TX
        m_Wrapped_Tare_Wght_NR = nWrapped_Tare_Wght_NR
        m_Unwrapped_Tare_Wght_NR = nUnwrapped_Tare_Wght_NR
        m_Ingredients_TX = nIngredients_TX
        m_Ingredients_ID = nIngredients_ID
        m_Shelf_Life_TX = nShelf_Life_TX
        m_Product_Life_TX = nProduct_Life_TX
        m_UPC_TX = nUPC_TX
        m_Origin_TX = nOrigin_TX
        m_Min_Order_Qty_NR = nMin_Order_Qty_NR
        m_Order_Qty_NR = nOrder_Qty_NR
        m_Case_Qty_NR = nCase_Qty_NR
        m_Price_NR = nPrice_NR
        m_Cost_NR = nCost_NR
        m_SuggestedMarkup_NR = nSuggestedMarkup_NR
        m_CaseUPC = nCaseUPC
        m_Unit_Price_NR = nUnit_Price_NR
        m_Unit_Cost_NR = nUnit_Cost_NR
        m_Vendor_Num_TX = nVendor_Num_TX
        m_Vendor_ID = nVendor_ID
        m_Last_Puchase_DT = nLast_Puchase_DT
        m_Last_Puchase_Qty_NR = nLast_Puchase_Qty_NR
        m_Last_Puchase_Price_NR = nLast_Puchase_Price_NR
        m_Prev_Puchase_Price_NR = nPrev_Puchase_Price_NR
        m_Puchase_Price_Start_DT = nPuchase_Price_Start_DT
        m_Last_Freight_Cost_NR = nLast_Freight_Cost_NR
        m_Last_Price_Origin_TX = nLast_Price_Origin_TX
        m_On_Sale_YN = nOn_Sale_YN
        m_Servings_Per_Container_TX = nServings_Per_Container_TX
        m_Serving_Size_Description_TX = nServing_Size_Description_TX
        m_Item_ID = nItem_ID
        m_Vendor_Category_CD = nVendor_Category_CD
        m_Vendor_Catalog_Header_ID = nVendor_Catalog_Header_ID
        m_Store_Catalog_ID = nStore_Catalog_ID
    End Sub

    ''' <summary>
    ''' CancelEdit removes a new record from this list. When it is Nothing, the record is only
    ''' reverted.
    ''' </summary>
    Friend m_ParentList As V_VendorCatalogCollection
    ''' <summary>
    ''' Setting it neither adds the record to the list nor removes it from an earlier one. Within
    ''' this class, only CancelEdit reads m_ParentList, and because the field is Friend, code in the
    ''' same assembly can also set it directly.
    ''' </summary>
    Public Property ParentList() As V_VendorCatalogCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_VendorCatalogCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the originals that the Original properties return. The fields are
    ''' copied directly, so nothing is notified.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Leaves the m_Old snapshot and m_Editing alone. An edit that was open before this call
        ' stays open, and CancelEdit still returns to the values from BeginEdit, not to the ones
        ' accepted here.
        m_OrgVendor_Catalog_ID = m_Vendor_Catalog_ID
        ' Worked trace: BeginEdit with Name_TX "A", set it to "B", call AcceptChanges, then
        ' CancelEdit. Name_TX reads "A" again, while OriginalName_TX keeps "B".
        m_OrgName_TX = m_Name_TX
        m_OrgDept_ID = m_Dept_ID
        m_OrgCategory_ID = m_Category_ID
        m_OrgVendor_Category_Name_TX = m_Vendor_Category_Name_TX
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_OrgSize_TX = m_Size_TX
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgMfg_TX = m_Mfg_TX
        m_OrgImage_Url_TX = m_Image_Url_TX
        m_OrgCreat_BY = m_Creat_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgActiv_YN = m_Activ_YN
        m_OrgDept = m_Dept
        m_OrgCategory = m_Category
        m_OrgSub_Category = m_Sub_Category
        m_OrgUnit_Name_TX = m_Unit_Name_TX
        m_OrgTransmitToScale_YN = m_TransmitToScale_YN
        m_OrgPLU_TX = m_PLU_TX
        m_OrgWrapped_Tare_Wght_NR = m_Wrapped_Tare_Wght_NR
        m_OrgUnwrapped_Tare_Wght_NR = m_Unwrapped_Tare_Wght_NR
        m_OrgIngredients_TX = m_Ingredients_TX
        m_OrgIngredients_ID = m_Ingredients_ID
        m_OrgShelf_Life_TX = m_Shelf_Life_TX
        m_OrgProduct_Life_TX = m_Product_Life_TX
        m_OrgUPC_TX = m_UPC_TX
        m_OrgOrigin_TX = m_Origin_TX
        m_OrgMin_Order_Qty_NR = m_Min_Order_Qty_NR
        m_OrgOrder_Qty_NR = m_Order_Qty_NR
        m_OrgCase_Qty_NR = m_Case_Qty_NR
        m_OrgPrice_NR = m_Price_NR
        m_OrgCost_NR = m_Cost_NR
        m_OrgSuggestedMarkup_NR = m_SuggestedMarkup_NR
        m_OrgCaseUPC = m_CaseUPC
        m_OrgUnit_Price_NR = m_Unit_Price_NR
        m_OrgUnit_Cost_NR = m_Unit_Cost_NR
        m_OrgVendor_Num_TX = m_Vendor_Num_TX
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgLast_Puchase_DT = m_Last_Puchase_DT
        m_OrgLast_Puchase_Qty_NR = m_Last_Puchase_Qty_NR
        m_OrgLast_Puchase_Price_NR = m_Last_Puchase_Price_NR
        m_OrgPrev_Puchase_Price_NR = m_Prev_Puchase_Price_NR
        m_OrgPuchase_Price_Start_DT = m_Puchase_Price_Start_DT
        m_OrgLast_Freight_Cost_NR = m_Last_Freight_Cost_NR
        m_OrgLast_Price_Origin_TX = m_Last_Price_Origin_TX
        m_OrgOn_Sale_YN = m_On_Sale_YN
        m_OrgServings_Per_Container_TX = m_Servings_Per_Container_TX
        m_OrgServing_Size_Description_TX = m_Serving_Size_Description_TX
        m_OrgItem_ID = m_Item_ID
        m_OrgVendor_Category_CD = m_Vendor_Category_CD
        m_OrgVendor_Catalog_Header_ID = m_Vendor_Catalog_Header_ID
        m_OrgStore_Catalog_ID = m_Store_Catalog_ID

        ' The field copies come first, so the originals are already current when the base class
        ' runs.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Takes the undo snapshot only when no edit is open. Repeated BeginEdit calls keep the values
    ''' from the first call, and CancelEdit returns to those.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' m_Editing, from the base class, is the only guard: this method sets it and CancelEdit
        ' clears it. Nothing here checks IsDeleted or m_NewObject before taking the snapshot.
        If Not m_Editing Then
            ' Strings and Nullable values cannot be changed in place, so copying the field values
            ' gives a full snapshot with no deep copy.
            m_OldVendor_Catalog_ID = m_Vendor_Catalog_ID
            m_OldName_TX = m_Name_TX
            m_OldDept_ID = m_Dept_ID
            m_OldCategory_ID = m_Category_ID
            m_OldVendor_Category_Name_TX = m_Vendor_Category_Name_TX
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_OldSize_TX = m_Size_TX
            m_OldRef_Unit_CD = m_Ref_Unit_CD
            m_OldMfg_TX = m_Mfg_TX
            m_OldImage_Url_TX = m_Image_Url_TX
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_BY = m_Mod_BY
            m_OldMod_DT = m_Mod_DT
            m_OldActiv_YN = m_Activ_YN
            m_OldDept = m_Dept
            m_OldCategory = m_Category
            m_OldSub_Category = m_Sub_Category
            m_OldUnit_Name_TX = m_Unit_Name_TX
            m_OldTransmitToScale_YN = m_TransmitToScale_YN
            m_OldPLU_TX = m_PLU_TX
            m_OldWrapped_Tare_Wght_NR = m_Wrapped_Tare_Wght_NR
            m_OldUnwrapped_Tare_Wght_NR = m_Unwrapped_Tare_Wght_NR
            m_OldIngredients_TX = m_Ingredients_TX
            m_OldIngredients_ID = m_Ingredients_ID
            m_OldShelf_Life_TX = m_Shelf_Life_TX
            m_OldProduct_Life_TX = m_Product_Life_TX
            m_OldUPC_TX = m_UPC_TX
            m_OldOrigin_TX = m_Origin_TX
            m_OldMin_Order_Qty_NR = m_Min_Order_Qty_NR
            m_OldOrder_Qty_NR = m_Order_Qty_NR
            m_OldCase_Qty_NR = m_Case_Qty_NR
            m_OldPrice_NR = m_Price_NR
            m_OldCost_NR = m_Cost_NR
            m_OldSuggestedMarkup_NR = m_SuggestedMarkup_NR
            m_OldCaseUPC = m_CaseUPC
            m_OldUnit_Price_NR = m_Unit_Price_NR
            m_OldUnit_Cost_NR = m_Unit_Cost_NR
            m_OldVendor_Num_TX = m_Vendor_Num_TX
            m_OldVendor_ID = m_Vendor_ID
            m_OldLast_Puchase_DT = m_Last_Puchase_DT
            m_OldLast_Puchase_Qty_NR = m_Last_Puchase_Qty_NR
            m_OldLast_Puchase_Price_NR = m_Last_Puchase_Price_NR
            m_OldPrev_Puchase_Price_NR = m_Prev_Puchase_Price_NR
            m_OldPuchase_Price_Start_DT = m_Puchase_Price_Start_DT
            m_OldLast_Freight_Cost_NR = m_Last_Freight_Cost_NR
            m_OldLast_Price_Origin_TX = m_Last_Price_Origin_TX
            m_OldOn_Sale_YN = m_On_Sale_YN
            m_OldServings_Per_Container_TX = m_Servings_Per_Container_TX
            m_OldServing_Size_Description_TX = m_Serving_Size_Description_TX
            m_OldItem_ID = m_Item_ID
            m_OldVendor_Category_CD = m_Vendor_Category_CD
            m_OldVendor_Catalog_Header_ID = m_Vendor_Catalog_Header_ID
            m_OldStore_Catalog_ID = m_Store_Catalog_ID
        End If

        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot only when an edit is open.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            ' Restored fields are written directly, so they raise no change notification.
            m_Vendor_Catalog_ID = m_OldVendor_Catalog_ID
            m_Name_TX = m_OldName_TX
            m_Dept_ID = m_OldDept_ID
            m_Category_ID = m_OldCategory_ID
            m_Vendor_Category_Name_TX = m_OldVendor_Category_Name_TX
            m_Sub_Category_ID = m_OldSub_Category_ID
            m_Size_TX = m_OldSize_TX
            m_Ref_Unit_CD = m_OldRef_Unit_CD
            m_Mfg_TX = m_OldMfg_TX
            m_Image_Url_TX = m_OldImage_Url_TX
            m_Creat_BY = m_OldCreat_BY
            m_Creat_DT = m_OldCreat_DT
            m_Mod_BY = m_OldMod_BY
            m_Mod_DT = m_OldMod_DT
            m_Activ_YN = m_OldActiv_YN
            m_Dept = m_OldDept
            m_Category = m_OldCategory
            m_Sub_Category = m_OldSub_Category
            m_Unit_Name_TX = m_OldUnit_Name_TX
            m_TransmitToScale_YN = m_OldTransmitToScale_YN
            ' PLU_TX returns to its snapshot value together with the scale code above. A PLU that
            ' TransmitToScale_YDN filled from UPC_TX during the edit is undone along with the code
            ' change.
            m_PLU_TX = m_OldPLU_TX
            m_Wrapped_Tare_Wght_NR = m_OldWrapped_Tare_Wght_NR
            m_Unwrapped_Tare_Wght_NR = m_OldUnwrapped_Tare_Wght_NR
            m_Ingredients_TX = m_OldIngredients_TX
            m_Ingredients_ID = m_OldIngredients_ID
            m_Shelf_Life_TX = m_OldShelf_Life_TX
            m_Product_Life_TX = m_OldProduct_Life_TX
            m_UPC_TX = m_OldUPC_TX
            m_Origin_TX = m_OldOrigin_TX
            m_Min_Order_Qty_NR = m_OldMin_Order_Qty_NR
            ' Restoring Order_Qty_NR and the purchase fields below also changes PurchaseUnitPrice,
            ' ExtPurchasePrice and LastUnitPriceWithFreight, and none of these derived values is
            ' notified either.
            m_Order_Qty_NR = m_OldOrder_Qty_NR
            m_Case_Qty_NR = m_OldCase_Qty_NR
            m_Price_NR = m_OldPrice_NR
            m_Cost_NR = m_OldCost_NR
            m_SuggestedMarkup_NR = m_OldSuggestedMarkup_NR
            m_CaseUPC = m_OldCaseUPC
            m_Unit_Price_NR = m_OldUnit_Price_NR
            m_Unit_Cost_NR = m_OldUnit_Cost_NR
            m_Vendor_Num_TX = m_OldVendor_Num_TX
            m_Vendor_ID = m_OldVendor_ID
            m_Last_Puchase_DT = m_OldLast_Puchase_DT
            m_Last_Puchase_Qty_NR = m_OldLast_Puchase_Qty_NR
            m_Last_Puchase_Price_NR = m_OldLast_Puchase_Price_NR
            m_Prev_Puchase_Price_NR = m_OldPrev_Puchase_Price_NR
            m_Puchase_Price_Start_DT = m_OldPuchase_Price_Start_DT
            m_Last_Freight_Cost_NR = m_OldLast_Freight_Cost_NR
            m_Last_Price_Origin_TX = m_OldLast_Price_Origin_TX
            m_On_Sale_YN = m_OldOn_Sale_YN
            m_Servings_Per_Container_TX = m_OldServings_Per_Container_TX
            m_Serving_Size_Description_TX = m_OldServing_Size_Description_TX
            m_Item_ID = m_OldItem_ID
            m_Vendor_Category_CD = m_OldVendor_Category_CD
            m_Vendor_Catalog_Header_ID = m_OldVendor_Catalog_Header_ID
            m_Store_Catalog_ID = m_OldStore_Catalog_ID
        End If
        ' A new record is taken out of its parent list whether or not an edit was open, even on a
        ' CancelEdit with no BeginEdit before it. With no parent list it is only reverted.
        If m_NewObject = True Then
            If m_ParentList IsNot Nothing Then
                ' Removal comes after the restore, so the list is handed the reverted record, and
                ' m_Editing is cleared only after the list call returns.
                m_ParentList.Remove(Me)
            End If
        End If
        ' Cleared whether or not an edit was open, so the next BeginEdit always takes a fresh
        ' snapshot.
        m_Editing = False
    End Sub

    ''' <summary>
    ''' AddItem has the value 0, so it is what Action holds until something sets it.
    ''' </summary>
    Public Enum ImportAction

        AddItem

        ''' <summary>
        ''' A new member needs a matching Case in ActionText, or it shows as an empty string.
        ''' </summary>
        ReplaceItem
    End Enum

    ''' <summary>
    ''' Neither constructor assigns it. LoadDataFromDto, GetClone and outside callers set it through
    ''' DtoGUID.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Carried both ways between this record and its DTO. GetClone gives a clone a new one, and
    ''' setting it raises no change notification.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Private, so only this class reads it, and here only GetDto does, while filling the DTO it
    ''' has just created. A DTO passed to LoadDataFromDto is held only until the next GetDto
    ''' replaces it.
    ''' </summary>
    Private m_Dto As dtoV_VendorCatalog

    Private m_Vendor_Catalog_ID As Decimal?
    ''' <summary>
    ''' This is the pattern every nullable setter follows. It notifies only when the value goes from
    ''' Nothing to a value, from a value to Nothing, or between two different values. Decimals
    ''' compare by numeric value, so setting 1.00 over 1.0 raises nothing and keeps the stored 1.0.
    ''' This value is also returned as PkId.
    ''' </summary>
    Public Property Vendor_Catalog_ID() As Decimal?
        Get
            ' Returning Nothing for an empty field and the value otherwise gives the same result
            ' as returning the field itself. The getters of the other nullable fields follow the
            ' same shape.
            If Not m_Vendor_Catalog_ID.HasValue Then
                Return Nothing
            Else
                Return m_Vendor_Catalog_ID.Value
            End If
        End Get
        Set(value As Decimal?)
            ' And, unlike AndAlso, evaluates both HasValue tests every time, which has no side
            ' effect here. Traced: stored Nothing and set 7 takes this branch, stored 7 and set
            ' Nothing takes the next one, stored 7 and set 8 takes the third, and stored 7 and set
            ' 7 takes none.
            If value.HasValue And Not m_Vendor_Catalog_ID.HasValue Then
                m_Vendor_Catalog_ID = value
                ' The field is written before the notification, so a handler that reads
                ' Vendor_Catalog_ID sees the new value. Every setter in this class keeps that
                ' order.
                NotifyPropertyChanged("Vendor_Catalog_ID")
            ElseIf m_Vendor_Catalog_ID.HasValue And Not value.HasValue Then
                m_Vendor_Catalog_ID = value
                NotifyPropertyChanged("Vendor_Catalog_ID")
            ElseIf value.HasValue AndAlso m_Vendor_Catalog_ID.HasValue AndAlso Not value.Equals(m_Vendor_Catalog_ID.Value) Then
                m_Vendor_Catalog_ID = value
                NotifyPropertyChanged("Vendor_Catalog_ID")
            End If
        End Set
    End Property
    Private m_Name_TX As String
    ''' <summary>
    ''' This is the pattern every string setter follows. Nothing and the empty string count as the
    ''' same, so setting "" over Nothing, or Nothing over "", stores nothing and raises nothing.
    ''' Non-empty values compare ordinally and case-sensitively, so "abc" over "ABC" counts as a
    ''' change.
    ''' </summary>
    Public Property Name_TX() As [String]
        Get
            Return m_Name_TX
        End Get
        Set(value As [String])
            ' IsNullOrEmpty does not count whitespace as empty. Setting " " over Nothing stores
            ' the space and notifies, and setting "" over " " clears it.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                ' This branch stores the value as passed. Clearing with "" leaves "" in the field
                ' and clearing with Nothing leaves Nothing; either one reads as empty to the next
                ' set.
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    Private m_Dept_ID As Decimal?
    ''' <summary>
    ''' Dept_ID and the Dept text are separate fields, and no setter keeps them in step, so changing
    ''' the id leaves Dept as it was.
    ''' </summary>
    Public Property Dept_ID() As Decimal?
        Get
            If Not m_Dept_ID.HasValue Then
                Return Nothing
            Else
                Return m_Dept_ID.Value
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Dept_ID.HasValue Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf m_Dept_ID.HasValue And Not value.HasValue Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not value.Equals(m_Dept_ID.Value) Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property
    Private m_Category_ID As Decimal?
    ''' <summary>
    ''' Category_ID is likewise independent of Category and of CategoryVendorCategory, which reads
    ''' only the text fields.
    ''' </summary>
    Public Property Category_ID() As Decimal?
        Get
            If Not m_Category_ID.HasValue Then
                Return Nothing
            Else
                Return m_Category_ID.Value
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Category_ID.HasValue Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf m_Category_ID.HasValue And Not value.HasValue Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf value.HasValue AndAlso m_Category_ID.HasValue AndAlso Not value.Equals(m_Category_ID.Value) Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property
    Private m_Vendor_Category_Name_TX As String
    Public Property Vendor_Category_Name_TX() As [String]
        Get
            Return m_Vendor_Category_Name_TX
        End Get
        Set(value As [String])
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Category_Name_TX) Then
                m_Vendor_Category_Name_TX = value
                ' While Category is blank, this change also changes CategoryVendorCategory, which
                ' raises no notification of its own.
                NotifyPropertyChanged("Vendor_Category_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Category_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Vendor_Category_Name_TX = value
                NotifyPropertyChanged("Vendor_Category_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Category_Name_TX) AndAlso Not value.Equals(m_Vendor_Category_Name_TX) Then
                m_Vendor_Category_Name_TX = value
                NotifyPropertyChanged("Vendor_Category_Name_TX")
            End If
        End Set
    End Property
    Private m_Sub_Category_ID As Decimal?
    ''' <summary>
    ''' No setter ties Sub_Category_ID to the Sub_Category text.
    ''' </summary>
    Public Property Sub_Category_ID() As Decimal?
        Get
            If Not m_Sub_Category_ID.HasValue Then
                Return Nothing
            Else
                Return m_Sub_Category_ID.Value
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Sub_Category_ID.HasValue Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf m_Sub_Category_ID.HasValue And Not value.HasValue Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf value.HasValue AndAlso m_Sub_Category_ID.HasValue AndAlso Not value.Equals(m_Sub_Category_ID.Value) Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property
    Private m_Size_TX As String
    ''' <summary>
    ''' FormattedSize shows this rounded to two decimals when it is numeric.
    ''' </summary>
    Public Property Size_TX() As [String]
        Get
            Return m_Size_TX
        End Get
        Set(value As [String])
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Size_TX) Then
                m_Size_TX = value
                ' FormattedSize changes with it but raises nothing of its own. Setting "2.499"
                ' shows "2.50" there, while Size_TX keeps "2.499".
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(value) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Not value.Equals(m_Size_TX) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            End If
        End Set
    End Property
    Private m_Ref_Unit_CD As Decimal?
    Public Property Ref_Unit_CD() As Decimal?
        Get
            If Not m_Ref_Unit_CD.HasValue Then
                Return Nothing
            Else
                Return m_Ref_Unit_CD.Value
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Ref_Unit_CD.HasValue Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf m_Ref_Unit_CD.HasValue And Not value.HasValue Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf value.HasValue AndAlso m_Ref_Unit_CD.HasValue AndAlso Not value.Equals(m_Ref_Unit_CD.Value) Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            End If
        End Set
    End Property
    Private m_Mfg_TX As String
    Public Property Mfg_TX() As [String]
        Get
            Return m_Mfg_TX
        End Get
        Set(value As [String])
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mfg_TX) Then
                m_Mfg_TX = value
                NotifyPropertyChanged("Mfg_TX")
            ElseIf Not String.IsNullOrEmpty(m_Mfg_TX) And String.IsNullOrEmpty(value) Then
                m_Mfg_TX = value
                NotifyPropertyChanged("Mfg_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mfg_TX) AndAlso Not value.Equals(m_Mfg_TX) Then
                m_Mfg_TX = value
                NotifyPropertyChanged("Mfg_TX")
            End If
        End Set
    End Property
    Private m_Image_Url_TX As String
    ''' <summary>
    ''' Stored as entered. The setter does no URL or format check, only the change comparison.
    ''' </summary>
    Public Property Image_Url_TX() As [String]
        Get
            Return m_Image_Url_TX
        End Get
        Set(value As [String])
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Image_Url_TX) Then
                m_Image_Url_TX = value
                NotifyPropertyChanged("Image_Url_TX")
            ElseIf Not String.IsNullOrEmpty(m_Image_Url_TX) And String.IsNullOrEmpty(value) Then
                m_Image_Url_TX = value
                NotifyPropertyChanged("Image_Url_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Image_Url_TX) AndAlso Not value.Equals(m_Image_Url_TX) Then
                m_Image_Url_TX = value
                NotifyPropertyChanged("Image_Url_TX")
            End If
        End Set
    End Property
    Private m_Creat_BY As String
    ''' <summary>
    ''' Nothing in this class stamps Creat_BY, Creat_DT, Mod_BY or Mod_DT. They change only through
    ''' their setters, the long constructor, a DTO load or CancelEdit.
    ''' </summary>
    Public Property Creat_BY() As [String]
        Get
            Return m_Creat_BY
        End Get
        Set(value As [String])
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    Private m_Creat_DT As Date?
    ''' <summary>
    ''' Dates compare by DateTime equality, which looks at ticks only. The same ticks with a
    ''' different DateTimeKind are not treated as a change.
    ''' </summary>
    Public Property Creat_DT() As Date?
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(value As Date?)
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not value.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT.Value) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    Private m_Mod_BY As String
    Public Property Mod_BY() As [String]
        Get
            Return m_Mod_BY
        End Get
        Set(value As [String])
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    Private m_Mod_DT As Date?
    Public Property Mod_DT() As Date?
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(value As Date?)
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT.Value) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    Private m_Activ_YN As String
    ''' <summary>
    ''' Stored raw. Unlike the scale code, nothing here maps Activ_YN through DbYnHelper.
    ''' </summary>
    Public Property Activ_YN() As [String]
        Get
            Return m_Activ_YN
        End Get
        Set(value As [String])
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    Private m_Dept As String
    Public Property Dept() As [String]
        Get
            Return m_Dept
        End Get
        Set(value As [String])
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Dept) Then
                m_Dept = value
                NotifyPropertyChanged("Dept")
            ElseIf Not String.IsNullOrEmpty(m_Dept) And String.IsNullOrEmpty(value) Then
                m_Dept = value
                NotifyPropertyChanged("Dept")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Dept) AndAlso Not value.Equals(m_Dept) Then
                m_Dept = value
                NotifyPropertyChanged("Dept")
            End If
        End Set
    End Property
    Private m_Category As String
    ''' <summary>
    ''' CategoryVendorCategory falls back to Vendor_Category_Name_TX when this is Nothing or empty.
    ''' </summary>
    Public Property Category() As [String]
        Get
            Return m_Category
        End Get
        Set(value As [String])
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Category) Then
                m_Category = value
                ' A change between a blank and a non-blank Category switches
                ' CategoryVendorCategory between the vendor name and this text, with no
                ' notification for CategoryVendorCategory.
                NotifyPropertyChanged("Category")
            ElseIf Not String.IsNullOrEmpty(m_Category) And String.IsNullOrEmpty(value) Then
                m_Category = value
                NotifyPropertyChanged("Category")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Category) AndAlso Not value.Equals(m_Category) Then
                m_Category = value
                NotifyPropertyChanged("Category")
            End If
        End Set
    End Property
    Private m_Sub_Category As String
    Public Property Sub_Category() As [String]
        Get
            Return m_Sub_Category
        End Get
        Set(value As [String])
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Sub_Category) Then
                m_Sub_Category = value
                NotifyPropertyChanged("Sub_Category")
            ElseIf Not String.IsNullOrEmpty(m_Sub_Category) And String.IsNullOrEmpty(value) Then
                m_Sub_Category = value
                NotifyPropertyChanged("Sub_Category")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Sub_Category) AndAlso Not value.Equals(m_Sub_Category) Then
                m_Sub_Category = value
                NotifyPropertyChanged("Sub_Category")
            End If
        End Set
    End Property
    Private m_Unit_Name_TX As String
    Public Property Unit_Name_TX() As [String]
        Get
            Return m_Unit_Name_TX
        End Get
        Set(value As [String])
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Unit_Name_TX) Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Unit_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Unit_Name_TX) AndAlso Not value.Equals(m_Unit_Name_TX) Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            End If
        End Set
    End Property
    Private m_TransmitToScale_YN As String
    ''' <summary>
    ''' Holds the raw Y, N, A or D code. TransmitToScale_YDN reads this code and writes the next one
    ''' through this setter.
    ''' </summary>
    Public Property TransmitToScale_YN() As [String]
        Get
            Return m_TransmitToScale_YN
        End Get
        Set(value As [String])
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_TransmitToScale_YN) Then
                m_TransmitToScale_YN = value
                ' Only "TransmitToScale_YN" is raised here. Bindings to TransmitToScale_YDN get no
                ' notification of their own when the code changes, whichever of the two properties
                ' was set.
                NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf Not String.IsNullOrEmpty(m_TransmitToScale_YN) And String.IsNullOrEmpty(value) Then
                m_TransmitToScale_YN = value
                NotifyPropertyChanged("TransmitToScale_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_TransmitToScale_YN) AndAlso Not value.Equals(m_TransmitToScale_YN) Then
                m_TransmitToScale_YN = value
                NotifyPropertyChanged("TransmitToScale_YN")
            End If
        End Set
    End Property
    Private m_PLU_TX As String
    ''' <summary>
    ''' TransmitToScale_YDN fills this from UPC_TX when scale transmission is switched on and this
    ''' is blank.
    ''' </summary>
    Public Property PLU_TX() As [String]
        Get
            Return m_PLU_TX
        End Get
        Set(value As [String])
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_PLU_TX) Then
                m_PLU_TX = value
                NotifyPropertyChanged("PLU_TX")
            ElseIf Not String.IsNullOrEmpty(m_PLU_TX) And String.IsNullOrEmpty(value) Then
                m_PLU_TX = value
                NotifyPropertyChanged("PLU_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_PLU_TX) AndAlso Not value.Equals(m_PLU_TX) Then
                m_PLU_TX = value
                NotifyPropertyChanged("PLU_TX")
            End If
        End Set
    End Property
    Private m_Wrapped_Tare_Wght_NR As Decimal?
    Public Property Wrapped_Tare_Wght_NR() As Decimal?
        Get
            If Not m_Wrapped_Tare_Wght_NR.HasValue Then
                Return Nothing
            Else
                Return m_Wrapped_Tare_Wght_NR.Value
            End If
        End Get
        Set(value As Decimal?)
            ' None of the nullable setters checks range or sign, so a tare weight of -0.05 is
            ' stored and notified like any other change.
            If value.HasValue And Not m_Wrapped_Tare_Wght_NR.HasValue Then
                m_Wrapped_Tare_Wght_NR = value
                NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            ElseIf m_Wrapped_Tare_Wght_NR.HasValue And Not value.HasValue Then
                m_Wrapped_Tare_Wght_NR = value
                NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            ElseIf value.HasValue AndAlso m_Wrapped_Tare_Wght_NR.HasValue AndAlso Not value.Equals(m_Wrapped_Tare_Wght_NR.Value) Then
                m_Wrapped_Tare_Wght_NR = value
                NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            End If
        End Set
    End Property
    Private m_Unwrapped_Tare_Wght_NR As Decimal?
    Public Property Unwrapped_Tare_Wght_NR() As Decimal?
        Get
            If Not m_Unwrapped_Tare_Wght_NR.HasValue Then
                Return Nothing
            Else
                Return m_Unwrapped_Tare_Wght_NR.Value
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Unwrapped_Tare_Wght_NR.HasValue Then
                m_Unwrapped_Tare_Wght_NR = value
                NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            ElseIf m_Unwrapped_Tare_Wght_NR.HasValue And Not value.HasValue Then
                m_Unwrapped_Tare_Wght_NR = value
                NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            ElseIf value.HasValue AndAlso m_Unwrapped_Tare_Wght_NR.HasValue AndAlso Not value.Equals(m_Unwrapped_Tare_Wght_NR.Value) Then
                m_Unwrapped_Tare_Wght_NR = value
                NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            End If
        End Set
    End Property
    Private m_Ingredients_TX As String
    ''' <summary>
    ''' Ingredients_TX and Ingredients_ID are stored separately, and no setter keeps one in step
    ''' with the other.
    ''' </summary>
    Public Property Ingredients_TX() As [String]
        Get
            Return m_Ingredients_TX
        End Get
        Set(value As [String])
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ingredients_TX) Then
                m_Ingredients_TX = value
                NotifyPropertyChanged("Ingredients_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ingredients_TX) And String.IsNullOrEmpty(value) Then
                m_Ingredients_TX = value
                NotifyPropertyChanged("Ingredients_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ingredients_TX) AndAlso Not value.Equals(m_Ingredients_TX) Then
                m_Ingredients_TX = value
                NotifyPropertyChanged("Ingredients_TX")
            End If
        End Set
    End Property
    Private m_Ingredients_ID As Decimal?
    Public Property Ingredients_ID() As Decimal?
        Get
            If Not m_Ingredients_ID.HasValue Then
                Return Nothing
            Else
                Return m_Ingredients_ID.Value
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Ingredients_ID.HasValue Then
                m_Ingredients_ID = value
                NotifyPropertyChanged("Ingredients_ID")
            ElseIf m_Ingredients_ID.HasValue And Not value.HasValue Then
                m_Ingredients_ID = value
                NotifyPropertyChanged("Ingredients_ID")
            ElseIf value.HasValue AndAlso m_Ingredients_ID.HasValue AndAlso Not value.Equals(m_Ingredients_ID.Value) Then
                m_Ingredients_ID = value
                NotifyPropertyChanged("Ingredients_ID")
            End If
        End Set
    End Property
    Private m_Shelf_Life_TX As String
    ''' <summary>
    ''' Free text that nothing here parses, so "30" and "30 days" are simply different values to the
    ''' setter.
    ''' </summary>
    Public Property Shelf_Life_TX() As [String]
        Get
            Return m_Shelf_Life_TX
        End Get
        Set(value As [String])
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Shelf_Life_TX) Then
                m_Shelf_Life_TX = value
                NotifyPropertyChanged("Shelf_Life_TX")
            ElseIf Not String.IsNullOrEmpty(m_Shelf_Life_TX) And String.IsNullOrEmpty(value) Then
                m_Shelf_Life_TX = value
                NotifyPropertyChanged("Shelf_Life_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Shelf_Life_TX) AndAlso Not value.Equals(m_Shelf_Life_TX) Then
                m_Shelf_Life_TX = value
                NotifyPropertyChanged("Shelf_Life_TX")
            End If
        End Set
    End Property
    Private m_Product_Life_TX As String
    Public Property Product_Life_TX() As [String]
        Get
            Return m_Product_Life_TX
        End Get
        Set(value As [String])
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Product_Life_TX) Then
                m_Product_Life_TX = value
                NotifyPropertyChanged("Product_Life_TX")
            ElseIf Not String.IsNullOrEmpty(m_Product_Life_TX) And String.IsNullOrEmpty(value) Then
                m_Product_Life_TX = value
                NotifyPropertyChanged("Product_Life_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Product_Life_TX) AndAlso Not value.Equals(m_Product_Life_TX) Then
                m_Product_Life_TX = value
                NotifyPropertyChanged("Product_Life_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' TransmitToScale_YDN copies this into a blank PLU_TX when switching on. The copy is made
    ''' once, so editing UPC_TX later leaves PLU_TX alone.
    ''' </summary>
    Private m_UPC_TX As String
    Public Property UPC_TX() As [String]
        Get
            Return m_UPC_TX
        End Get
        Set(value As [String])
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_UPC_TX) Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(value) Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not value.Equals(m_UPC_TX) Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            End If
        End Set
    End Property
    Private m_Origin_TX As String
    Public Property Origin_TX() As [String]
        Get
            Return m_Origin_TX
        End Get
        Set(value As [String])
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Origin_TX) Then
                m_Origin_TX = value
                NotifyPropertyChanged("Origin_TX")
            ElseIf Not String.IsNullOrEmpty(m_Origin_TX) And String.IsNullOrEmpty(value) Then
                m_Origin_TX = value
                NotifyPropertyChanged("Origin_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Origin_TX) AndAlso Not value.Equals(m_Origin_TX) Then
                m_Origin_TX = value
                NotifyPropertyChanged("Origin_TX")
            End If
        End Set
    End Property
    Private m_Min_Order_Qty_NR As Decimal?
    ''' <summary>
    ''' Not compared with Order_Qty_NR or OrderQty, so an order quantity below this minimum is
    ''' stored as given.
    ''' </summary>
    Public Property Min_Order_Qty_NR() As Decimal?
        Get
            If Not m_Min_Order_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return m_Min_Order_Qty_NR.Value
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Min_Order_Qty_NR.HasValue Then
                m_Min_Order_Qty_NR = value
                NotifyPropertyChanged("Min_Order_Qty_NR")
            ElseIf m_Min_Order_Qty_NR.HasValue And Not value.HasValue Then
                m_Min_Order_Qty_NR = value
                NotifyPropertyChanged("Min_Order_Qty_NR")
            ElseIf value.HasValue AndAlso m_Min_Order_Qty_NR.HasValue AndAlso Not value.Equals(m_Min_Order_Qty_NR.Value) Then
                m_Min_Order_Qty_NR = value
                NotifyPropertyChanged("Min_Order_Qty_NR")
            End If
        End Set
    End Property
    Private m_Order_Qty_NR As Decimal?
    ''' <summary>
    ''' The divisor in PurchaseUnitPrice; zero or Nothing makes that price 0.
    ''' </summary>
    Public Property Order_Qty_NR() As Decimal?
        Get
            If Not m_Order_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return m_Order_Qty_NR.Value
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Order_Qty_NR.HasValue Then
                m_Order_Qty_NR = value
                ' Only Order_Qty_NR is notified. With Last_Puchase_Price_NR 12.00, moving this
                ' from 4 to 5 takes PurchaseUnitPrice from 3.00 to 2.40, and that derived value
                ' raises nothing.
                NotifyPropertyChanged("Order_Qty_NR")
            ElseIf m_Order_Qty_NR.HasValue And Not value.HasValue Then
                m_Order_Qty_NR = value
                NotifyPropertyChanged("Order_Qty_NR")
            ElseIf value.HasValue AndAlso m_Order_Qty_NR.HasValue AndAlso Not value.Equals(m_Order_Qty_NR.Value) Then
                m_Order_Qty_NR = value
                NotifyPropertyChanged("Order_Qty_NR")
            End If
        End Set
    End Property
    Private m_Case_Qty_NR As Decimal?
    ''' <summary>
    ''' PurchaseUnitPrice divides by Order_Qty_NR, not by this case quantity.
    ''' </summary>
    Public Property Case_Qty_NR() As Decimal?
        Get
            If Not m_Case_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return m_Case_Qty_NR.Value
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Case_Qty_NR.HasValue Then
                m_Case_Qty_NR = value
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf m_Case_Qty_NR.HasValue And Not value.HasValue Then
                m_Case_Qty_NR = value
                NotifyPropertyChanged("Case_Qty_NR")
            ElseIf value.HasValue AndAlso m_Case_Qty_NR.HasValue AndAlso Not value.Equals(m_Case_Qty_NR.Value) Then
                m_Case_Qty_NR = value
                NotifyPropertyChanged("Case_Qty_NR")
            End If
        End Set
    End Property
    Private m_Price_NR As Decimal?
    ''' <summary>
    ''' Price_NR, Cost_NR, Unit_Price_NR and Unit_Cost_NR are stored independently, and none of the
    ''' derived getters in this class reads them.
    ''' </summary>
    Public Property Price_NR() As Decimal?
        Get
            If Not m_Price_NR.HasValue Then
                Return Nothing
            Else
                Return m_Price_NR.Value
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Price_NR.HasValue Then
                m_Price_NR = value
                NotifyPropertyChanged("Price_NR")
            ElseIf m_Price_NR.HasValue And Not value.HasValue Then
                m_Price_NR = value
                NotifyPropertyChanged("Price_NR")
            ElseIf value.HasValue AndAlso m_Price_NR.HasValue AndAlso Not value.Equals(m_Price_NR.Value) Then
                m_Price_NR = value
                NotifyPropertyChanged("Price_NR")
            End If
        End Set
    End Property
    Private m_Cost_NR As Decimal?
    Public Property Cost_NR() As Decimal?
        Get
            If Not m_Cost_NR.HasValue Then
                Return Nothing
            Else
                Return m_Cost_NR.Value
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Cost_NR.HasValue Then
                m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            ElseIf m_Cost_NR.HasValue And Not value.HasValue Then
                m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            ElseIf value.HasValue AndAlso m_Cost_NR.HasValue AndAlso Not value.Equals(m_Cost_NR.Value) Then
                m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            End If
        End Set
    End Property
    Private m_SuggestedMarkup_NR As Decimal?
    ''' <summary>
    ''' Read as a percentage by ConvertedMargin.
    ''' </summary>
    Public Property SuggestedMarkup_NR() As Decimal?
        Get
            If Not m_SuggestedMarkup_NR.HasValue Then
                Return Nothing
            Else
                Return m_SuggestedMarkup_NR.Value
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_SuggestedMarkup_NR.HasValue Then
                m_SuggestedMarkup_NR = value
                ' Going from Nothing to 40 moves ConvertedMargin from 0 to 0.4, with no
                ' notification for ConvertedMargin.
                NotifyPropertyChanged("SuggestedMarkup_NR")
            ElseIf m_SuggestedMarkup_NR.HasValue And Not value.HasValue Then
                m_SuggestedMarkup_NR = value
                NotifyPropertyChanged("SuggestedMarkup_NR")
            ElseIf value.HasValue AndAlso m_SuggestedMarkup_NR.HasValue AndAlso Not value.Equals(m_SuggestedMarkup_NR.Value) Then
                m_SuggestedMarkup_NR = value
                NotifyPropertyChanged("SuggestedMarkup_NR")
            End If
        End Set
    End Property
    Private m_CaseUPC As String
    ''' <summary>
    ''' TransmitToScale_YDN copies UPC_TX into PLU_TX, never this case code.
    ''' </summary>
    Public Property CaseUPC() As [String]
        Get
            Return m_CaseUPC
        End Get
        Set(value As [String])
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_CaseUPC) Then
                m_CaseUPC = value
                NotifyPropertyChanged("CaseUPC")
            ElseIf Not String.IsNullOrEmpty(m_CaseUPC) And String.IsNullOrEmpty(value) Then
                m_CaseUPC = value
                NotifyPropertyChanged("CaseUPC")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_CaseUPC) AndAlso Not value.Equals(m_CaseUPC) Then
                m_CaseUPC = value
                NotifyPropertyChanged("CaseUPC")
            End If
        End Set
    End Property
    Private m_Unit_Price_NR As Decimal?
    Public Property Unit_Price_NR() As Decimal?
        Get
            If Not m_Unit_Price_NR.HasValue Then
                Return Nothing
            Else
                Return m_Unit_Price_NR.Value
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Unit_Price_NR.HasValue Then
                m_Unit_Price_NR = value
                NotifyPropertyChanged("Unit_Price_NR")
            ElseIf m_Unit_Price_NR.HasValue And Not value.HasValue Then
                m_Unit_Price_NR = value
                NotifyPropertyChanged("Unit_Price_NR")
            ElseIf value.HasValue AndAlso m_Unit_Price_NR.HasValue AndAlso Not value.Equals(m_Unit_Price_NR.Value) Then
                m_Unit_Price_NR = value
                NotifyPropertyChanged("Unit_Price_NR")
            End If
        End Set
    End Property
    Private m_Unit_Cost_NR As Decimal?
    Public Property Unit_Cost_NR() As Decimal?
        Get
            If Not m_Unit_Cost_NR.HasValue Then
                Return Nothing
            Else
                Return m_Unit_Cost_NR.Value
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Unit_Cost_NR.HasValue Then
                m_Unit_Cost_NR = value
                NotifyPropertyChanged("Unit_Cost_NR")
            ElseIf m_Unit_Cost_NR.HasValue And Not value.HasValue Then
                m_Unit_Cost_NR = value
                NotifyPropertyChanged("Unit_Cost_NR")
            ElseIf value.HasValue AndAlso m_Unit_Cost_NR.HasValue AndAlso Not value.Equals(m_Unit_Cost_NR.Value) Then
                m_Unit_Cost_NR = value
                NotifyPropertyChanged("Unit_Cost_NR")
            End If
        End Set
    End Property
    Private m_Vendor_Num_TX As String
    Public Property Vendor_Num_TX() As [String]
        Get
            Return m_Vendor_Num_TX
        End Get
        Set(value As [String])
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Num_TX) Then
                m_Vendor_Num_TX = value
                NotifyPropertyChanged("Vendor_Num_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Num_TX) And String.IsNullOrEmpty(value) Then
                m_Vendor_Num_TX = value
                NotifyPropertyChanged("Vendor_Num_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Num_TX) AndAlso Not value.Equals(m_Vendor_Num_TX) Then
                m_Vendor_Num_TX = value
                NotifyPropertyChanged("Vendor_Num_TX")
            End If
        End Set
    End Property
    Private m_Vendor_ID As Decimal?
    ''' <summary>
    ''' No setter keeps Vendor_ID and Vendor_Num_TX in step.
    ''' </summary>
    Public Property Vendor_ID() As Decimal?
        Get
            If Not m_Vendor_ID.HasValue Then
                Return Nothing
            Else
                Return m_Vendor_ID.Value
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Vendor_ID.HasValue Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf m_Vendor_ID.HasValue And Not value.HasValue Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf value.HasValue AndAlso m_Vendor_ID.HasValue AndAlso Not value.Equals(m_Vendor_ID.Value) Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property
    Private m_Last_Puchase_DT As Date?
    ''' <summary>
    ''' No derived getter reads this date, so ExtPurchasePrice uses the price and quantity whatever
    ''' date they carry.
    ''' </summary>
    Public Property Last_Puchase_DT() As Date?
        Get
            If Not m_Last_Puchase_DT.HasValue Then
                Return Nothing
            Else
                Return m_Last_Puchase_DT.Value
            End If
        End Get
        Set(value As Date?)
            If value.HasValue And Not m_Last_Puchase_DT.HasValue Then
                m_Last_Puchase_DT = value
                NotifyPropertyChanged("Last_Puchase_DT")
            ElseIf m_Last_Puchase_DT.HasValue And Not value.HasValue Then
                m_Last_Puchase_DT = value
                NotifyPropertyChanged("Last_Puchase_DT")
            ElseIf value.HasValue AndAlso m_Last_Puchase_DT.HasValue AndAlso Not value.Equals(m_Last_Puchase_DT.Value) Then
                m_Last_Puchase_DT = value
                NotifyPropertyChanged("Last_Puchase_DT")
            End If
        End Set
    End Property
    Private m_Last_Puchase_Qty_NR As Decimal?
    ''' <summary>
    ''' A factor in ExtPurchasePrice.
    ''' </summary>
    Public Property Last_Puchase_Qty_NR() As Decimal?
        Get
            If Not m_Last_Puchase_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return m_Last_Puchase_Qty_NR.Value
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Last_Puchase_Qty_NR.HasValue Then
                m_Last_Puchase_Qty_NR = value
                ' With Last_Puchase_Price_NR 3.10, moving this from 4 to 5 takes ExtPurchasePrice
                ' from 12.40 to 15.50, with no notification for ExtPurchasePrice.
                NotifyPropertyChanged("Last_Puchase_Qty_NR")
            ElseIf m_Last_Puchase_Qty_NR.HasValue And Not value.HasValue Then
                m_Last_Puchase_Qty_NR = value
                NotifyPropertyChanged("Last_Puchase_Qty_NR")
            ElseIf value.HasValue AndAlso m_Last_Puchase_Qty_NR.HasValue AndAlso Not value.Equals(m_Last_Puchase_Qty_NR.Value) Then
                m_Last_Puchase_Qty_NR = value
                NotifyPropertyChanged("Last_Puchase_Qty_NR")
            End If
        End Set
    End Property
    Private m_Last_Puchase_Price_NR As Decimal?
    ''' <summary>
    ''' The dividend in PurchaseUnitPrice and a factor in ExtPurchasePrice. A zero here makes both
    ''' of them 0.
    ''' </summary>
    Public Property Last_Puchase_Price_NR() As Decimal?
        Get
            If Not m_Last_Puchase_Price_NR.HasValue Then
                Return Nothing
            Else
                Return m_Last_Puchase_Price_NR.Value
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Last_Puchase_Price_NR.HasValue Then
                m_Last_Puchase_Price_NR = value
                ' Going from Nothing to 9.00 with Order_Qty_NR 6 turns PurchaseUnitPrice from 0 to
                ' 1.50, and neither it nor ExtPurchasePrice is notified.
                NotifyPropertyChanged("Last_Puchase_Price_NR")
            ElseIf m_Last_Puchase_Price_NR.HasValue And Not value.HasValue Then
                m_Last_Puchase_Price_NR = value
                NotifyPropertyChanged("Last_Puchase_Price_NR")
            ElseIf value.HasValue AndAlso m_Last_Puchase_Price_NR.HasValue AndAlso Not value.Equals(m_Last_Puchase_Price_NR.Value) Then
                m_Last_Puchase_Price_NR = value
                NotifyPropertyChanged("Last_Puchase_Price_NR")
            End If
        End Set
    End Property
    Private m_Prev_Puchase_Price_NR As Decimal?
    ''' <summary>
    ''' The Last_Puchase_Price_NR setter does not move its old value here, and no derived getter
    ''' reads this field.
    ''' </summary>
    Public Property Prev_Puchase_Price_NR() As Decimal?
        Get
            If Not m_Prev_Puchase_Price_NR.HasValue Then
                Return Nothing
            Else
                Return m_Prev_Puchase_Price_NR.Value
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Prev_Puchase_Price_NR.HasValue Then
                m_Prev_Puchase_Price_NR = value
                NotifyPropertyChanged("Prev_Puchase_Price_NR")
            ElseIf m_Prev_Puchase_Price_NR.HasValue And Not value.HasValue Then
                m_Prev_Puchase_Price_NR = value
                NotifyPropertyChanged("Prev_Puchase_Price_NR")
            ElseIf value.HasValue AndAlso m_Prev_Puchase_Price_NR.HasValue AndAlso Not value.Equals(m_Prev_Puchase_Price_NR.Value) Then
                m_Prev_Puchase_Price_NR = value
                NotifyPropertyChanged("Prev_Puchase_Price_NR")
            End If
        End Set
    End Property
    Private m_Puchase_Price_Start_DT As Date?
    Public Property Puchase_Price_Start_DT() As Date?
        Get
            If Not m_Puchase_Price_Start_DT.HasValue Then
                Return Nothing
            Else
                Return m_Puchase_Price_Start_DT.Value
            End If
        End Get
        Set(value As Date?)
            If value.HasValue And Not m_Puchase_Price_Start_DT.HasValue Then
                m_Puchase_Price_Start_DT = value
                NotifyPropertyChanged("Puchase_Price_Start_DT")
            ElseIf m_Puchase_Price_Start_DT.HasValue And Not value.HasValue Then
                m_Puchase_Price_Start_DT = value
                NotifyPropertyChanged("Puchase_Price_Start_DT")
            ElseIf value.HasValue AndAlso m_Puchase_Price_Start_DT.HasValue AndAlso Not value.Equals(m_Puchase_Price_Start_DT.Value) Then
                m_Puchase_Price_Start_DT = value
                NotifyPropertyChanged("Puchase_Price_Start_DT")
            End If
        End Set
    End Property
    Private m_Last_Freight_Cost_NR As Decimal?
    ''' <summary>
    ''' Added unrounded to PurchaseUnitPrice by LastUnitPriceWithFreight.
    ''' </summary>
    Public Property Last_Freight_Cost_NR() As Decimal?
        Get
            If Not m_Last_Freight_Cost_NR.HasValue Then
                Return Nothing
            Else
                Return m_Last_Freight_Cost_NR.Value
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Last_Freight_Cost_NR.HasValue Then
                m_Last_Freight_Cost_NR = value
                ' Going from Nothing to 0.25 with PurchaseUnitPrice 1.50 moves
                ' LastUnitPriceWithFreight from 1.50 to 1.75, with no notification for it.
                NotifyPropertyChanged("Last_Freight_Cost_NR")
            ElseIf m_Last_Freight_Cost_NR.HasValue And Not value.HasValue Then
                m_Last_Freight_Cost_NR = value
                NotifyPropertyChanged("Last_Freight_Cost_NR")
            ElseIf value.HasValue AndAlso m_Last_Freight_Cost_NR.HasValue AndAlso Not value.Equals(m_Last_Freight_Cost_NR.Value) Then
                m_Last_Freight_Cost_NR = value
                NotifyPropertyChanged("Last_Freight_Cost_NR")
            End If
        End Set
    End Property
    Private m_Last_Price_Origin_TX As String
    Public Property Last_Price_Origin_TX() As [String]
        Get
            Return m_Last_Price_Origin_TX
        End Get
        Set(value As [String])
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Last_Price_Origin_TX) Then
                m_Last_Price_Origin_TX = value
                NotifyPropertyChanged("Last_Price_Origin_TX")
            ElseIf Not String.IsNullOrEmpty(m_Last_Price_Origin_TX) And String.IsNullOrEmpty(value) Then
                m_Last_Price_Origin_TX = value
                NotifyPropertyChanged("Last_Price_Origin_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Last_Price_Origin_TX) AndAlso Not value.Equals(m_Last_Price_Origin_TX) Then
                m_Last_Price_Origin_TX = value
                NotifyPropertyChanged("Last_Price_Origin_TX")
            End If
        End Set
    End Property
    Private m_On_Sale_YN As String
    ''' <summary>
    ''' Stored raw, like Activ_YN. Only TransmitToScale_YN has a mapped Y/N view.
    ''' </summary>
    Public Property On_Sale_YN() As [String]
        Get
            Return m_On_Sale_YN
        End Get
        Set(value As [String])
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_On_Sale_YN) Then
                m_On_Sale_YN = value
                NotifyPropertyChanged("On_Sale_YN")
            ElseIf Not String.IsNullOrEmpty(m_On_Sale_YN) And String.IsNullOrEmpty(value) Then
                m_On_Sale_YN = value
                NotifyPropertyChanged("On_Sale_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_On_Sale_YN) AndAlso Not value.Equals(m_On_Sale_YN) Then
                m_On_Sale_YN = value
                NotifyPropertyChanged("On_Sale_YN")
            End If
        End Set
    End Property
    Private m_Servings_Per_Container_TX As String
    Public Property Servings_Per_Container_TX() As [String]
        Get
            Return m_Servings_Per_Container_TX
        End Get
        Set(value As [String])
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Servings_Per_Container_TX) Then
                m_Servings_Per_Container_TX = value
                NotifyPropertyChanged("Servings_Per_Container_TX")
            ElseIf Not String.IsNullOrEmpty(m_Servings_Per_Container_TX) And String.IsNullOrEmpty(value) Then
                m_Servings_Per_Container_TX = value
                NotifyPropertyChanged("Servings_Per_Container_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Servings_Per_Container_TX) AndAlso Not value.Equals(m_Servings_Per_Container_TX) Then
                m_Servings_Per_Container_TX = value
                NotifyPropertyChanged("Servings_Per_Container_TX")
            End If
        End Set
    End Property
    Private m_Serving_Size_Description_TX As String
    Public Property Serving_Size_Description_TX() As [String]
        Get
            Return m_Serving_Size_Description_TX
        End Get
        Set(value As [String])
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Serving_Size_Description_TX) Then
                m_Serving_Size_Description_TX = value
                NotifyPropertyChanged("Serving_Size_Description_TX")
            ElseIf Not String.IsNullOrEmpty(m_Serving_Size_Description_TX) And String.IsNullOrEmpty(value) Then
                m_Serving_Size_Description_TX = value
                NotifyPropertyChanged("Serving_Size_Description_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Serving_Size_Description_TX) AndAlso Not value.Equals(m_Serving_Size_Description_TX) Then
                m_Serving_Size_Description_TX = value
                NotifyPropertyChanged("Serving_Size_Description_TX")
            End If
        End Set
    End Property
    Private m_Item_ID As Decimal?
    ''' <summary>
    ''' Separate from ParentItemID, which is a plain Decimal outside the DTO; nothing here copies
    ''' one into the other.
    ''' </summary>
    Public Property Item_ID() As Decimal?
        Get
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not value.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not value.Equals(m_Item_ID.Value) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property
    Private m_Vendor_Category_CD As String
    ''' <summary>
    ''' Vendor_Category_CD and Vendor_Category_Name_TX are separate fields, and
    ''' CategoryVendorCategory reads only the name.
    ''' </summary>
    Public Property Vendor_Category_CD() As [String]
        Get
            Return m_Vendor_Category_CD
        End Get
        Set(value As [String])
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Category_CD) Then
                m_Vendor_Category_CD = value
                NotifyPropertyChanged("Vendor_Category_CD")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Category_CD) And String.IsNullOrEmpty(value) Then
                m_Vendor_Category_CD = value
                NotifyPropertyChanged("Vendor_Category_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Category_CD) AndAlso Not value.Equals(m_Vendor_Category_CD) Then
                m_Vendor_Category_CD = value
                NotifyPropertyChanged("Vendor_Category_CD")
            End If
        End Set
    End Property
    Private m_Vendor_Catalog_Header_ID As Decimal?
    Public Property Vendor_Catalog_Header_ID() As Decimal?
        Get
            If Not m_Vendor_Catalog_Header_ID.HasValue Then
                Return Nothing
            Else
                Return m_Vendor_Catalog_Header_ID.Value
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Vendor_Catalog_Header_ID.HasValue Then
                m_Vendor_Catalog_Header_ID = value
                NotifyPropertyChanged("Vendor_Catalog_Header_ID")
            ElseIf m_Vendor_Catalog_Header_ID.HasValue And Not value.HasValue Then
                m_Vendor_Catalog_Header_ID = value
                NotifyPropertyChanged("Vendor_Catalog_Header_ID")
            ElseIf value.HasValue AndAlso m_Vendor_Catalog_Header_ID.HasValue AndAlso Not value.Equals(m_Vendor_Catalog_Header_ID.Value) Then
                m_Vendor_Catalog_Header_ID = value
                NotifyPropertyChanged("Vendor_Catalog_Header_ID")
            End If
        End Set
    End Property
    Private m_Store_Catalog_ID As Decimal?
    ''' <summary>
    ''' Not linked to InStoreCatalog or StoreCatalogName_TX. Those stay outside the DTO and keep
    ''' their values when this id changes.
    ''' </summary>
    Public Property Store_Catalog_ID() As Decimal?
        Get
            If Not m_Store_Catalog_ID.HasValue Then
                Return Nothing
            Else
                Return m_Store_Catalog_ID.Value
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Store_Catalog_ID.HasValue Then
                m_Store_Catalog_ID = value
                NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf m_Store_Catalog_ID.HasValue And Not value.HasValue Then
                m_Store_Catalog_ID = value
                NotifyPropertyChanged("Store_Catalog_ID")
            ElseIf value.HasValue AndAlso m_Store_Catalog_ID.HasValue AndAlso Not value.Equals(m_Store_Catalog_ID.Value) Then
                m_Store_Catalog_ID = value
                NotifyPropertyChanged("Store_Catalog_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Undo snapshot. Only BeginEdit writes it, and only when no edit is open; only CancelEdit
    ''' reads it back.
    ''' </summary>
    Private m_OldVendor_Catalog_ID As Decimal?
    ''' <summary>
    ''' Values stay in these fields after CancelEdit or AcceptChanges, until the next BeginEdit that
    ''' finds no edit open overwrites them.
    ''' </summary>
    Private m_OldName_TX As String
    Private m_OldDept_ID As Decimal?
    Private m_OldCategory_ID As Decimal?
    Private m_OldVendor_Category_Name_TX As String
    Private m_OldSub_Category_ID As Decimal?
    Private m_OldSize_TX As String
    Private m_OldRef_Unit_CD As Decimal?
    Private m_OldMfg_TX As String
    Private m_OldImage_Url_TX As String
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As Date?
    Private m_OldMod_BY As String
    Private m_OldMod_DT As Date?
    Private m_OldActiv_YN As String
    Private m_OldDept As String
    Private m_OldCategory As String
    Private m_OldSub_Category As String
    Private m_OldUnit_Name_TX As String
    Private m_OldTransmitToScale_YN As String
    Private m_OldPLU_TX As String
    Private m_OldWrapped_Tare_Wght_NR As Decimal?
    Private m_OldUnwrapped_Tare_Wght_NR As Decimal?
    Private m_OldIngredients_TX As String
    Private m_OldIngredients_ID As Decimal?
    Private m_OldShelf_Life_TX As String
    Private m_OldProduct_Life_TX As String
    Private m_OldUPC_TX As String
    Private m_OldOrigin_TX As String
    Private m_OldMin_Order_Qty_NR As Decimal?
    Private m_OldOrder_Qty_NR As Decimal?
    Private m_OldCase_Qty_NR As Decimal?
    Private m_OldPrice_NR As Decimal?
    Private m_OldCost_NR As Decimal?
    Private m_OldSuggestedMarkup_NR As Decimal?
    Private m_OldCaseUPC As String
    Private m_OldUnit_Price_NR As Decimal?
    Private m_OldUnit_Cost_NR As Decimal?
    Private m_OldVendor_Num_TX As String
    Private m_OldVendor_ID As Decimal?
    Private m_OldLast_Puchase_DT As Date?
    Private m_OldLast_Puchase_Qty_NR As Decimal?
    Private m_OldLast_Puchase_Price_NR As Decimal?
    Private m_OldPrev_Puchase_Price_NR As Decimal?
    Private m_OldPuchase_Price_Start_DT As Date?
    Private m_OldLast_Freight_Cost_NR As Decimal?
    Private m_OldLast_Price_Origin_TX As String
    Private m_OldOn_Sale_YN As String
    Private m_OldServings_Per_Container_TX As String
    Private m_OldServing_Size_Description_TX As String
    Private m_OldItem_ID As Decimal?
    Private m_OldVendor_Category_CD As String
    Private m_OldVendor_Catalog_Header_ID As Decimal?
    Private m_OldStore_Catalog_ID As Decimal?

    ''' <summary>
    ''' Originals. Only AcceptChanges writes them, and they are Nothing until it first runs.
    ''' </summary>
    Private m_OrgVendor_Catalog_ID As Decimal?
    ''' <summary>
    ''' Read-only, so the only way to move an original is AcceptChanges, which resets all of them
    ''' together.
    ''' </summary>
    Public ReadOnly Property OriginalVendor_Catalog_ID() As Decimal?
        Get
            Return m_OrgVendor_Catalog_ID
        End Get
    End Property
    Private m_OrgName_TX As String
    Public ReadOnly Property OriginalName_TX() As [String]
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Private m_OrgDept_ID As Decimal?
    Public ReadOnly Property OriginalDept_ID() As Decimal?
        Get
            Return m_OrgDept_ID
        End Get
    End Property
    Private m_OrgCategory_ID As Decimal?
    Public ReadOnly Property OriginalCategory_ID() As Decimal?
        Get
            Return m_OrgCategory_ID
        End Get
    End Property
    Private m_OrgVendor_Category_Name_TX As String
    Public ReadOnly Property OriginalVendor_Category_Name_TX() As [String]
        Get
            Return m_OrgVendor_Category_Name_TX
        End Get
    End Property
    Private m_OrgSub_Category_ID As Decimal?
    Public ReadOnly Property OriginalSub_Category_ID() As Decimal?
        Get
            Return m_OrgSub_Category_ID
        End Get
    End Property
    Private m_OrgSize_TX As String
    Public ReadOnly Property OriginalSize_TX() As [String]
        Get
            Return m_OrgSize_TX
        End Get
    End Property
    Private m_OrgRef_Unit_CD As Decimal?
    Public ReadOnly Property OriginalRef_Unit_CD() As Decimal?
        Get
            Return m_OrgRef_Unit_CD
        End Get
    End Property
    Private m_OrgMfg_TX As String
    Public ReadOnly Property OriginalMfg_TX() As [String]
        Get
            Return m_OrgMfg_TX
        End Get
    End Property
    Private m_OrgImage_Url_TX As String
    Public ReadOnly Property OriginalImage_Url_TX() As [String]
        Get
            Return m_OrgImage_Url_TX
        End Get
    End Property
    Private m_OrgCreat_BY As String
    Public ReadOnly Property OriginalCreat_BY() As [String]
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Private m_OrgCreat_DT As Date?
    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Private m_OrgMod_BY As String
    Public ReadOnly Property OriginalMod_BY() As [String]
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Private m_OrgMod_DT As Date?
    Public ReadOnly Property OriginalMod_DT() As Date?
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Private m_OrgActiv_YN As String
    Public ReadOnly Property OriginalActiv_YN() As [String]
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    Private m_OrgDept As String
    Public ReadOnly Property OriginalDept() As [String]
        Get
            Return m_OrgDept
        End Get
    End Property
    Private m_OrgCategory As String
    Public ReadOnly Property OriginalCategory() As [String]
        Get
            Return m_OrgCategory
        End Get
    End Property
    Private m_OrgSub_Category As String
    Public ReadOnly Property OriginalSub_Category() As [String]
        Get
            Return m_OrgSub_Category
        End Get
    End Property
    Private m_OrgUnit_Name_TX As String
    Public ReadOnly Property OriginalUnit_Name_TX() As [String]
        Get
            Return m_OrgUnit_Name_TX
        End Get
    End Property
    Private m_OrgTransmitToScale_YN As String
    ''' <summary>
    ''' Holds the raw code as it was accepted, not the Y/N view that TransmitToScale_YDN gives.
    ''' </summary>
    Public ReadOnly Property OriginalTransmitToScale_YN() As [String]
        Get
            Return m_OrgTransmitToScale_YN
        End Get
    End Property
    Private m_OrgPLU_TX As String
    Public ReadOnly Property OriginalPLU_TX() As [String]
        Get
            Return m_OrgPLU_TX
        End Get
    End Property
    Private m_OrgWrapped_Tare_Wght_NR As Decimal?
    Public ReadOnly Property OriginalWrapped_Tare_Wght_NR() As Decimal?
        Get
            Return m_OrgWrapped_Tare_Wght_NR
        End Get
    End Property
    Private m_OrgUnwrapped_Tare_Wght_NR As Decimal?
    Public ReadOnly Property OriginalUnwrapped_Tare_Wght_NR() As Decimal?
        Get
            Return m_OrgUnwrapped_Tare_Wght_NR
        End Get
    End Property
    Private m_OrgIngredients_TX As String
    Public ReadOnly Property OriginalIngredients_TX() As [String]
        Get
            Return m_OrgIngredients_TX
        End Get
    End Property
    Private m_OrgIngredients_ID As Decimal?
    Public ReadOnly Property OriginalIngredients_ID() As Decimal?
        Get
            Return m_OrgIngredients_ID
        End Get
    End Property
    Private m_OrgShelf_Life_TX As String
    Public ReadOnly Property OriginalShelf_Life_TX() As [String]
        Get
            Return m_OrgShelf_Life_TX
        End Get
    End Property
    Private m_OrgProduct_Life_TX As String
    Public ReadOnly Property OriginalProduct_Life_TX() As [String]
        Get
            Return m_OrgProduct_Life_TX
        End Get
    End Property
    Private m_OrgUPC_TX As String
    Public ReadOnly Property OriginalUPC_TX() As [String]
        Get
            Return m_OrgUPC_TX
        End Get
    End Property
    Private m_OrgOrigin_TX As String
    Public ReadOnly Property OriginalOrigin_TX() As [String]
        Get
            Return m_OrgOrigin_TX
        End Get
    End Property
    Private m_OrgMin_Order_Qty_NR As Decimal?
    Public ReadOnly Property OriginalMin_Order_Qty_NR() As Decimal?
        Get
            Return m_OrgMin_Order_Qty_NR
        End Get
    End Property
    Private m_OrgOrder_Qty_NR As Decimal?
    ''' <summary>
    ''' Decimal equality ignores trailing zeros, so comparing this with Order_Qty_NR finds 1.0 and
    ''' 1.00 equal even though they print differently.
    ''' </summary>
    Public ReadOnly Property OriginalOrder_Qty_NR() As Decimal?
        Get
            Return m_OrgOrder_Qty_NR
        End Get
    End Property
    Private m_OrgCase_Qty_NR As Decimal?
    Public ReadOnly Property OriginalCase_Qty_NR() As Decimal?
        Get
            Return m_OrgCase_Qty_NR
        End Get
    End Property
    Private m_OrgPrice_NR As Decimal?
    Public ReadOnly Property OriginalPrice_NR() As Decimal?
        Get
            Return m_OrgPrice_NR
        End Get
    End Property
    Private m_OrgCost_NR As Decimal?
    Public ReadOnly Property OriginalCost_NR() As Decimal?
        Get
            Return m_OrgCost_NR
        End Get
    End Property
    Private m_OrgSuggestedMarkup_NR As Decimal?
    Public ReadOnly Property OriginalSuggestedMarkup_NR() As Decimal?
        Get
            Return m_OrgSuggestedMarkup_NR
        End Get
    End Property
    Private m_OrgCaseUPC As String
    Public ReadOnly Property OriginalCaseUPC() As [String]
        Get
            Return m_OrgCaseUPC
        End Get
    End Property
    Private m_OrgUnit_Price_NR As Decimal?
    Public ReadOnly Property OriginalUnit_Price_NR() As Decimal?
        Get
            Return m_OrgUnit_Price_NR
        End Get
    End Property
    Private m_OrgUnit_Cost_NR As Decimal?
    Public ReadOnly Property OriginalUnit_Cost_NR() As Decimal?
        Get
            Return m_OrgUnit_Cost_NR
        End Get
    End Property
    Private m_OrgVendor_Num_TX As String
    Public ReadOnly Property OriginalVendor_Num_TX() As [String]
        Get
            Return m_OrgVendor_Num_TX
        End Get
    End Property
    Private m_OrgVendor_ID As Decimal?
    Public ReadOnly Property OriginalVendor_ID() As Decimal?
        Get
            Return m_OrgVendor_ID
        End Get
    End Property
    Private m_OrgLast_Puchase_DT As Date?
    Public ReadOnly Property OriginalLast_Puchase_DT() As Date?
        Get
            Return m_OrgLast_Puchase_DT
        End Get
    End Property
    Private m_OrgLast_Puchase_Qty_NR As Decimal?
    Public ReadOnly Property OriginalLast_Puchase_Qty_NR() As Decimal?
        Get
            Return m_OrgLast_Puchase_Qty_NR
        End Get
    End Property
    Private m_OrgLast_Puchase_Price_NR As Decimal?
    Public ReadOnly Property OriginalLast_Puchase_Price_NR() As Decimal?
        Get
            Return m_OrgLast_Puchase_Price_NR
        End Get
    End Property
    Private m_OrgPrev_Puchase_Price_NR As Decimal?
    Public ReadOnly Property OriginalPrev_Puchase_Price_NR() As Decimal?
        Get
            Return m_OrgPrev_Puchase_Price_NR
        End Get
    End Property
    Private m_OrgPuchase_Price_Start_DT As Date?
    Public ReadOnly Property OriginalPuchase_Price_Start_DT() As Date?
        Get
            Return m_OrgPuchase_Price_Start_DT
        End Get
    End Property
    Private m_OrgLast_Freight_Cost_NR As Decimal?
    Public ReadOnly Property OriginalLast_Freight_Cost_NR() As Decimal?
        Get
            Return m_OrgLast_Freight_Cost_NR
        End Get
    End Property
    Private m_OrgLast_Price_Origin_TX As String
    Public ReadOnly Property OriginalLast_Price_Origin_TX() As [String]
        Get
            Return m_OrgLast_Price_Origin_TX
        End Get
    End Property
    Private m_OrgOn_Sale_YN As String
    Public ReadOnly Property OriginalOn_Sale_YN() As [String]
        Get
            Return m_OrgOn_Sale_YN
        End Get
    End Property
    Private m_OrgServings_Per_Container_TX As String
    Public ReadOnly Property OriginalServings_Per_Container_TX() As [String]
        Get
            Return m_OrgServings_Per_Container_TX
        End Get
    End Property
    Private m_OrgServing_Size_Description_TX As String
    Public ReadOnly Property OriginalServing_Size_Description_TX() As [String]
        Get
            Return m_OrgServing_Size_Description_TX
        End Get
    End Property
    Private m_OrgItem_ID As Decimal?
    Public ReadOnly Property OriginalItem_ID() As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Private m_OrgVendor_Category_CD As String
    Public ReadOnly Property OriginalVendor_Category_CD() As [String]
        Get
            Return m_OrgVendor_Category_CD
        End Get
    End Property
    Private m_OrgVendor_Catalog_Header_ID As Decimal?
    Public ReadOnly Property OriginalVendor_Catalog_Header_ID() As Decimal?
        Get
            Return m_OrgVendor_Catalog_Header_ID
        End Get
    End Property
    Private m_OrgStore_Catalog_ID As Decimal?
    Public ReadOnly Property OriginalStore_Catalog_ID() As Decimal?
        Get
            Return m_OrgStore_Catalog_ID
        End Get
    End Property

    ''' <summary>
    ''' Boxes Vendor_Catalog_ID. A record without an id gives Nothing, because an empty Nullable
    ''' boxes to Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Vendor_Catalog_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts, so the loaded values become the originals.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_VendorCatalog)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing. Values go through the property setters, so those setters' rules
    ''' apply. Loading into a record that already holds data notifies only for fields that differ,
    ''' and an empty string in the DTO leaves a Nothing field as Nothing.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_VendorCatalog, Accept As Boolean)
        ' No Try/Finally wraps the load. An exception from dto or from a setter leaves
        ' EndDataLoad, AcceptChanges and the child load unrun.
        StartDataLoad()

        ' GetDto later replaces this reference with a newly built DTO.
        m_Dto = dto

        ' Set through the property, which stores without notification.
        DtoGUID = dto.DtoGUID
        ' The deleted flag comes from the DTO, not from the record's current state.
        IsDeleted = dto.IsDeleted

        ' Each assignment goes through a setter, so fields that already match raise nothing.
        ' Loading the same DTO twice raises notifications, if any, only on the first load.
        Vendor_Catalog_ID = dto.Vendor_Catalog_ID
        Name_TX = dto.Name_TX
        Dept_ID = dto.Dept_ID
        Category_ID = dto.Category_ID
        Vendor_Category_Name_TX = dto.Vendor_Category_Name_TX
        Sub_Category_ID = dto.Sub_Category_ID
        Size_TX = dto.Size_TX
        Ref_Unit_CD = dto.Ref_Unit_CD
        Mfg_TX = dto.Mfg_TX
        Image_Url_TX = dto.Image_Url_TX
        Creat_BY = dto.Creat_BY
        Creat_DT = dto.Creat_DT
        Mod_BY = dto.Mod_BY
        Mod_DT = dto.Mod_DT
        Activ_YN = dto.Activ_YN
        Me.Dept = dto.Dept
        Me.Category = dto.Category
        Sub_Category = dto.Sub_Category
        Unit_Name_TX = dto.Unit_Name_TX
        ' The raw code is loaded as it is. TransmitToScale_YDN is not involved, so PLU_TX is not
        ' filled from UPC_TX during a load.
        TransmitToScale_YN = dto.TransmitToScale_YN
        PLU_TX = dto.PLU_TX
        Wrapped_Tare_Wght_NR = dto.Wrapped_Tare_Wght_NR
        Unwrapped_Tare_Wght_NR = dto.Unwrapped_Tare_Wght_NR
        Ingredients_TX = dto.Ingredients_TX
        Ingredients_ID = dto.Ingredients_ID
        Shelf_Life_TX = dto.Shelf_Life_TX
        Product_Life_TX = dto.Product_Life_TX
        ' No setter here reads another field, so the order of these loads does not change the
        ' result. PLU_TX above takes the DTO's value, not one derived from UPC_TX.
        UPC_TX = dto.UPC_TX
        Origin_TX = dto.Origin_TX
        Min_Order_Qty_NR = dto.Min_Order_Qty_NR
        Order_Qty_NR = dto.Order_Qty_NR
        Case_Qty_NR = dto.Case_Qty_NR
        Price_NR = dto.Price_NR
        Cost_NR = dto.Cost_NR
        SuggestedMarkup_NR = dto.SuggestedMarkup_NR
        CaseUPC = dto.CaseUPC
        Unit_Price_NR = dto.Unit_Price_NR
        Unit_Cost_NR = dto.Unit_Cost_NR
        Vendor_Num_TX = dto.Vendor_Num_TX
        Vendor_ID = dto.Vendor_ID
        Last_Puchase_DT = dto.Last_Puchase_DT
        Last_Puchase_Qty_NR = dto.Last_Puchase_Qty_NR
        Last_Puchase_Price_NR = dto.Last_Puchase_Price_NR
        Prev_Puchase_Price_NR = dto.Prev_Puchase_Price_NR
        Puchase_Price_Start_DT = dto.Puchase_Price_Start_DT
        Last_Freight_Cost_NR = dto.Last_Freight_Cost_NR
        Last_Price_Origin_TX = dto.Last_Price_Origin_TX
        On_Sale_YN = dto.On_Sale_YN
        Servings_Per_Container_TX = dto.Servings_Per_Container_TX
        Serving_Size_Description_TX = dto.Serving_Size_Description_TX
        Item_ID = dto.Item_ID
        Vendor_Category_CD = dto.Vendor_Category_CD
        Vendor_Catalog_Header_ID = dto.Vendor_Catalog_Header_ID
        Store_Catalog_ID = dto.Store_Catalog_ID


        ' Ends the load begun by StartDataLoad before accepting, so AcceptChanges runs outside it.
        EndDataLoad()

        ' With Accept set to False, the Original properties keep what they held before the load.
        If Accept Then
            ' Worked example with Accept False: after loading Name_TX "Milk" over an accepted
            ' "Bread", OriginalName_TX still reads "Bread", so the two differ until the next
            ' AcceptChanges.
            AcceptChanges()
        End If

        ' Child DTOs load after the accept step, once this record's own fields are set.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new DTO on every call and keeps it in m_Dto, replacing the one loaded by
    ''' LoadDataFromDto.
    ''' </summary>
    Public Function GetDto() As dtoV_VendorCatalog
        m_Dto = New dtoV_VendorCatalog()

        ' A load followed by GetDto gives a DTO with the same DtoGUID that the loaded one carried,
        ' unless DtoGUID was set in between.
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' An inserted record is flagged only as inserted, never also as changed. HasChanges is set
        ' only for records that were not inserted.
        If IsInserted Then
            ' IsDeleted was copied on its own line above, so a record that is both inserted and
            ' deleted carries both IsDeleted and IsInserted.
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            ' Reached only when IsInserted is False. When both flags read False, the new DTO keeps
            ' its own defaults for IsInserted and HasChanges.
            m_Dto.HasChanges = True
        End If

        ' Values go out as the fields hold them, with "" and Nothing kept distinct. The derived
        ' getters and the screen-only properties are not sent.
        m_Dto.Vendor_Catalog_ID = Vendor_Catalog_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Dept_ID = Dept_ID
        m_Dto.Category_ID = Category_ID
        m_Dto.Vendor_Category_Name_TX = Vendor_Category_Name_TX
        m_Dto.Sub_Category_ID = Sub_Category_ID
        m_Dto.Size_TX = Size_TX
        m_Dto.Ref_Unit_CD = Ref_Unit_CD
        m_Dto.Mfg_TX = Mfg_TX
        m_Dto.Image_Url_TX = Image_Url_TX
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Dept = Me.Dept
        m_Dto.Category = Me.Category
        m_Dto.Sub_Category = Sub_Category
        m_Dto.Unit_Name_TX = Unit_Name_TX
        ' Sends the raw code, not the Y/N view of TransmitToScale_YDN.
        m_Dto.TransmitToScale_YN = TransmitToScale_YN
        m_Dto.PLU_TX = PLU_TX
        m_Dto.Wrapped_Tare_Wght_NR = Wrapped_Tare_Wght_NR
        m_Dto.Unwrapped_Tare_Wght_NR = Unwrapped_Tare_Wght_NR
        m_Dto.Ingredients_TX = Ingredients_TX
        m_Dto.Ingredients_ID = Ingredients_ID
        m_Dto.Shelf_Life_TX = Shelf_Life_TX
        m_Dto.Product_Life_TX = Product_Life_TX
        m_Dto.UPC_TX = UPC_TX
        m_Dto.Origin_TX = Origin_TX
        m_Dto.Min_Order_Qty_NR = Min_Order_Qty_NR
        m_Dto.Order_Qty_NR = Order_Qty_NR
        m_Dto.Case_Qty_NR = Case_Qty_NR
        m_Dto.Price_NR = Price_NR
        m_Dto.Cost_NR = Cost_NR
        m_Dto.SuggestedMarkup_NR = SuggestedMarkup_NR
        m_Dto.CaseUPC = CaseUPC
        m_Dto.Unit_Price_NR = Unit_Price_NR
        m_Dto.Unit_Cost_NR = Unit_Cost_NR
        m_Dto.Vendor_Num_TX = Vendor_Num_TX
        m_Dto.Vendor_ID = Vendor_ID
        m_Dto.Last_Puchase_DT = Last_Puchase_DT
        m_Dto.Last_Puchase_Qty_NR = Last_Puchase_Qty_NR
        m_Dto.Last_Puchase_Price_NR = Last_Puchase_Price_NR
        m_Dto.Prev_Puchase_Price_NR = Prev_Puchase_Price_NR
        m_Dto.Puchase_Price_Start_DT = Puchase_Price_Start_DT
        m_Dto.Last_Freight_Cost_NR = Last_Freight_Cost_NR
        m_Dto.Last_Price_Origin_TX = Last_Price_Origin_TX
        m_Dto.On_Sale_YN = On_Sale_YN
        m_Dto.Servings_Per_Container_TX = Servings_Per_Container_TX
        m_Dto.Serving_Size_Description_TX = Serving_Size_Description_TX
        m_Dto.Item_ID = Item_ID
        m_Dto.Vendor_Category_CD = Vendor_Category_CD
        m_Dto.Vendor_Catalog_Header_ID = Vendor_Catalog_Header_ID
        m_Dto.Store_Catalog_ID = Store_Catalog_ID
        ' Runs after m_Dto holds this call's DTO with all of its fields set.
        GetChildDtos()
        ' The returned object is the one now held in m_Dto, so changes a caller makes to it are
        ' visible through m_Dto until the next GetDto or load.
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copy for a new edit. It gets a fresh DtoGUID but keeps the same Vendor_Catalog_ID, so its
    ''' PkId matches the source. IsDeleted, the screen-only properties, ParentList and the Original
    ''' values are not copied, and the clone goes through LoadNew like any new record.
    ''' </summary>
    Public Function [GetClone]() As V_VendorCatalog

        ' Built through the parameterless constructor, so LoadNew runs for the clone before any
        ' value is copied in.
        Dim nc As New V_VendorCatalog()

        ' Set before the field copies, so the clone does not share the source's DtoGUID and its
        ' DTO can be told apart from the source's.
        nc.DtoGUID = Guid.NewGuid()
        ' Copies go through the setters, so an empty string in the source arrives as Nothing in
        ' the clone.
        nc.Vendor_Catalog_ID = Vendor_Catalog_ID
        nc.Name_TX = Name_TX
        nc.Dept_ID = Dept_ID
        nc.Category_ID = Category_ID
        nc.Vendor_Category_Name_TX = Vendor_Category_Name_TX
        nc.Sub_Category_ID = Sub_Category_ID
        nc.Size_TX = Size_TX
        nc.Ref_Unit_CD = Ref_Unit_CD
        nc.Mfg_TX = Mfg_TX
        nc.Image_Url_TX = Image_Url_TX
        nc.Creat_BY = Creat_BY
        nc.Creat_DT = Creat_DT
        nc.Mod_BY = Mod_BY
        nc.Mod_DT = Mod_DT
        nc.Activ_YN = Activ_YN
        nc.Dept = Me.Dept
        nc.Category = Me.Category
        nc.Sub_Category = Sub_Category
        nc.Unit_Name_TX = Unit_Name_TX
        ' The raw code is copied directly and TransmitToScale_YDN does not run, so the clone's
        ' PLU_TX holds only what the source held.
        nc.TransmitToScale_YN = TransmitToScale_YN
        nc.PLU_TX = PLU_TX
        nc.Wrapped_Tare_Wght_NR = Wrapped_Tare_Wght_NR
        nc.Unwrapped_Tare_Wght_NR = Unwrapped_Tare_Wght_NR
        nc.Ingredients_TX = Ingredients_TX
        nc.Ingredients_ID = Ingredients_ID
        nc.Shelf_Life_TX = Shelf_Life_TX
        nc.Product_Life_TX = Product_Life_TX
        nc.UPC_TX = UPC_TX
        nc.Origin_TX = Origin_TX
        nc.Min_Order_Qty_NR = Min_Order_Qty_NR
        nc.Order_Qty_NR = Order_Qty_NR
        nc.Case_Qty_NR = Case_Qty_NR
        nc.Price_NR = Price_NR
        nc.Cost_NR = Cost_NR
        nc.SuggestedMarkup_NR = SuggestedMarkup_NR
        nc.CaseUPC = CaseUPC
        nc.Unit_Price_NR = Unit_Price_NR
        nc.Unit_Cost_NR = Unit_Cost_NR
        nc.Vendor_Num_TX = Vendor_Num_TX
        nc.Vendor_ID = Vendor_ID
        nc.Last_Puchase_DT = Last_Puchase_DT
        nc.Last_Puchase_Qty_NR = Last_Puchase_Qty_NR
        nc.Last_Puchase_Price_NR = Last_Puchase_Price_NR
        nc.Prev_Puchase_Price_NR = Prev_Puchase_Price_NR
        nc.Puchase_Price_Start_DT = Puchase_Price_Start_DT
        nc.Last_Freight_Cost_NR = Last_Freight_Cost_NR
        nc.Last_Price_Origin_TX = Last_Price_Origin_TX
        nc.On_Sale_YN = On_Sale_YN
        nc.Servings_Per_Container_TX = Servings_Per_Container_TX
        nc.Serving_Size_Description_TX = Serving_Size_Description_TX
        nc.Item_ID = Item_ID
        nc.Vendor_Category_CD = Vendor_Category_CD
        nc.Vendor_Catalog_Header_ID = Vendor_Catalog_Header_ID
        nc.Store_Catalog_ID = Store_Catalog_ID

        ' Every copied value is a string or a Nullable, so later edits to the clone or to the
        ' source do not reach the other.
        Return nc

    End Function


End Class
