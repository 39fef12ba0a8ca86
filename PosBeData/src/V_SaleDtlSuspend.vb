Imports System
Imports System.Collections.Generic

Imports GalriVik
''' <summary>
''' Business object for one line of a suspended sale. It keeps three copies of every field: the
''' current values, a snapshot taken by BeginEdit (the m_Old fields), and the values last
''' accepted by AcceptChanges (the m_Org fields).
''' </summary>
Public Class V_SaleDtlSuspend
    Inherits BaseBizDataObject
    ''' <summary>
    ''' Identity carried to and from the transfer object. The parameterized constructor does not
    ''' set it, so a caller that needs one must assign it or load from a dto.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the last dto loaded by LoadDataFromDto or built by GetDto. GetDto replaces it on
    ''' every call.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_SaleDtlSuspend
    ''' <summary>
    ''' Current value of the line key. PkId returns it through the Sale_Dtl_ID getter, so a line
    ''' that has no id yet reports Nothing as its key. Each current field in this block has a
    ''' matching m_Old and m_Org field, and AcceptChanges, BeginEdit and CancelEdit each copy the
    ''' whole set in the same declaration order.
    ''' </summary>
    Private m_Sale_Dtl_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Copied to and from the dto with the other decimal fields. No code in this class checks it
    ''' against Sale_Dtl_ID or against any other field, so any combination of values can be stored.
    ''' </summary>
    Private m_Sale_ID As Nullable(Of Decimal)
    Private m_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Text fields hold either Nothing or a string. Only the constructor and CancelEdit write them
    ''' directly and so keep the difference between Nothing and "". The property setters treat the
    ''' two as one empty state.
    ''' </summary>
    Private m_Sku_TX As String
    Private m_Name_TX As String
    ''' <summary>
    ''' Quantity is held as Nullable(Of Decimal), so fractional amounts and Nothing are both
    ''' representable. Nothing in this class derives it from Calc_Qty_Sold or the other way round,
    ''' and each is stored and copied on its own.
    ''' </summary>
    Private m_Qty_Sold_NR As Nullable(Of Decimal)
    Private m_Unit_Price_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Flag-style text is stored as given. No code here limits it to particular letters or lengths,
    ''' or converts it to a Boolean.
    ''' </summary>
    Private m_Tax_YN As String
    Private m_Percent_NR As Nullable(Of Decimal)
    Private m_Scan_TX As String
    ''' <summary>
    ''' A text code, held and compared with the same Nothing-or-empty rules as the other string
    ''' fields.
    ''' </summary>
    Private m_Ref_Sale_Dtl_CD As String
    Private m_ERRCRCT_YN As String
    ''' <summary>
    ''' Unlike its neighbours it has no type suffix in its name, but it is still Nullable(Of
    ''' Decimal) and is handled exactly like the _NR fields in every method of this class.
    ''' </summary>
    Private m_Calc_Qty_Sold As Nullable(Of Decimal)
    ''' <summary>
    ''' DateTime fields keep whatever Kind the assigned value carries. The setters compare only the
    ''' instant, so an equal instant in another Kind does not replace the stored one.
    ''' </summary>
    Private m_Sale_Dtl_DT As Nullable(Of DateTime)
    Private m_POS_Sale_Dtl_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' An ordinary data field, not part of the m_Old snapshot group despite its prefix. Its
    ''' accepted copy is m_OrgOld_Price_NR, and BeginEdit and CancelEdit move it through
    ''' m_OldOld_Price_NR.
    ''' </summary>
    Private m_Old_Price_NR As Nullable(Of Decimal)
    Private m_Parent_POS_Sale_Dtl_ID As Nullable(Of Decimal)
    Private m_Return_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Free text, replaced as a whole when it changes. Nothing here parses, splits or merges its
    ''' content.
    ''' </summary>
    Private m_Modifiers_TX As String
    Private m_POS_Discountable_YN As String
    Private m_Food_Stamps_YN As String
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Sub_Category_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Cost_NR, Reg_Sell_Price_NR and Unit_Price_NR are independent fields. No code in this class
    ''' compares one price with another or derives one from the rest.
    ''' </summary>
    Private m_Cost_NR As Nullable(Of Decimal)
    Private m_Reg_Sell_Price_NR As Nullable(Of Decimal)
    Private m_POS_Sale_NR As Nullable(Of Decimal)
    ''' <summary>
    ''' Stored as supplied by a caller or a dto. No amount here is recomputed from quantity and
    ''' price.
    ''' </summary>
    Private m_Dol_Sold_NR As Nullable(Of Decimal)
    Private m_Account_Tx As String
    ''' <summary>
    ''' The creation and modification fields are plain data here. Nothing in this class stamps a
    ''' user or time on change, on load or on accept, so they change only when assigned.
    ''' </summary>
    Private m_Creat_BY As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Activ_YN As String
    ''' <summary>
    ''' Store_ID is stored without any link to the other ids in this class.
    ''' </summary>
    Private m_Store_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Ext_Price_NR is not calculated from Qty_Sold_NR and Unit_Price_NR anywhere in this class.
    ''' For a line of 3 at 2.00, it holds whatever was last assigned, not 6.00.
    ''' </summary>
    Private m_Ext_Price_NR As Nullable(Of Decimal)
    Private m_Ref_Price_CD As String
    Private m_Trans_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Void_YN is only stored and copied. No method in this class skips or treats a voided line
    ''' differently.
    ''' </summary>
    Private m_Void_YN As String
    ''' <summary>
    ''' Pre-edit snapshot, filled only by BeginEdit and read back only by CancelEdit.
    ''' </summary>
    Private m_OldSale_Dtl_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The m_Old fields mirror the current set one for one. A field added to the current set needs
    ''' a matching line in BeginEdit and in CancelEdit, or cancelling leaves that field at its
    ''' edited value.
    ''' </summary>
    Private m_OldSale_ID As Nullable(Of Decimal)
    Private m_OldItem_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Until the first BeginEdit these snapshot fields stay at their defaults, Nothing for every
    ''' type used here. CancelEdit reads them only when m_Editing is set, so those defaults are not
    ''' copied back by a cancel outside a session.
    ''' </summary>
    Private m_OldSku_TX As String
    Private m_OldName_TX As String
    Private m_OldQty_Sold_NR As Nullable(Of Decimal)
    Private m_OldUnit_Price_NR As Nullable(Of Decimal)
    Private m_OldTax_YN As String
    Private m_OldPercent_NR As Nullable(Of Decimal)
    Private m_OldScan_TX As String
    Private m_OldRef_Sale_Dtl_CD As String
    Private m_OldERRCRCT_YN As String
    Private m_OldCalc_Qty_Sold As Nullable(Of Decimal)
    Private m_OldSale_Dtl_DT As Nullable(Of DateTime)
    Private m_OldPOS_Sale_Dtl_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Snapshot of the Old_Price_NR data field. The extra "Old" is the snapshot prefix, not a
    ''' second price.
    ''' </summary>
    Private m_OldOld_Price_NR As Nullable(Of Decimal)
    Private m_OldParent_POS_Sale_Dtl_ID As Nullable(Of Decimal)
    Private m_OldReturn_ID As Nullable(Of Decimal)
    Private m_OldModifiers_TX As String
    Private m_OldPOS_Discountable_YN As String
    Private m_OldFood_Stamps_YN As String
    Private m_OldDept_ID As Nullable(Of Decimal)
    Private m_OldCategory_ID As Nullable(Of Decimal)
    Private m_OldSub_Category_ID As Nullable(Of Decimal)
    Private m_OldCost_NR As Nullable(Of Decimal)
    Private m_OldReg_Sell_Price_NR As Nullable(Of Decimal)
    Private m_OldPOS_Sale_NR As Nullable(Of Decimal)
    Private m_OldDol_Sold_NR As Nullable(Of Decimal)
    Private m_OldAccount_Tx As String
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldActiv_YN As String
    Private m_OldStore_ID As Nullable(Of Decimal)
    Private m_OldExt_Price_NR As Nullable(Of Decimal)
    Private m_OldRef_Price_CD As String
    Private m_OldTrans_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Last of the snapshot set. The order of this block matches the current fields, which keeps
    ''' the copy lists in BeginEdit and CancelEdit easy to check line by line.
    ''' </summary>
    Private m_OldVoid_YN As String
    ''' <summary>
    ''' Values as of the last AcceptChanges, exposed through the Original properties. They stay
    ''' Nothing until AcceptChanges runs at least once.
    ''' </summary>
    Private m_OrgSale_Dtl_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Written only by AcceptChanges and read only by the Original properties. Nothing in this
    ''' class resets them, so they keep the last accepted values even after CancelEdit or a later
    ''' load with Accept set to False.
    ''' </summary>
    Private m_OrgSale_ID As Nullable(Of Decimal)
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgSku_TX As String
    Private m_OrgName_TX As String
    Private m_OrgQty_Sold_NR As Nullable(Of Decimal)
    Private m_OrgUnit_Price_NR As Nullable(Of Decimal)
    Private m_OrgTax_YN As String
    Private m_OrgPercent_NR As Nullable(Of Decimal)
    Private m_OrgScan_TX As String
    Private m_OrgRef_Sale_Dtl_CD As String
    Private m_OrgERRCRCT_YN As String
    Private m_OrgCalc_Qty_Sold As Nullable(Of Decimal)
    Private m_OrgSale_Dtl_DT As Nullable(Of DateTime)
    Private m_OrgPOS_Sale_Dtl_ID As Nullable(Of Decimal)
    Private m_OrgOld_Price_NR As Nullable(Of Decimal)
    Private m_OrgParent_POS_Sale_Dtl_ID As Nullable(Of Decimal)
    Private m_OrgReturn_ID As Nullable(Of Decimal)
    Private m_OrgModifiers_TX As String
    Private m_OrgPOS_Discountable_YN As String
    Private m_OrgFood_Stamps_YN As String
    Private m_OrgDept_ID As Nullable(Of Decimal)
    Private m_OrgCategory_ID As Nullable(Of Decimal)
    Private m_OrgSub_Category_ID As Nullable(Of Decimal)
    Private m_OrgCost_NR As Nullable(Of Decimal)
    Private m_OrgReg_Sell_Price_NR As Nullable(Of Decimal)
    Private m_OrgPOS_Sale_NR As Nullable(Of Decimal)
    Private m_OrgDol_Sold_NR As Nullable(Of Decimal)
    Private m_OrgAccount_Tx As String
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgActiv_YN As String
    Private m_OrgStore_ID As Nullable(Of Decimal)
    Private m_OrgExt_Price_NR As Nullable(Of Decimal)
    Private m_OrgRef_Price_CD As String
    Private m_OrgTrans_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Last of the accepted set. A new field needs an m_Org copy in AcceptChanges and an Original
    ''' property, or its accepted value cannot be read back.
    ''' </summary>
    Private m_OrgVoid_YN As String
    ''' <summary>
    ''' Friend so the owning collection can set it directly. CancelEdit uses it to drop a new,
    ''' cancelled line from the list.
    ''' </summary>
    Friend m_ParentList As V_SaleDtlSuspendCollection

#Region "Constructors"
    ''' <summary>
    ''' LoadNew runs only here. The parameterized constructor skips it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' Runs after the base constructor has finished, so any base state it relies on is already
        ' set up.
        LoadNew()
    End Sub
    ''' <summary>
    ''' Takes one argument per current field, in the same order as the field declarations.
    ''' Neighbouring parameters often share a type, such as nSku_TX and nName_TX, so swapping two
    ''' arguments of the same type compiles and silently stores each value in the wrong field.
    ''' </summary>
    Public Sub New(
            ByVal nSale_Dtl_ID As Nullable(Of Decimal), _
            ByVal nSale_ID As Nullable(Of Decimal), _
                ByVal nItem_ID As Nullable(Of Decimal), _
                ByVal nSku_TX As String, _
                ByVal nName_TX As String, _
                ByVal nQty_Sold_NR As Nullable(Of Decimal), _
                ByVal nUnit_Price_NR As Nullable(Of Decimal), _
                ByVal nTax_YN As String, _
                ByVal nPercent_NR As Nullable(Of Decimal), _
                ByVal nScan_TX As String, _
                ByVal nRef_Sale_Dtl_CD As String, _
                ByVal nERRCRCT_YN As String, _
                ByVal nCalc_Qty_Sold As Nullable(Of Decimal), _
                ByVal nSale_Dtl_DT As Nullable(Of DateTime), _
                ByVal nPOS_Sale_Dtl_ID As Nullable(Of Decimal), _
                ByVal nOld_Price_NR As Nullable(Of Decimal), _
                ByVal nParent_POS_Sale_Dtl_ID As Nullable(Of Decimal), _
                ByVal nReturn_ID As Nullable(Of Decimal), _
                ByVal nModifiers_TX As String, _
                ByVal nPOS_Discountable_YN As String, _
                ByVal nFood_Stamps_YN As String, _
                ByVal nDept_ID As Nullable(Of Decimal), _
                ByVal nCategory_ID As Nullable(Of Decimal), _
                ByVal nSub_Category_ID As Nullable(Of Decimal), _
                ByVal nCost_NR As Nullable(Of Decimal), _
                ByVal nReg_Sell_Price_NR As Nullable(Of Decimal), _
                ByVal nPOS_Sale_NR As Nullable(Of Decimal), _
                ByVal nDol_Sold_NR As Nullable(Of Decimal), _
                ByVal nAccount_Tx As String, _
                ByVal nCreat_BY As String, _
                ByVal nCreat_DT As Nullable(Of DateTime), _
                ByVal nMod_BY As String, _
                ByVal nMod_DT As Nullable(Of DateTime), _
                ByVal nActiv_YN As String, _
                ByVal nStore_ID As Nullable(Of Decimal), _
                ByVal nExt_Price_NR As Nullable(Of Decimal), _
                ByVal nRef_Price_CD As String, _
                ByVal nTrans_DT As Nullable(Of DateTime), _
                ByVal nVoid_YN As String)
        ' Fields are assigned directly rather than through the properties. No change notices
        ' are raised, the original values stay Nothing, and DtoGUID is left unset until
        ' AcceptChanges or a dto load.
        MyBase.New()
        ' Because the setters are bypassed, each value is stored exactly as passed, including the
        ' difference between Nothing and "" that the text setters would blur.
        m_Sale_Dtl_ID = nSale_Dtl_ID
        m_Sale_ID = nSale_ID
        m_Item_ID = nItem_ID
        m_Sku_TX = nSku_TX
        m_Name_TX = nName_TX
        m_Qty_Sold_NR = nQty_Sold_NR
        m_Unit_Price_NR = nUnit_Price_NR
        m_Tax_YN = nTax_YN
        m_Percent_NR = nPercent_NR
        m_Scan_TX = nScan_TX
        m_Ref_Sale_Dtl_CD = nRef_Sale_Dtl_CD
        m_ERRCRCT_YN = nERRCRCT_YN
        m_Calc_Qty_Sold = nCalc_Qty_Sold
        m_Sale_Dtl_DT = nSale_Dtl_DT
        m_POS_Sale_Dtl_ID = nPOS_Sale_Dtl_ID
        ' nOld_Price_NR fills the data field m_Old_Price_NR, not the snapshot field
        ' m_OldOld_Price_NR.
        m_Old_Price_NR = nOld_Price_NR
        m_Parent_POS_Sale_Dtl_ID = nParent_POS_Sale_Dtl_ID
        m_Return_ID = nReturn_ID
        m_Modifiers_TX = nModifiers_TX
        m_POS_Discountable_YN = nPOS_Discountable_YN
        m_Food_Stamps_YN = nFood_Stamps_YN
        m_Dept_ID = nDept_ID
        m_Category_ID = nCategory_ID
        m_Sub_Category_ID = nSub_Category_ID
        m_Cost_NR = nCost_NR
        m_Reg_Sell_Price_NR = nReg_Sell_Price_NR
        m_POS_Sale_NR = nPOS_Sale_NR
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
    End Sub

#End Region

    ''' <summary>
    ''' The collection this line belongs to, or Nothing when it stands alone. A Nothing value
    ''' only disables the removal step in CancelEdit.
    ''' </summary>
    Public Property ParentList() As V_SaleDtlSuspendCollection
        Get
            ' Returns the field directly. m_ParentList is Friend, so other code in the same
            ' assembly can change it without going through this property.
            Return m_ParentList
        End Get
        Set(ByVal value As V_SaleDtlSuspendCollection)
            ' Assigning a list here does not add the line to it or remove it from an earlier one.
            ' It only changes which list a later CancelEdit removes the line from.
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the new originals. The m_Org copies are taken before the base
    ''' AcceptChanges runs, so base logic that reads the Original properties already sees the
    ''' accepted values.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Each m_Org field takes the current value. Nullable values are copied by value and
        ' strings are immutable, so later edits to the current fields cannot alter these
        ' originals.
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
        ' The data field Old_Price_NR is accepted into m_OrgOld_Price_NR. This line does not
        ' involve the m_Old snapshot.
        m_OrgOld_Price_NR = m_Old_Price_NR
        m_OrgParent_POS_Sale_Dtl_ID = m_Parent_POS_Sale_Dtl_ID
        m_OrgReturn_ID = m_Return_ID
        m_OrgModifiers_TX = m_Modifiers_TX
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
        ' The lines above write only m_Org fields. This method itself leaves the m_Old snapshot
        ' and m_Editing untouched.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Only the first BeginEdit of an edit session takes the snapshot. Repeated calls while
    ''' m_Editing is set keep the first snapshot, so CancelEdit always returns to the state from
    ''' before the session began.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            ' Worked case: Qty_Sold_NR is 1, BeginEdit runs, Qty is set to 3, BeginEdit runs
            ' again, and Qty is set to 5. This block ran only the first time, so CancelEdit
            ' restores 1, not 3.
            m_OldSale_Dtl_ID = m_Sale_Dtl_ID
            m_OldSale_ID = m_Sale_ID
            m_OldItem_ID = m_Item_ID
            m_OldSku_TX = m_Sku_TX
            m_OldName_TX = m_Name_TX
            m_OldQty_Sold_NR = m_Qty_Sold_NR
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
            m_OldModifiers_TX = m_Modifiers_TX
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
        End If
        ' Set on every call, nested ones included. Among the methods in this class, only
        ' CancelEdit clears it.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot by writing the fields directly, bypassing the setters. No change
    ''' notices are raised for restored values, so bound views may need a refresh.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Without an open edit session there is no valid snapshot, and the fields are left
        ' alone.
        If m_Editing Then
            ' Copies run from each m_Old field back into its current field. Afterwards the current
            ' values equal those at the first BeginEdit of the session, however many setters ran
            ' in between. The m_Org originals are not touched.
            m_Sale_Dtl_ID = m_OldSale_Dtl_ID
            m_Sale_ID = m_OldSale_ID
            m_Item_ID = m_OldItem_ID
            m_Sku_TX = m_OldSku_TX
            m_Name_TX = m_OldName_TX
            m_Qty_Sold_NR = m_OldQty_Sold_NR
            m_Unit_Price_NR = m_OldUnit_Price_NR
            m_Tax_YN = m_OldTax_YN
            m_Percent_NR = m_OldPercent_NR
            m_Scan_TX = m_OldScan_TX
            m_Ref_Sale_Dtl_CD = m_OldRef_Sale_Dtl_CD
            m_ERRCRCT_YN = m_OldERRCRCT_YN
            m_Calc_Qty_Sold = m_OldCalc_Qty_Sold
            m_Sale_Dtl_DT = m_OldSale_Dtl_DT
            m_POS_Sale_Dtl_ID = m_OldPOS_Sale_Dtl_ID
            ' Restores the data field Old_Price_NR from its snapshot. The doubled prefix on the
            ' source field is intended and follows the naming of the snapshot group.
            m_Old_Price_NR = m_OldOld_Price_NR
            m_Parent_POS_Sale_Dtl_ID = m_OldParent_POS_Sale_Dtl_ID
            m_Return_ID = m_OldReturn_ID
            m_Modifiers_TX = m_OldModifiers_TX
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
        End If
        ' This check sits outside the m_Editing test. A new object with a parent list is
        ' removed from that list on every CancelEdit, even when no edit was in progress.
        If m_NewObject And m_ParentList IsNot Nothing Then
            ' Remove receives this instance. m_ParentList is not cleared afterwards, so the line
            ' still refers to the list it was removed from, and a second CancelEdit on the same
            ' new line calls Remove again.
            m_ParentList.Remove(Me)
        End If
        ' Cleared last, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub


''' <summary>
''' Plain field access with no change notice. LoadDataFromDto and GetClone both set this.
''' </summary>
Public Property DtoGUID() As Guid
        Get
            ' Returns the stored Guid as is. It has no Nullable wrapper, so there is no empty
            ' branch as in the data properties.
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            ' No comparison and no notice. GetDto copies this value into every dto it builds, so
            ' whatever is set here travels with the next dto.
            m_DtoGUID = value
        End Set
End Property
''' <summary>
''' Sale_Dtl_ID is also what PkId returns, so assigning a new value through this setter changes the
''' reported key immediately, before any AcceptChanges.
''' </summary>
Public Property Sale_Dtl_ID() As Nullable(Of Decimal)
        Get
            ' Returns the stored nullable unchanged: Nothing when empty, otherwise the value.
            If Not m_Sale_Dtl_ID.HasValue Then
                Return Nothing
            Else 
                Return CType(m_Sale_Dtl_ID.Value, Decimal)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Stores the value and raises a notice only on a real change: empty to a value, a
            ' value to empty, or one value to a different one. Nothing to Nothing, or an equal
            ' value, leaves the field and listeners untouched.
            If value.HasValue And Not m_Sale_Dtl_ID.HasValue Then 
                m_Sale_Dtl_ID = value
                NotifyPropertyChanged("Sale_Dtl_ID")
            Else If m_Sale_Dtl_ID.HasValue And Not value.HasValue Then 
                m_Sale_Dtl_ID = value
                NotifyPropertyChanged("Sale_Dtl_ID")
            Else If value.HasValue AndAlso m_Sale_Dtl_ID.HasValue AndAlso  Not value.Equals(m_Sale_Dtl_ID) Then 
                ' Nullable(Of Decimal).Equals compares the numbers, not their representation, so
                ' 7.0 and 7 count as equal and this branch is skipped for them.
                m_Sale_Dtl_ID = value
                NotifyPropertyChanged("Sale_Dtl_ID")
            End If
        End Set
End Property

''' <summary>
''' Worked case: the stored value is 5 and the caller sets Nothing. The second branch stores Nothing
''' and raises Sale_ID. Setting Nothing again matches no branch, so nothing happens.
''' </summary>
Public Property Sale_ID() As Nullable(Of Decimal)
        Get
            If Not m_Sale_ID.HasValue Then
                Return Nothing
            Else 
                Return CType(m_Sale_ID.Value, Decimal)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Sale_ID.HasValue Then 
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            Else If m_Sale_ID.HasValue And Not value.HasValue Then 
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            Else If value.HasValue AndAlso m_Sale_ID.HasValue AndAlso  Not value.Equals(m_Sale_ID) Then 
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            End If
        End Set
End Property

''' <summary>
''' The first two branches use the non-short-circuit And, but both of its operands are plain
''' HasValue checks, so evaluating both cannot fail or change anything.
''' </summary>
Public Property Item_ID() As Nullable(Of Decimal)
        Get
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else 
                Return CType(m_Item_ID.Value, Decimal)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' The three branches cover empty to value, value to empty and value to a different
            ' value. The fourth combination, both empty or both equal, falls through on purpose
            ' and raises nothing.
            If value.HasValue And Not m_Item_ID.HasValue Then 
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            Else If m_Item_ID.HasValue And Not value.HasValue Then 
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            Else If value.HasValue AndAlso m_Item_ID.HasValue AndAlso  Not value.Equals(m_Item_ID) Then 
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
            ' IsNullOrEmpty treats Nothing and "" as the same. Setting "" over Nothing, or
            ' Nothing over "", changes nothing and raises no notice, so the field keeps
            ' whichever of the two it already had.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Sku_TX) Then 
                m_Sku_TX = value
                NotifyPropertyChanged("Sku_TX")
            Else If Not String.IsNullOrEmpty(m_Sku_TX) And String.IsNullOrEmpty(value) Then 
                m_Sku_TX = value
                NotifyPropertyChanged("Sku_TX")
            Else If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Sku_TX) AndAlso  Not value.Equals(m_Sku_TX) Then 
                ' This branch is reached only when both strings are non-empty, so the value.Equals
                ' test in its condition cannot be called on Nothing. The comparison is ordinal, so
                ' "abc" over "ABC" is stored and notified.
                m_Sku_TX = value
                NotifyPropertyChanged("Sku_TX")
            End If
        End Set
End Property

''' <summary>
''' Worked case: the stored value is "Soda" and the caller sets "". The second branch stores "" and
''' raises Name_TX. A following set to Nothing finds both sides empty, so "" stays and no notice is
''' raised.
''' </summary>
Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then 
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            Else If Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then 
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            Else If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso  Not value.Equals(m_Name_TX) Then 
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
End Property

Public Property Qty_Sold_NR() As Nullable(Of Decimal)
        Get
            If Not m_Qty_Sold_NR.HasValue Then
                Return Nothing
            Else 
                ' CType to Decimal and the implicit widening back to Nullable return the same
                ' value the field holds. The branch does not convert or round anything.
                Return CType(m_Qty_Sold_NR.Value, Decimal)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Follows the same rule as the decimal setters above. Setting 2.0 when 2 is stored
            ' raises no notice and keeps 2.
            If value.HasValue And Not m_Qty_Sold_NR.HasValue Then 
                m_Qty_Sold_NR = value
                NotifyPropertyChanged("Qty_Sold_NR")
            Else If m_Qty_Sold_NR.HasValue And Not value.HasValue Then 
                m_Qty_Sold_NR = value
                NotifyPropertyChanged("Qty_Sold_NR")
            Else If value.HasValue AndAlso m_Qty_Sold_NR.HasValue AndAlso  Not value.Equals(m_Qty_Sold_NR) Then 
                m_Qty_Sold_NR = value
                NotifyPropertyChanged("Qty_Sold_NR")
            End If
        End Set
End Property

''' <summary>
''' No range check: a negative, zero or very large decimal is stored as given. No arithmetic happens
''' in this setter, so there is no overflow path.
''' </summary>
Public Property Unit_Price_NR() As Nullable(Of Decimal)
        Get
            If Not m_Unit_Price_NR.HasValue Then
                Return Nothing
            Else 
                Return CType(m_Unit_Price_NR.Value, Decimal)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Unit_Price_NR.HasValue Then 
                m_Unit_Price_NR = value
                NotifyPropertyChanged("Unit_Price_NR")
            Else If m_Unit_Price_NR.HasValue And Not value.HasValue Then 
                m_Unit_Price_NR = value
                NotifyPropertyChanged("Unit_Price_NR")
            Else If value.HasValue AndAlso m_Unit_Price_NR.HasValue AndAlso  Not value.Equals(m_Unit_Price_NR) Then 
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
            ' Only Nothing or "" counts as unset here. Any other text, including whitespace,
            ' is stored and compared case-sensitively, so "y" replacing "Y" raises a notice.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Tax_YN) Then 
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            Else If Not String.IsNullOrEmpty(m_Tax_YN) And String.IsNullOrEmpty(value) Then 
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            Else If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Tax_YN) AndAlso  Not value.Equals(m_Tax_YN) Then 
                m_Tax_YN = value
                NotifyPropertyChanged("Tax_YN")
            End If
        End Set
End Property

''' <summary>
''' Stored as given. This class does no scaling between a fraction and a whole-number percentage.
''' </summary>
Public Property Percent_NR() As Nullable(Of Decimal)
        Get
            If Not m_Percent_NR.HasValue Then
                Return Nothing
            Else 
                Return CType(m_Percent_NR.Value, Decimal)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Percent_NR.HasValue Then 
                m_Percent_NR = value
                NotifyPropertyChanged("Percent_NR")
            Else If m_Percent_NR.HasValue And Not value.HasValue Then 
                m_Percent_NR = value
                NotifyPropertyChanged("Percent_NR")
            Else If value.HasValue AndAlso m_Percent_NR.HasValue AndAlso  Not value.Equals(m_Percent_NR) Then 
                m_Percent_NR = value
                NotifyPropertyChanged("Percent_NR")
            End If
        End Set
End Property

''' <summary>
''' Worked case: the stored value is "123" and the caller sets "123" again. The third branch finds
''' them equal, so there is no notice. Setting "0123" afterwards stores it and raises Scan_TX.
''' </summary>
Public Property Scan_TX() As String
        Get
            Return m_Scan_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Scan_TX) Then 
                m_Scan_TX = value
                NotifyPropertyChanged("Scan_TX")
            Else If Not String.IsNullOrEmpty(m_Scan_TX) And String.IsNullOrEmpty(value) Then 
                m_Scan_TX = value
                NotifyPropertyChanged("Scan_TX")
            Else If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Scan_TX) AndAlso  Not value.Equals(m_Scan_TX) Then 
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
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) Then 
                m_Ref_Sale_Dtl_CD = value
                ' The string passed to NotifyPropertyChanged must match the property name exactly.
                ' Renaming a property without changing this literal would leave listeners hearing
                ' the old name.
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            Else If Not String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) And String.IsNullOrEmpty(value) Then 
                m_Ref_Sale_Dtl_CD = value
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            Else If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) AndAlso  Not value.Equals(m_Ref_Sale_Dtl_CD) Then 
                m_Ref_Sale_Dtl_CD = value
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            End If
        End Set
End Property

''' <summary>
''' Any non-empty text is accepted. Nothing here limits it to one character or to a fixed set of
''' letters.
''' </summary>
Public Property ERRCRCT_YN() As String
        Get
            Return m_ERRCRCT_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_ERRCRCT_YN) Then 
                m_ERRCRCT_YN = value
                NotifyPropertyChanged("ERRCRCT_YN")
            Else If Not String.IsNullOrEmpty(m_ERRCRCT_YN) And String.IsNullOrEmpty(value) Then 
                m_ERRCRCT_YN = value
                NotifyPropertyChanged("ERRCRCT_YN")
            Else If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_ERRCRCT_YN) AndAlso  Not value.Equals(m_ERRCRCT_YN) Then 
                m_ERRCRCT_YN = value
                NotifyPropertyChanged("ERRCRCT_YN")
            End If
        End Set
End Property

''' <summary>
''' Uses the same change rule as the other decimals. No code here links it to Qty_Sold_NR, so
''' changing one does not update the other.
''' </summary>
Public Property Calc_Qty_Sold() As Nullable(Of Decimal)
        Get
            If Not m_Calc_Qty_Sold.HasValue Then
                Return Nothing
            Else 
                Return CType(m_Calc_Qty_Sold.Value, Decimal)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Calc_Qty_Sold.HasValue Then 
                m_Calc_Qty_Sold = value
                NotifyPropertyChanged("Calc_Qty_Sold")
            Else If m_Calc_Qty_Sold.HasValue And Not value.HasValue Then 
                m_Calc_Qty_Sold = value
                NotifyPropertyChanged("Calc_Qty_Sold")
            Else If value.HasValue AndAlso m_Calc_Qty_Sold.HasValue AndAlso  Not value.Equals(m_Calc_Qty_Sold) Then 
                m_Calc_Qty_Sold = value
                NotifyPropertyChanged("Calc_Qty_Sold")
            End If
        End Set
End Property

Public Property Sale_Dtl_DT() As Nullable(Of DateTime)
        Get
            If Not m_Sale_Dtl_DT.HasValue Then
                Return Nothing
            Else 
                Return CType(m_Sale_Dtl_DT.Value, DateTime)
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ' Empty-to-value and value-to-empty transitions follow the same rule as the
            ' decimal properties.
            If value.HasValue And Not m_Sale_Dtl_DT.HasValue Then 
                m_Sale_Dtl_DT = value
                NotifyPropertyChanged("Sale_Dtl_DT")
            Else If m_Sale_Dtl_DT.HasValue And Not value.HasValue Then 
                m_Sale_Dtl_DT = value
                NotifyPropertyChanged("Sale_Dtl_DT")
            Else If value.HasValue AndAlso m_Sale_Dtl_DT.HasValue AndAlso  Not value.Equals(m_Sale_Dtl_DT) Then 
                m_Sale_Dtl_DT = value
                NotifyPropertyChanged("Sale_Dtl_DT")
            End If
        End Set
End Property

''' <summary>
''' No code in this class relates this value to Sale_Dtl_ID or to Parent_POS_Sale_Dtl_ID. Each of
''' the three is set independently.
''' </summary>
Public Property POS_Sale_Dtl_ID() As Nullable(Of Decimal)
        Get
            If Not m_POS_Sale_Dtl_ID.HasValue Then
                Return Nothing
            Else 
                Return CType(m_POS_Sale_Dtl_ID.Value, Decimal)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_POS_Sale_Dtl_ID.HasValue Then 
                m_POS_Sale_Dtl_ID = value
                NotifyPropertyChanged("POS_Sale_Dtl_ID")
            Else If m_POS_Sale_Dtl_ID.HasValue And Not value.HasValue Then 
                m_POS_Sale_Dtl_ID = value
                NotifyPropertyChanged("POS_Sale_Dtl_ID")
            Else If value.HasValue AndAlso m_POS_Sale_Dtl_ID.HasValue AndAlso  Not value.Equals(m_POS_Sale_Dtl_ID) Then 
                m_POS_Sale_Dtl_ID = value
                NotifyPropertyChanged("POS_Sale_Dtl_ID")
            End If
        End Set
End Property

''' <summary>
''' This is the data property. Assigning it does not touch the m_Old snapshot fields that CancelEdit
''' reads.
''' </summary>
Public Property Old_Price_NR() As Nullable(Of Decimal)
        Get
            If Not m_Old_Price_NR.HasValue Then
                Return Nothing
            Else 
                Return CType(m_Old_Price_NR.Value, Decimal)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Old_Price_NR.HasValue Then 
                m_Old_Price_NR = value
                NotifyPropertyChanged("Old_Price_NR")
            Else If m_Old_Price_NR.HasValue And Not value.HasValue Then 
                m_Old_Price_NR = value
                NotifyPropertyChanged("Old_Price_NR")
            Else If value.HasValue AndAlso m_Old_Price_NR.HasValue AndAlso  Not value.Equals(m_Old_Price_NR) Then 
                m_Old_Price_NR = value
                NotifyPropertyChanged("Old_Price_NR")
            End If
        End Set
End Property

''' <summary>
''' Stored without any check that another line carries a matching POS_Sale_Dtl_ID.
''' </summary>
Public Property Parent_POS_Sale_Dtl_ID() As Nullable(Of Decimal)
        Get
            If Not m_Parent_POS_Sale_Dtl_ID.HasValue Then
                Return Nothing
            Else 
                Return CType(m_Parent_POS_Sale_Dtl_ID.Value, Decimal)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Parent_POS_Sale_Dtl_ID.HasValue Then 
                m_Parent_POS_Sale_Dtl_ID = value
                NotifyPropertyChanged("Parent_POS_Sale_Dtl_ID")
            Else If m_Parent_POS_Sale_Dtl_ID.HasValue And Not value.HasValue Then 
                m_Parent_POS_Sale_Dtl_ID = value
                NotifyPropertyChanged("Parent_POS_Sale_Dtl_ID")
            Else If value.HasValue AndAlso m_Parent_POS_Sale_Dtl_ID.HasValue AndAlso  Not value.Equals(m_Parent_POS_Sale_Dtl_ID) Then 
                m_Parent_POS_Sale_Dtl_ID = value
                NotifyPropertyChanged("Parent_POS_Sale_Dtl_ID")
            End If
        End Set
End Property

''' <summary>
''' Worked case: the stored value is Nothing and the caller sets 0. Zero has a value, so the first
''' branch stores it and raises Return_ID like any other number.
''' </summary>
Public Property Return_ID() As Nullable(Of Decimal)
        Get
            If Not m_Return_ID.HasValue Then
                Return Nothing
            Else 
                Return CType(m_Return_ID.Value, Decimal)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Return_ID.HasValue Then 
                m_Return_ID = value
                NotifyPropertyChanged("Return_ID")
            Else If m_Return_ID.HasValue And Not value.HasValue Then 
                m_Return_ID = value
                NotifyPropertyChanged("Return_ID")
            Else If value.HasValue AndAlso m_Return_ID.HasValue AndAlso  Not value.Equals(m_Return_ID) Then 
                m_Return_ID = value
                NotifyPropertyChanged("Return_ID")
            End If
        End Set
End Property

''' <summary>
''' A change of one character anywhere in the text counts as a change and replaces the whole string.
''' </summary>
Public Property Modifiers_TX() As String
        Get
            Return m_Modifiers_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Modifiers_TX) Then 
                m_Modifiers_TX = value
                NotifyPropertyChanged("Modifiers_TX")
            Else If Not String.IsNullOrEmpty(m_Modifiers_TX) And String.IsNullOrEmpty(value) Then 
                m_Modifiers_TX = value
                NotifyPropertyChanged("Modifiers_TX")
            Else If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Modifiers_TX) AndAlso  Not value.Equals(m_Modifiers_TX) Then 
                m_Modifiers_TX = value
                NotifyPropertyChanged("Modifiers_TX")
            End If
        End Set
End Property

''' <summary>
''' Any non-empty string is accepted. This class does not map the flag to a Boolean, so callers must
''' compare the text themselves.
''' </summary>
Public Property POS_Discountable_YN() As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_POS_Discountable_YN) Then 
                m_POS_Discountable_YN = value
                NotifyPropertyChanged("POS_Discountable_YN")
            Else If Not String.IsNullOrEmpty(m_POS_Discountable_YN) And String.IsNullOrEmpty(value) Then 
                m_POS_Discountable_YN = value
                NotifyPropertyChanged("POS_Discountable_YN")
            Else If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_POS_Discountable_YN) AndAlso  Not value.Equals(m_POS_Discountable_YN) Then 
                m_POS_Discountable_YN = value
                NotifyPropertyChanged("POS_Discountable_YN")
            End If
        End Set
End Property

''' <summary>
''' Follows the same text rule as POS_Discountable_YN. A value of only spaces is not empty to
''' IsNullOrEmpty and is stored as real text.
''' </summary>
Public Property Food_Stamps_YN() As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Food_Stamps_YN) Then 
                m_Food_Stamps_YN = value
                NotifyPropertyChanged("Food_Stamps_YN")
            Else If Not String.IsNullOrEmpty(m_Food_Stamps_YN) And String.IsNullOrEmpty(value) Then 
                m_Food_Stamps_YN = value
                NotifyPropertyChanged("Food_Stamps_YN")
            Else If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Food_Stamps_YN) AndAlso  Not value.Equals(m_Food_Stamps_YN) Then 
                m_Food_Stamps_YN = value
                NotifyPropertyChanged("Food_Stamps_YN")
            End If
        End Set
End Property

''' <summary>
''' Dept_ID, Category_ID and Sub_Category_ID are independent here. Setting one does not clear,
''' validate or cascade to the others.
''' </summary>
Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            If Not m_Dept_ID.HasValue Then
                Return Nothing
            Else 
                Return CType(m_Dept_ID.Value, Decimal)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Dept_ID.HasValue Then 
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            Else If m_Dept_ID.HasValue And Not value.HasValue Then 
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            Else If value.HasValue AndAlso m_Dept_ID.HasValue AndAlso  Not value.Equals(m_Dept_ID) Then 
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
End Property

Public Property Category_ID() As Nullable(Of Decimal)
        Get
            If Not m_Category_ID.HasValue Then
                Return Nothing
            Else 
                Return CType(m_Category_ID.Value, Decimal)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Category_ID.HasValue Then 
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            Else If m_Category_ID.HasValue And Not value.HasValue Then 
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            Else If value.HasValue AndAlso m_Category_ID.HasValue AndAlso  Not value.Equals(m_Category_ID) Then 
                m_Category_ID = value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
End Property

Public Property Sub_Category_ID() As Nullable(Of Decimal)
        Get
            If Not m_Sub_Category_ID.HasValue Then
                Return Nothing
            Else 
                Return CType(m_Sub_Category_ID.Value, Decimal)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Sub_Category_ID.HasValue Then 
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            Else If m_Sub_Category_ID.HasValue And Not value.HasValue Then 
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            Else If value.HasValue AndAlso m_Sub_Category_ID.HasValue AndAlso  Not value.Equals(m_Sub_Category_ID) Then 
                m_Sub_Category_ID = value
                NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
End Property

''' <summary>
''' Stored with no comparison to Unit_Price_NR or Reg_Sell_Price_NR. A cost above the selling price
''' is accepted.
''' </summary>
Public Property Cost_NR() As Nullable(Of Decimal)
        Get
            If Not m_Cost_NR.HasValue Then
                Return Nothing
            Else 
                Return CType(m_Cost_NR.Value, Decimal)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Cost_NR.HasValue Then 
                m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            Else If m_Cost_NR.HasValue And Not value.HasValue Then 
                m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            Else If value.HasValue AndAlso m_Cost_NR.HasValue AndAlso  Not value.Equals(m_Cost_NR) Then 
                m_Cost_NR = value
                NotifyPropertyChanged("Cost_NR")
            End If
        End Set
End Property

Public Property Reg_Sell_Price_NR() As Nullable(Of Decimal)
        Get
            If Not m_Reg_Sell_Price_NR.HasValue Then
                Return Nothing
            Else 
                Return CType(m_Reg_Sell_Price_NR.Value, Decimal)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Reg_Sell_Price_NR.HasValue Then 
                m_Reg_Sell_Price_NR = value
                NotifyPropertyChanged("Reg_Sell_Price_NR")
            Else If m_Reg_Sell_Price_NR.HasValue And Not value.HasValue Then 
                m_Reg_Sell_Price_NR = value
                NotifyPropertyChanged("Reg_Sell_Price_NR")
            Else If value.HasValue AndAlso m_Reg_Sell_Price_NR.HasValue AndAlso  Not value.Equals(m_Reg_Sell_Price_NR) Then 
                m_Reg_Sell_Price_NR = value
                NotifyPropertyChanged("Reg_Sell_Price_NR")
            End If
        End Set
End Property

''' <summary>
''' Uses the same three-branch change rule. A null-to-null or equal-value assignment leaves
''' listeners untouched.
''' </summary>
Public Property POS_Sale_NR() As Nullable(Of Decimal)
        Get
            If Not m_POS_Sale_NR.HasValue Then
                Return Nothing
            Else 
                Return CType(m_POS_Sale_NR.Value, Decimal)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_POS_Sale_NR.HasValue Then 
                m_POS_Sale_NR = value
                NotifyPropertyChanged("POS_Sale_NR")
            Else If m_POS_Sale_NR.HasValue And Not value.HasValue Then 
                m_POS_Sale_NR = value
                NotifyPropertyChanged("POS_Sale_NR")
            Else If value.HasValue AndAlso m_POS_Sale_NR.HasValue AndAlso  Not value.Equals(m_POS_Sale_NR) Then 
                m_POS_Sale_NR = value
                NotifyPropertyChanged("POS_Sale_NR")
            End If
        End Set
End Property

''' <summary>
''' Worked case: the stored value is 1.50 and the caller sets 1.5. The values compare equal, so no
''' branch runs, the field keeps 1.50 with its two decimal places, and GetDto later sends 1.50.
''' </summary>
Public Property Dol_Sold_NR() As Nullable(Of Decimal)
        Get
            If Not m_Dol_Sold_NR.HasValue Then
                Return Nothing
            Else 
                Return CType(m_Dol_Sold_NR.Value, Decimal)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Dol_Sold_NR.HasValue Then 
                m_Dol_Sold_NR = value
                NotifyPropertyChanged("Dol_Sold_NR")
            Else If m_Dol_Sold_NR.HasValue And Not value.HasValue Then 
                m_Dol_Sold_NR = value
                NotifyPropertyChanged("Dol_Sold_NR")
            Else If value.HasValue AndAlso m_Dol_Sold_NR.HasValue AndAlso  Not value.Equals(m_Dol_Sold_NR) Then 
                m_Dol_Sold_NR = value
                NotifyPropertyChanged("Dol_Sold_NR")
            End If
        End Set
End Property

''' <summary>
''' The name ends in a lower-case x, and the notice literal "Account_Tx" matches it. A listener
''' keyed on "Account_TX" would not match this notice.
''' </summary>
Public Property Account_Tx() As String
        Get
            Return m_Account_Tx
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Account_Tx) Then 
                m_Account_Tx = value
                NotifyPropertyChanged("Account_Tx")
            Else If Not String.IsNullOrEmpty(m_Account_Tx) And String.IsNullOrEmpty(value) Then 
                m_Account_Tx = value
                NotifyPropertyChanged("Account_Tx")
            Else If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Account_Tx) AndAlso  Not value.Equals(m_Account_Tx) Then 
                m_Account_Tx = value
                NotifyPropertyChanged("Account_Tx")
            End If
        End Set
End Property

''' <summary>
''' Stored as given. No code here fills it from the current user or checks it against Mod_BY.
''' </summary>
Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then 
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            Else If Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then 
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            Else If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso  Not value.Equals(m_Creat_BY) Then 
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
End Property

''' <summary>
''' Worked case: stored Nothing, caller sets an instant. The first branch stores it and raises
''' Creat_DT. Setting Nothing afterwards clears it through the second branch.
''' </summary>
Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else 
                Return CType(m_Creat_DT.Value, DateTime)
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ' Same tick-only comparison as Sale_Dtl_DT, so the stored Kind survives an
            ' assignment of the same instant in another Kind.
            If value.HasValue And Not m_Creat_DT.HasValue Then 
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            Else If m_Creat_DT.HasValue And Not value.HasValue Then 
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            Else If value.HasValue AndAlso m_Creat_DT.HasValue AndAlso  Not value.Equals(m_Creat_DT) Then 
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
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then 
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            Else If Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then 
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            Else If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso  Not value.Equals(m_Mod_BY) Then 
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
End Property

''' <summary>
''' Not updated automatically when other properties change. It moves only when a caller, a dto load
''' or CancelEdit writes it.
''' </summary>
Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else 
                Return CType(m_Mod_DT.Value, DateTime)
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If value.HasValue And Not m_Mod_DT.HasValue Then 
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            Else If m_Mod_DT.HasValue And Not value.HasValue Then 
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            Else If value.HasValue AndAlso m_Mod_DT.HasValue AndAlso  Not value.Equals(m_Mod_DT) Then 
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
End Property

''' <summary>
''' Text flag, stored and compared like the others. No method in this class reads it to decide
''' anything.
''' </summary>
Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then 
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            Else If Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then 
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            Else If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso  Not value.Equals(m_Activ_YN) Then 
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
End Property

''' <summary>
''' Uses the same decimal change rule. There is no link to the other ids.
''' </summary>
Public Property Store_ID() As Nullable(Of Decimal)
        Get
            If Not m_Store_ID.HasValue Then
                Return Nothing
            Else 
                Return CType(m_Store_ID.Value, Decimal)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Store_ID.HasValue Then 
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            Else If m_Store_ID.HasValue And Not value.HasValue Then 
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            Else If value.HasValue AndAlso m_Store_ID.HasValue AndAlso  Not value.Equals(m_Store_ID) Then 
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
End Property

''' <summary>
''' The setter stores the caller's amount even when it differs from quantity times unit price. No
''' code here checks the product.
''' </summary>
Public Property Ext_Price_NR() As Nullable(Of Decimal)
        Get
            If Not m_Ext_Price_NR.HasValue Then
                Return Nothing
            Else 
                Return CType(m_Ext_Price_NR.Value, Decimal)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If value.HasValue And Not m_Ext_Price_NR.HasValue Then 
                m_Ext_Price_NR = value
                NotifyPropertyChanged("Ext_Price_NR")
            Else If m_Ext_Price_NR.HasValue And Not value.HasValue Then 
                m_Ext_Price_NR = value
                NotifyPropertyChanged("Ext_Price_NR")
            Else If value.HasValue AndAlso m_Ext_Price_NR.HasValue AndAlso  Not value.Equals(m_Ext_Price_NR) Then 
                m_Ext_Price_NR = value
                NotifyPropertyChanged("Ext_Price_NR")
            End If
        End Set
End Property

''' <summary>
''' Text code with the same empty handling. "" and Nothing are interchangeable here.
''' </summary>
Public Property Ref_Price_CD() As String
        Get
            Return m_Ref_Price_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Price_CD) Then 
                m_Ref_Price_CD = value
                NotifyPropertyChanged("Ref_Price_CD")
            Else If Not String.IsNullOrEmpty(m_Ref_Price_CD) And String.IsNullOrEmpty(value) Then 
                m_Ref_Price_CD = value
                NotifyPropertyChanged("Ref_Price_CD")
            Else If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Price_CD) AndAlso  Not value.Equals(m_Ref_Price_CD) Then 
                m_Ref_Price_CD = value
                NotifyPropertyChanged("Ref_Price_CD")
            End If
        End Set
End Property

''' <summary>
''' Kind-only differences are ignored here as in the other DateTime setters, so the first Kind
''' stored for an instant is kept.
''' </summary>
Public Property Trans_DT() As Nullable(Of DateTime)
        Get
            If Not m_Trans_DT.HasValue Then
                Return Nothing
            Else 
                Return CType(m_Trans_DT.Value, DateTime)
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If value.HasValue And Not m_Trans_DT.HasValue Then 
                m_Trans_DT = value
                NotifyPropertyChanged("Trans_DT")
            Else If m_Trans_DT.HasValue And Not value.HasValue Then 
                m_Trans_DT = value
                NotifyPropertyChanged("Trans_DT")
            Else If value.HasValue AndAlso m_Trans_DT.HasValue AndAlso  Not value.Equals(m_Trans_DT) Then 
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
            ' As with the other text flags, "" cannot clear a field that holds Nothing, and
            ' Nothing cannot clear one that holds "".
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Void_YN) Then 
                m_Void_YN = value
                NotifyPropertyChanged("Void_YN")
            Else If Not String.IsNullOrEmpty(m_Void_YN) And String.IsNullOrEmpty(value) Then 
                m_Void_YN = value
                NotifyPropertyChanged("Void_YN")
            Else If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Void_YN) AndAlso  Not value.Equals(m_Void_YN) Then 
                m_Void_YN = value
                NotifyPropertyChanged("Void_YN")
            End If
        End Set
End Property

''' <summary>
''' Reflects the value at the last AcceptChanges, not the pre-edit snapshot. It is Nothing
''' for an object that was never accepted.
''' </summary>
Public ReadOnly Property OriginalSale_Dtl_ID() As Nullable(Of Decimal)
Get
Return m_OrgSale_Dtl_ID
End Get
End Property

''' <summary>
''' Read-only, with no notice of its own. AcceptChanges updates the backing field without notifying,
''' so a bound view of this value sees the new original only when it reads again.
''' </summary>
Public ReadOnly Property OriginalSale_ID() As Nullable(Of Decimal)
Get
Return m_OrgSale_ID
End Get
End Property

Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
Get
Return m_OrgItem_ID
End Get
End Property

''' <summary>
''' Returns the accepted string exactly as AcceptChanges copied it, including the Nothing or ""
''' state that field held at that moment.
''' </summary>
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

''' <summary>
''' Comparing this with Qty_Sold_NR shows the quantity change since the last accept. Both are
''' Nothing for a line that was never accepted.
''' </summary>
Public ReadOnly Property OriginalQty_Sold_NR() As Nullable(Of Decimal)
Get
Return m_OrgQty_Sold_NR
End Get
End Property

Public ReadOnly Property OriginalUnit_Price_NR() As Nullable(Of Decimal)
Get
Return m_OrgUnit_Price_NR
End Get
End Property

Public ReadOnly Property OriginalTax_YN() As String
Get
Return m_OrgTax_YN
End Get
End Property

Public ReadOnly Property OriginalPercent_NR() As Nullable(Of Decimal)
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

Public ReadOnly Property OriginalCalc_Qty_Sold() As Nullable(Of Decimal)
Get
Return m_OrgCalc_Qty_Sold
End Get
End Property

Public ReadOnly Property OriginalSale_Dtl_DT() As Nullable(Of DateTime)
Get
Return m_OrgSale_Dtl_DT
End Get
End Property

Public ReadOnly Property OriginalPOS_Sale_Dtl_ID() As Nullable(Of Decimal)
Get
Return m_OrgPOS_Sale_Dtl_ID
End Get
End Property

''' <summary>
''' The accepted copy of the data field Old_Price_NR. It is unrelated to the m_Old snapshot.
''' </summary>
Public ReadOnly Property OriginalOld_Price_NR() As Nullable(Of Decimal)
Get
Return m_OrgOld_Price_NR
End Get
End Property

Public ReadOnly Property OriginalParent_POS_Sale_Dtl_ID() As Nullable(Of Decimal)
Get
Return m_OrgParent_POS_Sale_Dtl_ID
End Get
End Property

Public ReadOnly Property OriginalReturn_ID() As Nullable(Of Decimal)
Get
Return m_OrgReturn_ID
End Get
End Property

Public ReadOnly Property OriginalModifiers_TX() As String
Get
Return m_OrgModifiers_TX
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

Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
Get
Return m_OrgDept_ID
End Get
End Property

Public ReadOnly Property OriginalCategory_ID() As Nullable(Of Decimal)
Get
Return m_OrgCategory_ID
End Get
End Property

Public ReadOnly Property OriginalSub_Category_ID() As Nullable(Of Decimal)
Get
Return m_OrgSub_Category_ID
End Get
End Property

Public ReadOnly Property OriginalCost_NR() As Nullable(Of Decimal)
Get
Return m_OrgCost_NR
End Get
End Property

Public ReadOnly Property OriginalReg_Sell_Price_NR() As Nullable(Of Decimal)
Get
Return m_OrgReg_Sell_Price_NR
End Get
End Property

Public ReadOnly Property OriginalPOS_Sale_NR() As Nullable(Of Decimal)
Get
Return m_OrgPOS_Sale_NR
End Get
End Property

Public ReadOnly Property OriginalDol_Sold_NR() As Nullable(Of Decimal)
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

''' <summary>
''' Holds the DateTime as it was at accept time, Kind included. A later assignment of the same
''' instant in another Kind changes neither this nor the current value.
''' </summary>
Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
Get
Return m_OrgCreat_DT
End Get
End Property

Public ReadOnly Property OriginalMod_BY() As String
Get
Return m_OrgMod_BY
End Get
End Property

Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
Get
Return m_OrgMod_DT
End Get
End Property

Public ReadOnly Property OriginalActiv_YN() As String
Get
Return m_OrgActiv_YN
End Get
End Property

Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
Get
Return m_OrgStore_ID
End Get
End Property

Public ReadOnly Property OriginalExt_Price_NR() As Nullable(Of Decimal)
Get
Return m_OrgExt_Price_NR
End Get
End Property

Public ReadOnly Property OriginalRef_Price_CD() As String
Get
Return m_OrgRef_Price_CD
End Get
End Property

Public ReadOnly Property OriginalTrans_DT() As Nullable(Of DateTime)
Get
Return m_OrgTrans_DT
End Get
End Property

''' <summary>
''' Last of the Original properties. Each one reads only its m_Org field and never falls back to the
''' current or snapshot value.
''' </summary>
Public ReadOnly Property OriginalVoid_YN() As String
Get
Return m_OrgVoid_YN
End Get
End Property

    ''' <summary>
    ''' The key is the boxed Sale_Dtl_ID, or Nothing when the line has no id yet.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            ' Reads the current value, so PkId changes as soon as Sale_Dtl_ID is set.
            ' OriginalSale_Dtl_ID keeps the last accepted key.
            Return Sale_Dtl_ID
        End Get
    End Property
#Region "dto handling"
    ''' <summary>
    ''' Loads the dto and accepts it, so the loaded values become the originals.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_SaleDtlSuspend)
        ' Passes True. A caller that wants the loaded values left pending against the old
        ' originals must call the two-argument overload with False.
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' dto must not be Nothing. It is read right after StartDataLoad, before any field is set.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_SaleDtlSuspend, ByVal Accept As Boolean)
        ' StartDataLoad and EndDataLoad bracket every property assignment below. A new field must
        ' be assigned between the two calls to be loaded in the same phase.
        StartDataLoad()
        ' Stored before any field is set. LoadDataInChildDtos at the end then runs with m_Dto
        ' still holding this dto.
        m_Dto = dto
        ' Values are assigned through the properties, so the change rules above apply. Nothing
        ' or "" from the dto will not replace an existing "" or Nothing, and an equal decimal
        ' or DateTime keeps the stored scale or Kind.
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
' The DtoGUID line above uses the plain setter, so the incoming GUID always replaces the stored
' one. From here on the data fields use the change-checking setters and raise one notice for each
' field that actually changes.
Sale_Dtl_ID = dto.Sale_Dtl_ID
Sale_ID = dto.Sale_ID
Item_ID = dto.Item_ID
' Worked case: this object holds Sku_TX "" and the dto carries Nothing. Both are empty, so ""
' stays and no notice is raised.
Sku_TX = dto.Sku_TX
Name_TX = dto.Name_TX
Qty_Sold_NR = dto.Qty_Sold_NR
Unit_Price_NR = dto.Unit_Price_NR
Tax_YN = dto.Tax_YN
Percent_NR = dto.Percent_NR
Scan_TX = dto.Scan_TX
Ref_Sale_Dtl_CD = dto.Ref_Sale_Dtl_CD
ERRCRCT_YN = dto.ERRCRCT_YN
Calc_Qty_Sold = dto.Calc_Qty_Sold
' Worked case: the field holds an instant in one Kind and the dto carries the same instant in
' another Kind. The ticks compare equal, so the stored Kind is kept.
Sale_Dtl_DT = dto.Sale_Dtl_DT
POS_Sale_Dtl_ID = dto.POS_Sale_Dtl_ID
Old_Price_NR = dto.Old_Price_NR
Parent_POS_Sale_Dtl_ID = dto.Parent_POS_Sale_Dtl_ID
Return_ID = dto.Return_ID
Modifiers_TX = dto.Modifiers_TX
POS_Discountable_YN = dto.POS_Discountable_YN
Food_Stamps_YN = dto.Food_Stamps_YN
Dept_ID = dto.Dept_ID
Category_ID = dto.Category_ID
Sub_Category_ID = dto.Sub_Category_ID
Cost_NR = dto.Cost_NR
Reg_Sell_Price_NR = dto.Reg_Sell_Price_NR
POS_Sale_NR = dto.POS_Sale_NR
Dol_Sold_NR = dto.Dol_Sold_NR
Account_Tx = dto.Account_Tx
Creat_BY = dto.Creat_BY
Creat_DT = dto.Creat_DT
Mod_BY = dto.Mod_BY
Mod_DT = dto.Mod_DT
Activ_YN = dto.Activ_YN
Store_ID = dto.Store_ID
Ext_Price_NR = dto.Ext_Price_NR
Ref_Price_CD = dto.Ref_Price_CD
Trans_DT = dto.Trans_DT
' Last field copied. A field added to the dto must also be added to this list, to GetDto and to
' GetClone, or it will not round-trip.
Void_YN = dto.Void_YN
        ' EndDataLoad runs before AcceptChanges, so the data-load phase is closed by the time
        ' the originals are captured.
        EndDataLoad()
        ' With Accept False, the loaded values stay pending against the previous originals.
        ' The dto then shows up as changed in the next GetDto.
        If Accept Then
            ' Runs the override above, so the m_Org fields take the just-loaded values before
            ' MyBase.AcceptChanges.
            AcceptChanges()
        End If
        ' Child dtos are loaded last, after this line's own fields and acceptance are in
        ' place.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on every call and stores it in m_Dto. Earlier returned dtos are not
    ''' updated by later changes.
    ''' </summary>
    Public Overloads Function GetDto() As PosCommon.dtoV_SaleDtlSuspend
        ' After the first GetDto, the dto saved by LoadDataFromDto is no longer held by this
        ' object, because this line replaces m_Dto.
        m_Dto = New PosCommon.dtoV_SaleDtlSuspend()
        ' The GUID passes through unchanged. The dto built here therefore carries the GUID of the
        ' last loaded dto, or the one a clone was given.
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence. An inserted line never also sets HasChanges on the dto,
        ' and an unchanged line sets neither flag.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
' Values are read through the getters, which return the stored values unchanged. Each text field's
' Nothing or "" state reaches the dto exactly as stored.
m_Dto.Sale_Dtl_ID = Sale_Dtl_ID
m_Dto.Sale_ID = Sale_ID
m_Dto.Item_ID = Item_ID
m_Dto.Sku_TX = Sku_TX
m_Dto.Name_TX = Name_TX
m_Dto.Qty_Sold_NR = Qty_Sold_NR
m_Dto.Unit_Price_NR = Unit_Price_NR
m_Dto.Tax_YN = Tax_YN
m_Dto.Percent_NR = Percent_NR
m_Dto.Scan_TX = Scan_TX
m_Dto.Ref_Sale_Dtl_CD = Ref_Sale_Dtl_CD
m_Dto.ERRCRCT_YN = ERRCRCT_YN
m_Dto.Calc_Qty_Sold = Calc_Qty_Sold
m_Dto.Sale_Dtl_DT = Sale_Dtl_DT
m_Dto.POS_Sale_Dtl_ID = POS_Sale_Dtl_ID
m_Dto.Old_Price_NR = Old_Price_NR
m_Dto.Parent_POS_Sale_Dtl_ID = Parent_POS_Sale_Dtl_ID
m_Dto.Return_ID = Return_ID
m_Dto.Modifiers_TX = Modifiers_TX
m_Dto.POS_Discountable_YN = POS_Discountable_YN
m_Dto.Food_Stamps_YN = Food_Stamps_YN
m_Dto.Dept_ID = Dept_ID
m_Dto.Category_ID = Category_ID
m_Dto.Sub_Category_ID = Sub_Category_ID
m_Dto.Cost_NR = Cost_NR
m_Dto.Reg_Sell_Price_NR = Reg_Sell_Price_NR
m_Dto.POS_Sale_NR = POS_Sale_NR
m_Dto.Dol_Sold_NR = Dol_Sold_NR
m_Dto.Account_Tx = Account_Tx
m_Dto.Creat_BY = Creat_BY
m_Dto.Creat_DT = Creat_DT
m_Dto.Mod_BY = Mod_BY
m_Dto.Mod_DT = Mod_DT
m_Dto.Activ_YN = Activ_YN
m_Dto.Store_ID = Store_ID
m_Dto.Ext_Price_NR = Ext_Price_NR
m_Dto.Ref_Price_CD = Ref_Price_CD
m_Dto.Trans_DT = Trans_DT
m_Dto.Void_YN = Void_YN
        ' Called after all fields are copied, so child handling sees a fully populated m_Dto.
        GetChildDtos()
        ' The same instance stays in m_Dto until the next GetDto or LoadDataFromDto replaces it.
        Return m_Dto
    End Function
#End Region

    ''' <summary>
    ''' Builds the copy through the parameterless constructor and the property setters, then
    ''' gives it a new DtoGUID. IsDeleted, ParentList, the edit snapshot and the original values
    ''' are not copied, and the clone's Original properties stay Nothing until it is accepted.
    ''' Because the setters treat Nothing and "" alike, a text field may not keep exactly that
    ''' distinction in the copy.
    ''' </summary>
    Public Function GetClone() As V_SaleDtlSuspend
        ' The With block runs after the parameterless constructor, so LoadNew has already run.
        ' Each initializer then goes through the change-checking setter on the new object.
        ' Sale_Dtl_ID is copied too, so the clone reports the same PkId as the source, and only
        ' DtoGUID is new.
        Return New V_SaleDtlSuspend() With {.DtoGUID = Guid.NewGuid(), 
.Sale_Dtl_ID = Me.Sale_Dtl_ID, 
.Sale_ID = Me.Sale_ID, 
.Item_ID = Me.Item_ID, 
.Sku_TX = Me.Sku_TX, 
.Name_TX = Me.Name_TX, 
.Qty_Sold_NR = Me.Qty_Sold_NR, 
.Unit_Price_NR = Me.Unit_Price_NR, 
.Tax_YN = Me.Tax_YN, 
.Percent_NR = Me.Percent_NR, 
.Scan_TX = Me.Scan_TX, 
.Ref_Sale_Dtl_CD = Me.Ref_Sale_Dtl_CD, 
.ERRCRCT_YN = Me.ERRCRCT_YN, 
.Calc_Qty_Sold = Me.Calc_Qty_Sold, 
.Sale_Dtl_DT = Me.Sale_Dtl_DT, 
.POS_Sale_Dtl_ID = Me.POS_Sale_Dtl_ID, 
.Old_Price_NR = Me.Old_Price_NR, 
.Parent_POS_Sale_Dtl_ID = Me.Parent_POS_Sale_Dtl_ID, 
.Return_ID = Me.Return_ID, 
.Modifiers_TX = Me.Modifiers_TX, 
.POS_Discountable_YN = Me.POS_Discountable_YN, 
.Food_Stamps_YN = Me.Food_Stamps_YN, 
.Dept_ID = Me.Dept_ID, 
.Category_ID = Me.Category_ID, 
.Sub_Category_ID = Me.Sub_Category_ID, 
.Cost_NR = Me.Cost_NR, 
.Reg_Sell_Price_NR = Me.Reg_Sell_Price_NR, 
.POS_Sale_NR = Me.POS_Sale_NR, 
.Dol_Sold_NR = Me.Dol_Sold_NR, 
.Account_Tx = Me.Account_Tx, 
.Creat_BY = Me.Creat_BY, 
.Creat_DT = Me.Creat_DT, 
.Mod_BY = Me.Mod_BY, 
.Mod_DT = Me.Mod_DT, 
.Activ_YN = Me.Activ_YN, 
.Store_ID = Me.Store_ID, 
.Ext_Price_NR = Me.Ext_Price_NR, 
.Ref_Price_CD = Me.Ref_Price_CD, 
.Trans_DT = Me.Trans_DT, 
.Void_YN = Me.Void_YN}
    End Function

End Class
