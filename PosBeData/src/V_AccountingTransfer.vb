' Holds one accounting transfer: debit and credit account IDs, their text and name, debit and
' credit department IDs and text, an amount, a batch ID and an imported flag. Each value is kept
' in three copies: the current value, a snapshot taken by BeginEdit that CancelEdit restores, and
' an accepted baseline written by AcceptChanges and exposed through the Original* properties.
' LoadDataFromDto fills the current values through the property setters between StartDataLoad and
' EndDataLoad, then can accept them as the baseline. GetDto builds a fresh dto from the current
' values, plus insert or change flags, for sending back. Every setter raises NotifyPropertyChanged
' only when the stored value actually changes.
Imports System.ComponentModel
Imports GalriVik
Public Class V_AccountingTransfer
    Inherits BaseBizDataObject



#Region "Member Variables"

    ''' <summary>
    ''' Identity carried to and from the dto; LoadDataFromDto copies it in, GetDto copies it out,
    ''' and GetClone gives the copy a new one.
    ''' </summary>
    Private m_DtoGUID As Guid

    ''' <summary>
    ''' Dto most recently loaded or built; GetDto overwrites it with a new instance on every call.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_AccountingTransfer
    ''' <summary>
    ''' Current values, read and written by the public properties and copied into the Old and Org
    ''' sets below.
    ''' </summary>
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
    ''' <summary>
    ''' Edit snapshot: BeginEdit fills these from the current values and CancelEdit copies them
    ''' back.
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
    ''' <summary>
    ''' Accepted baseline: written only by AcceptChanges and read only through the Original*
    ''' properties, so these stay Nothing until AcceptChanges first runs.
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
    ''' <summary>
    ''' Friend so the owning collection can attach itself; CancelEdit uses it to drop an uncommitted
    ''' new object.
    ''' </summary>
    Friend m_ParentList As V_AccountingTransferCollection

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Starting state for a blank object comes from LoadNew; the property fields are not set here.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub


    ''' <summary>
    ''' Writes the fields directly instead of going through the setters, so no change notifications
    ''' fire, LoadNew is not called, and the Old and Org copies stay Nothing until BeginEdit or
    ''' AcceptChanges.
    ''' </summary>
    Public Sub New(ByVal nDebit_Accounting_Account_ID As System.Nullable(Of Decimal),
                    ByVal nCredit_Accounting_Account_ID As System.Nullable(Of Decimal),
                    ByVal nAmnt_NR As System.Nullable(Of Decimal),
                    ByVal nAccounting_Batch_ID As System.Nullable(Of Decimal),
                    ByVal nImported_YN As String,
                    ByVal nCredit_Account_TX As String,
                    ByVal nCredit_Name_TX As String,
                    ByVal nDebit_Account_TX As String,
                    ByVal nDebit_Name_TX As String,
                    ByVal nDebit_Accounting_Dept_ID As System.Nullable(Of Decimal),
                    ByVal nCredit_Accounting_Dept_ID As System.Nullable(Of Decimal),
                    ByVal nDebit_Dept_TX As String,
                    ByVal nCredit_Dept_TX As String)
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
    End Sub
#End Region

#Region "Public Properties"


    ''' <summary>
    ''' Collection that owns this object; CancelEdit removes a new object from it when set.
    ''' </summary>
    Public Property ParentList() As V_AccountingTransferCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_AccountingTransferCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the baseline: after this call each Original* property equals its
    ''' current property. The local copies are made before the base class runs its own
    ''' AcceptChanges.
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
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The snapshot is taken only when no edit is open, so a repeated BeginEdit keeps the first
    ''' snapshot. Example: Amnt_NR is 10, BeginEdit, set to 20, BeginEdit again, then CancelEdit
    ''' restores 10, not 20.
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
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot only while an edit is open; a second CancelEdit in a row restores
    ''' nothing because m_Editing is already False.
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
        End If
        ' This check does not depend on m_Editing, so a new object with a parent list is removed
        ' even when no edit was open.
        If m_NewObject = True Then
            If m_ParentList IsNot Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If
        m_Editing = False
    End Sub
    ''' <summary>
    ''' Plain storage with no change notification, unlike the data properties below.
    ''' </summary>
    Public Property [DtoGUID]() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property


    ''' <summary>
    ''' The getter returns Nothing or a Nullable holding the same value, which matches the stored
    ''' field.
    ''' </summary>
    Public Property Debit_Accounting_Account_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Debit_Accounting_Account_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Debit_Accounting_Account_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Three cases count as a change: empty to value, value to empty, and value to a
            ' different value. Empty to empty and equal values fall through with no assignment and
            ' no event. Example: stored 5, setting 5 does nothing, setting 7 stores 7 and
            ' notifies, setting Nothing clears it and notifies.
            If Value.HasValue = True And Not m_Debit_Accounting_Account_ID.HasValue Then
                m_Debit_Accounting_Account_ID = Value
                NotifyPropertyChanged("Debit_Accounting_Account_ID")
            ElseIf m_Debit_Accounting_Account_ID.HasValue = True And Not Value.HasValue Then
                m_Debit_Accounting_Account_ID = Value
                NotifyPropertyChanged("Debit_Accounting_Account_ID")
            ElseIf Value.HasValue AndAlso m_Debit_Accounting_Account_ID.HasValue AndAlso Not Value.Equals(m_Debit_Accounting_Account_ID) Then
                m_Debit_Accounting_Account_ID = Value
                NotifyPropertyChanged("Debit_Accounting_Account_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same three-case change test as Debit_Accounting_Account_ID.
    ''' </summary>
    Public Property Credit_Accounting_Account_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Credit_Accounting_Account_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Credit_Accounting_Account_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And Not m_Credit_Accounting_Account_ID.HasValue Then
                m_Credit_Accounting_Account_ID = Value
                NotifyPropertyChanged("Credit_Accounting_Account_ID")
            ElseIf m_Credit_Accounting_Account_ID.HasValue = True And Not Value.HasValue Then
                m_Credit_Accounting_Account_ID = Value
                NotifyPropertyChanged("Credit_Accounting_Account_ID")
            ElseIf Value.HasValue AndAlso m_Credit_Accounting_Account_ID.HasValue AndAlso Not Value.Equals(m_Credit_Accounting_Account_ID) Then
                m_Credit_Accounting_Account_ID = Value
                NotifyPropertyChanged("Credit_Accounting_Account_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same change test; an amount of 0 counts as a value, so going from Nothing to 0 notifies.
    ''' </summary>
    Public Property Amnt_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Amnt_NR.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Amnt_NR.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And Not m_Amnt_NR.HasValue Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf m_Amnt_NR.HasValue = True And Not Value.HasValue Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf Value.HasValue AndAlso m_Amnt_NR.HasValue AndAlso Not Value.Equals(m_Amnt_NR) Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same three-case change test as the other nullable properties.
    ''' </summary>
    Public Property Accounting_Batch_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Accounting_Batch_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Accounting_Batch_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And Not m_Accounting_Batch_ID.HasValue Then
                m_Accounting_Batch_ID = Value
                NotifyPropertyChanged("Accounting_Batch_ID")
            ElseIf m_Accounting_Batch_ID.HasValue = True And Not Value.HasValue Then
                m_Accounting_Batch_ID = Value
                NotifyPropertyChanged("Accounting_Batch_ID")
            ElseIf Value.HasValue AndAlso m_Accounting_Batch_ID.HasValue AndAlso Not Value.Equals(m_Accounting_Batch_ID) Then
                m_Accounting_Batch_ID = Value
                NotifyPropertyChanged("Accounting_Batch_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nothing and the empty string count as the same "empty" state in the setter below, so the
    ''' getter can return either one.
    ''' </summary>
    Public Property Imported_YN() As String
        Get
            Return m_Imported_YN
        End Get
        Set(ByVal Value As String)
            ' With "empty" meaning Nothing or "", stored Nothing followed by setting "" changes
            ' nothing and raises no event, while stored "Y" followed by setting "" stores "" and
            ' notifies. Value.Equals is an ordinal, case-sensitive comparison, so "y" replacing
            ' "Y" counts as a change.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Imported_YN) Then
                m_Imported_YN = Value
                NotifyPropertyChanged("Imported_YN")
            ElseIf Not String.IsNullOrEmpty(m_Imported_YN) And String.IsNullOrEmpty(Value) Then
                m_Imported_YN = Value
                NotifyPropertyChanged("Imported_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Imported_YN) AndAlso Not Value.Equals(m_Imported_YN) Then
                m_Imported_YN = Value
                NotifyPropertyChanged("Imported_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same empty-aware string change test as Imported_YN.
    ''' </summary>
    Public Property Credit_Account_TX() As String
        Get
            Return m_Credit_Account_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Credit_Account_TX) Then
                m_Credit_Account_TX = Value
                NotifyPropertyChanged("Credit_Account_TX")
            ElseIf Not String.IsNullOrEmpty(m_Credit_Account_TX) And String.IsNullOrEmpty(Value) Then
                m_Credit_Account_TX = Value
                NotifyPropertyChanged("Credit_Account_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Credit_Account_TX) AndAlso Not Value.Equals(m_Credit_Account_TX) Then
                m_Credit_Account_TX = Value
                NotifyPropertyChanged("Credit_Account_TX")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same empty-aware string change test; names differing only in case count as different.
    ''' </summary>
    Public Property Credit_Name_TX() As String
        Get
            Return m_Credit_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Credit_Name_TX) Then
                m_Credit_Name_TX = Value
                NotifyPropertyChanged("Credit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Credit_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Credit_Name_TX = Value
                NotifyPropertyChanged("Credit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Credit_Name_TX) AndAlso Not Value.Equals(m_Credit_Name_TX) Then
                m_Credit_Name_TX = Value
                NotifyPropertyChanged("Credit_Name_TX")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same empty-aware string change test as Credit_Account_TX.
    ''' </summary>
    Public Property Debit_Account_TX() As String
        Get
            Return m_Debit_Account_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Debit_Account_TX) Then
                m_Debit_Account_TX = Value
                NotifyPropertyChanged("Debit_Account_TX")
            ElseIf Not String.IsNullOrEmpty(m_Debit_Account_TX) And String.IsNullOrEmpty(Value) Then
                m_Debit_Account_TX = Value
                NotifyPropertyChanged("Debit_Account_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Debit_Account_TX) AndAlso Not Value.Equals(m_Debit_Account_TX) Then
                m_Debit_Account_TX = Value
                NotifyPropertyChanged("Debit_Account_TX")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same empty-aware string change test as Credit_Name_TX.
    ''' </summary>
    Public Property Debit_Name_TX() As String
        Get
            Return m_Debit_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Debit_Name_TX) Then
                m_Debit_Name_TX = Value
                NotifyPropertyChanged("Debit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Debit_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Debit_Name_TX = Value
                NotifyPropertyChanged("Debit_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Debit_Name_TX) AndAlso Not Value.Equals(m_Debit_Name_TX) Then
                m_Debit_Name_TX = Value
                NotifyPropertyChanged("Debit_Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same nullable change test as the account ID properties.
    ''' </summary>
    Public Property Debit_Accounting_Dept_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Debit_Accounting_Dept_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Debit_Accounting_Dept_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And Not m_Debit_Accounting_Dept_ID.HasValue Then
                m_Debit_Accounting_Dept_ID = Value
                NotifyPropertyChanged("Debit_Accounting_Dept_ID")
            ElseIf m_Debit_Accounting_Dept_ID.HasValue = True And Not Value.HasValue Then
                m_Debit_Accounting_Dept_ID = Value
                NotifyPropertyChanged("Debit_Accounting_Dept_ID")
            ElseIf Value.HasValue AndAlso m_Debit_Accounting_Dept_ID.HasValue AndAlso Not Value.Equals(m_Debit_Accounting_Dept_ID) Then
                m_Debit_Accounting_Dept_ID = Value
                NotifyPropertyChanged("Debit_Accounting_Dept_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same nullable change test as Debit_Accounting_Dept_ID.
    ''' </summary>
    Public Property Credit_Accounting_Dept_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Credit_Accounting_Dept_ID.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Credit_Accounting_Dept_ID.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And Not m_Credit_Accounting_Dept_ID.HasValue Then
                m_Credit_Accounting_Dept_ID = Value
                NotifyPropertyChanged("Credit_Accounting_Dept_ID")
            ElseIf m_Credit_Accounting_Dept_ID.HasValue = True And Not Value.HasValue Then
                m_Credit_Accounting_Dept_ID = Value
                NotifyPropertyChanged("Credit_Accounting_Dept_ID")
            ElseIf Value.HasValue AndAlso m_Credit_Accounting_Dept_ID.HasValue AndAlso Not Value.Equals(m_Credit_Accounting_Dept_ID) Then
                m_Credit_Accounting_Dept_ID = Value
                NotifyPropertyChanged("Credit_Accounting_Dept_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same empty-aware string change test as the other text properties.
    ''' </summary>
    Public Property Debit_Dept_TX() As String
        Get
            Return m_Debit_Dept_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Debit_Dept_TX) Then
                m_Debit_Dept_TX = Value
                NotifyPropertyChanged("Debit_Dept_TX")
            ElseIf Not String.IsNullOrEmpty(m_Debit_Dept_TX) And String.IsNullOrEmpty(Value) Then
                m_Debit_Dept_TX = Value
                NotifyPropertyChanged("Debit_Dept_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Debit_Dept_TX) AndAlso Not Value.Equals(m_Debit_Dept_TX) Then
                m_Debit_Dept_TX = Value
                NotifyPropertyChanged("Debit_Dept_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same empty-aware string change test as Debit_Dept_TX.
    ''' </summary>
    Public Property Credit_Dept_TX() As String
        Get
            Return m_Credit_Dept_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Credit_Dept_TX) Then
                m_Credit_Dept_TX = Value
                NotifyPropertyChanged("Credit_Dept_TX")
            ElseIf Not String.IsNullOrEmpty(m_Credit_Dept_TX) And String.IsNullOrEmpty(Value) Then
                m_Credit_Dept_TX = Value
                NotifyPropertyChanged("Credit_Dept_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Credit_Dept_TX) AndAlso Not Value.Equals(m_Credit_Dept_TX) Then
                m_Credit_Dept_TX = Value
                NotifyPropertyChanged("Credit_Dept_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Original* properties are read-only views of the baseline written by AcceptChanges;
    ''' comparing them with the current properties shows what changed since the last accept.
    ''' </summary>
    Public ReadOnly Property OriginalDebit_Accounting_Account_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDebit_Accounting_Account_ID
        End Get
    End Property

    ''' <summary>
    ''' Baseline value of Credit_Accounting_Account_ID from the last AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalCredit_Accounting_Account_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCredit_Accounting_Account_ID
        End Get
    End Property

    ''' <summary>
    ''' Baseline amount; stays Nothing if AcceptChanges has not run, even when Amnt_NR has a value.
    ''' </summary>
    Public ReadOnly Property OriginalAmnt_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgAmnt_NR
        End Get
    End Property

    ''' <summary>
    ''' Baseline value of Accounting_Batch_ID from the last AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalAccounting_Batch_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgAccounting_Batch_ID
        End Get
    End Property

    ''' <summary>
    ''' Baseline flag; it can hold Nothing or "" depending on which one the setter last stored.
    ''' </summary>
    Public ReadOnly Property OriginalImported_YN() As String
        Get
            Return m_OrgImported_YN
        End Get
    End Property

    ''' <summary>
    ''' Baseline value of Credit_Account_TX from the last AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalCredit_Account_TX() As String
        Get
            Return m_OrgCredit_Account_TX
        End Get
    End Property

    ''' <summary>
    ''' Baseline value of Credit_Name_TX from the last AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalCredit_Name_TX() As String
        Get
            Return m_OrgCredit_Name_TX
        End Get
    End Property

    ''' <summary>
    ''' Baseline value of Debit_Account_TX from the last AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalDebit_Account_TX() As String
        Get
            Return m_OrgDebit_Account_TX
        End Get
    End Property

    ''' <summary>
    ''' Baseline value of Debit_Name_TX from the last AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalDebit_Name_TX() As String
        Get
            Return m_OrgDebit_Name_TX
        End Get
    End Property

    ''' <summary>
    ''' Baseline value of Debit_Accounting_Dept_ID from the last AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalDebit_Accounting_Dept_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDebit_Accounting_Dept_ID
        End Get
    End Property

    ''' <summary>
    ''' Baseline value of Credit_Accounting_Dept_ID from the last AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalCredit_Accounting_Dept_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCredit_Accounting_Dept_ID
        End Get
    End Property

    ''' <summary>
    ''' Baseline value of Debit_Dept_TX from the last AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalDebit_Dept_TX() As String
        Get
            Return m_OrgDebit_Dept_TX
        End Get
    End Property

    ''' <summary>
    ''' Baseline value of Credit_Dept_TX from the last AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalCredit_Dept_TX() As String
        Get
            Return m_OrgCredit_Dept_TX
        End Get
    End Property


    ''' <summary>
    ''' Every instance reports Nothing as its key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Nothing
        End Get
    End Property

#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Default overload: loads and then accepts the loaded values as the baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_AccountingTransfer)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' The dto must not be Nothing, since its members are read right away. The values pass through
    ''' the property setters, so their change tests apply during a load. Reloading a dto whose
    ''' values match the current ones raises no notifications for those fields, and an empty string
    ''' from the dto leaves a Nothing field as Nothing.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_AccountingTransfer, ByVal Accept As Boolean)
        ' StartDataLoad runs before any setter and EndDataLoad after the last one, so the whole
        ' field copy falls inside that bracket.
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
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
        EndDataLoad()
        ' With Accept False the baseline keeps its earlier values, so the Original* properties
        ' still differ from the freshly loaded ones.
        If Accept Then
            AcceptChanges()
        End If
        ' Child dtos are handled after the parent's own fields, and after the optional accept.
        LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Each call builds a new dto from the current property values rather than reusing the loaded
    ''' one.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_AccountingTransfer
        m_Dto = New PosCommon.dtoV_AccountingTransfer
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes priority: an inserted object is flagged only as inserted, never also as
        ' changed. When neither holds, both flags are left untouched on the new dto.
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
        ' Runs after m_Dto has been replaced and filled, so child work sees the new dto rather
        ' than the previously loaded one.
        GetChildDtos()
        Return m_Dto
    End Function
    ''' <summary>
    ''' Builds a detached copy: a new object through the default constructor, with values copied
    ''' through the setters. The parent list, the deleted state, the edit snapshot, the baseline and
    ''' m_Dto are not copied, so the clone's Original* properties stay at whatever LoadNew leaves.
    ''' </summary>
    Public Function GetClone() As V_AccountingTransfer

        Dim clone As V_AccountingTransfer = New V_AccountingTransfer()
        ' A new Guid keeps the clone from sharing the source's dto identity.
        clone.DtoGUID = Guid.NewGuid
        clone.Debit_Accounting_Account_ID = Debit_Accounting_Account_ID
        clone.Credit_Accounting_Account_ID = Credit_Accounting_Account_ID
        clone.Amnt_NR = Amnt_NR
        clone.Accounting_Batch_ID = Accounting_Batch_ID
        clone.Imported_YN = Imported_YN
        clone.Credit_Account_TX = Credit_Account_TX
        clone.Credit_Name_TX = Credit_Name_TX
        clone.Debit_Account_TX = Debit_Account_TX
        clone.Debit_Name_TX = Debit_Name_TX
        clone.Debit_Accounting_Dept_ID = Debit_Accounting_Dept_ID
        clone.Credit_Accounting_Dept_ID = Credit_Accounting_Dept_ID
        clone.Debit_Dept_TX = Debit_Dept_TX
        clone.Credit_Dept_TX = Credit_Dept_TX

        Return clone
    End Function
#End Region

End Class
