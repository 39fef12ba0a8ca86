''' <summary>
''' Carries one item's data for a price change as a single flat, serializable record. It holds the
''' item's identifiers and YN flags next to display text, current and new price fields, tax slots
''' and scale-related values. Every property is a direct pass-through to its private field. No
''' member computes, validates or synchronizes another, so related pairs such as an id and its name,
''' or a current and a new price, stay consistent only if the code filling the object keeps them so.
''' Nullable members keep a missing value distinct from zero.
''' </summary>
<Serializable>
Public Class dtoV_Price_Change

    ''' <summary>
    ''' With a formatter that honors &lt;Serializable&gt;, these private fields are what gets
    ''' written, keyed by field name. Changing a name or type here breaks reading records serialized
    ''' earlier.
    ''' </summary>
    Private m_Item_ID As Decimal?
    Private m_Name_TX As String
    Private m_Desc_TX As String
    Private m_Dept_ID As Decimal?
    Private m_Category_ID As Decimal?
    Private m_Sub_Category_ID As Decimal?
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Color_ID As Decimal?
    Private m_Mfg_ID As Decimal?
    Private m_Ref_Item_CD As String
    Private m_Image_Url_TX As String
    Private m_Tax_YN As String
    Private m_Fract_YN As String
    Private m_Prompt_For_Price_YN As String
    Private m_POS_Discountable_YN As String
    Private m_Variable_Weight_YN As String
    Private m_Food_Stamps_YN As String
    Private m_Rain_Check_YN As String
    ''' <summary>
    ''' These four audit members are never stamped automatically. They hold whatever the loading or
    ''' editing code assigns, and Nothing if it assigns nothing.
    ''' </summary>
    Private m_Creat_BY As String
    Private m_Creat_DT As DateTime?
    Private m_Mod_BY As String
    Private m_Mod_DT As DateTime?
    Private m_Activ_YN As String
    Private m_UPC_TX As String
    Private m_Amnt_NR As Decimal?
    Private m_Ref_Price_CD As String
    ''' <summary>
    ''' These text members sit beside Color_ID, Dept_ID, Category_ID and Sub_Category_ID but are not
    ''' derived from them. Changing an id leaves the matching text unchanged until a caller sets it
    ''' too.
    ''' </summary>
    Private m_Color As String
    Private m_ItemType As String
    Private m_Dept As String
    Private m_Category As String
    Private m_Sub_Category As String
    Private m_Start_Time_DT As DateTime?
    Private m_NewPrice As Decimal?
    Private m_NewFormula As String
    Private m_NewFormulaCustGroup_ID As Decimal?
    Private m_PriceStore As Decimal?
    Private m_Custom As String
    Private m_Ref_Custom_ID As Decimal?
    ''' <summary>
    ''' This one is Decimal? while Ref_Item_CD, Ref_Price_CD and Ref_Tax_CD are strings. Code
    ''' comparing codes must treat this one numerically.
    ''' </summary>
    Private m_Ref_Unit_CD As Decimal?
    Private m_Unit_Name_TX As String
    Private m_Vendor_Name_TX As String
    Private m_Mfg_Type_Name_TX As String
    Private m_Mfg_Type_CD As Decimal?
    Private m_Deposit_Item_ID As Decimal?
    ''' <summary>
    ''' There are six separate tax slots with no ordering or duplicate check. The same id may appear
    ''' in two slots, and a gap such as Tax2_ID Nothing with Tax3_ID set is stored as is.
    ''' </summary>
    Private m_Tax1_ID As Decimal?
    Private m_Tax2_ID As Decimal?
    Private m_Tax3_ID As Decimal?
    Private m_Tax4_ID As Decimal?
    Private m_Tax5_ID As Decimal?
    Private m_Tax6_ID As Decimal?
    Private m_Deposit_Item_Name_TX As String
    Private m_Cost_NR As Decimal?
    Private m_Inventory_Qty_NR As Decimal?
    Private m_Discontinued_YN As String
    Private m_TransmitToScale_YN As String
    Private m_DeleteFromScale_YN As String
    Private m_CalculateQtyFromPrice_YN As String
    Private m_SendSpecialPrices_YN As String
    Private m_PLU_TX As String
    Private m_Override_Desc_YN As String
    Private m_Scale_Desc_TX As String
    ''' <summary>
    ''' Both tare weights are nullable and independent. Nothing here picks one based on
    ''' Force_Tare_YN or any other flag.
    ''' </summary>
    Private m_Wrapped_Tare_Wght_NR As Decimal?
    Private m_Unwrapped_Tare_Wght_NR As Decimal?
    Private m_Ingredients_TX As String
    Private m_Ingredients_ID As Decimal?
    Private m_Shelf_Life_TX As String
    Private m_Product_Life_TX As String
    Private m_Dept_Num_ID As Decimal?
    Private m_Target_Margin_NR As Decimal?
    Private m_Label_Format_TX As String
    Private m_Force_Tare_YN As String
    Private m_Tax_Category_Code_ID As Decimal?
    Private m_Ref_Tax_CD As String
    Private m_PriceChange_DT As DateTime?
    Private m_Force_Shelf_Life_YN As String
    Private m_Force_Product_Life_YN As String
    Private m_OriginalMod_DT As DateTime?

    ''' <summary>
    ''' This is a per-object identity kept apart from Item_ID. It stays at the Guid default until a
    ''' caller assigns it, since no code here generates one.
    ''' </summary>
    Public Property DtoGUID As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property
    Private m_DtoGUID As System.Guid

    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            ' VB identifiers are case-insensitive, so Value binds to the value parameter and this
            ' setter stores the argument like the others.
            m_IsInserted = Value
        End Set
    End Property
    Private m_IsInserted As Boolean

    ''' <summary>
    ''' Setting any data property leaves this flag untouched. Whoever edits, for example, NewPrice
    ''' must also set HasChanges if later processing depends on it.
    ''' </summary>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property
    Private m_HasChanges As Boolean

    ''' <summary>
    ''' This is only a marker. It does not clear data members, and it can be True together with
    ''' IsInserted or HasChanges, because no code here keeps the three flags consistent.
    ''' </summary>
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' Being nullable, an Item_ID that was never set reads as Nothing, so Item_ID.Value throws
    ''' InvalidOperationException. Callers should test HasValue first.
    ''' </summary>
    Public Property Item_ID() As Decimal?
        Get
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
    ''' This is a String, not a Boolean. Under VB's default binary comparison, a test such as Tax_YN
    ''' = "Y" is False for "y", and an unset value is Nothing. Each reader decides how such cases
    ''' count.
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
    Public Property Amnt_NR() As Decimal?
        Get
            Return m_Amnt_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Amnt_NR = value
        End Set
    End Property
    Public Property Ref_Price_CD() As String
        Get
            Return m_Ref_Price_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Price_CD = value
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
    Public Property Start_Time_DT() As DateTime?
        Get
            Return m_Start_Time_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Start_Time_DT = value
        End Set
    End Property
    ''' <summary>
    ''' NewPrice is stored apart from Amnt_NR, and neither is derived from the other. For example,
    ''' Amnt_NR 3.49 with NewPrice 2.99 stays exactly that until a caller changes either one.
    ''' </summary>
    Public Property NewPrice() As Decimal?
        Get
            Return m_NewPrice
        End Get
        Set(ByVal value As Decimal?)
            m_NewPrice = value
        End Set
    End Property
    Public Property NewFormula() As String
        Get
            Return m_NewFormula
        End Get
        Set(ByVal value As String)
            m_NewFormula = value
        End Set
    End Property
    ''' <summary>
    ''' This is set independently of NewFormula. Nothing here requires one when the other is
    ''' present, so either can be Nothing on its own.
    ''' </summary>
    Public Property NewFormulaCustGroup_ID() As Decimal?
        Get
            Return m_NewFormulaCustGroup_ID
        End Get
        Set(ByVal value As Decimal?)
            m_NewFormulaCustGroup_ID = value
        End Set
    End Property
    ''' <summary>
    ''' As a Decimal?, this keeps an absent value as Nothing, separate from a stored 0.
    ''' </summary>
    Public Property PriceStore() As Decimal?
        Get
            Return m_PriceStore
        End Get
        Set(ByVal value As Decimal?)
            m_PriceStore = value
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
    ''' <summary>
    ''' Ref_Custom_ID and the Custom text are filled separately. Updating one does not touch the
    ''' other.
    ''' </summary>
    Public Property Ref_Custom_ID() As Decimal?
        Get
            Return m_Ref_Custom_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Ref_Custom_ID = value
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
    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(ByVal value As String)
            m_Unit_Name_TX = value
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
    Public Property Mfg_Type_Name_TX() As String
        Get
            Return m_Mfg_Type_Name_TX
        End Get
        Set(ByVal value As String)
            m_Mfg_Type_Name_TX = value
        End Set
    End Property
    ''' <summary>
    ''' This numeric code and Mfg_Type_Name_TX are kept apart. Changing the code leaves the name
    ''' text as it was.
    ''' </summary>
    Public Property Mfg_Type_CD() As Decimal?
        Get
            Return m_Mfg_Type_CD
        End Get
        Set(ByVal value As Decimal?)
            m_Mfg_Type_CD = value
        End Set
    End Property
    ''' <summary>
    ''' Deposit_Item_ID and Deposit_Item_Name_TX are stored separately. A caller changing the id
    ''' must refresh the name itself.
    ''' </summary>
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
    Public Property Tax4_ID() As Decimal?
        Get
            Return m_Tax4_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Tax4_ID = value
        End Set
    End Property
    Public Property Tax5_ID() As Decimal?
        Get
            Return m_Tax5_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Tax5_ID = value
        End Set
    End Property
    Public Property Tax6_ID() As Decimal?
        Get
            Return m_Tax6_ID
        End Get
        Set(ByVal value As Decimal?)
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
    ''' Cost_NR, Amnt_NR and Target_Margin_NR are all plain stored values. No member here computes
    ''' one from the others.
    ''' </summary>
    Public Property Cost_NR() As Decimal?
        Get
            Return m_Cost_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Cost_NR = value
        End Set
    End Property
    ''' <summary>
    ''' The Decimal? type allows fractional quantities such as 2.5, and keeps an unknown quantity
    ''' (Nothing) apart from a stored 0.
    ''' </summary>
    Public Property Inventory_Qty_NR() As Decimal?
        Get
            Return m_Inventory_Qty_NR
        End Get
        Set(ByVal value As Decimal?)
            m_Inventory_Qty_NR = value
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
    ''' TransmitToScale_YN and DeleteFromScale_YN are independent strings. Nothing here stops both
    ''' from holding the same value at once.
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
    ''' <summary>
    ''' This is held as text, so leading characters are preserved. For example, "0042" and "42"
    ''' compare as different values.
    ''' </summary>
    Public Property PLU_TX() As String
        Get
            Return m_PLU_TX
        End Get
        Set(ByVal value As String)
            m_PLU_TX = value
        End Set
    End Property
    ''' <summary>
    ''' This flag does not change what Scale_Desc_TX or Desc_TX return. Any choice between those two
    ''' is made by the code reading the object.
    ''' </summary>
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
    ''' <summary>
    ''' Ingredients_ID and Ingredients_TX are filled separately. Neither is looked up from the other
    ''' here.
    ''' </summary>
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
    ''' <summary>
    ''' This is a separate member from Dept_ID, and no code here maps one onto the other.
    ''' </summary>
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
    Public Property Label_Format_TX() As String
        Get
            Return m_Label_Format_TX
        End Get
        Set(ByVal value As String)
            m_Label_Format_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Force_Tare_YN, Force_Shelf_Life_YN and Force_Product_Life_YN only store flags. They do not
    ''' alter the tare or life values they sit beside.
    ''' </summary>
    Public Property Force_Tare_YN() As String
        Get
            Return m_Force_Tare_YN
        End Get
        Set(ByVal value As String)
            m_Force_Tare_YN = value
        End Set
    End Property
    Public Property Tax_Category_Code_ID() As Decimal?
        Get
            Return m_Tax_Category_Code_ID
        End Get
        Set(ByVal value As Decimal?)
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
    ''' <summary>
    ''' This is independent of Start_Time_DT. The two dates can differ or be Nothing separately, and
    ''' no ordering between them is checked.
    ''' </summary>
    Public Property PriceChange_DT() As DateTime?
        Get
            Return m_PriceChange_DT
        End Get
        Set(ByVal value As DateTime?)
            m_PriceChange_DT = value
        End Set
    End Property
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
    ''' This is independent of Mod_DT: no setter copies between the two. After Mod_DT is changed,
    ''' this member keeps its earlier value until a caller overwrites it.
    ''' </summary>
    Public Property OriginalMod_DT() As DateTime?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As DateTime?)
            m_OriginalMod_DT = value
        End Set
    End Property

End Class
