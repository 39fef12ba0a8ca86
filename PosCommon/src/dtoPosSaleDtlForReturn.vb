''' <summary>
''' Carries one sold line as a return needs it, as a serializable value object. The fields cover the
''' line's prices, quantities sold and returned, dollars returned, six tax ids, discount and price
''' codes, weight data, and item classification ids. Every property stores and returns its private
''' field with no calculation, so totals, remaining quantities and refund amounts are never derived
''' here but must be worked out and kept consistent by callers. The change-tracking flags and
''' DtoGUID are also caller-maintained.
''' </summary>
<Serializable()>
Public Class dtoPosSaleDtlForReturn
    Public Sub New()
    End Sub

    ''' <summary>
    ''' The constructor assigns no value, so it keeps the Guid default until a caller sets it.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted are independent Booleans. Setting a return quantity or
    ''' price below does not change them.
    ''' </summary>
    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Private m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given. The class does not compare it with old_price or reg_sell_price.
    ''' </summary>
    Private m_Unit_Price_NR As Decimal?
    Public Property Unit_Price_NR As Decimal?
        Get
            Return m_Unit_Price_NR
        End Get
        Set(value As Decimal?)
            m_Unit_Price_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Any String, including Nothing, is accepted. The value is not restricted to one letter.
    ''' </summary>
    Private m_errcrct_ny As String
    Public Property errcrct_ny As String
        Get
            Return m_errcrct_ny
        End Get
        Set(value As String)
            m_errcrct_ny = value
        End Set
    End Property

    Private m_Name_TX As String
    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' old_price, Unit_Price_NR and reg_sell_price are three separate nullable prices. None of them
    ''' is filled from another inside the class.
    ''' </summary>
    Private m_old_price As Decimal?
    Public Property old_price As Decimal?
        Get
            Return m_old_price
        End Get
        Set(value As Decimal?)
            m_old_price = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing means the line has no parent line. The class does not check that the parent id
    ''' differs from POS_Sale_Dtl_ID.
    ''' </summary>
    Private m_Parent_POS_Sale_Dtl_ID As Decimal?
    Public Property Parent_POS_Sale_Dtl_ID As Decimal?
        Get
            Return m_Parent_POS_Sale_Dtl_ID
        End Get
        Set(value As Decimal?)
            m_Parent_POS_Sale_Dtl_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Stored unrounded, and no range check limits it to 0 through 100.
    ''' </summary>
    Private m_pcnt_nr As Decimal?
    Public Property pcnt_nr As Decimal?
        Get
            Return m_pcnt_nr
        End Get
        Set(value As Decimal?)
            m_pcnt_nr = value
        End Set
    End Property

    ''' <summary>
    ''' POS_Sale_Dtl_ID and Sale_Dtl_ID are separate fields that this class never links, so a caller
    ''' may set either or both.
    ''' </summary>
    Private m_POS_Sale_Dtl_ID As Decimal?
    Public Property POS_Sale_Dtl_ID As Decimal?
        Get
            Return m_POS_Sale_Dtl_ID
        End Get
        Set(value As Decimal?)
            m_POS_Sale_Dtl_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Kept separate from Sale_ID, and neither is derived from the other here.
    ''' </summary>
    Private m_POS_Sale_NR As Decimal?
    Public Property POS_Sale_NR As Decimal?
        Get
            Return m_POS_Sale_NR
        End Get
        Set(value As Decimal?)
            m_POS_Sale_NR = value
        End Set
    End Property

    ''' <summary>
    ''' No rule ties Qty_Returned_Nr to this value, so a returned quantity larger than the quantity
    ''' sold is stored without complaint.
    ''' </summary>
    Private m_Qty_Sold_NR As Decimal?
    Public Property Qty_Sold_NR As Decimal?
        Get
            Return m_Qty_Sold_NR
        End Get
        Set(value As Decimal?)
            m_Qty_Sold_NR = value
        End Set
    End Property

    Private m_Ref_Sale_Dtl_CD As String
    Public Property Ref_Sale_Dtl_CD As String
        Get
            Return m_Ref_Sale_Dtl_CD
        End Get
        Set(value As String)
            m_Ref_Sale_Dtl_CD = value
        End Set
    End Property

    ''' <summary>
    ''' Scan_TX and Sku_TX are independent Strings. Neither is parsed or checked against
    ''' stuff_we_sell_id.
    ''' </summary>
    Private m_Scan_TX As String
    Public Property Scan_TX As String
        Get
            Return m_Scan_TX
        End Get
        Set(value As String)
            m_Scan_TX = value
        End Set
    End Property

    Private m_Sku_TX As String
    Public Property Sku_TX As String
        Get
            Return m_Sku_TX
        End Get
        Set(value As String)
            m_Sku_TX = value
        End Set
    End Property


    Private m_stuff_we_sell_id As Decimal?
    Public Property stuff_we_sell_id As Decimal?
        Get
            Return m_stuff_we_sell_id
        End Get
        Set(value As Decimal?)
            m_stuff_we_sell_id = value
        End Set
    End Property

    ''' <summary>
    ''' Held as text. The class does not link it to the Tax1_ID through Tax6_ID fields.
    ''' </summary>
    Private m_tax_ny As String
    Public Property tax_ny As String
        Get
            Return m_tax_ny
        End Get
        Set(value As String)
            m_tax_ny = value
        End Set
    End Property

    ''' <summary>
    ''' Stored independently of Ext_Price_NR and Dol_Returned_Nr. None of these three amounts is
    ''' computed from the others.
    ''' </summary>
    Private m_amnt_nr As Decimal?
    Public Property amnt_nr As Decimal?
        Get
            Return m_amnt_nr
        End Get
        Set(value As Decimal?)
            m_amnt_nr = value
        End Set
    End Property

    Private m_Sale_Dtl_ID As Decimal?
    Public Property Sale_Dtl_ID As Decimal?
        Get
            Return m_Sale_Dtl_ID
        End Get
        Set(value As Decimal?)
            m_Sale_Dtl_ID = value
        End Set
    End Property

    Private m_Account_Tx As String
    Public Property Account_Tx As String
        Get
            Return m_Account_Tx
        End Get
        Set(value As String)
            m_Account_Tx = value
        End Set
    End Property

    ''' <summary>
    ''' POS_Discountable_YN and Food_Stamps_YN accept any String, including Nothing.
    ''' </summary>
    Private m_POS_Discountable_YN As String
    Public Property POS_Discountable_YN As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(value As String)
            m_POS_Discountable_YN = value
        End Set
    End Property

    Private m_Food_Stamps_YN As String
    Public Property Food_Stamps_YN As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(value As String)
            m_Food_Stamps_YN = value
        End Set
    End Property

    Private m_reg_sell_price As Decimal?
    Public Property reg_sell_price As Decimal?
        Get
            Return m_reg_sell_price
        End Get
        Set(value As Decimal?)
            m_reg_sell_price = value
        End Set
    End Property

    Private m_Sale_ID As Decimal?
    Public Property Sale_ID As Decimal?
        Get
            Return m_Sale_ID
        End Get
        Set(value As Decimal?)
            m_Sale_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing means no returned id is recorded. The class sets it in no other case.
    ''' </summary>
    Private m_returned_id As Decimal?
    Public Property returned_id As Decimal?
        Get
            Return m_returned_id
        End Get
        Set(value As Decimal?)
            m_returned_id = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given. With Qty_Sold_NR at 3 and Qty_Returned_Nr at 1, nothing here produces the
    ''' remaining 2, so callers must subtract these values themselves.
    ''' </summary>
    Private m_Qty_Returned_Nr As Decimal?
    Public Property Qty_Returned_Nr As Decimal?
        Get
            Return m_Qty_Returned_Nr
        End Get
        Set(value As Decimal?)
            m_Qty_Returned_Nr = value
        End Set
    End Property

    Private m_change_dt As Date?
    Public Property change_dt As Date?
        Get
            Return m_change_dt
        End Get
        Set(value As Date?)
            m_change_dt = value
        End Set
    End Property

    Private m_Activ_YN As String
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Decimal?, unlike the String Store_ID on dtoPosPrice, so copying between the two needs
    ''' conversion.
    ''' </summary>
    Private m_Store_ID As Decimal?
    Public Property Store_ID As Decimal?
        Get
            Return m_Store_ID
        End Get
        Set(value As Decimal?)
            m_Store_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Kept apart from Qty_Sold_NR. Neither quantity is checked against the other.
    ''' </summary>
    Private m_Mix_Match_Qty_NR As Decimal?
    Public Property Mix_Match_Qty_NR As Decimal?
        Get
            Return m_Mix_Match_Qty_NR
        End Get
        Set(value As Decimal?)
            m_Mix_Match_Qty_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Not computed from Unit_Price_NR and Qty_Sold_NR. A unit price of 2.50 and a quantity of 4
    ''' leave this value at whatever was assigned, not 10.00, unless a caller sets it.
    ''' </summary>
    Private m_Ext_Price_NR As Decimal?
    Public Property Ext_Price_NR As Decimal?
        Get
            Return m_Ext_Price_NR
        End Get
        Set(value As Decimal?)
            m_Ext_Price_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Tax1_ID through Tax6_ID are six independent nullable slots. The class enforces no fill
    ''' order, so a gap such as Tax2_ID being Nothing while Tax3_ID is set is allowed.
    ''' </summary>
    Private m_Tax1_ID As Decimal?
    Public Property Tax1_ID As Decimal?
        Get
            Return m_Tax1_ID
        End Get
        Set(value As Decimal?)
            m_Tax1_ID = value
        End Set
    End Property

    Private m_Tax2_ID As Decimal?
    Public Property Tax2_ID As Decimal?
        Get
            Return m_Tax2_ID
        End Get
        Set(value As Decimal?)
            m_Tax2_ID = value
        End Set
    End Property

    Private m_Tax3_ID As Decimal?
    Public Property Tax3_ID As Decimal?
        Get
            Return m_Tax3_ID
        End Get
        Set(value As Decimal?)
            m_Tax3_ID = value
        End Set
    End Property

    Private m_Tax4_ID As Decimal?
    Public Property Tax4_ID As Decimal?
        Get
            Return m_Tax4_ID
        End Get
        Set(value As Decimal?)
            m_Tax4_ID = value
        End Set
    End Property

    Private m_Tax5_ID As Decimal?
    Public Property Tax5_ID As Decimal?
        Get
            Return m_Tax5_ID
        End Get
        Set(value As Decimal?)
            m_Tax5_ID = value
        End Set
    End Property

    Private m_Tax6_ID As Decimal?
    Public Property Tax6_ID As Decimal?
        Get
            Return m_Tax6_ID
        End Get
        Set(value As Decimal?)
            m_Tax6_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given, and not derived from Qty_Returned_Nr or the prices.
    ''' </summary>
    Private m_Dol_Returned_Nr As Decimal?
    Public Property Dol_Returned_Nr As Decimal?
        Get
            Return m_Dol_Returned_Nr
        End Get
        Set(value As Decimal?)
            m_Dol_Returned_Nr = value
        End Set
    End Property

    Private m_Ref_Price_CD As String
    Public Property Ref_Price_CD As String
        Get
            Return m_Ref_Price_CD
        End Get
        Set(value As String)
            m_Ref_Price_CD = value
        End Set
    End Property

    ''' <summary>
    ''' Same name and Decimal? type as the id on dtoPosRefDiscountLevel, so the two values compare
    ''' directly. No lookup happens here.
    ''' </summary>
    Private m_Ref_Discount_Level_ID As Decimal?
    Public Property Ref_Discount_Level_ID As Decimal?
        Get
            Return m_Ref_Discount_Level_ID
        End Get
        Set(value As Decimal?)
            m_Ref_Discount_Level_ID = value
        End Set
    End Property

    Private m_Cust_ID As Decimal?
    Public Property Cust_ID As Decimal?
        Get
            Return m_Cust_ID
        End Get
        Set(value As Decimal?)
            m_Cust_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Discount_Item_ID, Ref_Discount_CD and Max_Discount_NR are separate fields, and none
    ''' constrains another inside the class.
    ''' </summary>
    Private m_Discount_Item_ID As Decimal?
    Public Property Discount_Item_ID As Decimal?
        Get
            Return m_Discount_Item_ID
        End Get
        Set(value As Decimal?)
            m_Discount_Item_ID = value
        End Set
    End Property

    Private m_Ref_Discount_CD As String
    Public Property Ref_Discount_CD As String
        Get
            Return m_Ref_Discount_CD
        End Get
        Set(value As String)
            m_Ref_Discount_CD = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as raw text and never parsed here.
    ''' </summary>
    Private m_Modifiers_TX As String
    Public Property Modifiers_TX As String
        Get
            Return m_Modifiers_TX
        End Get
        Set(value As String)
            m_Modifiers_TX = value
        End Set
    End Property

    Private m_Max_Discount_NR As Decimal?
    Public Property Max_Discount_NR As Decimal?
        Get
            Return m_Max_Discount_NR
        End Get
        Set(value As Decimal?)
            m_Max_Discount_NR = value
        End Set
    End Property

    Private m_Creat_DT As Date?
    Public Property Creat_DT As Date?
        Get
            Return m_Creat_DT
        End Get
        Set(value As Date?)
            m_Creat_DT = value
        End Set
    End Property

    ''' <summary>
    ''' Tare_Wght_NR and Weight_Status_CD are unrelated fields inside the class. The weight is not
    ''' subtracted from any quantity.
    ''' </summary>
    Private m_Tare_Wght_NR As Decimal?
    Public Property Tare_Wght_NR As Decimal?
        Get
            Return m_Tare_Wght_NR
        End Get
        Set(value As Decimal?)
            m_Tare_Wght_NR = value
        End Set
    End Property

    Private m_Weight_Status_CD As String
    Public Property Weight_Status_CD As String
        Get
            Return m_Weight_Status_CD
        End Get
        Set(value As String)
            m_Weight_Status_CD = value
        End Set
    End Property

    ''' <summary>
    ''' A free String with no format imposed.
    ''' </summary>
    Private m_Custom_TX As String
    Public Property Custom_TX As String
        Get
            Return m_Custom_TX
        End Get
        Set(value As String)
            m_Custom_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Dept_ID, Category_ID and Sub_Category_ID are independent nullable ids. Their hierarchy is
    ''' not checked here.
    ''' </summary>
    Private m_Dept_ID As Decimal?
    Public Property Dept_ID As Decimal?
        Get
            Return m_Dept_ID
        End Get
        Set(value As Decimal?)
            m_Dept_ID = value
        End Set
    End Property

    Private m_Category_ID As Decimal?
    Public Property Category_ID As Decimal?
        Get
            Return m_Category_ID
        End Get
        Set(value As Decimal?)
            m_Category_ID = value
        End Set
    End Property

    Private m_Sub_Category_ID As Decimal?
    Public Property Sub_Category_ID As Decimal?
        Get
            Return m_Sub_Category_ID
        End Get
        Set(value As Decimal?)
            m_Sub_Category_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Never copied from change_dt inside the class. A loader must fill both if the earlier value
    ''' is needed after change_dt is edited.
    ''' </summary>
    Private m_Originalchange_dt As Date?
    Public Property Originalchange_dt() As Date?
        Get
            Return m_Originalchange_dt
        End Get
        Set(ByVal value As Date?)
            m_Originalchange_dt = value
        End Set
    End Property
End Class
