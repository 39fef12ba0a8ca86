' Holds one debit/credit accounting summary row (account, item and department IDs, codes and
' names, amount, batch, store, flags) as an editable object that keeps three copies of every
' value. Setters write the current fields and call NotifyPropertyChanged only when a value really
' changes. BeginEdit snapshots the current fields into the Old fields for CancelEdit, and
' AcceptChanges copies them into the Org fields behind the Original properties. LoadDataFromDto
' fills the current values from a dto through those setters and by default accepts them. GetDto
' builds a fresh dto from the current values and the inherited insert, change and delete flags.
Imports System
Imports PosCommon

''' <summary>
''' m_Editing, m_NewObject, NotifyPropertyChanged, StartDataLoad, EndDataLoad, LoadNew, the base
''' AcceptChanges and the IsDeleted, IsInserted and HasChanges flags are all inherited from
''' GalriVik.BaseBizDataObject, since none of them is declared here.
''' </summary>
Public Class V_AccountingRegBalSummary : Inherits GalriVik.BaseBizDataObject

#Region "  Private Members  "

''' <summary>
''' Carries the dto's DtoGUID through a load and back out in GetDto, so a dto built from this object
''' has the same GUID as the dto it was loaded from. GetClone does not copy it.
''' </summary>
Private m_DtoGUID As System.Guid
''' <summary>
''' Holds the last dto loaded or built. LoadDataFromDto stores the caller's own instance and every
''' GetDto call replaces it with a new one, so it points at whichever of the two happened last.
''' </summary>
Private m_Dto As dtoV_AccountingRegBalSummary
''' <summary>
''' Current values, written only by the constructor with arguments, the property setters and
''' CancelEdit. The nullable decimals keep "no value" distinct from zero.
''' </summary>
Private m_Debit_Accounting_Account_ID As System.Nullable(Of Decimal)
Private m_Debit_Accounting_Item_ID As System.Nullable(Of Decimal)
Private m_Credit_Accounting_Account_ID As System.Nullable(Of Decimal)
Private m_Credit_Accounting_Item_ID As System.Nullable(Of Decimal)
Private m_Amnt_NR As System.Nullable(Of Decimal)
Private m_Accounting_Batch_ID As System.Nullable(Of Decimal)
Private m_Imported_YN As String
Private m_Debit_Account_TX As String
Private m_Debit_Account_Name_TX As String
Private m_Debit_Item_TX As String
Private m_Debit_Item_Name_TX As String
Private m_Credit_Account_TX As String
Private m_Credit_Account_Name_TX As String
Private m_Credit_Item_TX As String
Private m_Credit_Item_Name_TX As String
Private m_Debit_Accounting_Dept_ID As System.Nullable(Of Decimal)
Private m_Debit_Dept_TX As String
Private m_Debit_Dept_Name_TX As String
Private m_Credit_Accounting_Dept_ID As System.Nullable(Of Decimal)
Private m_Credit_Dept_TX As String
Private m_Credit_Dept_Name_TX As String
Private m_Taxable_YN As String
Private m_Store_ID As System.Nullable(Of Decimal)
Private m_FullName As String
''' <summary>
''' The Old fields are the edit snapshot: they are filled by the first BeginEdit of an edit and read
''' back only by CancelEdit, so their contents mean nothing outside an open edit.
''' </summary>
Private m_OldDebit_Accounting_Account_ID As System.Nullable(Of Decimal)
Private m_OldDebit_Accounting_Item_ID As System.Nullable(Of Decimal)
Private m_OldCredit_Accounting_Account_ID As System.Nullable(Of Decimal)
Private m_OldCredit_Accounting_Item_ID As System.Nullable(Of Decimal)
Private m_OldAmnt_NR As System.Nullable(Of Decimal)
Private m_OldAccounting_Batch_ID As System.Nullable(Of Decimal)
Private m_OldImported_YN As String
Private m_OldDebit_Account_TX As String
Private m_OldDebit_Account_Name_TX As String
Private m_OldDebit_Item_TX As String
Private m_OldDebit_Item_Name_TX As String
Private m_OldCredit_Account_TX As String
Private m_OldCredit_Account_Name_TX As String
Private m_OldCredit_Item_TX As String
Private m_OldCredit_Item_Name_TX As String
Private m_OldDebit_Accounting_Dept_ID As System.Nullable(Of Decimal)
Private m_OldDebit_Dept_TX As String
Private m_OldDebit_Dept_Name_TX As String
Private m_OldCredit_Accounting_Dept_ID As System.Nullable(Of Decimal)
Private m_OldCredit_Dept_TX As String
Private m_OldCredit_Dept_Name_TX As String
Private m_OldTaxable_YN As String
Private m_OldStore_ID As System.Nullable(Of Decimal)
Private m_OldFullName As String
''' <summary>
''' The Org fields hold the values as of the last AcceptChanges and are exposed only through the
''' read-only Original properties. On a fresh object they stay Nothing until AcceptChanges runs, for
''' example through LoadDataFromDto with Accept left True.
''' </summary>
Private m_OrgDebit_Accounting_Account_ID As System.Nullable(Of Decimal)
Private m_OrgDebit_Accounting_Item_ID As System.Nullable(Of Decimal)
Private m_OrgCredit_Accounting_Account_ID As System.Nullable(Of Decimal)
Private m_OrgCredit_Accounting_Item_ID As System.Nullable(Of Decimal)
Private m_OrgAmnt_NR As System.Nullable(Of Decimal)
Private m_OrgAccounting_Batch_ID As System.Nullable(Of Decimal)
Private m_OrgImported_YN As String
Private m_OrgDebit_Account_TX As String
Private m_OrgDebit_Account_Name_TX As String
Private m_OrgDebit_Item_TX As String
Private m_OrgDebit_Item_Name_TX As String
Private m_OrgCredit_Account_TX As String
Private m_OrgCredit_Account_Name_TX As String
Private m_OrgCredit_Item_TX As String
Private m_OrgCredit_Item_Name_TX As String
Private m_OrgDebit_Accounting_Dept_ID As System.Nullable(Of Decimal)
Private m_OrgDebit_Dept_TX As String
Private m_OrgDebit_Dept_Name_TX As String
Private m_OrgCredit_Accounting_Dept_ID As System.Nullable(Of Decimal)
Private m_OrgCredit_Dept_TX As String
Private m_OrgCredit_Dept_Name_TX As String
Private m_OrgTaxable_YN As String
Private m_OrgStore_ID As System.Nullable(Of Decimal)
Private m_OrgFullName As String

''' <summary>
''' The owning collection, set through ParentList or directly from the same assembly. CancelEdit
''' uses it to drop a new object, and it may be Nothing for a standalone instance.
''' </summary>
Friend m_ParentList As V_AccountingRegBalSummaryCollection

#End Region

#Region "  Constructors  "

''' <summary>
''' This is the only constructor that calls the inherited LoadNew, so whatever LoadNew prepares
''' happens only for objects made this way, which includes clones from GetClone.
''' </summary>
Public Sub New()
LoadNew()
End Sub

''' <summary>
''' Writes the fields directly rather than through the setters, so no NotifyPropertyChanged is
''' raised, LoadNew is not called and the Old and Org copies stay Nothing. Call AcceptChanges
''' afterwards if the Original properties should report these values.
''' </summary>
Public Sub New(ByVal nDebit_Accounting_Account_ID As System.Nullable(Of Decimal), _
ByVal nDebit_Accounting_Item_ID As System.Nullable(Of Decimal), _
ByVal nCredit_Accounting_Account_ID As System.Nullable(Of Decimal), _
ByVal nCredit_Accounting_Item_ID As System.Nullable(Of Decimal), _
ByVal nAmnt_NR As System.Nullable(Of Decimal), _
ByVal nAccounting_Batch_ID As System.Nullable(Of Decimal), _
ByVal nImported_YN As String, _
ByVal nDebit_Account_TX As String, _
ByVal nDebit_Account_Name_TX As String, _
ByVal nDebit_Item_TX As String, _
ByVal nDebit_Item_Name_TX As String, _
ByVal nCredit_Account_TX As String, _
ByVal nCredit_Account_Name_TX As String, _
ByVal nCredit_Item_TX As String, _
ByVal nCredit_Item_Name_TX As String, _
ByVal nDebit_Accounting_Dept_ID As System.Nullable(Of Decimal), _
ByVal nDebit_Dept_TX As String, _
ByVal nDebit_Dept_Name_TX As String, _
ByVal nCredit_Accounting_Dept_ID As System.Nullable(Of Decimal), _
ByVal nCredit_Dept_TX As String, _
ByVal nCredit_Dept_Name_TX As String, _
ByVal nTaxable_YN As String, _
ByVal nStore_ID As System.Nullable(Of Decimal), _
ByVal nFullName As String _
)

m_Debit_Accounting_Account_ID = nDebit_Accounting_Account_ID
m_Debit_Accounting_Item_ID = nDebit_Accounting_Item_ID
m_Credit_Accounting_Account_ID = nCredit_Accounting_Account_ID
m_Credit_Accounting_Item_ID = nCredit_Accounting_Item_ID
m_Amnt_NR = nAmnt_NR
m_Accounting_Batch_ID = nAccounting_Batch_ID
m_Imported_YN = nImported_YN
m_Debit_Account_TX = nDebit_Account_TX
m_Debit_Account_Name_TX = nDebit_Account_Name_TX
m_Debit_Item_TX = nDebit_Item_TX
m_Debit_Item_Name_TX = nDebit_Item_Name_TX
m_Credit_Account_TX = nCredit_Account_TX
m_Credit_Account_Name_TX = nCredit_Account_Name_TX
m_Credit_Item_TX = nCredit_Item_TX
m_Credit_Item_Name_TX = nCredit_Item_Name_TX
m_Debit_Accounting_Dept_ID = nDebit_Accounting_Dept_ID
m_Debit_Dept_TX = nDebit_Dept_TX
m_Debit_Dept_Name_TX = nDebit_Dept_Name_TX
m_Credit_Accounting_Dept_ID = nCredit_Accounting_Dept_ID
m_Credit_Dept_TX = nCredit_Dept_TX
m_Credit_Dept_Name_TX = nCredit_Dept_Name_TX
m_Taxable_YN = nTaxable_YN
m_Store_ID = nStore_ID
m_FullName = nFullName

End Sub

#End Region

#Region "  Public Properties & Methods  "

''' <summary>
''' Plain accessor with no change notification. Assigning it does not add the object to the
''' collection or remove it; it only decides which list CancelEdit removes a new object from.
''' </summary>
Public Property ParentList() As V_AccountingRegBalSummaryCollection
Get
Return (m_ParentList)
End Get
Set(ByVal value As V_AccountingRegBalSummaryCollection)
m_ParentList = value
End Set
End Property

''' <summary>
''' Makes the current values the new baseline: afterwards each Original property equals its current
''' property until a setter changes it. Old and edit state are not touched.
''' </summary>
Public Overrides Sub AcceptChanges()

m_OrgDebit_Accounting_Account_ID = m_Debit_Accounting_Account_ID
m_OrgDebit_Accounting_Item_ID = m_Debit_Accounting_Item_ID
m_OrgCredit_Accounting_Account_ID = m_Credit_Accounting_Account_ID
m_OrgCredit_Accounting_Item_ID = m_Credit_Accounting_Item_ID
m_OrgAmnt_NR = m_Amnt_NR
m_OrgAccounting_Batch_ID = m_Accounting_Batch_ID
m_OrgImported_YN = m_Imported_YN
m_OrgDebit_Account_TX = m_Debit_Account_TX
m_OrgDebit_Account_Name_TX = m_Debit_Account_Name_TX
m_OrgDebit_Item_TX = m_Debit_Item_TX
m_OrgDebit_Item_Name_TX = m_Debit_Item_Name_TX
m_OrgCredit_Account_TX = m_Credit_Account_TX
m_OrgCredit_Account_Name_TX = m_Credit_Account_Name_TX
m_OrgCredit_Item_TX = m_Credit_Item_TX
m_OrgCredit_Item_Name_TX = m_Credit_Item_Name_TX
m_OrgDebit_Accounting_Dept_ID = m_Debit_Accounting_Dept_ID
m_OrgDebit_Dept_TX = m_Debit_Dept_TX
m_OrgDebit_Dept_Name_TX = m_Debit_Dept_Name_TX
m_OrgCredit_Accounting_Dept_ID = m_Credit_Accounting_Dept_ID
m_OrgCredit_Dept_TX = m_Credit_Dept_TX
m_OrgCredit_Dept_Name_TX = m_Credit_Dept_Name_TX
m_OrgTaxable_YN = m_Taxable_YN
m_OrgStore_ID = m_Store_ID
m_OrgFullName = m_FullName

' The inherited AcceptChanges runs last, so whatever it does already sees the Org fields matching
' the current ones.
MyBase.AcceptChanges()

End Sub

''' <summary>
''' Takes a snapshot only when no edit is open, so nested calls keep the first snapshot. Example:
''' BeginEdit, Amnt_NR 5 to 7, BeginEdit again, Amnt_NR to 9, then CancelEdit restores 5, not 7.
''' </summary>
Public Overrides Sub BeginEdit()

If Not m_Editing Then
m_OldDebit_Accounting_Account_ID = m_Debit_Accounting_Account_ID
m_OldDebit_Accounting_Item_ID = m_Debit_Accounting_Item_ID
m_OldCredit_Accounting_Account_ID = m_Credit_Accounting_Account_ID
m_OldCredit_Accounting_Item_ID = m_Credit_Accounting_Item_ID
m_OldAmnt_NR = m_Amnt_NR
m_OldAccounting_Batch_ID = m_Accounting_Batch_ID
m_OldImported_YN = m_Imported_YN
m_OldDebit_Account_TX = m_Debit_Account_TX
m_OldDebit_Account_Name_TX = m_Debit_Account_Name_TX
m_OldDebit_Item_TX = m_Debit_Item_TX
m_OldDebit_Item_Name_TX = m_Debit_Item_Name_TX
m_OldCredit_Account_TX = m_Credit_Account_TX
m_OldCredit_Account_Name_TX = m_Credit_Account_Name_TX
m_OldCredit_Item_TX = m_Credit_Item_TX
m_OldCredit_Item_Name_TX = m_Credit_Item_Name_TX
m_OldDebit_Accounting_Dept_ID = m_Debit_Accounting_Dept_ID
m_OldDebit_Dept_TX = m_Debit_Dept_TX
m_OldDebit_Dept_Name_TX = m_Debit_Dept_Name_TX
m_OldCredit_Accounting_Dept_ID = m_Credit_Accounting_Dept_ID
m_OldCredit_Dept_TX = m_Credit_Dept_TX
m_OldCredit_Dept_Name_TX = m_Credit_Dept_Name_TX
m_OldTaxable_YN = m_Taxable_YN
m_OldStore_ID = m_Store_ID
m_OldFullName = m_FullName
End If
' Set after the snapshot and on every call, so a repeated BeginEdit never retakes the snapshot.
m_Editing = True

End Sub

''' <summary>
''' Restores the snapshot only inside an edit. Called without a prior BeginEdit it leaves the values
''' alone but still runs the new-object removal below.
''' </summary>
Public Overrides Sub CancelEdit()

If m_Editing Then
' Fields are restored directly, bypassing the setters, so no NotifyPropertyChanged is raised for
' the values that revert.
m_Debit_Accounting_Account_ID = m_OldDebit_Accounting_Account_ID
m_Debit_Accounting_Item_ID = m_OldDebit_Accounting_Item_ID
m_Credit_Accounting_Account_ID = m_OldCredit_Accounting_Account_ID
m_Credit_Accounting_Item_ID = m_OldCredit_Accounting_Item_ID
m_Amnt_NR = m_OldAmnt_NR
m_Accounting_Batch_ID = m_OldAccounting_Batch_ID
m_Imported_YN = m_OldImported_YN
m_Debit_Account_TX = m_OldDebit_Account_TX
m_Debit_Account_Name_TX = m_OldDebit_Account_Name_TX
m_Debit_Item_TX = m_OldDebit_Item_TX
m_Debit_Item_Name_TX = m_OldDebit_Item_Name_TX
m_Credit_Account_TX = m_OldCredit_Account_TX
m_Credit_Account_Name_TX = m_OldCredit_Account_Name_TX
m_Credit_Item_TX = m_OldCredit_Item_TX
m_Credit_Item_Name_TX = m_OldCredit_Item_Name_TX
m_Debit_Accounting_Dept_ID = m_OldDebit_Accounting_Dept_ID
m_Debit_Dept_TX = m_OldDebit_Dept_TX
m_Debit_Dept_Name_TX = m_OldDebit_Dept_Name_TX
m_Credit_Accounting_Dept_ID = m_OldCredit_Accounting_Dept_ID
m_Credit_Dept_TX = m_OldCredit_Dept_TX
m_Credit_Dept_Name_TX = m_OldCredit_Dept_Name_TX
m_Taxable_YN = m_OldTaxable_YN
m_Store_ID = m_OldStore_ID
m_FullName = m_OldFullName
End If
' Not binds looser than Is, so this reads "new object and list not Nothing". A new object whose
' edit is cancelled is taken out of its owning collection, whether or not an edit was open.
If m_NewObject And Not m_ParentList Is Nothing Then
m_ParentList.Remove(Me)
End If
' Closes the edit, so the next BeginEdit takes a fresh snapshot.
m_Editing = False

End Sub

Public Property DtoGUID() As System.Guid
Get
Return (m_DtoGUID)
End Get
Set(ByVal value As System.Guid)
m_DtoGUID = value
End Set
End Property
''' <summary>
''' The getter returns an equal Nullable, with no value when the field has none. The setter assigns
''' and notifies only on a real change: none to a value, a value to none, or one value to a
''' different one. None over none, or an equal value, does neither.
''' </summary>
Public Property Debit_Accounting_Account_ID() As System.Nullable(Of Decimal)
Get
If Not (m_Debit_Accounting_Account_ID.HasValue) Then
	Return New System.Nullable(Of Decimal)()
Else
	Return New System.Nullable(Of Decimal)(CType(m_Debit_Accounting_Account_ID.Value, Decimal))
End If
End Get
Set(ByVal Value As System.Nullable(Of Decimal))
' First case: the field has no value and the new one does. Plain And evaluates both HasValue
' checks, which cannot throw.
If Value.HasValue And Not m_Debit_Accounting_Account_ID.HasValue Then
	m_Debit_Accounting_Account_ID = Value
	NotifyPropertyChanged("Debit_Accounting_Account_ID")
Else
	' Second case: clearing a set field. Nothing assigned over Nothing falls through every branch
	' without a notification.
	If m_Debit_Accounting_Account_ID.HasValue And Not Value.HasValue Then
		m_Debit_Accounting_Account_ID = Value
		NotifyPropertyChanged("Debit_Accounting_Account_ID")
	Else
		If Value.HasValue AndAlso m_Debit_Accounting_Account_ID.HasValue Then
			' Nullable Equals compares the decimal values, so 12 and 12.00 count as equal. In that
			' case the stored value keeps its own scale and no notification is raised.
			If Not Value.Equals(m_Debit_Accounting_Account_ID) Then
				m_Debit_Accounting_Account_ID = Value
				NotifyPropertyChanged("Debit_Accounting_Account_ID")
			End If
		End If
	End If
End If
End Set
End Property

''' <summary>
''' Same change-only setter as Debit_Accounting_Account_ID, so a listener sees one notification per
''' actual change and none when a load repeats the stored value.
''' </summary>
Public Property Debit_Accounting_Item_ID() As System.Nullable(Of Decimal)
Get
If Not (m_Debit_Accounting_Item_ID.HasValue) Then
	Return New System.Nullable(Of Decimal)()
Else
	Return New System.Nullable(Of Decimal)(CType(m_Debit_Accounting_Item_ID.Value, Decimal))
End If
End Get
Set(ByVal Value As System.Nullable(Of Decimal))
If Value.HasValue And Not m_Debit_Accounting_Item_ID.HasValue Then
	m_Debit_Accounting_Item_ID = Value
	NotifyPropertyChanged("Debit_Accounting_Item_ID")
Else
	If m_Debit_Accounting_Item_ID.HasValue And Not Value.HasValue Then
		m_Debit_Accounting_Item_ID = Value
		NotifyPropertyChanged("Debit_Accounting_Item_ID")
	Else
		If Value.HasValue AndAlso m_Debit_Accounting_Item_ID.HasValue Then
			If Not Value.Equals(m_Debit_Accounting_Item_ID) Then
				m_Debit_Accounting_Item_ID = Value
				NotifyPropertyChanged("Debit_Accounting_Item_ID")
			End If
		End If
	End If
End If
End Set
End Property

''' <summary>
''' Same pattern. The credit-side account ID is tracked apart from the debit side, so changing one
''' never notifies for the other.
''' </summary>
Public Property Credit_Accounting_Account_ID() As System.Nullable(Of Decimal)
Get
If Not (m_Credit_Accounting_Account_ID.HasValue) Then
	Return New System.Nullable(Of Decimal)()
Else
	Return New System.Nullable(Of Decimal)(CType(m_Credit_Accounting_Account_ID.Value, Decimal))
End If
End Get
Set(ByVal Value As System.Nullable(Of Decimal))
If Value.HasValue And Not m_Credit_Accounting_Account_ID.HasValue Then
	m_Credit_Accounting_Account_ID = Value
	NotifyPropertyChanged("Credit_Accounting_Account_ID")
Else
	If m_Credit_Accounting_Account_ID.HasValue And Not Value.HasValue Then
		m_Credit_Accounting_Account_ID = Value
		NotifyPropertyChanged("Credit_Accounting_Account_ID")
	Else
		If Value.HasValue AndAlso m_Credit_Accounting_Account_ID.HasValue Then
			If Not Value.Equals(m_Credit_Accounting_Account_ID) Then
				m_Credit_Accounting_Account_ID = Value
				NotifyPropertyChanged("Credit_Accounting_Account_ID")
			End If
		End If
	End If
End If
End Set
End Property

''' <summary>
''' Same pattern as the other nullable IDs. Setting Nothing when the field already has no value
''' raises nothing.
''' </summary>
Public Property Credit_Accounting_Item_ID() As System.Nullable(Of Decimal)
Get
If Not (m_Credit_Accounting_Item_ID.HasValue) Then
	Return New System.Nullable(Of Decimal)()
Else
	Return New System.Nullable(Of Decimal)(CType(m_Credit_Accounting_Item_ID.Value, Decimal))
End If
End Get
Set(ByVal Value As System.Nullable(Of Decimal))
If Value.HasValue And Not m_Credit_Accounting_Item_ID.HasValue Then
	m_Credit_Accounting_Item_ID = Value
	NotifyPropertyChanged("Credit_Accounting_Item_ID")
Else
	If m_Credit_Accounting_Item_ID.HasValue And Not Value.HasValue Then
		m_Credit_Accounting_Item_ID = Value
		NotifyPropertyChanged("Credit_Accounting_Item_ID")
	Else
		If Value.HasValue AndAlso m_Credit_Accounting_Item_ID.HasValue Then
			If Not Value.Equals(m_Credit_Accounting_Item_ID) Then
				m_Credit_Accounting_Item_ID = Value
				NotifyPropertyChanged("Credit_Accounting_Item_ID")
			End If
		End If
	End If
End If
End Set
End Property

''' <summary>
''' The amount is a nullable decimal, so no value and 0 differ. Setting 0 over Nothing assigns and
''' notifies, while setting 0.00 over 0 does neither because the values compare equal.
''' </summary>
Public Property Amnt_NR() As System.Nullable(Of Decimal)
Get
If Not (m_Amnt_NR.HasValue) Then
	Return New System.Nullable(Of Decimal)()
Else
	Return New System.Nullable(Of Decimal)(CType(m_Amnt_NR.Value, Decimal))
End If
End Get
Set(ByVal Value As System.Nullable(Of Decimal))
If Value.HasValue And Not m_Amnt_NR.HasValue Then
	m_Amnt_NR = Value
	NotifyPropertyChanged("Amnt_NR")
Else
	If m_Amnt_NR.HasValue And Not Value.HasValue Then
		m_Amnt_NR = Value
		NotifyPropertyChanged("Amnt_NR")
	Else
		If Value.HasValue AndAlso m_Amnt_NR.HasValue Then
			If Not Value.Equals(m_Amnt_NR) Then
				m_Amnt_NR = Value
				NotifyPropertyChanged("Amnt_NR")
			End If
		End If
	End If
End If
End Set
End Property

''' <summary>
''' Same pattern. Assigning the batch ID it already holds, as a repeated load does, raises no
''' notification.
''' </summary>
Public Property Accounting_Batch_ID() As System.Nullable(Of Decimal)
Get
If Not (m_Accounting_Batch_ID.HasValue) Then
	Return New System.Nullable(Of Decimal)()
Else
	Return New System.Nullable(Of Decimal)(CType(m_Accounting_Batch_ID.Value, Decimal))
End If
End Get
Set(ByVal Value As System.Nullable(Of Decimal))
If Value.HasValue And Not m_Accounting_Batch_ID.HasValue Then
	m_Accounting_Batch_ID = Value
	NotifyPropertyChanged("Accounting_Batch_ID")
Else
	If m_Accounting_Batch_ID.HasValue And Not Value.HasValue Then
		m_Accounting_Batch_ID = Value
		NotifyPropertyChanged("Accounting_Batch_ID")
	Else
		If Value.HasValue AndAlso m_Accounting_Batch_ID.HasValue Then
			If Not Value.Equals(m_Accounting_Batch_ID) Then
				m_Accounting_Batch_ID = Value
				NotifyPropertyChanged("Accounting_Batch_ID")
			End If
		End If
	End If
End If
End Set
End Property

''' <summary>
''' String setters treat Nothing and "" as one empty state. They assign and notify going from empty
''' to text, from text to empty, or between different texts, and do nothing otherwise. So "" over
''' Nothing keeps Nothing, and Nothing over "" keeps "". String Equals is ordinal and
''' case-sensitive, so "y" replacing "Y" counts as a change.
''' </summary>
Public Property Imported_YN() As String
Get
Return (m_Imported_YN)
End Get
Set(ByVal Value As String)
' Empty to text. Plain And runs both IsNullOrEmpty checks, which is harmless since neither can
' throw.
If Not (String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Imported_YN) Then
	m_Imported_YN = Value
	NotifyPropertyChanged("Imported_YN")
Else
	' Text to empty. The field takes whichever empty form was passed, Nothing or "".
	If Not (String.IsNullOrEmpty(m_Imported_YN)) And String.IsNullOrEmpty(Value) Then
		m_Imported_YN = Value
		NotifyPropertyChanged("Imported_YN")
	Else
		' AndAlso makes Value.Equals run only once Value is known not to be Nothing or empty.
		If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Imported_YN) _
		AndAlso Not Value.Equals(m_Imported_YN) Then
			m_Imported_YN = Value
			NotifyPropertyChanged("Imported_YN")
		End If
	End If
End If
End Set
End Property

''' <summary>
''' Same empty-equivalence and change-only rules as Imported_YN. Text is stored as given, with no
''' trimming or case change.
''' </summary>
Public Property Debit_Account_TX() As String
Get
Return (m_Debit_Account_TX)
End Get
Set(ByVal Value As String)
If Not (String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Debit_Account_TX) Then
	m_Debit_Account_TX = Value
	NotifyPropertyChanged("Debit_Account_TX")
Else
	If Not (String.IsNullOrEmpty(m_Debit_Account_TX)) And String.IsNullOrEmpty(Value) Then
		m_Debit_Account_TX = Value
		NotifyPropertyChanged("Debit_Account_TX")
	Else
		If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Debit_Account_TX) _
		AndAlso Not Value.Equals(m_Debit_Account_TX) Then
			m_Debit_Account_TX = Value
			NotifyPropertyChanged("Debit_Account_TX")
		End If
	End If
End If
End Set
End Property

''' <summary>
''' Same rules as Imported_YN. A name that differs from the stored one only in letter case replaces
''' it and notifies.
''' </summary>
Public Property Debit_Account_Name_TX() As String
Get
Return (m_Debit_Account_Name_TX)
End Get
Set(ByVal Value As String)
If Not (String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Debit_Account_Name_TX) Then
	m_Debit_Account_Name_TX = Value
	NotifyPropertyChanged("Debit_Account_Name_TX")
Else
	If Not (String.IsNullOrEmpty(m_Debit_Account_Name_TX)) And String.IsNullOrEmpty(Value) Then
		m_Debit_Account_Name_TX = Value
		NotifyPropertyChanged("Debit_Account_Name_TX")
	Else
		If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Debit_Account_Name_TX) _
		AndAlso Not Value.Equals(m_Debit_Account_Name_TX) Then
			m_Debit_Account_Name_TX = Value
			NotifyPropertyChanged("Debit_Account_Name_TX")
		End If
	End If
End If
End Set
End Property

''' <summary>
''' Same rules. A string of spaces is not empty to IsNullOrEmpty, so " " over Nothing is stored and
''' notifies.
''' </summary>
Public Property Debit_Item_TX() As String
Get
Return (m_Debit_Item_TX)
End Get
Set(ByVal Value As String)
If Not (String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Debit_Item_TX) Then
	m_Debit_Item_TX = Value
	NotifyPropertyChanged("Debit_Item_TX")
Else
	If Not (String.IsNullOrEmpty(m_Debit_Item_TX)) And String.IsNullOrEmpty(Value) Then
		m_Debit_Item_TX = Value
		NotifyPropertyChanged("Debit_Item_TX")
	Else
		If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Debit_Item_TX) _
		AndAlso Not Value.Equals(m_Debit_Item_TX) Then
			m_Debit_Item_TX = Value
			NotifyPropertyChanged("Debit_Item_TX")
		End If
	End If
End If
End Set
End Property

''' <summary>
''' Same rules. The getter returns the field as is, so an empty name may come back as Nothing or ""
''' depending on which form was stored first.
''' </summary>
Public Property Debit_Item_Name_TX() As String
Get
Return (m_Debit_Item_Name_TX)
End Get
Set(ByVal Value As String)
If Not (String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Debit_Item_Name_TX) Then
	m_Debit_Item_Name_TX = Value
	NotifyPropertyChanged("Debit_Item_Name_TX")
Else
	If Not (String.IsNullOrEmpty(m_Debit_Item_Name_TX)) And String.IsNullOrEmpty(Value) Then
		m_Debit_Item_Name_TX = Value
		NotifyPropertyChanged("Debit_Item_Name_TX")
	Else
		If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Debit_Item_Name_TX) _
		AndAlso Not Value.Equals(m_Debit_Item_Name_TX) Then
			m_Debit_Item_Name_TX = Value
			NotifyPropertyChanged("Debit_Item_Name_TX")
		End If
	End If
End If
End Set
End Property

''' <summary>
''' Same rules on the credit side. This field is independent of Debit_Account_TX, so equal codes on
''' both sides are allowed and tracked separately.
''' </summary>
Public Property Credit_Account_TX() As String
Get
Return (m_Credit_Account_TX)
End Get
Set(ByVal Value As String)
If Not (String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Credit_Account_TX) Then
	m_Credit_Account_TX = Value
	NotifyPropertyChanged("Credit_Account_TX")
Else
	If Not (String.IsNullOrEmpty(m_Credit_Account_TX)) And String.IsNullOrEmpty(Value) Then
		m_Credit_Account_TX = Value
		NotifyPropertyChanged("Credit_Account_TX")
	Else
		If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Credit_Account_TX) _
		AndAlso Not Value.Equals(m_Credit_Account_TX) Then
			m_Credit_Account_TX = Value
			NotifyPropertyChanged("Credit_Account_TX")
		End If
	End If
End If
End Set
End Property

''' <summary>
''' Same rules. Clearing with either Nothing or "" notifies once, and a second clear with the other
''' empty form is silent.
''' </summary>
Public Property Credit_Account_Name_TX() As String
Get
Return (m_Credit_Account_Name_TX)
End Get
Set(ByVal Value As String)
If Not (String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Credit_Account_Name_TX) Then
	m_Credit_Account_Name_TX = Value
	NotifyPropertyChanged("Credit_Account_Name_TX")
Else
	If Not (String.IsNullOrEmpty(m_Credit_Account_Name_TX)) And String.IsNullOrEmpty(Value) Then
		m_Credit_Account_Name_TX = Value
		NotifyPropertyChanged("Credit_Account_Name_TX")
	Else
		If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Credit_Account_Name_TX) _
		AndAlso Not Value.Equals(m_Credit_Account_Name_TX) Then
			m_Credit_Account_Name_TX = Value
			NotifyPropertyChanged("Credit_Account_Name_TX")
		End If
	End If
End If
End Set
End Property

''' <summary>
''' Same rules. Because the setter compares before writing, every notification from it means the
''' stored text actually changed.
''' </summary>
Public Property Credit_Item_TX() As String
Get
Return (m_Credit_Item_TX)
End Get
Set(ByVal Value As String)
If Not (String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Credit_Item_TX) Then
	m_Credit_Item_TX = Value
	NotifyPropertyChanged("Credit_Item_TX")
Else
	If Not (String.IsNullOrEmpty(m_Credit_Item_TX)) And String.IsNullOrEmpty(Value) Then
		m_Credit_Item_TX = Value
		NotifyPropertyChanged("Credit_Item_TX")
	Else
		If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Credit_Item_TX) _
		AndAlso Not Value.Equals(m_Credit_Item_TX) Then
			m_Credit_Item_TX = Value
			NotifyPropertyChanged("Credit_Item_TX")
		End If
	End If
End If
End Set
End Property

Public Property Credit_Item_Name_TX() As String
Get
Return (m_Credit_Item_Name_TX)
End Get
Set(ByVal Value As String)
If Not (String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Credit_Item_Name_TX) Then
	m_Credit_Item_Name_TX = Value
	NotifyPropertyChanged("Credit_Item_Name_TX")
Else
	If Not (String.IsNullOrEmpty(m_Credit_Item_Name_TX)) And String.IsNullOrEmpty(Value) Then
		m_Credit_Item_Name_TX = Value
		NotifyPropertyChanged("Credit_Item_Name_TX")
	Else
		If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Credit_Item_Name_TX) _
		AndAlso Not Value.Equals(m_Credit_Item_Name_TX) Then
			m_Credit_Item_Name_TX = Value
			NotifyPropertyChanged("Credit_Item_Name_TX")
		End If
	End If
End If
End Set
End Property

''' <summary>
''' Debit-side department ID with the nullable change-only rule. It is set apart from Debit_Dept_TX
''' and Debit_Dept_Name_TX, and nothing here keeps the three in step.
''' </summary>
Public Property Debit_Accounting_Dept_ID() As System.Nullable(Of Decimal)
Get
If Not (m_Debit_Accounting_Dept_ID.HasValue) Then
	Return New System.Nullable(Of Decimal)()
Else
	Return New System.Nullable(Of Decimal)(CType(m_Debit_Accounting_Dept_ID.Value, Decimal))
End If
End Get
Set(ByVal Value As System.Nullable(Of Decimal))
If Value.HasValue And Not m_Debit_Accounting_Dept_ID.HasValue Then
	m_Debit_Accounting_Dept_ID = Value
	NotifyPropertyChanged("Debit_Accounting_Dept_ID")
Else
	If m_Debit_Accounting_Dept_ID.HasValue And Not Value.HasValue Then
		m_Debit_Accounting_Dept_ID = Value
		NotifyPropertyChanged("Debit_Accounting_Dept_ID")
	Else
		If Value.HasValue AndAlso m_Debit_Accounting_Dept_ID.HasValue Then
			If Not Value.Equals(m_Debit_Accounting_Dept_ID) Then
				m_Debit_Accounting_Dept_ID = Value
				NotifyPropertyChanged("Debit_Accounting_Dept_ID")
			End If
		End If
	End If
End If
End Set
End Property

''' <summary>
''' Same text rules as Imported_YN. No check ties this code to Debit_Accounting_Dept_ID.
''' </summary>
Public Property Debit_Dept_TX() As String
Get
Return (m_Debit_Dept_TX)
End Get
Set(ByVal Value As String)
If Not (String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Debit_Dept_TX) Then
	m_Debit_Dept_TX = Value
	NotifyPropertyChanged("Debit_Dept_TX")
Else
	If Not (String.IsNullOrEmpty(m_Debit_Dept_TX)) And String.IsNullOrEmpty(Value) Then
		m_Debit_Dept_TX = Value
		NotifyPropertyChanged("Debit_Dept_TX")
	Else
		If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Debit_Dept_TX) _
		AndAlso Not Value.Equals(m_Debit_Dept_TX) Then
			m_Debit_Dept_TX = Value
			NotifyPropertyChanged("Debit_Dept_TX")
		End If
	End If
End If
End Set
End Property

Public Property Debit_Dept_Name_TX() As String
Get
Return (m_Debit_Dept_Name_TX)
End Get
Set(ByVal Value As String)
If Not (String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Debit_Dept_Name_TX) Then
	m_Debit_Dept_Name_TX = Value
	NotifyPropertyChanged("Debit_Dept_Name_TX")
Else
	If Not (String.IsNullOrEmpty(m_Debit_Dept_Name_TX)) And String.IsNullOrEmpty(Value) Then
		m_Debit_Dept_Name_TX = Value
		NotifyPropertyChanged("Debit_Dept_Name_TX")
	Else
		If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Debit_Dept_Name_TX) _
		AndAlso Not Value.Equals(m_Debit_Dept_Name_TX) Then
			m_Debit_Dept_Name_TX = Value
			NotifyPropertyChanged("Debit_Dept_Name_TX")
		End If
	End If
End If
End Set
End Property

''' <summary>
''' Credit-side department ID with the same nullable rule as the debit one.
''' </summary>
Public Property Credit_Accounting_Dept_ID() As System.Nullable(Of Decimal)
Get
If Not (m_Credit_Accounting_Dept_ID.HasValue) Then
	Return New System.Nullable(Of Decimal)()
Else
	Return New System.Nullable(Of Decimal)(CType(m_Credit_Accounting_Dept_ID.Value, Decimal))
End If
End Get
Set(ByVal Value As System.Nullable(Of Decimal))
If Value.HasValue And Not m_Credit_Accounting_Dept_ID.HasValue Then
	m_Credit_Accounting_Dept_ID = Value
	NotifyPropertyChanged("Credit_Accounting_Dept_ID")
Else
	If m_Credit_Accounting_Dept_ID.HasValue And Not Value.HasValue Then
		m_Credit_Accounting_Dept_ID = Value
		NotifyPropertyChanged("Credit_Accounting_Dept_ID")
	Else
		If Value.HasValue AndAlso m_Credit_Accounting_Dept_ID.HasValue Then
			If Not Value.Equals(m_Credit_Accounting_Dept_ID) Then
				m_Credit_Accounting_Dept_ID = Value
				NotifyPropertyChanged("Credit_Accounting_Dept_ID")
			End If
		End If
	End If
End If
End Set
End Property

''' <summary>
''' Same text rules. It is tracked apart from Credit_Accounting_Dept_ID and Credit_Dept_Name_TX.
''' </summary>
Public Property Credit_Dept_TX() As String
Get
Return (m_Credit_Dept_TX)
End Get
Set(ByVal Value As String)
If Not (String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Credit_Dept_TX) Then
	m_Credit_Dept_TX = Value
	NotifyPropertyChanged("Credit_Dept_TX")
Else
	If Not (String.IsNullOrEmpty(m_Credit_Dept_TX)) And String.IsNullOrEmpty(Value) Then
		m_Credit_Dept_TX = Value
		NotifyPropertyChanged("Credit_Dept_TX")
	Else
		If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Credit_Dept_TX) _
		AndAlso Not Value.Equals(m_Credit_Dept_TX) Then
			m_Credit_Dept_TX = Value
			NotifyPropertyChanged("Credit_Dept_TX")
		End If
	End If
End If
End Set
End Property

Public Property Credit_Dept_Name_TX() As String
Get
Return (m_Credit_Dept_Name_TX)
End Get
Set(ByVal Value As String)
If Not (String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Credit_Dept_Name_TX) Then
	m_Credit_Dept_Name_TX = Value
	NotifyPropertyChanged("Credit_Dept_Name_TX")
Else
	If Not (String.IsNullOrEmpty(m_Credit_Dept_Name_TX)) And String.IsNullOrEmpty(Value) Then
		m_Credit_Dept_Name_TX = Value
		NotifyPropertyChanged("Credit_Dept_Name_TX")
	Else
		If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Credit_Dept_Name_TX) _
		AndAlso Not Value.Equals(m_Credit_Dept_Name_TX) Then
			m_Credit_Dept_Name_TX = Value
			NotifyPropertyChanged("Credit_Dept_Name_TX")
		End If
	End If
End If
End Set
End Property

''' <summary>
''' Same text rules. Any non-empty text is accepted as given, and no set of allowed values is
''' checked.
''' </summary>
Public Property Taxable_YN() As String
Get
Return (m_Taxable_YN)
End Get
Set(ByVal Value As String)
If Not (String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Taxable_YN) Then
	m_Taxable_YN = Value
	NotifyPropertyChanged("Taxable_YN")
Else
	If Not (String.IsNullOrEmpty(m_Taxable_YN)) And String.IsNullOrEmpty(Value) Then
		m_Taxable_YN = Value
		NotifyPropertyChanged("Taxable_YN")
	Else
		If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Taxable_YN) _
		AndAlso Not Value.Equals(m_Taxable_YN) Then
			m_Taxable_YN = Value
			NotifyPropertyChanged("Taxable_YN")
		End If
	End If
End If
End Set
End Property

''' <summary>
''' Store ID with the nullable change-only rule. 0 is a real value here and differs from no value.
''' </summary>
Public Property Store_ID() As System.Nullable(Of Decimal)
Get
If Not (m_Store_ID.HasValue) Then
	Return New System.Nullable(Of Decimal)()
Else
	Return New System.Nullable(Of Decimal)(CType(m_Store_ID.Value, Decimal))
End If
End Get
Set(ByVal Value As System.Nullable(Of Decimal))
If Value.HasValue And Not m_Store_ID.HasValue Then
	m_Store_ID = Value
	NotifyPropertyChanged("Store_ID")
Else
	If m_Store_ID.HasValue And Not Value.HasValue Then
		m_Store_ID = Value
		NotifyPropertyChanged("Store_ID")
	Else
		If Value.HasValue AndAlso m_Store_ID.HasValue Then
			If Not Value.Equals(m_Store_ID) Then
				m_Store_ID = Value
				NotifyPropertyChanged("Store_ID")
			End If
		End If
	End If
End If
End Set
End Property

''' <summary>
''' Same text rules as the other strings. It is copied to the dto and to clones like every other
''' field.
''' </summary>
Public Property FullName() As String
Get
Return (m_FullName)
End Get
Set(ByVal Value As String)
If Not (String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_FullName) Then
	m_FullName = Value
	NotifyPropertyChanged("FullName")
Else
	If Not (String.IsNullOrEmpty(m_FullName)) And String.IsNullOrEmpty(Value) Then
		m_FullName = Value
		NotifyPropertyChanged("FullName")
	Else
		If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_FullName) _
		AndAlso Not Value.Equals(m_FullName) Then
			m_FullName = Value
			NotifyPropertyChanged("FullName")
		End If
	End If
End If
End Set
End Property

''' <summary>
''' The Original properties return the value as of the last AcceptChanges, not the value before the
''' current edit, and CancelEdit does not touch them. They return Nothing until AcceptChanges has
''' run.
''' </summary>
Public ReadOnly Property OriginalDebit_Accounting_Account_ID() As System.Nullable(Of Decimal)
Get
Return (m_OrgDebit_Accounting_Account_ID)
End Get
End Property

Public ReadOnly Property OriginalDebit_Accounting_Item_ID() As System.Nullable(Of Decimal)
Get
Return (m_OrgDebit_Accounting_Item_ID)
End Get
End Property

Public ReadOnly Property OriginalCredit_Accounting_Account_ID() As System.Nullable(Of Decimal)
Get
Return (m_OrgCredit_Accounting_Account_ID)
End Get
End Property

Public ReadOnly Property OriginalCredit_Accounting_Item_ID() As System.Nullable(Of Decimal)
Get
Return (m_OrgCredit_Accounting_Item_ID)
End Get
End Property

''' <summary>
''' Comparing this with Amnt_NR shows whether the amount moved since the last accept. Both are
''' nullable, so reading .Value of either throws when it holds no value.
''' </summary>
Public ReadOnly Property OriginalAmnt_NR() As System.Nullable(Of Decimal)
Get
Return (m_OrgAmnt_NR)
End Get
End Property

Public ReadOnly Property OriginalAccounting_Batch_ID() As System.Nullable(Of Decimal)
Get
Return (m_OrgAccounting_Batch_ID)
End Get
End Property

Public ReadOnly Property OriginalImported_YN() As String
Get
Return (m_OrgImported_YN)
End Get
End Property

Public ReadOnly Property OriginalDebit_Account_TX() As String
Get
Return (m_OrgDebit_Account_TX)
End Get
End Property

Public ReadOnly Property OriginalDebit_Account_Name_TX() As String
Get
Return (m_OrgDebit_Account_Name_TX)
End Get
End Property

Public ReadOnly Property OriginalDebit_Item_TX() As String
Get
Return (m_OrgDebit_Item_TX)
End Get
End Property

Public ReadOnly Property OriginalDebit_Item_Name_TX() As String
Get
Return (m_OrgDebit_Item_Name_TX)
End Get
End Property

Public ReadOnly Property OriginalCredit_Account_TX() As String
Get
Return (m_OrgCredit_Account_TX)
End Get
End Property

Public ReadOnly Property OriginalCredit_Account_Name_TX() As String
Get
Return (m_OrgCredit_Account_Name_TX)
End Get
End Property

Public ReadOnly Property OriginalCredit_Item_TX() As String
Get
Return (m_OrgCredit_Item_TX)
End Get
End Property

Public ReadOnly Property OriginalCredit_Item_Name_TX() As String
Get
Return (m_OrgCredit_Item_Name_TX)
End Get
End Property

Public ReadOnly Property OriginalDebit_Accounting_Dept_ID() As System.Nullable(Of Decimal)
Get
Return (m_OrgDebit_Accounting_Dept_ID)
End Get
End Property

Public ReadOnly Property OriginalDebit_Dept_TX() As String
Get
Return (m_OrgDebit_Dept_TX)
End Get
End Property

Public ReadOnly Property OriginalDebit_Dept_Name_TX() As String
Get
Return (m_OrgDebit_Dept_Name_TX)
End Get
End Property

Public ReadOnly Property OriginalCredit_Accounting_Dept_ID() As System.Nullable(Of Decimal)
Get
Return (m_OrgCredit_Accounting_Dept_ID)
End Get
End Property

Public ReadOnly Property OriginalCredit_Dept_TX() As String
Get
Return (m_OrgCredit_Dept_TX)
End Get
End Property

Public ReadOnly Property OriginalCredit_Dept_Name_TX() As String
Get
Return (m_OrgCredit_Dept_Name_TX)
End Get
End Property

Public ReadOnly Property OriginalTaxable_YN() As String
Get
Return (m_OrgTaxable_YN)
End Get
End Property

Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
Get
Return (m_OrgStore_ID)
End Get
End Property

Public ReadOnly Property OriginalFullName() As String
Get
Return (m_OrgFullName)
End Get
End Property


''' <summary>
''' Reports no key for every instance, so anything that tells objects apart by PkId cannot
''' distinguish two of these by it.
''' </summary>
Public Overrides ReadOnly Property PkId() As Object
Get
Return Nothing
End Get
End Property


''' <summary>
''' Loads and accepts in one call, so afterwards the Original properties equal the loaded values.
''' </summary>
Public Sub LoadDataFromDto(ByVal dto As dtoV_AccountingRegBalSummary)
LoadDataFromDto(dto, True)
End Sub
''' <summary>
''' Pass Accept as False to load values that should count as changes against the earlier Org
''' baseline. A Nothing dto throws NullReferenceException at the first dto member read, after
''' StartDataLoad has run but before EndDataLoad.
''' </summary>
Public Sub LoadDataFromDto(ByVal dto As dtoV_AccountingRegBalSummary, ByVal Accept As Boolean)

' Opens the inherited load bracket around the setter calls below; EndDataLoad closes it before any
' accept.
StartDataLoad()

' Keeps the caller's dto instance itself; a later GetDto replaces this reference.
m_Dto = dto
DtoGUID = dto.DtoGUID
' IsDeleted is taken from the dto but is not one of the tracked fields, so BeginEdit, CancelEdit
' and AcceptChanges never snapshot or restore it.
IsDeleted = dto.IsDeleted
' Values go through the setters, so loading onto an object that already holds values only changes
' and notifies the fields that differ. A dto "" over a stored Nothing leaves Nothing.
Debit_Accounting_Account_ID = dto.Debit_Accounting_Account_ID
Debit_Accounting_Item_ID = dto.Debit_Accounting_Item_ID
Credit_Accounting_Account_ID = dto.Credit_Accounting_Account_ID
Credit_Accounting_Item_ID = dto.Credit_Accounting_Item_ID
Amnt_NR = dto.Amnt_NR
Accounting_Batch_ID = dto.Accounting_Batch_ID
Imported_YN = dto.Imported_YN
Debit_Account_TX = dto.Debit_Account_TX
Debit_Account_Name_TX = dto.Debit_Account_Name_TX
Debit_Item_TX = dto.Debit_Item_TX
Debit_Item_Name_TX = dto.Debit_Item_Name_TX
Credit_Account_TX = dto.Credit_Account_TX
Credit_Account_Name_TX = dto.Credit_Account_Name_TX
Credit_Item_TX = dto.Credit_Item_TX
Credit_Item_Name_TX = dto.Credit_Item_Name_TX
Debit_Accounting_Dept_ID = dto.Debit_Accounting_Dept_ID
Debit_Dept_TX = dto.Debit_Dept_TX
Debit_Dept_Name_TX = dto.Debit_Dept_Name_TX
Credit_Accounting_Dept_ID = dto.Credit_Accounting_Dept_ID
Credit_Dept_TX = dto.Credit_Dept_TX
Credit_Dept_Name_TX = dto.Credit_Dept_Name_TX
Taxable_YN = dto.Taxable_YN
Store_ID = dto.Store_ID
FullName = dto.FullName

EndDataLoad()

' Accepting after EndDataLoad copies the loaded values into the Org fields and then runs the base
' AcceptChanges.
If Accept Then AcceptChanges()

' Runs last, after the scalar values are set and, when Accept is True, accepted.
LoadDataInChildDtos()

End Sub

''' <summary>
''' Builds a new dto on every call rather than reusing the loaded one, so changes to a returned dto
''' never flow back into this object.
''' </summary>
Public Function GetDto() As dtoV_AccountingRegBalSummary
m_Dto = New dtoV_AccountingRegBalSummary()
' The GUID goes out unchanged, pairing this dto with the one loaded earlier. A clone's dto does
' not carry the source object's GUID.
m_Dto.DtoGUID = DtoGUID
m_Dto.IsDeleted = IsDeleted
' Inserted takes precedence: an inserted object's dto gets IsInserted True, and HasChanges keeps
' the dto's own default even if values changed.
If IsInserted Then
m_Dto.IsInserted = True
Else
If HasChanges Then
	m_Dto.HasChanges = True
End If
End If
' Values are read through the getters, so the dto gets the current values, not the Original or Old
' ones.
m_Dto.Debit_Accounting_Account_ID = Debit_Accounting_Account_ID
m_Dto.Debit_Accounting_Item_ID = Debit_Accounting_Item_ID
m_Dto.Credit_Accounting_Account_ID = Credit_Accounting_Account_ID
m_Dto.Credit_Accounting_Item_ID = Credit_Accounting_Item_ID
m_Dto.Amnt_NR = Amnt_NR
m_Dto.Accounting_Batch_ID = Accounting_Batch_ID
m_Dto.Imported_YN = Imported_YN
m_Dto.Debit_Account_TX = Debit_Account_TX
m_Dto.Debit_Account_Name_TX = Debit_Account_Name_TX
m_Dto.Debit_Item_TX = Debit_Item_TX
m_Dto.Debit_Item_Name_TX = Debit_Item_Name_TX
m_Dto.Credit_Account_TX = Credit_Account_TX
m_Dto.Credit_Account_Name_TX = Credit_Account_Name_TX
m_Dto.Credit_Item_TX = Credit_Item_TX
m_Dto.Credit_Item_Name_TX = Credit_Item_Name_TX
m_Dto.Debit_Accounting_Dept_ID = Debit_Accounting_Dept_ID
m_Dto.Debit_Dept_TX = Debit_Dept_TX
m_Dto.Debit_Dept_Name_TX = Debit_Dept_Name_TX
m_Dto.Credit_Accounting_Dept_ID = Credit_Accounting_Dept_ID
m_Dto.Credit_Dept_TX = Credit_Dept_TX
m_Dto.Credit_Dept_Name_TX = Credit_Dept_Name_TX
m_Dto.Taxable_YN = Taxable_YN
m_Dto.Store_ID = Store_ID
m_Dto.FullName = FullName

' Child dtos are gathered after the scalar values are copied, at a point where m_Dto already
' refers to the new dto.
GetChildDtos()

Return m_Dto

End Function

''' <summary>
''' Copies only the current values into a new object made by the parameterless constructor. DtoGUID,
''' IsDeleted, ParentList and the Old and Org fields are not copied, so the clone's Original
''' properties stay Nothing until it is accepted.
''' </summary>
Public Function GetClone() As V_AccountingRegBalSummary

' The initializer goes through the clone's setters, so each non-empty value raises a notification
' on the clone. Where the clone's field is still Nothing, an empty source string is not written,
' so "" in the source ends up as Nothing in the clone.
Return New V_AccountingRegBalSummary With { _
.Debit_Accounting_Account_ID = Debit_Accounting_Account_ID, _
.Debit_Accounting_Item_ID = Debit_Accounting_Item_ID, _
.Credit_Accounting_Account_ID = Credit_Accounting_Account_ID, _
.Credit_Accounting_Item_ID = Credit_Accounting_Item_ID, _
.Amnt_NR = Amnt_NR, _
.Accounting_Batch_ID = Accounting_Batch_ID, _
.Imported_YN = Imported_YN, _
.Debit_Account_TX = Debit_Account_TX, _
.Debit_Account_Name_TX = Debit_Account_Name_TX, _
.Debit_Item_TX = Debit_Item_TX, _
.Debit_Item_Name_TX = Debit_Item_Name_TX, _
.Credit_Account_TX = Credit_Account_TX, _
.Credit_Account_Name_TX = Credit_Account_Name_TX, _
.Credit_Item_TX = Credit_Item_TX, _
.Credit_Item_Name_TX = Credit_Item_Name_TX, _
.Debit_Accounting_Dept_ID = Debit_Accounting_Dept_ID, _
.Debit_Dept_TX = Debit_Dept_TX, _
.Debit_Dept_Name_TX = Debit_Dept_Name_TX, _
.Credit_Accounting_Dept_ID = Credit_Accounting_Dept_ID, _
.Credit_Dept_TX = Credit_Dept_TX, _
.Credit_Dept_Name_TX = Credit_Dept_Name_TX, _
.Taxable_YN = Taxable_YN, _
.Store_ID = Store_ID, _
.FullName = FullName _
}

End Function

#End Region

End Class
