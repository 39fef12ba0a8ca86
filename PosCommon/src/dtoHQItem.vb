''' <summary>
''' Holds one item's values as a serializable property bag. Every public property reads and writes
''' only its own private field, with no validation, defaulting, trimming or cross-field logic, so
''' whatever one caller stores is exactly what the next caller reads. Numeric and date columns are
''' Nullable, which keeps an absent value distinct from zero; text and _YN flag columns are plain
''' Strings that accept any text or Nothing. DtoGUID, IsInserted, HasChanges and IsDeleted carry
''' per-instance tracking state that the class never updates itself, so code that creates or edits
''' an instance must keep them current. Because of the Serializable attribute, binary serialization
''' copies every private field, tracking flags included, so renaming or retyping a field changes the
''' serialized shape.
''' </summary>
<Serializable()> _
Public Class dtoHQItem


    ''' <summary>
    ''' Nothing in the class assigns this, so an instance made with New holds Nothing here until
    ''' Item_ID is set. A stored 0 is a real value and reports HasValue True, unlike Nothing.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    ''' <summary>
    ''' No range is enforced, so a negative margin or one above 100 is stored exactly as given.
    ''' </summary>
    Private m_Target_Margin_NR As Nullable(Of Decimal)
    Private m_Ingredients_TX As String
    ''' <summary>
    ''' Ingredients_TX and Ingredients_ID are independent: setting one neither fills nor clears the
    ''' other, so the two can disagree if only one of them is updated.
    ''' </summary>
    Private m_Ingredients_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The audit fields Creat_DT, Creat_BY, Mod_DT and Mod_BY are never stamped by this class.
    ''' Changing any data property leaves them as they were, so whoever edits an instance must set
    ''' them.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    ''' <summary>
    ''' Stored as text with no normalisation, so "Y", "y", " Y", an empty string and Nothing are all
    ''' kept as distinct values. The same holds for every _YN field below.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Serving_Size_Name_TX As String
    Private m_Serving_Size_Per_Container_TX As String
    Private m_Mfg_ID As Nullable(Of Decimal)
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Ref_Custom_ID As Nullable(Of Decimal)
    Private m_Tax_YN As String
    ''' <summary>
    ''' Tax1_ID through Tax6_ID are six separate nullable slots with no ordering rule: Tax3_ID may
    ''' hold a value while Tax1_ID is Nothing. None of them is checked against or cleared by Tax_YN,
    ''' so Tax_YN of "N" with tax IDs present is a storable state.
    ''' </summary>
    Private m_Tax1_ID As Nullable(Of Decimal)
    Private m_Tax2_ID As Nullable(Of Decimal)
    Private m_Tax3_ID As Nullable(Of Decimal)
    Private m_Tax4_ID As Nullable(Of Decimal)
    Private m_Tax5_ID As Nullable(Of Decimal)
    Private m_Tax6_ID As Nullable(Of Decimal)
    Private m_Sub_Category_ID As Nullable(Of Decimal)
    Private m_Deposit_Item_ID As Nullable(Of Decimal)
    Private m_Ref_Item_CD As String
    Private m_Fract_YN As String
    Private m_Color_ID As Nullable(Of Decimal)
    Private m_Prompt_For_Description_YN As String
    Private m_Prompt_For_Price_YN As String
    Private m_POS_Discountable_YN As String
    Private m_Variable_Weight_YN As String
    Private m_Food_Stamps_YN As String
    Private m_Rain_Check_YN As String
    Private m_Desc_TX As String
    Private m_Style_TX As String
    ''' <summary>
    ''' Unlike Ref_Item_CD, which is a String, this code field is a Nullable Decimal. It therefore
    ''' takes only numbers or Nothing, and any leading zeros are not kept.
    ''' </summary>
    Private m_Ref_Unit_CD As Nullable(Of Decimal)
    Private m_Image_Url_TX As String
    Private m_Discontinued_YN As String
    Private m_PLU_TX As String
    Private m_Override_Desc_YN As String
    Private m_TransmitToScale_YN As String
    Private m_Scale_Desc_TX As String
    ''' <summary>
    ''' The wrapped and unwrapped tare weights are independent Nullable Decimals with no unit or
    ''' range check. Force_Tare_YN is stored separately and does not require either weight to have a
    ''' value.
    ''' </summary>
    Private m_Wrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_Unwrapped_Tare_Wght_NR As Nullable(Of Decimal)
    Private m_Force_Tare_YN As String
    ''' <summary>
    ''' Shelf and product life are held as text, so "7" and "7 days" are accepted alike and no
    ''' numeric check happens on set. Force_Shelf_Life_YN and Force_Product_Life_YN are separate
    ''' strings that nothing here compares with these values.
    ''' </summary>
    Private m_Shelf_Life_TX As String
    Private m_Product_Life_TX As String
    Private m_Store_Ingredients_TX As String
    ''' <summary>
    ''' Neither overwrite flag is consulted by this class. With No_Name_Overwrite_YN set to "Y",
    ''' assigning Name_TX still replaces the stored name, and the same applies to
    ''' No_Ingredients_Overwrite_YN and Ingredients_TX.
    ''' </summary>
    Private m_No_Name_Overwrite_YN As String
    Private m_No_Ingredients_Overwrite_YN As String
    ''' <summary>
    ''' Label_Format2_TX and Label_Format_TX are two independent strings; setting one does not copy
    ''' into or reset the other.
    ''' </summary>
    Private m_Label_Format2_TX As String
    Private m_Label_Format_TX As String
    Private m_Desc_Font_Size_NR As Nullable(Of Decimal)
    Private m_Ingredient_Font_Size_NR As Nullable(Of Decimal)
    Private m_Update_Base_Case_Costs_YN As String
    Private m_Auto_Update_Cost_YN As String
    Private m_Web_Item_YN As String
    Private m_Serialize_YN As String
    Private m_Website_Title_TX As String
    Private m_Website_Handle_TX As String
    ''' <summary>
    ''' The shipping weight and each dimension can be Nothing on its own. With VB lifted arithmetic,
    ''' a Ship_Length_NR of 10 times a Ship_Width_NR of 5 times a Ship_Height_NR of Nothing yields
    ''' Nothing rather than 0. Any product of the three is therefore Nothing whenever one of them is
    ''' missing.
    ''' </summary>
    Private m_Shipping_Weight_NR As Nullable(Of Decimal)
    Private m_Ship_Length_NR As Nullable(Of Decimal)
    Private m_Ship_Height_NR As Nullable(Of Decimal)
    Private m_Ship_Width_NR As Nullable(Of Decimal)
    Private m_SEO_Desc_TX As String
    Private m_SEO_Title_TX As String
    Private m_Web_Desc_TX As String
    Private m_Depreciation_Item_YN As String
    Private m_Force_Shelf_Life_YN As String
    Private m_Force_Product_Life_YN As String
    Private m_DeleteFromScale_YN As String
    Private m_Dont_Send_Nutrifacts_YN As String
    Private m_Dept_Num_ID As Nullable(Of Decimal)
    Private m_CalculateQtyFromPrice_YN As String
    Private m_SendSpecialPrices_YN As String
    Private m_Store_Name_TX As String
    Private m_UPC_TX As String
    ''' <summary>
    ''' Kept apart from m_Mod_DT: no member copies Mod_DT into this field or back. The two match or
    ''' differ only as callers set them.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' No member creates or assigns this identifier, so a caller must store one before relying on
    ''' it to tell instances apart.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' These Booleans start False, so a fresh instance reports not inserted, unchanged and not
    ''' deleted until a caller sets them.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            m_IsInserted = Value
        End Set
    End Property
    ''' <summary>
    ''' Setting a data property does not raise this flag. After New and an assignment to Name_TX,
    ''' HasChanges still reads False unless the caller sets it as well.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            m_HasChanges = Value
        End Set
    End Property
    ''' <summary>
    ''' Only a marker: setting it to True leaves every data field in place, and nothing here blocks
    ''' later property writes on an instance marked this way.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            m_IsDeleted = Value
        End Set
    End Property

    ''' <summary>
    ''' Reading Item_ID.Value when the property holds Nothing throws InvalidOperationException. Test
    ''' HasValue or use GetValueOrDefault before using the number.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Item_ID = Value
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Name_TX = Value
        End Set
    End Property
    Public Property Target_Margin_NR() As Nullable(Of Decimal)
        Get
            Return m_Target_Margin_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Target_Margin_NR = Value
        End Set
    End Property
    Public Property Ingredients_TX() As String
        Get
            Return m_Ingredients_TX
        End Get
        Set(ByVal Value As String)
            m_Ingredients_TX = Value
        End Set
    End Property
    Public Property Ingredients_ID() As Nullable(Of Decimal)
        Get
            Return m_Ingredients_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Ingredients_ID = Value
        End Set
    End Property
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            m_Creat_DT = Value
        End Set
    End Property
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            m_Creat_BY = Value
        End Set
    End Property
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            m_Mod_DT = Value
        End Set
    End Property
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            m_Mod_BY = Value
        End Set
    End Property
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            m_Activ_YN = Value
        End Set
    End Property
    Public Property Serving_Size_Name_TX() As String
        Get
            Return m_Serving_Size_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Serving_Size_Name_TX = Value
        End Set
    End Property
    Public Property Serving_Size_Per_Container_TX() As String
        Get
            Return m_Serving_Size_Per_Container_TX
        End Get
        Set(ByVal Value As String)
            m_Serving_Size_Per_Container_TX = Value
        End Set
    End Property
    Public Property Mfg_ID() As Nullable(Of Decimal)
        Get
            Return m_Mfg_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Mfg_ID = Value
        End Set
    End Property
    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Category_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Category_ID = Value
        End Set
    End Property
    Public Property Ref_Custom_ID() As Nullable(Of Decimal)
        Get
            Return m_Ref_Custom_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Ref_Custom_ID = Value
        End Set
    End Property
    Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal Value As String)
            m_Tax_YN = Value
        End Set
    End Property
    Public Property Tax1_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax1_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Tax1_ID = Value
        End Set
    End Property
    Public Property Tax2_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax2_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Tax2_ID = Value
        End Set
    End Property
    Public Property Tax3_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax3_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Tax3_ID = Value
        End Set
    End Property
    Public Property Tax4_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax4_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Tax4_ID = Value
        End Set
    End Property
    Public Property Tax5_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax5_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Tax5_ID = Value
        End Set
    End Property
    Public Property Tax6_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax6_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Tax6_ID = Value
        End Set
    End Property
    Public Property Sub_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Sub_Category_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Sub_Category_ID = Value
        End Set
    End Property
    Public Property Deposit_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Deposit_Item_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Deposit_Item_ID = Value
        End Set
    End Property
    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal Value As String)
            m_Ref_Item_CD = Value
        End Set
    End Property
    Public Property Fract_YN() As String
        Get
            Return m_Fract_YN
        End Get
        Set(ByVal Value As String)
            m_Fract_YN = Value
        End Set
    End Property
    Public Property Color_ID() As Nullable(Of Decimal)
        Get
            Return m_Color_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Color_ID = Value
        End Set
    End Property
    Public Property Prompt_For_Description_YN() As String
        Get
            Return m_Prompt_For_Description_YN
        End Get
        Set(ByVal Value As String)
            m_Prompt_For_Description_YN = Value
        End Set
    End Property
    Public Property Prompt_For_Price_YN() As String
        Get
            Return m_Prompt_For_Price_YN
        End Get
        Set(ByVal Value As String)
            m_Prompt_For_Price_YN = Value
        End Set
    End Property
    Public Property POS_Discountable_YN() As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(ByVal Value As String)
            m_POS_Discountable_YN = Value
        End Set
    End Property
    Public Property Variable_Weight_YN() As String
        Get
            Return m_Variable_Weight_YN
        End Get
        Set(ByVal Value As String)
            m_Variable_Weight_YN = Value
        End Set
    End Property
    Public Property Food_Stamps_YN() As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(ByVal Value As String)
            m_Food_Stamps_YN = Value
        End Set
    End Property
    Public Property Rain_Check_YN() As String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(ByVal Value As String)
            m_Rain_Check_YN = Value
        End Set
    End Property
    Public Property Desc_TX() As String
        Get
            Return m_Desc_TX
        End Get
        Set(ByVal Value As String)
            m_Desc_TX = Value
        End Set
    End Property
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal Value As String)
            m_Style_TX = Value
        End Set
    End Property
    Public Property Ref_Unit_CD() As Nullable(Of Decimal)
        Get
            Return m_Ref_Unit_CD
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Ref_Unit_CD = Value
        End Set
    End Property
    Public Property Image_Url_TX() As String
        Get
            Return m_Image_Url_TX
        End Get
        Set(ByVal Value As String)
            m_Image_Url_TX = Value
        End Set
    End Property
    Public Property Discontinued_YN() As String
        Get
            Return m_Discontinued_YN
        End Get
        Set(ByVal Value As String)
            m_Discontinued_YN = Value
        End Set
    End Property
    ''' <summary>
    ''' PLU_TX and UPC_TX are Strings, so codes keep their leading zeros. "00123" stays five
    ''' characters, whereas the same digits stored in a Decimal would read back as 123.
    ''' </summary>
    Public Property PLU_TX() As String
        Get
            Return m_PLU_TX
        End Get
        Set(ByVal Value As String)
            m_PLU_TX = Value
        End Set
    End Property
    Public Property Override_Desc_YN() As String
        Get
            Return m_Override_Desc_YN
        End Get
        Set(ByVal Value As String)
            m_Override_Desc_YN = Value
        End Set
    End Property
    Public Property TransmitToScale_YN() As String
        Get
            Return m_TransmitToScale_YN
        End Get
        Set(ByVal Value As String)
            m_TransmitToScale_YN = Value
        End Set
    End Property
    Public Property Scale_Desc_TX() As String
        Get
            Return m_Scale_Desc_TX
        End Get
        Set(ByVal Value As String)
            m_Scale_Desc_TX = Value
        End Set
    End Property
    Public Property Wrapped_Tare_Wght_NR() As Nullable(Of Decimal)
        Get
            Return m_Wrapped_Tare_Wght_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Wrapped_Tare_Wght_NR = Value
        End Set
    End Property
    Public Property Unwrapped_Tare_Wght_NR() As Nullable(Of Decimal)
        Get
            Return m_Unwrapped_Tare_Wght_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Unwrapped_Tare_Wght_NR = Value
        End Set
    End Property
    Public Property Force_Tare_YN() As String
        Get
            Return m_Force_Tare_YN
        End Get
        Set(ByVal Value As String)
            m_Force_Tare_YN = Value
        End Set
    End Property
    Public Property Shelf_Life_TX() As String
        Get
            Return m_Shelf_Life_TX
        End Get
        Set(ByVal Value As String)
            m_Shelf_Life_TX = Value
        End Set
    End Property
    Public Property Product_Life_TX() As String
        Get
            Return m_Product_Life_TX
        End Get
        Set(ByVal Value As String)
            m_Product_Life_TX = Value
        End Set
    End Property
    Public Property Store_Ingredients_TX() As String
        Get
            Return m_Store_Ingredients_TX
        End Get
        Set(ByVal Value As String)
            m_Store_Ingredients_TX = Value
        End Set
    End Property
    Public Property No_Name_Overwrite_YN() As String
        Get
            Return m_No_Name_Overwrite_YN
        End Get
        Set(ByVal Value As String)
            m_No_Name_Overwrite_YN = Value
        End Set
    End Property
    Public Property No_Ingredients_Overwrite_YN() As String
        Get
            Return m_No_Ingredients_Overwrite_YN
        End Get
        Set(ByVal Value As String)
            m_No_Ingredients_Overwrite_YN = Value
        End Set
    End Property
    Public Property Label_Format2_TX() As String
        Get
            Return m_Label_Format2_TX
        End Get
        Set(ByVal Value As String)
            m_Label_Format2_TX = Value
        End Set
    End Property
    Public Property Label_Format_TX() As String
        Get
            Return m_Label_Format_TX
        End Get
        Set(ByVal Value As String)
            m_Label_Format_TX = Value
        End Set
    End Property
    ''' <summary>
    ''' Font sizes are Nullable Decimals, so a fractional value such as 8.5 is kept exactly and
    ''' Nothing marks an unset size. No lower or upper bound is applied.
    ''' </summary>
    Public Property Desc_Font_Size_NR() As Nullable(Of Decimal)
        Get
            Return m_Desc_Font_Size_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Desc_Font_Size_NR = Value
        End Set
    End Property
    Public Property Ingredient_Font_Size_NR() As Nullable(Of Decimal)
        Get
            Return m_Ingredient_Font_Size_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Ingredient_Font_Size_NR = Value
        End Set
    End Property
    Public Property Update_Base_Case_Costs_YN() As String
        Get
            Return m_Update_Base_Case_Costs_YN
        End Get
        Set(ByVal Value As String)
            m_Update_Base_Case_Costs_YN = Value
        End Set
    End Property
    Public Property Auto_Update_Cost_YN() As String
        Get
            Return m_Auto_Update_Cost_YN
        End Get
        Set(ByVal Value As String)
            m_Auto_Update_Cost_YN = Value
        End Set
    End Property
    Public Property Web_Item_YN() As String
        Get
            Return m_Web_Item_YN
        End Get
        Set(ByVal Value As String)
            m_Web_Item_YN = Value
        End Set
    End Property
    ''' <summary>
    ''' Serialize_YN is just another stored string. It has no link to the Serializable attribute on
    ''' the class and does not affect what binary serialization copies.
    ''' </summary>
    Public Property Serialize_YN() As String
        Get
            Return m_Serialize_YN
        End Get
        Set(ByVal Value As String)
            m_Serialize_YN = Value
        End Set
    End Property
    Public Property Website_Title_TX() As String
        Get
            Return m_Website_Title_TX
        End Get
        Set(ByVal Value As String)
            m_Website_Title_TX = Value
        End Set
    End Property
    Public Property Website_Handle_TX() As String
        Get
            Return m_Website_Handle_TX
        End Get
        Set(ByVal Value As String)
            m_Website_Handle_TX = Value
        End Set
    End Property
    Public Property Shipping_Weight_NR() As Nullable(Of Decimal)
        Get
            Return m_Shipping_Weight_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Shipping_Weight_NR = Value
        End Set
    End Property
    Public Property Ship_Length_NR() As Nullable(Of Decimal)
        Get
            Return m_Ship_Length_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Ship_Length_NR = Value
        End Set
    End Property
    Public Property Ship_Height_NR() As Nullable(Of Decimal)
        Get
            Return m_Ship_Height_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Ship_Height_NR = Value
        End Set
    End Property
    Public Property Ship_Width_NR() As Nullable(Of Decimal)
        Get
            Return m_Ship_Width_NR
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Ship_Width_NR = Value
        End Set
    End Property
    Public Property SEO_Desc_TX() As String
        Get
            Return m_SEO_Desc_TX
        End Get
        Set(ByVal Value As String)
            m_SEO_Desc_TX = Value
        End Set
    End Property
    Public Property SEO_Title_TX() As String
        Get
            Return m_SEO_Title_TX
        End Get
        Set(ByVal Value As String)
            m_SEO_Title_TX = Value
        End Set
    End Property
    Public Property Web_Desc_TX() As String
        Get
            Return m_Web_Desc_TX
        End Get
        Set(ByVal Value As String)
            m_Web_Desc_TX = Value
        End Set
    End Property
    Public Property Depreciation_Item_YN() As String
        Get
            Return m_Depreciation_Item_YN
        End Get
        Set(ByVal Value As String)
            m_Depreciation_Item_YN = Value
        End Set
    End Property
    Public Property Force_Shelf_Life_YN() As String
        Get
            Return m_Force_Shelf_Life_YN
        End Get
        Set(ByVal Value As String)
            m_Force_Shelf_Life_YN = Value
        End Set
    End Property
    Public Property Force_Product_Life_YN() As String
        Get
            Return m_Force_Product_Life_YN
        End Get
        Set(ByVal Value As String)
            m_Force_Product_Life_YN = Value
        End Set
    End Property
    Public Property DeleteFromScale_YN() As String
        Get
            Return m_DeleteFromScale_YN
        End Get
        Set(ByVal Value As String)
            m_DeleteFromScale_YN = Value
        End Set
    End Property
    Public Property Dont_Send_Nutrifacts_YN() As String
        Get
            Return m_Dont_Send_Nutrifacts_YN
        End Get
        Set(ByVal Value As String)
            m_Dont_Send_Nutrifacts_YN = Value
        End Set
    End Property
    Public Property Dept_Num_ID() As Nullable(Of Decimal)
        Get
            Return m_Dept_Num_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            m_Dept_Num_ID = Value
        End Set
    End Property
    ''' <summary>
    ''' The flag is only stored; no quantity or price is computed anywhere in this class, whatever
    ''' value it holds.
    ''' </summary>
    Public Property CalculateQtyFromPrice_YN() As String
        Get
            Return m_CalculateQtyFromPrice_YN
        End Get
        Set(ByVal Value As String)
            m_CalculateQtyFromPrice_YN = Value
        End Set
    End Property
    Public Property SendSpecialPrices_YN() As String
        Get
            Return m_SendSpecialPrices_YN
        End Get
        Set(ByVal Value As String)
            m_SendSpecialPrices_YN = Value
        End Set
    End Property
    Public Property Store_Name_TX() As String
        Get
            Return m_Store_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Store_Name_TX = Value
        End Set
    End Property
    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal Value As String)
            m_UPC_TX = Value
        End Set
    End Property
    Public Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            m_OriginalMod_DT = Value
        End Set
    End Property


End Class
