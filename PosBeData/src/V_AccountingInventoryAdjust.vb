' Holds one record of a debit/credit accounting adjustment as an editable business object built on
' BaseBizDataObject. The record has account and department ids, account, name and department
' texts, an amount, a batch id, an import flag and a description. Each value is kept three times:
' the live value behind the public properties, an Old copy that BeginEdit takes and CancelEdit
' restores, and an Org copy that AcceptChanges takes and the Original properties expose. Data
' comes in through LoadDataFromDto, which sends each value through the change-detecting setters
' and by default accepts the result as the baseline. Data goes out through GetDto, which builds a
' fresh transfer object flagged as inserted or changed. ParentList lets CancelEdit drop a new row
' from its collection.
Imports GalriVik
Imports PosCommon

Public Class V_AccountingInventoryAdjust
    Inherits BaseBizDataObject

#Region " Declarations "

    ''' <summary>
    ''' Copied both ways by LoadDataFromDto and GetDto. GetClone does not copy it, so a clone keeps
    ''' whatever identifier the new instance starts with.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Holds the last transfer object this instance was loaded from or built into. Each call to
    ''' LoadDataFromDto or GetDto replaces it.
    ''' </summary>
    Private m_Dto As dtoV_AccountingInventoryAdjust
    'base data 
    Private m_Debit_Accounting_Account_ID As System.Nullable(Of Decimal)
    Private m_Credit_Accounting_Account_ID As System.Nullable(Of Decimal)
    Private m_Amnt_NR As System.Nullable(Of Decimal)
    Private m_Accounting_Batch_ID As System.Nullable(Of Decimal)
    Private m_Imported_YN As String
    Private m_Credit_Account_TX As String
    Private m_Credit_Name_TX As String
    Private m_Debit_Account_TX As String
    Private m_Debit_Name_TX As String
    Private m_Debit_Accounting_Dept_ID As System.Nullable(Of Decimal)
    Private m_Credit_Accounting_Dept_ID As System.Nullable(Of Decimal)
    Private m_Debit_Dept_TX As String
    Private m_Credit_Dept_TX As String
    Private m_Accounting_Desc_TX As String

    ''' <summary>
    ''' Edit snapshot. Only the first BeginEdit of an edit session fills it, and CancelEdit copies
    ''' it back into the live fields.
    ''' </summary>
    Private m_OldDebit_Accounting_Account_ID As System.Nullable(Of Decimal)
    Private m_OldCredit_Accounting_Account_ID As System.Nullable(Of Decimal)
    Private m_OldAmnt_NR As System.Nullable(Of Decimal)
    Private m_OldAccounting_Batch_ID As System.Nullable(Of Decimal)
    Private m_OldImported_YN As String
    Private m_OldCredit_Account_TX As String
    Private m_OldCredit_Name_TX As String
    Private m_OldDebit_Account_TX As String
    Private m_OldDebit_Name_TX As String
    Private m_OldDebit_Accounting_Dept_ID As System.Nullable(Of Decimal)
    Private m_OldCredit_Accounting_Dept_ID As System.Nullable(Of Decimal)
    Private m_OldDebit_Dept_TX As String
    Private m_OldCredit_Dept_TX As String
    Private m_OldAccounting_Desc_TX As String

    ''' <summary>
    ''' Accepted baseline, filled only by AcceptChanges and read only through the Original
    ''' properties. Until AcceptChanges runs, every Original property returns Nothing, including on
    ''' an object made with the field-by-field constructor.
    ''' </summary>
    Private m_OrgDebit_Accounting_Account_ID As System.Nullable(Of Decimal)
    Private m_OrgCredit_Accounting_Account_ID As System.Nullable(Of Decimal)
    Private m_OrgAmnt_NR As System.Nullable(Of Decimal)
    Private m_OrgAccounting_Batch_ID As System.Nullable(Of Decimal)
    Private m_OrgImported_YN As String
    Private m_OrgCredit_Account_TX As String
    Private m_OrgCredit_Name_TX As String
    Private m_OrgDebit_Account_TX As String
    Private m_OrgDebit_Name_TX As String
    Private m_OrgDebit_Accounting_Dept_ID As System.Nullable(Of Decimal)
    Private m_OrgCredit_Accounting_Dept_ID As System.Nullable(Of Decimal)
    Private m_OrgDebit_Dept_TX As String
    Private m_OrgCredit_Dept_TX As String
    Private m_OrgAccounting_Desc_TX As String

    'parent list
    Friend m_ParentList As V_AccountingInventoryAdjustCollection

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Defers all setup of a blank record to LoadNew in the base class. GetClone relies on this
    ''' constructor before it assigns values.
    ''' </summary>
    Public Sub New()

        LoadNew()

    End Sub

    ''' <summary>
    ''' Writes straight into the live fields without going through the setters, so no
    ''' property-change notifications are raised. LoadNew is not called here, and the Old and Org
    ''' sets stay empty until BeginEdit or AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nDebit_Accounting_Account_ID As System.Nullable(Of Decimal), _
                                  ByVal nCredit_Accounting_Account_ID As System.Nullable(Of Decimal), _
                                  ByVal nAmnt_NR As System.Nullable(Of Decimal), _
                                  ByVal nAccounting_Batch_ID As System.Nullable(Of Decimal), _
                                  ByVal nImported_YN As String, _
                                  ByVal nCredit_Account_TX As String, _
                                  ByVal nCredit_Name_TX As String, _
                                  ByVal nDebit_Account_TX As String, _
                                  ByVal nDebit_Name_TX As String, _
                                  ByVal nDebit_Accounting_Dept_ID As System.Nullable(Of Decimal), _
                                  ByVal nCredit_Accounting_Dept_ID As System.Nullable(Of Decimal), _
                                  ByVal nDebit_Dept_TX As String, _
                                  ByVal nCredit_Dept_TX As String, _
                                  ByVal nAccounting_Desc_TX As String)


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

#End Region

#Region " Custom Code "

    ''' <summary>
    ''' Exposes the same collection reference as the Friend field. CancelEdit uses it to take a new,
    ''' cancelled row out of its list.
    ''' </summary>
    Public Property ParentList() As V_AccountingInventoryAdjustCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_AccountingInventoryAdjustCollection)
            m_ParentList = value
        End Set
    End Property

#End Region

#Region " Public Overridable Methods "

    ''' <summary>
    ''' Makes the current live values the new baseline, so the Original properties then report them.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        ' The Org copies are taken before the base class runs its own AcceptChanges.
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
    ''' Nested calls are harmless. Suppose Amnt_NR is 10 and BeginEdit runs. The amount is set to
    ''' 15, BeginEdit runs again, and the amount is set to 20. CancelEdit then restores 10, because
    ''' the second call skipped the snapshot.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        ' m_Editing is base-class state. It guards the snapshot so that a BeginEdit repeated
        ' during an edit cannot overwrite the values saved at its start.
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

        ' Set after the snapshot on every call, whether or not a snapshot was taken.
        m_Editing = True

    End Sub

    ''' <summary>
    ''' Restores the values saved by the first BeginEdit. It then detaches a new row from its parent
    ''' list and ends the edit session.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        ' The restore writes the fields directly instead of using the setters, so rolling back
        ' raises no property-change notifications.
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

        ' This check is independent of m_Editing. A new row that belongs to a list is removed even
        ' when CancelEdit is called without a preceding BeginEdit. The non-short-circuit And
        ' evaluates both operands, which is harmless here.
        If m_NewObject And m_ParentList IsNot Nothing Then

            m_ParentList.Remove(Me)

        End If

        ' Clearing the flag lets the next BeginEdit take a fresh snapshot.
        m_Editing = False

    End Sub

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Plain pass-through with no change notification. LoadDataFromDto sets it through this
    ''' property from the incoming transfer object.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Every nullable property below follows the same pattern. The getter returns Nothing when the
    ''' field is empty and otherwise returns the stored value. The setter raises a notification only
    ''' when the value actually changes.
    ''' </summary>
    Public Property Debit_Accounting_Account_ID() As System.Nullable(Of Decimal)
        Get
            ' Returning Nothing explicitly keeps an empty field empty for callers instead of
            ' producing a default of zero.
            If Not (m_Debit_Accounting_Account_ID.HasValue) Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Debit_Accounting_Account_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Three cases notify: empty to filled, filled to empty, or two different filled
            ' values. Setting empty over empty or an equal value over itself changes nothing.
            ' Plain And evaluates both sides, which is harmless for HasValue checks.
            If Value.HasValue And Not m_Debit_Accounting_Account_ID.HasValue Then
                m_Debit_Accounting_Account_ID = Value
                NotifyPropertyChanged("Debit_Accounting_Account_ID")
            ElseIf m_Debit_Accounting_Account_ID.HasValue And Not Value.HasValue Then
                m_Debit_Accounting_Account_ID = Value
                NotifyPropertyChanged("Debit_Accounting_Account_ID")
            ElseIf Value.HasValue AndAlso m_Debit_Accounting_Account_ID.HasValue AndAlso Not Value.Equals(m_Debit_Accounting_Account_ID) Then
                m_Debit_Accounting_Account_ID = Value
                NotifyPropertyChanged("Debit_Accounting_Account_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same read and change-detecting write rules as Debit_Accounting_Account_ID, applied
    ''' to the credit-side account id.
    ''' </summary>
    Public Property Credit_Accounting_Account_ID() As System.Nullable(Of Decimal)
        Get
            If Not (m_Credit_Accounting_Account_ID.HasValue) Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Credit_Accounting_Account_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Credit_Accounting_Account_ID.HasValue Then
                m_Credit_Accounting_Account_ID = Value
                NotifyPropertyChanged("Credit_Accounting_Account_ID")
            ElseIf m_Credit_Accounting_Account_ID.HasValue And Not Value.HasValue Then
                m_Credit_Accounting_Account_ID = Value
                NotifyPropertyChanged("Credit_Accounting_Account_ID")
            ElseIf Value.HasValue AndAlso m_Credit_Accounting_Account_ID.HasValue AndAlso Not Value.Equals(m_Credit_Accounting_Account_ID) Then
                m_Credit_Accounting_Account_ID = Value
                NotifyPropertyChanged("Credit_Accounting_Account_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Equality goes through Decimal value comparison, which ignores trailing zeros. If the stored
    ''' amount is 5.0 and 5.00 is assigned, Equals returns True. No notification fires, and the
    ''' field keeps 5.0.
    ''' </summary>
    Public Property Amnt_NR() As System.Nullable(Of Decimal)
        Get
            If Not (m_Amnt_NR.HasValue) Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Amnt_NR.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' A first assignment of 0 over an empty amount still counts as a change, because
            ' HasValue is True for zero.
            If Value.HasValue And Not m_Amnt_NR.HasValue Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf m_Amnt_NR.HasValue And Not Value.HasValue Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf Value.HasValue AndAlso m_Amnt_NR.HasValue AndAlso Not Value.Equals(m_Amnt_NR) Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same nullable change-detecting rules as the other id properties.
    ''' </summary>
    Public Property Accounting_Batch_ID() As System.Nullable(Of Decimal)
        Get
            If Not (m_Accounting_Batch_ID.HasValue) Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Accounting_Batch_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Accounting_Batch_ID.HasValue Then
                m_Accounting_Batch_ID = Value
                NotifyPropertyChanged("Accounting_Batch_ID")
            ElseIf m_Accounting_Batch_ID.HasValue And Not Value.HasValue Then
                m_Accounting_Batch_ID = Value
                NotifyPropertyChanged("Accounting_Batch_ID")
            ElseIf Value.HasValue AndAlso m_Accounting_Batch_ID.HasValue AndAlso Not Value.Equals(m_Accounting_Batch_ID) Then
                m_Accounting_Batch_ID = Value
                NotifyPropertyChanged("Accounting_Batch_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Every string property below treats Nothing and the empty string as the same "no value". The
    ''' getter returns the field exactly as stored.
    ''' </summary>
    Public Property Imported_YN() As String
        Get
            Return m_Imported_YN
        End Get
        Set(ByVal Value As String)
            ' Because blanks are equivalent, assigning "" over Nothing, or Nothing over "", leaves
            ' the field untouched with no notification. Assigning "" over "N" stores "" and
            ' notifies. String.Equals is ordinal and case-sensitive, so assigning "y" over "Y"
            ' counts as a change.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Imported_YN) Then
                m_Imported_YN = Value
                NotifyPropertyChanged("Imported_YN")
            ElseIf Not String.IsNullOrEmpty(m_Imported_YN) And String.IsNullOrEmpty(Value) Then
                m_Imported_YN = Value
                NotifyPropertyChanged("Imported_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Imported_YN) AndAlso Not value.Equals(m_Imported_YN) Then
                m_Imported_YN = Value
                NotifyPropertyChanged("Imported_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same blank-equivalent, case-sensitive change rules as Imported_YN.
    ''' </summary>
    Public Property Credit_Account_TX() As String
        Get
            Return m_Credit_Account_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Credit_Account_TX) Then
                m_Credit_Account_TX = Value
                NotifyPropertyChanged("Credit_Account_TX")
            ElseIf Not String.IsNullOrEmpty(m_Credit_Account_TX) And String.IsNullOrEmpty(Value) Then
                m_Credit_Account_TX = Value
                NotifyPropertyChanged("Credit_Account_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Credit_Account_TX) AndAlso Not value.Equals(m_Credit_Account_TX) Then
                m_Credit_Account_TX = Value
                NotifyPropertyChanged("Credit_Account_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same blank-equivalent change rules. A name that differs only in letter case is
    ''' stored and notified.
    ''' </summary>
    Public Property Credit_Name_TX() As String
        Get
            Return m_Credit_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Credit_Name_TX) Then
                m_Credit_Name_TX = Value
                NotifyPropertyChanged("Credit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Credit_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Credit_Name_TX = Value
                NotifyPropertyChanged("Credit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Credit_Name_TX) AndAlso Not value.Equals(m_Credit_Name_TX) Then
                m_Credit_Name_TX = Value
                NotifyPropertyChanged("Credit_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same string change rules as the other text properties.
    ''' </summary>
    Public Property Debit_Account_TX() As String
        Get
            Return m_Debit_Account_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Debit_Account_TX) Then
                m_Debit_Account_TX = Value
                NotifyPropertyChanged("Debit_Account_TX")
            ElseIf Not String.IsNullOrEmpty(m_Debit_Account_TX) And String.IsNullOrEmpty(Value) Then
                m_Debit_Account_TX = Value
                NotifyPropertyChanged("Debit_Account_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Debit_Account_TX) AndAlso Not value.Equals(m_Debit_Account_TX) Then
                m_Debit_Account_TX = Value
                NotifyPropertyChanged("Debit_Account_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same string change rules as the other text properties.
    ''' </summary>
    Public Property Debit_Name_TX() As String
        Get
            Return m_Debit_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Debit_Name_TX) Then
                m_Debit_Name_TX = Value
                NotifyPropertyChanged("Debit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Debit_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Debit_Name_TX = Value
                NotifyPropertyChanged("Debit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Debit_Name_TX) AndAlso Not value.Equals(m_Debit_Name_TX) Then
                m_Debit_Name_TX = Value
                NotifyPropertyChanged("Debit_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same nullable change rules as the account ids, applied to the debit department.
    ''' </summary>
    Public Property Debit_Accounting_Dept_ID() As System.Nullable(Of Decimal)
        Get
            If Not (m_Debit_Accounting_Dept_ID.HasValue) Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Debit_Accounting_Dept_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Debit_Accounting_Dept_ID.HasValue Then
                m_Debit_Accounting_Dept_ID = Value
                NotifyPropertyChanged("Debit_Accounting_Dept_ID")
            ElseIf m_Debit_Accounting_Dept_ID.HasValue And Not Value.HasValue Then
                m_Debit_Accounting_Dept_ID = Value
                NotifyPropertyChanged("Debit_Accounting_Dept_ID")
            ElseIf Value.HasValue AndAlso m_Debit_Accounting_Dept_ID.HasValue AndAlso Not Value.Equals(m_Debit_Accounting_Dept_ID) Then
                m_Debit_Accounting_Dept_ID = Value
                NotifyPropertyChanged("Debit_Accounting_Dept_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same nullable change rules, applied to the credit department.
    ''' </summary>
    Public Property Credit_Accounting_Dept_ID() As System.Nullable(Of Decimal)
        Get
            If Not (m_Credit_Accounting_Dept_ID.HasValue) Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(CType(m_Credit_Accounting_Dept_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Credit_Accounting_Dept_ID.HasValue Then
                m_Credit_Accounting_Dept_ID = Value
                NotifyPropertyChanged("Credit_Accounting_Dept_ID")
            ElseIf m_Credit_Accounting_Dept_ID.HasValue And Not Value.HasValue Then
                m_Credit_Accounting_Dept_ID = Value
                NotifyPropertyChanged("Credit_Accounting_Dept_ID")
            ElseIf Value.HasValue AndAlso m_Credit_Accounting_Dept_ID.HasValue AndAlso Not Value.Equals(m_Credit_Accounting_Dept_ID) Then
                m_Credit_Accounting_Dept_ID = Value
                NotifyPropertyChanged("Credit_Accounting_Dept_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same blank-equivalent string rules as the other text properties.
    ''' </summary>
    Public Property Debit_Dept_TX() As String
        Get
            Return m_Debit_Dept_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Debit_Dept_TX) Then
                m_Debit_Dept_TX = Value
                NotifyPropertyChanged("Debit_Dept_TX")
            ElseIf Not String.IsNullOrEmpty(m_Debit_Dept_TX) And String.IsNullOrEmpty(Value) Then
                m_Debit_Dept_TX = Value
                NotifyPropertyChanged("Debit_Dept_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Debit_Dept_TX) AndAlso Not value.Equals(m_Debit_Dept_TX) Then
                m_Debit_Dept_TX = Value
                NotifyPropertyChanged("Debit_Dept_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same blank-equivalent string rules as the other text properties.
    ''' </summary>
    Public Property Credit_Dept_TX() As String
        Get
            Return m_Credit_Dept_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Credit_Dept_TX) Then
                m_Credit_Dept_TX = Value
                NotifyPropertyChanged("Credit_Dept_TX")
            ElseIf Not String.IsNullOrEmpty(m_Credit_Dept_TX) And String.IsNullOrEmpty(Value) Then
                m_Credit_Dept_TX = Value
                NotifyPropertyChanged("Credit_Dept_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Credit_Dept_TX) AndAlso Not value.Equals(m_Credit_Dept_TX) Then
                m_Credit_Dept_TX = Value
                NotifyPropertyChanged("Credit_Dept_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same blank-equivalent string rules. Whitespace-only text is not blank under
    ''' IsNullOrEmpty, so it is stored as a real value.
    ''' </summary>
    Public Property Accounting_Desc_TX() As String
        Get
            Return m_Accounting_Desc_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Accounting_Desc_TX) Then
                m_Accounting_Desc_TX = Value
                NotifyPropertyChanged("Accounting_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_Accounting_Desc_TX) And String.IsNullOrEmpty(Value) Then
                m_Accounting_Desc_TX = Value
                NotifyPropertyChanged("Accounting_Desc_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Accounting_Desc_TX) AndAlso Not value.Equals(m_Accounting_Desc_TX) Then
                m_Accounting_Desc_TX = Value
                NotifyPropertyChanged("Accounting_Desc_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each Original property returns the value captured by the last AcceptChanges, unaffected by
    ''' later edits or by CancelEdit. It returns Nothing if AcceptChanges has never run.
    ''' </summary>
    Public ReadOnly Property OriginalDebit_Accounting_Account_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDebit_Accounting_Account_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCredit_Accounting_Account_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCredit_Accounting_Account_ID
        End Get
    End Property

    Public ReadOnly Property OriginalAmnt_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgAmnt_NR
        End Get
    End Property

    Public ReadOnly Property OriginalAccounting_Batch_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgAccounting_Batch_ID
        End Get
    End Property

    Public ReadOnly Property OriginalImported_YN() As String
        Get
            Return m_OrgImported_YN
        End Get
    End Property

    Public ReadOnly Property OriginalCredit_Account_TX() As String
        Get
            Return m_OrgCredit_Account_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCredit_Name_TX() As String
        Get
            Return m_OrgCredit_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDebit_Account_TX() As String
        Get
            Return m_OrgDebit_Account_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDebit_Name_TX() As String
        Get
            Return m_OrgDebit_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDebit_Accounting_Dept_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDebit_Accounting_Dept_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCredit_Accounting_Dept_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCredit_Accounting_Dept_ID
        End Get
    End Property

    Public ReadOnly Property OriginalDebit_Dept_TX() As String
        Get
            Return m_OrgDebit_Dept_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCredit_Dept_TX() As String
        Get
            Return m_OrgCredit_Dept_TX
        End Get
    End Property

    Public ReadOnly Property OriginalAccounting_Desc_TX() As String
        Get
            Return m_OrgAccounting_Desc_TX
        End Get
    End Property

    ''' <summary>
    ''' Always returns Nothing, so no key value for this record can be read through PkId.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

#End Region

#Region " Public Dto Synchronization Methods "

    ''' <summary>
    ''' Loads the transfer object and immediately accepts it as the baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_AccountingInventoryAdjust)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Values pass through the public setters, so each one follows the change rules. Loading over
    ''' an existing object notifies only for fields whose values differ.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_AccountingInventoryAdjust, ByVal Accept As Boolean)

        ' The property assignments are bracketed by the base class's StartDataLoad and EndDataLoad
        ' calls.
        StartDataLoad()

        ' The incoming object itself is kept as m_Dto. Its values are copied into the live fields.
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        ' IsDeleted is taken from the transfer object, so a row marked deleted on the other side
        ' arrives marked deleted here.
        IsDeleted = dto.IsDeleted
        ' With the blank-equivalent string rules, an incoming "" over a stored Nothing leaves
        ' Nothing in place. An incoming null over a stored value clears it.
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

        ' EndDataLoad runs before AcceptChanges. The baseline is therefore taken only after all
        ' fields are loaded.
        EndDataLoad()

        ' Pass False to keep the previous Org baseline. The Original properties then still show
        ' the values from before this load.
        If Accept Then
            AcceptChanges()
        End If

        ' Runs after the accept step on every load, whether or not Accept is True.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a new transfer object on every call instead of reusing the one that was loaded.
    ''' Callers get a snapshot that later edits to this object do not alter.
    ''' </summary>
    Public Function GetDto() As dtoV_AccountingInventoryAdjust

        ' The new object replaces the stored m_Dto, so the loaded instance is no longer referenced
        ' from here.
        m_Dto = New dtoV_AccountingInventoryAdjust

        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence. A new row that also has changes is sent with only
        ' IsInserted set to True. Otherwise HasChanges is set only when the base class reports
        ' changes, and neither flag is assigned for an unchanged, existing row.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        ' Values are read through the getters, so empty nullable fields travel as Nothing.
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

        ' Runs after the row's own fields are copied onto m_Dto.
        GetChildDtos()

        Return m_Dto

    End Function

    ''' <summary>
    ''' Copies only the fourteen data values into a fresh instance. DtoGUID, IsDeleted, ParentList
    ''' and the Old and Org snapshots are not carried over.
    ''' </summary>
    Public Function GetClone() As V_AccountingInventoryAdjust

        ' The object initializer runs after the parameterless constructor and its LoadNew call.
        ' Each value passes through the setters, so the clone raises notifications for every
        ' non-blank value. Blank strings stay in whatever form LoadNew left them.
        Return New V_AccountingInventoryAdjust With { _
                    .Debit_Accounting_Account_ID = Debit_Accounting_Account_ID, _
                    .Credit_Accounting_Account_ID = Credit_Accounting_Account_ID, _
                    .Amnt_NR = Amnt_NR, _
                    .Accounting_Batch_ID = Accounting_Batch_ID, _
                    .Imported_YN = Imported_YN, _
                    .Credit_Account_TX = Credit_Account_TX, _
                    .Credit_Name_TX = Credit_Name_TX, _
                    .Debit_Account_TX = Debit_Account_TX, _
                    .Debit_Name_TX = Debit_Name_TX, _
                    .Debit_Accounting_Dept_ID = Debit_Accounting_Dept_ID, _
                    .Credit_Accounting_Dept_ID = Credit_Accounting_Dept_ID, _
                    .Debit_Dept_TX = Debit_Dept_TX, _
                    .Credit_Dept_TX = Credit_Dept_TX, _
                    .Accounting_Desc_TX = Accounting_Desc_TX _
                   }

    End Function

#End Region

End Class
