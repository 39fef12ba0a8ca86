' Holds one accounting line with debit and credit account IDs, an amount, a batch ID, an imported
' flag, department IDs and their display texts, and lets it be bound, edited and saved. The
' thirteen values live in three parallel sets of fields: the current values behind the public
' properties, an edit snapshot taken by BeginEdit and restored by CancelEdit, and an accepted
' baseline set by AcceptChanges and exposed by the Original properties. LoadDataFromDto fills the
' object from a data transfer object, GetDto builds a new one from the current values, and
' GetClone copies the values into a fresh object. Each setter raises a property-changed
' notification only when the stored value really changes.
Imports System
Imports PosCommon

Partial Public Class V_AccountingMfgWorkOrder
	Inherits GalriVik.BaseBizDataObject
	''' <summary>
	''' Identity copied from the loaded DTO and written back by GetDto, so a DTO that makes a round
	''' trip keeps the same GUID.
	''' </summary>
	Dim m_DtoGUID As Guid
	''' <summary>
	''' Most recent DTO this object was loaded from or built into; GetDto replaces it on every call.
	''' </summary>
	Dim m_Dto As dtoV_AccountingMfgWorkOrder
	''' <summary>
	''' Current values behind the public properties; the Old and Org sets below mirror these
	''' thirteen fields one for one.
	''' </summary>
	Dim m_Debit_Accounting_Account_ID As decimal?
	Dim m_Credit_Accounting_Account_ID As decimal?
	Dim m_Amnt_NR As decimal?
	Dim m_Accounting_Batch_ID As decimal?
	Dim m_Imported_YN As String
	Dim m_Credit_Account_TX As String
	Dim m_Credit_Name_TX As String
	Dim m_Debit_Account_TX As String
	Dim m_Debit_Name_TX As String
	Dim m_Debit_Accounting_Dept_ID As decimal?
	Dim m_Credit_Accounting_Dept_ID As decimal?
	Dim m_Debit_Dept_TX As String
	Dim m_Credit_Dept_TX As String
	''' <summary>
	''' Snapshot taken on the first BeginEdit of an edit and copied back by CancelEdit; not read
	''' anywhere else.
	''' </summary>
	Dim m_OldDebit_Accounting_Account_ID As decimal?
	Dim m_OldCredit_Accounting_Account_ID As decimal?
	Dim m_OldAmnt_NR As decimal?
	Dim m_OldAccounting_Batch_ID As decimal?
	Dim m_OldImported_YN As String
	Dim m_OldCredit_Account_TX As String
	Dim m_OldCredit_Name_TX As String
	Dim m_OldDebit_Account_TX As String
	Dim m_OldDebit_Name_TX As String
	Dim m_OldDebit_Accounting_Dept_ID As decimal?
	Dim m_OldCredit_Accounting_Dept_ID As decimal?
	Dim m_OldDebit_Dept_TX As String
	Dim m_OldCredit_Dept_TX As String
	''' <summary>
	''' Accepted baseline written by AcceptChanges and exposed read-only through the Original
	''' properties; stays Nothing until AcceptChanges first runs.
	''' </summary>
	Dim m_OrgDebit_Accounting_Account_ID As decimal?
	Dim m_OrgCredit_Accounting_Account_ID As decimal?
	Dim m_OrgAmnt_NR As decimal?
	Dim m_OrgAccounting_Batch_ID As decimal?
	Dim m_OrgImported_YN As String
	Dim m_OrgCredit_Account_TX As String
	Dim m_OrgCredit_Name_TX As String
	Dim m_OrgDebit_Account_TX As String
	Dim m_OrgDebit_Name_TX As String
	Dim m_OrgDebit_Accounting_Dept_ID As decimal?
	Dim m_OrgCredit_Accounting_Dept_ID As decimal?
	Dim m_OrgDebit_Dept_TX As String
	Dim m_OrgCredit_Dept_TX As String
	''' <summary>
	''' Owning collection; CancelEdit uses it to remove an object that is still new, so it must be
	''' set by whoever adds the item to the list.
	''' </summary>
	Friend m_ParentList As V_AccountingMfgWorkOrderCollection
	''' <summary>
	''' Leaves all values at Nothing and lets the base class mark the object as new through LoadNew.
	''' </summary>
	Public Sub New()
		MyBase.New()
		Me.LoadNew()
	End Sub
	''' <summary>
	''' Writes the fields directly rather than through the setters, so no notifications are raised;
	''' LoadNew is not called and the Original values stay Nothing until AcceptChanges.
	''' </summary>
	Public Sub New(ByVal nDebit_Accounting_Account_ID As Nullable(Of decimal), ByVal nCredit_Accounting_Account_ID As Nullable(Of decimal), ByVal nAmnt_NR As Nullable(Of decimal), ByVal nAccounting_Batch_ID As Nullable(Of decimal), ByVal nImported_YN As String, ByVal nCredit_Account_TX As String, ByVal nCredit_Name_TX As String, ByVal nDebit_Account_TX As String, ByVal nDebit_Name_TX As String, ByVal nDebit_Accounting_Dept_ID As Nullable(Of decimal), ByVal nCredit_Accounting_Dept_ID As Nullable(Of decimal), ByVal nDebit_Dept_TX As String, ByVal nCredit_Dept_TX As String)
		MyBase.New()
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
	Public Property ParentList() As V_AccountingMfgWorkOrderCollection
		Get
			Return m_ParentList
		End Get
		Set
			m_ParentList = value
		End Set
	End Property
	''' <summary>
	''' The current values become the baseline before the base class clears its own change state, so
	''' Original properties and change flags agree afterwards.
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
	''' The snapshot is taken only when no edit is open, so repeated BeginEdit calls keep the state
	''' from before the first one and a later CancelEdit goes back to it.
	''' </summary>
	Public Overrides Sub BeginEdit()
		If Not Me.m_Editing Then
			Me.m_OldDebit_Accounting_Account_ID = Me.m_Debit_Accounting_Account_ID
			Me.m_OldCredit_Accounting_Account_ID = Me.m_Credit_Accounting_Account_ID
			Me.m_OldAmnt_NR = Me.m_Amnt_NR
			Me.m_OldAccounting_Batch_ID = Me.m_Accounting_Batch_ID
			Me.m_OldImported_YN = Me.m_Imported_YN
			Me.m_OldCredit_Account_TX = Me.m_Credit_Account_TX
			Me.m_OldCredit_Name_TX = Me.m_Credit_Name_TX
			Me.m_OldDebit_Account_TX = Me.m_Debit_Account_TX
			Me.m_OldDebit_Name_TX = Me.m_Debit_Name_TX
			Me.m_OldDebit_Accounting_Dept_ID = Me.m_Debit_Accounting_Dept_ID
			Me.m_OldCredit_Accounting_Dept_ID = Me.m_Credit_Accounting_Dept_ID
			Me.m_OldDebit_Dept_TX = Me.m_Debit_Dept_TX
			Me.m_OldCredit_Dept_TX = Me.m_Credit_Dept_TX
		End If
		Me.m_Editing = True
	End Sub
	''' <summary>
	''' Restores the snapshot by writing the fields directly, so bound views get no PropertyChanged
	''' for the rolled-back values.
	''' </summary>
	Public Overrides Sub CancelEdit()
		If Me.m_Editing Then
			Me.m_Debit_Accounting_Account_ID = Me.m_OldDebit_Accounting_Account_ID
			Me.m_Credit_Accounting_Account_ID = Me.m_OldCredit_Accounting_Account_ID
			Me.m_Amnt_NR = Me.m_OldAmnt_NR
			Me.m_Accounting_Batch_ID = Me.m_OldAccounting_Batch_ID
			Me.m_Imported_YN = Me.m_OldImported_YN
			Me.m_Credit_Account_TX = Me.m_OldCredit_Account_TX
			Me.m_Credit_Name_TX = Me.m_OldCredit_Name_TX
			Me.m_Debit_Account_TX = Me.m_OldDebit_Account_TX
			Me.m_Debit_Name_TX = Me.m_OldDebit_Name_TX
			Me.m_Debit_Accounting_Dept_ID = Me.m_OldDebit_Accounting_Dept_ID
			Me.m_Credit_Accounting_Dept_ID = Me.m_OldCredit_Accounting_Dept_ID
			Me.m_Debit_Dept_TX = Me.m_OldDebit_Dept_TX
			Me.m_Credit_Dept_TX = Me.m_OldCredit_Dept_TX
		End If
		' Runs even when no edit was open: an object still flagged new that sits in a parent list
		' is taken out of it, which discards a row that was added and then cancelled.
		If (Me.m_NewObject And (Not Me.m_ParentList Is Nothing)) Then Me.m_ParentList.Remove(Me)
		Me.m_Editing = False
	End Sub
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set
			m_DtoGUID = value
		End Set
	End Property
	''' <summary>
	''' The getter returns Nothing or a nullable carrying the same value, which equals the field
	''' itself.
	''' </summary>
	Public Property Debit_Accounting_Account_ID() As decimal?
		Get
			If Not m_Debit_Accounting_Account_ID.HasValue Then
				Return Nothing
			Else
				Return New decimal?(m_Debit_Accounting_Account_ID.Value)
			End If
		End Get
		Set
			' The setter stores and notifies in three cases only: Nothing to a value, a value to
			' Nothing, or one value to a different value. Setting Nothing over Nothing or an equal
			' value does nothing.
			If value.HasValue And Not m_Debit_Accounting_Account_ID.HasValue Then
				m_Debit_Accounting_Account_ID = value
				MyBase.NotifyPropertyChanged("Debit_Accounting_Account_ID")
			ElseIf m_Debit_Accounting_Account_ID.HasValue And Not value.HasValue Then
				m_Debit_Accounting_Account_ID = value
				MyBase.NotifyPropertyChanged("Debit_Accounting_Account_ID")
			ElseIf value.HasValue AndAlso m_Debit_Accounting_Account_ID.HasValue AndAlso Not value.Equals(m_Debit_Accounting_Account_ID) Then
				m_Debit_Accounting_Account_ID = value
				MyBase.NotifyPropertyChanged("Debit_Accounting_Account_ID")
			End If
		End Set
	End Property
	''' <summary>
	''' Same three-case change rule as Debit_Accounting_Account_ID.
	''' </summary>
	Public Property Credit_Accounting_Account_ID() As decimal?
		Get
			If Not m_Credit_Accounting_Account_ID.HasValue Then
				Return Nothing
			Else
				Return New decimal?(m_Credit_Accounting_Account_ID.Value)
			End If
		End Get
		Set
			If value.HasValue And Not m_Credit_Accounting_Account_ID.HasValue Then
				m_Credit_Accounting_Account_ID = value
				MyBase.NotifyPropertyChanged("Credit_Accounting_Account_ID")
			ElseIf m_Credit_Accounting_Account_ID.HasValue And Not value.HasValue Then
				m_Credit_Accounting_Account_ID = value
				MyBase.NotifyPropertyChanged("Credit_Accounting_Account_ID")
			ElseIf value.HasValue AndAlso m_Credit_Accounting_Account_ID.HasValue AndAlso Not value.Equals(m_Credit_Accounting_Account_ID) Then
				m_Credit_Accounting_Account_ID = value
				MyBase.NotifyPropertyChanged("Credit_Accounting_Account_ID")
			End If
		End Set
	End Property
	''' <summary>
	''' Same three-case change rule; with 10 stored, setting 10 is silent, setting Nothing clears it
	''' and notifies.
	''' </summary>
	Public Property Amnt_NR() As decimal?
		Get
			If Not m_Amnt_NR.HasValue Then
				Return Nothing
			Else
				Return New decimal?(m_Amnt_NR.Value)
			End If
		End Get
		Set
			If value.HasValue And Not m_Amnt_NR.HasValue Then
				m_Amnt_NR = value
				MyBase.NotifyPropertyChanged("Amnt_NR")
			ElseIf m_Amnt_NR.HasValue And Not value.HasValue Then
				m_Amnt_NR = value
				MyBase.NotifyPropertyChanged("Amnt_NR")
			ElseIf value.HasValue AndAlso m_Amnt_NR.HasValue AndAlso Not value.Equals(m_Amnt_NR) Then
				m_Amnt_NR = value
				MyBase.NotifyPropertyChanged("Amnt_NR")
			End If
		End Set
	End Property
	''' <summary>
	''' Same three-case change rule as the other nullable decimal properties.
	''' </summary>
	Public Property Accounting_Batch_ID() As decimal?
		Get
			If Not m_Accounting_Batch_ID.HasValue Then
				Return Nothing
			Else
				Return New decimal?(m_Accounting_Batch_ID.Value)
			End If
		End Get
		Set
			If value.HasValue And Not m_Accounting_Batch_ID.HasValue Then
				m_Accounting_Batch_ID = value
				MyBase.NotifyPropertyChanged("Accounting_Batch_ID")
			ElseIf m_Accounting_Batch_ID.HasValue And Not value.HasValue Then
				m_Accounting_Batch_ID = value
				MyBase.NotifyPropertyChanged("Accounting_Batch_ID")
			ElseIf value.HasValue AndAlso m_Accounting_Batch_ID.HasValue AndAlso Not value.Equals(m_Accounting_Batch_ID) Then
				m_Accounting_Batch_ID = value
				MyBase.NotifyPropertyChanged("Accounting_Batch_ID")
			End If
		End Set
	End Property
	''' <summary>
	''' String setters treat Nothing and the empty string alike, so changing between them is ignored
	''' and the field keeps whichever it had.
	''' </summary>
	Public Property Imported_YN() As String
		Get
			Return m_Imported_YN
		End Get
		Set
			' Going from empty to text, from text to empty, or from one text to another stores and
			' notifies. Example: with "Y" stored, setting "" stores "" and notifies; setting
			' Nothing next is then silent and "" remains.
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Imported_YN) Then
				m_Imported_YN = value
				MyBase.NotifyPropertyChanged("Imported_YN")
			ElseIf Not String.IsNullOrEmpty(m_Imported_YN) And String.IsNullOrEmpty(value) Then
				m_Imported_YN = value
				MyBase.NotifyPropertyChanged("Imported_YN")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Imported_YN) AndAlso Not value.Equals(m_Imported_YN) Then
				m_Imported_YN = value
				MyBase.NotifyPropertyChanged("Imported_YN")
			End If
		End Set
	End Property
	''' <summary>
	''' Same empty-or-Nothing change rule as Imported_YN.
	''' </summary>
	Public Property Credit_Account_TX() As String
		Get
			Return m_Credit_Account_TX
		End Get
		Set
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Credit_Account_TX) Then
				m_Credit_Account_TX = value
				MyBase.NotifyPropertyChanged("Credit_Account_TX")
			ElseIf Not String.IsNullOrEmpty(m_Credit_Account_TX) And String.IsNullOrEmpty(value) Then
				m_Credit_Account_TX = value
				MyBase.NotifyPropertyChanged("Credit_Account_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Credit_Account_TX) AndAlso Not value.Equals(m_Credit_Account_TX) Then
				m_Credit_Account_TX = value
				MyBase.NotifyPropertyChanged("Credit_Account_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' Same empty-or-Nothing change rule as Imported_YN.
	''' </summary>
	Public Property Credit_Name_TX() As String
		Get
			Return m_Credit_Name_TX
		End Get
		Set
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Credit_Name_TX) Then
				m_Credit_Name_TX = value
				MyBase.NotifyPropertyChanged("Credit_Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Credit_Name_TX) And String.IsNullOrEmpty(value) Then
				m_Credit_Name_TX = value
				MyBase.NotifyPropertyChanged("Credit_Name_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Credit_Name_TX) AndAlso Not value.Equals(m_Credit_Name_TX) Then
				m_Credit_Name_TX = value
				MyBase.NotifyPropertyChanged("Credit_Name_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' Same empty-or-Nothing change rule as Imported_YN.
	''' </summary>
	Public Property Debit_Account_TX() As String
		Get
			Return m_Debit_Account_TX
		End Get
		Set
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Debit_Account_TX) Then
				m_Debit_Account_TX = value
				MyBase.NotifyPropertyChanged("Debit_Account_TX")
			ElseIf Not String.IsNullOrEmpty(m_Debit_Account_TX) And String.IsNullOrEmpty(value) Then
				m_Debit_Account_TX = value
				MyBase.NotifyPropertyChanged("Debit_Account_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Debit_Account_TX) AndAlso Not value.Equals(m_Debit_Account_TX) Then
				m_Debit_Account_TX = value
				MyBase.NotifyPropertyChanged("Debit_Account_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' Same empty-or-Nothing change rule as Imported_YN.
	''' </summary>
	Public Property Debit_Name_TX() As String
		Get
			Return m_Debit_Name_TX
		End Get
		Set
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Debit_Name_TX) Then
				m_Debit_Name_TX = value
				MyBase.NotifyPropertyChanged("Debit_Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Debit_Name_TX) And String.IsNullOrEmpty(value) Then
				m_Debit_Name_TX = value
				MyBase.NotifyPropertyChanged("Debit_Name_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Debit_Name_TX) AndAlso Not value.Equals(m_Debit_Name_TX) Then
				m_Debit_Name_TX = value
				MyBase.NotifyPropertyChanged("Debit_Name_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' Same three-case change rule as the other nullable decimal properties.
	''' </summary>
	Public Property Debit_Accounting_Dept_ID() As decimal?
		Get
			If Not m_Debit_Accounting_Dept_ID.HasValue Then
				Return Nothing
			Else
				Return New decimal?(m_Debit_Accounting_Dept_ID.Value)
			End If
		End Get
		Set
			If value.HasValue And Not m_Debit_Accounting_Dept_ID.HasValue Then
				m_Debit_Accounting_Dept_ID = value
				MyBase.NotifyPropertyChanged("Debit_Accounting_Dept_ID")
			ElseIf m_Debit_Accounting_Dept_ID.HasValue And Not value.HasValue Then
				m_Debit_Accounting_Dept_ID = value
				MyBase.NotifyPropertyChanged("Debit_Accounting_Dept_ID")
			ElseIf value.HasValue AndAlso m_Debit_Accounting_Dept_ID.HasValue AndAlso Not value.Equals(m_Debit_Accounting_Dept_ID) Then
				m_Debit_Accounting_Dept_ID = value
				MyBase.NotifyPropertyChanged("Debit_Accounting_Dept_ID")
			End If
		End Set
	End Property
	''' <summary>
	''' Same three-case change rule as the other nullable decimal properties.
	''' </summary>
	Public Property Credit_Accounting_Dept_ID() As decimal?
		Get
			If Not m_Credit_Accounting_Dept_ID.HasValue Then
				Return Nothing
			Else
				Return New decimal?(m_Credit_Accounting_Dept_ID.Value)
			End If
		End Get
		Set
			If value.HasValue And Not m_Credit_Accounting_Dept_ID.HasValue Then
				m_Credit_Accounting_Dept_ID = value
				MyBase.NotifyPropertyChanged("Credit_Accounting_Dept_ID")
			ElseIf m_Credit_Accounting_Dept_ID.HasValue And Not value.HasValue Then
				m_Credit_Accounting_Dept_ID = value
				MyBase.NotifyPropertyChanged("Credit_Accounting_Dept_ID")
			ElseIf value.HasValue AndAlso m_Credit_Accounting_Dept_ID.HasValue AndAlso Not value.Equals(m_Credit_Accounting_Dept_ID) Then
				m_Credit_Accounting_Dept_ID = value
				MyBase.NotifyPropertyChanged("Credit_Accounting_Dept_ID")
			End If
		End Set
	End Property
	''' <summary>
	''' Same empty-or-Nothing change rule as Imported_YN.
	''' </summary>
	Public Property Debit_Dept_TX() As String
		Get
			Return m_Debit_Dept_TX
		End Get
		Set
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Debit_Dept_TX) Then
				m_Debit_Dept_TX = value
				MyBase.NotifyPropertyChanged("Debit_Dept_TX")
			ElseIf Not String.IsNullOrEmpty(m_Debit_Dept_TX) And String.IsNullOrEmpty(value) Then
				m_Debit_Dept_TX = value
				MyBase.NotifyPropertyChanged("Debit_Dept_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Debit_Dept_TX) AndAlso Not value.Equals(m_Debit_Dept_TX) Then
				m_Debit_Dept_TX = value
				MyBase.NotifyPropertyChanged("Debit_Dept_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' Same empty-or-Nothing change rule as Imported_YN.
	''' </summary>
	Public Property Credit_Dept_TX() As String
		Get
			Return m_Credit_Dept_TX
		End Get
		Set
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Credit_Dept_TX) Then
				m_Credit_Dept_TX = value
				MyBase.NotifyPropertyChanged("Credit_Dept_TX")
			ElseIf Not String.IsNullOrEmpty(m_Credit_Dept_TX) And String.IsNullOrEmpty(value) Then
				m_Credit_Dept_TX = value
				MyBase.NotifyPropertyChanged("Credit_Dept_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Credit_Dept_TX) AndAlso Not value.Equals(m_Credit_Dept_TX) Then
				m_Credit_Dept_TX = value
				MyBase.NotifyPropertyChanged("Credit_Dept_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' Each Original property returns the value as of the last AcceptChanges, or Nothing if it has
	''' never run; edits to the current value do not affect it.
	''' </summary>
	Public ReadOnly Property OriginalDebit_Accounting_Account_ID() As decimal?
		Get
			Return m_OrgDebit_Accounting_Account_ID
		End Get
	End Property
	Public ReadOnly Property OriginalCredit_Accounting_Account_ID() As decimal?
		Get
			Return m_OrgCredit_Accounting_Account_ID
		End Get
	End Property
	Public ReadOnly Property OriginalAmnt_NR() As decimal?
		Get
			Return m_OrgAmnt_NR
		End Get
	End Property
	Public ReadOnly Property OriginalAccounting_Batch_ID() As decimal?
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
	Public ReadOnly Property OriginalDebit_Accounting_Dept_ID() As decimal?
		Get
			Return m_OrgDebit_Accounting_Dept_ID
		End Get
	End Property
	Public ReadOnly Property OriginalCredit_Accounting_Dept_ID() As decimal?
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
	''' Returns Nothing, so this object offers no primary key value to the base class.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Nothing
		End Get
	End Property
	''' <summary>
	''' Loads and then accepts, making the DTO values the new baseline.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoV_AccountingMfgWorkOrder)
		LoadDataFromDto(dto, True)
	End Sub
	''' <summary>
	''' The dto is dereferenced at once, so it must not be Nothing. Values go through the setters
	''' between StartDataLoad and EndDataLoad, so the change rules apply: a Nothing or empty DTO
	''' value clears a filled field, and equal values raise no notification.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoV_AccountingMfgWorkOrder, ByVal Accept As Boolean)
		MyBase.StartDataLoad()
		Me.m_Dto = dto
		Me.DtoGUID = dto.DtoGUID
		Me.IsDeleted = dto.IsDeleted
		Me.Debit_Accounting_Account_ID = dto.Debit_Accounting_Account_ID
		Me.Credit_Accounting_Account_ID = dto.Credit_Accounting_Account_ID
		Me.Amnt_NR = dto.Amnt_NR
		Me.Accounting_Batch_ID = dto.Accounting_Batch_ID
		Me.Imported_YN = dto.Imported_YN
		Me.Credit_Account_TX = dto.Credit_Account_TX
		Me.Credit_Name_TX = dto.Credit_Name_TX
		Me.Debit_Account_TX = dto.Debit_Account_TX
		Me.Debit_Name_TX = dto.Debit_Name_TX
		Me.Debit_Accounting_Dept_ID = dto.Debit_Accounting_Dept_ID
		Me.Credit_Accounting_Dept_ID = dto.Credit_Accounting_Dept_ID
		Me.Debit_Dept_TX = dto.Debit_Dept_TX
		Me.Credit_Dept_TX = dto.Credit_Dept_TX
		MyBase.EndDataLoad()
		' Acceptance comes after EndDataLoad. With Accept False the Original values keep the
		' previous baseline, so loaded values still differ from it.
		If Accept Then Me.AcceptChanges()
		' Child data is loaded last, after any acceptance of this object's own values.
		LoadDataInChildDtos()
	End Sub
	''' <summary>
	''' Builds a new DTO on every call and keeps it in m_Dto, dropping the one that was loaded.
	''' </summary>
	Public Function GetDto() As dtoV_AccountingMfgWorkOrder
		m_Dto = New dtoV_AccountingMfgWorkOrder()
		m_Dto.DtoGUID = Me.DtoGUID
		m_Dto.IsDeleted = Me.IsDeleted
		' Only one state flag is set: an inserted object is reported as inserted even if it was
		' edited afterwards, and HasChanges is set only for an object that is not inserted.
		If (Me.IsInserted <> False) Then
			m_Dto.IsInserted = True
		ElseIf (Me.HasChanges <> False) Then
			m_Dto.HasChanges = True
		End If
		' Values are read through the getters, so Nothing stays Nothing in the DTO.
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
		m_Dto.Debit_Dept_TX = Me.Debit_Dept_TX
		m_Dto.Credit_Dept_TX = Me.Credit_Dept_TX
		' Runs once m_Dto is fully filled and assigned.
		GetChildDtos()
		Return m_Dto
	End Function

	''' <summary>
	''' Copies only the thirteen values, through the setters, into an object made by the
	''' parameterless constructor. DtoGUID, IsDeleted, ParentList, the edit snapshot and the
	''' accepted baseline are not copied, so the clone's Original values stay Nothing until
	''' AcceptChanges is called on it.
	''' </summary>
	Public Function GetClone() As V_AccountingMfgWorkOrder
		Dim item As New V_AccountingMfgWorkOrder()
		item.Debit_Accounting_Account_ID = Me.Debit_Accounting_Account_ID
		item.Credit_Accounting_Account_ID = Me.Credit_Accounting_Account_ID
		item.Amnt_NR = Me.Amnt_NR
		item.Accounting_Batch_ID = Me.Accounting_Batch_ID
		item.Imported_YN = Me.Imported_YN
		item.Credit_Account_TX = Me.Credit_Account_TX
		item.Credit_Name_TX = Me.Credit_Name_TX
		item.Debit_Account_TX = Me.Debit_Account_TX
		item.Debit_Name_TX = Me.Debit_Name_TX
		item.Debit_Accounting_Dept_ID = Me.Debit_Accounting_Dept_ID
		item.Credit_Accounting_Dept_ID = Me.Credit_Accounting_Dept_ID
		item.Debit_Dept_TX = Me.Debit_Dept_TX
		item.Credit_Dept_TX = Me.Credit_Dept_TX

		' Values the source held as empty strings stay Nothing in the clone, because an empty
		' string set over Nothing is not stored.
		Return item
	End Function

End Class
