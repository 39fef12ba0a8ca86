Option Strict Off


''' <summary>
''' The auto-updatable Data Transfer Object for records which map to the V_Item_PriceCheck view in the TSQL database.
''' The basic table or view definitions are defined in the database schema file
''' "$\database\BaseDatabaseSchema.sql"
''' </summary>
<System.Serializable()> _
Public Class dtoV_ItemPriceCheck

#Region " Data Structure "


    ''' <summary>
    ''' Serializable writes these private fields by name, so renaming or retyping any of them breaks
    ''' reading data serialized earlier. Decimal? and DateTime? keep a database NULL apart from 0 or
    ''' a real date.
    ''' </summary>
    Private m_Item_ID As Decimal?
    ''' <summary>
    ''' String fields start as Nothing because the class declares no constructor and VB supplies a
    ''' parameterless one that sets no field. An Is Nothing check tells an unset field from an empty
    ''' string. VB's = operator treats Nothing and "" as equal, so that comparison cannot tell them
    ''' apart.
    ''' </summary>
    Private m_Name_TX As String
    Private m_Desc_TX As String
    ''' <summary>
    ''' IDs are Decimal?, so comparing one with an Integer widens the Integer. Dept_ID = 4 is True
    ''' when the field holds 4D. It is Nothing when the field holds Nothing, and an If statement
    ''' treats that Nothing as False.
    ''' </summary>
    Private m_Dept_ID As Decimal?
    Private m_Category_ID As Decimal?
    Private m_Sub_Category_ID As Decimal?
    Private m_Style_TX As String
    Private m_Size_TX As String
    ''' <summary>
    ''' Ref_Unit_CD is a numeric code held apart from Unit_Name_TX. Nothing here looks one up from
    ''' the other, so after a caller sets only one of them, the pair can disagree.
    ''' </summary>
    Private m_Ref_Unit_CD As Decimal?
    Private m_Color_ID As Decimal?
    Private m_Mfg_ID As Decimal?
    Private m_Vendor_Name_TX As String
    Private m_Ref_Item_CD As String
    Private m_Image_Url_TX As String
    ''' <summary>
    ''' Every _YN member here is a String, not Boolean. Values are never validated, so case, blanks
    ''' and Nothing pass through.
    ''' </summary>
    Private m_Tax_YN As String
    ''' <summary>
    ''' VB's = treats Nothing as "", so a test such as Fract_YN = "" is True both for an empty
    ''' string and for a field never assigned. Telling those two apart needs Is Nothing.
    ''' </summary>
    Private m_Fract_YN As String
    Private m_Prompt_For_Price_YN As String
    Private m_POS_Discountable_YN As String
    Private m_Variable_Weight_YN As String
    Private m_Food_Stamps_YN As String
    Private m_Rain_Check_YN As String
    Private m_Creat_BY As String
    ''' <summary>
    ''' The DateTime? is kept with whatever time of day and Kind the caller passed. No rounding to a
    ''' date and no conversion between local and UTC time happens here.
    ''' </summary>
    Private m_Creat_DT As DateTime?
    Private m_Mod_BY As String
    ''' <summary>
    ''' Mod_BY and Mod_DT are set separately. Assigning a new Mod_DT leaves Mod_BY holding whatever
    ''' user name it had before.
    ''' </summary>
    Private m_Mod_DT As DateTime?
    Private m_Activ_YN As String
    ''' <summary>
    ''' UPC_TX and UPC, and likewise PLU and PLU_TX, are separate fields. Setting one never updates
    ''' the other, so each is filled independently.
    ''' </summary>
    Private m_UPC_TX As String
    Private m_Color As String
    ''' <summary>
    ''' Dept, Category, Sub_Category and Color are text held alongside their ID fields. Changing
    ''' Dept_ID does not change Dept.
    ''' </summary>
    Private m_ItemType As String
    Private m_Dept As String
    Private m_Category As String
    Private m_Sub_Category As String
    ''' <summary>
    ''' Reg_Price_NR and Amnt_NR are stored side by side. This class neither chooses between them
    ''' nor compares them, and either can be Nothing.
    ''' </summary>
    Private m_Reg_Price_NR As Decimal?
    ''' <summary>
    ''' Comparing the two prices, Amnt_NR &lt; Reg_Price_NR gives True for 1.99 and 2.49. It gives
    ''' Nothing when either side is Nothing, and an If statement treats that as False.
    ''' </summary>
    Private m_Amnt_NR As Decimal?
    ''' <summary>
    ''' No check ties PriceEnd_DT to PriceChange_DT. An end date earlier than the change date, or a
    ''' Nothing in either, is stored unchanged.
    ''' </summary>
    Private m_PriceChange_DT As DateTime?
    Private m_PriceEnd_DT As DateTime?
    Private m_Mix_Name_TX As String
    Private m_UPC As String
    Private m_PLU As String
    Private m_AutoSku As String
    Private m_Ref_Custom_ID As Decimal?
    Private m_Custom As String
    Private m_Unit_Name_TX As String
    Private m_Mfg_Type_Name_TX As String
    ''' <summary>
    ''' Mfg_ID, Mfg_Type_CD and Mfg_Type_Name_TX are three separate fields. None of them is derived
    ''' from another here, so each must be filled on its own.
    ''' </summary>
    Private m_Mfg_Type_CD As Decimal?
    ''' <summary>
    ''' Deposit_Item_ID and Deposit_Item_Name_TX are independent. A new ID leaves the old name in
    ''' place unless the caller also sets it.
    ''' </summary>
    Private m_Deposit_Item_ID As Decimal?
    ''' <summary>
    ''' Tax1_ID, Tax2_ID and Tax3_ID can each be Nothing, with no rule on order or duplicates.
    ''' Tax2_ID may hold a value while Tax1_ID is Nothing.
    ''' </summary>
    Private m_Tax1_ID As Decimal?
    ''' <summary>
    ''' Counting assigned taxes means testing HasValue on each of the three fields. With Tax1_ID =
    ''' Nothing, Tax2_ID = 3 and Tax3_ID = 3, that count is 2, although only one distinct ID is
    ''' present.
    ''' </summary>
    Private m_Tax2_ID As Decimal?
    Private m_Tax3_ID As Decimal?
    Private m_Deposit_Item_Name_TX As String
    ''' <summary>
    ''' In VB arithmetic, a Nothing quantity or cost gives Nothing, not zero. With Inventory_Qty_NR
    ''' = Nothing, Inventory_Qty_NR * Average_Margin_Cost_NR is Nothing.
    ''' </summary>
    Private m_Inventory_Qty_NR As Decimal?
    Private m_Average_Margin_Cost_NR As Decimal?
    ''' <summary>
    ''' Reading a cost with .Value throws InvalidOperationException when the field is Nothing.
    ''' GetValueOrDefault() instead returns 0, so a missing cost looks the same as a cost of zero.
    ''' </summary>
    Private m_Catalog_Margin_Cost_NR As Decimal?
    ''' <summary>
    ''' The flag fields from here through Prompt_For_Description_YN follow the same String rule.
    ''' This class never maps them to Boolean, so each reader decides which spellings count as yes.
    ''' </summary>
    Private m_Discontinued_YN As String
    Private m_TransmitToScale_YN As String
    Private m_CalculateQtyFromPrice_YN As String
    Private m_SendSpecialPrices_YN As String
    Private m_PLU_TX As String
    Private m_Override_Desc_YN As String
    Private m_Scale_Desc_TX As String
    ''' <summary>
    ''' The tare weights are stored as given, with no unit conversion or sign check here.
    ''' </summary>
    Private m_Wrapped_Tare_Wght_NR As Decimal?
    ''' <summary>
    ''' Force_Tare_YN does not pick between the wrapped and unwrapped tare here. A caller reads both
    ''' fields and chooses for itself.
    ''' </summary>
    Private m_Unwrapped_Tare_Wght_NR As Decimal?
    ''' <summary>
    ''' Ingredients_TX, Ingredients_ID and Store_Ingredients_TX are held separately, and this class
    ''' does not keep them consistent.
    ''' </summary>
    Private m_Ingredients_TX As String
    Private m_Ingredients_ID As Decimal?
    ''' <summary>
    ''' Shelf_Life_TX and Product_Life_TX are text, not numbers. Any arithmetic on them needs the
    ''' caller to parse them first, and parsing fails on a blank or Nothing value.
    ''' </summary>
    Private m_Shelf_Life_TX As String
    Private m_Product_Life_TX As String
    ''' <summary>
    ''' Dept_Num_ID is a separate field from Dept_ID. Setting either one leaves the other unchanged.
    ''' </summary>
    Private m_Dept_Num_ID As Decimal?
    ''' <summary>
    ''' Target_Margin_NR is not range-checked or scaled in this class.
    ''' </summary>
    Private m_Target_Margin_NR As Decimal?
    Private m_Store_Ingredients_TX As String
    Private m_Store_Name_TX As String
    ''' <summary>
    ''' The Name_TX setter never reads this flag. Assigning Name_TX therefore succeeds whatever
    ''' No_Name_Overwrite_YN holds, and honouring the flag is left to the caller.
    ''' </summary>
    Private m_No_Name_Overwrite_YN As String
    ''' <summary>
    ''' In the same way, the Ingredients_TX setter ignores this flag and stores the new text
    ''' regardless.
    ''' </summary>
    Private m_No_Ingredients_Overwrite_YN As String
    Private m_Label_Format_TX As String
    Private m_Force_Tare_YN As String
    Private m_Product_Group_TX As String
    Private m_Update_Base_Case_Costs_YN As String
    Private m_Auto_Update_Cost_YN As String
    Private m_Web_Item_YN As String
    ''' <summary>
    ''' Ref_Web_Category_ID may hold an ID while Web_Item_YN holds any value, because neither setter
    ''' reads the other.
    ''' </summary>
    Private m_Ref_Web_Category_ID As Decimal?
    Private m_Prompt_For_Description_YN As String
    ''' <summary>
    ''' Store_ID, Store_Name_TX and Store_Ingredients_TX are independent. Changing Store_ID keeps
    ''' the previous store's name and ingredients text.
    ''' </summary>
    Private m_Store_ID As Decimal?
    ''' <summary>
    ''' OriginalMod_DT is held apart from Mod_DT. Nothing in this class copies one into the other,
    ''' so setting Mod_DT leaves OriginalMod_DT unchanged.
    ''' </summary>
    Private m_OriginalMod_DT As DateTime?

#End Region

#Region " Tracking "

    ''' <summary>
    ''' All four tracking members start at their defaults. No data setter marks HasChanges, and
    ''' DtoGUID stays unassigned until a caller sets it.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The tracking fields are fields too, so serialization under Serializable writes them together
    ''' with the data. A copy read back keeps the IsInserted, HasChanges and IsDeleted values it had
    ''' when written.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' Two instances that were never given a DtoGUID hold the same default Guid. The GUID can tell
    ''' DTOs apart only after callers assign distinct values.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted are independent. This class lets any combination be
    ''' True at once.
    ''' </summary>
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' No data setter marks this flag. A caller that edits properties must set HasChanges = True
    ''' itself, or any code reading the flag sees the object as unchanged.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Setting IsDeleted clears no data field, so a DTO marked deleted still returns its last
    ''' stored values from every property.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Setters below store the value as passed, with no validation or change tracking.
    ''' </summary>
    Public Property Item_ID() As Decimal?
        Get
            ' Decimal? is a value type, so the getter hands back a copy. A caller cannot change
            ' the stored ID through the returned value.
            Return m_Item_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Item_ID = value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' The setter stores the string reference. Strings are immutable, so nothing the caller
            ' does afterwards can change the stored name.
            m_Name_TX = value
        End Set
    End Property

    Public Property Desc_TX() As String
        Get
            Return m_Desc_TX
        End Get
        Set(ByVal value As String)
            m_Desc_TX = value
        End Set
    End Property

    Public Property Dept_ID() As Decimal?
        Get
            Return m_Dept_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Dept_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Setting Category_ID leaves Category and Sub_Category_ID as they were. A caller that moves an
    ''' item to another category updates those fields too.
    ''' </summary>
    Public Property Category_ID() As Decimal?
        Get
            Return m_Category_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Category_ID = value
        End Set
    End Property

    Public Property Sub_Category_ID() As Decimal?
        Get
            Return m_Sub_Category_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Sub_Category_ID = value
        End Set
    End Property

    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal value As String)
            m_Style_TX = value
        End Set
    End Property

    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal value As String)
            m_Size_TX = value
        End Set
    End Property

    Public Property Ref_Unit_CD() As Decimal?
        Get
            Return m_Ref_Unit_CD
        End Get
        Set(ByVal value As Decimal?)
            m_Ref_Unit_CD = value
        End Set
    End Property

    Public Property Color_ID() As Decimal?
        Get
            Return m_Color_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Color_ID = value
        End Set
    End Property

    Public Property Mfg_ID() As Decimal?
        Get
            Return m_Mfg_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Mfg_ID = value
        End Set
    End Property

    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            m_Vendor_Name_TX = value
        End Set
    End Property

    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Item_CD = value
        End Set
    End Property

    Public Property Image_Url_TX() As String
        Get
            Return m_Image_Url_TX
        End Get
        Set(ByVal value As String)
            m_Image_Url_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Tax_YN is stored apart from Tax1_ID through Tax3_ID. A value of "N" alongside a non-Nothing
    ''' Tax1_ID is kept exactly as given.
    ''' </summary>
    Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal value As String)
            m_Tax_YN = value
        End Set
    End Property

    Public Property Fract_YN() As String
        Get
            Return m_Fract_YN
        End Get
        Set(ByVal value As String)
            m_Fract_YN = value
        End Set
    End Property

    Public Property Prompt_For_Price_YN() As String
        Get
            Return m_Prompt_For_Price_YN
        End Get
        Set(ByVal value As String)
            m_Prompt_For_Price_YN = value
        End Set
    End Property

    Public Property POS_Discountable_YN() As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(ByVal value As String)
            m_POS_Discountable_YN = value
        End Set
    End Property

    Public Property Variable_Weight_YN() As String
        Get
            Return m_Variable_Weight_YN
        End Get
        Set(ByVal value As String)
            m_Variable_Weight_YN = value
        End Set
    End Property

    Public Property Food_Stamps_YN() As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(ByVal value As String)
            m_Food_Stamps_YN = value
        End Set
    End Property

    Public Property Rain_Check_YN() As String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(ByVal value As String)
            m_Rain_Check_YN = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property

    ''' <summary>
    ''' Creat_BY and Creat_DT have public setters like every other field. They can be reassigned at
    ''' any time after creation, so nothing makes them write-once.
    ''' </summary>
    Public Property Creat_DT() As DateTime?
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Creat_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property

    Public Property Mod_DT() As DateTime?
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Mod_DT = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal value As String)
            m_UPC_TX = value
        End Set
    End Property

    Public Property Color() As String
        Get
            Return m_Color
        End Get
        Set(ByVal value As String)
            m_Color = value
        End Set
    End Property

    Public Property ItemType() As String
        Get
            Return m_ItemType
        End Get
        Set(ByVal value As String)
            m_ItemType = value
        End Set
    End Property

    Public Property Dept() As String
        Get
            Return m_Dept
        End Get
        Set(ByVal value As String)
            m_Dept = value
        End Set
    End Property

    Public Property Category() As String
        Get
            Return m_Category
        End Get
        Set(ByVal value As String)
            m_Category = value
        End Set
    End Property

    Public Property Sub_Category() As String
        Get
            Return m_Sub_Category
        End Get
        Set(ByVal value As String)
            m_Sub_Category = value
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts zero or negative prices. Assigning -1.00 stores -1.00, and Reg_Price_NR
    ''' returns that value unchanged.
    ''' </summary>
    Public Property Reg_Price_NR() As Decimal?
        Get
            Return m_Reg_Price_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Reg_Price_NR = value
        End Set
    End Property

    Public Property Amnt_NR() As Decimal?
        Get
            Return m_Amnt_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Amnt_NR = value
        End Set
    End Property

    Public Property PriceChange_DT() As DateTime?
        Get
            Return m_PriceChange_DT
        End Get
        Set(ByVal value As DateTime?)
            m_PriceChange_DT = value
        End Set
    End Property

    ''' <summary>
    ''' A test such as Date.Today &gt; PriceEnd_DT gives Nothing when PriceEnd_DT is Nothing. An If
    ''' statement treats that Nothing as False, so an open-ended price never counts as expired under
    ''' that test.
    ''' </summary>
    Public Property PriceEnd_DT() As DateTime?
        Get
            Return m_PriceEnd_DT
        End Get
        Set(ByVal value As DateTime?)
            m_PriceEnd_DT = value
        End Set
    End Property

    Public Property Mix_Name_TX() As String
        Get
            Return m_Mix_Name_TX
        End Get
        Set(ByVal value As String)
            m_Mix_Name_TX = value
        End Set
    End Property

    Public Property UPC() As String
        Get
            Return m_UPC
        End Get
        Set(ByVal value As String)
            m_UPC = value
        End Set
    End Property

    Public Property PLU() As String
        Get
            Return m_PLU
        End Get
        Set(ByVal value As String)
            m_PLU = value
        End Set
    End Property

    Public Property AutoSku() As String
        Get
            Return m_AutoSku
        End Get
        Set(ByVal value As String)
            m_AutoSku = value
        End Set
    End Property

    Public Property Ref_Custom_ID() As Decimal?
        Get
            Return m_Ref_Custom_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Ref_Custom_ID = value
        End Set
    End Property

    Public Property Custom() As String
        Get
            Return m_Custom
        End Get
        Set(ByVal value As String)
            m_Custom = value
        End Set
    End Property

    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(ByVal value As String)
            m_Unit_Name_TX = value
        End Set
    End Property

    Public Property Mfg_Type_Name_TX() As String
        Get
            Return m_Mfg_Type_Name_TX
        End Get
        Set(ByVal value As String)
            m_Mfg_Type_Name_TX = value
        End Set
    End Property

    Public Property Mfg_Type_CD() As Decimal?
        Get
            Return m_Mfg_Type_CD
        End Get
        Set(ByVal value As Decimal?)
            m_Mfg_Type_CD = value
        End Set
    End Property

    Public Property Deposit_Item_ID() As Decimal?
        Get
            Return m_Deposit_Item_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Deposit_Item_ID = value
        End Set
    End Property

    Public Property Tax1_ID() As Decimal?
        Get
            Return m_Tax1_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Tax1_ID = value
        End Set
    End Property

    Public Property Tax2_ID() As Decimal?
        Get
            Return m_Tax2_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Tax2_ID = value
        End Set
    End Property

    Public Property Tax3_ID() As Decimal?
        Get
            Return m_Tax3_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Tax3_ID = value
        End Set
    End Property

    Public Property Deposit_Item_Name_TX() As String
        Get
            Return m_Deposit_Item_Name_TX
        End Get
        Set(ByVal value As String)
            m_Deposit_Item_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts negative and fractional quantities. Assigning -2.5 is stored and read
    ''' back as -2.5.
    ''' </summary>
    Public Property Inventory_Qty_NR() As Decimal?
        Get
            Return m_Inventory_Qty_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Inventory_Qty_NR = value
        End Set
    End Property

    Public Property Average_Margin_Cost_NR() As Decimal?
        Get
            Return m_Average_Margin_Cost_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Average_Margin_Cost_NR = value
        End Set
    End Property

    Public Property Catalog_Margin_Cost_NR() As Decimal?
        Get
            Return m_Catalog_Margin_Cost_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Catalog_Margin_Cost_NR = value
        End Set
    End Property

    Public Property Discontinued_YN() As String
        Get
            Return m_Discontinued_YN
        End Get
        Set(ByVal value As String)
            m_Discontinued_YN = value
        End Set
    End Property

    Public Property TransmitToScale_YN() As String
        Get
            Return m_TransmitToScale_YN
        End Get
        Set(ByVal value As String)
            m_TransmitToScale_YN = value
        End Set
    End Property

    Public Property CalculateQtyFromPrice_YN() As String
        Get
            Return m_CalculateQtyFromPrice_YN
        End Get
        Set(ByVal value As String)
            m_CalculateQtyFromPrice_YN = value
        End Set
    End Property

    Public Property SendSpecialPrices_YN() As String
        Get
            Return m_SendSpecialPrices_YN
        End Get
        Set(ByVal value As String)
            m_SendSpecialPrices_YN = value
        End Set
    End Property

    Public Property PLU_TX() As String
        Get
            Return m_PLU_TX
        End Get
        Set(ByVal value As String)
            m_PLU_TX = value
        End Set
    End Property

    Public Property Override_Desc_YN() As String
        Get
            Return m_Override_Desc_YN
        End Get
        Set(ByVal value As String)
            m_Override_Desc_YN = value
        End Set
    End Property

    Public Property Scale_Desc_TX() As String
        Get
            Return m_Scale_Desc_TX
        End Get
        Set(ByVal value As String)
            m_Scale_Desc_TX = value
        End Set
    End Property

    Public Property Wrapped_Tare_Wght_NR() As Decimal?
        Get
            Return m_Wrapped_Tare_Wght_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Wrapped_Tare_Wght_NR = value
        End Set
    End Property

    Public Property Unwrapped_Tare_Wght_NR() As Decimal?
        Get
            Return m_Unwrapped_Tare_Wght_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Unwrapped_Tare_Wght_NR = value
        End Set
    End Property

    Public Property Ingredients_TX() As String
        Get
            Return m_Ingredients_TX
        End Get
        Set(ByVal value As String)
            m_Ingredients_TX = value
        End Set
    End Property

    Public Property Ingredients_ID() As Decimal?
        Get
            Return m_Ingredients_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Ingredients_ID = value
        End Set
    End Property

    Public Property Shelf_Life_TX() As String
        Get
            Return m_Shelf_Life_TX
        End Get
        Set(ByVal value As String)
            m_Shelf_Life_TX = value
        End Set
    End Property

    Public Property Product_Life_TX() As String
        Get
            Return m_Product_Life_TX
        End Get
        Set(ByVal value As String)
            m_Product_Life_TX = value
        End Set
    End Property

    Public Property Dept_Num_ID() As Decimal?
        Get
            Return m_Dept_Num_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Dept_Num_ID = value
        End Set
    End Property

    Public Property Target_Margin_NR() As Decimal?
        Get
            Return m_Target_Margin_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Target_Margin_NR = value
        End Set
    End Property

    Public Property Store_Ingredients_TX() As String
        Get
            Return m_Store_Ingredients_TX
        End Get
        Set(ByVal value As String)
            m_Store_Ingredients_TX = value
        End Set
    End Property

    Public Property Store_Name_TX() As String
        Get
            Return m_Store_Name_TX
        End Get
        Set(ByVal value As String)
            m_Store_Name_TX = value
        End Set
    End Property

    Public Property No_Name_Overwrite_YN() As String
        Get
            Return m_No_Name_Overwrite_YN
        End Get
        Set(ByVal value As String)
            m_No_Name_Overwrite_YN = value
        End Set
    End Property

    Public Property No_Ingredients_Overwrite_YN() As String
        Get
            Return m_No_Ingredients_Overwrite_YN
        End Get
        Set(ByVal value As String)
            m_No_Ingredients_Overwrite_YN = value
        End Set
    End Property

    Public Property Label_Format_TX() As String
        Get
            Return m_Label_Format_TX
        End Get
        Set(ByVal value As String)
            m_Label_Format_TX = value
        End Set
    End Property

    Public Property Force_Tare_YN() As String
        Get
            Return m_Force_Tare_YN
        End Get
        Set(ByVal value As String)
            m_Force_Tare_YN = value
        End Set
    End Property

    Public Property Product_Group_TX() As String
        Get
            Return m_Product_Group_TX
        End Get
        Set(ByVal value As String)
            m_Product_Group_TX = value
        End Set
    End Property

    Public Property Update_Base_Case_Costs_YN() As String
        Get
            Return m_Update_Base_Case_Costs_YN
        End Get
        Set(ByVal value As String)
            m_Update_Base_Case_Costs_YN = value
        End Set
    End Property

    Public Property Auto_Update_Cost_YN() As String
        Get
            Return m_Auto_Update_Cost_YN
        End Get
        Set(ByVal value As String)
            m_Auto_Update_Cost_YN = value
        End Set
    End Property

    Public Property Web_Item_YN() As String
        Get
            Return m_Web_Item_YN
        End Get
        Set(ByVal value As String)
            m_Web_Item_YN = value
        End Set
    End Property

    Public Property Ref_Web_Category_ID() As Decimal?
        Get
            Return m_Ref_Web_Category_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Ref_Web_Category_ID = value
        End Set
    End Property

    Public Property Prompt_For_Description_YN() As String
        Get
            Return m_Prompt_For_Description_YN
        End Get
        Set(ByVal value As String)
            m_Prompt_For_Description_YN = value
        End Set
    End Property

    Public Property Store_ID() As Decimal?
        Get
            Return m_Store_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Store_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Assigning OriginalMod_DT does not touch Mod_DT or HasChanges.
    ''' </summary>
    Public Property OriginalMod_DT() As DateTime?
        Get
            ' Mod_DT <> OriginalMod_DT gives Nothing when either date is Nothing, and an If
            ' statement treats that as False. A missing original date therefore reads as "not
            ' different" unless the caller checks HasValue first.
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As DateTime?)
            ' The setter accepts Nothing, which clears any earlier value. Mod_DT and the tracking
            ' flags are left as they were.
            m_OriginalMod_DT = value
        End Set
    End Property

#End Region

End Class
