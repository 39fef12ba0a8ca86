Imports System.Collections.Generic
Imports GalriVik
Imports GalriVik.BaseBizObject
Imports System.Data.SqlTypes
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.Data.SqlClient
Imports PosCommon

#If (Not DataServerView) Then

''' <summary>
''' One row of the vendor invoice report. Each field exists in three copies: the current value;
''' the pre-edit value, taken by BeginEdit and read only by CancelEdit; and the original value,
''' taken only by AcceptChanges.
''' </summary>
Public Class V_VendorInvoiceReport
    Inherits GalriVik.BaseBizDataObject

    ''' <summary>
    ''' Friend so the owning collection can set it directly. CancelEdit uses it to remove a new
    ''' record.
    ''' </summary>
    Friend m_ParentList As V_VendorInvoiceReportCollection

    ''' <summary>
    ''' Public access to the same field the collection sets directly through m_ParentList. Assigning
    ''' Nothing here means a later CancelEdit on a new record only reverts its fields and no longer
    ''' calls Remove on any list.
    ''' </summary>
    Public Property ParentList() As V_VendorInvoiceReportCollection
        Get
            ' Returns the stored reference as is. It stays Nothing until either this setter or the
            ' owning collection assigns it.
            Return Me.m_ParentList
        End Get
        Set(ByVal value As V_VendorInvoiceReportCollection)
            ' Nothing checks that the collection actually holds this record. CancelEdit later
            ' calls Remove on whatever list is stored here.
            Me.m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' The current values become the Original* baseline before the base class accepts. The Org
    ''' fields are private and written only here.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        ' Each field is copied directly rather than through the setters. No PropertyChanged is
        ' raised, and "" and decimal scale are kept exactly as stored. Strings are immutable and
        ' the decimals and dates are value types, so later edits to the current fields cannot
        ' alter this baseline.
        Me.m_OrgVendor_Name_TX = Me.m_Vendor_Name_TX
        Me.m_OrgVendor_Invoice_No_TX = Me.m_Vendor_Invoice_No_TX
        Me.m_OrgVendor_Invoice_ID = Me.m_Vendor_Invoice_ID
        Me.m_OrgVendor_Invoice_Total_NR = Me.m_Vendor_Invoice_Total_NR
        Me.m_OrgVendor_PO_TX = Me.m_Vendor_PO_TX
        Me.m_OrgInvoice_DT = Me.m_Invoice_DT
        Me.m_OrgDue_DT = Me.m_Due_DT
        Me.m_OrgComments_TX = Me.m_Comments_TX
        Me.m_OrgInventory_Amount_Nr = Me.m_Inventory_Amount_Nr
        Me.m_OrgCogs_Nr = Me.m_Cogs_Nr
        Me.m_OrgWarehouse_Name_TX = Me.m_Warehouse_Name_TX
        Me.m_OrgAccount_Set_ID = Me.m_Account_Set_ID
        ' A new data field must be added to this list and also to BeginEdit, CancelEdit, the Org
        ' and Old declarations, the full constructor, LoadDataFromDto, GetDto and GetClone. If it
        ' is left out of any of them, that copy step silently skips it.
        Me.m_Orgaccount_set_name = Me.m_account_set_name
        Me.m_OrgRemit_To_Name_TX = Me.m_Remit_To_Name_TX
        Me.m_Orgterms_name_tx = Me.m_terms_name_tx
        Me.m_Orgstatus_name_tx = Me.m_status_name_tx
        Me.m_OrgAmnt_Nr = Me.m_Amnt_Nr
        Me.m_OrgAccount_Name_TX = Me.m_Account_Name_TX
        Me.m_OrgAccounting_Dept_Name_TX = Me.m_Accounting_Dept_Name_TX

        ' Nothing in this override resets m_Editing or the Old fields. If m_Editing is still set
        ' after the base call, a following CancelEdit restores the BeginEdit snapshot, which can
        ' be older than the baseline just taken here.
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit takes the snapshot. A repeated call before CancelEdit keeps
        ' the earlier values, so a cancel returns to the state before the first call.
        If Not Me.m_Editing Then
            ' The snapshot must cover every data field. A field left out here keeps its edited
            ' value after CancelEdit while all the others revert.
            Me.m_OldVendor_Name_TX = Me.m_Vendor_Name_TX
            Me.m_OldVendor_Invoice_No_TX = Me.m_Vendor_Invoice_No_TX
            Me.m_OldVendor_Invoice_ID = Me.m_Vendor_Invoice_ID
            Me.m_OldVendor_Invoice_Total_NR = Me.m_Vendor_Invoice_Total_NR
            Me.m_OldVendor_PO_TX = Me.m_Vendor_PO_TX
            Me.m_OldInvoice_DT = Me.m_Invoice_DT
            Me.m_OldDue_DT = Me.m_Due_DT
            Me.m_OldComments_TX = Me.m_Comments_TX
            Me.m_OldInventory_Amount_Nr = Me.m_Inventory_Amount_Nr
            Me.m_OldCogs_Nr = Me.m_Cogs_Nr
            Me.m_OldWarehouse_Name_TX = Me.m_Warehouse_Name_TX
            Me.m_OldAccount_Set_ID = Me.m_Account_Set_ID
            Me.m_Oldaccount_set_name = Me.m_account_set_name
            Me.m_OldRemit_To_Name_TX = Me.m_Remit_To_Name_TX
            Me.m_Oldterms_name_tx = Me.m_terms_name_tx
            Me.m_Oldstatus_name_tx = Me.m_status_name_tx
            Me.m_OldAmnt_Nr = Me.m_Amnt_Nr
            Me.m_OldAccount_Name_TX = Me.m_Account_Name_TX
            Me.m_OldAccounting_Dept_Name_TX = Me.m_Accounting_Dept_Name_TX
        End If

        ' This class clears the flag only in CancelEdit.
        Me.m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' Fields are restored directly rather than through the properties. This method raises
        ' no PropertyChanged for the values that revert.
        If Me.m_Editing Then
            ' Example: a record with Amnt_Nr 10 is edited to 12 after BeginEdit. This block puts
            ' 10 back in the field, but a listener that was told of the change to 12 is not told
            ' of the return to 10.
            Me.m_Vendor_Name_TX = Me.m_OldVendor_Name_TX
            Me.m_Vendor_Invoice_No_TX = Me.m_OldVendor_Invoice_No_TX
            Me.m_Vendor_Invoice_ID = Me.m_OldVendor_Invoice_ID
            Me.m_Vendor_Invoice_Total_NR = Me.m_OldVendor_Invoice_Total_NR
            Me.m_Vendor_PO_TX = Me.m_OldVendor_PO_TX
            Me.m_Invoice_DT = Me.m_OldInvoice_DT
            Me.m_Due_DT = Me.m_OldDue_DT
            Me.m_Comments_TX = Me.m_OldComments_TX
            Me.m_Inventory_Amount_Nr = Me.m_OldInventory_Amount_Nr
            Me.m_Cogs_Nr = Me.m_OldCogs_Nr
            Me.m_Warehouse_Name_TX = Me.m_OldWarehouse_Name_TX
            Me.m_Account_Set_ID = Me.m_OldAccount_Set_ID
            Me.m_account_set_name = Me.m_Oldaccount_set_name
            Me.m_Remit_To_Name_TX = Me.m_OldRemit_To_Name_TX
            Me.m_terms_name_tx = Me.m_Oldterms_name_tx
            Me.m_status_name_tx = Me.m_Oldstatus_name_tx
            Me.m_Amnt_Nr = Me.m_OldAmnt_Nr
            Me.m_Account_Name_TX = Me.m_OldAccount_Name_TX
            Me.m_Accounting_Dept_Name_TX = Me.m_OldAccounting_Dept_Name_TX
        End If

        ' This runs whether or not an edit was in progress. CancelEdit on a new record removes
        ' it from its parent list even without a prior BeginEdit. With no parent list set, the
        ' record is only reverted.
        If (Me.m_NewObject And Not Me.m_ParentList Is Nothing) Then
            ' The fields are reverted before removal, so if an edit was in progress the removed
            ' record carries its snapshot values. Neither m_NewObject nor m_ParentList is changed
            ' here, so a second CancelEdit on the same record calls Remove on the same list again.
            Me.m_ParentList.Remove(Me)
        End If

        ' Cleared even when no edit was in progress.
        Me.m_Editing = False
    End Sub

#Region " Public Properties "

    ''' <summary>
    ''' Set without change notification, unlike the data properties.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Within this class, LoadDataFromDto, GetDto and GetClone are the members that read or write
    ''' this value. A record made with New() keeps the type's default until one of them or a caller
    ''' sets it.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            ' Plain assignment with no equality test, so every load overwrites it even when the
            ' value is the same.
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Holds whichever DTO was last loaded by LoadDataFromDto or built by GetDto. It keeps the
    ''' reference, so a DTO passed to LoadDataFromDto stays reachable from this object until GetDto
    ''' replaces it.
    ''' </summary>
    Private m_Dto As dtoV_VendorInvoiceReport
    ''' <summary>
    ''' Every data field starts as Nothing. The getters return Nothing until a constructor, setter
    ''' or load assigns a value, and the string setters do not store "" while the field is Nothing.
    ''' </summary>
    Private m_Vendor_Name_TX As String
    Private m_Vendor_Invoice_No_TX As String
    ''' <summary>
    ''' The IDs and amounts are Nullable, so a missing value stays Nothing instead of turning into
    ''' zero.
    ''' </summary>
    Private m_Vendor_Invoice_ID As Nullable(Of Decimal)
    Private m_Vendor_Invoice_Total_NR As Nullable(Of Decimal)
    Private m_Vendor_PO_TX As String
    Private m_Invoice_DT As Nullable(Of DateTime)
    Private m_Due_DT As Nullable(Of DateTime)
    Private m_Comments_TX As String
    Private m_Inventory_Amount_Nr As Nullable(Of Decimal)
    Private m_Cogs_Nr As Nullable(Of Decimal)
    Private m_Warehouse_Name_TX As String
    Private m_Account_Set_ID As Nullable(Of Decimal)
    Private m_account_set_name As String
    Private m_Remit_To_Name_TX As String
    Private m_terms_name_tx As String
    Private m_status_name_tx As String
    Private m_Amnt_Nr As Nullable(Of Decimal)
    Private m_Account_Name_TX As String
    Private m_Accounting_Dept_Name_TX As String


    ''' <summary>
    ''' Only this constructor calls LoadNew; the full constructor does not.
    ''' </summary>
    Public Sub New()
        ' GetClone creates its copy through this constructor, so every clone goes through LoadNew
        ' before its fields are set.
        Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly. It calls no LoadNew, raises no PropertyChanged and calls no
    ''' AcceptChanges, so the Org and Old fields stay Nothing until AcceptChanges or BeginEdit
    ''' runs. Unlike the setters, it keeps "" as "" and 1.00 with its scale.
    ''' </summary>
    Public Sub New(nVendor_Name_TX As String, nVendor_Invoice_No_TX As String, nVendor_Invoice_ID As Nullable(Of Decimal), nVendor_Invoice_Total_NR As Nullable(Of Decimal), nVendor_PO_TX As String, nInvoice_DT As Nullable(Of DateTime), nDue_DT As Nullable(Of DateTime), nComments_TX As String, nInventory_Amount_Nr As Nullable(Of Decimal), nCogs_Nr As Nullable(Of Decimal), nWarehouse_Name_TX As String, nAccount_Set_ID As Nullable(Of Decimal), naccount_set_name As String, nRemit_To_Name_TX As String, nterms_name_tx As String, nstatus_name_tx As String, nAmnt_Nr As Nullable(Of Decimal), nAccount_Name_TX As String, nAccounting_Dept_Name_TX As String)

        ' Values are stored exactly as passed, because the setters' equality checks are bypassed.
        ' Nothing stays Nothing, "" stays "", and 1.00 keeps two decimal places.
        Me.m_Vendor_Name_TX = nVendor_Name_TX
        Me.m_Vendor_Invoice_No_TX = nVendor_Invoice_No_TX
        Me.m_Vendor_Invoice_ID = nVendor_Invoice_ID
        Me.m_Vendor_Invoice_Total_NR = nVendor_Invoice_Total_NR
        Me.m_Vendor_PO_TX = nVendor_PO_TX
        Me.m_Invoice_DT = nInvoice_DT
        Me.m_Due_DT = nDue_DT
        Me.m_Comments_TX = nComments_TX
        Me.m_Inventory_Amount_Nr = nInventory_Amount_Nr
        Me.m_Cogs_Nr = nCogs_Nr
        Me.m_Warehouse_Name_TX = nWarehouse_Name_TX
        Me.m_Account_Set_ID = nAccount_Set_ID
        Me.m_account_set_name = naccount_set_name
        Me.m_Remit_To_Name_TX = nRemit_To_Name_TX
        Me.m_terms_name_tx = nterms_name_tx
        Me.m_status_name_tx = nstatus_name_tx
        Me.m_Amnt_Nr = nAmnt_Nr
        Me.m_Account_Name_TX = nAccount_Name_TX
        ' After this constructor, DtoGUID still holds its default and ParentList is Nothing. A
        ' record built here is never removed from a list by CancelEdit until a list is assigned.
        Me.m_Accounting_Dept_Name_TX = nAccounting_Dept_Name_TX

    End Sub

    Public Property Vendor_Name_TX As String
        Get
            Return Me.m_Vendor_Name_TX
        End Get
        Set(value As String)
            ' Null and empty count as the same value here. Setting "" over Nothing, or Nothing
            ' over "", stores nothing and raises no notification, so the field keeps whichever
            ' of the two it already held. Two non-empty strings are compared with
            ' String.Equals, which is ordinal and case-sensitive, so "abc" replacing "ABC"
            ' counts as a change. Every string property below follows these same rules.
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(Me.m_Vendor_Name_TX) Then
                ' Example: the field is Nothing and "North" arrives. This first branch stores
                ' "North" and notifies.
                Me.m_Vendor_Name_TX = value
                Me.NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Vendor_Name_TX)) And String.IsNullOrEmpty(value) Then
                ' Example: the field holds "North" and "" arrives. The field becomes "", not
                ' Nothing, so the getter then returns "". A later Nothing over that "" counts as
                ' no change, and the field stays "".
                Me.m_Vendor_Name_TX = value
                Me.NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Vendor_Name_TX) AndAlso Not value.Equals(Me.m_Vendor_Name_TX) Then
                Me.m_Vendor_Name_TX = value
                ' Whitespace is not trimmed. "North " replacing "North" reaches this branch, is
                ' stored and notifies.
                Me.NotifyPropertyChanged("Vendor_Name_TX")
            End If
        End Set
    End Property

    Public Property Vendor_Invoice_No_TX As String
        Get
            Return Me.m_Vendor_Invoice_No_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(Me.m_Vendor_Invoice_No_TX) Then
                Me.m_Vendor_Invoice_No_TX = value
                ' The name passed to NotifyPropertyChanged is a literal and must match the
                ' property name exactly, including case. Renaming the property without updating
                ' this string leaves listeners watching the old name.
                Me.NotifyPropertyChanged("Vendor_Invoice_No_TX")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Vendor_Invoice_No_TX)) And String.IsNullOrEmpty(value) Then
                Me.m_Vendor_Invoice_No_TX = value
                Me.NotifyPropertyChanged("Vendor_Invoice_No_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Vendor_Invoice_No_TX) AndAlso Not value.Equals(Me.m_Vendor_Invoice_No_TX) Then
                Me.m_Vendor_Invoice_No_TX = value
                Me.NotifyPropertyChanged("Vendor_Invoice_No_TX")
            End If
        End Set
    End Property

    Public Property Vendor_Invoice_ID As Nullable(Of Decimal)
        Get
            ' Returns the field unchanged, Nothing when it has no value. The other nullable
            ' getters do the same.
            If (Not Me.m_Vendor_Invoice_ID.HasValue) Then Return Nothing Else Return Me.m_Vendor_Invoice_ID.Value
        End Get
        Set(value As Nullable(Of Decimal))
            ' value.Equals compares the underlying Decimal, and Decimal equality ignores
            ' scale. Setting 1.00 over a stored 1.0 is therefore not a change: the field keeps
            ' 1.0 and no notification fires. Nothing over Nothing is also no change. Every
            ' Decimal property below behaves the same way.
            If value.HasValue And Not Me.m_Vendor_Invoice_ID.HasValue Then
                ' No comparison happens in this branch, so the incoming value is stored with its
                ' own scale. For example, 5.00 over Nothing stays 5.00 and notifies.
                Me.m_Vendor_Invoice_ID = value
                Me.NotifyPropertyChanged("Vendor_Invoice_ID")
            ElseIf Me.m_Vendor_Invoice_ID.HasValue And Not value.HasValue Then
                ' Setting Nothing over a stored ID clears it and notifies. GetDto then copies
                ' Nothing for this field.
                Me.m_Vendor_Invoice_ID = value
                Me.NotifyPropertyChanged("Vendor_Invoice_ID")
            ElseIf (value.HasValue) AndAlso (Me.m_Vendor_Invoice_ID.HasValue) AndAlso (Not value.Equals(Me.m_Vendor_Invoice_ID)) Then
                Me.m_Vendor_Invoice_ID = value
                ' Reached only when both sides hold values that differ as decimals, for example 5
                ' replaced by 6. 5 against 5.000 never gets here, so the field keeps whichever
                ' scale it already had, and GetDto passes that scale on.
                Me.NotifyPropertyChanged("Vendor_Invoice_ID")
            End If
        End Set
    End Property

    Public Property Vendor_Invoice_Total_NR As Nullable(Of Decimal)
        Get
            ' Return Nothing in a function typed Nullable(Of Decimal) yields an empty Nullable,
            ' not 0. A missing total therefore reads as Nothing rather than zero.
            If (Not Me.m_Vendor_Invoice_Total_NR.HasValue) Then Return Nothing Else Return Me.m_Vendor_Invoice_Total_NR.Value
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not Me.m_Vendor_Invoice_Total_NR.HasValue Then
                Me.m_Vendor_Invoice_Total_NR = value
                Me.NotifyPropertyChanged("Vendor_Invoice_Total_NR")
            ElseIf Me.m_Vendor_Invoice_Total_NR.HasValue And Not value.HasValue Then
                Me.m_Vendor_Invoice_Total_NR = value
                Me.NotifyPropertyChanged("Vendor_Invoice_Total_NR")
            ElseIf (value.HasValue) AndAlso (Me.m_Vendor_Invoice_Total_NR.HasValue) AndAlso (Not value.Equals(Me.m_Vendor_Invoice_Total_NR)) Then
                Me.m_Vendor_Invoice_Total_NR = value
                Me.NotifyPropertyChanged("Vendor_Invoice_Total_NR")
            End If
        End Set
    End Property

    Public Property Vendor_PO_TX As String
        Get
            Return Me.m_Vendor_PO_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(Me.m_Vendor_PO_TX) Then
                Me.m_Vendor_PO_TX = value
                Me.NotifyPropertyChanged("Vendor_PO_TX")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Vendor_PO_TX)) And String.IsNullOrEmpty(value) Then
                ' Example: the field holds a PO number and Nothing arrives. Nothing is stored and
                ' the change is reported. This is the only way the field returns to Nothing once
                ' it has held "".
                Me.m_Vendor_PO_TX = value
                Me.NotifyPropertyChanged("Vendor_PO_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Vendor_PO_TX) AndAlso Not value.Equals(Me.m_Vendor_PO_TX) Then
                Me.m_Vendor_PO_TX = value
                Me.NotifyPropertyChanged("Vendor_PO_TX")
            End If
        End Set
    End Property

    Public Property Invoice_DT As Nullable(Of DateTime)
        Get
            If (Not Me.m_Invoice_DT.HasValue) Then Return Nothing Else Return Me.m_Invoice_DT.Value
        End Get
        Set(value As Nullable(Of DateTime))
            ' DateTime equality compares ticks only. A value that differs from the stored one
            ' only in its Kind is not stored and raises no notification. Due_DT follows the
            ' same rule.
            If value.HasValue And Not Me.m_Invoice_DT.HasValue Then
                Me.m_Invoice_DT = value
                Me.NotifyPropertyChanged("Invoice_DT")
            ElseIf Me.m_Invoice_DT.HasValue And Not value.HasValue Then
                Me.m_Invoice_DT = value
                Me.NotifyPropertyChanged("Invoice_DT")
            ElseIf (value.HasValue) AndAlso (Me.m_Invoice_DT.HasValue) AndAlso (Not value.Equals(Me.m_Invoice_DT)) Then
                ' Two values on the same day at different times differ in ticks, so a change in
                ' the time part alone is stored and notifies.
                Me.m_Invoice_DT = value
                Me.NotifyPropertyChanged("Invoice_DT")
            End If
        End Set
    End Property

    Public Property Due_DT As Nullable(Of DateTime)
        Get
            If (Not Me.m_Due_DT.HasValue) Then Return Nothing Else Return Me.m_Due_DT.Value
        End Get
        Set(value As Nullable(Of DateTime))
            ' This setter does not compare Due_DT with Invoice_DT. Any pair of dates, in either
            ' order, is accepted.
            If value.HasValue And Not Me.m_Due_DT.HasValue Then
                Me.m_Due_DT = value
                Me.NotifyPropertyChanged("Due_DT")
            ElseIf Me.m_Due_DT.HasValue And Not value.HasValue Then
                Me.m_Due_DT = value
                Me.NotifyPropertyChanged("Due_DT")
            ElseIf (value.HasValue) AndAlso (Me.m_Due_DT.HasValue) AndAlso (Not value.Equals(Me.m_Due_DT)) Then
                Me.m_Due_DT = value
                Me.NotifyPropertyChanged("Due_DT")
            End If
        End Set
    End Property

    Public Property Comments_TX As String
        Get
            Return Me.m_Comments_TX
        End Get
        Set(value As String)
            ' A comment of only spaces is not empty for String.IsNullOrEmpty. It is stored as a
            ' real value and counts as different from both "" and Nothing.
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(Me.m_Comments_TX) Then
                Me.m_Comments_TX = value
                Me.NotifyPropertyChanged("Comments_TX")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Comments_TX)) And String.IsNullOrEmpty(value) Then
                Me.m_Comments_TX = value
                Me.NotifyPropertyChanged("Comments_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Comments_TX) AndAlso Not value.Equals(Me.m_Comments_TX) Then
                Me.m_Comments_TX = value
                Me.NotifyPropertyChanged("Comments_TX")
            End If
        End Set
    End Property

    Public Property Inventory_Amount_Nr As Nullable(Of Decimal)
        Get
            If (Not Me.m_Inventory_Amount_Nr.HasValue) Then Return Nothing Else Return Me.m_Inventory_Amount_Nr.Value
        End Get
        Set(value As Nullable(Of Decimal))
            ' Zero is a value, distinct from Nothing. Setting 0 over Nothing stores it and
            ' notifies, and setting Nothing over 0 clears it and notifies.
            If value.HasValue And Not Me.m_Inventory_Amount_Nr.HasValue Then
                Me.m_Inventory_Amount_Nr = value
                Me.NotifyPropertyChanged("Inventory_Amount_Nr")
            ElseIf Me.m_Inventory_Amount_Nr.HasValue And Not value.HasValue Then
                Me.m_Inventory_Amount_Nr = value
                Me.NotifyPropertyChanged("Inventory_Amount_Nr")
            ElseIf (value.HasValue) AndAlso (Me.m_Inventory_Amount_Nr.HasValue) AndAlso (Not value.Equals(Me.m_Inventory_Amount_Nr)) Then
                Me.m_Inventory_Amount_Nr = value
                Me.NotifyPropertyChanged("Inventory_Amount_Nr")
            End If
        End Set
    End Property

    Public Property Cogs_Nr As Nullable(Of Decimal)
        Get
            If (Not Me.m_Cogs_Nr.HasValue) Then Return Nothing Else Return Me.m_Cogs_Nr.Value
        End Get
        Set(value As Nullable(Of Decimal))
            ' Inventory_Amount_Nr, Cogs_Nr and Amnt_Nr are set independently. No setter here
            ' derives one from another or checks that they agree.
            If value.HasValue And Not Me.m_Cogs_Nr.HasValue Then
                Me.m_Cogs_Nr = value
                Me.NotifyPropertyChanged("Cogs_Nr")
            ElseIf Me.m_Cogs_Nr.HasValue And Not value.HasValue Then
                Me.m_Cogs_Nr = value
                Me.NotifyPropertyChanged("Cogs_Nr")
            ElseIf (value.HasValue) AndAlso (Me.m_Cogs_Nr.HasValue) AndAlso (Not value.Equals(Me.m_Cogs_Nr)) Then
                Me.m_Cogs_Nr = value
                Me.NotifyPropertyChanged("Cogs_Nr")
            End If
        End Set
    End Property

    Public Property Warehouse_Name_TX As String
        Get
            Return Me.m_Warehouse_Name_TX
        End Get
        Set(value As String)
            ' Each setter notifies only for its own property name. No other property is reported
            ' as changed when this one changes.
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(Me.m_Warehouse_Name_TX) Then
                Me.m_Warehouse_Name_TX = value
                Me.NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Warehouse_Name_TX)) And String.IsNullOrEmpty(value) Then
                Me.m_Warehouse_Name_TX = value
                Me.NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Warehouse_Name_TX) AndAlso Not value.Equals(Me.m_Warehouse_Name_TX) Then
                Me.m_Warehouse_Name_TX = value
                Me.NotifyPropertyChanged("Warehouse_Name_TX")
            End If
        End Set
    End Property

    Public Property Account_Set_ID As Nullable(Of Decimal)
        Get
            If (Not Me.m_Account_Set_ID.HasValue) Then Return Nothing Else Return Me.m_Account_Set_ID.Value
        End Get
        Set(value As Nullable(Of Decimal))
            ' Account_Set_ID and account_set_name are separate fields. Changing or clearing the ID
            ' leaves the name as it was.
            If value.HasValue And Not Me.m_Account_Set_ID.HasValue Then
                Me.m_Account_Set_ID = value
                Me.NotifyPropertyChanged("Account_Set_ID")
            ElseIf Me.m_Account_Set_ID.HasValue And Not value.HasValue Then
                Me.m_Account_Set_ID = value
                Me.NotifyPropertyChanged("Account_Set_ID")
            ElseIf (value.HasValue) AndAlso (Me.m_Account_Set_ID.HasValue) AndAlso (Not value.Equals(Me.m_Account_Set_ID)) Then
                Me.m_Account_Set_ID = value
                Me.NotifyPropertyChanged("Account_Set_ID")
            End If
        End Set
    End Property

    Public Property account_set_name As String
        Get
            Return Me.m_account_set_name
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(Me.m_account_set_name) Then
                Me.m_account_set_name = value
                ' The notification uses the lower-case name "account_set_name", matching the
                ' property exactly. A binding written as Account_Set_Name would not match under a
                ' case-sensitive comparison.
                Me.NotifyPropertyChanged("account_set_name")
            ElseIf (Not String.IsNullOrEmpty(Me.m_account_set_name)) And String.IsNullOrEmpty(value) Then
                Me.m_account_set_name = value
                Me.NotifyPropertyChanged("account_set_name")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_account_set_name) AndAlso Not value.Equals(Me.m_account_set_name) Then
                Me.m_account_set_name = value
                Me.NotifyPropertyChanged("account_set_name")
            End If
        End Set
    End Property

    Public Property Remit_To_Name_TX As String
        Get
            Return Me.m_Remit_To_Name_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(Me.m_Remit_To_Name_TX) Then
                ' Example: with the field Nothing, a value of "" matches none of the three
                ' branches. The field stays Nothing, and GetDto sends Nothing for it.
                Me.m_Remit_To_Name_TX = value
                Me.NotifyPropertyChanged("Remit_To_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Remit_To_Name_TX)) And String.IsNullOrEmpty(value) Then
                Me.m_Remit_To_Name_TX = value
                Me.NotifyPropertyChanged("Remit_To_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Remit_To_Name_TX) AndAlso Not value.Equals(Me.m_Remit_To_Name_TX) Then
                Me.m_Remit_To_Name_TX = value
                Me.NotifyPropertyChanged("Remit_To_Name_TX")
            End If
        End Set
    End Property

    Public Property terms_name_tx As String
        Get
            Return Me.m_terms_name_tx
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(Me.m_terms_name_tx) Then
                Me.m_terms_name_tx = value
                ' Setting the same non-empty text twice in a row notifies only on the first call.
                ' The second call matches no branch.
                Me.NotifyPropertyChanged("terms_name_tx")
            ElseIf (Not String.IsNullOrEmpty(Me.m_terms_name_tx)) And String.IsNullOrEmpty(value) Then
                Me.m_terms_name_tx = value
                Me.NotifyPropertyChanged("terms_name_tx")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_terms_name_tx) AndAlso Not value.Equals(Me.m_terms_name_tx) Then
                Me.m_terms_name_tx = value
                Me.NotifyPropertyChanged("terms_name_tx")
            End If
        End Set
    End Property

    Public Property status_name_tx As String
        Get
            Return Me.m_status_name_tx
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(Me.m_status_name_tx) Then
                Me.m_status_name_tx = value
                ' The status is stored as free text. Nothing here checks it against any list of
                ' allowed values.
                Me.NotifyPropertyChanged("status_name_tx")
            ElseIf (Not String.IsNullOrEmpty(Me.m_status_name_tx)) And String.IsNullOrEmpty(value) Then
                Me.m_status_name_tx = value
                Me.NotifyPropertyChanged("status_name_tx")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_status_name_tx) AndAlso Not value.Equals(Me.m_status_name_tx) Then
                Me.m_status_name_tx = value
                Me.NotifyPropertyChanged("status_name_tx")
            End If
        End Set
    End Property

    Public Property Amnt_Nr As Nullable(Of Decimal)
        Get
            If (Not Me.m_Amnt_Nr.HasValue) Then Return Nothing Else Return Me.m_Amnt_Nr.Value
        End Get
        Set(value As Nullable(Of Decimal))
            If value.HasValue And Not Me.m_Amnt_Nr.HasValue Then
                Me.m_Amnt_Nr = value
                Me.NotifyPropertyChanged("Amnt_Nr")
            ElseIf Me.m_Amnt_Nr.HasValue And Not value.HasValue Then
                Me.m_Amnt_Nr = value
                Me.NotifyPropertyChanged("Amnt_Nr")
            ElseIf (value.HasValue) AndAlso (Me.m_Amnt_Nr.HasValue) AndAlso (Not value.Equals(Me.m_Amnt_Nr)) Then
                ' Example: with 12 stored, setting 12.00 matches no branch, while setting Nothing
                ' clears the field through the second branch.
                Me.m_Amnt_Nr = value
                Me.NotifyPropertyChanged("Amnt_Nr")
            End If
        End Set
    End Property

    Public Property Account_Name_TX As String
        Get
            Return Me.m_Account_Name_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(Me.m_Account_Name_TX) Then
                Me.m_Account_Name_TX = value
                ' The account name is not tied to Account_Set_ID or account_set_name. Each of the
                ' three is stored only through its own setter.
                Me.NotifyPropertyChanged("Account_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Account_Name_TX)) And String.IsNullOrEmpty(value) Then
                Me.m_Account_Name_TX = value
                Me.NotifyPropertyChanged("Account_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Account_Name_TX) AndAlso Not value.Equals(Me.m_Account_Name_TX) Then
                Me.m_Account_Name_TX = value
                Me.NotifyPropertyChanged("Account_Name_TX")
            End If
        End Set
    End Property

    Public Property Accounting_Dept_Name_TX As String
        Get
            Return Me.m_Accounting_Dept_Name_TX
        End Get
        Set(value As String)
            If (Not String.IsNullOrEmpty(value)) And String.IsNullOrEmpty(Me.m_Accounting_Dept_Name_TX) Then
                Me.m_Accounting_Dept_Name_TX = value
                Me.NotifyPropertyChanged("Accounting_Dept_Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Accounting_Dept_Name_TX)) And String.IsNullOrEmpty(value) Then
                Me.m_Accounting_Dept_Name_TX = value
                Me.NotifyPropertyChanged("Accounting_Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Accounting_Dept_Name_TX) AndAlso Not value.Equals(Me.m_Accounting_Dept_Name_TX) Then
                Me.m_Accounting_Dept_Name_TX = value
                ' This is the last data property. Every copy routine in this class handles it
                ' last, after Account_Name_TX.
                Me.NotifyPropertyChanged("Accounting_Dept_Name_TX")
            End If
        End Set
    End Property

#End Region

#Region " Compare Properties "

    ''' <summary>
    ''' Snapshot from the first BeginEdit of an edit. Only CancelEdit reads these.
    ''' </summary>
    Private m_OldVendor_Name_TX As String
    ''' <summary>
    ''' Unlike the Org fields, these are never exposed. After an edit ends, their values remain
    ''' until the first BeginEdit of a later edit overwrites them.
    ''' </summary>
    Private m_OldVendor_Invoice_No_TX As String
    Private m_OldVendor_Invoice_ID As Nullable(Of Decimal)
    Private m_OldVendor_Invoice_Total_NR As Nullable(Of Decimal)
    Private m_OldVendor_PO_TX As String
    Private m_OldInvoice_DT As Nullable(Of DateTime)
    Private m_OldDue_DT As Nullable(Of DateTime)
    Private m_OldComments_TX As String
    Private m_OldInventory_Amount_Nr As Nullable(Of Decimal)
    Private m_OldCogs_Nr As Nullable(Of Decimal)
    Private m_OldWarehouse_Name_TX As String
    Private m_OldAccount_Set_ID As Nullable(Of Decimal)
    Private m_Oldaccount_set_name As String
    Private m_OldRemit_To_Name_TX As String
    Private m_Oldterms_name_tx As String
    Private m_Oldstatus_name_tx As String
    Private m_OldAmnt_Nr As Nullable(Of Decimal)
    Private m_OldAccount_Name_TX As String
    Private m_OldAccounting_Dept_Name_TX As String


    ''' <summary>
    ''' Baseline from the last AcceptChanges, exposed read-only through the Original*
    ''' properties.
    ''' </summary>
    Private m_OrgVendor_Name_TX As String
    ''' <summary>
    ''' Every one of these is Nothing until the first AcceptChanges, whichever constructor built the
    ''' record. An Original value of Nothing can therefore mean either that no baseline exists yet
    ''' or that the baseline itself was Nothing.
    ''' </summary>
    Private m_OrgVendor_Invoice_No_TX As String
    Private m_OrgVendor_Invoice_ID As Nullable(Of Decimal)
    Private m_OrgVendor_Invoice_Total_NR As Nullable(Of Decimal)
    Private m_OrgVendor_PO_TX As String
    Private m_OrgInvoice_DT As Nullable(Of DateTime)
    Private m_OrgDue_DT As Nullable(Of DateTime)
    Private m_OrgComments_TX As String
    Private m_OrgInventory_Amount_Nr As Nullable(Of Decimal)
    Private m_OrgCogs_Nr As Nullable(Of Decimal)
    Private m_OrgWarehouse_Name_TX As String
    Private m_OrgAccount_Set_ID As Nullable(Of Decimal)
    Private m_Orgaccount_set_name As String
    Private m_OrgRemit_To_Name_TX As String
    Private m_Orgterms_name_tx As String
    Private m_Orgstatus_name_tx As String
    Private m_OrgAmnt_Nr As Nullable(Of Decimal)
    Private m_OrgAccount_Name_TX As String
    Private m_OrgAccounting_Dept_Name_TX As String


    Public ReadOnly Property OriginalVendor_Name_TX As String
        Get
            ' The Original getters return their fields directly, without the HasValue test the
            ' current getters use. The result is the same, and the value reflects the last
            ' AcceptChanges, not BeginEdit.
            Return Me.m_OrgVendor_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_Invoice_No_TX As String
        Get
            Return Me.m_OrgVendor_Invoice_No_TX
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_Invoice_ID As Nullable(Of Decimal)
        Get
            ' The ID is returned as captured at AcceptChanges, including its scale and including
            ' an empty Nullable.
            Return Me.m_OrgVendor_Invoice_ID
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_Invoice_Total_NR As Nullable(Of Decimal)
        Get
            Return Me.m_OrgVendor_Invoice_Total_NR
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_PO_TX As String
        Get
            Return Me.m_OrgVendor_PO_TX
        End Get
    End Property

    Public ReadOnly Property OriginalInvoice_DT As Nullable(Of DateTime)
        Get
            ' Comparing this with Invoice_DT shows whether the invoice date changed since the last
            ' AcceptChanges. Both are compared by ticks.
            Return Me.m_OrgInvoice_DT
        End Get
    End Property

    Public ReadOnly Property OriginalDue_DT As Nullable(Of DateTime)
        Get
            Return Me.m_OrgDue_DT
        End Get
    End Property

    Public ReadOnly Property OriginalComments_TX As String
        Get
            Return Me.m_OrgComments_TX
        End Get
    End Property

    Public ReadOnly Property OriginalInventory_Amount_Nr As Nullable(Of Decimal)
        Get
            Return Me.m_OrgInventory_Amount_Nr
        End Get
    End Property

    Public ReadOnly Property OriginalCogs_Nr As Nullable(Of Decimal)
        Get
            Return Me.m_OrgCogs_Nr
        End Get
    End Property

    Public ReadOnly Property OriginalWarehouse_Name_TX As String
        Get
            Return Me.m_OrgWarehouse_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalAccount_Set_ID As Nullable(Of Decimal)
        Get
            Return Me.m_OrgAccount_Set_ID
        End Get
    End Property

    Public ReadOnly Property Originalaccount_set_name As String
        Get
            Return Me.m_Orgaccount_set_name
        End Get
    End Property

    Public ReadOnly Property OriginalRemit_To_Name_TX As String
        Get
            Return Me.m_OrgRemit_To_Name_TX
        End Get
    End Property

    Public ReadOnly Property Originalterms_name_tx As String
        Get
            Return Me.m_Orgterms_name_tx
        End Get
    End Property

    Public ReadOnly Property Originalstatus_name_tx As String
        Get
            Return Me.m_Orgstatus_name_tx
        End Get
    End Property

    Public ReadOnly Property OriginalAmnt_Nr As Nullable(Of Decimal)
        Get
            Return Me.m_OrgAmnt_Nr
        End Get
    End Property

    Public ReadOnly Property OriginalAccount_Name_TX As String
        Get
            Return Me.m_OrgAccount_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalAccounting_Dept_Name_TX As String
        Get
            ' This is the last baseline getter. Like the others, it returns Nothing before any
            ' AcceptChanges, even on a record built with the full constructor.
            Return Me.m_OrgAccounting_Dept_Name_TX
        End Get
    End Property


#End Region

#Region " Pk Properties "

#End Region

#Region " FK Individual Property "

#End Region

#Region " FK Collection Properties "

#End Region

#Region " Protected Collection Properties "

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' This record has no primary key. DtoGUID is the only identifier it carries.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            ' Every instance returns Nothing, so two records cannot be told apart by PkId. DtoGUID
            ' is the value that travels with the DTO in both directions.
            Return Nothing
        End Get
    End Property

#End Region

#Region " Dto & Clone "

    ''' <summary>
    ''' Loads and accepts in one step, so afterwards Original* equal the values that were
    ''' loaded.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_VendorInvoiceReport)
        ' Passes True, so the loaded values become the new Original baseline.
        Me.LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing, because its first member read comes after StartDataLoad has
    ''' been called. Values pass through the property setters. On a reused object, a dto value
    ''' that matches the current one under the setter rules leaves the field untouched, for
    ''' example "" against Nothing or 1.0 against 1.00. With Accept False, Original* keep their
    ''' previous baseline.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_VendorInvoiceReport, ByVal Accept As Boolean)
        Me.StartDataLoad()
        ' Stores the caller's DTO reference, not a copy.
        Me.m_Dto = dto
        ' Links this object to the DTO it came from. GetDto later writes the same GUID back.
        Me.DtoGUID = dto.DtoGUID
        ' The deletion flag is taken before any data field is set.
        Me.IsDeleted = dto.IsDeleted
        ' Example: a freshly built object holding Nothing loads a Vendor_Name_TX of "". It keeps
        ' Nothing. A reused object holding "North" would store "" from the same DTO.
        Me.Vendor_Name_TX = dto.Vendor_Name_TX
        Me.Vendor_Invoice_No_TX = dto.Vendor_Invoice_No_TX
        Me.Vendor_Invoice_ID = dto.Vendor_Invoice_ID
        Me.Vendor_Invoice_Total_NR = dto.Vendor_Invoice_Total_NR
        Me.Vendor_PO_TX = dto.Vendor_PO_TX
        Me.Invoice_DT = dto.Invoice_DT
        Me.Due_DT = dto.Due_DT
        Me.Comments_TX = dto.Comments_TX
        Me.Inventory_Amount_Nr = dto.Inventory_Amount_Nr
        Me.Cogs_Nr = dto.Cogs_Nr
        Me.Warehouse_Name_TX = dto.Warehouse_Name_TX
        Me.Account_Set_ID = dto.Account_Set_ID
        Me.account_set_name = dto.account_set_name
        Me.Remit_To_Name_TX = dto.Remit_To_Name_TX
        Me.terms_name_tx = dto.terms_name_tx
        Me.status_name_tx = dto.status_name_tx
        Me.Amnt_Nr = dto.Amnt_Nr
        Me.Account_Name_TX = dto.Account_Name_TX
        Me.Accounting_Dept_Name_TX = dto.Accounting_Dept_Name_TX
        ' EndDataLoad closes the load before AcceptChanges and before the child DTOs are loaded.
        Me.EndDataLoad()

        ' The baseline is taken after EndDataLoad, from the values the setters actually kept,
        ' and before the child DTOs load.
        If Accept Then
            Me.AcceptChanges()
        End If

        ' This step runs whether Accept is True or False.
        Me.LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new DTO on every call and keeps it in m_Dto, replacing any DTO loaded earlier.
    ''' </summary>
    Public Function GetDto() As dtoV_VendorInvoiceReport
        ' After this line, m_Dto no longer refers to the DTO that LoadDataFromDto received, even
        ' though the same DtoGUID is written below.
        Me.m_Dto = New dtoV_VendorInvoiceReport
        Me.m_Dto.DtoGUID = Me.DtoGUID
        ' The deletion flag is copied as is, whatever the insert or change state.
        Me.m_Dto.IsDeleted = Me.IsDeleted
        ' Inserted takes precedence over changed. HasChanges is set only for a record that is
        ' not inserted.
        If Me.IsInserted Then
            ' Example: a new record edited several times is sent with IsInserted only, never with
            ' HasChanges as well.
            Me.m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            ' A record that is neither inserted nor changed sets neither flag here. Both keep
            ' whatever values the new DTO starts with.
            Me.m_Dto.HasChanges = True
        End If

        ' The values are read through the getters, which return the fields unchanged, so "" and
        ' decimal scale reach the DTO exactly as stored.
        Me.m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX
        Me.m_Dto.Vendor_Invoice_No_TX = Me.Vendor_Invoice_No_TX
        Me.m_Dto.Vendor_Invoice_ID = Me.Vendor_Invoice_ID
        Me.m_Dto.Vendor_Invoice_Total_NR = Me.Vendor_Invoice_Total_NR
        Me.m_Dto.Vendor_PO_TX = Me.Vendor_PO_TX
        Me.m_Dto.Invoice_DT = Me.Invoice_DT
        Me.m_Dto.Due_DT = Me.Due_DT
        Me.m_Dto.Comments_TX = Me.Comments_TX
        Me.m_Dto.Inventory_Amount_Nr = Me.Inventory_Amount_Nr
        Me.m_Dto.Cogs_Nr = Me.Cogs_Nr
        Me.m_Dto.Warehouse_Name_TX = Me.Warehouse_Name_TX
        Me.m_Dto.Account_Set_ID = Me.Account_Set_ID
        Me.m_Dto.account_set_name = Me.account_set_name
        Me.m_Dto.Remit_To_Name_TX = Me.Remit_To_Name_TX
        Me.m_Dto.terms_name_tx = Me.terms_name_tx
        Me.m_Dto.status_name_tx = Me.status_name_tx
        Me.m_Dto.Amnt_Nr = Me.Amnt_Nr
        Me.m_Dto.Account_Name_TX = Me.Account_Name_TX
        Me.m_Dto.Accounting_Dept_Name_TX = Me.Accounting_Dept_Name_TX
        ' Runs after every field is copied and after m_Dto holds the new DTO.
        Me.GetChildDtos()
        ' Returns the same object held in m_Dto, so changes a caller makes to the returned DTO are
        ' also seen through m_Dto.
        Return Me.m_Dto
    End Function

    ''' <summary>
    ''' Copies only the data fields, each through its setter, so the null/empty and equality
    ''' rules apply to the copy. IsDeleted, the insert/change state, ParentList and m_Dto are
    ''' not carried over, and GetClone itself does not call AcceptChanges.
    ''' </summary>
    Public Function GetClone() As V_VendorInvoiceReport
        ' Built through the parameterless constructor, so the clone goes through LoadNew.
        Dim newObj As New V_VendorInvoiceReport
        ' The clone never shares this record's DtoGUID.
        newObj.DtoGUID = System.Guid.NewGuid
        ' The clone's fields start as Nothing, so the setters' first branch applies. A source
        ' value of "" is not stored and the clone reads Nothing. A decimal such as 5.00 is stored
        ' with its scale, because no comparison is made against Nothing.
        newObj.Vendor_Name_TX = Me.Vendor_Name_TX
        newObj.Vendor_Invoice_No_TX = Me.Vendor_Invoice_No_TX
        newObj.Vendor_Invoice_ID = Me.Vendor_Invoice_ID
        newObj.Vendor_Invoice_Total_NR = Me.Vendor_Invoice_Total_NR
        newObj.Vendor_PO_TX = Me.Vendor_PO_TX
        newObj.Invoice_DT = Me.Invoice_DT
        newObj.Due_DT = Me.Due_DT
        newObj.Comments_TX = Me.Comments_TX
        newObj.Inventory_Amount_Nr = Me.Inventory_Amount_Nr
        newObj.Cogs_Nr = Me.Cogs_Nr
        newObj.Warehouse_Name_TX = Me.Warehouse_Name_TX
        newObj.Account_Set_ID = Me.Account_Set_ID
        newObj.account_set_name = Me.account_set_name
        newObj.Remit_To_Name_TX = Me.Remit_To_Name_TX
        newObj.terms_name_tx = Me.terms_name_tx
        newObj.status_name_tx = Me.status_name_tx
        newObj.Amnt_Nr = Me.Amnt_Nr
        newObj.Account_Name_TX = Me.Account_Name_TX
        ' Each setter call that stores a value also calls NotifyPropertyChanged on the new object.
        ' What the base class makes of those calls decides whether the clone counts as changed.
        newObj.Accounting_Dept_Name_TX = Me.Accounting_Dept_Name_TX
        ' The clone is returned without a ParentList. CancelEdit on it cannot remove it from any
        ' list until a list is assigned.
        Return newObj
    End Function

#End Region

End Class

#End If
