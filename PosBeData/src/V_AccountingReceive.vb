' Holds one record of fifteen nullable Decimal and String values. Each value is kept in three
' copies: the current value, an edit snapshot that BeginEdit takes and CancelEdit restores, and an
' accepted baseline that AcceptChanges sets and the Original properties read. Property setters
' store a value and raise NotifyPropertyChanged only when it really changes; a Nullable without a
' value and a null or empty string both count as no value. Values arrive from a PosCommon DTO
' through LoadDataFromDto, which by default also accepts them as the baseline. They leave through
' GetDto, which builds a new DTO carrying insert or change flags. GetClone copies the current
' values into a new instance under a fresh Guid.
Option Strict Off
Imports Microsoft.VisualBasic
Imports System
Imports GalriVik

	
Partial Public Class V_AccountingReceive
	Inherits BaseBizDataObject
	
	''' <summary>
	''' Identity carried to and from the DTO. GetClone gives its copy a new Guid, so a clone and its
	''' source do not share this value.
	''' </summary>
	Private m_DtoGUID As System.Guid
	''' <summary>
	''' The last DTO loaded or built. LoadDataFromDto keeps the caller's object here, and each
	''' GetDto call replaces it with a newly created one.
	''' </summary>
	Private m_Dto As PosCommon.dtoV_AccountingReceive
    ''' <summary>
    ''' Current values: what the public properties read and write, and what GetDto and GetClone copy
    ''' out.
    ''' </summary>
    Private m_Debit_Accounting_Account_ID As System.Nullable(Of Decimal)
	Private m_Credit_Accounting_Account_ID As System.Nullable(Of Decimal)
	Private m_Amnt_NR As System.Nullable(Of Decimal)
	Private m_Accounting_Batch_ID As System.Nullable(Of Decimal)
    Private m_Imported_YN As String
    Private m_Accounting_Link_ID As String
    Private m_Credit_Account_TX As String
    Private m_Credit_Name_TX As String
    Private m_Debit_Account_TX As String
    Private m_Debit_Name_TX As String
    Private m_Debit_Accounting_Dept_ID As System.Nullable(Of Decimal)
    Private m_Credit_Accounting_Dept_ID As System.Nullable(Of Decimal)
    Private m_Debit_Dept_TX As String
    Private m_Credit_Dept_TX As String
    Private m_Inventory_Receive_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Edit snapshot. BeginEdit fills it only when no edit is open, and CancelEdit copies it back.
    ''' No other member here reads or writes it.
    ''' </summary>
    Private m_OldDebit_Accounting_Account_ID As System.Nullable(Of Decimal)
	Private m_OldCredit_Accounting_Account_ID As System.Nullable(Of Decimal)
	Private m_OldAmnt_NR As System.Nullable(Of Decimal)
	Private m_OldAccounting_Batch_ID As System.Nullable(Of Decimal)
    Private m_OldImported_YN As String
    Private m_OldAccounting_Link_ID As String
    Private m_OldCredit_Account_TX As String
    Private m_OldCredit_Name_TX As String
    Private m_OldDebit_Account_TX As String
    Private m_OldDebit_Name_TX As String
    Private m_OldDebit_Accounting_Dept_ID As System.Nullable(Of Decimal)
    Private m_OldCredit_Accounting_Dept_ID As System.Nullable(Of Decimal)
    Private m_OldDebit_Dept_TX As String
    Private m_OldCredit_Dept_TX As String
    Private m_OldInventory_Receive_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Accepted baseline. Only AcceptChanges writes it, and the Original properties expose it, so
    ''' it differs from the current values wherever a change has not yet been accepted.
    ''' </summary>
    Private m_OrgDebit_Accounting_Account_ID As System.Nullable(Of Decimal)
	Private m_OrgCredit_Accounting_Account_ID As System.Nullable(Of Decimal)
	Private m_OrgAmnt_NR As System.Nullable(Of Decimal)
	Private m_OrgAccounting_Batch_ID As System.Nullable(Of Decimal)
    Private m_OrgImported_YN As String
    Private m_OrgAccounting_Link_ID As String
    Private m_OrgCredit_Account_TX As String
    Private m_OrgCredit_Name_TX As String
    Private m_OrgDebit_Account_TX As String
    Private m_OrgDebit_Name_TX As String
    Private m_OrgDebit_Accounting_Dept_ID As System.Nullable(Of Decimal)
    Private m_OrgCredit_Accounting_Dept_ID As System.Nullable(Of Decimal)
    Private m_OrgDebit_Dept_TX As String
    Private m_OrgCredit_Dept_TX As String
    Private m_OrgInventory_Receive_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Owning collection, used by CancelEdit to drop a new object. Friend access lets code in the
    ''' same assembly set it directly as well as through ParentList.
    ''' </summary>
    Friend m_ParentList As V_AccountingReceiveCollection
	
    ''' <summary>
    ''' Parameterless constructor, also used by GetClone; it leaves the starting state to LoadNew,
    ''' which runs after the base constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields directly, so no NotifyPropertyChanged is raised and LoadNew is not
    ''' called. The Org and Old copies stay empty until AcceptChanges or BeginEdit runs, so the
    ''' Original properties return Nothing for a record built this way until it is accepted.
    ''' </summary>
    Public Sub New(ByVal nDebit_Accounting_Account_ID As System.Nullable(Of Decimal), ByVal nCredit_Accounting_Account_ID As System.Nullable(Of Decimal), ByVal nAmnt_NR As System.Nullable(Of Decimal), ByVal nAccounting_Batch_ID As System.Nullable(Of Decimal), ByVal nImported_YN As String, ByVal nAccounting_Link_ID As String, ByVal nCredit_Account_TX As String, ByVal nCredit_Name_TX As String, ByVal nDebit_Account_TX As String, ByVal nDebit_Name_TX As String, ByVal nDebit_Accounting_Dept_ID As System.Nullable(Of Decimal), ByVal nCredit_Accounting_Dept_ID As System.Nullable(Of Decimal), ByVal nDebit_Dept_TX As String, ByVal nCredit_Dept_TX As String, ByVal nInventory_Receive_ID As System.Nullable(Of Decimal))
        MyBase.New()
        m_Debit_Accounting_Account_ID = nDebit_Accounting_Account_ID
        m_Credit_Accounting_Account_ID = nCredit_Accounting_Account_ID
        m_Amnt_NR = nAmnt_NR
        m_Accounting_Batch_ID = nAccounting_Batch_ID
        m_Imported_YN = nImported_YN
        m_Accounting_Link_ID = nAccounting_Link_ID
        m_Credit_Account_TX = nCredit_Account_TX
        m_Credit_Name_TX = nCredit_Name_TX
        m_Debit_Account_TX = nDebit_Account_TX
        m_Debit_Name_TX = nDebit_Name_TX
        m_Debit_Accounting_Dept_ID = nDebit_Accounting_Dept_ID
        m_Credit_Accounting_Dept_ID = nCredit_Accounting_Dept_ID
        m_Debit_Dept_TX = nDebit_Dept_TX
        m_Credit_Dept_TX = nCredit_Dept_TX
        m_Inventory_Receive_ID = nInventory_Receive_ID
    End Sub

    ''' <summary>
    ''' Read by CancelEdit to decide whether a new object must be removed from its collection;
    ''' setting it to Nothing turns that removal off.
    ''' </summary>
    Public Property ParentList() As V_AccountingReceiveCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_AccountingReceiveCollection)
            m_ParentList = value
        End Set
    End Property
	
	    ''' <summary>
	    ''' Makes the current values the new baseline for the Original properties, then runs the
	    ''' base class accept step. The copies are made before the base call, so the baseline
	    ''' already matches the current values when that step runs.
	    ''' </summary>
	    Public Overrides Sub AcceptChanges()
        m_OrgDebit_Accounting_Account_ID = m_Debit_Accounting_Account_ID
        m_OrgCredit_Accounting_Account_ID = m_Credit_Accounting_Account_ID
        m_OrgAmnt_NR = m_Amnt_NR
        m_OrgAccounting_Batch_ID = m_Accounting_Batch_ID
        m_OrgImported_YN = m_Imported_YN
        m_OrgAccounting_Link_ID = m_Accounting_Link_ID
        m_OrgCredit_Account_TX = m_Credit_Account_TX
        m_OrgCredit_Name_TX = m_Credit_Name_TX
        m_OrgDebit_Account_TX = m_Debit_Account_TX
        m_OrgDebit_Name_TX = m_Debit_Name_TX
        m_OrgDebit_Accounting_Dept_ID = m_Debit_Accounting_Dept_ID
        m_OrgCredit_Accounting_Dept_ID = m_Credit_Accounting_Dept_ID
        m_OrgDebit_Dept_TX = m_Debit_Dept_TX
        m_OrgCredit_Dept_TX = m_Credit_Dept_TX
        m_OrgInventory_Receive_ID = m_Inventory_Receive_ID
        MyBase.AcceptChanges()
    End Sub
	
	''' <summary>
	''' The snapshot is taken only when no edit is open, so a repeated BeginEdit keeps the first
	''' snapshot. For example, with Amnt_NR at 5: BeginEdit, set 7, BeginEdit again, set 9, then
	''' CancelEdit restores 5, not 7.
	''' </summary>
	Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldDebit_Accounting_Account_ID = m_Debit_Accounting_Account_ID
            m_OldCredit_Accounting_Account_ID = m_Credit_Accounting_Account_ID
            m_OldAmnt_NR = m_Amnt_NR
            m_OldAccounting_Batch_ID = m_Accounting_Batch_ID
            m_OldImported_YN = m_Imported_YN
            m_OldAccounting_Link_ID = m_Accounting_Link_ID
            m_OldCredit_Account_TX = m_Credit_Account_TX
            m_OldCredit_Name_TX = m_Credit_Name_TX
            m_OldDebit_Account_TX = m_Debit_Account_TX
            m_OldDebit_Name_TX = m_Debit_Name_TX
            m_OldDebit_Accounting_Dept_ID = m_Debit_Accounting_Dept_ID
            m_OldCredit_Accounting_Dept_ID = m_Credit_Accounting_Dept_ID
            m_OldDebit_Dept_TX = m_Debit_Dept_TX
            m_OldCredit_Dept_TX = m_Credit_Dept_TX
            m_OldInventory_Receive_ID = m_Inventory_Receive_ID
        End If
        ' Set even when already true, so any number of BeginEdit calls is closed by a single
        ' CancelEdit.
        m_Editing = True
    End Sub
	
	''' <summary>
	''' Restores by writing the fields directly, not through the properties, so bound listeners get
	''' no NotifyPropertyChanged for the values put back.
	''' </summary>
	Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Debit_Accounting_Account_ID = m_OldDebit_Accounting_Account_ID
            m_Credit_Accounting_Account_ID = m_OldCredit_Accounting_Account_ID
            m_Amnt_NR = m_OldAmnt_NR
            m_Accounting_Batch_ID = m_OldAccounting_Batch_ID
            m_Imported_YN = m_OldImported_YN
            m_Accounting_Link_ID = m_OldAccounting_Link_ID
            m_Credit_Account_TX = m_OldCredit_Account_TX
            m_Credit_Name_TX = m_OldCredit_Name_TX
            m_Debit_Account_TX = m_OldDebit_Account_TX
            m_Debit_Name_TX = m_OldDebit_Name_TX
            m_Debit_Accounting_Dept_ID = m_OldDebit_Accounting_Dept_ID
            m_Credit_Accounting_Dept_ID = m_OldCredit_Accounting_Dept_ID
            m_Debit_Dept_TX = m_OldDebit_Dept_TX
            m_Credit_Dept_TX = m_OldCredit_Dept_TX
            m_Inventory_Receive_ID = m_OldInventory_Receive_ID
        End If
        ' This removal does not depend on m_Editing. A new object with a parent list leaves that
        ' list on every CancelEdit, whether or not BeginEdit was called first.
        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Cleared after the restore so that the next BeginEdit takes a fresh snapshot of whatever
        ' the values are then.
        m_Editing = False
    End Sub
	
	Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
	
	Public Property Debit_Accounting_Account_ID() As System.Nullable(Of Decimal)
        Get
            ' When the field has no value, Return Nothing yields a Nullable without a value, the
            ' same result that returning the field would give.
            If Not m_Debit_Accounting_Account_ID.HasValue Then
                Return Nothing
            End If
            Return m_Debit_Accounting_Account_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Three cases store the value and notify: empty to value, value to empty, and two
            ' values that differ. Empty to empty and equal values do nothing. The first two tests
            ' use non-short-circuit And, which evaluates both HasValue checks; neither can throw.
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
	
	Public Property Credit_Accounting_Account_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Credit_Accounting_Account_ID.HasValue Then
                Return Nothing
            End If
            Return m_Credit_Accounting_Account_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Same three-case rule as Debit_Accounting_Account_ID, so rebinding the same ID raises
            ' no event.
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
	
	Public Property Amnt_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Amnt_NR.HasValue Then
                Return Nothing
            End If
            Return m_Amnt_NR
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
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
	
	Public Property Accounting_Batch_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Accounting_Batch_ID.HasValue Then
                Return Nothing
            End If
            Return m_Accounting_Batch_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Setting Nothing on a record that holds a batch ID clears it and notifies. Setting
            ' Nothing again is silent, because both sides are then empty.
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
	
	Public Property Imported_YN() As String
        Get
            ' Returns the stored reference unchanged, so callers may see Nothing or "" depending
            ' on what was last stored.
            Return m_Imported_YN
        End Get
        Set(ByVal Value As String)
            ' IsNullOrEmpty treats Nothing and "" as the same empty state. If the field is Nothing
            ' and "" comes in, none of the three branches matches, so the field stays Nothing and
            ' nothing is raised. A stored "" likewise stays "" when Nothing comes in.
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
	
	Public Property Accounting_Link_ID() As String
        Get
            Return m_Accounting_Link_ID
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Accounting_Link_ID) Then
                m_Accounting_Link_ID = Value
                NotifyPropertyChanged("Accounting_Link_ID")
            ElseIf Not String.IsNullOrEmpty(m_Accounting_Link_ID) And String.IsNullOrEmpty(Value) Then
                m_Accounting_Link_ID = Value
                NotifyPropertyChanged("Accounting_Link_ID")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Accounting_Link_ID) AndAlso Not Value.Equals(m_Accounting_Link_ID) Then
                m_Accounting_Link_ID = Value
                NotifyPropertyChanged("Accounting_Link_ID")
            End If
        End Set
    End Property
	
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
	
	Public Property Debit_Accounting_Dept_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Debit_Accounting_Dept_ID.HasValue Then
                Return Nothing
            End If
            Return m_Debit_Accounting_Dept_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' A department ID of 0 has a value, so moving between 0 and Nothing counts as a change
            ' in either direction.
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
	
	Public Property Credit_Accounting_Dept_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Credit_Accounting_Dept_ID.HasValue Then
                Return Nothing
            End If
            Return m_Credit_Accounting_Dept_ID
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
	
	Public Property Inventory_Receive_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Inventory_Receive_ID.HasValue Then
                Return Nothing
            End If
            Return m_Inventory_Receive_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Same three-case Nullable rule as the other ID properties; LoadDataFromDto sets it
            ' last among the values it loads.
            If Value.HasValue And Not m_Inventory_Receive_ID.HasValue Then
                m_Inventory_Receive_ID = Value
                NotifyPropertyChanged("Inventory_Receive_ID")
            ElseIf m_Inventory_Receive_ID.HasValue And Not Value.HasValue Then
                m_Inventory_Receive_ID = Value
                NotifyPropertyChanged("Inventory_Receive_ID")
            ElseIf Value.HasValue AndAlso m_Inventory_Receive_ID.HasValue AndAlso Not Value.Equals(m_Inventory_Receive_ID) Then
                m_Inventory_Receive_ID = Value
                NotifyPropertyChanged("Inventory_Receive_ID")
            End If
        End Set
    End Property
	
	''' <summary>
	''' Reads the baseline from the last AcceptChanges, not the edit snapshot. After LoadDataFromDto
	''' with Accept True it equals the loaded DTO value until the next accept, whatever edits
	''' follow.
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
	
	''' <summary>
	''' Because AcceptChanges copies the stored string as it is, this can be Nothing or "" for the
	''' same empty state, depending on what was stored.
	''' </summary>
	Public ReadOnly Property OriginalImported_YN() As String
        Get
            Return m_OrgImported_YN
        End Get
    End Property
	
	Public ReadOnly Property OriginalAccounting_Link_ID() As String
        Get
            Return m_OrgAccounting_Link_ID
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
	
	''' <summary>
	''' Last of the fifteen baseline readers; like the rest, it has no setter, so only AcceptChanges
	''' can move it.
	''' </summary>
	Public ReadOnly Property OriginalInventory_Receive_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgInventory_Receive_ID
        End Get
    End Property
	
	''' <summary>
	''' Always returns Nothing, so this type provides no key value through PkId.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property
	
	''' <summary>
	''' Loads and accepts in one step, so the loaded values also become the Original baseline.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_AccountingReceive)
        LoadDataFromDto(dto, True)

    End Sub
    ''' <summary>
    ''' Copies every value from dto through the property setters, so the change rules above decide
    ''' what is stored and which events fire. dto must not be Nothing, because its members are read
    ''' without a check.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_AccountingReceive, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        ' Uses the DTO's own Guid, so a later GetDto sends back the same identity that was loaded.
        DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        ' A DTO value without a value clears a field that held one. A DTO string of "" leaves a
        ' Nothing field as Nothing, per the string setter rule.
        Debit_Accounting_Account_ID = dto.Debit_Accounting_Account_ID
        Credit_Accounting_Account_ID = dto.Credit_Accounting_Account_ID
        Amnt_NR = dto.Amnt_NR
        Accounting_Batch_ID = dto.Accounting_Batch_ID
        Imported_YN = dto.Imported_YN
        Accounting_Link_ID = dto.Accounting_Link_ID
        Credit_Account_TX = dto.Credit_Account_TX
        Credit_Name_TX = dto.Credit_Name_TX
        Debit_Account_TX = dto.Debit_Account_TX
        Debit_Name_TX = dto.Debit_Name_TX
        Debit_Accounting_Dept_ID = dto.Debit_Accounting_Dept_ID
        Credit_Accounting_Dept_ID = dto.Credit_Accounting_Dept_ID
        Debit_Dept_TX = dto.Debit_Dept_TX
        Credit_Dept_TX = dto.Credit_Dept_TX
        Inventory_Receive_ID = dto.Inventory_Receive_ID
        EndDataLoad()
        ' Accept runs after EndDataLoad, so the baseline is taken from the fully loaded values.
        ' With Accept False the Original properties keep their earlier values, and any field that
        ' changed now differs from its baseline.
        If Accept Then AcceptChanges()
        ' Runs last, after any accept, with m_Dto already pointing at the DTO just loaded.
        LoadDataInChildDtos()
    End Sub
	''' <summary>
	''' Builds a new DTO on every call and keeps it in m_Dto, replacing the object LoadDataFromDto
	''' stored, so a DTO obtained earlier is not modified by later calls.
	''' </summary>
	Public Function GetDto() As PosCommon.dtoV_AccountingReceive
        m_Dto = New PosCommon.dtoV_AccountingReceive
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence over HasChanges. An inserted record sends IsInserted True
        ' and leaves HasChanges at the DTO's default, and a record that is neither sends both at
        ' their defaults.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        ' Values are read through the properties, so the DTO gets the current values, not the
        ' baseline or the edit snapshot.
        m_Dto.Debit_Accounting_Account_ID = Debit_Accounting_Account_ID
        m_Dto.Credit_Accounting_Account_ID = Credit_Accounting_Account_ID
        m_Dto.Amnt_NR = Amnt_NR
        m_Dto.Accounting_Batch_ID = Accounting_Batch_ID
        m_Dto.Imported_YN = Imported_YN
        m_Dto.Accounting_Link_ID = Accounting_Link_ID
        m_Dto.Credit_Account_TX = Credit_Account_TX
        m_Dto.Credit_Name_TX = Credit_Name_TX
        m_Dto.Debit_Account_TX = Debit_Account_TX
        m_Dto.Debit_Name_TX = Debit_Name_TX
        m_Dto.Debit_Accounting_Dept_ID = Debit_Accounting_Dept_ID
        m_Dto.Credit_Accounting_Dept_ID = Credit_Accounting_Dept_ID
        m_Dto.Debit_Dept_TX = Debit_Dept_TX
        m_Dto.Credit_Dept_TX = Credit_Dept_TX
        m_Dto.Inventory_Receive_ID = Inventory_Receive_ID
        ' m_Dto already holds the new DTO when GetChildDtos runs, and the same object is returned
        ' afterwards.
        GetChildDtos()
        Return m_Dto
    End Function
	
	Public Function GetClone() As V_AccountingReceive
        ' New() runs LoadNew first; then the object initializer assigns each value through its
        ' property setter, so the clone raises NotifyPropertyChanged for values that differ from
        ' its starting state. IsDeleted, ParentList, the edit snapshot and the Original baseline
        ' are not copied, and the new Guid keeps the clone's DTO identity separate from the
        ' source.
        Return New V_AccountingReceive With {.DtoGUID = System.Guid.NewGuid(), .Debit_Accounting_Account_ID = Me.Debit_Accounting_Account_ID, .Credit_Accounting_Account_ID = Me.Credit_Accounting_Account_ID, .Amnt_NR = Me.Amnt_NR, .Accounting_Batch_ID = Me.Accounting_Batch_ID, .Imported_YN = Me.Imported_YN, .Accounting_Link_ID = Me.Accounting_Link_ID, .Credit_Account_TX = Me.Credit_Account_TX, .Credit_Name_TX = Me.Credit_Name_TX, .Debit_Account_TX = Me.Debit_Account_TX, .Debit_Name_TX = Me.Debit_Name_TX, .Debit_Accounting_Dept_ID = Me.Debit_Accounting_Dept_ID, .Credit_Accounting_Dept_ID = Me.Credit_Accounting_Dept_ID, .Debit_Dept_TX = Me.Debit_Dept_TX, .Credit_Dept_TX = Me.Credit_Dept_TX, .Inventory_Receive_ID = Me.Inventory_Receive_ID}
    End Function
	
End Class
