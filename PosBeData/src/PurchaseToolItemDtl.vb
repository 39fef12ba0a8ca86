' Holds one editable purchase-tool row: item, vendor, category, tax, quantity and price values,
' plus two child collections of warehouse and sale detail rows. Data comes in through
' LoadDataFromDto or the field-by-field constructor, and goes out through GetDto, which builds a
' new dtoPurchaseToolItemDtl and fills its child arrays with only the changed, inserted and
' deleted children. Each value is kept three times: the current field, an m_Old copy that
' BeginEdit takes and CancelEdit restores, and an m_Org copy that AcceptChanges takes and the
' Original properties return. Setters raise NotifyPropertyChanged only on a real change, and they
' treat Nothing and an empty string as the same value. m_Dto is shared state: LoadDataFromDto or
' GetDto must run before GetChildDtos or LoadDataInChildDtos, because those two read and write its
' arrays.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

''' <summary>
''' m_Editing, m_NewObject, IsInserted, HasChanges, IsDeleted, ChildCollections, StartDataLoad,
''' EndDataLoad and NotifyPropertyChanged are used here but not declared in this class, so they come
''' from the BaseBizDataObject chain.
''' </summary>
Public Class PurchaseToolItemDtl
    Inherits BaseBizDataObject

    'The first section contains member variables used internally by the class,
    'section includes all the public properties of the class in the public interface

#Region "Member Variables"

#Region "Child Collection Objects"
    ''' <summary>
    ''' Each constructor creates this collection once, passes it Me, and then registers it with
    ''' ChildCollections through LoadNew. GetChildDtos and LoadDataInChildDtos move its rows to and
    ''' from the PurchaseToolWarehouseDtls array of m_Dto.
    ''' </summary>
    Private m_PurchaseToolWarehouseDtls As PurchaseToolWarehouseDtlCollection
    ''' <summary>
    ''' Built, registered and exchanged with m_Dto exactly like the warehouse collection, but
    ''' through the PurchaseToolSalesDtls array of the DTO.
    ''' </summary>
    Private m_PurchaseToolSalesDtls As PurchaseToolSaleDtlCollection
    ''' <summary>
    ''' No constructor creates this collection and LoadNew does not register it, so it stays Nothing
    ''' until a caller assigns PurchaseOrder. No DTO method in this class reads or writes it.
    ''' </summary>
    Private m_PurchaseOrder As PurchaseOrderCollection
#End Region

    ''' <summary>
    ''' LoadDataFromDto copies this from the incoming DTO and GetDto writes it onto each DTO it
    ''' builds, so a row keeps the same GUID across a load and save round trip. GetClone does not
    ''' copy it.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The last DTO loaded or built. LoadDataFromDto stores the caller's object here and GetDto
    ''' replaces it with a new one. Until either has run it is Nothing, and GetChildDtos or
    ''' LoadDataInChildDtos would then fail with a null reference.
    ''' </summary>
    Private m_Dto As PosCommon.dtoPurchaseToolItemDtl

    ''' <summary>
    ''' Current values. The public setters and the DTO loader write them through the properties. The
    ''' constructor with arguments, AcceptChanges, BeginEdit and CancelEdit touch these fields
    ''' directly, so those paths raise no property notifications.
    ''' </summary>
    Private m_Item_ID As Decimal?

    Private m_Name_TX As String
    Private m_Desc_TX As String

    Private m_Category_ID As Decimal?
    Private m_Sub_Category_ID As Decimal?

    Private m_Style_TX As String
    Private m_Size_TX As String
    Private m_Ref_Unit_CD As Decimal?
    Private m_Color_ID As Decimal?

    Private m_Mfg_ID As Decimal?
    Private m_Ref_Item_CD As String
    Private m_Ref_Custom_ID As Decimal?
    Private m_Image_Url_TX As String
    Private m_Tax_YN As String
    Private m_Fract_YN As String
    Private m_Prompt_For_Price_YN As String
    Private m_POS_Discountable_YN As String
    Private m_Variable_Weight_YN As String
    Private m_Food_Stamps_YN As String
    Private m_Rain_Check_YN As String
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String

    Private m_Deposit_Item_ID As Decimal?

    Private m_Discontinued_YN As String

    Private m_Tax1_ID As Decimal?
    Private m_Tax2_ID As Decimal?
    Private m_Tax3_ID As Decimal?

    Private m_Part_ID As Decimal?
    Private m_VendorPartNo As String
    Private m_Vendor_ID As Decimal?
    Private m_Min_Qty_NR As Decimal?
    Private m_Order_Qty_NR As Decimal?
    Private m_Order_YN As String
    Private m_Order_Item_ID As Decimal?
    Private m_Vendor_Name_TX As String
    Private m_Custom_Name As String
    Private m_Dept As String
    Private m_Category_Name As String
    Private m_SubCategory_Name As String
    Private m_Item_Type_Name As String
    Private m_Mfg_Name_TX As String
    Private m_Color_Name_TX As String
    Private m_Unit_Name_TX As String
    Private m_ItemNum As String

    Private m_Reg_Price_NR As Decimal?
    Private m_Amnt_NR As Decimal?
    Private m_Cat_Cost_NR As Decimal?
    ''' <summary>
    ''' The m_Old fields are the BeginEdit snapshot. They are written only when an edit starts and
    ''' read only by CancelEdit; AcceptChanges does not touch them.
    ''' </summary>
    Private m_OldItem_ID As Decimal?
    Private m_OldName_TX As String
    Private m_OldDesc_TX As String
    Private m_OldCategory_ID As Decimal?
    Private m_OldSub_Category_ID As Decimal?
    Private m_OldStyle_TX As String
    Private m_OldSize_TX As String
    Private m_OldRef_Unit_CD As Decimal?
    Private m_OldColor_ID As Decimal?
    Private m_OldMfg_ID As Decimal?
    Private m_OldRef_Item_CD As String
    Private m_OldRef_Custom_ID As Decimal?
    Private m_OldImage_Url_TX As String
    Private m_OldTax_YN As String
    Private m_OldFract_YN As String
    Private m_OldPrompt_For_Price_YN As String
    Private m_OldPOS_Discountable_YN As String
    Private m_OldVariable_Weight_YN As String
    Private m_OldFood_Stamps_YN As String
    Private m_OldRain_Check_YN As String
    Private m_OldCreat_DT As Date?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Date?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldDeposit_Item_ID As Decimal?
    Private m_OldDiscontinued_YN As String
    Private m_OldTax1_ID As Decimal?
    Private m_OldTax2_ID As Decimal?
    Private m_OldTax3_ID As Decimal?
    Private m_OldPart_ID As Decimal?
    Private m_OldVendorPartNo As String
    Private m_OldVendor_ID As Decimal?
    Private m_OldMin_Qty_NR As Decimal?
    Private m_OldOrder_Qty_NR As Decimal?
    Private m_OldOrder_YN As String
    Private m_OldOrder_Item_ID As Decimal?
    Private m_OldVendor_Name_TX As String
    Private m_OldCustom_Name As String
    Private m_OldDept As String
    Private m_OldCategory_Name As String
    Private m_OldSubCategory_Name As String
    Private m_OldItem_Type_Name As String
    Private m_OldMfg_Name_TX As String
    Private m_OldColor_Name_TX As String
    Private m_OldUnit_Name_TX As String
    Private m_OldItemNum As String
    Private m_OldReg_Price_NR As Decimal?
    Private m_OldAmnt_NR As Decimal?
    Private m_OldCat_Cost_NR As Decimal?
    ''' <summary>
    ''' The m_Org fields are the accepted baseline. AcceptChanges copies every current field into
    ''' them and the Original read-only properties return them, so they are all Nothing until the
    ''' first AcceptChanges.
    ''' </summary>
    Private m_OrgItem_ID As Decimal?
    Private m_OrgName_TX As String
    Private m_OrgDesc_TX As String
    Private m_OrgCategory_ID As Decimal?
    Private m_OrgSub_Category_ID As Decimal?
    Private m_OrgStyle_TX As String
    Private m_OrgSize_TX As String
    Private m_OrgRef_Unit_CD As Decimal?
    Private m_OrgColor_ID As Decimal?
    Private m_OrgMfg_ID As Decimal?
    Private m_OrgRef_Item_CD As String
    Private m_OrgRef_Custom_ID As Decimal?
    Private m_OrgImage_Url_TX As String
    Private m_OrgTax_YN As String
    Private m_OrgFract_YN As String
    Private m_OrgPrompt_For_Price_YN As String
    Private m_OrgPOS_Discountable_YN As String
    Private m_OrgVariable_Weight_YN As String
    Private m_OrgFood_Stamps_YN As String
    Private m_OrgRain_Check_YN As String
    Private m_OrgCreat_DT As Date?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Date?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgDeposit_Item_ID As Decimal?
    Private m_OrgDiscontinued_YN As String
    Private m_OrgTax1_ID As Decimal?
    Private m_OrgTax2_ID As Decimal?
    Private m_OrgTax3_ID As Decimal?
    Private m_OrgPart_ID As Decimal?
    Private m_OrgVendorPartNo As String
    Private m_OrgVendor_ID As Decimal?
    Private m_OrgMin_Qty_NR As Decimal?
    Private m_OrgOrder_Qty_NR As Decimal?
    Private m_OrgOrder_YN As String
    Private m_OrgOrder_Item_ID As Decimal?
    Private m_OrgVendor_Name_TX As String
    Private m_OrgCustom_Name As String
    Private m_OrgDept As String
    Private m_OrgCategory_Name As String
    Private m_OrgSubCategory_Name As String
    Private m_OrgItem_Type_Name As String
    Private m_OrgMfg_Name_TX As String
    Private m_OrgColor_Name_TX As String
    Private m_OrgUnit_Name_TX As String
    Private m_OrgItemNum As String
    Private m_OrgReg_Price_NR As Decimal?
    Private m_OrgAmnt_NR As Decimal?
    Private m_OrgCat_Cost_NR As Decimal?

    ''' <summary>
    ''' The collection that holds this row, set through ParentList. CancelEdit removes a new row
    ''' from it; while it is Nothing that removal is skipped.
    ''' </summary>
    Friend m_ParentList As PurchaseToolItemDtlCollection

#End Region

#Region "Load Defaults Code"

    ''' <summary>
    ''' Writes "Y" through the Activ_YN property, so a notification is raised whenever the field
    ''' held anything else. Neither constructor calls this, so a row built by New keeps Activ_YN as
    ''' Nothing until something invokes it.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' Both child collections must exist before this runs. Each constructor creates them first and
    ''' then calls LoadNew; in the reverse order, Nothing would be passed to ChildCollections.Add.
    ''' </summary>
    Public Overrides Sub LoadNew()
        ' establish child relationships here
        ChildCollections.Add(m_PurchaseToolWarehouseDtls)
        ChildCollections.Add(m_PurchaseToolSalesDtls)
    End Sub

    ''' <summary>
    ''' Fills the child arrays of m_Dto for a save. Only rows with HasChanges or IsInserted set are
    ''' sent, followed by every row in DeletedItems; unchanged rows are left out. Example: four
    ''' warehouse rows (one edited, one new, two untouched) plus one deleted row give an array of
    ''' three DTOs: edited, new, then deleted. GetDto calls this right after it creates m_Dto.
    ''' </summary>
    Public Overrides Sub GetChildDtos()
        Dim WarehouseLst As New List(Of PosCommon.dtoPurchaseToolWarehouseDtl)
        ' Where filters before Select, so GetDto runs only on rows that are being sent. An empty
        ' collection, or one with no changes, still produces an empty array rather than Nothing.
        WarehouseLst.AddRange(PurchaseToolWarehouseDtls.Where(Function(d) d.HasChanges Or d.IsInserted).Select(Function(d) d.GetDto))
        ' Deleted rows come from DeletedItems, not from the filtered list above. They are appended
        ' after the live rows with no HasChanges test, so every pending deletion goes out.
        WarehouseLst.AddRange(PurchaseToolWarehouseDtls.DeletedItems.Select(Function(d) d.GetDto))
        ' ToArray always returns an array, possibly of length zero, so after this method the DTO
        ' never carries Nothing for the warehouse list.
        m_Dto.PurchaseToolWarehouseDtls = WarehouseLst.ToArray

        Dim SalesLst As New List(Of PosCommon.dtoPurchaseToolSaleDtl)
        ' Same rule as the warehouse rows: changed or inserted sales rows first, in collection
        ' order.
        SalesLst.AddRange(PurchaseToolSalesDtls.Where(Function(d) d.HasChanges Or d.IsInserted).Select(Function(d) d.GetDto))
        ' Every pending sales deletion is appended after the live rows, whatever its change flags.
        SalesLst.AddRange(PurchaseToolSalesDtls.DeletedItems.Select(Function(d) d.GetDto))
        ' As with the warehouse list, an empty array is written rather than Nothing when no sales
        ' rows qualify.
        m_Dto.PurchaseToolSalesDtls = SalesLst.ToArray

    End Sub

    ''' <summary>
    ''' Pushes the child arrays of m_Dto into the two collections through MergeDtos, warehouse first
    ''' and then sales. LoadDataFromDto calls this last, after m_Dto has been set to the DTO being
    ''' loaded, so the arrays read here belong to that DTO.
    ''' </summary>
    Public Overrides Sub LoadDataInChildDtos()
        ' A Nothing array is skipped and leaves the existing warehouse rows as they are. An empty
        ' array still reaches MergeDtos, which decides what an empty merge means.
        If Not m_Dto.PurchaseToolWarehouseDtls Is Nothing Then
            PurchaseToolWarehouseDtls.MergeDtos(m_Dto.PurchaseToolWarehouseDtls)
        End If

        ' The sales array is checked independently, so a DTO can carry one list and not the other.
        If Not m_Dto.PurchaseToolSalesDtls Is Nothing Then
            PurchaseToolSalesDtls.MergeDtos(m_Dto.PurchaseToolSalesDtls)
        End If
    End Sub

    ''' <summary>
    ''' Assigning a new collection here does not re-register it. ChildCollections still holds the
    ''' instance that LoadNew added, while GetChildDtos and LoadDataInChildDtos use whatever this
    ''' property returns.
    ''' </summary>
    Public Property PurchaseToolWarehouseDtls() As PurchaseToolWarehouseDtlCollection
        Get
            Return m_PurchaseToolWarehouseDtls
        End Get
        Set(value As PurchaseToolWarehouseDtlCollection)
            m_PurchaseToolWarehouseDtls = value
        End Set
    End Property

    ''' <summary>
    ''' Same as PurchaseToolWarehouseDtls: an assigned replacement is used by the DTO methods but is
    ''' not the instance held in ChildCollections.
    ''' </summary>
    Public Property PurchaseToolSalesDtls() As PurchaseToolSaleDtlCollection
        Get
            Return m_PurchaseToolSalesDtls
        End Get
        Set(value As PurchaseToolSaleDtlCollection)
            m_PurchaseToolSalesDtls = value
        End Set
    End Property

    ''' <summary>
    ''' A plain holder for the purchase order collection. No change notification is raised, and
    ''' nothing else in this class reads it.
    ''' </summary>
    Public Property PurchaseOrder As PurchaseOrderCollection
        Get
            Return m_PurchaseOrder
        End Get
        Set(value As PurchaseOrderCollection)
            m_PurchaseOrder = value
        End Set
    End Property

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Creates empty child collections owned by this row and registers them through LoadNew. Every
    ''' data field, including Activ_YN, stays Nothing. GetClone uses this constructor, so a clone
    ''' starts from the same empty state.
    ''' </summary>
    Public Sub New()

        ' Setting objects used as properties to nothing so they are not nothing
        ' Properties defined in this manner should be read only and not have a set
        ' or you are going to implement other logic to replace these instances, they
        ' should be initialized once and not replaced
        m_PurchaseToolWarehouseDtls = New PurchaseToolWarehouseDtlCollection(Me)
        ' The sales collection must also exist before LoadNew runs on the next line.
        m_PurchaseToolSalesDtls = New PurchaseToolSaleDtlCollection(Me)
        Me.LoadNew()

    End Sub

    ''' <summary>
    ''' Builds a row from individual values given in the same order as the DTO fields. It creates
    ''' and registers the child collections exactly as the parameterless constructor does, then
    ''' assigns every field directly.
    ''' </summary>
    Public Sub New( _
            ByVal nItem_ID As Decimal?, _
             ByVal nName_TX As String, _
             ByVal nDesc_TX As String, _
             ByVal nCategory_ID As Decimal?, _
             ByVal nSub_Category_ID As Decimal?, _
             ByVal nStyle_TX As String, _
             ByVal nSize_TX As String, _
             ByVal nRef_Unit_CD As Decimal?, _
             ByVal nColor_ID As Decimal?, _
             ByVal nMfg_ID As Decimal?, _
             ByVal nRef_Item_CD As String, _
             ByVal nRef_Custom_ID As Decimal?, _
             ByVal nImage_Url_TX As String, _
             ByVal nTax_YN As String, _
             ByVal nFract_YN As String, _
             ByVal nPrompt_For_Price_YN As String, _
             ByVal nPOS_Discountable_YN As String, _
             ByVal nVariable_Weight_YN As String, _
             ByVal nFood_Stamps_YN As String, _
             ByVal nRain_Check_YN As String, _
             ByVal nCreat_DT As Date?, _
             ByVal nCreat_BY As String, _
             ByVal nMod_DT As Date?, _
             ByVal nMod_BY As String, _
             ByVal nActiv_YN As String, _
             ByVal nDeposit_Item_ID As Decimal?, _
             ByVal nDiscontinued_YN As String, _
             ByVal nTax1_ID As Decimal?, _
             ByVal nTax2_ID As Decimal?, _
             ByVal nTax3_ID As Decimal?, _
             ByVal nPart_ID As Decimal?, _
             ByVal nVendorPartNo As String, _
             ByVal nVendor_ID As Decimal?, _
             ByVal nMin_Qty_NR As Decimal?, _
             ByVal nOrder_Qty_NR As Decimal?, _
             ByVal nOrder_YN As String, _
             ByVal nOrder_Item_ID As Decimal?, _
             ByVal nVendor_Name_TX As String, _
             ByVal nCustom_Name As String, _
             ByVal nDept As String, _
             ByVal nCategory_Name As String, _
             ByVal nSubCategory_Name As String, _
             ByVal nItem_Type_Name As String, _
             ByVal nMfg_Name_TX As String, _
             ByVal nColor_Name_TX As String, _
             ByVal nUnit_Name_TX As String, _
             ByVal nItemNum As String, _
             ByVal nReg_Price_NR As Decimal?, _
             ByVal nAmnt_NR As Decimal?, _
             ByVal nCat_Cost_NR As Decimal?)

        ' Setting objects used as properties to nothing so they are not nothing
        ' Properties defined in this manner should be read only and not have a set
        ' or you are going to implement other logic to replace these instances, they
        ' should be initialized once and not replaced
        m_PurchaseToolWarehouseDtls = New PurchaseToolWarehouseDtlCollection(Me)
        ' Collections are created before any field is set, and LoadNew runs before the values
        ' arrive, so ChildCollections is complete regardless of the arguments.
        m_PurchaseToolSalesDtls = New PurchaseToolSaleDtlCollection(Me)
        Me.LoadNew()

        ' These direct field writes skip the setters. No notification is raised, and the setters'
        ' empty-versus-Nothing rule does not apply: an empty string passed in is stored as empty.
        ' The Original values stay Nothing until AcceptChanges.
        m_Item_ID = nItem_ID
        m_Name_TX = nName_TX
        m_Desc_TX = nDesc_TX
        m_Category_ID = nCategory_ID
        m_Sub_Category_ID = nSub_Category_ID
        m_Style_TX = nStyle_TX
        m_Size_TX = nSize_TX
        m_Ref_Unit_CD = nRef_Unit_CD
        m_Color_ID = nColor_ID
        m_Mfg_ID = nMfg_ID
        m_Ref_Item_CD = nRef_Item_CD
        m_Ref_Custom_ID = nRef_Custom_ID
        m_Image_Url_TX = nImage_Url_TX
        m_Tax_YN = nTax_YN
        m_Fract_YN = nFract_YN
        m_Prompt_For_Price_YN = nPrompt_For_Price_YN
        m_POS_Discountable_YN = nPOS_Discountable_YN
        m_Variable_Weight_YN = nVariable_Weight_YN
        m_Food_Stamps_YN = nFood_Stamps_YN
        m_Rain_Check_YN = nRain_Check_YN
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN

        m_Deposit_Item_ID = nDeposit_Item_ID

        m_Discontinued_YN = nDiscontinued_YN

        m_Tax1_ID = nTax1_ID
        m_Tax2_ID = nTax2_ID
        m_Tax3_ID = nTax3_ID

        m_Part_ID = nPart_ID
        m_VendorPartNo = nVendorPartNo
        m_Vendor_ID = nVendor_ID
        m_Min_Qty_NR = nMin_Qty_NR
        m_Order_Qty_NR = nOrder_Qty_NR
        m_Order_YN = nOrder_YN
        m_Order_Item_ID = nOrder_Item_ID
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Custom_Name = nCustom_Name
        m_Dept = nDept
        m_Category_Name = nCategory_Name
        m_SubCategory_Name = nSubCategory_Name
        m_Item_Type_Name = nItem_Type_Name
        m_Mfg_Name_TX = nMfg_Name_TX
        m_Color_Name_TX = nColor_Name_TX
        m_Unit_Name_TX = nUnit_Name_TX
        m_ItemNum = nItemNum
        m_Reg_Price_NR = nReg_Price_NR
        m_Amnt_NR = nAmnt_NR
        m_Cat_Cost_NR = nCat_Cost_NR

    End Sub

#End Region


    ''' <summary>
    ''' Only CancelEdit reads the backing field within this class. Setting it to Nothing stops a
    ''' cancelled new row from removing itself from any list.
    ''' </summary>
    Public Property ParentList As PurchaseToolItemDtlCollection
        Get
            Return m_ParentList
        End Get
        Set(value As PurchaseToolItemDtlCollection)
            m_ParentList = value
        End Set
    End Property


    ''' <summary>
    ''' Makes the current values the new baseline by copying each field into its m_Org twin, then
    ''' lets the base class finish. Example: Reg_Price_NR is loaded as 4.99, accepted, then edited
    ''' to 5.49; OriginalReg_Price_NR still returns 4.99 until the next AcceptChanges, after which
    ''' both read 5.49.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgItem_ID = m_Item_ID
        m_OrgName_TX = m_Name_TX
        m_OrgDesc_TX = m_Desc_TX
        m_OrgCategory_ID = m_Category_ID
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_OrgStyle_TX = m_Style_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgColor_ID = m_Color_ID
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgRef_Item_CD = m_Ref_Item_CD
        m_OrgRef_Custom_ID = m_Ref_Custom_ID
        m_OrgImage_Url_TX = m_Image_Url_TX
        m_OrgTax_YN = m_Tax_YN
        m_OrgFract_YN = m_Fract_YN
        m_OrgPrompt_For_Price_YN = m_Prompt_For_Price_YN
        m_OrgPOS_Discountable_YN = m_POS_Discountable_YN
        m_OrgVariable_Weight_YN = m_Variable_Weight_YN
        m_OrgFood_Stamps_YN = m_Food_Stamps_YN
        m_OrgRain_Check_YN = m_Rain_Check_YN
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgDeposit_Item_ID = m_Deposit_Item_ID
        m_OrgDiscontinued_YN = m_Discontinued_YN
        m_OrgTax1_ID = m_Tax1_ID
        m_OrgTax2_ID = m_Tax2_ID
        m_OrgTax3_ID = m_Tax3_ID
        m_OrgPart_ID = m_Part_ID
        m_OrgVendorPartNo = m_VendorPartNo
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgMin_Qty_NR = m_Min_Qty_NR
        m_OrgOrder_Qty_NR = m_Order_Qty_NR
        m_OrgOrder_YN = m_Order_YN
        m_OrgOrder_Item_ID = m_Order_Item_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgCustom_Name = m_Custom_Name
        m_OrgDept = m_Dept
        m_OrgCategory_Name = m_Category_Name
        m_OrgSubCategory_Name = m_SubCategory_Name
        m_OrgItem_Type_Name = m_Item_Type_Name
        m_OrgMfg_Name_TX = m_Mfg_Name_TX
        m_OrgColor_Name_TX = m_Color_Name_TX
        m_OrgUnit_Name_TX = m_Unit_Name_TX
        m_OrgItemNum = m_ItemNum
        m_OrgReg_Price_NR = m_Reg_Price_NR
        m_OrgAmnt_NR = m_Amnt_NR
        m_OrgCat_Cost_NR = m_Cat_Cost_NR

        ' Runs after every m_Org copy, so the base class works with a baseline that is already
        ' updated. The child collections are not touched by the lines above.
        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Starts an edit by copying each current field into its m_Old twin, but only when no edit is
    ''' open, so nested calls keep the first snapshot. Example: BeginEdit, set Name_TX to A,
    ''' BeginEdit again, set it to B, then CancelEdit; Name_TX returns to its value from before A.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            ' saves a copy of each property, this will be reloaded to cancel changes
            m_OldItem_ID = m_Item_ID
            m_OldName_TX = m_Name_TX
            m_OldDesc_TX = m_Desc_TX
            m_OldCategory_ID = m_Category_ID
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_OldStyle_TX = m_Style_TX
            m_OldSize_TX = m_Size_TX
            m_OldRef_Unit_CD = m_Ref_Unit_CD
            m_OldColor_ID = m_Color_ID
            m_OldMfg_ID = m_Mfg_ID
            m_OldRef_Item_CD = m_Ref_Item_CD
            m_OldRef_Custom_ID = m_Ref_Custom_ID
            m_OldImage_Url_TX = m_Image_Url_TX
            m_OldTax_YN = m_Tax_YN
            m_OldFract_YN = m_Fract_YN
            m_OldPrompt_For_Price_YN = m_Prompt_For_Price_YN
            m_OldPOS_Discountable_YN = m_POS_Discountable_YN
            m_OldVariable_Weight_YN = m_Variable_Weight_YN
            m_OldFood_Stamps_YN = m_Food_Stamps_YN
            m_OldRain_Check_YN = m_Rain_Check_YN
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldDeposit_Item_ID = m_Deposit_Item_ID
            m_OldDiscontinued_YN = m_Discontinued_YN
            m_OldTax1_ID = m_Tax1_ID
            m_OldTax2_ID = m_Tax2_ID
            m_OldTax3_ID = m_Tax3_ID
            m_OldPart_ID = m_Part_ID
            m_OldVendorPartNo = m_VendorPartNo
            m_OldVendor_ID = m_Vendor_ID
            m_OldMin_Qty_NR = m_Min_Qty_NR
            m_OldOrder_Qty_NR = m_Order_Qty_NR
            m_OldOrder_YN = m_Order_YN
            m_OldOrder_Item_ID = m_Order_Item_ID
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldCustom_Name = m_Custom_Name
            m_OldDept = m_Dept
            m_OldCategory_Name = m_Category_Name
            m_OldSubCategory_Name = m_SubCategory_Name
            m_OldItem_Type_Name = m_Item_Type_Name
            m_OldMfg_Name_TX = m_Mfg_Name_TX
            m_OldColor_Name_TX = m_Color_Name_TX
            m_OldUnit_Name_TX = m_Unit_Name_TX
            m_OldItemNum = m_ItemNum
            m_OldReg_Price_NR = m_Reg_Price_NR
            m_OldAmnt_NR = m_Amnt_NR
            m_OldCat_Cost_NR = m_Cat_Cost_NR
        End If
        ' Set whether or not a snapshot was taken, so repeated calls simply leave the flag true.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Ends an edit by restoring the m_Old snapshot and clearing m_Editing. The restore writes
    ''' fields directly, so no property notifications are raised for the reverted values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' The restore happens only if BeginEdit opened an edit. Otherwise the m_Old fields may be
        ' Nothing or out of date, and the whole block is skipped.
        If m_Editing Then
            ' need to repopulate member variables from copies
            ' NOTE: avoid the temptation to optimize this code
            ' as it is necessary to do it this way for 
            ' compatibility with .NET rules and to cancel an
            ' update correctly
            m_Item_ID = m_OldItem_ID
            m_Name_TX = m_OldName_TX
            m_Desc_TX = m_OldDesc_TX
            m_Category_ID = m_OldCategory_ID
            m_Sub_Category_ID = m_OldSub_Category_ID
            m_Style_TX = m_OldStyle_TX
            m_Size_TX = m_OldSize_TX
            m_Ref_Unit_CD = m_OldRef_Unit_CD
            m_Color_ID = m_OldColor_ID
            m_Mfg_ID = m_OldMfg_ID
            m_Ref_Item_CD = m_OldRef_Item_CD
            m_Ref_Custom_ID = m_OldRef_Custom_ID
            m_Image_Url_TX = m_OldImage_Url_TX
            m_Tax_YN = m_OldTax_YN
            m_Fract_YN = m_OldFract_YN
            m_Prompt_For_Price_YN = m_OldPrompt_For_Price_YN
            m_POS_Discountable_YN = m_OldPOS_Discountable_YN
            m_Variable_Weight_YN = m_OldVariable_Weight_YN
            m_Food_Stamps_YN = m_OldFood_Stamps_YN
            m_Rain_Check_YN = m_OldRain_Check_YN
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Deposit_Item_ID = m_OldDeposit_Item_ID
            m_Discontinued_YN = m_OldDiscontinued_YN
            m_Tax1_ID = m_OldTax1_ID
            m_Tax2_ID = m_OldTax2_ID
            m_Tax3_ID = m_OldTax3_ID
            m_Part_ID = m_OldPart_ID
            m_VendorPartNo = m_OldVendorPartNo
            m_Vendor_ID = m_OldVendor_ID
            m_Min_Qty_NR = m_OldMin_Qty_NR
            m_Order_Qty_NR = m_OldOrder_Qty_NR
            m_Order_YN = m_OldOrder_YN
            m_Order_Item_ID = m_OldOrder_Item_ID
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Custom_Name = m_OldCustom_Name
            m_Dept = m_OldDept
            m_Category_Name = m_OldCategory_Name
            m_SubCategory_Name = m_OldSubCategory_Name
            m_Item_Type_Name = m_OldItem_Type_Name
            m_Mfg_Name_TX = m_OldMfg_Name_TX
            m_Color_Name_TX = m_OldColor_Name_TX
            m_Unit_Name_TX = m_OldUnit_Name_TX
            m_ItemNum = m_OldItemNum
            m_Reg_Price_NR = m_OldReg_Price_NR
            m_Amnt_NR = m_OldAmnt_NR
            m_Cat_Cost_NR = m_OldCat_Cost_NR
        End If

        ' This check runs even when no edit was open, so calling CancelEdit on a new row that has
        ' a ParentList removes it from that list regardless of m_Editing. VB's And evaluates both
        ' operands; each is a simple field test here.
        If m_NewObject And Not m_ParentList Is Nothing Then
            ' this is a new object added to a collection
            ' we should remove it from the collection if a cancel occurs
            m_ParentList.Remove(Me)
        End If
        ' Cleared last, after any removal, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

#Region "Public Properties"

    ''' <summary>
    ''' A plain property with no equality check or change notification, unlike the data properties
    ''' that follow.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The Decimal? getter returns Nothing when the field is empty and the same value otherwise, so
    ''' it matches reading the field. The setter raises a notification only on a real change:
    ''' Nothing to 5, 5 to Nothing, or 5 to 6. Nothing to Nothing, and 5 to 5, do nothing.
    ''' </summary>
    Public Property Item_ID() As Decimal?
        Get
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Item_ID.Value, Decimal?)
            End If
        End Get
        Set(value As Decimal?)

            ' The three branches cover set, clear and change; when both sides are empty the setter
            ' falls through without effect. And does not short-circuit, but HasValue is safe on an
            ' empty Nullable, so evaluating every operand never fails.
            If value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not value.HasValue Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf value.HasValue And m_Item_ID.HasValue Then
                ' Nullable Equals compares the Decimal values, so 5 and 5.00 count as equal.
                ' Setting 5.00 over 5 neither stores the new scale nor notifies.
                If Not value.Equals(m_Item_ID) Then
                    m_Item_ID = value
                    NotifyPropertyChanged("Item_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' String properties treat Nothing and empty as one state. Setting "" over Nothing, or Nothing
    ''' over "", matches no branch, so the field keeps what it had and nothing is raised. Setting ""
    ''' over "Box" stores "" and notifies.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Name_TX) Then
                ' Reached only when both sides are non-empty, so value.Equals never runs on
                ' Nothing. String.Equals is ordinal and case-sensitive, so "box" over "Box" counts
                ' as a change and raises the notification.
                If Not value.Equals(m_Name_TX) Then
                    m_Name_TX = value
                    NotifyPropertyChanged("Name_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Same Nothing-equals-empty rule as Name_TX. Depending on which path wrote the field, a blank
    ''' description can read back as either Nothing or "", so callers testing for blank should check
    ''' both.
    ''' </summary>
    Public Property Desc_TX() As String
        Get
            Return m_Desc_TX
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Desc_TX) Then
                m_Desc_TX = value
                NotifyPropertyChanged("Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_Desc_TX) And String.IsNullOrEmpty(value) Then
                m_Desc_TX = value
                NotifyPropertyChanged("Desc_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Desc_TX) Then
                If Not value.Equals(m_Desc_TX) Then
                    m_Desc_TX = value
                    NotifyPropertyChanged("Desc_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Same three-branch setter as Item_ID. The literal passed to NotifyPropertyChanged must match
    ''' the property name exactly; if the property is renamed without updating the string, the
    ''' notification goes out under the old name.
    ''' </summary>
    Public Property Category_ID() As Decimal?
        Get
            If Not m_Category_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Category_ID.Value, Decimal?)
            End If
        End Get
        Set(value As Decimal?)

            If value.HasValue And Not m_Category_ID.HasValue Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf m_Category_ID.HasValue And Not value.HasValue Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf value.HasValue And m_Category_ID.HasValue Then
                If Not value.Equals(m_Category_ID) Then
                    m_Category_ID = value
                    NotifyPropertyChanged("Category_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Stored separately from Category_ID. Nothing in this class checks that the two agree, or
    ''' clears one when the other changes.
    ''' </summary>
    Public Property Sub_Category_ID() As Decimal?
        Get
            If Not m_Sub_Category_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Sub_Category_ID.Value, Decimal?)
            End If
        End Get
        Set(value As Decimal?)

            If value.HasValue And Not m_Sub_Category_ID.HasValue Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf m_Sub_Category_ID.HasValue And Not value.HasValue Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf value.HasValue And m_Sub_Category_ID.HasValue Then
                If Not value.Equals(m_Sub_Category_ID) Then
                    m_Sub_Category_ID = value
                    NotifyPropertyChanged("Sub_Category_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Returns the field as stored, which may be Nothing or "" depending on whether the constructor
    ''' with arguments or a setter wrote it.
    ''' </summary>
    Public Property Style_TX() As String
        Get
            Return m_Style_TX
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Style_TX) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(value) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Style_TX) Then
                If Not value.Equals(m_Style_TX) Then
                    m_Style_TX = value
                    NotifyPropertyChanged("Style_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Free text with no length or format check here; the setter's blank and case rules match
    ''' Name_TX.
    ''' </summary>
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Size_TX) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(value) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Size_TX) Then
                If Not value.Equals(m_Size_TX) Then
                    m_Size_TX = value
                    NotifyPropertyChanged("Size_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Kept alongside Unit_Name_TX. Setting one does not update the other, and GetDto sends both
    ''' exactly as they are.
    ''' </summary>
    Public Property Ref_Unit_CD() As Decimal?
        Get
            If Not m_Ref_Unit_CD.HasValue Then
                Return Nothing
            Else
                Return CType(m_Ref_Unit_CD.Value, Decimal?)
            End If
        End Get
        Set(value As Decimal?)

            If value.HasValue And Not m_Ref_Unit_CD.HasValue Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf m_Ref_Unit_CD.HasValue And Not value.HasValue Then
                m_Ref_Unit_CD = value
                NotifyPropertyChanged("Ref_Unit_CD")
            ElseIf value.HasValue And m_Ref_Unit_CD.HasValue Then
                If Not value.Equals(m_Ref_Unit_CD) Then
                    m_Ref_Unit_CD = value
                    NotifyPropertyChanged("Ref_Unit_CD")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Independent of Color_Name_TX, which is a separate string property. Changing the ID leaves
    ''' the name untouched.
    ''' </summary>
    Public Property Color_ID() As Decimal?
        Get
            If Not m_Color_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Color_ID.Value, Decimal?)
            End If
        End Get
        Set(value As Decimal?)

            If value.HasValue And Not m_Color_ID.HasValue Then
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            ElseIf m_Color_ID.HasValue And Not value.HasValue Then
                m_Color_ID = value
                NotifyPropertyChanged("Color_ID")
            ElseIf value.HasValue And m_Color_ID.HasValue Then
                If Not value.Equals(m_Color_ID) Then
                    m_Color_ID = value
                    NotifyPropertyChanged("Color_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Independent of Mfg_Name_TX. No lookup in this class fills the name from the ID or the ID
    ''' from the name.
    ''' </summary>
    Public Property Mfg_ID() As Decimal?
        Get
            If Not m_Mfg_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Mfg_ID.Value, Decimal?)
            End If
        End Get
        Set(value As Decimal?)

            If value.HasValue And Not m_Mfg_ID.HasValue Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf m_Mfg_ID.HasValue And Not value.HasValue Then
                m_Mfg_ID = value
                NotifyPropertyChanged("Mfg_ID")
            ElseIf value.HasValue And m_Mfg_ID.HasValue Then
                If Not value.Equals(m_Mfg_ID) Then
                    m_Mfg_ID = value
                    NotifyPropertyChanged("Mfg_ID")
                End If
            End If

        End Set
    End Property

    Public Property Ref_Item_CD() As String
        Get
            Return m_Ref_Item_CD
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Item_CD) Then
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Item_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Item_CD = value
                NotifyPropertyChanged("Ref_Item_CD")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Ref_Item_CD) Then
                If Not value.Equals(m_Ref_Item_CD) Then
                    m_Ref_Item_CD = value
                    NotifyPropertyChanged("Ref_Item_CD")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Stored separately from Custom_Name. The two are copied to and from the DTO independently.
    ''' </summary>
    Public Property Ref_Custom_ID() As Decimal?
        Get
            If Not m_Ref_Custom_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Ref_Custom_ID.Value, Decimal?)
            End If
        End Get
        Set(value As Decimal?)

            If value.HasValue And Not m_Ref_Custom_ID.HasValue Then
                m_Ref_Custom_ID = value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf m_Ref_Custom_ID.HasValue And Not value.HasValue Then
                m_Ref_Custom_ID = value
                NotifyPropertyChanged("Ref_Custom_ID")
            ElseIf value.HasValue And m_Ref_Custom_ID.HasValue Then
                If Not value.Equals(m_Ref_Custom_ID) Then
                    m_Ref_Custom_ID = value
                    NotifyPropertyChanged("Ref_Custom_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Kept as a plain string. No URL format check is made here, and blank values follow the
    ''' Nothing-equals-empty rule.
    ''' </summary>
    Public Property Image_Url_TX() As String
        Get
            Return m_Image_Url_TX
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Image_Url_TX) Then
                m_Image_Url_TX = value
                NotifyPropertyChanged("Image_Url_TX")
            ElseIf Not String.IsNullOrEmpty(m_Image_Url_TX) And String.IsNullOrEmpty(value) Then
                m_Image_Url_TX = value
                NotifyPropertyChanged("Image_Url_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Image_Url_TX) Then
                If Not value.Equals(m_Image_Url_TX) Then
                    m_Image_Url_TX = value
                    NotifyPropertyChanged("Image_Url_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' The _YN properties accept any string. The only value this class itself writes into one is
    ''' "Y", through LoadDefaults into Activ_YN. Comparison is case-sensitive, so "y" over "Y"
    ''' counts as a change.
    ''' </summary>
    Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Tax_YN) Then
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(m_Tax_YN) And String.IsNullOrEmpty(value) Then
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Tax_YN) Then
                If Not value.Equals(m_Tax_YN) Then
                    m_Tax_YN = value
                    NotifyPropertyChanged("Tax_YN")
                End If
            End If

        End Set
    End Property

    Public Property Fract_YN() As String
        Get
            Return m_Fract_YN
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Fract_YN) Then
                m_Fract_YN = value
                NotifyPropertyChanged("Fract_YN")
            ElseIf Not String.IsNullOrEmpty(m_Fract_YN) And String.IsNullOrEmpty(value) Then
                m_Fract_YN = value
                NotifyPropertyChanged("Fract_YN")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Fract_YN) Then
                If Not value.Equals(m_Fract_YN) Then
                    m_Fract_YN = value
                    NotifyPropertyChanged("Fract_YN")
                End If
            End If

        End Set
    End Property

    Public Property Prompt_For_Price_YN() As String
        Get
            Return m_Prompt_For_Price_YN
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Prompt_For_Price_YN) Then
                m_Prompt_For_Price_YN = value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) And String.IsNullOrEmpty(value) Then
                m_Prompt_For_Price_YN = value
                NotifyPropertyChanged("Prompt_For_Price_YN")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Prompt_For_Price_YN) Then
                If Not value.Equals(m_Prompt_For_Price_YN) Then
                    m_Prompt_For_Price_YN = value
                    NotifyPropertyChanged("Prompt_For_Price_YN")
                End If
            End If

        End Set
    End Property

    Public Property POS_Discountable_YN() As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_POS_Discountable_YN) Then
                m_POS_Discountable_YN = value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf Not String.IsNullOrEmpty(m_POS_Discountable_YN) And String.IsNullOrEmpty(value) Then
                m_POS_Discountable_YN = value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_POS_Discountable_YN) Then
                If Not value.Equals(m_POS_Discountable_YN) Then
                    m_POS_Discountable_YN = value
                    NotifyPropertyChanged("POS_Discountable_YN")
                End If
            End If

        End Set
    End Property

    Public Property Variable_Weight_YN() As String
        Get
            Return m_Variable_Weight_YN
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Variable_Weight_YN) Then
                m_Variable_Weight_YN = value
                NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf Not String.IsNullOrEmpty(m_Variable_Weight_YN) And String.IsNullOrEmpty(value) Then
                m_Variable_Weight_YN = value
                NotifyPropertyChanged("Variable_Weight_YN")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Variable_Weight_YN) Then
                If Not value.Equals(m_Variable_Weight_YN) Then
                    m_Variable_Weight_YN = value
                    NotifyPropertyChanged("Variable_Weight_YN")
                End If
            End If

        End Set
    End Property

    Public Property Food_Stamps_YN() As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Food_Stamps_YN) Then
                m_Food_Stamps_YN = value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf Not String.IsNullOrEmpty(m_Food_Stamps_YN) And String.IsNullOrEmpty(value) Then
                m_Food_Stamps_YN = value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Food_Stamps_YN) Then
                If Not value.Equals(m_Food_Stamps_YN) Then
                    m_Food_Stamps_YN = value
                    NotifyPropertyChanged("Food_Stamps_YN")
                End If
            End If

        End Set
    End Property

    Public Property Rain_Check_YN() As String
        Get
            Return m_Rain_Check_YN
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Rain_Check_YN) Then
                m_Rain_Check_YN = value
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf Not String.IsNullOrEmpty(m_Rain_Check_YN) And String.IsNullOrEmpty(value) Then
                m_Rain_Check_YN = value
                NotifyPropertyChanged("Rain_Check_YN")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Rain_Check_YN) Then
                If Not value.Equals(m_Rain_Check_YN) Then
                    m_Rain_Check_YN = value
                    NotifyPropertyChanged("Rain_Check_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Nullable Equals on Date compares ticks, so two times that differ by any fraction of a second
    ''' count as a change and raise the notification. The Kind of the DateTime is not part of the
    ''' comparison.
    ''' </summary>
    Public Property Creat_DT() As Date?
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return CType(m_Creat_DT.Value, Date?)
            End If
        End Get
        Set(value As Date?)

            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not value.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue And m_Creat_DT.HasValue Then
                If Not value.Equals(m_Creat_DT) Then
                    m_Creat_DT = value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Free text. As with the other strings, writing "" over Nothing leaves the field Nothing.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Creat_BY) Then
                If Not value.Equals(m_Creat_BY) Then
                    m_Creat_BY = value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Same tick-level comparison as Creat_DT. Nothing in this class sets Mod_DT or Mod_BY
    ''' automatically when other values change.
    ''' </summary>
    Public Property Mod_DT() As Date?
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return CType(m_Mod_DT.Value, Date?)
            End If
        End Get
        Set(value As Date?)

            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue And m_Mod_DT.HasValue Then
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
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Mod_BY) Then
                If Not value.Equals(m_Mod_BY) Then
                    m_Mod_BY = value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults writes "Y" through this setter. On a fresh row the field is Nothing, so the
    ''' first branch stores the value and notifies.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Activ_YN) Then
                If Not value.Equals(m_Activ_YN) Then
                    m_Activ_YN = value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' A nullable ID with the same set, clear and change rules as Item_ID. No check here ties it to
    ''' any other row.
    ''' </summary>
    Public Property Deposit_Item_ID() As Decimal?
        Get
            If Not m_Deposit_Item_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Deposit_Item_ID.Value, Decimal?)
            End If
        End Get
        Set(value As Decimal?)

            If value.HasValue And Not m_Deposit_Item_ID.HasValue Then
                m_Deposit_Item_ID = value
                NotifyPropertyChanged("Deposit_Item_ID")
            ElseIf m_Deposit_Item_ID.HasValue And Not value.HasValue Then
                m_Deposit_Item_ID = value
                NotifyPropertyChanged("Deposit_Item_ID")
            ElseIf value.HasValue And m_Deposit_Item_ID.HasValue Then
                If Not value.Equals(m_Deposit_Item_ID) Then
                    m_Deposit_Item_ID = value
                    NotifyPropertyChanged("Deposit_Item_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Accepts any string, with the same case-sensitive comparison as the other _YN flags.
    ''' </summary>
    Public Property Discontinued_YN() As String
        Get
            Return m_Discontinued_YN
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Discontinued_YN) Then
                m_Discontinued_YN = value
                NotifyPropertyChanged("Discontinued_YN")
            ElseIf Not String.IsNullOrEmpty(m_Discontinued_YN) And String.IsNullOrEmpty(value) Then
                m_Discontinued_YN = value
                NotifyPropertyChanged("Discontinued_YN")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Discontinued_YN) Then
                If Not value.Equals(m_Discontinued_YN) Then
                    m_Discontinued_YN = value
                    NotifyPropertyChanged("Discontinued_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' The three tax IDs are independent slots. Tax3_ID can hold a value while Tax1_ID is Nothing,
    ''' and nothing here reorders them.
    ''' </summary>
    Public Property Tax1_ID() As Decimal?
        Get
            If Not m_Tax1_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Tax1_ID.Value, Decimal?)
            End If
        End Get
        Set(value As Decimal?)

            If value.HasValue And Not m_Tax1_ID.HasValue Then
                m_Tax1_ID = value
                NotifyPropertyChanged("Tax1_ID")
            ElseIf m_Tax1_ID.HasValue And Not value.HasValue Then
                m_Tax1_ID = value
                NotifyPropertyChanged("Tax1_ID")
            ElseIf value.HasValue And m_Tax1_ID.HasValue Then
                If Not value.Equals(m_Tax1_ID) Then
                    m_Tax1_ID = value
                    NotifyPropertyChanged("Tax1_ID")
                End If
            End If

        End Set
    End Property

    Public Property Tax2_ID() As Decimal?
        Get
            If Not m_Tax2_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Tax2_ID.Value, Decimal?)
            End If
        End Get
        Set(value As Decimal?)

            If value.HasValue And Not m_Tax2_ID.HasValue Then
                m_Tax2_ID = value
                NotifyPropertyChanged("Tax2_ID")
            ElseIf m_Tax2_ID.HasValue And Not value.HasValue Then
                m_Tax2_ID = value
                NotifyPropertyChanged("Tax2_ID")
            ElseIf value.HasValue And m_Tax2_ID.HasValue Then
                If Not value.Equals(m_Tax2_ID) Then
                    m_Tax2_ID = value
                    NotifyPropertyChanged("Tax2_ID")
                End If
            End If

        End Set
    End Property

    Public Property Tax3_ID() As Decimal?
        Get
            If Not m_Tax3_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Tax3_ID.Value, Decimal?)
            End If
        End Get
        Set(value As Decimal?)

            If value.HasValue And Not m_Tax3_ID.HasValue Then
                m_Tax3_ID = value
                NotifyPropertyChanged("Tax3_ID")
            ElseIf m_Tax3_ID.HasValue And Not value.HasValue Then
                m_Tax3_ID = value
                NotifyPropertyChanged("Tax3_ID")
            ElseIf value.HasValue And m_Tax3_ID.HasValue Then
                If Not value.Equals(m_Tax3_ID) Then
                    m_Tax3_ID = value
                    NotifyPropertyChanged("Tax3_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' This is also the value PkId returns, so changing Part_ID changes the key the base class sees
    ''' for this row.
    ''' </summary>
    Public Property Part_ID() As Decimal?
        Get
            If Not m_Part_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Part_ID.Value, Decimal?)
            End If
        End Get
        Set(value As Decimal?)

            If value.HasValue And Not m_Part_ID.HasValue Then
                m_Part_ID = value
                NotifyPropertyChanged("Part_ID")
            ElseIf m_Part_ID.HasValue And Not value.HasValue Then
                m_Part_ID = value
                NotifyPropertyChanged("Part_ID")
            ElseIf value.HasValue And m_Part_ID.HasValue Then
                If Not value.Equals(m_Part_ID) Then
                    m_Part_ID = value
                    NotifyPropertyChanged("Part_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' String comparison is ordinal, so a vendor part number that differs only in case, such as
    ''' "ab-1" and "AB-1", counts as a change.
    ''' </summary>
    Public Property VendorPartNo() As String
        Get
            Return m_VendorPartNo
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_VendorPartNo) Then
                m_VendorPartNo = value
                NotifyPropertyChanged("VendorPartNo")
            ElseIf Not String.IsNullOrEmpty(m_VendorPartNo) And String.IsNullOrEmpty(value) Then
                m_VendorPartNo = value
                NotifyPropertyChanged("VendorPartNo")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_VendorPartNo) Then
                If Not value.Equals(m_VendorPartNo) Then
                    m_VendorPartNo = value
                    NotifyPropertyChanged("VendorPartNo")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Stored separately from Vendor_Name_TX. Changing the ID does not refresh the name.
    ''' </summary>
    Public Property Vendor_ID() As Decimal?
        Get
            If Not m_Vendor_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Vendor_ID.Value, Decimal?)
            End If
        End Get
        Set(value As Decimal?)

            If value.HasValue And Not m_Vendor_ID.HasValue Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf m_Vendor_ID.HasValue And Not value.HasValue Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf value.HasValue And m_Vendor_ID.HasValue Then
                If Not value.Equals(m_Vendor_ID) Then
                    m_Vendor_ID = value
                    NotifyPropertyChanged("Vendor_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' No range check: negatives, zero and any Decimal are accepted. Changing it does not touch
    ''' Order_Qty_NR or Order_YN.
    ''' </summary>
    Public Property Min_Qty_NR() As Decimal?
        Get
            If Not m_Min_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return CType(m_Min_Qty_NR.Value, Decimal?)
            End If
        End Get
        Set(value As Decimal?)

            If value.HasValue And Not m_Min_Qty_NR.HasValue Then
                m_Min_Qty_NR = value
                NotifyPropertyChanged("Min_Qty_NR")
            ElseIf m_Min_Qty_NR.HasValue And Not value.HasValue Then
                m_Min_Qty_NR = value
                NotifyPropertyChanged("Min_Qty_NR")
            ElseIf value.HasValue And m_Min_Qty_NR.HasValue Then
                If Not value.Equals(m_Min_Qty_NR) Then
                    m_Min_Qty_NR = value
                    NotifyPropertyChanged("Min_Qty_NR")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Also unchecked and independent. Nothing in this class derives it from Min_Qty_NR.
    ''' </summary>
    Public Property Order_Qty_NR() As Decimal?
        Get
            If Not m_Order_Qty_NR.HasValue Then
                Return Nothing
            Else
                Return CType(m_Order_Qty_NR.Value, Decimal?)
            End If
        End Get
        Set(value As Decimal?)

            If value.HasValue And Not m_Order_Qty_NR.HasValue Then
                m_Order_Qty_NR = value
                NotifyPropertyChanged("Order_Qty_NR")
            ElseIf m_Order_Qty_NR.HasValue And Not value.HasValue Then
                m_Order_Qty_NR = value
                NotifyPropertyChanged("Order_Qty_NR")
            ElseIf value.HasValue And m_Order_Qty_NR.HasValue Then
                If Not value.Equals(m_Order_Qty_NR) Then
                    m_Order_Qty_NR = value
                    NotifyPropertyChanged("Order_Qty_NR")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Set on its own. This class never derives Order_YN from Order_Qty_NR or Order_Item_ID, or the
    ''' reverse.
    ''' </summary>
    Public Property Order_YN() As String
        Get
            Return m_Order_YN
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Order_YN) Then
                m_Order_YN = value
                NotifyPropertyChanged("Order_YN")
            ElseIf Not String.IsNullOrEmpty(m_Order_YN) And String.IsNullOrEmpty(value) Then
                m_Order_YN = value
                NotifyPropertyChanged("Order_YN")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Order_YN) Then
                If Not value.Equals(m_Order_YN) Then
                    m_Order_YN = value
                    NotifyPropertyChanged("Order_YN")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Same nullable rules as Item_ID. Clearing it to Nothing from a value raises the notification.
    ''' </summary>
    Public Property Order_Item_ID() As Decimal?
        Get
            If Not m_Order_Item_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Order_Item_ID.Value, Decimal?)
            End If
        End Get
        Set(value As Decimal?)

            If value.HasValue And Not m_Order_Item_ID.HasValue Then
                m_Order_Item_ID = value
                NotifyPropertyChanged("Order_Item_ID")
            ElseIf m_Order_Item_ID.HasValue And Not value.HasValue Then
                m_Order_Item_ID = value
                NotifyPropertyChanged("Order_Item_ID")
            ElseIf value.HasValue And m_Order_Item_ID.HasValue Then
                If Not value.Equals(m_Order_Item_ID) Then
                    m_Order_Item_ID = value
                    NotifyPropertyChanged("Order_Item_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' A display name with no link to Vendor_ID; the DTO carries both as loaded.
    ''' </summary>
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                If Not value.Equals(m_Vendor_Name_TX) Then
                    m_Vendor_Name_TX = value
                    NotifyPropertyChanged("Vendor_Name_TX")
                End If
            End If

        End Set
    End Property

    Public Property Custom_Name() As String
        Get
            Return m_Custom_Name
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Custom_Name) Then
                m_Custom_Name = value
                NotifyPropertyChanged("Custom_Name")
            ElseIf Not String.IsNullOrEmpty(m_Custom_Name) And String.IsNullOrEmpty(value) Then
                m_Custom_Name = value
                NotifyPropertyChanged("Custom_Name")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Custom_Name) Then
                If Not value.Equals(m_Custom_Name) Then
                    m_Custom_Name = value
                    NotifyPropertyChanged("Custom_Name")
                End If
            End If

        End Set
    End Property

    Public Property Dept() As String
        Get
            Return m_Dept
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Dept) Then
                m_Dept = value
                NotifyPropertyChanged("Dept")
            ElseIf Not String.IsNullOrEmpty(m_Dept) And String.IsNullOrEmpty(value) Then
                m_Dept = value
                NotifyPropertyChanged("Dept")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Dept) Then
                If Not value.Equals(m_Dept) Then
                    m_Dept = value
                    NotifyPropertyChanged("Dept")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Independent of Category_ID, and the same applies to SubCategory_Name and Sub_Category_ID.
    ''' </summary>
    Public Property Category_Name() As String
        Get
            Return m_Category_Name
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Category_Name) Then
                m_Category_Name = value
                NotifyPropertyChanged("Category_Name")
            ElseIf Not String.IsNullOrEmpty(m_Category_Name) And String.IsNullOrEmpty(value) Then
                m_Category_Name = value
                NotifyPropertyChanged("Category_Name")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Category_Name) Then
                If Not value.Equals(m_Category_Name) Then
                    m_Category_Name = value
                    NotifyPropertyChanged("Category_Name")
                End If
            End If

        End Set
    End Property

    Public Property SubCategory_Name() As String
        Get
            Return m_SubCategory_Name
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_SubCategory_Name) Then
                m_SubCategory_Name = value
                NotifyPropertyChanged("SubCategory_Name")
            ElseIf Not String.IsNullOrEmpty(m_SubCategory_Name) And String.IsNullOrEmpty(value) Then
                m_SubCategory_Name = value
                NotifyPropertyChanged("SubCategory_Name")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_SubCategory_Name) Then
                If Not value.Equals(m_SubCategory_Name) Then
                    m_SubCategory_Name = value
                    NotifyPropertyChanged("SubCategory_Name")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' A text value only; no item-type ID exists in this class for it to match.
    ''' </summary>
    Public Property Item_Type_Name() As String
        Get
            Return m_Item_Type_Name
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Item_Type_Name) Then
                m_Item_Type_Name = value
                NotifyPropertyChanged("Item_Type_Name")
            ElseIf Not String.IsNullOrEmpty(m_Item_Type_Name) And String.IsNullOrEmpty(value) Then
                m_Item_Type_Name = value
                NotifyPropertyChanged("Item_Type_Name")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Item_Type_Name) Then
                If Not value.Equals(m_Item_Type_Name) Then
                    m_Item_Type_Name = value
                    NotifyPropertyChanged("Item_Type_Name")
                End If
            End If

        End Set
    End Property

    Public Property Mfg_Name_TX() As String
        Get
            Return m_Mfg_Name_TX
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mfg_Name_TX) Then
                m_Mfg_Name_TX = value
                NotifyPropertyChanged("Mfg_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Mfg_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Mfg_Name_TX = value
                NotifyPropertyChanged("Mfg_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Mfg_Name_TX) Then
                If Not value.Equals(m_Mfg_Name_TX) Then
                    m_Mfg_Name_TX = value
                    NotifyPropertyChanged("Mfg_Name_TX")
                End If
            End If

        End Set
    End Property

    Public Property Color_Name_TX() As String
        Get
            Return m_Color_Name_TX
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Color_Name_TX) Then
                m_Color_Name_TX = value
                NotifyPropertyChanged("Color_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Color_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Color_Name_TX = value
                NotifyPropertyChanged("Color_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Color_Name_TX) Then
                If Not value.Equals(m_Color_Name_TX) Then
                    m_Color_Name_TX = value
                    NotifyPropertyChanged("Color_Name_TX")
                End If
            End If

        End Set
    End Property

    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Unit_Name_TX) Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Unit_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Unit_Name_TX = value
                NotifyPropertyChanged("Unit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Unit_Name_TX) Then
                If Not value.Equals(m_Unit_Name_TX) Then
                    m_Unit_Name_TX = value
                    NotifyPropertyChanged("Unit_Name_TX")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' A string, separate from the Decimal Item_ID. Nothing here keeps the two in step.
    ''' </summary>
    Public Property ItemNum() As String
        Get
            Return m_ItemNum
        End Get
        Set(value As String)

            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_ItemNum) Then
                m_ItemNum = value
                NotifyPropertyChanged("ItemNum")
            ElseIf Not String.IsNullOrEmpty(m_ItemNum) And String.IsNullOrEmpty(value) Then
                m_ItemNum = value
                NotifyPropertyChanged("ItemNum")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_ItemNum) Then
                If Not value.Equals(m_ItemNum) Then
                    m_ItemNum = value
                    NotifyPropertyChanged("ItemNum")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Decimal equality ignores trailing zeros. Setting 4.90 over 4.9 is not a change, so the field
    ''' keeps 4.9 and GetDto sends 4.9.
    ''' </summary>
    Public Property Reg_Price_NR() As Decimal?
        Get
            If Not m_Reg_Price_NR.HasValue Then
                Return Nothing
            Else
                Return CType(m_Reg_Price_NR.Value, Decimal?)
            End If
        End Get
        Set(value As Decimal?)

            If value.HasValue And Not m_Reg_Price_NR.HasValue Then
                m_Reg_Price_NR = value
                NotifyPropertyChanged("Reg_Price_NR")
            ElseIf m_Reg_Price_NR.HasValue And Not value.HasValue Then
                m_Reg_Price_NR = value
                NotifyPropertyChanged("Reg_Price_NR")
            ElseIf value.HasValue And m_Reg_Price_NR.HasValue Then
                If Not value.Equals(m_Reg_Price_NR) Then
                    m_Reg_Price_NR = value
                    NotifyPropertyChanged("Reg_Price_NR")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Stored as given. No calculation in this class links it to Reg_Price_NR, Cat_Cost_NR or the
    ''' quantities.
    ''' </summary>
    Public Property Amnt_NR() As Decimal?
        Get
            If Not m_Amnt_NR.HasValue Then
                Return Nothing
            Else
                Return CType(m_Amnt_NR.Value, Decimal?)
            End If
        End Get
        Set(value As Decimal?)

            If value.HasValue And Not m_Amnt_NR.HasValue Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf m_Amnt_NR.HasValue And Not value.HasValue Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf value.HasValue And m_Amnt_NR.HasValue Then
                If Not value.Equals(m_Amnt_NR) Then
                    m_Amnt_NR = value
                    NotifyPropertyChanged("Amnt_NR")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Same nullable rules as Reg_Price_NR, and also not derived from any other value here.
    ''' </summary>
    Public Property Cat_Cost_NR() As Decimal?
        Get
            If Not m_Cat_Cost_NR.HasValue Then
                Return Nothing
            Else
                Return CType(m_Cat_Cost_NR.Value, Decimal?)
            End If
        End Get
        Set(value As Decimal?)

            If value.HasValue And Not m_Cat_Cost_NR.HasValue Then
                m_Cat_Cost_NR = value
                NotifyPropertyChanged("Cat_Cost_NR")
            ElseIf m_Cat_Cost_NR.HasValue And Not value.HasValue Then
                m_Cat_Cost_NR = value
                NotifyPropertyChanged("Cat_Cost_NR")
            ElseIf value.HasValue And m_Cat_Cost_NR.HasValue Then
                If Not value.Equals(m_Cat_Cost_NR) Then
                    m_Cat_Cost_NR = value
                    NotifyPropertyChanged("Cat_Cost_NR")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' The Original properties are read-only views of the m_Org fields that AcceptChanges writes.
    ''' They are Nothing until the first accept, and BeginEdit and CancelEdit do not change them.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID() As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDesc_TX() As String
        Get
            Return m_OrgDesc_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCategory_ID() As Decimal?
        Get
            Return m_OrgCategory_ID
        End Get
    End Property
    Public ReadOnly Property OriginalSub_Category_ID() As Decimal?
        Get
            Return m_OrgSub_Category_ID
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
    Public ReadOnly Property OriginalRef_Unit_CD() As Decimal?
        Get
            Return m_OrgRef_Unit_CD
        End Get
    End Property
    Public ReadOnly Property OriginalColor_ID() As Decimal?
        Get
            Return m_OrgColor_ID
        End Get
    End Property
    Public ReadOnly Property OriginalMfg_ID() As Decimal?
        Get
            Return m_OrgMfg_ID
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Item_CD() As String
        Get
            Return m_OrgRef_Item_CD
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Custom_ID() As Decimal?
        Get
            Return m_OrgRef_Custom_ID
        End Get
    End Property
    Public ReadOnly Property OriginalImage_Url_TX() As String
        Get
            Return m_OrgImage_Url_TX
        End Get
    End Property
    Public ReadOnly Property OriginalTax_YN() As String
        Get
            Return m_OrgTax_YN
        End Get
    End Property
    Public ReadOnly Property OriginalFract_YN() As String
        Get
            Return m_OrgFract_YN
        End Get
    End Property
    Public ReadOnly Property OriginalPrompt_For_Price_YN() As String
        Get
            Return m_OrgPrompt_For_Price_YN
        End Get
    End Property
    Public ReadOnly Property OriginalPOS_Discountable_YN() As String
        Get
            Return m_OrgPOS_Discountable_YN
        End Get
    End Property
    Public ReadOnly Property OriginalVariable_Weight_YN() As String
        Get
            Return m_OrgVariable_Weight_YN
        End Get
    End Property
    Public ReadOnly Property OriginalFood_Stamps_YN() As String
        Get
            Return m_OrgFood_Stamps_YN
        End Get
    End Property
    Public ReadOnly Property OriginalRain_Check_YN() As String
        Get
            Return m_OrgRain_Check_YN
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As Date?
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
    Public ReadOnly Property OriginalDeposit_Item_ID() As Decimal?
        Get
            Return m_OrgDeposit_Item_ID
        End Get
    End Property
    Public ReadOnly Property OriginalDiscontinued_YN() As String
        Get
            Return m_OrgDiscontinued_YN
        End Get
    End Property
    Public ReadOnly Property OriginalTax1_ID() As Decimal?
        Get
            Return m_OrgTax1_ID
        End Get
    End Property
    Public ReadOnly Property OriginalTax2_ID() As Decimal?
        Get
            Return m_OrgTax2_ID
        End Get
    End Property
    Public ReadOnly Property OriginalTax3_ID() As Decimal?
        Get
            Return m_OrgTax3_ID
        End Get
    End Property
    Public ReadOnly Property OriginalPart_ID() As Decimal?
        Get
            Return m_OrgPart_ID
        End Get
    End Property
    Public ReadOnly Property OriginalVendorPartNo() As String
        Get
            Return m_OrgVendorPartNo
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_ID() As Decimal?
        Get
            Return m_OrgVendor_ID
        End Get
    End Property
    Public ReadOnly Property OriginalMin_Qty_NR() As Decimal?
        Get
            Return m_OrgMin_Qty_NR
        End Get
    End Property
    Public ReadOnly Property OriginalOrder_Qty_NR() As Decimal?
        Get
            Return m_OrgOrder_Qty_NR
        End Get
    End Property
    Public ReadOnly Property OriginalOrder_YN() As String
        Get
            Return m_OrgOrder_YN
        End Get
    End Property
    Public ReadOnly Property OriginalOrder_Item_ID() As Decimal?
        Get
            Return m_OrgOrder_Item_ID
        End Get
    End Property
    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get
            Return m_OrgVendor_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCustom_Name() As String
        Get
            Return m_OrgCustom_Name
        End Get
    End Property
    Public ReadOnly Property OriginalDept() As String
        Get
            Return m_OrgDept
        End Get
    End Property
    Public ReadOnly Property OriginalCategory_Name() As String
        Get
            Return m_OrgCategory_Name
        End Get
    End Property
    Public ReadOnly Property OriginalSubCategory_Name() As String
        Get
            Return m_OrgSubCategory_Name
        End Get
    End Property
    Public ReadOnly Property OriginalItem_Type_Name() As String
        Get
            Return m_OrgItem_Type_Name
        End Get
    End Property
    Public ReadOnly Property OriginalMfg_Name_TX() As String
        Get
            Return m_OrgMfg_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalColor_Name_TX() As String
        Get
            Return m_OrgColor_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalUnit_Name_TX() As String
        Get
            Return m_OrgUnit_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalItemNum() As String
        Get
            Return m_OrgItemNum
        End Get
    End Property
    Public ReadOnly Property OriginalReg_Price_NR() As Decimal?
        Get
            Return m_OrgReg_Price_NR
        End Get
    End Property
    Public ReadOnly Property OriginalAmnt_NR() As Decimal?
        Get
            Return m_OrgAmnt_NR
        End Get
    End Property
    Public ReadOnly Property OriginalCat_Cost_NR() As Decimal?
        Get
            Return m_OrgCat_Cost_NR
        End Get
    End Property
#End Region

#Region "DTO Members"

    ''' <summary>
    ''' Reports Part_ID as the key, not Item_ID, boxed as Object. When Part_ID has no value, the
    ''' boxed key is Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Part_ID
        End Get
    End Property

    ''' <summary>
    ''' An overload that loads and then accepts, so the loaded values become the Original baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoPurchaseToolItemDtl)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Copies a DTO into this row through the property setters, between StartDataLoad and
    ''' EndDataLoad, so each real change goes through NotifyPropertyChanged. With Accept True the
    ''' loaded values become the baseline. With False the Original values keep their earlier state,
    ''' so comparing each value with its Original shows what the load changed.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoPurchaseToolItemDtl, Accept As Boolean)
        Me.StartDataLoad()
        ' Stored first, so that LoadDataInChildDtos at the end reads this DTO's child arrays.
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is taken from the DTO; IsInserted and HasChanges are not, so their state after
        ' the load depends on the base class.
        Me.IsDeleted = dto.IsDeleted
        ' Because the setters are used, a DTO value of "" over a field that is Nothing leaves
        ' Nothing, and 1.50 over 1.5 leaves 1.5. A Nothing in the DTO does clear a non-empty
        ' field.
        Item_ID = dto.Item_ID
        Name_TX = dto.Name_TX
        Desc_TX = dto.Desc_TX
        Category_ID = dto.Category_ID
        Sub_Category_ID = dto.Sub_Category_ID
        Style_TX = dto.Style_TX
        Size_TX = dto.Size_TX
        Ref_Unit_CD = dto.Ref_Unit_CD
        Color_ID = dto.Color_ID
        Mfg_ID = dto.Mfg_ID
        Ref_Item_CD = dto.Ref_Item_CD
        Ref_Custom_ID = dto.Ref_Custom_ID
        Image_Url_TX = dto.Image_Url_TX
        Tax_YN = dto.Tax_YN
        Fract_YN = dto.Fract_YN
        Prompt_For_Price_YN = dto.Prompt_For_Price_YN
        POS_Discountable_YN = dto.POS_Discountable_YN
        Variable_Weight_YN = dto.Variable_Weight_YN
        Food_Stamps_YN = dto.Food_Stamps_YN
        Rain_Check_YN = dto.Rain_Check_YN
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Deposit_Item_ID = dto.Deposit_Item_ID
        Discontinued_YN = dto.Discontinued_YN
        Tax1_ID = dto.Tax1_ID
        Tax2_ID = dto.Tax2_ID
        Tax3_ID = dto.Tax3_ID
        ' Part_ID is loaded like any other value, and from here on PkId reports the DTO's Part_ID.
        Part_ID = dto.Part_ID
        Me.VendorPartNo = dto.VendorPartNo
        Vendor_ID = dto.Vendor_ID
        Min_Qty_NR = dto.Min_Qty_NR
        Order_Qty_NR = dto.Order_Qty_NR
        Order_YN = dto.Order_YN
        Order_Item_ID = dto.Order_Item_ID
        Vendor_Name_TX = dto.Vendor_Name_TX
        Custom_Name = dto.Custom_Name
        Me.Dept = dto.Dept
        Category_Name = dto.Category_Name
        SubCategory_Name = dto.SubCategory_Name
        Item_Type_Name = dto.Item_Type_Name
        Mfg_Name_TX = dto.Mfg_Name_TX
        Color_Name_TX = dto.Color_Name_TX
        Unit_Name_TX = dto.Unit_Name_TX
        ItemNum = dto.ItemNum
        Reg_Price_NR = dto.Reg_Price_NR
        Amnt_NR = dto.Amnt_NR
        Cat_Cost_NR = dto.Cat_Cost_NR
        ' Closes the load bracket before AcceptChanges, so accepting does not happen inside the
        ' load.
        Me.EndDataLoad()
        ' Accepting comes before the children are merged, so only the scalar values are covered by
        ' this baseline copy.
        If Accept Then AcceptChanges()
        ' load child collection dtos.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new DTO on every call and makes it the shared m_Dto. IsInserted takes priority over
    ''' HasChanges: an inserted row is flagged IsInserted only, even if it has also changed. A row
    ''' with neither flag leaves both at the new DTO's defaults.
    ''' </summary>
    Public Function GetDto() As dtoPurchaseToolItemDtl
        m_Dto = New dtoPurchaseToolItemDtl
        m_Dto.DtoGUID = Me.DtoGUID
        ' IsDeleted is copied whatever the other flags say, so a deleted row still carries its
        ' values and flags to the receiver.
        m_Dto.IsDeleted = Me.IsDeleted
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        ' Values are read through the getters, which return the fields unchanged, so empty strings
        ' and Nothing go out as stored.
        m_Dto.Item_ID = Item_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Desc_TX = Desc_TX
        m_Dto.Category_ID = Category_ID
        m_Dto.Sub_Category_ID = Sub_Category_ID
        m_Dto.Style_TX = Style_TX
        m_Dto.Size_TX = Size_TX
        m_Dto.Ref_Unit_CD = Ref_Unit_CD
        m_Dto.Color_ID = Color_ID
        m_Dto.Mfg_ID = Mfg_ID
        m_Dto.Ref_Item_CD = Ref_Item_CD
        m_Dto.Ref_Custom_ID = Ref_Custom_ID
        m_Dto.Image_Url_TX = Image_Url_TX
        m_Dto.Tax_YN = Tax_YN
        m_Dto.Fract_YN = Fract_YN
        m_Dto.Prompt_For_Price_YN = Prompt_For_Price_YN
        m_Dto.POS_Discountable_YN = POS_Discountable_YN
        m_Dto.Variable_Weight_YN = Variable_Weight_YN
        m_Dto.Food_Stamps_YN = Food_Stamps_YN
        m_Dto.Rain_Check_YN = Rain_Check_YN
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Deposit_Item_ID = Deposit_Item_ID
        m_Dto.Discontinued_YN = Discontinued_YN
        m_Dto.Tax1_ID = Tax1_ID
        m_Dto.Tax2_ID = Tax2_ID
        m_Dto.Tax3_ID = Tax3_ID
        m_Dto.Part_ID = Part_ID
        m_Dto.VendorPartNo = Me.VendorPartNo
        m_Dto.Vendor_ID = Vendor_ID
        m_Dto.Min_Qty_NR = Min_Qty_NR
        m_Dto.Order_Qty_NR = Order_Qty_NR
        m_Dto.Order_YN = Order_YN
        m_Dto.Order_Item_ID = Order_Item_ID
        m_Dto.Vendor_Name_TX = Vendor_Name_TX
        m_Dto.Custom_Name = Custom_Name
        m_Dto.Dept = Me.Dept
        m_Dto.Category_Name = Category_Name
        m_Dto.SubCategory_Name = SubCategory_Name
        m_Dto.Item_Type_Name = Item_Type_Name
        m_Dto.Mfg_Name_TX = Mfg_Name_TX
        m_Dto.Color_Name_TX = Color_Name_TX
        m_Dto.Unit_Name_TX = Unit_Name_TX
        m_Dto.ItemNum = ItemNum
        m_Dto.Reg_Price_NR = Reg_Price_NR
        m_Dto.Amnt_NR = Amnt_NR
        m_Dto.Cat_Cost_NR = Cat_Cost_NR
        ' Child arrays are attached last, to this same m_Dto, so the returned object carries the
        ' changed, inserted and deleted children.
        Me.GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Makes a new row with the same scalar values, built with the parameterless constructor so it
    ''' has its own empty child collections. DtoGUID, IsDeleted, ParentList, PurchaseOrder, child
    ''' rows and Original values are not copied. Values go through setters onto empty fields, so an
    ''' empty string in the source becomes Nothing in the clone.
    ''' </summary>
    Public Function GetClone() As PurchaseToolItemDtl
        Dim clone As New PurchaseToolItemDtl
        ' Every field of the clone starts as Nothing, so each non-empty value assigned here raises
        ' a notification on the clone.
        clone.Item_ID = Item_ID
        clone.Name_TX = Name_TX
        clone.Desc_TX = Desc_TX
        clone.Category_ID = Category_ID
        clone.Sub_Category_ID = Sub_Category_ID
        clone.Style_TX = Style_TX
        clone.Size_TX = Size_TX
        clone.Ref_Unit_CD = Ref_Unit_CD
        clone.Color_ID = Color_ID
        clone.Mfg_ID = Mfg_ID
        clone.Ref_Item_CD = Ref_Item_CD
        clone.Ref_Custom_ID = Ref_Custom_ID
        clone.Image_Url_TX = Image_Url_TX
        clone.Tax_YN = Tax_YN
        clone.Fract_YN = Fract_YN
        clone.Prompt_For_Price_YN = Prompt_For_Price_YN
        clone.POS_Discountable_YN = POS_Discountable_YN
        clone.Variable_Weight_YN = Variable_Weight_YN
        clone.Food_Stamps_YN = Food_Stamps_YN
        clone.Rain_Check_YN = Rain_Check_YN
        clone.Creat_DT = Creat_DT
        clone.Creat_BY = Creat_BY
        clone.Mod_DT = Mod_DT
        clone.Mod_BY = Mod_BY
        clone.Activ_YN = Activ_YN
        clone.Deposit_Item_ID = Deposit_Item_ID
        clone.Discontinued_YN = Discontinued_YN
        clone.Tax1_ID = Tax1_ID
        clone.Tax2_ID = Tax2_ID
        clone.Tax3_ID = Tax3_ID
        clone.Part_ID = Part_ID
        clone.VendorPartNo = Me.VendorPartNo
        clone.Vendor_ID = Vendor_ID
        clone.Min_Qty_NR = Min_Qty_NR
        clone.Order_Qty_NR = Order_Qty_NR
        clone.Order_YN = Order_YN
        clone.Order_Item_ID = Order_Item_ID
        clone.Vendor_Name_TX = Vendor_Name_TX
        clone.Custom_Name = Custom_Name
        clone.Dept = Me.Dept
        clone.Category_Name = Category_Name
        clone.SubCategory_Name = SubCategory_Name
        clone.Item_Type_Name = Item_Type_Name
        clone.Mfg_Name_TX = Mfg_Name_TX
        clone.Color_Name_TX = Color_Name_TX
        clone.Unit_Name_TX = Unit_Name_TX
        clone.ItemNum = ItemNum
        clone.Reg_Price_NR = Reg_Price_NR
        clone.Amnt_NR = Amnt_NR
        clone.Cat_Cost_NR = Cat_Cost_NR
        ' Returned without AcceptChanges, so every Original property of the clone is Nothing.
        Return clone
    End Function

#End Region

End Class
