Imports System.Data.SqlClient
Imports GalriVik
Imports PosCommon
Imports FileHelpers

''' <summary>
''' Holds one row of the customer account statement. It keeps three sets of values: the current
''' fields, the m_Old snapshot taken by BeginEdit for CancelEdit, and the m_Org baseline set by
''' AcceptChanges and exposed through the Original properties.
''' </summary>
Public Class V_SaleDtlAccountStatementReport
    Inherits BaseBizDataObject
    ''' <summary>
    ''' RunningTotal is not among the fields that are snapshotted, restored, accepted, copied to or
    ''' from the DTO, or cloned. Setting it raises no notification, and CancelEdit leaves it as it
    ''' is.
    ''' </summary>
    Public Property RunningTotal As Decimal = 0
    ''' <summary>
    ''' Only this constructor calls LoadNew. The full-argument constructor below does not.
    ''' </summary>
    Public Sub New()
        ' Runs after the RunningTotal initializer has set it to 0. While LoadNew executes, every
        ' backing field is still Nothing or an empty Nullable, because no property has been
        ' assigned yet.
        LoadNew()
    End Sub

    ''' <summary>
    ''' The parameters are positional, and many neighbours share a type. Swapping two Nullable(Of
    ''' decimal) or two String arguments compiles without error and stores the values in the wrong
    ''' fields.
    ''' </summary>
    Public Sub New(ByVal nSale_Dtl_ID As Nullable(Of decimal), ByVal nSale_ID As Nullable(Of decimal), ByVal nItem_ID As Nullable(Of decimal), ByVal nSku_TX As String, ByVal nName_TX As String, ByVal nQty_Sold_NR As Nullable(Of decimal), ByVal nUnit_Price_NR As Nullable(Of decimal), ByVal nTax_YN As String, ByVal nPercent_NR As Nullable(Of decimal), ByVal nScan_TX As String, ByVal nRef_Sale_Dtl_CD As String, ByVal nERRCRCT_YN As String, ByVal nCalc_Qty_Sold As Nullable(Of decimal), ByVal nSale_Dtl_DT As Nullable(Of DateTime), ByVal nPOS_Sale_Dtl_ID As Nullable(Of decimal), ByVal nOld_Price_NR As Nullable(Of decimal), ByVal nParent_POS_Sale_Dtl_ID As Nullable(Of decimal), ByVal nReturn_ID As Nullable(Of decimal), ByVal nPOS_Discountable_YN As String, ByVal nFood_Stamps_YN As String, ByVal nDept_ID As Nullable(Of decimal), ByVal nCategory_ID As Nullable(Of decimal), ByVal nSub_Category_ID As Nullable(Of decimal), ByVal nCost_NR As Nullable(Of decimal), ByVal nReg_Sell_Price_NR As Nullable(Of decimal), ByVal nPOS_Sale_NR As String, ByVal nDol_Sold_NR As Nullable(Of decimal), ByVal nAccount_Tx As String, ByVal nCreat_BY As String, ByVal nCreat_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nActiv_YN As String, ByVal nStore_ID As Nullable(Of decimal), ByVal nExt_Price_NR As Nullable(Of decimal), ByVal nRef_Price_CD As String, ByVal nTrans_DT As Nullable(Of DateTime), ByVal nVoid_YN As String, ByVal nInvoiceNo_TX As String, ByVal nCust_ID As Nullable(Of decimal), ByVal nTotal_NR As Nullable(Of decimal), ByVal nFullName As String, ByVal nFirst_Name_TX As String, ByVal nLast_Name_TX As String, ByVal nMI_TX As String, ByVal nAddress_TX As String, ByVal nCity_TX As String, ByVal nstate_tx As String, ByVal nZip_TX As String, ByVal nCityStateZip As String, ByVal nHome_Phone As String, ByVal nCell_Phone As String, ByVal nFax_Phone As String)
        ' The base constructor runs first, then the RunningTotal initializer, and only then the
        ' argument copies below. RunningTotal therefore starts at 0 here, just as it does in the
        ' parameterless constructor.
        MyBase.New()


        ' Fields are written directly, so no NotifyPropertyChanged is raised. The Original values
        ' stay Nothing and DtoGUID is not set here. Call AcceptChanges to make these values the
        ' baseline.
        m_Sale_Dtl_ID = nSale_Dtl_ID
        ' Each Nullable argument is stored exactly as passed. Nothing leaves the field empty, as
        ' if no argument had been given. A 0 is stored as a real value with HasValue True.
        m_Sale_ID = nSale_ID
        m_Item_ID = nItem_ID
        ' Strings are stored as passed, so "" and Nothing stay distinct here, unlike through the
        ' setters. Whichever one the caller passes is what GetDto later copies out.
        m_Sku_TX = nSku_TX
        m_Name_TX = nName_TX
        ' No check ties Qty_Sold_NR to Calc_Qty_Sold, Unit_Price_NR or Ext_Price_NR. Each is
        ' stored on its own, so an inconsistent set such as 3, 2.50 and 9.00 is kept unchanged.
        m_Qty_Sold_NR = nQty_Sold_NR
        m_Unit_Price_NR = nUnit_Price_NR
        m_Tax_YN = nTax_YN
        m_Percent_NR = nPercent_NR
        m_Scan_TX = nScan_TX
        m_Ref_Sale_Dtl_CD = nRef_Sale_Dtl_CD
        m_ERRCRCT_YN = nERRCRCT_YN
        m_Calc_Qty_Sold = nCalc_Qty_Sold
        ' Any DateTime is stored with its Kind as passed. No conversion between local and
        ' universal time happens anywhere in this class.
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
        m_InvoiceNo_TX = nInvoiceNo_TX
        m_Cust_ID = nCust_ID
        ' Total_NR is taken from the argument, not summed from the detail values. RunningTotal is
        ' not set from it, so after this constructor RunningTotal is still 0.
        m_Total_NR = nTotal_NR
        ' FullName is not built from nFirst_Name_TX, nMI_TX and nLast_Name_TX here. Passing three
        ' non-empty name parts with a FullName of Nothing leaves FullName as Nothing.
        m_FullName = nFullName
        m_First_Name_TX = nFirst_Name_TX
        m_Last_Name_TX = nLast_Name_TX
        m_MI_TX = nMI_TX
        m_Address_TX = nAddress_TX
        m_City_TX = nCity_TX
        ' VB matches identifiers without regard to case. The lowercase names here therefore refer
        ' to the same field that the state_tx property and the edit methods use.
        m_state_tx = nstate_tx
        m_Zip_TX = nZip_TX
        ' CityStateZip is taken as passed and is not composed from nCity_TX, nstate_tx and
        ' nZip_TX. Whether the three parts agree with it depends only on what the caller supplies.
        m_CityStateZip = nCityStateZip
        m_Home_Phone = nHome_Phone
        m_Cell_Phone = nCell_Phone
        ' m_Dto and m_ParentList are not touched by this constructor. Both stay Nothing until
        ' LoadDataFromDto, GetDto or the ParentList setter assigns them.
        m_Fax_Phone = nFax_Phone
    End Sub

    ''' <summary>
    ''' Friend, so code in this assembly can assign m_ParentList directly without going through the
    ''' property.
    ''' </summary>
    Friend m_ParentList As V_SaleDtlAccountStatementReportCollection
    ''' <summary>
    ''' CancelEdit reads this list to remove a new object from it. When it is Nothing, no removal
    ''' takes place.
    ''' </summary>
    Public Property ParentList() As V_SaleDtlAccountStatementReportCollection
        Get
            ' Neither constructor assigns a list. This returns Nothing until the setter, or code
            ' in this assembly writing m_ParentList, provides one.
            Return m_ParentList
        End Get
        Set(ByVal Value As V_SaleDtlAccountStatementReportCollection)
            ' Only the reference is stored. This object is not added to Value, and it is not
            ' removed from any list that held it before.
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' This copies the current values into the Original fields and leaves the m_Old edit snapshot
    ''' untouched. A field added to the class must also be added here, in BeginEdit, CancelEdit,
    ''' both declaration lists, the Original properties, LoadDataFromDto, GetDto and GetClone.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        ' Each current field is copied as is, without going through the setters. No notification
        ' is raised, and an empty string is kept as an empty string rather than folded into
        ' Nothing.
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
        m_OrgInvoiceNo_TX = m_InvoiceNo_TX
        m_OrgCust_ID = m_Cust_ID
        m_OrgTotal_NR = m_Total_NR
        m_OrgFullName = m_FullName
        m_OrgFirst_Name_TX = m_First_Name_TX
        m_OrgLast_Name_TX = m_Last_Name_TX
        m_OrgMI_TX = m_MI_TX
        m_OrgAddress_TX = m_Address_TX
        m_OrgCity_TX = m_City_TX
        m_Orgstate_tx = m_state_tx
        m_OrgZip_TX = m_Zip_TX
        m_OrgCityStateZip = m_CityStateZip
        m_OrgHome_Phone = m_Home_Phone
        m_OrgCell_Phone = m_Cell_Phone
        ' Fax_Phone is the last field copied. RunningTotal and DtoGUID are outside this list, and
        ' neither has an Original property.
        m_OrgFax_Phone = m_Fax_Phone
        ' The base call comes after the copy, so the Original fields already hold the accepted
        ' values when it runs.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Takes the snapshot that CancelEdit restores from. The snapshot covers the same fields as
    ''' AcceptChanges and does not include RunningTotal.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit of an edit takes the snapshot. Repeated calls while m_Editing
        ' is True keep the values from the first call, so CancelEdit returns to the state before
        ' the first call.
        If Not m_Editing Then

            ' Strings are immutable and Nullable values are structures. These copies therefore
            ' keep their values when a setter later replaces the current field.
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
            ' Every field is snapshotted in one block, whether or not it holds a value. An empty
            ' Nullable or a Nothing string is saved as empty and restored as empty.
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
            m_OldInvoiceNo_TX = m_InvoiceNo_TX
            m_OldCust_ID = m_Cust_ID
            m_OldTotal_NR = m_Total_NR
            m_OldFullName = m_FullName
            m_OldFirst_Name_TX = m_First_Name_TX
            m_OldLast_Name_TX = m_Last_Name_TX
            m_OldMI_TX = m_MI_TX
            m_OldAddress_TX = m_Address_TX
            m_OldCity_TX = m_City_TX
            m_Oldstate_tx = m_state_tx
            m_OldZip_TX = m_Zip_TX
            m_OldCityStateZip = m_CityStateZip
            m_OldHome_Phone = m_Home_Phone
            m_OldCell_Phone = m_Cell_Phone
            ' Fax_Phone closes the snapshot. Each field saved here has a matching restore line in
            ' CancelEdit, in the same order.
            m_OldFax_Phone = m_Fax_Phone
        End If
        ' Set on every call, including the nested ones that took no snapshot.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Reverts to the BeginEdit snapshot, not to the Original values set by AcceptChanges.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Without an open edit the m_Old fields may be stale or Nothing, so nothing is restored.
        If m_Editing Then

            ' Restores go straight to the backing fields. No NotifyPropertyChanged is raised for
            ' any value reverted here.
            m_Sale_Dtl_ID = m_OldSale_Dtl_ID
            ' Each restore bypasses the setter comparison, so a field is written even when it
            ' already equals the snapshot. For example, a Sale_ID changed from 4 to 9 and back to
            ' 4 is still rewritten with 4.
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
            m_InvoiceNo_TX = m_OldInvoiceNo_TX
            m_Cust_ID = m_OldCust_ID
            m_Total_NR = m_OldTotal_NR
            m_FullName = m_OldFullName
            m_First_Name_TX = m_OldFirst_Name_TX
            m_Last_Name_TX = m_OldLast_Name_TX
            m_MI_TX = m_OldMI_TX
            m_Address_TX = m_OldAddress_TX
            m_City_TX = m_OldCity_TX
            m_state_tx = m_Oldstate_tx
            m_Zip_TX = m_OldZip_TX
            m_CityStateZip = m_OldCityStateZip
            m_Home_Phone = m_OldHome_Phone
            m_Cell_Phone = m_OldCell_Phone
            m_Fax_Phone = m_OldFax_Phone
        End If
        ' This sits outside the If m_Editing block. A new object that has a ParentList is removed
        ' from it on any CancelEdit, even when BeginEdit was never called.
        If m_NewObject And m_ParentList IsNot Nothing Then m_ParentList.Remove(Me)
        ' Cleared after the removal, so a further CancelEdit restores nothing.
        m_Editing = False
    End Sub


    ''' <summary>
    ''' GetClone gives each clone a fresh Guid. LoadDataFromDto copies the value from the DTO.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Copied to and from the DTO along with the fields. It is not part of the edit snapshot or the
    ''' Original values.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            ' Returns the stored Guid. LoadDataFromDto, GetClone (on the copy) or a caller sets
            ' it; otherwise it keeps the default of its type.
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            ' Assigning calls no NotifyPropertyChanged. The value is passed on to every DTO that
            ' GetDto builds.
            m_DtoGUID = Value
        End Set
    End Property

#Region "Dto Properties"

#Region "expanded from superclass"

#End Region

    ''' <summary>
    ''' The last DTO passed to LoadDataFromDto or built by GetDto. GetDto replaces it with a new
    ''' object on every call.
    ''' </summary>
    Private m_Dto As dtoV_SaleDtlAccountStatementReport
#Region "Persistent Property Sale_Dtl_ID - System.Nullable<decimal>"
#Region "Sale_Dtl_ID Members"
    ''' <summary>
    ''' Read directly by the edit methods, bypassing the property.
    ''' </summary>
    Private m_Sale_Dtl_ID As Nullable(Of decimal)

#End Region
    ''' <summary>
    ''' The setter notifies in three cases: empty to value, value to empty, or two different values.
    ''' Setting the same value, or setting empty over empty, does nothing.
    ''' </summary>
    Public Property Sale_Dtl_ID() As Nullable(Of decimal)
        Get
            ' This guard must stay ahead of the New Nullable call. That constructor takes a plain
            ' Decimal, and converting an empty Nullable to Decimal throws.
            If Not (m_Sale_Dtl_ID.HasValue) Then
                ' Nothing converts to an empty Nullable(Of decimal), so the caller sees HasValue
                ' False, matching what the field holds.
                Return Nothing
            End If
            ' The caller receives a separate copy, since Nullable is a structure. Changing that
            ' copy never alters m_Sale_Dtl_ID.
            Return New Nullable(Of decimal)(m_Sale_Dtl_ID)
        End Get
        Set(ByVal Value As Nullable(Of decimal))
            ' The non-short-circuit And is harmless here because HasValue cannot throw.
            If (Value.HasValue And Not m_Sale_Dtl_ID.HasValue) Then
                ' Empty to value: a field with no value set to 12 takes this branch, stores 12 and
                ' notifies under the name Sale_Dtl_ID.
                m_Sale_Dtl_ID = Value
                NotifyPropertyChanged("Sale_Dtl_ID")
            ElseIf (m_Sale_Dtl_ID.HasValue And Not Value.HasValue) Then
                ' Value to empty: setting Nothing over 12 clears the field and notifies. This
                ' branch is the only way the setter empties the field.
                m_Sale_Dtl_ID = Value
                NotifyPropertyChanged("Sale_Dtl_ID")
            ElseIf (Value.HasValue And m_Sale_Dtl_ID.HasValue) AndAlso Not Value.Equals(m_Sale_Dtl_ID.Value) Then
                ' Both present and different: 12 then 13 reaches here. Value.Equals compares
                ' decimals numerically, so 12 then 12.0 does not reach here, and the field keeps
                ' 12 with its original scale.
                m_Sale_Dtl_ID = Value
                NotifyPropertyChanged("Sale_Dtl_ID")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Sale_ID - System.Nullable<decimal>"
#Region "Sale_ID Members"
    ''' <summary>
    ''' Backing field for Sale_ID. Besides the setter, the full constructor and CancelEdit write it
    ''' directly, and AcceptChanges and BeginEdit read it.
    ''' </summary>
    Private m_Sale_ID As Nullable(Of decimal)

#End Region
    ''' <summary>
    ''' Setting an empty Nullable over an empty field does nothing. A freshly built object therefore
    ''' raises no notification when Sale_ID is set to Nothing.
    ''' </summary>
    Public Property Sale_ID() As Nullable(Of decimal)
        Get
            If Not (m_Sale_ID.HasValue) Then
                Return Nothing
            End If
            Return New Nullable(Of decimal)(m_Sale_ID)
        End Get
        Set(ByVal Value As Nullable(Of decimal))
            ' Setting 0 over an empty field counts as a change and notifies, because HasValue is
            ' True for a zero value.
            If (Value.HasValue And Not m_Sale_ID.HasValue) Then
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            ElseIf (m_Sale_ID.HasValue And Not Value.HasValue) Then
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            ElseIf (Value.HasValue And m_Sale_ID.HasValue) AndAlso Not Value.Equals(m_Sale_ID.Value) Then
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Item_ID - System.Nullable<decimal>"
#Region "Item_ID Members"
    ''' <summary>
    ''' Written by the full constructor, the setter and CancelEdit. No code here links it to Sku_TX
    ''' or Name_TX.
    ''' </summary>
    Private m_Item_ID As Nullable(Of decimal)

#End Region
    ''' <summary>
    ''' LoadDataFromDto and GetClone copy Item_ID through this property, so each of those copies
    ''' passes through the three-case test in the setter.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of decimal)
        Get
            If Not (m_Item_ID.HasValue) Then
                Return Nothing
            End If
            Return New Nullable(Of decimal)(m_Item_ID)
        End Get
        Set(ByVal Value As Nullable(Of decimal))
            If (Value.HasValue And Not m_Item_ID.HasValue) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf (m_Item_ID.HasValue And Not Value.HasValue) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf (Value.HasValue And m_Item_ID.HasValue) AndAlso Not Value.Equals(m_Item_ID.Value) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Sku_TX - System.String"
#Region "Sku_TX Members"
    ''' <summary>
    ''' Backing string for Sku_TX. It may hold Nothing or an empty string, depending on whether the
    ''' constructor, CancelEdit or the setter last wrote it.
    ''' </summary>
    Private m_Sku_TX As String

#End Region
    ''' <summary>
    ''' String properties use a different rule from the Nullable ones: emptiness is tested with
    ''' String.IsNullOrEmpty, not with HasValue.
    ''' </summary>
    Public Property Sku_TX() As String
        Get
            ' Returned as stored, with no guard. Unlike the Nullable getters, a Nothing field
            ' returns Nothing and an empty field returns an empty string.
            Return m_Sku_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and the empty string are treated as the same value. Changing between them
            ' assigns nothing and raises no notification, so the field keeps whichever of the two
            ' it already held.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Sku_TX)) Then
                ' Empty to text: Nothing then "A1" stores "A1" and notifies. "A1" over "" takes
                ' the same branch.
                m_Sku_TX = Value
                NotifyPropertyChanged("Sku_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Sku_TX) And String.IsNullOrEmpty(Value)) Then
                ' Text to empty: "A1" then "" stores the empty string and notifies, and "A1" then
                ' Nothing stores Nothing. Which of the two ends up in the field depends on the
                ' value passed.
                m_Sku_TX = Value
                NotifyPropertyChanged("Sku_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Sku_TX)) AndAlso Not Value.Equals(m_Sku_TX) Then
                ' Both non-empty and different: String.Equals is ordinal and case-sensitive. "a1"
                ' over "A1" is stored and notifies, while a second "A1" is not stored.
                m_Sku_TX = Value
                NotifyPropertyChanged("Sku_TX")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Name_TX - System.String"
#Region "Name_TX Members"
    ''' <summary>
    ''' Backing string for Name_TX, written by the constructor, the setter and CancelEdit.
    ''' </summary>
    Private m_Name_TX As String

#End Region
    ''' <summary>
    ''' A value made only of spaces, such as " ", counts as non-empty, because IsNullOrEmpty does
    ''' not trim. Setting it over Nothing therefore stores it and notifies.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Name_TX)) AndAlso Not Value.Equals(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Qty_Sold_NR - System.Nullable<decimal>"
#Region "Qty_Sold_NR Members"
    ''' <summary>
    ''' Backing field for Qty_Sold_NR. No range is enforced, so a negative quantity such as -2 is
    ''' stored like any other.
    ''' </summary>
    Private m_Qty_Sold_NR As Nullable(Of decimal)

#End Region
    ''' <summary>
    ''' Same three-case setter as Sale_Dtl_ID.
    ''' </summary>
    Public Property Qty_Sold_NR() As Nullable(Of decimal)
        Get
            If Not (m_Qty_Sold_NR.HasValue) Then
                Return Nothing
            End If
            Return New Nullable(Of decimal)(m_Qty_Sold_NR)
        End Get
        Set(ByVal Value As Nullable(Of decimal))
            ' A first quantity of 0 over an empty field notifies, since zero is a value here and
            ' not an absence.
            If (Value.HasValue And Not m_Qty_Sold_NR.HasValue) Then
                m_Qty_Sold_NR = Value
                NotifyPropertyChanged("Qty_Sold_NR")
            ElseIf (m_Qty_Sold_NR.HasValue And Not Value.HasValue) Then
                m_Qty_Sold_NR = Value
                NotifyPropertyChanged("Qty_Sold_NR")
            ElseIf (Value.HasValue And m_Qty_Sold_NR.HasValue) AndAlso Not Value.Equals(m_Qty_Sold_NR.Value) Then
                m_Qty_Sold_NR = Value
                NotifyPropertyChanged("Qty_Sold_NR")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Unit_Price_NR - System.Nullable<decimal>"
#Region "Unit_Price_NR Members"
    ''' <summary>
    ''' Backing field for Unit_Price_NR. No link to Ext_Price_NR is enforced anywhere in the class.
    ''' </summary>
    Private m_Unit_Price_NR As Nullable(Of decimal)

#End Region
    ''' <summary>
    ''' Same three-case setter as Sale_Dtl_ID.
    ''' </summary>
    Public Property Unit_Price_NR() As Nullable(Of decimal)
        Get
            If Not (m_Unit_Price_NR.HasValue) Then
                Return Nothing
            End If
            Return New Nullable(Of decimal)(m_Unit_Price_NR)
        End Get
        Set(ByVal Value As Nullable(Of decimal))
            ' Example sequence: empty, then 2.50 takes this branch and notifies. A later 2.5 is
            ' numerically equal, so it fails the third test and 2.50 stays stored.
            If (Value.HasValue And Not m_Unit_Price_NR.HasValue) Then
                m_Unit_Price_NR = Value
                NotifyPropertyChanged("Unit_Price_NR")
            ElseIf (m_Unit_Price_NR.HasValue And Not Value.HasValue) Then
                m_Unit_Price_NR = Value
                NotifyPropertyChanged("Unit_Price_NR")
            ElseIf (Value.HasValue And m_Unit_Price_NR.HasValue) AndAlso Not Value.Equals(m_Unit_Price_NR.Value) Then
                m_Unit_Price_NR = Value
                NotifyPropertyChanged("Unit_Price_NR")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Tax_YN - System.String"
#Region "Tax_YN Members"
    ''' <summary>
    ''' Backing string for Tax_YN, written by the constructor, the setter and CancelEdit.
    ''' </summary>
    Private m_Tax_YN As String

#End Region
    ''' <summary>
    ''' Same string rule as Sku_TX.
    ''' </summary>
    Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(ByVal Value As String)
            ' Any non-empty text is accepted. "X" is stored as readily as any other value, since
            ' no set of allowed values is checked.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Tax_YN)) Then
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Tax_YN) And String.IsNullOrEmpty(Value)) Then
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Tax_YN)) AndAlso Not Value.Equals(m_Tax_YN) Then
                m_Tax_YN = Value
                NotifyPropertyChanged("Tax_YN")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Percent_NR - System.Nullable<decimal>"
#Region "Percent_NR Members"
    ''' <summary>
    ''' Backing field for Percent_NR. No range check applies, so 150 or -5 are stored unchanged.
    ''' </summary>
    Private m_Percent_NR As Nullable(Of decimal)

#End Region
    ''' <summary>
    ''' Percent_NR is stored as given and is not applied to Unit_Price_NR or to any other field in
    ''' this class.
    ''' </summary>
    Public Property Percent_NR() As Nullable(Of decimal)
        Get
            If Not (m_Percent_NR.HasValue) Then
                Return Nothing
            End If
            Return New Nullable(Of decimal)(m_Percent_NR)
        End Get
        Set(ByVal Value As Nullable(Of decimal))
            If (Value.HasValue And Not m_Percent_NR.HasValue) Then
                m_Percent_NR = Value
                NotifyPropertyChanged("Percent_NR")
            ElseIf (m_Percent_NR.HasValue And Not Value.HasValue) Then
                m_Percent_NR = Value
                NotifyPropertyChanged("Percent_NR")
            ElseIf (Value.HasValue And m_Percent_NR.HasValue) AndAlso Not Value.Equals(m_Percent_NR.Value) Then
                m_Percent_NR = Value
                NotifyPropertyChanged("Percent_NR")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Scan_TX - System.String"
#Region "Scan_TX Members"
    ''' <summary>
    ''' Backing string for Scan_TX. No code in this class compares it with Sku_TX or copies one into
    ''' the other.
    ''' </summary>
    Private m_Scan_TX As String

#End Region
    ''' <summary>
    ''' Leading or trailing spaces make values different. "123" and "123 " are two values, so
    ''' setting the second over the first notifies.
    ''' </summary>
    Public Property Scan_TX() As String
        Get
            Return m_Scan_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Scan_TX)) Then
                m_Scan_TX = Value
                NotifyPropertyChanged("Scan_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Scan_TX) And String.IsNullOrEmpty(Value)) Then
                m_Scan_TX = Value
                NotifyPropertyChanged("Scan_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Scan_TX)) AndAlso Not Value.Equals(m_Scan_TX) Then
                m_Scan_TX = Value
                NotifyPropertyChanged("Scan_TX")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Ref_Sale_Dtl_CD - System.String"
#Region "Ref_Sale_Dtl_CD Members"
    Private m_Ref_Sale_Dtl_CD As String

#End Region
    ''' <summary>
    ''' The code text is stored as given and is not resolved against Sale_Dtl_ID or any other row.
    ''' </summary>
    Public Property Ref_Sale_Dtl_CD() As String
        Get
            Return m_Ref_Sale_Dtl_CD
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD)) Then
                m_Ref_Sale_Dtl_CD = Value
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) And String.IsNullOrEmpty(Value)) Then
                m_Ref_Sale_Dtl_CD = Value
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD)) AndAlso Not Value.Equals(m_Ref_Sale_Dtl_CD) Then
                m_Ref_Sale_Dtl_CD = Value
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property ERRCRCT_YN - System.String"
#Region "ERRCRCT_YN Members"
    Private m_ERRCRCT_YN As String

#End Region
    ''' <summary>
    ''' Setting "" over Nothing, or Nothing over "", leaves the field as it is and raises nothing.
    ''' Only a non-empty side makes a change.
    ''' </summary>
    Public Property ERRCRCT_YN() As String
        Get
            Return m_ERRCRCT_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ERRCRCT_YN)) Then
                m_ERRCRCT_YN = Value
                NotifyPropertyChanged("ERRCRCT_YN")
            ElseIf (Not String.IsNullOrEmpty(m_ERRCRCT_YN) And String.IsNullOrEmpty(Value)) Then
                m_ERRCRCT_YN = Value
                NotifyPropertyChanged("ERRCRCT_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_ERRCRCT_YN)) AndAlso Not Value.Equals(m_ERRCRCT_YN) Then
                m_ERRCRCT_YN = Value
                NotifyPropertyChanged("ERRCRCT_YN")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Calc_Qty_Sold - System.Nullable<decimal>"
#Region "Calc_Qty_Sold Members"
    ''' <summary>
    ''' Backing field for Calc_Qty_Sold. It is not computed from Qty_Sold_NR anywhere in this class.
    ''' </summary>
    Private m_Calc_Qty_Sold As Nullable(Of decimal)

#End Region
    ''' <summary>
    ''' Calc_Qty_Sold and Qty_Sold_NR are set separately, so they may differ, for example 2 and 3.
    ''' </summary>
    Public Property Calc_Qty_Sold() As Nullable(Of decimal)
        Get
            If Not (m_Calc_Qty_Sold.HasValue) Then
                Return Nothing
            End If
            Return New Nullable(Of decimal)(m_Calc_Qty_Sold)
        End Get
        Set(ByVal Value As Nullable(Of decimal))
            If (Value.HasValue And Not m_Calc_Qty_Sold.HasValue) Then
                m_Calc_Qty_Sold = Value
                NotifyPropertyChanged("Calc_Qty_Sold")
            ElseIf (m_Calc_Qty_Sold.HasValue And Not Value.HasValue) Then
                m_Calc_Qty_Sold = Value
                NotifyPropertyChanged("Calc_Qty_Sold")
            ElseIf (Value.HasValue And m_Calc_Qty_Sold.HasValue) AndAlso Not Value.Equals(m_Calc_Qty_Sold.Value) Then
                m_Calc_Qty_Sold = Value
                NotifyPropertyChanged("Calc_Qty_Sold")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Sale_Dtl_DT - System.Nullable<DateTime>"
#Region "Sale_Dtl_DT Members"
    ''' <summary>
    ''' Backing field for Sale_Dtl_DT. It keeps whatever DateTimeKind the stored value had.
    ''' </summary>
    Private m_Sale_Dtl_DT As Nullable(Of DateTime)

#End Region
    ''' <summary>
    ''' Same three-case setter as Sale_Dtl_ID, applied to DateTime.
    ''' </summary>
    Public Property Sale_Dtl_DT() As Nullable(Of DateTime)
        Get
            ' The empty check comes first, as in the decimal getters. Without it, New Nullable(Of
            ' DateTime) would be handed an empty value to convert.
            If Not (m_Sale_Dtl_DT.HasValue) Then
                Return Nothing
            End If
            ' Returns a copy that holds the same ticks and Kind as the field.
            Return New Nullable(Of DateTime)(m_Sale_Dtl_DT)
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            ' Empty to date: the first date assigned to an empty field always notifies.
            If (Value.HasValue And Not m_Sale_Dtl_DT.HasValue) Then
                m_Sale_Dtl_DT = Value
                NotifyPropertyChanged("Sale_Dtl_DT")
            ElseIf (m_Sale_Dtl_DT.HasValue And Not Value.HasValue) Then
                m_Sale_Dtl_DT = Value
                NotifyPropertyChanged("Sale_Dtl_DT")
            ElseIf (Value.HasValue And m_Sale_Dtl_DT.HasValue) AndAlso Not Value.Equals(m_Sale_Dtl_DT.Value) Then
                ' DateTime.Equals compares ticks only. A changed date or time of day reaches here,
                ' while the same instant labelled with a different Kind does not.
                m_Sale_Dtl_DT = Value
                NotifyPropertyChanged("Sale_Dtl_DT")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property POS_Sale_Dtl_ID - System.Nullable<decimal>"
#Region "POS_Sale_Dtl_ID Members"
    Private m_POS_Sale_Dtl_ID As Nullable(Of decimal)

#End Region
    ''' <summary>
    ''' When it changes, no relation to Sale_Dtl_ID or Parent_POS_Sale_Dtl_ID is checked. The setter
    ''' looks only at emptiness and numeric equality.
    ''' </summary>
    Public Property POS_Sale_Dtl_ID() As Nullable(Of decimal)
        Get
            If Not (m_POS_Sale_Dtl_ID.HasValue) Then
                Return Nothing
            End If
            Return New Nullable(Of decimal)(m_POS_Sale_Dtl_ID)
        End Get
        Set(ByVal Value As Nullable(Of decimal))
            If (Value.HasValue And Not m_POS_Sale_Dtl_ID.HasValue) Then
                m_POS_Sale_Dtl_ID = Value
                NotifyPropertyChanged("POS_Sale_Dtl_ID")
            ElseIf (m_POS_Sale_Dtl_ID.HasValue And Not Value.HasValue) Then
                m_POS_Sale_Dtl_ID = Value
                NotifyPropertyChanged("POS_Sale_Dtl_ID")
            ElseIf (Value.HasValue And m_POS_Sale_Dtl_ID.HasValue) AndAlso Not Value.Equals(m_POS_Sale_Dtl_ID.Value) Then
                m_POS_Sale_Dtl_ID = Value
                NotifyPropertyChanged("POS_Sale_Dtl_ID")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Old_Price_NR - System.Nullable<decimal>"
#Region "Old_Price_NR Members"
    ''' <summary>
    ''' Backing field for Old_Price_NR. The word Old here is part of the field name and has nothing
    ''' to do with the edit snapshot; the snapshot of this field is m_OldOld_Price_NR.
    ''' </summary>
    Private m_Old_Price_NR As Nullable(Of decimal)

#End Region
    ''' <summary>
    ''' Stored as given. It is not filled from Unit_Price_NR when that changes, so the two can hold
    ''' the same price or different ones.
    ''' </summary>
    Public Property Old_Price_NR() As Nullable(Of decimal)
        Get
            If Not (m_Old_Price_NR.HasValue) Then
                Return Nothing
            End If
            Return New Nullable(Of decimal)(m_Old_Price_NR)
        End Get
        Set(ByVal Value As Nullable(Of decimal))
            If (Value.HasValue And Not m_Old_Price_NR.HasValue) Then
                m_Old_Price_NR = Value
                NotifyPropertyChanged("Old_Price_NR")
            ElseIf (m_Old_Price_NR.HasValue And Not Value.HasValue) Then
                m_Old_Price_NR = Value
                NotifyPropertyChanged("Old_Price_NR")
            ElseIf (Value.HasValue And m_Old_Price_NR.HasValue) AndAlso Not Value.Equals(m_Old_Price_NR.Value) Then
                m_Old_Price_NR = Value
                NotifyPropertyChanged("Old_Price_NR")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Parent_POS_Sale_Dtl_ID - System.Nullable<decimal>"
#Region "Parent_POS_Sale_Dtl_ID Members"
    Private m_Parent_POS_Sale_Dtl_ID As Nullable(Of decimal)

#End Region
    ''' <summary>
    ''' A value here does not need a matching POS_Sale_Dtl_ID on any row. The setter checks only
    ''' emptiness and equality.
    ''' </summary>
    Public Property Parent_POS_Sale_Dtl_ID() As Nullable(Of decimal)
        Get
            If Not (m_Parent_POS_Sale_Dtl_ID.HasValue) Then
                Return Nothing
            End If
            Return New Nullable(Of decimal)(m_Parent_POS_Sale_Dtl_ID)
        End Get
        Set(ByVal Value As Nullable(Of decimal))
            If (Value.HasValue And Not m_Parent_POS_Sale_Dtl_ID.HasValue) Then
                m_Parent_POS_Sale_Dtl_ID = Value
                NotifyPropertyChanged("Parent_POS_Sale_Dtl_ID")
            ElseIf (m_Parent_POS_Sale_Dtl_ID.HasValue And Not Value.HasValue) Then
                m_Parent_POS_Sale_Dtl_ID = Value
                NotifyPropertyChanged("Parent_POS_Sale_Dtl_ID")
            ElseIf (Value.HasValue And m_Parent_POS_Sale_Dtl_ID.HasValue) AndAlso Not Value.Equals(m_Parent_POS_Sale_Dtl_ID.Value) Then
                m_Parent_POS_Sale_Dtl_ID = Value
                NotifyPropertyChanged("Parent_POS_Sale_Dtl_ID")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Return_ID - System.Nullable<decimal>"
#Region "Return_ID Members"
    Private m_Return_ID As Nullable(Of decimal)

#End Region
    ''' <summary>
    ''' A Return_ID of 0 is a value. Clearing it back to Nothing later takes the value-to-empty
    ''' branch and notifies.
    ''' </summary>
    Public Property Return_ID() As Nullable(Of decimal)
        Get
            If Not (m_Return_ID.HasValue) Then
                Return Nothing
            End If
            Return New Nullable(Of decimal)(m_Return_ID)
        End Get
        Set(ByVal Value As Nullable(Of decimal))
            If (Value.HasValue And Not m_Return_ID.HasValue) Then
                m_Return_ID = Value
                NotifyPropertyChanged("Return_ID")
            ElseIf (m_Return_ID.HasValue And Not Value.HasValue) Then
                m_Return_ID = Value
                NotifyPropertyChanged("Return_ID")
            ElseIf (Value.HasValue And m_Return_ID.HasValue) AndAlso Not Value.Equals(m_Return_ID.Value) Then
                m_Return_ID = Value
                NotifyPropertyChanged("Return_ID")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property POS_Discountable_YN - System.String"
#Region "POS_Discountable_YN Members"
    Private m_POS_Discountable_YN As String

#End Region
    ''' <summary>
    ''' Setting Nothing over "Y" stores Nothing and notifies. Setting "" over Nothing changes
    ''' nothing.
    ''' </summary>
    Public Property POS_Discountable_YN() As String
        Get
            Return m_POS_Discountable_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_POS_Discountable_YN)) Then
                m_POS_Discountable_YN = Value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf (Not String.IsNullOrEmpty(m_POS_Discountable_YN) And String.IsNullOrEmpty(Value)) Then
                m_POS_Discountable_YN = Value
                NotifyPropertyChanged("POS_Discountable_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_POS_Discountable_YN)) AndAlso Not Value.Equals(m_POS_Discountable_YN) Then
                m_POS_Discountable_YN = Value
                NotifyPropertyChanged("POS_Discountable_YN")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Food_Stamps_YN - System.String"
#Region "Food_Stamps_YN Members"
    Private m_Food_Stamps_YN As String

#End Region
    ''' <summary>
    ''' No code in this class reads this flag to change prices, tax or totals. It is only stored,
    ''' copied and compared.
    ''' </summary>
    Public Property Food_Stamps_YN() As String
        Get
            Return m_Food_Stamps_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Food_Stamps_YN)) Then
                m_Food_Stamps_YN = Value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Food_Stamps_YN) And String.IsNullOrEmpty(Value)) Then
                m_Food_Stamps_YN = Value
                NotifyPropertyChanged("Food_Stamps_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Food_Stamps_YN)) AndAlso Not Value.Equals(m_Food_Stamps_YN) Then
                m_Food_Stamps_YN = Value
                NotifyPropertyChanged("Food_Stamps_YN")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Dept_ID - System.Nullable<decimal>"
#Region "Dept_ID Members"
    ''' <summary>
    ''' Backing field for Dept_ID. It is stored independently of Category_ID and Sub_Category_ID,
    ''' with no hierarchy check.
    ''' </summary>
    Private m_Dept_ID As Nullable(Of decimal)

#End Region
    ''' <summary>
    ''' Setting Dept_ID neither clears nor checks Category_ID or Sub_Category_ID.
    ''' </summary>
    Public Property Dept_ID() As Nullable(Of decimal)
        Get
            If Not (m_Dept_ID.HasValue) Then
                Return Nothing
            End If
            Return New Nullable(Of decimal)(m_Dept_ID)
        End Get
        Set(ByVal Value As Nullable(Of decimal))
            If (Value.HasValue And Not m_Dept_ID.HasValue) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf (m_Dept_ID.HasValue And Not Value.HasValue) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            ElseIf (Value.HasValue And m_Dept_ID.HasValue) AndAlso Not Value.Equals(m_Dept_ID.Value) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Category_ID - System.Nullable<decimal>"
#Region "Category_ID Members"
    Private m_Category_ID As Nullable(Of decimal)

#End Region
    Public Property Category_ID() As Nullable(Of decimal)
        Get
            If Not (m_Category_ID.HasValue) Then
                Return Nothing
            End If
            Return New Nullable(Of decimal)(m_Category_ID)
        End Get
        Set(ByVal Value As Nullable(Of decimal))
            If (Value.HasValue And Not m_Category_ID.HasValue) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf (m_Category_ID.HasValue And Not Value.HasValue) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            ElseIf (Value.HasValue And m_Category_ID.HasValue) AndAlso Not Value.Equals(m_Category_ID.Value) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Sub_Category_ID - System.Nullable<decimal>"
#Region "Sub_Category_ID Members"
    Private m_Sub_Category_ID As Nullable(Of decimal)

#End Region
    ''' <summary>
    ''' A Sub_Category_ID can be set while Category_ID is empty. Nothing here enforces an order
    ''' between them.
    ''' </summary>
    Public Property Sub_Category_ID() As Nullable(Of decimal)
        Get
            If Not (m_Sub_Category_ID.HasValue) Then
                Return Nothing
            End If
            Return New Nullable(Of decimal)(m_Sub_Category_ID)
        End Get
        Set(ByVal Value As Nullable(Of decimal))
            If (Value.HasValue And Not m_Sub_Category_ID.HasValue) Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf (m_Sub_Category_ID.HasValue And Not Value.HasValue) Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            ElseIf (Value.HasValue And m_Sub_Category_ID.HasValue) AndAlso Not Value.Equals(m_Sub_Category_ID.Value) Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Cost_NR - System.Nullable<decimal>"
#Region "Cost_NR Members"
    ''' <summary>
    ''' Backing field for Cost_NR. It is not compared with Reg_Sell_Price_NR or Unit_Price_NR.
    ''' </summary>
    Private m_Cost_NR As Nullable(Of decimal)

#End Region
    Public Property Cost_NR() As Nullable(Of decimal)
        Get
            If Not (m_Cost_NR.HasValue) Then
                Return Nothing
            End If
            Return New Nullable(Of decimal)(m_Cost_NR)
        End Get
        Set(ByVal Value As Nullable(Of decimal))
            If (Value.HasValue And Not m_Cost_NR.HasValue) Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf (m_Cost_NR.HasValue And Not Value.HasValue) Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            ElseIf (Value.HasValue And m_Cost_NR.HasValue) AndAlso Not Value.Equals(m_Cost_NR.Value) Then
                m_Cost_NR = Value
                NotifyPropertyChanged("Cost_NR")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Reg_Sell_Price_NR - System.Nullable<decimal>"
#Region "Reg_Sell_Price_NR Members"
    Private m_Reg_Sell_Price_NR As Nullable(Of decimal)

#End Region
    ''' <summary>
    ''' Stored as given. A Reg_Sell_Price_NR that differs from Unit_Price_NR is kept as is, for
    ''' example 3.00 against 2.50.
    ''' </summary>
    Public Property Reg_Sell_Price_NR() As Nullable(Of decimal)
        Get
            If Not (m_Reg_Sell_Price_NR.HasValue) Then
                Return Nothing
            End If
            Return New Nullable(Of decimal)(m_Reg_Sell_Price_NR)
        End Get
        Set(ByVal Value As Nullable(Of decimal))
            If (Value.HasValue And Not m_Reg_Sell_Price_NR.HasValue) Then
                m_Reg_Sell_Price_NR = Value
                NotifyPropertyChanged("Reg_Sell_Price_NR")
            ElseIf (m_Reg_Sell_Price_NR.HasValue And Not Value.HasValue) Then
                m_Reg_Sell_Price_NR = Value
                NotifyPropertyChanged("Reg_Sell_Price_NR")
            ElseIf (Value.HasValue And m_Reg_Sell_Price_NR.HasValue) AndAlso Not Value.Equals(m_Reg_Sell_Price_NR.Value) Then
                m_Reg_Sell_Price_NR = Value
                NotifyPropertyChanged("Reg_Sell_Price_NR")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property POS_Sale_NR - System.String"
#Region "POS_Sale_NR Members"
    ''' <summary>
    ''' Backing string for POS_Sale_NR. The field is a String, so its values follow the
    ''' null-or-empty rule, not the Nullable one.
    ''' </summary>
    Private m_POS_Sale_NR As String

#End Region
    ''' <summary>
    ''' The string compare is ordinal, so "007" and "7" are different values and setting the second
    ''' over the first notifies.
    ''' </summary>
    Public Property POS_Sale_NR() As String
        Get
            Return m_POS_Sale_NR
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_POS_Sale_NR)) Then
                m_POS_Sale_NR = Value
                NotifyPropertyChanged("POS_Sale_NR")
            ElseIf (Not String.IsNullOrEmpty(m_POS_Sale_NR) And String.IsNullOrEmpty(Value)) Then
                m_POS_Sale_NR = Value
                NotifyPropertyChanged("POS_Sale_NR")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_POS_Sale_NR)) AndAlso Not Value.Equals(m_POS_Sale_NR) Then
                m_POS_Sale_NR = Value
                NotifyPropertyChanged("POS_Sale_NR")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Dol_Sold_NR - System.Nullable<decimal>"
#Region "Dol_Sold_NR Members"
    Private m_Dol_Sold_NR As Nullable(Of decimal)

#End Region
    ''' <summary>
    ''' Stored as given. No other field in this class derives it.
    ''' </summary>
    Public Property Dol_Sold_NR() As Nullable(Of decimal)
        Get
            If Not (m_Dol_Sold_NR.HasValue) Then
                Return Nothing
            End If
            Return New Nullable(Of decimal)(m_Dol_Sold_NR)
        End Get
        Set(ByVal Value As Nullable(Of decimal))
            ' An empty Dol_Sold_NR set to any amount, including 0, notifies through this branch.
            If (Value.HasValue And Not m_Dol_Sold_NR.HasValue) Then
                m_Dol_Sold_NR = Value
                NotifyPropertyChanged("Dol_Sold_NR")
            ElseIf (m_Dol_Sold_NR.HasValue And Not Value.HasValue) Then
                m_Dol_Sold_NR = Value
                NotifyPropertyChanged("Dol_Sold_NR")
            ElseIf (Value.HasValue And m_Dol_Sold_NR.HasValue) AndAlso Not Value.Equals(m_Dol_Sold_NR.Value) Then
                m_Dol_Sold_NR = Value
                NotifyPropertyChanged("Dol_Sold_NR")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Account_Tx - System.String"
#Region "Account_Tx Members"
    Private m_Account_Tx As String

#End Region
    ''' <summary>
    ''' The getter returns the stored reference without trimming or changing case.
    ''' </summary>
    Public Property Account_Tx() As String
        Get
            Return m_Account_Tx
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Account_Tx)) Then
                m_Account_Tx = Value
                NotifyPropertyChanged("Account_Tx")
            ElseIf (Not String.IsNullOrEmpty(m_Account_Tx) And String.IsNullOrEmpty(Value)) Then
                m_Account_Tx = Value
                NotifyPropertyChanged("Account_Tx")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Account_Tx)) AndAlso Not Value.Equals(m_Account_Tx) Then
                m_Account_Tx = Value
                NotifyPropertyChanged("Account_Tx")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Creat_BY - System.String"
#Region "Creat_BY Members"
    Private m_Creat_BY As String

#End Region
    ''' <summary>
    ''' Stored as given. Nothing in this class fills Creat_BY automatically on creation or on
    ''' AcceptChanges.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Creat_BY)) AndAlso Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Creat_DT - System.Nullable<DateTime>"
#Region "Creat_DT Members"
    Private m_Creat_DT As Nullable(Of DateTime)

#End Region
    ''' <summary>
    ''' Same DateTime rule as Sale_Dtl_DT: equal ticks with a different Kind are not stored.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If Not (m_Creat_DT.HasValue) Then
                Return Nothing
            End If
            Return New Nullable(Of DateTime)(m_Creat_DT)
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            ' The first date set on an empty Creat_DT always notifies. No code here assigns the
            ' current time to it.
            If (Value.HasValue And Not m_Creat_DT.HasValue) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (m_Creat_DT.HasValue And Not Value.HasValue) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (Value.HasValue And m_Creat_DT.HasValue) AndAlso Not Value.Equals(m_Creat_DT.Value) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Mod_BY - System.String"
#Region "Mod_BY Members"
    Private m_Mod_BY As String

#End Region
    ''' <summary>
    ''' As with Creat_BY, nothing in this class updates Mod_BY when another property changes.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Mod_BY)) AndAlso Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Mod_DT - System.Nullable<DateTime>"
#Region "Mod_DT Members"
    Private m_Mod_DT As Nullable(Of DateTime)

#End Region
    ''' <summary>
    ''' Same DateTime rule as Sale_Dtl_DT.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If Not (m_Mod_DT.HasValue) Then
                Return Nothing
            End If
            Return New Nullable(Of DateTime)(m_Mod_DT)
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If (Value.HasValue And Not m_Mod_DT.HasValue) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (m_Mod_DT.HasValue And Not Value.HasValue) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (Value.HasValue And m_Mod_DT.HasValue) AndAlso Not Value.Equals(m_Mod_DT.Value) Then
                ' Reached for a different instant. Mod_DT is not refreshed by any other setter, so
                ' editing another field leaves it unchanged.
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Activ_YN - System.String"
#Region "Activ_YN Members"
    Private m_Activ_YN As String

#End Region
    ''' <summary>
    ''' The value is copied like any other field and does not change how editing, cloning or DTO
    ''' building behave in this class.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Activ_YN)) AndAlso Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Store_ID - System.Nullable<decimal>"
#Region "Store_ID Members"
    Private m_Store_ID As Nullable(Of decimal)

#End Region
    Public Property Store_ID() As Nullable(Of decimal)
        Get
            If Not (m_Store_ID.HasValue) Then
                Return Nothing
            End If
            Return New Nullable(Of decimal)(m_Store_ID)
        End Get
        Set(ByVal Value As Nullable(Of decimal))
            If (Value.HasValue And Not m_Store_ID.HasValue) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf (m_Store_ID.HasValue And Not Value.HasValue) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf (Value.HasValue And m_Store_ID.HasValue) AndAlso Not Value.Equals(m_Store_ID.Value) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Ext_Price_NR - System.Nullable<decimal>"
#Region "Ext_Price_NR Members"
    Private m_Ext_Price_NR As Nullable(Of decimal)

#End Region
    ''' <summary>
    ''' Not derived in this class. With Qty_Sold_NR 3 and Unit_Price_NR 2.50, this stays at whatever
    ''' was set and is not recomputed to 7.50.
    ''' </summary>
    Public Property Ext_Price_NR() As Nullable(Of decimal)
        Get
            If Not (m_Ext_Price_NR.HasValue) Then
                Return Nothing
            End If
            Return New Nullable(Of decimal)(m_Ext_Price_NR)
        End Get
        Set(ByVal Value As Nullable(Of decimal))
            ' Zero and negative amounts pass the same test. -7.50 over an empty field notifies
            ' just as 7.50 does.
            If (Value.HasValue And Not m_Ext_Price_NR.HasValue) Then
                m_Ext_Price_NR = Value
                NotifyPropertyChanged("Ext_Price_NR")
            ElseIf (m_Ext_Price_NR.HasValue And Not Value.HasValue) Then
                m_Ext_Price_NR = Value
                NotifyPropertyChanged("Ext_Price_NR")
            ElseIf (Value.HasValue And m_Ext_Price_NR.HasValue) AndAlso Not Value.Equals(m_Ext_Price_NR.Value) Then
                m_Ext_Price_NR = Value
                NotifyPropertyChanged("Ext_Price_NR")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Ref_Price_CD - System.String"
#Region "Ref_Price_CD Members"
    Private m_Ref_Price_CD As String

#End Region
    ''' <summary>
    ''' Ref_Price_CD and Ref_Sale_Dtl_CD are independent strings, with no lookup between them.
    ''' </summary>
    Public Property Ref_Price_CD() As String
        Get
            Return m_Ref_Price_CD
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Price_CD)) Then
                m_Ref_Price_CD = Value
                NotifyPropertyChanged("Ref_Price_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Price_CD) And String.IsNullOrEmpty(Value)) Then
                m_Ref_Price_CD = Value
                NotifyPropertyChanged("Ref_Price_CD")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Ref_Price_CD)) AndAlso Not Value.Equals(m_Ref_Price_CD) Then
                m_Ref_Price_CD = Value
                NotifyPropertyChanged("Ref_Price_CD")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Trans_DT - System.Nullable<DateTime>"
#Region "Trans_DT Members"
    Private m_Trans_DT As Nullable(Of DateTime)

#End Region
    ''' <summary>
    ''' Same DateTime rule as Sale_Dtl_DT.
    ''' </summary>
    Public Property Trans_DT() As Nullable(Of DateTime)
        Get
            If Not (m_Trans_DT.HasValue) Then
                Return Nothing
            End If
            Return New Nullable(Of DateTime)(m_Trans_DT)
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If (Value.HasValue And Not m_Trans_DT.HasValue) Then
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
            ElseIf (m_Trans_DT.HasValue And Not Value.HasValue) Then
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
            ElseIf (Value.HasValue And m_Trans_DT.HasValue) AndAlso Not Value.Equals(m_Trans_DT.Value) Then
                ' Reached only when both dates exist and Equals finds different ticks, for example
                ' the same day one second later.
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Void_YN - System.String"
#Region "Void_YN Members"
    Private m_Void_YN As String

#End Region
    ''' <summary>
    ''' No code here reacts to this flag. A row with any Void_YN value is copied, cloned and
    ''' accepted the same way.
    ''' </summary>
    Public Property Void_YN() As String
        Get
            Return m_Void_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Void_YN)) Then
                m_Void_YN = Value
                NotifyPropertyChanged("Void_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Void_YN) And String.IsNullOrEmpty(Value)) Then
                m_Void_YN = Value
                NotifyPropertyChanged("Void_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Void_YN)) AndAlso Not Value.Equals(m_Void_YN) Then
                m_Void_YN = Value
                NotifyPropertyChanged("Void_YN")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property InvoiceNo_TX - System.String"
#Region "InvoiceNo_TX Members"
    Private m_InvoiceNo_TX As String

#End Region
    ''' <summary>
    ''' InvoiceNo_TX is a String, so "0012" and "12" stay different values under the ordinal
    ''' compare.
    ''' </summary>
    Public Property InvoiceNo_TX() As String
        Get
            Return m_InvoiceNo_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_InvoiceNo_TX)) Then
                m_InvoiceNo_TX = Value
                NotifyPropertyChanged("InvoiceNo_TX")
            ElseIf (Not String.IsNullOrEmpty(m_InvoiceNo_TX) And String.IsNullOrEmpty(Value)) Then
                m_InvoiceNo_TX = Value
                NotifyPropertyChanged("InvoiceNo_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_InvoiceNo_TX)) AndAlso Not Value.Equals(m_InvoiceNo_TX) Then
                m_InvoiceNo_TX = Value
                NotifyPropertyChanged("InvoiceNo_TX")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Cust_ID - System.Nullable<decimal>"
#Region "Cust_ID Members"
    Private m_Cust_ID As Nullable(Of decimal)

#End Region
    ''' <summary>
    ''' Changing Cust_ID leaves the name, address and phone fields as they are.
    ''' </summary>
    Public Property Cust_ID() As Nullable(Of decimal)
        Get
            If Not (m_Cust_ID.HasValue) Then
                Return Nothing
            End If
            Return New Nullable(Of decimal)(m_Cust_ID)
        End Get
        Set(ByVal Value As Nullable(Of decimal))
            If (Value.HasValue And Not m_Cust_ID.HasValue) Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf (m_Cust_ID.HasValue And Not Value.HasValue) Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf (Value.HasValue And m_Cust_ID.HasValue) AndAlso Not Value.Equals(m_Cust_ID.Value) Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Total_NR - System.Nullable<decimal>"
#Region "Total_NR Members"
    Private m_Total_NR As Nullable(Of decimal)

#End Region
    ''' <summary>
    ''' Stored as given. No other field in this class updates it.
    ''' </summary>
    Public Property Total_NR() As Nullable(Of decimal)
        Get
            If Not (m_Total_NR.HasValue) Then
                Return Nothing
            End If
            Return New Nullable(Of decimal)(m_Total_NR)
        End Get
        Set(ByVal Value As Nullable(Of decimal))
            ' The first Total_NR on an empty field notifies. RunningTotal is a separate property
            ' with no link to this setter.
            If (Value.HasValue And Not m_Total_NR.HasValue) Then
                m_Total_NR = Value
                NotifyPropertyChanged("Total_NR")
            ElseIf (m_Total_NR.HasValue And Not Value.HasValue) Then
                m_Total_NR = Value
                NotifyPropertyChanged("Total_NR")
            ElseIf (Value.HasValue And m_Total_NR.HasValue) AndAlso Not Value.Equals(m_Total_NR.Value) Then
                m_Total_NR = Value
                NotifyPropertyChanged("Total_NR")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property FullName - System.String"
#Region "FullName Members"
    Private m_FullName As String

#End Region
    ''' <summary>
    ''' Stored as given. Changing First_Name_TX, MI_TX or Last_Name_TX does not update it in this
    ''' class.
    ''' </summary>
    Public Property FullName() As String
        Get
            Return m_FullName
        End Get
        Set(ByVal Value As String)
            ' Empty to text: any non-empty FullName over Nothing or "" is stored and notifies
            ' under FullName only.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_FullName)) Then
                m_FullName = Value
                NotifyPropertyChanged("FullName")
            ElseIf (Not String.IsNullOrEmpty(m_FullName) And String.IsNullOrEmpty(Value)) Then
                m_FullName = Value
                NotifyPropertyChanged("FullName")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_FullName)) AndAlso Not Value.Equals(m_FullName) Then
                m_FullName = Value
                NotifyPropertyChanged("FullName")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property First_Name_TX - System.String"
#Region "First_Name_TX Members"
    Private m_First_Name_TX As String

#End Region
    ''' <summary>
    ''' A change to First_Name_TX notifies only under First_Name_TX, never under FullName.
    ''' </summary>
    Public Property First_Name_TX() As String
        Get
            Return m_First_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_First_Name_TX)) Then
                m_First_Name_TX = Value
                NotifyPropertyChanged("First_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_First_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_First_Name_TX = Value
                NotifyPropertyChanged("First_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_First_Name_TX)) AndAlso Not Value.Equals(m_First_Name_TX) Then
                m_First_Name_TX = Value
                NotifyPropertyChanged("First_Name_TX")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Last_Name_TX - System.String"
#Region "Last_Name_TX Members"
    Private m_Last_Name_TX As String

#End Region
    ''' <summary>
    ''' As with First_Name_TX, a change here notifies only under Last_Name_TX.
    ''' </summary>
    Public Property Last_Name_TX() As String
        Get
            Return m_Last_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Last_Name_TX)) Then
                m_Last_Name_TX = Value
                NotifyPropertyChanged("Last_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Last_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Last_Name_TX = Value
                NotifyPropertyChanged("Last_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Last_Name_TX)) AndAlso Not Value.Equals(m_Last_Name_TX) Then
                m_Last_Name_TX = Value
                NotifyPropertyChanged("Last_Name_TX")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property MI_TX - System.String"
#Region "MI_TX Members"
    Private m_MI_TX As String

#End Region
    ''' <summary>
    ''' No length limit applies, so any non-empty string is stored here.
    ''' </summary>
    Public Property MI_TX() As String
        Get
            Return m_MI_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_MI_TX)) Then
                m_MI_TX = Value
                NotifyPropertyChanged("MI_TX")
            ElseIf (Not String.IsNullOrEmpty(m_MI_TX) And String.IsNullOrEmpty(Value)) Then
                m_MI_TX = Value
                NotifyPropertyChanged("MI_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_MI_TX)) AndAlso Not Value.Equals(m_MI_TX) Then
                m_MI_TX = Value
                NotifyPropertyChanged("MI_TX")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Address_TX - System.String"
#Region "Address_TX Members"
    Private m_Address_TX As String

#End Region
    ''' <summary>
    ''' The whole address is one string, compared ordinally when both the old and the new value are
    ''' non-empty.
    ''' </summary>
    Public Property Address_TX() As String
        Get
            Return m_Address_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Address_TX)) Then
                m_Address_TX = Value
                NotifyPropertyChanged("Address_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Address_TX) And String.IsNullOrEmpty(Value)) Then
                m_Address_TX = Value
                NotifyPropertyChanged("Address_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Address_TX)) AndAlso Not Value.Equals(m_Address_TX) Then
                m_Address_TX = Value
                NotifyPropertyChanged("Address_TX")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property City_TX - System.String"
#Region "City_TX Members"
    Private m_City_TX As String

#End Region
    ''' <summary>
    ''' A City_TX change notifies only under City_TX, and CityStateZip is left as it was.
    ''' </summary>
    Public Property City_TX() As String
        Get
            Return m_City_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_City_TX)) Then
                m_City_TX = Value
                NotifyPropertyChanged("City_TX")
            ElseIf (Not String.IsNullOrEmpty(m_City_TX) And String.IsNullOrEmpty(Value)) Then
                m_City_TX = Value
                NotifyPropertyChanged("City_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_City_TX)) AndAlso Not Value.Equals(m_City_TX) Then
                m_City_TX = Value
                NotifyPropertyChanged("City_TX")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property state_tx - System.String"
#Region "state_tx Members"
    Private m_state_tx As String

#End Region
    ''' <summary>
    ''' The lowercase name must match the notification string below and the DTO member of the same
    ''' name.
    ''' </summary>
    Public Property state_tx() As String
        Get
            ' Returned as stored, whether Nothing or an empty string, without the guard that the
            ' Nullable getters use.
            Return m_state_tx
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_state_tx)) Then
                m_state_tx = Value
                ' This string must match the property name exactly, including case, for anything
                ' that looks the property up by name.
                NotifyPropertyChanged("state_tx")
            ElseIf (Not String.IsNullOrEmpty(m_state_tx) And String.IsNullOrEmpty(Value)) Then
                ' Clearing: "X" then Nothing stores Nothing and notifies under the lowercase name.
                m_state_tx = Value
                NotifyPropertyChanged("state_tx")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_state_tx)) AndAlso Not Value.Equals(m_state_tx) Then
                m_state_tx = Value
                NotifyPropertyChanged("state_tx")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Zip_TX - System.String"
#Region "Zip_TX Members"
    Private m_Zip_TX As String

#End Region
    ''' <summary>
    ''' Zip_TX is a String, so a leading zero as in "01234" is kept, and "1234" counts as a
    ''' different value.
    ''' </summary>
    Public Property Zip_TX() As String
        Get
            Return m_Zip_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Zip_TX)) Then
                m_Zip_TX = Value
                NotifyPropertyChanged("Zip_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Zip_TX) And String.IsNullOrEmpty(Value)) Then
                m_Zip_TX = Value
                NotifyPropertyChanged("Zip_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Zip_TX)) AndAlso Not Value.Equals(m_Zip_TX) Then
                m_Zip_TX = Value
                NotifyPropertyChanged("Zip_TX")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property CityStateZip - System.String"
#Region "CityStateZip Members"
    Private m_CityStateZip As String

#End Region
    ''' <summary>
    ''' Stored as given. Changing City_TX, state_tx or Zip_TX does not update it in this class.
    ''' </summary>
    Public Property CityStateZip() As String
        Get
            Return m_CityStateZip
        End Get
        Set(ByVal Value As String)
            ' Empty to text: this notifies only under CityStateZip. City_TX, state_tx and Zip_TX
            ' are not split out of it.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_CityStateZip)) Then
                m_CityStateZip = Value
                NotifyPropertyChanged("CityStateZip")
            ElseIf (Not String.IsNullOrEmpty(m_CityStateZip) And String.IsNullOrEmpty(Value)) Then
                m_CityStateZip = Value
                NotifyPropertyChanged("CityStateZip")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_CityStateZip)) AndAlso Not Value.Equals(m_CityStateZip) Then
                m_CityStateZip = Value
                NotifyPropertyChanged("CityStateZip")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Home_Phone - System.String"
#Region "Home_Phone Members"
    Private m_Home_Phone As String

#End Region
    ''' <summary>
    ''' Phone strings are compared exactly as written, so "1-2" and "12" are different values and
    ''' the second notifies.
    ''' </summary>
    Public Property Home_Phone() As String
        Get
            Return m_Home_Phone
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Home_Phone)) Then
                m_Home_Phone = Value
                NotifyPropertyChanged("Home_Phone")
            ElseIf (Not String.IsNullOrEmpty(m_Home_Phone) And String.IsNullOrEmpty(Value)) Then
                m_Home_Phone = Value
                NotifyPropertyChanged("Home_Phone")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Home_Phone)) AndAlso Not Value.Equals(m_Home_Phone) Then
                m_Home_Phone = Value
                NotifyPropertyChanged("Home_Phone")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Cell_Phone - System.String"
#Region "Cell_Phone Members"
    Private m_Cell_Phone As String

#End Region
    ''' <summary>
    ''' Same rule as Home_Phone. Each phone field is independent of the others.
    ''' </summary>
    Public Property Cell_Phone() As String
        Get
            Return m_Cell_Phone
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Cell_Phone)) Then
                m_Cell_Phone = Value
                NotifyPropertyChanged("Cell_Phone")
            ElseIf (Not String.IsNullOrEmpty(m_Cell_Phone) And String.IsNullOrEmpty(Value)) Then
                m_Cell_Phone = Value
                NotifyPropertyChanged("Cell_Phone")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Cell_Phone)) AndAlso Not Value.Equals(m_Cell_Phone) Then
                m_Cell_Phone = Value
                NotifyPropertyChanged("Cell_Phone")
            End If
        End Set
    End Property
#End Region

#Region "Persistent Property Fax_Phone - System.String"
#Region "Fax_Phone Members"
    Private m_Fax_Phone As String

#End Region
    ''' <summary>
    ''' Fax_Phone is the last persistent property, and it is also the last field in every copy block
    ''' in this class.
    ''' </summary>
    Public Property Fax_Phone() As String
        Get
            Return m_Fax_Phone
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Fax_Phone)) Then
                m_Fax_Phone = Value
                NotifyPropertyChanged("Fax_Phone")
            ElseIf (Not String.IsNullOrEmpty(m_Fax_Phone) And String.IsNullOrEmpty(Value)) Then
                m_Fax_Phone = Value
                NotifyPropertyChanged("Fax_Phone")
            ElseIf (Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Fax_Phone)) AndAlso Not Value.Equals(m_Fax_Phone) Then
                m_Fax_Phone = Value
                NotifyPropertyChanged("Fax_Phone")
            End If
        End Set
    End Property
#End Region

#End Region

#Region "Check for Original Value"

#Region "Old Property Values"
    ''' <summary>
    ''' Written only by BeginEdit and read only by CancelEdit.
    ''' </summary>
    Private m_OldSale_Dtl_ID As Nullable(Of decimal)
    ''' <summary>
    ''' Each snapshot field has the same type as its current field, so BeginEdit and CancelEdit copy
    ''' without any conversion.
    ''' </summary>
    Private m_OldSale_ID As Nullable(Of decimal)
    Private m_OldItem_ID As Nullable(Of decimal)
    Private m_OldSku_TX As String
    Private m_OldName_TX As String
    Private m_OldQty_Sold_NR As Nullable(Of decimal)
    Private m_OldUnit_Price_NR As Nullable(Of decimal)
    Private m_OldTax_YN As String
    Private m_OldPercent_NR As Nullable(Of decimal)
    Private m_OldScan_TX As String
    Private m_OldRef_Sale_Dtl_CD As String
    Private m_OldERRCRCT_YN As String
    Private m_OldCalc_Qty_Sold As Nullable(Of decimal)
    Private m_OldSale_Dtl_DT As Nullable(Of DateTime)
    Private m_OldPOS_Sale_Dtl_ID As Nullable(Of decimal)
    Private m_OldOld_Price_NR As Nullable(Of decimal)
    Private m_OldParent_POS_Sale_Dtl_ID As Nullable(Of decimal)
    Private m_OldReturn_ID As Nullable(Of decimal)
    Private m_OldPOS_Discountable_YN As String
    Private m_OldFood_Stamps_YN As String
    Private m_OldDept_ID As Nullable(Of decimal)
    Private m_OldCategory_ID As Nullable(Of decimal)
    Private m_OldSub_Category_ID As Nullable(Of decimal)
    Private m_OldCost_NR As Nullable(Of decimal)
    Private m_OldReg_Sell_Price_NR As Nullable(Of decimal)
    Private m_OldPOS_Sale_NR As String
    Private m_OldDol_Sold_NR As Nullable(Of decimal)
    Private m_OldAccount_Tx As String
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldActiv_YN As String
    Private m_OldStore_ID As Nullable(Of decimal)
    Private m_OldExt_Price_NR As Nullable(Of decimal)
    Private m_OldRef_Price_CD As String
    Private m_OldTrans_DT As Nullable(Of DateTime)
    Private m_OldVoid_YN As String
    Private m_OldInvoiceNo_TX As String
    Private m_OldCust_ID As Nullable(Of decimal)
    Private m_OldTotal_NR As Nullable(Of decimal)
    Private m_OldFullName As String
    Private m_OldFirst_Name_TX As String
    Private m_OldLast_Name_TX As String
    Private m_OldMI_TX As String
    Private m_OldAddress_TX As String
    Private m_OldCity_TX As String
    Private m_Oldstate_tx As String
    Private m_OldZip_TX As String
    Private m_OldCityStateZip As String
    Private m_OldHome_Phone As String
    Private m_OldCell_Phone As String
    Private m_OldFax_Phone As String
#End Region

#Region "Original Property Values"
    ''' <summary>
    ''' Written only by AcceptChanges. They stay Nothing on an object that has never been accepted.
    ''' </summary>
    Private m_OrgSale_Dtl_ID As Nullable(Of decimal)
    ''' <summary>
    ''' The Original fields start as Nothing or empty Nullables. An object loaded only with
    ''' LoadDataFromDto(dto, False) keeps them that way if it was never accepted.
    ''' </summary>
    Private m_OrgSale_ID As Nullable(Of decimal)
    Private m_OrgItem_ID As Nullable(Of decimal)
    Private m_OrgSku_TX As String
    Private m_OrgName_TX As String
    Private m_OrgQty_Sold_NR As Nullable(Of decimal)
    Private m_OrgUnit_Price_NR As Nullable(Of decimal)
    Private m_OrgTax_YN As String
    Private m_OrgPercent_NR As Nullable(Of decimal)
    Private m_OrgScan_TX As String
    Private m_OrgRef_Sale_Dtl_CD As String
    Private m_OrgERRCRCT_YN As String
    Private m_OrgCalc_Qty_Sold As Nullable(Of decimal)
    Private m_OrgSale_Dtl_DT As Nullable(Of DateTime)
    Private m_OrgPOS_Sale_Dtl_ID As Nullable(Of decimal)
    Private m_OrgOld_Price_NR As Nullable(Of decimal)
    Private m_OrgParent_POS_Sale_Dtl_ID As Nullable(Of decimal)
    Private m_OrgReturn_ID As Nullable(Of decimal)
    Private m_OrgPOS_Discountable_YN As String
    Private m_OrgFood_Stamps_YN As String
    Private m_OrgDept_ID As Nullable(Of decimal)
    Private m_OrgCategory_ID As Nullable(Of decimal)
    Private m_OrgSub_Category_ID As Nullable(Of decimal)
    Private m_OrgCost_NR As Nullable(Of decimal)
    Private m_OrgReg_Sell_Price_NR As Nullable(Of decimal)
    Private m_OrgPOS_Sale_NR As String
    Private m_OrgDol_Sold_NR As Nullable(Of decimal)
    Private m_OrgAccount_Tx As String
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgActiv_YN As String
    Private m_OrgStore_ID As Nullable(Of decimal)
    Private m_OrgExt_Price_NR As Nullable(Of decimal)
    Private m_OrgRef_Price_CD As String
    Private m_OrgTrans_DT As Nullable(Of DateTime)
    Private m_OrgVoid_YN As String
    Private m_OrgInvoiceNo_TX As String
    Private m_OrgCust_ID As Nullable(Of decimal)
    Private m_OrgTotal_NR As Nullable(Of decimal)
    Private m_OrgFullName As String
    Private m_OrgFirst_Name_TX As String
    Private m_OrgLast_Name_TX As String
    Private m_OrgMI_TX As String
    Private m_OrgAddress_TX As String
    Private m_OrgCity_TX As String
    Private m_Orgstate_tx As String
    Private m_OrgZip_TX As String
    Private m_OrgCityStateZip As String
    Private m_OrgHome_Phone As String
    Private m_OrgCell_Phone As String
    Private m_OrgFax_Phone As String
#End Region

    ''' <summary>
    ''' Returns the value as of the last AcceptChanges, or Nothing if AcceptChanges has never run.
    ''' </summary>
    Public ReadOnly Property OriginalSale_Dtl_ID() As Nullable(Of decimal)
        Get
            Return m_OrgSale_Dtl_ID
        End Get
    End Property
    ''' <summary>
    ''' Returns the field without the HasValue guard that Sale_ID uses. Both forms give an empty
    ''' Nullable when nothing is stored, so they behave alike.
    ''' </summary>
    Public ReadOnly Property OriginalSale_ID() As Nullable(Of decimal)
        Get
            Return m_OrgSale_ID
        End Get
    End Property
    Public ReadOnly Property OriginalItem_ID() As Nullable(Of decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    ''' <summary>
    ''' Returns the accepted string as stored. Comparing OriginalSku_TX with Sku_TX through
    ''' String.Equals treats Nothing and "" as different, even though the setter treats them as
    ''' equal.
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
    Public ReadOnly Property OriginalQty_Sold_NR() As Nullable(Of decimal)
        Get
            Return m_OrgQty_Sold_NR
        End Get
    End Property
    Public ReadOnly Property OriginalUnit_Price_NR() As Nullable(Of decimal)
        Get
            Return m_OrgUnit_Price_NR
        End Get
    End Property
    Public ReadOnly Property OriginalTax_YN() As String
        Get
            Return m_OrgTax_YN
        End Get
    End Property
    Public ReadOnly Property OriginalPercent_NR() As Nullable(Of decimal)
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
    Public ReadOnly Property OriginalCalc_Qty_Sold() As Nullable(Of decimal)
        Get
            Return m_OrgCalc_Qty_Sold
        End Get
    End Property
    ''' <summary>
    ''' Not changed by BeginEdit or CancelEdit. Cancelling an edit leaves this at the last accepted
    ''' date, even when the snapshot holds a different one.
    ''' </summary>
    Public ReadOnly Property OriginalSale_Dtl_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgSale_Dtl_DT
        End Get
    End Property
    Public ReadOnly Property OriginalPOS_Sale_Dtl_ID() As Nullable(Of decimal)
        Get
            Return m_OrgPOS_Sale_Dtl_ID
        End Get
    End Property
    Public ReadOnly Property OriginalOld_Price_NR() As Nullable(Of decimal)
        Get
            Return m_OrgOld_Price_NR
        End Get
    End Property
    Public ReadOnly Property OriginalParent_POS_Sale_Dtl_ID() As Nullable(Of decimal)
        Get
            Return m_OrgParent_POS_Sale_Dtl_ID
        End Get
    End Property
    Public ReadOnly Property OriginalReturn_ID() As Nullable(Of decimal)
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
    Public ReadOnly Property OriginalDept_ID() As Nullable(Of decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCategory_ID() As Nullable(Of decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property
    Public ReadOnly Property OriginalSub_Category_ID() As Nullable(Of decimal)
        Get
            Return m_OrgSub_Category_ID
        End Get
    End Property
    Public ReadOnly Property OriginalCost_NR() As Nullable(Of decimal)
        Get
            Return m_OrgCost_NR
        End Get
    End Property
    Public ReadOnly Property OriginalReg_Sell_Price_NR() As Nullable(Of decimal)
        Get
            Return m_OrgReg_Sell_Price_NR
        End Get
    End Property
    Public ReadOnly Property OriginalPOS_Sale_NR() As String
        Get
            Return m_OrgPOS_Sale_NR
        End Get
    End Property
    Public ReadOnly Property OriginalDol_Sold_NR() As Nullable(Of decimal)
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
    Public ReadOnly Property OriginalStore_ID() As Nullable(Of decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property
    Public ReadOnly Property OriginalExt_Price_NR() As Nullable(Of decimal)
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
    Public ReadOnly Property OriginalVoid_YN() As String
        Get
            Return m_OrgVoid_YN
        End Get
    End Property
    Public ReadOnly Property OriginalInvoiceNo_TX() As String
        Get
            Return m_OrgInvoiceNo_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCust_ID() As Nullable(Of decimal)
        Get
            Return m_OrgCust_ID
        End Get
    End Property
    Public ReadOnly Property OriginalTotal_NR() As Nullable(Of decimal)
        Get
            Return m_OrgTotal_NR
        End Get
    End Property
    Public ReadOnly Property OriginalFullName() As String
        Get
            Return m_OrgFullName
        End Get
    End Property
    Public ReadOnly Property OriginalFirst_Name_TX() As String
        Get
            Return m_OrgFirst_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalLast_Name_TX() As String
        Get
            Return m_OrgLast_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalMI_TX() As String
        Get
            Return m_OrgMI_TX
        End Get
    End Property
    Public ReadOnly Property OriginalAddress_TX() As String
        Get
            Return m_OrgAddress_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCity_TX() As String
        Get
            Return m_OrgCity_TX
        End Get
    End Property
    ''' <summary>
    ''' Keeps the lowercase spelling of state_tx, so Originalstate_tx is the matching member name.
    ''' </summary>
    Public ReadOnly Property Originalstate_tx() As String
        Get
            Return m_Orgstate_tx
        End Get
    End Property
    Public ReadOnly Property OriginalZip_TX() As String
        Get
            Return m_OrgZip_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCityStateZip() As String
        Get
            Return m_OrgCityStateZip
        End Get
    End Property
    Public ReadOnly Property OriginalHome_Phone() As String
        Get
            Return m_OrgHome_Phone
        End Get
    End Property
    Public ReadOnly Property OriginalCell_Phone() As String
        Get
            Return m_OrgCell_Phone
        End Get
    End Property
    Public ReadOnly Property OriginalFax_Phone() As String
        Get
            Return m_OrgFax_Phone
        End Get
    End Property


#End Region
    ''' <summary>
    ''' Boxing an empty Nullable yields Nothing. PkId is therefore Nothing until Sale_Dtl_ID has a
    ''' value.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Goes through the Sale_Dtl_ID getter. A value of 12 comes back as a boxed Decimal 12,
            ' not as a boxed Nullable.
            Return Sale_Dtl_ID
        End Get
    End Property


    ''' <summary>
    ''' Shortcut that always accepts the loaded values as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_SaleDtlAccountStatementReport)
        ' Delegates with Accept True. After loading, each Original property returns the same value
        ' as its current property.
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Fills this object from dto. When Accept is True, the loaded values become the Original
    ''' values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_SaleDtlAccountStatementReport, ByVal Accept As Boolean)
        ' StartDataLoad runs first. If dto is Nothing, the read of dto.DtoGUID throws after it,
        ' and EndDataLoad below is not reached.
        StartDataLoad()

        ' The reference to dto is kept, not a copy of it.
        m_Dto = dto

        ' DtoGUID and IsDeleted are copied before the field values.
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is set from the DTO before any field changes, so it is already in place while
        ' the setters raise their notifications.
        Me.IsDeleted = dto.IsDeleted
        ' Values go through the property setters, so the setter rules apply. An equal value such
        ' as 5.0 over 5 is not copied, and neither is an empty string over Nothing.
        Me.Sale_Dtl_ID = dto.Sale_Dtl_ID
        ' Each assignment is a separate setter call, so one load calls NotifyPropertyChanged once
        ' for each field whose value actually differs.
        Me.Sale_ID = dto.Sale_ID
        Me.Item_ID = dto.Item_ID
        ' In the other direction, a DTO value of Nothing over a field holding "" also leaves "",
        ' since the setter treats both as empty.
        Me.Sku_TX = dto.Sku_TX
        Me.Name_TX = dto.Name_TX
        Me.Qty_Sold_NR = dto.Qty_Sold_NR
        Me.Unit_Price_NR = dto.Unit_Price_NR
        Me.Tax_YN = dto.Tax_YN
        Me.Percent_NR = dto.Percent_NR
        Me.Scan_TX = dto.Scan_TX
        Me.Ref_Sale_Dtl_CD = dto.Ref_Sale_Dtl_CD
        Me.ERRCRCT_YN = dto.ERRCRCT_YN
        Me.Calc_Qty_Sold = dto.Calc_Qty_Sold
        ' A DTO date of Nothing over a stored date takes the clearing branch, so loading can empty
        ' a date that was set before.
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
        Me.InvoiceNo_TX = dto.InvoiceNo_TX
        Me.Cust_ID = dto.Cust_ID
        Me.Total_NR = dto.Total_NR
        Me.FullName = dto.FullName
        Me.First_Name_TX = dto.First_Name_TX
        Me.Last_Name_TX = dto.Last_Name_TX
        Me.MI_TX = dto.MI_TX
        Me.Address_TX = dto.Address_TX
        Me.City_TX = dto.City_TX
        Me.state_tx = dto.state_tx
        Me.Zip_TX = dto.Zip_TX
        Me.CityStateZip = dto.CityStateZip
        Me.Home_Phone = dto.Home_Phone
        Me.Cell_Phone = dto.Cell_Phone
        Me.Fax_Phone = dto.Fax_Phone
        ' Ends the load before any acceptance, so AcceptChanges sees the finished values.
        EndDataLoad()
        ' AcceptChanges runs after EndDataLoad, so the Original values hold the loaded data. With
        ' Accept False they keep whatever was accepted before.
        If Accept Then AcceptChanges()

        ' Runs whether or not Accept is True.
        LoadDataInChildDtos()
    End Sub


    ''' <summary>
    ''' Builds a new DTO from the current property values. Each call replaces m_Dto, and
    ''' RunningTotal is not included.
    ''' </summary>
    Public Function GetDto() As dtoV_SaleDtlAccountStatementReport
        ' Assigned to the field first, so m_Dto already refers to this new object when
        ' GetChildDtos runs.
        m_Dto = New dtoV_SaleDtlAccountStatementReport
        ' The DTO carries this object's DtoGUID unchanged. Loading that DTO back through
        ' LoadDataFromDto restores the same DtoGUID.
        m_Dto.DtoGUID = Me.DtoGUID
        ' IsDeleted is copied even when the row is also marked inserted.
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence over HasChanges. An inserted row that was also edited gets
        ' only IsInserted set to True, and the DTO's HasChanges is left at its default.
        If IsInserted Then
            ' Only True is ever written. The DTO is newly created, so IsInserted otherwise keeps
            ' whatever default the DTO type gives it.
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            ' Reached only when IsInserted is False. If neither flag is set on this object, both
            ' DTO flags keep their defaults.
            m_Dto.HasChanges = True
        End If

        ' Values are read through the property getters. An empty Nullable arrives on the DTO as
        ' Nothing.
        m_Dto.Sale_Dtl_ID = Me.Sale_Dtl_ID
        m_Dto.Sale_ID = Me.Sale_ID
        m_Dto.Item_ID = Me.Item_ID
        ' Strings are passed as stored. A field holding "" reaches the DTO as "", and one holding
        ' Nothing reaches it as Nothing.
        m_Dto.Sku_TX = Me.Sku_TX
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Qty_Sold_NR = Me.Qty_Sold_NR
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
        m_Dto.InvoiceNo_TX = Me.InvoiceNo_TX
        m_Dto.Cust_ID = Me.Cust_ID
        m_Dto.Total_NR = Me.Total_NR
        m_Dto.FullName = Me.FullName
        m_Dto.First_Name_TX = Me.First_Name_TX
        m_Dto.Last_Name_TX = Me.Last_Name_TX
        m_Dto.MI_TX = Me.MI_TX
        m_Dto.Address_TX = Me.Address_TX
        m_Dto.City_TX = Me.City_TX
        m_Dto.state_tx = Me.state_tx
        m_Dto.Zip_TX = Me.Zip_TX
        m_Dto.CityStateZip = Me.CityStateZip
        m_Dto.Home_Phone = Me.Home_Phone
        m_Dto.Cell_Phone = Me.Cell_Phone
        m_Dto.Fax_Phone = Me.Fax_Phone
        ' Runs after all fields are copied onto m_Dto.
        GetChildDtos()
        ' The caller receives the same instance that m_Dto now holds. Changes the caller makes to
        ' it are visible through m_Dto until the next GetDto or LoadDataFromDto replaces the
        ' field.
        Return m_Dto
    End Function


    ''' <summary>
    ''' Copies the field values into a new object through its setters, so the clone raises its own
    ''' notifications. IsDeleted, ParentList, RunningTotal, the edit snapshot and the Original
    ''' values are not copied.
    ''' </summary>
    Public Function GetClone() As V_SaleDtlAccountStatementReport
        Dim clone As V_SaleDtlAccountStatementReport
        ' Goes through the parameterless constructor, so LoadNew runs for the clone.
        clone = New V_SaleDtlAccountStatementReport
        ' A fresh Guid, so the clone does not share the source's DtoGUID.
        clone.DtoGUID = System.Guid.NewGuid()

        ' Setting an empty value on the new object raises no notification, because its field is
        ' already empty.
        clone.Sale_Dtl_ID = Sale_Dtl_ID
        ' Source values are read through the getters. An empty Nullable arrives as an empty
        ' Nullable, and the clone's setter leaves its field alone.
        clone.Sale_ID = Sale_ID
        clone.Item_ID = Item_ID
        ' A source Sku_TX of "" is not copied, because the clone's field is Nothing and the setter
        ' treats both as empty. The clone ends with Nothing there.
        clone.Sku_TX = Sku_TX
        clone.Name_TX = Name_TX
        clone.Qty_Sold_NR = Qty_Sold_NR
        clone.Unit_Price_NR = Unit_Price_NR
        clone.Tax_YN = Tax_YN
        clone.Percent_NR = Percent_NR
        clone.Scan_TX = Scan_TX
        clone.Ref_Sale_Dtl_CD = Ref_Sale_Dtl_CD
        clone.ERRCRCT_YN = ERRCRCT_YN
        clone.Calc_Qty_Sold = Calc_Qty_Sold
        clone.Sale_Dtl_DT = Sale_Dtl_DT
        clone.POS_Sale_Dtl_ID = POS_Sale_Dtl_ID
        clone.Old_Price_NR = Old_Price_NR
        clone.Parent_POS_Sale_Dtl_ID = Parent_POS_Sale_Dtl_ID
        clone.Return_ID = Return_ID
        clone.POS_Discountable_YN = POS_Discountable_YN
        clone.Food_Stamps_YN = Food_Stamps_YN
        clone.Dept_ID = Dept_ID
        clone.Category_ID = Category_ID
        clone.Sub_Category_ID = Sub_Category_ID
        clone.Cost_NR = Cost_NR
        clone.Reg_Sell_Price_NR = Reg_Sell_Price_NR
        clone.POS_Sale_NR = POS_Sale_NR
        clone.Dol_Sold_NR = Dol_Sold_NR
        clone.Account_Tx = Account_Tx
        clone.Creat_BY = Creat_BY
        clone.Creat_DT = Creat_DT
        clone.Mod_BY = Mod_BY
        clone.Mod_DT = Mod_DT
        clone.Activ_YN = Activ_YN
        clone.Store_ID = Store_ID
        clone.Ext_Price_NR = Ext_Price_NR
        clone.Ref_Price_CD = Ref_Price_CD
        clone.Trans_DT = Trans_DT
        clone.Void_YN = Void_YN
        clone.InvoiceNo_TX = InvoiceNo_TX
        clone.Cust_ID = Cust_ID
        clone.Total_NR = Total_NR
        clone.FullName = FullName
        clone.First_Name_TX = First_Name_TX
        clone.Last_Name_TX = Last_Name_TX
        clone.MI_TX = MI_TX
        clone.Address_TX = Address_TX
        clone.City_TX = City_TX
        clone.state_tx = state_tx
        clone.Zip_TX = Zip_TX
        clone.CityStateZip = CityStateZip
        clone.Home_Phone = Home_Phone
        clone.Cell_Phone = Cell_Phone
        clone.Fax_Phone = Fax_Phone

        ' Until ParentList is set on the returned clone, CancelEdit on the clone has no list to
        ' remove it from.
        Return clone
    End Function

End Class
