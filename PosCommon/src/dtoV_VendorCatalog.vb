' Carries one vendor catalog item as a flat, serializable record. It holds identifiers and display
' names for department, category and unit, descriptive and scale data, quantities, prices and
' costs, purchase history, item links and bookkeeping flags. Each property is a direct
' pass-through to its private field, so no value is validated, looked up or derived from another.
' An ID and its matching name, or a price and its unit price, can disagree unless the filling code
' keeps them in step. The setters never set the flags, so callers must set HasChanges or IsDeleted
' themselves.
Option Explicit On

''' <summary>
''' Runtime serialization copies each private field by name, so renaming, retyping or removing one
''' changes the serialized form and can stop earlier objects from being read.
''' </summary>
<System.Serializable()>
Public Class dtoV_VendorCatalog

#Region " Variables "

    ''' <summary>
    ''' Numeric values are Nullable(Of Decimal), which keeps an unset value (Nothing) apart from 0.
    ''' Calling .Value on an unset one throws InvalidOperationException.
    ''' </summary>
    Private m_Vendor_Catalog_ID As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    ''' <summary>
    ''' Dept_ID, Category_ID and Sub_Category_ID sit beside the text fields Dept, Category and
    ''' Sub_Category with no lookup between them. Changing an ID leaves the matching name as it was.
    ''' </summary>
    Private m_Dept_ID As System.Nullable(Of Decimal)
    Private m_Category_ID As System.Nullable(Of Decimal)
    Private m_Vendor_Category_Name_TX As String
    Private m_Sub_Category_ID As System.Nullable(Of Decimal)
    Private m_Size_TX As String
    ''' <summary>
    ''' Ref_Unit_CD is a nullable number while Unit_Name_TX is text, and neither is derived from the
    ''' other.
    ''' </summary>
    Private m_Ref_Unit_CD As System.Nullable(Of Decimal)
    Private m_Mfg_TX As String
    Private m_Image_Url_TX As String
    Private m_Creat_BY As String
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Activ_YN As String
    Private m_Dept As String
    Private m_Category As String
    Private m_Sub_Category As String
    Private m_Unit_Name_TX As String
    Private m_TransmitToScale_YN As String
    ''' <summary>
    ''' PLU_TX and UPC_TX are strings, so codes keep their leading zeros and exact length. For
    ''' example, "012345" stays six characters, where a numeric type would store 12345.
    ''' </summary>
    Private m_PLU_TX As String
    ''' <summary>
    ''' Tare weights are two independent nullable numbers. No unit is attached, and no check
    ''' compares the wrapped weight with the unwrapped one.
    ''' </summary>
    Private m_Wrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
    Private m_Unwrapped_Tare_Wght_NR As System.Nullable(Of Decimal)
    Private m_Ingredients_TX As String
    Private m_Ingredients_ID As System.Nullable(Of Decimal)
    Private m_Shelf_Life_TX As String
    Private m_Product_Life_TX As String
    Private m_UPC_TX As String
    Private m_Origin_TX As String
    ''' <summary>
    ''' Order_Qty_NR is not checked against Min_Order_Qty_NR, so an order quantity of 2 is accepted
    ''' with a minimum of 5.
    ''' </summary>
    Private m_Min_Order_Qty_NR As System.Nullable(Of Decimal)
    Private m_Order_Qty_NR As System.Nullable(Of Decimal)
    Private m_Case_Qty_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Price, cost, markup and the unit figures are all stored as given. With Price_NR 24 and
    ''' Case_Qty_NR 12, Unit_Price_NR still holds whatever was last assigned, not 2, and
    ''' SuggestedMarkup_NR is not applied to Cost_NR here.
    ''' </summary>
    Private m_Price_NR As System.Nullable(Of Decimal)
    Private m_Cost_NR As System.Nullable(Of Decimal)
    Private m_SuggestedMarkup_NR As System.Nullable(Of Decimal)
    Private m_CaseUPC As String
    Private m_Unit_Price_NR As System.Nullable(Of Decimal)
    Private m_Unit_Cost_NR As System.Nullable(Of Decimal)
    Private m_Vendor_Num_TX As String
    Private m_Vendor_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Setting Last_Puchase_Price_NR does not move the previous value into Prev_Puchase_Price_NR or
    ''' touch Puchase_Price_Start_DT. Callers must shift these fields themselves, in the order they
    ''' need.
    ''' </summary>
    Private m_Last_Puchase_DT As System.Nullable(Of Date)
    Private m_Last_Puchase_Qty_NR As System.Nullable(Of Decimal)
    Private m_Last_Puchase_Price_NR As System.Nullable(Of Decimal)
    Private m_Prev_Puchase_Price_NR As System.Nullable(Of Decimal)
    Private m_Puchase_Price_Start_DT As System.Nullable(Of Date)
    Private m_Last_Freight_Cost_NR As System.Nullable(Of Decimal)
    Private m_Last_Price_Origin_TX As String
    ''' <summary>
    ''' On_Sale_YN and the other _YN fields are plain strings with no restriction to particular
    ''' letters.
    ''' </summary>
    Private m_On_Sale_YN As String
    Private m_Servings_Per_Container_TX As String
    Private m_Serving_Size_Description_TX As String
    ''' <summary>
    ''' Item_ID, Vendor_Catalog_Header_ID and Store_Catalog_ID are optional links, and each may be
    ''' Nothing independently of the others.
    ''' </summary>
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_Vendor_Category_CD As String
    Private m_Vendor_Catalog_Header_ID As System.Nullable(Of Decimal)
    Private m_Store_Catalog_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Held apart from m_Mod_DT. Nothing here copies between them, so they match only when a caller
    ''' sets both.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' Guid is a structure and cannot be Nothing. It keeps its default until assigned, and the
    ''' Boolean flags below start False.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

#Region " Properties "

    ''' <summary>
    ''' Replacing the Guid changes the object's identity with no check for clashes with other
    ''' objects.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            Me.m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' Editing any property leaves this flag untouched. Code that needs change tracking must set it
    ''' True itself.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            Me.m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Marking an item deleted keeps every other value, so the record can still be read after the
    ''' flag is set.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            Me.m_IsDeleted = value
        End Set
    End Property

    Public Property Vendor_Catalog_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Vendor_Catalog_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Vendor_Catalog_ID = value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Name_TX = value
        End Set
    End Property

    Public Property Dept_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Dept_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Dept_ID = value
        End Set
    End Property

    Public Property Category_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Category_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Category_ID = value
        End Set
    End Property

    Public Property Vendor_Category_Name_TX() As String
        Get
            Return Me.m_Vendor_Category_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Vendor_Category_Name_TX = value
        End Set
    End Property

    Public Property Sub_Category_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Sub_Category_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Sub_Category_ID = value
        End Set
    End Property

    Public Property Size_TX() As String
        Get
            Return Me.m_Size_TX
        End Get
        Set(ByVal value As String)
            Me.m_Size_TX = value
        End Set
    End Property

    ''' <summary>
    ''' The Ref_Unit_CD setter stores any decimal, fractions included, since no list of valid codes
    ''' is checked here.
    ''' </summary>
    Public Property Ref_Unit_CD() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Ref_Unit_CD
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Ref_Unit_CD = value
        End Set
    End Property

    Public Property Mfg_TX() As String
        Get
            Return Me.m_Mfg_TX
        End Get
        Set(ByVal value As String)
            Me.m_Mfg_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Image_Url_TX is not parsed or checked, so a relative path, an empty string or malformed text
    ''' is stored as is.
    ''' </summary>
    Public Property Image_Url_TX() As String
        Get
            Return Me.m_Image_Url_TX
        End Get
        Set(ByVal value As String)
            Me.m_Image_Url_TX = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal value As String)
            Me.m_Creat_BY = value
        End Set
    End Property

    ''' <summary>
    ''' Audit stamps are not filled automatically. Creat_DT and Mod_DT stay Nothing until a caller
    ''' sets them.
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_Creat_DT
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.m_Creat_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal value As String)
            Me.m_Mod_BY = value
        End Set
    End Property

    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_Mod_DT
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.m_Mod_DT = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal value As String)
            Me.m_Activ_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Dept is a display string kept alongside Dept_ID, and setting it does not change the ID.
    ''' </summary>
    Public Property Dept() As String
        Get
            Return Me.m_Dept
        End Get
        Set(ByVal value As String)
            Me.m_Dept = value
        End Set
    End Property

    Public Property Category() As String
        Get
            Return Me.m_Category
        End Get
        Set(ByVal value As String)
            Me.m_Category = value
        End Set
    End Property

    Public Property Sub_Category() As String
        Get
            Return Me.m_Sub_Category
        End Get
        Set(ByVal value As String)
            Me.m_Sub_Category = value
        End Set
    End Property

    Public Property Unit_Name_TX() As String
        Get
            Return Me.m_Unit_Name_TX
        End Get
        Set(ByVal value As String)
            Me.m_Unit_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' TransmitToScale_YN is stored as text, and setting it triggers nothing. It is only a value
    ''' for other code to read.
    ''' </summary>
    Public Property TransmitToScale_YN() As String
        Get
            Return Me.m_TransmitToScale_YN
        End Get
        Set(ByVal value As String)
            Me.m_TransmitToScale_YN = value
        End Set
    End Property

    Public Property PLU_TX() As String
        Get
            Return Me.m_PLU_TX
        End Get
        Set(ByVal value As String)
            Me.m_PLU_TX = value
        End Set
    End Property

    Public Property Wrapped_Tare_Wght_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Wrapped_Tare_Wght_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Wrapped_Tare_Wght_NR = value
        End Set
    End Property

    Public Property Unwrapped_Tare_Wght_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Unwrapped_Tare_Wght_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Unwrapped_Tare_Wght_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Ingredients_TX and Ingredients_ID are independent. Setting the ID does not load the text,
    ''' and the text may be present with no ID.
    ''' </summary>
    Public Property Ingredients_TX() As String
        Get
            Return Me.m_Ingredients_TX
        End Get
        Set(ByVal value As String)
            Me.m_Ingredients_TX = value
        End Set
    End Property

    Public Property Ingredients_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Ingredients_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Ingredients_ID = value
        End Set
    End Property

    Public Property Shelf_Life_TX() As String
        Get
            Return Me.m_Shelf_Life_TX
        End Get
        Set(ByVal value As String)
            Me.m_Shelf_Life_TX = value
        End Set
    End Property

    Public Property Product_Life_TX() As String
        Get
            Return Me.m_Product_Life_TX
        End Get
        Set(ByVal value As String)
            Me.m_Product_Life_TX = value
        End Set
    End Property

    ''' <summary>
    ''' UPC_TX is not checked for length or check digit, so any text is accepted.
    ''' </summary>
    Public Property UPC_TX() As String
        Get
            Return Me.m_UPC_TX
        End Get
        Set(ByVal value As String)
            Me.m_UPC_TX = value
        End Set
    End Property

    Public Property Origin_TX() As String
        Get
            Return Me.m_Origin_TX
        End Get
        Set(ByVal value As String)
            Me.m_Origin_TX = value
        End Set
    End Property

    Public Property Min_Order_Qty_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Min_Order_Qty_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Min_Order_Qty_NR = value
        End Set
    End Property

    Public Property Order_Qty_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Order_Qty_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Order_Qty_NR = value
        End Set
    End Property

    Public Property Case_Qty_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Case_Qty_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Case_Qty_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Price_NR accepts Nothing, 0 and negatives alike. A margin such as (Price - Cost) / Price
    ''' throws DivideByZeroException for a Decimal price of 0, and yields Nothing when the price is
    ''' unset.
    ''' </summary>
    Public Property Price_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Price_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Price_NR = value
        End Set
    End Property

    Public Property Cost_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Cost_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Cost_NR = value
        End Set
    End Property

    Public Property SuggestedMarkup_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_SuggestedMarkup_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_SuggestedMarkup_NR = value
        End Set
    End Property

    ''' <summary>
    ''' CaseUPC is text kept separate from UPC_TX. No rule links it to UPC_TX or to Case_Qty_NR.
    ''' </summary>
    Public Property CaseUPC() As String
        Get
            Return Me.m_CaseUPC
        End Get
        Set(ByVal value As String)
            Me.m_CaseUPC = value
        End Set
    End Property

    ''' <summary>
    ''' Unit_Price_NR and Unit_Cost_NR are plain stored values. They do not follow changes to
    ''' Price_NR, Cost_NR or Case_Qty_NR.
    ''' </summary>
    Public Property Unit_Price_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Unit_Price_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Unit_Price_NR = value
        End Set
    End Property

    Public Property Unit_Cost_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Unit_Cost_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Unit_Cost_NR = value
        End Set
    End Property

    Public Property Vendor_Num_TX() As String
        Get
            Return Me.m_Vendor_Num_TX
        End Get
        Set(ByVal value As String)
            Me.m_Vendor_Num_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Vendor_ID and Vendor_Num_TX are separate, and neither is looked up from the other.
    ''' </summary>
    Public Property Vendor_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Vendor_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Vendor_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Last_Puchase_DT can be set without a quantity or price, and the reverse, because each
    ''' purchase field stands alone.
    ''' </summary>
    Public Property Last_Puchase_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_Last_Puchase_DT
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.m_Last_Puchase_DT = value
        End Set
    End Property

    Public Property Last_Puchase_Qty_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Last_Puchase_Qty_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Last_Puchase_Qty_NR = value
        End Set
    End Property

    Public Property Last_Puchase_Price_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Last_Puchase_Price_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Last_Puchase_Price_NR = value
        End Set
    End Property

    Public Property Prev_Puchase_Price_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Prev_Puchase_Price_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Prev_Puchase_Price_NR = value
        End Set
    End Property

    Public Property Puchase_Price_Start_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_Puchase_Price_Start_DT
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.m_Puchase_Price_Start_DT = value
        End Set
    End Property

    ''' <summary>
    ''' Last_Freight_Cost_NR is not added into any cost figure here, so Cost_NR and Unit_Cost_NR are
    ''' unaffected by it.
    ''' </summary>
    Public Property Last_Freight_Cost_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Last_Freight_Cost_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Last_Freight_Cost_NR = value
        End Set
    End Property

    Public Property Last_Price_Origin_TX() As String
        Get
            Return Me.m_Last_Price_Origin_TX
        End Get
        Set(ByVal value As String)
            Me.m_Last_Price_Origin_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Setting On_Sale_YN does not change Price_NR or any other price field.
    ''' </summary>
    Public Property On_Sale_YN() As String
        Get
            Return Me.m_On_Sale_YN
        End Get
        Set(ByVal value As String)
            Me.m_On_Sale_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Servings and serving size are text, so a value like "about 4" is kept as written and needs
    ''' parsing before any arithmetic.
    ''' </summary>
    Public Property Servings_Per_Container_TX() As String
        Get
            Return Me.m_Servings_Per_Container_TX
        End Get
        Set(ByVal value As String)
            Me.m_Servings_Per_Container_TX = value
        End Set
    End Property

    Public Property Serving_Size_Description_TX() As String
        Get
            Return Me.m_Serving_Size_Description_TX
        End Get
        Set(ByVal value As String)
            Me.m_Serving_Size_Description_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Item_ID may stay Nothing while the rest of the record is filled, so readers must test
    ''' HasValue before using it.
    ''' </summary>
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Item_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Item_ID = value
        End Set
    End Property

    Public Property Vendor_Category_CD() As String
        Get
            Return Me.m_Vendor_Category_CD
        End Get
        Set(ByVal value As String)
            Me.m_Vendor_Category_CD = value
        End Set
    End Property

    Public Property Vendor_Catalog_Header_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Vendor_Catalog_Header_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Vendor_Catalog_Header_ID = value
        End Set
    End Property

    Public Property Store_Catalog_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Store_Catalog_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            Me.m_Store_Catalog_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Changing Mod_DT later does not update this value, and setting this leaves Mod_DT alone.
    ''' </summary>
    Public Property OriginalMod_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            Me.m_OriginalMod_DT = value
        End Set
    End Property

#End Region

End Class
