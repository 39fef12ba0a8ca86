' Holds one row of accounting deposit data as a bindable business object: debit and credit
' accounts with their departments and texts, an amount, a vendor, batch ids and descriptive text.
' Each column is kept three times. The current value sits behind the public properties, the Old
' copy is snapshotted by BeginEdit and restored by CancelEdit, and the Org baseline is filled by
' AcceptChanges and exposed through the Original properties. LoadDataFromDto pushes dto values
' through the property setters and accepts them by default, while GetDto builds a fresh dto from
' the current values with insert or change flags. Setters notify only on a real change, and
' CancelEdit on a new row also removes it from its parent collection.
Imports GalriVik
Imports PosCommon


Partial Public Class V_AccountingRegBalDeposits : Inherits BaseBizDataObject


    ''' <summary>
    ''' Identity of the dto this object was loaded from or will be sent as. LoadDataFromDto copies
    ''' it in, GetDto copies it out, and GetClone gives the copy a newly generated one instead of
    ''' sharing it.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The last dto handled by this object. LoadDataFromDto sets it to the dto passed in, and every
    ''' GetDto call replaces it with a new instance.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_AccountingRegBalDeposits
    ''' <summary>
    ''' Current values, read and written by the public properties; a nullable decimal holding
    ''' Nothing means the column is unset. The Old and Org groups below mirror these fields one for
    ''' one, so adding a column means a field in all three groups plus matching lines in the
    ''' constructor, AcceptChanges, BeginEdit, CancelEdit, LoadDataFromDto, GetDto and GetClone.
    ''' </summary>
    Private m_Debit_Accounting_Account_ID As Decimal?
    Private m_Credit_Accounting_Account_ID As Decimal?
    Private m_Amnt_NR As Decimal?
    Private m_Accounting_Batch_ID As Decimal?
    Private m_Imported_YN As String
    Private m_Credit_Account_TX As String
    Private m_Credit_Name_TX As String
    Private m_Debit_Account_TX As String
    Private m_Debit_Name_TX As String
    Private m_Debit_Accounting_Dept_ID As Decimal?
    Private m_Credit_Accounting_Dept_ID As Decimal?
    Private m_Accounting_Desc_TX As String
    Private m_Vendor_ID As Decimal?
    Private m_Vendor_Name_TX As String
    Private m_Accounting_Link_ID As String
    Private m_Name_TX As String
    Private m_Reg_Bal_Batch_ID As Decimal?
    ''' <summary>
    ''' Edit snapshot, written by BeginEdit only when no edit is open and copied back by CancelEdit.
    ''' Outside an edit these values may be stale, and no other member of this class reads them.
    ''' </summary>
    Private m_OldDebit_Accounting_Account_ID As Decimal?
    Private m_OldCredit_Accounting_Account_ID As Decimal?
    Private m_OldAmnt_NR As Decimal?
    Private m_OldAccounting_Batch_ID As Decimal?
    Private m_OldImported_YN As String
    Private m_OldCredit_Account_TX As String
    Private m_OldCredit_Name_TX As String
    Private m_OldDebit_Account_TX As String
    Private m_OldDebit_Name_TX As String
    Private m_OldDebit_Accounting_Dept_ID As Decimal?
    Private m_OldCredit_Accounting_Dept_ID As Decimal?
    Private m_OldAccounting_Desc_TX As String
    Private m_OldVendor_ID As Decimal?
    Private m_OldVendor_Name_TX As String
    Private m_OldAccounting_Link_ID As String
    Private m_OldName_TX As String
    Private m_OldReg_Bal_Batch_ID As Decimal?
    ''' <summary>
    ''' Accepted baseline, written only by AcceptChanges and exposed read-only through the Original
    ''' properties, so a caller can compare any current value with the last accepted one.
    ''' </summary>
    Private m_OrgDebit_Accounting_Account_ID As Decimal?
    Private m_OrgCredit_Accounting_Account_ID As Decimal?
    Private m_OrgAmnt_NR As Decimal?
    Private m_OrgAccounting_Batch_ID As Decimal?
    Private m_OrgImported_YN As String
    Private m_OrgCredit_Account_TX As String
    Private m_OrgCredit_Name_TX As String
    Private m_OrgDebit_Account_TX As String
    Private m_OrgDebit_Name_TX As String
    Private m_OrgDebit_Accounting_Dept_ID As Decimal?
    Private m_OrgCredit_Accounting_Dept_ID As Decimal?
    Private m_OrgAccounting_Desc_TX As String
    Private m_OrgVendor_ID As Decimal?
    Private m_OrgVendor_Name_TX As String
    Private m_OrgAccounting_Link_ID As String
    Private m_OrgName_TX As String
    Private m_OrgReg_Bal_Batch_ID As Decimal?
    ''' <summary>
    ''' Collection holding this row, declared Friend so code in the same assembly can assign it
    ''' without the property. CancelEdit uses it to drop a new row whose add is being cancelled.
    ''' </summary>
    Friend m_ParentList As V_AccountingRegBalDepositsCollection


    ''' <summary>
    ''' Starts an empty object through LoadNew, unlike the field-filling constructor below, which
    ''' skips LoadNew entirely.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the current fields directly instead of going through the setters, so no change
    ''' notifications are raised. It does not call LoadNew, leaves DtoGUID unassigned, and leaves
    ''' the Org baseline at Nothing until AcceptChanges runs. Arguments map to fields by position,
    ''' so callers must keep the exact parameter order; swapping the debit and credit ids compiles
    ''' silently because both are Decimal?.
    ''' </summary>
    Public Sub New(ByVal nDebit_Accounting_Account_ID As Decimal?, ByVal nCredit_Accounting_Account_ID As Decimal?, ByVal nAmnt_NR As Decimal?, ByVal nAccounting_Batch_ID As Decimal?, ByVal nImported_YN As String, ByVal nCredit_Account_TX As String, ByVal nCredit_Name_TX As String, ByVal nDebit_Account_TX As String, ByVal nDebit_Name_TX As String, ByVal nDebit_Accounting_Dept_ID As Decimal?, ByVal nCredit_Accounting_Dept_ID As Decimal?, ByVal nAccounting_Desc_TX As String, ByVal nVendor_ID As Decimal?, ByVal nVendor_Name_TX As String, ByVal nAccounting_Link_ID As String, ByVal nName_TX As String, ByVal nReg_Bal_Batch_ID As Decimal?)
        m_Debit_Accounting_Account_ID = nDebit_Accounting_Account_ID
        m_Credit_Accounting_Account_ID = nCredit_Accounting_Account_ID
        m_Amnt_NR = nAmnt_NR
        m_Accounting_Batch_ID = nAccounting_Batch_ID
        m_Imported_YN = nImported_YN
        m_Credit_Account_TX = nCredit_Account_TX
        m_Credit_Name_TX = nCredit_Name_TX
        m_Debit_Account_TX = nDebit_Account_TX
        m_Debit_Name_TX = nDebit_Name_TX
        m_Debit_Accounting_Dept_ID = nDebit_Accounting_Dept_ID
        m_Credit_Accounting_Dept_ID = nCredit_Accounting_Dept_ID
        m_Accounting_Desc_TX = nAccounting_Desc_TX
        m_Vendor_ID = nVendor_ID
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Accounting_Link_ID = nAccounting_Link_ID
        m_Name_TX = nName_TX
        m_Reg_Bal_Batch_ID = nReg_Bal_Batch_ID
    End Sub

    ''' <summary>
    ''' Setting Nothing detaches the row, after which CancelEdit has no list to remove it from.
    ''' </summary>
    Public Property ParentList() As V_AccountingRegBalDepositsCollection
        Get 
            Return m_ParentList
        End Get
        Set(ByVal value As V_AccountingRegBalDepositsCollection)
            m_ParentList = value
        End Set
    End Property

    '''<summary>
    ''' Resets IsDirty property
    '''</summary>
    Public Overrides Sub AcceptChanges()
        ' Copies every current value into the Org baseline before the base class does its own
        ' acceptance, so afterwards each Original property equals its current property. For
        ' example, with Amnt_NR loaded as 25 and then set to 40, OriginalAmnt_NR reads 25 until
        ' this runs, and both read 40 after it.
        m_OrgDebit_Accounting_Account_ID = m_Debit_Accounting_Account_ID
        m_OrgCredit_Accounting_Account_ID = m_Credit_Accounting_Account_ID
        m_OrgAmnt_NR = m_Amnt_NR
        m_OrgAccounting_Batch_ID = m_Accounting_Batch_ID
        m_OrgImported_YN = m_Imported_YN
        m_OrgCredit_Account_TX = m_Credit_Account_TX
        m_OrgCredit_Name_TX = m_Credit_Name_TX
        m_OrgDebit_Account_TX = m_Debit_Account_TX
        m_OrgDebit_Name_TX = m_Debit_Name_TX
        m_OrgDebit_Accounting_Dept_ID = m_Debit_Accounting_Dept_ID
        m_OrgCredit_Accounting_Dept_ID = m_Credit_Accounting_Dept_ID
        m_OrgAccounting_Desc_TX = m_Accounting_Desc_TX
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgAccounting_Link_ID = m_Accounting_Link_ID
        m_OrgName_TX = m_Name_TX
        m_OrgReg_Bal_Batch_ID = m_Reg_Bal_Batch_ID
        MyBase.AcceptChanges()
    End Sub

    '''<summary>
    ''' Indicates single row edit mode will begin or end
    '''</summary>
    Public Overrides Sub BeginEdit()
        ' The guard makes repeated BeginEdit calls within one edit harmless, because a second call
        ' keeps the first snapshot. For example, Amnt_NR 10, BeginEdit, set to 20, BeginEdit
        ' again, then CancelEdit returns 10, not 20.
        If Not m_Editing Then
            m_OldDebit_Accounting_Account_ID = m_Debit_Accounting_Account_ID
            m_OldCredit_Accounting_Account_ID = m_Credit_Accounting_Account_ID
            m_OldAmnt_NR = m_Amnt_NR
            m_OldAccounting_Batch_ID = m_Accounting_Batch_ID
            m_OldImported_YN = m_Imported_YN
            m_OldCredit_Account_TX = m_Credit_Account_TX
            m_OldCredit_Name_TX = m_Credit_Name_TX
            m_OldDebit_Account_TX = m_Debit_Account_TX
            m_OldDebit_Name_TX = m_Debit_Name_TX
            m_OldDebit_Accounting_Dept_ID = m_Debit_Accounting_Dept_ID
            m_OldCredit_Accounting_Dept_ID = m_Credit_Accounting_Dept_ID
            m_OldAccounting_Desc_TX = m_Accounting_Desc_TX
            m_OldVendor_ID = m_Vendor_ID
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldAccounting_Link_ID = m_Accounting_Link_ID
            m_OldName_TX = m_Name_TX
            m_OldReg_Bal_Batch_ID = m_Reg_Bal_Batch_ID
        End If
        ' Set after the snapshot so a later BeginEdit skips re-snapshotting until CancelEdit
        ' clears it.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the current values from the Old snapshot only while an edit is open; without a
    ''' prior BeginEdit the values are left alone. Fields are written directly, so restored values
    ''' raise no NotifyPropertyChanged and bound views may need their own refresh.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Debit_Accounting_Account_ID = m_OldDebit_Accounting_Account_ID
            m_Credit_Accounting_Account_ID = m_OldCredit_Accounting_Account_ID
            m_Amnt_NR = m_OldAmnt_NR
            m_Accounting_Batch_ID = m_OldAccounting_Batch_ID
            m_Imported_YN = m_OldImported_YN
            m_Credit_Account_TX = m_OldCredit_Account_TX
            m_Credit_Name_TX = m_OldCredit_Name_TX
            m_Debit_Account_TX = m_OldDebit_Account_TX
            m_Debit_Name_TX = m_OldDebit_Name_TX
            m_Debit_Accounting_Dept_ID = m_OldDebit_Accounting_Dept_ID
            m_Credit_Accounting_Dept_ID = m_OldCredit_Accounting_Dept_ID
            m_Accounting_Desc_TX = m_OldAccounting_Desc_TX
            m_Vendor_ID = m_OldVendor_ID
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Accounting_Link_ID = m_OldAccounting_Link_ID
            m_Name_TX = m_OldName_TX
            m_Reg_Bal_Batch_ID = m_OldReg_Bal_Batch_ID
        End If
        ' Runs whether or not an edit was open: a row still flagged as new that has a parent list
        ' is removed from it, so cancelling the add of a fresh row discards that row. m_NewObject
        ' and m_Editing are not declared in this class and come from the base class.
        If m_NewObject And (Not m_ParentList Is Nothing) Then m_ParentList.Remove(Me)
        ' Closes the edit so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
        
    End Sub
    '''<summary>
    ''' Globally unique identifier for this particular Dto
    '''</summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    '''<summary>
    ''' Numeric Property
    '''</summary>
    Public Property Debit_Accounting_Account_ID() As Decimal?
        Get
            ' Both paths return the field's value, Nothing when unset; the CType keeps the same
            ' type and changes nothing.
            If m_Debit_Accounting_Account_ID Is Nothing Then Return Nothing
            Return CType(m_Debit_Accounting_Account_ID, Decimal?)
        End Get
        
        Set(ByVal value As Decimal?)
            ' Change detection in three cases: unset to set, set to unset, and set to a different
            ' value. Both Nothing, or equal values, match no branch, so nothing is written or
            ' announced and bindings see no false edit. Decimal Equals compares numerically, so
            ' writing 1.0 over a stored 1.00 counts as equal and the field keeps 1.00.
            If Not (value Is Nothing) And m_Debit_Accounting_Account_ID Is Nothing Then
                m_Debit_Accounting_Account_ID = value
                NotifyPropertyChanged("Debit_Accounting_Account_ID")
                Return
            End If
            ' Clearing a stored value to Nothing is written and announced, so an unset column is a
            ' real change.
            If Not (m_Debit_Accounting_Account_ID Is Nothing) And value Is Nothing Then
                m_Debit_Accounting_Account_ID = value
                NotifyPropertyChanged("Debit_Accounting_Account_ID")
                Return
            End If
            ' AndAlso short-circuits, so Equals runs only when both sides hold a value; Is Nothing
            ' on a nullable decimal tests for a missing value.
            If (Not value Is Nothing) AndAlso (Not m_Debit_Accounting_Account_ID Is Nothing) AndAlso (Not value.Equals(m_Debit_Accounting_Account_ID)) Then
                m_Debit_Accounting_Account_ID = value
                NotifyPropertyChanged("Debit_Accounting_Account_ID")
                Return
            End If
        End Set
    End Property
        
    '''<summary>
    ''' Numeric Property
    '''</summary>
    Public Property Credit_Accounting_Account_ID() As Decimal?
        Get
            If m_Credit_Accounting_Account_ID Is Nothing Then Return Nothing
            Return CType(m_Credit_Accounting_Account_ID, Decimal?)
        End Get
        
        Set(ByVal value As Decimal?)
            ' Follows the same three-case rule as the debit account id; the credit and debit ids
            ' are independent, and nothing here checks that they differ.
            If Not (value Is Nothing) And m_Credit_Accounting_Account_ID Is Nothing Then
                m_Credit_Accounting_Account_ID = value
                NotifyPropertyChanged("Credit_Accounting_Account_ID")
                Return
            End If
            If Not (m_Credit_Accounting_Account_ID Is Nothing) And value Is Nothing Then
                m_Credit_Accounting_Account_ID = value
                NotifyPropertyChanged("Credit_Accounting_Account_ID")
                Return
            End If
            If (Not value Is Nothing) AndAlso (Not m_Credit_Accounting_Account_ID Is Nothing) AndAlso (Not value.Equals(m_Credit_Accounting_Account_ID)) Then
                m_Credit_Accounting_Account_ID = value
                NotifyPropertyChanged("Credit_Accounting_Account_ID")
                Return
            End If
        End Set
    End Property
        
    '''<summary>
    ''' Numeric Property
    '''</summary>
    Public Property Amnt_NR() As Decimal?
        Get
            If m_Amnt_NR Is Nothing Then Return Nothing
            Return CType(m_Amnt_NR, Decimal?)
        End Get
        
        Set(ByVal value As Decimal?)
            ' Same rule as the account ids. An amount of 0 is a value, not Nothing, so changing 0
            ' to Nothing notifies, while writing 0.00 over 0 does not.
            If Not (value Is Nothing) And m_Amnt_NR Is Nothing Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
                Return
            End If
            If Not (m_Amnt_NR Is Nothing) And value Is Nothing Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
                Return
            End If
            If (Not value Is Nothing) AndAlso (Not m_Amnt_NR Is Nothing) AndAlso (Not value.Equals(m_Amnt_NR)) Then
                m_Amnt_NR = value
                NotifyPropertyChanged("Amnt_NR")
                Return
            End If
        End Set
    End Property
        
    '''<summary>
    ''' Numeric Property
    '''</summary>
    Public Property Accounting_Batch_ID() As Decimal?
        Get
            If m_Accounting_Batch_ID Is Nothing Then Return Nothing
            Return CType(m_Accounting_Batch_ID, Decimal?)
        End Get
        
        Set(ByVal value As Decimal?)
            ' This value is also PkId, so changing it here changes how the object is identified.
            If Not (value Is Nothing) And m_Accounting_Batch_ID Is Nothing Then
                m_Accounting_Batch_ID = value
                NotifyPropertyChanged("Accounting_Batch_ID")
                Return
            End If
            If Not (m_Accounting_Batch_ID Is Nothing) And value Is Nothing Then
                m_Accounting_Batch_ID = value
                NotifyPropertyChanged("Accounting_Batch_ID")
                Return
            End If
            If (Not value Is Nothing) AndAlso (Not m_Accounting_Batch_ID Is Nothing) AndAlso (Not value.Equals(m_Accounting_Batch_ID)) Then
                m_Accounting_Batch_ID = value
                NotifyPropertyChanged("Accounting_Batch_ID")
                Return
            End If
        End Set
    End Property
        
    '''<summary>
    ''' String Property
    '''</summary>
    Public Property Imported_YN() As String
        Get
            Return m_Imported_YN
        End Get
        Set(ByVal value As String)
            ' Strings use IsNullOrEmpty, so Nothing and an empty string count as the same unset
            ' state. Writing an empty string over Nothing, or Nothing over an empty string,
            ' matches no branch and keeps the field in its earlier form.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Imported_YN) Then
                m_Imported_YN = value
                NotifyPropertyChanged("Imported_YN")
                Return
            End If
            ' Clearing writes the value exactly as given, so the field can end up as either
            ' Nothing or empty depending on the caller.
            If Not String.IsNullOrEmpty(m_Imported_YN) And String.IsNullOrEmpty(value) Then
                m_Imported_YN = value
                NotifyPropertyChanged("Imported_YN")
                Return
            End If
            ' String Equals is ordinal and case-sensitive, so "y" over "Y" notifies, and so does
            ' "Y " over "Y", because trailing spaces count.
            If (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Imported_YN)) AndAlso (Not value.Equals(m_Imported_YN)) Then
                m_Imported_YN = value
                NotifyPropertyChanged("Imported_YN")
                Return
            End If
        End Set
    End Property
        
    '''<summary>
    ''' String Property
    '''</summary>
    Public Property Credit_Account_TX() As String
        Get
            Return m_Credit_Account_TX
        End Get
        Set(ByVal value As String)
            ' Follows the same empty-as-unset rule as Imported_YN, so clearing an account text to
            ' either Nothing or empty behaves the same for notification.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Credit_Account_TX) Then
                m_Credit_Account_TX = value
                NotifyPropertyChanged("Credit_Account_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Credit_Account_TX) And String.IsNullOrEmpty(value) Then
                m_Credit_Account_TX = value
                NotifyPropertyChanged("Credit_Account_TX")
                Return
            End If
            If (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Credit_Account_TX)) AndAlso (Not value.Equals(m_Credit_Account_TX)) Then
                m_Credit_Account_TX = value
                NotifyPropertyChanged("Credit_Account_TX")
                Return
            End If
        End Set
    End Property
        
    '''<summary>
    ''' String Property
    '''</summary>
    Public Property Credit_Name_TX() As String
        Get
            Return m_Credit_Name_TX
        End Get
        Set(ByVal value As String)
            ' Name and account text are separate properties with separate notifications; setting
            ' one never updates the other.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Credit_Name_TX) Then
                m_Credit_Name_TX = value
                NotifyPropertyChanged("Credit_Name_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Credit_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Credit_Name_TX = value
                NotifyPropertyChanged("Credit_Name_TX")
                Return
            End If
            If (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Credit_Name_TX)) AndAlso (Not value.Equals(m_Credit_Name_TX)) Then
                m_Credit_Name_TX = value
                NotifyPropertyChanged("Credit_Name_TX")
                Return
            End If
        End Set
    End Property
        
    '''<summary>
    ''' String Property
    '''</summary>
    Public Property Debit_Account_TX() As String
        Get
            Return m_Debit_Account_TX
        End Get
        Set(ByVal value As String)
            ' Follows the same string rule as the credit side; nothing ties this text to
            ' Debit_Accounting_Account_ID.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Debit_Account_TX) Then
                m_Debit_Account_TX = value
                NotifyPropertyChanged("Debit_Account_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Debit_Account_TX) And String.IsNullOrEmpty(value) Then
                m_Debit_Account_TX = value
                NotifyPropertyChanged("Debit_Account_TX")
                Return
            End If
            If (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Debit_Account_TX)) AndAlso (Not value.Equals(m_Debit_Account_TX)) Then
                m_Debit_Account_TX = value
                NotifyPropertyChanged("Debit_Account_TX")
                Return
            End If
        End Set
    End Property
        
    '''<summary>
    ''' String Property
    '''</summary>
    Public Property Debit_Name_TX() As String
        Get
            Return m_Debit_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Debit_Name_TX) Then
                m_Debit_Name_TX = value
                NotifyPropertyChanged("Debit_Name_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Debit_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Debit_Name_TX = value
                NotifyPropertyChanged("Debit_Name_TX")
                Return
            End If
            If (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Debit_Name_TX)) AndAlso (Not value.Equals(m_Debit_Name_TX)) Then
                m_Debit_Name_TX = value
                NotifyPropertyChanged("Debit_Name_TX")
                Return
            End If
        End Set
    End Property
        
    '''<summary>
    ''' Numeric Property
    '''</summary>
    Public Property Debit_Accounting_Dept_ID() As Decimal?
        Get
            If m_Debit_Accounting_Dept_ID Is Nothing Then Return Nothing
            Return CType(m_Debit_Accounting_Dept_ID, Decimal?)
        End Get
        
        Set(ByVal value As Decimal?)
            ' Department ids follow the numeric rule and are stored apart from the account ids, so
            ' changing an account leaves its department as it was.
            If Not (value Is Nothing) And m_Debit_Accounting_Dept_ID Is Nothing Then
                m_Debit_Accounting_Dept_ID = value
                NotifyPropertyChanged("Debit_Accounting_Dept_ID")
                Return
            End If
            If Not (m_Debit_Accounting_Dept_ID Is Nothing) And value Is Nothing Then
                m_Debit_Accounting_Dept_ID = value
                NotifyPropertyChanged("Debit_Accounting_Dept_ID")
                Return
            End If
            If (Not value Is Nothing) AndAlso (Not m_Debit_Accounting_Dept_ID Is Nothing) AndAlso (Not value.Equals(m_Debit_Accounting_Dept_ID)) Then
                m_Debit_Accounting_Dept_ID = value
                NotifyPropertyChanged("Debit_Accounting_Dept_ID")
                Return
            End If
        End Set
    End Property
        
    '''<summary>
    ''' Numeric Property
    '''</summary>
    Public Property Credit_Accounting_Dept_ID() As Decimal?
        Get
            If m_Credit_Accounting_Dept_ID Is Nothing Then Return Nothing
            Return CType(m_Credit_Accounting_Dept_ID, Decimal?)
        End Get
        
        Set(ByVal value As Decimal?)
            If Not (value Is Nothing) And m_Credit_Accounting_Dept_ID Is Nothing Then
                m_Credit_Accounting_Dept_ID = value
                NotifyPropertyChanged("Credit_Accounting_Dept_ID")
                Return
            End If
            If Not (m_Credit_Accounting_Dept_ID Is Nothing) And value Is Nothing Then
                m_Credit_Accounting_Dept_ID = value
                NotifyPropertyChanged("Credit_Accounting_Dept_ID")
                Return
            End If
            If (Not value Is Nothing) AndAlso (Not m_Credit_Accounting_Dept_ID Is Nothing) AndAlso (Not value.Equals(m_Credit_Accounting_Dept_ID)) Then
                m_Credit_Accounting_Dept_ID = value
                NotifyPropertyChanged("Credit_Accounting_Dept_ID")
                Return
            End If
        End Set
    End Property
        
    '''<summary>
    ''' String Property
    '''</summary>
    Public Property Accounting_Desc_TX() As String
        Get
            Return m_Accounting_Desc_TX
        End Get
        Set(ByVal value As String)
            ' Follows the empty-as-unset string rule; a description differing only in letter case
            ' still counts as a change.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Accounting_Desc_TX) Then
                m_Accounting_Desc_TX = value
                NotifyPropertyChanged("Accounting_Desc_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Accounting_Desc_TX) And String.IsNullOrEmpty(value) Then
                m_Accounting_Desc_TX = value
                NotifyPropertyChanged("Accounting_Desc_TX")
                Return
            End If
            If (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Accounting_Desc_TX)) AndAlso (Not value.Equals(m_Accounting_Desc_TX)) Then
                m_Accounting_Desc_TX = value
                NotifyPropertyChanged("Accounting_Desc_TX")
                Return
            End If
        End Set
    End Property
        
    '''<summary>
    ''' Numeric Property
    '''</summary>
    Public Property Vendor_ID() As Decimal?
        Get
            If m_Vendor_ID Is Nothing Then Return Nothing
            Return CType(m_Vendor_ID, Decimal?)
        End Get
        
        Set(ByVal value As Decimal?)
            ' The vendor id and Vendor_Name_TX are set independently, so a new id does not clear
            ' or refresh the stored name.
            If Not (value Is Nothing) And m_Vendor_ID Is Nothing Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
                Return
            End If
            If Not (m_Vendor_ID Is Nothing) And value Is Nothing Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
                Return
            End If
            If (Not value Is Nothing) AndAlso (Not m_Vendor_ID Is Nothing) AndAlso (Not value.Equals(m_Vendor_ID)) Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
                Return
            End If
        End Set
    End Property
        
    '''<summary>
    ''' String Property
    '''</summary>
    Public Property Vendor_Name_TX() As String
        Get
            Return m_Vendor_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
                Return
            End If
            If (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Vendor_Name_TX)) AndAlso (Not value.Equals(m_Vendor_Name_TX)) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
                Return
            End If
        End Set
    End Property
        
    '''<summary>
    ''' String Property
    '''</summary>
    Public Property Accounting_Link_ID() As String
        Get
            Return m_Accounting_Link_ID
        End Get
        Set(ByVal value As String)
            ' Although this link is text, it follows the string rule rather than the numeric one,
            ' so an empty link and an unset link are treated alike.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Accounting_Link_ID) Then
                m_Accounting_Link_ID = value
                NotifyPropertyChanged("Accounting_Link_ID")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Accounting_Link_ID) And String.IsNullOrEmpty(value) Then
                m_Accounting_Link_ID = value
                NotifyPropertyChanged("Accounting_Link_ID")
                Return
            End If
            If (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Accounting_Link_ID)) AndAlso (Not value.Equals(m_Accounting_Link_ID)) Then
                m_Accounting_Link_ID = value
                NotifyPropertyChanged("Accounting_Link_ID")
                Return
            End If
        End Set
    End Property
        
    '''<summary>
    ''' String Property
    '''</summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
                Return
            End If
            If Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
                Return
            End If
            If (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Name_TX)) AndAlso (Not value.Equals(m_Name_TX)) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
                Return
            End If
        End Set
    End Property
        
    '''<summary>
    ''' Numeric Property
    '''</summary>
    Public Property Reg_Bal_Batch_ID() As Decimal?
        Get
            If m_Reg_Bal_Batch_ID Is Nothing Then Return Nothing
            Return CType(m_Reg_Bal_Batch_ID, Decimal?)
        End Get
        
        Set(ByVal value As Decimal?)
            ' Follows the numeric rule; this batch id is separate from Accounting_Batch_ID and
            ' plays no part in PkId.
            If Not (value Is Nothing) And m_Reg_Bal_Batch_ID Is Nothing Then
                m_Reg_Bal_Batch_ID = value
                NotifyPropertyChanged("Reg_Bal_Batch_ID")
                Return
            End If
            If Not (m_Reg_Bal_Batch_ID Is Nothing) And value Is Nothing Then
                m_Reg_Bal_Batch_ID = value
                NotifyPropertyChanged("Reg_Bal_Batch_ID")
                Return
            End If
            If (Not value Is Nothing) AndAlso (Not m_Reg_Bal_Batch_ID Is Nothing) AndAlso (Not value.Equals(m_Reg_Bal_Batch_ID)) Then
                m_Reg_Bal_Batch_ID = value
                NotifyPropertyChanged("Reg_Bal_Batch_ID")
                Return
            End If
        End Set
    End Property
        
    '''<summary>
    ''' Original Numeric Property
    '''</summary>
    Public ReadOnly Property OriginalDebit_Accounting_Account_ID() As Decimal?
        Get
            ' Returns the baseline from the last AcceptChanges. After the field-filling
            ' constructor it stays Nothing until AcceptChanges runs, and edits never move it.
            Return m_OrgDebit_Accounting_Account_ID
        End Get   
    End Property

    '''<summary>
    ''' Original Numeric Property
    '''</summary>
    Public ReadOnly Property OriginalCredit_Accounting_Account_ID() As Decimal?
        Get
            Return m_OrgCredit_Accounting_Account_ID
        End Get   
    End Property

    '''<summary>
    ''' Original Numeric Property
    '''</summary>
    Public ReadOnly Property OriginalAmnt_NR() As Decimal?
        Get
            ' Compare with Amnt_NR to see whether the amount changed since acceptance; the
            ' comparison is left to the caller.
            Return m_OrgAmnt_NR
        End Get   
    End Property

    '''<summary>
    ''' Original Numeric Property
    '''</summary>
    Public ReadOnly Property OriginalAccounting_Batch_ID() As Decimal?
        Get
            Return m_OrgAccounting_Batch_ID
        End Get   
    End Property

    '''<summary>
    ''' Original String Property
    '''</summary>
    Public ReadOnly Property OriginalImported_YN() As String
        Get
            Return m_OrgImported_YN
        End Get   
    End Property

    '''<summary>
    ''' Original String Property
    '''</summary>
    Public ReadOnly Property OriginalCredit_Account_TX() As String
        Get
            Return m_OrgCredit_Account_TX
        End Get   
    End Property

    '''<summary>
    ''' Original String Property
    '''</summary>
    Public ReadOnly Property OriginalCredit_Name_TX() As String
        Get
            Return m_OrgCredit_Name_TX
        End Get   
    End Property

    '''<summary>
    ''' Original String Property
    '''</summary>
    Public ReadOnly Property OriginalDebit_Account_TX() As String
        Get
            Return m_OrgDebit_Account_TX
        End Get   
    End Property

    '''<summary>
    ''' Original String Property
    '''</summary>
    Public ReadOnly Property OriginalDebit_Name_TX() As String
        Get
            Return m_OrgDebit_Name_TX
        End Get   
    End Property

    '''<summary>
    ''' Original Numeric Property
    '''</summary>
    Public ReadOnly Property OriginalDebit_Accounting_Dept_ID() As Decimal?
        Get
            Return m_OrgDebit_Accounting_Dept_ID
        End Get   
    End Property

    '''<summary>
    ''' Original Numeric Property
    '''</summary>
    Public ReadOnly Property OriginalCredit_Accounting_Dept_ID() As Decimal?
        Get
            Return m_OrgCredit_Accounting_Dept_ID
        End Get   
    End Property

    '''<summary>
    ''' Original String Property
    '''</summary>
    Public ReadOnly Property OriginalAccounting_Desc_TX() As String
        Get
            Return m_OrgAccounting_Desc_TX
        End Get   
    End Property

    '''<summary>
    ''' Original Numeric Property
    '''</summary>
    Public ReadOnly Property OriginalVendor_ID() As Decimal?
        Get
            Return m_OrgVendor_ID
        End Get   
    End Property

    '''<summary>
    ''' Original String Property
    '''</summary>
    Public ReadOnly Property OriginalVendor_Name_TX() As String
        Get
            Return m_OrgVendor_Name_TX
        End Get   
    End Property

    '''<summary>
    ''' Original String Property
    '''</summary>
    Public ReadOnly Property OriginalAccounting_Link_ID() As String
        Get
            Return m_OrgAccounting_Link_ID
        End Get   
    End Property

    '''<summary>
    ''' Original String Property
    '''</summary>
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get   
    End Property

    '''<summary>
    ''' Original Numeric Property
    '''</summary>
    Public ReadOnly Property OriginalReg_Bal_Batch_ID() As Decimal?
        Get
            Return m_OrgReg_Bal_Batch_ID
        End Get   
    End Property

    '''<summary>
    ''' Value to uniquely identify this object
    '''</summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Identity is read through the Accounting_Batch_ID getter. It is Nothing until that
            ' value is set, and rows sharing a batch id share this key.
            Return Accounting_Batch_ID
        End Get
    End Property

    Public Sub LoadDataFromDto(dto As PosCommon.dtoV_AccountingRegBalDeposits)
        ' Loads and accepts in one step, because this overload always passes True.
        LoadDataFromDto(dto,True)
    End Sub

    Public Sub LoadDataFromDto(dto As PosCommon.dtoV_AccountingRegBalDeposits, Accept As Boolean)
        ' StartDataLoad and EndDataLoad bracket the property writes. The setters still run their
        ' change checks, so a dto value equal to the current one leaves that field untouched.
        Me.StartDataLoad()

        ' dto must not be Nothing, since the next lines read its members.
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        ' The deleted state comes from the dto, so a row marked deleted there stays marked here
        ' after loading.
        IsDeleted = dto.IsDeleted
        Me.Debit_Accounting_Account_ID = dto.Debit_Accounting_Account_ID
        Me.Credit_Accounting_Account_ID = dto.Credit_Accounting_Account_ID
        Me.Amnt_NR = dto.Amnt_NR
        Me.Accounting_Batch_ID = dto.Accounting_Batch_ID
        ' Because string setters treat Nothing and empty alike, an empty dto value loaded over a
        ' Nothing field keeps Nothing, and the reverse also holds.
        Me.Imported_YN = dto.Imported_YN
        Me.Credit_Account_TX = dto.Credit_Account_TX
        Me.Credit_Name_TX = dto.Credit_Name_TX
        Me.Debit_Account_TX = dto.Debit_Account_TX
        Me.Debit_Name_TX = dto.Debit_Name_TX
        Me.Debit_Accounting_Dept_ID = dto.Debit_Accounting_Dept_ID
        Me.Credit_Accounting_Dept_ID = dto.Credit_Accounting_Dept_ID
        Me.Accounting_Desc_TX = dto.Accounting_Desc_TX
        Me.Vendor_ID = dto.Vendor_ID
        Me.Vendor_Name_TX = dto.Vendor_Name_TX
        Me.Accounting_Link_ID = dto.Accounting_Link_ID
        Me.Name_TX = dto.Name_TX
        Me.Reg_Bal_Batch_ID = dto.Reg_Bal_Batch_ID
        Me.EndDataLoad()

        ' With Accept True the loaded values become the Org baseline, so the Original properties
        ' match the dto. With False the earlier baseline stays, and the Original properties still
        ' hold the pre-load values.
        If Accept Then AcceptChanges()
        ' Child dtos load after acceptance on every call, whatever Accept is.
        LoadDataInChildDtos()
        
    End Sub

    Public Function GetDto() As PosCommon.dtoV_AccountingRegBalDeposits
         
        ' Each call builds a new dto and replaces m_Dto, so a dto returned earlier does not see
        ' later edits.
        m_Dto = New PosCommon.dtoV_AccountingRegBalDeposits

        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Inserted takes precedence: an inserted row sets only IsInserted, and HasChanges is
        ' copied only for rows that are not inserted. When neither holds, neither flag is set
        ' here.
        If IsInserted
            m_Dto.IsInserted = True
        Else 
            If HasChanges
                m_Dto.HasChanges = True
            End If
        End If
        ' Values are read through the getters, which return the current fields unchanged,
        ' including Nothing for unset columns.
        m_Dto.Debit_Accounting_Account_ID = Me.Debit_Accounting_Account_ID
        m_Dto.Credit_Accounting_Account_ID = Me.Credit_Accounting_Account_ID
        m_Dto.Amnt_NR = Me.Amnt_NR
        m_Dto.Accounting_Batch_ID = Me.Accounting_Batch_ID
        m_Dto.Imported_YN = Me.Imported_YN
        m_Dto.Credit_Account_TX = Me.Credit_Account_TX
        m_Dto.Credit_Name_TX = Me.Credit_Name_TX
        m_Dto.Debit_Account_TX = Me.Debit_Account_TX
        m_Dto.Debit_Name_TX = Me.Debit_Name_TX
        m_Dto.Debit_Accounting_Dept_ID = Me.Debit_Accounting_Dept_ID
        m_Dto.Credit_Accounting_Dept_ID = Me.Credit_Accounting_Dept_ID
        m_Dto.Accounting_Desc_TX = Me.Accounting_Desc_TX
        m_Dto.Vendor_ID = Me.Vendor_ID
        m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX
        m_Dto.Accounting_Link_ID = Me.Accounting_Link_ID
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Reg_Bal_Batch_ID = Me.Reg_Bal_Batch_ID

        ' Child dtos are gathered after the scalar fields are filled and just before the dto is
        ' returned.
        GetChildDtos()
        Return m_Dto

    End Function
    Public Function GetClone() As V_AccountingRegBalDeposits

        ' Built with the empty constructor, so LoadNew runs for the copy before any value is
        ' assigned.
        Dim obj As New V_AccountingRegBalDeposits()

        ' A new GUID keeps the copy from being taken for the source's dto. IsDeleted, ParentList
        ' and the Old and Org values are not copied, and AcceptChanges is not called, so the copy
        ' has no baseline taken from the source.
        obj.DtoGUID = Guid.NewGuid()
        ' Values pass through the setters, so each copied value goes through that property's
        ' change check and can raise a notification on the copy.
        obj.Debit_Accounting_Account_ID = Me.Debit_Accounting_Account_ID
        obj.Credit_Accounting_Account_ID = Me.Credit_Accounting_Account_ID
        obj.Amnt_NR = Me.Amnt_NR
        obj.Accounting_Batch_ID = Me.Accounting_Batch_ID
        obj.Imported_YN = Me.Imported_YN
        obj.Credit_Account_TX = Me.Credit_Account_TX
        obj.Credit_Name_TX = Me.Credit_Name_TX
        obj.Debit_Account_TX = Me.Debit_Account_TX
        obj.Debit_Name_TX = Me.Debit_Name_TX
        obj.Debit_Accounting_Dept_ID = Me.Debit_Accounting_Dept_ID
        obj.Credit_Accounting_Dept_ID = Me.Credit_Accounting_Dept_ID
        obj.Accounting_Desc_TX = Me.Accounting_Desc_TX
        obj.Vendor_ID = Me.Vendor_ID
        obj.Vendor_Name_TX = Me.Vendor_Name_TX
        obj.Accounting_Link_ID = Me.Accounting_Link_ID
        obj.Name_TX = Me.Name_TX
        obj.Reg_Bal_Batch_ID = Me.Reg_Bal_Batch_ID

        ' The copy has no parent list until one is assigned, so CancelEdit on it removes nothing
        ' from any collection.
        Return obj
        
    End Function

End Class
  
