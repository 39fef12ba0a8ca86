' Carries one invoice line as plain get/set pairs, with two child arrays for kit rows and item
' tags. Besides the line's keys, quantities, amount and six tax slots, it holds many descriptive
' strings (item, vendor, color, unit, customer and invoice names and codes) next to the IDs they
' pair with. Nothing here keeps a name consistent with its ID. Serializers that honour the
' Serializable attribute copy the private m_ fields, so every field listed is part of the
' serialized form, including the four state fields at the end. No setter validates input or
' updates another member, so the Has_ flags, the quantities and the arrays agree only if the
' caller keeps them in step.
Imports System.ServiceModel

<Serializable()>
Public Class dtoInvoiceDtl

    ''' <summary>
    ''' Kit rows for this line. The array starts as Nothing, and its presence is not tied to
    ''' Has_Kit_DTL_YN, which is a separate string.
    ''' </summary>
    Private m_InvoiceDtlKits As dtoInvoiceDtlKit()

    ''' <summary>
    ''' Returns and stores the same array reference. Editing an element through the getter edits
    ''' this line's kit data directly, and an array shared between two lines is shared for edits
    ''' too.
    ''' </summary>
    Public Property InvoiceDtlKits() As dtoInvoiceDtlKit()
        Get
            Return m_InvoiceDtlKits
        End Get
        Set(ByVal value As dtoInvoiceDtlKit())
            m_InvoiceDtlKits = value
        End Set
    End Property

    ''' <summary>
    ''' Tag rows for this line. This array, Has_Invoice_Item_Tags_YN and Item_Tags_TX are three
    ''' unconnected members that the class never reconciles.
    ''' </summary>
    Private m_InvoiceItemTags As dtoV_InvoiceItemTags()

    Public Property InvoiceItemTags() As dtoV_InvoiceItemTags()
        Get
            Return m_InvoiceItemTags
        End Get
        Set(ByVal value As dtoV_InvoiceItemTags())
            m_InvoiceItemTags = value
        End Set
    End Property

    ''' <summary>
    ''' Never assigned inside the class, so it holds whatever a caller last set.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' These three Booleans start False and change only through their own setters. In particular,
    ''' no other setter raises HasChanges, so code that edits a field must set it itself.
    ''' </summary>
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    ''' <summary>
    ''' Nullable, so a new line can exist before it has a key. Reading .Value while HasValue is
    ''' False throws InvalidOperationException, so test HasValue or use GetValueOrDefault.
    ''' </summary>
    Private m_Invoice_Dtl_ID As System.Nullable(Of Decimal)


    Public Property Invoice_Dtl_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Invoice_Dtl_ID)
        End Get
        Set
            Me.m_Invoice_Dtl_ID = value
        End Set
    End Property


    ''' <summary>
    ''' The parent invoice key. The class does not check that it matches whatever invoice holds this
    ''' line.
    ''' </summary>
    Private m_Invoice_ID As System.Nullable(Of Decimal)


    Public Property Invoice_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Invoice_ID)
        End Get
        Set
            Me.m_Invoice_ID = value
        End Set
    End Property


    Private m_Item_ID As System.Nullable(Of Decimal)


    Public Property Item_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Item_ID)
        End Get
        Set
            Me.m_Item_ID = value
        End Set
    End Property


    ''' <summary>
    ''' Order_Qty_NR and Qty_NR are independent nullable values, and neither is derived from the
    ''' other. VB arithmetic on nullables yields Nothing when either side is empty: Qty_NR of 3
    ''' times an Amnt_NR with no value gives Nothing, not 0.
    ''' </summary>
    Private m_Order_Qty_NR As System.Nullable(Of Decimal)


    Public Property Order_Qty_NR() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Order_Qty_NR)
        End Get
        Set
            Me.m_Order_Qty_NR = value
        End Set
    End Property


    Private m_Qty_NR As System.Nullable(Of Decimal)


    Public Property Qty_NR() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Qty_NR)
        End Get
        Set
            Me.m_Qty_NR = value
        End Set
    End Property


    ''' <summary>
    ''' The amount is stored as given. Nothing here multiplies it by a quantity or applies the tax
    ''' slots to it.
    ''' </summary>
    Private m_Amnt_NR As System.Nullable(Of Decimal)


    Public Property Amnt_NR() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Amnt_NR)
        End Get
        Set
            Me.m_Amnt_NR = value
        End Set
    End Property


    ''' <summary>
    ''' Location_ID, a nullable key, and Location, a string further down, are kept separately and
    ''' never synchronized.
    ''' </summary>
    Private m_Location_ID As System.Nullable(Of Decimal)


    Public Property Location_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Location_ID)
        End Get
        Set
            Me.m_Location_ID = value
        End Set
    End Property


    Private m_Creat_DT As System.Nullable(Of Date)


    Public Property Creat_DT() As System.Nullable(Of Date)

        Get
            Return (Me.m_Creat_DT)
        End Get
        Set
            Me.m_Creat_DT = value
        End Set
    End Property


    Private m_Creat_BY As String


    Public Property Creat_BY() As String

        Get
            Return (Me.m_Creat_BY)
        End Get
        Set
            Me.m_Creat_BY = value
        End Set
    End Property


    Private m_Mod_DT As System.Nullable(Of Date)


    Public Property Mod_DT() As System.Nullable(Of Date)

        Get
            Return (Me.m_Mod_DT)
        End Get
        Set
            Me.m_Mod_DT = value
        End Set
    End Property


    Private m_Mod_BY As String


    Public Property Mod_BY() As String

        Get
            Return (Me.m_Mod_BY)
        End Get
        Set
            Me.m_Mod_BY = value
        End Set
    End Property


    Private m_Activ_YN As String


    Public Property Activ_YN() As String

        Get
            Return (Me.m_Activ_YN)
        End Get
        Set
            Me.m_Activ_YN = value
        End Set
    End Property


    ''' <summary>
    ''' Style_TX, Size_TX and Size are three separate strings, and the setters copy nothing between
    ''' them.
    ''' </summary>
    Private m_Style_TX As String


    Public Property Style_TX() As String

        Get
            Return (Me.m_Style_TX)
        End Get
        Set
            Me.m_Style_TX = value
        End Set
    End Property


    Private m_Size_TX As String


    Public Property Size_TX() As String

        Get
            Return (Me.m_Size_TX)
        End Get
        Set
            Me.m_Size_TX = value
        End Set
    End Property


    Private m_Size As String


    Public Property Size() As String

        Get
            Return (Me.m_Size)
        End Get
        Set
            Me.m_Size = value
        End Set
    End Property


    Private m_Unit_Name_TX As String


    Public Property Unit_Name_TX() As String

        Get
            Return (Me.m_Unit_Name_TX)
        End Get
        Set
            Me.m_Unit_Name_TX = value
        End Set
    End Property


    Private m_Mfg_ID As System.Nullable(Of Decimal)


    Public Property Mfg_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Mfg_ID)
        End Get
        Set
            Me.m_Mfg_ID = value
        End Set
    End Property


    Private m_Color_ID As System.Nullable(Of Decimal)


    Public Property Color_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Color_ID)
        End Get
        Set
            Me.m_Color_ID = value
        End Set
    End Property


    Private m_Ref_Custom_ID As System.Nullable(Of Decimal)


    Public Property Ref_Custom_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Ref_Custom_ID)
        End Get
        Set
            Me.m_Ref_Custom_ID = value
        End Set
    End Property


    ''' <summary>
    ''' Name_TX and Item_Name_TX are distinct fields. Filling one leaves the other unchanged, which
    ''' is Nothing until something assigns it.
    ''' </summary>
    Private m_Name_TX As String


    Public Property Name_TX() As String

        Get
            Return (Me.m_Name_TX)
        End Get
        Set
            Me.m_Name_TX = value
        End Set
    End Property


    Private m_Vendor_Name_TX As String


    Public Property Vendor_Name_TX() As String

        Get
            Return (Me.m_Vendor_Name_TX)
        End Get
        Set
            Me.m_Vendor_Name_TX = value
        End Set
    End Property


    Private m_Color_Name_TX As String


    Public Property Color_Name_TX() As String

        Get
            Return (Me.m_Color_Name_TX)
        End Get
        Set
            Me.m_Color_Name_TX = value
        End Set
    End Property


    Private m_ItemNum As String


    Public Property ItemNum() As String

        Get
            Return (Me.m_ItemNum)
        End Get
        Set
            Me.m_ItemNum = value
        End Set
    End Property


    ''' <summary>
    ''' A nullable Decimal, while Unit_Name_TX above is a String. The two are separate members with
    ''' no link in this class.
    ''' </summary>
    Private m_Ref_Unit_CD As System.Nullable(Of Decimal)


    Public Property Ref_Unit_CD() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Ref_Unit_CD)
        End Get
        Set
            Me.m_Ref_Unit_CD = value
        End Set
    End Property


    Private m_CustomFieldTX As String


    Public Property CustomFieldTX() As String

        Get
            Return (Me.m_CustomFieldTX)
        End Get
        Set
            Me.m_CustomFieldTX = value
        End Set
    End Property


    Private m_Location As String


    Public Property Location() As String

        Get
            Return (Me.m_Location)
        End Get
        Set
            Me.m_Location = value
        End Set
    End Property


    ''' <summary>
    ''' Like the other _YN members, a plain string with no check on its content. The class itself
    ''' gives no meaning to any value.
    ''' </summary>
    Private m_Tax_YN As String


    Public Property Tax_YN() As String

        Get
            Return (Me.m_Tax_YN)
        End Get
        Set
            Me.m_Tax_YN = value
        End Set
    End Property


    Private m_Item_Name_TX As String


    Public Property Item_Name_TX() As String

        Get
            Return (Me.m_Item_Name_TX)
        End Get
        Set
            Me.m_Item_Name_TX = value
        End Set
    End Property


    Private m_Serial_TX As String


    Public Property Serial_TX() As String

        Get
            Return (Me.m_Serial_TX)
        End Get
        Set
            Me.m_Serial_TX = value
        End Set
    End Property


    Private m_Custom1_TX As String


    Public Property Custom1_TX() As String

        Get
            Return (Me.m_Custom1_TX)
        End Get
        Set
            Me.m_Custom1_TX = value
        End Set
    End Property


    Private m_Discountable_YN As String


    Public Property Discountable_YN() As String

        Get
            Return (Me.m_Discountable_YN)
        End Get
        Set
            Me.m_Discountable_YN = value
        End Set
    End Property


    ''' <summary>
    ''' Held as a String here, unlike the nullable Decimal of the same name in dtoGiftCard. Moving
    ''' the value between the two needs a conversion.
    ''' </summary>
    Private m_Web_Link_ID As String


    Public Property Web_Link_ID() As String

        Get
            Return (Me.m_Web_Link_ID)
        End Get
        Set
            Me.m_Web_Link_ID = value
        End Set
    End Property


    ''' <summary>
    ''' The first of six parallel nullable tax keys. Each slot is independent, and an unused slot
    ''' simply stays without a value.
    ''' </summary>
    Private m_Tax1_ID As System.Nullable(Of Decimal)


    Public Property Tax1_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Tax1_ID)
        End Get
        Set
            Me.m_Tax1_ID = value
        End Set
    End Property


    Private m_Tax2_ID As System.Nullable(Of Decimal)


    Public Property Tax2_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Tax2_ID)
        End Get
        Set
            Me.m_Tax2_ID = value
        End Set
    End Property


    Private m_Tax3_ID As System.Nullable(Of Decimal)


    Public Property Tax3_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Tax3_ID)
        End Get
        Set
            Me.m_Tax3_ID = value
        End Set
    End Property


    Private m_Tax4_ID As System.Nullable(Of Decimal)


    Public Property Tax4_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Tax4_ID)
        End Get
        Set
            Me.m_Tax4_ID = value
        End Set
    End Property


    Private m_Tax5_ID As System.Nullable(Of Decimal)


    Public Property Tax5_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Tax5_ID)
        End Get
        Set
            Me.m_Tax5_ID = value
        End Set
    End Property


    Private m_Tax6_ID As System.Nullable(Of Decimal)


    Public Property Tax6_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Tax6_ID)
        End Get
        Set
            Me.m_Tax6_ID = value
        End Set
    End Property


    ''' <summary>
    ''' A nullable discount key. It is not checked against Discountable_YN.
    ''' </summary>
    Private m_Ref_Discount_ID As System.Nullable(Of Decimal)


    Public Property Ref_Discount_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Ref_Discount_ID)
        End Get
        Set
            Me.m_Ref_Discount_ID = value
        End Set
    End Property


    Private m_Note_TX As String


    Public Property Note_TX() As String

        Get
            Return (Me.m_Note_TX)
        End Get
        Set
            Me.m_Note_TX = value
        End Set
    End Property


    Private m_Ref_Item_CD As String


    Public Property Ref_Item_CD() As String

        Get
            Return (Me.m_Ref_Item_CD)
        End Get
        Set
            Me.m_Ref_Item_CD = value
        End Set
    End Property


    ''' <summary>
    ''' Parent_Item_ID, Expanded_YN and Qty_Before_Expansion_NR are plain fields. Nothing here
    ''' expands a line or restores a quantity, so their values mean only what the filling code
    ''' writes.
    ''' </summary>
    Private m_Parent_Item_ID As System.Nullable(Of Decimal)


    Public Property Parent_Item_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Parent_Item_ID)
        End Get
        Set
            Me.m_Parent_Item_ID = value
        End Set
    End Property


    Private m_Expanded_YN As String


    Public Property Expanded_YN() As String

        Get
            Return (Me.m_Expanded_YN)
        End Get
        Set
            Me.m_Expanded_YN = value
        End Set
    End Property


    Private m_Qty_Before_Expansion_NR As System.Nullable(Of Decimal)


    Public Property Qty_Before_Expansion_NR() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Qty_Before_Expansion_NR)
        End Get
        Set
            Me.m_Qty_Before_Expansion_NR = value
        End Set
    End Property


    Private m_Item_Tags_TX As String


    Public Property Item_Tags_TX() As String

        Get
            Return (Me.m_Item_Tags_TX)
        End Get
        Set
            Me.m_Item_Tags_TX = value
        End Set
    End Property


    Private m_Production_DT As System.Nullable(Of Date)


    Public Property Production_DT() As System.Nullable(Of Date)

        Get
            Return (Me.m_Production_DT)
        End Get
        Set
            Me.m_Production_DT = value
        End Set
    End Property


    ''' <summary>
    ''' A nullable Decimal, so ordering lines by it must allow for entries with no value. The
    ''' default comparer for Nullable places those before every value in an ascending sort.
    ''' </summary>
    Private m_Order_By_NR As System.Nullable(Of Decimal)


    Public Property Order_By_NR() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Order_By_NR)
        End Get
        Set
            Me.m_Order_By_NR = value
        End Set
    End Property


    Private m_Depreciation_DT As System.Nullable(Of Date)


    Public Property Depreciation_DT() As System.Nullable(Of Date)

        Get
            Return (Me.m_Depreciation_DT)
        End Get
        Set
            Me.m_Depreciation_DT = value
        End Set
    End Property


    Private m_Start_DT As System.Nullable(Of Date)


    Public Property Start_DT() As System.Nullable(Of Date)

        Get
            Return (Me.m_Start_DT)
        End Get
        Set
            Me.m_Start_DT = value
        End Set
    End Property


    ''' <summary>
    ''' Cust_ID, InvoiceNo_TX, Ref_Invoice_Sts_CD and FullName are carried on the line itself. The
    ''' class does not check them against Invoice_ID or the parent invoice.
    ''' </summary>
    Private m_Cust_ID As System.Nullable(Of Decimal)


    Public Property Cust_ID() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Cust_ID)
        End Get
        Set
            Me.m_Cust_ID = value
        End Set
    End Property


    Private m_InvoiceNo_TX As String


    Public Property InvoiceNo_TX() As String

        Get
            Return (Me.m_InvoiceNo_TX)
        End Get
        Set
            Me.m_InvoiceNo_TX = value
        End Set
    End Property


    Private m_Ref_Invoice_Sts_CD As String


    Public Property Ref_Invoice_Sts_CD() As String

        Get
            Return (Me.m_Ref_Invoice_Sts_CD)
        End Get
        Set
            Me.m_Ref_Invoice_Sts_CD = value
        End Set
    End Property


    Private m_FullName As String


    Public Property FullName() As String

        Get
            Return (Me.m_FullName)
        End Get
        Set
            Me.m_FullName = value
        End Set
    End Property


    ''' <summary>
    ''' A free string. No set of status codes is enforced here.
    ''' </summary>
    Private m_Ref_Kitchen_Status_CD As String


    Public Property Ref_Kitchen_Status_CD() As String

        Get
            Return (Me.m_Ref_Kitchen_Status_CD)
        End Get
        Set
            Me.m_Ref_Kitchen_Status_CD = value
        End Set
    End Property


    ''' <summary>
    ''' A string flag set independently of InvoiceDtlKits, so it can say one thing while the array
    ''' holds another.
    ''' </summary>
    Private m_Has_Kit_DTL_YN As String


    Public Property Has_Kit_DTL_YN() As String

        Get
            Return (Me.m_Has_Kit_DTL_YN)
        End Get
        Set
            Me.m_Has_Kit_DTL_YN = value
        End Set
    End Property


    Private m_Has_Invoice_Item_Tags_YN As String


    Public Property Has_Invoice_Item_Tags_YN() As String

        Get
            Return (Me.m_Has_Invoice_Item_Tags_YN)
        End Get
        Set
            Me.m_Has_Invoice_Item_Tags_YN = value
        End Set
    End Property


    ''' <summary>
    ''' Two independent case quantities. Neither is used to convert Qty_NR within this class.
    ''' </summary>
    Private m_Vendor_Case_Qty_NR As System.Nullable(Of Decimal)


    Public Property Vendor_Case_Qty_NR() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Vendor_Case_Qty_NR)
        End Get
        Set
            Me.m_Vendor_Case_Qty_NR = value
        End Set
    End Property


    Private m_Warehouse_Case_Qty_NR As System.Nullable(Of Decimal)


    Public Property Warehouse_Case_Qty_NR() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Warehouse_Case_Qty_NR)
        End Get
        Set
            Me.m_Warehouse_Case_Qty_NR = value
        End Set
    End Property


    ''' <summary>
    ''' Stored separately from Amnt_NR and from the six tax keys. No calculation here fills it.
    ''' </summary>
    Private m_Tax_Provider_Amnt_NR As System.Nullable(Of Decimal)


    Public Property Tax_Provider_Amnt_NR() As System.Nullable(Of Decimal)

        Get
            Return (Me.m_Tax_Provider_Amnt_NR)
        End Get
        Set
            Me.m_Tax_Provider_Amnt_NR = value
        End Set
    End Property


    Private m_Discontinued_YN As String


    Public Property Discontinued_YN() As String

        Get
            Return (Me.m_Discontinued_YN)
        End Get
        Set
            Me.m_Discontinued_YN = value
        End Set
    End Property


    ''' <summary>
    ''' Separate from Mod_DT: assigning Mod_DT leaves this value unchanged, so each must be set on
    ''' its own.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of Date)


    Public Property OriginalMod_DT() As System.Nullable(Of Date)

        Get
            Return (Me.m_OriginalMod_DT)
        End Get
        Set
            Me.m_OriginalMod_DT = value
        End Set
    End Property

    ''' <summary>
    ''' The four state fields are declared after the properties that read them, which VB permits.
    ''' Serialization includes them like every other private field.
    ''' </summary>
    Private m_DtoGUID As Guid

    Private m_IsInserted As Boolean

    Private m_HasChanges As Boolean

    Private m_IsDeleted As Boolean

End Class
