''' <summary>
''' Holds one category record: its identifier and name, the owning department's identifier and name,
''' reference values, a set of string flags, six default tax slots, account set and product group
''' values, a report-exclusion flag, and two StoreLiveCloud fields. Every property is a direct get
''' or set of a private field, so the object enforces no relationships among these values. The
''' bookkeeping members and OriginalMod_DT are state that callers manage. Because the class is
''' Serializable, all of these fields are written out together.
''' </summary>
<Serializable()> _
Public Class dtoHQCategory

    ''' <summary>
    ''' Nullable, so a category not yet given an identifier reads back as Nothing. A caller must
    ''' check HasValue before using Value.
    ''' </summary>
    Private m_Category_ID As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    ''' <summary>
    ''' Dept_ID and Dept_Name_TX sit side by side with no lookup between them. Changing Dept_ID
    ''' leaves Dept_Name_TX as it was, so a caller that moves a category to another department must
    ''' update both.
    ''' </summary>
    Private m_Dept_ID As System.Nullable(Of Decimal)
    Private m_Dept_Name_TX As String
    Private m_Ref_Item_CD As String
    ''' <summary>
    ''' Unrelated to Ref_Item_CD within this class. Either can be set or left empty without
    ''' affecting the other.
    ''' </summary>
    Private m_Ref_Custom_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' This and the other _YN fields in the class are plain strings. No setter restricts them to
    ''' particular letters, case or length, so code that compares them must cope with Nothing, empty
    ''' or mixed-case text.
    ''' </summary>
    Private m_Fract_YN As String
    Private m_Tax_YN As String
    Private m_Prompt_For_Price_YN As String
    Private m_POS_Discountable_YN As String
    Private m_Variable_Weight_YN As String
    Private m_Food_Stamps_YN As String
    Private m_Rain_Check_YN As String
    Private m_SubCategoryOverride_YN As String
    Private m_Creat_DT As System.Nullable(Of System.DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of System.DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' A nullable number with no check against any other record. Nothing means no value has been
    ''' set.
    ''' </summary>
    Private m_Account_Set_ID As System.Nullable(Of Decimal)
    Private m_Product_Group_TX As String
    ''' <summary>
    ''' The six default tax slots are separate nullable fields, not a list. Clearing slot 2 does not
    ''' shift slots 3 to 6 down, so with values in slots 1, 3 and 4, a reader going through 1 to 6
    ''' meets a gap at 2 and must skip any slot whose HasValue is False.
    ''' </summary>
    Private m_Default_Tax_ID1 As System.Nullable(Of Decimal)
    Private m_Default_Tax_ID2 As System.Nullable(Of Decimal)
    Private m_Default_Tax_ID3 As System.Nullable(Of Decimal)
    Private m_Default_Tax_ID4 As System.Nullable(Of Decimal)
    Private m_Default_Tax_ID5 As System.Nullable(Of Decimal)
    Private m_Default_Tax_ID6 As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Stored as given, like the other _YN strings. The class applies no default, so a new instance
    ''' holds Nothing here until assigned.
    ''' </summary>
    Private m_Exclude_From_Report_YN As String
    ''' <summary>
    ''' Held separately from Category_ID. The two identifiers are never compared or copied within
    ''' this class.
    ''' </summary>
    Private m_StoreLiveCloud_Category_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Independent of Mod_DT. Setting Mod_DT does not touch it, so code that relies on this
    ''' timestamp must assign it explicitly.
    ''' </summary>
    Private m_StoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of System.DateTime)

    ''' <summary>
    ''' Not updated by the Mod_DT setter. It keeps whatever a caller last assigned, which may differ
    ''' from Mod_DT at any time.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of System.DateTime)


    Private m_DtoGUID As Guid
    ''' <summary>
    ''' No constructor or setter here creates this identifier. Two instances can hold the same value
    ''' unless callers assign distinct ones.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(value As Guid)
            Me.m_DtoGUID = value
        End Set
    End Property

    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(value As Boolean)
            Me.m_IsInserted = value
        End Set
    End Property

    Private m_HasChanges As Boolean
    ''' <summary>
    ''' Not raised by any of the many setters in this class. Editing Name_TX or a tax slot leaves it
    ''' unchanged until a caller sets it.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(value As Boolean)
            Me.m_HasChanges = value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    ''' <summary>
    ''' A flag only. Setting it True clears no fields and does not affect IsInserted or HasChanges.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(value As Boolean)
            Me.m_IsDeleted = value
        End Set
    End Property

    Public Property Category_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Category_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Category_ID = value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(value As String)
            Me.m_Name_TX = value
        End Set
    End Property

    Public Property Dept_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Dept_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Dept_ID = value
        End Set
    End Property

    Public Property Dept_Name_TX() As String
        Get
            Return Me.m_Dept_Name_TX
        End Get
        Set(value As String)
            Me.m_Dept_Name_TX = value
        End Set
    End Property

    Public Property Ref_Item_CD() As String
        Get
            Return Me.m_Ref_Item_CD
        End Get
        Set(value As String)
            Me.m_Ref_Item_CD = value
        End Set
    End Property

    Public Property Ref_Custom_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Ref_Custom_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Ref_Custom_ID = value
        End Set
    End Property

    Public Property Fract_YN() As String
        Get
            Return Me.m_Fract_YN
        End Get
        Set(value As String)
            Me.m_Fract_YN = value
        End Set
    End Property

    Public Property Tax_YN() As String
        Get
            Return Me.m_Tax_YN
        End Get
        Set(value As String)
            Me.m_Tax_YN = value
        End Set
    End Property

    Public Property Prompt_For_Price_YN() As String
        Get
            Return Me.m_Prompt_For_Price_YN
        End Get
        Set(value As String)
            Me.m_Prompt_For_Price_YN = value
        End Set
    End Property

    Public Property POS_Discountable_YN() As String
        Get
            Return Me.m_POS_Discountable_YN
        End Get
        Set(value As String)
            Me.m_POS_Discountable_YN = value
        End Set
    End Property

    Public Property Variable_Weight_YN() As String
        Get
            Return Me.m_Variable_Weight_YN
        End Get
        Set(value As String)
            Me.m_Variable_Weight_YN = value
        End Set
    End Property

    Public Property Food_Stamps_YN() As String
        Get
            Return Me.m_Food_Stamps_YN
        End Get
        Set(value As String)
            Me.m_Food_Stamps_YN = value
        End Set
    End Property

    Public Property Rain_Check_YN() As String
        Get
            Return Me.m_Rain_Check_YN
        End Get
        Set(value As String)
            Me.m_Rain_Check_YN = value
        End Set
    End Property

    Public Property SubCategoryOverride_YN() As String
        Get
            Return Me.m_SubCategoryOverride_YN
        End Get
        Set(value As String)
            Me.m_SubCategoryOverride_YN = value
        End Set
    End Property

    Public Property Creat_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_Creat_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            Me.m_Creat_DT = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(value As String)
            Me.m_Creat_BY = value
        End Set
    End Property

    Public Property Mod_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_Mod_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            Me.m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(value As String)
            Me.m_Mod_BY = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(value As String)
            Me.m_Activ_YN = value
        End Set
    End Property

    Public Property Account_Set_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Account_Set_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Account_Set_ID = value
        End Set
    End Property

    Public Property Product_Group_TX() As String
        Get
            Return Me.m_Product_Group_TX
        End Get
        Set(value As String)
            Me.m_Product_Group_TX = value
        End Set
    End Property

    Public Property Default_Tax_ID1() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Default_Tax_ID1
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Default_Tax_ID1 = value
        End Set
    End Property

    Public Property Default_Tax_ID2() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Default_Tax_ID2
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Default_Tax_ID2 = value
        End Set
    End Property

    Public Property Default_Tax_ID3() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Default_Tax_ID3
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Default_Tax_ID3 = value
        End Set
    End Property

    Public Property Default_Tax_ID4() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Default_Tax_ID4
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Default_Tax_ID4 = value
        End Set
    End Property

    Public Property Default_Tax_ID5() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Default_Tax_ID5
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Default_Tax_ID5 = value
        End Set
    End Property

    ''' <summary>
    ''' The last of the six tax slots. Its getter returns the nullable exactly as stored, so an
    ''' unset slot comes back as Nothing, never as 0.
    ''' </summary>
    Public Property Default_Tax_ID6() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Default_Tax_ID6
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_Default_Tax_ID6 = value
        End Set
    End Property

    Public Property Exclude_From_Report_YN() As String
        Get
            Return Me.m_Exclude_From_Report_YN
        End Get
        Set(value As String)
            Me.m_Exclude_From_Report_YN = value
        End Set
    End Property

    Public Property StoreLiveCloud_Category_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_StoreLiveCloud_Category_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            Me.m_StoreLiveCloud_Category_ID = value
        End Set
    End Property

    Public Property StoreLiveCloud_LastLocalUpdate_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_StoreLiveCloud_LastLocalUpdate_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            Me.m_StoreLiveCloud_LastLocalUpdate_DT = value
        End Set
    End Property

    ''' <summary>
    ''' Pairs with Mod_DT only by name. The getter and setter touch nothing but their own field.
    ''' </summary>
    Public Property OriginalMod_DT() As System.Nullable(Of System.DateTime)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            Me.m_OriginalMod_DT = value
        End Set
    End Property

End Class
