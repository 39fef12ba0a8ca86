''' <summary>
''' Carries a product category for transfer between layers: its name and department, behavior flags
''' stored as Y/N strings, audit fields, an account set, up to six default tax IDs, a tax code, and
''' values tied to a StoreLiveCloud category. Each property simply reads or writes its own private
''' field; there is no validation, defaulting or cross-field logic, so any combination of values can
''' be held. The Row Version region keeps OriginalMod_DT apart from Mod_DT, and the class never
''' copies one into the other. The common flags are plain stored values, changed only when a caller
''' sets them. Being Serializable, every private field travels with the object under runtime
''' serialization.
''' </summary>
<Serializable()>
Public Class dtoV_Category

#Region " Row Version "

    ''' <summary>
    ''' Independent of m_Mod_DT; changing Mod_DT leaves this value as it was.
    ''' </summary>
    Private m_OriginalMod_DT As DateTime?

    ''' <summary>
    ''' Setter stores the value unchanged; nothing here fills it from Mod_DT, so a caller must
    ''' assign it itself if it is needed.
    ''' </summary>
    Public Property OriginalMod_DT As DateTime?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As DateTime?)
            m_OriginalMod_DT = value
        End Set

    End Property
#End Region

#Region "Properties"
    ''' <summary>
    ''' Nullable so a category not yet given an ID can still be carried; Nothing and 0 are different
    ''' states.
    ''' </summary>
    Private m_Category_ID As Decimal?
    Private m_Name_TX As String
    Private m_Dept_ID As Decimal?
    ''' <summary>
    ''' Stored next to Dept_ID but not looked up from it; if Dept_ID changes, this name stays as it
    ''' was until a caller sets it too.
    ''' </summary>
    Private m_Dept_Name_TX As String
    Private m_Ref_Item_CD As String
    Private m_Ref_Custom_ID As Decimal?
    ''' <summary>
    ''' These Y/N fields through m_SubCategoryOverride_YN are free text; the class accepts any
    ''' string, including Nothing, and does not map them to Boolean.
    ''' </summary>
    Private m_Fract_YN As String
    Private m_Tax_YN As String
    Private m_Prompt_For_Price_YN As String
    Private m_POS_Discountable_YN As String
    Private m_Variable_Weight_YN As String
    Private m_Food_Stamps_YN As String
    Private m_Rain_Check_YN As String
    Private m_SubCategoryOverride_YN As String
    ''' <summary>
    ''' Audit fields are plain values; nothing in the class stamps the current time or user.
    ''' </summary>
    Private m_Creat_DT As DateTime?
    Private m_Creat_BY As String
    Private m_Mod_DT As DateTime?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Account_Set_ID As Decimal?
    Private m_Product_Group_TX As String
    ''' <summary>
    ''' Six independent nullable slots; the class does not require them to be filled in order, so
    ''' slot 3 can hold a value while slots 1 and 2 are Nothing.
    ''' </summary>
    Private m_Default_Tax_ID1 As Decimal?
    Private m_Default_Tax_ID2 As Decimal?
    Private m_Default_Tax_ID3 As Decimal?
    Private m_Default_Tax_ID4 As Decimal?
    Private m_Default_Tax_ID5 As Decimal?
    Private m_Default_Tax_ID6 As Decimal?
    Private m_Exclude_From_Report_YN As String
    ''' <summary>
    ''' Kept separately from Category_ID; no rule here links the two IDs.
    ''' </summary>
    Private m_StoreLiveCloud_Category_ID As Decimal?
    ''' <summary>
    ''' Nullable date with no automatic update; it changes only when a caller assigns it.
    ''' </summary>
    Private m_StoreLiveCloud_LastLocalUpdate_DT As DateTime?
    ''' <summary>
    ''' Separate from the six default tax IDs; setting one does not affect the others.
    ''' </summary>
    Private m_Tax_Code_ID As Decimal?
#End Region

#Region "DTO Common Properties"
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Never generated here; it keeps its default until a caller assigns one.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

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
    ''' <summary>
    ''' Not raised by any setter in this class, so editing Name_TX or any other field leaves it
    ''' unchanged.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    ''' <summary>
    ''' Setting this does not clear the category's data; all other properties stay readable.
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

    ''' <summary>
    ''' Setter stores any nullable decimal without a range check, so negative or fractional values
    ''' are kept as given.
    ''' </summary>
    Public Property Category_ID As Decimal?
        Get
            Return m_Category_ID
        End Get
        Set(value As Decimal?)
            m_Category_ID = value
        End Set
    End Property
    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
        End Set
    End Property
    Public Property Dept_ID As Decimal?
        Get
            Return m_Dept_ID
        End Get
        Set(value As Decimal?)
            m_Dept_ID = value
        End Set
    End Property
    Public Property Dept_Name_TX As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(value As String)
            m_Dept_Name_TX = value
        End Set
    End Property
    Public Property Ref_Item_CD As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(value As String)
            m_Ref_Item_CD = value
        End Set
    End Property
    ''' <summary>
    ''' Nullable; Nothing means no custom reference is set.
    ''' </summary>
    Public Property Ref_Custom_ID As Decimal?
        Get
            Return m_Ref_Custom_ID
        End Get
        Set(value As Decimal?)
            m_Ref_Custom_ID = value
        End Set
    End Property
    Public Property Fract_YN As String
        Get
            Return m_Fract_YN
        End Get
        Set(value As String)
            m_Fract_YN = value
        End Set
    End Property
    Public Property Tax_YN As String
        Get
            Return m_Tax_YN
        End Get
        Set(value As String)
            m_Tax_YN = value
        End Set
    End Property
    Public Property Prompt_For_Price_YN As String
        Get
            Return m_Prompt_For_Price_YN
        End Get
        Set(value As String)
            m_Prompt_For_Price_YN = value
        End Set
    End Property
    Public Property POS_Discountable_YN As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(value As String)
            m_POS_Discountable_YN = value
        End Set
    End Property
    Public Property Variable_Weight_YN As String
        Get
            Return m_Variable_Weight_YN
        End Get
        Set(value As String)
            m_Variable_Weight_YN = value
        End Set
    End Property
    Public Property Food_Stamps_YN As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(value As String)
            m_Food_Stamps_YN = value
        End Set
    End Property
    Public Property Rain_Check_YN As String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(value As String)
            m_Rain_Check_YN = value
        End Set
    End Property
    Public Property SubCategoryOverride_YN As String
        Get
            Return m_SubCategoryOverride_YN
        End Get
        Set(value As String)
            m_SubCategoryOverride_YN = value
        End Set
    End Property

    Public Property Creat_DT As DateTime?
        Get
            Return m_Creat_DT
        End Get
        Set(value As DateTime?)
            m_Creat_DT = value
        End Set
    End Property
    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property
    Public Property Mod_DT As DateTime?
        Get
            Return m_Mod_DT
        End Get
        Set(value As DateTime?)
            m_Mod_DT = value
        End Set
    End Property
    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property
    Public Property Account_Set_ID As Decimal?
        Get
            Return m_Account_Set_ID
        End Get
        Set(value As Decimal?)
            m_Account_Set_ID = value
        End Set
    End Property
    Public Property Product_Group_TX As String
        Get
            Return m_Product_Group_TX
        End Get
        Set(value As String)
            m_Product_Group_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Each Default_Tax_ID property below reads and writes only its own field; none of them falls
    ''' back to another slot when empty.
    ''' </summary>
    Public Property Default_Tax_ID1 As Decimal?
        Get
            Return m_Default_Tax_ID1
        End Get
        Set(value As Decimal?)
            m_Default_Tax_ID1 = value
        End Set
    End Property
    Public Property Default_Tax_ID2 As Decimal?
        Get
            Return m_Default_Tax_ID2
        End Get
        Set(value As Decimal?)
            m_Default_Tax_ID2 = value
        End Set
    End Property
    Public Property Default_Tax_ID3 As Decimal?
        Get
            Return m_Default_Tax_ID3
        End Get
        Set(value As Decimal?)
            m_Default_Tax_ID3 = value
        End Set
    End Property
    Public Property Default_Tax_ID4 As Decimal?
        Get
            Return m_Default_Tax_ID4
        End Get
        Set(value As Decimal?)
            m_Default_Tax_ID4 = value
        End Set
    End Property
    Public Property Default_Tax_ID5 As Decimal?
        Get
            Return m_Default_Tax_ID5
        End Get
        Set(value As Decimal?)
            m_Default_Tax_ID5 = value
        End Set
    End Property
    ''' <summary>
    ''' Last of the six slots; there is no seventh, and no collection view over them.
    ''' </summary>
    Public Property Default_Tax_ID6 As Decimal?
        Get
            Return m_Default_Tax_ID6
        End Get
        Set(value As Decimal?)
            m_Default_Tax_ID6 = value
        End Set
    End Property
    Public Property Exclude_From_Report_YN As String
        Get
            Return m_Exclude_From_Report_YN
        End Get
        Set(value As String)
            m_Exclude_From_Report_YN = value
        End Set
    End Property
    ''' <summary>
    ''' Nothing here means no StoreLiveCloud category is linked; the class does not check the value.
    ''' </summary>
    Public Property StoreLiveCloud_Category_ID As Decimal?
        Get
            Return m_StoreLiveCloud_Category_ID
        End Get
        Set(value As Decimal?)
            m_StoreLiveCloud_Category_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Changes only through this setter; editing other fields does not refresh it.
    ''' </summary>
    Public Property StoreLiveCloud_LastLocalUpdate_DT As DateTime?
        Get
            Return m_StoreLiveCloud_LastLocalUpdate_DT
        End Get
        Set(value As DateTime?)
            m_StoreLiveCloud_LastLocalUpdate_DT = value
        End Set
    End Property

    ''' <summary>
    ''' Nullable, so no tax code can be told apart from a code of 0.
    ''' </summary>
    Public Property Tax_Code_ID As Decimal?
        Get
            Return m_Tax_Code_ID
        End Get
        Set(value As Decimal?)
            m_Tax_Code_ID = value
        End Set
    End Property
End Class
