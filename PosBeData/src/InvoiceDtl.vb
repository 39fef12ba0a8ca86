Partial Public Class InvoiceDtl
    Inherits GalriVik.BaseBizDataObject

#Region "Business Code"

    'Insert your custom business logic here.

#End Region


#Region "Table Structure - Do not modify the following code..."

#Region "Local variables..."

    'original field values
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the last DTO built or loaded. GetChildDtos writes into it and LoadDataInChildDtos
    ''' reads from it, so both rely on GetDto or LoadDataFromDto having set it first.
    ''' </summary>
    Private m_Dto As PosCommon.dtoInvoiceDtl
    ''' <summary>
    ''' Key of the line. The Invoice_Dtl_ID property reads it, PkId returns it through that
    ''' property, GetDto writes it into each DTO it builds, and GetClone copies it unchanged. A
    ''' clone and its source therefore carry the same key and differ only in DtoGUID.
    ''' </summary>
    Private m_Invoice_Dtl_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Every stored field from here down passes through the same seven lists in the same order: the
    ''' value constructor, AcceptChanges, BeginEdit, CancelEdit, LoadDataFromDto, GetDto and
    ''' GetClone. A new column needs a current field, an Old field and an Org field, plus a
    ''' property, an Original property and an entry in each of those lists. If one entry is missed,
    ''' the column quietly drops out of that path, for example surviving a save but not a cancel.
    ''' </summary>
    Private m_Invoice_ID As Nullable(Of Decimal)
    Private m_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Quantities and amounts are held as Nullable(Of Decimal). Decimal keeps base-ten values
    ''' exactly, so an amount such as 0.1 is stored as typed. Null means no value at all, which the
    ''' setters keep apart from 0.
    ''' </summary>
    Private m_Order_Qty_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Because the type is nullable, "no quantity" and a quantity of 0 are separate states. The
    ''' setter counts a move between them as a change in either direction, and it raises the change
    ''' for each move.
    ''' </summary>
    Private m_Qty_NR As Nullable(Of Decimal)
    Private m_Amnt_NR As Nullable(Of Decimal)
    Private m_Location_ID As Nullable(Of Decimal)
    Private m_Creat_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Text fields can end up holding either Nothing or an empty string. Which one depends on the
    ''' form that first arrived through the setter, the value constructor or CancelEdit. Code that
    ''' reads them should test with String.IsNullOrEmpty rather than compare with just one of the
    ''' two forms.
    ''' </summary>
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    ''' <summary>
    ''' The YN fields are plain strings. No setter limits them to "Y" or "N", trims them or changes
    ''' their case. Whatever text is assigned is what gets stored, compared, snapshotted and sent in
    ''' the DTO.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Size As String
    Private m_Unit_Name_TX As String
    Private m_Mfg_ID As Nullable(Of Decimal)
    Private m_Color_ID As Nullable(Of Decimal)
    Private m_Ref_Custom_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Vendor_Name_TX As String
    Private m_Color_Name_TX As String
    Private m_ItemNum As String
    Private m_Ref_Unit_CD As Nullable(Of Decimal)
    Private m_CustomFieldTX As String
    Private m_Location As String
    Private m_Tax_YN As String
    Private m_Item_Name_TX As String
    Private m_Serial_TX As String
    Private m_Custom1_TX As String
    Private m_Discountable_YN As String
    Private m_Web_Link_ID As String
    ''' <summary>
    ''' These are six separate tax slots. Each has its own field, property, Old field, Org field and
    ''' Original property. No array sits behind them, so code that must treat every slot alike has
    ''' to name each of the six.
    ''' </summary>
    Private m_Tax1_ID As Nullable(Of Decimal)
    Private m_Tax2_ID As Nullable(Of Decimal)
    Private m_Tax3_ID As Nullable(Of Decimal)
    Private m_Tax4_ID As Nullable(Of Decimal)
    Private m_Tax5_ID As Nullable(Of Decimal)
    Private m_Tax6_ID As Nullable(Of Decimal)
    Private m_Ref_Discount_ID As Nullable(Of Decimal)
    Private m_Note_TX As String
    Private m_Ref_Item_CD As String
    Private m_Parent_Item_ID As Nullable(Of Decimal)
    Private m_Expanded_YN As String
    Private m_Qty_Before_Expansion_NR As Nullable(Of Decimal)
    Private m_Item_Tags_TX As String
    Private m_Production_DT As Nullable(Of DateTime)
    Private m_Order_By_NR As Nullable(Of Decimal)
    Private m_Depreciation_DT As Nullable(Of DateTime)
    Private m_Start_DT As Nullable(Of DateTime)
    Private m_Cust_ID As Nullable(Of Decimal)
    Private m_InvoiceNo_TX As String
    Private m_Ref_Invoice_Sts_CD As String
    Private m_FullName As String
    Private m_Ref_Kitchen_Status_CD As String
    Private m_Has_Kit_DTL_YN As String
    Private m_Has_Invoice_Item_Tags_YN As String
    Private m_Vendor_Case_Qty_NR As Nullable(Of Decimal)
    Private m_Warehouse_Case_Qty_NR As Nullable(Of Decimal)
    Private m_Tax_Provider_Amnt_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Last stored field. The constructor parameters, the snapshot copies, the restore, the DTO
    ''' copies and the clone copies all end with it. Comparing the final entries of each list is a
    ''' quick way to see that none of them has fallen out of step.
    ''' </summary>
    Private m_Discontinued_YN As String

    'Edit variables to support Undo / Cancel Edits
    Private m_OldInvoice_Dtl_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Snapshot taken by BeginEdit and restored by CancelEdit. It holds the values from the first
    ''' BeginEdit of the current edit.
    ''' </summary>
    Private m_OldInvoice_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The Old fields are written by BeginEdit and read by CancelEdit. They keep their values after
    ''' a cancel. The next BeginEdit that opens an edit overwrites all of them at once.
    ''' </summary>
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldOrder_Qty_NR As Nullable(Of Decimal)
    Private m_OldQty_NR As Nullable(Of Decimal)
    Private m_OldAmnt_NR As Nullable(Of Decimal)
    Private m_OldLocation_ID As Nullable(Of Decimal)
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldStyle_TX As String
    Private m_OldSize_TX As String
    Private m_OldSize As String
    Private m_OldUnit_Name_TX As String
    Private m_OldMfg_ID As Nullable(Of Decimal)
    Private m_OldColor_ID As Nullable(Of Decimal)
    Private m_OldRef_Custom_ID As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldVendor_Name_TX As String
    Private m_OldColor_Name_TX As String
    Private m_OldItemNum As String
    Private m_OldRef_Unit_CD As Nullable(Of Decimal)
    Private m_OldCustomFieldTX As String
    Private m_OldLocation As String
    Private m_OldTax_YN As String
    Private m_OldItem_Name_TX As String
    Private m_OldSerial_TX As String
    Private m_OldCustom1_TX As String
    Private m_OldDiscountable_YN As String
    Private m_OldWeb_Link_ID As String
    Private m_OldTax1_ID As Nullable(Of Decimal)
    Private m_OldTax2_ID As Nullable(Of Decimal)
    Private m_OldTax3_ID As Nullable(Of Decimal)
    Private m_OldTax4_ID As Nullable(Of Decimal)
    Private m_OldTax5_ID As Nullable(Of Decimal)
    Private m_OldTax6_ID As Nullable(Of Decimal)
    Private m_OldRef_Discount_ID As Nullable(Of Decimal)
    Private m_OldNote_TX As String
    Private m_OldRef_Item_CD As String
    Private m_OldParent_Item_ID As Nullable(Of Decimal)
    Private m_OldExpanded_YN As String
    Private m_OldQty_Before_Expansion_NR As Nullable(Of Decimal)
    Private m_OldItem_Tags_TX As String
    Private m_OldProduction_DT As Nullable(Of DateTime)
    Private m_OldOrder_By_NR As Nullable(Of Decimal)
    Private m_OldDepreciation_DT As Nullable(Of DateTime)
    Private m_OldStart_DT As Nullable(Of DateTime)
    Private m_OldCust_ID As Nullable(Of Decimal)
    Private m_OldInvoiceNo_TX As String
    Private m_OldRef_Invoice_Sts_CD As String
    Private m_OldFullName As String
    Private m_OldRef_Kitchen_Status_CD As String
    Private m_OldHas_Kit_DTL_YN As String
    Private m_OldHas_Invoice_Item_Tags_YN As String
    Private m_OldVendor_Case_Qty_NR As Nullable(Of Decimal)
    Private m_OldWarehouse_Case_Qty_NR As Nullable(Of Decimal)
    Private m_OldTax_Provider_Amnt_NR As Nullable(Of Decimal)
    Private m_OldDiscontinued_YN As String

    'Original DB Values
    Private m_OrgInvoice_Dtl_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Values as of the last AcceptChanges, returned by the Original properties. All are null until
    ''' AcceptChanges first runs.
    ''' </summary>
    Private m_OrgInvoice_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' AcceptChanges overwrites the Org fields as a whole set. The setters, BeginEdit and
    ''' CancelEdit do not touch them, so an edit followed by a cancel leaves the Original properties
    ''' reporting what they reported before the edit.
    ''' </summary>
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgOrder_Qty_NR As Nullable(Of Decimal)
    Private m_OrgQty_NR As Nullable(Of Decimal)
    Private m_OrgAmnt_NR As Nullable(Of Decimal)
    Private m_OrgLocation_ID As Nullable(Of Decimal)
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgStyle_TX As String
    Private m_OrgSize_TX As String
    Private m_OrgSize As String
    Private m_OrgUnit_Name_TX As String
    Private m_OrgMfg_ID As Nullable(Of Decimal)
    Private m_OrgColor_ID As Nullable(Of Decimal)
    Private m_OrgRef_Custom_ID As Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgVendor_Name_TX As String
    Private m_OrgColor_Name_TX As String
    Private m_OrgItemNum As String
    Private m_OrgRef_Unit_CD As Nullable(Of Decimal)
    Private m_OrgCustomFieldTX As String
    Private m_OrgLocation As String
    Private m_OrgTax_YN As String
    Private m_OrgItem_Name_TX As String
    Private m_OrgSerial_TX As String
    Private m_OrgCustom1_TX As String
    Private m_OrgDiscountable_YN As String
    Private m_OrgWeb_Link_ID As String
    Private m_OrgTax1_ID As Nullable(Of Decimal)
    Private m_OrgTax2_ID As Nullable(Of Decimal)
    Private m_OrgTax3_ID As Nullable(Of Decimal)
    Private m_OrgTax4_ID As Nullable(Of Decimal)
    Private m_OrgTax5_ID As Nullable(Of Decimal)
    Private m_OrgTax6_ID As Nullable(Of Decimal)
    Private m_OrgRef_Discount_ID As Nullable(Of Decimal)
    Private m_OrgNote_TX As String
    Private m_OrgRef_Item_CD As String
    Private m_OrgParent_Item_ID As Nullable(Of Decimal)
    Private m_OrgExpanded_YN As String
    Private m_OrgQty_Before_Expansion_NR As Nullable(Of Decimal)
    Private m_OrgItem_Tags_TX As String
    Private m_OrgProduction_DT As Nullable(Of DateTime)
    Private m_OrgOrder_By_NR As Nullable(Of Decimal)
    Private m_OrgDepreciation_DT As Nullable(Of DateTime)
    Private m_OrgStart_DT As Nullable(Of DateTime)
    Private m_OrgCust_ID As Nullable(Of Decimal)
    Private m_OrgInvoiceNo_TX As String
    Private m_OrgRef_Invoice_Sts_CD As String
    Private m_OrgFullName As String
    Private m_OrgRef_Kitchen_Status_CD As String
    Private m_OrgHas_Kit_DTL_YN As String
    Private m_OrgHas_Invoice_Item_Tags_YN As String
    Private m_OrgVendor_Case_Qty_NR As Nullable(Of Decimal)
    Private m_OrgWarehouse_Case_Qty_NR As Nullable(Of Decimal)
    Private m_OrgTax_Provider_Amnt_NR As Nullable(Of Decimal)
    Private m_OrgDiscontinued_YN As String

#End Region

#Region "Object Methods..."
    ''' <summary>
    ''' Owning collection, also reachable through ParentList. UnitDiscount, Validate,
    ''' UpdateItemTags, CancelEdit and the kit methods read it.
    ''' </summary>
    Friend m_ParentList As InvoiceDtlCollection

    ''' <summary>
    ''' Parameterless constructor for a new line. It zeroes the in-memory quantities and adds the
    ''' child collections through LoadNew.
    ''' </summary>
    Public Sub New()
        ' In a Visual Basic constructor, an explicit base constructor call has to be the first
        ' statement. The base object is therefore fully set up before any of the defaults below
        ' are applied.
        MyBase.New()
        ' These four in-memory quantities start at 0 rather than unset. None of them appears in
        ' AcceptChanges, BeginEdit, CancelEdit, GetDto or GetClone. They are never snapshotted,
        ' undone, sent in a DTO or carried to a clone, so each new or cloned line begins from
        ' these zeros whatever its source held.
        MfgQty = 0
        CurrentInventoryQty = 0
        CurrentBaseItemInventoryQty = 0
        CaseQty = 0
        ' Starts as an empty string rather than Nothing, so a fresh line reads back "" here. Like
        ' the quantities above, it is not part of the snapshots, the DTO or the clone.
        ItemNamewithCustomerName = String.Empty
        ' Starts False on every new line. GetClone does not copy it, so cloning a selected line
        ' gives an unselected copy.
        Selected = False
        ' LoadNew runs last, after the in-memory defaults above are in place. Nothing between
        ' MyBase.New and this call touches any stored field.
        LoadNew()
    End Sub

    '*******************************************************************
    'Create a New InvoiceDtl with Values
    '*******************************************************************
    Public Sub New( _
        ByVal nInvoice_Dtl_ID As Nullable(Of Decimal), _
        ByVal nInvoice_ID As Nullable(Of Decimal), _
        ByVal nItem_ID As Nullable(Of Decimal), _
        ByVal nOrder_Qty_NR As Nullable(Of Decimal), _
        ByVal nQty_NR As Nullable(Of Decimal), _
        ByVal nAmnt_NR As Nullable(Of Decimal), _
        ByVal nLocation_ID As Nullable(Of Decimal), _
        ByVal nCreat_DT As Nullable(Of DateTime), _
        ByVal nCreat_BY As String, _
        ByVal nMod_DT As Nullable(Of DateTime), _
        ByVal nMod_BY As String, _
        ByVal nActiv_YN As String, _
        ByVal nStyle_TX As String, _
        ByVal nSize_TX As String, _
        ByVal nSize As String, _
        ByVal nUnit_Name_TX As String, _
        ByVal nMfg_ID As Nullable(Of Decimal), _
        ByVal nColor_ID As Nullable(Of Decimal), _
        ByVal nRef_Custom_ID As Nullable(Of Decimal), _
        ByVal nName_TX As String, _
        ByVal nVendor_Name_TX As String, _
        ByVal nColor_Name_TX As String, _
        ByVal nItemNum As String, _
        ByVal nRef_Unit_CD As Nullable(Of Decimal), _
        ByVal nCustomFieldTX As String, _
        ByVal nLocation As String, _
        ByVal nTax_YN As String, _
        ByVal nItem_Name_TX As String, _
        ByVal nSerial_TX As String, _
        ByVal nCustom1_TX As String, _
        ByVal nDiscountable_YN As String, _
        ByVal nWeb_Link_ID As String, _
        ByVal nTax1_ID As Nullable(Of Decimal), _
        ByVal nTax2_ID As Nullable(Of Decimal), _
        ByVal nTax3_ID As Nullable(Of Decimal), _
        ByVal nTax4_ID As Nullable(Of Decimal), _
        ByVal nTax5_ID As Nullable(Of Decimal), _
        ByVal nTax6_ID As Nullable(Of Decimal), _
        ByVal nRef_Discount_ID As Nullable(Of Decimal), _
        ByVal nNote_TX As String, _
        ByVal nRef_Item_CD As String, _
        ByVal nParent_Item_ID As Nullable(Of Decimal), _
        ByVal nExpanded_YN As String, _
        ByVal nQty_Before_Expansion_NR As Nullable(Of Decimal), _
        ByVal nItem_Tags_TX As String, _
        ByVal nProduction_DT As Nullable(Of DateTime), _
        ByVal nOrder_By_NR As Nullable(Of Decimal), _
        ByVal nDepreciation_DT As Nullable(Of DateTime), _
        ByVal nStart_DT As Nullable(Of DateTime), _
        ByVal nCust_ID As Nullable(Of Decimal), _
        ByVal nInvoiceNo_TX As String, _
        ByVal nRef_Invoice_Sts_CD As String, _
        ByVal nFullName As String, _
        ByVal nRef_Kitchen_Status_CD As String, _
        ByVal nHas_Kit_DTL_YN As String, _
        ByVal nHas_Invoice_Item_Tags_YN As String, _
        ByVal nVendor_Case_Qty_NR As Nullable(Of Decimal), _
        ByVal nWarehouse_Case_Qty_NR As Nullable(Of Decimal), _
        ByVal nTax_Provider_Amnt_NR As Nullable(Of Decimal), _
        ByVal nDiscontinued_YN As String)
        ' Constructor from stored values. Fields are written directly, bypassing the setters, so
        ' no change notification is raised for any of them.
        MyBase.New()
        ' This repeats the parameterless constructor's default sequence line for line instead of
        ' reaching it through Me.New. The two sequences are independent copies, so an edit to one
        ' does not reach the other.
        MfgQty = 0
        CurrentInventoryQty = 0
        CurrentBaseItemInventoryQty = 0
        CaseQty = 0
        ItemNamewithCustomerName = String.Empty
        Selected = False
        ' LoadNew runs before the assignments below. At that moment every stored field still holds
        ' its type default, and the passed values arrive only afterwards.
        LoadNew()
        ' The values are not copied into the original snapshot, so the Original properties stay
        ' null until AcceptChanges.
        m_Invoice_Dtl_ID = nInvoice_Dtl_ID
        ' Each argument is stored exactly as passed, with no trimming, no null-to-empty conversion
        ' and no range check. A Nothing string stays Nothing, an empty one stays empty, and a
        ' negative quantity stays negative.
        m_Invoice_ID = nInvoice_ID
        m_Item_ID = nItem_ID
        m_Order_Qty_NR = nOrder_Qty_NR
        m_Qty_NR = nQty_NR
        m_Amnt_NR = nAmnt_NR
        m_Location_ID = nLocation_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Style_TX = nStyle_TX
        m_Size_TX = nSize_TX
        m_Size = nSize
        m_Unit_Name_TX = nUnit_Name_TX
        m_Mfg_ID = nMfg_ID
        m_Color_ID = nColor_ID
        m_Ref_Custom_ID = nRef_Custom_ID
        m_Name_TX = nName_TX
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Color_Name_TX = nColor_Name_TX
        m_ItemNum = nItemNum
        m_Ref_Unit_CD = nRef_Unit_CD
        m_CustomFieldTX = nCustomFieldTX
        m_Location = nLocation
        m_Tax_YN = nTax_YN
        m_Item_Name_TX = nItem_Name_TX
        m_Serial_TX = nSerial_TX
        m_Custom1_TX = nCustom1_TX
        m_Discountable_YN = nDiscountable_YN
        m_Web_Link_ID = nWeb_Link_ID
        m_Tax1_ID = nTax1_ID
        m_Tax2_ID = nTax2_ID
        m_Tax3_ID = nTax3_ID
        m_Tax4_ID = nTax4_ID
        m_Tax5_ID = nTax5_ID
        m_Tax6_ID = nTax6_ID
        m_Ref_Discount_ID = nRef_Discount_ID
        m_Note_TX = nNote_TX
        m_Ref_Item_CD = nRef_Item_CD
        m_Parent_Item_ID = nParent_Item_ID
        m_Expanded_YN = nExpanded_YN
        m_Qty_Before_Expansion_NR = nQty_Before_Expansion_NR
        m_Item_Tags_TX = nItem_Tags_TX
        m_Production_DT = nProduction_DT
        m_Order_By_NR = nOrder_By_NR
        m_Depreciation_DT = nDepreciation_DT
        m_Start_DT = nStart_DT
        m_Cust_ID = nCust_ID
        m_InvoiceNo_TX = nInvoiceNo_TX
        m_Ref_Invoice_Sts_CD = nRef_Invoice_Sts_CD
        m_FullName = nFullName
        m_Ref_Kitchen_Status_CD = nRef_Kitchen_Status_CD
        m_Has_Kit_DTL_YN = nHas_Kit_DTL_YN
        m_Has_Invoice_Item_Tags_YN = nHas_Invoice_Item_Tags_YN
        m_Vendor_Case_Qty_NR = nVendor_Case_Qty_NR
        m_Warehouse_Case_Qty_NR = nWarehouse_Case_Qty_NR
        m_Tax_Provider_Amnt_NR = nTax_Provider_Amnt_NR
        ' DtoGUID has no parameter. A line built here keeps that field's default until
        ' LoadDataFromDto or a direct assignment to DtoGUID sets it.
        m_Discontinued_YN = nDiscontinued_YN
    End Sub

    ''' <summary>
    ''' Replacing the parent does not move the line between collections. It only changes what the
    ''' discount, totals and catalog code read.
    ''' </summary>
    Public Property ParentList() As InvoiceDtlCollection
        Get
            ' Returns Nothing on a line that nobody has attached. Neither constructor sets the
            ' parent and neither does GetClone, so a line from any of them reads Nothing here
            ' until a caller assigns one.
            Return m_ParentList
        End Get
        Set(ByVal value As InvoiceDtlCollection)
            ' Stored as given, with no null check and no change notification. Setting Nothing
            ' makes CancelEdit skip its removal step for an unsaved line, because that step acts
            ' only when a parent is present.
            m_ParentList = value
        End Set
    End Property

    '*******************************************************************
    'Called when the object has been successfully saved to the database.
    '*******************************************************************
    Public Overrides Sub AcceptChanges()
        'Persist original values
        m_OrgInvoice_Dtl_ID = m_Invoice_Dtl_ID
        ' Copies every stored field into the original-value snapshot before the base class runs.
        ' Child collections and the in-memory properties are not part of it.
        m_OrgInvoice_ID = m_Invoice_ID
        ' The snapshot is copied field to field rather than through the properties. No
        ' notification fires, and the exact stored form is kept, including whether a text field
        ' held Nothing or an empty string and the scale of each Decimal.
        m_OrgItem_ID = m_Item_ID
        m_OrgOrder_Qty_NR = m_Order_Qty_NR
        m_OrgQty_NR = m_Qty_NR
        m_OrgAmnt_NR = m_Amnt_NR
        m_OrgLocation_ID = m_Location_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgStyle_TX = m_Style_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgSize = m_Size
        m_OrgUnit_Name_TX = m_Unit_Name_TX
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgColor_ID = m_Color_ID
        m_OrgRef_Custom_ID = m_Ref_Custom_ID
        m_OrgName_TX = m_Name_TX
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgColor_Name_TX = m_Color_Name_TX
        m_OrgItemNum = m_ItemNum
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgCustomFieldTX = m_CustomFieldTX
        m_OrgLocation = m_Location
        m_OrgTax_YN = m_Tax_YN
        m_OrgItem_Name_TX = m_Item_Name_TX
        m_OrgSerial_TX = m_Serial_TX
        m_OrgCustom1_TX = m_Custom1_TX
        m_OrgDiscountable_YN = m_Discountable_YN
        m_OrgWeb_Link_ID = m_Web_Link_ID
        m_OrgTax1_ID = m_Tax1_ID
        m_OrgTax2_ID = m_Tax2_ID
        m_OrgTax3_ID = m_Tax3_ID
        m_OrgTax4_ID = m_Tax4_ID
        m_OrgTax5_ID = m_Tax5_ID
        m_OrgTax6_ID = m_Tax6_ID
        m_OrgRef_Discount_ID = m_Ref_Discount_ID
        m_OrgNote_TX = m_Note_TX
        m_OrgRef_Item_CD = m_Ref_Item_CD
        m_OrgParent_Item_ID = m_Parent_Item_ID
        m_OrgExpanded_YN = m_Expanded_YN
        m_OrgQty_Before_Expansion_NR = m_Qty_Before_Expansion_NR
        m_OrgItem_Tags_TX = m_Item_Tags_TX
        m_OrgProduction_DT = m_Production_DT
        m_OrgOrder_By_NR = m_Order_By_NR
        m_OrgDepreciation_DT = m_Depreciation_DT
        m_OrgStart_DT = m_Start_DT
        m_OrgCust_ID = m_Cust_ID
        m_OrgInvoiceNo_TX = m_InvoiceNo_TX
        m_OrgRef_Invoice_Sts_CD = m_Ref_Invoice_Sts_CD
        m_OrgFullName = m_FullName
        m_OrgRef_Kitchen_Status_CD = m_Ref_Kitchen_Status_CD
        m_OrgHas_Kit_DTL_YN = m_Has_Kit_DTL_YN
        m_OrgHas_Invoice_Item_Tags_YN = m_Has_Invoice_Item_Tags_YN
        m_OrgVendor_Case_Qty_NR = m_Vendor_Case_Qty_NR
        m_OrgWarehouse_Case_Qty_NR = m_Warehouse_Case_Qty_NR
        m_OrgTax_Provider_Amnt_NR = m_Tax_Provider_Amnt_NR
        m_OrgDiscontinued_YN = m_Discontinued_YN

        ' The base method runs only after every Org field has been updated. Worked example: with
        ' Qty_NR at 2, AcceptChanges makes OriginalQty_NR 2. Setting Qty_NR to 5 afterwards leaves
        ' OriginalQty_NR at 2 until AcceptChanges runs again.
        MyBase.AcceptChanges()
    End Sub

    '*******************************************************************
    'Called when user calls BeginEdit to start an Edit operation.  BeginEdit should be called when an object needs
    'to Track changes efficiently to support Undo.  If BeginEdit is not called in an Object, that object is responsible
    'for maintaining it's own Undo functionality, if any.
    '*******************************************************************
    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit of an edit takes the snapshot. Repeat calls keep it, so
        ' CancelEdit returns to the state before the first call.
        If Not m_Editing Then
            'store previous values...
            m_OldInvoice_Dtl_ID = m_Invoice_Dtl_ID
            ' Strings are immutable, and the nullable fields are value types. These plain
            ' assignments therefore give a snapshot that later writes to the current fields cannot
            ' alter.
            m_OldInvoice_ID = m_Invoice_ID
            m_OldItem_ID = m_Item_ID
            m_OldOrder_Qty_NR = m_Order_Qty_NR
            m_OldQty_NR = m_Qty_NR
            m_OldAmnt_NR = m_Amnt_NR
            m_OldLocation_ID = m_Location_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldStyle_TX = m_Style_TX
            m_OldSize_TX = m_Size_TX
            m_OldSize = m_Size
            m_OldUnit_Name_TX = m_Unit_Name_TX
            m_OldMfg_ID = m_Mfg_ID
            m_OldColor_ID = m_Color_ID
            m_OldRef_Custom_ID = m_Ref_Custom_ID
            m_OldName_TX = m_Name_TX
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldColor_Name_TX = m_Color_Name_TX
            m_OldItemNum = m_ItemNum
            m_OldRef_Unit_CD = m_Ref_Unit_CD
            m_OldCustomFieldTX = m_CustomFieldTX
            m_OldLocation = m_Location
            m_OldTax_YN = m_Tax_YN
            m_OldItem_Name_TX = m_Item_Name_TX
            m_OldSerial_TX = m_Serial_TX
            m_OldCustom1_TX = m_Custom1_TX
            m_OldDiscountable_YN = m_Discountable_YN
            m_OldWeb_Link_ID = m_Web_Link_ID
            m_OldTax1_ID = m_Tax1_ID
            m_OldTax2_ID = m_Tax2_ID
            m_OldTax3_ID = m_Tax3_ID
            m_OldTax4_ID = m_Tax4_ID
            m_OldTax5_ID = m_Tax5_ID
            m_OldTax6_ID = m_Tax6_ID
            m_OldRef_Discount_ID = m_Ref_Discount_ID
            m_OldNote_TX = m_Note_TX
            m_OldRef_Item_CD = m_Ref_Item_CD
            m_OldParent_Item_ID = m_Parent_Item_ID
            m_OldExpanded_YN = m_Expanded_YN
            m_OldQty_Before_Expansion_NR = m_Qty_Before_Expansion_NR
            m_OldItem_Tags_TX = m_Item_Tags_TX
            m_OldProduction_DT = m_Production_DT
            m_OldOrder_By_NR = m_Order_By_NR
            m_OldDepreciation_DT = m_Depreciation_DT
            m_OldStart_DT = m_Start_DT
            m_OldCust_ID = m_Cust_ID
            m_OldInvoiceNo_TX = m_InvoiceNo_TX
            m_OldRef_Invoice_Sts_CD = m_Ref_Invoice_Sts_CD
            m_OldFullName = m_FullName
            m_OldRef_Kitchen_Status_CD = m_Ref_Kitchen_Status_CD
            m_OldHas_Kit_DTL_YN = m_Has_Kit_DTL_YN
            m_OldHas_Invoice_Item_Tags_YN = m_Has_Invoice_Item_Tags_YN
            m_OldVendor_Case_Qty_NR = m_Vendor_Case_Qty_NR
            m_OldWarehouse_Case_Qty_NR = m_Warehouse_Case_Qty_NR
            m_OldTax_Provider_Amnt_NR = m_Tax_Provider_Amnt_NR
            ' This method neither calls the base BeginEdit nor raises a notification. Apart from
            ' the copies above, its only effect is to set the edit flag below.
            m_OldDiscontinued_YN = m_Discontinued_YN

        End If

        ' Set on repeat calls too, so the edit stays open until CancelEdit.
        m_Editing = True
    End Sub

    '*******************************************************************
    'Called when user calls CancelEdit during an Edit operation.  If CancelEdit is called, the object should
    'be returned to it's pre-edit state when CancelEdit is called.
    '*******************************************************************
    Public Overrides Sub CancelEdit()
        ' Restores the fields directly rather than through the setters. No change notifications
        ' are raised, and this method does not ask the invoice to update its totals. Kit and tag
        ' children are not restored.
        If m_Editing Then
            'Restore previous values...
            m_Invoice_Dtl_ID = m_OldInvoice_Dtl_ID
            ' Worked example: Qty_NR is 2 and BeginEdit saves 2. The user sets 5, a second
            ' BeginEdit skips the copy, and the user sets 7. CancelEdit then puts back 2, the
            ' value saved by the first call, and not 5.
            m_Invoice_ID = m_OldInvoice_ID
            m_Item_ID = m_OldItem_ID
            m_Order_Qty_NR = m_OldOrder_Qty_NR
            m_Qty_NR = m_OldQty_NR
            m_Amnt_NR = m_OldAmnt_NR
            m_Location_ID = m_OldLocation_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Style_TX = m_OldStyle_TX
            m_Size_TX = m_OldSize_TX
            m_Size = m_OldSize
            m_Unit_Name_TX = m_OldUnit_Name_TX
            m_Mfg_ID = m_OldMfg_ID
            m_Color_ID = m_OldColor_ID
            m_Ref_Custom_ID = m_OldRef_Custom_ID
            m_Name_TX = m_OldName_TX
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Color_Name_TX = m_OldColor_Name_TX
            m_ItemNum = m_OldItemNum
            m_Ref_Unit_CD = m_OldRef_Unit_CD
            m_CustomFieldTX = m_OldCustomFieldTX
            m_Location = m_OldLocation
            m_Tax_YN = m_OldTax_YN
            m_Item_Name_TX = m_OldItem_Name_TX
            m_Serial_TX = m_OldSerial_TX
            m_Custom1_TX = m_OldCustom1_TX
            m_Discountable_YN = m_OldDiscountable_YN
            m_Web_Link_ID = m_OldWeb_Link_ID
            m_Tax1_ID = m_OldTax1_ID
            m_Tax2_ID = m_OldTax2_ID
            m_Tax3_ID = m_OldTax3_ID
            m_Tax4_ID = m_OldTax4_ID
            m_Tax5_ID = m_OldTax5_ID
            m_Tax6_ID = m_OldTax6_ID
            m_Ref_Discount_ID = m_OldRef_Discount_ID
            m_Note_TX = m_OldNote_TX
            m_Ref_Item_CD = m_OldRef_Item_CD
            m_Parent_Item_ID = m_OldParent_Item_ID
            m_Expanded_YN = m_OldExpanded_YN
            m_Qty_Before_Expansion_NR = m_OldQty_Before_Expansion_NR
            m_Item_Tags_TX = m_OldItem_Tags_TX
            m_Production_DT = m_OldProduction_DT
            m_Order_By_NR = m_OldOrder_By_NR
            m_Depreciation_DT = m_OldDepreciation_DT
            m_Start_DT = m_OldStart_DT
            m_Cust_ID = m_OldCust_ID
            m_InvoiceNo_TX = m_OldInvoiceNo_TX
            m_Ref_Invoice_Sts_CD = m_OldRef_Invoice_Sts_CD
            m_FullName = m_OldFullName
            m_Ref_Kitchen_Status_CD = m_OldRef_Kitchen_Status_CD
            m_Has_Kit_DTL_YN = m_OldHas_Kit_DTL_YN
            m_Has_Invoice_Item_Tags_YN = m_OldHas_Invoice_Item_Tags_YN
            m_Vendor_Case_Qty_NR = m_OldVendor_Case_Qty_NR
            m_Warehouse_Case_Qty_NR = m_OldWarehouse_Case_Qty_NR
            m_Tax_Provider_Amnt_NR = m_OldTax_Provider_Amnt_NR
            ' The restore also covers Invoice_Dtl_ID and the creation and modification stamps. Any
            ' key or stamp assigned while the edit was open is rolled back along with the user's
            ' changes.
            m_Discontinued_YN = m_OldDiscontinued_YN

        End If

        ' A line that was never saved is removed from its collection on cancel, whether or not an
        ' edit was open.
        If m_NewObject Then
            ' A new line with no ParentList keeps its restored values and stays where it is.
            ' Without this test, the Remove call below would throw on Nothing.
            If m_ParentList IsNot Nothing Then
                ' The line removes itself from the collection it points to. The restored values
                ' above remain on the removed object, and m_ParentList still refers to that
                ' collection afterwards.
                m_ParentList.Remove(Me)
            End If
        End If

        ' Cleared in every case, whether or not an edit was open, so the next BeginEdit always
        ' takes a fresh snapshot of the values current at that time.
        m_Editing = False
    End Sub

    ''' <summary>
    ''' Identifies the line across DTO round trips. It is copied both ways, and GetClone gives the
    ''' copy a new one.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            ' Plain assignment, with no comparison and no notification. DtoGUID has no Old or Org
            ' copy, so neither CancelEdit nor AcceptChanges affects it.
            m_DtoGUID = value
        End Set
    End Property

    '*******************************************************************
    'Current object properties...
    '*******************************************************************
    Public Property Invoice_Dtl_ID() As Nullable(Of Decimal)
        Get
            ' Null stays null; a value is returned unchanged.
            If Not m_Invoice_Dtl_ID.HasValue Then
                Return Nothing
            Else
                Return m_Invoice_Dtl_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Nullable setters raise a change only on a real transition: null to a value, a value
            ' to null, or between two different values. Null over null raises nothing. Decimals
            ' equal in value count as unchanged, so 1.00 assigned over 1.0 raises nothing.
            If value.HasValue And Not m_Invoice_Dtl_ID.HasValue Then
                m_Invoice_Dtl_ID = value
                NotifyPropertyChanged("Invoice_Dtl_ID")
            ElseIf m_Invoice_Dtl_ID.HasValue And Not value.HasValue Then
                m_Invoice_Dtl_ID = value
                NotifyPropertyChanged("Invoice_Dtl_ID")
            ElseIf value.HasValue AndAlso m_Invoice_Dtl_ID.HasValue Then
                If Not value.Equals(m_Invoice_Dtl_ID) Then
                    m_Invoice_Dtl_ID = value
                    NotifyPropertyChanged("Invoice_Dtl_ID")
                End If
            End If
        End Set
    End Property

    Public Property Invoice_ID() As Nullable(Of Decimal)
        Get
            If Not m_Invoice_ID.HasValue Then
                Return Nothing
            Else
                Return m_Invoice_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Trace: with the field null, assigning 5 passes the first test, stores 5 and raises
            ' "Invoice_ID". ElseIf stops at that first match, so the other two tests are never
            ' evaluated for this call.
            If value.HasValue And Not m_Invoice_ID.HasValue Then
                m_Invoice_ID = value
                NotifyPropertyChanged("Invoice_ID")
            ElseIf m_Invoice_ID.HasValue And Not value.HasValue Then
                m_Invoice_ID = value
                NotifyPropertyChanged("Invoice_ID")
            ElseIf value.HasValue AndAlso m_Invoice_ID.HasValue Then
                If Not value.Equals(m_Invoice_ID) Then
                    m_Invoice_ID = value
                    NotifyPropertyChanged("Invoice_ID")
                End If
            End If
        End Set
    End Property

    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Trace: with the field at 7, assigning Nothing fails the first test because the new
            ' value is empty. It passes the second test, which clears the field and raises
            ' "Item_ID".
            If value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not value.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf value.HasValue AndAlso m_Item_ID.HasValue Then
                If Not value.Equals(m_Item_ID) Then
                    m_Item_ID = value
                    NotifyPropertyChanged("Item_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Used as the quantity by ExtPriceWithoutDiscount when Qty_NR is null. LoadDefaults sets it to
    ''' 1.
    ''' </summary>
    Public Property Order_Qty_NR() As Nullable(Of Decimal)
        Get
            If Not m_Order_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return m_Order_Qty_NR.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Trace: with the field at 3, assigning 3 again fails the first two tests and reaches
            ' the third. Equals returns True, so nothing is stored and nothing is raised. Writing
            ' the current value back is always silent.
            If value.HasValue And Not m_Order_Qty_NR.HasValue Then
                m_Order_Qty_NR = value
                NotifyPropertyChanged("Order_Qty_NR")
            ElseIf m_Order_Qty_NR.HasValue And Not value.HasValue Then
                m_Order_Qty_NR = value
                NotifyPropertyChanged("Order_Qty_NR")
            ElseIf value.HasValue AndAlso m_Order_Qty_NR.HasValue Then
                If Not value.Equals(m_Order_Qty_NR) Then
                    m_Order_Qty_NR = value
                    NotifyPropertyChanged("Order_Qty_NR")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Multiplier in ExtPrice, ExtPriceWithoutDiscount and TotalDiscount. When Validate runs for
    ''' this property, it replaces a null with 0.
    ''' </summary>
    Public Property Qty_NR() As Nullable(Of Decimal)
        Get
            If Not m_Qty_NR.HasValue Then
                ' Nothing here becomes a null Nullable(Of Decimal), not 0, because the return type
                ' is nullable. Callers must check HasValue before reading Value, or they get an
                ' exception on a line with no quantity.
                Return Nothing
            Else
                Return m_Qty_NR.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' In every branch the field is stored before NotifyPropertyChanged is called. A
            ' handler that reads Qty_NR during the notification therefore already sees the new
            ' value.
            If value.HasValue And Not m_Qty_NR.HasValue Then
                m_Qty_NR = value
                NotifyPropertyChanged("Qty_NR")
            ElseIf m_Qty_NR.HasValue And Not value.HasValue Then
                m_Qty_NR = value
                NotifyPropertyChanged("Qty_NR")
            ElseIf value.HasValue AndAlso m_Qty_NR.HasValue Then
                If Not value.Equals(m_Qty_NR) Then
                    m_Qty_NR = value
                    NotifyPropertyChanged("Qty_NR")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unit price. ExtPrice, ExtPriceWithoutDiscount and UnitDiscount give 0 while it is null.
    ''' </summary>
    Public Property Amnt_NR() As Nullable(Of Decimal)
        Get
            If Not m_Amnt_NR.HasValue Then
                Return Nothing
            Else
                Return m_Amnt_NR.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' The comparison is by Decimal value. When 5.00 is assigned over a stored 5.0, the
            ' field keeps 5.0, scale included. The first of two equal values to be assigned is the
            ' one that stays, and GetDto later sends it.
            If value.HasValue And Not m_Amnt_NR.HasValue Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf m_Amnt_NR.HasValue And Not value.HasValue Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf value.HasValue AndAlso m_Amnt_NR.HasValue Then
                If Not value.Equals(m_Amnt_NR) Then
                    m_Amnt_NR = value
                    NotifyPropertyChanged("Amnt_NR")
                End If
            End If
        End Set
    End Property

    Public Property Location_ID() As Nullable(Of Decimal)
        Get
            If Not m_Location_ID.HasValue Then
                Return Nothing
            Else
                Return m_Location_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' The first two tests use And, which evaluates both operands, while the third uses
            ' AndAlso. HasValue has no side effects, so the branch chosen is the same as if all
            ' three short-circuited.
            If value.HasValue And Not m_Location_ID.HasValue Then
                m_Location_ID = value
                NotifyPropertyChanged("Location_ID")
            ElseIf m_Location_ID.HasValue And Not value.HasValue Then
                m_Location_ID = value
                NotifyPropertyChanged("Location_ID")
            ElseIf value.HasValue AndAlso m_Location_ID.HasValue Then
                If Not value.Equals(m_Location_ID) Then
                    m_Location_ID = value
                    NotifyPropertyChanged("Location_ID")
                End If
            End If
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If Not m_Creat_DT.HasValue Then
                ' Nothing becomes a null Nullable(Of DateTime) here, not DateTime.MinValue,
                ' because the return type is nullable.
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ' DateTime equality compares ticks only. A value with the same ticks but a different
            ' Kind counts as unchanged, and the stored value keeps its original Kind.
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not value.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue AndAlso m_Creat_DT.HasValue Then
                If Not value.Equals(m_Creat_DT) Then
                    m_Creat_DT = value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            ' String setters treat null and "" as one empty value. Moving between them raises
            ' nothing and keeps the stored form, so a field that is null stays null after "" is
            ' assigned. Two non-empty values are compared with String.Equals, which is ordinal and
            ' case-sensitive, so "y" over "Y" counts as a change.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                ' This branch stores the value in the form given. Clearing with "" leaves "", and
                ' clearing with Nothing leaves Nothing, so a later reader sees whichever form was
                ' used.
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) Then
                If Not value.Equals(m_Creat_BY) Then
                    m_Creat_BY = value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ' The setter does not stamp, round or compare this date against Creat_DT. It holds
            ' whatever a caller, the value constructor or a DTO load put there.
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso m_Mod_DT.HasValue Then
                If Not value.Equals(m_Mod_DT) Then
                    m_Mod_DT = value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            ' Trace: with the field "abc", assigning "" fails the first test. It passes the
            ' second, since the stored value is non-empty and the new one empty, so it stores ""
            ' and raises "Mod_BY".
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) Then
                If Not value.Equals(m_Mod_BY) Then
                    m_Mod_BY = value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults sets "Y". UpdateItemTags uses tags only when their own flag is "Y".
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            ' Trace: with the field "Y", assigning "N" skips the first two tests and reaches the
            ' third. The strings are unequal, so "N" is stored and "Activ_YN" is raised.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) Then
                If Not value.Equals(m_Activ_YN) Then
                    m_Activ_YN = value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property

    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(ByVal value As String)
            ' String.IsNullOrEmpty does not treat spaces as empty. A single space assigned over
            ' Nothing passes the first test, is stored and raises "Style_TX".
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Style_TX) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(value) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Style_TX) Then
                If Not value.Equals(m_Style_TX) Then
                    m_Style_TX = value
                    NotifyPropertyChanged("Style_TX")
                End If
            End If
        End Set
    End Property

    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(ByVal value As String)
            ' No trimming is done. "M " and "M" are different values, and assigning one over the
            ' other stores it and raises a change.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Size_TX) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(value) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Size_TX) Then
                If Not value.Equals(m_Size_TX) Then
                    m_Size_TX = value
                    NotifyPropertyChanged("Size_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Size and Size_TX are separate stored fields with separate notifications. Setting one never
    ''' reads, changes or notifies the other.
    ''' </summary>
    Public Property Size() As String
        Get
            Return m_Size
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Size) Then
                m_Size = value
                NotifyPropertyChanged("Size")
            ElseIf Not String.IsNullOrEmpty(m_Size) And String.IsNullOrEmpty(value) Then
                m_Size = value
                NotifyPropertyChanged("Size")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Size) Then
                If Not value.Equals(m_Size) Then
                    m_Size = value
                    NotifyPropertyChanged("Size")
                End If
            End If
        End Set
    End Property

    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(ByVal value As String)
            ' The unit text is stored on its own. This setter does not look at Ref_Unit_CD, and
            ' the Ref_Unit_CD setter does not touch this field.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Unit_Name_TX) Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Unit_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Unit_Name_TX) Then
                If Not value.Equals(m_Unit_Name_TX) Then
                    m_Unit_Name_TX = value
                    NotifyPropertyChanged("Unit_Name_TX")
                End If
            End If
        End Set
    End Property

    Public Property Mfg_ID() As Nullable(Of Decimal)
        Get
            If Not m_Mfg_ID.HasValue Then
                Return Nothing
            Else
                Return m_Mfg_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Trace: assigning 0 over Nothing passes the first test, stores 0 and raises "Mfg_ID",
            ' because the setter keeps null and 0 apart.
            If value.HasValue And Not m_Mfg_ID.HasValue Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf m_Mfg_ID.HasValue And Not value.HasValue Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf value.HasValue AndAlso m_Mfg_ID.HasValue Then
                If Not value.Equals(m_Mfg_ID) Then
                    m_Mfg_ID = value
                    NotifyPropertyChanged("Mfg_ID")
                End If
            End If
        End Set
    End Property

    Public Property Color_ID() As Nullable(Of Decimal)
        Get
            If Not m_Color_ID.HasValue Then
                Return Nothing
            Else
                Return m_Color_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Color_ID and Color_Name_TX are set independently. This setter neither looks up nor
            ' clears the color name.
            If value.HasValue And Not m_Color_ID.HasValue Then
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            ElseIf m_Color_ID.HasValue And Not value.HasValue Then
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            ElseIf value.HasValue AndAlso m_Color_ID.HasValue Then
                If Not value.Equals(m_Color_ID) Then
                    m_Color_ID = value
                    NotifyPropertyChanged("Color_ID")
                End If
            End If
        End Set
    End Property

    Public Property Ref_Custom_ID() As Nullable(Of Decimal)
        Get
            If Not m_Ref_Custom_ID.HasValue Then
                Return Nothing
            Else
                Return m_Ref_Custom_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Any Decimal is accepted here, including negatives and fractions such as 2.5. There
            ' is no range check and no whole-number check before the value is stored.
            If value.HasValue And Not m_Ref_Custom_ID.HasValue Then
                m_Ref_Custom_ID = value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf m_Ref_Custom_ID.HasValue And Not value.HasValue Then
                m_Ref_Custom_ID = value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf value.HasValue AndAlso m_Ref_Custom_ID.HasValue Then
                If Not value.Equals(m_Ref_Custom_ID) Then
                    m_Ref_Custom_ID = value
                    NotifyPropertyChanged("Ref_Custom_ID")
                End If
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' Name_TX, Item_Name_TX, Vendor_Name_TX and Color_Name_TX are four separate fields.
            ' None of their setters derives one from another or keeps them in step.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Name_TX) Then
                If Not value.Equals(m_Name_TX) Then
                    m_Name_TX = value
                    NotifyPropertyChanged("Name_TX")
                End If
            End If
        End Set
    End Property
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            ' Trace: with the field "abc", assigning "abc " with a trailing space reaches the
            ' third test. The strings differ, so the new text is stored and "Vendor_Name_TX" is
            ' raised.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                If Not value.Equals(m_Vendor_Name_TX) Then
                    m_Vendor_Name_TX = value
                    NotifyPropertyChanged("Vendor_Name_TX")
                End If
            End If
        End Set
    End Property
    Public Property Color_Name_TX() As String
        Get
            Return m_Color_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Color_Name_TX) Then
                m_Color_Name_TX = value
                NotifyPropertyChanged("Color_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Color_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Color_Name_TX = value
                NotifyPropertyChanged("Color_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Color_Name_TX) Then
                If Not value.Equals(m_Color_Name_TX) Then
                    m_Color_Name_TX = value
                    NotifyPropertyChanged("Color_Name_TX")
                End If
            End If
        End Set
    End Property
    Public Property ItemNum() As String
        Get
            Return m_ItemNum
        End Get
        Set(ByVal value As String)
            ' Held as text, not as a number. "007" and "7" are different values, so assigning one
            ' over the other counts as a change.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_ItemNum) Then
                m_ItemNum = value
                NotifyPropertyChanged("ItemNum")
            ElseIf Not String.IsNullOrEmpty(m_ItemNum) And String.IsNullOrEmpty(value) Then
                m_ItemNum = value
                NotifyPropertyChanged("ItemNum")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_ItemNum) Then
                If Not value.Equals(m_ItemNum) Then
                    m_ItemNum = value
                    NotifyPropertyChanged("ItemNum")
                End If
            End If
        End Set
    End Property
    Public Property Ref_Unit_CD() As Nullable(Of Decimal)
        Get
            If Not m_Ref_Unit_CD.HasValue Then
                Return Nothing
            Else
                Return m_Ref_Unit_CD.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' A code held as a Decimal and compared by value. 3 and 3.0 are the same code here, so
            ' the second of the two assignments is silent.
            If value.HasValue And Not m_Ref_Unit_CD.HasValue Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf m_Ref_Unit_CD.HasValue And Not value.HasValue Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf value.HasValue AndAlso m_Ref_Unit_CD.HasValue Then
                If Not value.Equals(m_Ref_Unit_CD) Then
                    m_Ref_Unit_CD = value
                    NotifyPropertyChanged("Ref_Unit_CD")
                End If
            End If
        End Set
    End Property
    Public Property CustomFieldTX() As String
        Get
            Return m_CustomFieldTX
        End Get
        Set(ByVal value As String)
            ' CustomFieldTX and Custom1_TX are distinct fields. Neither setter reads or updates
            ' the other.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_CustomFieldTX) Then
                m_CustomFieldTX = value
                NotifyPropertyChanged("CustomFieldTX")
            ElseIf Not String.IsNullOrEmpty(m_CustomFieldTX) And String.IsNullOrEmpty(value) Then
                m_CustomFieldTX = value
                NotifyPropertyChanged("CustomFieldTX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_CustomFieldTX) Then
                If Not value.Equals(m_CustomFieldTX) Then
                    m_CustomFieldTX = value
                    NotifyPropertyChanged("CustomFieldTX")
                End If
            End If
        End Set
    End Property
    Public Property Location() As String
        Get
            Return m_Location
        End Get
        Set(ByVal value As String)
            ' The text Location and the numeric Location_ID are stored independently. Assigning
            ' one does not change or validate the other.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Location) Then
                m_Location = value
                NotifyPropertyChanged("Location")
            ElseIf Not String.IsNullOrEmpty(m_Location) And String.IsNullOrEmpty(value) Then
                m_Location = value
                NotifyPropertyChanged("Location")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Location) Then
                If Not value.Equals(m_Location) Then
                    m_Location = value
                    NotifyPropertyChanged("Location")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Taxable is True only for "Y". Validate asks the invoice to update totals when this changes.
    ''' </summary>
    Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal value As String)
            ' There is no check that the value is "Y" or "N". Text such as "Yes" or "y" is stored
            ' as given and compared case-sensitively against the current value.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Tax_YN) Then
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(m_Tax_YN) And String.IsNullOrEmpty(value) Then
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Tax_YN) Then
                If Not value.Equals(m_Tax_YN) Then
                    m_Tax_YN = value
                    NotifyPropertyChanged("Tax_YN")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' UpdateItemTags rewrites this, cutting it at " -- " and appending option text. InvoiceDescr
    ''' and HtmlText build on it.
    ''' </summary>
    Public Property Item_Name_TX() As String
        Get
            Return m_Item_Name_TX
        End Get
        Set(ByVal value As String)
            ' No length limit is applied. The full text passed in is stored, compared, and later
            ' copied to the DTO and to any clone.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Item_Name_TX) Then
                m_Item_Name_TX = value
                NotifyPropertyChanged("Item_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Item_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Item_Name_TX = value
                NotifyPropertyChanged("Item_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Item_Name_TX) Then
                If Not value.Equals(m_Item_Name_TX) Then
                    m_Item_Name_TX = value
                    NotifyPropertyChanged("Item_Name_TX")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Appended to InvoiceDescr after "   S/N: " when not empty.
    ''' </summary>
    Public Property Serial_TX() As String
        Get
            Return m_Serial_TX
        End Get
        Set(ByVal value As String)
            ' Trace: with the field "A1", assigning Nothing fails the first test and passes the
            ' second. It stores Nothing and raises "Serial_TX".
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Serial_TX) Then
                m_Serial_TX = value
                NotifyPropertyChanged("Serial_TX")
            ElseIf Not String.IsNullOrEmpty(m_Serial_TX) And String.IsNullOrEmpty(value) Then
                m_Serial_TX = value
                NotifyPropertyChanged("Serial_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Serial_TX) Then
                If Not value.Equals(m_Serial_TX) Then
                    m_Serial_TX = value
                    NotifyPropertyChanged("Serial_TX")
                End If
            End If
        End Set
    End Property
    Public Property Custom1_TX() As String
        Get
            Return m_Custom1_TX
        End Get
        Set(ByVal value As String)
            ' Whitespace-only text counts as a value here, not as empty. A tab or a space clears
            ' nothing and is stored like any other text.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Custom1_TX) Then
                m_Custom1_TX = value
                NotifyPropertyChanged("Custom1_TX")
            ElseIf Not String.IsNullOrEmpty(m_Custom1_TX) And String.IsNullOrEmpty(value) Then
                m_Custom1_TX = value
                NotifyPropertyChanged("Custom1_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Custom1_TX) Then
                If Not value.Equals(m_Custom1_TX) Then
                    m_Custom1_TX = value
                    NotifyPropertyChanged("Custom1_TX")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Validate asks the invoice to update totals for this property, but the price properties in
    ''' this class do not read it.
    ''' </summary>
    Public Property Discountable_YN() As String
        Get
            Return m_Discountable_YN
        End Get
        Set(ByVal value As String)
            ' Like the other YN flags, the value is stored as given. The setter does not inspect
            ' Qty_NR, Amnt_NR or Ref_Discount_ID when it changes.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Discountable_YN) Then
                m_Discountable_YN = value
                NotifyPropertyChanged("Discountable_YN")
            ElseIf Not String.IsNullOrEmpty(m_Discountable_YN) And String.IsNullOrEmpty(value) Then
                m_Discountable_YN = value
                NotifyPropertyChanged("Discountable_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Discountable_YN) Then
                If Not value.Equals(m_Discountable_YN) Then
                    m_Discountable_YN = value
                    NotifyPropertyChanged("Discountable_YN")
                End If
            End If
        End Set
    End Property

    Public Property Web_Link_ID() As String
        Get
            Return m_Web_Link_ID
        End Get
        Set(ByVal value As String)
            ' Unlike the other ID fields, this one is text, so values are compared as strings.
            ' "12" and "012" differ, and each is stored exactly as typed.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Web_Link_ID) Then
                m_Web_Link_ID = value
                NotifyPropertyChanged("Web_Link_ID")
            ElseIf Not String.IsNullOrEmpty(m_Web_Link_ID) And String.IsNullOrEmpty(value) Then
                m_Web_Link_ID = value
                NotifyPropertyChanged("Web_Link_ID")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Web_Link_ID) Then
                If Not value.Equals(m_Web_Link_ID) Then
                    m_Web_Link_ID = value
                    NotifyPropertyChanged("Web_Link_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' HasTaxID treats null and 0 alike as an empty slot, and HasTaxIDMatch never matches a null
    ''' slot. The same holds for Tax2_ID to Tax6_ID.
    ''' </summary>
    Public Property Tax1_ID() As Nullable(Of Decimal)
        Get
            If Not m_Tax1_ID.HasValue Then
                Return Nothing
            Else
                Return m_Tax1_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Trace: assigning 0 over Nothing stores 0 and raises "Tax1_ID". The setter keeps null
            ' and 0 apart even where readers treat them alike.
            If value.HasValue And Not m_Tax1_ID.HasValue Then
                m_Tax1_ID = value
                NotifyPropertyChanged("Tax1_ID")
            ElseIf m_Tax1_ID.HasValue And Not value.HasValue Then
                m_Tax1_ID = value
                NotifyPropertyChanged("Tax1_ID")
            ElseIf value.HasValue AndAlso m_Tax1_ID.HasValue Then
                If Not value.Equals(m_Tax1_ID) Then
                    m_Tax1_ID = value
                    NotifyPropertyChanged("Tax1_ID")
                End If
            End If
        End Set
    End Property

    Public Property Tax2_ID() As Nullable(Of Decimal)
        Get
            If Not m_Tax2_ID.HasValue Then
                Return Nothing
            Else
                Return m_Tax2_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' The Tax2_ID to Tax6_ID setters repeat this code, each with its own field and
            ' property name. A change to the rule for one slot has to be repeated in every one of
            ' them.
            If value.HasValue And Not m_Tax2_ID.HasValue Then
                m_Tax2_ID = value
                NotifyPropertyChanged("Tax2_ID")
            ElseIf m_Tax2_ID.HasValue And Not value.HasValue Then
                m_Tax2_ID = value
                NotifyPropertyChanged("Tax2_ID")
            ElseIf value.HasValue AndAlso m_Tax2_ID.HasValue Then
                If Not value.Equals(m_Tax2_ID) Then
                    m_Tax2_ID = value
                    NotifyPropertyChanged("Tax2_ID")
                End If
            End If
        End Set
    End Property

    Public Property Tax3_ID() As Nullable(Of Decimal)
        Get
            If Not m_Tax3_ID.HasValue Then
                Return Nothing
            Else
                Return m_Tax3_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Tax3_ID.HasValue Then
                m_Tax3_ID = value
                NotifyPropertyChanged("Tax3_ID")
            ElseIf m_Tax3_ID.HasValue And Not value.HasValue Then
                m_Tax3_ID = value
                NotifyPropertyChanged("Tax3_ID")
            ElseIf value.HasValue AndAlso m_Tax3_ID.HasValue Then
                If Not value.Equals(m_Tax3_ID) Then
                    m_Tax3_ID = value
                    NotifyPropertyChanged("Tax3_ID")
                End If
            End If
        End Set
    End Property

    Public Property Tax4_ID() As Nullable(Of Decimal)
        Get
            If Not m_Tax4_ID.HasValue Then
                Return Nothing
            Else
                Return m_Tax4_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Tax4_ID.HasValue Then
                m_Tax4_ID = value
                NotifyPropertyChanged("Tax4_ID")
            ElseIf m_Tax4_ID.HasValue And Not value.HasValue Then
                m_Tax4_ID = value
                NotifyPropertyChanged("Tax4_ID")
            ElseIf value.HasValue AndAlso m_Tax4_ID.HasValue Then
                If Not value.Equals(m_Tax4_ID) Then
                    m_Tax4_ID = value
                    NotifyPropertyChanged("Tax4_ID")
                End If
            End If
        End Set
    End Property

    Public Property Tax5_ID() As Nullable(Of Decimal)
        Get
            If Not m_Tax5_ID.HasValue Then
                Return Nothing
            Else
                Return m_Tax5_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Tax5_ID.HasValue Then
                m_Tax5_ID = value
                NotifyPropertyChanged("Tax5_ID")
            ElseIf m_Tax5_ID.HasValue And Not value.HasValue Then
                m_Tax5_ID = value
                NotifyPropertyChanged("Tax5_ID")
            ElseIf value.HasValue AndAlso m_Tax5_ID.HasValue Then
                If Not value.Equals(m_Tax5_ID) Then
                    m_Tax5_ID = value
                    NotifyPropertyChanged("Tax5_ID")
                End If
            End If
        End Set
    End Property

    Public Property Tax6_ID() As Nullable(Of Decimal)
        Get
            If Not m_Tax6_ID.HasValue Then
                Return Nothing
            Else
                Return m_Tax6_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Tax6_ID.HasValue Then
                m_Tax6_ID = value
                NotifyPropertyChanged("Tax6_ID")
            ElseIf m_Tax6_ID.HasValue And Not value.HasValue Then
                m_Tax6_ID = value
                NotifyPropertyChanged("Tax6_ID")
            ElseIf value.HasValue AndAlso m_Tax6_ID.HasValue Then
                If Not value.Equals(m_Tax6_ID) Then
                    m_Tax6_ID = value
                    NotifyPropertyChanged("Tax6_ID")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' UnitDiscount looks this level id up in ParentList.RefDiscounts. Any non-null value makes
    ''' ExtPrice subtract TotalDiscount.
    ''' </summary>
    Public Property Ref_Discount_ID() As Nullable(Of Decimal)
        Get
            If Not m_Ref_Discount_ID.HasValue Then
                Return Nothing
            Else
                Return m_Ref_Discount_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Trace: clearing a set level with Nothing passes the second test and raises
            ' "Ref_Discount_ID". Clearing it when it is already Nothing matches no test and raises
            ' nothing.
            If value.HasValue And Not m_Ref_Discount_ID.HasValue Then
                m_Ref_Discount_ID = value
                NotifyPropertyChanged("Ref_Discount_ID")
            ElseIf m_Ref_Discount_ID.HasValue And Not value.HasValue Then
                m_Ref_Discount_ID = value
                NotifyPropertyChanged("Ref_Discount_ID")
            ElseIf value.HasValue AndAlso m_Ref_Discount_ID.HasValue Then
                If Not value.Equals(m_Ref_Discount_ID) Then
                    m_Ref_Discount_ID = value
                    NotifyPropertyChanged("Ref_Discount_ID")
                End If
            End If
        End Set
    End Property

    Public Property Note_TX() As String
        Get
            Return m_Note_TX
        End Get
        Set(ByVal value As String)
            ' Line breaks and other whitespace in a note are stored as given and count as content.
            ' A note made only of a line break is therefore not treated as empty.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Note_TX) Then
                m_Note_TX = value
                NotifyPropertyChanged("Note_TX")
            ElseIf Not String.IsNullOrEmpty(m_Note_TX) And String.IsNullOrEmpty(value) Then
                m_Note_TX = value
                NotifyPropertyChanged("Note_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Note_TX) Then
                If Not value.Equals(m_Note_TX) Then
                    m_Note_TX = value
                    NotifyPropertyChanged("Note_TX")
                End If
            End If
        End Set
    End Property
    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(ByVal value As String)
            ' Stored as text with its case kept. "a" and "A" are different codes, and assigning
            ' one over the other raises a change.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Item_CD) Then
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Item_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Ref_Item_CD) Then
                If Not value.Equals(m_Ref_Item_CD) Then
                    m_Ref_Item_CD = value
                    NotifyPropertyChanged("Ref_Item_CD")
                End If
            End If
        End Set
    End Property
    Public Property Parent_Item_ID() As Nullable(Of Decimal)
        Get
            If Not m_Parent_Item_ID.HasValue Then
                Return Nothing
            Else
                Return m_Parent_Item_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Nothing ties this value to Item_ID or Invoice_Dtl_ID. Any value is accepted,
            ' including one equal to this line's own ids.
            If value.HasValue And Not m_Parent_Item_ID.HasValue Then
                m_Parent_Item_ID = value
                NotifyPropertyChanged("Parent_Item_ID")
            ElseIf m_Parent_Item_ID.HasValue And Not value.HasValue Then
                m_Parent_Item_ID = value
                NotifyPropertyChanged("Parent_Item_ID")
            ElseIf value.HasValue AndAlso m_Parent_Item_ID.HasValue Then
                If Not value.Equals(m_Parent_Item_ID) Then
                    m_Parent_Item_ID = value
                    NotifyPropertyChanged("Parent_Item_ID")
                End If
            End If
        End Set
    End Property

    Public Property Expanded_YN() As String
        Get
            Return m_Expanded_YN
        End Get
        Set(ByVal value As String)
            ' Setting Expanded_YN does not fill or clear Qty_Before_Expansion_NR. The two are
            ' stored and notified separately.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Expanded_YN) Then
                m_Expanded_YN = value
                NotifyPropertyChanged("Expanded_YN")
            ElseIf Not String.IsNullOrEmpty(m_Expanded_YN) And String.IsNullOrEmpty(value) Then
                m_Expanded_YN = value
                NotifyPropertyChanged("Expanded_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Expanded_YN) Then
                If Not value.Equals(m_Expanded_YN) Then
                    m_Expanded_YN = value
                    NotifyPropertyChanged("Expanded_YN")
                End If
            End If
        End Set
    End Property

    Public Property Qty_Before_Expansion_NR() As Nullable(Of Decimal)
        Get
            If Not m_Qty_Before_Expansion_NR.HasValue Then
                Return Nothing
            Else
                Return m_Qty_Before_Expansion_NR.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Held independently of Qty_NR and Order_Qty_NR. This setter neither reads nor updates
            ' either of them.
            If value.HasValue And Not m_Qty_Before_Expansion_NR.HasValue Then
                m_Qty_Before_Expansion_NR = value
                NotifyPropertyChanged("Qty_Before_Expansion_NR")
            ElseIf m_Qty_Before_Expansion_NR.HasValue And Not value.HasValue Then
                m_Qty_Before_Expansion_NR = value
                NotifyPropertyChanged("Qty_Before_Expansion_NR")
            ElseIf value.HasValue AndAlso m_Qty_Before_Expansion_NR.HasValue Then
                If Not value.Equals(m_Qty_Before_Expansion_NR) Then
                    m_Qty_Before_Expansion_NR = value
                    NotifyPropertyChanged("Qty_Before_Expansion_NR")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' UpdateItemTags rebuilds this as "Category:value;" groups separated by spaces.
    ''' </summary>
    Public Property Item_Tags_TX() As String
        Get
            Return m_Item_Tags_TX
        End Get
        Set(ByVal value As String)
            ' The whole tag string is stored as given. The setter does not parse the groups, so
            ' malformed text is kept as is.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Item_Tags_TX) Then
                m_Item_Tags_TX = value
                NotifyPropertyChanged("Item_Tags_TX")
            ElseIf Not String.IsNullOrEmpty(m_Item_Tags_TX) And String.IsNullOrEmpty(value) Then
                m_Item_Tags_TX = value
                NotifyPropertyChanged("Item_Tags_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Item_Tags_TX) Then
                If Not value.Equals(m_Item_Tags_TX) Then
                    m_Item_Tags_TX = value
                    NotifyPropertyChanged("Item_Tags_TX")
                End If
            End If
        End Set
    End Property

    Public Property Production_DT() As Nullable(Of DateTime)
        Get
            If Not m_Production_DT.HasValue Then
                Return Nothing
            Else
                Return m_Production_DT.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ' The time of day is kept, not truncated. Two values on the same day but at different
            ' times count as a change.
            If value.HasValue And Not m_Production_DT.HasValue Then
                m_Production_DT = value
                NotifyPropertyChanged("Production_DT")
            ElseIf m_Production_DT.HasValue And Not value.HasValue Then
                m_Production_DT = value
                NotifyPropertyChanged("Production_DT")
            ElseIf value.HasValue AndAlso m_Production_DT.HasValue Then
                If Not value.Equals(m_Production_DT) Then
                    m_Production_DT = value
                    NotifyPropertyChanged("Production_DT")
                End If
            End If
        End Set
    End Property

    Public Property Order_By_NR() As Nullable(Of Decimal)
        Get
            If Not m_Order_By_NR.HasValue Then
                Return Nothing
            Else
                Return m_Order_By_NR.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Compared by Decimal value like the other numeric fields. A new position raises
            ' "Order_By_NR" but does not reorder anything here.
            If value.HasValue And Not m_Order_By_NR.HasValue Then
                m_Order_By_NR = value
                NotifyPropertyChanged("Order_By_NR")
            ElseIf m_Order_By_NR.HasValue And Not value.HasValue Then
                m_Order_By_NR = value
                NotifyPropertyChanged("Order_By_NR")
            ElseIf value.HasValue AndAlso m_Order_By_NR.HasValue Then
                If Not value.Equals(m_Order_By_NR) Then
                    m_Order_By_NR = value
                    NotifyPropertyChanged("Order_By_NR")
                End If
            End If
        End Set
    End Property

    Public Property Depreciation_DT() As Nullable(Of DateTime)
        Get
            If Not m_Depreciation_DT.HasValue Then
                Return Nothing
            Else
                Return m_Depreciation_DT.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ' No ordering rule is checked between Depreciation_DT, Production_DT and Start_DT.
            ' Each date setter looks only at its own field.
            If value.HasValue And Not m_Depreciation_DT.HasValue Then
                m_Depreciation_DT = value
                NotifyPropertyChanged("Depreciation_DT")
            ElseIf m_Depreciation_DT.HasValue And Not value.HasValue Then
                m_Depreciation_DT = value
                NotifyPropertyChanged("Depreciation_DT")
            ElseIf value.HasValue AndAlso m_Depreciation_DT.HasValue Then
                If Not value.Equals(m_Depreciation_DT) Then
                    m_Depreciation_DT = value
                    NotifyPropertyChanged("Depreciation_DT")
                End If
            End If
        End Set
    End Property

    Public Property Start_DT() As Nullable(Of DateTime)
        Get
            If Not m_Start_DT.HasValue Then
                Return Nothing
            Else
                Return m_Start_DT.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ' Trace: with Start_DT null, assigning a date passes the first test, stores it and
            ' raises "Start_DT". Assigning Nothing afterwards passes the second test and clears it
            ' again.
            If value.HasValue And Not m_Start_DT.HasValue Then
                m_Start_DT = value
                NotifyPropertyChanged("Start_DT")
            ElseIf m_Start_DT.HasValue And Not value.HasValue Then
                m_Start_DT = value
                NotifyPropertyChanged("Start_DT")
            ElseIf value.HasValue AndAlso m_Start_DT.HasValue Then
                If Not value.Equals(m_Start_DT) Then
                    m_Start_DT = value
                    NotifyPropertyChanged("Start_DT")
                End If
            End If
        End Set
    End Property

    Public Property Cust_ID() As Nullable(Of Decimal)
        Get
            If Not m_Cust_ID.HasValue Then
                Return Nothing
            Else
                Return m_Cust_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Stored without any check against other fields. A line can carry any Cust_ID,
            ' whatever Invoice_ID holds.
            If value.HasValue And Not m_Cust_ID.HasValue Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            ElseIf m_Cust_ID.HasValue And Not value.HasValue Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            ElseIf value.HasValue AndAlso m_Cust_ID.HasValue Then
                If Not value.Equals(m_Cust_ID) Then
                    m_Cust_ID = value
                    NotifyPropertyChanged("Cust_ID")
                End If
            End If
        End Set
    End Property

    Public Property InvoiceNo_TX() As String
        Get
            Return m_InvoiceNo_TX
        End Get
        Set(ByVal value As String)
            ' Compared case-sensitively and without trimming, so "inv1" and "INV1" are different
            ' values.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_InvoiceNo_TX) Then
                m_InvoiceNo_TX = value
                NotifyPropertyChanged("InvoiceNo_TX")
            ElseIf Not String.IsNullOrEmpty(m_InvoiceNo_TX) And String.IsNullOrEmpty(value) Then
                m_InvoiceNo_TX = value
                NotifyPropertyChanged("InvoiceNo_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_InvoiceNo_TX) Then
                If Not value.Equals(m_InvoiceNo_TX) Then
                    m_InvoiceNo_TX = value
                    NotifyPropertyChanged("InvoiceNo_TX")
                End If
            End If
        End Set
    End Property
    Public Property Ref_Invoice_Sts_CD() As String
        Get
            Return m_Ref_Invoice_Sts_CD
        End Get
        Set(ByVal value As String)
            ' A status code kept as text. The setter does not check it against any list; it only
            ' decides whether a change occurred.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Invoice_Sts_CD) Then
                m_Ref_Invoice_Sts_CD = value
                NotifyPropertyChanged("Ref_Invoice_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Invoice_Sts_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Invoice_Sts_CD = value
                NotifyPropertyChanged("Ref_Invoice_Sts_CD")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Ref_Invoice_Sts_CD) Then
                If Not value.Equals(m_Ref_Invoice_Sts_CD) Then
                    m_Ref_Invoice_Sts_CD = value
                    NotifyPropertyChanged("Ref_Invoice_Sts_CD")
                End If
            End If
        End Set
    End Property
    Public Property FullName() As String
        Get
            Return m_FullName
        End Get
        Set(ByVal value As String)
            ' Stored independently of the other name fields. Nothing here combines FullName into
            ' Item_Name_TX.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_FullName) Then
                m_FullName = value
                NotifyPropertyChanged("FullName")
            ElseIf Not String.IsNullOrEmpty(m_FullName) And String.IsNullOrEmpty(value) Then
                m_FullName = value
                NotifyPropertyChanged("FullName")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_FullName) Then
                If Not value.Equals(m_FullName) Then
                    m_FullName = value
                    NotifyPropertyChanged("FullName")
                End If
            End If
        End Set
    End Property
    Public Property Ref_Kitchen_Status_CD() As String
        Get
            Return m_Ref_Kitchen_Status_CD
        End Get
        Set(ByVal value As String)
            ' Trace: with the field "A", assigning "a" reaches the third test. String.Equals is
            ' case-sensitive, so "a" is stored and the change is raised.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Kitchen_Status_CD) Then
                m_Ref_Kitchen_Status_CD = value
                NotifyPropertyChanged("Ref_Kitchen_Status_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Kitchen_Status_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Kitchen_Status_CD = value
                NotifyPropertyChanged("Ref_Kitchen_Status_CD")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Ref_Kitchen_Status_CD) Then
                If Not value.Equals(m_Ref_Kitchen_Status_CD) Then
                    m_Ref_Kitchen_Status_CD = value
                    NotifyPropertyChanged("Ref_Kitchen_Status_CD")
                End If
            End If
        End Set
    End Property
    Public Property Has_Kit_DTL_YN() As String
        Get
            Return m_Has_Kit_DTL_YN
        End Get
        Set(ByVal value As String)
            ' The flag is stored as given. The setter does not look at any kit collection to check
            ' that the two agree.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Has_Kit_DTL_YN) Then
                m_Has_Kit_DTL_YN = value
                NotifyPropertyChanged("Has_Kit_DTL_YN")
            ElseIf Not String.IsNullOrEmpty(m_Has_Kit_DTL_YN) And String.IsNullOrEmpty(value) Then
                m_Has_Kit_DTL_YN = value
                NotifyPropertyChanged("Has_Kit_DTL_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Has_Kit_DTL_YN) Then
                If Not value.Equals(m_Has_Kit_DTL_YN) Then
                    m_Has_Kit_DTL_YN = value
                    NotifyPropertyChanged("Has_Kit_DTL_YN")
                End If
            End If
        End Set
    End Property
    Public Property Has_Invoice_Item_Tags_YN() As String
        Get
            Return m_Has_Invoice_Item_Tags_YN
        End Get
        Set(ByVal value As String)
            ' Like Has_Kit_DTL_YN, this is a plain stored flag with no link to the tag data it
            ' names. Setting it changes nothing else.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Has_Invoice_Item_Tags_YN) Then
                m_Has_Invoice_Item_Tags_YN = value
                NotifyPropertyChanged("Has_Invoice_Item_Tags_YN")
            ElseIf Not String.IsNullOrEmpty(m_Has_Invoice_Item_Tags_YN) And String.IsNullOrEmpty(value) Then
                m_Has_Invoice_Item_Tags_YN = value
                NotifyPropertyChanged("Has_Invoice_Item_Tags_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Has_Invoice_Item_Tags_YN) Then
                If Not value.Equals(m_Has_Invoice_Item_Tags_YN) Then
                    m_Has_Invoice_Item_Tags_YN = value
                    NotifyPropertyChanged("Has_Invoice_Item_Tags_YN")
                End If
            End If
        End Set
    End Property
    Public Property Vendor_Case_Qty_NR() As Nullable(Of Decimal)
        Get
            If Not m_Vendor_Case_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return m_Vendor_Case_Qty_NR.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Any Decimal, including 0 and negatives, is stored without a range check.
            If value.HasValue And Not m_Vendor_Case_Qty_NR.HasValue Then
                m_Vendor_Case_Qty_NR = value
                NotifyPropertyChanged("Vendor_Case_Qty_NR")
            ElseIf m_Vendor_Case_Qty_NR.HasValue And Not value.HasValue Then
                m_Vendor_Case_Qty_NR = value
                NotifyPropertyChanged("Vendor_Case_Qty_NR")
            ElseIf value.HasValue AndAlso m_Vendor_Case_Qty_NR.HasValue Then
                If Not value.Equals(m_Vendor_Case_Qty_NR) Then
                    m_Vendor_Case_Qty_NR = value
                    NotifyPropertyChanged("Vendor_Case_Qty_NR")
                End If
            End If
        End Set
    End Property

    Public Property Warehouse_Case_Qty_NR() As Nullable(Of Decimal)
        Get
            If Not m_Warehouse_Case_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return m_Warehouse_Case_Qty_NR.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Kept separate from Vendor_Case_Qty_NR. Setting one neither copies into nor compares
            ' with the other.
            If value.HasValue And Not m_Warehouse_Case_Qty_NR.HasValue Then
                m_Warehouse_Case_Qty_NR = value
                NotifyPropertyChanged("Warehouse_Case_Qty_NR")
            ElseIf m_Warehouse_Case_Qty_NR.HasValue And Not value.HasValue Then
                m_Warehouse_Case_Qty_NR = value
                NotifyPropertyChanged("Warehouse_Case_Qty_NR")
            ElseIf value.HasValue AndAlso m_Warehouse_Case_Qty_NR.HasValue Then
                If Not value.Equals(m_Warehouse_Case_Qty_NR) Then
                    m_Warehouse_Case_Qty_NR = value
                    NotifyPropertyChanged("Warehouse_Case_Qty_NR")
                End If
            End If
        End Set
    End Property

    Public Property Tax_Provider_Amnt_NR() As Nullable(Of Decimal)
        Get
            If Not m_Tax_Provider_Amnt_NR.HasValue Then
                Return Nothing
            Else
                Return m_Tax_Provider_Amnt_NR.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Stored without rounding. A value such as 1.005 keeps all its decimal places through
            ' the setter, the DTO and the clone.
            If value.HasValue And Not m_Tax_Provider_Amnt_NR.HasValue Then
                m_Tax_Provider_Amnt_NR = value
                NotifyPropertyChanged("Tax_Provider_Amnt_NR")
            ElseIf m_Tax_Provider_Amnt_NR.HasValue And Not value.HasValue Then
                m_Tax_Provider_Amnt_NR = value
                NotifyPropertyChanged("Tax_Provider_Amnt_NR")
            ElseIf value.HasValue AndAlso m_Tax_Provider_Amnt_NR.HasValue Then
                If Not value.Equals(m_Tax_Provider_Amnt_NR) Then
                    m_Tax_Provider_Amnt_NR = value
                    NotifyPropertyChanged("Tax_Provider_Amnt_NR")
                End If
            End If
        End Set
    End Property

    Public Property Discontinued_YN() As String
        Get
            Return m_Discontinued_YN
        End Get
        Set(ByVal value As String)
            ' The flag is stored as given. The setter changes neither Activ_YN nor any other field
            ' when this becomes "Y".
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Discontinued_YN) Then
                m_Discontinued_YN = value
                NotifyPropertyChanged("Discontinued_YN")
            ElseIf Not String.IsNullOrEmpty(m_Discontinued_YN) And String.IsNullOrEmpty(value) Then
                m_Discontinued_YN = value
                NotifyPropertyChanged("Discontinued_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso Not String.IsNullOrEmpty(m_Discontinued_YN) Then
                If Not value.Equals(m_Discontinued_YN) Then
                    m_Discontinued_YN = value
                    NotifyPropertyChanged("Discontinued_YN")
                End If
            End If
        End Set
    End Property

    '*******************************************************************
    ' Original values from database...
    '*******************************************************************
    Public ReadOnly Property OriginalInvoice_Dtl_ID() As Nullable(Of Decimal)
        Get
            ' These reflect the last AcceptChanges, not the last BeginEdit. All are null before
            ' any AcceptChanges.
            Return m_OrgInvoice_Dtl_ID
        End Get
    End Property

    Public ReadOnly Property OriginalInvoice_ID() As Nullable(Of Decimal)
        Get
            ' Returns the field as it stood at the last AcceptChanges, with no getter logic in
            ' between. A null snapshot value comes back as Nothing.
            Return m_OrgInvoice_ID
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalOrder_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgOrder_Qty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalQty_NR() As Nullable(Of Decimal)
        Get
            ' Worked example: LoadDataFromDto with Qty_NR 4 sets both Qty_NR and OriginalQty_NR to
            ' 4. Setting Qty_NR to 6 then leaves this at 4, and a later CancelEdit does not change
            ' it either.
            Return m_OrgQty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalAmnt_NR() As Nullable(Of Decimal)
        Get
            ' The snapshot copies the field directly, so this keeps the same Decimal scale that
            ' Amnt_NR had at the last AcceptChanges.
            Return m_OrgAmnt_NR
        End Get
    End Property

    Public ReadOnly Property OriginalLocation_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgLocation_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            ' In Visual Basic, the = operator on strings treats Nothing and "" as equal, while
            ' String.Equals does not. Comparing this with Creat_BY can give different answers
            ' depending on which one is used.
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalStyle_TX() As String
        Get
            Return m_OrgStyle_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSize_TX() As String
        Get
            Return m_OrgSize_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSize() As String
        Get
            Return m_OrgSize
        End Get
    End Property

    Public ReadOnly Property OriginalUnit_Name_TX() As String
        Get
            Return m_OrgUnit_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalMfg_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgMfg_ID
        End Get
    End Property

    Public ReadOnly Property OriginalColor_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgColor_ID
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Custom_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgRef_Custom_ID
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalColor_Name_TX() As String
        Get
            Return m_OrgColor_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalItemNum() As String
        Get
            Return m_OrgItemNum
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Unit_CD() As Nullable(Of Decimal)
        Get
            Return m_OrgRef_Unit_CD
        End Get
    End Property
    Public ReadOnly Property OriginalCustomFieldTX() As String
        Get
            Return m_OrgCustomFieldTX
        End Get
    End Property

    Public ReadOnly Property OriginalLocation() As String
        Get
            Return m_OrgLocation
        End Get
    End Property

    Public ReadOnly Property OriginalTax_YN() As String
        Get
            Return m_OrgTax_YN
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Name_TX() As String
        Get
            Return m_OrgItem_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSerial_TX() As String
        Get
            Return m_OrgSerial_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCustom1_TX() As String
        Get
            Return m_OrgCustom1_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDiscountable_YN() As String
        Get
            Return m_OrgDiscountable_YN
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Link_ID() As String
        Get
            Return m_OrgWeb_Link_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTax1_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax1_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTax2_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax2_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTax3_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax3_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTax4_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax4_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTax5_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax5_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTax6_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTax6_ID
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Discount_ID() As Nullable(Of Decimal)
        Get
            ' In Visual Basic, = on two Nullable(Of Decimal) values gives Nothing when either side
            ' is null, and an If treats that as False. Comparing this with Ref_Discount_ID needs
            ' HasValue checks or Equals to detect a move from null to a value.
            Return m_OrgRef_Discount_ID
        End Get
    End Property

    Public ReadOnly Property OriginalNote_TX() As String
        Get
            Return m_OrgNote_TX
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Item_CD() As String
        Get
            Return m_OrgRef_Item_CD
        End Get
    End Property
    Public ReadOnly Property OriginalParent_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgParent_Item_ID
        End Get
    End Property

    Public ReadOnly Property OriginalExpanded_YN() As String
        Get
            Return m_OrgExpanded_YN
        End Get
    End Property

    Public ReadOnly Property OriginalQty_Before_Expansion_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgQty_Before_Expansion_NR
        End Get
    End Property

    Public ReadOnly Property OriginalItem_Tags_TX() As String
        Get
            Return m_OrgItem_Tags_TX
        End Get
    End Property

    Public ReadOnly Property OriginalProduction_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgProduction_DT
        End Get
    End Property

    Public ReadOnly Property OriginalOrder_By_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgOrder_By_NR
        End Get
    End Property

    Public ReadOnly Property OriginalDepreciation_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgDepreciation_DT
        End Get
    End Property

    Public ReadOnly Property OriginalStart_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgStart_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCust_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCust_ID
        End Get
    End Property

    Public ReadOnly Property OriginalInvoiceNo_TX() As String
        Get
            Return m_OrgInvoiceNo_TX
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Invoice_Sts_CD() As String
        Get
            Return m_OrgRef_Invoice_Sts_CD
        End Get
    End Property

    Public ReadOnly Property OriginalFullName() As String
        Get
            Return m_OrgFullName
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Kitchen_Status_CD() As String
        Get
            Return m_OrgRef_Kitchen_Status_CD
        End Get
    End Property

    Public ReadOnly Property OriginalHas_Kit_DTL_YN() As String
        Get
            Return m_OrgHas_Kit_DTL_YN
        End Get
    End Property

    Public ReadOnly Property OriginalHas_Invoice_Item_Tags_YN() As String
        Get
            Return m_OrgHas_Invoice_Item_Tags_YN
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_Case_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgVendor_Case_Qty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_Case_Qty_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgWarehouse_Case_Qty_NR
        End Get
    End Property

    Public ReadOnly Property OriginalTax_Provider_Amnt_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgTax_Provider_Amnt_NR
        End Get
    End Property

    Public ReadOnly Property OriginalDiscontinued_YN() As String
        Get
            ' Read-only. The Org fields behind these properties are written by AcceptChanges,
            ' which replaces all of them together.
            Return m_OrgDiscontinued_YN
        End Get
    End Property

    '*******************************************************************
    'Used when persisting this object to and from a dto.
    '*******************************************************************
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Null for a line whose id has not been assigned.
            Return Invoice_Dtl_ID
        End Get
    End Property
    ''' <summary>
    ''' Loads and accepts in one step, so the loaded values also become the original values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoInvoiceDtl)
        ' Passes True, so the DTO's values also become the Original values. Calling the
        ' two-argument overload with False loads without moving that snapshot.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Fields are loaded through the setters, so each follows the setter rules. For example, a null
    ''' or empty string in the DTO does not replace a field that is already null or empty.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoInvoiceDtl, ByVal Accept As Boolean)
        ' A null dto fails at dto.DtoGUID below, after StartDataLoad has run and before
        ' EndDataLoad is reached.
        StartDataLoad()
        ' Kept so that LoadDataInChildDtos, at the end of this method, can read the child arrays.
        m_Dto = dto
        ' DtoGUID is taken before any field setter runs. The line adopts the DTO's identity even
        ' when none of its stored values differ.
        DtoGUID = dto.DtoGUID
        ' IsDeleted is taken from the DTO before any field is loaded.
        IsDeleted = dto.IsDeleted
        ' Each field goes through its setter. Loading the same DTO twice raises nothing the second
        ' time, while loading over different values raises one change per differing field, all
        ' between StartDataLoad and EndDataLoad.
        Invoice_Dtl_ID = dto.Invoice_Dtl_ID
        Invoice_ID = dto.Invoice_ID
        Item_ID = dto.Item_ID
        Order_Qty_NR = dto.Order_Qty_NR
        ' Worked example: with Qty_NR at 2 and dto.Qty_NR Nothing, the setter's second test clears
        ' the field, so a DTO can empty a quantity.
        Qty_NR = dto.Qty_NR
        Amnt_NR = dto.Amnt_NR
        Location_ID = dto.Location_ID
        Creat_DT = dto.Creat_DT
        ' With Creat_BY "abc" and dto.Creat_BY "", the field becomes "". When the DTO clears a
        ' value, the stored form follows the DTO.
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Style_TX = dto.Style_TX
        Size_TX = dto.Size_TX
        Size = dto.Size
        Unit_Name_TX = dto.Unit_Name_TX
        Mfg_ID = dto.Mfg_ID
        Color_ID = dto.Color_ID
        Ref_Custom_ID = dto.Ref_Custom_ID
        Name_TX = dto.Name_TX
        Vendor_Name_TX = dto.Vendor_Name_TX
        Color_Name_TX = dto.Color_Name_TX
        ItemNum = dto.ItemNum
        Ref_Unit_CD = dto.Ref_Unit_CD
        CustomFieldTX = dto.CustomFieldTX
        Location = dto.Location
        Tax_YN = dto.Tax_YN
        Item_Name_TX = dto.Item_Name_TX
        Serial_TX = dto.Serial_TX
        Custom1_TX = dto.Custom1_TX
        Discountable_YN = dto.Discountable_YN
        Web_Link_ID = dto.Web_Link_ID
        Tax1_ID = dto.Tax1_ID
        Tax2_ID = dto.Tax2_ID
        Tax3_ID = dto.Tax3_ID
        Tax4_ID = dto.Tax4_ID
        Tax5_ID = dto.Tax5_ID
        Tax6_ID = dto.Tax6_ID
        Ref_Discount_ID = dto.Ref_Discount_ID
        ' With Note_TX Nothing and dto.Note_TX "", no test passes and the field stays Nothing. The
        ' loaded object can therefore differ in form from its DTO.
        Note_TX = dto.Note_TX
        Ref_Item_CD = dto.Ref_Item_CD
        Parent_Item_ID = dto.Parent_Item_ID
        Expanded_YN = dto.Expanded_YN
        Qty_Before_Expansion_NR = dto.Qty_Before_Expansion_NR
        Item_Tags_TX = dto.Item_Tags_TX
        Production_DT = dto.Production_DT
        Order_By_NR = dto.Order_By_NR
        Depreciation_DT = dto.Depreciation_DT
        Start_DT = dto.Start_DT
        Cust_ID = dto.Cust_ID
        InvoiceNo_TX = dto.InvoiceNo_TX
        Ref_Invoice_Sts_CD = dto.Ref_Invoice_Sts_CD
        FullName = dto.FullName
        Ref_Kitchen_Status_CD = dto.Ref_Kitchen_Status_CD
        Has_Kit_DTL_YN = dto.Has_Kit_DTL_YN
        Has_Invoice_Item_Tags_YN = dto.Has_Invoice_Item_Tags_YN
        Vendor_Case_Qty_NR = dto.Vendor_Case_Qty_NR
        Warehouse_Case_Qty_NR = dto.Warehouse_Case_Qty_NR
        Tax_Provider_Amnt_NR = dto.Tax_Provider_Amnt_NR
        Discontinued_YN = dto.Discontinued_YN

        ' EndDataLoad closes the bracket before AcceptChanges runs. The accept step and the child
        ' merge both happen outside the load bracket.
        EndDataLoad()
        ' With Accept False, the original-value snapshot keeps its previous contents.
        If Accept Then AcceptChanges()

        ' Children are merged last, from the DTO stored above, after the accept step.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a fresh DTO on every call and keeps it in m_Dto for GetChildDtos.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoInvoiceDtl
        ' Each call replaces m_Dto. A DTO returned by an earlier call is not the one GetChildDtos
        ' writes into this time, so a caller holding an older DTO keeps its older child arrays.
        m_Dto = New PosCommon.dtoInvoiceDtl
        m_Dto.DtoGUID = DtoGUID
        ' IsDeleted is copied independently of the inserted and changed flags below. A DTO can
        ' therefore carry IsDeleted together with either IsInserted or HasChanges.
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence, so a new line is not also flagged HasChanges.
        If IsInserted Then
            ' Only True is written to these two flags here. When neither IsInserted nor HasChanges
            ' holds, both are left as the new DTO has them.
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If

        ' Values are read through the properties, whose getters return the stored value or
        ' Nothing. The DTO receives exactly what the fields hold, including the Nothing-or-empty
        ' form of each text field.
        m_Dto.Invoice_Dtl_ID = Invoice_Dtl_ID
        m_Dto.Invoice_ID = Invoice_ID
        m_Dto.Item_ID = Item_ID
        m_Dto.Order_Qty_NR = Order_Qty_NR
        m_Dto.Qty_NR = Qty_NR
        m_Dto.Amnt_NR = Amnt_NR
        m_Dto.Location_ID = Location_ID
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Style_TX = Style_TX
        m_Dto.Size_TX = Size_TX
        m_Dto.Size = Size
        m_Dto.Unit_Name_TX = Unit_Name_TX
        m_Dto.Mfg_ID = Mfg_ID
        m_Dto.Color_ID = Color_ID
        m_Dto.Ref_Custom_ID = Ref_Custom_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Vendor_Name_TX = Vendor_Name_TX
        m_Dto.Color_Name_TX = Color_Name_TX
        m_Dto.ItemNum = ItemNum
        m_Dto.Ref_Unit_CD = Ref_Unit_CD
        m_Dto.CustomFieldTX = CustomFieldTX
        m_Dto.Location = Location
        m_Dto.Tax_YN = Tax_YN
        m_Dto.Item_Name_TX = Item_Name_TX
        m_Dto.Serial_TX = Serial_TX
        m_Dto.Custom1_TX = Custom1_TX
        m_Dto.Discountable_YN = Discountable_YN
        m_Dto.Web_Link_ID = Web_Link_ID
        m_Dto.Tax1_ID = Tax1_ID
        m_Dto.Tax2_ID = Tax2_ID
        m_Dto.Tax3_ID = Tax3_ID
        m_Dto.Tax4_ID = Tax4_ID
        m_Dto.Tax5_ID = Tax5_ID
        m_Dto.Tax6_ID = Tax6_ID
        m_Dto.Ref_Discount_ID = Ref_Discount_ID
        m_Dto.Note_TX = Note_TX
        m_Dto.Ref_Item_CD = Ref_Item_CD
        m_Dto.Parent_Item_ID = Parent_Item_ID
        m_Dto.Expanded_YN = Expanded_YN
        m_Dto.Qty_Before_Expansion_NR = Qty_Before_Expansion_NR
        m_Dto.Item_Tags_TX = Item_Tags_TX
        m_Dto.Production_DT = Production_DT
        m_Dto.Order_By_NR = Order_By_NR
        m_Dto.Depreciation_DT = Depreciation_DT
        m_Dto.Start_DT = Start_DT
        m_Dto.Cust_ID = Cust_ID
        m_Dto.InvoiceNo_TX = InvoiceNo_TX
        m_Dto.Ref_Invoice_Sts_CD = Ref_Invoice_Sts_CD
        m_Dto.FullName = FullName
        m_Dto.Ref_Kitchen_Status_CD = Ref_Kitchen_Status_CD
        m_Dto.Has_Kit_DTL_YN = Has_Kit_DTL_YN
        m_Dto.Has_Invoice_Item_Tags_YN = Has_Invoice_Item_Tags_YN
        m_Dto.Vendor_Case_Qty_NR = Vendor_Case_Qty_NR
        m_Dto.Warehouse_Case_Qty_NR = Warehouse_Case_Qty_NR
        m_Dto.Tax_Provider_Amnt_NR = Tax_Provider_Amnt_NR
        m_Dto.Discontinued_YN = Discontinued_YN

        ' Runs last and writes the child arrays into the DTO created above.
        GetChildDtos()

        ' Returns the instance now held in m_Dto. The caller and this line share one object until
        ' the next GetDto or LoadDataFromDto replaces the field.
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copy with a new DtoGUID and the same field values, set through the setters. Kits, tags, the
    ''' parent list, both snapshots and the in-memory properties are not copied; the parameterless
    ''' constructor leaves them at their defaults.
    ''' </summary>
    Public Function GetClone() As InvoiceDtl
        ' Built with the parameterless constructor, so the clone runs its own LoadNew and gets
        ' zeroed in-memory values before any field is copied into it.
        Dim clone As New InvoiceDtl
        clone.DtoGUID = Guid.NewGuid
        ' The id is copied as well, so the clone and its source share Invoice_Dtl_ID and PkId.
        clone.Invoice_Dtl_ID = Invoice_Dtl_ID
        ' Each copy goes through the clone's setters, so a change is raised on the clone for each
        ' field that moves to a new value. An empty source string does not overwrite what the
        ' clone already holds, so "" on the source can come out as Nothing on the clone.
        clone.Invoice_ID = Invoice_ID
        clone.Item_ID = Item_ID
        clone.Order_Qty_NR = Order_Qty_NR
        clone.Qty_NR = Qty_NR
        clone.Amnt_NR = Amnt_NR
        clone.Location_ID = Location_ID
        clone.Creat_DT = Creat_DT
        clone.Creat_BY = Creat_BY
        clone.Mod_DT = Mod_DT
        clone.Mod_BY = Mod_BY
        clone.Activ_YN = Activ_YN
        clone.Style_TX = Style_TX
        clone.Size_TX = Size_TX
        clone.Size = Size
        clone.Unit_Name_TX = Unit_Name_TX
        clone.Mfg_ID = Mfg_ID
        clone.Color_ID = Color_ID
        clone.Ref_Custom_ID = Ref_Custom_ID
        clone.Name_TX = Name_TX
        clone.Vendor_Name_TX = Vendor_Name_TX
        clone.Color_Name_TX = Color_Name_TX
        clone.ItemNum = ItemNum
        clone.Ref_Unit_CD = Ref_Unit_CD
        clone.CustomFieldTX = CustomFieldTX
        clone.Location = Location
        clone.Tax_YN = Tax_YN
        clone.Item_Name_TX = Item_Name_TX
        clone.Serial_TX = Serial_TX
        clone.Custom1_TX = Custom1_TX
        clone.Discountable_YN = Discountable_YN
        clone.Web_Link_ID = Web_Link_ID
        clone.Tax1_ID = Tax1_ID
        clone.Tax2_ID = Tax2_ID
        clone.Tax3_ID = Tax3_ID
        clone.Tax4_ID = Tax4_ID
        clone.Tax5_ID = Tax5_ID
        clone.Tax6_ID = Tax6_ID
        clone.Ref_Discount_ID = Ref_Discount_ID
        clone.Note_TX = Note_TX
        clone.Ref_Item_CD = Ref_Item_CD
        clone.Parent_Item_ID = Parent_Item_ID
        clone.Expanded_YN = Expanded_YN
        clone.Qty_Before_Expansion_NR = Qty_Before_Expansion_NR
        clone.Item_Tags_TX = Item_Tags_TX
        clone.Production_DT = Production_DT
        clone.Order_By_NR = Order_By_NR
        clone.Depreciation_DT = Depreciation_DT
        clone.Start_DT = Start_DT
        clone.Cust_ID = Cust_ID
        clone.InvoiceNo_TX = InvoiceNo_TX
        clone.Ref_Invoice_Sts_CD = Ref_Invoice_Sts_CD
        clone.FullName = FullName
        clone.Ref_Kitchen_Status_CD = Ref_Kitchen_Status_CD
        clone.Has_Kit_DTL_YN = Has_Kit_DTL_YN
        clone.Has_Invoice_Item_Tags_YN = Has_Invoice_Item_Tags_YN
        clone.Vendor_Case_Qty_NR = Vendor_Case_Qty_NR
        clone.Warehouse_Case_Qty_NR = Warehouse_Case_Qty_NR
        clone.Tax_Provider_Amnt_NR = Tax_Provider_Amnt_NR
        clone.Discontinued_YN = Discontinued_YN

        ' The clone is returned unattached. Its ParentList is not set and it is in no collection,
        ' so CancelEdit on it removes it from nowhere until a parent is assigned.
        Return clone
    End Function


#End Region

#End Region

End Class
