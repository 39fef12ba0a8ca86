''' <summary>
''' Holds one item record as a flat set of values with no behaviour of its own. Every property only
''' reads or writes its private backing field, with no validation, defaulting, events or derived
''' values. The first four members are bookkeeping: an identifier plus inserted, changed and deleted
''' flags. Nothing in the class sets them, so the code that creates, edits or removes an instance
''' must keep them current. Because of the Serializable attribute, serializers that honour it, such
''' as binary formatting, save the private fields themselves, so renaming or retyping a field
''' changes the saved shape. Nullable numbers and dates use Nothing to mean no value.
''' </summary>
<Serializable()> Public Class dtoTabletItem

#Region "DTO GENERATED"
    ''' <summary>
    ''' The class never generates this identifier. It holds whatever a caller assigns, and nothing
    ''' checks it for uniqueness across instances.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The three state flags are independent booleans that start False. The class does not tie them
    ''' together, so any combination can be set, including inserted and deleted at once. Consumers
    ''' decide how such combinations are read.
    ''' </summary>
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' Setting a data property never updates this flag. For example, assigning a new Name_TX leaves
    ''' HasChanges False until the editing code sets it explicitly.
    ''' </summary>
    Private m_HasChanges As Boolean
    ''' <summary>
    ''' Marks the record without clearing it: every data property keeps its value while this is
    ''' True.
    ''' </summary>
    Private m_IsDeleted As Boolean
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
#End Region


#Region " Public Properties "
    ''' <summary>
    ''' The item key is Decimal? so it can be Nothing. The class does not require a value, which
    ''' lets an instance exist and be filled before any key is known.
    ''' </summary>
    Private m_Item_ID As Decimal?
    Public Property Item_ID As Decimal?
        Get
            Return m_Item_ID
        End Get
        Set(value As Decimal?)
            m_Item_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Free text with no length, trimming or null checks. Nothing and an empty string are both
    ''' accepted and kept as they are.
    ''' </summary>
    Private m_Name_TX As String
    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
        End Set
    End Property

    Private m_Desc_TX As String
    Public Property Desc_TX As String
        Get
            Return m_Desc_TX
        End Get
        Set(value As String)
            m_Desc_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Numeric department reference. The Dept text property further down is a separate field, and
    ''' the same holds for Category_ID and Category and for Sub_Category_ID and Sub_Category.
    ''' Setting one member of a pair leaves the other unchanged, so a caller that updates only
    ''' Dept_ID still reads the old Dept text.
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
    ''' Style and size are stored as free text, so no fixed list of values is checked here.
    ''' </summary>
    Private m_Style_TX As String
    Public Property Style_TX As String
        Get
            Return m_Style_TX
        End Get
        Set(value As String)
            m_Style_TX = value
        End Set
    End Property

    Private m_Size_TX As String
    Public Property Size_TX As String
        Get
            Return m_Size_TX
        End Get
        Set(value As String)
            m_Size_TX = value
        End Set
    End Property

    ''' <summary>
    ''' This code is held as Decimal?, while Unit_Name_TX further down is a separate text field. No
    ''' link between the two is maintained.
    ''' </summary>
    Private m_Ref_Unit_CD As Decimal?
    Public Property Ref_Unit_CD As Decimal?
        Get
            Return m_Ref_Unit_CD
        End Get
        Set(value As Decimal?)
            m_Ref_Unit_CD = value
        End Set
    End Property

    ''' <summary>
    ''' Color_ID and the later Color text are independent fields, so filling one does not fill the
    ''' other.
    ''' </summary>
    Private m_Color_ID As Decimal?
    Public Property Color_ID As Decimal?
        Get
            Return m_Color_ID
        End Get
        Set(value As Decimal?)
            m_Color_ID = value
        End Set
    End Property

    Private m_Mfg_ID As Decimal?
    Public Property Mfg_ID As Decimal?
        Get
            Return m_Mfg_ID
        End Get
        Set(value As Decimal?)
            m_Mfg_ID = value
        End Set
    End Property

    ''' <summary>
    ''' The vendor appears here only as a name string, with no numeric vendor reference kept
    ''' alongside it.
    ''' </summary>
    Private m_Vendor_Name_TX As String
    Public Property Vendor_Name_TX As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(value As String)
            m_Vendor_Name_TX = value
        End Set
    End Property

    Private m_Ref_Item_CD As String
    Public Property Ref_Item_CD As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(value As String)
            m_Ref_Item_CD = value
        End Set
    End Property

    Private m_Image_Url_TX As String
    Public Property Image_Url_TX As String
        Get
            Return m_Image_Url_TX
        End Get
        Set(value As String)
            m_Image_Url_TX = value
        End Set
    End Property

    ''' <summary>
    ''' The _YN members, starting here, are Strings, not Booleans. The class accepts any text,
    ''' including Nothing, so code that reads them must do its own string comparison and decide how
    ''' to treat Nothing or values other than the expected ones.
    ''' </summary>
    Private m_Tax_YN As String
    Public Property Tax_YN As String
        Get
            Return m_Tax_YN
        End Get
        Set(value As String)
            m_Tax_YN = value
        End Set
    End Property

    Private m_Fract_YN As String
    Public Property Fract_YN As String
        Get
            Return m_Fract_YN
        End Get
        Set(value As String)
            m_Fract_YN = value
        End Set
    End Property

    Private m_Prompt_For_Price_YN As String
    Public Property Prompt_For_Price_YN As String
        Get
            Return m_Prompt_For_Price_YN
        End Get
        Set(value As String)
            m_Prompt_For_Price_YN = value
        End Set
    End Property

    Private m_POS_Discountable_YN As String
    Public Property POS_Discountable_YN As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(value As String)
            m_POS_Discountable_YN = value
        End Set
    End Property

    Private m_Variable_Weight_YN As String
    Public Property Variable_Weight_YN As String
        Get
            Return m_Variable_Weight_YN
        End Get
        Set(value As String)
            m_Variable_Weight_YN = value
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

    Private m_Rain_Check_YN As String
    Public Property Rain_Check_YN As String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(value As String)
            m_Rain_Check_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Audit fields are plain values. The class never stamps the creator, the modifier or the times
    ''' on its own.
    ''' </summary>
    Private m_Creat_BY As String
    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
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

    Private m_Mod_BY As String
    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property

    ''' <summary>
    ''' Date? allows Nothing. Changing other properties does not set this to the current time, so it
    ''' reflects only what the loading or editing code wrote.
    ''' </summary>
    Private m_Mod_DT As Date?
    Public Property Mod_DT As Date?
        Get
            Return m_Mod_DT
        End Get
        Set(value As Date?)
            m_Mod_DT = value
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
    ''' UPC_TX and the later UPC property are two separate fields. Nothing copies between them, so a
    ''' caller that fills UPC_TX and then reads UPC gets Nothing.
    ''' </summary>
    Private m_UPC_TX As String
    Public Property UPC_TX As String
        Get
            Return m_UPC_TX
        End Get
        Set(value As String)
            m_UPC_TX = value
        End Set
    End Property

    Private m_Color As String
    Public Property Color As String
        Get
            Return m_Color
        End Get
        Set(value As String)
            m_Color = value
        End Set
    End Property

    Private m_ItemType As String
    Public Property ItemType As String
        Get
            Return m_ItemType
        End Get
        Set(value As String)
            m_ItemType = value
        End Set
    End Property

    Private m_Dept As String
    Public Property Dept As String
        Get
            Return m_Dept
        End Get
        Set(value As String)
            m_Dept = value
        End Set
    End Property

    Private m_Category As String
    Public Property Category As String
        Get
            Return m_Category
        End Get
        Set(value As String)
            m_Category = value
        End Set
    End Property

    Private m_Sub_Category As String
    Public Property Sub_Category As String
        Get
            Return m_Sub_Category
        End Get
        Set(value As String)
            m_Sub_Category = value
        End Set
    End Property

    ''' <summary>
    ''' Reg_Price_NR and Amnt_NR are two independent amounts. Neither is computed from the other or
    ''' from any dtoTabletPrice record, and no rounding or sign check is applied.
    ''' </summary>
    Private m_Reg_Price_NR As Decimal?
    Public Property Reg_Price_NR As Decimal?
        Get
            Return m_Reg_Price_NR
        End Get
        Set(value As Decimal?)
            m_Reg_Price_NR = value
        End Set
    End Property

    Private m_Amnt_NR As Decimal?
    Public Property Amnt_NR As Decimal?
        Get
            Return m_Amnt_NR
        End Get
        Set(value As Decimal?)
            m_Amnt_NR = value
        End Set
    End Property

    ''' <summary>
    ''' No ordering between PriceChange_DT and PriceEnd_DT is enforced. An end date earlier than the
    ''' change date is stored exactly as given.
    ''' </summary>
    Private m_PriceChange_DT As Date?
    Public Property PriceChange_DT As Date?
        Get
            Return m_PriceChange_DT
        End Get
        Set(value As Date?)
            m_PriceChange_DT = value
        End Set
    End Property

    Private m_PriceEnd_DT As Date?
    Public Property PriceEnd_DT As Date?
        Get
            Return m_PriceEnd_DT
        End Get
        Set(value As Date?)
            m_PriceEnd_DT = value
        End Set
    End Property

    Private m_Mix_Name_TX As String
    Public Property Mix_Name_TX As String
        Get
            Return m_Mix_Name_TX
        End Get
        Set(value As String)
            m_Mix_Name_TX = value
        End Set
    End Property

    Private m_UPC As String
    Public Property UPC As String
        Get
            Return m_UPC
        End Get
        Set(value As String)
            m_UPC = value
        End Set
    End Property

    ''' <summary>
    ''' PLU and the later PLU_TX are independent string fields. Setting one leaves the other at its
    ''' previous value.
    ''' </summary>
    Private m_PLU As String
    Public Property PLU As String
        Get
            Return m_PLU
        End Get
        Set(value As String)
            m_PLU = value
        End Set
    End Property

    Private m_AutoSku As String
    Public Property AutoSku As String
        Get
            Return m_AutoSku
        End Get
        Set(value As String)
            m_AutoSku = value
        End Set
    End Property

    ''' <summary>
    ''' Ref_Custom_ID and the Custom text below it are kept separately, and neither is filled from
    ''' the other.
    ''' </summary>
    Private m_Ref_Custom_ID As Decimal?
    Public Property Ref_Custom_ID As Decimal?
        Get
            Return m_Ref_Custom_ID
        End Get
        Set(value As Decimal?)
            m_Ref_Custom_ID = value
        End Set
    End Property

    Private m_Custom As String
    Public Property Custom As String
        Get
            Return m_Custom
        End Get
        Set(value As String)
            m_Custom = value
        End Set
    End Property

    Private m_Unit_Name_TX As String
    Public Property Unit_Name_TX As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(value As String)
            m_Unit_Name_TX = value
        End Set
    End Property

    Private m_Mfg_Type_Name_TX As String
    Public Property Mfg_Type_Name_TX As String
        Get
            Return m_Mfg_Type_Name_TX
        End Get
        Set(value As String)
            m_Mfg_Type_Name_TX = value
        End Set
    End Property

    Private m_Mfg_Type_CD As Decimal?
    Public Property Mfg_Type_CD As Decimal?
        Get
            Return m_Mfg_Type_CD
        End Get
        Set(value As Decimal?)
            m_Mfg_Type_CD = value
        End Set
    End Property

    ''' <summary>
    ''' The deposit item is held both as a numeric reference and, further down, as
    ''' Deposit_Item_Name_TX. Only the caller keeps them consistent.
    ''' </summary>
    Private m_Deposit_Item_ID As Decimal?
    Public Property Deposit_Item_ID As Decimal?
        Get
            Return m_Deposit_Item_ID
        End Get
        Set(value As Decimal?)
            m_Deposit_Item_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Taxes use three fixed slots rather than a collection. A further tax reference would need a
    ''' new field, which would also change the serialized shape.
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

    Private m_Deposit_Item_Name_TX As String
    Public Property Deposit_Item_Name_TX As String
        Get
            Return m_Deposit_Item_Name_TX
        End Get
        Set(value As String)
            m_Deposit_Item_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Decimal? accepts fractional and negative quantities, and nothing here rejects either.
    ''' </summary>
    Private m_Inventory_Qty_NR As Decimal?
    Public Property Inventory_Qty_NR As Decimal?
        Get
            Return m_Inventory_Qty_NR
        End Get
        Set(value As Decimal?)
            m_Inventory_Qty_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Both cost figures are stored values only. No margin is computed from them or compared with
    ''' Target_Margin_NR.
    ''' </summary>
    Private m_Average_Margin_Cost_NR As Decimal?
    Public Property Average_Margin_Cost_NR As Decimal?
        Get
            Return m_Average_Margin_Cost_NR
        End Get
        Set(value As Decimal?)
            m_Average_Margin_Cost_NR = value
        End Set
    End Property

    Private m_Catalog_Margin_Cost_NR As Decimal?
    Public Property Catalog_Margin_Cost_NR As Decimal?
        Get
            Return m_Catalog_Margin_Cost_NR
        End Get
        Set(value As Decimal?)
            m_Catalog_Margin_Cost_NR = value
        End Set
    End Property

    Private m_Discontinued_YN As String
    Public Property Discontinued_YN As String
        Get
            Return m_Discontinued_YN
        End Get
        Set(value As String)
            m_Discontinued_YN = value
        End Set
    End Property

    Private m_TransmitToScale_YN As String
    Public Property TransmitToScale_YN As String
        Get
            Return m_TransmitToScale_YN
        End Get
        Set(value As String)
            m_TransmitToScale_YN = value
        End Set
    End Property

    Private m_CalculateQtyFromPrice_YN As String
    Public Property CalculateQtyFromPrice_YN As String
        Get
            Return m_CalculateQtyFromPrice_YN
        End Get
        Set(value As String)
            m_CalculateQtyFromPrice_YN = value
        End Set
    End Property

    Private m_SendSpecialPrices_YN As String
    Public Property SendSpecialPrices_YN As String
        Get
            Return m_SendSpecialPrices_YN
        End Get
        Set(value As String)
            m_SendSpecialPrices_YN = value
        End Set
    End Property

    Private m_PLU_TX As String
    Public Property PLU_TX As String
        Get
            Return m_PLU_TX
        End Get
        Set(value As String)
            m_PLU_TX = value
        End Set
    End Property

    Private m_Override_Desc_YN As String
    Public Property Override_Desc_YN As String
        Get
            Return m_Override_Desc_YN
        End Get
        Set(value As String)
            m_Override_Desc_YN = value
        End Set
    End Property

    Private m_Scale_Desc_TX As String
    Public Property Scale_Desc_TX As String
        Get
            Return m_Scale_Desc_TX
        End Get
        Set(value As String)
            m_Scale_Desc_TX = value
        End Set
    End Property

    ''' <summary>
    ''' The tare weights are bare numbers with no unit recorded in the class, so writers and readers
    ''' must agree on the unit.
    ''' </summary>
    Private m_Wrapped_Tare_Wght_NR As Decimal?
    Public Property Wrapped_Tare_Wght_NR As Decimal?
        Get
            Return m_Wrapped_Tare_Wght_NR
        End Get
        Set(value As Decimal?)
            m_Wrapped_Tare_Wght_NR = value
        End Set
    End Property

    Private m_Unwrapped_Tare_Wght_NR As Decimal?
    Public Property Unwrapped_Tare_Wght_NR As Decimal?
        Get
            Return m_Unwrapped_Tare_Wght_NR
        End Get
        Set(value As Decimal?)
            m_Unwrapped_Tare_Wght_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Ingredients_TX and Ingredients_ID are separate fields, and so is Store_Ingredients_TX
    ''' further down. None is derived from another.
    ''' </summary>
    Private m_Ingredients_TX As String
    Public Property Ingredients_TX As String
        Get
            Return m_Ingredients_TX
        End Get
        Set(value As String)
            m_Ingredients_TX = value
        End Set
    End Property

    Private m_Ingredients_ID As Decimal?
    Public Property Ingredients_ID As Decimal?
        Get
            Return m_Ingredients_ID
        End Get
        Set(value As Decimal?)
            m_Ingredients_ID = value
        End Set
    End Property

    Private m_Shelf_Life_TX As String
    Public Property Shelf_Life_TX As String
        Get
            Return m_Shelf_Life_TX
        End Get
        Set(value As String)
            m_Shelf_Life_TX = value
        End Set
    End Property

    Private m_Product_Life_TX As String
    Public Property Product_Life_TX As String
        Get
            Return m_Product_Life_TX
        End Get
        Set(value As String)
            m_Product_Life_TX = value
        End Set
    End Property

    ''' <summary>
    ''' This second numeric department value is separate from Dept_ID, and the two are not
    ''' cross-checked.
    ''' </summary>
    Private m_Dept_Num_ID As Decimal?
    Public Property Dept_Num_ID As Decimal?
        Get
            Return m_Dept_Num_ID
        End Get
        Set(value As Decimal?)
            m_Dept_Num_ID = value
        End Set
    End Property

    ''' <summary>
    ''' A stored target only. Nothing in the class compares it with the margin cost fields.
    ''' </summary>
    Private m_Target_Margin_NR As Decimal?
    Public Property Target_Margin_NR As Decimal?
        Get
            Return m_Target_Margin_NR
        End Get
        Set(value As Decimal?)
            m_Target_Margin_NR = value
        End Set
    End Property

    Private m_Store_Ingredients_TX As String
    Public Property Store_Ingredients_TX As String
        Get
            Return m_Store_Ingredients_TX
        End Get
        Set(value As String)
            m_Store_Ingredients_TX = value
        End Set
    End Property

    Private m_Store_Name_TX As String
    Public Property Store_Name_TX As String
        Get
            Return m_Store_Name_TX
        End Get
        Set(value As String)
            m_Store_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' This is a stored flag only. The class never checks it when Name_TX is assigned, so any rule
    ''' against overwriting must live in the code that writes the name. The same applies to the
    ''' ingredients flag below.
    ''' </summary>
    Private m_No_Name_Overwrite_YN As String
    Public Property No_Name_Overwrite_YN As String
        Get
            Return m_No_Name_Overwrite_YN
        End Get
        Set(value As String)
            m_No_Name_Overwrite_YN = value
        End Set
    End Property

    Private m_No_Ingredients_Overwrite_YN As String
    Public Property No_Ingredients_Overwrite_YN As String
        Get
            Return m_No_Ingredients_Overwrite_YN
        End Get
        Set(value As String)
            m_No_Ingredients_Overwrite_YN = value
        End Set
    End Property

    Private m_Label_Format_TX As String
    Public Property Label_Format_TX As String
        Get
            Return m_Label_Format_TX
        End Get
        Set(value As String)
            m_Label_Format_TX = value
        End Set
    End Property

    Private m_Force_Tare_YN As String
    Public Property Force_Tare_YN As String
        Get
            Return m_Force_Tare_YN
        End Get
        Set(value As String)
            m_Force_Tare_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Product group is free text rather than a reference number, unlike the department and
    ''' category IDs.
    ''' </summary>
    Private m_Product_Group_TX As String
    Public Property Product_Group_TX As String
        Get
            Return m_Product_Group_TX
        End Get
        Set(value As String)
            m_Product_Group_TX = value
        End Set
    End Property

    Private m_Update_Base_Case_Costs_YN As String
    Public Property Update_Base_Case_Costs_YN As String
        Get
            Return m_Update_Base_Case_Costs_YN
        End Get
        Set(value As String)
            m_Update_Base_Case_Costs_YN = value
        End Set
    End Property

    Private m_Auto_Update_Cost_YN As String
    Public Property Auto_Update_Cost_YN As String
        Get
            Return m_Auto_Update_Cost_YN
        End Get
        Set(value As String)
            m_Auto_Update_Cost_YN = value
        End Set
    End Property

    Private m_Web_Item_YN As String
    Public Property Web_Item_YN As String
        Get
            Return m_Web_Item_YN
        End Get
        Set(value As String)
            m_Web_Item_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Numeric web category reference. No text form of it is kept in this class.
    ''' </summary>
    Private m_Ref_Web_Category_ID As Decimal?
    Public Property Ref_Web_Category_ID As Decimal?
        Get
            Return m_Ref_Web_Category_ID
        End Get
        Set(value As Decimal?)
            m_Ref_Web_Category_ID = value
        End Set
    End Property

    Private m_Prompt_For_Description_YN As String
    Public Property Prompt_For_Description_YN As String
        Get
            Return m_Prompt_For_Description_YN
        End Get
        Set(value As String)
            m_Prompt_For_Description_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Held separately from Mod_DT. Nothing copies Mod_DT into it, so code that loads an item must
    ''' fill both if it later compares them.
    ''' </summary>
    Private m_OriginalMod_DT As Date?
    Public Property OriginalMod_DT As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Date?)
            m_OriginalMod_DT = value
        End Set
    End Property

#End Region


End Class
