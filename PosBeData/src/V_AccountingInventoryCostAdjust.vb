' Holds one posting row, with debit and credit account and department IDs and their text, an
' amount, a batch ID, an import flag and a description, as an editable object that moves data to
' and from a PosCommon dto. Each value lives in three fields: the current one behind a property,
' an Old copy taken by BeginEdit and put back by CancelEdit, and an Org copy taken by
' AcceptChanges and exposed through the Original properties. LoadDataFromDto fills the current
' values through the property setters, which raise a change notice only when a value really
' changes, and then optionally accepts them as the baseline. GetDto and GetClone read the current
' values back out, into a fresh dto or a fresh object.
Option Strict Off
Imports GalriVik


Public Class V_AccountingInventoryCostAdjust
  Inherits BaseBizDataObject


  ''' <summary>
  ''' Parameterless form, also used by GetClone; it runs LoadNew after the base constructor, so
  ''' whatever LoadNew sets up is in place before any property of a new or cloned object is written.
  ''' </summary>
  Sub New()
    MyBase.New()

    LoadNew()

  End Sub

  ''' <summary>
  ''' Builds an object straight from values. Unlike the parameterless form it does not call LoadNew,
  ''' and it writes the fields directly rather than through the setters, so no change notices are
  ''' raised and a Nothing or empty string is stored exactly as passed. The Old and Org copies stay
  ''' Nothing until BeginEdit or AcceptChanges is called.
  ''' </summary>
  Public Sub New(ByVal nDebit_Accounting_Account_ID As System.Nullable(Of System.Decimal), ByVal nCredit_Accounting_Account_ID As System.Nullable(Of System.Decimal), ByVal nAmnt_NR As System.Nullable(Of System.Decimal), ByVal nAccounting_Batch_ID As System.Nullable(Of System.Decimal), ByVal nImported_YN As System.String, ByVal nCredit_Account_TX As System.String, ByVal nCredit_Name_TX As System.String, ByVal nDebit_Account_TX As System.String, ByVal nDebit_Name_TX As System.String, ByVal nDebit_Accounting_Dept_ID As System.Nullable(Of System.Decimal), ByVal nCredit_Accounting_Dept_ID As System.Nullable(Of System.Decimal), ByVal nDebit_Dept_TX As System.String, ByVal nCredit_Dept_TX As System.String, ByVal nAccounting_Desc_TX As System.String)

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
    m_Debit_Dept_TX = nDebit_Dept_TX
    m_Credit_Dept_TX = nCredit_Dept_TX
    m_Accounting_Desc_TX = nAccounting_Desc_TX

  End Sub

  ''' <summary>
  ''' Set from outside through ParentList; CancelEdit uses it to take a new object out of its list.
  ''' Both constructors and GetClone leave it Nothing.
  ''' </summary>
  Friend m_ParentList As V_AccountingInventoryCostAdjustCollection
  Public Property ParentList As V_AccountingInventoryCostAdjustCollection
    Get
      Return m_ParentList
    End Get
    Set(value As V_AccountingInventoryCostAdjustCollection)
      m_ParentList = value
    End Set
  End Property

  ''' <summary>
  ''' Fixes the current values as the baseline: each field is copied to its Org twin before the base
  ''' class runs, and the Original properties return these copies until the next call. Example: load
  ''' Amnt_NR 10 with Accept True, set it to 12, and OriginalAmnt_NR still reads 10 while Amnt_NR
  ''' reads 12.
  ''' </summary>
  Public Overrides Sub AcceptChanges()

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
    m_OrgDebit_Dept_TX = m_Debit_Dept_TX
    m_OrgCredit_Dept_TX = m_Credit_Dept_TX
    m_OrgAccounting_Desc_TX = m_Accounting_Desc_TX

    MyBase.AcceptChanges()
  End Sub

  ''' <summary>
  ''' Takes the Old snapshot only on the first call of an edit; a second BeginEdit while m_Editing
  ''' is True keeps the earlier snapshot, so CancelEdit rolls back to the state before the outermost
  ''' edit began. Example: Amnt_NR 5, BeginEdit, set 7, BeginEdit again, set 9, then CancelEdit
  ''' gives 5, not 7.
  ''' </summary>
  Public Overrides Sub BeginEdit()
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
      m_OldDebit_Dept_TX = m_Debit_Dept_TX
      m_OldCredit_Dept_TX = m_Credit_Dept_TX
      m_OldAccounting_Desc_TX = m_Accounting_Desc_TX

    End If
    m_Editing = True

  End Sub
  ''' <summary>
  ''' Puts the Old snapshot back only when an edit is open, writing the fields directly, so no
  ''' change notices are raised for the rollback even though the visible values change.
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
      m_Debit_Dept_TX = m_OldDebit_Dept_TX
      m_Credit_Dept_TX = m_OldCredit_Dept_TX
      m_Accounting_Desc_TX = m_OldAccounting_Desc_TX

    End If
    ' This removal runs whether or not an edit was open: an object flagged m_NewObject that sits
    ' in a parent list is taken out of it on any CancelEdit. And evaluates both sides, but Remove
    ' is only called when both are True.
    If m_NewObject And m_ParentList IsNot Nothing Then m_ParentList.Remove(Me)
    m_Editing = False

  End Sub

  ''' <summary>
  ''' Identity carried to and from the dto; LoadDataFromDto takes it from the dto, and GetClone
  ''' gives the copy a new Guid so the clone and its source do not share one.
  ''' </summary>
  Private m_DtoGUID As System.Guid
  Public Property DtoGUID As System.Guid
    Get
      Return m_DtoGUID
    End Get
    Set(value As System.Guid)
      m_DtoGUID = value
    End Set
  End Property

  Public Property Debit_Accounting_Account_ID As System.Nullable(Of System.Decimal)
    Get
      ' Returns Nothing when empty, otherwise a new Nullable holding the same Decimal, so callers
      ' see the stored value unchanged.
      If m_Debit_Accounting_Account_ID Is Nothing Then
        Return Nothing
      Else
        Return New System.Nullable(Of System.Decimal)(CType(m_Debit_Accounting_Account_ID.Value, System.Decimal))
      End If
    End Get
    Set(value As System.Nullable(Of System.Decimal))
      ' The three branches raise a notice only on a real change. Not binds looser than the
      ' comparisons, so Not m_X Is Nothing = False reads as Not ((m_X Is Nothing) = False), which
      ' is True when the field is empty. Branch one covers empty to value, branch two value to
      ' empty, branch three value to a different value; the same value, or Nothing over Nothing,
      ' matches no branch.
      If value IsNot Nothing And Not m_Debit_Accounting_Account_ID Is Nothing = False Then
        m_Debit_Accounting_Account_ID = value
        NotifyPropertyChanged("Debit_Accounting_Account_ID")
      ElseIf Not m_Debit_Accounting_Account_ID Is Nothing = True And value Is Nothing Then
        m_Debit_Accounting_Account_ID = value
        NotifyPropertyChanged("Debit_Accounting_Account_ID")
      ElseIf value IsNot Nothing AndAlso Not m_Debit_Accounting_Account_ID Is Nothing = True AndAlso value.Equals(m_Debit_Accounting_Account_ID) = False Then
        m_Debit_Accounting_Account_ID = value
        NotifyPropertyChanged("Debit_Accounting_Account_ID")
      End If
    End Set
  End Property
  Private m_Debit_Accounting_Account_ID As System.Nullable(Of System.Decimal)

  Public Property Credit_Accounting_Account_ID As System.Nullable(Of System.Decimal)
    Get
      If m_Credit_Accounting_Account_ID Is Nothing Then
        Return Nothing
      Else
        Return New System.Nullable(Of System.Decimal)(CType(m_Credit_Accounting_Account_ID.Value, System.Decimal))
      End If
    End Get
    Set(value As System.Nullable(Of System.Decimal))
      ' Same change test as Debit_Accounting_Account_ID: with the field Nothing, setting 300 takes
      ' the first branch, stores 300 and notifies; setting 300 again falls through all three
      ' branches.
      If value IsNot Nothing And Not m_Credit_Accounting_Account_ID Is Nothing = False Then
        m_Credit_Accounting_Account_ID = value
        NotifyPropertyChanged("Credit_Accounting_Account_ID")
      ElseIf Not m_Credit_Accounting_Account_ID Is Nothing = True And value Is Nothing Then
        m_Credit_Accounting_Account_ID = value
        NotifyPropertyChanged("Credit_Accounting_Account_ID")
      ElseIf value IsNot Nothing AndAlso Not m_Credit_Accounting_Account_ID Is Nothing = True AndAlso value.Equals(m_Credit_Accounting_Account_ID) = False Then
        m_Credit_Accounting_Account_ID = value
        NotifyPropertyChanged("Credit_Accounting_Account_ID")
      End If
    End Set
  End Property
  Private m_Credit_Accounting_Account_ID As System.Nullable(Of System.Decimal)

  Public Property Amnt_NR As System.Nullable(Of System.Decimal)
    Get
      If m_Amnt_NR Is Nothing Then
        Return Nothing
      Else
        Return New System.Nullable(Of System.Decimal)(CType(m_Amnt_NR.Value, System.Decimal))
      End If
    End Get
    Set(value As System.Nullable(Of System.Decimal))
      ' No range check is made, so zero or negative amounts are stored as given. Setting Nothing
      ' over 25 takes the second branch, empties the field and notifies, while Nothing over
      ' Nothing matches no branch.
      If value IsNot Nothing And Not m_Amnt_NR Is Nothing = False Then
        m_Amnt_NR = value
        NotifyPropertyChanged("Amnt_NR")
      ElseIf Not m_Amnt_NR Is Nothing = True And value Is Nothing Then
        m_Amnt_NR = value
        NotifyPropertyChanged("Amnt_NR")
      ElseIf value IsNot Nothing AndAlso Not m_Amnt_NR Is Nothing = True AndAlso value.Equals(m_Amnt_NR) = False Then
        m_Amnt_NR = value
        NotifyPropertyChanged("Amnt_NR")
      End If
    End Set
  End Property
  Private m_Amnt_NR As System.Nullable(Of System.Decimal)

  Public Property Accounting_Batch_ID As System.Nullable(Of System.Decimal)
    Get
      If m_Accounting_Batch_ID Is Nothing Then
        Return Nothing
      Else
        Return New System.Nullable(Of System.Decimal)(CType(m_Accounting_Batch_ID.Value, System.Decimal))
      End If
    End Get
    Set(value As System.Nullable(Of System.Decimal))
      ' Same three-branch test; changing the batch from 4 to 5 takes the third branch because both
      ' sides hold values and Equals is False.
      If value IsNot Nothing And Not m_Accounting_Batch_ID Is Nothing = False Then
        m_Accounting_Batch_ID = value
        NotifyPropertyChanged("Accounting_Batch_ID")
      ElseIf Not m_Accounting_Batch_ID Is Nothing = True And value Is Nothing Then
        m_Accounting_Batch_ID = value
        NotifyPropertyChanged("Accounting_Batch_ID")
      ElseIf value IsNot Nothing AndAlso Not m_Accounting_Batch_ID Is Nothing = True AndAlso value.Equals(m_Accounting_Batch_ID) = False Then
        m_Accounting_Batch_ID = value
        NotifyPropertyChanged("Accounting_Batch_ID")
      End If
    End Set
  End Property
  Private m_Accounting_Batch_ID As System.Nullable(Of System.Decimal)

  Public Property Imported_YN As System.String
    Get
      Return m_Imported_YN
    End Get
    Set(value As System.String)
      ' String setters treat Nothing and "" as one empty state: "" over Nothing, or Nothing over
      ' "", matches no branch, so the field keeps whichever empty form it had and nothing is
      ' raised. And does not short-circuit, but IsNullOrEmpty accepts Nothing, so both sides are
      ' safe to evaluate.
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Imported_YN) Then
        m_Imported_YN = value
        NotifyPropertyChanged("Imported_YN")
      ElseIf Not String.IsNullOrEmpty(m_Imported_YN) And String.IsNullOrEmpty(value) Then
        m_Imported_YN = value
        NotifyPropertyChanged("Imported_YN")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Imported_YN) AndAlso value.Equals(m_Imported_YN) = False Then
        m_Imported_YN = value
        NotifyPropertyChanged("Imported_YN")
      End If
    End Set
  End Property
  Private m_Imported_YN As System.String

  Public Property Credit_Account_TX As System.String
    Get
      Return m_Credit_Account_TX
    End Get
    Set(value As System.String)
      ' Same empty and change rules as Imported_YN; no trimming is done, so "100 " and "100" are
      ' different values and switching between them notifies.
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Credit_Account_TX) Then
        m_Credit_Account_TX = value
        NotifyPropertyChanged("Credit_Account_TX")
      ElseIf Not String.IsNullOrEmpty(m_Credit_Account_TX) And String.IsNullOrEmpty(value) Then
        m_Credit_Account_TX = value
        NotifyPropertyChanged("Credit_Account_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Credit_Account_TX) AndAlso value.Equals(m_Credit_Account_TX) = False Then
        m_Credit_Account_TX = value
        NotifyPropertyChanged("Credit_Account_TX")
      End If
    End Set
  End Property
  Private m_Credit_Account_TX As System.String

  Public Property Credit_Name_TX As System.String
    Get
      Return m_Credit_Name_TX
    End Get
    Set(value As System.String)
      ' Example: stored "Cash", setting "Cash" does nothing; setting "" takes the second branch,
      ' stores "" and notifies; setting Nothing after that does nothing, so the field keeps "".
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Credit_Name_TX) Then
        m_Credit_Name_TX = value
        NotifyPropertyChanged("Credit_Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Credit_Name_TX) And String.IsNullOrEmpty(value) Then
        m_Credit_Name_TX = value
        NotifyPropertyChanged("Credit_Name_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Credit_Name_TX) AndAlso value.Equals(m_Credit_Name_TX) = False Then
        m_Credit_Name_TX = value
        NotifyPropertyChanged("Credit_Name_TX")
      End If
    End Set
  End Property
  Private m_Credit_Name_TX As System.String

  Public Property Debit_Account_TX As System.String
    Get
      Return m_Debit_Account_TX
    End Get
    Set(value As System.String)
      ' Same string rules; a whitespace-only value such as " " is not empty to IsNullOrEmpty, so
      ' it is stored like any other text.
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Debit_Account_TX) Then
        m_Debit_Account_TX = value
        NotifyPropertyChanged("Debit_Account_TX")
      ElseIf Not String.IsNullOrEmpty(m_Debit_Account_TX) And String.IsNullOrEmpty(value) Then
        m_Debit_Account_TX = value
        NotifyPropertyChanged("Debit_Account_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Debit_Account_TX) AndAlso value.Equals(m_Debit_Account_TX) = False Then
        m_Debit_Account_TX = value
        NotifyPropertyChanged("Debit_Account_TX")
      End If
    End Set
  End Property
  Private m_Debit_Account_TX As System.String

  Public Property Debit_Name_TX As System.String
    Get
      Return m_Debit_Name_TX
    End Get
    Set(value As System.String)
      ' Same string rules as the other text properties, notifying under this property's own name.
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Debit_Name_TX) Then
        m_Debit_Name_TX = value
        NotifyPropertyChanged("Debit_Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Debit_Name_TX) And String.IsNullOrEmpty(value) Then
        m_Debit_Name_TX = value
        NotifyPropertyChanged("Debit_Name_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Debit_Name_TX) AndAlso value.Equals(m_Debit_Name_TX) = False Then
        m_Debit_Name_TX = value
        NotifyPropertyChanged("Debit_Name_TX")
      End If
    End Set
  End Property
  Private m_Debit_Name_TX As System.String

  Public Property Debit_Accounting_Dept_ID As System.Nullable(Of System.Decimal)
    Get
      If m_Debit_Accounting_Dept_ID Is Nothing Then
        Return Nothing
      Else
        Return New System.Nullable(Of System.Decimal)(CType(m_Debit_Accounting_Dept_ID.Value, System.Decimal))
      End If
    End Get
    Set(value As System.Nullable(Of System.Decimal))
      ' Same nullable test as the account IDs; the debit and credit departments are checked
      ' separately, so setting one never notifies for the other.
      If value IsNot Nothing And Not m_Debit_Accounting_Dept_ID Is Nothing = False Then
        m_Debit_Accounting_Dept_ID = value
        NotifyPropertyChanged("Debit_Accounting_Dept_ID")
      ElseIf Not m_Debit_Accounting_Dept_ID Is Nothing = True And value Is Nothing Then
        m_Debit_Accounting_Dept_ID = value
        NotifyPropertyChanged("Debit_Accounting_Dept_ID")
      ElseIf value IsNot Nothing AndAlso Not m_Debit_Accounting_Dept_ID Is Nothing = True AndAlso value.Equals(m_Debit_Accounting_Dept_ID) = False Then
        m_Debit_Accounting_Dept_ID = value
        NotifyPropertyChanged("Debit_Accounting_Dept_ID")
      End If
    End Set
  End Property
  Private m_Debit_Accounting_Dept_ID As System.Nullable(Of System.Decimal)

  Public Property Credit_Accounting_Dept_ID As System.Nullable(Of System.Decimal)
    Get
      If m_Credit_Accounting_Dept_ID Is Nothing Then
        Return Nothing
      Else
        Return New System.Nullable(Of System.Decimal)(CType(m_Credit_Accounting_Dept_ID.Value, System.Decimal))
      End If
    End Get
    Set(value As System.Nullable(Of System.Decimal))
      ' Same nullable test; a change from 2 to Nothing takes the second branch and stores Nothing.
      If value IsNot Nothing And Not m_Credit_Accounting_Dept_ID Is Nothing = False Then
        m_Credit_Accounting_Dept_ID = value
        NotifyPropertyChanged("Credit_Accounting_Dept_ID")
      ElseIf Not m_Credit_Accounting_Dept_ID Is Nothing = True And value Is Nothing Then
        m_Credit_Accounting_Dept_ID = value
        NotifyPropertyChanged("Credit_Accounting_Dept_ID")
      ElseIf value IsNot Nothing AndAlso Not m_Credit_Accounting_Dept_ID Is Nothing = True AndAlso value.Equals(m_Credit_Accounting_Dept_ID) = False Then
        m_Credit_Accounting_Dept_ID = value
        NotifyPropertyChanged("Credit_Accounting_Dept_ID")
      End If
    End Set
  End Property
  Private m_Credit_Accounting_Dept_ID As System.Nullable(Of System.Decimal)

  Public Property Debit_Dept_TX As System.String
    Get
      Return m_Debit_Dept_TX
    End Get
    Set(value As System.String)
      ' Same string rules; only a real change from or to empty text, or between two different
      ' texts, is stored.
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Debit_Dept_TX) Then
        m_Debit_Dept_TX = value
        NotifyPropertyChanged("Debit_Dept_TX")
      ElseIf Not String.IsNullOrEmpty(m_Debit_Dept_TX) And String.IsNullOrEmpty(value) Then
        m_Debit_Dept_TX = value
        NotifyPropertyChanged("Debit_Dept_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Debit_Dept_TX) AndAlso value.Equals(m_Debit_Dept_TX) = False Then
        m_Debit_Dept_TX = value
        NotifyPropertyChanged("Debit_Dept_TX")
      End If
    End Set
  End Property
  Private m_Debit_Dept_TX As System.String

  Public Property Credit_Dept_TX As System.String
    Get
      Return m_Credit_Dept_TX
    End Get
    Set(value As System.String)
      ' Same string rules as Debit_Dept_TX, notifying under this property's own name.
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Credit_Dept_TX) Then
        m_Credit_Dept_TX = value
        NotifyPropertyChanged("Credit_Dept_TX")
      ElseIf Not String.IsNullOrEmpty(m_Credit_Dept_TX) And String.IsNullOrEmpty(value) Then
        m_Credit_Dept_TX = value
        NotifyPropertyChanged("Credit_Dept_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Credit_Dept_TX) AndAlso value.Equals(m_Credit_Dept_TX) = False Then
        m_Credit_Dept_TX = value
        NotifyPropertyChanged("Credit_Dept_TX")
      End If
    End Set
  End Property
  Private m_Credit_Dept_TX As System.String

  Public Property Accounting_Desc_TX As System.String
    Get
      Return m_Accounting_Desc_TX
    End Get
    Set(value As System.String)
      ' Same string rules; the description is stored as given, with no length limit or trimming in
      ' this class.
      If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Accounting_Desc_TX) Then
        m_Accounting_Desc_TX = value
        NotifyPropertyChanged("Accounting_Desc_TX")
      ElseIf Not String.IsNullOrEmpty(m_Accounting_Desc_TX) And String.IsNullOrEmpty(value) Then
        m_Accounting_Desc_TX = value
        NotifyPropertyChanged("Accounting_Desc_TX")
      ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Accounting_Desc_TX) AndAlso value.Equals(m_Accounting_Desc_TX) = False Then
        m_Accounting_Desc_TX = value
        NotifyPropertyChanged("Accounting_Desc_TX")
      End If
    End Set
  End Property
  Private m_Accounting_Desc_TX As System.String


  ''' <summary>
  ''' Snapshot taken by BeginEdit and written back by CancelEdit; nothing else in this class reads
  ''' these fields, and AcceptChanges leaves them as they are.
  ''' </summary>
  Private m_OldDebit_Accounting_Account_ID As System.Nullable(Of System.Decimal)
  Private m_OldCredit_Accounting_Account_ID As System.Nullable(Of System.Decimal)
  Private m_OldAmnt_NR As System.Nullable(Of System.Decimal)
  Private m_OldAccounting_Batch_ID As System.Nullable(Of System.Decimal)
  Private m_OldImported_YN As System.String
  Private m_OldCredit_Account_TX As System.String
  Private m_OldCredit_Name_TX As System.String
  Private m_OldDebit_Account_TX As System.String
  Private m_OldDebit_Name_TX As System.String
  Private m_OldDebit_Accounting_Dept_ID As System.Nullable(Of System.Decimal)
  Private m_OldCredit_Accounting_Dept_ID As System.Nullable(Of System.Decimal)
  Private m_OldDebit_Dept_TX As System.String
  Private m_OldCredit_Dept_TX As System.String
  Private m_OldAccounting_Desc_TX As System.String

  ''' <summary>
  ''' Baseline set by AcceptChanges and read only through the Original properties below; nothing
  ''' else in this class writes these fields, so they stay Nothing until the first AcceptChanges.
  ''' </summary>
  Private m_OrgDebit_Accounting_Account_ID As System.Nullable(Of System.Decimal)
  Private m_OrgCredit_Accounting_Account_ID As System.Nullable(Of System.Decimal)
  Private m_OrgAmnt_NR As System.Nullable(Of System.Decimal)
  Private m_OrgAccounting_Batch_ID As System.Nullable(Of System.Decimal)
  Private m_OrgImported_YN As System.String
  Private m_OrgCredit_Account_TX As System.String
  Private m_OrgCredit_Name_TX As System.String
  Private m_OrgDebit_Account_TX As System.String
  Private m_OrgDebit_Name_TX As System.String
  Private m_OrgDebit_Accounting_Dept_ID As System.Nullable(Of System.Decimal)
  Private m_OrgCredit_Accounting_Dept_ID As System.Nullable(Of System.Decimal)
  Private m_OrgDebit_Dept_TX As System.String
  Private m_OrgCredit_Dept_TX As System.String
  Private m_OrgAccounting_Desc_TX As System.String

  ''' <summary>
  ''' The Original properties return the Org baseline, so a caller can compare, say, OriginalAmnt_NR
  ''' with Amnt_NR to see what changed since the last AcceptChanges.
  ''' </summary>
  Public ReadOnly Property OriginalDebit_Accounting_Account_ID As System.Nullable(Of System.Decimal)
    Get
      Return m_OrgDebit_Accounting_Account_ID
    End Get
  End Property
  Public ReadOnly Property OriginalCredit_Accounting_Account_ID As System.Nullable(Of System.Decimal)
    Get
      Return m_OrgCredit_Accounting_Account_ID
    End Get
  End Property
  Public ReadOnly Property OriginalAmnt_NR As System.Nullable(Of System.Decimal)
    Get
      Return m_OrgAmnt_NR
    End Get
  End Property
  Public ReadOnly Property OriginalAccounting_Batch_ID As System.Nullable(Of System.Decimal)
    Get
      Return m_OrgAccounting_Batch_ID
    End Get
  End Property
  Public ReadOnly Property OriginalImported_YN As System.String
    Get
      Return m_OrgImported_YN
    End Get
  End Property
  Public ReadOnly Property OriginalCredit_Account_TX As System.String
    Get
      Return m_OrgCredit_Account_TX
    End Get
  End Property
  Public ReadOnly Property OriginalCredit_Name_TX As System.String
    Get
      Return m_OrgCredit_Name_TX
    End Get
  End Property
  Public ReadOnly Property OriginalDebit_Account_TX As System.String
    Get
      Return m_OrgDebit_Account_TX
    End Get
  End Property
  Public ReadOnly Property OriginalDebit_Name_TX As System.String
    Get
      Return m_OrgDebit_Name_TX
    End Get
  End Property
  Public ReadOnly Property OriginalDebit_Accounting_Dept_ID As System.Nullable(Of System.Decimal)
    Get
      Return m_OrgDebit_Accounting_Dept_ID
    End Get
  End Property
  Public ReadOnly Property OriginalCredit_Accounting_Dept_ID As System.Nullable(Of System.Decimal)
    Get
      Return m_OrgCredit_Accounting_Dept_ID
    End Get
  End Property
  Public ReadOnly Property OriginalDebit_Dept_TX As System.String
    Get
      Return m_OrgDebit_Dept_TX
    End Get
  End Property
  Public ReadOnly Property OriginalCredit_Dept_TX As System.String
    Get
      Return m_OrgCredit_Dept_TX
    End Get
  End Property
  Public ReadOnly Property OriginalAccounting_Desc_TX As System.String
    Get
      Return m_OrgAccounting_Desc_TX
    End Get
  End Property

  ''' <summary>
  ''' Returns Nothing for every instance, so this object offers no key value to find or compare rows
  ''' by.
  ''' </summary>
  Public Overrides ReadOnly Property PkId As Object
    Get
      Return Nothing
    End Get
  End Property

  ''' <summary>
  ''' Last dto handled: set to the dto passed to LoadDataFromDto and replaced by a brand new dto on
  ''' each GetDto call.
  ''' </summary>
  Private m_Dto As PosCommon.dtoV_AccountingInventoryCostAdjust

  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_AccountingInventoryCostAdjust)
    ' Loads and accepts in one step, so the loaded values also become the Original baseline.
    LoadDataFromDto(dto, True)
  End Sub
  ''' <summary>
  ''' Loads a business object instance from a dto. The Accept (True or False) parameter determines
  ''' whether the business object is considered unchanged from the actual data source or changed.
  ''' </summary>
  ''' <remarks></remarks>
  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_AccountingInventoryCostAdjust, Accept As Boolean)
    ' The values are written between StartDataLoad and EndDataLoad through the property setters,
    ' so each one passes the setters' change test; for example, loading "" into a field that is
    ' Nothing leaves it Nothing.
    StartDataLoad()
    m_Dto = dto
    ' A Nothing dto throws NullReferenceException at this first member access, after StartDataLoad
    ' has already run and before EndDataLoad.
    DtoGUID = dto.DtoGUID
    IsDeleted = dto.IsDeleted
    Debit_Accounting_Account_ID = dto.Debit_Accounting_Account_ID
    Credit_Accounting_Account_ID = dto.Credit_Accounting_Account_ID
    Amnt_NR = dto.Amnt_NR
    Accounting_Batch_ID = dto.Accounting_Batch_ID
    Imported_YN = dto.Imported_YN
    Credit_Account_TX = dto.Credit_Account_TX
    Credit_Name_TX = dto.Credit_Name_TX
    Debit_Account_TX = dto.Debit_Account_TX
    Debit_Name_TX = dto.Debit_Name_TX
    Debit_Accounting_Dept_ID = dto.Debit_Accounting_Dept_ID
    Credit_Accounting_Dept_ID = dto.Credit_Accounting_Dept_ID
    Debit_Dept_TX = dto.Debit_Dept_TX
    Credit_Dept_TX = dto.Credit_Dept_TX
    Accounting_Desc_TX = dto.Accounting_Desc_TX

    EndDataLoad()
    ' With Accept False the Org copies are not updated, so the loaded values differ from the
    ' previous baseline; child dtos are loaded afterwards in either case.
    If Accept Then AcceptChanges()
    LoadDataInChildDtos()
  End Sub

  Public Function GetDto() As PosCommon.dtoV_AccountingInventoryCostAdjust
    ' A new dto is built on each call rather than reusing the loaded one, so each caller gets its
    ' own snapshot of the current values.
    m_Dto = New PosCommon.dtoV_AccountingInventoryCostAdjust()
    m_Dto.DtoGUID = DtoGUID
    m_Dto.IsDeleted = IsDeleted
    ' IsInserted takes precedence: an inserted object that also has changes sets only IsInserted,
    ' and an object that is neither inserted nor changed sets neither flag.
    If IsInserted Then
      m_Dto.IsInserted = True
    ElseIf HasChanges Then
      m_Dto.HasChanges = True
    End If
    m_Dto.Debit_Accounting_Account_ID = Debit_Accounting_Account_ID
    m_Dto.Credit_Accounting_Account_ID = Credit_Accounting_Account_ID
    m_Dto.Amnt_NR = Amnt_NR
    m_Dto.Accounting_Batch_ID = Accounting_Batch_ID
    m_Dto.Imported_YN = Imported_YN
    m_Dto.Credit_Account_TX = Credit_Account_TX
    m_Dto.Credit_Name_TX = Credit_Name_TX
    m_Dto.Debit_Account_TX = Debit_Account_TX
    m_Dto.Debit_Name_TX = Debit_Name_TX
    m_Dto.Debit_Accounting_Dept_ID = Debit_Accounting_Dept_ID
    m_Dto.Credit_Accounting_Dept_ID = Credit_Accounting_Dept_ID
    m_Dto.Debit_Dept_TX = Debit_Dept_TX
    m_Dto.Credit_Dept_TX = Credit_Dept_TX
    m_Dto.Accounting_Desc_TX = Accounting_Desc_TX

    ' GetChildDtos runs after all values are copied, with m_Dto already pointing at the new dto
    ' that is returned.
    GetChildDtos()
    Return m_Dto
  End Function

  ''' <summary>
  ''' The copy goes through the parameterless constructor and the setters, so it runs LoadNew and
  ''' raises change notices; IsDeleted, ParentList and the Old and Org copies are not carried over.
  ''' </summary>
  Public Function GetClone() As V_AccountingInventoryCostAdjust
    Dim Copy As V_AccountingInventoryCostAdjust = New V_AccountingInventoryCostAdjust

    With Copy
      ' A new Guid keeps the copy distinct from its source when both are turned into dtos with
      ' GetDto.
      .DtoGUID = System.Guid.NewGuid()
      .Debit_Accounting_Account_ID = Debit_Accounting_Account_ID
      .Credit_Accounting_Account_ID = Credit_Accounting_Account_ID
      .Amnt_NR = Amnt_NR
      .Accounting_Batch_ID = Accounting_Batch_ID
      .Imported_YN = Imported_YN
      .Credit_Account_TX = Credit_Account_TX
      .Credit_Name_TX = Credit_Name_TX
      .Debit_Account_TX = Debit_Account_TX
      .Debit_Name_TX = Debit_Name_TX
      .Debit_Accounting_Dept_ID = Debit_Accounting_Dept_ID
      .Credit_Accounting_Dept_ID = Credit_Accounting_Dept_ID
      .Debit_Dept_TX = Debit_Dept_TX
      .Credit_Dept_TX = Credit_Dept_TX
      .Accounting_Desc_TX = Accounting_Desc_TX
    End With

    Return Copy
  End Function
End Class
