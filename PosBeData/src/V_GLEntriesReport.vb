' Holds one row of a report that pairs a debit side and a credit side (IDs, names, links,
' departments) with an amount, an entry date and a batch ID, as a bindable business object. Each
' column is kept three times: the current value, a snapshot that BeginEdit takes and CancelEdit
' restores, and a baseline that AcceptChanges sets and the Original* properties expose. Data comes
' in through LoadDataFromDto, which sets every column through its property between StartDataLoad
' and EndDataLoad and then, by default, accepts the loaded values as the baseline. Data goes out
' through GetDto, which builds a new transfer object flagged by insert or change state. Every
' column setter raises a change notification only when the stored value really changes.
Imports System
Imports System.Collections.Generic
Imports GalriVik


Partial Public Class V_GLEntriesReport
  Inherits BaseBizDataObject
  ''' <summary>
  ''' Identity shared with the transfer object: LoadDataFromDto copies it in and GetDto copies it
  ''' out, while GetClone gives the copy a new one so the two rows can be told apart.
  ''' </summary>
  Private m_DtoGUID As Guid
  ''' <summary>
  ''' Last transfer object seen: LoadDataFromDto keeps the caller's object here, and each GetDto
  ''' call replaces it with a newly built one.
  ''' </summary>
  Private m_Dto As PosCommon.dtoV_GLEntriesReport

  ''' <summary>
  ''' Current column values, read and written by the public properties below.
  ''' </summary>
  Private m_Accounting_Entry_ID As Decimal?
  Private m_Debit_ID As Decimal?
  Private m_Debit_Name_TX As String
  Private m_Debit_Link_TX As String
  Private m_Credit_ID As Decimal?
  Private m_Credit_Name_TX As String
  Private m_Credit_Link_TX As String
  Private m_Amnt_NR As Decimal?
  Private m_Debit_Accounting_Dept_ID As Decimal?
  Private m_Debit_Dept_Name_TX As String
  Private m_Credit_Accounting_Dept_ID As Decimal?
  Private m_Credit_Dept_Name_TX As String
  Private m_Entry_DT As Date?
  Private m_Accounting_Batch_ID As Decimal?

  ''' <summary>
  ''' Snapshot taken by BeginEdit, which CancelEdit copies back into the current fields.
  ''' </summary>
  Private m_OldAccounting_Entry_ID As Decimal?
  Private m_OldDebit_ID As Decimal?
  Private m_OldDebit_Name_TX As String
  Private m_OldDebit_Link_TX As String
  Private m_OldCredit_ID As Decimal?
  Private m_OldCredit_Name_TX As String
  Private m_OldCredit_Link_TX As String
  Private m_OldAmnt_NR As Decimal?
  Private m_OldDebit_Accounting_Dept_ID As Decimal?
  Private m_OldDebit_Dept_Name_TX As String
  Private m_OldCredit_Accounting_Dept_ID As Decimal?
  Private m_OldCredit_Dept_Name_TX As String
  Private m_OldEntry_DT As Date?
  Private m_OldAccounting_Batch_ID As Decimal?
  ''' <summary>
  ''' Baseline written by AcceptChanges and returned by the Original* properties; these fields stay
  ''' Nothing until AcceptChanges first runs.
  ''' </summary>
  Private m_OrgAccounting_Entry_ID As Decimal?
  Private m_OrgDebit_ID As Decimal?
  Private m_OrgDebit_Name_TX As String
  Private m_OrgDebit_Link_TX As String
  Private m_OrgCredit_ID As Decimal?
  Private m_OrgCredit_Name_TX As String
  Private m_OrgCredit_Link_TX As String
  Private m_OrgAmnt_NR As Decimal?
  Private m_OrgDebit_Accounting_Dept_ID As Decimal?
  Private m_OrgDebit_Dept_Name_TX As String
  Private m_OrgCredit_Accounting_Dept_ID As Decimal?
  Private m_OrgCredit_Dept_Name_TX As String
  Private m_OrgEntry_DT As Date?
  Private m_OrgAccounting_Batch_ID As Decimal?

  ' parent list, if any
  Friend m_ParentList As V_GLEntriesReportCollection

  ''' <summary>
  ''' Calls the base LoadNew; every column field keeps its default of Nothing.
  ''' </summary>
  Public Sub New()
    LoadNew()
  End Sub

  ''' <summary>
  ''' Writes the fields directly instead of through the properties, so no change notifications fire
  ''' and LoadNew is not called; the Original* values stay Nothing until AcceptChanges.
  ''' </summary>
  Public Sub New( _
    ByVal nAccounting_Entry_ID As Decimal?, ByVal nDebit_ID As Decimal?, ByVal nDebit_Name_TX As String, ByVal nDebit_Link_TX As String, ByVal nCredit_ID As Decimal?, _
    ByVal nCredit_Name_TX As String, ByVal nCredit_Link_TX As String, ByVal nAmnt_NR As Decimal?, ByVal nDebit_Accounting_Dept_ID As Decimal?, ByVal nDebit_Dept_Name_TX As String, _
    ByVal nCredit_Accounting_Dept_ID As Decimal?, ByVal nCredit_Dept_Name_TX As String, ByVal nEntry_DT As Date?, ByVal nAccounting_Batch_ID As Decimal?)

    m_Accounting_Entry_ID = nAccounting_Entry_ID
    m_Debit_ID = nDebit_ID
    m_Debit_Name_TX = nDebit_Name_TX
    m_Debit_Link_TX = nDebit_Link_TX
    m_Credit_ID = nCredit_ID
    m_Credit_Name_TX = nCredit_Name_TX
    m_Credit_Link_TX = nCredit_Link_TX
    m_Amnt_NR = nAmnt_NR
    m_Debit_Accounting_Dept_ID = nDebit_Accounting_Dept_ID
    m_Debit_Dept_Name_TX = nDebit_Dept_Name_TX
    m_Credit_Accounting_Dept_ID = nCredit_Accounting_Dept_ID
    m_Credit_Dept_Name_TX = nCredit_Dept_Name_TX
    m_Entry_DT = nEntry_DT
    m_Accounting_Batch_ID = nAccounting_Batch_ID
  End Sub

  ''' <summary>
  ''' CancelEdit uses this list to take a new, cancelled row back out of its collection.
  ''' </summary>
  Public Property ParentList() As V_GLEntriesReportCollection
    Get
      Return m_ParentList
    End Get
    Set(ByVal Value As V_GLEntriesReportCollection)
      m_ParentList = Value
    End Set
  End Property

  ''' <summary>
  ''' Copies each current value into the baseline before the base class runs, so afterwards every
  ''' OriginalX property returns the same value as X.
  ''' </summary>
  Public Overrides Sub AcceptChanges()
    m_OrgAccounting_Entry_ID = m_Accounting_Entry_ID
    m_OrgDebit_ID = m_Debit_ID
    m_OrgDebit_Name_TX = m_Debit_Name_TX
    m_OrgDebit_Link_TX = m_Debit_Link_TX
    m_OrgCredit_ID = m_Credit_ID
    m_OrgCredit_Name_TX = m_Credit_Name_TX
    m_OrgCredit_Link_TX = m_Credit_Link_TX
    m_OrgAmnt_NR = m_Amnt_NR
    m_OrgDebit_Accounting_Dept_ID = m_Debit_Accounting_Dept_ID
    m_OrgDebit_Dept_Name_TX = m_Debit_Dept_Name_TX
    m_OrgCredit_Accounting_Dept_ID = m_Credit_Accounting_Dept_ID
    m_OrgCredit_Dept_Name_TX = m_Credit_Dept_Name_TX
    m_OrgEntry_DT = m_Entry_DT
    m_OrgAccounting_Batch_ID = m_Accounting_Batch_ID
    MyBase.AcceptChanges()
  End Sub


  ''' <summary>
  ''' The guard keeps the first snapshot when BeginEdit is called again before EndEdit or
  ''' CancelEdit: with Amnt_NR 10, BeginEdit, a set to 20, then BeginEdit again, a later CancelEdit
  ''' still restores 10, not 20.
  ''' </summary>
  Public Overrides Sub BeginEdit()
    If Not m_Editing Then
      m_OldAccounting_Entry_ID = m_Accounting_Entry_ID
      m_OldDebit_ID = m_Debit_ID
      m_OldDebit_Name_TX = m_Debit_Name_TX
      m_OldDebit_Link_TX = m_Debit_Link_TX
      m_OldCredit_ID = m_Credit_ID
      m_OldCredit_Name_TX = m_Credit_Name_TX
      m_OldCredit_Link_TX = m_Credit_Link_TX
      m_OldAmnt_NR = m_Amnt_NR
      m_OldDebit_Accounting_Dept_ID = m_Debit_Accounting_Dept_ID
      m_OldDebit_Dept_Name_TX = m_Debit_Dept_Name_TX
      m_OldCredit_Accounting_Dept_ID = m_Credit_Accounting_Dept_ID
      m_OldCredit_Dept_Name_TX = m_Credit_Dept_Name_TX
      m_OldEntry_DT = m_Entry_DT
      m_OldAccounting_Batch_ID = m_Accounting_Batch_ID
    End If
    m_Editing = True
  End Sub

  ''' <summary>
  ''' Restores the snapshot only while an edit is open, so calling it without BeginEdit leaves the
  ''' values untouched.
  ''' </summary>
  Public Overrides Sub CancelEdit()
    If m_Editing Then
      m_Accounting_Entry_ID = m_OldAccounting_Entry_ID
      m_Debit_ID = m_OldDebit_ID
      m_Debit_Name_TX = m_OldDebit_Name_TX
      m_Debit_Link_TX = m_OldDebit_Link_TX
      m_Credit_ID = m_OldCredit_ID
      m_Credit_Name_TX = m_OldCredit_Name_TX
      m_Credit_Link_TX = m_OldCredit_Link_TX
      m_Amnt_NR = m_OldAmnt_NR
      m_Debit_Accounting_Dept_ID = m_OldDebit_Accounting_Dept_ID
      m_Debit_Dept_Name_TX = m_OldDebit_Dept_Name_TX
      m_Credit_Accounting_Dept_ID = m_OldCredit_Accounting_Dept_ID
      m_Credit_Dept_Name_TX = m_OldCredit_Dept_Name_TX
      m_Entry_DT = m_OldEntry_DT
      m_Accounting_Batch_ID = m_OldAccounting_Batch_ID
    End If
    ' This removal does not depend on m_Editing, so a new row held in a parent list leaves that
    ' list on any CancelEdit call.
    If m_NewObject Then
      ' remove it from the list if added
      If Not m_ParentList Is Nothing Then
        m_ParentList.Remove(Me)
      End If
    End If
    m_Editing = False
  End Sub

  ''' <summary>
  ''' Plain property with no change notification, so setting it does not pass through the equality
  ''' checks the column setters use.
  ''' </summary>
  Public Property DtoGUID() As Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal Value As Guid)
      m_DtoGUID = Value
    End Set
  End Property

  ''' <summary>
  ''' The getter hands back a new nullable holding the same value. The setter assigns and notifies
  ''' in three cases: Nothing to a value, a value to Nothing, or one value to a different value.
  ''' Nothing to Nothing, or equal values, do neither. Decimal equality ignores scale: if 5.0 is
  ''' stored, setting 5.00 raises nothing and the field keeps 5.0.
  ''' </summary>
  Public Property Accounting_Entry_ID() As Decimal?
    Get
      If Not m_Accounting_Entry_ID.HasValue Then
        Return New Decimal?
      Else
        Return New Decimal?(m_Accounting_Entry_ID.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      If Value.HasValue And Not m_Accounting_Entry_ID.HasValue Then
        m_Accounting_Entry_ID = Value
        NotifyPropertyChanged("Accounting_Entry_ID")
      ElseIf Not Value.HasValue And m_Accounting_Entry_ID.HasValue Then
        m_Accounting_Entry_ID = Value
        NotifyPropertyChanged("Accounting_Entry_ID")
      ElseIf Value.HasValue AndAlso m_Accounting_Entry_ID.HasValue AndAlso _
          Not Value.Equals(m_Accounting_Entry_ID) Then
        m_Accounting_Entry_ID = Value
        NotifyPropertyChanged("Accounting_Entry_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same three-case change test as Accounting_Entry_ID.
  ''' </summary>
  Public Property Debit_ID() As Decimal?
    Get
      If Not m_Debit_ID.HasValue Then
        Return New Decimal?
      Else
        Return New Decimal?(m_Debit_ID.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      If Value.HasValue And Not m_Debit_ID.HasValue Then
        m_Debit_ID = Value
        NotifyPropertyChanged("Debit_ID")
      ElseIf Not Value.HasValue And m_Debit_ID.HasValue Then
        m_Debit_ID = Value
        NotifyPropertyChanged("Debit_ID")
      ElseIf Value.HasValue AndAlso m_Debit_ID.HasValue AndAlso _
          Not Value.Equals(m_Debit_ID) Then
        m_Debit_ID = Value
        NotifyPropertyChanged("Debit_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Nothing and "" count as the same empty state: setting "" over Nothing, or the reverse, changes
  ''' nothing and raises no event. Non-empty strings are compared by String.Equals, which is ordinal
  ''' and case-sensitive, so "Cash" to "cash" does raise an event.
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
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Debit_Name_TX) AndAlso _
          Not Value.Equals(m_Debit_Name_TX) Then
        m_Debit_Name_TX = Value
        NotifyPropertyChanged("Debit_Name_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same empty-equivalent rule and case-sensitive comparison as Debit_Name_TX.
  ''' </summary>
  Public Property Debit_Link_TX() As String
    Get
      Return m_Debit_Link_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Debit_Link_TX) Then
        m_Debit_Link_TX = Value
        NotifyPropertyChanged("Debit_Link_TX")
      ElseIf Not String.IsNullOrEmpty(m_Debit_Link_TX) And String.IsNullOrEmpty(Value) Then
        m_Debit_Link_TX = Value
        NotifyPropertyChanged("Debit_Link_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Debit_Link_TX) AndAlso _
          Not Value.Equals(m_Debit_Link_TX) Then
        m_Debit_Link_TX = Value
        NotifyPropertyChanged("Debit_Link_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same three-case change test as Accounting_Entry_ID.
  ''' </summary>
  Public Property Credit_ID() As Decimal?
    Get
      If Not m_Credit_ID.HasValue Then
        Return New Decimal?
      Else
        Return New Decimal?(m_Credit_ID.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      If Value.HasValue And Not m_Credit_ID.HasValue Then
        m_Credit_ID = Value
        NotifyPropertyChanged("Credit_ID")
      ElseIf Not Value.HasValue And m_Credit_ID.HasValue Then
        m_Credit_ID = Value
        NotifyPropertyChanged("Credit_ID")
      ElseIf Value.HasValue AndAlso m_Credit_ID.HasValue AndAlso _
          Not Value.Equals(m_Credit_ID) Then
        m_Credit_ID = Value
        NotifyPropertyChanged("Credit_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same empty-equivalent rule and case-sensitive comparison as Debit_Name_TX.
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
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Credit_Name_TX) AndAlso _
          Not Value.Equals(m_Credit_Name_TX) Then
        m_Credit_Name_TX = Value
        NotifyPropertyChanged("Credit_Name_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same empty-equivalent rule and case-sensitive comparison as Debit_Name_TX.
  ''' </summary>
  Public Property Credit_Link_TX() As String
    Get
      Return m_Credit_Link_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Credit_Link_TX) Then
        m_Credit_Link_TX = Value
        NotifyPropertyChanged("Credit_Link_TX")
      ElseIf Not String.IsNullOrEmpty(m_Credit_Link_TX) And String.IsNullOrEmpty(Value) Then
        m_Credit_Link_TX = Value
        NotifyPropertyChanged("Credit_Link_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Credit_Link_TX) AndAlso _
          Not Value.Equals(m_Credit_Link_TX) Then
        m_Credit_Link_TX = Value
        NotifyPropertyChanged("Credit_Link_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Decimal equality compares value, not scale: setting 10.50 over a stored 10.5 raises nothing
  ''' and leaves 10.5 in place.
  ''' </summary>
  Public Property Amnt_NR() As Decimal?
    Get
      If Not m_Amnt_NR.HasValue Then
        Return New Decimal?
      Else
        Return New Decimal?(m_Amnt_NR.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      If Value.HasValue And Not m_Amnt_NR.HasValue Then
        m_Amnt_NR = Value
        NotifyPropertyChanged("Amnt_NR")
      ElseIf Not Value.HasValue And m_Amnt_NR.HasValue Then
        m_Amnt_NR = Value
        NotifyPropertyChanged("Amnt_NR")
      ElseIf Value.HasValue AndAlso m_Amnt_NR.HasValue AndAlso _
          Not Value.Equals(m_Amnt_NR) Then
        m_Amnt_NR = Value
        NotifyPropertyChanged("Amnt_NR")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same three-case change test as Accounting_Entry_ID.
  ''' </summary>
  Public Property Debit_Accounting_Dept_ID() As Decimal?
    Get
      If Not m_Debit_Accounting_Dept_ID.HasValue Then
        Return New Decimal?
      Else
        Return New Decimal?(m_Debit_Accounting_Dept_ID.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      If Value.HasValue And Not m_Debit_Accounting_Dept_ID.HasValue Then
        m_Debit_Accounting_Dept_ID = Value
        NotifyPropertyChanged("Debit_Accounting_Dept_ID")
      ElseIf Not Value.HasValue And m_Debit_Accounting_Dept_ID.HasValue Then
        m_Debit_Accounting_Dept_ID = Value
        NotifyPropertyChanged("Debit_Accounting_Dept_ID")
      ElseIf Value.HasValue AndAlso m_Debit_Accounting_Dept_ID.HasValue AndAlso _
          Not Value.Equals(m_Debit_Accounting_Dept_ID) Then
        m_Debit_Accounting_Dept_ID = Value
        NotifyPropertyChanged("Debit_Accounting_Dept_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same empty-equivalent rule and case-sensitive comparison as Debit_Name_TX.
  ''' </summary>
  Public Property Debit_Dept_Name_TX() As String
    Get
      Return m_Debit_Dept_Name_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Debit_Dept_Name_TX) Then
        m_Debit_Dept_Name_TX = Value
        NotifyPropertyChanged("Debit_Dept_Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Debit_Dept_Name_TX) And String.IsNullOrEmpty(Value) Then
        m_Debit_Dept_Name_TX = Value
        NotifyPropertyChanged("Debit_Dept_Name_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Debit_Dept_Name_TX) AndAlso _
          Not Value.Equals(m_Debit_Dept_Name_TX) Then
        m_Debit_Dept_Name_TX = Value
        NotifyPropertyChanged("Debit_Dept_Name_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same three-case change test as Accounting_Entry_ID.
  ''' </summary>
  Public Property Credit_Accounting_Dept_ID() As Decimal?
    Get
      If Not m_Credit_Accounting_Dept_ID.HasValue Then
        Return New Decimal?
      Else
        Return New Decimal?(m_Credit_Accounting_Dept_ID.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      If Value.HasValue And Not m_Credit_Accounting_Dept_ID.HasValue Then
        m_Credit_Accounting_Dept_ID = Value
        NotifyPropertyChanged("Credit_Accounting_Dept_ID")
      ElseIf Not Value.HasValue And m_Credit_Accounting_Dept_ID.HasValue Then
        m_Credit_Accounting_Dept_ID = Value
        NotifyPropertyChanged("Credit_Accounting_Dept_ID")
      ElseIf Value.HasValue AndAlso m_Credit_Accounting_Dept_ID.HasValue AndAlso _
          Not Value.Equals(m_Credit_Accounting_Dept_ID) Then
        m_Credit_Accounting_Dept_ID = Value
        NotifyPropertyChanged("Credit_Accounting_Dept_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same empty-equivalent rule and case-sensitive comparison as Debit_Name_TX.
  ''' </summary>
  Public Property Credit_Dept_Name_TX() As String
    Get
      Return m_Credit_Dept_Name_TX
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Credit_Dept_Name_TX) Then
        m_Credit_Dept_Name_TX = Value
        NotifyPropertyChanged("Credit_Dept_Name_TX")
      ElseIf Not String.IsNullOrEmpty(m_Credit_Dept_Name_TX) And String.IsNullOrEmpty(Value) Then
        m_Credit_Dept_Name_TX = Value
        NotifyPropertyChanged("Credit_Dept_Name_TX")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Credit_Dept_Name_TX) AndAlso _
          Not Value.Equals(m_Credit_Dept_Name_TX) Then
        m_Credit_Dept_Name_TX = Value
        NotifyPropertyChanged("Credit_Dept_Name_TX")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Date equality compares ticks, so dates that differ by any time of day count as a change, while
  ''' two dates with equal ticks but a different Kind do not.
  ''' </summary>
  Public Property Entry_DT() As Date?
    Get
      If Not m_Entry_DT.HasValue Then
        Return New Date?
      Else
        Return New Date?(m_Entry_DT.Value)
      End If
    End Get
    Set(ByVal Value As Date?)
      If Value.HasValue And Not m_Entry_DT.HasValue Then
        m_Entry_DT = Value
        NotifyPropertyChanged("Entry_DT")
      ElseIf Not Value.HasValue And m_Entry_DT.HasValue Then
        m_Entry_DT = Value
        NotifyPropertyChanged("Entry_DT")
      ElseIf Value.HasValue AndAlso m_Entry_DT.HasValue AndAlso _
          Not Value.Equals(m_Entry_DT) Then
        m_Entry_DT = Value
        NotifyPropertyChanged("Entry_DT")
      End If
    End Set
  End Property

  ''' <summary>
  ''' Same three-case change test as Accounting_Entry_ID.
  ''' </summary>
  Public Property Accounting_Batch_ID() As Decimal?
    Get
      If Not m_Accounting_Batch_ID.HasValue Then
        Return New Decimal?
      Else
        Return New Decimal?(m_Accounting_Batch_ID.Value)
      End If
    End Get
    Set(ByVal Value As Decimal?)
      If Value.HasValue And Not m_Accounting_Batch_ID.HasValue Then
        m_Accounting_Batch_ID = Value
        NotifyPropertyChanged("Accounting_Batch_ID")
      ElseIf Not Value.HasValue And m_Accounting_Batch_ID.HasValue Then
        m_Accounting_Batch_ID = Value
        NotifyPropertyChanged("Accounting_Batch_ID")
      ElseIf Value.HasValue AndAlso m_Accounting_Batch_ID.HasValue AndAlso _
          Not Value.Equals(m_Accounting_Batch_ID) Then
        m_Accounting_Batch_ID = Value
        NotifyPropertyChanged("Accounting_Batch_ID")
      End If
    End Set
  End Property

  ''' <summary>
  ''' The Original* properties return the baseline from the last AcceptChanges; before the first one
  ''' they return Nothing even when the current value is set.
  ''' </summary>
  Public ReadOnly Property OriginalAccounting_Entry_ID() As Decimal?
    Get
      Return m_OrgAccounting_Entry_ID
    End Get
  End Property

  Public ReadOnly Property OriginalDebit_ID() As Decimal?
    Get
      Return m_OrgDebit_ID
    End Get
  End Property

  Public ReadOnly Property OriginalDebit_Name_TX() As String
    Get
      Return m_OrgDebit_Name_TX
    End Get
  End Property

  Public ReadOnly Property OriginalDebit_Link_TX() As String
    Get
      Return m_OrgDebit_Link_TX
    End Get
  End Property

  Public ReadOnly Property OriginalCredit_ID() As Decimal?
    Get
      Return m_OrgCredit_ID
    End Get
  End Property

  Public ReadOnly Property OriginalCredit_Name_TX() As String
    Get
      Return m_OrgCredit_Name_TX
    End Get
  End Property

  Public ReadOnly Property OriginalCredit_Link_TX() As String
    Get
      Return m_OrgCredit_Link_TX
    End Get
  End Property

  Public ReadOnly Property OriginalAmnt_NR() As Decimal?
    Get
      Return m_OrgAmnt_NR
    End Get
  End Property

  Public ReadOnly Property OriginalDebit_Accounting_Dept_ID() As Decimal?
    Get
      Return m_OrgDebit_Accounting_Dept_ID
    End Get
  End Property

  Public ReadOnly Property OriginalDebit_Dept_Name_TX() As String
    Get
      Return m_OrgDebit_Dept_Name_TX
    End Get
  End Property

  Public ReadOnly Property OriginalCredit_Accounting_Dept_ID() As Decimal?
    Get
      Return m_OrgCredit_Accounting_Dept_ID
    End Get
  End Property

  Public ReadOnly Property OriginalCredit_Dept_Name_TX() As String
    Get
      Return m_OrgCredit_Dept_Name_TX
    End Get
  End Property

  Public ReadOnly Property OriginalEntry_DT() As Date?
    Get
      Return m_OrgEntry_DT
    End Get
  End Property

  Public ReadOnly Property OriginalAccounting_Batch_ID() As Decimal?
    Get
      Return m_OrgAccounting_Batch_ID
    End Get
  End Property


  ''' <summary>
  ''' Returns Nothing for every row, so no column here acts as a key for code that reads PkId.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      Return Nothing
    End Get
  End Property

  ''' <summary>
  ''' Accepts the loaded values as the baseline by default.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_GLEntriesReport)
    LoadDataFromDto(dto, True)

  End Sub

  ''' <summary>
  ''' Setting columns through their properties applies the change tests: a Nothing string in the
  ''' transfer object does not replace a stored "", and an equal decimal keeps the stored scale.
  ''' AcceptChanges runs after EndDataLoad, so the baseline holds the loaded values. With Accept
  ''' False, the Original* values keep their earlier state. A Nothing transfer object throws at
  ''' dto.DtoGUID, after StartDataLoad has run but before EndDataLoad is reached.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_GLEntriesReport, ByVal Accept As Boolean)
    StartDataLoad()
    m_Dto = dto
    DtoGUID = dto.DtoGUID
    IsDeleted = dto.IsDeleted
    Accounting_Entry_ID = dto.Accounting_Entry_ID
    Debit_ID = dto.Debit_ID
    Debit_Name_TX = dto.Debit_Name_TX
    Debit_Link_TX = dto.Debit_Link_TX
    Credit_ID = dto.Credit_ID
    Credit_Name_TX = dto.Credit_Name_TX
    Credit_Link_TX = dto.Credit_Link_TX
    Amnt_NR = dto.Amnt_NR
    Debit_Accounting_Dept_ID = dto.Debit_Accounting_Dept_ID
    Debit_Dept_Name_TX = dto.Debit_Dept_Name_TX
    Credit_Accounting_Dept_ID = dto.Credit_Accounting_Dept_ID
    Credit_Dept_Name_TX = dto.Credit_Dept_Name_TX
    Entry_DT = dto.Entry_DT
    Accounting_Batch_ID = dto.Accounting_Batch_ID
    EndDataLoad()
    If Accept Then
      AcceptChanges()
    End If

    ' Runs after the optional accept step, so it always sees this row with its loaded values.
    LoadDataInChildDtos()

  End Sub

  ''' <summary>
  ''' Builds a new transfer object each call, reading every column through its getter.
  ''' </summary>
  Public Function GetDto() As PosCommon.dtoV_GLEntriesReport
    m_Dto = New PosCommon.dtoV_GLEntriesReport
    m_Dto.DtoGUID = DtoGUID
    m_Dto.IsDeleted = IsDeleted
    ' IsInserted takes precedence: an inserted row that also has changes carries only the
    ' IsInserted flag, and HasChanges stays at its default.
    If IsInserted Then
      m_Dto.IsInserted = True
    ElseIf HasChanges Then
      m_Dto.HasChanges = True
    End If

    m_Dto.Accounting_Entry_ID = Accounting_Entry_ID
    m_Dto.Debit_ID = Debit_ID
    m_Dto.Debit_Name_TX = Debit_Name_TX
    m_Dto.Debit_Link_TX = Debit_Link_TX
    m_Dto.Credit_ID = Credit_ID
    m_Dto.Credit_Name_TX = Credit_Name_TX
    m_Dto.Credit_Link_TX = Credit_Link_TX
    m_Dto.Amnt_NR = Amnt_NR
    m_Dto.Debit_Accounting_Dept_ID = Debit_Accounting_Dept_ID
    m_Dto.Debit_Dept_Name_TX = Debit_Dept_Name_TX
    m_Dto.Credit_Accounting_Dept_ID = Credit_Accounting_Dept_ID
    m_Dto.Credit_Dept_Name_TX = Credit_Dept_Name_TX
    m_Dto.Entry_DT = Entry_DT
    m_Dto.Accounting_Batch_ID = Accounting_Batch_ID

    ' Child transfer objects are gathered after all columns are set, and before the object is
    ' returned.
    GetChildDtos()
    Return m_Dto
  End Function

  ''' <summary>
  ''' Builds the copy with the parameterless constructor and copies the columns through the setters.
  ''' DtoGUID is new. IsDeleted, the parent list and the Original* baseline are not carried over, so
  ''' the clone's Original* values stay Nothing until it is accepted.
  ''' </summary>
  Public Function GetClone() As PosBeData.V_GLEntriesReport
    Return New PosBeData.V_GLEntriesReport With { _
      .DtoGUID = Guid.NewGuid(), _
      .Accounting_Entry_ID = Accounting_Entry_ID, _
      .Debit_ID = Debit_ID, _
      .Debit_Name_TX = Debit_Name_TX, _
      .Debit_Link_TX = Debit_Link_TX, _
      .Credit_ID = Credit_ID, _
      .Credit_Name_TX = Credit_Name_TX, _
      .Credit_Link_TX = Credit_Link_TX, _
      .Amnt_NR = Amnt_NR, _
      .Debit_Accounting_Dept_ID = Debit_Accounting_Dept_ID, _
      .Debit_Dept_Name_TX = Debit_Dept_Name_TX, _
      .Credit_Accounting_Dept_ID = Credit_Accounting_Dept_ID, _
      .Credit_Dept_Name_TX = Credit_Dept_Name_TX, _
      .Entry_DT = Entry_DT, _
      .Accounting_Batch_ID = Accounting_Batch_ID _
    }
  End Function

End Class
