' Carries one item record and its related child rows between layers as a plain serializable
' container. Every member is a private field behind a property. The getter returns the field and
' the setter overwrites it, with no validation, conversion, defaulting or cross-field logic.
' Twelve array properties hold child rows, four members hold per-instance tracking state, and the
' rest hold scalar values as Nullable numbers, Nullable dates or Strings. No setter touches any
' other member, so whichever caller fills or edits an instance must keep paired fields and
' tracking flags consistent.
Imports GalriVik

''' <summary>
''' The attribute lets runtime formatters such as BinaryFormatter write every private field, arrays
''' included. Serializing an instance succeeds only if each element type stored in the arrays is
''' also serializable. Renaming or retyping a private field changes the stored shape, so data
''' serialized before the change may no longer read back.
''' </summary>
<Serializable()>
Public Class dtoV_Item
    ''' <summary>
    ''' Child arrays start as Nothing rather than empty. Code that loops over any of them must test
    ''' for Nothing first, or a For Each throws NullReferenceException.
    ''' </summary>
    Private m_UPCs As dtoUPC()
    ''' <summary>
    ''' RegPrices, StoreSpecificRegPrices and Prices share the element type dtoPrice but are stored
    ''' separately. Adding an entry to one does not add it to another, and the class never prefers
    ''' one of them or the scalar Reg_Price_NR.
    ''' </summary>
    Private m_RegPrices As dtoPrice()
    Private m_StoreSpecificRegPrices As dtoPrice()
    Private m_Prices As dtoPrice()
    ''' <summary>
    ''' Backs the plural VendorPartNos property despite its singular name, so renaming requires
    ''' editing both the field and the accessor bodies below.
    ''' </summary>
    Private m_VendorPartNo As dtoV_VendorPartNo()
    Private m_Kits As dtoKit()
    ''' <summary>
    ''' Kits and BaseKits are distinct arrays of the same type with no link between them. Which one
    ''' a caller writes decides which set later readers see.
    ''' </summary>
    Private m_BaseKits As dtoKit()
    Private m_Inventorys As dtoV_Inventory()
    Private m_ItemLocations As dtoItemLocation()
    Private m_NutritionFacts As dtoV_NutritionFact()
    Private m_ItemImages As dtoItemImage()
    Private m_ItemOptions As dtoItemOption()
    ''' <summary>
    ''' The getter hands out the stored array reference itself, not a copy. For example, after a =
    ''' dto.UPCs and a(0) = x, dto.UPCs(0) is x as well. Assigning a new array only replaces the
    ''' reference: after dto.UPCs = Nothing, a still holds the old elements.
    ''' </summary>
    Public Property UPCs() As dtoUPC()
        Get
            Return m_UPCs
        End Get
        Set(ByVal value As dtoUPC())
            m_UPCs = value
        End Set
    End Property
    ''' <summary>
    ''' Setting this array does not update Reg_Price_NR or Amnt_NR, which have their own setters. A
    ''' caller that changes one form must change the others if all of them are read later.
    ''' </summary>
    Public Property RegPrices() As dtoPrice()
        Get
            Return m_RegPrices
        End Get
        Set(ByVal value As dtoPrice())
            m_RegPrices = value
        End Set
    End Property
    Public Property StoreSpecificRegPrices() As dtoPrice()
        Get
            Return m_StoreSpecificRegPrices
        End Get
        Set(ByVal value As dtoPrice())
            m_StoreSpecificRegPrices = value
        End Set
    End Property
    Public Property Prices() As dtoPrice()
        Get
            Return m_Prices
        End Get
        Set(ByVal value As dtoPrice())
            m_Prices = value
        End Set
    End Property
    Public Property VendorPartNos() As dtoV_VendorPartNo()
        Get
            Return m_VendorPartNo
        End Get
        Set(ByVal value As dtoV_VendorPartNo())
            m_VendorPartNo = value
        End Set
    End Property
    Public Property Kits() As dtoKit()
        Get
            Return m_Kits
        End Get
        Set(ByVal value As dtoKit())
            m_Kits = value
        End Set
    End Property
    Public Property BaseKits() As dtoKit()
        Get
            Return m_BaseKits
        End Get
        Set(ByVal value As dtoKit())
            m_BaseKits = value
        End Set
    End Property
    ''' <summary>
    ''' The class never sums this array into Inventory_Qty_NR. After this array is replaced, the
    ''' scalar keeps whatever value it had before.
    ''' </summary>
    Public Property Inventorys() As dtoV_Inventory()
        Get
            Return m_Inventorys
        End Get
        Set(ByVal value As dtoV_Inventory())
            m_Inventorys = value
        End Set
    End Property
    Public Property ItemLocations() As dtoItemLocation()
        Get
            Return m_ItemLocations
        End Get
        Set(ByVal value As dtoItemLocation())
            m_ItemLocations = value
        End Set
    End Property
    Public Property NutritionFacts() As dtoV_NutritionFact()
        Get
            Return m_NutritionFacts
        End Get
        Set(ByVal value As dtoV_NutritionFact())
            m_NutritionFacts = value
        End Set
    End Property
    Public Property ItemImages() As dtoItemImage()
        Get
            Return m_ItemImages
        End Get
        Set(ByVal value As dtoItemImage())
            m_ItemImages = value
        End Set
    End Property
    Public Property ItemOptions() As dtoItemOption()
        Get
            Return m_ItemOptions
        End Get
        Set(ByVal value As dtoItemOption())
            m_ItemOptions = value
        End Set
    End Property
    ''' <summary>
    ''' Nothing in this class generates or assigns this identifier. Callers that match instances by
    ''' it must give each instance a distinct value.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted are independent and start False. Nothing stops
    ''' IsInserted and IsDeleted from both being True.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' Holds only what a caller sets. The class does not set it when Item_ID or any other field
    ''' receives a value.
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
    ''' No setter in this class raises this flag, and none compares the old value with the new one.
    ''' A caller that edits properties and wants the edit tracked must set HasChanges itself.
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
    ''' Marking an instance deleted does not clear its arrays or scalar fields, and every property
    ''' still returns its last value. Readers must check this flag themselves to skip a deleted
    ''' record.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    ''' <summary>
    ''' Identifiers and numeric values use Nullable(Of Decimal), so an unset value, with HasValue
    ''' False, stays distinct from zero. Reading .Value while empty throws
    ''' InvalidOperationException, while GetValueOrDefault returns zero.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Strings start as Nothing and are stored exactly as given, with no trimming, casing or length
    ''' limit applied here.
    ''' </summary>
    Private m_Name_TX As String
    Private m_Desc_TX As String
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Sub_Category_ID As Nullable(Of Decimal)
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Ref_Unit_CD As Nullable(Of Decimal)
    ''' <summary>
    ''' Color_ID, like Dept_ID, Category_ID and Sub_Category_ID, sits beside a text field with a
    ''' matching name. Nothing here derives one from the other.
    ''' </summary>
    Private m_Color_ID As Nullable(Of Decimal)
    Private m_Mfg_ID As Nullable(Of Decimal)
    Private m_Vendor_Name_TX As String
    Private m_Ref_Item_CD As String
    Private m_Image_Url_TX As String
    ''' <summary>
    ''' Fields whose names end in _YN are plain Strings, not Booleans, so any text is accepted. Code
    ''' testing them must compare strings and handle Nothing, because no conversion happens in this
    ''' class.
    ''' </summary>
    Private m_Tax_YN As String
    Private m_Fract_YN As String
    Private m_Prompt_For_Price_YN As String
    Private m_POS_Discountable_YN As String
    Private m_Variable_Weight_YN As String
    Private m_Food_Stamps_YN As String
    Private m_Rain_Check_YN As String
    ''' <summary>
    ''' Creat_BY and CreateName, like Mod_BY and ModName, are separate fields. Setting one of a pair
    ''' leaves the other unchanged.
    ''' </summary>
    Private m_Creat_BY As String
    Private m_CreateName As String
    Private m_ModName As String
    ''' <summary>
    ''' Dates are Nullable(Of Date), so an absent date stays distinct from any real one. No
    ''' time-zone or Kind conversion is applied on storing.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Activ_YN As String
    Private m_UPC_TX As String
    Private m_Color As String
    Private m_ItemType As String
    ''' <summary>
    ''' After Dept_ID changes, this text still holds the earlier value until a caller resets it. The
    ''' same holds for Category, Sub_Category and Color.
    ''' </summary>
    Private m_Dept As String
    Private m_Category As String
    Private m_Sub_Category As String
    ''' <summary>
    ''' Decimal keeps amounts exact in base ten, so 0.1 plus 0.2 gives exactly 0.3 rather than a
    ''' binary approximation. This class applies no rounding, scale or sign check.
    ''' </summary>
    Private m_Reg_Price_NR As Nullable(Of Decimal)
    Private m_Amnt_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' No order is enforced between PriceChange_DT and PriceEnd_DT. An end date earlier than the
    ''' change date is stored as given.
    ''' </summary>
    Private m_PriceChange_DT As Nullable(Of Date)
    Private m_PriceEnd_DT As Nullable(Of Date)
    Private m_Mix_Name_TX As String
    ''' <summary>
    ''' UPC, UPC_TX, PLU and PLU_TX are four independent strings, and the UPCs array is separate
    ''' again. None of them is filled from another inside this class.
    ''' </summary>
    Private m_UPC As String
    Private m_PLU As String
    Private m_AutoSku As String
    Private m_Ref_Custom_ID As Nullable(Of Decimal)
    Private m_Custom As String
    Private m_Unit_Name_TX As String
    Private m_Invatron_Code_TX As String
    Private m_Mfg_Type_Name_TX As String
    ''' <summary>
    ''' Mfg_Type_CD and Mfg_Type_Name_TX are kept apart. Changing the number leaves the name text as
    ''' it was.
    ''' </summary>
    Private m_Mfg_Type_CD As Nullable(Of Decimal)
    ''' <summary>
    ''' Deposit_Item_ID and Deposit_Item_Name_TX are set separately, and nothing here confirms they
    ''' refer to the same row.
    ''' </summary>
    Private m_Deposit_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The six tax slots are separate fields with no ordering or uniqueness check. The same value
    ''' may appear in two slots, and a gap such as Tax2_ID empty with Tax3_ID set is kept as is.
    ''' </summary>
    Private m_Tax1_ID As Nullable(Of Decimal)
    Private m_Tax2_ID As Nullable(Of Decimal)
    Private m_Tax3_ID As Nullable(Of Decimal)
    Private m_Tax4_ID As Nullable(Of Decimal)
    Private m_Tax5_ID As Nullable(Of Decimal)
    Private m_Tax6_ID As Nullable(Of Decimal)
    Private m_Deposit_Item_Name_TX As String
    ''' <summary>
    ''' The quantity and the two cost fields accept any Decimal, negatives and zero included.
    ''' Nothing here bounds them or computes one from another.
    ''' </summary>
    Private m_Inventory_Qty_NR As Nullable(Of Decimal)
    Private m_Average_Margin_Cost_NR As Nullable(Of Decimal)
    Private m_Catalog_Margin_Cost_NR As Nullable(Of Decimal)
    Private m_Discontinued_YN As String
    Private m_TransmitToScale_YN As String
    Private m_DeleteFromScale_YN As String
    Private m_CalculateQtyFromPrice_YN As String
    Private m_SendSpecialPrices_YN As String
    Private m_PLU_TX As String
    Private m_Override_Desc_YN As String
    Private m_Scale_Desc_TX As String
    ''' <summary>
    ''' Both tare weights are stored without a unit or range check. Either may be set while the
    ''' other stays empty.
    ''' </summary>
    Private m_Wrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_Unwrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_Ingredients_TX As String
    Private m_Ingredients_ID As Nullable(Of Decimal)
    Private m_Shelf_Life_TX As String
    Private m_Product_Life_TX As String
    ''' <summary>
    ''' Font sizes are Decimal, so fractional values such as 8.5 are kept exactly. The class does
    ''' not round them to whole numbers.
    ''' </summary>
    Private m_Desc_Font_Size_NR As Nullable(Of Decimal)
    Private m_Ingredient_Font_Size_NR As Nullable(Of Decimal)
    Private m_Dept_Num_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Stored as given. The class neither computes it from Average_Margin_Cost_NR,
    ''' Catalog_Margin_Cost_NR and Reg_Price_NR nor checks it against them.
    ''' </summary>
    Private m_Target_Margin_NR As Nullable(Of Decimal)
    Private m_Store_Ingredients_TX As String
    Private m_Store_Name_TX As String
    Private m_No_Name_Overwrite_YN As String
    Private m_No_Ingredients_Overwrite_YN As String
    Private m_Label_Format_TX As String
    Private m_Force_Tare_YN As String
    Private m_Product_Group_TX As String
    Private m_Update_Base_Case_Costs_YN As String
    Private m_Auto_Update_Cost_YN As String
    Private m_Web_Item_YN As String
    Private m_Web_Deactivate_YN As String
    Private m_Ref_Web_Category_ID As Nullable(Of Decimal)
    Private m_Prompt_For_Description_YN As String
    Private m_Serving_Size_Per_Container_TX As String
    Private m_Serving_Size_Name_TX As String
    Private m_Label_Format2_TX As String
    Private m_Web_Link_ID As Nullable(Of Decimal)
    Private m_Serialize_YN As String
    Private m_Master_Mfg_Template_ID As Nullable(Of Decimal)
    Private m_LastCount_DT As Nullable(Of Date)
    ''' <summary>
    ''' Stored as given, with no comparison to Mod_DT or OriginalMod_DT.
    ''' </summary>
    Private m_StoreLiveCloud_LastLocalUpdate_DT As Nullable(Of Date)
    Private m_PrimaryCaseOrder_Qty As Nullable(Of Decimal)
    Private m_Web_Inventory_Item_ID As String
    Private m_Website_Title_TX As String
    Private m_Website_Handle_TX As String
    ''' <summary>
    ''' Shipping weight and the three dimensions are independent Nullable values. Code computing
    ''' volume must confirm all three dimensions have values first. For example, length 2 times
    ''' width 3 times height 4 gives 24, but if height is empty, VB's lifted multiplication yields
    ''' an empty Nullable instead of a number.
    ''' </summary>
    Private m_Shipping_Weight_NR As Nullable(Of Decimal)
    Private m_Ref_Web_Template_ID As Nullable(Of Decimal)
    Private m_Ship_Length_NR As Nullable(Of Decimal)
    Private m_Ship_Width_NR As Nullable(Of Decimal)
    Private m_Ship_Height_NR As Nullable(Of Decimal)
    Private m_SEO_Title_TX As String
    Private m_SEO_Desc_TX As String
    Private m_Web_Desc_TX As String
    Private m_Depreciation_Item_YN As String
    Private m_Force_Shelf_Life_YN As String
    Private m_Force_Product_Life_YN As String
    Private m_Tax_Category_Code_ID As Nullable(Of Decimal)
    Private m_Ref_Tax_CD As String
    Private m_Code_Name_TX As String
    Private m_Dont_Send_Nutrifacts_YN As String
    Private m_Store_Catalog_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' A Nullable link to another item's identifier. No check here prevents it from equalling this
    ''' object's own Item_ID.
    ''' </summary>
    Private m_Parent_Item_ID As Nullable(Of Decimal)
    Private m_Show_Description_On_Invoice_YN As String
    Private m_Auto_Expand_Kit_YN As String
    ''' <summary>
    ''' Held apart from Mod_DT. Assigning either one never copies into the other, so a caller that
    ''' needs both must set each.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    ''' <summary>
    ''' With an empty Nullable, VB's = and &lt;&gt; yield Nothing, which an If treats as False. So
    ''' with Item_ID empty, neither If dto.Item_ID = 5 nor If dto.Item_ID &lt;&gt; 5 enters its
    ''' branch; test HasValue first when the empty case needs its own path.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property
    ''' <summary>
    ''' Assignments always take effect. The setter never consults No_Name_Overwrite_YN or any other
    ''' field before replacing the stored text.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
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
    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_Dept_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Dept_ID = value
        End Set
    End Property
    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Category_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Category_ID = value
        End Set
    End Property
    Public Property Sub_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Sub_Category_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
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
    Public Property Ref_Unit_CD() As Nullable(Of Decimal)
        Get
            Return m_Ref_Unit_CD
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Ref_Unit_CD = value
        End Set
    End Property
    Public Property Color_ID() As Nullable(Of Decimal)
        Get
            Return m_Color_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Color_ID = value
        End Set
    End Property
    Public Property Mfg_ID() As Nullable(Of Decimal)
        Get
            Return m_Mfg_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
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
    Public Property CreateName() As String
        Get
            Return m_CreateName
        End Get
        Set(ByVal value As String)
            m_CreateName = value
        End Set
    End Property
    Public Property ModName() As String
        Get
            Return m_ModName
        End Get
        Set(ByVal value As String)
            m_ModName = value
        End Set
    End Property
    ''' <summary>
    ''' As with every Nullable property here, the getter returns a copy of the value type. Changing
    ''' a local variable holding the result does not change the stored date.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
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
    ''' <summary>
    ''' Setting this date does not touch Mod_BY, ModName or OriginalMod_DT. It also does not raise
    ''' HasChanges.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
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
    ''' Independent of the RegPrices and StoreSpecificRegPrices arrays. Reading this scalar does not
    ''' consult them, so it can disagree with their contents.
    ''' </summary>
    Public Property Reg_Price_NR() As Nullable(Of Decimal)
        Get
            Return m_Reg_Price_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Reg_Price_NR = value
        End Set
    End Property
    ''' <summary>
    ''' Kept apart from Reg_Price_NR. No rule here ties the two amounts or checks which is larger.
    ''' </summary>
    Public Property Amnt_NR() As Nullable(Of Decimal)
        Get
            Return m_Amnt_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Amnt_NR = value
        End Set
    End Property
    Public Property PriceChange_DT() As Nullable(Of Date)
        Get
            Return m_PriceChange_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_PriceChange_DT = value
        End Set
    End Property
    Public Property PriceEnd_DT() As Nullable(Of Date)
        Get
            Return m_PriceEnd_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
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
    Public Property Ref_Custom_ID() As Nullable(Of Decimal)
        Get
            Return m_Ref_Custom_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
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
    Public Property Invatron_Code_TX() As String
        Get
            Return m_Invatron_Code_TX
        End Get
        Set(ByVal value As String)
            m_Invatron_Code_TX = value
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
    Public Property Mfg_Type_CD() As Nullable(Of Decimal)
        Get
            Return m_Mfg_Type_CD
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Mfg_Type_CD = value
        End Set
    End Property
    Public Property Deposit_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Deposit_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Deposit_Item_ID = value
        End Set
    End Property
    Public Property Tax1_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax1_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Tax1_ID = value
        End Set
    End Property
    Public Property Tax2_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax2_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Tax2_ID = value
        End Set
    End Property
    Public Property Tax3_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax3_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Tax3_ID = value
        End Set
    End Property
    Public Property Tax4_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax4_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Tax4_ID = value
        End Set
    End Property
    Public Property Tax5_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax5_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Tax5_ID = value
        End Set
    End Property
    Public Property Tax6_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax6_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Tax6_ID = value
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
    ''' Returns only the last value assigned. It is not recomputed from the Inventorys array on each
    ''' read.
    ''' </summary>
    Public Property Inventory_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_Inventory_Qty_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Inventory_Qty_NR = value
        End Set
    End Property
    Public Property Average_Margin_Cost_NR() As Nullable(Of Decimal)
        Get
            Return m_Average_Margin_Cost_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Average_Margin_Cost_NR = value
        End Set
    End Property
    Public Property Catalog_Margin_Cost_NR() As Nullable(Of Decimal)
        Get
            Return m_Catalog_Margin_Cost_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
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
    ''' <summary>
    ''' TransmitToScale_YN and DeleteFromScale_YN are separate strings. The class does not stop both
    ''' from holding the same text.
    ''' </summary>
    Public Property TransmitToScale_YN() As String
        Get
            Return m_TransmitToScale_YN
        End Get
        Set(ByVal value As String)
            m_TransmitToScale_YN = value
        End Set
    End Property
    Public Property DeleteFromScale_YN() As String
        Get
            Return m_DeleteFromScale_YN
        End Get
        Set(ByVal value As String)
            m_DeleteFromScale_YN = value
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
    Public Property Wrapped_Tare_Wght_NR() As Nullable(Of Decimal)
        Get
            Return m_Wrapped_Tare_Wght_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Wrapped_Tare_Wght_NR = value
        End Set
    End Property
    Public Property Unwrapped_Tare_Wght_NR() As Nullable(Of Decimal)
        Get
            Return m_Unwrapped_Tare_Wght_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Unwrapped_Tare_Wght_NR = value
        End Set
    End Property
    ''' <summary>
    ''' Ingredients_TX, Ingredients_ID and Store_Ingredients_TX are stored separately. Setting the
    ''' text does not clear or update the identifier, and the reverse holds as well.
    ''' </summary>
    Public Property Ingredients_TX() As String
        Get
            Return m_Ingredients_TX
        End Get
        Set(ByVal value As String)
            m_Ingredients_TX = value
        End Set
    End Property
    Public Property Ingredients_ID() As Nullable(Of Decimal)
        Get
            Return m_Ingredients_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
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
    Public Property Desc_Font_Size_NR() As Nullable(Of Decimal)
        Get
            Return m_Desc_Font_Size_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Desc_Font_Size_NR = value
        End Set
    End Property
    Public Property Ingredient_Font_Size_NR() As Nullable(Of Decimal)
        Get
            Return m_Ingredient_Font_Size_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Ingredient_Font_Size_NR = value
        End Set
    End Property
    Public Property Dept_Num_ID() As Nullable(Of Decimal)
        Get
            Return m_Dept_Num_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Dept_Num_ID = value
        End Set
    End Property
    Public Property Target_Margin_NR() As Nullable(Of Decimal)
        Get
            Return m_Target_Margin_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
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
    ''' <summary>
    ''' Stored only. The Name_TX setter does not read it, so a value placed here has no effect
    ''' inside this class.
    ''' </summary>
    Public Property No_Name_Overwrite_YN() As String
        Get
            Return m_No_Name_Overwrite_YN
        End Get
        Set(ByVal value As String)
            m_No_Name_Overwrite_YN = value
        End Set
    End Property
    ''' <summary>
    ''' Stored only. The Ingredients_TX and Store_Ingredients_TX setters do not read it, so
    ''' assignments to those properties go through whatever this text holds.
    ''' </summary>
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
    ''' <summary>
    ''' Web_Item_YN and Web_Deactivate_YN are independent strings. The class does not stop both from
    ''' holding the same text.
    ''' </summary>
    Public Property Web_Item_YN() As String
        Get
            Return m_Web_Item_YN
        End Get
        Set(ByVal value As String)
            m_Web_Item_YN = value
        End Set
    End Property
    Public Property Web_Deactivate_YN() As String
        Get
            Return m_Web_Deactivate_YN
        End Get
        Set(ByVal value As String)
            m_Web_Deactivate_YN = value
        End Set
    End Property
    Public Property Ref_Web_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Ref_Web_Category_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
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
    Public Property Serving_Size_Per_Container_TX() As String
        Get
            Return m_Serving_Size_Per_Container_TX
        End Get
        Set(ByVal value As String)
            m_Serving_Size_Per_Container_TX = value
        End Set
    End Property
    Public Property Serving_Size_Name_TX() As String
        Get
            Return m_Serving_Size_Name_TX
        End Get
        Set(ByVal value As String)
            m_Serving_Size_Name_TX = value
        End Set
    End Property
    Public Property Label_Format2_TX() As String
        Get
            Return m_Label_Format2_TX
        End Get
        Set(ByVal value As String)
            m_Label_Format2_TX = value
        End Set
    End Property
    Public Property Web_Link_ID() As Nullable(Of Decimal)
        Get
            Return m_Web_Link_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Web_Link_ID = value
        End Set
    End Property
    Public Property Serialize_YN() As String
        Get
            Return m_Serialize_YN
        End Get
        Set(ByVal value As String)
            m_Serialize_YN = value
        End Set
    End Property
    ''' <summary>
    ''' Stored as a Nullable Decimal with no link checked against Mfg_ID or Mfg_Type_CD.
    ''' </summary>
    Public Property Master_Mfg_Template_ID() As Nullable(Of Decimal)
        Get
            Return m_Master_Mfg_Template_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Master_Mfg_Template_ID = value
        End Set
    End Property
    Public Property LastCount_DT() As Nullable(Of Date)
        Get
            Return m_LastCount_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_LastCount_DT = value
        End Set
    End Property
    Public Property StoreLiveCloud_LastLocalUpdate_DT() As Nullable(Of Date)
        Get
            Return m_StoreLiveCloud_LastLocalUpdate_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_StoreLiveCloud_LastLocalUpdate_DT = value
        End Set
    End Property
    Public Property PrimaryCaseOrder_Qty() As Nullable(Of Decimal)
        Get
            Return m_PrimaryCaseOrder_Qty
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_PrimaryCaseOrder_Qty = value
        End Set
    End Property
    Public Property Web_Inventory_Item_ID() As String
        Get
            Return m_Web_Inventory_Item_ID
        End Get
        Set(ByVal value As String)
            m_Web_Inventory_Item_ID = value
        End Set
    End Property
    Public Property Website_Title_TX() As String
        Get
            Return m_Website_Title_TX
        End Get
        Set(ByVal value As String)
            m_Website_Title_TX = value
        End Set
    End Property
    Public Property Website_Handle_TX() As String
        Get
            Return m_Website_Handle_TX
        End Get
        Set(ByVal value As String)
            m_Website_Handle_TX = value
        End Set
    End Property
    ''' <summary>
    ''' No unit is attached and no sign check is made, so negative or zero weights are stored as
    ''' given.
    ''' </summary>
    Public Property Shipping_Weight_NR() As Nullable(Of Decimal)
        Get
            Return m_Shipping_Weight_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Shipping_Weight_NR = value
        End Set
    End Property
    Public Property Ref_Web_Template_ID() As Nullable(Of Decimal)
        Get
            Return m_Ref_Web_Template_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Ref_Web_Template_ID = value
        End Set
    End Property
    Public Property Ship_Length_NR() As Nullable(Of Decimal)
        Get
            Return m_Ship_Length_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Ship_Length_NR = value
        End Set
    End Property
    Public Property Ship_Width_NR() As Nullable(Of Decimal)
        Get
            Return m_Ship_Width_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Ship_Width_NR = value
        End Set
    End Property
    Public Property Ship_Height_NR() As Nullable(Of Decimal)
        Get
            Return m_Ship_Height_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Ship_Height_NR = value
        End Set
    End Property
    Public Property SEO_Title_TX() As String
        Get
            Return m_SEO_Title_TX
        End Get
        Set(ByVal value As String)
            m_SEO_Title_TX = value
        End Set
    End Property
    Public Property SEO_Desc_TX() As String
        Get
            Return m_SEO_Desc_TX
        End Get
        Set(ByVal value As String)
            m_SEO_Desc_TX = value
        End Set
    End Property
    Public Property Web_Desc_TX() As String
        Get
            Return m_Web_Desc_TX
        End Get
        Set(ByVal value As String)
            m_Web_Desc_TX = value
        End Set
    End Property
    Public Property Depreciation_Item_YN() As String
        Get
            Return m_Depreciation_Item_YN
        End Get
        Set(ByVal value As String)
            m_Depreciation_Item_YN = value
        End Set
    End Property
    ''' <summary>
    ''' Force_Shelf_Life_YN and Force_Product_Life_YN are stored only. Neither setter changes
    ''' Shelf_Life_TX or Product_Life_TX.
    ''' </summary>
    Public Property Force_Shelf_Life_YN() As String
        Get
            Return m_Force_Shelf_Life_YN
        End Get
        Set(ByVal value As String)
            m_Force_Shelf_Life_YN = value
        End Set
    End Property
    Public Property Force_Product_Life_YN() As String
        Get
            Return m_Force_Product_Life_YN
        End Get
        Set(ByVal value As String)
            m_Force_Product_Life_YN = value
        End Set
    End Property
    ''' <summary>
    ''' Tax_Category_Code_ID, Ref_Tax_CD and Code_Name_TX are three separate values. The class does
    ''' not fill any of them from another or from the six tax slots.
    ''' </summary>
    Public Property Tax_Category_Code_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax_Category_Code_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Tax_Category_Code_ID = value
        End Set
    End Property
    Public Property Ref_Tax_CD() As String
        Get
            Return m_Ref_Tax_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Tax_CD = value
        End Set
    End Property
    Public Property Code_Name_TX() As String
        Get
            Return m_Code_Name_TX
        End Get
        Set(ByVal value As String)
            m_Code_Name_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Does not clear or guard NutritionFacts. That array stays as set whatever this text holds, so
    ''' code that sends facts must check this field itself.
    ''' </summary>
    Public Property Dont_Send_Nutrifacts_YN() As String
        Get
            Return m_Dont_Send_Nutrifacts_YN
        End Get
        Set(ByVal value As String)
            m_Dont_Send_Nutrifacts_YN = value
        End Set
    End Property
    Public Property Store_Catalog_ID() As Nullable(Of Decimal)
        Get
            Return m_Store_Catalog_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Store_Catalog_ID = value
        End Set
    End Property
    ''' <summary>
    ''' Assigning a parent does not copy any field from the parent item or add this item to any
    ''' array.
    ''' </summary>
    Public Property Parent_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Parent_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Parent_Item_ID = value
        End Set
    End Property
    Public Property Show_Description_On_Invoice_YN() As String
        Get
            Return m_Show_Description_On_Invoice_YN
        End Get
        Set(ByVal value As String)
            m_Show_Description_On_Invoice_YN = value
        End Set
    End Property
    ''' <summary>
    ''' Stored as text only. Setting it does not alter the Kits or BaseKits arrays.
    ''' </summary>
    Public Property Auto_Expand_Kit_YN() As String
        Get
            Return m_Auto_Expand_Kit_YN
        End Get
        Set(ByVal value As String)
            m_Auto_Expand_Kit_YN = value
        End Set
    End Property
    ''' <summary>
    ''' The last property in the class. Like every other setter here, it replaces the field and
    ''' nothing else, leaving Mod_DT and HasChanges exactly as they were.
    ''' </summary>
    Public Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_OriginalMod_DT = value
        End Set
    End Property
End Class
