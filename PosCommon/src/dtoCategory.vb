''' <summary>
''' Holds one category record as private fields, each behind a property that reads or writes the
''' field with no check or conversion. It also holds an array of subcategory objects and three
''' Boolean state flags. Because the class is marked Serializable, serializing an instance writes
''' every field, including the child array and each element in it, so the element type must itself
''' be serializable. No member calls another: setting a value never updates HasChanges, Mod_DT or
''' any other field. The code that fills or saves the object therefore decides the order and meaning
''' of those values.
''' </summary>
<Serializable()> _
Public Class dtoCategory
    ''' <summary>
    ''' Nothing until a caller assigns it. The property returns and stores the array reference
    ''' itself, so an element changed through either reference is seen through both.
    ''' </summary>
    Private m_SubCategories As dtoSubCategory()
    ''' <summary>
    ''' Nullable, so an unset identifier reads as Nothing with HasValue False, which is different
    ''' from a stored zero.
    ''' </summary>
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    ''' <summary>
    ''' Dept_ID and Dept_Name_TX are independent fields. Setting the identifier neither looks up nor
    ''' clears the name, so the two can disagree until a caller sets both.
    ''' </summary>
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Dept_Name_TX As String
    Private m_Ref_Item_CD As String
    Private m_Ref_Custom_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Each _YN field is a free String. No setter limits it to particular letters, and a field
    ''' never assigned stays Nothing, so code that compares it with a flag value must handle Nothing
    ''' and letter case itself.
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
    ''' Creat_DT and Mod_DT start as Nothing and change only when a caller assigns them; no setter
    ''' stamps the current time.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Account_Set_ID As Nullable(Of Decimal)
    Private m_Product_Group_TX As String
    ''' <summary>
    ''' The six default tax identifiers are separate nullable slots with no ordering rule. A gap,
    ''' such as slot 1 empty and slot 2 set, is stored exactly as given.
    ''' </summary>
    Private m_Default_Tax_ID1 As Nullable(Of Decimal)
    Private m_Default_Tax_ID2 As Nullable(Of Decimal)
    Private m_Default_Tax_ID3 As Nullable(Of Decimal)
    Private m_Default_Tax_ID4 As Nullable(Of Decimal)
    Private m_Default_Tax_ID5 As Nullable(Of Decimal)
    Private m_Default_Tax_ID6 As Nullable(Of Decimal)
    Private m_Exclude_From_Report_YN As String
    ''' <summary>
    ''' The StoreLiveCloud identifier and date are stored alongside the local identifiers with no
    ''' link between them; changing Category_ID does not touch either of them.
    ''' </summary>
    Private m_StoreLiveCloud_Category_ID As Nullable(Of Decimal)
    Private m_StoreLiveCloud_LastLocalUpdate_DT As Nullable(Of Date)
    Private m_Tax_Code_ID As Nullable(Of Decimal)
    Private m_Default_Target_Margin_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Kept apart from Mod_DT so both values can travel together. Writing Mod_DT leaves this field
    ''' unchanged, and writing this field leaves Mod_DT unchanged.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    ''' <summary>
    ''' A value-type Guid, so it can never be Nothing. Nothing in this class generates one, so it
    ''' keeps the default Guid until a caller assigns a value.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The three state flags are plain Booleans that start False. No code here sets them or keeps
    ''' them consistent, so an object reports IsInserted and IsDeleted together if a caller sets
    ''' both.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' Returns Nothing when no subcategory array has been assigned, so a loop over the result needs
    ''' a Nothing check first.
    ''' </summary>
    Public Property SubCategories() As dtoSubCategory()
        Get
            Return m_SubCategories
        End Get
        Set(ByVal value As dtoSubCategory())
            ' Stores the caller's array directly, so later edits made through the caller's
            ' reference show up here.
            m_SubCategories = value
        End Set
    End Property

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' Returns only the stored flag, not a value computed from other fields, so it becomes True
    ''' only when a caller sets it.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            Return m_Category_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Assigning Nothing clears the identifier. A number of any sign or scale is stored
            ' unchanged.
            m_Category_ID = value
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

    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            Return m_Dept_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Dept_ID = value
        End Set
    End Property

    Public Property Dept_Name_TX() As String
        Get
            Return m_Dept_Name_TX
        End Get
        Set(ByVal value As String)
            m_Dept_Name_TX = value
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

    Public Property Ref_Custom_ID() As Nullable(Of Decimal)
        Get
            Return m_Ref_Custom_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Ref_Custom_ID = value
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

    Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal value As String)
            m_Tax_YN = value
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

    Public Property SubCategoryOverride_YN() As String
        Get
            Return m_SubCategoryOverride_YN
        End Get
        Set(ByVal value As String)
            m_SubCategoryOverride_YN = value
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_Creat_DT = value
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

    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_Mod_DT = value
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

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Account_Set_ID() As Nullable(Of Decimal)
        Get
            Return m_Account_Set_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Account_Set_ID = value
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

    Public Property Default_Tax_ID1() As Nullable(Of Decimal)
        Get
            Return m_Default_Tax_ID1
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Default_Tax_ID1 = value
        End Set
    End Property

    Public Property Default_Tax_ID2() As Nullable(Of Decimal)
        Get
            Return m_Default_Tax_ID2
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Default_Tax_ID2 = value
        End Set
    End Property

    Public Property Default_Tax_ID3() As Nullable(Of Decimal)
        Get
            Return m_Default_Tax_ID3
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Default_Tax_ID3 = value
        End Set
    End Property

    Public Property Default_Tax_ID4() As Nullable(Of Decimal)
        Get
            Return m_Default_Tax_ID4
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Default_Tax_ID4 = value
        End Set
    End Property

    Public Property Default_Tax_ID5() As Nullable(Of Decimal)
        Get
            Return m_Default_Tax_ID5
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Default_Tax_ID5 = value
        End Set
    End Property

    ''' <summary>
    ''' Last of the six tax slots; the object has no place for a seventh default tax identifier.
    ''' </summary>
    Public Property Default_Tax_ID6() As Nullable(Of Decimal)
        Get
            Return m_Default_Tax_ID6
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Default_Tax_ID6 = value
        End Set
    End Property

    Public Property Exclude_From_Report_YN() As String
        Get
            Return m_Exclude_From_Report_YN
        End Get
        Set(ByVal value As String)
            m_Exclude_From_Report_YN = value
        End Set
    End Property

    Public Property StoreLiveCloud_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_StoreLiveCloud_Category_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_StoreLiveCloud_Category_ID = value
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

    Public Property Tax_Code_ID() As Nullable(Of Decimal)
        Get
            Return m_Tax_Code_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Tax_Code_ID = value
        End Set
    End Property

    ''' <summary>
    ''' The Decimal margin is kept exactly as given with no range check, so values such as 150 or -5
    ''' are stored as is.
    ''' </summary>
    Public Property Default_Target_Margin_NR() As Nullable(Of Decimal)
        Get
            Return m_Default_Target_Margin_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Default_Target_Margin_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Returns only what was last assigned here; no setter copies Mod_DT into this field.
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
