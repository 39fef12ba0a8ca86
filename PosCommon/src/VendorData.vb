' Holds five serializable data-transfer classes that carry vendor-part, vendor-invoice-line,
' invoice-expense, accounting-batch and vendor-change records between layers. Each class stores
' its data in private fields and exposes them through plain get/set properties with no validation,
' conversion or side effects, so an instance holds exactly what callers last assigned. Every class
' also carries four state members (DtoGUID, IsInserted, HasChanges, IsDeleted) that no code here
' ever sets, so the code that fills and persists these objects owns them. Four of the classes keep
' an OriginalMod_DT beside Mod_DT. No property reads another and no call order is required. Option
' Strict Off covers the whole file, so implicit narrowing conversions and late binding compile
' here and only fail at run time.
Option Strict Off
Option Explicit On
Imports System
#Region " VENDORPARTNO DTO "

''' <summary>
''' Vendor-part record: every field is reached only through its matching property, and the class has
''' no members beyond those properties and an empty constructor. Because of the Serializable
''' attribute, formatter-based serialization writes the private fields by name. Renaming or retyping
''' an m_ field therefore changes the serialized shape and can stop data written in the earlier
''' shape from being read back.
''' </summary>
<Serializable()> Public Class dtoVendorPartNo

    ''' <summary>
    ''' Part_ID, Item_ID and Vendor_ID sit side by side with nothing linking them. The class checks
    ''' neither that they point at existing rows nor that they agree with each other, and a new
    ''' instance starts with all three as Nothing.
    ''' </summary>
    Private m_Part_ID As Decimal?
    Private m_VendorPartNo As String
    Private m_Item_ID As Decimal?
    Private m_Vendor_ID As Decimal?
    ''' <summary>
    ''' Min_Qty_NR and Order_Qty_NR are stored independently. Nothing here requires Order_Qty_NR to
    ''' be at least Min_Qty_NR, or either to be positive, so any such rule must be enforced by the
    ''' caller.
    ''' </summary>
    Private m_Min_Qty_NR As Decimal?
    Private m_Order_Qty_NR As Decimal?
    ''' <summary>
    ''' The audit pairs Creat_DT/Creat_BY and Mod_DT/Mod_BY are never filled automatically. On a new
    ''' instance both dates and both names stay Nothing until a caller assigns them.
    ''' </summary>
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    ''' <summary>
    ''' The _YN fields are String, not Boolean, so any text is accepted, including Nothing and an
    ''' empty string. Code that tests them must decide how to treat values it does not expect.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Order_YN As String
    Private m_Order_Item_ID As Decimal?
    ''' <summary>
    ''' The class does no arithmetic on these amounts. If a caller adds them, VB lifted arithmetic
    ''' on Decimal? yields Nothing whenever any operand is Nothing. For example, 10.00 + 1.50 gives
    ''' 11.50, but 10.00 + Nothing gives Nothing rather than 10.00, so substitute a value such as
    ''' If(x, 0D) before summing.
    ''' </summary>
    Private m_Extra_Cost_NR As Decimal?
    Private m_Freight_Cost_NR As Decimal?
    Private m_Sugg_Price_NR As Decimal?
    Private m_Sugg_Margin_NR As Decimal?
    Private m_Cost_Discount_NR As Decimal?
    Private m_Default_Vendor_YN As String
    Private m_Vendor_PO_Description_TX As String

    ''' <summary>
    ''' A second timestamp kept apart from Mod_DT. Setting Mod_DT never touches it and nothing here
    ''' copies one into the other, so code that relies on both must fill each one itself.
    ''' </summary>
    Private m_OriginalMod_DT As Date?

    'DTO STATE MANAGEMENT FLAGS
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The three flags are separate Booleans that default to False, and no setter changes another
    ''' flag. Combinations such as IsInserted and IsDeleted both True can therefore be stored, and
    ''' whoever reads them must decide what they mean.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#Region " State Management "

    ''' <summary>
    ''' DtoGUID is never generated here. A new instance keeps the default Guid value until a caller
    ''' assigns one, so code that tells instances apart by this value must assign distinct values
    ''' first.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            Me.m_DtoGUID = Value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsInserted = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigning a data property does not set HasChanges; the flag changes only when it is set
    ''' directly. An edit path that skips setting it leaves the instance looking unchanged to any
    ''' code that checks the flag.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            Me.m_HasChanges = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting IsDeleted only raises the flag. The instance keeps all its data and stays wherever
    ''' the caller holds it.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsDeleted = Value
        End Set
    End Property

#End Region

    Public Property Part_ID() As Decimal?
        Get
            Return Me.m_Part_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Part_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' A String that may be Nothing or empty. No trimming, case change or length check is applied
    ''' when it is set.
    ''' </summary>
    Public Property VendorPartNo() As String
        Get
            Return Me.m_VendorPartNo
        End Get
        Set(ByVal Value As String)
            Me.m_VendorPartNo = Value
        End Set
    End Property

    Public Property Item_ID() As Decimal?
        Get
            Return Me.m_Item_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Item_ID = Value
        End Set
    End Property

    Public Property Vendor_ID() As Decimal?
        Get
            Return Me.m_Vendor_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Vendor_ID = Value
        End Set
    End Property

    Public Property Min_Qty_NR() As Decimal?
        Get
            Return Me.m_Min_Qty_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Min_Qty_NR = Value
        End Set
    End Property

    Public Property Order_Qty_NR() As Decimal?
        Get
            Return Me.m_Order_Qty_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Order_Qty_NR = Value
        End Set
    End Property

    Public Property Creat_DT() As Date?
        Get
            Return Me.m_Creat_DT
        End Get
        Set(ByVal Value As Date?)
            Me.m_Creat_DT = Value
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

    ''' <summary>
    ''' Mod_DT and OriginalMod_DT are Date?. VB's = between nullable dates yields Nothing when
    ''' either side is Nothing, and an If treats that as False. So If Mod_DT = OriginalMod_DT skips
    ''' its branch when both are unset, whereas Nullable.Equals(Nothing, Nothing) returns True. Use
    ''' HasValue or Nullable.Equals when unset values matter.
    ''' </summary>
    Public Property Mod_DT() As Date?
        Get
            Return Me.m_Mod_DT
        End Get
        Set(ByVal Value As Date?)
            Me.m_Mod_DT = Value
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

    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Activ_YN = Value
        End Set
    End Property

    Public Property Order_YN() As String
        Get
            Return Me.m_Order_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Order_YN = Value
        End Set
    End Property

    Public Property Order_Item_ID() As Decimal?
        Get
            Return Me.m_Order_Item_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Order_Item_ID = Value
        End Set
    End Property

    Public Property Extra_Cost_NR() As Decimal?
        Get
            Return Me.m_Extra_Cost_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Extra_Cost_NR = Value
        End Set
    End Property

    Public Property Freight_Cost_NR() As Decimal?
        Get
            Return Me.m_Freight_Cost_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Freight_Cost_NR = Value
        End Set
    End Property

    ''' <summary>
    ''' Sugg_Price_NR and Sugg_Margin_NR are stored separately. Nothing here derives one from the
    ''' other, so setting the price leaves the margin as it was, and the reverse.
    ''' </summary>
    Public Property Sugg_Price_NR() As Decimal?
        Get
            Return Me.m_Sugg_Price_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Sugg_Price_NR = Value
        End Set
    End Property

    Public Property Sugg_Margin_NR() As Decimal?
        Get
            Return Me.m_Sugg_Margin_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Sugg_Margin_NR = Value
        End Set
    End Property

    Public Property Cost_Discount_NR() As Decimal?
        Get
            Return Me.m_Cost_Discount_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Cost_Discount_NR = Value
        End Set
    End Property

    ''' <summary>
    ''' Nothing in the class ensures that only one record for an item carries a given
    ''' Default_Vendor_YN value. Exclusivity across instances, if it is needed, lies with the
    ''' caller.
    ''' </summary>
    Public Property Default_Vendor_YN() As String
        Get
            Return Me.m_Default_Vendor_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Default_Vendor_YN = Value
        End Set
    End Property

    Public Property Vendor_PO_Description_TX() As String
        Get
            Return Me.m_Vendor_PO_Description_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Vendor_PO_Description_TX = Value
        End Set
    End Property


    Public Property OriginalMod_DT() As Date?
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(ByVal Value As Date?)
            Me.m_OriginalMod_DT = Value
        End Set
    End Property


    ''' <summary>
    ''' The constructor initialises nothing, so nullable fields are Nothing, Strings are Nothing
    ''' rather than empty, Booleans are False and DtoGUID holds the default Guid. The effect is the
    ''' same as the constructor the compiler would supply if none were declared.
    ''' </summary>
    Public sub New()

    End Sub

End Class

#End Region


#Region " VENDOR INVOICE DTL DTO "

''' <summary>
''' Invoice-line record that mixes key fields with display text (Vendor_Name_TX, Color_Name_TX,
''' Name_TX) and quantity figures. None of these is derived from another inside the class, so the
''' code that builds an instance must fill each one.
''' </summary>
<Serializable()> Public Class dtoVendorInvoiceDtl

    'MEMBER VARIABLES
    Private m_Vendor_Invoice_Dtl_ID As Decimal?
    ''' <summary>
    ''' The parent and receiving-line keys are both optional Decimal? values, and the class does not
    ''' require either to be set before the object is used or serialized.
    ''' </summary>
    Private m_Vendor_Invoice_ID As Decimal?
    Private m_Inventory_Receive_Dtl_ID As Decimal?
    ''' <summary>
    ''' Qty_NR and Cost_NR are stored, not multiplied, here. A caller computing a line total gets 4
    ''' * 2.25 = 9.00, but gets Nothing if either value is unset.
    ''' </summary>
    Private m_Qty_NR As Decimal?
    Private m_Cost_NR As Decimal?
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Style_TX and Size_TX are free text with no format or length rule applied on set.
    ''' </summary>
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Mfg_ID As Decimal?
    Private m_Color_ID As Decimal?
    Private m_Vendor_Name_TX As String
    Private m_Color_Name_TX As String
    ''' <summary>
    ''' ItemNum is a String while Item_ID is a Decimal?. They are separate fields with no
    ''' synchronisation, so changing one leaves the other stale.
    ''' </summary>
    Private m_ItemNum As String
    ''' <summary>
    ''' Ref_Unit_CD is Decimal? here, but Ref_Vendor_Invoice_Expense_CD in dtoVendorInvoiceExpense
    ''' is String. Under Option Strict Off, assigning text to this property compiles and converts at
    ''' run time: "3" becomes 3, while non-numeric text throws InvalidCastException.
    ''' </summary>
    Private m_Ref_Unit_CD As Decimal?
    Private m_Name_TX As String
    ''' <summary>
    ''' OpenInvoiceQty and AvailableInvoiceQty are stored values, not computed from Qty_NR. Setting
    ''' Qty_NR leaves them unchanged, so whoever changes one must recalculate the others.
    ''' </summary>
    Private m_OpenInvoiceQty As Decimal?
    Private m_AvailableInvoiceQty As Decimal?
    Private m_Item_ID As Decimal?

    ''' <summary>
    ''' Mod_DT and OriginalMod_DT are stored separately here too, and neither setter writes the
    ''' other.
    ''' </summary>
    Private m_OriginalMod_DT As Date?

    'DTO STATE MANAGEMENT FLAGS
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The flags are independent Booleans, as in dtoVendorPartNo, and default to False on a new
    ''' instance.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#Region " State Management "

    ''' <summary>
    ''' A new instance is not given a DtoGUID; the caller must assign one.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            Me.m_DtoGUID = Value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsInserted = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting data properties on this class does not raise HasChanges. The flag reflects only what
    ''' callers set explicitly.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            Me.m_HasChanges = Value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsDeleted = Value
        End Set
    End Property

#End Region

    Public Property Vendor_Invoice_Dtl_ID() As Decimal?
        Get
            Return Me.m_Vendor_Invoice_Dtl_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Vendor_Invoice_Dtl_ID = Value
        End Set
    End Property

    Public Property Vendor_Invoice_ID() As Decimal?
        Get
            Return Me.m_Vendor_Invoice_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Vendor_Invoice_ID = Value
        End Set
    End Property

    Public Property Inventory_Receive_Dtl_ID() As Decimal?
        Get
            Return Me.m_Inventory_Receive_Dtl_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Inventory_Receive_Dtl_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' Decimal? keeps fractional quantities without rounding, so 2.5 is stored as 2.5. Any rounding
    ''' to whole units must happen before the value is assigned.
    ''' </summary>
    Public Property Qty_NR() As Decimal?
        Get
            Return Me.m_Qty_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Qty_NR = Value
        End Set
    End Property

    Public Property Cost_NR() As Decimal?
        Get
            Return Me.m_Cost_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Cost_NR = Value
        End Set
    End Property

    Public Property Creat_DT() As Date?
        Get
            Return Me.m_Creat_DT
        End Get
        Set(ByVal Value As Date?)
            Me.m_Creat_DT = Value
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

    Public Property Mod_DT() As Date?
        Get
            Return Me.m_Mod_DT
        End Get
        Set(ByVal Value As Date?)
            Me.m_Mod_DT = Value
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

    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Activ_YN = Value
        End Set
    End Property

    Public Property Style_TX() As String
        Get
            Return Me.m_Style_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Style_TX = Value
        End Set
    End Property

    Public Property Size_TX() As String
        Get
            Return Me.m_Size_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Size_TX = Value
        End Set
    End Property

    Public Property Mfg_ID() As Decimal?
        Get
            Return Me.m_Mfg_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Mfg_ID = Value
        End Set
    End Property

    Public Property Color_ID() As Decimal?
        Get
            Return Me.m_Color_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Color_ID = Value
        End Set
    End Property

    Public Property Vendor_Name_TX() As String
        Get
            Return Me.m_Vendor_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Vendor_Name_TX = Value
        End Set
    End Property

    Public Property Color_Name_TX() As String
        Get
            Return Me.m_Color_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Color_Name_TX = Value
        End Set
    End Property

    Public Property ItemNum() As String
        Get
            Return Me.m_ItemNum
        End Get
        Set(ByVal Value As String)
            Me.m_ItemNum = Value
        End Set
    End Property

    Public Property Ref_Unit_CD() As Decimal?
        Get
            Return Me.m_Ref_Unit_CD
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Ref_Unit_CD = Value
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
    ''' Any value is accepted, including one greater than Qty_NR or a negative one; no range check
    ''' is applied.
    ''' </summary>
    Public Property OpenInvoiceQty() As Decimal?
        Get
            Return Me.m_OpenInvoiceQty
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_OpenInvoiceQty = Value
        End Set
    End Property

    Public Property AvailableInvoiceQty() As Decimal?
        Get
            Return Me.m_AvailableInvoiceQty
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_AvailableInvoiceQty = Value
        End Set
    End Property

    Public Property Item_ID() As Decimal?
        Get
            Return Me.m_Item_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Item_ID = Value
        End Set
    End Property


    Public Property OriginalMod_DT() As Date?
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(ByVal Value As Date?)
            Me.m_OriginalMod_DT = Value
        End Set
    End Property


    ''' <summary>
    ''' The constructor is empty, so every field starts at its type's default.
    ''' </summary>
    Public sub New()

    End Sub

End Class

#End Region

#Region " Vendor Invoice Expense DTO "

''' <summary>
''' Expense-line record that carries its own Vendor_Invoice_ID. Grouping expenses with invoice lines
''' that share that ID is left to the caller, because no member here refers to dtoVendorInvoiceDtl.
''' </summary>
<Serializable()> Public Class dtoVendorInvoiceExpense

    Private m_Vendor_Invoice_Expense_ID As Decimal?
    Private m_Vendor_Invoice_ID As Decimal?
    ''' <summary>
    ''' The expense code is a String here, unlike the Decimal? _CD fields elsewhere in the file, so
    ''' text codes and leading zeros are kept as given.
    ''' </summary>
    Private m_Ref_Vendor_Invoice_Expense_CD As String
    ''' <summary>
    ''' Amnt_NR accepts any Decimal, negative or zero included, or Nothing. No sign or range rule is
    ''' applied on set.
    ''' </summary>
    Private m_Amnt_NR As Decimal?
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Accounting_Dept_ID and Accounting_Dept_Name_TX are independent. Changing the ID does not
    ''' refresh the name, so a caller that changes one must update the other to keep them
    ''' consistent.
    ''' </summary>
    Private m_Accounting_Dept_ID As Decimal?
    Private m_Accounting_Dept_Name_TX As String
    Private m_Expense_Name_TX As String
    Private m_Accounting_Account_ID As Decimal?

    ''' <summary>
    ''' Kept apart from Mod_DT, as in the other classes that carry it; nothing here copies between
    ''' the two.
    ''' </summary>
    Private m_OriginalMod_DT As Date?

    'DTO STATE MANAGEMENT FLAGS
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#Region " State Management "

    ''' <summary>
    ''' No DtoGUID is assigned on construction.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            Me.m_DtoGUID = Value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsInserted = Value
        End Set
    End Property

    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            Me.m_HasChanges = Value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsDeleted = Value
        End Set
    End Property

#End Region


    Public Property Vendor_Invoice_Expense_ID() As Decimal?
        Get
            Return Me.m_Vendor_Invoice_Expense_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Vendor_Invoice_Expense_ID = Value
        End Set
    End Property

    Public Property Vendor_Invoice_ID() As Decimal?
        Get
            Return Me.m_Vendor_Invoice_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Vendor_Invoice_ID = Value
        End Set
    End Property

    Public Property Ref_Vendor_Invoice_Expense_CD() As String
        Get
            Return Me.m_Ref_Vendor_Invoice_Expense_CD
        End Get
        Set(ByVal Value As String)
            Me.m_Ref_Vendor_Invoice_Expense_CD = Value
        End Set
    End Property

    ''' <summary>
    ''' A value of Nothing is distinct from 0 here. Summing several expenses with Nothing among them
    ''' gives Nothing unless the caller substitutes 0 first.
    ''' </summary>
    Public Property Amnt_NR() As Decimal?
        Get
            Return Me.m_Amnt_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Amnt_NR = Value
        End Set
    End Property

    Public Property Creat_DT() As Date?
        Get
            Return Me.m_Creat_DT
        End Get
        Set(ByVal Value As Date?)
            Me.m_Creat_DT = Value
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

    Public Property Mod_DT() As Date?
        Get
            Return Me.m_Mod_DT
        End Get
        Set(ByVal Value As Date?)
            Me.m_Mod_DT = Value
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

    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Activ_YN = Value
        End Set
    End Property

    ''' <summary>
    ''' Only the ID is stored by this setter; Accounting_Dept_Name_TX keeps whatever value it had.
    ''' </summary>
    Public Property Accounting_Dept_ID() As Decimal?
        Get
            Return Me.m_Accounting_Dept_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Accounting_Dept_ID = Value
        End Set
    End Property

    Public Property Accounting_Dept_Name_TX() As String
        Get
            Return Me.m_Accounting_Dept_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Accounting_Dept_Name_TX = Value
        End Set
    End Property

    Public Property Expense_Name_TX() As String
        Get
            Return Me.m_Expense_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Expense_Name_TX = Value
        End Set
    End Property

    Public Property Accounting_Account_ID() As Decimal?
        Get
            Return Me.m_Accounting_Account_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Accounting_Account_ID = Value
        End Set
    End Property

    Public Property OriginalMod_DT() As Date?
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(ByVal Value As Date?)
            Me.m_OriginalMod_DT = Value
        End Set
    End Property

    ''' <summary>
    ''' The constructor is empty, so Amnt_NR and every other field start unset.
    ''' </summary>
    Public sub New()

    End Sub

End Class

#End Region


#Region "dtoV_AccountingBatchInvoice"

''' <summary>
''' Accounting-batch record that, unlike the other classes, has no audit fields, no OriginalMod_DT
''' and no declared constructor, so the compiler supplies a public parameterless one. Each field is
''' declared beside its property rather than at the top, and that source order has no effect on
''' behaviour.
''' </summary>
<Serializable()> Public Class dtoV_AccountingBatchInvoice
    'DTO STATE MANAGEMENT FLAGS
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean


#Region " State Management "

    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            Me.m_DtoGUID = Value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsInserted = Value
        End Set
    End Property

    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            Me.m_HasChanges = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting IsDeleted does not clear any of the property values below; it only sets the flag.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsDeleted = Value
        End Set

    End Property

#End Region

#Region " Property "


    ''' <summary>
    ''' Invoice_ID is optional and may stay Nothing on a serialized instance.
    ''' </summary>
    Private m_Invoice_ID As Decimal?
    Public Property Invoice_ID() As Decimal?
        Get
            Return Me.m_Invoice_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Invoice_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' Accounting_Link_ID is a String while the other IDs in this class are Decimal?. Under Option
    ''' Strict Off, assigning a Decimal converts it to text, so 42D is stored as "42", and comparing
    ''' it with a numeric ID needs an explicit conversion.
    ''' </summary>
    Private m_Accounting_Link_ID As String
    Public Property Accounting_Link_ID() As String
        Get
            Return Me.m_Accounting_Link_ID
        End Get
        Set(ByVal Value As String)
            Me.m_Accounting_Link_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' Cust_ID is independent of the payment IDs below; the class does not check that they belong
    ''' together.
    ''' </summary>
    Private m_Cust_ID As Decimal?
    Public Property Cust_ID() As Decimal?
        Get
            Return Me.m_Cust_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Cust_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' House_Charge_Pymt_ID and House_Pymt_Sale_Dtl_ID are both optional, and either can be set
    ''' without the other.
    ''' </summary>
    Private m_House_Charge_Pymt_ID As Decimal?
    Public Property House_Charge_Pymt_ID() As Decimal?
        Get
            Return Me.m_House_Charge_Pymt_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_House_Charge_Pymt_ID = Value
        End Set
    End Property

    Private m_House_Pymt_Sale_Dtl_ID As Decimal?
    Public Property House_Pymt_Sale_Dtl_ID() As Decimal?
        Get
            Return Me.m_House_Pymt_Sale_Dtl_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_House_Pymt_Sale_Dtl_ID = Value
        End Set
    End Property

#End Region

End Class

#End Region

#Region " VENDORCHANGE DTO "

''' <summary>
''' The widest class in the file: it combines the vendor-part fields of dtoVendorPartNo with
''' item-level data. It has no method to copy to or from dtoVendorPartNo, so moving values between
''' the two is done property by property. A field added to one class does not appear in the other.
''' </summary>
<Serializable()> Public Class dtoVendorChange

    Private m_Item_ID As Decimal?
    Private m_Name_TX As String
    Private m_Desc_TX As String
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
    Private m_Creat_BY As String
    Private m_Creat_DT As Date?
    Private m_Mod_BY As String
    Private m_Mod_DT As Date?
    Private m_Activ_YN As String
    Private m_UPC_TX As String
    ''' <summary>
    ''' Amnt_NR is stored as given and is not tied to Cost_NR or NewCost.
    ''' </summary>
    Private m_Amnt_NR As Decimal?
    ''' <summary>
    ''' Color is a String and Color_ID is a Decimal?. They are separate, so setting one leaves the
    ''' other unchanged.
    ''' </summary>
    Private m_Color As String
    Private m_ItemType As String
    Private m_Custom As String
    Private m_Ref_Custom_ID As Decimal?
    Private m_Ref_Unit_CD As Decimal?
    Private m_Unit_Name_TX As String
    Private m_Deposit_Item_ID As Decimal?
    ''' <summary>
    ''' Three independent tax slots, none of them required. The class neither orders them nor
    ''' prevents the same ID from appearing in more than one slot.
    ''' </summary>
    Private m_Tax1_ID As Decimal?
    Private m_Tax2_ID As Decimal?
    Private m_Tax3_ID As Decimal?
    Private m_VendorPartNo As String
    Private m_Vendor_ID As Decimal?
    Private m_Min_Qty_NR As Decimal?
    Private m_Order_Qty_NR As Decimal?
    Private m_Part_ID As Decimal?
    Private m_Order_YN As String
    Private m_Order_Item_ID As Decimal?
    Private m_Category_ID As Decimal?
    Private m_Sub_Category_ID As Decimal?
    Private m_Dept_ID As Decimal?
    Private m_Mfg_Type_CD As Decimal?
    ''' <summary>
    ''' NewCost, Cost_NR and Cost_Start_Time_DT are independent; nothing here moves NewCost into
    ''' Cost_NR. With NewCost 5.10 and Cost_NR 4.80, NewCost &lt;&gt; Cost_NR is True. If either is
    ''' Nothing, the comparison yields Nothing, which an If treats as False.
    ''' </summary>
    Private m_NewCost As Decimal?
    Private m_Cost_NR As Decimal?
    Private m_Cost_Start_Time_DT As Date?
    Private m_Discontinued_YN As String
    Private m_TransmitToScale_YN As String
    Private m_CalculateQtyFromPrice_YN As String
    Private m_SendSpecialPrices_YN As String
    ''' <summary>
    ''' PLU_TX and UPC_TX are Strings, so leading zeros survive: "00123" stays "00123", whereas
    ''' converting it to Decimal would give 123.
    ''' </summary>
    Private m_PLU_TX As String
    Private m_Override_Desc_YN As String
    Private m_Scale_Desc_TX As String
    ''' <summary>
    ''' The tare weights accept any Decimal, negative included, or Nothing. No unit or range is
    ''' enforced.
    ''' </summary>
    Private m_Wrapped_Tare_Wght_NR As Decimal?
    Private m_Unwrapped_Tare_Wght_NR As Decimal?
    ''' <summary>
    ''' Ingredients_TX and Ingredients_ID are separate. Setting the ID does not load or change the
    ''' text.
    ''' </summary>
    Private m_Ingredients_TX As String
    Private m_Ingredients_ID As Decimal?
    Private m_Shelf_Life_TX As String
    Private m_Product_Life_TX As String
    ''' <summary>
    ''' Dept_Num_ID is a separate field from Dept_ID, and neither setter writes the other.
    ''' </summary>
    Private m_Dept_Num_ID As Decimal?
    Private m_Default_Vendor_YN As String


    ''' <summary>
    ''' A timestamp kept apart from Mod_DT and never copied from it by this class.
    ''' </summary>
    Private m_OriginalMod_DT As Date?

    'DTO STATE MANAGEMENT FLAGS
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' These flags default to False and are changed only by direct assignment.
    ''' </summary>
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

#Region " State Management "

    ''' <summary>
    ''' DtoGUID keeps the default Guid value until a caller assigns one.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            Me.m_DtoGUID = Value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsInserted = Value
        End Set
    End Property

    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            Me.m_HasChanges = Value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsDeleted = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Item_ID is optional, so an instance can exist and be serialized without it.
    ''' </summary>
    Public Property Item_ID() As Decimal?
        Get
            Return Me.m_Item_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Item_ID = Value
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

    Public Property Desc_TX() As String
        Get
            Return Me.m_Desc_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Desc_TX = Value
        End Set
    End Property

    Public Property Style_TX() As String
        Get
            Return Me.m_Style_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Style_TX = Value
        End Set
    End Property

    Public Property Size_TX() As String
        Get
            Return Me.m_Size_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Size_TX = Value
        End Set
    End Property

    Public Property Color_ID() As Decimal?
        Get
            Return Me.m_Color_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Color_ID = Value
        End Set
    End Property

    Public Property Mfg_ID() As Decimal?
        Get
            Return Me.m_Mfg_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Mfg_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' Ref_Item_CD is text here, so no numeric conversion happens on set.
    ''' </summary>
    Public Property Ref_Item_CD() As String
        Get
            Return Me.m_Ref_Item_CD
        End Get
        Set(ByVal Value As String)
            Me.m_Ref_Item_CD = Value
        End Set
    End Property

    Public Property Image_Url_TX() As String
        Get
            Return Me.m_Image_Url_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Image_Url_TX = Value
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

    Public Property Fract_YN() As String
        Get
            Return Me.m_Fract_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Fract_YN = Value
        End Set
    End Property

    Public Property Prompt_For_Price_YN() As String
        Get
            Return Me.m_Prompt_For_Price_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Prompt_For_Price_YN = Value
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

    Public Property Variable_Weight_YN() As String
        Get
            Return Me.m_Variable_Weight_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Variable_Weight_YN = Value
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

    Public Property Rain_Check_YN() As String
        Get
            Return Me.m_Rain_Check_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Rain_Check_YN = Value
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

    Public Property Creat_DT() As Date?
        Get
            Return Me.m_Creat_DT
        End Get
        Set(ByVal Value As Date?)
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

    Public Property Mod_DT() As Date?
        Get
            Return Me.m_Mod_DT
        End Get
        Set(ByVal Value As Date?)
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

    ''' <summary>
    ''' A String with no length or check-digit validation; whatever text is assigned is kept
    ''' exactly.
    ''' </summary>
    Public Property UPC_TX() As String
        Get
            Return Me.m_UPC_TX
        End Get
        Set(ByVal Value As String)
            Me.m_UPC_TX = Value
        End Set
    End Property

    Public Property Amnt_NR() As Decimal?
        Get
            Return Me.m_Amnt_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Amnt_NR = Value
        End Set
    End Property

    Public Property Color() As String
        Get
            Return Me.m_Color
        End Get
        Set(ByVal Value As String)
            Me.m_Color = Value
        End Set
    End Property

    Public Property ItemType() As String
        Get
            Return Me.m_ItemType
        End Get
        Set(ByVal Value As String)
            Me.m_ItemType = Value
        End Set
    End Property

    Public Property Custom() As String
        Get
            Return Me.m_Custom
        End Get
        Set(ByVal Value As String)
            Me.m_Custom = Value
        End Set
    End Property

    Public Property Ref_Custom_ID() As Decimal?
        Get
            Return Me.m_Ref_Custom_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Ref_Custom_ID = Value
        End Set
    End Property

    Public Property Ref_Unit_CD() As Decimal?
        Get
            Return Me.m_Ref_Unit_CD
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Ref_Unit_CD = Value
        End Set
    End Property

    Public Property Unit_Name_TX() As String
        Get
            Return Me.m_Unit_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Unit_Name_TX = Value
        End Set
    End Property

    Public Property Deposit_Item_ID() As Decimal?
        Get
            Return Me.m_Deposit_Item_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Deposit_Item_ID = Value
        End Set
    End Property

    Public Property Tax1_ID() As Decimal?
        Get
            Return Me.m_Tax1_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Tax1_ID = Value
        End Set
    End Property

    Public Property Tax2_ID() As Decimal?
        Get
            Return Me.m_Tax2_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Tax2_ID = Value
        End Set
    End Property

    Public Property Tax3_ID() As Decimal?
        Get
            Return Me.m_Tax3_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Tax3_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' This class holds one vendor part per instance. Several vendors for one item need several
    ''' instances.
    ''' </summary>
    Public Property VendorPartNo() As String
        Get
            Return Me.m_VendorPartNo
        End Get
        Set(ByVal Value As String)
            Me.m_VendorPartNo = Value
        End Set
    End Property

    Public Property Vendor_ID() As Decimal?
        Get
            Return Me.m_Vendor_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Vendor_ID = Value
        End Set
    End Property

    Public Property Min_Qty_NR() As Decimal?
        Get
            Return Me.m_Min_Qty_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Min_Qty_NR = Value
        End Set
    End Property

    Public Property Order_Qty_NR() As Decimal?
        Get
            Return Me.m_Order_Qty_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Order_Qty_NR = Value
        End Set
    End Property

    Public Property Part_ID() As Decimal?
        Get
            Return Me.m_Part_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Part_ID = Value
        End Set
    End Property

    Public Property Order_YN() As String
        Get
            Return Me.m_Order_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Order_YN = Value
        End Set
    End Property

    Public Property Order_Item_ID() As Decimal?
        Get
            Return Me.m_Order_Item_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Order_Item_ID = Value
        End Set
    End Property

    Public Property Category_ID() As Decimal?
        Get
            Return Me.m_Category_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Category_ID = Value
        End Set
    End Property

    Public Property Sub_Category_ID() As Decimal?
        Get
            Return Me.m_Sub_Category_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Sub_Category_ID = Value
        End Set
    End Property

    Public Property Dept_ID() As Decimal?
        Get
            Return Me.m_Dept_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Dept_ID = Value
        End Set
    End Property

    Public Property Mfg_Type_CD() As Decimal?
        Get
            Return Me.m_Mfg_Type_CD
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Mfg_Type_CD = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigning NewCost changes only that field; Cost_NR and Cost_Start_Time_DT keep their values.
    ''' </summary>
    Public Property NewCost() As Decimal?
        Get
            Return Me.m_NewCost
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_NewCost = Value
        End Set
    End Property

    Public Property Cost_NR() As Decimal?
        Get
            Return Me.m_Cost_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Cost_NR = Value
        End Set
    End Property

    ''' <summary>
    ''' The Date? is stored as supplied, with no conversion of time zone or kind, so callers must
    ''' agree on which clock they use.
    ''' </summary>
    Public Property Cost_Start_Time_DT() As Date?
        Get
            Return Me.m_Cost_Start_Time_DT
        End Get
        Set(ByVal Value As Date?)
            Me.m_Cost_Start_Time_DT = Value
        End Set
    End Property

    Public Property Discontinued_YN() As String
        Get
            Return Me.m_Discontinued_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Discontinued_YN = Value
        End Set
    End Property

    Public Property TransmitToScale_YN() As String
        Get
            Return Me.m_TransmitToScale_YN
        End Get
        Set(ByVal Value As String)
            Me.m_TransmitToScale_YN = Value
        End Set
    End Property

    Public Property CalculateQtyFromPrice_YN() As String
        Get
            Return Me.m_CalculateQtyFromPrice_YN
        End Get
        Set(ByVal Value As String)
            Me.m_CalculateQtyFromPrice_YN = Value
        End Set
    End Property

    Public Property SendSpecialPrices_YN() As String
        Get
            Return Me.m_SendSpecialPrices_YN
        End Get
        Set(ByVal Value As String)
            Me.m_SendSpecialPrices_YN = Value
        End Set
    End Property

    Public Property PLU_TX() As String
        Get
            Return Me.m_PLU_TX
        End Get
        Set(ByVal Value As String)
            Me.m_PLU_TX = Value
        End Set
    End Property

    Public Property Override_Desc_YN() As String
        Get
            Return Me.m_Override_Desc_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Override_Desc_YN = Value
        End Set
    End Property

    Public Property Scale_Desc_TX() As String
        Get
            Return Me.m_Scale_Desc_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Scale_Desc_TX = Value
        End Set
    End Property

    ''' <summary>
    ''' Wrapped and unwrapped tare are not checked against each other, so either may be larger or
    ''' missing.
    ''' </summary>
    Public Property Wrapped_Tare_Wght_NR() As Decimal?
        Get
            Return Me.m_Wrapped_Tare_Wght_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Wrapped_Tare_Wght_NR = Value
        End Set
    End Property

    Public Property Unwrapped_Tare_Wght_NR() As Decimal?
        Get
            Return Me.m_Unwrapped_Tare_Wght_NR
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Unwrapped_Tare_Wght_NR = Value
        End Set
    End Property

    Public Property Ingredients_TX() As String
        Get
            Return Me.m_Ingredients_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Ingredients_TX = Value
        End Set
    End Property

    Public Property Ingredients_ID() As Decimal?
        Get
            Return Me.m_Ingredients_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Ingredients_ID = Value
        End Set
    End Property

    Public Property Shelf_Life_TX() As String
        Get
            Return Me.m_Shelf_Life_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Shelf_Life_TX = Value
        End Set
    End Property

    Public Property Product_Life_TX() As String
        Get
            Return Me.m_Product_Life_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Product_Life_TX = Value
        End Set
    End Property

    Public Property Dept_Num_ID() As Decimal?
        Get
            Return Me.m_Dept_Num_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Dept_Num_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' Default_Vendor_YN is free text, as in dtoVendorPartNo, and is not kept in step with that
    ''' class.
    ''' </summary>
    Public Property Default_Vendor_YN() As String
        Get
            Return Me.m_Default_Vendor_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Default_Vendor_YN = Value
        End Set
    End Property


    ''' <summary>
    ''' OriginalMod_DT must be filled by the caller; the Mod_DT setter never writes it.
    ''' </summary>
    Public Property OriginalMod_DT() As Date?
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(ByVal Value As Date?)
            Me.m_OriginalMod_DT = Value
        End Set
    End Property


    ''' <summary>
    ''' The constructor is empty: every field starts at its default, and DtoGUID and the flags keep
    ''' their defaults until set.
    ''' </summary>
    Public sub New()

    End Sub

End Class

#End Region
