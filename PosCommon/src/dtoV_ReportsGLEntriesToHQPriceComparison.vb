''' <summary>
''' Six serializable report row classes. Each one holds private fields that are set and read only
''' through matching public properties. Every class also carries the same bookkeeping members:
''' DtoGUID, IsInserted, HasChanges and IsDeleted. No class refers to another, no member holds logic
''' beyond storing and returning its field, and nothing is shared between instances, so calls can
''' come in any order. Data flows in through the setters and out through the getters unchanged.
''' Computing totals, validating values and keeping fields consistent with each other is left
''' entirely to whoever fills and reads the rows.
''' </summary>
<Serializable()> _
Public Class dtoV_GLEntriesReport

#Region " Fields "

    ''' <summary>
    ''' Each property has exactly one backing field of the same type. Because the class is marked
    ''' Serializable, formatters that work on fields, such as BinaryFormatter, write these private
    ''' fields by name. Renaming or retyping one therefore changes the serialized form as well as
    ''' the property.
    ''' </summary>
    Private m_Accounting_Entry_ID As System.Nullable(Of Decimal)
    Private m_Debit_ID As System.Nullable(Of Decimal)
    Private m_Debit_Name_TX As String
    Private m_Debit_Link_TX As String
    Private m_Credit_ID As System.Nullable(Of Decimal)
    Private m_Credit_Name_TX As String
    Private m_Credit_Link_TX As String
    ''' <summary>
    ''' Like the other Nullable(Of Decimal) fields, this starts with HasValue False rather than
    ''' zero. That lets an amount that was never set be told apart from a stored 0.
    ''' </summary>
    Private m_Amnt_NR As System.Nullable(Of Decimal)
    Private m_Debit_Accounting_Dept_ID As System.Nullable(Of Decimal)
    Private m_Debit_Dept_Name_TX As String
    Private m_Credit_Accounting_Dept_ID As System.Nullable(Of Decimal)
    Private m_Credit_Dept_Name_TX As String
    Private m_Entry_DT As System.Nullable(Of DateTime)
    Private m_Accounting_Batch_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The constructor never assigns this field, so it keeps the Guid type's default until a caller
    ''' sets DtoGUID.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' The three Boolean flags start False and are independent of each other. No setter in this
    ''' class changes any of them as a side effect.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Empty on purpose in effect: every field begins at its type default (Nothing, False or an
    ''' empty nullable). A public parameterless constructor also lets generic or reflection-based
    ''' code create instances. Deserialization through field-based formatters does not run it.
    ''' </summary>
    Public Sub New()

    End Sub

#End Region

#Region " Default Properties "

    ''' <summary>
    ''' A plain pass-through with no check for uniqueness. Two instances can carry the same DtoGUID
    ''' if a caller gives them the same value.
    ''' </summary>
    Public Property DtoGUID As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this flag does not touch HasChanges or IsDeleted. Any rule that links the three has
    ''' to be kept by the caller.
    ''' </summary>
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' None of the data setters in this class set this flag. For example, assigning Amnt_NR = 12 on
    ''' a new instance leaves HasChanges False unless the caller also sets it.
    ''' </summary>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Setting IsDeleted only flips the flag. The instance keeps all its data values, so readers
    ''' that should skip deleted rows have to test this property themselves.
    ''' </summary>
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' VB comparisons on nullable values return Nothing when either side has no value. An If
    ''' statement treats that Nothing as False, so If row.Accounting_Entry_ID = 5 takes the Else
    ''' branch both when the value is 7 and when it was never set.
    ''' </summary>
    Public Property Accounting_Entry_ID As System.Nullable(Of Decimal)
        Get
            Return m_Accounting_Entry_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Accounting_Entry_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Debit_ID and Credit_ID are separate fields with nothing tying them together. The class does
    ''' not check that they differ or that either one is present.
    ''' </summary>
    Public Property Debit_ID As System.Nullable(Of Decimal)
        Get
            Return m_Debit_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Debit_ID = value
        End Set
    End Property

    ''' <summary>
    ''' The String setters store whatever they are given, Nothing included. They do no trimming,
    ''' length check or format check, so a Nothing name and an empty name both pass through to the
    ''' reader as they were stored.
    ''' </summary>
    Public Property Debit_Name_TX As String
        Get
            Return m_Debit_Name_TX
        End Get
        Set(value As String)
            m_Debit_Name_TX = value
        End Set
    End Property


    ''' <summary>
    ''' Held as free text next to Debit_ID, and the class keeps no link between the two. Changing
    ''' Debit_ID leaves this value as it was.
    ''' </summary>
    Public Property Debit_Link_TX As String
        Get
            Return m_Debit_Link_TX
        End Get
        Set(value As String)
            m_Debit_Link_TX = value
        End Set
    End Property


    ''' <summary>
    ''' Independent of Credit_Name_TX and Credit_Link_TX. Clearing this to Nothing does not clear
    ''' the matching text fields.
    ''' </summary>
    Public Property Credit_ID As System.Nullable(Of Decimal)
        Get
            Return m_Credit_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Credit_ID = value
        End Set
    End Property

    Public Property Credit_Name_TX As String
        Get
            Return m_Credit_Name_TX
        End Get
        Set(value As String)
            m_Credit_Name_TX = value
        End Set
    End Property

    Public Property Credit_Link_TX As String
        Get
            Return m_Credit_Link_TX
        End Get
        Set(value As String)
            m_Credit_Link_TX = value
        End Set
    End Property


    ''' <summary>
    ''' Nullable arithmetic carries a missing value forward. If three rows hold 5, Nothing and 7,
    ''' adding them with + gives Nothing. Adding GetValueOrDefault() of each gives 12. Signs and
    ''' ranges are not checked, so negative amounts are stored as given.
    ''' </summary>
    Public Property Amnt_NR As System.Nullable(Of Decimal)
        Get
            Return m_Amnt_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Amnt_NR = value
        End Set
    End Property

    ''' <summary>
    ''' The debit and credit department fields mirror each other but are set separately. Giving one
    ''' side a department leaves the other side unset until a caller fills it.
    ''' </summary>
    Public Property Debit_Accounting_Dept_ID As System.Nullable(Of Decimal)
        Get
            Return m_Debit_Accounting_Dept_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Debit_Accounting_Dept_ID = value
        End Set
    End Property

    Public Property Debit_Dept_Name_TX As String
        Get
            Return m_Debit_Dept_Name_TX
        End Get
        Set(value As String)
            m_Debit_Dept_Name_TX = value
        End Set
    End Property

    Public Property Credit_Accounting_Dept_ID As System.Nullable(Of Decimal)
        Get
            Return m_Credit_Accounting_Dept_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Credit_Accounting_Dept_ID = value
        End Set
    End Property

    Public Property Credit_Dept_Name_TX As String
        Get
            Return m_Credit_Dept_Name_TX
        End Get
        Set(value As String)
            m_Credit_Dept_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' An unset Entry_DT has HasValue False, which is distinct from DateTime.MinValue. A date range
    ''' filter must decide how rows without a date are treated.
    ''' </summary>
    Public Property Entry_DT As System.Nullable(Of DateTime)
        Get
            Return m_Entry_DT
        End Get
        Set(value As System.Nullable(Of DateTime))
            m_Entry_DT = value
        End Set
    End Property

    ''' <summary>
    ''' Stored like the other identifiers, as a nullable Decimal. Comparing two batch IDs that are
    ''' both unset with = yields Nothing, not True, so grouping by this value needs explicit
    ''' handling of missing batches.
    ''' </summary>
    Public Property Accounting_Batch_ID As System.Nullable(Of Decimal)
        Get
            Return m_Accounting_Batch_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Accounting_Batch_ID = value
        End Set
    End Property

End Class

''' <summary>
''' Same storage pattern as the class above: backing fields, an empty constructor, the four
''' bookkeeping members and plain properties. It has more fields and no behavior of its own.
''' </summary>
<Serializable()> _
Public Class dtoV_GroupByVendorSalesReport

#Region " Fields "

    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_SKU_TX As String
    ''' <summary>
    ''' Qty and ExtPrice are stored independently. Setting Qty to 3 leaves ExtPrice at whatever it
    ''' held, so the class never keeps ExtPrice equal to any product of quantity and price.
    ''' </summary>
    Private m_Qty As System.Nullable(Of Decimal)
    Private m_ExtPrice As System.Nullable(Of Decimal)
    Private m_Dept_ID As System.Nullable(Of Decimal)
    Private m_Category_ID As System.Nullable(Of Decimal)
    Private m_Sub_Category_ID As System.Nullable(Of Decimal)
    Private m_Account_TX As String
    Private m_Dept As String
    Private m_Category As String
    Private m_SubCategory As String
    Private m_Store_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' VB ignores case in identifiers, so mfgname, vendorname, vendorid and defaultyn can be
    ''' written in any case in VB code. String-based lookups such as reflection's default
    ''' GetProperty, and serializers that match by name, use the spelling exactly as declared.
    ''' </summary>
    Private m_mfgname As String
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Name_TX As String
    Private m_Mfg_ID As System.Nullable(Of Decimal)
    Private m_Sale_DT As System.Nullable(Of DateTime)
    Private m_vendorname As String
    Private m_VendorPartNo As String
    Private m_vendorid As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Both of these are plain Strings rather than Booleans. Any text, including Nothing, is
    ''' accepted, and any test of their content is up to the reader.
    ''' </summary>
    Private m_defaultyn As String
    Private m_exclude_from_report_yn As String
    Private m_Item_Count_NR As System.Nullable(Of Decimal)
    Private m_Store_Number_TX As String
    Private m_Modifiers_TX As String
    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Assigns nothing, so Sale_DT and every nullable number start without a value and every String
    ''' starts as Nothing.
    ''' </summary>
    Public Sub New()

    End Sub

#End Region

#Region " Default Properties "

    Public Property DtoGUID As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' As in every class here, the flag is independent of the data setters and of the other two
    ''' flags.
    ''' </summary>
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

#End Region


    Public Property Item_ID As System.Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Declared SKU_TX here but Sku_TX in dtoV_HousePymtSaleDtl. VB code treats the two spellings
    ''' alike, but case-sensitive name matching does not, so code that maps these rows by property
    ''' name has to allow for the difference.
    ''' </summary>
    Public Property SKU_TX As String
        Get
            Return m_SKU_TX
        End Get
        Set(value As String)
            m_SKU_TX = value
        End Set
    End Property

    ''' <summary>
    ''' A nullable Decimal, so fractional quantities such as 1.5 are stored as given. Zero and
    ''' negative values are not rejected either.
    ''' </summary>
    Public Property Qty As System.Nullable(Of Decimal)
        Get
            Return m_Qty
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Qty = value
        End Set
    End Property

    Public Property ExtPrice As System.Nullable(Of Decimal)
        Get
            Return m_ExtPrice
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_ExtPrice = value
        End Set
    End Property

    Public Property Dept_ID As System.Nullable(Of Decimal)
        Get
            Return m_Dept_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Dept_ID = value
        End Set
    End Property

    Public Property Category_ID As System.Nullable(Of Decimal)
        Get
            Return m_Category_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Category_ID = value
        End Set
    End Property

    Public Property Sub_Category_ID As System.Nullable(Of Decimal)
        Get
            Return m_Sub_Category_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Sub_Category_ID = value
        End Set
    End Property

    Public Property Account_TX As String
        Get
            Return m_Account_TX
        End Get
        Set(value As String)
            m_Account_TX = value
        End Set
    End Property

    Public Property Dept As String
        Get
            Return m_Dept
        End Get
        Set(value As String)
            m_Dept = value
        End Set
    End Property

    Public Property Category As String
        Get
            Return m_Category
        End Get
        Set(value As String)
            m_Category = value
        End Set
    End Property

    Public Property SubCategory As String
        Get
            Return m_SubCategory
        End Get
        Set(value As String)
            m_SubCategory = value
        End Set
    End Property

    ''' <summary>
    ''' Store_ID and Store_Number_TX are separate fields of different types. Neither is derived from
    ''' the other, so both must be filled if readers use both.
    ''' </summary>
    Public Property Store_ID As System.Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property

    Public Property mfgname As String
        Get
            Return m_mfgname
        End Get
        Set(value As String)
            m_mfgname = value
        End Set
    End Property

    Public Property Style_TX As String
        Get
            Return m_Style_TX
        End Get
        Set(value As String)
            m_Style_TX = value
        End Set
    End Property
    Public Property Size_TX As String
        Get
            Return m_Size_TX
        End Get
        Set(value As String)
            m_Size_TX = value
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

    Public Property Mfg_ID As System.Nullable(Of Decimal)
        Get
            Return m_Mfg_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Mfg_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Holds a full DateTime, time of day included. A caller that groups rows by day has to drop
    ''' the time part itself.
    ''' </summary>
    Public Property Sale_DT As System.Nullable(Of DateTime)
        Get
            Return m_Sale_DT
        End Get
        Set(value As System.Nullable(Of DateTime))
            m_Sale_DT = value
        End Set
    End Property

    Public Property vendorname As String
        Get
            Return m_vendorname
        End Get
        Set(value As String)
            m_vendorname = value
        End Set
    End Property

    Public Property VendorPartNo As String
        Get
            Return m_VendorPartNo
        End Get
        Set(value As String)
            m_VendorPartNo = value
        End Set
    End Property

    Public Property vendorid As System.Nullable(Of Decimal)
        Get
            Return m_vendorid
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_vendorid = value
        End Set
    End Property

    Public Property defaultyn As String
        Get
            Return m_defaultyn
        End Get
        Set(value As String)
            m_defaultyn = value
        End Set
    End Property

    Public Property exclude_from_report_yn As String
        Get
            Return m_exclude_from_report_yn
        End Get
        Set(value As String)
            m_exclude_from_report_yn = value
        End Set
    End Property

    ''' <summary>
    ''' Declared as Decimal rather than an integer type, so non-whole counts are accepted without
    ''' error.
    ''' </summary>
    Public Property Item_Count_NR As System.Nullable(Of Decimal)
        Get
            Return m_Item_Count_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Item_Count_NR = value
        End Set
    End Property

    Public Property Store_Number_TX As String
        Get
            Return m_Store_Number_TX
        End Get
        Set(value As String)
            m_Store_Number_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as a single String, with any structure inside it left to the code that writes and
    ''' reads it.
    ''' </summary>
    Public Property Modifiers_TX As String
        Get
            Return m_Modifiers_TX
        End Get
        Set(value As String)
            m_Modifiers_TX = value
        End Set
    End Property

End Class

''' <summary>
''' The smallest of these classes. It carries an amount, a date and identifiers alongside the same
''' four bookkeeping members as the others.
''' </summary>
<Serializable()> _
Public Class dtoV_HouseChargeDailyReport

#Region " Fields "

    Private m_Payment_Name_TX As String
    Private m_Amount_NR As System.Nullable(Of Decimal)
    Private m_Pay_DT As System.Nullable(Of DateTime)
    Private m_Ref_Sale_Pay_CD As String
    Private m_Store_ID As System.Nullable(Of Decimal)
    Private m_Reg_Num_NR As System.Nullable(Of Decimal)
    Private m_Users_UserID As System.Nullable(Of Decimal)
    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

#Region " Constructors "

    Public Sub New()

    End Sub

#End Region

#Region " Default Properties "

    Public Property DtoGUID As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

#End Region
    Public Property Payment_Name_TX As String
        Get
            Return m_Payment_Name_TX
        End Get
        Set(value As String)
            m_Payment_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Named Amount_NR here but Amnt_NR in dtoV_GLEntriesReport and
    ''' dtoV_HouseChargesAndPymtsReport. Code that maps rows by property name must use the spelling
    ''' for each class.
    ''' </summary>
    Public Property Amount_NR As System.Nullable(Of Decimal)
        Get
            Return m_Amount_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Amount_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Unset and set dates stay distinguishable through HasValue. A date range test on an unset
    ''' Pay_DT evaluates to Nothing, which an If treats as False, so such rows drop out of range
    ''' filters silently.
    ''' </summary>
    Public Property Pay_DT As System.Nullable(Of DateTime)
        Get
            Return m_Pay_DT
        End Get
        Set(value As System.Nullable(Of DateTime))
            m_Pay_DT = value
        End Set
    End Property

    ''' <summary>
    ''' A free String with no format check. Code that matches it against other values compares text
    ''' exactly as stored, case and spacing included.
    ''' </summary>
    Public Property Ref_Sale_Pay_CD As String
        Get
            Return m_Ref_Sale_Pay_CD
        End Get
        Set(value As String)
            m_Ref_Sale_Pay_CD = value
        End Set
    End Property

    Public Property Store_ID As System.Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as a nullable Decimal like the identifier fields, so a register number of zero is
    ''' distinct from one that was never set.
    ''' </summary>
    Public Property Reg_Num_NR As System.Nullable(Of Decimal)
        Get
            Return m_Reg_Num_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Reg_Num_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing relates this to Store_ID or Reg_Num_NR. Each of the three can be set or left unset
    ''' on its own.
    ''' </summary>
    Public Property Users_UserID As System.Nullable(Of Decimal)
        Get
            Return m_Users_UserID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Users_UserID = value
        End Set
    End Property

End Class

''' <summary>
''' Same pattern again: every data field has a property that only stores and returns it, plus the
''' four shared bookkeeping members.
''' </summary>
<Serializable()> _
Public Class dtoV_HouseChargesAndPymtsReport

#Region " Fields "

    Private m_Sale_DT As System.Nullable(Of DateTime)
    Private m_Amnt_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Any text is accepted. Readers that branch on the value compare against whatever the producer
    ''' wrote, with no fixed set of values enforced by this class.
    ''' </summary>
    Private m_Trans_Type As String
    Private m_Reg_Num_NR As System.Nullable(Of Decimal)
    Private m_POS_Sale_NR As System.Nullable(Of Decimal)
    Private m_Store_ID As System.Nullable(Of Decimal)
    Private m_Store_Name_TX As String
    ''' <summary>
    ''' Cust_ID and Customer_Name_TX are not kept in step. Setting a new Cust_ID leaves the previous
    ''' name in place until the caller replaces it.
    ''' </summary>
    Private m_Cust_ID As System.Nullable(Of Decimal)
    Private m_Customer_Name_TX As String
    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

#Region " Constructors "

    Public Sub New()

    End Sub

#End Region

#Region " Default Properties "

    Public Property DtoGUID As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

#End Region
    Public Property Sale_DT As System.Nullable(Of DateTime)
        Get
            Return m_Sale_DT
        End Get
        Set(value As System.Nullable(Of DateTime))
            m_Sale_DT = value
        End Set
    End Property

    ''' <summary>
    ''' Sign and scale are not checked, so a negative value and a value with many decimal places are
    ''' both stored unchanged.
    ''' </summary>
    Public Property Amnt_NR As System.Nullable(Of Decimal)
        Get
            Return m_Amnt_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Amnt_NR = value
        End Set
    End Property

    Public Property Trans_Type As String
        Get
            Return m_Trans_Type
        End Get
        Set(value As String)
            m_Trans_Type = value
        End Set
    End Property

    Public Property Reg_Num_NR As System.Nullable(Of Decimal)
        Get
            Return m_Reg_Num_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Reg_Num_NR = value
        End Set
    End Property

    ''' <summary>
    ''' POS_Sale_NR and Reg_Num_NR are separate nullable numbers. Any key a caller builds from them
    ''' must cope with either one lacking a value.
    ''' </summary>
    Public Property POS_Sale_NR As System.Nullable(Of Decimal)
        Get
            Return m_POS_Sale_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_POS_Sale_NR = value
        End Set
    End Property

    Public Property Store_ID As System.Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property

    Public Property Store_Name_TX As String
        Get
            Return m_Store_Name_TX
        End Get
        Set(value As String)
            m_Store_Name_TX = value
        End Set
    End Property

    Public Property Cust_ID As System.Nullable(Of Decimal)
        Get
            Return m_Cust_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Cust_ID = value
        End Set
    End Property

    Public Property Customer_Name_TX As String
        Get
            Return m_Customer_Name_TX
        End Get
        Set(value As String)
            m_Customer_Name_TX = value
        End Set
    End Property

End Class

''' <summary>
''' The largest class in the file, with about forty data fields. As elsewhere, every property is a
''' direct store and fetch, and no field is computed from another.
''' </summary>
<Serializable()> _
Public Class dtoV_HousePymtSaleDtl

#Region " Fields "

    Private m_Sale_Dtl_ID As System.Nullable(Of Decimal)
    Private m_Sale_ID As System.Nullable(Of Decimal)
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_Sku_TX As String
    Private m_Name_TX As String
    ''' <summary>
    ''' Qty_Sold_NR and Calc_Qty_Sold are distinct fields. Setting one never updates the other, so
    ''' they can disagree when read.
    ''' </summary>
    Private m_Qty_Sold_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Unit_Price_NR, Qty_Sold_NR and Ext_Price_NR are not linked. With a quantity of 2 and a unit
    ''' price of 4.50, Ext_Price_NR reads 9.00 only if a caller stored 9.00. Otherwise it keeps its
    ''' own value or stays unset.
    ''' </summary>
    Private m_Unit_Price_NR As System.Nullable(Of Decimal)
    Private m_Tax_YN As String
    ''' <summary>
    ''' No range is enforced, so values such as 150 or -5 are stored as given. How the number is
    ''' scaled is up to the code that fills it.
    ''' </summary>
    Private m_Percent_NR As System.Nullable(Of Decimal)
    Private m_Scan_TX As String
    Private m_Ref_Sale_Dtl_CD As String
    Private m_ERRCRCT_YN As String
    Private m_Calc_Qty_Sold As System.Nullable(Of Decimal)
    Private m_Sale_Dtl_DT As System.Nullable(Of DateTime)
    Private m_POS_Sale_Dtl_ID As System.Nullable(Of Decimal)
    Private m_Old_Price_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Held only as a number, with no object reference to another detail row. Nothing checks that
    ''' the value matches some instance's POS_Sale_Dtl_ID.
    ''' </summary>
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
    ''' <summary>
    ''' Stored independently of Qty_Sold_NR and Unit_Price_NR, with no consistency check between the
    ''' three.
    ''' </summary>
    Private m_Dol_Sold_NR As System.Nullable(Of Decimal)
    Private m_Account_Tx As String
    ''' <summary>
    ''' Creat_BY, Creat_DT, Mod_BY and Mod_DT are plain values. The class stamps none of them
    ''' automatically when other properties change.
    ''' </summary>
    Private m_Creat_BY As String
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Mod_DT As System.Nullable(Of DateTime)
    Private m_Activ_YN As String
    Private m_Store_ID As System.Nullable(Of Decimal)
    Private m_Ext_Price_NR As System.Nullable(Of Decimal)
    Private m_Ref_Price_CD As String
    Private m_Trans_DT As System.Nullable(Of DateTime)
    Private m_Void_YN As String
    Private m_Cust_ID As System.Nullable(Of Decimal)
    Private m_Payment_Dtls_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' A separate field from Mod_DT. Assigning Mod_DT does not copy its previous value here, so a
    ''' caller that needs both must set each one explicitly.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of DateTime)
    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

#Region " Constructors "

    Public Sub New()

    End Sub

#End Region

#Region " Default Properties "

    Public Property DtoGUID As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

#End Region
    Public Property Sale_Dtl_ID As System.Nullable(Of Decimal)
        Get
            Return m_Sale_Dtl_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Sale_Dtl_ID = value
        End Set
    End Property

    Public Property Sale_ID As System.Nullable(Of Decimal)
        Get
            Return m_Sale_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Sale_ID = value
        End Set
    End Property

    Public Property Item_ID As System.Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property

    Public Property Sku_TX As String
        Get
            Return m_Sku_TX
        End Get
        Set(value As String)
            m_Sku_TX = value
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

    Public Property Qty_Sold_NR As System.Nullable(Of Decimal)
        Get
            Return m_Qty_Sold_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Qty_Sold_NR = value
        End Set
    End Property

    Public Property Unit_Price_NR As System.Nullable(Of Decimal)
        Get
            Return m_Unit_Price_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Unit_Price_NR = value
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

    Public Property Percent_NR As System.Nullable(Of Decimal)
        Get
            Return m_Percent_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Percent_NR = value
        End Set
    End Property

    Public Property Scan_TX As String
        Get
            Return m_Scan_TX
        End Get
        Set(value As String)
            m_Scan_TX = value
        End Set
    End Property

    Public Property Ref_Sale_Dtl_CD As String
        Get
            Return m_Ref_Sale_Dtl_CD
        End Get
        Set(value As String)
            m_Ref_Sale_Dtl_CD = value
        End Set
    End Property

    ''' <summary>
    ''' Like the other _YN fields in this class, a String that accepts any text or Nothing.
    ''' </summary>
    Public Property ERRCRCT_YN As String
        Get
            Return m_ERRCRCT_YN
        End Get
        Set(value As String)
            m_ERRCRCT_YN = value
        End Set
    End Property

    Public Property Calc_Qty_Sold As System.Nullable(Of Decimal)
        Get
            Return m_Calc_Qty_Sold
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Calc_Qty_Sold = value
        End Set
    End Property

    Public Property Sale_Dtl_DT As System.Nullable(Of DateTime)
        Get
            Return m_Sale_Dtl_DT
        End Get
        Set(value As System.Nullable(Of DateTime))
            m_Sale_Dtl_DT = value
        End Set
    End Property

    Public Property POS_Sale_Dtl_ID As System.Nullable(Of Decimal)
        Get
            Return m_POS_Sale_Dtl_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_POS_Sale_Dtl_ID = value
        End Set
    End Property

    Public Property Old_Price_NR As System.Nullable(Of Decimal)
        Get
            Return m_Old_Price_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Old_Price_NR = value
        End Set
    End Property

    Public Property Parent_POS_Sale_Dtl_ID As System.Nullable(Of Decimal)
        Get
            Return m_Parent_POS_Sale_Dtl_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Parent_POS_Sale_Dtl_ID = value
        End Set
    End Property

    Public Property Return_ID As System.Nullable(Of Decimal)
        Get
            Return m_Return_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Return_ID = value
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

    Public Property Food_Stamps_YN As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(value As String)
            m_Food_Stamps_YN = value
        End Set
    End Property

    Public Property Dept_ID As System.Nullable(Of Decimal)
        Get
            Return m_Dept_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Dept_ID = value
        End Set
    End Property

    Public Property Category_ID As System.Nullable(Of Decimal)
        Get
            Return m_Category_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Category_ID = value
        End Set
    End Property

    Public Property Sub_Category_ID As System.Nullable(Of Decimal)
        Get
            Return m_Sub_Category_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Sub_Category_ID = value
        End Set
    End Property

    Public Property Cost_NR As System.Nullable(Of Decimal)
        Get
            Return m_Cost_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Cost_NR = value
        End Set
    End Property

    Public Property Reg_Sell_Price_NR As System.Nullable(Of Decimal)
        Get
            Return m_Reg_Sell_Price_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Reg_Sell_Price_NR = value
        End Set
    End Property

    Public Property POS_Sale_NR As System.Nullable(Of Decimal)
        Get
            Return m_POS_Sale_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_POS_Sale_NR = value
        End Set
    End Property

    Public Property Dol_Sold_NR As System.Nullable(Of Decimal)
        Get
            Return m_Dol_Sold_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Dol_Sold_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Spelled Account_Tx here and Account_TX in dtoV_GroupByVendorSalesReport. The same
    ''' case-sensitivity point applies to name-based mapping.
    ''' </summary>
    Public Property Account_Tx As String
        Get
            Return m_Account_Tx
        End Get
        Set(value As String)
            m_Account_Tx = value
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

    Public Property Creat_DT As System.Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(value As System.Nullable(Of DateTime))
            m_Creat_DT = value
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

    Public Property Mod_DT As System.Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(value As System.Nullable(Of DateTime))
            m_Mod_DT = value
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

    ''' <summary>
    ''' Stored separately from Cust_ID and the sale identifiers. Filtering rows by store relies only
    ''' on this field being filled.
    ''' </summary>
    Public Property Store_ID As System.Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property

    Public Property Ext_Price_NR As System.Nullable(Of Decimal)
        Get
            Return m_Ext_Price_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Ext_Price_NR = value
        End Set
    End Property

    Public Property Ref_Price_CD As String
        Get
            Return m_Ref_Price_CD
        End Get
        Set(value As String)
            m_Ref_Price_CD = value
        End Set
    End Property

    Public Property Trans_DT As System.Nullable(Of DateTime)
        Get
            Return m_Trans_DT
        End Get
        Set(value As System.Nullable(Of DateTime))
            m_Trans_DT = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this String does not change IsDeleted or any amount. A reader that should leave out
    ''' voided lines has to test it directly.
    ''' </summary>
    Public Property Void_YN As String
        Get
            Return m_Void_YN
        End Get
        Set(value As String)
            m_Void_YN = value
        End Set
    End Property

    Public Property Cust_ID As System.Nullable(Of Decimal)
        Get
            Return m_Cust_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Cust_ID = value
        End Set
    End Property

    ''' <summary>
    ''' A nullable Decimal, so a missing value must be handled before it is used in arithmetic.
    ''' Otherwise the result becomes Nothing.
    ''' </summary>
    Public Property Payment_Dtls_NR As System.Nullable(Of Decimal)
        Get
            Return m_Payment_Dtls_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Payment_Dtls_NR = value
        End Set
    End Property

    Public Property OriginalMod_DT As System.Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As System.Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property

End Class

''' <summary>
''' Same structure as the other classes, holding item identification, cost and price values, vendor
''' fields and catalog fields for one row.
''' </summary>
<Serializable()> _
Public Class dtoV_HQPriceComparisonReport

#Region " Fields "

    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    ''' <summary>
    ''' PLU_TX and UPC_TX are Strings, so leading zeros and any non-digit characters are kept
    ''' exactly as stored. The class never converts them to numbers.
    ''' </summary>
    Private m_PLU_TX As String
    Private m_UPC_TX As String
    ''' <summary>
    ''' Cost_NR and Selling_Price_NR are independent, and no margin is computed here. A caller
    ''' subtracting 6 from 10 gets 4, but gets Nothing if either value is unset.
    ''' </summary>
    Private m_Cost_NR As System.Nullable(Of Decimal)
    Private m_Selling_Price_NR As System.Nullable(Of Decimal)
    Private m_VendorPartNo As String
    ''' <summary>
    ''' Zero and negative values are accepted. Dividing a Decimal by a zero Case_Qty_NR raises
    ''' DivideByZeroException, so any per-unit figure a caller derives must check this value first.
    ''' </summary>
    Private m_Case_Qty_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' A numeric vendor key stored apart from VendorPartNo. Neither is looked up or validated
    ''' against the other.
    ''' </summary>
    Private m_Vendor_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Store_Catalog_ID and Store_Catalog_Name are set separately. Changing the ID leaves the
    ''' earlier name in place until it is reassigned.
    ''' </summary>
    Private m_Store_Catalog_ID As System.Nullable(Of Decimal)
    Private m_Store_Catalog_Name As String
    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#End Region

#Region " Constructors "

    Public Sub New()

    End Sub

#End Region

#Region " Default Properties "

    Public Property DtoGUID As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Item_ID is the only item identifier in this class that is a nullable Decimal. The name, PLU
    ''' and UPC are Strings and may be Nothing independently of it.
    ''' </summary>
    Public Property Item_ID As System.Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Item_ID = value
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

    Public Property PLU_TX As String
        Get
            Return m_PLU_TX
        End Get
        Set(value As String)
            m_PLU_TX = value
        End Set
    End Property

    Public Property UPC_TX As String
        Get
            Return m_UPC_TX
        End Get
        Set(value As String)
            m_UPC_TX = value
        End Set
    End Property

    Public Property Cost_NR As System.Nullable(Of Decimal)
        Get
            Return m_Cost_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Cost_NR = value
        End Set
    End Property

    Public Property Selling_Price_NR As System.Nullable(Of Decimal)
        Get
            Return m_Selling_Price_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Selling_Price_NR = value
        End Set
    End Property

    Public Property VendorPartNo As String
        Get
            Return m_VendorPartNo
        End Get
        Set(value As String)
            m_VendorPartNo = value
        End Set
    End Property

    Public Property Case_Qty_NR As System.Nullable(Of Decimal)
        Get
            Return m_Case_Qty_NR
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Case_Qty_NR = value
        End Set
    End Property

    Public Property Vendor_ID As System.Nullable(Of Decimal)
        Get
            Return m_Vendor_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Vendor_ID = value
        End Set
    End Property

    Public Property Store_Catalog_ID As System.Nullable(Of Decimal)
        Get
            Return m_Store_Catalog_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Store_Catalog_ID = value
        End Set
    End Property

    ''' <summary>
    ''' The last field set through this class. As with every property in the file, the setter simply
    ''' replaces the stored reference, and the getter returns it unchanged.
    ''' </summary>
    Public Property Store_Catalog_Name As String
        Get
            Return m_Store_Catalog_Name
        End Get
        Set(value As String)
            m_Store_Catalog_Name = value
        End Set
    End Property

End Class
