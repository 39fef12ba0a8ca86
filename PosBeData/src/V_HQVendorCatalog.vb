Imports Newtonsoft
Imports Newtonsoft.Json
Imports PosCommon

''' <summary>
''' A catalog row with three copies of each mapped field: the current values, the m_Old snapshot
''' taken by BeginEdit and restored by CancelEdit, and the m_Org baseline set by AcceptChanges and
''' exposed through the Original* properties. Any field added to the class must be added to all
''' three sets, to the constructor, AcceptChanges, BeginEdit, CancelEdit, LoadDataFromDto, GetDto
''' and GetClone.
''' </summary>
Public Class V_HQVendorCatalog
    Inherits GalriVik.BaseBizDataObject


    ''' <summary>
    ''' Starts False, and no constructor, load or clone path in this class ever sets it. Only
    ''' callers of InStoreCatalog change it, so a clone always starts False and the value never
    ''' reaches the dto.
    ''' </summary>
    Private m_InStoreCatalog As Boolean = False
    ''' <summary>
    ''' Transfer identity carried to and from the dto. GetClone gives each clone a new one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The last dto loaded or built by this object; GetDto overwrites it on every call.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_HQVendorCatalog

    ''' <summary>
    ''' Current values, read and written through the change-notifying properties below.
    ''' </summary>
    Private m_Vendor_Catalog_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' String fields start as Nothing. The string setters treat "" like Nothing, so a "" can reach
    ''' a field only by replacing a non-empty value, or directly through the full-field constructor
    ''' or CancelEdit.
    ''' </summary>
    Private m_Name_TX As String
    ''' <summary>
    ''' Dept_ID, Category_ID and Sub_Category_ID are held apart from the Dept, Category and
    ''' Sub_Category text fields. Nothing in this class looks one up from the other or keeps them
    ''' consistent.
    ''' </summary>
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Category_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Read by CategoryVendorCategory only when Category has no text. A change here raises
    ''' PropertyChanged for Vendor_Category_Name_TX but never for CategoryVendorCategory.
    ''' </summary>
    Private m_Vendor_Category_Name_TX As String
    Private m_Sub_Category_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Kept as raw text. FormattedSize rounds it only when IsNumeric accepts it, and the stored
    ''' text itself is never rewritten.
    ''' </summary>
    Private m_Size_TX As String
    Private m_Ref_Unit_CD As Nullable(Of Decimal)
    Private m_Mfg_TX As String
    Private m_Image_Url_TX As String
    Private m_Creat_BY As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    ''' <summary>
    ''' Any text is stored. Unlike the scale flag, no code here maps it to or from a set of codes.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Dept As String
    Private m_Category As String
    Private m_Sub_Category As String
    Private m_Unit_Name_TX As String
    ''' <summary>
    ''' Holds the scale code that TransmitToScale_YDN reads and rewrites. The field itself accepts
    ''' any string, so codes outside Y, N, A and D can arrive from the dto or the full-field
    ''' constructor.
    ''' </summary>
    Private m_TransmitToScale_YN As String
    ''' <summary>
    ''' Can be overwritten from the UPC whenever TransmitToScale_YDN is switched on while this value
    ''' is blank or whitespace.
    ''' </summary>
    Private m_PLU_TX As String
    Private m_Wrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_Unwrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_Ingredients_TX As String
    Private m_Ingredients_ID As Nullable(Of Decimal)
    Private m_Shelf_Life_TX As String
    Private m_Product_Life_TX As String
    ''' <summary>
    ''' Source for the PLU default. The copy only ever goes from UPC to PLU, never the other way.
    ''' </summary>
    Private m_UPC_TX As String
    Private m_Origin_TX As String
    Private m_Min_Order_Qty_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Divisor of PurchaseUnitPrice, not the plain OrderQty property. For example, a last purchase
    ''' price of 30.00 with Order_Qty_NR 12 gives a unit price of 2.50, whatever OrderQty holds.
    ''' </summary>
    Private m_Order_Qty_NR As Nullable(Of Decimal)
    Private m_Case_Qty_NR As Nullable(Of Decimal)
    Private m_Price_NR As Nullable(Of Decimal)
    Private m_Cost_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' The only input to ConvertedMargin. Changing it announces SuggestedMarkup_NR alone, so a view
    ''' bound to ConvertedMargin is not told.
    ''' </summary>
    Private m_SuggestedMarkup_NR As Nullable(Of Decimal)
    Private m_CaseUPC As String
    Private m_Unit_Price_NR As Nullable(Of Decimal)
    Private m_Unit_Cost_NR As Nullable(Of Decimal)
    Private m_Vendor_Num_TX As String
    ''' <summary>
    ''' Held apart from Vendor_Num_TX; neither value is derived from the other in this class.
    ''' </summary>
    Private m_Vendor_ID As Nullable(Of Decimal)
    Private m_Last_Puchase_DT As Nullable(Of Date)
    ''' <summary>
    ''' The only quantity ExtPurchasePrice uses. OrderQty and Order_Qty_NR do not enter that
    ''' product.
    ''' </summary>
    Private m_Last_Puchase_Qty_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Feeds both ExtPurchasePrice and PurchaseUnitPrice, and through the latter also
    ''' LastUnitPriceWithFreight.
    ''' </summary>
    Private m_Last_Puchase_Price_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' No derived property here reads it. It is only loaded, copied, snapshotted, baselined and
    ''' sent.
    ''' </summary>
    Private m_Prev_Puchase_Price_NR As Nullable(Of Decimal)
    Private m_Puchase_Price_Start_DT As Nullable(Of Date)
    ''' <summary>
    ''' Its presence alone chooses the branch in LastUnitPriceWithFreight, where it is added
    ''' unrounded to the rounded unit price.
    ''' </summary>
    Private m_Last_Freight_Cost_NR As Nullable(Of Decimal)
    Private m_Last_Price_Origin_TX As String
    Private m_Servings_Per_Container_TX As String
    Private m_Serving_Size_Description_TX As String
    ''' <summary>
    ''' Not the key. PkId is taken from Vendor_Catalog_ID, not from this field.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Nullable and tracked, unlike the plain Decimal ParentItemID. LoadDataFromDto, GetDto and
    ''' GetClone move only this one.
    ''' </summary>
    Private m_Parent_Item_ID As Nullable(Of Decimal)
    Private m_Vendor_Category_CD As String
    Private m_Vendor_Catalog_Header_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Kept separate from InStoreCatalog. Setting either one leaves the other unchanged.
    ''' </summary>
    Private m_Store_Catalog_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Edit snapshot: written only by BeginEdit and read only by CancelEdit.
    ''' </summary>
    Private m_OldVendor_Catalog_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Snapshot strings keep the exact reference copied by BeginEdit, so "" and Nothing stay
    ''' distinct here even though the setters treat them alike.
    ''' </summary>
    Private m_OldName_TX As String
    Private m_OldDept_ID As Nullable(Of Decimal)
    Private m_OldCategory_ID As Nullable(Of Decimal)
    Private m_OldVendor_Category_Name_TX As String
    Private m_OldSub_Category_ID As Nullable(Of Decimal)
    Private m_OldSize_TX As String
    Private m_OldRef_Unit_CD As Nullable(Of Decimal)
    Private m_OldMfg_TX As String
    Private m_OldImage_Url_TX As String
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldActiv_YN As String
    Private m_OldDept As String
    Private m_OldCategory As String
    Private m_OldSub_Category As String
    Private m_OldUnit_Name_TX As String
    Private m_OldTransmitToScale_YN As String
    Private m_OldPLU_TX As String
    Private m_OldWrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_OldUnwrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_OldIngredients_TX As String
    Private m_OldIngredients_ID As Nullable(Of Decimal)
    Private m_OldShelf_Life_TX As String
    Private m_OldProduct_Life_TX As String
    Private m_OldUPC_TX As String
    Private m_OldOrigin_TX As String
    Private m_OldMin_Order_Qty_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Restoring the quantity is enough to restore the derived prices as well, because those are
    ''' computed on every read rather than stored.
    ''' </summary>
    Private m_OldOrder_Qty_NR As Nullable(Of Decimal)
    Private m_OldCase_Qty_NR As Nullable(Of Decimal)
    Private m_OldPrice_NR As Nullable(Of Decimal)
    Private m_OldCost_NR As Nullable(Of Decimal)
    Private m_OldSuggestedMarkup_NR As Nullable(Of Decimal)
    Private m_OldCaseUPC As String
    Private m_OldUnit_Price_NR As Nullable(Of Decimal)
    Private m_OldUnit_Cost_NR As Nullable(Of Decimal)
    Private m_OldVendor_Num_TX As String
    Private m_OldVendor_ID As Nullable(Of Decimal)
    Private m_OldLast_Puchase_DT As Nullable(Of Date)
    Private m_OldLast_Puchase_Qty_NR As Nullable(Of Decimal)
    Private m_OldLast_Puchase_Price_NR As Nullable(Of Decimal)
    Private m_OldPrev_Puchase_Price_NR As Nullable(Of Decimal)
    Private m_OldPuchase_Price_Start_DT As Nullable(Of Date)
    Private m_OldLast_Freight_Cost_NR As Nullable(Of Decimal)
    Private m_OldLast_Price_Origin_TX As String
    Private m_OldServings_Per_Container_TX As String
    Private m_OldServing_Size_Description_TX As String
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldParent_Item_ID As Nullable(Of Decimal)
    Private m_OldVendor_Category_CD As String
    Private m_OldVendor_Catalog_Header_ID As Nullable(Of Decimal)
    Private m_OldStore_Catalog_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Accepted baseline: written only by AcceptChanges and read by the Original* properties.
    ''' </summary>
    Private m_OrgVendor_Catalog_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Org fields are never compared with the current ones inside this class. Any
    ''' changed-since-accept test is left to the callers of the Original* properties.
    ''' </summary>
    Private m_OrgName_TX As String
    Private m_OrgDept_ID As Nullable(Of Decimal)
    Private m_OrgCategory_ID As Nullable(Of Decimal)
    Private m_OrgVendor_Category_Name_TX As String
    Private m_OrgSub_Category_ID As Nullable(Of Decimal)
    Private m_OrgSize_TX As String
    Private m_OrgRef_Unit_CD As Nullable(Of Decimal)
    Private m_OrgMfg_TX As String
    Private m_OrgImage_Url_TX As String
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgActiv_YN As String
    Private m_OrgDept As String
    Private m_OrgCategory As String
    Private m_OrgSub_Category As String
    Private m_OrgUnit_Name_TX As String
    Private m_OrgTransmitToScale_YN As String
    Private m_OrgPLU_TX As String
    Private m_OrgWrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_OrgUnwrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_OrgIngredients_TX As String
    Private m_OrgIngredients_ID As Nullable(Of Decimal)
    Private m_OrgShelf_Life_TX As String
    Private m_OrgProduct_Life_TX As String
    Private m_OrgUPC_TX As String
    Private m_OrgOrigin_TX As String
    Private m_OrgMin_Order_Qty_NR As Nullable(Of Decimal)
    Private m_OrgOrder_Qty_NR As Nullable(Of Decimal)
    Private m_OrgCase_Qty_NR As Nullable(Of Decimal)
    Private m_OrgPrice_NR As Nullable(Of Decimal)
    Private m_OrgCost_NR As Nullable(Of Decimal)
    Private m_OrgSuggestedMarkup_NR As Nullable(Of Decimal)
    Private m_OrgCaseUPC As String
    Private m_OrgUnit_Price_NR As Nullable(Of Decimal)
    Private m_OrgUnit_Cost_NR As Nullable(Of Decimal)
    Private m_OrgVendor_Num_TX As String
    Private m_OrgVendor_ID As Nullable(Of Decimal)
    Private m_OrgLast_Puchase_DT As Nullable(Of Date)
    Private m_OrgLast_Puchase_Qty_NR As Nullable(Of Decimal)
    Private m_OrgLast_Puchase_Price_NR As Nullable(Of Decimal)
    Private m_OrgPrev_Puchase_Price_NR As Nullable(Of Decimal)
    Private m_OrgPuchase_Price_Start_DT As Nullable(Of Date)
    Private m_OrgLast_Freight_Cost_NR As Nullable(Of Decimal)
    Private m_OrgLast_Price_Origin_TX As String
    Private m_OrgServings_Per_Container_TX As String
    Private m_OrgServing_Size_Description_TX As String
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgParent_Item_ID As Nullable(Of Decimal)
    Private m_OrgVendor_Category_CD As String
    Private m_OrgVendor_Catalog_Header_ID As Nullable(Of Decimal)
    Private m_OrgStore_Catalog_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Owning collection. CancelEdit removes a new object from it; Friend so the collection can set
    ''' it directly.
    ''' </summary>
    Friend m_ParentList As V_HQVendorCatalogCollection

    ''' <summary>
    ''' Selected and the plain properties below it are not part of the tracked fields: BeginEdit and
    ''' CancelEdit ignore them, AcceptChanges does not baseline them, and GetDto and GetClone do not
    ''' copy them.
    ''' </summary>
    Public Property Selected As Boolean = False
    ''' <summary>
    ''' Plain auto-property with no notification. Nothing in this class reads or writes it.
    ''' </summary>
    Public Property Action As String
    ''' <summary>
    ''' Plain text with no notification. It is not loaded from or written to the dto.
    ''' </summary>
    Public Property DupDutchValleyNum As String
    ''' <summary>
    ''' Plain Decimal, so 0 when unset. It is distinct from the tracked Order_Qty_NR, which is the
    ''' value the derived prices use.
    ''' </summary>
    Public Property OrderQty As Decimal
    ''' <summary>
    ''' Plain Decimal defaulting to 0. Nothing in this class reads it or updates it when the
    ''' purchase fields change.
    ''' </summary>
    Public Property ShippedQty As Decimal
    ''' <summary>
    ''' Not derived from Unit_Cost_NR or PurchaseUnitPrice; it holds whatever a caller assigns.
    ''' </summary>
    Public Property ActualUnitCost As Decimal
    ''' <summary>
    ''' Independent of LastUnitPriceWithFreight. That property is computed on every read, while this
    ''' one is stored and never recalculated here.
    ''' </summary>
    Public Property ActualUnitwFreightCost As Decimal
    ''' <summary>
    ''' Independent of ExtPurchasePrice; no code here keeps the two equal.
    ''' </summary>
    Public Property ActualExtended As Decimal
    ''' <summary>
    ''' Backed by a field but raises no PropertyChanged, unlike the data properties.
    ''' </summary>
    Public Property InStoreCatalog As Boolean
        Get
            ' Returns the stored flag only. A present Store_Catalog_ID does not make this True.
            Return m_InStoreCatalog
        End Get
        Set(value As Boolean)
            ' Assigns even when the value is the same, with no equality test like the one in the
            ' tracked setters.
            m_InStoreCatalog = value
        End Set
    End Property
    ''' <summary>
    ''' Separate from Parent_Item_ID; nothing in this class keeps the two in step.
    ''' </summary>
    Public Property ParentItemID As Decimal
    ''' <summary>
    ''' Separate from the base IsInserted that GetDto reports. This class never sets or reads
    ''' IsAdded.
    ''' </summary>
    Public Property IsAdded As Boolean

    ''' <summary>
    ''' Last purchase price times last purchase quantity, rounded to cents.
    ''' </summary>
    Public ReadOnly Property ExtPurchasePrice As Decimal
        Get
            ' Only absence is tested here, so zero or negative values multiply straight through.
            ' For example, 4.00 × 0 gives 0.00 and 4.00 × -2 gives -8.00. No division is involved,
            ' so a zero needs no guard.
            If (Last_Puchase_Price_NR IsNot Nothing AndAlso Last_Puchase_Qty_NR IsNot Nothing) Then
                ' Rounds the product once, after multiplying, not per unit. For example, 2.335 × 3
                ' = 7.005 gives 7.01 (away from zero), and 3.125 × 4 = 12.5 gives 12.50.
                Return Math.Round(CDec(Last_Puchase_Price_NR * Last_Puchase_Qty_NR), 2, MidpointRounding.AwayFromZero)
            End If
            ' As with the other derived prices, Nothing on a Decimal return is 0, so a missing
            ' price or quantity reads as an extended price of 0.
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Per-unit price from the last purchase price, rounded to cents.
    ''' </summary>
    Public ReadOnly Property PurchaseUnitPrice As Decimal
        Get
            ' Both operands must be present and non-zero. A zero Order_Qty_NR would make the
            ' Decimal division throw DivideByZeroException; a zero price would only give 0 anyway.
            If (Last_Puchase_Price_NR IsNot Nothing AndAlso Order_Qty_NR IsNot Nothing AndAlso
                Not Last_Puchase_Price_NR = 0 AndAlso Not Order_Qty_NR = 0) Then

                ' Divides the last purchase price by Order_Qty_NR and rounds half away from zero
                ' to cents. For example, 25.00 / 12 = 2.0833 gives 2.08, and 1.00 / 8 = 0.125
                ' gives 0.13 where banker's rounding would give 0.12.
                Return Math.Round(CDec(Last_Puchase_Price_NR / Order_Qty_NR), 2, MidpointRounding.AwayFromZero)
            End If
            ' The property type is a plain Decimal, so Nothing comes back as 0. A missing price or
            ' quantity cannot be told apart from a real zero.
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Suggested markup expressed as a fraction instead of a percentage.
    ''' </summary>
    Public ReadOnly Property ConvertedMargin As Decimal
        Get
            ' Only Nothing is tested, so negative or large markups pass straight through. For
            ' example, -20 gives -0.2 and 250 gives 2.5.
            If (SuggestedMarkup_NR IsNot Nothing) Then


                ' Treats SuggestedMarkup_NR as a percentage and returns a fraction, so 35 gives
                ' 0.35 and 12.5 gives 0.125. The multiplication is done in Double and converted to
                ' Decimal on return, so it does not carry full Decimal precision.
                Return CDbl(SuggestedMarkup_NR) * 0.01
            End If

            ' A missing markup returns 0, the same as a markup of 0.
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' Unit price plus the last freight cost.
    ''' </summary>
    Public ReadOnly Property LastUnitPriceWithFreight As Decimal
        Get
            ' PurchaseUnitPrice is read in both branches, so its zero-quantity guard covers this
            ' property too. There is no division here.
            If (Last_Freight_Cost_NR IsNot Nothing) Then


                ' Freight is added as stored, without rounding, to the rounded unit price. For
                ' example, 2.08 + 0.155 = 2.235. The Nullable sum is converted back to Decimal on
                ' return.
                Return Last_Freight_Cost_NR + PurchaseUnitPrice
            End If
            ' No freight on file: the plain unit price is returned. When the unit price itself is
            ' missing, PurchaseUnitPrice is 0, so with freight present the result is the freight
            ' alone.
            Return PurchaseUnitPrice
        End Get
    End Property

    ''' <summary>
    ''' Size for display: a numeric size is shown rounded to two places, and any other size is shown
    ''' as entered.
    ''' </summary>
    Public ReadOnly Property FormattedSize As String
        Get
            ' Rounding never pads, because rounding to two places does not raise a Decimal's scale
            ' and the string comes from that Decimal. So "2.5" stays "2.5", "12.30" stays "12.30",
            ' and "1.005" becomes "1.01".
            If IsNumeric(Size_TX) Then
                ' The rounded Decimal is turned back into a string on return, so "12.3456" shows
                ' as "12.35" and "16" stays "16". Parsing and formatting both follow the current
                ' culture.
                Return Math.Round(CDec(Size_TX), 2, MidpointRounding.AwayFromZero)
            End If
            ' Non-numeric sizes such as text with units, and Nothing (IsNumeric gives False), are
            ' returned unchanged.
            Return Size_TX
        End Get

    End Property

    ''' <summary>
    ''' Category to show, falling back to the vendor's own category name.
    ''' </summary>
    Public ReadOnly Property CategoryVendorCategory As String
        Get
            ' Falls back to the vendor's category name only when Category is Nothing or empty. A
            ' whitespace-only Category is returned as it is.
            If Category Is Nothing OrElse Category = String.Empty Then
                ' Can still return Nothing when Category and Vendor_Category_Name_TX are both
                ' unset.
                Return Vendor_Category_Name_TX
            End If
            ' Neither source is trimmed, so a Category with leading or trailing spaces comes back
            ' with them.
            Return Category
        End Get
    End Property
    ''' <summary>
    ''' LoadNew from the base class runs here; the full-field constructor below does not call it.
    ''' </summary>
    Public Sub New()
        ' MyBase.New must be the first statement of a Visual Basic constructor, so base
        ' initialisation always comes before LoadNew.
        MyBase.New
        ' LoadDataFromDto does not call LoadNew either. Loading into an object made by the
        ' full-field constructor therefore never goes through it.
        LoadNew
    End Sub

    ''' <summary>
    ''' Sets the backing fields directly: no PropertyChanged is raised, the setter rules are skipped
    ''' so "" and Nothing are stored exactly as passed, and LoadNew is not called. The Original*
    ''' baseline stays empty until AcceptChanges runs.
    ''' </summary>
    Public Sub New( _
        ByVal nVendor_Catalog_ID As Nullable(Of Decimal), _
        ByVal nName_TX As String, _
        ByVal nDept_ID As Nullable(Of Decimal), _
        ByVal nCategory_ID As Nullable(Of Decimal), _
        ByVal nVendor_Category_Name_TX As String, _
        ByVal nSub_Category_ID As Nullable(Of Decimal), _
        ByVal nSize_TX As String, _
        ByVal nRef_Unit_CD As Nullable(Of Decimal), _
        ByVal nMfg_TX As String, _
        ByVal nImage_Url_TX As String, _
        ByVal nCreat_BY As String, _
        ByVal nCreat_DT As Nullable(Of Date), _
        ByVal nMod_BY As String, _
        ByVal nMod_DT As Nullable(Of Date), _
        ByVal nActiv_YN As String, _
        ByVal nDept As String, _
        ByVal nCategory As String, _
        ByVal nSub_Category As String, _
        ByVal nUnit_Name_TX As String, _
        ByVal nTransmitToScale_YN As String, _
        ByVal nPLU_TX As String, _
        ByVal nWrapped_Tare_Wght_NR As Nullable(Of Decimal), _
        ByVal nUnwrapped_Tare_Wght_NR As Nullable(Of Decimal), _
        ByVal nIngredients_TX As String, _
        ByVal nIngredients_ID As Nullable(Of Decimal), _
        ByVal nShelf_Life_TX As String, _
        ByVal nProduct_Life_TX As String, _
        ByVal nUPC_TX As String, _
        ByVal nOrigin_TX As String, _
        ByVal nMin_Order_Qty_NR As Nullable(Of Decimal), _
        ByVal nOrder_Qty_NR As Nullable(Of Decimal), _
        ByVal nCase_Qty_NR As Nullable(Of Decimal), _
        ByVal nPrice_NR As Nullable(Of Decimal), _
        ByVal nCost_NR As Nullable(Of Decimal), _
        ByVal nSuggestedMarkup_NR As Nullable(Of Decimal), _
        ByVal nCaseUPC As String, _
        ByVal nUnit_Price_NR As Nullable(Of Decimal), _
        ByVal nUnit_Cost_NR As Nullable(Of Decimal), _
        ByVal nVendor_Num_TX As String, _
        ByVal nVendor_ID As Nullable(Of Decimal), _
        ByVal nLast_Puchase_DT As Nullable(Of Date), _
        ByVal nLast_Puchase_Qty_NR As Nullable(Of Decimal), _
        ByVal nLast_Puchase_Price_NR As Nullable(Of Decimal), _
        ByVal nPrev_Puchase_Price_NR As Nullable(Of Decimal), _
        ByVal nPuchase_Price_Start_DT As Nullable(Of Date), _
        ByVal nLast_Freight_Cost_NR As Nullable(Of Decimal), _
        ByVal nLast_Price_Origin_TX As String, _
        ByVal nServings_Per_Container_TX As String, _
        ByVal nServing_Size_Description_TX As String, _
        ByVal nItem_ID As Nullable(Of Decimal), _
        ByVal nParent_Item_ID As Nullable(Of Decimal), _
        ByVal nVendor_Category_CD As String, _
        ByVal nVendor_Catalog_Header_ID As Nullable(Of Decimal), _
        ByVal nStore_Catalog_ID As Nullable(Of Decimal))


        ' m_InStoreCatalog keeps its False default and the plain properties stay at their
        ' defaults, since this constructor takes none of them.
        MyBase.New()

        ' This also sets the key, because PkId reads Vendor_Catalog_ID, which returns this field.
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
        m_Dept = nDept
        m_Category = nCategory
        m_Sub_Category = nSub_Category
        m_Unit_Name_TX = nUnit_Name_TX
        ' The code is not checked against the four states here. It is stored exactly, in any case
        ' and spacing.
        m_TransmitToScale_YN = nTransmitToScale_YN
        ' The PLU is not defaulted from nUPC_TX, even when it is blank and the scale code is "Y"
        ' or "A". Only the TransmitToScale_YDN setter makes that copy.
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
        ' A zero quantity is accepted here. PurchaseUnitPrice is the place that guards against
        ' dividing by it.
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
        m_Servings_Per_Container_TX = nServings_Per_Container_TX
        m_Serving_Size_Description_TX = nServing_Size_Description_TX
        m_Item_ID = nItem_ID
        m_Parent_Item_ID = nParent_Item_ID
        m_Vendor_Category_CD = nVendor_Category_CD
        m_Vendor_Catalog_Header_ID = nVendor_Catalog_Header_ID
        m_Store_Catalog_ID = nStore_Catalog_ID

    End Sub
    ''' <summary>
    ''' Public wrapper over the Friend field m_ParentList. Setting it has no other effect and does
    ''' not add the object to the collection.
    ''' </summary>
    Public Property ParentList As V_HQVendorCatalogCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_HQVendorCatalogCollection)
            m_ParentList = value
        End Set
    End Property
      
    ''' <summary>
    ''' This override itself never resets m_Editing or the m_Old snapshot. An edit opened before
    ''' AcceptChanges is therefore still open afterwards as far as this class is concerned.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        ' Makes the current values the accepted baseline returned by the Original* properties. The
        ' m_Org fields are written only here.
        m_OrgVendor_Catalog_ID = m_Vendor_Catalog_ID
        ' Strings are copied by reference, which is enough because .NET strings are immutable.
        ' Later setter writes replace the field's reference and leave the baseline unchanged.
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
        m_OrgServings_Per_Container_TX = m_Servings_Per_Container_TX
        m_OrgServing_Size_Description_TX = m_Serving_Size_Description_TX
        m_OrgItem_ID = m_Item_ID
        m_OrgParent_Item_ID = m_Parent_Item_ID
        m_OrgVendor_Category_CD = m_Vendor_Category_CD
        m_OrgVendor_Catalog_Header_ID = m_Vendor_Catalog_Header_ID
        m_OrgStore_Catalog_ID = m_Store_Catalog_ID

        ' The base bookkeeping runs after the baseline is copied, so the Original* values already
        ' match the current ones when it runs.
        MyBase.AcceptChanges()

    End Sub
    ''' <summary>
    ''' This override does not call MyBase.BeginEdit. The m_Editing flag is the only edit state it
    ''' shares with the base.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit of an edit takes the snapshot. Repeated calls while editing
        ' keep the original snapshot, so CancelEdit always returns to the state before the first
        ' call.
        If Not m_Editing Then

            ' Copied directly, bypassing the setters. So "" and Nothing are kept distinct, and no
            ' PropertyChanged is raised.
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
            ' The raw scale code is snapshotted, so CancelEdit can undo any switches made through
            ' TransmitToScale_YDN during the edit.
            m_OldTransmitToScale_YN = m_TransmitToScale_YN
            ' The PLU is snapshotted too, so a PLU filled from the UPC while the edit was open is
            ' also rolled back.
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
            m_OldServings_Per_Container_TX = m_Servings_Per_Container_TX
            m_OldServing_Size_Description_TX = m_Serving_Size_Description_TX
            m_OldItem_ID = m_Item_ID
            m_OldParent_Item_ID = m_Parent_Item_ID
            m_OldVendor_Category_CD = m_Vendor_Category_CD
            m_OldVendor_Catalog_Header_ID = m_Vendor_Catalog_Header_ID
            m_OldStore_Catalog_ID = m_Store_Catalog_ID
        End If

        ' Set even when already editing. The m_Old fields are written only here and read only by
        ' CancelEdit.
        m_Editing = True

    End Sub

    ''' <summary>
    ''' This override does not call MyBase.CancelEdit.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Restores the snapshot by writing the fields directly, so no PropertyChanged is raised
        ' for the restored values and bound views are not told about them. Only the mapped data
        ' fields are restored; Selected, Action, OrderQty, InStoreCatalog and the other plain
        ' properties keep their edited values.
        If m_Editing Then

            ' The derived properties such as PurchaseUnitPrice read these fields on each call.
            ' They return their pre-edit results as soon as this block ends, although no
            ' notification is raised for them.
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
            ' Restoring the raw code reverses any number of switches of TransmitToScale_YDN. For
            ' example, N switched on, off and on again (N → A → N → A) comes back as N.
            m_TransmitToScale_YN = m_OldTransmitToScale_YN
            ' Restored together with the code, so a PLU that was copied from the UPC goes back to
            ' its earlier blank value.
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
            m_Servings_Per_Container_TX = m_OldServings_Per_Container_TX
            m_Serving_Size_Description_TX = m_OldServing_Size_Description_TX
            m_Item_ID = m_OldItem_ID
            m_Parent_Item_ID = m_OldParent_Item_ID
            m_Vendor_Category_CD = m_OldVendor_Category_CD
            m_Vendor_Catalog_Header_ID = m_OldVendor_Catalog_Header_ID
            m_Store_Catalog_ID = m_OldStore_Catalog_ID
        End If

        ' Runs whether or not an edit was open. A new object that is cancelled is taken out of its
        ' owning collection, so ParentList must be set for the removal to happen.
        If m_NewObject And m_ParentList IsNot Nothing Then
            ' Removal happens after the fields are restored and before m_Editing is cleared. The
            ' collection therefore sees the object with its pre-edit values while it is still
            ' marked as editing.
            m_ParentList.Remove(Me)
        End If

        ' Cleared last, so a later BeginEdit takes a fresh snapshot.
        m_Editing = False

    End Sub

    ''' <summary>
    ''' Plain accessor; changes raise no notification and are not undone by CancelEdit.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            ' Changing the DtoGUID does not affect PkId, which follows Vendor_Catalog_ID.
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Also the base-class key, since PkId returns this property. Assigning a new value changes
    ''' PkId too, but only PropertyChanged for Vendor_Catalog_ID is raised.
    ''' </summary>
    Public Property Vendor_Catalog_ID As Nullable(Of Decimal)
        Get
            ' CDec of an empty Nullable would throw, so the empty case returns Nothing first. The
            ' same guard appears in every nullable getter.
            If(m_Vendor_Catalog_ID Is Nothing) Then
                 Return Nothing
            End If
             Return CDec(m_Vendor_Catalog_ID)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Shared setter rule for every Nullable(Of Decimal) property: store and notify only on
            ' null-to-value, value-to-null, or a change of value. Decimal equality ignores scale,
            ' so writing 2.50 over 2.5 is not a change, and the old scale 2.5 is kept.
            If value IsNot Nothing And m_Vendor_Catalog_ID Is Nothing Then
                ' First branch, null to value. For example, writing 101 over Nothing stores 101
                ' and notifies.
                m_Vendor_Catalog_ID = value
                NotifyPropertyChanged("Vendor_Catalog_ID")
            Else
                ' Second branch, clearing a value. Writing Nothing when the field is already
                ' Nothing fails all three tests and does nothing.
                If m_Vendor_Catalog_ID IsNot Nothing And value Is Nothing Then
                    m_Vendor_Catalog_ID = value
                    NotifyPropertyChanged("Vendor_Catalog_ID")
                Else
                    ' Third branch, both present. Equals compares the underlying Decimals, so 101
                    ' over 101 is ignored and 102 over 101 is stored and notified.
                    If value IsNot Nothing AndAlso m_Vendor_Catalog_ID IsNot Nothing AndAlso value.Equals (m_Vendor_Catalog_ID) = False  Then
                        m_Vendor_Catalog_ID = value
                        ' The name passed must match the property name exactly. A different string
                        ' would notify a property that bindings are not watching.
                        NotifyPropertyChanged("Vendor_Catalog_ID")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Case-only edits count as changes, so "apple" written over "Apple" is stored and notified.
    ''' </summary>
    Public Property Name_TX As String
        Get
             Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' String setters all follow the TransmitToScale_YN rule: Nothing and "" are the same
            ' empty value, and changes are ordinal and case-sensitive.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                ' Reached for text such as "Milk" written over Nothing or "". The field takes the
                ' new text.
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            Else
                ' Reached when clearing. Writing "" over "Milk" stores "", not Nothing, so after a
                ' clear the field may hold either.
                If Not String.IsNullOrEmpty( m_Name_TX) And String.IsNullOrEmpty(value) Then
                    m_Name_TX = value
                    NotifyPropertyChanged("Name_TX")
                Else
                    ' Trailing spaces count as a difference, so "Milk " written over "Milk" is
                    ' stored.
                    If Not String.IsNullOrEmpty(value) AndAlso Not  String.IsNullOrEmpty( m_Name_TX) AndAlso value.Equals (m_Name_TX) = False  Then
                        m_Name_TX = value
                        NotifyPropertyChanged("Name_TX")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Independent of the Dept text. Changing the id leaves Dept untouched and announces only
    ''' Dept_ID.
    ''' </summary>
    Public Property Dept_ID As Nullable(Of Decimal)
        Get
            If(m_Dept_ID Is Nothing) Then
                 Return Nothing
            End If
             ' CDec takes the present value out of the Nullable; the return type wraps it back
             ' into Nullable(Of Decimal).
             Return CDec(m_Dept_ID)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Dept_ID Is Nothing Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            Else
                If m_Dept_ID IsNot Nothing And value Is Nothing Then
                    m_Dept_ID = value
                    NotifyPropertyChanged("Dept_ID")
                Else
                    If value IsNot Nothing AndAlso m_Dept_ID IsNot Nothing AndAlso value.Equals (m_Dept_ID) = False  Then
                        m_Dept_ID = value
                        NotifyPropertyChanged("Dept_ID")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Like Dept_ID, it has no link in code to the Category text that CategoryVendorCategory shows.
    ''' </summary>
    Public Property Category_ID As Nullable(Of Decimal)
        Get
            If(m_Category_ID Is Nothing) Then
                 Return Nothing
            End If
             Return CDec(m_Category_ID)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Category_ID Is Nothing Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            Else
                If m_Category_ID IsNot Nothing And value Is Nothing Then
                    m_Category_ID = value
                    NotifyPropertyChanged("Category_ID")
                Else
                    If value IsNot Nothing AndAlso m_Category_ID IsNot Nothing AndAlso value.Equals (m_Category_ID) = False  Then
                        m_Category_ID = value
                        NotifyPropertyChanged("Category_ID")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' PropertyChanged here names this property only. CategoryVendorCategory is not announced even
    ''' when its result changes.
    ''' </summary>
    Public Property Vendor_Category_Name_TX As String
        Get
             Return m_Vendor_Category_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Category_Name_TX) Then
                m_Vendor_Category_Name_TX = value
                NotifyPropertyChanged("Vendor_Category_Name_TX")
            Else
                ' Clearing this while Category is also blank makes CategoryVendorCategory return
                ' the cleared value, "" or Nothing.
                If Not String.IsNullOrEmpty( m_Vendor_Category_Name_TX) And String.IsNullOrEmpty(value) Then
                    m_Vendor_Category_Name_TX = value
                    NotifyPropertyChanged("Vendor_Category_Name_TX")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not  String.IsNullOrEmpty( m_Vendor_Category_Name_TX) AndAlso value.Equals (m_Vendor_Category_Name_TX) = False  Then
                        m_Vendor_Category_Name_TX = value
                        NotifyPropertyChanged("Vendor_Category_Name_TX")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Not linked in code to the Sub_Category text.
    ''' </summary>
    Public Property Sub_Category_ID As Nullable(Of Decimal)
        Get
            If(m_Sub_Category_ID Is Nothing) Then
                 Return Nothing
            End If
             Return CDec(m_Sub_Category_ID)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Sub_Category_ID Is Nothing Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            Else
                If m_Sub_Category_ID IsNot Nothing And value Is Nothing Then
                    m_Sub_Category_ID = value
                    NotifyPropertyChanged("Sub_Category_ID")
                Else
                    If value IsNot Nothing AndAlso m_Sub_Category_ID IsNot Nothing AndAlso value.Equals (m_Sub_Category_ID) = False  Then
                        m_Sub_Category_ID = value
                        NotifyPropertyChanged("Sub_Category_ID")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' FormattedSize reads this field on each call, so a new size shows at once. Only Size_TX is
    ''' announced, though.
    ''' </summary>
    Public Property Size_TX As String
        Get
             Return m_Size_TX
        End Get
        Set(ByVal value As String)
            ' For example, "16 oz" written over Nothing is stored. FormattedSize then returns it
            ' unchanged because IsNumeric rejects it.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Size_TX) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            Else
                If Not String.IsNullOrEmpty( m_Size_TX) And String.IsNullOrEmpty(value) Then
                    m_Size_TX = value
                    NotifyPropertyChanged("Size_TX")
                Else
                    ' "16" written over "16.0" counts as a change, because strings are compared as
                    ' text, not as numbers.
                    If Not String.IsNullOrEmpty(value) AndAlso Not  String.IsNullOrEmpty( m_Size_TX) AndAlso value.Equals (m_Size_TX) = False  Then
                        m_Size_TX = value
                        NotifyPropertyChanged("Size_TX")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Stored as a Decimal. Nothing here relates it to Unit_Name_TX.
    ''' </summary>
    Public Property Ref_Unit_CD As Nullable(Of Decimal)
        Get
            If(m_Ref_Unit_CD Is Nothing) Then
                 Return Nothing
            End If
             Return CDec(m_Ref_Unit_CD)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Ref_Unit_CD Is Nothing Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            Else
                If m_Ref_Unit_CD IsNot Nothing And value Is Nothing Then
                    m_Ref_Unit_CD = value
                    NotifyPropertyChanged("Ref_Unit_CD")
                Else
                    If value IsNot Nothing AndAlso m_Ref_Unit_CD IsNot Nothing AndAlso value.Equals (m_Ref_Unit_CD) = False  Then
                        m_Ref_Unit_CD = value
                        NotifyPropertyChanged("Ref_Unit_CD")
                    End If
                End If
            End If
        End Set
    End Property
    
    Public Property Mfg_TX As String
        Get
             Return m_Mfg_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mfg_TX) Then
                m_Mfg_TX = value
                NotifyPropertyChanged("Mfg_TX")
            Else
                If Not String.IsNullOrEmpty( m_Mfg_TX) And String.IsNullOrEmpty(value) Then
                    m_Mfg_TX = value
                    NotifyPropertyChanged("Mfg_TX")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not  String.IsNullOrEmpty( m_Mfg_TX) AndAlso value.Equals (m_Mfg_TX) = False  Then
                        m_Mfg_TX = value
                        NotifyPropertyChanged("Mfg_TX")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Stored as text with no format check.
    ''' </summary>
    Public Property Image_Url_TX As String
        Get
             Return m_Image_Url_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Image_Url_TX) Then
                m_Image_Url_TX = value
                NotifyPropertyChanged("Image_Url_TX")
            Else
                If Not String.IsNullOrEmpty( m_Image_Url_TX) And String.IsNullOrEmpty(value) Then
                    m_Image_Url_TX = value
                    NotifyPropertyChanged("Image_Url_TX")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not  String.IsNullOrEmpty( m_Image_Url_TX) AndAlso value.Equals (m_Image_Url_TX) = False  Then
                        m_Image_Url_TX = value
                        NotifyPropertyChanged("Image_Url_TX")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Not filled automatically: neither the setters nor AcceptChanges write Creat_BY, Creat_DT,
    ''' Mod_BY or Mod_DT.
    ''' </summary>
    Public Property Creat_BY As String
        Get
             Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            Else
                If Not String.IsNullOrEmpty( m_Creat_BY) And String.IsNullOrEmpty(value) Then
                    m_Creat_BY = value
                    NotifyPropertyChanged("Creat_BY")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not  String.IsNullOrEmpty( m_Creat_BY) AndAlso value.Equals (m_Creat_BY) = False  Then
                        m_Creat_BY = value
                        NotifyPropertyChanged("Creat_BY")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Loaded, snapshotted, sent and cloned like any other field. Nothing here stamps it with the
    ''' current time.
    ''' </summary>
    Public Property Creat_DT As Nullable(Of Date)
        Get
            If(m_Creat_DT Is Nothing) Then
                 Return Nothing
            End If
             Return CDate(m_Creat_DT)
        End Get
        Set(ByVal value As Nullable(Of Date))
            ' Date properties follow the same rule. DateTime equality compares ticks only, so a
            ' value that differs only in DateTimeKind is not stored and raises no notification.
            If value IsNot Nothing And m_Creat_DT Is Nothing Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            Else
                If m_Creat_DT IsNot Nothing And value Is Nothing Then
                    m_Creat_DT = value
                    NotifyPropertyChanged("Creat_DT")
                Else
                    ' Equal ticks count as equal, so writing the same instant again raises
                    ' nothing, while a value one tick later is stored.
                    If value IsNot Nothing AndAlso m_Creat_DT IsNot Nothing AndAlso value.Equals (m_Creat_DT) = False  Then
                        m_Creat_DT = value
                        NotifyPropertyChanged("Creat_DT")
                    End If
                End If
            End If
        End Set
    End Property
    
    Public Property Mod_BY As String
        Get
             Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            Else
                If Not String.IsNullOrEmpty( m_Mod_BY) And String.IsNullOrEmpty(value) Then
                    m_Mod_BY = value
                    NotifyPropertyChanged("Mod_BY")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not  String.IsNullOrEmpty( m_Mod_BY) AndAlso value.Equals (m_Mod_BY) = False  Then
                        m_Mod_BY = value
                        NotifyPropertyChanged("Mod_BY")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Like Creat_DT, it changes only through callers or a load. Editing other fields does not
    ''' update it.
    ''' </summary>
    Public Property Mod_DT As Nullable(Of Date)
        Get
            If(m_Mod_DT Is Nothing) Then
                 Return Nothing
            End If
             Return CDate(m_Mod_DT)
        End Get
        Set(ByVal value As Nullable(Of Date))
            If value IsNot Nothing And m_Mod_DT Is Nothing Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            Else
                If m_Mod_DT IsNot Nothing And value Is Nothing Then
                    m_Mod_DT = value
                    NotifyPropertyChanged("Mod_DT")
                Else
                    If value IsNot Nothing AndAlso m_Mod_DT IsNot Nothing AndAlso value.Equals (m_Mod_DT) = False  Then
                        m_Mod_DT = value
                        NotifyPropertyChanged("Mod_DT")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Any text is accepted. Unlike TransmitToScale_YN, there is no four-state view over it.
    ''' </summary>
    Public Property Activ_YN As String
        Get
             Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            Else
                If Not String.IsNullOrEmpty( m_Activ_YN) And String.IsNullOrEmpty(value) Then
                    m_Activ_YN = value
                    NotifyPropertyChanged("Activ_YN")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not  String.IsNullOrEmpty( m_Activ_YN) AndAlso value.Equals (m_Activ_YN) = False  Then
                        m_Activ_YN = value
                        NotifyPropertyChanged("Activ_YN")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Text counterpart to Dept_ID. Changing this text leaves Dept_ID as it is.
    ''' </summary>
    Public Property Dept As String
        Get
             Return m_Dept
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Dept) Then
                m_Dept = value
                NotifyPropertyChanged("Dept")
            Else
                If Not String.IsNullOrEmpty( m_Dept) And String.IsNullOrEmpty(value) Then
                    m_Dept = value
                    NotifyPropertyChanged("Dept")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not  String.IsNullOrEmpty( m_Dept) AndAlso value.Equals (m_Dept) = False  Then
                        m_Dept = value
                        NotifyPropertyChanged("Dept")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Primary source for CategoryVendorCategory. Setting it to "" or Nothing switches that
    ''' property to the vendor's category name without announcing the switch.
    ''' </summary>
    Public Property Category As String
        Get
             Return m_Category
        End Get
        Set(ByVal value As String)
            ' Reached when text such as "Dairy" is written over a blank Category.
            ' CategoryVendorCategory then stops falling back.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Category) Then
                m_Category = value
                NotifyPropertyChanged("Category")
            Else
                If Not String.IsNullOrEmpty( m_Category) And String.IsNullOrEmpty(value) Then
                    m_Category = value
                    NotifyPropertyChanged("Category")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not  String.IsNullOrEmpty( m_Category) AndAlso value.Equals (m_Category) = False  Then
                        m_Category = value
                        NotifyPropertyChanged("Category")
                    End If
                End If
            End If
        End Set
    End Property
    
    Public Property Sub_Category As String
        Get
             Return m_Sub_Category
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Sub_Category) Then
                m_Sub_Category = value
                NotifyPropertyChanged("Sub_Category")
            Else
                If Not String.IsNullOrEmpty( m_Sub_Category) And String.IsNullOrEmpty(value) Then
                    m_Sub_Category = value
                    NotifyPropertyChanged("Sub_Category")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not  String.IsNullOrEmpty( m_Sub_Category) AndAlso value.Equals (m_Sub_Category) = False  Then
                        m_Sub_Category = value
                        NotifyPropertyChanged("Sub_Category")
                    End If
                End If
            End If
        End Set
    End Property
    
    Public Property Unit_Name_TX As String
        Get
             Return m_Unit_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Unit_Name_TX) Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            Else
                If Not String.IsNullOrEmpty( m_Unit_Name_TX) And String.IsNullOrEmpty(value) Then
                    m_Unit_Name_TX = value
                    NotifyPropertyChanged("Unit_Name_TX")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not  String.IsNullOrEmpty( m_Unit_Name_TX) AndAlso value.Equals (m_Unit_Name_TX) = False  Then
                        m_Unit_Name_TX = value
                        NotifyPropertyChanged("Unit_Name_TX")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Four-state view of the scale flag over TransmitToScale_YN. The stored code is one of "Y",
    ''' "N", "A" or "D"; reading passes it through DbYnHelper.YANDToYN, and writing maps a yes/no
    ''' value onto a transition of the stored code, not onto a plain copy.
    ''' </summary>
    Public Property TransmitToScale_YDN As String
        Get
            ' The stored code is never changed by reading; only the setter performs transitions.
            Return DbYnHelper.YANDToYN (TransmitToScale_YN)
        End Get
        Set(ByVal value As String)
            ' Turning on: "Y" and "A" stay as they are, "N" becomes "A", "D" becomes "Y", and any
            ' other value, including Nothing or an empty string, becomes "A".
            If DbYnHelper.FromYN(value) Then
                ' With binary string comparison, the Visual Basic default, only exact upper-case
                ' codes match. So "y" or "Y " drop to Case Else and become "A".
                Select Case TransmitToScale_YN
                    ' Already "Y": left unchanged, and no notification is raised.
                    Case "Y"
                    Case "N"
                        ' Written through the TransmitToScale_YN setter, which announces
                        ' TransmitToScale_YN. No notification ever names TransmitToScale_YDN.
                        TransmitToScale_YN = "A"
                    ' Already "A": left unchanged.
                    Case "A"

                    Case "D"
                        ' An item switched off from "Y" (to "D") and then on again comes back to
                        ' "Y", not to "A".
                        TransmitToScale_YN = "Y"
                    ' Reached for Nothing, an empty string, or any code outside the four; all of
                    ' them start the item at "A".
                    Case Else

                        ' A field already holding "A" matches the Case "A" above instead, so this
                        ' assignment always changes the stored code and raises PropertyChanged.
                        TransmitToScale_YN = "A"
                End Select


                ' Whenever the flag is turned on, a blank or whitespace-only PLU is filled from
                ' the UPC. This test uses IsNullOrWhiteSpace while the PLU setter uses
                ' IsNullOrEmpty, so a PLU of spaces with an empty UPC ends as the UPC value
                ' (Nothing or empty), and with a Nothing PLU and Nothing UPC nothing changes.
                If String.IsNullOrWhiteSpace(PLU_TX) Then
                    ' For example, a PLU of "   " with a UPC of "0123" becomes "0123", and
                    ' PropertyChanged is raised for PLU_TX. A PLU with any visible character is
                    ' left alone.
                    PLU_TX = UPC_TX
                End If

            Else
                ' Turning off: only "A" goes back to "N"; every other code, including "N" and "Y",
                ' becomes "D". So N → on → off returns to "N", but N → off → on ends at "Y" (N to
                ' D, then D to Y).
                If TransmitToScale_YN = "A" Then
                    ' Switching off leaves PLU_TX alone. A PLU copied from the UPC when the item
                    ' was switched on remains after the code goes back to "N".
                    TransmitToScale_YN = "N"
                Else
                    ' Repeated switch-offs are stable: "D" switched off stays "D", and the setter
                    ' raises nothing because the code is unchanged.
                    TransmitToScale_YN = "D"

                End If

            End If

        End Set
    End Property

    ''' <summary>
    ''' This raw code is what GetDto, AcceptChanges and the edit snapshot carry. TransmitToScale_YDN
    ''' is only a view computed from it.
    ''' </summary>
    Public Property TransmitToScale_YN As String
        Get
             Return m_TransmitToScale_YN
        End Get
        Set(ByVal value As String)
            ' Shared setter rule for every string property. Nothing and "" count as the same empty
            ' value: writing "" over Nothing stores nothing and raises no notification, so the
            ' field stays Nothing; writing Nothing or "" over a non-empty value clears it. Between
            ' two non-empty values, String.Equals is ordinal and case-sensitive, so "abc" to "ABC"
            ' counts as a change. PropertyChanged fires only when the stored value actually
            ' changes.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_TransmitToScale_YN) Then
                m_TransmitToScale_YN = value
                NotifyPropertyChanged("TransmitToScale_YN")
            Else
                If Not String.IsNullOrEmpty( m_TransmitToScale_YN) And String.IsNullOrEmpty(value) Then
                    m_TransmitToScale_YN = value
                    NotifyPropertyChanged("TransmitToScale_YN")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not  String.IsNullOrEmpty( m_TransmitToScale_YN) AndAlso value.Equals (m_TransmitToScale_YN) = False  Then
                        ' For example, "A" written over "N" is stored and announced, while "N"
                        ' written over "N" is ignored.
                        m_TransmitToScale_YN = value
                        NotifyPropertyChanged("TransmitToScale_YN")
                    End If
                End If
            End If
        End Set
    End Property
    
    Public Property PLU_TX As String
        Get
             Return m_PLU_TX
        End Get
        Set(ByVal value As String)
            ' The PLU defaulting in TransmitToScale_YDN writes through here, so copying a Nothing
            ' or empty UPC over a non-empty PLU clears the PLU.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_PLU_TX) Then
                ' The UPC copy from TransmitToScale_YDN comes through this branch when the PLU is
                ' Nothing or "".
                m_PLU_TX = value
                NotifyPropertyChanged("PLU_TX")
            Else
                If Not String.IsNullOrEmpty( m_PLU_TX) And String.IsNullOrEmpty(value) Then
                    m_PLU_TX = value
                    NotifyPropertyChanged("PLU_TX")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not  String.IsNullOrEmpty( m_PLU_TX) AndAlso value.Equals (m_PLU_TX) = False  Then
                        m_PLU_TX = value
                        NotifyPropertyChanged("PLU_TX")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' No range check: zero or negative tare weights are stored like any other value.
    ''' </summary>
    Public Property Wrapped_Tare_Wght_NR As Nullable(Of Decimal)
        Get
            If(m_Wrapped_Tare_Wght_NR Is Nothing) Then
                 Return Nothing
            End If
             Return CDec(m_Wrapped_Tare_Wght_NR)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Wrapped_Tare_Wght_NR Is Nothing Then
                m_Wrapped_Tare_Wght_NR = value
                NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
            Else
                If m_Wrapped_Tare_Wght_NR IsNot Nothing And value Is Nothing Then
                    m_Wrapped_Tare_Wght_NR = value
                    NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
                Else
                    If value IsNot Nothing AndAlso m_Wrapped_Tare_Wght_NR IsNot Nothing AndAlso value.Equals (m_Wrapped_Tare_Wght_NR) = False  Then
                        m_Wrapped_Tare_Wght_NR = value
                        NotifyPropertyChanged("Wrapped_Tare_Wght_NR")
                    End If
                End If
            End If
        End Set
    End Property
    
    Public Property Unwrapped_Tare_Wght_NR As Nullable(Of Decimal)
        Get
            If(m_Unwrapped_Tare_Wght_NR Is Nothing) Then
                 Return Nothing
            End If
             Return CDec(m_Unwrapped_Tare_Wght_NR)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Unwrapped_Tare_Wght_NR Is Nothing Then
                m_Unwrapped_Tare_Wght_NR = value
                NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
            Else
                If m_Unwrapped_Tare_Wght_NR IsNot Nothing And value Is Nothing Then
                    m_Unwrapped_Tare_Wght_NR = value
                    NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
                Else
                    If value IsNot Nothing AndAlso m_Unwrapped_Tare_Wght_NR IsNot Nothing AndAlso value.Equals (m_Unwrapped_Tare_Wght_NR) = False  Then
                        m_Unwrapped_Tare_Wght_NR = value
                        NotifyPropertyChanged("Unwrapped_Tare_Wght_NR")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Held independently of Ingredients_ID. Nothing here derives the text from the id.
    ''' </summary>
    Public Property Ingredients_TX As String
        Get
             Return m_Ingredients_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ingredients_TX) Then
                m_Ingredients_TX = value
                NotifyPropertyChanged("Ingredients_TX")
            Else
                If Not String.IsNullOrEmpty( m_Ingredients_TX) And String.IsNullOrEmpty(value) Then
                    m_Ingredients_TX = value
                    NotifyPropertyChanged("Ingredients_TX")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not  String.IsNullOrEmpty( m_Ingredients_TX) AndAlso value.Equals (m_Ingredients_TX) = False  Then
                        m_Ingredients_TX = value
                        NotifyPropertyChanged("Ingredients_TX")
                    End If
                End If
            End If
        End Set
    End Property
    
    Public Property Ingredients_ID As Nullable(Of Decimal)
        Get
            If(m_Ingredients_ID Is Nothing) Then
                 Return Nothing
            End If
             Return CDec(m_Ingredients_ID)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Ingredients_ID Is Nothing Then
                m_Ingredients_ID = value
                NotifyPropertyChanged("Ingredients_ID")
            Else
                If m_Ingredients_ID IsNot Nothing And value Is Nothing Then
                    m_Ingredients_ID = value
                    NotifyPropertyChanged("Ingredients_ID")
                Else
                    If value IsNot Nothing AndAlso m_Ingredients_ID IsNot Nothing AndAlso value.Equals (m_Ingredients_ID) = False  Then
                        m_Ingredients_ID = value
                        NotifyPropertyChanged("Ingredients_ID")
                    End If
                End If
            End If
        End Set
    End Property
    
    Public Property Shelf_Life_TX As String
        Get
             Return m_Shelf_Life_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Shelf_Life_TX) Then
                m_Shelf_Life_TX = value
                NotifyPropertyChanged("Shelf_Life_TX")
            Else
                If Not String.IsNullOrEmpty( m_Shelf_Life_TX) And String.IsNullOrEmpty(value) Then
                    m_Shelf_Life_TX = value
                    NotifyPropertyChanged("Shelf_Life_TX")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not  String.IsNullOrEmpty( m_Shelf_Life_TX) AndAlso value.Equals (m_Shelf_Life_TX) = False  Then
                        m_Shelf_Life_TX = value
                        NotifyPropertyChanged("Shelf_Life_TX")
                    End If
                End If
            End If
        End Set
    End Property
    
    Public Property Product_Life_TX As String
        Get
             Return m_Product_Life_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Product_Life_TX) Then
                m_Product_Life_TX = value
                NotifyPropertyChanged("Product_Life_TX")
            Else
                If Not String.IsNullOrEmpty( m_Product_Life_TX) And String.IsNullOrEmpty(value) Then
                    m_Product_Life_TX = value
                    NotifyPropertyChanged("Product_Life_TX")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not  String.IsNullOrEmpty( m_Product_Life_TX) AndAlso value.Equals (m_Product_Life_TX) = False  Then
                        m_Product_Life_TX = value
                        NotifyPropertyChanged("Product_Life_TX")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Changing the UPC later does not refresh a PLU that was copied from it earlier. The copy
    ''' happens only when the scale flag is switched on.
    ''' </summary>
    Public Property UPC_TX As String
        Get
             Return m_UPC_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_UPC_TX) Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            Else
                If Not String.IsNullOrEmpty( m_UPC_TX) And String.IsNullOrEmpty(value) Then
                    m_UPC_TX = value
                    NotifyPropertyChanged("UPC_TX")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not  String.IsNullOrEmpty( m_UPC_TX) AndAlso value.Equals (m_UPC_TX) = False  Then
                        m_UPC_TX = value
                        NotifyPropertyChanged("UPC_TX")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Separate from Last_Price_Origin_TX; neither is copied into the other.
    ''' </summary>
    Public Property Origin_TX As String
        Get
             Return m_Origin_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Origin_TX) Then
                m_Origin_TX = value
                NotifyPropertyChanged("Origin_TX")
            Else
                If Not String.IsNullOrEmpty( m_Origin_TX) And String.IsNullOrEmpty(value) Then
                    m_Origin_TX = value
                    NotifyPropertyChanged("Origin_TX")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not  String.IsNullOrEmpty( m_Origin_TX) AndAlso value.Equals (m_Origin_TX) = False  Then
                        m_Origin_TX = value
                        NotifyPropertyChanged("Origin_TX")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Not checked against Order_Qty_NR or Case_Qty_NR, so a minimum above the order quantity is
    ''' stored as given.
    ''' </summary>
    Public Property Min_Order_Qty_NR As Nullable(Of Decimal)
        Get
            If(m_Min_Order_Qty_NR Is Nothing) Then
                 Return Nothing
            End If
             Return CDec(m_Min_Order_Qty_NR)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Min_Order_Qty_NR Is Nothing Then
                m_Min_Order_Qty_NR = value
                NotifyPropertyChanged("Min_Order_Qty_NR")
            Else
                If m_Min_Order_Qty_NR IsNot Nothing And value Is Nothing Then
                    m_Min_Order_Qty_NR = value
                    NotifyPropertyChanged("Min_Order_Qty_NR")
                Else
                    If value IsNot Nothing AndAlso m_Min_Order_Qty_NR IsNot Nothing AndAlso value.Equals (m_Min_Order_Qty_NR) = False  Then
                        m_Min_Order_Qty_NR = value
                        NotifyPropertyChanged("Min_Order_Qty_NR")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Writing 0 here is accepted and makes PurchaseUnitPrice return 0 instead of throwing. With
    ''' freight 0.15, LastUnitPriceWithFreight then gives 0.15.
    ''' </summary>
    Public Property Order_Qty_NR As Nullable(Of Decimal)
        Get
            If(m_Order_Qty_NR Is Nothing) Then
                 Return Nothing
            End If
             Return CDec(m_Order_Qty_NR)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Order_Qty_NR Is Nothing Then
                m_Order_Qty_NR = value
                NotifyPropertyChanged("Order_Qty_NR")
            Else
                If m_Order_Qty_NR IsNot Nothing And value Is Nothing Then
                    m_Order_Qty_NR = value
                    NotifyPropertyChanged("Order_Qty_NR")
                Else
                    If value IsNot Nothing AndAlso m_Order_Qty_NR IsNot Nothing AndAlso value.Equals (m_Order_Qty_NR) = False  Then
                        m_Order_Qty_NR = value
                        NotifyPropertyChanged("Order_Qty_NR")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Not used by PurchaseUnitPrice, whose divisor is Order_Qty_NR.
    ''' </summary>
    Public Property Case_Qty_NR As Nullable(Of Decimal)
        Get
            If(m_Case_Qty_NR Is Nothing) Then
                 Return Nothing
            End If
             Return CDec(m_Case_Qty_NR)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Case_Qty_NR Is Nothing Then
                m_Case_Qty_NR = value
                NotifyPropertyChanged("Case_Qty_NR")
            Else
                If m_Case_Qty_NR IsNot Nothing And value Is Nothing Then
                    m_Case_Qty_NR = value
                    NotifyPropertyChanged("Case_Qty_NR")
                Else
                    If value IsNot Nothing AndAlso m_Case_Qty_NR IsNot Nothing AndAlso value.Equals (m_Case_Qty_NR) = False  Then
                        m_Case_Qty_NR = value
                        NotifyPropertyChanged("Case_Qty_NR")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Not used by any derived price here. Those are built from Last_Puchase_Price_NR.
    ''' </summary>
    Public Property Price_NR As Nullable(Of Decimal)
        Get
            If(m_Price_NR Is Nothing) Then
                 Return Nothing
            End If
             Return CDec(m_Price_NR)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Price_NR Is Nothing Then
                m_Price_NR = value
                NotifyPropertyChanged("Price_NR")
            Else
                If m_Price_NR IsNot Nothing And value Is Nothing Then
                    m_Price_NR = value
                    NotifyPropertyChanged("Price_NR")
                Else
                    If value IsNot Nothing AndAlso m_Price_NR IsNot Nothing AndAlso value.Equals (m_Price_NR) = False  Then
                        m_Price_NR = value
                        NotifyPropertyChanged("Price_NR")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Like Price_NR, it has no link in code to Unit_Cost_NR or the Actual* properties.
    ''' </summary>
    Public Property Cost_NR As Nullable(Of Decimal)
        Get
            If(m_Cost_NR Is Nothing) Then
                 Return Nothing
            End If
             Return CDec(m_Cost_NR)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Cost_NR Is Nothing Then
                m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            Else
                If m_Cost_NR IsNot Nothing And value Is Nothing Then
                    m_Cost_NR = value
                    NotifyPropertyChanged("Cost_NR")
                Else
                    If value IsNot Nothing AndAlso m_Cost_NR IsNot Nothing AndAlso value.Equals (m_Cost_NR) = False  Then
                        m_Cost_NR = value
                        NotifyPropertyChanged("Cost_NR")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' ConvertedMargin reads this on each call, so 40 gives a margin of 0.4. Only
    ''' SuggestedMarkup_NR is announced when it changes.
    ''' </summary>
    Public Property SuggestedMarkup_NR As Nullable(Of Decimal)
        Get
            If(m_SuggestedMarkup_NR Is Nothing) Then
                 Return Nothing
            End If
             Return CDec(m_SuggestedMarkup_NR)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_SuggestedMarkup_NR Is Nothing Then
                m_SuggestedMarkup_NR = value
                NotifyPropertyChanged("SuggestedMarkup_NR")
            Else
                If m_SuggestedMarkup_NR IsNot Nothing And value Is Nothing Then
                    m_SuggestedMarkup_NR = value
                    NotifyPropertyChanged("SuggestedMarkup_NR")
                Else
                    If value IsNot Nothing AndAlso m_SuggestedMarkup_NR IsNot Nothing AndAlso value.Equals (m_SuggestedMarkup_NR) = False  Then
                        m_SuggestedMarkup_NR = value
                        NotifyPropertyChanged("SuggestedMarkup_NR")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Not a source for the PLU default; only UPC_TX is copied.
    ''' </summary>
    Public Property CaseUPC As String
        Get
             Return m_CaseUPC
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_CaseUPC) Then
                m_CaseUPC = value
                NotifyPropertyChanged("CaseUPC")
            Else
                If Not String.IsNullOrEmpty( m_CaseUPC) And String.IsNullOrEmpty(value) Then
                    m_CaseUPC = value
                    NotifyPropertyChanged("CaseUPC")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not  String.IsNullOrEmpty( m_CaseUPC) AndAlso value.Equals (m_CaseUPC) = False  Then
                        m_CaseUPC = value
                        NotifyPropertyChanged("CaseUPC")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Stored value, separate from the computed PurchaseUnitPrice. Nothing keeps the two equal.
    ''' </summary>
    Public Property Unit_Price_NR As Nullable(Of Decimal)
        Get
            If(m_Unit_Price_NR Is Nothing) Then
                 Return Nothing
            End If
             Return CDec(m_Unit_Price_NR)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Unit_Price_NR Is Nothing Then
                m_Unit_Price_NR = value
                NotifyPropertyChanged("Unit_Price_NR")
            Else
                If m_Unit_Price_NR IsNot Nothing And value Is Nothing Then
                    m_Unit_Price_NR = value
                    NotifyPropertyChanged("Unit_Price_NR")
                Else
                    If value IsNot Nothing AndAlso m_Unit_Price_NR IsNot Nothing AndAlso value.Equals (m_Unit_Price_NR) = False  Then
                        m_Unit_Price_NR = value
                        NotifyPropertyChanged("Unit_Price_NR")
                    End If
                End If
            End If
        End Set
    End Property
    
    Public Property Unit_Cost_NR As Nullable(Of Decimal)
        Get
            If(m_Unit_Cost_NR Is Nothing) Then
                 Return Nothing
            End If
             Return CDec(m_Unit_Cost_NR)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Unit_Cost_NR Is Nothing Then
                m_Unit_Cost_NR = value
                NotifyPropertyChanged("Unit_Cost_NR")
            Else
                If m_Unit_Cost_NR IsNot Nothing And value Is Nothing Then
                    m_Unit_Cost_NR = value
                    NotifyPropertyChanged("Unit_Cost_NR")
                Else
                    If value IsNot Nothing AndAlso m_Unit_Cost_NR IsNot Nothing AndAlso value.Equals (m_Unit_Cost_NR) = False  Then
                        m_Unit_Cost_NR = value
                        NotifyPropertyChanged("Unit_Cost_NR")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Text is compared ordinally, so "0042" and "42" are different values.
    ''' </summary>
    Public Property Vendor_Num_TX As String
        Get
             Return m_Vendor_Num_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Num_TX) Then
                m_Vendor_Num_TX = value
                NotifyPropertyChanged("Vendor_Num_TX")
            Else
                If Not String.IsNullOrEmpty( m_Vendor_Num_TX) And String.IsNullOrEmpty(value) Then
                    m_Vendor_Num_TX = value
                    NotifyPropertyChanged("Vendor_Num_TX")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not  String.IsNullOrEmpty( m_Vendor_Num_TX) AndAlso value.Equals (m_Vendor_Num_TX) = False  Then
                        m_Vendor_Num_TX = value
                        NotifyPropertyChanged("Vendor_Num_TX")
                    End If
                End If
            End If
        End Set
    End Property
    
    Public Property Vendor_ID As Nullable(Of Decimal)
        Get
            If(m_Vendor_ID Is Nothing) Then
                 Return Nothing
            End If
             Return CDec(m_Vendor_ID)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Vendor_ID Is Nothing Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            Else
                If m_Vendor_ID IsNot Nothing And value Is Nothing Then
                    m_Vendor_ID = value
                    NotifyPropertyChanged("Vendor_ID")
                Else
                    If value IsNot Nothing AndAlso m_Vendor_ID IsNot Nothing AndAlso value.Equals (m_Vendor_ID) = False  Then
                        m_Vendor_ID = value
                        NotifyPropertyChanged("Vendor_ID")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Not tied to the price fields. Updating a price leaves this date unchanged.
    ''' </summary>
    Public Property Last_Puchase_DT As Nullable(Of Date)
        Get
            If(m_Last_Puchase_DT Is Nothing) Then
                 Return Nothing
            End If
             Return CDate(m_Last_Puchase_DT)
        End Get
        Set(ByVal value As Nullable(Of Date))
            If value IsNot Nothing And m_Last_Puchase_DT Is Nothing Then
                m_Last_Puchase_DT = value
                NotifyPropertyChanged("Last_Puchase_DT")
            Else
                If m_Last_Puchase_DT IsNot Nothing And value Is Nothing Then
                    m_Last_Puchase_DT = value
                    NotifyPropertyChanged("Last_Puchase_DT")
                Else
                    If value IsNot Nothing AndAlso m_Last_Puchase_DT IsNot Nothing AndAlso value.Equals (m_Last_Puchase_DT) = False  Then
                        m_Last_Puchase_DT = value
                        NotifyPropertyChanged("Last_Puchase_DT")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' ExtPurchasePrice reads this on each call, so price 4.00 and quantity 3 give 12.00. Only this
    ''' name is announced on change.
    ''' </summary>
    Public Property Last_Puchase_Qty_NR As Nullable(Of Decimal)
        Get
            If(m_Last_Puchase_Qty_NR Is Nothing) Then
                 Return Nothing
            End If
             Return CDec(m_Last_Puchase_Qty_NR)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Last_Puchase_Qty_NR Is Nothing Then
                m_Last_Puchase_Qty_NR = value
                NotifyPropertyChanged("Last_Puchase_Qty_NR")
            Else
                If m_Last_Puchase_Qty_NR IsNot Nothing And value Is Nothing Then
                    m_Last_Puchase_Qty_NR = value
                    NotifyPropertyChanged("Last_Puchase_Qty_NR")
                Else
                    If value IsNot Nothing AndAlso m_Last_Puchase_Qty_NR IsNot Nothing AndAlso value.Equals (m_Last_Puchase_Qty_NR) = False  Then
                        m_Last_Puchase_Qty_NR = value
                        NotifyPropertyChanged("Last_Puchase_Qty_NR")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Changing this alters ExtPurchasePrice, PurchaseUnitPrice and LastUnitPriceWithFreight, but
    ''' none of those names is announced.
    ''' </summary>
    Public Property Last_Puchase_Price_NR As Nullable(Of Decimal)
        Get
            If(m_Last_Puchase_Price_NR Is Nothing) Then
                 Return Nothing
            End If
             Return CDec(m_Last_Puchase_Price_NR)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Last_Puchase_Price_NR Is Nothing Then
                m_Last_Puchase_Price_NR = value
                NotifyPropertyChanged("Last_Puchase_Price_NR")
            Else
                If m_Last_Puchase_Price_NR IsNot Nothing And value Is Nothing Then
                    m_Last_Puchase_Price_NR = value
                    NotifyPropertyChanged("Last_Puchase_Price_NR")
                Else
                    If value IsNot Nothing AndAlso m_Last_Puchase_Price_NR IsNot Nothing AndAlso value.Equals (m_Last_Puchase_Price_NR) = False  Then
                        m_Last_Puchase_Price_NR = value
                        NotifyPropertyChanged("Last_Puchase_Price_NR")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Writing a new last purchase price never moves the old one into this field; the class does no
    ''' such shift.
    ''' </summary>
    Public Property Prev_Puchase_Price_NR As Nullable(Of Decimal)
        Get
            If(m_Prev_Puchase_Price_NR Is Nothing) Then
                 Return Nothing
            End If
             Return CDec(m_Prev_Puchase_Price_NR)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Prev_Puchase_Price_NR Is Nothing Then
                m_Prev_Puchase_Price_NR = value
                NotifyPropertyChanged("Prev_Puchase_Price_NR")
            Else
                If m_Prev_Puchase_Price_NR IsNot Nothing And value Is Nothing Then
                    m_Prev_Puchase_Price_NR = value
                    NotifyPropertyChanged("Prev_Puchase_Price_NR")
                Else
                    If value IsNot Nothing AndAlso m_Prev_Puchase_Price_NR IsNot Nothing AndAlso value.Equals (m_Prev_Puchase_Price_NR) = False  Then
                        m_Prev_Puchase_Price_NR = value
                        NotifyPropertyChanged("Prev_Puchase_Price_NR")
                    End If
                End If
            End If
        End Set
    End Property
    
    Public Property Puchase_Price_Start_DT As Nullable(Of Date)
        Get
            If(m_Puchase_Price_Start_DT Is Nothing) Then
                 Return Nothing
            End If
             Return CDate(m_Puchase_Price_Start_DT)
        End Get
        Set(ByVal value As Nullable(Of Date))
            If value IsNot Nothing And m_Puchase_Price_Start_DT Is Nothing Then
                m_Puchase_Price_Start_DT = value
                NotifyPropertyChanged("Puchase_Price_Start_DT")
            Else
                If m_Puchase_Price_Start_DT IsNot Nothing And value Is Nothing Then
                    m_Puchase_Price_Start_DT = value
                    NotifyPropertyChanged("Puchase_Price_Start_DT")
                Else
                    If value IsNot Nothing AndAlso m_Puchase_Price_Start_DT IsNot Nothing AndAlso value.Equals (m_Puchase_Price_Start_DT) = False  Then
                        m_Puchase_Price_Start_DT = value
                        NotifyPropertyChanged("Puchase_Price_Start_DT")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Setting this from Nothing to a value switches LastUnitPriceWithFreight to its freight-added
    ''' branch. For example, 0.20 on a unit price of 2.08 gives 2.28.
    ''' </summary>
    Public Property Last_Freight_Cost_NR As Nullable(Of Decimal)
        Get
            If(m_Last_Freight_Cost_NR Is Nothing) Then
                 Return Nothing
            End If
             Return CDec(m_Last_Freight_Cost_NR)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Last_Freight_Cost_NR Is Nothing Then
                m_Last_Freight_Cost_NR = value
                NotifyPropertyChanged("Last_Freight_Cost_NR")
            Else
                If m_Last_Freight_Cost_NR IsNot Nothing And value Is Nothing Then
                    m_Last_Freight_Cost_NR = value
                    NotifyPropertyChanged("Last_Freight_Cost_NR")
                Else
                    If value IsNot Nothing AndAlso m_Last_Freight_Cost_NR IsNot Nothing AndAlso value.Equals (m_Last_Freight_Cost_NR) = False  Then
                        m_Last_Freight_Cost_NR = value
                        NotifyPropertyChanged("Last_Freight_Cost_NR")
                    End If
                End If
            End If
        End Set
    End Property
    
    Public Property Last_Price_Origin_TX As String
        Get
             Return m_Last_Price_Origin_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Last_Price_Origin_TX) Then
                m_Last_Price_Origin_TX = value
                NotifyPropertyChanged("Last_Price_Origin_TX")
            Else
                If Not String.IsNullOrEmpty( m_Last_Price_Origin_TX) And String.IsNullOrEmpty(value) Then
                    m_Last_Price_Origin_TX = value
                    NotifyPropertyChanged("Last_Price_Origin_TX")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not  String.IsNullOrEmpty( m_Last_Price_Origin_TX) AndAlso value.Equals (m_Last_Price_Origin_TX) = False  Then
                        m_Last_Price_Origin_TX = value
                        NotifyPropertyChanged("Last_Price_Origin_TX")
                    End If
                End If
            End If
        End Set
    End Property
    
    Public Property Servings_Per_Container_TX As String
        Get
             Return m_Servings_Per_Container_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Servings_Per_Container_TX) Then
                m_Servings_Per_Container_TX = value
                NotifyPropertyChanged("Servings_Per_Container_TX")
            Else
                If Not String.IsNullOrEmpty( m_Servings_Per_Container_TX) And String.IsNullOrEmpty(value) Then
                    m_Servings_Per_Container_TX = value
                    NotifyPropertyChanged("Servings_Per_Container_TX")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not  String.IsNullOrEmpty( m_Servings_Per_Container_TX) AndAlso value.Equals (m_Servings_Per_Container_TX) = False  Then
                        m_Servings_Per_Container_TX = value
                        NotifyPropertyChanged("Servings_Per_Container_TX")
                    End If
                End If
            End If
        End Set
    End Property
    
    Public Property Serving_Size_Description_TX As String
        Get
             Return m_Serving_Size_Description_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Serving_Size_Description_TX) Then
                m_Serving_Size_Description_TX = value
                NotifyPropertyChanged("Serving_Size_Description_TX")
            Else
                If Not String.IsNullOrEmpty( m_Serving_Size_Description_TX) And String.IsNullOrEmpty(value) Then
                    m_Serving_Size_Description_TX = value
                    NotifyPropertyChanged("Serving_Size_Description_TX")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not  String.IsNullOrEmpty( m_Serving_Size_Description_TX) AndAlso value.Equals (m_Serving_Size_Description_TX) = False  Then
                        m_Serving_Size_Description_TX = value
                        NotifyPropertyChanged("Serving_Size_Description_TX")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Not the key; PkId follows Vendor_Catalog_ID only.
    ''' </summary>
    Public Property Item_ID As Nullable(Of Decimal)
        Get
            If(m_Item_ID Is Nothing) Then
                 Return Nothing
            End If
             Return CDec(m_Item_ID)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Item_ID Is Nothing Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            Else
                If m_Item_ID IsNot Nothing And value Is Nothing Then
                    m_Item_ID = value
                    NotifyPropertyChanged("Item_ID")
                Else
                    If value IsNot Nothing AndAlso m_Item_ID IsNot Nothing AndAlso value.Equals (m_Item_ID) = False  Then
                        m_Item_ID = value
                        NotifyPropertyChanged("Item_ID")
                    End If
                End If
            End If
        End Set
    End Property
    
    Public Property Parent_Item_ID As Nullable(Of Decimal)
        Get
            If(m_Parent_Item_ID Is Nothing) Then
                 Return Nothing
            End If
             Return CDec(m_Parent_Item_ID)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Parent_Item_ID Is Nothing Then
                m_Parent_Item_ID = value
                NotifyPropertyChanged("Parent_Item_ID")
            Else
                If m_Parent_Item_ID IsNot Nothing And value Is Nothing Then
                    m_Parent_Item_ID = value
                    NotifyPropertyChanged("Parent_Item_ID")
                Else
                    If value IsNot Nothing AndAlso m_Parent_Item_ID IsNot Nothing AndAlso value.Equals (m_Parent_Item_ID) = False  Then
                        m_Parent_Item_ID = value
                        NotifyPropertyChanged("Parent_Item_ID")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Held separately from Vendor_Category_Name_TX. Only the name is used by
    ''' CategoryVendorCategory.
    ''' </summary>
    Public Property Vendor_Category_CD As String
        Get
             Return m_Vendor_Category_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Category_CD) Then
                m_Vendor_Category_CD = value
                NotifyPropertyChanged("Vendor_Category_CD")
            Else
                If Not String.IsNullOrEmpty( m_Vendor_Category_CD) And String.IsNullOrEmpty(value) Then
                    m_Vendor_Category_CD = value
                    NotifyPropertyChanged("Vendor_Category_CD")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not  String.IsNullOrEmpty( m_Vendor_Category_CD) AndAlso value.Equals (m_Vendor_Category_CD) = False  Then
                        m_Vendor_Category_CD = value
                        NotifyPropertyChanged("Vendor_Category_CD")
                    End If
                End If
            End If
        End Set
    End Property
    
    Public Property Vendor_Catalog_Header_ID As Nullable(Of Decimal)
        Get
            If(m_Vendor_Catalog_Header_ID Is Nothing) Then
                 Return Nothing
            End If
             Return CDec(m_Vendor_Catalog_Header_ID)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Vendor_Catalog_Header_ID Is Nothing Then
                m_Vendor_Catalog_Header_ID = value
                NotifyPropertyChanged("Vendor_Catalog_Header_ID")
            Else
                If m_Vendor_Catalog_Header_ID IsNot Nothing And value Is Nothing Then
                    m_Vendor_Catalog_Header_ID = value
                    NotifyPropertyChanged("Vendor_Catalog_Header_ID")
                Else
                    If value IsNot Nothing AndAlso m_Vendor_Catalog_Header_ID IsNot Nothing AndAlso value.Equals (m_Vendor_Catalog_Header_ID) = False  Then
                        m_Vendor_Catalog_Header_ID = value
                        NotifyPropertyChanged("Vendor_Catalog_Header_ID")
                    End If
                End If
            End If
        End Set
    End Property
    
    Public Property Store_Catalog_ID As Nullable(Of Decimal)
        Get
            If(m_Store_Catalog_ID Is Nothing) Then
                 Return Nothing
            End If
             Return CDec(m_Store_Catalog_ID)
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value IsNot Nothing And m_Store_Catalog_ID Is Nothing Then
                m_Store_Catalog_ID = value
                NotifyPropertyChanged("Store_Catalog_ID")
            Else
                If m_Store_Catalog_ID IsNot Nothing And value Is Nothing Then
                    m_Store_Catalog_ID = value
                    NotifyPropertyChanged("Store_Catalog_ID")
                Else
                    If value IsNot Nothing AndAlso m_Store_Catalog_ID IsNot Nothing AndAlso value.Equals (m_Store_Catalog_ID) = False  Then
                        m_Store_Catalog_ID = value
                        NotifyPropertyChanged("Store_Catalog_ID")
                    End If
                End If
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The Original* properties return the baseline as it was at the last AcceptChanges and change
    ''' only when AcceptChanges runs. BeginEdit and CancelEdit do not touch them.
    ''' </summary>
    Public ReadOnly Property OriginalVendor_Catalog_ID As Nullable(Of Decimal)
        Get
             ' Returned as stored, with no CDec, so no null guard is needed as in the
             ' current-value getters.
             Return m_OrgVendor_Catalog_ID
        End Get
    End Property


    ''' <summary>
    ''' The string baseline can hold "" as well as Nothing, because AcceptChanges copies the field
    ''' without the setter rule.
    ''' </summary>
    Public ReadOnly Property OriginalName_TX As String
        Get
             Return m_OrgName_TX
        End Get
    End Property
    
    Public ReadOnly Property OriginalDept_ID As Nullable(Of Decimal)
        Get
             Return m_OrgDept_ID
        End Get
    End Property
    
    Public ReadOnly Property OriginalCategory_ID As Nullable(Of Decimal)
        Get
             Return m_OrgCategory_ID
        End Get
    End Property
    
    Public ReadOnly Property OriginalVendor_Category_Name_TX As String
        Get
             Return m_OrgVendor_Category_Name_TX
        End Get
    End Property
    
    Public ReadOnly Property OriginalSub_Category_ID As Nullable(Of Decimal)
        Get
             Return m_OrgSub_Category_ID
        End Get
    End Property
    
    Public ReadOnly Property OriginalSize_TX As String
        Get
             Return m_OrgSize_TX
        End Get
    End Property
    
    Public ReadOnly Property OriginalRef_Unit_CD As Nullable(Of Decimal)
        Get
             Return m_OrgRef_Unit_CD
        End Get
    End Property
    
    Public ReadOnly Property OriginalMfg_TX As String
        Get
             Return m_OrgMfg_TX
        End Get
    End Property
    
    Public ReadOnly Property OriginalImage_Url_TX As String
        Get
             Return m_OrgImage_Url_TX
        End Get
    End Property
    
    Public ReadOnly Property OriginalCreat_BY As String
        Get
             Return m_OrgCreat_BY
        End Get
    End Property
    
    Public ReadOnly Property OriginalCreat_DT As Nullable(Of Date)
        Get
             Return m_OrgCreat_DT
        End Get
    End Property
    
    Public ReadOnly Property OriginalMod_BY As String
        Get
             Return m_OrgMod_BY
        End Get
    End Property
    
    Public ReadOnly Property OriginalMod_DT As Nullable(Of Date)
        Get
             Return m_OrgMod_DT
        End Get
    End Property
    
    Public ReadOnly Property OriginalActiv_YN As String
        Get
             Return m_OrgActiv_YN
        End Get
    End Property
    
    Public ReadOnly Property OriginalDept As String
        Get
             Return m_OrgDept
        End Get
    End Property
    
    Public ReadOnly Property OriginalCategory As String
        Get
             Return m_OrgCategory
        End Get
    End Property
    
    Public ReadOnly Property OriginalSub_Category As String
        Get
             Return m_OrgSub_Category
        End Get
    End Property
    
    Public ReadOnly Property OriginalUnit_Name_TX As String
        Get
             Return m_OrgUnit_Name_TX
        End Get
    End Property
    
    ''' <summary>
    ''' Raw code, so comparing it with TransmitToScale_YN shows whether the scale state moved since
    ''' the last accept. For example, after one switch-on this holds "N" and the current code "A".
    ''' </summary>
    Public ReadOnly Property OriginalTransmitToScale_YN As String
        Get
             Return m_OrgTransmitToScale_YN
        End Get
    End Property
    
    ''' <summary>
    ''' Compared with PLU_TX, it shows whether the UPC copy or a direct edit changed the PLU since
    ''' the last accept.
    ''' </summary>
    Public ReadOnly Property OriginalPLU_TX As String
        Get
             Return m_OrgPLU_TX
        End Get
    End Property
    
    Public ReadOnly Property OriginalWrapped_Tare_Wght_NR As Nullable(Of Decimal)
        Get
             Return m_OrgWrapped_Tare_Wght_NR
        End Get
    End Property
    
    Public ReadOnly Property OriginalUnwrapped_Tare_Wght_NR As Nullable(Of Decimal)
        Get
             Return m_OrgUnwrapped_Tare_Wght_NR
        End Get
    End Property
    
    Public ReadOnly Property OriginalIngredients_TX As String
        Get
             Return m_OrgIngredients_TX
        End Get
    End Property
    
    Public ReadOnly Property OriginalIngredients_ID As Nullable(Of Decimal)
        Get
             Return m_OrgIngredients_ID
        End Get
    End Property
    
    Public ReadOnly Property OriginalShelf_Life_TX As String
        Get
             Return m_OrgShelf_Life_TX
        End Get
    End Property
    
    Public ReadOnly Property OriginalProduct_Life_TX As String
        Get
             Return m_OrgProduct_Life_TX
        End Get
    End Property
    
    Public ReadOnly Property OriginalUPC_TX As String
        Get
             Return m_OrgUPC_TX
        End Get
    End Property
    
    Public ReadOnly Property OriginalOrigin_TX As String
        Get
             Return m_OrgOrigin_TX
        End Get
    End Property
    
    Public ReadOnly Property OriginalMin_Order_Qty_NR As Nullable(Of Decimal)
        Get
             Return m_OrgMin_Order_Qty_NR
        End Get
    End Property
    
    Public ReadOnly Property OriginalOrder_Qty_NR As Nullable(Of Decimal)
        Get
             Return m_OrgOrder_Qty_NR
        End Get
    End Property
    
    Public ReadOnly Property OriginalCase_Qty_NR As Nullable(Of Decimal)
        Get
             Return m_OrgCase_Qty_NR
        End Get
    End Property
    
    Public ReadOnly Property OriginalPrice_NR As Nullable(Of Decimal)
        Get
             Return m_OrgPrice_NR
        End Get
    End Property
    
    Public ReadOnly Property OriginalCost_NR As Nullable(Of Decimal)
        Get
             Return m_OrgCost_NR
        End Get
    End Property
    
    Public ReadOnly Property OriginalSuggestedMarkup_NR As Nullable(Of Decimal)
        Get
             Return m_OrgSuggestedMarkup_NR
        End Get
    End Property
    
    Public ReadOnly Property OriginalCaseUPC As String
        Get
             Return m_OrgCaseUPC
        End Get
    End Property
    
    Public ReadOnly Property OriginalUnit_Price_NR As Nullable(Of Decimal)
        Get
             Return m_OrgUnit_Price_NR
        End Get
    End Property
    
    Public ReadOnly Property OriginalUnit_Cost_NR As Nullable(Of Decimal)
        Get
             Return m_OrgUnit_Cost_NR
        End Get
    End Property
    
    Public ReadOnly Property OriginalVendor_Num_TX As String
        Get
             Return m_OrgVendor_Num_TX
        End Get
    End Property
    
    Public ReadOnly Property OriginalVendor_ID As Nullable(Of Decimal)
        Get
             Return m_OrgVendor_ID
        End Get
    End Property
    
    Public ReadOnly Property OriginalLast_Puchase_DT As Nullable(Of Date)
        Get
             Return m_OrgLast_Puchase_DT
        End Get
    End Property
    
    Public ReadOnly Property OriginalLast_Puchase_Qty_NR As Nullable(Of Decimal)
        Get
             Return m_OrgLast_Puchase_Qty_NR
        End Get
    End Property
    
    Public ReadOnly Property OriginalLast_Puchase_Price_NR As Nullable(Of Decimal)
        Get
             Return m_OrgLast_Puchase_Price_NR
        End Get
    End Property
    
    Public ReadOnly Property OriginalPrev_Puchase_Price_NR As Nullable(Of Decimal)
        Get
             Return m_OrgPrev_Puchase_Price_NR
        End Get
    End Property
    
    Public ReadOnly Property OriginalPuchase_Price_Start_DT As Nullable(Of Date)
        Get
             Return m_OrgPuchase_Price_Start_DT
        End Get
    End Property
    
    Public ReadOnly Property OriginalLast_Freight_Cost_NR As Nullable(Of Decimal)
        Get
             Return m_OrgLast_Freight_Cost_NR
        End Get
    End Property
    
    Public ReadOnly Property OriginalLast_Price_Origin_TX As String
        Get
             Return m_OrgLast_Price_Origin_TX
        End Get
    End Property
    
    Public ReadOnly Property OriginalServings_Per_Container_TX As String
        Get
             Return m_OrgServings_Per_Container_TX
        End Get
    End Property
    
    Public ReadOnly Property OriginalServing_Size_Description_TX As String
        Get
             Return m_OrgServing_Size_Description_TX
        End Get
    End Property
    
    Public ReadOnly Property OriginalItem_ID As Nullable(Of Decimal)
        Get
             Return m_OrgItem_ID
        End Get
    End Property
    
    Public ReadOnly Property OriginalParent_Item_ID As Nullable(Of Decimal)
        Get
             Return m_OrgParent_Item_ID
        End Get
    End Property
    
    Public ReadOnly Property OriginalVendor_Category_CD As String
        Get
             Return m_OrgVendor_Category_CD
        End Get
    End Property
    
    Public ReadOnly Property OriginalVendor_Catalog_Header_ID As Nullable(Of Decimal)
        Get
             Return m_OrgVendor_Catalog_Header_ID
        End Get
    End Property
    
    Public ReadOnly Property OriginalStore_Catalog_ID As Nullable(Of Decimal)
        Get
             Return m_OrgStore_Catalog_ID
        End Get
    End Property
    
    ''' <summary>
    ''' Key used by the base class. It is Nothing while Vendor_Catalog_ID is unset, and a clone
    ''' returns the same key as its source.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            ' A present key comes back boxed as a Decimal. An empty Nullable boxes to Nothing, so
            ' callers see Nothing rather than an empty Nullable.
            Return Vendor_Catalog_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts: after this, the Original* values equal the loaded ones.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_HQVendorCatalog)
        ' Callers that need to keep the previous baseline must use the two-argument overload with
        ' Accept set to False.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Loads every mapped field through the public setters inside the StartDataLoad/EndDataLoad
    ''' bracket, so the setter rules apply. For example, an empty string from the dto leaves a
    ''' Nothing field as Nothing, and a 2.50 from the dto over 2.5 keeps 2.5. A Nothing dto fails at
    ''' the first member access.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_HQVendorCatalog, ByVal Accept As Boolean)
        ' Paired with EndDataLoad after the last field. AcceptChanges and child loading run only
        ' after the bracket is closed.
        MyBase.StartDataLoad()
        ' The incoming dto is kept; GetDto later replaces this reference with a freshly built one.
        m_Dto = dto
        ' The dto's identity replaces this object's, so the next GetDto sends the same DtoGUID
        ' back.
        Me.DtoGUID = dto.DtoGUID
        ' Deletion state comes from the dto before any field is loaded.
        Me.IsDeleted = dto.IsDeleted
        ' Because the setters are used, unchanged fields raise nothing. Reloading the same dto
        ' notifies no data field, while an object with empty fields notifies each field the dto
        ' fills with a value.
        Me.Vendor_Catalog_ID = dto.Vendor_Catalog_ID
        ' A dto "" over a non-empty Name_TX clears it to "", while a dto Nothing clears it to
        ' Nothing.
        Me.Name_TX = dto.Name_TX
        Me.Dept_ID = dto.Dept_ID
        Me.Category_ID = dto.Category_ID
        Me.Vendor_Category_Name_TX = dto.Vendor_Category_Name_TX
        Me.Sub_Category_ID = dto.Sub_Category_ID
        Me.Size_TX = dto.Size_TX
        Me.Ref_Unit_CD = dto.Ref_Unit_CD
        Me.Mfg_TX = dto.Mfg_TX
        Me.Image_Url_TX = dto.Image_Url_TX
        Me.Creat_BY = dto.Creat_BY
        Me.Creat_DT = dto.Creat_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Activ_YN = dto.Activ_YN
        Me.Dept = dto.Dept
        Me.Category = dto.Category
        Me.Sub_Category = dto.Sub_Category
        Me.Unit_Name_TX = dto.Unit_Name_TX
        ' Writes the stored code straight through TransmitToScale_YN, not through
        ' TransmitToScale_YDN, so loading never triggers the state transitions or copies UPC into
        ' PLU.
        Me.TransmitToScale_YN = dto.TransmitToScale_YN
        ' Loaded after the scale code, but never defaulted from the UPC here, even when blank.
        Me.PLU_TX = dto.PLU_TX
        Me.Wrapped_Tare_Wght_NR = dto.Wrapped_Tare_Wght_NR
        Me.Unwrapped_Tare_Wght_NR = dto.Unwrapped_Tare_Wght_NR
        Me.Ingredients_TX = dto.Ingredients_TX
        Me.Ingredients_ID = dto.Ingredients_ID
        Me.Shelf_Life_TX = dto.Shelf_Life_TX
        Me.Product_Life_TX = dto.Product_Life_TX
        Me.UPC_TX = dto.UPC_TX
        Me.Origin_TX = dto.Origin_TX
        Me.Min_Order_Qty_NR = dto.Min_Order_Qty_NR
        Me.Order_Qty_NR = dto.Order_Qty_NR
        Me.Case_Qty_NR = dto.Case_Qty_NR
        Me.Price_NR = dto.Price_NR
        Me.Cost_NR = dto.Cost_NR
        Me.SuggestedMarkup_NR = dto.SuggestedMarkup_NR
        Me.CaseUPC = dto.CaseUPC
        Me.Unit_Price_NR = dto.Unit_Price_NR
        Me.Unit_Cost_NR = dto.Unit_Cost_NR
        Me.Vendor_Num_TX = dto.Vendor_Num_TX
        Me.Vendor_ID = dto.Vendor_ID
        Me.Last_Puchase_DT = dto.Last_Puchase_DT
        Me.Last_Puchase_Qty_NR = dto.Last_Puchase_Qty_NR
        Me.Last_Puchase_Price_NR = dto.Last_Puchase_Price_NR
        Me.Prev_Puchase_Price_NR = dto.Prev_Puchase_Price_NR
        Me.Puchase_Price_Start_DT = dto.Puchase_Price_Start_DT
        Me.Last_Freight_Cost_NR = dto.Last_Freight_Cost_NR
        Me.Last_Price_Origin_TX = dto.Last_Price_Origin_TX
        Me.Servings_Per_Container_TX = dto.Servings_Per_Container_TX
        Me.Serving_Size_Description_TX = dto.Serving_Size_Description_TX
        Me.Item_ID = dto.Item_ID
        ' Only the tracked Parent_Item_ID is loaded. The plain ParentItemID and the other plain
        ' properties keep their values.
        Me.Parent_Item_ID = dto.Parent_Item_ID
        Me.Vendor_Category_CD = dto.Vendor_Category_CD
        Me.Vendor_Catalog_Header_ID = dto.Vendor_Catalog_Header_ID
        ' Store_Catalog_ID is loaded, but InStoreCatalog is not touched.
        Me.Store_Catalog_ID = dto.Store_Catalog_ID

        ' Closed before the optional AcceptChanges, so the baseline is taken from the fully loaded
        ' values.
        MyBase.EndDataLoad()
        ' With Accept False, the Original* values keep their previous baseline while the current
        ' values hold the loaded data.
        If Accept Then
            ' Calls this class's override, which copies every current value into the m_Org fields
            ' and then runs the base bookkeeping.
            Me.AcceptChanges()
        End If

        ' Child dtos are loaded after the optional accept, and this happens whether or not Accept
        ' is set.
        Me.LoadDataInChildDtos()
    End Sub
    
    Public Function GetDto() As PosCommon.dtoV_HQVendorCatalog
        ' Builds a new dto on every call, with no link to one passed to LoadDataFromDto. Only
        ' current values go out; the Original* baseline is not carried.
        m_Dto = New PosCommon.dtoV_HQVendorCatalog()
        ' A clone made by GetClone has its own new DtoGUID, and that is the value sent for it.
        m_Dto.DtoGUID = Me.DtoGUID
        ' Deletion is sent independently of the flags below. An inserted object that is also
        ' deleted goes out with both IsDeleted and IsInserted set.
        m_Dto.IsDeleted = Me.IsDeleted

        ' Inserted takes precedence: an inserted object marks only IsInserted, and HasChanges is
        ' set only for objects that were not inserted.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            ' An object that is neither inserted nor changed gets neither flag from this method.
            m_Dto.HasChanges = True
        End If
        ' Values are read through the getters. Empty Nullable fields go out as Nothing, and
        ' strings go out exactly as stored, "" included.
        m_Dto.Vendor_Catalog_ID = Me.Vendor_Catalog_ID
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Dept_ID = Me.Dept_ID
        m_Dto.Category_ID = Me.Category_ID
        m_Dto.Vendor_Category_Name_TX = Me.Vendor_Category_Name_TX
        m_Dto.Sub_Category_ID = Me.Sub_Category_ID
        m_Dto.Size_TX = Me.Size_TX
        m_Dto.Ref_Unit_CD = Me.Ref_Unit_CD
        m_Dto.Mfg_TX = Me.Mfg_TX
        m_Dto.Image_Url_TX = Me.Image_Url_TX
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Dept = Me.Dept
        m_Dto.Category = Me.Category
        m_Dto.Sub_Category = Me.Sub_Category
        m_Dto.Unit_Name_TX = Me.Unit_Name_TX
        ' Sends the raw code, not the TransmitToScale_YDN view.
        m_Dto.TransmitToScale_YN = Me.TransmitToScale_YN
        m_Dto.PLU_TX = Me.PLU_TX
        m_Dto.Wrapped_Tare_Wght_NR = Me.Wrapped_Tare_Wght_NR
        m_Dto.Unwrapped_Tare_Wght_NR = Me.Unwrapped_Tare_Wght_NR
        m_Dto.Ingredients_TX = Me.Ingredients_TX
        m_Dto.Ingredients_ID = Me.Ingredients_ID
        m_Dto.Shelf_Life_TX = Me.Shelf_Life_TX
        m_Dto.Product_Life_TX = Me.Product_Life_TX
        m_Dto.UPC_TX = Me.UPC_TX
        m_Dto.Origin_TX = Me.Origin_TX
        m_Dto.Min_Order_Qty_NR = Me.Min_Order_Qty_NR
        m_Dto.Order_Qty_NR = Me.Order_Qty_NR
        m_Dto.Case_Qty_NR = Me.Case_Qty_NR
        m_Dto.Price_NR = Me.Price_NR
        m_Dto.Cost_NR = Me.Cost_NR
        m_Dto.SuggestedMarkup_NR = Me.SuggestedMarkup_NR
        m_Dto.CaseUPC = Me.CaseUPC
        m_Dto.Unit_Price_NR = Me.Unit_Price_NR
        m_Dto.Unit_Cost_NR = Me.Unit_Cost_NR
        m_Dto.Vendor_Num_TX = Me.Vendor_Num_TX
        m_Dto.Vendor_ID = Me.Vendor_ID
        m_Dto.Last_Puchase_DT = Me.Last_Puchase_DT
        m_Dto.Last_Puchase_Qty_NR = Me.Last_Puchase_Qty_NR
        m_Dto.Last_Puchase_Price_NR = Me.Last_Puchase_Price_NR
        m_Dto.Prev_Puchase_Price_NR = Me.Prev_Puchase_Price_NR
        m_Dto.Puchase_Price_Start_DT = Me.Puchase_Price_Start_DT
        m_Dto.Last_Freight_Cost_NR = Me.Last_Freight_Cost_NR
        m_Dto.Last_Price_Origin_TX = Me.Last_Price_Origin_TX
        m_Dto.Servings_Per_Container_TX = Me.Servings_Per_Container_TX
        m_Dto.Serving_Size_Description_TX = Me.Serving_Size_Description_TX
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Parent_Item_ID = Me.Parent_Item_ID
        m_Dto.Vendor_Category_CD = Me.Vendor_Category_CD
        m_Dto.Vendor_Catalog_Header_ID = Me.Vendor_Catalog_Header_ID
        m_Dto.Store_Catalog_ID = Me.Store_Catalog_ID

        ' Child dtos are gathered after every field is set, into the same m_Dto that is returned.
        Me.GetChildDtos()
        
        ' The same reference stays in m_Dto. Changes a caller makes to the returned dto remain
        ' visible through m_Dto until the next GetDto or load.
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the mapped data fields through the public setters under a new DtoGUID, so the clone
    ''' is a separate transfer identity but has the same Vendor_Catalog_ID and therefore the same
    ''' PkId. Selected, Action, InStoreCatalog, ParentList, IsDeleted, the quantities and costs, and
    ''' the Original* baseline are not copied. Because of the string setter rule, a source field
    ''' holding "" leaves the clone's field as Nothing.
    ''' </summary>
    Public Function GetClone() As V_HQVendorCatalog
        ' The initializer runs after the parameterless constructor, so LoadNew has already run
        ' before these values are set.
        Return New V_HQVendorCatalog With _
               {
                .DtoGUID = System.Guid.NewGuid(), _
                .Vendor_Catalog_ID = Me.Vendor_Catalog_ID, _
                .Name_TX = Me.Name_TX, _
                .Dept_ID = Me.Dept_ID, _
                .Category_ID = Me.Category_ID, _
                .Vendor_Category_Name_TX = Me.Vendor_Category_Name_TX, _
                .Sub_Category_ID = Me.Sub_Category_ID, _
                .Size_TX = Me.Size_TX, _
                .Ref_Unit_CD = Me.Ref_Unit_CD, _
                .Mfg_TX = Me.Mfg_TX, _
                .Image_Url_TX = Me.Image_Url_TX, _
                .Creat_BY = Me.Creat_BY, _
                .Creat_DT = Me.Creat_DT, _
                .Mod_BY = Me.Mod_BY, _
                .Mod_DT = Me.Mod_DT, _
                .Activ_YN = Me.Activ_YN, _
                .Dept = Me.Dept, _
                .Category = Me.Category, _
                .Sub_Category = Me.Sub_Category, _
                .Unit_Name_TX = Me.Unit_Name_TX, _
                .TransmitToScale_YN = Me.TransmitToScale_YN, _
                .PLU_TX = Me.PLU_TX, _
                .Wrapped_Tare_Wght_NR = Me.Wrapped_Tare_Wght_NR, _
                .Unwrapped_Tare_Wght_NR = Me.Unwrapped_Tare_Wght_NR, _
                .Ingredients_TX = Me.Ingredients_TX, _
                .Ingredients_ID = Me.Ingredients_ID, _
                .Shelf_Life_TX = Me.Shelf_Life_TX, _
                .Product_Life_TX = Me.Product_Life_TX, _
                .UPC_TX = Me.UPC_TX, _
                .Origin_TX = Me.Origin_TX, _
                .Min_Order_Qty_NR = Me.Min_Order_Qty_NR, _
                .Order_Qty_NR = Me.Order_Qty_NR, _
                .Case_Qty_NR = Me.Case_Qty_NR, _
                .Price_NR = Me.Price_NR, _
                .Cost_NR = Me.Cost_NR, _
                .SuggestedMarkup_NR = Me.SuggestedMarkup_NR, _
                .CaseUPC = Me.CaseUPC, _
                .Unit_Price_NR = Me.Unit_Price_NR, _
                .Unit_Cost_NR = Me.Unit_Cost_NR, _
                .Vendor_Num_TX = Me.Vendor_Num_TX, _
                .Vendor_ID = Me.Vendor_ID, _
                .Last_Puchase_DT = Me.Last_Puchase_DT, _
                .Last_Puchase_Qty_NR = Me.Last_Puchase_Qty_NR, _
                .Last_Puchase_Price_NR = Me.Last_Puchase_Price_NR, _
                .Prev_Puchase_Price_NR = Me.Prev_Puchase_Price_NR, _
                .Puchase_Price_Start_DT = Me.Puchase_Price_Start_DT, _
                .Last_Freight_Cost_NR = Me.Last_Freight_Cost_NR, _
                .Last_Price_Origin_TX = Me.Last_Price_Origin_TX, _
                .Servings_Per_Container_TX = Me.Servings_Per_Container_TX, _
                .Serving_Size_Description_TX = Me.Serving_Size_Description_TX, _
                .Item_ID = Me.Item_ID, _
                .Parent_Item_ID = Me.Parent_Item_ID, _
                .Vendor_Category_CD = Me.Vendor_Category_CD, _
                .Vendor_Catalog_Header_ID = Me.Vendor_Catalog_Header_ID, _
                .Store_Catalog_ID = Me.Store_Catalog_ID _
                }

    End Function
End Class
