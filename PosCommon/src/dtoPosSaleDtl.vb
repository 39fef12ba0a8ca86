''' <summary>
''' Holds one sale line as a serializable set of properties, each a direct getter and setter over a
''' private field with no validation, calculation or side effects. Lines live in the array
''' dtoPosSale.PosSaleDtls. A line links back to its sale only through the Sale_ID and POS_Sale_NR
''' values a caller assigns. Price, quantity, discount, tax, weight and category values sit side by
''' side, but none is derived from another here, so any total has to be computed and written by the
''' caller. The flags, DtoGUID and Originalchange_dt have the same shape as in the other record
''' classes.
''' </summary>
<Serializable()> _
Public Class dtoPosSaleDtl
#Region " Dto Boilerplate code"
    ''' <summary>
    ''' Each line gets its own Guid at construction. Unsaved lines in the same sale can be told
    ''' apart by it even while POS_Sale_Dtl_ID and Sale_Dtl_ID are still Nothing.
    ''' </summary>
    Private m_DtoGUID As Guid = Guid.NewGuid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted are plain flags that change only when assigned. No
    ''' other setter in this class touches them.
    ''' </summary>
    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            m_IsInserted = Value
        End Set
    End Property

    Private m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            m_HasChanges = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting this removes nothing. The line stays in the parent's PosSaleDtls array with all its
    ''' values, so any code that totals the array includes it unless it checks this flag.
    ''' </summary>
    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            m_IsDeleted = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Unlike the other amounts, this is a plain Decimal. It starts at 0 and cannot hold Nothing,
    ''' so an unset total and a real zero look the same.
    ''' </summary>
    Private m_TotalAmnt_Nr As Decimal
    Public Property TotalAmnt_Nr As Decimal
        Get
            Return m_TotalAmnt_Nr
        End Get

        Set(ByVal Value As Decimal)
            m_TotalAmnt_Nr = Value
        End Set
    End Property

    ''' <summary>
    ''' Unit_Price_NR, old_price, reg_sell_price and Ext_Price_NR are independent nullable values.
    ''' For example, setting Unit_Price_NR to 2.50 and Qty_Sold_NR to 4 leaves Ext_Price_NR at
    ''' Nothing unless a caller writes 10.00 into it.
    ''' </summary>
    Private m_Unit_Price_NR As Nullable(Of Decimal)
    Public Property Unit_Price_NR() As Nullable(Of Decimal)
        Get
            Return m_Unit_Price_NR
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Unit_Price_NR = Value
        End Set
    End Property


    ''' <summary>
    ''' Stored as free text. No check limits it to particular flag values, and an unset value is
    ''' Nothing.
    ''' </summary>
    Private m_errcrct_ny As String
    Public Property errcrct_ny() As String
        Get
            Return m_errcrct_ny
        End Get

        Set(ByVal Value As String)
            m_errcrct_ny = Value
        End Set
    End Property


    Private m_Name_TX As String
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get

        Set(ByVal Value As String)
            m_Name_TX = Value
        End Set
    End Property


    Private m_old_price As Nullable(Of Decimal)
    Public Property old_price() As Nullable(Of Decimal)
        Get
            Return m_old_price
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_old_price = Value
        End Set
    End Property


    ''' <summary>
    ''' Holds a nullable Decimal used as an id. No code here looks it up, so whether it names a line
    ''' in the same PosSaleDtls array is left to the caller.
    ''' </summary>
    Private m_Parent_POS_Sale_Dtl_ID As Nullable(Of Decimal)
    Public Property Parent_POS_Sale_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_Parent_POS_Sale_Dtl_ID
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Parent_POS_Sale_Dtl_ID = Value
        End Set
    End Property


    ''' <summary>
    ''' No range is enforced, so negative or very large values pass through unchanged.
    ''' </summary>
    Private m_pcnt_nr As Nullable(Of Decimal)
    Public Property pcnt_nr() As Nullable(Of Decimal)
        Get
            Return m_pcnt_nr
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_pcnt_nr = Value
        End Set
    End Property


    ''' <summary>
    ''' This and Sale_Dtl_ID further down are nullable ids held independently. Assigning one does
    ''' not fill the other.
    ''' </summary>
    Private m_POS_Sale_Dtl_ID As Nullable(Of Decimal)
    Public Property POS_Sale_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_POS_Sale_Dtl_ID
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_POS_Sale_Dtl_ID = Value
        End Set
    End Property


    Private m_POS_Sale_NR As Nullable(Of Decimal)
    Public Property POS_Sale_NR() As Nullable(Of Decimal)
        Get
            Return m_POS_Sale_NR
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_POS_Sale_NR = Value
        End Set
    End Property


    ''' <summary>
    ''' A nullable Decimal rather than an integer, so fractional quantities are representable.
    ''' Qty_Returned_Nr is kept separately and is not subtracted from this value here.
    ''' </summary>
    Private m_Qty_Sold_NR As Nullable(Of Decimal)
    Public Property Qty_Sold_NR() As Nullable(Of Decimal)
        Get
            Return m_Qty_Sold_NR
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Qty_Sold_NR = Value
        End Set
    End Property


    Private m_Ref_Sale_Dtl_CD As String
    Public Property Ref_Sale_Dtl_CD() As String
        Get
            Return m_Ref_Sale_Dtl_CD
        End Get

        Set(ByVal Value As String)
            m_Ref_Sale_Dtl_CD = Value
        End Set
    End Property


    ''' <summary>
    ''' Scan_TX and Sku_TX are separate strings. Nothing here derives one from the other, trims them
    ''' or checks that they match.
    ''' </summary>
    Private m_Scan_TX As String
    Public Property Scan_TX() As String
        Get
            Return m_Scan_TX
        End Get

        Set(ByVal Value As String)
            m_Scan_TX = Value
        End Set
    End Property


    Private m_Sku_TX As String
    Public Property Sku_TX() As String
        Get
            Return m_Sku_TX
        End Get

        Set(ByVal Value As String)
            m_Sku_TX = Value
        End Set
    End Property


    Private m_stuff_we_sell_id As Nullable(Of Decimal)
    Public Property stuff_we_sell_id() As Nullable(Of Decimal)
        Get
            Return m_stuff_we_sell_id
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_stuff_we_sell_id = Value
        End Set
    End Property


    ''' <summary>
    ''' Like POS_Discountable_YN and Food_Stamps_YN further down, this flag is an unchecked string.
    ''' An unset flag is Nothing rather than any default value.
    ''' </summary>
    Private m_tax_ny As String
    Public Property tax_ny() As String
        Get
            Return m_tax_ny
        End Get

        Set(ByVal Value As String)
            m_tax_ny = Value
        End Set
    End Property


    ''' <summary>
    ''' Separate from TotalAmnt_Nr and Ext_Price_NR. None of the three is copied into the others, so
    ''' they can disagree.
    ''' </summary>
    Private m_amnt_nr As Nullable(Of Decimal)
    Public Property amnt_nr() As Nullable(Of Decimal)
        Get
            Return m_amnt_nr
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_amnt_nr = Value
        End Set
    End Property


    Private m_Sale_Dtl_ID As Nullable(Of Decimal)
    Public Property Sale_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_Sale_Dtl_ID
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Sale_Dtl_ID = Value
        End Set
    End Property


    Private m_Account_Tx As String
    Public Property Account_Tx() As String
        Get
            Return m_Account_Tx
        End Get

        Set(ByVal Value As String)
            m_Account_Tx = Value
        End Set
    End Property


    Private m_POS_Discountable_YN As String
    Public Property POS_Discountable_YN() As String
        Get
            Return m_POS_Discountable_YN
        End Get

        Set(ByVal Value As String)
            m_POS_Discountable_YN = Value
        End Set
    End Property


    Private m_Food_Stamps_YN As String
    Public Property Food_Stamps_YN() As String
        Get
            Return m_Food_Stamps_YN
        End Get

        Set(ByVal Value As String)
            m_Food_Stamps_YN = Value
        End Set
    End Property


    Private m_reg_sell_price As Nullable(Of Decimal)
    Public Property reg_sell_price() As Nullable(Of Decimal)
        Get
            Return m_reg_sell_price
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_reg_sell_price = Value
        End Set
    End Property


    Private m_Sale_ID As Nullable(Of Decimal)
    Public Property Sale_ID() As Nullable(Of Decimal)
        Get
            Return m_Sale_ID
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Sale_ID = Value
        End Set
    End Property


    ''' <summary>
    ''' Stored independently of the line's own ids. No code here checks that it points at an
    ''' existing line.
    ''' </summary>
    Private m_returned_id As Nullable(Of Decimal)
    Public Property returned_id() As Nullable(Of Decimal)
        Get
            Return m_returned_id
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_returned_id = Value
        End Set
    End Property


    ''' <summary>
    ''' Qty_Returned_Nr and Dol_Returned_Nr are independent fields. Updating one leaves the other as
    ''' it was, so a caller recording a return has to write both.
    ''' </summary>
    Private m_Qty_Returned_Nr As Nullable(Of Decimal)
    Public Property Qty_Returned_Nr() As Nullable(Of Decimal)
        Get
            Return m_Qty_Returned_Nr
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Qty_Returned_Nr = Value
        End Set
    End Property


    Private m_change_dt As Nullable(Of Date)
    Public Property change_dt() As Nullable(Of Date)
        Get
            Return m_change_dt
        End Get

        Set(ByVal Value As Nullable(Of Date))
            m_change_dt = Value
        End Set
    End Property


    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get

        Set(ByVal Value As String)
            m_Activ_YN = Value
        End Set
    End Property


    ''' <summary>
    ''' Store_ID is a String here but a nullable Decimal on dtoPosSale and dtoPosPymt. Copying it
    ''' between these classes means converting between the two types.
    ''' </summary>
    Private m_Store_ID As String
    Public Property Store_ID() As String
        Get
            Return m_Store_ID
        End Get

        Set(ByVal Value As String)
            m_Store_ID = Value
        End Set
    End Property


    Private m_Mix_Match_Qty_NR As Nullable(Of Decimal)
    Public Property Mix_Match_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Mix_Match_Qty_NR
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Mix_Match_Qty_NR = Value
        End Set
    End Property


    Private m_Ext_Price_NR As Nullable(Of Decimal)
    Public Property Ext_Price_NR() As Nullable(Of Decimal)
        Get
            Return m_Ext_Price_NR
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Ext_Price_NR = Value
        End Set
    End Property


    ''' <summary>
    ''' There are six fixed tax id slots rather than a collection. A line with fewer taxes leaves
    ''' the remaining slots as Nothing, and supporting a seventh means adding another field and
    ''' property.
    ''' </summary>
    Private m_Tax1_ID As Nullable(Of Decimal)
    Public Property Tax1_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax1_ID
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Tax1_ID = Value
        End Set
    End Property


    Private m_Tax2_ID As Nullable(Of Decimal)
    Public Property Tax2_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax2_ID
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Tax2_ID = Value
        End Set
    End Property


    Private m_Tax3_ID As Nullable(Of Decimal)
    Public Property Tax3_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax3_ID
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Tax3_ID = Value
        End Set
    End Property


    Private m_Tax4_ID As Nullable(Of Decimal)
    Public Property Tax4_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax4_ID
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Tax4_ID = Value
        End Set
    End Property


    Private m_Tax5_ID As Nullable(Of Decimal)
    Public Property Tax5_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax5_ID
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Tax5_ID = Value
        End Set
    End Property


    Private m_Tax6_ID As Nullable(Of Decimal)
    Public Property Tax6_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax6_ID
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Tax6_ID = Value
        End Set
    End Property


    Private m_Dol_Returned_Nr As Nullable(Of Decimal)
    Public Property Dol_Returned_Nr() As Nullable(Of Decimal)
        Get
            Return m_Dol_Returned_Nr
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Dol_Returned_Nr = Value
        End Set
    End Property


    Private m_Ref_Price_CD As String
    Public Property Ref_Price_CD() As String
        Get
            Return m_Ref_Price_CD
        End Get

        Set(ByVal Value As String)
            m_Ref_Price_CD = Value
        End Set
    End Property


    ''' <summary>
    ''' The discount level id, Discount_Item_ID, Ref_Discount_CD and Max_Discount_NR are stored
    ''' independently. No code here limits amnt_nr or any price by Max_Discount_NR.
    ''' </summary>
    Private m_Ref_Discount_Level_ID As Nullable(Of Decimal)
    Public Property Ref_Discount_Level_ID() As Nullable(Of Decimal)
        Get
            Return m_Ref_Discount_Level_ID
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Ref_Discount_Level_ID = Value
        End Set
    End Property


    Private m_Cust_ID As Nullable(Of Decimal)
    Public Property Cust_ID() As Nullable(Of Decimal)
        Get
            Return m_Cust_ID
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Cust_ID = Value
        End Set
    End Property


    Private m_Discount_Item_ID As Nullable(Of Decimal)
    Public Property Discount_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Discount_Item_ID
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Discount_Item_ID = Value
        End Set
    End Property


    Private m_Ref_Discount_CD As String
    Public Property Ref_Discount_CD() As String
        Get
            Return m_Ref_Discount_CD
        End Get

        Set(ByVal Value As String)
            m_Ref_Discount_CD = Value
        End Set
    End Property


    Private m_Max_Discount_NR As Nullable(Of Decimal)
    Public Property Max_Discount_NR() As Nullable(Of Decimal)
        Get
            Return m_Max_Discount_NR
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Max_Discount_NR = Value
        End Set
    End Property


    ''' <summary>
    ''' Stored as assigned. This class applies it to no quantity or price.
    ''' </summary>
    Private m_Tare_Wght_NR As Nullable(Of Decimal)
    Public Property Tare_Wght_NR() As Nullable(Of Decimal)
        Get
            Return m_Tare_Wght_NR
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Tare_Wght_NR = Value
        End Set
    End Property


    Private m_Weight_Status_CD As String
    Public Property Weight_Status_CD() As String
        Get
            Return m_Weight_Status_CD
        End Get

        Set(ByVal Value As String)
            m_Weight_Status_CD = Value
        End Set
    End Property


    Private m_Custom_TX As String
    Public Property Custom_TX() As String
        Get
            Return m_Custom_TX
        End Get

        Set(ByVal Value As String)
            m_Custom_TX = Value
        End Set
    End Property


    ''' <summary>
    ''' Dept_ID, Category_ID and Sub_Category_ID are three separate nullable ids. Nothing here
    ''' checks that the sub-category belongs to the category or the category to the department.
    ''' </summary>
    Private m_Dept_ID As Nullable(Of Decimal)
    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_Dept_ID
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Dept_ID = Value
        End Set
    End Property


    Private m_Category_ID As Nullable(Of Decimal)
    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Category_ID
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Category_ID = Value
        End Set
    End Property


    Private m_Sub_Category_ID As Nullable(Of Decimal)
    Public Property Sub_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Sub_Category_ID
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Sub_Category_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept as one opaque string. No parsing or splitting happens here.
    ''' </summary>
    Private m_Modifiers_TX As String
    Public Property Modifiers_TX() As String
        Get
            Return m_Modifiers_TX
        End Get

        Set(ByVal Value As String)
            m_Modifiers_TX = Value
        End Set
    End Property

    ''' <summary>
    ''' Nullable, so a line with no group holds Nothing. It is not checked against the sale's
    ''' customer.
    ''' </summary>
    Private m_Ref_Cust_Group_ID As Nullable(Of Decimal)
    Public Property Ref_Cust_Group_ID() As Nullable(Of Decimal)
        Get
            Return m_Ref_Cust_Group_ID
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Ref_Cust_Group_ID = Value
        End Set
    End Property

#Region " Optimistic Concurrency DTO Code "
    ''' <summary>
    ''' Not updated when change_dt changes. The loading code has to set it to the value it read, so
    ''' the two can be compared when the line is saved.
    ''' </summary>
    Private m_Originalchange_dt As Nullable(Of Date)
    Public Property Originalchange_dt() As Nullable(Of Date)
        Get
            Return m_Originalchange_dt
        End Get

        Set(ByVal Value As Nullable(Of Date))
            m_Originalchange_dt = Value
        End Set
    End Property
#End Region

End Class
