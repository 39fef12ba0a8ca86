Imports PosCommon
Imports GalriVik

#Region " V_HousePymtSaleDtl "

''' <summary>
''' Holds three sets of values for one house-account sale line. The current fields are read and
''' written through the properties. The Old fields are the snapshot taken by BeginEdit for
''' CancelEdit. The Org fields are the baseline taken by AcceptChanges and read through the
''' Original* properties. A new column must be added to the full constructor, AcceptChanges,
''' BeginEdit, CancelEdit, LoadDataFromDto, GetDto and GetClone; a list that leaves it out will
''' not snapshot, restore, load, send or clone it.
''' </summary>
Public Class V_HousePymtSaleDtl : Inherits BaseBizDataObject
    'Unapplied amount
    Public ReadOnly Property UnappliedAmount() As Decimal
        Get
            ' The paid amount is Unit_Price_NR and the applied amount is Payment_Dtls_NR.
            ' Example: 25.00 paid and 10.00 applied gives 15.00. If 30.00 is applied the
            ' result is -5.00, because nothing clamps it at zero.
            Dim Paid As Decimal? = Unit_Price_NR
            ' GetValueOrDefault returns a plain Decimal, 0 when Payment_Dtls_NR is Nothing. That
            ' Decimal is widened back to Decimal? on assignment, so Applied always holds a value
            ' and only Paid can leave the difference without one.
            Dim Applied As Decimal? = Payment_Dtls_NR.GetValueOrDefault()
            ' Decimal subtraction keeps the larger scale of its two operands, so 19.99 minus 4.50
            ' gives 15.49 and 20 minus 4.50 gives 15.50. Amounts near the limits of Decimal raise
            ' OverflowException here rather than wrapping round, so a very large applied amount
            ' against a very negative paid amount fails at this line, not at the Return.
            Dim Unapplied As Decimal? = Paid - Applied
            ' The paid amount must be set before this property is read. Nullable subtraction
            ' gives Nothing when it is Nothing, and .Value on Nothing throws
            ' InvalidOperationException. No applied amount counts as zero.
            Return Unapplied.Value
        End Get
    End Property
#Region " Construction "
    ''' <summary>
    ''' LoadNew runs only for objects made with this constructor.
    ''' </summary>
    Public Sub New()
        ' MyBase.New has to be the first statement of a constructor, so the base class is fully
        ' built before LoadNew runs against this object.
        MyBase.New()
        ' When LoadNew starts, every column field, every Old and Org field, m_Dto and m_ParentList
        ' still hold their type defaults. None of them has an initializer and nothing above writes
        ' them, so Decimal?, Date? and String fields are all Nothing at this point.
        LoadNew()
    End Sub
#End Region

#Region " Construct for new "
    ''' <summary>
    ''' Fields are assigned directly, so no property-change notification is raised and empty
    ''' strings are kept exactly as given. The parameterless base constructor still runs
    ''' implicitly, but LoadNew is not called. DtoGUID is not set here. The Original* values
    ''' stay Nothing until AcceptChanges is called.
    ''' </summary>
    Public Sub New(ByVal nSale_Dtl_ID As Decimal?, _
         ByVal nSale_ID As Decimal?, _
         ByVal nItem_ID As Decimal?, _
         ByVal nSku_TX As String, _
         ByVal nName_TX As String, _
         ByVal nQty_Sold_NR As Decimal?, _
         ByVal nUnit_Price_NR As Decimal?, _
         ByVal nTax_YN As String, _
         ByVal nPercent_NR As Decimal?, _
         ByVal nScan_TX As String, _
         ByVal nRef_Sale_Dtl_CD As String, _
         ByVal nERRCRCT_YN As String, _
         ByVal nCalc_Qty_Sold As Decimal?, _
         ByVal nSale_Dtl_DT As Date?, _
         ByVal nPOS_Sale_Dtl_ID As Decimal?, _
         ByVal nOld_Price_NR As Decimal?, _
         ByVal nParent_POS_Sale_Dtl_ID As Decimal?, _
         ByVal nReturn_ID As Decimal?, _
         ByVal nPOS_Discountable_YN As String, _
         ByVal nFood_Stamps_YN As String, _
         ByVal nDept_ID As Decimal?, _
         ByVal nCategory_ID As Decimal?, _
         ByVal nSub_Category_ID As Decimal?, _
         ByVal nCost_NR As Decimal?, _
         ByVal nReg_Sell_Price_NR As Decimal?, _
         ByVal nPOS_Sale_NR As Decimal?, _
         ByVal nDol_Sold_NR As Decimal?, _
         ByVal nAccount_Tx As String, _
         ByVal nCreat_BY As String, _
         ByVal nCreat_DT As Date?, _
         ByVal nMod_BY As String, _
         ByVal nMod_DT As Date?, _
         ByVal nActiv_YN As String, _
         ByVal nStore_ID As Decimal?, _
         ByVal nExt_Price_NR As Decimal?, _
         ByVal nRef_Price_CD As String, _
         ByVal nTrans_DT As Date?, _
         ByVal nVoid_YN As String, _
         ByVal nCust_ID As Decimal?, _
         ByVal nPayment_Dtls_NR As Decimal?)

        ' The assignments follow the same column order as the field declarations, AcceptChanges,
        ' BeginEdit, CancelEdit, LoadDataFromDto, GetDto and GetClone. A new column placed in the
        ' same position in each list is easy to check by setting the lists side by side, and a gap
        ' in any one of them shows up as a column that is out of step.
        m_Sale_Dtl_ID = nSale_Dtl_ID
        m_Sale_ID = nSale_ID
        m_Item_ID = nItem_ID
        m_Sku_TX = nSku_TX
        m_Name_TX = nName_TX
        m_Qty_Sold_NR = nQty_Sold_NR
        ' A Nothing passed as nUnit_Price_NR is stored as is and the object is still created. The
        ' problem only appears later, when UnappliedAmount is read and its .Value call on the
        ' empty difference throws.
        m_Unit_Price_NR = nUnit_Price_NR
        m_Tax_YN = nTax_YN
        m_Percent_NR = nPercent_NR
        m_Scan_TX = nScan_TX
        m_Ref_Sale_Dtl_CD = nRef_Sale_Dtl_CD
        m_ERRCRCT_YN = nERRCRCT_YN
        ' Calc_Qty_Sold is taken from its own parameter and is not derived from nQty_Sold_NR. The
        ' two quantities hold whatever the caller passed and may differ.
        m_Calc_Qty_Sold = nCalc_Qty_Sold
        m_Sale_Dtl_DT = nSale_Dtl_DT
        m_POS_Sale_Dtl_ID = nPOS_Sale_Dtl_ID
        m_Old_Price_NR = nOld_Price_NR
        m_Parent_POS_Sale_Dtl_ID = nParent_POS_Sale_Dtl_ID
        m_Return_ID = nReturn_ID
        m_POS_Discountable_YN = nPOS_Discountable_YN
        m_Food_Stamps_YN = nFood_Stamps_YN
        m_Dept_ID = nDept_ID
        m_Category_ID = nCategory_ID
        m_Sub_Category_ID = nSub_Category_ID
        m_Cost_NR = nCost_NR
        m_Reg_Sell_Price_NR = nReg_Sell_Price_NR
        m_POS_Sale_NR = nPOS_Sale_NR
        ' Dol_Sold_NR and Ext_Price_NR come straight from their parameters. No total is worked out
        ' here from quantity, unit price or percent, so a caller that wants them consistent must
        ' pass consistent values.
        m_Dol_Sold_NR = nDol_Sold_NR
        m_Account_Tx = nAccount_Tx
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
        m_Activ_YN = nActiv_YN
        m_Store_ID = nStore_ID
        m_Ext_Price_NR = nExt_Price_NR
        m_Ref_Price_CD = nRef_Price_CD
        m_Trans_DT = nTrans_DT
        m_Void_YN = nVoid_YN
        m_Cust_ID = nCust_ID
        ' After the last assignment the Org fields are still at their defaults. Every column given
        ' a value here therefore differs from its Original* counterpart until AcceptChanges runs.
        ' Example: nCost_NR 3.25 gives Cost_NR 3.25 while OriginalCost_NR reads Nothing.
        m_Payment_Dtls_NR = nPayment_Dtls_NR

    End Sub
#End Region

#Region " Parent "
    ''' <summary>
    ''' Friend so the owning collection in this assembly can set it directly. CancelEdit uses it
    ''' to drop a cancelled new object.
    ''' </summary>
    Friend m_ParentList As V_HousePymtSaleDtlCollection

    ''' <summary>
    ''' The property and the Friend field m_ParentList share the same storage. Code elsewhere in
    ''' this assembly can write the field directly and bypass this setter, so the setter is not the
    ''' only writer of the owning list.
    ''' </summary>
    Public Property ParentList() As V_HousePymtSaleDtlCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_HousePymtSaleDtlCollection)
            ' Assigning here does not add the object to the given collection, remove it from an
            ' earlier one or raise a notification. It only changes which list CancelEdit calls
            ' Remove on for a new object. Moving an object between lists therefore needs the list
            ' membership changed separately as well as this property.
            m_ParentList = value
        End Set
    End Property

#End Region

#Region " Accept / Cancel (incl create original/old) "
    ''' <summary>
    ''' Makes the current values the baseline returned by the Original* properties. Until the
    ''' first call those properties return Nothing. The copy is taken before the base class runs
    ''' its own accept step.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Each Org field is written from its backing field, not through a getter, so this step
        ' raises no notification and a Nothing is kept as Nothing. Example: with m_Cost_NR at
        ' 3.25, OriginalCost_NR reads 3.25 after this call, even if Cost_NR is set to 4.00 a
        ' moment later, and it stays 3.25 until the next accept.
        m_OrgSale_Dtl_ID = m_Sale_Dtl_ID
        m_OrgSale_ID = m_Sale_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgSku_TX = m_Sku_TX
        m_OrgName_TX = m_Name_TX
        m_OrgQty_Sold_NR = m_Qty_Sold_NR
        m_OrgUnit_Price_NR = m_Unit_Price_NR
        m_OrgTax_YN = m_Tax_YN
        m_OrgPercent_NR = m_Percent_NR
        m_OrgScan_TX = m_Scan_TX
        m_OrgRef_Sale_Dtl_CD = m_Ref_Sale_Dtl_CD
        m_OrgERRCRCT_YN = m_ERRCRCT_YN
        m_OrgCalc_Qty_Sold = m_Calc_Qty_Sold
        m_OrgSale_Dtl_DT = m_Sale_Dtl_DT
        m_OrgPOS_Sale_Dtl_ID = m_POS_Sale_Dtl_ID
        m_OrgOld_Price_NR = m_Old_Price_NR
        m_OrgParent_POS_Sale_Dtl_ID = m_Parent_POS_Sale_Dtl_ID
        m_OrgReturn_ID = m_Return_ID
        m_OrgPOS_Discountable_YN = m_POS_Discountable_YN
        m_OrgFood_Stamps_YN = m_Food_Stamps_YN
        m_OrgDept_ID = m_Dept_ID
        m_OrgCategory_ID = m_Category_ID
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_OrgCost_NR = m_Cost_NR
        m_OrgReg_Sell_Price_NR = m_Reg_Sell_Price_NR
        m_OrgPOS_Sale_NR = m_POS_Sale_NR
        m_OrgDol_Sold_NR = m_Dol_Sold_NR
        m_OrgAccount_Tx = m_Account_Tx
        m_OrgCreat_BY = m_Creat_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgActiv_YN = m_Activ_YN
        m_OrgStore_ID = m_Store_ID
        m_OrgExt_Price_NR = m_Ext_Price_NR
        m_OrgRef_Price_CD = m_Ref_Price_CD
        m_OrgTrans_DT = m_Trans_DT
        m_OrgVoid_YN = m_Void_YN
        m_OrgCust_ID = m_Cust_ID
        m_OrgPayment_Dtls_NR = m_Payment_Dtls_NR
        ' This override leaves the Old fields and m_ParentList unchanged, so accepting does not
        ' discard a BeginEdit snapshot. If m_Editing is still set afterwards, a later CancelEdit
        ' restores the older snapshot values into the current fields. The Original* values stay at
        ' what was accepted here, because CancelEdit never writes the Org fields.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The current values are copied into the Old fields only on the first call. Later calls
    ''' made while already editing keep that first copy, so CancelEdit rolls back to the state
    ''' before the outermost BeginEdit. Copying again would move the rollback point forward to
    ''' the latest call.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Example, starting with no edit open: Qty_Sold_NR is 3 and BeginEdit runs. It is set to
        ' 5, BeginEdit runs again and skips this block, then it is set to 7. CancelEdit then
        ' brings it back to 3 rather than 5, because the snapshot still holds the value copied on
        ' the first call.
        If Not m_Editing Then
            ' The snapshot reads every column from its backing field in one pass with no setter
            ' involved. Taking it therefore raises no notifications, and the setters' equality
            ' rules cannot leave a column out of the copy.
            m_OldSale_Dtl_ID = m_Sale_Dtl_ID
            m_OldSale_ID = m_Sale_ID
            m_OldItem_ID = m_Item_ID
            m_OldSku_TX = m_Sku_TX
            m_OldName_TX = m_Name_TX
            m_OldQty_Sold_NR = m_Qty_Sold_NR
            ' Both inputs to UnappliedAmount are part of the snapshot: m_Unit_Price_NR here and
            ' m_Payment_Dtls_NR below. A cancel therefore brings the derived amount back too.
            ' Example: 40.00 paid and 10.00 applied gives 30.00 unapplied. Changing the applied
            ' amount to 15.00 gives 25.00, and CancelEdit brings it back to 30.00.
            m_OldUnit_Price_NR = m_Unit_Price_NR
            m_OldTax_YN = m_Tax_YN
            m_OldPercent_NR = m_Percent_NR
            m_OldScan_TX = m_Scan_TX
            m_OldRef_Sale_Dtl_CD = m_Ref_Sale_Dtl_CD
            m_OldERRCRCT_YN = m_ERRCRCT_YN
            m_OldCalc_Qty_Sold = m_Calc_Qty_Sold
            m_OldSale_Dtl_DT = m_Sale_Dtl_DT
            m_OldPOS_Sale_Dtl_ID = m_POS_Sale_Dtl_ID
            m_OldOld_Price_NR = m_Old_Price_NR
            m_OldParent_POS_Sale_Dtl_ID = m_Parent_POS_Sale_Dtl_ID
            m_OldReturn_ID = m_Return_ID
            m_OldPOS_Discountable_YN = m_POS_Discountable_YN
            m_OldFood_Stamps_YN = m_Food_Stamps_YN
            m_OldDept_ID = m_Dept_ID
            m_OldCategory_ID = m_Category_ID
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_OldCost_NR = m_Cost_NR
            m_OldReg_Sell_Price_NR = m_Reg_Sell_Price_NR
            m_OldPOS_Sale_NR = m_POS_Sale_NR
            m_OldDol_Sold_NR = m_Dol_Sold_NR
            m_OldAccount_Tx = m_Account_Tx
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_BY = m_Mod_BY
            m_OldMod_DT = m_Mod_DT
            m_OldActiv_YN = m_Activ_YN
            m_OldStore_ID = m_Store_ID
            m_OldExt_Price_NR = m_Ext_Price_NR
            m_OldRef_Price_CD = m_Ref_Price_CD
            m_OldTrans_DT = m_Trans_DT
            m_OldVoid_YN = m_Void_YN
            m_OldCust_ID = m_Cust_ID
            m_OldPayment_Dtls_NR = m_Payment_Dtls_NR
        End If
        ' m_Editing is set on every call; only the copy above is skipped on repeat calls.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Fields are written directly rather than through the setters. No property-change
    ''' notification is raised for the restored values, so anything listening keeps the edited
    ''' values until it rereads them.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' With no edit open, the restore is skipped and CancelEdit leaves the current values as
        ' they are. It does not fall back to the Original* values taken by AcceptChanges, so those
        ' are not a rollback point for this method.
        If m_Editing Then
            ' Restoring m_Sale_Dtl_ID also restores the key that PkId returns. A key changed
            ' during the edit reverts to the value held at the outermost BeginEdit, and no
            ' notification tells listeners that the key moved back.
            m_Sale_Dtl_ID = m_OldSale_Dtl_ID
            m_Sale_ID = m_OldSale_ID
            m_Item_ID = m_OldItem_ID
            m_Sku_TX = m_OldSku_TX
            m_Name_TX = m_OldName_TX
            m_Qty_Sold_NR = m_OldQty_Sold_NR
            ' m_Unit_Price_NR comes back from the snapshot exactly. If it was Nothing at BeginEdit
            ' it is Nothing again after the cancel, and UnappliedAmount throws until a paid amount
            ' is set again.
            m_Unit_Price_NR = m_OldUnit_Price_NR
            m_Tax_YN = m_OldTax_YN
            m_Percent_NR = m_OldPercent_NR
            m_Scan_TX = m_OldScan_TX
            m_Ref_Sale_Dtl_CD = m_OldRef_Sale_Dtl_CD
            m_ERRCRCT_YN = m_OldERRCRCT_YN
            m_Calc_Qty_Sold = m_OldCalc_Qty_Sold
            m_Sale_Dtl_DT = m_OldSale_Dtl_DT
            m_POS_Sale_Dtl_ID = m_OldPOS_Sale_Dtl_ID
            m_Old_Price_NR = m_OldOld_Price_NR
            m_Parent_POS_Sale_Dtl_ID = m_OldParent_POS_Sale_Dtl_ID
            m_Return_ID = m_OldReturn_ID
            m_POS_Discountable_YN = m_OldPOS_Discountable_YN
            m_Food_Stamps_YN = m_OldFood_Stamps_YN
            m_Dept_ID = m_OldDept_ID
            m_Category_ID = m_OldCategory_ID
            m_Sub_Category_ID = m_OldSub_Category_ID
            m_Cost_NR = m_OldCost_NR
            m_Reg_Sell_Price_NR = m_OldReg_Sell_Price_NR
            m_POS_Sale_NR = m_OldPOS_Sale_NR
            m_Dol_Sold_NR = m_OldDol_Sold_NR
            m_Account_Tx = m_OldAccount_Tx
            m_Creat_BY = m_OldCreat_BY
            m_Creat_DT = m_OldCreat_DT
            m_Mod_BY = m_OldMod_BY
            m_Mod_DT = m_OldMod_DT
            m_Activ_YN = m_OldActiv_YN
            m_Store_ID = m_OldStore_ID
            m_Ext_Price_NR = m_OldExt_Price_NR
            m_Ref_Price_CD = m_OldRef_Price_CD
            m_Trans_DT = m_OldTrans_DT
            m_Void_YN = m_OldVoid_YN
            m_Cust_ID = m_OldCust_ID
            m_Payment_Dtls_NR = m_OldPayment_Dtls_NR
        End If
        ' A new object held in a parent list is removed from that list on cancel, whether or
        ' not BeginEdit was called first. The restore above runs before the removal, so the
        ' removed object holds its pre-edit values. If ParentList is Nothing, the object stays
        ' where it is.
        If m_NewObject And Not (m_ParentList Is Nothing) Then
            ' This method does not clear m_ParentList after calling Remove. m_Editing is reset
            ' below whether or not the object was removed, so the edit state ends the same way for
            ' new and existing objects.
            m_ParentList.Remove(Me)
        End If
        ' Editing ends here even when BeginEdit was never called.
        m_Editing = False
    End Sub
#End Region

#Region " Private Fields "
    ''' <summary>
    ''' DtoGUID is the identity carried across dto round trips. LoadDataFromDto takes it from the
    ''' incoming dto, GetDto writes it into the outgoing one, and GetClone gives the clone a fresh
    ''' Guid.NewGuid value so that two live copies do not share it.
    ''' </summary>
    Private m_DtoGUID As Guid

    ''' <summary>
    ''' The dto last passed to LoadDataFromDto or last built by GetDto.
    ''' </summary>
    Private m_Dto As dtoV_HousePymtSaleDtl

    ''' <summary>
    ''' Like every column field, this one is written directly by the full constructor and by
    ''' CancelEdit, neither of which notifies. Otherwise it is written through the Sale_Dtl_ID
    ''' setter, which LoadDataFromDto and GetClone also use, so only those routes apply the change
    ''' rules and call NotifyPropertyChanged.
    ''' </summary>
    Private m_Sale_Dtl_ID As Decimal?
    Private m_Sale_ID As Decimal?

    Private m_Item_ID As Decimal?

    Private m_Sku_TX As String

    Private m_Name_TX As String

    Private m_Qty_Sold_NR As Decimal?

    Private m_Unit_Price_NR As Decimal?

    ''' <summary>
    ''' Like every column ending in _YN, m_Tax_YN holds whatever text it is given. Nothing in this
    ''' class limits it to particular letters, lengths or case.
    ''' </summary>
    Private m_Tax_YN As String

    Private m_Percent_NR As Decimal?

    Private m_Scan_TX As String

    Private m_Ref_Sale_Dtl_CD As String

    Private m_ERRCRCT_YN As String

    Private m_Calc_Qty_Sold As Decimal?

    ''' <summary>
    ''' Date values keep the DateTimeKind and time of day they arrive with. No setter, dto load or
    ''' dto build here converts, rounds or truncates them.
    ''' </summary>
    Private m_Sale_Dtl_DT As Date?

    Private m_POS_Sale_Dtl_ID As Decimal?

    Private m_Old_Price_NR As Decimal?

    Private m_Parent_POS_Sale_Dtl_ID As Decimal?

    Private m_Return_ID As Decimal?

    Private m_POS_Discountable_YN As String

    Private m_Food_Stamps_YN As String

    Private m_Dept_ID As Decimal?

    Private m_Category_ID As Decimal?

    Private m_Sub_Category_ID As Decimal?

    Private m_Cost_NR As Decimal?

    Private m_Reg_Sell_Price_NR As Decimal?

    Private m_POS_Sale_NR As Decimal?

    Private m_Dol_Sold_NR As Decimal?

    Private m_Account_Tx As String

    Private m_Creat_BY As String

    Private m_Creat_DT As Date?

    Private m_Mod_BY As String

    Private m_Mod_DT As Date?

    Private m_Activ_YN As String

    Private m_Store_ID As Decimal?

    Private m_Ext_Price_NR As Decimal?

    Private m_Ref_Price_CD As String

    Private m_Trans_DT As Date?

    Private m_Void_YN As String

    Private m_Cust_ID As Decimal?

    Private m_Payment_Dtls_NR As Decimal?

#End Region

#Region " Private Old Fields "
    ''' <summary>
    ''' Written only by BeginEdit and read back only by CancelEdit.
    ''' </summary>
    Private m_OldSale_Dtl_ID As Decimal?
    ''' <summary>
    ''' Until the first BeginEdit every Old field is Nothing. Restoring from them in that state
    ''' would clear every column. CancelEdit depends on m_Editing being False then, so that the
    ''' restore is skipped when no snapshot has been taken.
    ''' </summary>
    Private m_OldSale_ID As Decimal?
    Private m_OldItem_ID As Decimal?
    Private m_OldSku_TX As String
    Private m_OldName_TX As String
    Private m_OldQty_Sold_NR As Decimal?
    Private m_OldUnit_Price_NR As Decimal?
    Private m_OldTax_YN As String
    Private m_OldPercent_NR As Decimal?
    Private m_OldScan_TX As String
    Private m_OldRef_Sale_Dtl_CD As String
    Private m_OldERRCRCT_YN As String
    Private m_OldCalc_Qty_Sold As Decimal?
    Private m_OldSale_Dtl_DT As Date?
    Private m_OldPOS_Sale_Dtl_ID As Decimal?
    Private m_OldOld_Price_NR As Decimal?
    Private m_OldParent_POS_Sale_Dtl_ID As Decimal?
    Private m_OldReturn_ID As Decimal?
    Private m_OldPOS_Discountable_YN As String
    Private m_OldFood_Stamps_YN As String
    Private m_OldDept_ID As Decimal?
    Private m_OldCategory_ID As Decimal?
    Private m_OldSub_Category_ID As Decimal?
    Private m_OldCost_NR As Decimal?
    Private m_OldReg_Sell_Price_NR As Decimal?
    Private m_OldPOS_Sale_NR As Decimal?
    Private m_OldDol_Sold_NR As Decimal?
    Private m_OldAccount_Tx As String
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As Date?
    Private m_OldMod_BY As String
    Private m_OldMod_DT As Date?
    Private m_OldActiv_YN As String
    Private m_OldStore_ID As Decimal?
    Private m_OldExt_Price_NR As Decimal?
    Private m_OldRef_Price_CD As String
    Private m_OldTrans_DT As Date?
    Private m_OldVoid_YN As String
    Private m_OldCust_ID As Decimal?
    Private m_OldPayment_Dtls_NR As Decimal?

#End Region

#Region " Private Orig Fields "
    ''' <summary>
    ''' Written only by AcceptChanges and exposed read-only through the Original* properties.
    ''' </summary>
    Private m_OrgSale_Dtl_ID As Decimal?
    ''' <summary>
    ''' Until AcceptChanges first runs, every Org field is Nothing and the Original* properties
    ''' return that Nothing. Example: after the full constructor with nSku_TX "A1", Sku_TX reads
    ''' "A1" while OriginalSku_TX reads Nothing, so a comparison of current with original reports
    ''' the SKU as changed.
    ''' </summary>
    Private m_OrgSale_ID As Decimal?
    Private m_OrgItem_ID As Decimal?
    Private m_OrgSku_TX As String
    Private m_OrgName_TX As String
    Private m_OrgQty_Sold_NR As Decimal?
    Private m_OrgUnit_Price_NR As Decimal?
    Private m_OrgTax_YN As String
    Private m_OrgPercent_NR As Decimal?
    Private m_OrgScan_TX As String
    Private m_OrgRef_Sale_Dtl_CD As String
    Private m_OrgERRCRCT_YN As String
    Private m_OrgCalc_Qty_Sold As Decimal?
    Private m_OrgSale_Dtl_DT As Date?
    Private m_OrgPOS_Sale_Dtl_ID As Decimal?
    Private m_OrgOld_Price_NR As Decimal?
    Private m_OrgParent_POS_Sale_Dtl_ID As Decimal?
    Private m_OrgReturn_ID As Decimal?
    Private m_OrgPOS_Discountable_YN As String
    Private m_OrgFood_Stamps_YN As String
    Private m_OrgDept_ID As Decimal?
    Private m_OrgCategory_ID As Decimal?
    Private m_OrgSub_Category_ID As Decimal?
    Private m_OrgCost_NR As Decimal?
    Private m_OrgReg_Sell_Price_NR As Decimal?
    Private m_OrgPOS_Sale_NR As Decimal?
    Private m_OrgDol_Sold_NR As Decimal?
    Private m_OrgAccount_Tx As String
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As Date?
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As Date?
    Private m_OrgActiv_YN As String
    Private m_OrgStore_ID As Decimal?
    Private m_OrgExt_Price_NR As Decimal?
    Private m_OrgRef_Price_CD As String
    Private m_OrgTrans_DT As Date?
    Private m_OrgVoid_YN As String
    Private m_OrgCust_ID As Decimal?
    Private m_OrgPayment_Dtls_NR As Decimal?


#End Region

#Region " Public Properties "
    ''' <summary>
    ''' Unlike the other properties, DtoGUID raises no property-change notification. It is not
    ''' copied by BeginEdit, CancelEdit or AcceptChanges, so CancelEdit does not restore it.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            ' Any Guid is stored as given, including one already carried by another object.
            ' Nothing here checks that two objects hold different values.
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' PkId returns this value, so changing it changes the object's key.
    ''' </summary>
    Public Property Sale_Dtl_ID() As Decimal?
        Get
            ' Returning Nothing or the held value gives the same result as returning the field
            ' itself. The other nullable getters do the same.
            If m_Sale_Dtl_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Sale_Dtl_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' The three branches store the value and notify only on a real change: Nothing to
            ' a value, a value to Nothing, or one value to a different one. Assigning the
            ' current value again does nothing. Decimal.Equals compares numeric value, so
            ' assigning 1.50 over 1.5 counts as unchanged and the stored scale stays 1.5.
            ' Every Decimal? property below follows the same rule.
            If Not value Is Nothing And m_Sale_Dtl_ID Is Nothing Then
                m_Sale_Dtl_ID = value
                ' The field is written before the notification, so a handler that reads
                ' Sale_Dtl_ID or PkId during the event already sees the new key. This setter
                ' raises no separate notification for PkId, so anything bound to PkId must reread
                ' it when Sale_Dtl_ID is announced.
                NotifyPropertyChanged("Sale_Dtl_ID")
            ElseIf Not m_Sale_Dtl_ID Is Nothing And value Is Nothing Then
                ' Example: key 5 assigned Nothing takes this branch, and PkId returns Nothing
                ' afterwards. The object has no key until Sale_Dtl_ID is given a value again.
                m_Sale_Dtl_ID = value
                NotifyPropertyChanged("Sale_Dtl_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Sale_Dtl_ID Is Nothing AndAlso Not (value.Equals(m_Sale_Dtl_ID)) Then
                m_Sale_Dtl_ID = value
                NotifyPropertyChanged("Sale_Dtl_ID")
            End If
        End Set
    End Property

    Public Property Sale_ID() As Decimal?
        Get
            If m_Sale_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Sale_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Example: Sale_ID 7 assigned Nothing fails this test, takes the second branch and
            ' notifies. Nothing assigned over Nothing matches no branch at all, so clearing a
            ' field that is already empty stays silent.
            If Not value Is Nothing And m_Sale_ID Is Nothing Then
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            ElseIf Not m_Sale_ID Is Nothing And value Is Nothing Then
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Sale_ID Is Nothing AndAlso Not (value.Equals(m_Sale_ID)) Then
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            End If
        End Set
    End Property

    Public Property Item_ID() As Decimal?
        Get
            If m_Item_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Example: stored 100 assigned 101 fails the first two tests, since both sides hold
            ' values. The third test finds them unequal, stores 101 and raises Item_ID once.
            If Not value Is Nothing And m_Item_ID Is Nothing Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf Not m_Item_ID Is Nothing And value Is Nothing Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Item_ID Is Nothing AndAlso Not (value.Equals(m_Item_ID)) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    Public Property Sku_TX() As String
        Get
            Return m_Sku_TX
        End Get
        Set(ByVal value As String)
            ' String.IsNullOrEmpty treats Nothing and "" as the same empty state, so switching
            ' between them neither stores nor notifies. A stored Nothing stays Nothing when ""
            ' is assigned, and a stored "" stays "" when Nothing is assigned. Non-empty values
            ' are compared with String.Equals, which is ordinal and case-sensitive, so "y" to
            ' "Y" counts as a change. Every String property below follows the same rule.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Sku_TX) Then
                m_Sku_TX = value
                NotifyPropertyChanged("Sku_TX")
            ElseIf Not String.IsNullOrEmpty(m_Sku_TX) And String.IsNullOrEmpty(value) Then
                ' The empty value is stored exactly as given. Clearing a non-empty SKU with ""
                ' leaves "", and clearing it with Nothing leaves Nothing, so later reads return
                ' whichever form was assigned.
                m_Sku_TX = value
                NotifyPropertyChanged("Sku_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Sku_TX) AndAlso Not (value.Equals(m_Sku_TX)) Then
                m_Sku_TX = value
                NotifyPropertyChanged("Sku_TX")
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' String.IsNullOrEmpty does not count spaces as empty. A single space assigned over
            ' Nothing is stored and notified, and one space replaced by two counts as a change.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not (value.Equals(m_Name_TX)) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Public Property Qty_Sold_NR() As Decimal?
        Get
            If m_Qty_Sold_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Qty_Sold_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' No range check is applied here. Zero and negative quantities such as -1 pass through
            ' the same branches as positive ones and are stored as given.
            If Not value Is Nothing And m_Qty_Sold_NR Is Nothing Then
                m_Qty_Sold_NR = value
                NotifyPropertyChanged("Qty_Sold_NR")
            ElseIf Not m_Qty_Sold_NR Is Nothing And value Is Nothing Then
                m_Qty_Sold_NR = value
                NotifyPropertyChanged("Qty_Sold_NR")
            ElseIf Not value Is Nothing AndAlso Not m_Qty_Sold_NR Is Nothing AndAlso Not (value.Equals(m_Qty_Sold_NR)) Then
                m_Qty_Sold_NR = value
                NotifyPropertyChanged("Qty_Sold_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' UnappliedAmount reads this as the paid amount, so it must hold a value whenever that
    ''' property is read.
    ''' </summary>
    Public Property Unit_Price_NR() As Decimal?
        Get
            If m_Unit_Price_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Unit_Price_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Only Unit_Price_NR is announced here. UnappliedAmount is computed from this value
            ' but raises no notification of its own, so a view bound to it is not told by this
            ' setter that the unapplied figure moved. It has to be refreshed when Unit_Price_NR or
            ' Payment_Dtls_NR is announced.
            If Not value Is Nothing And m_Unit_Price_NR Is Nothing Then
                m_Unit_Price_NR = value
                NotifyPropertyChanged("Unit_Price_NR")
            ElseIf Not m_Unit_Price_NR Is Nothing And value Is Nothing Then
                m_Unit_Price_NR = value
                NotifyPropertyChanged("Unit_Price_NR")
            ElseIf Not value Is Nothing AndAlso Not m_Unit_Price_NR Is Nothing AndAlso Not (value.Equals(m_Unit_Price_NR)) Then
                m_Unit_Price_NR = value
                NotifyPropertyChanged("Unit_Price_NR")
            End If
        End Set
    End Property

    Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal value As String)
            ' Example: Tax_YN "Y" assigned "Y" again matches none of the branches. Repeated
            ' identical writes therefore store nothing and raise nothing.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Tax_YN) Then
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(m_Tax_YN) And String.IsNullOrEmpty(value) Then
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Tax_YN) AndAlso Not (value.Equals(m_Tax_YN)) Then
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            End If
        End Set
    End Property

    Public Property Percent_NR() As Decimal?
        Get
            If m_Percent_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Percent_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' The value is stored with the sign and scale it arrives with. The setter neither
            ' rounds nor limits it, so 150 and -5 are accepted like any other number.
            If Not value Is Nothing And m_Percent_NR Is Nothing Then
                m_Percent_NR = value
                NotifyPropertyChanged("Percent_NR")
            ElseIf Not m_Percent_NR Is Nothing And value Is Nothing Then
                m_Percent_NR = value
                NotifyPropertyChanged("Percent_NR")
            ElseIf Not value Is Nothing AndAlso Not m_Percent_NR Is Nothing AndAlso Not (value.Equals(m_Percent_NR)) Then
                m_Percent_NR = value
                NotifyPropertyChanged("Percent_NR")
            End If
        End Set
    End Property

    Public Property Scan_TX() As String
        Get
            Return m_Scan_TX
        End Get
        Set(ByVal value As String)
            ' Leading and trailing spaces are part of the value and are compared too. "123 "
            ' replacing "123" is therefore stored and notified.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Scan_TX) Then
                m_Scan_TX = value
                NotifyPropertyChanged("Scan_TX")
            ElseIf Not String.IsNullOrEmpty(m_Scan_TX) And String.IsNullOrEmpty(value) Then
                m_Scan_TX = value
                NotifyPropertyChanged("Scan_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Scan_TX) AndAlso Not (value.Equals(m_Scan_TX)) Then
                m_Scan_TX = value
                NotifyPropertyChanged("Scan_TX")
            End If
        End Set
    End Property

    Public Property Ref_Sale_Dtl_CD() As String
        Get
            Return m_Ref_Sale_Dtl_CD
        End Get
        Set(ByVal value As String)
            ' The code is held as text, so "007" and "7" compare as different values here even
            ' though both look numeric.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) Then
                m_Ref_Sale_Dtl_CD = value
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Sale_Dtl_CD = value
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) AndAlso Not (value.Equals(m_Ref_Sale_Dtl_CD)) Then
                m_Ref_Sale_Dtl_CD = value
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            End If
        End Set
    End Property

    Public Property ERRCRCT_YN() As String
        Get
            Return m_ERRCRCT_YN
        End Get
        Set(ByVal value As String)
            ' The first test joins its two checks with And, which evaluates both sides. That is
            ' harmless here, because String.IsNullOrEmpty accepts Nothing without throwing.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_ERRCRCT_YN) Then
                m_ERRCRCT_YN = value
                NotifyPropertyChanged("ERRCRCT_YN")
            ElseIf Not String.IsNullOrEmpty(m_ERRCRCT_YN) And String.IsNullOrEmpty(value) Then
                m_ERRCRCT_YN = value
                NotifyPropertyChanged("ERRCRCT_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_ERRCRCT_YN) AndAlso Not (value.Equals(m_ERRCRCT_YN)) Then
                m_ERRCRCT_YN = value
                NotifyPropertyChanged("ERRCRCT_YN")
            End If
        End Set
    End Property

    Public Property Calc_Qty_Sold() As Decimal?
        Get
            If m_Calc_Qty_Sold Is Nothing Then
                Return Nothing
            Else
                Return m_Calc_Qty_Sold.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Calc_Qty_Sold is stored separately from Qty_Sold_NR. Setting either one neither
            ' updates nor announces the other.
            If Not value Is Nothing And m_Calc_Qty_Sold Is Nothing Then
                m_Calc_Qty_Sold = value
                NotifyPropertyChanged("Calc_Qty_Sold")
            ElseIf Not m_Calc_Qty_Sold Is Nothing And value Is Nothing Then
                m_Calc_Qty_Sold = value
                NotifyPropertyChanged("Calc_Qty_Sold")
            ElseIf Not value Is Nothing AndAlso Not m_Calc_Qty_Sold Is Nothing AndAlso Not (value.Equals(m_Calc_Qty_Sold)) Then
                m_Calc_Qty_Sold = value
                NotifyPropertyChanged("Calc_Qty_Sold")
            End If
        End Set
    End Property

    Public Property Sale_Dtl_DT() As Date?
        Get
            If m_Sale_Dtl_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Sale_Dtl_DT.Value
            End If
        End Get
        Set(ByVal value As Date?)
            ' DateTime.Equals compares ticks only. A value that differs from the stored one
            ' only in DateTimeKind is treated as unchanged and is not stored. The other Date?
            ' properties follow the same rule.
            If Not value Is Nothing And m_Sale_Dtl_DT Is Nothing Then
                ' Example: Nothing replaced by a date takes this branch. A date replaced by the
                ' same calendar day at a different time of day is unequal and takes the third
                ' branch.
                m_Sale_Dtl_DT = value
                NotifyPropertyChanged("Sale_Dtl_DT")
            ElseIf Not m_Sale_Dtl_DT Is Nothing And value Is Nothing Then
                m_Sale_Dtl_DT = value
                NotifyPropertyChanged("Sale_Dtl_DT")
            ElseIf Not value Is Nothing AndAlso Not m_Sale_Dtl_DT Is Nothing AndAlso Not (value.Equals(m_Sale_Dtl_DT)) Then
                m_Sale_Dtl_DT = value
                NotifyPropertyChanged("Sale_Dtl_DT")
            End If
        End Set
    End Property

    Public Property POS_Sale_Dtl_ID() As Decimal?
        Get
            If m_POS_Sale_Dtl_ID Is Nothing Then
                Return Nothing
            Else
                Return m_POS_Sale_Dtl_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Parent_POS_Sale_Dtl_ID is a separate column. Changing this ID does not update it, on
            ' this object or on any object whose parent value matches the old ID.
            If Not value Is Nothing And m_POS_Sale_Dtl_ID Is Nothing Then
                m_POS_Sale_Dtl_ID = value
                NotifyPropertyChanged("POS_Sale_Dtl_ID")
            ElseIf Not m_POS_Sale_Dtl_ID Is Nothing And value Is Nothing Then
                m_POS_Sale_Dtl_ID = value
                NotifyPropertyChanged("POS_Sale_Dtl_ID")
            ElseIf Not value Is Nothing AndAlso Not m_POS_Sale_Dtl_ID Is Nothing AndAlso Not (value.Equals(m_POS_Sale_Dtl_ID)) Then
                m_POS_Sale_Dtl_ID = value
                NotifyPropertyChanged("POS_Sale_Dtl_ID")
            End If
        End Set
    End Property

    Public Property Old_Price_NR() As Decimal?
        Get
            If m_Old_Price_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Old_Price_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Old_Price_NR is an ordinary column and is unrelated to the Old snapshot fields.
            ' BeginEdit copies it into m_OldOld_Price_NR like every other column, and
            ' AcceptChanges copies it into m_OrgOld_Price_NR.
            If Not value Is Nothing And m_Old_Price_NR Is Nothing Then
                m_Old_Price_NR = value
                NotifyPropertyChanged("Old_Price_NR")
            ElseIf Not m_Old_Price_NR Is Nothing And value Is Nothing Then
                m_Old_Price_NR = value
                NotifyPropertyChanged("Old_Price_NR")
            ElseIf Not value Is Nothing AndAlso Not m_Old_Price_NR Is Nothing AndAlso Not (value.Equals(m_Old_Price_NR)) Then
                m_Old_Price_NR = value
                NotifyPropertyChanged("Old_Price_NR")
            End If
        End Set
    End Property

    Public Property Parent_POS_Sale_Dtl_ID() As Decimal?
        Get
            If m_Parent_POS_Sale_Dtl_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Parent_POS_Sale_Dtl_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' A value here does not link objects. ParentList is set separately, and this setter
            ' reads and writes only its own field.
            If Not value Is Nothing And m_Parent_POS_Sale_Dtl_ID Is Nothing Then
                m_Parent_POS_Sale_Dtl_ID = value
                NotifyPropertyChanged("Parent_POS_Sale_Dtl_ID")
            ElseIf Not m_Parent_POS_Sale_Dtl_ID Is Nothing And value Is Nothing Then
                m_Parent_POS_Sale_Dtl_ID = value
                NotifyPropertyChanged("Parent_POS_Sale_Dtl_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Parent_POS_Sale_Dtl_ID Is Nothing AndAlso Not (value.Equals(m_Parent_POS_Sale_Dtl_ID)) Then
                m_Parent_POS_Sale_Dtl_ID = value
                NotifyPropertyChanged("Parent_POS_Sale_Dtl_ID")
            End If
        End Set
    End Property

    Public Property Return_ID() As Decimal?
        Get
            If m_Return_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Return_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Return_ID does not enter any amount in this class. UnappliedAmount reads only
            ' Unit_Price_NR and Payment_Dtls_NR.
            If Not value Is Nothing And m_Return_ID Is Nothing Then
                m_Return_ID = value
                NotifyPropertyChanged("Return_ID")
            ElseIf Not m_Return_ID Is Nothing And value Is Nothing Then
                m_Return_ID = value
                NotifyPropertyChanged("Return_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Return_ID Is Nothing AndAlso Not (value.Equals(m_Return_ID)) Then
                m_Return_ID = value
                NotifyPropertyChanged("Return_ID")
            End If
        End Set
    End Property

    Public Property POS_Discountable_YN() As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(ByVal value As String)
            ' The string is stored as passed, without trimming or case change, both when it is
            ' compared and when it is kept.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_POS_Discountable_YN) Then
                m_POS_Discountable_YN = value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf Not String.IsNullOrEmpty(m_POS_Discountable_YN) And String.IsNullOrEmpty(value) Then
                m_POS_Discountable_YN = value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_POS_Discountable_YN) AndAlso Not (value.Equals(m_POS_Discountable_YN)) Then
                m_POS_Discountable_YN = value
                NotifyPropertyChanged("POS_Discountable_YN")
            End If
        End Set
    End Property

    Public Property Food_Stamps_YN() As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Food_Stamps_YN) Then
                m_Food_Stamps_YN = value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf Not String.IsNullOrEmpty(m_Food_Stamps_YN) And String.IsNullOrEmpty(value) Then
                m_Food_Stamps_YN = value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Food_Stamps_YN) AndAlso Not (value.Equals(m_Food_Stamps_YN)) Then
                m_Food_Stamps_YN = value
                NotifyPropertyChanged("Food_Stamps_YN")
            End If
        End Set
    End Property

    Public Property Dept_ID() As Decimal?
        Get
            If m_Dept_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Dept_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Dept_ID, Category_ID and Sub_Category_ID are set independently. No setter checks
            ' that they agree, or clears the lower levels when a higher one changes.
            If Not value Is Nothing And m_Dept_ID Is Nothing Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf Not m_Dept_ID Is Nothing And value Is Nothing Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Dept_ID Is Nothing AndAlso Not (value.Equals(m_Dept_ID)) Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property

    Public Property Category_ID() As Decimal?
        Get
            If m_Category_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Category_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If Not value Is Nothing And m_Category_ID Is Nothing Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf Not m_Category_ID Is Nothing And value Is Nothing Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Category_ID Is Nothing AndAlso Not (value.Equals(m_Category_ID)) Then
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property

    Public Property Sub_Category_ID() As Decimal?
        Get
            If m_Sub_Category_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Sub_Category_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If Not value Is Nothing And m_Sub_Category_ID Is Nothing Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf Not m_Sub_Category_ID Is Nothing And value Is Nothing Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Sub_Category_ID Is Nothing AndAlso Not (value.Equals(m_Sub_Category_ID)) Then
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property

    Public Property Cost_NR() As Decimal?
        Get
            If m_Cost_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Cost_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Cost_NR is not checked against Unit_Price_NR or Reg_Sell_Price_NR, so a cost above
            ' either price is stored as given.
            If Not value Is Nothing And m_Cost_NR Is Nothing Then
                m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            ElseIf Not m_Cost_NR Is Nothing And value Is Nothing Then
                m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            ElseIf Not value Is Nothing AndAlso Not m_Cost_NR Is Nothing AndAlso Not (value.Equals(m_Cost_NR)) Then
                m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            End If
        End Set
    End Property

    Public Property Reg_Sell_Price_NR() As Decimal?
        Get
            If m_Reg_Sell_Price_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Reg_Sell_Price_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Reg_Sell_Price_NR is stored separately from Unit_Price_NR and Old_Price_NR. None of
            ' them is copied into another when one changes, so a price change must be made on each
            ' column that should show it.
            If Not value Is Nothing And m_Reg_Sell_Price_NR Is Nothing Then
                m_Reg_Sell_Price_NR = value
                NotifyPropertyChanged("Reg_Sell_Price_NR")
            ElseIf Not m_Reg_Sell_Price_NR Is Nothing And value Is Nothing Then
                m_Reg_Sell_Price_NR = value
                NotifyPropertyChanged("Reg_Sell_Price_NR")
            ElseIf Not value Is Nothing AndAlso Not m_Reg_Sell_Price_NR Is Nothing AndAlso Not (value.Equals(m_Reg_Sell_Price_NR)) Then
                m_Reg_Sell_Price_NR = value
                NotifyPropertyChanged("Reg_Sell_Price_NR")
            End If
        End Set
    End Property

    Public Property POS_Sale_NR() As Decimal?
        Get
            If m_POS_Sale_NR Is Nothing Then
                Return Nothing
            Else
                Return m_POS_Sale_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If Not value Is Nothing And m_POS_Sale_NR Is Nothing Then
                m_POS_Sale_NR = value
                NotifyPropertyChanged("POS_Sale_NR")
            ElseIf Not m_POS_Sale_NR Is Nothing And value Is Nothing Then
                m_POS_Sale_NR = value
                NotifyPropertyChanged("POS_Sale_NR")
            ElseIf Not value Is Nothing AndAlso Not m_POS_Sale_NR Is Nothing AndAlso Not (value.Equals(m_POS_Sale_NR)) Then
                m_POS_Sale_NR = value
                NotifyPropertyChanged("POS_Sale_NR")
            End If
        End Set
    End Property

    Public Property Dol_Sold_NR() As Decimal?
        Get
            If m_Dol_Sold_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Dol_Sold_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Dol_Sold_NR keeps whatever was last assigned, loaded or passed to the full
            ' constructor. It is not recomputed when Qty_Sold_NR or Unit_Price_NR changes.
            If Not value Is Nothing And m_Dol_Sold_NR Is Nothing Then
                m_Dol_Sold_NR = value
                NotifyPropertyChanged("Dol_Sold_NR")
            ElseIf Not m_Dol_Sold_NR Is Nothing And value Is Nothing Then
                m_Dol_Sold_NR = value
                NotifyPropertyChanged("Dol_Sold_NR")
            ElseIf Not value Is Nothing AndAlso Not m_Dol_Sold_NR Is Nothing AndAlso Not (value.Equals(m_Dol_Sold_NR)) Then
                m_Dol_Sold_NR = value
                NotifyPropertyChanged("Dol_Sold_NR")
            End If
        End Set
    End Property

    Public Property Account_Tx() As String
        Get
            Return m_Account_Tx
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Account_Tx) Then
                m_Account_Tx = value
                NotifyPropertyChanged("Account_Tx")
            ElseIf Not String.IsNullOrEmpty(m_Account_Tx) And String.IsNullOrEmpty(value) Then
                m_Account_Tx = value
                NotifyPropertyChanged("Account_Tx")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Account_Tx) AndAlso Not (value.Equals(m_Account_Tx)) Then
                m_Account_Tx = value
                NotifyPropertyChanged("Account_Tx")
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            ' Creat_BY keeps whatever text it is given and can be overwritten later. No setter
            ' fills it in from Mod_BY or from anything else.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not (value.Equals(m_Creat_BY)) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Creat_DT() As Date?
        Get
            If m_Creat_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal value As Date?)
            ' Creat_DT can be reassigned like any other column after it is first set. Nothing here
            ' keeps it fixed or checks it against Mod_DT.
            If Not value Is Nothing And m_Creat_DT Is Nothing Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Not m_Creat_DT Is Nothing And value Is Nothing Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Not value Is Nothing AndAlso Not m_Creat_DT Is Nothing AndAlso Not (value.Equals(m_Creat_DT)) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            ' No setter stamps Mod_BY or Mod_DT when another column changes. These columns move
            ' only when they are assigned, loaded from a dto or passed to the full constructor.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not (value.Equals(m_Mod_BY)) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT() As Date?
        Get
            If m_Mod_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal value As Date?)
            ' Example: Mod_DT moving from one moment to a later one takes the third branch, and
            ' moving it from a value to Nothing takes the second. Both raise Mod_DT.
            If Not value Is Nothing And m_Mod_DT Is Nothing Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Not m_Mod_DT Is Nothing And value Is Nothing Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Not value Is Nothing AndAlso Not m_Mod_DT Is Nothing AndAlso Not (value.Equals(m_Mod_DT)) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            ' Activ_YN and Void_YN are separate strings. Setting either one does not change the
            ' other, and does not change IsDeleted.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not (value.Equals(m_Activ_YN)) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property Store_ID() As Decimal?
        Get
            If m_Store_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Store_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Store_ID is stored like any other number. The setter does not relate it to
            ' ParentList or to the other objects in that list.
            If Not value Is Nothing And m_Store_ID Is Nothing Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf Not m_Store_ID Is Nothing And value Is Nothing Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Store_ID Is Nothing AndAlso Not (value.Equals(m_Store_ID)) Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    Public Property Ext_Price_NR() As Decimal?
        Get
            If m_Ext_Price_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Ext_Price_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Ext_Price_NR, like Dol_Sold_NR, is a stored value. It is not recomputed from
            ' Qty_Sold_NR, Unit_Price_NR or Percent_NR.
            If Not value Is Nothing And m_Ext_Price_NR Is Nothing Then
                m_Ext_Price_NR = value
                NotifyPropertyChanged("Ext_Price_NR")
            ElseIf Not m_Ext_Price_NR Is Nothing And value Is Nothing Then
                m_Ext_Price_NR = value
                NotifyPropertyChanged("Ext_Price_NR")
            ElseIf Not value Is Nothing AndAlso Not m_Ext_Price_NR Is Nothing AndAlso Not (value.Equals(m_Ext_Price_NR)) Then
                m_Ext_Price_NR = value
                NotifyPropertyChanged("Ext_Price_NR")
            End If
        End Set
    End Property

    Public Property Ref_Price_CD() As String
        Get
            Return m_Ref_Price_CD
        End Get
        Set(ByVal value As String)
            ' Ref_Price_CD and Ref_Sale_Dtl_CD are independent strings. Writing one never changes,
            ' clears or announces the other.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Price_CD) Then
                m_Ref_Price_CD = value
                NotifyPropertyChanged("Ref_Price_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Price_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Price_CD = value
                NotifyPropertyChanged("Ref_Price_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Price_CD) AndAlso Not (value.Equals(m_Ref_Price_CD)) Then
                m_Ref_Price_CD = value
                NotifyPropertyChanged("Ref_Price_CD")
            End If
        End Set
    End Property

    Public Property Trans_DT() As Date?
        Get
            If m_Trans_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Trans_DT.Value
            End If
        End Get
        Set(ByVal value As Date?)
            ' Trans_DT and Sale_Dtl_DT are separate values. Changing one does not move the other,
            ' and neither is stamped automatically on set or load.
            If Not value Is Nothing And m_Trans_DT Is Nothing Then
                m_Trans_DT = value
                NotifyPropertyChanged("Trans_DT")
            ElseIf Not m_Trans_DT Is Nothing And value Is Nothing Then
                m_Trans_DT = value
                NotifyPropertyChanged("Trans_DT")
            ElseIf Not value Is Nothing AndAlso Not m_Trans_DT Is Nothing AndAlso Not (value.Equals(m_Trans_DT)) Then
                m_Trans_DT = value
                NotifyPropertyChanged("Trans_DT")
            End If
        End Set
    End Property

    Public Property Void_YN() As String
        Get
            Return m_Void_YN
        End Get
        Set(ByVal value As String)
            ' Void_YN is not tied to IsDeleted. GetDto copies both separately, so a voided line is
            ' sent with IsDeleted as it stands.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Void_YN) Then
                m_Void_YN = value
                NotifyPropertyChanged("Void_YN")
            ElseIf Not String.IsNullOrEmpty(m_Void_YN) And String.IsNullOrEmpty(value) Then
                m_Void_YN = value
                NotifyPropertyChanged("Void_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Void_YN) AndAlso Not (value.Equals(m_Void_YN)) Then
                m_Void_YN = value
                NotifyPropertyChanged("Void_YN")
            End If
        End Set
    End Property

    Public Property Cust_ID() As Decimal?
        Get
            If m_Cust_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Cust_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Cust_ID is not compared with Account_Tx, so either can change without the other.
            If Not value Is Nothing And m_Cust_ID Is Nothing Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            ElseIf Not m_Cust_ID Is Nothing And value Is Nothing Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            ElseIf Not value Is Nothing AndAlso Not m_Cust_ID Is Nothing AndAlso Not (value.Equals(m_Cust_ID)) Then
                m_Cust_ID = value
                NotifyPropertyChanged("Cust_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' UnappliedAmount subtracts this from Unit_Price_NR. Nothing here counts as zero there.
    ''' </summary>
    Public Property Payment_Dtls_NR() As Decimal?
        Get
            If m_Payment_Dtls_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Payment_Dtls_NR.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Example: with Unit_Price_NR at 40.00, moving this field from Nothing to 15.00 takes
            ' the first branch. UnappliedAmount then reads 25.00 instead of 40.00, while only
            ' Payment_Dtls_NR is announced.
            If Not value Is Nothing And m_Payment_Dtls_NR Is Nothing Then
                m_Payment_Dtls_NR = value
                NotifyPropertyChanged("Payment_Dtls_NR")
            ElseIf Not m_Payment_Dtls_NR Is Nothing And value Is Nothing Then
                m_Payment_Dtls_NR = value
                NotifyPropertyChanged("Payment_Dtls_NR")
            ElseIf Not value Is Nothing AndAlso Not m_Payment_Dtls_NR Is Nothing AndAlso Not (value.Equals(m_Payment_Dtls_NR)) Then
                m_Payment_Dtls_NR = value
                NotifyPropertyChanged("Payment_Dtls_NR")
            End If
        End Set
    End Property
#End Region

#Region " Public Orig Properties "
    ''' <summary>
    ''' These values move only when AcceptChanges runs. Assigning a property or calling
    ''' CancelEdit does not change them.
    ''' </summary>
    Public ReadOnly Property OriginalSale_Dtl_ID() As Decimal?
        Get
            ' Comparing OriginalSale_Dtl_ID with Sale_Dtl_ID shows whether the key moved since the
            ' last accept. Both read Nothing on an object that has never been accepted and has no
            ' key.
            Return m_OrgSale_Dtl_ID
        End Get
    End Property
    Public ReadOnly Property OriginalSale_ID() As Decimal?
        Get
            Return m_OrgSale_ID
        End Get
    End Property
    Public ReadOnly Property OriginalItem_ID() As Decimal?
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalSku_TX() As String
        Get
            Return m_OrgSku_TX
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalQty_Sold_NR() As Decimal?
        Get
            Return m_OrgQty_Sold_NR
        End Get
    End Property
    Public ReadOnly Property OriginalUnit_Price_NR() As Decimal?
        Get
            ' OriginalUnit_Price_NR and OriginalPayment_Dtls_NR give the paid and applied amounts
            ' as of the last accept. UnappliedAmount uses the current values, so it can differ
            ' from the same subtraction done on these two.
            Return m_OrgUnit_Price_NR
        End Get
    End Property
    Public ReadOnly Property OriginalTax_YN() As String
        Get
            Return m_OrgTax_YN
        End Get
    End Property
    Public ReadOnly Property OriginalPercent_NR() As Decimal?
        Get
            Return m_OrgPercent_NR
        End Get
    End Property
    Public ReadOnly Property OriginalScan_TX() As String
        Get
            Return m_OrgScan_TX
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Sale_Dtl_CD() As String
        Get
            Return m_OrgRef_Sale_Dtl_CD
        End Get
    End Property
    Public ReadOnly Property OriginalERRCRCT_YN() As String
        Get
            Return m_OrgERRCRCT_YN
        End Get
    End Property
    Public ReadOnly Property OriginalCalc_Qty_Sold() As Decimal?
        Get
            Return m_OrgCalc_Qty_Sold
        End Get
    End Property
    Public ReadOnly Property OriginalSale_Dtl_DT() As Date?
        Get
            Return m_OrgSale_Dtl_DT
        End Get
    End Property
    Public ReadOnly Property OriginalPOS_Sale_Dtl_ID() As Decimal?
        Get
            Return m_OrgPOS_Sale_Dtl_ID
        End Get
    End Property
    Public ReadOnly Property OriginalOld_Price_NR() As Decimal?
        Get
            Return m_OrgOld_Price_NR
        End Get
    End Property
    Public ReadOnly Property OriginalParent_POS_Sale_Dtl_ID() As Decimal?
        Get
            Return m_OrgParent_POS_Sale_Dtl_ID
        End Get
    End Property
    Public ReadOnly Property OriginalReturn_ID() As Decimal?
        Get
            Return m_OrgReturn_ID
        End Get
    End Property
    Public ReadOnly Property OriginalPOS_Discountable_YN() As String
        Get
            Return m_OrgPOS_Discountable_YN
        End Get
    End Property
    Public ReadOnly Property OriginalFood_Stamps_YN() As String
        Get
            Return m_OrgFood_Stamps_YN
        End Get
    End Property
    Public ReadOnly Property OriginalDept_ID() As Decimal?
        Get
            Return m_OrgDept_ID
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
    Public ReadOnly Property OriginalCost_NR() As Decimal?
        Get
            Return m_OrgCost_NR
        End Get
    End Property
    Public ReadOnly Property OriginalReg_Sell_Price_NR() As Decimal?
        Get
            Return m_OrgReg_Sell_Price_NR
        End Get
    End Property
    Public ReadOnly Property OriginalPOS_Sale_NR() As Decimal?
        Get
            Return m_OrgPOS_Sale_NR
        End Get
    End Property
    Public ReadOnly Property OriginalDol_Sold_NR() As Decimal?
        Get
            Return m_OrgDol_Sold_NR
        End Get
    End Property
    Public ReadOnly Property OriginalAccount_Tx() As String
        Get
            Return m_OrgAccount_Tx
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As Date?
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    Public ReadOnly Property OriginalStore_ID() As Decimal?
        Get
            Return m_OrgStore_ID
        End Get
    End Property
    Public ReadOnly Property OriginalExt_Price_NR() As Decimal?
        Get
            Return m_OrgExt_Price_NR
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Price_CD() As String
        Get
            Return m_OrgRef_Price_CD
        End Get
    End Property
    Public ReadOnly Property OriginalTrans_DT() As Date?
        Get
            Return m_OrgTrans_DT
        End Get
    End Property
    Public ReadOnly Property OriginalVoid_YN() As String
        Get
            Return m_OrgVoid_YN
        End Get
    End Property
    Public ReadOnly Property OriginalCust_ID() As Decimal?
        Get
            Return m_OrgCust_ID
        End Get
    End Property
    Public ReadOnly Property OriginalPayment_Dtls_NR() As Decimal?
        Get
            ' This can be Nothing while Payment_Dtls_NR holds a value, for example after the full
            ' constructor with no accept. Code comparing the two must treat Nothing as a state of
            ' its own.
            Return m_OrgPayment_Dtls_NR
        End Get
    End Property
#End Region

#Region " Properties "
    ''' <summary>
    ''' Boxes Sale_Dtl_ID. When that has no value the key is Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' The key is read through the getter on every call, so a later key change shows on the
            ' next read. A value already taken from PkId keeps the earlier boxed number.
            Return Sale_Dtl_ID
        End Get
    End Property
#End Region

#Region " Load/Unload DTO "
    ''' <summary>
    ''' Loads the values and accepts them as the new baseline in one call.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_HousePymtSaleDtl)
        ' Example: a dto with Unit_Price_NR 25.00, loaded through this overload, leaves both
        ' Unit_Price_NR and OriginalUnit_Price_NR at 25.00.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' StartDataLoad and EndDataLoad bracket the property writes. The values go through the
    ''' setters, so their change rules apply here. A field already equal to the dto's value is
    ''' not rewritten. An empty string in the dto leaves a stored Nothing as Nothing, and the
    ''' reverse. dto must not be Nothing, because its first member access would throw
    ''' NullReferenceException.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_HousePymtSaleDtl, ByVal Accept As Boolean)
        ' Every write below falls between StartDataLoad and EndDataLoad, the DtoGUID and IsDeleted
        ' writes included. m_Dto is replaced only after StartDataLoad runs, so that call still
        ' sees the previous dto.
        StartDataLoad()
        ' The passed dto is kept by reference as m_Dto until GetDto replaces it.
        m_Dto = dto
        ' The dto's DtoGUID replaces the object's own, so the next GetDto sends back the identity
        ' that arrived here.
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is taken from the dto before any column. This class's AcceptChanges copies no
        ' IsDeleted value into the Org fields, so accepting below does not record it as a
        ' baseline.
        Me.IsDeleted = dto.IsDeleted
        ' Sale_Dtl_ID is the first column loaded, so PkId already returns the dto's key while the
        ' remaining columns are written.
        Me.Sale_Dtl_ID = dto.Sale_Dtl_ID
        Me.Sale_ID = dto.Sale_ID
        Me.Item_ID = dto.Item_ID
        ' A dto Sku_TX that is Nothing or "" over a stored non-empty SKU takes the setter's second
        ' branch. It clears the field to the dto's form and calls NotifyPropertyChanged for
        ' Sku_TX.
        Me.Sku_TX = dto.Sku_TX
        Me.Name_TX = dto.Name_TX
        Me.Qty_Sold_NR = dto.Qty_Sold_NR
        ' A dto without a Unit_Price_NR value loads without error. UnappliedAmount then throws
        ' until a paid amount is assigned.
        Me.Unit_Price_NR = dto.Unit_Price_NR
        Me.Tax_YN = dto.Tax_YN
        Me.Percent_NR = dto.Percent_NR
        Me.Scan_TX = dto.Scan_TX
        Me.Ref_Sale_Dtl_CD = dto.Ref_Sale_Dtl_CD
        Me.ERRCRCT_YN = dto.ERRCRCT_YN
        Me.Calc_Qty_Sold = dto.Calc_Qty_Sold
        Me.Sale_Dtl_DT = dto.Sale_Dtl_DT
        Me.POS_Sale_Dtl_ID = dto.POS_Sale_Dtl_ID
        Me.Old_Price_NR = dto.Old_Price_NR
        Me.Parent_POS_Sale_Dtl_ID = dto.Parent_POS_Sale_Dtl_ID
        Me.Return_ID = dto.Return_ID
        Me.POS_Discountable_YN = dto.POS_Discountable_YN
        Me.Food_Stamps_YN = dto.Food_Stamps_YN
        Me.Dept_ID = dto.Dept_ID
        Me.Category_ID = dto.Category_ID
        Me.Sub_Category_ID = dto.Sub_Category_ID
        Me.Cost_NR = dto.Cost_NR
        Me.Reg_Sell_Price_NR = dto.Reg_Sell_Price_NR
        Me.POS_Sale_NR = dto.POS_Sale_NR
        Me.Dol_Sold_NR = dto.Dol_Sold_NR
        Me.Account_Tx = dto.Account_Tx
        Me.Creat_BY = dto.Creat_BY
        Me.Creat_DT = dto.Creat_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Activ_YN = dto.Activ_YN
        Me.Store_ID = dto.Store_ID
        Me.Ext_Price_NR = dto.Ext_Price_NR
        Me.Ref_Price_CD = dto.Ref_Price_CD
        Me.Trans_DT = dto.Trans_DT
        Me.Void_YN = dto.Void_YN
        Me.Cust_ID = dto.Cust_ID
        ' This is the last column. Once it is written, UnappliedAmount reflects both loaded
        ' amounts, provided the dto carried a Unit_Price_NR value.
        Me.Payment_Dtls_NR = dto.Payment_Dtls_NR

        EndDataLoad()
        ' The accept step runs after EndDataLoad, so the Original* values match what was just
        ' loaded. With Accept False the Original* fields keep their earlier values. Child dtos
        ' are loaded after this step in both cases.
        If Accept Then AcceptChanges()
        ' LoadDataInChildDtos runs last, after EndDataLoad and any accept. It therefore sees this
        ' object's columns already loaded and, when Accept is True, already recorded as Original*
        ' values.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on every call and keeps it as m_Dto. A caller holding an earlier result
    ''' does not see later edits, and that earlier dto is no longer referenced here.
    ''' </summary>
    Public Function GetDto() As dtoV_HousePymtSaleDtl
        ' The dto kept by LoadDataFromDto is dropped here. A caller still holding that dto does
        ' not see the values written by this method.
        m_Dto = New dtoV_HousePymtSaleDtl
        ' DtoGUID is copied unchanged. A dto built here and later passed back to LoadDataFromDto
        ' restores the same identity.
        m_Dto.DtoGUID = Me.DtoGUID
        ' IsDeleted is copied independently of the flags below, so a deleted object's dto can also
        ' carry IsInserted or HasChanges.
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence over HasChanges. An inserted object's dto gets
        ' IsInserted set and HasChanges left at the dto's default, even if the object has
        ' changes. An object that is neither inserted nor changed sets neither flag.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            ' HasChanges is only ever set to True here. For an object with no changes, the dto
            ' keeps its own default.
            m_Dto.HasChanges = True
        End If
        ' Each column is read through its getter, which returns the stored value as it is, so
        ' Nothing stays Nothing in the dto.
        m_Dto.Sale_Dtl_ID = Me.Sale_Dtl_ID
        m_Dto.Sale_ID = Me.Sale_ID
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Sku_TX = Me.Sku_TX
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Qty_Sold_NR = Me.Qty_Sold_NR
        ' The paid amount is sent as the stored Unit_Price_NR, not as UnappliedAmount. The dto
        ' carries both inputs and no derived unapplied figure.
        m_Dto.Unit_Price_NR = Me.Unit_Price_NR
        m_Dto.Tax_YN = Me.Tax_YN
        m_Dto.Percent_NR = Me.Percent_NR
        m_Dto.Scan_TX = Me.Scan_TX
        m_Dto.Ref_Sale_Dtl_CD = Me.Ref_Sale_Dtl_CD
        m_Dto.ERRCRCT_YN = Me.ERRCRCT_YN
        m_Dto.Calc_Qty_Sold = Me.Calc_Qty_Sold
        m_Dto.Sale_Dtl_DT = Me.Sale_Dtl_DT
        m_Dto.POS_Sale_Dtl_ID = Me.POS_Sale_Dtl_ID
        m_Dto.Old_Price_NR = Me.Old_Price_NR
        m_Dto.Parent_POS_Sale_Dtl_ID = Me.Parent_POS_Sale_Dtl_ID
        m_Dto.Return_ID = Me.Return_ID
        m_Dto.POS_Discountable_YN = Me.POS_Discountable_YN
        m_Dto.Food_Stamps_YN = Me.Food_Stamps_YN
        m_Dto.Dept_ID = Me.Dept_ID
        m_Dto.Category_ID = Me.Category_ID
        m_Dto.Sub_Category_ID = Me.Sub_Category_ID
        m_Dto.Cost_NR = Me.Cost_NR
        m_Dto.Reg_Sell_Price_NR = Me.Reg_Sell_Price_NR
        m_Dto.POS_Sale_NR = Me.POS_Sale_NR
        m_Dto.Dol_Sold_NR = Me.Dol_Sold_NR
        m_Dto.Account_Tx = Me.Account_Tx
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.Ext_Price_NR = Me.Ext_Price_NR
        m_Dto.Ref_Price_CD = Me.Ref_Price_CD
        m_Dto.Trans_DT = Me.Trans_DT
        m_Dto.Void_YN = Me.Void_YN
        m_Dto.Cust_ID = Me.Cust_ID
        ' Payment_Dtls_NR completes the columns. GetDto copies no Original* or Old value, so the
        ' dto holds only current values.
        m_Dto.Payment_Dtls_NR = Me.Payment_Dtls_NR

        ' Child dtos are gathered only after all scalar fields are filled.
        GetChildDtos()
        ' The returned instance is the one now held in m_Dto. Changes a caller makes to it are
        ' visible through m_Dto until the next GetDto or LoadDataFromDto replaces it.
        Return m_Dto
    End Function

    ''' <summary>
    ''' The clone gets a new DtoGUID so it is tracked apart from the source. It keeps the same
    ''' Sale_Dtl_ID and therefore the same PkId. Only the listed values are copied; IsDeleted,
    ''' ParentList, the Original and Old values and the editing state are not.
    ''' </summary>
    Public Function GetClone() As V_HousePymtSaleDtl
        ' The clone is built with the default constructor and then filled through the setters,
        ' so it raises property-change notifications and the setter rules apply. For example,
        ' a source field holding "" is not copied onto a clone field that is Nothing.
        Return New V_HousePymtSaleDtl With {.DtoGUID = Guid.NewGuid(), _
            .Sale_Dtl_ID = Me.Sale_Dtl_ID, _
            .Sale_ID = Me.Sale_ID, _
            .Item_ID = Me.Item_ID, _
            .Sku_TX = Me.Sku_TX, _
            .Name_TX = Me.Name_TX, _
            .Qty_Sold_NR = Me.Qty_Sold_NR, _
            .Unit_Price_NR = Me.Unit_Price_NR, _
            .Tax_YN = Me.Tax_YN, _
            .Percent_NR = Me.Percent_NR, _
            .Scan_TX = Me.Scan_TX, _
            .Ref_Sale_Dtl_CD = Me.Ref_Sale_Dtl_CD, _
            .ERRCRCT_YN = Me.ERRCRCT_YN, _
            .Calc_Qty_Sold = Me.Calc_Qty_Sold, _
            .Sale_Dtl_DT = Me.Sale_Dtl_DT, _
            .POS_Sale_Dtl_ID = Me.POS_Sale_Dtl_ID, _
            .Old_Price_NR = Me.Old_Price_NR, _
            .Parent_POS_Sale_Dtl_ID = Me.Parent_POS_Sale_Dtl_ID, _
            .Return_ID = Me.Return_ID, _
            .POS_Discountable_YN = Me.POS_Discountable_YN, _
            .Food_Stamps_YN = Me.Food_Stamps_YN, _
            .Dept_ID = Me.Dept_ID, _
            .Category_ID = Me.Category_ID, _
            .Sub_Category_ID = Me.Sub_Category_ID, _
            .Cost_NR = Me.Cost_NR, _
            .Reg_Sell_Price_NR = Me.Reg_Sell_Price_NR, _
            .POS_Sale_NR = Me.POS_Sale_NR, _
            .Dol_Sold_NR = Me.Dol_Sold_NR, _
            .Account_Tx = Me.Account_Tx, _
            .Creat_BY = Me.Creat_BY, _
            .Creat_DT = Me.Creat_DT, _
            .Mod_BY = Me.Mod_BY, _
            .Mod_DT = Me.Mod_DT, _
            .Activ_YN = Me.Activ_YN, _
            .Store_ID = Me.Store_ID, _
            .Ext_Price_NR = Me.Ext_Price_NR, _
            .Ref_Price_CD = Me.Ref_Price_CD, _
            .Trans_DT = Me.Trans_DT, _
            .Void_YN = Me.Void_YN, _
            .Cust_ID = Me.Cust_ID, _
            .Payment_Dtls_NR = Me.Payment_Dtls_NR}
    End Function
#End Region

End Class

#End Region
