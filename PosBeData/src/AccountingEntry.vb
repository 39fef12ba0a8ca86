Option Strict On
Option Explicit On

Imports GalriVik
Imports PosCommon

Partial Public Class AccountingEntry
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Holds three copies of every column: the current values (m_), the BeginEdit snapshot (m_Old)
    ''' used by CancelEdit, and the accepted snapshot (m_Org) exposed by the Original* properties. A
    ''' new column needs a field in all three sets and a line in the constructor, AcceptChanges,
    ''' BeginEdit, CancelEdit, LoadDataFromDto, GetDto and GetClone, or it will be missed by that
    ''' step.
    ''' </summary>
    Dim m_DtoGUID As Guid
    ''' <summary>
    ''' The last dto loaded or built. GetDto replaces it on every call.
    ''' </summary>
    Dim m_Dto As dtoAccountingEntry
    Dim m_Accounting_Entry_ID As Decimal?
    ''' <summary>
    ''' The debit and credit account and item IDs are four separate nullable columns. Nothing in
    ''' this class requires them to be set together, to differ from each other, or to be set at all
    ''' before GetDto runs.
    ''' </summary>
    Dim m_Debit_Accounting_Account_ID As Decimal?
    Dim m_Debit_Accounting_Item_ID As Decimal?
    Dim m_Credit_Accounting_Account_ID As Decimal?
    Dim m_Credit_Accounting_Item_ID As Decimal?
    ''' <summary>
    ''' The amount is a nullable Decimal like the ID columns, so Nothing stays distinct from zero.
    ''' With Nothing held, assigning 0 through Amnt_NR takes the setter's first branch and raises a
    ''' notification.
    ''' </summary>
    Dim m_Amnt_NR As Decimal?
    Dim m_Inventory_Receive_ID As Decimal?
    Dim m_Vendor_Invoice_ID As Decimal?
    Dim m_Transfer_ID As Decimal?
    Dim m_Inventory_Adjust_ID As Decimal?
    Dim m_Inventory_Count_ID As Decimal?
    Dim m_Mfg_Order_ID As Decimal?
    Dim m_Accounting_Batch_ID As Decimal?
    Dim m_Reg_Bal_Summary_ID As Decimal?
    ''' <summary>
    ''' The entry, creation and modification times are nullable Date values that hold a full date
    ''' and time. No code in this class cuts them to a day or changes their Kind.
    ''' </summary>
    Dim m_Entry_DT As Date?
    Dim m_Debit_Accounting_Dept_ID As Decimal?
    Dim m_Credit_Accounting_Dept_ID As Decimal?
    Dim m_Creat_DT As Date?
    ''' <summary>
    ''' The string columns test with String.IsNullOrEmpty in their setters rather than HasValue, so
    ''' for them Nothing and "" are the same empty state.
    ''' </summary>
    Dim m_Creat_BY As String
    Dim m_Mod_DT As Date?
    Dim m_Mod_BY As String
    ''' <summary>
    ''' Any string is stored here. No code in this class limits it to particular letters or lengths,
    ''' and the same holds for Taxable_YN.
    ''' </summary>
    Dim m_Activ_YN As String
    Dim m_House_Pymt_Sale_Dtl_ID As Decimal?
    Dim m_House_Charge_Pymt_ID As Decimal?
    Dim m_Reg_Bal_Batch_ID As Decimal?
    Dim m_Accounting_Desc_TX As String
    Dim m_Taxable_YN As String
    Dim m_Lot_ID As Decimal?
    Dim m_Inventory_Cost_Adjust_ID As Decimal?

    ''' <summary>
    ''' Snapshot written by BeginEdit and read only by CancelEdit.
    ''' </summary>
    Dim m_OldAccounting_Entry_ID As Decimal?
    ''' <summary>
    ''' These keep their default of Nothing until the first BeginEdit. CancelEdit reads them only
    ''' while m_Editing is True, and in this file m_Editing is set to True only after the snapshot
    ''' has been written.
    ''' </summary>
    Dim m_OldDebit_Accounting_Account_ID As Decimal?
    Dim m_OldDebit_Accounting_Item_ID As Decimal?
    Dim m_OldCredit_Accounting_Account_ID As Decimal?
    Dim m_OldCredit_Accounting_Item_ID As Decimal?
    Dim m_OldAmnt_NR As Decimal?
    Dim m_OldInventory_Receive_ID As Decimal?
    Dim m_OldVendor_Invoice_ID As Decimal?
    Dim m_OldTransfer_ID As Decimal?
    Dim m_OldInventory_Adjust_ID As Decimal?
    Dim m_OldInventory_Count_ID As Decimal?
    Dim m_OldMfg_Order_ID As Decimal?
    Dim m_OldAccounting_Batch_ID As Decimal?
    Dim m_OldReg_Bal_Summary_ID As Decimal?
    Dim m_OldEntry_DT As Date?
    Dim m_OldDebit_Accounting_Dept_ID As Decimal?
    Dim m_OldCredit_Accounting_Dept_ID As Decimal?
    Dim m_OldCreat_DT As Date?
    Dim m_OldCreat_BY As String
    Dim m_OldMod_DT As Date?
    Dim m_OldMod_BY As String
    Dim m_OldActiv_YN As String
    Dim m_OldHouse_Pymt_Sale_Dtl_ID As Decimal?
    Dim m_OldHouse_Charge_Pymt_ID As Decimal?
    Dim m_OldReg_Bal_Batch_ID As Decimal?
    Dim m_OldAccounting_Desc_TX As String
    Dim m_OldTaxable_YN As String
    Dim m_OldLot_ID As Decimal?
    Dim m_OldInventory_Cost_Adjust_ID As Decimal?


    ''' <summary>
    ''' Values as of the last AcceptChanges. In this file, only AcceptChanges writes them.
    ''' </summary>
    Dim m_OrgAccounting_Entry_ID As Decimal?
    ''' <summary>
    ''' Neither constructor writes these fields, so every Original* property returns Nothing until
    ''' something calls AcceptChanges, for example LoadDataFromDto with Accept True.
    ''' </summary>
    Dim m_OrgDebit_Accounting_Account_ID As Decimal?
    Dim m_OrgDebit_Accounting_Item_ID As Decimal?
    Dim m_OrgCredit_Accounting_Account_ID As Decimal?
    Dim m_OrgCredit_Accounting_Item_ID As Decimal?
    Dim m_OrgAmnt_NR As Decimal?
    Dim m_OrgInventory_Receive_ID As Decimal?
    Dim m_OrgVendor_Invoice_ID As Decimal?
    Dim m_OrgTransfer_ID As Decimal?
    Dim m_OrgInventory_Adjust_ID As Decimal?
    Dim m_OrgInventory_Count_ID As Decimal?
    Dim m_OrgMfg_Order_ID As Decimal?
    Dim m_OrgAccounting_Batch_ID As Decimal?
    Dim m_OrgReg_Bal_Summary_ID As Decimal?
    Dim m_OrgEntry_DT As Date?
    Dim m_OrgDebit_Accounting_Dept_ID As Decimal?
    Dim m_OrgCredit_Accounting_Dept_ID As Decimal?
    Dim m_OrgCreat_DT As Date?
    Dim m_OrgCreat_BY As String
    Dim m_OrgMod_DT As Date?
    Dim m_OrgMod_BY As String
    Dim m_OrgActiv_YN As String
    Dim m_OrgHouse_Pymt_Sale_Dtl_ID As Decimal?
    Dim m_OrgHouse_Charge_Pymt_ID As Decimal?
    Dim m_OrgReg_Bal_Batch_ID As Decimal?
    Dim m_OrgAccounting_Desc_TX As String
    Dim m_OrgTaxable_YN As String
    Dim m_OrgLot_ID As Decimal?
    Dim m_OrgInventory_Cost_Adjust_ID As Decimal?


    ''' <summary>
    ''' Declared Friend, so other code in the same assembly can set it without going through the
    ''' ParentList property. CancelEdit reads this field directly when it removes a new record.
    ''' </summary>
    Friend m_ParentList As AccountingEntryCollection
    ''' <summary>
    ''' Creates a new AccountingEntry object.
    ''' </summary>
    Public Sub New()
        ' Base construction finishes before LoadNew runs, so LoadNew sees an already initialised
        ' base object.
        MyBase.New()

        ' Whatever LoadNew leaves in the fields is the starting state of a record made this way.
        ' The column constructor does not call it, so records built the two ways need not start
        ' alike.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Builds a record from all 29 column values, in the same order as the fields.
    ''' </summary>
    Public Sub New(ByVal nAccounting_Entry_ID As Decimal?, _
                   ByVal nDebit_Accounting_Account_ID As Decimal?, _
                   ByVal nDebit_Accounting_Item_ID As Decimal?, _
                   ByVal nCredit_Accounting_Account_ID As Decimal?, _
                   ByVal nCredit_Accounting_Item_ID As Decimal?, _
                    ByVal nAmnt_NR As Decimal?, _
                    ByVal nInventory_Receive_ID As Decimal?, _
                    ByVal nVendor_Invoice_ID As Decimal?, _
                    ByVal nTransfer_ID As Decimal?, _
                    ByVal nInventory_Adjust_ID As Decimal?, _
                    ByVal nInventory_Count_ID As Decimal?, _
                    ByVal nMfg_Order_ID As Decimal?, _
                    ByVal nAccounting_Batch_ID As Decimal?, _
                    ByVal nReg_Bal_Summary_ID As Decimal?, _
                    ByVal nEntry_DT As Date?, _
                    ByVal nDebit_Accounting_Dept_ID As Decimal?, _
                    ByVal nCredit_Accounting_Dept_ID As Decimal?, _
                    ByVal nCreat_DT As Date?, _
                    ByVal nCreat_BY As String, _
                    ByVal nMod_DT As Date?, _
                    ByVal nMod_BY As String, _
                    ByVal nActiv_YN As String, _
                    ByVal nHouse_Pymt_Sale_Dtl_ID As Decimal?, _
                    ByVal nHouse_Charge_Pymt_ID As Decimal?, _
                    ByVal nReg_Bal_Batch_ID As Decimal?, _
                    ByVal nAccounting_Desc_TX As String, _
                    ByVal nTaxable_YN As String, _
                    ByVal nLot_ID As Decimal?, _
                    ByVal nInventory_Cost_Adjust_ID As Decimal?)
        ' Fields are assigned directly. No notifications fire, LoadNew is not called, DtoGUID is
        ' left unset, and the Original* values stay unset until AcceptChanges runs.
        MyBase.New()
        ' Arguments map onto the fields by position. Most parameters share the type Decimal?, so
        ' swapping two IDs at a call site still compiles and stores each value in the other's
        ' column.
        m_Accounting_Entry_ID = nAccounting_Entry_ID
        m_Debit_Accounting_Account_ID = nDebit_Accounting_Account_ID
        m_Debit_Accounting_Item_ID = nDebit_Accounting_Item_ID
        m_Credit_Accounting_Account_ID = nCredit_Accounting_Account_ID
        m_Credit_Accounting_Item_ID = nCredit_Accounting_Item_ID
        ' No range or sign check applies here or in the setter. A negative or zero amount is
        ' stored exactly as passed.
        m_Amnt_NR = nAmnt_NR
        m_Inventory_Receive_ID = nInventory_Receive_ID
        m_Vendor_Invoice_ID = nVendor_Invoice_ID
        m_Transfer_ID = nTransfer_ID
        m_Inventory_Adjust_ID = nInventory_Adjust_ID
        m_Inventory_Count_ID = nInventory_Count_ID
        m_Mfg_Order_ID = nMfg_Order_ID
        m_Accounting_Batch_ID = nAccounting_Batch_ID
        m_Reg_Bal_Summary_ID = nReg_Bal_Summary_ID
        m_Entry_DT = nEntry_DT
        m_Debit_Accounting_Dept_ID = nDebit_Accounting_Dept_ID
        m_Credit_Accounting_Dept_ID = nCredit_Accounting_Dept_ID
        m_Creat_DT = nCreat_DT
        ' Strings skip the setter's empty test here, so passing "" stores "". Assigning "" through
        ' Creat_BY to a field holding Nothing would leave Nothing, because the setter treats the
        ' two as equal and changes nothing.
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_House_Pymt_Sale_Dtl_ID = nHouse_Pymt_Sale_Dtl_ID
        m_House_Charge_Pymt_ID = nHouse_Charge_Pymt_ID
        m_Reg_Bal_Batch_ID = nReg_Bal_Batch_ID
        m_Accounting_Desc_TX = nAccounting_Desc_TX
        m_Taxable_YN = nTaxable_YN
        m_Lot_ID = nLot_ID
        m_Inventory_Cost_Adjust_ID = nInventory_Cost_Adjust_ID
    End Sub

    ''' <summary>
    ''' Setting this does not add the record to the collection. It only tells CancelEdit where to
    ''' remove a new record from.
    ''' </summary>
    Public Property ParentList As AccountingEntryCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As AccountingEntryCollection)
            ' Nothing is accepted and only makes CancelEdit skip the removal of a new record. No
            ' check ties value to the list that actually holds this record.
            m_ParentList = value
        End Set
    End Property


    ''' <summary>
    ''' Makes the current values the ones reported by the Original* properties. The m_Old snapshot
    ''' is not touched, so an edit still open can be cancelled back to values from before this call,
    ''' while Original* keep the accepted ones.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        ' Each line reads the backing field, not the property, so no getter runs and the snapshot
        ' holds exactly the stored value, including an Amnt_NR scale such as 1.0 rather than 1.00.
        m_OrgAccounting_Entry_ID = m_Accounting_Entry_ID
        m_OrgDebit_Accounting_Account_ID = m_Debit_Accounting_Account_ID
        m_OrgDebit_Accounting_Item_ID = m_Debit_Accounting_Item_ID
        m_OrgCredit_Accounting_Account_ID = m_Credit_Accounting_Account_ID
        m_OrgCredit_Accounting_Item_ID = m_Credit_Accounting_Item_ID
        m_OrgAmnt_NR = m_Amnt_NR
        m_OrgInventory_Receive_ID = m_Inventory_Receive_ID
        m_OrgVendor_Invoice_ID = m_Vendor_Invoice_ID
        m_OrgTransfer_ID = m_Transfer_ID
        m_OrgInventory_Adjust_ID = m_Inventory_Adjust_ID
        m_OrgInventory_Count_ID = m_Inventory_Count_ID
        m_OrgMfg_Order_ID = m_Mfg_Order_ID
        m_OrgAccounting_Batch_ID = m_Accounting_Batch_ID
        m_OrgReg_Bal_Summary_ID = m_Reg_Bal_Summary_ID
        m_OrgEntry_DT = m_Entry_DT
        m_OrgDebit_Accounting_Dept_ID = m_Debit_Accounting_Dept_ID
        m_OrgCredit_Accounting_Dept_ID = m_Credit_Accounting_Dept_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgHouse_Pymt_Sale_Dtl_ID = m_House_Pymt_Sale_Dtl_ID
        m_OrgHouse_Charge_Pymt_ID = m_House_Charge_Pymt_ID
        m_OrgReg_Bal_Batch_ID = m_Reg_Bal_Batch_ID
        m_OrgAccounting_Desc_TX = m_Accounting_Desc_TX
        m_OrgTaxable_YN = m_Taxable_YN
        m_OrgLot_ID = m_Lot_ID
        m_OrgInventory_Cost_Adjust_ID = m_Inventory_Cost_Adjust_ID

        ' The snapshot is complete before the base AcceptChanges runs, so anything that method
        ' does already sees Original* values equal to the current ones.
        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Opens an edit that CancelEdit can undo, and repeated calls are allowed. No EndEdit appears
    ''' in this class, and here only CancelEdit sets m_Editing back to False.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        ' The snapshot is taken only on the first BeginEdit. Later calls made while editing keep
        ' it, so CancelEdit returns to the state before the first BeginEdit, not the latest one.
        If m_Editing = False Then
            m_OldAccounting_Entry_ID = m_Accounting_Entry_ID
            m_OldDebit_Accounting_Account_ID = m_Debit_Accounting_Account_ID
            m_OldDebit_Accounting_Item_ID = m_Debit_Accounting_Item_ID
            m_OldCredit_Accounting_Account_ID = m_Credit_Accounting_Account_ID
            m_OldCredit_Accounting_Item_ID = m_Credit_Accounting_Item_ID
            m_OldAmnt_NR = m_Amnt_NR
            m_OldInventory_Receive_ID = m_Inventory_Receive_ID
            m_OldVendor_Invoice_ID = m_Vendor_Invoice_ID
            m_OldTransfer_ID = m_Transfer_ID
            m_OldInventory_Adjust_ID = m_Inventory_Adjust_ID
            m_OldInventory_Count_ID = m_Inventory_Count_ID
            m_OldMfg_Order_ID = m_Mfg_Order_ID
            m_OldAccounting_Batch_ID = m_Accounting_Batch_ID
            m_OldReg_Bal_Summary_ID = m_Reg_Bal_Summary_ID
            m_OldEntry_DT = m_Entry_DT
            m_OldDebit_Accounting_Dept_ID = m_Debit_Accounting_Dept_ID
            m_OldCredit_Accounting_Dept_ID = m_Credit_Accounting_Dept_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldHouse_Pymt_Sale_Dtl_ID = m_House_Pymt_Sale_Dtl_ID
            m_OldHouse_Charge_Pymt_ID = m_House_Charge_Pymt_ID
            m_OldReg_Bal_Batch_ID = m_Reg_Bal_Batch_ID
            m_OldAccounting_Desc_TX = m_Accounting_Desc_TX
            m_OldTaxable_YN = m_Taxable_YN
            m_OldLot_ID = m_Lot_ID
            m_OldInventory_Cost_Adjust_ID = m_Inventory_Cost_Adjust_ID
        End If

        ' This is set after the copy, so the test above sees False only on the opening call.
        ' Moving this line above the If would make even the first call skip its snapshot.
        m_Editing = True
    End Sub


    ''' <summary>
    ''' Undoes an open edit and removes an unsaved new record from its list. A second call finds
    ''' m_Editing False and restores no field values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' With no open edit, the fields keep their current values, including any changes made
        ' through the setters since the last AcceptChanges.
        If m_Editing = True Then
            ' Restores the backing fields directly rather than through the setters, so no
            ' property-change notification is raised for the reverted values.
            m_Accounting_Entry_ID = m_OldAccounting_Entry_ID
            m_Debit_Accounting_Account_ID = m_OldDebit_Accounting_Account_ID
            m_Debit_Accounting_Item_ID = m_OldDebit_Accounting_Item_ID
            m_Credit_Accounting_Account_ID = m_OldCredit_Accounting_Account_ID
            m_Credit_Accounting_Item_ID = m_OldCredit_Accounting_Item_ID
            m_Amnt_NR = m_OldAmnt_NR
            m_Inventory_Receive_ID = m_OldInventory_Receive_ID
            m_Vendor_Invoice_ID = m_OldVendor_Invoice_ID
            m_Transfer_ID = m_OldTransfer_ID
            m_Inventory_Adjust_ID = m_OldInventory_Adjust_ID
            m_Inventory_Count_ID = m_OldInventory_Count_ID
            m_Mfg_Order_ID = m_OldMfg_Order_ID
            m_Accounting_Batch_ID = m_OldAccounting_Batch_ID
            m_Reg_Bal_Summary_ID = m_OldReg_Bal_Summary_ID
            m_Entry_DT = m_OldEntry_DT
            m_Debit_Accounting_Dept_ID = m_OldDebit_Accounting_Dept_ID
            m_Credit_Accounting_Dept_ID = m_OldCredit_Accounting_Dept_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_House_Pymt_Sale_Dtl_ID = m_OldHouse_Pymt_Sale_Dtl_ID
            m_House_Charge_Pymt_ID = m_OldHouse_Charge_Pymt_ID
            m_Reg_Bal_Batch_ID = m_OldReg_Bal_Batch_ID
            m_Accounting_Desc_TX = m_OldAccounting_Desc_TX
            m_Taxable_YN = m_OldTaxable_YN
            m_Lot_ID = m_OldLot_ID
            m_Inventory_Cost_Adjust_ID = m_OldInventory_Cost_Adjust_ID
        End If

        ' This check sits outside the m_Editing block, so cancelling a new object removes it from
        ' its parent list even when BeginEdit was never called. Field values are restored only
        ' when an edit was open.
        If m_NewObject = True Then
            ' The record keeps its own m_ParentList reference after the removal, so a second
            ' CancelEdit on a new record calls Remove on the same list again.
            If m_ParentList IsNot Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If

        ' The edit ends even when nothing was restored, so a later BeginEdit takes a fresh
        ' snapshot.
        m_Editing = False
    End Sub

    ''' <summary>
    ''' A plain property with no change notification, unlike the column properties. GetClone gives
    ''' each clone a new value.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            ' Any Guid is accepted, including Guid.Empty. GetDto copies whatever is stored here
            ' into the dto.
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The key column, also returned by PkId and copied as-is by GetClone.
    ''' </summary>
    Public Property Accounting_Entry_ID() As Decimal?
        Get

            ' Is Nothing on a nullable field tests for a missing value, the same condition the
            ' setter below checks as HasValue = False.
            If m_Accounting_Entry_ID Is Nothing Then
                Return Nothing
            Else
                ' Returns Nothing when unset. Decimal? is a value type, so callers always get a
                ' copy.
                Return New Decimal?(m_Accounting_Entry_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Only three transitions count as a change: Nothing to a value, a value to Nothing, or
            ' a value that Equals reports as different. Assigning Nothing over Nothing falls
            ' through, and no notification fires.
            If value.HasValue = True AndAlso m_Accounting_Entry_ID.HasValue = False Then
                m_Accounting_Entry_ID = value
                ' The name is passed as a string literal. If the property is renamed and this
                ' literal is not, listeners receive the old name, and the same holds in every
                ' setter below.
                NotifyPropertyChanged("Accounting_Entry_ID")
            ElseIf m_Accounting_Entry_ID.HasValue = True AndAlso value.HasValue = False Then
                m_Accounting_Entry_ID = value
                NotifyPropertyChanged("Accounting_Entry_ID")
            ElseIf value.HasValue = True AndAlso m_Accounting_Entry_ID.HasValue = True Then
                ' Nullable Equals compares the underlying values when both are set.
                If value.Equals(m_Accounting_Entry_ID) = False Then
                    m_Accounting_Entry_ID = value
                    NotifyPropertyChanged("Accounting_Entry_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Uses the same getter copy and three-branch change test as Accounting_Entry_ID. The debit and
    ''' credit columns are set independently, and nothing checks one against the other.
    ''' </summary>
    Public Property Debit_Accounting_Account_ID() As Decimal?
        Get

            If m_Debit_Accounting_Account_ID Is Nothing Then
                Return Nothing
            Else
                Return New Decimal?(m_Debit_Accounting_Account_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Example: with Nothing held, assigning 5 takes this branch and notifies. Assigning 5
            ' again reaches the third branch, where Equals is True, so nothing fires. Assigning
            ' Nothing after that takes the second branch and clears the field.
            If value.HasValue = True AndAlso m_Debit_Accounting_Account_ID.HasValue = False Then
                m_Debit_Accounting_Account_ID = value
                NotifyPropertyChanged("Debit_Accounting_Account_ID")
            ElseIf m_Debit_Accounting_Account_ID.HasValue = True AndAlso value.HasValue = False Then
                m_Debit_Accounting_Account_ID = value
                NotifyPropertyChanged("Debit_Accounting_Account_ID")
            ElseIf value.HasValue = True AndAlso m_Debit_Accounting_Account_ID.HasValue = True Then
                If value.Equals(m_Debit_Accounting_Account_ID) = False Then
                    m_Debit_Accounting_Account_ID = value
                    NotifyPropertyChanged("Debit_Accounting_Account_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Follows the same pattern, and only the field and the notified name differ. When this block
    ''' is copied for a new column, both must be changed to name that column.
    ''' </summary>
    Public Property Debit_Accounting_Item_ID() As Decimal?
        Get

            If m_Debit_Accounting_Item_ID Is Nothing Then
                Return Nothing
            Else
                Return New Decimal?(m_Debit_Accounting_Item_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True AndAlso m_Debit_Accounting_Item_ID.HasValue = False Then
                m_Debit_Accounting_Item_ID = value
                NotifyPropertyChanged("Debit_Accounting_Item_ID")
            ElseIf m_Debit_Accounting_Item_ID.HasValue = True AndAlso value.HasValue = False Then
                m_Debit_Accounting_Item_ID = value
                NotifyPropertyChanged("Debit_Accounting_Item_ID")
            ElseIf value.HasValue = True AndAlso m_Debit_Accounting_Item_ID.HasValue = True Then
                If value.Equals(m_Debit_Accounting_Item_ID) = False Then
                    m_Debit_Accounting_Item_ID = value
                    NotifyPropertyChanged("Debit_Accounting_Item_ID")
                End If
            End If

        End Set
    End Property


    ''' <summary>
    ''' Credit-side counterpart of Debit_Accounting_Account_ID, with the same change test and no
    ''' link between the two.
    ''' </summary>
    Public Property Credit_Accounting_Account_ID() As Decimal?
        Get

            If m_Credit_Accounting_Account_ID Is Nothing Then
                Return Nothing
            Else
                Return New Decimal?(m_Credit_Accounting_Account_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True AndAlso m_Credit_Accounting_Account_ID.HasValue = False Then
                m_Credit_Accounting_Account_ID = value
                NotifyPropertyChanged("Credit_Accounting_Account_ID")
            ElseIf m_Credit_Accounting_Account_ID.HasValue = True AndAlso value.HasValue = False Then
                m_Credit_Accounting_Account_ID = value
                NotifyPropertyChanged("Credit_Accounting_Account_ID")
            ElseIf value.HasValue = True AndAlso m_Credit_Accounting_Account_ID.HasValue = True Then
                If value.Equals(m_Credit_Accounting_Account_ID) = False Then
                    m_Credit_Accounting_Account_ID = value
                    NotifyPropertyChanged("Credit_Accounting_Account_ID")
                End If
            End If

        End Set
    End Property

    Public Property Credit_Accounting_Item_ID() As Decimal?
        Get

            If m_Credit_Accounting_Item_ID Is Nothing Then
                Return Nothing
            Else
                Return New Decimal?(m_Credit_Accounting_Item_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True AndAlso m_Credit_Accounting_Item_ID.HasValue = False Then
                m_Credit_Accounting_Item_ID = value
                NotifyPropertyChanged("Credit_Accounting_Item_ID")
            ElseIf m_Credit_Accounting_Item_ID.HasValue = True AndAlso value.HasValue = False Then
                m_Credit_Accounting_Item_ID = value
                NotifyPropertyChanged("Credit_Accounting_Item_ID")
            ElseIf value.HasValue = True AndAlso m_Credit_Accounting_Item_ID.HasValue = True Then
                If value.Equals(m_Credit_Accounting_Item_ID) = False Then
                    m_Credit_Accounting_Item_ID = value
                    NotifyPropertyChanged("Credit_Accounting_Item_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' The getter builds a new Decimal? from the stored value, so the caller receives the stored
    ''' scale, for example 1.0, not whatever scale was assigned later if Equals judged it equal.
    ''' </summary>
    Public Property Amnt_NR() As Decimal?
        Get

            If m_Amnt_NR Is Nothing Then
                Return Nothing
            Else
                Return New Decimal?(m_Amnt_NR.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Coming from Nothing, assigning 0 counts as a change here. A blank amount and a zero
            ' amount are therefore told apart both in the field and in the notifications.
            If value.HasValue = True AndAlso m_Amnt_NR.HasValue = False Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf m_Amnt_NR.HasValue = True AndAlso value.HasValue = False Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf value.HasValue = True AndAlso m_Amnt_NR.HasValue = True Then
                ' Decimal equality ignores scale. With 1.0 stored, assigning 1.00 is not a change,
                ' so 1.0 and its scale are kept and nothing is notified.
                If value.Equals(m_Amnt_NR) = False Then
                    m_Amnt_NR = value
                    NotifyPropertyChanged("Amnt_NR")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' The reference IDs from here through Reg_Bal_Summary_ID are each optional and independent.
    ''' The class neither requires one of them to be set nor limits how many are set at once.
    ''' </summary>
    Public Property Inventory_Receive_ID() As Decimal?
        Get

            If m_Inventory_Receive_ID Is Nothing Then
                Return Nothing
            Else
                Return New Decimal?(m_Inventory_Receive_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True AndAlso m_Inventory_Receive_ID.HasValue = False Then
                m_Inventory_Receive_ID = value
                NotifyPropertyChanged("Inventory_Receive_ID")
            ElseIf m_Inventory_Receive_ID.HasValue = True AndAlso value.HasValue = False Then
                m_Inventory_Receive_ID = value
                NotifyPropertyChanged("Inventory_Receive_ID")
            ElseIf value.HasValue = True AndAlso m_Inventory_Receive_ID.HasValue = True Then
                If value.Equals(m_Inventory_Receive_ID) = False Then
                    m_Inventory_Receive_ID = value
                    NotifyPropertyChanged("Inventory_Receive_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Typed Decimal? like the other reference IDs, so fractional values pass the change test and
    ''' are stored unchanged. The class does not round them or check them against any other record.
    ''' </summary>
    Public Property Vendor_Invoice_ID() As Decimal?
        Get

            If m_Vendor_Invoice_ID Is Nothing Then
                Return Nothing
            Else
                Return New Decimal?(m_Vendor_Invoice_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True AndAlso m_Vendor_Invoice_ID.HasValue = False Then
                m_Vendor_Invoice_ID = value
                NotifyPropertyChanged("Vendor_Invoice_ID")
            ElseIf m_Vendor_Invoice_ID.HasValue = True AndAlso value.HasValue = False Then
                m_Vendor_Invoice_ID = value
                NotifyPropertyChanged("Vendor_Invoice_ID")
            ElseIf value.HasValue = True AndAlso m_Vendor_Invoice_ID.HasValue = True Then
                If value.Equals(m_Vendor_Invoice_ID) = False Then
                    m_Vendor_Invoice_ID = value
                    NotifyPropertyChanged("Vendor_Invoice_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' The getter and setter repeat the pattern above with no shared helper. A change to the change
    ''' rule has to be made in every such property, or the properties will behave differently.
    ''' </summary>
    Public Property Transfer_ID() As Decimal?
        Get

            If m_Transfer_ID Is Nothing Then
                Return Nothing
            Else
                Return New Decimal?(m_Transfer_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True AndAlso m_Transfer_ID.HasValue = False Then
                m_Transfer_ID = value
                NotifyPropertyChanged("Transfer_ID")
            ElseIf m_Transfer_ID.HasValue = True AndAlso value.HasValue = False Then
                m_Transfer_ID = value
                NotifyPropertyChanged("Transfer_ID")
            ElseIf value.HasValue = True AndAlso m_Transfer_ID.HasValue = True Then
                If value.Equals(m_Transfer_ID) = False Then
                    m_Transfer_ID = value
                    NotifyPropertyChanged("Transfer_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' A separate column from Inventory_Cost_Adjust_ID, with its own backing field. Setting one
    ''' never changes or notifies the other.
    ''' </summary>
    Public Property Inventory_Adjust_ID() As Decimal?
        Get

            If m_Inventory_Adjust_ID Is Nothing Then
                Return Nothing
            Else
                Return New Decimal?(m_Inventory_Adjust_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True AndAlso m_Inventory_Adjust_ID.HasValue = False Then
                m_Inventory_Adjust_ID = value
                NotifyPropertyChanged("Inventory_Adjust_ID")
            ElseIf m_Inventory_Adjust_ID.HasValue = True AndAlso value.HasValue = False Then
                m_Inventory_Adjust_ID = value
                NotifyPropertyChanged("Inventory_Adjust_ID")
            ElseIf value.HasValue = True AndAlso m_Inventory_Adjust_ID.HasValue = True Then
                If value.Equals(m_Inventory_Adjust_ID) = False Then
                    m_Inventory_Adjust_ID = value
                    NotifyPropertyChanged("Inventory_Adjust_ID")
                End If
            End If

        End Set
    End Property


    Public Property Inventory_Count_ID() As Decimal?
        Get

            If m_Inventory_Count_ID Is Nothing Then
                Return Nothing
            Else
                Return New Decimal?(m_Inventory_Count_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True AndAlso m_Inventory_Count_ID.HasValue = False Then
                m_Inventory_Count_ID = value
                NotifyPropertyChanged("Inventory_Count_ID")
            ElseIf m_Inventory_Count_ID.HasValue = True AndAlso value.HasValue = False Then
                m_Inventory_Count_ID = value
                NotifyPropertyChanged("Inventory_Count_ID")
            ElseIf value.HasValue = True AndAlso m_Inventory_Count_ID.HasValue = True Then
                If value.Equals(m_Inventory_Count_ID) = False Then
                    m_Inventory_Count_ID = value
                    NotifyPropertyChanged("Inventory_Count_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' As with every nullable property here, assigning Nothing while Nothing is held falls through
    ''' all three branches, so a blank-to-blank load raises no notification.
    ''' </summary>
    Public Property Mfg_Order_ID() As Decimal?
        Get

            If m_Mfg_Order_ID Is Nothing Then
                Return Nothing
            Else
                Return New Decimal?(m_Mfg_Order_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True AndAlso m_Mfg_Order_ID.HasValue = False Then
                m_Mfg_Order_ID = value
                NotifyPropertyChanged("Mfg_Order_ID")
            ElseIf m_Mfg_Order_ID.HasValue = True AndAlso value.HasValue = False Then
                m_Mfg_Order_ID = value
                NotifyPropertyChanged("Mfg_Order_ID")
            ElseIf value.HasValue = True AndAlso m_Mfg_Order_ID.HasValue = True Then
                If value.Equals(m_Mfg_Order_ID) = False Then
                    m_Mfg_Order_ID = value
                    NotifyPropertyChanged("Mfg_Order_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Accounting_Batch_ID and Reg_Bal_Batch_ID have separate backing fields and notified names.
    ''' Setting one never touches the other.
    ''' </summary>
    Public Property Accounting_Batch_ID() As Decimal?
        Get

            If m_Accounting_Batch_ID Is Nothing Then
                Return Nothing
            Else
                Return New Decimal?(m_Accounting_Batch_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True AndAlso m_Accounting_Batch_ID.HasValue = False Then
                m_Accounting_Batch_ID = value
                NotifyPropertyChanged("Accounting_Batch_ID")
            ElseIf m_Accounting_Batch_ID.HasValue = True AndAlso value.HasValue = False Then
                m_Accounting_Batch_ID = value
                NotifyPropertyChanged("Accounting_Batch_ID")
            ElseIf value.HasValue = True AndAlso m_Accounting_Batch_ID.HasValue = True Then
                If value.Equals(m_Accounting_Batch_ID) = False Then
                    m_Accounting_Batch_ID = value
                    NotifyPropertyChanged("Accounting_Batch_ID")
                End If
            End If

        End Set
    End Property

    Public Property Reg_Bal_Summary_ID() As Decimal?
        Get

            If m_Reg_Bal_Summary_ID Is Nothing Then
                Return Nothing
            Else
                Return New Decimal?(m_Reg_Bal_Summary_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True AndAlso m_Reg_Bal_Summary_ID.HasValue = False Then
                m_Reg_Bal_Summary_ID = value
                NotifyPropertyChanged("Reg_Bal_Summary_ID")
            ElseIf m_Reg_Bal_Summary_ID.HasValue = True AndAlso value.HasValue = False Then
                m_Reg_Bal_Summary_ID = value
                NotifyPropertyChanged("Reg_Bal_Summary_ID")
            ElseIf value.HasValue = True AndAlso m_Reg_Bal_Summary_ID.HasValue = True Then
                If value.Equals(m_Reg_Bal_Summary_ID) = False Then
                    m_Reg_Bal_Summary_ID = value
                    NotifyPropertyChanged("Reg_Bal_Summary_ID")
                End If
            End If

        End Set
    End Property


    ''' <summary>
    ''' The getter returns a new Date? built from the stored value, so the caller sees the stored
    ''' ticks and Kind. A later assignment that the setter judged equal has not replaced them.
    ''' </summary>
    Public Property Entry_DT() As Date?
        Get

            If m_Entry_DT Is Nothing Then
                Return Nothing
            Else
                Return New Date?(m_Entry_DT.Value)
            End If
        End Get
        Set(ByVal value As Date?)
            ' Example: with Nothing held, assigning a date takes this branch and notifies.
            ' Assigning Nothing afterwards takes the next branch and clears the field.
            If value.HasValue = True AndAlso m_Entry_DT.HasValue = False Then
                m_Entry_DT = value
                NotifyPropertyChanged("Entry_DT")
            ElseIf m_Entry_DT.HasValue = True AndAlso value.HasValue = False Then
                m_Entry_DT = value
                NotifyPropertyChanged("Entry_DT")
            ElseIf value.HasValue = True AndAlso m_Entry_DT.HasValue = True Then
                ' DateTime equality compares ticks only. Assigning the same instant with a
                ' different Kind is not a change, so the stored Kind is kept and nothing is
                ' notified.
                If value.Equals(m_Entry_DT) = False Then
                    m_Entry_DT = value
                    NotifyPropertyChanged("Entry_DT")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' The department IDs are independent of the account IDs above. Nothing here requires a
    ''' department when an account is set, or the reverse.
    ''' </summary>
    Public Property Debit_Accounting_Dept_ID() As Decimal?
        Get

            If m_Debit_Accounting_Dept_ID Is Nothing Then
                Return Nothing
            Else
                Return New Decimal?(m_Debit_Accounting_Dept_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True AndAlso m_Debit_Accounting_Dept_ID.HasValue = False Then
                m_Debit_Accounting_Dept_ID = value
                NotifyPropertyChanged("Debit_Accounting_Dept_ID")
            ElseIf m_Debit_Accounting_Dept_ID.HasValue = True AndAlso value.HasValue = False Then
                m_Debit_Accounting_Dept_ID = value
                NotifyPropertyChanged("Debit_Accounting_Dept_ID")
            ElseIf value.HasValue = True AndAlso m_Debit_Accounting_Dept_ID.HasValue = True Then
                If value.Equals(m_Debit_Accounting_Dept_ID) = False Then
                    m_Debit_Accounting_Dept_ID = value
                    NotifyPropertyChanged("Debit_Accounting_Dept_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Credit-side department column. Its getter and setter share no code with
    ''' Debit_Accounting_Dept_ID, so an edit to one does not reach the other.
    ''' </summary>
    Public Property Credit_Accounting_Dept_ID() As Decimal?
        Get

            If m_Credit_Accounting_Dept_ID Is Nothing Then
                Return Nothing
            Else
                Return New Decimal?(m_Credit_Accounting_Dept_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True AndAlso m_Credit_Accounting_Dept_ID.HasValue = False Then
                m_Credit_Accounting_Dept_ID = value
                NotifyPropertyChanged("Credit_Accounting_Dept_ID")
            ElseIf m_Credit_Accounting_Dept_ID.HasValue = True AndAlso value.HasValue = False Then
                m_Credit_Accounting_Dept_ID = value
                NotifyPropertyChanged("Credit_Accounting_Dept_ID")
            ElseIf value.HasValue = True AndAlso m_Credit_Accounting_Dept_ID.HasValue = True Then
                If value.Equals(m_Credit_Accounting_Dept_ID) = False Then
                    m_Credit_Accounting_Dept_ID = value
                    NotifyPropertyChanged("Credit_Accounting_Dept_ID")
                End If
            End If

        End Set
    End Property


    ''' <summary>
    ''' No code in this class fills this in. It holds whatever a caller, the column constructor or
    ''' LoadDataFromDto supplies, and the same is true of Mod_DT.
    ''' </summary>
    Public Property Creat_DT() As Date?
        Get

            If m_Creat_DT Is Nothing Then
                Return Nothing
            Else
                Return New Date?(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal value As Date?)
            If value.HasValue = True AndAlso m_Creat_DT.HasValue = False Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue = True AndAlso value.HasValue = False Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue = True AndAlso m_Creat_DT.HasValue = True Then
                If value.Equals(m_Creat_DT) = False Then
                    m_Creat_DT = value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If

        End Set
    End Property


    ''' <summary>
    ''' The getter returns the field itself, which may be Nothing, "" or text depending on how it
    ''' was set. The setter's empty rule and the column constructor can leave different empty forms.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            ' IsNullOrEmpty treats Nothing and "" alike, so assigning one over the other is not a
            ' change and the field keeps whichever it held. For example, with Nothing stored,
            ' assigning "" leaves Nothing and raises nothing.
            If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Creat_BY) = True Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf String.IsNullOrEmpty(m_Creat_BY) = False AndAlso String.IsNullOrEmpty(value) = True Then
                ' Moving from text to an empty state stores exactly what was passed. "abc"
                ' followed by "" leaves "", while "abc" followed by Nothing leaves Nothing.
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Creat_BY) = False Then
                ' String.Equals here is ordinal and case-sensitive, so "abc" replacing "ABC"
                ' counts as a change.
                If value.Equals(m_Creat_BY) = False Then
                    m_Creat_BY = value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property


    Public Property Mod_DT() As Date?
        Get

            If m_Mod_DT Is Nothing Then
                Return Nothing
            Else
                Return New Date?(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal value As Date?)
            If value.HasValue = True AndAlso m_Mod_DT.HasValue = False Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue = True AndAlso value.HasValue = False Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue = True AndAlso m_Mod_DT.HasValue = True Then
                If value.Equals(m_Mod_DT) = False Then
                    m_Mod_DT = value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If

        End Set
    End Property


    ''' <summary>
    ''' Uses the same empty and equality rules as Creat_BY. Nothing and "" replace each other
    ''' silently, and a difference in case alone counts as a change.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Mod_BY) = True Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf String.IsNullOrEmpty(m_Mod_BY) = False AndAlso String.IsNullOrEmpty(value) = True Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Mod_BY) = False Then
                If value.Equals(m_Mod_BY) = False Then
                    m_Mod_BY = value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Any non-empty string is accepted, so "y" and "Y" are different values here. Switching
    ''' between them stores the new text and raises a notification.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Activ_YN) = True Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf String.IsNullOrEmpty(m_Activ_YN) = False AndAlso String.IsNullOrEmpty(value) = True Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Activ_YN) = False Then
                If value.Equals(m_Activ_YN) = False Then
                    m_Activ_YN = value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Another optional reference ID with the same three-branch change test. Its notified name must
    ''' match the property name exactly as declared.
    ''' </summary>
    Public Property House_Pymt_Sale_Dtl_ID() As Decimal?
        Get

            If m_House_Pymt_Sale_Dtl_ID Is Nothing Then
                Return Nothing
            Else
                Return New Decimal?(m_House_Pymt_Sale_Dtl_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True AndAlso m_House_Pymt_Sale_Dtl_ID.HasValue = False Then
                m_House_Pymt_Sale_Dtl_ID = value
                NotifyPropertyChanged("House_Pymt_Sale_Dtl_ID")
            ElseIf m_House_Pymt_Sale_Dtl_ID.HasValue = True AndAlso value.HasValue = False Then
                m_House_Pymt_Sale_Dtl_ID = value
                NotifyPropertyChanged("House_Pymt_Sale_Dtl_ID")
            ElseIf value.HasValue = True AndAlso m_House_Pymt_Sale_Dtl_ID.HasValue = True Then
                If value.Equals(m_House_Pymt_Sale_Dtl_ID) = False Then
                    m_House_Pymt_Sale_Dtl_ID = value
                    NotifyPropertyChanged("House_Pymt_Sale_Dtl_ID")
                End If
            End If

        End Set
    End Property


    Public Property House_Charge_Pymt_ID() As Decimal?
        Get

            If m_House_Charge_Pymt_ID Is Nothing Then
                Return Nothing
            Else
                Return New Decimal?(m_House_Charge_Pymt_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True AndAlso m_House_Charge_Pymt_ID.HasValue = False Then
                m_House_Charge_Pymt_ID = value
                NotifyPropertyChanged("House_Charge_Pymt_ID")
            ElseIf m_House_Charge_Pymt_ID.HasValue = True AndAlso value.HasValue = False Then
                m_House_Charge_Pymt_ID = value
                NotifyPropertyChanged("House_Charge_Pymt_ID")
            ElseIf value.HasValue = True AndAlso m_House_Charge_Pymt_ID.HasValue = True Then
                If value.Equals(m_House_Charge_Pymt_ID) = False Then
                    m_House_Charge_Pymt_ID = value
                    NotifyPropertyChanged("House_Charge_Pymt_ID")
                End If
            End If

        End Set
    End Property

    Public Property Reg_Bal_Batch_ID() As Decimal?
        Get

            If m_Reg_Bal_Batch_ID Is Nothing Then
                Return Nothing
            Else
                Return New Decimal?(m_Reg_Bal_Batch_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True AndAlso m_Reg_Bal_Batch_ID.HasValue = False Then
                m_Reg_Bal_Batch_ID = value
                NotifyPropertyChanged("Reg_Bal_Batch_ID")
            ElseIf m_Reg_Bal_Batch_ID.HasValue = True AndAlso value.HasValue = False Then
                m_Reg_Bal_Batch_ID = value
                NotifyPropertyChanged("Reg_Bal_Batch_ID")
            ElseIf value.HasValue = True AndAlso m_Reg_Bal_Batch_ID.HasValue = True Then
                If value.Equals(m_Reg_Bal_Batch_ID) = False Then
                    m_Reg_Bal_Batch_ID = value
                    NotifyPropertyChanged("Reg_Bal_Batch_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' No length limit or trimming is applied. Leading and trailing spaces are part of the stored
    ''' value and are included in the Equals comparison.
    ''' </summary>
    Public Property Accounting_Desc_TX() As String
        Get
            Return m_Accounting_Desc_TX
        End Get
        Set(ByVal value As String)
            ' A value made only of spaces is not empty for IsNullOrEmpty, so " " replacing Nothing
            ' is stored and notified.
            If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Accounting_Desc_TX) = True Then
                m_Accounting_Desc_TX = value
                NotifyPropertyChanged("Accounting_Desc_TX")
            ElseIf String.IsNullOrEmpty(m_Accounting_Desc_TX) = False AndAlso String.IsNullOrEmpty(value) = True Then
                m_Accounting_Desc_TX = value
                NotifyPropertyChanged("Accounting_Desc_TX")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Accounting_Desc_TX) = False Then
                If value.Equals(m_Accounting_Desc_TX) = False Then
                    m_Accounting_Desc_TX = value
                    NotifyPropertyChanged("Accounting_Desc_TX")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Like Activ_YN, this accepts any string, and "N" and an empty value are different states to
    ''' this setter. Moving from "N" to Nothing takes the second branch and notifies.
    ''' </summary>
    Public Property Taxable_YN() As String
        Get
            Return m_Taxable_YN
        End Get
        Set(ByVal value As String)
            If String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Taxable_YN) = True Then
                m_Taxable_YN = value
                NotifyPropertyChanged("Taxable_YN")
            ElseIf String.IsNullOrEmpty(m_Taxable_YN) = False AndAlso String.IsNullOrEmpty(value) = True Then
                m_Taxable_YN = value
                NotifyPropertyChanged("Taxable_YN")
            ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Taxable_YN) = False Then
                If value.Equals(m_Taxable_YN) = False Then
                    m_Taxable_YN = value
                    NotifyPropertyChanged("Taxable_YN")
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Treated like every other ID: zero is a value distinct from Nothing, so setting 0 over
    ''' Nothing takes the first branch and notifies.
    ''' </summary>
    Public Property Lot_ID() As Decimal?
        Get

            If m_Lot_ID Is Nothing Then
                Return Nothing
            Else
                Return New Decimal?(m_Lot_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True AndAlso m_Lot_ID.HasValue = False Then
                m_Lot_ID = value
                NotifyPropertyChanged("Lot_ID")
            ElseIf m_Lot_ID.HasValue = True AndAlso value.HasValue = False Then
                m_Lot_ID = value
                NotifyPropertyChanged("Lot_ID")
            ElseIf value.HasValue = True AndAlso m_Lot_ID.HasValue = True Then
                If value.Equals(m_Lot_ID) = False Then
                    m_Lot_ID = value
                    NotifyPropertyChanged("Lot_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' Last column in the field order. GetDto, GetClone, LoadDataFromDto and the three snapshot
    ''' methods each end their column lists with it, so a new column is easiest to add after it in
    ''' each place.
    ''' </summary>
    Public Property Inventory_Cost_Adjust_ID() As Decimal?
        Get

            If m_Inventory_Cost_Adjust_ID Is Nothing Then
                Return Nothing
            Else
                Return New Decimal?(m_Inventory_Cost_Adjust_ID.Value)
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue = True AndAlso m_Inventory_Cost_Adjust_ID.HasValue = False Then
                m_Inventory_Cost_Adjust_ID = value
                NotifyPropertyChanged("Inventory_Cost_Adjust_ID")
            ElseIf m_Inventory_Cost_Adjust_ID.HasValue = True AndAlso value.HasValue = False Then
                m_Inventory_Cost_Adjust_ID = value
                NotifyPropertyChanged("Inventory_Cost_Adjust_ID")
            ElseIf value.HasValue = True AndAlso m_Inventory_Cost_Adjust_ID.HasValue = True Then
                If value.Equals(m_Inventory_Cost_Adjust_ID) = False Then
                    m_Inventory_Cost_Adjust_ID = value
                    NotifyPropertyChanged("Inventory_Cost_Adjust_ID")
                End If
            End If

        End Set
    End Property

    ''' <summary>
    ''' The Original* properties are read-only and change only through AcceptChanges. They return
    ''' the stored snapshot without copying through a setter.
    ''' </summary>
    ReadOnly Property OriginalAccounting_Entry_ID() As Decimal?
        Get
            ' Returns the field directly instead of building a new Decimal? as the column getters
            ' do. Because Decimal? is a value type, the caller still receives its own copy.
            Return m_OrgAccounting_Entry_ID
        End Get
    End Property


    ReadOnly Property OriginalDebit_Accounting_Account_ID() As Decimal?
        Get
            Return m_OrgDebit_Accounting_Account_ID
        End Get
    End Property

    ReadOnly Property OriginalDebit_Accounting_Item_ID() As Decimal?
        Get
            Return m_OrgDebit_Accounting_Item_ID
        End Get
    End Property

    ReadOnly Property OriginalCredit_Accounting_Account_ID() As Decimal?
        Get
            Return m_OrgCredit_Accounting_Account_ID
        End Get
    End Property

    ReadOnly Property OriginalCredit_Accounting_Item_ID() As Decimal?
        Get
            Return m_OrgCredit_Accounting_Item_ID
        End Get
    End Property

    ''' <summary>
    ''' Comparing Amnt_NR with this value shows whether the amount changed since the last
    ''' AcceptChanges. Decimal Equals treats 1.0 and 1.00 as the same amount.
    ''' </summary>
    ReadOnly Property OriginalAmnt_NR() As Decimal?
        Get
            Return m_OrgAmnt_NR
        End Get
    End Property

    ReadOnly Property OriginalInventory_Receive_ID() As Decimal?
        Get
            Return m_OrgInventory_Receive_ID
        End Get
    End Property

    ReadOnly Property OriginalVendor_Invoice_ID() As Decimal?
        Get
            Return m_OrgVendor_Invoice_ID
        End Get
    End Property

    ReadOnly Property OriginalTransfer_ID() As Decimal?
        Get
            Return m_OrgTransfer_ID
        End Get
    End Property

    ReadOnly Property OriginalInventory_Adjust_ID() As Decimal?
        Get
            Return m_OrgInventory_Adjust_ID
        End Get
    End Property


    ReadOnly Property OriginalInventory_Count_ID() As Decimal?
        Get
            Return m_OrgInventory_Count_ID
        End Get
    End Property

    ReadOnly Property OriginalMfg_Order_ID() As Decimal?
        Get
            Return m_OrgMfg_Order_ID
        End Get
    End Property

    ReadOnly Property OriginalAccounting_Batch_ID() As Decimal?
        Get
            Return m_OrgAccounting_Batch_ID
        End Get
    End Property

    ReadOnly Property OriginalReg_Bal_Summary_ID() As Decimal?
        Get
            Return m_OrgReg_Bal_Summary_ID
        End Get
    End Property

    ReadOnly Property OriginalEntry_DT() As Date?
        Get
            Return m_OrgEntry_DT
        End Get
    End Property

    ReadOnly Property OriginalDebit_Accounting_Dept_ID() As Decimal?
        Get
            Return m_OrgDebit_Accounting_Dept_ID
        End Get
    End Property

    ReadOnly Property OriginalCredit_Accounting_Dept_ID() As Decimal?
        Get
            Return m_OrgCredit_Accounting_Dept_ID
        End Get
    End Property

    ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    ''' <summary>
    ''' Holds Nothing or "" in exactly the form the field had at AcceptChanges. Comparing it with
    ''' Creat_BY by Equals can therefore give a different answer from the setter's IsNullOrEmpty
    ''' test.
    ''' </summary>
    ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    ReadOnly Property OriginalMod_DT() As Date?
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    ReadOnly Property OriginalActiv_YN() As String
        Get
            ' Returns the accepted text. A case-only difference from the current Activ_YN shows up
            ' as unequal when the two are compared with Equals.
            Return m_OrgActiv_YN
        End Get
    End Property

    ReadOnly Property OriginalHouse_Pymt_Sale_Dtl_ID() As Decimal?
        Get
            Return m_OrgHouse_Pymt_Sale_Dtl_ID
        End Get
    End Property

    ReadOnly Property OriginalHouse_Charge_Pymt_ID() As Decimal?
        Get
            Return m_OrgHouse_Charge_Pymt_ID
        End Get
    End Property

    ReadOnly Property OriginalReg_Bal_Batch_ID() As Decimal?
        Get
            Return m_OrgReg_Bal_Batch_ID
        End Get
    End Property

    ReadOnly Property OriginalAccounting_Desc_TX() As String
        Get
            Return m_OrgAccounting_Desc_TX
        End Get
    End Property

    ReadOnly Property OriginalTaxable_YN() As String
        Get
            Return m_OrgTaxable_YN
        End Get
    End Property

    ReadOnly Property OriginalLot_ID() As Decimal?
        Get
            Return m_OrgLot_ID
        End Get
    End Property

    ReadOnly Property OriginalInventory_Cost_Adjust_ID() As Decimal?
        Get
            Return m_OrgInventory_Cost_Adjust_ID
        End Get
    End Property

    ''' <summary>
    ''' Typed As Object so callers can handle keys of different record types alike. The value is
    ''' read through the property, so what gets boxed is the getter's copy.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Boxing a Decimal? that has no value yields Nothing, so PkId is Nothing for a record
            ' without a key, not a boxed empty nullable.
            Return Accounting_Entry_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts in one step, the same as passing Accept = True.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoAccountingEntry)
        ' Passes True, so the Original* values are replaced by the loaded ones before
        ' LoadDataInChildDtos runs.
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Copies every column and the deleted flag from dto between StartDataLoad and EndDataLoad,
    ''' then optionally accepts the result as the original values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoAccountingEntry, ByVal Accept As Boolean)

        ' Opens the load. EndDataLoad closes it after every column has gone through its setter,
        ' and AcceptChanges, when requested, runs only after that.
        StartDataLoad()

        ' m_Dto is assigned before dto is read. dto must not be Nothing, or the next line throws
        ' and leaves m_Dto set to Nothing.
        m_Dto = dto
        ' The GUID comes from the dto, so GetDto later hands back the same GUID this record was
        ' loaded with.
        DtoGUID = dto.DtoGUID
        ' The deleted flag is taken from the dto and written back by GetDto, so it survives a load
        ' and rebuild.
        IsDeleted = dto.IsDeleted
        ' Values go through the setters, so their change rules apply. A Nothing from the dto does
        ' not replace an "" already held by a string property, and "" does not replace Nothing.
        Accounting_Entry_ID = dto.Accounting_Entry_ID
        ' Columns are loaded in field order. No setter reads another column, so the order affects
        ' only the sequence of notifications, not the values stored.
        Debit_Accounting_Account_ID = dto.Debit_Accounting_Account_ID
        Debit_Accounting_Item_ID = dto.Debit_Accounting_Item_ID
        Credit_Accounting_Account_ID = dto.Credit_Accounting_Account_ID
        Credit_Accounting_Item_ID = dto.Credit_Accounting_Item_ID
        ' Example: with 1.0 held and the dto carrying 1.00, Equals is True. The field keeps 1.0,
        ' and a later GetDto sends 1.0.
        Amnt_NR = dto.Amnt_NR
        Inventory_Receive_ID = dto.Inventory_Receive_ID
        Vendor_Invoice_ID = dto.Vendor_Invoice_ID
        Transfer_ID = dto.Transfer_ID
        Inventory_Adjust_ID = dto.Inventory_Adjust_ID
        Inventory_Count_ID = dto.Inventory_Count_ID
        Mfg_Order_ID = dto.Mfg_Order_ID
        Accounting_Batch_ID = dto.Accounting_Batch_ID
        Reg_Bal_Summary_ID = dto.Reg_Bal_Summary_ID
        ' A Nothing in the dto clears a held date here, because the setter's second branch treats
        ' a change from a value to Nothing as a change.
        Entry_DT = dto.Entry_DT
        Debit_Accounting_Dept_ID = dto.Debit_Accounting_Dept_ID
        Credit_Accounting_Dept_ID = dto.Credit_Accounting_Dept_ID
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        House_Pymt_Sale_Dtl_ID = dto.House_Pymt_Sale_Dtl_ID
        House_Charge_Pymt_ID = dto.House_Charge_Pymt_ID
        Reg_Bal_Batch_ID = dto.Reg_Bal_Batch_ID
        ' A description that differs only in trailing spaces counts as a change and is stored
        ' exactly as the dto gives it.
        Accounting_Desc_TX = dto.Accounting_Desc_TX
        Taxable_YN = dto.Taxable_YN
        Lot_ID = dto.Lot_ID
        ' An empty dto column clears the matching field only if the field held a value. When both
        ' are empty, the field is left as it was and nothing is notified.
        Inventory_Cost_Adjust_ID = dto.Inventory_Cost_Adjust_ID

        ' Closes the load before the optional AcceptChanges, so the accept step sees the finished
        ' set of values.
        EndDataLoad()

        ' With Accept False, the Original* values keep their earlier snapshot, so the loaded
        ' values can still be compared against them.
        If Accept = True Then
            ' Runs after EndDataLoad, so the snapshot includes every column assigned above. The
            ' m_Old snapshot of any open edit is left unchanged.
            AcceptChanges()
        End If

        ' Runs whether or not Accept is set. When it is set, this runs after AcceptChanges.
        LoadDataInChildDtos()

    End Sub


    ''' <summary>
    ''' Builds a transfer object from the current values, not the Original* ones, together with the
    ''' row-state flags.
    ''' </summary>
    Public Function GetDto() As dtoAccountingEntry
        ' A new dto is built on every call and replaces the one kept from LoadDataFromDto or an
        ' earlier GetDto. Two calls never return the same instance.
        m_Dto = New dtoAccountingEntry
        ' A dto built here carries the same GUID as the dto this record was loaded from. For a
        ' clone, it carries the GUID GetClone generated.
        m_Dto.DtoGUID = DtoGUID
        ' Copied separately from the insert and change flags and independent of them, so a deleted
        ' record can also carry IsInserted or HasChanges.
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence. An inserted record that also has edits sets only
        ' IsInserted, and HasChanges is set only for records that are not inserted.
        If IsInserted = True Then
            m_Dto.IsInserted = True
        ElseIf HasChanges = True Then
            ' When IsInserted is False and HasChanges is True, only HasChanges is set. When both
            ' are False, neither flag is assigned, and the dto keeps the defaults its own type
            ' gives them.
            m_Dto.HasChanges = True
        End If

        ' Values are read through the properties, so the dto receives the getters' copies. The
        ' current values are used even while an edit is still open.
        m_Dto.Accounting_Entry_ID = Accounting_Entry_ID
        m_Dto.Debit_Accounting_Account_ID = Debit_Accounting_Account_ID
        m_Dto.Debit_Accounting_Item_ID = Debit_Accounting_Item_ID
        m_Dto.Credit_Accounting_Account_ID = Credit_Accounting_Account_ID
        m_Dto.Credit_Accounting_Item_ID = Credit_Accounting_Item_ID
        m_Dto.Amnt_NR = Amnt_NR
        m_Dto.Inventory_Receive_ID = Inventory_Receive_ID
        m_Dto.Vendor_Invoice_ID = Vendor_Invoice_ID
        m_Dto.Transfer_ID = Transfer_ID
        m_Dto.Inventory_Adjust_ID = Inventory_Adjust_ID
        m_Dto.Inventory_Count_ID = Inventory_Count_ID
        m_Dto.Mfg_Order_ID = Mfg_Order_ID
        m_Dto.Accounting_Batch_ID = Accounting_Batch_ID
        m_Dto.Reg_Bal_Summary_ID = Reg_Bal_Summary_ID
        m_Dto.Entry_DT = Entry_DT
        m_Dto.Debit_Accounting_Dept_ID = Debit_Accounting_Dept_ID
        m_Dto.Credit_Accounting_Dept_ID = Credit_Accounting_Dept_ID
        ' Creation and modification values are copied as held. GetDto does not stamp Mod_DT or
        ' Mod_BY, so they reach the dto only if they were set earlier.
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.House_Pymt_Sale_Dtl_ID = House_Pymt_Sale_Dtl_ID
        m_Dto.House_Charge_Pymt_ID = House_Charge_Pymt_ID
        m_Dto.Reg_Bal_Batch_ID = Reg_Bal_Batch_ID
        m_Dto.Accounting_Desc_TX = Accounting_Desc_TX
        m_Dto.Taxable_YN = Taxable_YN
        m_Dto.Lot_ID = Lot_ID
        m_Dto.Inventory_Cost_Adjust_ID = Inventory_Cost_Adjust_ID

        ' Called last, once every column of the new m_Dto is filled.
        GetChildDtos()

        ' GetChildDtos has already run on m_Dto, so whatever that call adds is part of the
        ' returned dto.
        Return m_Dto
    End Function


    ''' <summary>
    ''' Returns a separate object holding the current column values. IsDeleted, ParentList, the
    ''' m_Old snapshot and the m_Org snapshot are not copied here.
    ''' </summary>
    Public Function GetClone() As AccountingEntry
        Dim p As AccountingEntry

        ' The parameterless constructor is used, so LoadNew runs before the values below are
        ' assigned. They go through the setters and raise notifications on the clone.
        p = New AccountingEntry()
        ' A fresh GUID keeps the clone's dto distinct from the source's when both are converted.
        p.DtoGUID = Guid.NewGuid()
        ' The key is copied too, so the clone and the source report the same PkId.
        p.Accounting_Entry_ID = Accounting_Entry_ID
        ' Each column goes through the clone's setter, so the change test applies. A source column
        ' holding Nothing clears a value that LoadNew left in the clone and notifies.
        p.Debit_Accounting_Account_ID = Debit_Accounting_Account_ID
        p.Debit_Accounting_Item_ID = Debit_Accounting_Item_ID
        p.Credit_Accounting_Account_ID = Credit_Accounting_Account_ID
        p.Credit_Accounting_Item_ID = Credit_Accounting_Item_ID
        ' The clone keeps the source's scale unless its own field already holds an equal Decimal.
        ' In that case the clone's existing value and scale stay.
        p.Amnt_NR = Amnt_NR
        p.Inventory_Receive_ID = Inventory_Receive_ID
        p.Vendor_Invoice_ID = Vendor_Invoice_ID
        p.Transfer_ID = Transfer_ID
        p.Inventory_Adjust_ID = Inventory_Adjust_ID
        p.Inventory_Count_ID = Inventory_Count_ID
        p.Mfg_Order_ID = Mfg_Order_ID
        p.Accounting_Batch_ID = Accounting_Batch_ID
        p.Reg_Bal_Summary_ID = Reg_Bal_Summary_ID
        p.Entry_DT = Entry_DT
        p.Debit_Accounting_Dept_ID = Debit_Accounting_Dept_ID
        p.Credit_Accounting_Dept_ID = Credit_Accounting_Dept_ID
        p.Creat_DT = Creat_DT
        ' If the clone's string field already holds "" and the source holds Nothing, or the
        ' reverse, the setter changes nothing. The two objects can therefore hold different empty
        ' forms.
        p.Creat_BY = Creat_BY
        p.Mod_DT = Mod_DT
        p.Mod_BY = Mod_BY
        p.Activ_YN = Activ_YN
        p.House_Pymt_Sale_Dtl_ID = House_Pymt_Sale_Dtl_ID
        p.House_Charge_Pymt_ID = House_Charge_Pymt_ID
        p.Reg_Bal_Batch_ID = Reg_Bal_Batch_ID
        p.Accounting_Desc_TX = Accounting_Desc_TX
        p.Taxable_YN = Taxable_YN
        p.Lot_ID = Lot_ID
        p.Inventory_Cost_Adjust_ID = Inventory_Cost_Adjust_ID


        ' The clone is returned on its own. GetClone sets no ParentList on it and adds it to no
        ' list.
        Return p
    End Function

End Class
