''' <summary>
''' Holds one sale detail row as a serializable bag of values. Each private field has a matching
''' public property whose getter returns it and whose setter stores the argument unchanged, with no
''' validation, defaulting or cross-field arithmetic. Numeric and date columns are Nullable, so a
''' missing value stays distinct from zero, while flag-like columns are plain strings. DtoGUID,
''' IsInserted, HasChanges and IsDeleted carry tracking state that no setter here updates, so the
''' code that creates, edits or persists the object must set them itself. Because of the
''' Serializable attribute, runtime formatters copy the private fields, tracking flags included.
''' </summary>
<Serializable()> _
Public Class dtoSaleDtl

    ''' <summary>
    ''' Identifier fields use Nullable(Of Decimal). HasValue is False until a value is assigned, so
    ''' a row with no key yet can be told apart from one whose key is zero.
    ''' </summary>
    Private m_Sale_Dtl_ID As System.Nullable(Of Decimal)
    Private m_Sale_ID As System.Nullable(Of Decimal)
    Private m_Item_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Text fields start as Nothing, so code that reads them must allow for a null reference.
    ''' </summary>
    Private m_Sku_TX As String
    Private m_Name_TX As String
    ''' <summary>
    ''' Quantity, price and amount fields are separate slots. Nothing in the class multiplies or
    ''' totals them, so a caller that changes one must update any related field itself.
    ''' </summary>
    Private m_Qty_Sold_NR As System.Nullable(Of Decimal)
    Private m_Unit_Price_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Flag columns ending in YN are plain strings. Their setters accept any text, lower case and
    ''' Nothing included, so every comparison must cope with that.
    ''' </summary>
    Private m_Tax_YN As String
    Private m_Percent_NR As System.Nullable(Of Decimal)
    Private m_Scan_TX As String
    Private m_Ref_Sale_Dtl_CD As String
    Private m_ERRCRCT_YN As String
    Private m_Calc_Qty_Sold As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Nullable(Of Date) keeps an unset date as Nothing instead of Date.MinValue, so a missing date
    ''' cannot be mistaken for a real one.
    ''' </summary>
    Private m_Sale_Dtl_DT As System.Nullable(Of Date)
    Private m_POS_Sale_Dtl_ID As System.Nullable(Of Decimal)
    Private m_Old_Price_NR As System.Nullable(Of Decimal)
    Private m_Parent_POS_Sale_Dtl_ID As System.Nullable(Of Decimal)
    Private m_Return_ID As System.Nullable(Of Decimal)
    Private m_POS_Discountable_YN As String
    Private m_Food_Stamps_YN As String
    Private m_Dept_ID As System.Nullable(Of Decimal)
    Private m_Category_ID As System.Nullable(Of Decimal)
    Private m_Sub_Category_ID As System.Nullable(Of Decimal)
    Private m_Cost_NR As System.Nullable(Of Decimal)
    Private m_Reg_Sell_Price_NR As System.Nullable(Of Decimal)
    Private m_POS_Sale_NR As System.Nullable(Of Decimal)
    Private m_Dol_Sold_NR As System.Nullable(Of Decimal)
    Private m_Account_Tx As String
    Private m_Creat_BY As String
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Activ_YN As String
    ''' <summary>
    ''' Store and customer ids are bare values. The object holds no link to a store or customer
    ''' record and checks nothing against one.
    ''' </summary>
    Private m_Store_ID As System.Nullable(Of Decimal)
    Private m_Ext_Price_NR As System.Nullable(Of Decimal)
    Private m_Ref_Price_CD As String
    Private m_Trans_DT As System.Nullable(Of Date)
    Private m_Void_YN As String
    Private m_Modifiers_TX As String
    Private m_Ref_Cust_Group_ID As System.Nullable(Of Decimal)
    Private m_Cust_ID As System.Nullable(Of Decimal)
    Private m_Parent_POS_SALE_NR As System.Nullable(Of Decimal)
    Private m_OriginalMod_DT As System.Nullable(Of Date)


    ''' <summary>
    ''' A Guid is a value type, so this field is never Nothing. The constructor does not create one,
    ''' so callers that use it to tell instances apart must assign it.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Declared with no access modifier, which for a property in a Visual Basic class means Public,
    ''' the same as the data properties below.
    ''' </summary>
    Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            Me.m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' The three state flags start False and are independent of each other. Nothing stops
    ''' IsInserted and IsDeleted from both being True, so the code that reads them decides which one
    ''' takes effect.
    ''' </summary>
    Private m_IsInserted As Boolean
    Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsInserted = Value
        End Set
    End Property

    ''' <summary>
    ''' No setter in the class raises this flag. Assigning Unit_Price_NR, for example, leaves
    ''' HasChanges False unless the caller sets it as well.
    ''' </summary>
    Private m_HasChanges As Boolean
    Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            Me.m_HasChanges = Value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsDeleted = Value
        End Set
    End Property



    ''' <summary>
    ''' Empty body: every field keeps its default, which is Nothing for strings and Nullable values
    ''' and False for the flags. Serializers that create an object before filling its properties
    ''' need a public parameterless constructor like this one.
    ''' </summary>
    Public Sub New()

    End Sub


    ''' <summary>
    ''' Returns Nothing while unset. Reading .Value on that result throws InvalidOperationException,
    ''' so check HasValue first.
    ''' </summary>
    Public Property Sale_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Sale_Dtl_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Sale_Dtl_ID = Value
        End Set
    End Property

    Public Property Sale_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Sale_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Sale_ID = Value
        End Set
    End Property

    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Item_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Item_ID = Value
        End Set
    End Property

    Public Property Sku_TX() As String
        Get
            Return Me.m_Sku_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Sku_TX = Value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Name_TX = Value
        End Set
    End Property

    ''' <summary>
    ''' Accepts any Decimal, zero and negatives included. With Visual Basic's lifted operators,
    ''' multiplying this by an unset Unit_Price_NR yields Nothing, not zero: 2 * Nothing is Nothing.
    ''' </summary>
    Public Property Qty_Sold_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Qty_Sold_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Qty_Sold_NR = Value
        End Set
    End Property

    Public Property Unit_Price_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Unit_Price_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Unit_Price_NR = Value
        End Set
    End Property

    Public Property Tax_YN() As String
        Get
            Return Me.m_Tax_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Tax_YN = Value
        End Set
    End Property

    ''' <summary>
    ''' No range check: 15 and 0.15 are both stored as given, so the scale of the number is fixed
    ''' only by the code that reads it.
    ''' </summary>
    Public Property Percent_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Percent_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Percent_NR = Value
        End Set
    End Property

    Public Property Scan_TX() As String
        Get
            Return Me.m_Scan_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Scan_TX = Value
        End Set
    End Property

    Public Property Ref_Sale_Dtl_CD() As String
        Get
            Return Me.m_Ref_Sale_Dtl_CD
        End Get
        Set(ByVal Value As String)
            Me.m_Ref_Sale_Dtl_CD = Value
        End Set
    End Property

    Public Property ERRCRCT_YN() As String
        Get
            Return Me.m_ERRCRCT_YN
        End Get
        Set(ByVal Value As String)
            Me.m_ERRCRCT_YN = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting this does not touch Qty_Sold_NR, and setting Qty_Sold_NR does not touch this, so the
    ''' two can disagree.
    ''' </summary>
    Public Property Calc_Qty_Sold() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Calc_Qty_Sold
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Calc_Qty_Sold = Value
        End Set
    End Property

    Public Property Sale_Dtl_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_Sale_Dtl_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Sale_Dtl_DT = Value
        End Set
    End Property

    Public Property POS_Sale_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_POS_Sale_Dtl_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_POS_Sale_Dtl_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored apart from Unit_Price_NR and Reg_Sell_Price_NR. Assigning a new unit price does not
    ''' move the previous one here.
    ''' </summary>
    Public Property Old_Price_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Old_Price_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Old_Price_NR = Value
        End Set
    End Property

    Public Property Parent_POS_Sale_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Parent_POS_Sale_Dtl_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Parent_POS_Sale_Dtl_ID = Value
        End Set
    End Property

    Public Property Return_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Return_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Return_ID = Value
        End Set
    End Property

    Public Property POS_Discountable_YN() As String
        Get
            Return Me.m_POS_Discountable_YN
        End Get
        Set(ByVal Value As String)
            Me.m_POS_Discountable_YN = Value
        End Set
    End Property

    Public Property Food_Stamps_YN() As String
        Get
            Return Me.m_Food_Stamps_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Food_Stamps_YN = Value
        End Set
    End Property

    Public Property Dept_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Dept_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Dept_ID = Value
        End Set
    End Property

    Public Property Category_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Category_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Category_ID = Value
        End Set
    End Property

    Public Property Sub_Category_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Sub_Category_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Sub_Category_ID = Value
        End Set
    End Property

    Public Property Cost_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Cost_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Cost_NR = Value
        End Set
    End Property

    Public Property Reg_Sell_Price_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Reg_Sell_Price_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Reg_Sell_Price_NR = Value
        End Set
    End Property

    Public Property POS_Sale_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_POS_Sale_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_POS_Sale_NR = Value
        End Set
    End Property

    ''' <summary>
    ''' A stored amount like Ext_Price_NR. A negative or zero value is kept exactly as given.
    ''' </summary>
    Public Property Dol_Sold_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Dol_Sold_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Dol_Sold_NR = Value
        End Set
    End Property

    Public Property Account_Tx() As String
        Get
            Return Me.m_Account_Tx
        End Get
        Set(ByVal Value As String)
            Me.m_Account_Tx = Value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal Value As String)
            Me.m_Creat_BY = Value
        End Set
    End Property

    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_Creat_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Creat_DT = Value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal Value As String)
            Me.m_Mod_BY = Value
        End Set
    End Property

    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_Mod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Mod_DT = Value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Activ_YN = Value
        End Set
    End Property

    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Store_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Store_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' Not computed. With Qty_Sold_NR 3 and Unit_Price_NR 1.25, this still returns whatever was
    ''' last assigned (Nothing on a new object), not 3.75.
    ''' </summary>
    Public Property Ext_Price_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Ext_Price_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Ext_Price_NR = Value
        End Set
    End Property

    Public Property Ref_Price_CD() As String
        Get
            Return Me.m_Ref_Price_CD
        End Get
        Set(ByVal Value As String)
            Me.m_Ref_Price_CD = Value
        End Set
    End Property

    Public Property Trans_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_Trans_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Trans_DT = Value
        End Set
    End Property

    ''' <summary>
    ''' Changing this string affects nothing else. IsDeleted and HasChanges stay as they were.
    ''' </summary>
    Public Property Void_YN() As String
        Get
            Return Me.m_Void_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Void_YN = Value
        End Set
    End Property

    Public Property Modifiers_TX() As String
        Get
            Return Me.m_Modifiers_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Modifiers_TX = Value
        End Set
    End Property

    Public Property Ref_Cust_Group_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Ref_Cust_Group_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Ref_Cust_Group_ID = Value
        End Set
    End Property

    Public Property Cust_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Cust_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Cust_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored independently of POS_Sale_NR. Neither setter checks or copies the other.
    ''' </summary>
    Public Property Parent_POS_SALE_NR() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Parent_POS_SALE_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Parent_POS_SALE_NR = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting Mod_DT never updates this value, so it keeps whatever was last assigned across later
    ''' edits of Mod_DT. A loader that needs both must fill both.
    ''' </summary>
    Public Property OriginalMod_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_OriginalMod_DT = Value
        End Set
    End Property


End Class
