''' <summary>
''' Holds the values for one detail row as a flat set of private fields, each exposed through a
''' get/set property that does no checking or conversion. The values include identifiers, audit
''' stamps, label and tare settings, prices and a group of Y/N text flags. Callers fill an instance,
''' read it back, and can pass it through serialization because of the Serializable attribute, which
''' copies every field, including the hidden backing fields of the auto-implemented tracking flags
''' at the end. No data setter touches DtoGUID, IsInserted, HasChanges or IsDeleted, so whoever
''' edits the data must also set those. No property depends on another, so they can be assigned in
''' any order.
''' </summary>
<Serializable()> _
Public Class dtoV_ScaleBatchDtl

    ''' <summary>
    ''' Numeric keys and amounts use Nullable(Of Decimal), so an absent value stays distinct from
    ''' zero. Reading .Value while HasValue is False throws InvalidOperationException, so check
    ''' HasValue or call GetValueOrDefault first.
    ''' </summary>
    Private m_Scale_Batch_Dtl_ID As Nullable(Of Decimal)
    Private m_Scale_Batch_ID As Nullable(Of Decimal)
    Private m_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Audit stamps are nullable DateTime, so an unset stamp is Nothing rather than
    ''' DateTime.MinValue, and any date comparison has to handle the no-value case.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    ''' <summary>
    ''' Every field ending in _YN is a plain string, and nothing here limits it to Y or N. Under the
    ''' default binary comparison, a test such as Activ_YN = "Y" is False for Nothing and for a
    ''' lowercase "y" alike.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Log_TX As String
    Private m_Ref_Batch_Status_CD As String
    ''' <summary>
    ''' PLU, department number, shelf and product life, and the serving values are kept as text, so
    ''' a value such as 00123 keeps its leading zeros. Converting it to a number would give 123, and
    ''' the zeros would not come back.
    ''' </summary>
    Private m_PLU_TX As String
    Private m_Unit_Of_Measure_TX As String
    Private m_Item_Action_TX As String
    ''' <summary>
    ''' Price_NR and Reg_Price_NR are separate fields with no link between them. Decimal keeps an
    ''' amount such as 0.10 exact. VB arithmetic with a Nothing operand yields Nothing, so Price_NR
    ''' - Reg_Price_NR is Nothing when either side is unset.
    ''' </summary>
    Private m_Price_NR As Nullable(Of Decimal)
    Private m_Department_Number_TX As String
    ''' <summary>
    ''' Wrapped and unwrapped tare sit in separate nullable fields, and neither setter reads the
    ''' other or Force_Tare_YN, so keeping the three consistent is up to callers.
    ''' </summary>
    Private m_Wrapped_Tare_NR As Nullable(Of Decimal)
    Private m_Shelf_Life_TX As String
    Private m_Product_Life_TX As String
    Private m_Label_Format_TX As String
    ''' <summary>
    ''' The two label-format strings are independent; assigning one never changes the other.
    ''' </summary>
    Private m_Label_Format2_TX As String
    Private m_UPC_TX As String
    Private m_Serving_Size_TX As String
    Private m_Servings_Per_Container_TX As String
    Private m_Ingredient_ID_TX As String
    Private m_Item_Name_TX As String
    Private m_TransmitToScale_YN As String
    Private m_Scale_Unit_Of_Measure_TX As String
    Private m_Reg_Price_NR As Nullable(Of Decimal)
    Private m_Price_Type_TX As String
    Private m_Item_Size_TX As String
    Private m_Product_Group_TX As String
    Private m_Force_Tare_YN As String
    Private m_Nutrifact_ID_TX As String
    Private m_Scale_Batch_DT As Nullable(Of DateTime)
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_Desc_Font_Size_NR As Nullable(Of Decimal)
    Private m_Ingredient_Font_Size_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Ingredients_TX beside Store_Ingredients_TX, and Item_Name_TX beside Store_Item_Name_TX, let
    ''' both versions of the text be carried at once. The class never prefers one over the other.
    ''' </summary>
    Private m_Ingredients_TX As String
    Private m_Store_Ingredients_TX As String
    Private m_Store_Item_Name_TX As String
    Private m_Force_Product_Life_YN As String
    Private m_Force_Shelf_Life_YN As String
    Private m_Unwrapped_Tare_NR As Nullable(Of Decimal)
    Private m_Successfully_Transmitted_YN As String
    Private m_deleteFromScale_YN As String
    Private m_Dont_Send_Nutrifacts_YN As String
    Private m_VendorPartNo As String
    Private m_Vendor_Name_TX As String
    ''' <summary>
    ''' OriginalMod_DT is kept apart from Mod_DT, and no member copies one into the other, so it
    ''' holds only what a caller explicitly assigns.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Each property below is a plain pass-through to its matching field. The getter returns the
    ''' stored value and the setter stores whatever it receives, with no validation, trimming,
    ''' change flag or event.
    ''' </summary>
    Public Property Scale_Batch_Dtl_ID() As Nullable(Of Decimal)
        Get
            Return m_Scale_Batch_Dtl_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Scale_Batch_Dtl_ID = value
        End Set
    End Property
    Public Property Scale_Batch_ID() As Nullable(Of Decimal)
        Get
            Return m_Scale_Batch_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Scale_Batch_ID = value
        End Set
    End Property
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Creat_DT = value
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
    ''' Setting Mod_DT does not update OriginalMod_DT, Mod_BY or HasChanges; each must be assigned
    ''' separately.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Mod_DT = value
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
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property
    Public Property Log_TX() As String
        Get
            Return m_Log_TX
        End Get
        Set(value As String)
            m_Log_TX = value
        End Set
    End Property
    Public Property Ref_Batch_Status_CD() As String
        Get
            Return m_Ref_Batch_Status_CD
        End Get
        Set(value As String)
            m_Ref_Batch_Status_CD = value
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
    Public Property Unit_Of_Measure_TX() As String
        Get
            Return m_Unit_Of_Measure_TX
        End Get
        Set(value As String)
            m_Unit_Of_Measure_TX = value
        End Set
    End Property
    Public Property Item_Action_TX() As String
        Get
            Return m_Item_Action_TX
        End Get
        Set(value As String)
            m_Item_Action_TX = value
        End Set
    End Property
    ''' <summary>
    ''' In VB, Price_NR = 0 while Price_NR holds Nothing evaluates to Nothing, which an If treats as
    ''' False, and Price_NR &lt;&gt; 0 does the same. A missing price therefore passes neither test.
    ''' </summary>
    Public Property Price_NR() As Nullable(Of Decimal)
        Get
            Return m_Price_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Price_NR = value
        End Set
    End Property
    Public Property Department_Number_TX() As String
        Get
            Return m_Department_Number_TX
        End Get
        Set(value As String)
            m_Department_Number_TX = value
        End Set
    End Property
    Public Property Wrapped_Tare_NR() As Nullable(Of Decimal)
        Get
            Return m_Wrapped_Tare_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Wrapped_Tare_NR = value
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
    Public Property Product_Life_TX() As String
        Get
            Return m_Product_Life_TX
        End Get
        Set(value As String)
            m_Product_Life_TX = value
        End Set
    End Property
    Public Property Label_Format_TX() As String
        Get
            Return m_Label_Format_TX
        End Get
        Set(value As String)
            m_Label_Format_TX = value
        End Set
    End Property
    Public Property Label_Format2_TX() As String
        Get
            Return m_Label_Format2_TX
        End Get
        Set(value As String)
            m_Label_Format2_TX = value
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
    Public Property Serving_Size_TX() As String
        Get
            Return m_Serving_Size_TX
        End Get
        Set(value As String)
            m_Serving_Size_TX = value
        End Set
    End Property
    Public Property Servings_Per_Container_TX() As String
        Get
            Return m_Servings_Per_Container_TX
        End Get
        Set(value As String)
            m_Servings_Per_Container_TX = value
        End Set
    End Property
    Public Property Ingredient_ID_TX() As String
        Get
            Return m_Ingredient_ID_TX
        End Get
        Set(value As String)
            m_Ingredient_ID_TX = value
        End Set
    End Property
    Public Property Item_Name_TX() As String
        Get
            Return m_Item_Name_TX
        End Get
        Set(value As String)
            m_Item_Name_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Accepts any string. Changing it does not affect Successfully_Transmitted_YN or
    ''' deleteFromScale_YN.
    ''' </summary>
    Public Property TransmitToScale_YN() As String
        Get
            Return m_TransmitToScale_YN
        End Get
        Set(value As String)
            m_TransmitToScale_YN = value
        End Set
    End Property
    Public Property Scale_Unit_Of_Measure_TX() As String
        Get
            Return m_Scale_Unit_Of_Measure_TX
        End Get
        Set(value As String)
            m_Scale_Unit_Of_Measure_TX = value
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
    Public Property Price_Type_TX() As String
        Get
            Return m_Price_Type_TX
        End Get
        Set(value As String)
            m_Price_Type_TX = value
        End Set
    End Property
    Public Property Item_Size_TX() As String
        Get
            Return m_Item_Size_TX
        End Get
        Set(value As String)
            m_Item_Size_TX = value
        End Set
    End Property
    Public Property Product_Group_TX() As String
        Get
            Return m_Product_Group_TX
        End Get
        Set(value As String)
            m_Product_Group_TX = value
        End Set
    End Property
    Public Property Force_Tare_YN() As String
        Get
            Return m_Force_Tare_YN
        End Get
        Set(value As String)
            m_Force_Tare_YN = value
        End Set
    End Property
    Public Property Nutrifact_ID_TX() As String
        Get
            Return m_Nutrifact_ID_TX
        End Get
        Set(value As String)
            m_Nutrifact_ID_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Scale_Batch_DT is independent of Creat_DT and Mod_DT; none of the three is filled from
    ''' another.
    ''' </summary>
    Public Property Scale_Batch_DT() As Nullable(Of DateTime)
        Get
            Return m_Scale_Batch_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Scale_Batch_DT = value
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
    Public Property Desc_Font_Size_NR() As Nullable(Of Decimal)
        Get
            Return m_Desc_Font_Size_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Desc_Font_Size_NR = value
        End Set
    End Property
    Public Property Ingredient_Font_Size_NR() As Nullable(Of Decimal)
        Get
            Return m_Ingredient_Font_Size_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Ingredient_Font_Size_NR = value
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
    Public Property Store_Ingredients_TX() As String
        Get
            Return m_Store_Ingredients_TX
        End Get
        Set(value As String)
            m_Store_Ingredients_TX = value
        End Set
    End Property
    Public Property Store_Item_Name_TX() As String
        Get
            Return m_Store_Item_Name_TX
        End Get
        Set(value As String)
            m_Store_Item_Name_TX = value
        End Set
    End Property
    Public Property Force_Product_Life_YN() As String
        Get
            Return m_Force_Product_Life_YN
        End Get
        Set(value As String)
            m_Force_Product_Life_YN = value
        End Set
    End Property
    Public Property Force_Shelf_Life_YN() As String
        Get
            Return m_Force_Shelf_Life_YN
        End Get
        Set(value As String)
            m_Force_Shelf_Life_YN = value
        End Set
    End Property
    Public Property Unwrapped_Tare_NR() As Nullable(Of Decimal)
        Get
            Return m_Unwrapped_Tare_NR
        End Get
        Set(value As Nullable(Of Decimal))
            m_Unwrapped_Tare_NR = value
        End Set
    End Property
    ''' <summary>
    ''' This flag is stored as given and is not derived from TransmitToScale_YN; clearing or setting
    ''' one leaves the other unchanged.
    ''' </summary>
    Public Property Successfully_Transmitted_YN() As String
        Get
            Return m_Successfully_Transmitted_YN
        End Get
        Set(value As String)
            m_Successfully_Transmitted_YN = value
        End Set
    End Property
    ''' <summary>
    ''' VB ignores case when this property is called from code, but reflection lookups such as
    ''' Type.GetProperty match case by default, so the lowercase first letter matters there.
    ''' </summary>
    Public Property deleteFromScale_YN() As String
        Get
            Return m_deleteFromScale_YN
        End Get
        Set(value As String)
            m_deleteFromScale_YN = value
        End Set
    End Property
    Public Property Dont_Send_Nutrifacts_YN() As String
        Get
            Return m_Dont_Send_Nutrifacts_YN
        End Get
        Set(value As String)
            m_Dont_Send_Nutrifacts_YN = value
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
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(value As String)
            m_Vendor_Name_TX = value
        End Set
    End Property
    Public Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property

    ''' <summary>
    ''' Identifies this instance apart from its database keys. The class never generates a value for
    ''' it, so it holds the Guid type's default until a caller assigns one, for example with
    ''' Guid.NewGuid().
    ''' </summary>
    Private m_DtoGUID As Guid

    ''' <summary>
    ''' Written with an explicit backing field rather than as an auto-property, but it behaves the
    ''' same: no check and no side effect.
    ''' </summary>
    Public Property DtoGUID As Guid
    Get
        Return m_DtoGUID
    End Get
    Set(value As Guid)
        m_DtoGUID = value
    End Set
End Property

    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted are auto-implemented and start False. None of the data
    ''' setters above raises HasChanges, so edits through them leave all three flags as they were
    ''' until a caller sets them.
    ''' </summary>
    Public Property IsInserted As Boolean

    ''' <summary>
    ''' The three flags are independent Booleans, so an instance can be IsInserted and IsDeleted at
    ''' the same time; the class rules out no combination.
    ''' </summary>
    Public Property HasChanges As Boolean

    ''' <summary>
    ''' Because the class is Serializable, the hidden backing fields of these flags travel with the
    ''' object. Flag state set before a serialization round trip is still present after it.
    ''' </summary>
    Public Property IsDeleted As Boolean

End Class
