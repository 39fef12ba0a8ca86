' Holds one accounting entry detail row as an editable business object with change tracking, and
' converts it to and from dtoAccountingEntriesDtl. Each column is kept in three parallel fields.
' The current value is what the properties read and write. An Old copy is taken by BeginEdit and
' restored by CancelEdit. An Org copy is taken by AcceptChanges and exposed through the Original
' properties. Data normally enters through LoadDataFromDto, which writes every column through the
' property setters between StartDataLoad and EndDataLoad and by default accepts the result as the
' baseline, and GetDto copies the current values back out into a fresh dto with an insert or
' change flag.
Imports GalriVik
Imports PosCommon

''' <summary>
''' Change-tracking state such as m_Editing, m_NewObject, IsDeleted, IsInserted and HasChanges is
''' inherited from BaseBizDataObject; this class supplies the per-column copying between its three
''' field sets and the dto.
''' </summary>
Public Class AccountingEntriesDtl
    Inherits BaseBizDataObject

   ''' <summary>
   ''' Links this object to its dto: LoadDataFromDto copies it in, GetDto copies it out, and
   ''' GetClone gives the copy a new Guid instead of sharing this one.
   ''' </summary>
   Private m_DtoGUID As Guid
   ''' <summary>
   ''' Holds the dto last passed to LoadDataFromDto or last built by GetDto; GetDto replaces it with
   ''' a new instance on every call.
   ''' </summary>
   Private m_Dto As dtoAccountingEntriesDtl
   
   ''' <summary>
   ''' Current column values. The properties read and write them with change notification, while the
   ''' parameterized constructor and CancelEdit assign them directly and raise no notification.
   ''' </summary>
   Private m_Accounting_Entry_ID As Decimal?
   Private m_Debit_Accounting_Account_ID As Decimal?
   Private m_Debit_Accounting_Item_ID As Decimal?
   Private m_Credit_Accounting_Account_ID As Decimal?
   Private m_Credit_Accounting_Item_ID As Decimal?
   Private m_Amnt_NR As Decimal?
   Private m_Entry_DT As Date?
   Private m_Debit_Accounting_Dept_ID As Decimal?
   Private m_Credit_Accounting_Dept_ID As Decimal?
   Private m_Mod_DT As Date?
   Private m_Mod_BY As String
   Private m_Activ_YN As String
   Private m_Accounting_Desc_TX As String
   Private m_Taxable_YN As String
   Private m_Accounting_Batch_ID As Decimal?
   Private m_Doc_TX As Decimal?
   Private m_Source As String
   Private m_Imported_YN As String
   Private m_Import_DT As Date?
   Private m_Batch_DT As Date?
   Private m_Accounting_Link_ID As String
   
   ''' <summary>
   ''' Snapshot taken by the first BeginEdit of an edit session and copied back by CancelEdit;
   ''' outside a session these values may be Nothing or left over from an earlier session.
   ''' </summary>
   Private m_OldAccounting_Entry_ID As Decimal?
   Private m_OldDebit_Accounting_Account_ID As Decimal?
   Private m_OldDebit_Accounting_Item_ID As Decimal?
   Private m_OldCredit_Accounting_Account_ID As Decimal?
   Private m_OldCredit_Accounting_Item_ID As Decimal?
   Private m_OldAmnt_NR As Decimal?
   Private m_OldEntry_DT As Date?
   Private m_OldDebit_Accounting_Dept_ID As Decimal?
   Private m_OldCredit_Accounting_Dept_ID As Decimal?
   Private m_OldMod_DT As Date?
   Private m_OldMod_BY As String
   Private m_OldActiv_YN As String
   Private m_OldAccounting_Desc_TX As String
   Private m_OldTaxable_YN As String
   Private m_OldAccounting_Batch_ID As Decimal?
   Private m_OldDoc_TX As Decimal?
   Private m_OldSource As String
   Private m_OldImported_YN As String
   Private m_OldImport_DT As Date?
   Private m_OldBatch_DT As Date?
   Private m_OldAccounting_Link_ID As String
   
   ''' <summary>
   ''' Baseline taken by AcceptChanges and exposed read-only through the Original properties; it
   ''' stays Nothing until AcceptChanges first runs, for example through LoadDataFromDto with Accept
   ''' left True.
   ''' </summary>
   Private m_OrgAccounting_Entry_ID As Decimal?
   Private m_OrgDebit_Accounting_Account_ID As Decimal?
   Private m_OrgDebit_Accounting_Item_ID As Decimal?
   Private m_OrgCredit_Accounting_Account_ID As Decimal?
   Private m_OrgCredit_Accounting_Item_ID As Decimal?
   Private m_OrgAmnt_NR As Decimal?
   Private m_OrgEntry_DT As Date?
   Private m_OrgDebit_Accounting_Dept_ID As Decimal?
   Private m_OrgCredit_Accounting_Dept_ID As Decimal?
   Private m_OrgMod_DT As Date?
   Private m_OrgMod_BY As String
   Private m_OrgActiv_YN As String
   Private m_OrgAccounting_Desc_TX As String
   Private m_OrgTaxable_YN As String
   Private m_OrgAccounting_Batch_ID As Decimal?
   Private m_OrgDoc_TX As Decimal?
   Private m_OrgSource As String
   Private m_OrgImported_YN As String
   Private m_OrgImport_DT As Date?
   Private m_OrgBatch_DT As Date?
   Private m_OrgAccounting_Link_ID As String

''' <summary>
''' Collection holding this row, if any; CancelEdit removes a new row from it. Being Friend, code in
''' the same assembly can set it without going through ParentList.
''' </summary>
Friend m_ParentList As AccountingEntriesDtlCollection

#Region "Parent Properties and Constructor"

   ''' <summary>
   ''' Calls the inherited LoadNew to prepare the base state for a row that has not been loaded from
   ''' a dto.
   ''' </summary>
   Public Sub New()
        LoadNew()
   End Sub

   ''' <summary>
   ''' Fills every current column from the arguments by direct field assignment, so no
   ''' NotifyPropertyChanged is raised, and unlike the parameterless constructor it does not call
   ''' LoadNew. The Old and Org sets stay Nothing, so each Original property reports Nothing until
   ''' AcceptChanges is called.
   ''' </summary>
   Public Sub New(
   ByVal nAccounting_Entry_ID As Decimal?,
   ByVal nDebit_Accounting_Account_ID As Decimal?,
   ByVal nDebit_Accounting_Item_ID As Decimal?,
   ByVal nCredit_Accounting_Account_ID As Decimal?,
   ByVal nCredit_Accounting_Item_ID As Decimal?,
   ByVal nAmnt_NR As Decimal?,
   ByVal nEntry_DT As Date?,
   ByVal nDebit_Accounting_Dept_ID As Decimal?,
   ByVal nCredit_Accounting_Dept_ID As Decimal?,
   ByVal nMod_DT As Date?,
   ByVal nMod_BY As String,
   ByVal nActiv_YN As String,
   ByVal nAccounting_Desc_TX As String,
   ByVal nTaxable_YN As String,
   ByVal nAccounting_Batch_ID As Decimal?,
   ByVal nDoc_TX As Decimal?,
   ByVal nSource As String,
   ByVal nImported_YN As String,
   ByVal nImport_DT As Date?,
   ByVal nBatch_DT As Date?,
   ByVal nAccounting_Link_ID As String
   )
       
       m_Accounting_Entry_ID = nAccounting_Entry_ID
       m_Debit_Accounting_Account_ID = nDebit_Accounting_Account_ID
       m_Debit_Accounting_Item_ID = nDebit_Accounting_Item_ID
       m_Credit_Accounting_Account_ID = nCredit_Accounting_Account_ID
       m_Credit_Accounting_Item_ID = nCredit_Accounting_Item_ID
       m_Amnt_NR = nAmnt_NR
       m_Entry_DT = nEntry_DT
       m_Debit_Accounting_Dept_ID = nDebit_Accounting_Dept_ID
       m_Credit_Accounting_Dept_ID = nCredit_Accounting_Dept_ID
       m_Mod_DT = nMod_DT
       m_Mod_BY = nMod_BY
       m_Activ_YN = nActiv_YN
       m_Accounting_Desc_TX = nAccounting_Desc_TX
       m_Taxable_YN = nTaxable_YN
       m_Accounting_Batch_ID = nAccounting_Batch_ID
       m_Doc_TX = nDoc_TX
       m_Source = nSource
       m_Imported_YN = nImported_YN
       m_Import_DT = nImport_DT
       m_Batch_DT = nBatch_DT
       m_Accounting_Link_ID = nAccounting_Link_ID

   End Sub

   ''' <summary>
   ''' Exposes the same field CancelEdit uses to remove a new row; setting it to Nothing stops that
   ''' removal.
   ''' </summary>
   Public Property ParentList() As AccountingEntriesDtlCollection
       Get
           Return m_ParentList
       End Get
       Set(ByVal value As AccountingEntriesDtlCollection)
           m_ParentList = value
       End Set
   End Property

   ''' <summary>
   ''' Makes the current values the new baseline, so right after this call each Original property
   ''' equals its current property.
   ''' </summary>
   Public Overrides Sub AcceptChanges()
       m_OrgAccounting_Entry_ID = m_Accounting_Entry_ID
       m_OrgDebit_Accounting_Account_ID = m_Debit_Accounting_Account_ID
       m_OrgDebit_Accounting_Item_ID = m_Debit_Accounting_Item_ID
       m_OrgCredit_Accounting_Account_ID = m_Credit_Accounting_Account_ID
       m_OrgCredit_Accounting_Item_ID = m_Credit_Accounting_Item_ID
       m_OrgAmnt_NR = m_Amnt_NR
       m_OrgEntry_DT = m_Entry_DT
       m_OrgDebit_Accounting_Dept_ID = m_Debit_Accounting_Dept_ID
       m_OrgCredit_Accounting_Dept_ID = m_Credit_Accounting_Dept_ID
       m_OrgMod_DT = m_Mod_DT
       m_OrgMod_BY = m_Mod_BY
       m_OrgActiv_YN = m_Activ_YN
       m_OrgAccounting_Desc_TX = m_Accounting_Desc_TX
       m_OrgTaxable_YN = m_Taxable_YN
       m_OrgAccounting_Batch_ID = m_Accounting_Batch_ID
       m_OrgDoc_TX = m_Doc_TX
       m_OrgSource = m_Source
       m_OrgImported_YN = m_Imported_YN
       m_OrgImport_DT = m_Import_DT
       m_OrgBatch_DT = m_Batch_DT
       m_OrgAccounting_Link_ID = m_Accounting_Link_ID
       ' Called last, once every Org field already holds the new baseline.
       MyBase.AcceptChanges()

   End Sub

   ''' <summary>
   ''' Opens an edit session by saving the current values into the Old fields.
   ''' </summary>
   Public Overrides Sub BeginEdit()
       ' The snapshot is taken only when no session is open, so repeated BeginEdit calls keep the
       ' values from the first one: BeginEdit with Amnt_NR 10, a change to 12, then another
       ' BeginEdit still lets CancelEdit return Amnt_NR to 10.
       If Not m_Editing Then
           m_OldAccounting_Entry_ID = m_Accounting_Entry_ID
           m_OldDebit_Accounting_Account_ID = m_Debit_Accounting_Account_ID
           m_OldDebit_Accounting_Item_ID = m_Debit_Accounting_Item_ID
           m_OldCredit_Accounting_Account_ID = m_Credit_Accounting_Account_ID
           m_OldCredit_Accounting_Item_ID = m_Credit_Accounting_Item_ID
           m_OldAmnt_NR = m_Amnt_NR
           m_OldEntry_DT = m_Entry_DT
           m_OldDebit_Accounting_Dept_ID = m_Debit_Accounting_Dept_ID
           m_OldCredit_Accounting_Dept_ID = m_Credit_Accounting_Dept_ID
           m_OldMod_DT = m_Mod_DT
           m_OldMod_BY = m_Mod_BY
           m_OldActiv_YN = m_Activ_YN
           m_OldAccounting_Desc_TX = m_Accounting_Desc_TX
           m_OldTaxable_YN = m_Taxable_YN
           m_OldAccounting_Batch_ID = m_Accounting_Batch_ID
           m_OldDoc_TX = m_Doc_TX
           m_OldSource = m_Source
           m_OldImported_YN = m_Imported_YN
           m_OldImport_DT = m_Import_DT
           m_OldBatch_DT = m_Batch_DT
           m_OldAccounting_Link_ID = m_Accounting_Link_ID
       End If
       ' Set after the snapshot, so the guard above saw the state from before this call.
       m_Editing = True

   End Sub

   ''' <summary>
   ''' Undoes the open edit session by copying the Old snapshot back into the current fields.
   ''' </summary>
   Public Overrides Sub CancelEdit()
       ' Restores only while a session is open, because the Old fields are not refreshed
       ' otherwise. Values go straight into the fields, so no NotifyPropertyChanged is raised for
       ' the restored columns.
       If m_Editing Then
           m_Accounting_Entry_ID = m_OldAccounting_Entry_ID
           m_Debit_Accounting_Account_ID = m_OldDebit_Accounting_Account_ID
           m_Debit_Accounting_Item_ID = m_OldDebit_Accounting_Item_ID
           m_Credit_Accounting_Account_ID = m_OldCredit_Accounting_Account_ID
           m_Credit_Accounting_Item_ID = m_OldCredit_Accounting_Item_ID
           m_Amnt_NR = m_OldAmnt_NR
           m_Entry_DT = m_OldEntry_DT
           m_Debit_Accounting_Dept_ID = m_OldDebit_Accounting_Dept_ID
           m_Credit_Accounting_Dept_ID = m_OldCredit_Accounting_Dept_ID
           m_Mod_DT = m_OldMod_DT
           m_Mod_BY = m_OldMod_BY
           m_Activ_YN = m_OldActiv_YN
           m_Accounting_Desc_TX = m_OldAccounting_Desc_TX
           m_Taxable_YN = m_OldTaxable_YN
           m_Accounting_Batch_ID = m_OldAccounting_Batch_ID
           m_Doc_TX = m_OldDoc_TX
           m_Source = m_OldSource
           m_Imported_YN = m_OldImported_YN
           m_Import_DT = m_OldImport_DT
           m_Batch_DT = m_OldBatch_DT
           m_Accounting_Link_ID = m_OldAccounting_Link_ID
       End If
       ' This check sits outside the m_Editing test, so a row flagged by m_NewObject is removed
       ' from its parent collection on any CancelEdit, even when no session is open; a row with no
       ' ParentList is left where it is.
       If m_NewObject And m_ParentList IsNot Nothing Then
           m_ParentList.Remove(Me)
       End If
       ' Closes the session so the next BeginEdit takes a fresh snapshot.
       m_Editing = False

   End Sub

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

''' <summary>
''' The getter returns Nothing when the field is empty and the wrapped value otherwise, which gives
''' the same result as returning the field itself.
''' </summary>
Public Property Accounting_Entry_ID() As Decimal?
       Get
           If Not m_Accounting_Entry_ID.HasValue Then _
           Return Nothing
           Return m_Accounting_Entry_ID.Value
       End Get
       Set(ByVal value As Decimal?)
           ' The setter stores and notifies in exactly three cases: empty to value, value to
           ' empty, or one value to a different one. Both empty, or equal values, change nothing
           ' and raise no event. For example, 5 over Nothing notifies, 5 over 5 does nothing, and
           ' Nothing over 5 notifies. Every Decimal? and Date? property below follows this same
           ' pattern.
           If value.HasValue And Not m_Accounting_Entry_ID.HasValue Then
               m_Accounting_Entry_ID = value
               MyBase.NotifyPropertyChanged("Accounting_Entry_ID")
           ElseIf m_Accounting_Entry_ID.HasValue And Not value.HasValue Then
               m_Accounting_Entry_ID = value
               MyBase.NotifyPropertyChanged("Accounting_Entry_ID")
           ElseIf value.HasValue AndAlso m_Accounting_Entry_ID.HasValue AndAlso Not value.Equals(m_Accounting_Entry_ID) Then
               m_Accounting_Entry_ID = value
               MyBase.NotifyPropertyChanged("Accounting_Entry_ID")
           End If

       End Set
   End Property

Public Property Debit_Accounting_Account_ID() As Decimal?
       Get
           If Not m_Debit_Accounting_Account_ID.HasValue Then _
           Return Nothing
           Return m_Debit_Accounting_Account_ID.Value
       End Get
       Set(ByVal value As Decimal?)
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

Public Property Debit_Accounting_Item_ID() As Decimal?
       Get
           If Not m_Debit_Accounting_Item_ID.HasValue Then _
           Return Nothing
           Return m_Debit_Accounting_Item_ID.Value
       End Get
       Set(ByVal value As Decimal?)
           If value.HasValue And Not m_Debit_Accounting_Item_ID.HasValue Then
               m_Debit_Accounting_Item_ID = value
               MyBase.NotifyPropertyChanged("Debit_Accounting_Item_ID")
           ElseIf m_Debit_Accounting_Item_ID.HasValue And Not value.HasValue Then
               m_Debit_Accounting_Item_ID = value
               MyBase.NotifyPropertyChanged("Debit_Accounting_Item_ID")
           ElseIf value.HasValue AndAlso m_Debit_Accounting_Item_ID.HasValue AndAlso Not value.Equals(m_Debit_Accounting_Item_ID) Then
               m_Debit_Accounting_Item_ID = value
               MyBase.NotifyPropertyChanged("Debit_Accounting_Item_ID")
           End If

       End Set
   End Property

Public Property Credit_Accounting_Account_ID() As Decimal?
       Get
           If Not m_Credit_Accounting_Account_ID.HasValue Then _
           Return Nothing
           Return m_Credit_Accounting_Account_ID.Value
       End Get
       Set(ByVal value As Decimal?)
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

Public Property Credit_Accounting_Item_ID() As Decimal?
       Get
           If Not m_Credit_Accounting_Item_ID.HasValue Then _
           Return Nothing
           Return m_Credit_Accounting_Item_ID.Value
       End Get
       Set(ByVal value As Decimal?)
           If value.HasValue And Not m_Credit_Accounting_Item_ID.HasValue Then
               m_Credit_Accounting_Item_ID = value
               MyBase.NotifyPropertyChanged("Credit_Accounting_Item_ID")
           ElseIf m_Credit_Accounting_Item_ID.HasValue And Not value.HasValue Then
               m_Credit_Accounting_Item_ID = value
               MyBase.NotifyPropertyChanged("Credit_Accounting_Item_ID")
           ElseIf value.HasValue AndAlso m_Credit_Accounting_Item_ID.HasValue AndAlso Not value.Equals(m_Credit_Accounting_Item_ID) Then
               m_Credit_Accounting_Item_ID = value
               MyBase.NotifyPropertyChanged("Credit_Accounting_Item_ID")
           End If

       End Set
   End Property

''' <summary>
''' Decimal equality ignores trailing zeros: with 5.0 stored, setting 5.00 passes the Equals test,
''' so the field keeps 5.0 with its original scale and no change is reported.
''' </summary>
Public Property Amnt_NR() As Decimal?
       Get
           If Not m_Amnt_NR.HasValue Then _
           Return Nothing
           Return m_Amnt_NR.Value
       End Get
       Set(ByVal value As Decimal?)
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
''' Date equality compares only the tick count and ignores DateTimeKind, so a new value that differs
''' from the stored one only in Kind counts as unchanged and is not stored.
''' </summary>
Public Property Entry_DT() As Date?
       Get
           If Not m_Entry_DT.HasValue Then _
           Return Nothing
           Return m_Entry_DT.Value
       End Get
       Set(ByVal value As Date?)
           If value.HasValue And Not m_Entry_DT.HasValue Then
               m_Entry_DT = value
               MyBase.NotifyPropertyChanged("Entry_DT")
           ElseIf m_Entry_DT.HasValue And Not value.HasValue Then
               m_Entry_DT = value
               MyBase.NotifyPropertyChanged("Entry_DT")
           ElseIf value.HasValue AndAlso m_Entry_DT.HasValue AndAlso Not value.Equals(m_Entry_DT) Then
               m_Entry_DT = value
               MyBase.NotifyPropertyChanged("Entry_DT")
           End If

       End Set
   End Property

Public Property Debit_Accounting_Dept_ID() As Decimal?
       Get
           If Not m_Debit_Accounting_Dept_ID.HasValue Then _
           Return Nothing
           Return m_Debit_Accounting_Dept_ID.Value
       End Get
       Set(ByVal value As Decimal?)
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

Public Property Credit_Accounting_Dept_ID() As Decimal?
       Get
           If Not m_Credit_Accounting_Dept_ID.HasValue Then _
           Return Nothing
           Return m_Credit_Accounting_Dept_ID.Value
       End Get
       Set(ByVal value As Decimal?)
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

Public Property Mod_DT() As Date?
       Get
           If Not m_Mod_DT.HasValue Then _
           Return Nothing
           Return m_Mod_DT.Value
       End Get
       Set(ByVal value As Date?)
           If value.HasValue And Not m_Mod_DT.HasValue Then
               m_Mod_DT = value
               MyBase.NotifyPropertyChanged("Mod_DT")
           ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
               m_Mod_DT = value
               MyBase.NotifyPropertyChanged("Mod_DT")
           ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
               m_Mod_DT = value
               MyBase.NotifyPropertyChanged("Mod_DT")
           End If

       End Set
   End Property

''' <summary>
''' String properties use the same three cases, but String.IsNullOrEmpty makes Nothing and "" one
''' empty state. With Nothing stored, setting "" matches no branch and the field stays Nothing. With
''' "x" stored, setting "" stores "" and notifies, and a later Nothing is then ignored.
''' </summary>
Public Property Mod_BY() As String
       Get
           Return m_Mod_BY
       End Get
       Set(ByVal value As String)
           ' Both operands of the plain And are IsNullOrEmpty calls, so evaluating both sides has
           ' no side effect.
           If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
               m_Mod_BY = value
               MyBase.NotifyPropertyChanged("Mod_BY")
           ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
               m_Mod_BY = value
               MyBase.NotifyPropertyChanged("Mod_BY")
           ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
               m_Mod_BY = value
               MyBase.NotifyPropertyChanged("Mod_BY")
           End If

       End Set
   End Property

''' <summary>
''' String.Equals is ordinal and case-sensitive, so replacing "y" with "Y" counts as a change and
''' raises a notification.
''' </summary>
Public Property Activ_YN() As String
       Get
           Return m_Activ_YN
       End Get
       Set(ByVal value As String)
           If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
               m_Activ_YN = value
               MyBase.NotifyPropertyChanged("Activ_YN")
           ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
               m_Activ_YN = value
               MyBase.NotifyPropertyChanged("Activ_YN")
           ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
               m_Activ_YN = value
               MyBase.NotifyPropertyChanged("Activ_YN")
           End If

       End Set
   End Property

Public Property Accounting_Desc_TX() As String
       Get
           Return m_Accounting_Desc_TX
       End Get
       Set(ByVal value As String)
           If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Accounting_Desc_TX) Then
               m_Accounting_Desc_TX = value
               MyBase.NotifyPropertyChanged("Accounting_Desc_TX")
           ElseIf Not String.IsNullOrEmpty(m_Accounting_Desc_TX) And String.IsNullOrEmpty(value) Then
               m_Accounting_Desc_TX = value
               MyBase.NotifyPropertyChanged("Accounting_Desc_TX")
           ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Accounting_Desc_TX) AndAlso Not value.Equals(m_Accounting_Desc_TX) Then
               m_Accounting_Desc_TX = value
               MyBase.NotifyPropertyChanged("Accounting_Desc_TX")
           End If

       End Set
   End Property

Public Property Taxable_YN() As String
       Get
           Return m_Taxable_YN
       End Get
       Set(ByVal value As String)
           If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Taxable_YN) Then
               m_Taxable_YN = value
               MyBase.NotifyPropertyChanged("Taxable_YN")
           ElseIf Not String.IsNullOrEmpty(m_Taxable_YN) And String.IsNullOrEmpty(value) Then
               m_Taxable_YN = value
               MyBase.NotifyPropertyChanged("Taxable_YN")
           ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Taxable_YN) AndAlso Not value.Equals(m_Taxable_YN) Then
               m_Taxable_YN = value
               MyBase.NotifyPropertyChanged("Taxable_YN")
           End If

       End Set
   End Property

Public Property Accounting_Batch_ID() As Decimal?
       Get
           If Not m_Accounting_Batch_ID.HasValue Then _
           Return Nothing
           Return m_Accounting_Batch_ID.Value
       End Get
       Set(ByVal value As Decimal?)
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

Public Property Doc_TX() As Decimal?
       Get
           If Not m_Doc_TX.HasValue Then _
           Return Nothing
           Return m_Doc_TX.Value
       End Get
       Set(ByVal value As Decimal?)
           If value.HasValue And Not m_Doc_TX.HasValue Then
               m_Doc_TX = value
               MyBase.NotifyPropertyChanged("Doc_TX")
           ElseIf m_Doc_TX.HasValue And Not value.HasValue Then
               m_Doc_TX = value
               MyBase.NotifyPropertyChanged("Doc_TX")
           ElseIf value.HasValue AndAlso m_Doc_TX.HasValue AndAlso Not value.Equals(m_Doc_TX) Then
               m_Doc_TX = value
               MyBase.NotifyPropertyChanged("Doc_TX")
           End If

       End Set
   End Property

Public Property Source() As String
       Get
           Return m_Source
       End Get
       Set(ByVal value As String)
           If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Source) Then
               m_Source = value
               MyBase.NotifyPropertyChanged("Source")
           ElseIf Not String.IsNullOrEmpty(m_Source) And String.IsNullOrEmpty(value) Then
               m_Source = value
               MyBase.NotifyPropertyChanged("Source")
           ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Source) AndAlso Not value.Equals(m_Source) Then
               m_Source = value
               MyBase.NotifyPropertyChanged("Source")
           End If

       End Set
   End Property

Public Property Imported_YN() As String
       Get
           Return m_Imported_YN
       End Get
       Set(ByVal value As String)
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

Public Property Import_DT() As Date?
       Get
           If Not m_Import_DT.HasValue Then _
           Return Nothing
           Return m_Import_DT.Value
       End Get
       Set(ByVal value As Date?)
           If value.HasValue And Not m_Import_DT.HasValue Then
               m_Import_DT = value
               MyBase.NotifyPropertyChanged("Import_DT")
           ElseIf m_Import_DT.HasValue And Not value.HasValue Then
               m_Import_DT = value
               MyBase.NotifyPropertyChanged("Import_DT")
           ElseIf value.HasValue AndAlso m_Import_DT.HasValue AndAlso Not value.Equals(m_Import_DT) Then
               m_Import_DT = value
               MyBase.NotifyPropertyChanged("Import_DT")
           End If

       End Set
   End Property

Public Property Batch_DT() As Date?
       Get
           If Not m_Batch_DT.HasValue Then _
           Return Nothing
           Return m_Batch_DT.Value
       End Get
       Set(ByVal value As Date?)
           If value.HasValue And Not m_Batch_DT.HasValue Then
               m_Batch_DT = value
               MyBase.NotifyPropertyChanged("Batch_DT")
           ElseIf m_Batch_DT.HasValue And Not value.HasValue Then
               m_Batch_DT = value
               MyBase.NotifyPropertyChanged("Batch_DT")
           ElseIf value.HasValue AndAlso m_Batch_DT.HasValue AndAlso Not value.Equals(m_Batch_DT) Then
               m_Batch_DT = value
               MyBase.NotifyPropertyChanged("Batch_DT")
           End If

       End Set
   End Property

''' <summary>
''' Being a String rather than a Decimal? like the other ID columns, this follows the string rules:
''' Nothing and "" are one state, and letter case matters.
''' </summary>
Public Property Accounting_Link_ID() As String
       Get
           Return m_Accounting_Link_ID
       End Get
       Set(ByVal value As String)
           If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Accounting_Link_ID) Then
               m_Accounting_Link_ID = value
               MyBase.NotifyPropertyChanged("Accounting_Link_ID")
           ElseIf Not String.IsNullOrEmpty(m_Accounting_Link_ID) And String.IsNullOrEmpty(value) Then
               m_Accounting_Link_ID = value
               MyBase.NotifyPropertyChanged("Accounting_Link_ID")
           ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Accounting_Link_ID) AndAlso Not value.Equals(m_Accounting_Link_ID) Then
               m_Accounting_Link_ID = value
               MyBase.NotifyPropertyChanged("Accounting_Link_ID")
           End If

       End Set
   End Property

''' <summary>
''' Original properties return the AcceptChanges baseline directly. BeginEdit and CancelEdit never
''' touch it, so after a cancelled edit these still show the last accepted values.
''' </summary>
Public ReadOnly Property OriginalAccounting_Entry_ID() As Decimal?
       Get
           Return m_OrgAccounting_Entry_ID
       End Get
   End Property

Public ReadOnly Property OriginalDebit_Accounting_Account_ID() As Decimal?
       Get
           Return m_OrgDebit_Accounting_Account_ID
       End Get
   End Property

Public ReadOnly Property OriginalDebit_Accounting_Item_ID() As Decimal?
       Get
           Return m_OrgDebit_Accounting_Item_ID
       End Get
   End Property

Public ReadOnly Property OriginalCredit_Accounting_Account_ID() As Decimal?
       Get
           Return m_OrgCredit_Accounting_Account_ID
       End Get
   End Property

Public ReadOnly Property OriginalCredit_Accounting_Item_ID() As Decimal?
       Get
           Return m_OrgCredit_Accounting_Item_ID
       End Get
   End Property

Public ReadOnly Property OriginalAmnt_NR() As Decimal?
       Get
           Return m_OrgAmnt_NR
       End Get
   End Property

Public ReadOnly Property OriginalEntry_DT() As Date?
       Get
           Return m_OrgEntry_DT
       End Get
   End Property

Public ReadOnly Property OriginalDebit_Accounting_Dept_ID() As Decimal?
       Get
           Return m_OrgDebit_Accounting_Dept_ID
       End Get
   End Property

Public ReadOnly Property OriginalCredit_Accounting_Dept_ID() As Decimal?
       Get
           Return m_OrgCredit_Accounting_Dept_ID
       End Get
   End Property

Public ReadOnly Property OriginalMod_DT() As Date?
       Get
           Return m_OrgMod_DT
       End Get
   End Property

Public ReadOnly Property OriginalMod_BY() As String
       Get
           Return m_OrgMod_BY
       End Get
   End Property

Public ReadOnly Property OriginalActiv_YN() As String
       Get
           Return m_OrgActiv_YN
       End Get
   End Property

Public ReadOnly Property OriginalAccounting_Desc_TX() As String
       Get
           Return m_OrgAccounting_Desc_TX
       End Get
   End Property

Public ReadOnly Property OriginalTaxable_YN() As String
       Get
           Return m_OrgTaxable_YN
       End Get
   End Property

Public ReadOnly Property OriginalAccounting_Batch_ID() As Decimal?
       Get
           Return m_OrgAccounting_Batch_ID
       End Get
   End Property

Public ReadOnly Property OriginalDoc_TX() As Decimal?
       Get
           Return m_OrgDoc_TX
       End Get
   End Property

Public ReadOnly Property OriginalSource() As String
       Get
           Return m_OrgSource
       End Get
   End Property

Public ReadOnly Property OriginalImported_YN() As String
       Get
           Return m_OrgImported_YN
       End Get
   End Property

Public ReadOnly Property OriginalImport_DT() As Date?
       Get
           Return m_OrgImport_DT
       End Get
   End Property

Public ReadOnly Property OriginalBatch_DT() As Date?
       Get
           Return m_OrgBatch_DT
       End Get
   End Property

Public ReadOnly Property OriginalAccounting_Link_ID() As String
       Get
           Return m_OrgAccounting_Link_ID
       End Get
   End Property

''' <summary>
''' Returns Nothing for every instance, whatever Accounting_Entry_ID holds.
''' </summary>
Public Overrides ReadOnly Property PkId() As Object
       Get
           Return Nothing
       End Get
   End Property

   ''' <summary>
   ''' Loads the dto and accepts it as the baseline, the same as passing Accept True to the overload
   ''' below.
   ''' </summary>
   Public Sub LoadDataFromDto(ByVal dto As dtoAccountingEntriesDtl)
       LoadDataFromDto(dto, True)
   End Sub

   ''' <summary>
   ''' Columns pass through the property setters, so each one is stored under the setter rules. For
   ''' example, a dto string of "" does not overwrite a stored Nothing, and a dto amount equal to
   ''' the stored one leaves the stored scale in place. With Accept True the loaded values become
   ''' the Original baseline; with False the previous baseline remains, so the loaded values read as
   ''' changes against it.
   ''' </summary>
   Public Sub LoadDataFromDto(ByVal dto As dtoAccountingEntriesDtl, ByVal Accept As Boolean)
       ' The inherited StartDataLoad and EndDataLoad bracket the bulk copy. A Nothing dto throws
       ' at the first dto read, after StartDataLoad has run and without reaching EndDataLoad.
       MyBase.StartDataLoad()
       m_Dto = dto
       Me.DtoGUID = dto.DtoGUID
       ' IsDeleted is inherited and is set from the dto before any column is copied.
       Me.IsDeleted = dto.IsDeleted
       Me.Accounting_Entry_ID = dto.Accounting_Entry_ID
       Me.Debit_Accounting_Account_ID = dto.Debit_Accounting_Account_ID
       Me.Debit_Accounting_Item_ID = dto.Debit_Accounting_Item_ID
       Me.Credit_Accounting_Account_ID = dto.Credit_Accounting_Account_ID
       Me.Credit_Accounting_Item_ID = dto.Credit_Accounting_Item_ID
       Me.Amnt_NR = dto.Amnt_NR
       Me.Entry_DT = dto.Entry_DT
       Me.Debit_Accounting_Dept_ID = dto.Debit_Accounting_Dept_ID
       Me.Credit_Accounting_Dept_ID = dto.Credit_Accounting_Dept_ID
       Me.Mod_DT = dto.Mod_DT
       Me.Mod_BY = dto.Mod_BY
       Me.Activ_YN = dto.Activ_YN
       Me.Accounting_Desc_TX = dto.Accounting_Desc_TX
       Me.Taxable_YN = dto.Taxable_YN
       Me.Accounting_Batch_ID = dto.Accounting_Batch_ID
       Me.Doc_TX = dto.Doc_TX
       Me.Source = dto.Source
       Me.Imported_YN = dto.Imported_YN
       Me.Import_DT = dto.Import_DT
       Me.Batch_DT = dto.Batch_DT
       Me.Accounting_Link_ID = dto.Accounting_Link_ID
       MyBase.EndDataLoad()

       ' Runs after EndDataLoad, so the baseline is taken from the fully loaded column values.
       If Accept Then
           AcceptChanges()
       End If

       ' Child dtos are loaded after the accept step, whether Accept was True or False.
       LoadDataInChildDtos()

   End Sub

   ''' <summary>
   ''' Builds a new dto from the current property values plus DtoGUID, IsDeleted and one state flag;
   ''' it writes out the same columns LoadDataFromDto reads in.
   ''' </summary>
   Public Function GetDto() As dtoAccountingEntriesDtl
       m_Dto = New dtoAccountingEntriesDtl()
       m_Dto.DtoGUID = DtoGUID
       m_Dto.IsDeleted = IsDeleted
       ' IsInserted takes priority over HasChanges: an inserted row that was also edited gets only
       ' IsInserted set, and a row with neither flag leaves both dto flags unassigned.
       If IsInserted Then
           m_Dto.IsInserted = True
       ElseIf HasChanges Then
           m_Dto.HasChanges = True
       End If
       ' Columns are read through the property getters, which return each stored value as it is.
       m_Dto.Accounting_Entry_ID = Accounting_Entry_ID
       m_Dto.Debit_Accounting_Account_ID = Debit_Accounting_Account_ID
       m_Dto.Debit_Accounting_Item_ID = Debit_Accounting_Item_ID
       m_Dto.Credit_Accounting_Account_ID = Credit_Accounting_Account_ID
       m_Dto.Credit_Accounting_Item_ID = Credit_Accounting_Item_ID
       m_Dto.Amnt_NR = Amnt_NR
       m_Dto.Entry_DT = Entry_DT
       m_Dto.Debit_Accounting_Dept_ID = Debit_Accounting_Dept_ID
       m_Dto.Credit_Accounting_Dept_ID = Credit_Accounting_Dept_ID
       m_Dto.Mod_DT = Mod_DT
       m_Dto.Mod_BY = Mod_BY
       m_Dto.Activ_YN = Activ_YN
       m_Dto.Accounting_Desc_TX = Accounting_Desc_TX
       m_Dto.Taxable_YN = Taxable_YN
       m_Dto.Accounting_Batch_ID = Accounting_Batch_ID
       m_Dto.Doc_TX = Doc_TX
       m_Dto.Source = Source
       m_Dto.Imported_YN = Imported_YN
       m_Dto.Import_DT = Import_DT
       m_Dto.Batch_DT = Batch_DT
       m_Dto.Accounting_Link_ID = Accounting_Link_ID

       ' Runs after m_Dto has been replaced by the new instance and its scalar columns filled, and
       ' before that instance is returned.
       GetChildDtos()

       Return m_Dto
   End Function

   ''' <summary>
   ''' Produces a separate row with the same current column values but a new DtoGUID, so the two are
   ''' not tied to the same dto.
   ''' </summary>
   Public Function GetClone() As AccountingEntriesDtl
       ' The copy starts from the parameterless constructor, so LoadNew runs, and then the
       ' initializer sets each column through its setter. IsDeleted, ParentList, the Original
       ' baseline and the edit snapshot are not copied. Under the setter rules, a source string of
       ' "" written over a Nothing in the new instance leaves it Nothing.
       Return New AccountingEntriesDtl() With {
       .DtoGUID = Guid.NewGuid,
       .Accounting_Entry_ID = Accounting_Entry_ID,
       .Debit_Accounting_Account_ID = Debit_Accounting_Account_ID,
       .Debit_Accounting_Item_ID = Debit_Accounting_Item_ID,
       .Credit_Accounting_Account_ID = Credit_Accounting_Account_ID,
       .Credit_Accounting_Item_ID = Credit_Accounting_Item_ID,
       .Amnt_NR = Amnt_NR,
       .Entry_DT = Entry_DT,
       .Debit_Accounting_Dept_ID = Debit_Accounting_Dept_ID,
       .Credit_Accounting_Dept_ID = Credit_Accounting_Dept_ID,
       .Mod_DT = Mod_DT,
       .Mod_BY = Mod_BY,
       .Activ_YN = Activ_YN,
       .Accounting_Desc_TX = Accounting_Desc_TX,
       .Taxable_YN = Taxable_YN,
       .Accounting_Batch_ID = Accounting_Batch_ID,
       .Doc_TX = Doc_TX,
       .Source = Source,
       .Imported_YN = Imported_YN,
       .Import_DT = Import_DT,
       .Batch_DT = Batch_DT,
       .Accounting_Link_ID = Accounting_Link_ID
               }
   End Function

#End Region

End Class
