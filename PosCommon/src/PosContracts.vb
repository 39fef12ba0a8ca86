' Seven serializable record classes hold flat rows of numeric, text and date values as plain
' field-backed properties, with no logic of their own. Every class pairs its data with the same
' four bookkeeping members: DtoGUID, IsInserted, HasChanges and IsDeleted. No code in these
' classes sets those flags or checks a value, so whatever fills an instance decides its identity,
' change state and deletion. Numeric and date columns are Nullable, so a missing value travels as
' Nothing rather than zero. The classes share no state and need no call order beyond construction.
Imports System
Imports System.ServiceModel

Imports GalriVik.DTO


''' <summary>
''' The Serializable attribute makes runtime serialization capture every private m_ field below, not
''' the public properties. Renaming or retyping a field therefore changes the serialized shape, even
''' when the property keeps its name.
''' </summary>
<Serializable> _
Public Class dtoV_SalesSummaryWithTaxAndCustGroup

    ''' <summary>
    ''' Amounts and IDs are all Nullable(Of Decimal), so an absent value is Nothing (HasValue False)
    ''' rather than 0. Reading .Value on such a field throws InvalidOperationException, so readers
    ''' should test HasValue or call GetValueOrDefault.
    ''' </summary>
    Private m_ExtPrice As System.Nullable(Of Decimal)
    Private m_Dept_ID As System.Nullable(Of Decimal)
    Private m_Category_ID As System.Nullable(Of Decimal)
    Private m_Sub_Category_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Text columns are plain Strings that start as Nothing. No property trims or validates them,
    ''' or turns Nothing into text.
    ''' </summary>
    Private m_Dept As String
    Private m_Category As String
    Private m_SubCategory As String
    Private m_Store_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The field is Nullable(Of DateTime) while its property is Nullable(Of Date). Date is the
    ''' Visual Basic keyword for System.DateTime, so both are one type and no conversion happens.
    ''' </summary>
    Private m_Sale_DT As System.Nullable(Of DateTime)
    Private m_StoreName As String
    ''' <summary>
    ''' Stored as a String, not a Boolean, and any text is accepted. Interpreting the value is left
    ''' entirely to the code that reads it.
    ''' </summary>
    Private m_Tax_YN As String
    Private m_Account_Set_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' These are two separate nullable fields. Visual Basic propagates Nothing through arithmetic:
    ''' TaxableSales 10.00 plus NonTaxableSales Nothing gives Nothing, not 10.00, so totals need
    ''' GetValueOrDefault on each operand first.
    ''' </summary>
    Private m_TaxableSales As System.Nullable(Of Decimal)
    Private m_NonTaxableSales As System.Nullable(Of Decimal)
    Private m_Tax_NR As System.Nullable(Of Decimal)
    Private m_Reg_Num_NR As System.Nullable(Of Decimal)
    Private m_Cust_ID As System.Nullable(Of Decimal)
    Private m_Cust_Group_ID As System.Nullable(Of Decimal)
    Private m_Cust_Group_Name_TX As String
    Private m_Account_Set_Name_TX As String


    ''' <summary>
    ''' Identity tag for the instance. The constructor never assigns it, and nothing here keeps it
    ''' unique across instances, so any identity must come from the caller.
    ''' </summary>
    Private m_DtoGUID As System.Guid

    ''' <summary>
    ''' State flags for the code that saves or syncs these records; all start False. No setter in
    ''' this class touches them, so setting ExtPrice, for example, leaves HasChanges False unless
    ''' the caller also sets it.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' Only chains to Object's constructor. Every field keeps its type default (Nothing for
    ''' nullables and strings, False for the flags) until a property assigns it.
    ''' </summary>
    Public Sub New()

        MyBase.New()
    End Sub


    ''' <summary>
    ''' Plain read/write pass-through; setting it has no side effect on any other member.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property


    ''' <summary>
    ''' The three flags are independent Booleans. Nothing stops IsInserted and IsDeleted from both
    ''' being True, so the consuming code decides what such a combination means.
    ''' </summary>
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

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

    ''' <summary>
    ''' From here on, each data property directly gets or sets its m_ field, with no validation,
    ''' rounding or change tracking. A value that is set comes back unchanged from the next get.
    ''' </summary>
    Public Property ExtPrice As System.Nullable(Of Decimal)
        Get
            Return m_ExtPrice
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_ExtPrice = value
        End Set
    End Property

    Public Property Dept_ID As System.Nullable(Of Decimal)
        Get
            Return m_Dept_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Dept_ID = value
        End Set
    End Property

    Public Property Category_ID As System.Nullable(Of Decimal)
        Get
            Return m_Category_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Category_ID = value
        End Set
    End Property

    Public Property Sub_Category_ID As System.Nullable(Of Decimal)
        Get
            Return m_Sub_Category_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Sub_Category_ID = value
        End Set
    End Property

    Public Property Dept As String
        Get
            Return m_Dept
        End Get
        Set(ByVal value As String)
            m_Dept = value
        End Set
    End Property

    Public Property Category As String
        Get
            Return m_Category
        End Get
        Set(ByVal value As String)
            m_Category = value
        End Set
    End Property

    Public Property SubCategory As String
        Get
            Return m_SubCategory
        End Get
        Set(ByVal value As String)
            m_SubCategory = value
        End Set
    End Property

    ''' <summary>
    ''' Comparing nullable IDs yields Nothing when either side is Nothing: Store_ID = 5 with
    ''' Store_ID unset gives Nothing. An If on that result takes the Else branch, so unset rows drop
    ''' out of equality filters silently.
    ''' </summary>
    Public Property Store_ID As System.Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Any time-of-day part given is kept, because nothing here truncates to a date. Grouping rows
    ''' by day must strip the time first.
    ''' </summary>
    Public Property Sale_DT As System.Nullable(Of Date)
        Get
            Return m_Sale_DT
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            m_Sale_DT = value
        End Set
    End Property

    Public Property StoreName As String
        Get
            Return m_StoreName
        End Get
        Set(ByVal value As String)
            m_StoreName = value
        End Set
    End Property

    Public Property Tax_YN As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal value As String)
            m_Tax_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Account_Set_ID and Account_Set_Name_TX are set separately. Setting the ID does not look up
    ''' or clear the name, so the two agree only if the producer fills both.
    ''' </summary>
    Public Property Account_Set_ID As System.Nullable(Of Decimal)
        Get
            Return m_Account_Set_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Account_Set_ID = value
        End Set
    End Property

    Public Property TaxableSales As System.Nullable(Of Decimal)
        Get
            Return m_TaxableSales
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_TaxableSales = value
        End Set
    End Property

    Public Property NonTaxableSales As System.Nullable(Of Decimal)
        Get
            Return m_NonTaxableSales
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_NonTaxableSales = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as supplied; no property derives it from TaxableSales or any other field.
    ''' </summary>
    Public Property Tax_NR As System.Nullable(Of Decimal)
        Get
            Return m_Tax_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Tax_NR = value
        End Set
    End Property

    Public Property Reg_Num_NR As System.Nullable(Of Decimal)
        Get
            Return m_Reg_Num_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Reg_Num_NR = value
        End Set
    End Property

    Public Property Cust_ID As System.Nullable(Of Decimal)
        Get
            Return m_Cust_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Cust_ID = value
        End Set
    End Property




    ''' <summary>
    ''' Cust_Group_ID and Cust_Group_Name_TX have no link: changing one leaves the other untouched,
    ''' so they can disagree if a caller updates only one.
    ''' </summary>
    Public Property Cust_Group_ID As System.Nullable(Of Decimal)
        Get
            Return m_Cust_Group_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Cust_Group_ID = value
        End Set
    End Property

    Public Property Cust_Group_Name_TX As String
        Get
            Return m_Cust_Group_Name_TX
        End Get
        Set(ByVal value As String)
            m_Cust_Group_Name_TX = value
        End Set
    End Property

    Public Property Account_Set_Name_TX As String
        Get
            Return m_Account_Set_Name_TX
        End Get
        Set(ByVal value As String)
            m_Account_Set_Name_TX = value
        End Set
    End Property


End Class


''' <summary>
''' Has the same four bookkeeping members as the class above, repeated rather than inherited,
''' because each class derives only from Object. A change to that pattern must therefore be made in
''' every class here.
''' </summary>
<Serializable> _
Public Class dtoV_SalesTaxBreakdownReport

    ''' <summary>
    ''' Spelled Tax_Nr here but Tax_NR in the first class. Visual Basic treats them as one
    ''' identifier, but reflection-based tools such as serializers and binders see each spelling as
    ''' written.
    ''' </summary>
    Private m_Tax_Nr As System.Nullable(Of Decimal)
    Private m_Tax_Name_TX As String
    Private m_Store_ID As System.Nullable(Of Decimal)
    Private m_Sale_DT As System.Nullable(Of DateTime)

    ''' <summary>
    ''' Same role as DtoGUID in the class above, and equally unset by the constructor.
    ''' </summary>
    Private m_DtoGUID As System.Guid

    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' Assigns nothing; all fields start at their type defaults.
    ''' </summary>
    Public Sub New()

        MyBase.New()
    End Sub


    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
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

    ''' <summary>
    ''' A row with no amount reads back as Nothing. Tax_Nr = 0 then evaluates to Nothing rather than
    ''' True or False, so code counting zero-tax rows must test HasValue separately.
    ''' </summary>
    Public Property Tax_Nr As System.Nullable(Of Decimal)
        Get
            Return m_Tax_Nr
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Tax_Nr = value
        End Set
    End Property

    Public Property Tax_Name_TX As String
        Get
            Return m_Tax_Name_TX
        End Get
        Set(ByVal value As String)
            m_Tax_Name_TX = value
        End Set
    End Property

    Public Property Store_ID As System.Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property

    ''' <summary>
    ''' A date-range filter such as Sale_DT &gt;= start yields Nothing when Sale_DT is unset, so
    ''' rows without a date fall out of both the in-range and out-of-range branches.
    ''' </summary>
    Public Property Sale_DT As System.Nullable(Of Date)
        Get
            Return m_Sale_DT
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            m_Sale_DT = value
        End Set
    End Property


End Class


''' <summary>
''' Per-sale row holding identifiers and several amounts. The amounts are independent fields and no
''' property derives one from another, so any agreement between them depends on the code that fills
''' the record.
''' </summary>
<Serializable> _
Public Class dtoV_SalesTaxReport

    Private m_Sale_DT As System.Nullable(Of DateTime)
    Private m_Store_ID As System.Nullable(Of Decimal)
    Private m_Store_Name_TX As String
    Private m_Reg_Num_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' POS_Sale_NR and Sale_ID are kept side by side as nullable decimals; neither is computed from
    ''' the other.
    ''' </summary>
    Private m_POS_Sale_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Activ_YN is text like the other _YN columns, with no value constraint.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Sale_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The gross, taxable, tax, discount, EBT and non-taxable amounts from here down are each
    ''' stored exactly as given.
    ''' </summary>
    Private m_Gross_Sales As System.Nullable(Of Decimal)
    Private m_Taxable_Sales As System.Nullable(Of Decimal)
    Private m_Tax As System.Nullable(Of Decimal)
    Private m_MfgDisc As System.Nullable(Of Decimal)
    Private m_TaxableMfgDisc As System.Nullable(Of Decimal)
    Private m_EbtTotal As System.Nullable(Of Decimal)
    Private m_Non_Taxable_Sales As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Identity and state members follow the same pattern as the other classes, all set only by
    ''' callers.
    ''' </summary>
    Private m_DtoGUID As System.Guid

    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    Public Sub New()

        MyBase.New()
    End Sub


    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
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

    Public Property Sale_DT As System.Nullable(Of Date)
        Get
            Return m_Sale_DT
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            m_Sale_DT = value
        End Set
    End Property

    Public Property Store_ID As System.Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property

    Public Property Store_Name_TX As String
        Get
            Return m_Store_Name_TX
        End Get
        Set(ByVal value As String)
            m_Store_Name_TX = value
        End Set
    End Property

    Public Property Reg_Num_NR As System.Nullable(Of Decimal)
        Get
            Return m_Reg_Num_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Reg_Num_NR = value
        End Set
    End Property

    Public Property POS_Sale_NR As System.Nullable(Of Decimal)
        Get
            Return m_POS_Sale_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_POS_Sale_NR = value
        End Set
    End Property

    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Sale_ID As System.Nullable(Of Decimal)
        Get
            Return m_Sale_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Sale_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Summing over records: Gross_Sales values 25.50, Nothing and 4.50 added with + give Nothing.
    ''' Adding their GetValueOrDefault() results gives 30.00.
    ''' </summary>
    Public Property Gross_Sales As System.Nullable(Of Decimal)
        Get
            Return m_Gross_Sales
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Gross_Sales = value
        End Set
    End Property

    Public Property Taxable_Sales As System.Nullable(Of Decimal)
        Get
            Return m_Taxable_Sales
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Taxable_Sales = value
        End Set
    End Property

    Public Property Tax As System.Nullable(Of Decimal)
        Get
            Return m_Tax
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Tax = value
        End Set
    End Property

    Public Property MfgDisc As System.Nullable(Of Decimal)
        Get
            Return m_MfgDisc
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_MfgDisc = value
        End Set
    End Property

    Public Property TaxableMfgDisc As System.Nullable(Of Decimal)
        Get
            Return m_TaxableMfgDisc
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_TaxableMfgDisc = value
        End Set
    End Property

    Public Property EbtTotal As System.Nullable(Of Decimal)
        Get
            Return m_EbtTotal
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_EbtTotal = value
        End Set
    End Property

    ''' <summary>
    ''' Named Non_Taxable_Sales here but NonTaxableSales in the first class. Mapping code must
    ''' address each class's property by its own name.
    ''' </summary>
    Public Property Non_Taxable_Sales As System.Nullable(Of Decimal)
        Get
            Return m_Non_Taxable_Sales
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Non_Taxable_Sales = value
        End Set
    End Property


End Class


''' <summary>
''' Row of tax amounts with a rate. No method multiplies Amnt_Taxable_NR by Tax_Rate_NR, so Tax_NR
''' holds whatever value was supplied.
''' </summary>
<Serializable> _
Public Class dtoV_SalesTaxTotalReport

    Private m_Amnt_Taxable_NR As System.Nullable(Of Decimal)
    Private m_Tax_NR As System.Nullable(Of Decimal)
    Private m_Tax_Rate_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Lower-case in both field and property. Visual Basic is case-insensitive, so no Name_TX
    ''' member could be added beside it, while reflection-based mapping sees the lower-case
    ''' spelling.
    ''' </summary>
    Private m_name_tx As String
    Private m_Sale_DT As System.Nullable(Of DateTime)
    Private m_Store_ID As System.Nullable(Of Decimal)

    Private m_DtoGUID As System.Guid

    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    Public Sub New()

        MyBase.New()
    End Sub


    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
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

    Public Property Amnt_Taxable_NR As System.Nullable(Of Decimal)
        Get
            Return m_Amnt_Taxable_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Amnt_Taxable_NR = value
        End Set
    End Property

    Public Property Tax_NR As System.Nullable(Of Decimal)
        Get
            Return m_Tax_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Tax_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Stored raw; the class does not fix whether the number is a fraction or a percentage. Any
    ''' product with Amnt_Taxable_NR must use the scale the data source provides.
    ''' </summary>
    Public Property Tax_Rate_NR As System.Nullable(Of Decimal)
        Get
            Return m_Tax_Rate_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Tax_Rate_NR = value
        End Set
    End Property

    Public Property name_tx As String
        Get
            Return m_name_tx
        End Get
        Set(ByVal value As String)
            m_name_tx = value
        End Set
    End Property

    Public Property Sale_DT As System.Nullable(Of Date)
        Get
            Return m_Sale_DT
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            m_Sale_DT = value
        End Set
    End Property

    Public Property Store_ID As System.Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property


End Class


''' <summary>
''' The widest record here, with item, classification, vendor, quantity, cost and location fields in
''' one flat row. It holds only strings, nullable value types, a Guid and Booleans, so copying it
''' field by field gives a fully independent duplicate.
''' </summary>
<Serializable> _
Public Class dtoV_SalesWithLocation

    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_SKU_TX As String
    ''' <summary>
    ''' ExtPrice and Reg_Sell_Price_NR are separate from Qty. With Qty 3 and Reg_Sell_Price_NR 2.00,
    ''' ExtPrice still holds whatever was assigned; nothing computes 6.00.
    ''' </summary>
    Private m_ExtPrice As System.Nullable(Of Decimal)
    Private m_Reg_Sell_Price_NR As System.Nullable(Of Decimal)
    Private m_Tax_YN As String
    Private m_Dept_ID As System.Nullable(Of Decimal)
    Private m_Category_ID As System.Nullable(Of Decimal)
    Private m_Sub_Category_ID As System.Nullable(Of Decimal)
    Private m_Account_Tx As String
    Private m_Dept As String
    Private m_Category As String
    Private m_SubCategory As String
    Private m_Store_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Void_YN is free text; filtering voided rows is a string comparison done by callers.
    ''' </summary>
    Private m_Void_YN As String
    Private m_Vendor_ID As System.Nullable(Of Decimal)
    Private m_Vendor_Name_TX As String
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Unit_Name_TX As String
    Private m_Name_TX As String
    Private m_Color_ID As System.Nullable(Of Decimal)
    Private m_Mfg_ID As System.Nullable(Of Decimal)
    Private m_ColorName As String
    Private m_Qty As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Sale_DT and Sale_Dtl_DT are independent nullable timestamps; setting one does not fill or
    ''' adjust the other.
    ''' </summary>
    Private m_Sale_DT As System.Nullable(Of DateTime)
    Private m_Custom As String
    ''' <summary>
    ''' Cost_Nr is kept beside the price fields but never combined with them here. Any margin figure
    ''' is computed outside this class.
    ''' </summary>
    Private m_Cost_Nr As System.Nullable(Of Decimal)
    Private m_Ref_Item_CD As String
    Private m_exclude_from_report_yn As String
    Private m_Sale_Dtl_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Inventory_Qty_NR and Qty are unrelated fields; neither updates the other.
    ''' </summary>
    Private m_Inventory_Qty_NR As System.Nullable(Of Decimal)
    Private m_Reg_Num_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Ref_Cust_Group_ID and Cust_Group_Name_TX carry no enforced link, like the group pair in the
    ''' first class.
    ''' </summary>
    Private m_Ref_Cust_Group_ID As System.Nullable(Of Decimal)
    Private m_Cust_Group_Name_TX As String
    Private m_Lines As System.Nullable(Of Decimal)
    Private m_Modifiers_TX As String
    ''' <summary>
    ''' Warehouse_Location is numeric, while Location_Name_TX and Warehouse_Name_TX are text.
    ''' Nothing ties the number to either name, so they agree only when the producer fills them
    ''' together.
    ''' </summary>
    Private m_Warehouse_Location As System.Nullable(Of Decimal)
    Private m_Location_Name_TX As String
    Private m_Warehouse_Name_TX As String

    Private m_DtoGUID As System.Guid

    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    Public Sub New()

        MyBase.New()
    End Sub


    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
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

    Public Property Item_ID As System.Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property

    Public Property SKU_TX As String
        Get
            Return m_SKU_TX
        End Get
        Set(ByVal value As String)
            m_SKU_TX = value
        End Set
    End Property

    Public Property ExtPrice As System.Nullable(Of Decimal)
        Get
            Return m_ExtPrice
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_ExtPrice = value
        End Set
    End Property

    Public Property Reg_Sell_Price_NR As System.Nullable(Of Decimal)
        Get
            Return m_Reg_Sell_Price_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Reg_Sell_Price_NR = value
        End Set
    End Property

    Public Property Tax_YN As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal value As String)
            m_Tax_YN = value
        End Set
    End Property

    Public Property Dept_ID As System.Nullable(Of Decimal)
        Get
            Return m_Dept_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Dept_ID = value
        End Set
    End Property

    Public Property Category_ID As System.Nullable(Of Decimal)
        Get
            Return m_Category_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Category_ID = value
        End Set
    End Property

    Public Property Sub_Category_ID As System.Nullable(Of Decimal)
        Get
            Return m_Sub_Category_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Sub_Category_ID = value
        End Set
    End Property

    Public Property Account_Tx As String
        Get
            Return m_Account_Tx
        End Get
        Set(ByVal value As String)
            m_Account_Tx = value
        End Set
    End Property

    Public Property Dept As String
        Get
            Return m_Dept
        End Get
        Set(ByVal value As String)
            m_Dept = value
        End Set
    End Property

    Public Property Category As String
        Get
            Return m_Category
        End Get
        Set(ByVal value As String)
            m_Category = value
        End Set
    End Property

    Public Property SubCategory As String
        Get
            Return m_SubCategory
        End Get
        Set(ByVal value As String)
            m_SubCategory = value
        End Set
    End Property

    Public Property Store_ID As System.Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property


    Public Property Void_YN As String
        Get
            Return m_Void_YN
        End Get
        Set(ByVal value As String)
            m_Void_YN = value
        End Set
    End Property

    Public Property Vendor_ID As System.Nullable(Of Decimal)
        Get
            Return m_Vendor_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Vendor_ID = value
        End Set
    End Property

    Public Property Vendor_Name_TX As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            m_Vendor_Name_TX = value
        End Set
    End Property

    Public Property Style_TX As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal value As String)
            m_Style_TX = value
        End Set
    End Property

    Public Property Size_TX As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal value As String)
            m_Size_TX = value
        End Set
    End Property

    Public Property Unit_Name_TX As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(ByVal value As String)
            m_Unit_Name_TX = value
        End Set
    End Property

    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            m_Name_TX = value
        End Set
    End Property

    Public Property Color_ID As System.Nullable(Of Decimal)
        Get
            Return m_Color_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Color_ID = value
        End Set
    End Property

    Public Property Mfg_ID As System.Nullable(Of Decimal)
        Get
            Return m_Mfg_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Mfg_ID = value
        End Set
    End Property

    Public Property ColorName As String
        Get
            Return m_ColorName
        End Get
        Set(ByVal value As String)
            m_ColorName = value
        End Set
    End Property

    Public Property Qty As System.Nullable(Of Decimal)
        Get
            Return m_Qty
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Qty = value
        End Set
    End Property

    Public Property Sale_DT As System.Nullable(Of Date)
        Get
            Return m_Sale_DT
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            m_Sale_DT = value
        End Set
    End Property

    Public Property Custom As String
        Get
            Return m_Custom
        End Get
        Set(ByVal value As String)
            m_Custom = value
        End Set
    End Property

    Public Property Cost_Nr As System.Nullable(Of Decimal)
        Get
            Return m_Cost_Nr
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Cost_Nr = value
        End Set
    End Property

    Public Property Ref_Item_CD As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Item_CD = value
        End Set
    End Property

    ''' <summary>
    ''' Spelled exclude_from_report_yn here but Exclude_From_Report_YN in the next class.
    ''' Reflection-based mapping sees the two spellings as different names.
    ''' </summary>
    Public Property exclude_from_report_yn As String
        Get
            Return m_exclude_from_report_yn
        End Get
        Set(ByVal value As String)
            m_exclude_from_report_yn = value
        End Set
    End Property

    Public Property Sale_Dtl_DT As System.Nullable(Of Date)
        Get
            Return m_Sale_Dtl_DT
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            m_Sale_Dtl_DT = value
        End Set
    End Property

    Public Property Inventory_Qty_NR As System.Nullable(Of Decimal)
        Get
            Return m_Inventory_Qty_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Inventory_Qty_NR = value
        End Set
    End Property

    Public Property Reg_Num_NR As System.Nullable(Of Decimal)
        Get
            Return m_Reg_Num_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Reg_Num_NR = value
        End Set
    End Property

    Public Property Ref_Cust_Group_ID As System.Nullable(Of Decimal)
        Get
            Return m_Ref_Cust_Group_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Ref_Cust_Group_ID = value
        End Set
    End Property

    Public Property Cust_Group_Name_TX As String
        Get
            Return m_Cust_Group_Name_TX
        End Get
        Set(ByVal value As String)
            m_Cust_Group_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Lines is a nullable decimal like the other counts. Reading it as a whole number needs an
    ''' explicit conversion, which throws OverflowException for values beyond the target integer's
    ''' range.
    ''' </summary>
    Public Property Lines As System.Nullable(Of Decimal)
        Get
            Return m_Lines
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Lines = value
        End Set
    End Property

    Public Property Modifiers_TX As String
        Get
            Return m_Modifiers_TX
        End Get
        Set(ByVal value As String)
            m_Modifiers_TX = value
        End Set
    End Property

    Public Property Warehouse_Location As System.Nullable(Of Decimal)
        Get
            Return m_Warehouse_Location
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Warehouse_Location = value
        End Set
    End Property

    Public Property Location_Name_TX As String
        Get
            Return m_Location_Name_TX
        End Get
        Set(ByVal value As String)
            m_Location_Name_TX = value
        End Set
    End Property

    Public Property Warehouse_Name_TX As String
        Get
            Return m_Warehouse_Name_TX
        End Get
        Set(ByVal value As String)
            m_Warehouse_Name_TX = value
        End Set
    End Property

End Class


''' <summary>
''' Shares most members with the first class but replaces its tax, account-set and customer-group
''' fields with Exclude_From_Report_YN and Discount_Amnt_NR. The classes are unrelated types, so one
''' cannot be cast to the other; conversion means copying matching properties one by one.
''' </summary>
<Serializable> _
Public Class dtoV_Sales_Summary_With_Margin_Disc

    Private m_ExtPrice As System.Nullable(Of Decimal)
    Private m_Dept_ID As System.Nullable(Of Decimal)
    Private m_Category_ID As System.Nullable(Of Decimal)
    Private m_Sub_Category_ID As System.Nullable(Of Decimal)
    Private m_Dept As String
    Private m_Category As String
    Private m_SubCategory As String
    Private m_Store_ID As System.Nullable(Of Decimal)
    Private m_Sale_DT As System.Nullable(Of DateTime)
    Private m_StoreName As String
    Private m_Exclude_From_Report_YN As String
    Private m_Reg_Num_NR As System.Nullable(Of Decimal)
    Private m_Cust_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Kept apart from ExtPrice: with ExtPrice 50 and Discount_Amnt_NR 5, no property here yields
    ''' 45. A net amount is left to the caller.
    ''' </summary>
    Private m_Discount_Amnt_NR As System.Nullable(Of Decimal)

    Private m_DtoGUID As System.Guid

    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    Public Sub New()

        MyBase.New()
    End Sub


    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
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

    Public Property ExtPrice As System.Nullable(Of Decimal)
        Get
            Return m_ExtPrice
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_ExtPrice = value
        End Set
    End Property

    Public Property Dept_ID As System.Nullable(Of Decimal)
        Get
            Return m_Dept_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Dept_ID = value
        End Set
    End Property

    Public Property Category_ID As System.Nullable(Of Decimal)
        Get
            Return m_Category_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Category_ID = value
        End Set
    End Property

    Public Property Sub_Category_ID As System.Nullable(Of Decimal)
        Get
            Return m_Sub_Category_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Sub_Category_ID = value
        End Set
    End Property

    Public Property Dept As String
        Get
            Return m_Dept
        End Get
        Set(ByVal value As String)
            m_Dept = value
        End Set
    End Property

    Public Property Category As String
        Get
            Return m_Category
        End Get
        Set(ByVal value As String)
            m_Category = value
        End Set
    End Property

    Public Property SubCategory As String
        Get
            Return m_SubCategory
        End Get
        Set(ByVal value As String)
            m_SubCategory = value
        End Set
    End Property

    Public Property Store_ID As System.Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property

    Public Property Sale_DT As System.Nullable(Of Date)
        Get
            Return m_Sale_DT
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            m_Sale_DT = value
        End Set
    End Property

    Public Property StoreName As String
        Get
            Return m_StoreName
        End Get
        Set(ByVal value As String)
            m_StoreName = value
        End Set
    End Property

    Public Property Exclude_From_Report_YN As String
        Get
            Return m_Exclude_From_Report_YN
        End Get
        Set(ByVal value As String)
            m_Exclude_From_Report_YN = value
        End Set
    End Property

    Public Property Reg_Num_NR As System.Nullable(Of Decimal)
        Get
            Return m_Reg_Num_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Reg_Num_NR = value
        End Set
    End Property

    Public Property Cust_ID As System.Nullable(Of Decimal)
        Get
            Return m_Cust_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Cust_ID = value
        End Set
    End Property

    Public Property Discount_Amnt_NR As System.Nullable(Of Decimal)
        Get
            Return m_Discount_Amnt_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Discount_Amnt_NR = value
        End Set
    End Property


End Class


''' <summary>
''' Sale record with status, audit and customer fields. All its dates are nullable, so a sale with
''' no Paid_DT or Trans_Complete_DT reads back Nothing for them rather than a placeholder date.
''' </summary>
<Serializable> _
Public Class dtoV_Sale_Suspend

    Private m_Sale_ID As System.Nullable(Of Decimal)
    Private m_Store_ID As System.Nullable(Of Decimal)
    Private m_Reg_Num_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' User_ID and Users_UserID are two separate fields; setting one does not copy the value to the
    ''' other.
    ''' </summary>
    Private m_User_ID As System.Nullable(Of Decimal)
    Private m_POS_Sale_NR As System.Nullable(Of Decimal)
    Private m_Trans_DT As System.Nullable(Of DateTime)
    Private m_Sale_DT As System.Nullable(Of DateTime)
    Private m_Void_YN As String
    ''' <summary>
    ''' Total_NR, ItemTotal and SaleTotal are three independent nullable amounts. None is derived
    ''' from ItemNum or from each other.
    ''' </summary>
    Private m_Total_NR As System.Nullable(Of Decimal)
    Private m_Trans_Complete_DT As System.Nullable(Of DateTime)
    Private m_Trans_UID As String
    ''' <summary>
    ''' The audit fields are ordinary settable values. Nothing stamps Creat_ or Mod_ values when
    ''' another property changes.
    ''' </summary>
    Private m_Creat_BY As String
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Mod_DT As System.Nullable(Of DateTime)
    Private m_Activ_YN As String
    Private m_Invoice_ID As System.Nullable(Of Decimal)
    Private m_Cust_Info_TX As String
    Private m_ItemNum As System.Nullable(Of Decimal)
    Private m_Order_No As String
    Private m_ItemTotal As System.Nullable(Of Decimal)
    Private m_SaleTotal As System.Nullable(Of Decimal)
    Private m_Users_UserID As System.Nullable(Of Decimal)
    Private m_Cust_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Plain String like the other text fields, so runtime serialization includes it with every
    ''' other field.
    ''' </summary>
    Private m_Card_No_TX As String
    Private m_FullName As String
    Private m_Sale_Sts_CD As String
    Private m_Paid_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Unlike the String StoreName in the summary classes, this StoreName is a Nullable(Of
    ''' Decimal), so values cannot be copied between the two without a conversion.
    ''' </summary>
    Private m_StoreName As System.Nullable(Of Decimal)
    ''' <summary>
    ''' ResumeSale_ID is held separately from Sale_ID, and no link between them is enforced here.
    ''' </summary>
    Private m_ResumeSale_ID As System.Nullable(Of Decimal)
    Private m_Store_Number_TX As String
    ''' <summary>
    ''' Kept apart from Mod_DT: setting Mod_DT does not move the old value here, so preserving an
    ''' earlier timestamp is up to the caller.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of DateTime)

    Private m_DtoGUID As System.Guid

    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    Public Sub New()

        MyBase.New()
    End Sub


    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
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

    Public Property Sale_ID As System.Nullable(Of Decimal)
        Get
            Return m_Sale_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Sale_ID = value
        End Set
    End Property

    Public Property Store_ID As System.Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property

    Public Property Reg_Num_NR As System.Nullable(Of Decimal)
        Get
            Return m_Reg_Num_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Reg_Num_NR = value
        End Set
    End Property

    Public Property User_ID As System.Nullable(Of Decimal)
        Get
            Return m_User_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_User_ID = value
        End Set
    End Property

    Public Property POS_Sale_NR As System.Nullable(Of Decimal)
        Get
            Return m_POS_Sale_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_POS_Sale_NR = value
        End Set
    End Property

    Public Property Trans_DT As System.Nullable(Of Date)
        Get
            Return m_Trans_DT
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            m_Trans_DT = value
        End Set
    End Property

    Public Property Sale_DT As System.Nullable(Of Date)
        Get
            Return m_Sale_DT
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            m_Sale_DT = value
        End Set
    End Property

    Public Property Void_YN As String
        Get
            Return m_Void_YN
        End Get
        Set(ByVal value As String)
            m_Void_YN = value
        End Set
    End Property

    Public Property Total_NR As System.Nullable(Of Decimal)
        Get
            Return m_Total_NR
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Total_NR = value
        End Set
    End Property

    Public Property Trans_Complete_DT As System.Nullable(Of Date)
        Get
            Return m_Trans_Complete_DT
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            m_Trans_Complete_DT = value
        End Set
    End Property

    Public Property Trans_UID As String
        Get
            Return m_Trans_UID
        End Get
        Set(ByVal value As String)
            m_Trans_UID = value
        End Set
    End Property

    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property

    Public Property Creat_DT As System.Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            m_Creat_DT = value
        End Set
    End Property

    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property

    Public Property Mod_DT As System.Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            m_Mod_DT = value
        End Set
    End Property

    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Invoice_ID As System.Nullable(Of Decimal)
        Get
            Return m_Invoice_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Invoice_ID = value
        End Set
    End Property

    Public Property Cust_Info_TX As String
        Get
            Return m_Cust_Info_TX
        End Get
        Set(ByVal value As String)
            m_Cust_Info_TX = value
        End Set
    End Property

    Public Property ItemNum As System.Nullable(Of Decimal)
        Get
            Return m_ItemNum
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_ItemNum = value
        End Set
    End Property

    Public Property Order_No As String
        Get
            Return m_Order_No
        End Get
        Set(ByVal value As String)
            m_Order_No = value
        End Set
    End Property

    Public Property ItemTotal As System.Nullable(Of Decimal)
        Get
            Return m_ItemTotal
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_ItemTotal = value
        End Set
    End Property

    Public Property SaleTotal As System.Nullable(Of Decimal)
        Get
            Return m_SaleTotal
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_SaleTotal = value
        End Set
    End Property

    Public Property Users_UserID As System.Nullable(Of Decimal)
        Get
            Return m_Users_UserID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Users_UserID = value
        End Set
    End Property

    Public Property Cust_ID As System.Nullable(Of Decimal)
        Get
            Return m_Cust_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_Cust_ID = value
        End Set
    End Property

    Public Property Card_No_TX As String
        Get
            Return m_Card_No_TX
        End Get
        Set(ByVal value As String)
            m_Card_No_TX = value
        End Set
    End Property

    Public Property FullName As String
        Get
            Return m_FullName
        End Get
        Set(ByVal value As String)
            m_FullName = value
        End Set
    End Property

    Public Property Sale_Sts_CD As String
        Get
            Return m_Sale_Sts_CD
        End Get
        Set(ByVal value As String)
            m_Sale_Sts_CD = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing means no date was supplied. The class does not tie it to Sale_Sts_CD, so a status
    ''' and a paid date can disagree.
    ''' </summary>
    Public Property Paid_DT As System.Nullable(Of Date)
        Get
            Return m_Paid_DT
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            m_Paid_DT = value
        End Set
    End Property

    Public Property StoreName As System.Nullable(Of Decimal)
        Get
            Return m_StoreName
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_StoreName = value
        End Set
    End Property

    Public Property ResumeSale_ID As System.Nullable(Of Decimal)
        Get
            Return m_ResumeSale_ID
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            m_ResumeSale_ID = value
        End Set
    End Property

    Public Property Store_Number_TX As String
        Get
            Return m_Store_Number_TX
        End Get
        Set(ByVal value As String)
            m_Store_Number_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Stored and returned as given, with no comparison against Mod_DT inside this class.
    ''' </summary>
    Public Property OriginalMod_DT As System.Nullable(Of Date)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            m_OriginalMod_DT = value
        End Set
    End Property


End Class
