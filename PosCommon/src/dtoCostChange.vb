' Holds one wide record of item, price, cost, tax, vendor, scale, location and base-item values as
' a serializable bag of properties. Each property reads and writes its own private backing field,
' with no validation, conversion or side effect. Four bookkeeping members (DtoGUID, IsInserted,
' HasChanges, IsDeleted) sit beside the data, and nothing in the class sets them, so the code that
' fills or edits an instance has to keep them up to date. Numbers and dates are Nullable, so an
' unset value stays different from zero or a default date, while every _YN flag is a plain String
' stored as given. No property reads or changes another, so they can be set in any order.
Imports System.Security.Permissions
Imports GalriVik

''' <summary>
''' Runtime serialization writes the private fields below by name, not the properties. Renaming,
''' retyping or removing a backing field changes the serialized shape, so both ends exchanging
''' instances must agree on the field list.
''' </summary>
<Serializable()>
Public Class dtoCostChange
    ''' <summary>
    ''' The class never generates this identifier. It holds whatever a caller assigns, and nothing
    ''' here compares it or checks that it is unique.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID

        End Get
        Set(ByVal value As Guid)
            ' VB identifiers are case-insensitive, so Value here is the setter's value parameter.
            ' The Me. prefix used in these first four accessors behaves the same as the plain
            ' field access further down.
            Me.m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' This is a plain flag that nothing in the class reads. IsInserted and IsDeleted can both be
    ''' True at once, because no setter clears or checks the other flags.
    ''' </summary>
    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted

        End Get
        Set(ByVal value As Boolean)
            Me.m_IsInserted = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigning any data property leaves this flag untouched. Code that edits an instance must set
    ''' HasChanges itself, or whatever reads the flag will not see the edit.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges

        End Get
        Set(ByVal value As Boolean)
            Me.m_HasChanges = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting IsDeleted to True clears no data field. The instance keeps all its values, and the
    ''' flag only takes effect where a caller reads it.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted

        End Get
        Set(ByVal value As Boolean)
            Me.m_IsDeleted = Value
        End Set
    End Property

    ''' <summary>
    ''' Nullable lets an instance exist before it has an identifier. Test HasValue before reading
    ''' Value, because Value throws InvalidOperationException on an empty Nullable.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Text properties such as this one accept Nothing, an empty string or any length. No trimming
    ''' or length limit is applied, so any limits of whatever stores the value have to be enforced
    ''' by callers.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
        End Set
    End Property

    Public Property Desc_TX() As String
        Get
            Return m_Desc_TX
        End Get
        Set(value As String)
            m_Desc_TX = value
        End Set
    End Property

    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(value As String)
            m_Style_TX = value
        End Set
    End Property

    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(value As String)
            m_Size_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Color_ID and the Color string further down are independent fields. Setting one does not look
    ''' up or change the other, so callers that use both must keep them consistent.
    ''' </summary>
    Public Property Color_ID() As Nullable(Of Decimal)
        Get
            Return m_Color_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Color_ID = value
        End Set
    End Property

    Public Property Mfg_ID() As Nullable(Of Decimal)
        Get
            Return m_Mfg_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Mfg_ID = value
        End Set
    End Property

    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(value As String)
            m_Ref_Item_CD = value
        End Set
    End Property

    Public Property Image_Url_TX() As String
        Get
            Return m_Image_Url_TX
        End Get
        Set(value As String)
            m_Image_Url_TX = value
        End Set
    End Property

    ''' <summary>
    ''' This is a plain String, like every _YN property in this class. No value set, letter case or
    ''' length is enforced and Nothing is accepted, so comparisons such as case handling are
    ''' entirely up to the callers.
    ''' </summary>
    Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(value As String)
            m_Tax_YN = value
        End Set
    End Property

    Public Property Fract_YN() As String
        Get
            Return m_Fract_YN
        End Get
        Set(value As String)
            m_Fract_YN = value
        End Set
    End Property

    Public Property Prompt_For_Price_YN() As String
        Get
            Return m_Prompt_For_Price_YN
        End Get
        Set(value As String)
            m_Prompt_For_Price_YN = value
        End Set
    End Property

    Public Property POS_Discountable_YN() As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(value As String)
            m_POS_Discountable_YN = value
        End Set
    End Property

    Public Property Variable_Weight_YN() As String
        Get
            Return m_Variable_Weight_YN
        End Get
        Set(value As String)
            m_Variable_Weight_YN = value
        End Set
    End Property

    Public Property Food_Stamps_YN() As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(value As String)
            m_Food_Stamps_YN = value
        End Set
    End Property

    Public Property Rain_Check_YN() As String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(value As String)
            m_Rain_Check_YN = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property

    ''' <summary>
    ''' The date is stored exactly as assigned, with no DateTimeKind or time-zone conversion. The
    ''' class does not stamp it when an instance is created, so it stays empty until a caller sets
    ''' it.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get
        Set(value As Nullable(Of Date))
            m_Creat_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property

    ''' <summary>
    ''' Mod_DT and OriginalMod_DT are separate fields. Assigning Mod_DT does not copy the earlier
    ''' value into OriginalMod_DT, so any code that needs both must set each one explicitly.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get
        Set(value As Nullable(Of Date))
            m_Mod_DT = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(value As String)
            m_UPC_TX = value
        End Set
    End Property

    Public Property Color() As String
        Get
            Return m_Color
        End Get
        Set(value As String)
            m_Color = value
        End Set
    End Property

    Public Property ItemType() As String
        Get
            Return m_ItemType
        End Get
        Set(value As String)
            m_ItemType = value
        End Set
    End Property

    Public Property Start_Time_DT() As Nullable(Of Date)
        Get
            Return m_Start_Time_DT
        End Get
        Set(value As Nullable(Of Date))
            m_Start_Time_DT = value
        End Set
    End Property

    ''' <summary>
    ''' NewPrice and PriceStore are unrelated storage. Neither is derived from Reg_Price_NR, Cost or
    ''' any margin field, and the class performs no price arithmetic at all.
    ''' </summary>
    Public Property NewPrice() As Nullable(Of Decimal)
        Get
            Return m_NewPrice
        End Get
        Set(value As Nullable(Of Decimal))
            m_NewPrice = value
        End Set
    End Property

    Public Property PriceStore() As Nullable(Of Decimal)
        Get
            Return m_PriceStore
        End Get
        Set(value As Nullable(Of Decimal))
            m_PriceStore = value
        End Set
    End Property

    Public Property Custom() As String
        Get
            Return m_Custom
        End Get
        Set(value As String)
            m_Custom = value
        End Set
    End Property

    Public Property Ref_Custom_ID() As Nullable(Of Decimal)
        Get
            Return m_Ref_Custom_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Ref_Custom_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Despite its _CD suffix this is a Nullable Decimal, unlike Ref_Item_CD, which is a String.
    ''' Assigning a non-numeric code here will not compile, or will fail at conversion.
    ''' </summary>
    Public Property Ref_Unit_CD() As Nullable(Of Decimal)
        Get
            Return m_Ref_Unit_CD
        End Get
        Set(value As Nullable(Of Decimal))
            m_Ref_Unit_CD = value
        End Set
    End Property

    ''' <summary>
    ''' Unit_Name_TX is not looked up from Ref_Unit_CD. Both hold only what callers put in them.
    ''' </summary>
    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(value As String)
            m_Unit_Name_TX = value
        End Set
    End Property

    Public Property Deposit_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Deposit_Item_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Deposit_Item_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Tax1_ID through Tax6_ID are six independent slots with no packing or ordering rule. For
    ''' example, Tax1_ID can be empty while Tax3_ID has a value, so callers that scan them must
    ''' check each slot's HasValue.
    ''' </summary>
    Public Property Tax1_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax1_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Tax1_ID = value
        End Set
    End Property

    Public Property Tax2_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax2_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Tax2_ID = value
        End Set
    End Property

    Public Property Tax3_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax3_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Tax3_ID = value
        End Set
    End Property

    Public Property Tax4_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax4_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Tax4_ID = value
        End Set
    End Property

    Public Property Tax5_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax5_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Tax5_ID = value
        End Set
    End Property

    Public Property Tax6_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax6_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Tax6_ID = value
        End Set
    End Property

    Public Property VendorPartNo() As String
        Get
            Return m_VendorPartNo
        End Get
        Set(value As String)
            m_VendorPartNo = value
        End Set
    End Property

    ''' <summary>
    ''' VendorPartNo is a String and Vendor_ID a Nullable Decimal. Nothing links the part number to
    ''' the vendor inside this class.
    ''' </summary>
    Public Property Vendor_ID() As Nullable(Of Decimal)
        Get
            Return m_Vendor_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Vendor_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Quantities are stored as given: negative values, zero and Nothing are all accepted, and the
    ''' class applies no range check against Order_Qty_NR or the order minimum and maximum further
    ''' down.
    ''' </summary>
    Public Property Min_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Min_Qty_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Min_Qty_NR = value
        End Set
    End Property

    Public Property Order_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Order_Qty_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Order_Qty_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Cost_Start_Time_DT is separate from Start_Time_DT above. Setting one never fills the other.
    ''' </summary>
    Public Property Cost_Start_Time_DT() As Nullable(Of Date)
        Get
            Return m_Cost_Start_Time_DT
        End Get
        Set(value As Nullable(Of Date))
            m_Cost_Start_Time_DT = value
        End Set
    End Property

    ''' <summary>
    ''' Worked example: with Cost set to 4.00 and NewCost never assigned, NewCost returns an empty
    ''' Nullable rather than 0 or 4.00. Code computing NewCost minus Cost must handle that empty
    ''' case first, because VB arithmetic on an empty Nullable yields an empty result, not a number.
    ''' </summary>
    Public Property Cost() As Nullable(Of Decimal)
        Get
            Return m_Cost
        End Get
        Set(value As Nullable(Of Decimal))
            m_Cost = value
        End Set
    End Property

    ''' <summary>
    ''' NewCost is not compared with Cost when it is set. Assigning the same value as Cost is stored
    ''' like any other value and raises no flag.
    ''' </summary>
    Public Property NewCost() As Nullable(Of Decimal)
        Get
            Return m_NewCost
        End Get
        Set(value As Nullable(Of Decimal))
            m_NewCost = value
        End Set
    End Property

    Public Property Part_ID() As Nullable(Of Decimal)
        Get
            Return m_Part_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Part_ID = value
        End Set
    End Property

    Public Property Order_YN() As String
        Get
            Return m_Order_YN
        End Get
        Set(value As String)
            m_Order_YN = value
        End Set
    End Property

    Public Property Order_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Order_Item_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Order_Item_ID = value
        End Set
    End Property

    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Category_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Category_ID = value
        End Set
    End Property

    Public Property Sub_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Sub_Category_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Sub_Category_ID = value
        End Set
    End Property

    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_Dept_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Dept_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Mfg_Type_CD is a numeric code held as a Nullable Decimal, like Ref_Unit_CD.
    ''' </summary>
    Public Property Mfg_Type_CD() As Nullable(Of Decimal)
        Get
            Return m_Mfg_Type_CD
        End Get
        Set(value As Nullable(Of Decimal))
            m_Mfg_Type_CD = value
        End Set
    End Property

    Public Property Discontinued_YN() As String
        Get
            Return m_Discontinued_YN
        End Get
        Set(value As String)
            m_Discontinued_YN = value
        End Set
    End Property

    ''' <summary>
    ''' The scale-related fields from here through Product_Life_TX are plain storage. The class
    ''' sends nothing anywhere and acts on none of these flags.
    ''' </summary>
    Public Property TransmitToScale_YN() As String
        Get
            Return m_TransmitToScale_YN
        End Get
        Set(value As String)
            m_TransmitToScale_YN = value
        End Set
    End Property

    Public Property CalculateQtyFromPrice_YN() As String
        Get
            Return m_CalculateQtyFromPrice_YN
        End Get
        Set(value As String)
            m_CalculateQtyFromPrice_YN = value
        End Set
    End Property

    Public Property SendSpecialPrices_YN() As String
        Get
            Return m_SendSpecialPrices_YN
        End Get
        Set(value As String)
            m_SendSpecialPrices_YN = value
        End Set
    End Property

    Public Property PLU_TX() As String
        Get
            Return m_PLU_TX
        End Get
        Set(value As String)
            m_PLU_TX = value
        End Set
    End Property

    Public Property Override_Desc_YN() As String
        Get
            Return m_Override_Desc_YN
        End Get
        Set(value As String)
            m_Override_Desc_YN = value
        End Set
    End Property

    Public Property Scale_Desc_TX() As String
        Get
            Return m_Scale_Desc_TX
        End Get
        Set(value As String)
            m_Scale_Desc_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Each tare weight is independent. The class does not require the wrapped and unwrapped values
    ''' to differ or to be non-negative.
    ''' </summary>
    Public Property Wrapped_Tare_Wght_NR() As Nullable(Of Decimal)
        Get
            Return m_Wrapped_Tare_Wght_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Wrapped_Tare_Wght_NR = value
        End Set
    End Property

    Public Property Unwrapped_Tare_Wght_NR() As Nullable(Of Decimal)
        Get
            Return m_Unwrapped_Tare_Wght_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Unwrapped_Tare_Wght_NR = value
        End Set
    End Property

    Public Property Ingredients_TX() As String
        Get
            Return m_Ingredients_TX
        End Get
        Set(value As String)
            m_Ingredients_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Ingredients_ID and Ingredients_TX are not kept in sync. Setting one leaves the other as it
    ''' was.
    ''' </summary>
    Public Property Ingredients_ID() As Nullable(Of Decimal)
        Get
            Return m_Ingredients_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Ingredients_ID = value
        End Set
    End Property

    Public Property Shelf_Life_TX() As String
        Get
            Return m_Shelf_Life_TX
        End Get
        Set(value As String)
            m_Shelf_Life_TX = value
        End Set
    End Property

    Public Property Dept_Num_ID() As Nullable(Of Decimal)
        Get
            Return m_Dept_Num_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Dept_Num_ID = value
        End Set
    End Property

    Public Property Product_Life_TX() As String
        Get
            Return m_Product_Life_TX
        End Get
        Set(value As String)
            m_Product_Life_TX = value
        End Set
    End Property

    ''' <summary>
    ''' No margin arithmetic happens in this class. Target_Margin_NR, Sugg_Price_NR and
    ''' Sugg_Margin_NR contain only what a caller already computed and assigned, in whatever units
    ''' that caller used.
    ''' </summary>
    Public Property Target_Margin_NR() As Nullable(Of Decimal)
        Get
            Return m_Target_Margin_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Target_Margin_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Extra_Cost_NR and Freight_Cost_NR are not added into Cost or NewCost. Any total that
    ''' includes them has to be formed by the code that reads them.
    ''' </summary>
    Public Property Extra_Cost_NR() As Nullable(Of Decimal)
        Get
            Return m_Extra_Cost_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Extra_Cost_NR = value
        End Set
    End Property

    Public Property Freight_Cost_NR() As Nullable(Of Decimal)
        Get
            Return m_Freight_Cost_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Freight_Cost_NR = value
        End Set
    End Property

    Public Property Reg_Price_NR() As Nullable(Of Decimal)
        Get
            Return m_Reg_Price_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Reg_Price_NR = value
        End Set
    End Property

    Public Property Amnt_NR() As Nullable(Of Decimal)
        Get
            Return m_Amnt_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Amnt_NR = value
        End Set
    End Property

    ''' <summary>
    ''' The average and catalog margin-cost values are stored side by side with no rule that either
    ''' one must be set, or that one takes precedence over the other.
    ''' </summary>
    Public Property Average_Margin_Cost_NR() As Nullable(Of Decimal)
        Get
            Return m_Average_Margin_Cost_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Average_Margin_Cost_NR = value
        End Set
    End Property

    Public Property Catalog_Margin_Cost_NR() As Nullable(Of Decimal)
        Get
            Return m_Catalog_Margin_Cost_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Catalog_Margin_Cost_NR = value
        End Set
    End Property

    Public Property Inventory_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Inventory_Qty_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Inventory_Qty_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Cost_Discount_NR is not applied to Cost or NewCost. Reading Cost after setting a discount
    ''' returns the undiscounted value that was assigned.
    ''' </summary>
    Public Property Cost_Discount_NR() As Nullable(Of Decimal)
        Get
            Return m_Cost_Discount_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Cost_Discount_NR = value
        End Set
    End Property

    Public Property Sugg_Price_NR() As Nullable(Of Decimal)
        Get
            Return m_Sugg_Price_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Sugg_Price_NR = value
        End Set
    End Property

    Public Property Sugg_Margin_NR() As Nullable(Of Decimal)
        Get
            Return m_Sugg_Margin_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Sugg_Margin_NR = value
        End Set
    End Property

    Public Property Update_Base_Case_Costs_YN() As String
        Get
            Return m_Update_Base_Case_Costs_YN
        End Get
        Set(value As String)
            m_Update_Base_Case_Costs_YN = value
        End Set
    End Property

    ''' <summary>
    ''' These two _YN strings are only stored. Nothing in the class updates any cost or base-item
    ''' field when they change.
    ''' </summary>
    Public Property Auto_Update_Cost_YN() As String
        Get
            Return m_Auto_Update_Cost_YN
        End Get
        Set(value As String)
            m_Auto_Update_Cost_YN = value
        End Set
    End Property

    ''' <summary>
    ''' The base-item fields from Base_Item_ID through NewBasePrice form a separate group.
    ''' Base_Item_ID is numeric while Base_Item_No is a String, and neither is resolved from the
    ''' other.
    ''' </summary>
    Public Property Base_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Base_Item_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Base_Item_ID = value
        End Set
    End Property

    Public Property Base_Item_No() As String
        Get
            Return m_Base_Item_No
        End Get
        Set(value As String)
            m_Base_Item_No = value
        End Set
    End Property

    ''' <summary>
    ''' The property name ends in Nr rather than NR. VB code can use either spelling, but
    ''' case-sensitive name matching outside VB sees the name exactly as declared.
    ''' </summary>
    Public Property Base_Price_Nr() As Nullable(Of Decimal)
        Get
            Return m_Base_Price_Nr
        End Get
        Set(value As Nullable(Of Decimal))
            m_Base_Price_Nr = value
        End Set
    End Property

    Public Property Base_Item_Name_TX() As String
        Get
            Return m_Base_Item_Name_TX
        End Get
        Set(value As String)
            m_Base_Item_Name_TX = value
        End Set
    End Property

    Public Property Base_Target_Margin_NR() As Nullable(Of Decimal)
        Get
            Return m_Base_Target_Margin_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Base_Target_Margin_NR = value
        End Set
    End Property

    Public Property NewBasePrice() As Nullable(Of Decimal)
        Get
            Return m_NewBasePrice
        End Get
        Set(value As Nullable(Of Decimal))
            m_NewBasePrice = value
        End Set
    End Property

    ''' <summary>
    ''' A Case_Qty_NR of 0 or Nothing is stored as given. A caller that divides a case cost by this
    ''' quantity must guard against both, since a zero divisor raises DivideByZeroException.
    ''' </summary>
    Public Property Case_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Case_Qty_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Case_Qty_NR = value
        End Set
    End Property

    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Last_Price_Change_DT is not updated when NewPrice or PriceStore change. It holds only what a
    ''' caller assigns.
    ''' </summary>
    Public Property Last_Price_Change_DT() As Nullable(Of Date)
        Get
            Return m_Last_Price_Change_DT
        End Get
        Set(value As Nullable(Of Date))
            m_Last_Price_Change_DT = value
        End Set
    End Property

    Public Property Min_Max_ID() As Nullable(Of Decimal)
        Get
            Return m_Min_Max_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Min_Max_ID = value
        End Set
    End Property

    Public Property Warehouse_ID() As Nullable(Of Decimal)
        Get
            Return m_Warehouse_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Warehouse_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Order_Min_Qty_NR and Order_Max_Qty_NR are not checked against each other. For example, a
    ''' minimum of 10 and a maximum of 5 are both stored unchanged.
    ''' </summary>
    Public Property Order_Min_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Order_Min_Qty_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Order_Min_Qty_NR = value
        End Set
    End Property

    Public Property Order_Max_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Order_Max_Qty_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Order_Max_Qty_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Each location ID and its name are set independently. The name is not looked up from the ID,
    ''' so a caller changing one usually has to change the other.
    ''' </summary>
    Public Property Primary_Item_Location_ID() As Nullable(Of Decimal)
        Get
            Return m_Primary_Item_Location_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Primary_Item_Location_ID = value
        End Set
    End Property

    Public Property Primary_Item_Location_Name_Tx() As String
        Get
            Return m_Primary_Item_Location_Name_Tx
        End Get
        Set(value As String)
            m_Primary_Item_Location_Name_Tx = value
        End Set
    End Property

    Public Property Secondary_Item_Location_ID() As Nullable(Of Decimal)
        Get
            Return m_Secondary_Item_Location_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Secondary_Item_Location_ID = value
        End Set
    End Property

    Public Property Secondary_Item_Location_Name_TX() As String
        Get
            Return m_Secondary_Item_Location_Name_TX
        End Get
        Set(value As String)
            m_Secondary_Item_Location_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing stops Parent_Item_ID from equalling Item_ID or Base_Item_ID. Any rule about item
    ''' hierarchy lives in the code that uses these values.
    ''' </summary>
    Public Property Parent_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Parent_Item_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Parent_Item_ID = value
        End Set
    End Property

    ''' <summary>
    ''' OriginalMod_DT is ordinary storage. The class never copies Mod_DT into it and never compares
    ''' the two.
    ''' </summary>
    Public Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_OriginalMod_DT = value
        End Set
    End Property

    ''' <summary>
    ''' The backing fields follow, one for each data property. Each property touches exactly one
    ''' field and no field is shared, so adding a property means adding its own field here; that
    ''' field also becomes part of the serialized state.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Desc_TX As String
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Color_ID As Nullable(Of Decimal)
    Private m_Mfg_ID As Nullable(Of Decimal)
    Private m_Ref_Item_CD As String
    Private m_Image_Url_TX As String
    Private m_Tax_YN As String
    Private m_Fract_YN As String
    Private m_Prompt_For_Price_YN As String
    Private m_POS_Discountable_YN As String
    Private m_Variable_Weight_YN As String
    Private m_Food_Stamps_YN As String
    Private m_Rain_Check_YN As String
    Private m_Creat_BY As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Activ_YN As String
    Private m_UPC_TX As String
    Private m_Color As String
    Private m_ItemType As String
    Private m_Start_Time_DT As Nullable(Of Date)
    Private m_NewPrice As Nullable(Of Decimal)
    Private m_PriceStore As Nullable(Of Decimal)
    Private m_Custom As String
    Private m_Ref_Custom_ID As Nullable(Of Decimal)
    Private m_Ref_Unit_CD As Nullable(Of Decimal)
    Private m_Unit_Name_TX As String
    Private m_Deposit_Item_ID As Nullable(Of Decimal)
    Private m_Tax1_ID As Nullable(Of Decimal)
    Private m_Tax2_ID As Nullable(Of Decimal)
    Private m_Tax3_ID As Nullable(Of Decimal)
    Private m_Tax4_ID As Nullable(Of Decimal)
    Private m_Tax5_ID As Nullable(Of Decimal)
    Private m_Tax6_ID As Nullable(Of Decimal)
    Private m_VendorPartNo As String
    Private m_Vendor_ID As Nullable(Of Decimal)
    Private m_Min_Qty_NR As Nullable(Of Decimal)
    Private m_Order_Qty_NR As Nullable(Of Decimal)
    Private m_Cost_Start_Time_DT As Nullable(Of Date)
    ''' <summary>
    ''' m_Cost and m_NewCost are separate fields. Nothing here ties one to the other, so a value in
    ''' one never appears in the other unless a caller copies it.
    ''' </summary>
    Private m_Cost As Nullable(Of Decimal)
    Private m_NewCost As Nullable(Of Decimal)
    Private m_Part_ID As Nullable(Of Decimal)
    Private m_Order_YN As String
    Private m_Order_Item_ID As Nullable(Of Decimal)
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Sub_Category_ID As Nullable(Of Decimal)
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Mfg_Type_CD As Nullable(Of Decimal)
    Private m_Discontinued_YN As String
    Private m_TransmitToScale_YN As String
    Private m_CalculateQtyFromPrice_YN As String
    Private m_SendSpecialPrices_YN As String
    Private m_PLU_TX As String
    Private m_Override_Desc_YN As String
    Private m_Scale_Desc_TX As String
    Private m_Wrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_Unwrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_Ingredients_TX As String
    Private m_Ingredients_ID As Nullable(Of Decimal)
    Private m_Shelf_Life_TX As String
    Private m_Dept_Num_ID As Nullable(Of Decimal)
    Private m_Product_Life_TX As String
    Private m_Target_Margin_NR As Nullable(Of Decimal)
    Private m_Extra_Cost_NR As Nullable(Of Decimal)
    Private m_Freight_Cost_NR As Nullable(Of Decimal)
    Private m_Reg_Price_NR As Nullable(Of Decimal)
    Private m_Amnt_NR As Nullable(Of Decimal)
    Private m_Average_Margin_Cost_NR As Nullable(Of Decimal)
    Private m_Catalog_Margin_Cost_NR As Nullable(Of Decimal)
    Private m_Inventory_Qty_NR As Nullable(Of Decimal)
    Private m_Cost_Discount_NR As Nullable(Of Decimal)
    Private m_Sugg_Price_NR As Nullable(Of Decimal)
    Private m_Sugg_Margin_NR As Nullable(Of Decimal)
    Private m_Update_Base_Case_Costs_YN As String
    Private m_Auto_Update_Cost_YN As String
    Private m_Base_Item_ID As Nullable(Of Decimal)
    Private m_Base_Item_No As String
    Private m_Base_Price_Nr As Nullable(Of Decimal)
    Private m_Base_Item_Name_TX As String
    Private m_Base_Target_Margin_NR As Nullable(Of Decimal)
    Private m_NewBasePrice As Nullable(Of Decimal)
    Private m_Case_Qty_NR As Nullable(Of Decimal)
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_Last_Price_Change_DT As Nullable(Of Date)
    Private m_Min_Max_ID As Nullable(Of Decimal)
    Private m_Warehouse_ID As Nullable(Of Decimal)
    Private m_Order_Min_Qty_NR As Nullable(Of Decimal)
    Private m_Order_Max_Qty_NR As Nullable(Of Decimal)
    Private m_Primary_Item_Location_ID As Nullable(Of Decimal)
    Private m_Primary_Item_Location_Name_Tx As String
    Private m_Secondary_Item_Location_ID As Nullable(Of Decimal)
    Private m_Secondary_Item_Location_Name_TX As String
    Private m_Parent_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' m_OriginalMod_DT is written only through the OriginalMod_DT setter. It keeps its value
    ''' across serialization like every other field here.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    ''' <summary>
    ''' The four bookkeeping fields are serialized along with the data. So DtoGUID and the inserted,
    ''' changed and deleted flags travel with an instance when it is passed through runtime
    ''' serialization.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' This field changes only through the HasChanges setter. No data setter writes it.
    ''' </summary>
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean


End Class
