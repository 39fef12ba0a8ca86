' Represents one customer card record as an editable business object and keeps three copies of its
' fields: the current values, a snapshot taken by BeginEdit so CancelEdit can roll back, and the
' baseline stored by AcceptChanges that the Original* properties expose. Data usually arrives
' through LoadDataFromDto, which sets each field through its property and then accepts the result
' as the baseline. It leaves through GetDto, which marks the outgoing DTO as inserted or changed.
' The property setters assign and raise a change notification only when the value really differs.
' Validate checks a card number by querying for other active cards with the same number, through
' the data manager of the ParentList collection.
Option Strict On
Option Explicit On

Imports GalriVik
Imports PosCommon

Partial Public Class CustomerCard
Inherits BaseBizDataObject

#Region " Member Variables "
''' <summary>
''' Identifies the DTO this object was loaded from or will be sent as. GetDto copies it out, and
''' GetClone replaces it with a fresh Guid.
''' </summary>
Private m_DtoGUID As Guid
''' <summary>
''' Holds the DTO most recently loaded or built. GetDto overwrites it with a new instance on every
''' call.
''' </summary>
Private m_Dto As dtoCustomerCard
''' <summary>
''' Current field values, read and written by the public properties below. The constructors,
''' BeginEdit and CancelEdit assign them directly, which skips the setters' change notification.
''' </summary>
Private m_Cust_Card_ID As Decimal?
Private m_Cust_ID As Decimal?
Private m_Card_TX As String
Private m_Card_Name_TX As String
Private m_Creat_DT As DateTime?
Private m_Creat_BY As String
Private m_Mod_DT As DateTime?
Private m_Mod_BY As String
Private m_Activ_YN As String
Private m_Ref_Customer_Card_CD As String
Private m_StoreLiveCloud_Cust_Card_ID As Decimal?
Private m_Primary_Card_YN As String
Private m_StoreLiveCloud_LastLocalUpdate_DT As DateTime?
Private m_Payment_Processor_Card_TX As String
''' <summary>
''' Snapshot taken by the first BeginEdit of an edit. CancelEdit copies it back into the current
''' fields.
''' </summary>
Private m_OldCust_Card_ID As Decimal?
Private m_OldCust_ID As Decimal?
Private m_OldCard_TX As String
Private m_OldCard_Name_TX As String
Private m_OldCreat_DT As DateTime?
Private m_OldCreat_BY As String
Private m_OldMod_DT As DateTime?
Private m_OldMod_BY As String
Private m_OldActiv_YN As String
Private m_OldRef_Customer_Card_CD As String
Private m_OldStoreLiveCloud_Cust_Card_ID As Decimal?
Private m_OldPrimary_Card_YN As String
Private m_OldStoreLiveCloud_LastLocalUpdate_DT As DateTime?
Private m_OldPayment_Processor_Card_TX As String
''' <summary>
''' Baseline written by AcceptChanges and exposed by the Original* properties. It stays Nothing
''' until AcceptChanges runs at least once.
''' </summary>
Private m_OrgCust_Card_ID As Decimal?
Private m_OrgCust_ID As Decimal?
Private m_OrgCard_TX As String
Private m_OrgCard_Name_TX As String
Private m_OrgCreat_DT As DateTime?
Private m_OrgCreat_BY As String
Private m_OrgMod_DT As DateTime?
Private m_OrgMod_BY As String
Private m_OrgActiv_YN As String
Private m_OrgRef_Customer_Card_CD As String
Private m_OrgStoreLiveCloud_Cust_Card_ID As Decimal?
Private m_OrgPrimary_Card_YN As String
Private m_OrgStoreLiveCloud_LastLocalUpdate_DT As DateTime?
Private m_OrgPayment_Processor_Card_TX As String

   ''' <summary>
   ''' The collection this card belongs to. CancelEdit removes a new object from it, and Validate
   ''' uses its DataManager to query the store.
   ''' </summary>
   Friend m_ParentList As CustomerCardCollection


#End Region

#Region "Default values "
''' <summary>
''' Writes through the property rather than the field, so a change notification is raised when the
''' field was previously null or empty.
''' </summary>
Public Overrides Sub LoadDefaults()
	Activ_YN = "Y"
End Sub
#End Region

   ''' <summary>
   ''' Runs the inherited validation first, then adds or clears the Card_TX error. After each run
   ''' there is at most one Card_TX message, because the old entry is removed before a new one is
   ''' added.
   ''' </summary>
   Protected Overrides Sub Validate(ByVal prop As String)
       MyBase.Validate(prop)

       If prop = "Card_TX" Then

           ' In Visual Basic string comparison, Nothing equals String.Empty, so a card number that
           ' was never set takes the "Invalid" branch as well.
           If Me.Card_TX <> String.Empty Then

               ' ParentList must be set before Card_TX is validated, because its DataManager
               ' supplies the connection for this lookup. Only active rows ("Y") with exactly this
               ' card number are loaded.
               Dim oList As New CustomerCardCollection(Me.ParentList.DataManager)
               oList.Query.SetWhere_Card_TX_Equals(Me.Card_TX)
               oList.Query.SetWhere_Activ_YN_Equals("Y")
               oList.LoadDataUsingQuery()

               ' The card's own saved row is not a duplicate of itself.
               Dim nOthers As Integer = 0
               For Each oCard As CustomerCard In oList
                   ' A saved card finds its own row in the results and must not count it. For
                   ' example, card 5 with number "1234" that gets back only row 5 gives nOthers =
                   ' 0. A new card, whose Cust_Card_ID is Nothing, counts every row it gets back,
                   ' so one existing match gives nOthers = 1.
                   If Not (Me.Cust_Card_ID.HasValue AndAlso Me.Cust_Card_ID.Equals(oCard.Cust_Card_ID)) Then
                       nOthers += 1
                   End If
               Next

               If nOthers > 0 Then
                   ' Removing before adding replaces any earlier Card_TX message instead of
                   ' stacking a second one.
                   m_ErrorList.Remove("Card_TX")
                   m_ErrorList.Add("Card_TX", "Card Number Already Exists")
               Else
                   m_ErrorList.Remove("Card_TX")
               End If

           Else
               m_ErrorList.Remove("Card_TX")
               m_ErrorList.Add("Card_TX", "Card Number Is Invalid")

           End If

       End If

   End Sub

#Region " Constructors "
   ''' <summary>
   ''' The parameterless form calls LoadNew after the base constructor, so whatever state LoadNew
   ''' sets up is in place before any object initializer (as in GetClone) assigns properties.
   ''' </summary>
   Public Sub New()
	MyBase.New()
       LoadNew()


   End Sub

   ''' <summary>
   ''' Assigns the fields directly: no change notification fires, no validation runs and the
   ''' Original* baseline stays Nothing until AcceptChanges is called.
   ''' </summary>
   Public Sub New(ByVal nCust_Card_ID As Decimal?, _
	 ByVal nCust_ID As Decimal?, _
	 ByVal nCard_TX As String, _
	 ByVal nCard_Name_TX As String, _
	 ByVal nCreat_DT As DateTime?, _
	 ByVal nCreat_BY As String, _
	 ByVal nMod_DT As DateTime?, _
	 ByVal nMod_BY As String, _
	 ByVal nActiv_YN As String, _
	 ByVal nRef_Customer_Card_CD As String, _
	 ByVal nStoreLiveCloud_Cust_Card_ID As Decimal?, _
	 ByVal nPrimary_Card_YN As String, _
	 ByVal nStoreLiveCloud_LastLocalUpdate_DT As DateTime?, _
	 ByVal nPayment_Processor_Card_TX As String)
	MyBase.New()

	m_Cust_Card_ID = nCust_Card_ID
	m_Cust_ID = nCust_ID
	m_Card_TX = nCard_TX
	m_Card_Name_TX = nCard_Name_TX
	m_Creat_DT = nCreat_DT
	m_Creat_BY = nCreat_BY
	m_Mod_DT = nMod_DT
	m_Mod_BY = nMod_BY
	m_Activ_YN = nActiv_YN
	m_Ref_Customer_Card_CD = nRef_Customer_Card_CD
	m_StoreLiveCloud_Cust_Card_ID = nStoreLiveCloud_Cust_Card_ID
	m_Primary_Card_YN = nPrimary_Card_YN
	m_StoreLiveCloud_LastLocalUpdate_DT = nStoreLiveCloud_LastLocalUpdate_DT
	m_Payment_Processor_Card_TX = nPayment_Processor_Card_TX


   End Sub

   Public Property ParentList() As CustomerCardCollection
       Get
           Return m_ParentList
       End Get
       Set(ByVal Value As CustomerCardCollection)
           m_ParentList = Value
       End Set
   End Property


#End Region

#Region " AcceptChanges, BeginEdit, and CancelEdit "
''' <summary>
''' Makes the current values the new baseline, so the Original* properties match the current state
''' until the next edit. The base implementation is called after the copy.
''' </summary>
Public Overrides Sub AcceptChanges()
	m_OrgCust_Card_ID = m_Cust_Card_ID
	m_OrgCust_ID = m_Cust_ID
	m_OrgCard_TX = m_Card_TX
	m_OrgCard_Name_TX = m_Card_Name_TX
	m_OrgCreat_DT = m_Creat_DT
	m_OrgCreat_BY = m_Creat_BY
	m_OrgMod_DT = m_Mod_DT
	m_OrgMod_BY = m_Mod_BY
	m_OrgActiv_YN = m_Activ_YN
	m_OrgRef_Customer_Card_CD = m_Ref_Customer_Card_CD
	m_OrgStoreLiveCloud_Cust_Card_ID = m_StoreLiveCloud_Cust_Card_ID
	m_OrgPrimary_Card_YN = m_Primary_Card_YN
	m_OrgStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT
	m_OrgPayment_Processor_Card_TX = m_Payment_Processor_Card_TX
	MyBase.AcceptChanges()
End Sub

''' <summary>
''' Only the first BeginEdit of an edit takes the snapshot. Nested calls made while m_Editing is
''' already True keep the earlier snapshot, so CancelEdit returns to the state from before the
''' outermost edit.
''' </summary>
Public Overrides Sub BeginEdit()
	If Not m_Editing Then
		m_OldCust_Card_ID = m_Cust_Card_ID
		m_OldCust_ID = m_Cust_ID
		m_OldCard_TX = m_Card_TX
		m_OldCard_Name_TX = m_Card_Name_TX
		m_OldCreat_DT = m_Creat_DT
		m_OldCreat_BY = m_Creat_BY
		m_OldMod_DT = m_Mod_DT
		m_OldMod_BY = m_Mod_BY
		m_OldActiv_YN = m_Activ_YN
		m_OldRef_Customer_Card_CD = m_Ref_Customer_Card_CD
		m_OldStoreLiveCloud_Cust_Card_ID = m_StoreLiveCloud_Cust_Card_ID
		m_OldPrimary_Card_YN = m_Primary_Card_YN
		m_OldStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT
		m_OldPayment_Processor_Card_TX = m_Payment_Processor_Card_TX
	End If
	m_Editing = True
End Sub

''' <summary>
''' Restores the snapshot only when an edit is open, and writes the fields directly, so no change
''' notification fires for the restored values. The removal step below runs whether or not an edit
''' was open.
''' </summary>
Public Overrides Sub CancelEdit()
	If m_Editing Then
		m_Cust_Card_ID = m_OldCust_Card_ID
		m_Cust_ID = m_OldCust_ID
		m_Card_TX = m_OldCard_TX
		m_Card_Name_TX = m_OldCard_Name_TX
		m_Creat_DT = m_OldCreat_DT
		m_Creat_BY = m_OldCreat_BY
		m_Mod_DT = m_OldMod_DT
		m_Mod_BY = m_OldMod_BY
		m_Activ_YN = m_OldActiv_YN
		m_Ref_Customer_Card_CD = m_OldRef_Customer_Card_CD
		m_StoreLiveCloud_Cust_Card_ID = m_OldStoreLiveCloud_Cust_Card_ID
		m_Primary_Card_YN = m_OldPrimary_Card_YN
		m_StoreLiveCloud_LastLocalUpdate_DT = m_OldStoreLiveCloud_LastLocalUpdate_DT
		m_Payment_Processor_Card_TX = m_OldPayment_Processor_Card_TX
	End If

	' remove from list
	If m_NewObject And Not m_ParentList Is Nothing Then
		' A new object that has been cancelled is taken out of its owning collection. An object
		' that has a parent list but is not new stays in it.
		m_ParentList.Remove(Me)
	End If

	' Closes the edit, so the next BeginEdit takes a fresh snapshot.
	m_Editing = False
End Sub
#End Region

#Region " Public Properties "

Public Property DtoGUID() As Guid
	Get
		Return m_DtoGUID
	End Get
	Set(ByVal Value As Guid)
		m_DtoGUID = Value
	End Set
End Property

''' <summary>
''' Nullable properties share one pattern. The getter returns the same value as the field, and the
''' setter raises a notification only on a real change.
''' </summary>
Public Property Cust_Card_ID() As Decimal?
	Get
		If Not m_Cust_Card_ID.HasValue Then
			Return Nothing
		Else
			Return New Decimal?(CType(m_Cust_Card_ID.Value, Decimal))
		End If
	End Get

	Set(ByVal Value As Decimal?)
		' Three branches change the value: Nothing to a value, a value to Nothing, or a value to a
		' different value. Setting Nothing over Nothing, or an equal Decimal, returns without any
		' notification. Decimal equality ignores scale, so setting 5.0 over a stored 5 counts as
		' no change.
		If Value.HasValue And Not m_Cust_Card_ID.HasValue Then
			m_Cust_Card_ID = value
			NotifyPropertyChanged("Cust_Card_ID")
		ElseIf m_Cust_Card_ID.HasValue And Not Value.HasValue Then
			m_Cust_Card_ID = Value
			NotifyPropertyChanged("Cust_Card_ID")
		ElseIf Value.HasValue AndAlso m_Cust_Card_ID.HasValue _
			   AndAlso Not Value.Equals(m_Cust_Card_ID) Then
			m_Cust_Card_ID = Value
			NotifyPropertyChanged("Cust_Card_ID")
		Else
			Return
		End If

		
	End Set
End Property

''' <summary>
''' Follows the same change-only setter pattern as Cust_Card_ID.
''' </summary>
Public Property Cust_ID() As Decimal?
	Get
		If Not m_Cust_ID.HasValue Then
			Return Nothing
		Else
			Return New Decimal?(CType(m_Cust_ID.Value, Decimal))
		End If
	End Get

	Set(ByVal Value As Decimal?)
		If Value.HasValue And Not m_Cust_ID.HasValue Then
			m_Cust_ID = value
			NotifyPropertyChanged("Cust_ID")
		ElseIf m_Cust_ID.HasValue And Not Value.HasValue Then
			m_Cust_ID = Value
			NotifyPropertyChanged("Cust_ID")
		ElseIf Value.HasValue AndAlso m_Cust_ID.HasValue _
			   AndAlso Not Value.Equals(m_Cust_ID) Then
			m_Cust_ID = Value
			NotifyPropertyChanged("Cust_ID")
		Else
			Return
		End If

	
	End Set
End Property

''' <summary>
''' String properties share one pattern, and Nothing and "" count as the same value.
''' </summary>
Public Property Card_TX() As String
	Get
		Return m_Card_TX
	End Get
	Set(ByVal Value As String)
		' When the field is Nothing and the value is "", no branch matches: the field stays
		' Nothing and no notification fires. When both are non-empty, String.Equals compares them
		' ordinally and case-sensitively, so "abc" over "ABC" counts as a change.
		If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Card_TX) Then
			m_Card_TX = value
			NotifyPropertyChanged("Card_TX")
		ElseIf Not String.IsNullOrEmpty(m_Card_TX) And String.IsNullOrEmpty(value) Then
			m_Card_TX = value
			NotifyPropertyChanged("Card_TX")
		ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Card_TX) _
			   AndAlso Not Value.Equals(m_Card_TX) Then
			m_Card_TX = Value
			NotifyPropertyChanged("Card_TX")
		End If
	End Set
End Property

''' <summary>
''' Uses the same string setter pattern as Card_TX.
''' </summary>
Public Property Card_Name_TX() As String
	Get
		Return m_Card_Name_TX
	End Get
	Set(ByVal Value As String)
		If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Card_Name_TX) Then
			m_Card_Name_TX = value
			NotifyPropertyChanged("Card_Name_TX")
		ElseIf Not String.IsNullOrEmpty(m_Card_Name_TX) And String.IsNullOrEmpty(value) Then
			m_Card_Name_TX = value
			NotifyPropertyChanged("Card_Name_TX")
		ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Card_Name_TX) _
			   AndAlso Not Value.Equals(m_Card_Name_TX) Then
			m_Card_Name_TX = Value
			NotifyPropertyChanged("Card_Name_TX")
		End If
	End Set
End Property

''' <summary>
''' Uses the same nullable setter pattern as Cust_Card_ID. DateTime equality compares ticks only, so
''' two values that differ only in Kind count as no change.
''' </summary>
Public Property Creat_DT() As DateTime?
	Get
		If Not m_Creat_DT.HasValue Then
			Return Nothing
		Else
			Return New DateTime?(CType(m_Creat_DT.Value, DateTime))
		End If
	End Get

	Set(ByVal Value As DateTime?)
		If Value.HasValue And Not m_Creat_DT.HasValue Then
			m_Creat_DT = value
			NotifyPropertyChanged("Creat_DT")
		ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
			m_Creat_DT = Value
			NotifyPropertyChanged("Creat_DT")
		ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue _
			   AndAlso Not Value.Equals(m_Creat_DT) Then
			m_Creat_DT = Value
			NotifyPropertyChanged("Creat_DT")
		Else
			Return
		End If

		
	End Set
End Property

Public Property Creat_BY() As String
	Get
		Return m_Creat_BY
	End Get
	Set(ByVal Value As String)
		If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
			m_Creat_BY = value
			NotifyPropertyChanged("Creat_BY")
		ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
			m_Creat_BY = value
			NotifyPropertyChanged("Creat_BY")
		ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) _
			   AndAlso Not Value.Equals(m_Creat_BY) Then
			m_Creat_BY = Value
			NotifyPropertyChanged("Creat_BY")
		End If
	End Set
End Property

Public Property Mod_DT() As DateTime?
	Get
		If Not m_Mod_DT.HasValue Then
			Return Nothing
		Else
			Return New DateTime?(CType(m_Mod_DT.Value, DateTime))
		End If
	End Get

	Set(ByVal Value As DateTime?)
		If Value.HasValue And Not m_Mod_DT.HasValue Then
			m_Mod_DT = value
			NotifyPropertyChanged("Mod_DT")
		ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
			m_Mod_DT = Value
			NotifyPropertyChanged("Mod_DT")
		ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue _
			   AndAlso Not Value.Equals(m_Mod_DT) Then
			m_Mod_DT = Value
			NotifyPropertyChanged("Mod_DT")
		Else
			Return
		End If

		
	End Set
End Property

Public Property Mod_BY() As String
	Get
		Return m_Mod_BY
	End Get
	Set(ByVal Value As String)
		If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
			m_Mod_BY = value
			NotifyPropertyChanged("Mod_BY")
		ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
			m_Mod_BY = value
			NotifyPropertyChanged("Mod_BY")
		ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) _
			   AndAlso Not Value.Equals(m_Mod_BY) Then
			m_Mod_BY = Value
			NotifyPropertyChanged("Mod_BY")
		End If
	End Set
End Property

''' <summary>
''' Uses the same string setter pattern. LoadDefaults writes "Y" here, and Validate's duplicate
''' lookup matches only cards whose value is "Y".
''' </summary>
Public Property Activ_YN() As String
	Get
		Return m_Activ_YN
	End Get
	Set(ByVal Value As String)
		If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
			m_Activ_YN = value
			NotifyPropertyChanged("Activ_YN")
		ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
			m_Activ_YN = value
			NotifyPropertyChanged("Activ_YN")
		ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) _
			   AndAlso Not Value.Equals(m_Activ_YN) Then
			m_Activ_YN = Value
			NotifyPropertyChanged("Activ_YN")
		End If
	End Set
End Property

Public Property Ref_Customer_Card_CD() As String
	Get
		Return m_Ref_Customer_Card_CD
	End Get
	Set(ByVal Value As String)
		If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Customer_Card_CD) Then
			m_Ref_Customer_Card_CD = value
			NotifyPropertyChanged("Ref_Customer_Card_CD")
		ElseIf Not String.IsNullOrEmpty(m_Ref_Customer_Card_CD) And String.IsNullOrEmpty(value) Then
			m_Ref_Customer_Card_CD = value
			NotifyPropertyChanged("Ref_Customer_Card_CD")
		ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Customer_Card_CD) _
			   AndAlso Not Value.Equals(m_Ref_Customer_Card_CD) Then
			m_Ref_Customer_Card_CD = Value
			NotifyPropertyChanged("Ref_Customer_Card_CD")
		End If
	End Set
End Property

''' <summary>
''' Uses the same nullable setter pattern as Cust_Card_ID.
''' </summary>
Public Property StoreLiveCloud_Cust_Card_ID() As Decimal?
	Get
		If Not m_StoreLiveCloud_Cust_Card_ID.HasValue Then
			Return Nothing
		Else
			Return New Decimal?(CType(m_StoreLiveCloud_Cust_Card_ID.Value, Decimal))
		End If
	End Get

	Set(ByVal Value As Decimal?)
		If Value.HasValue And Not m_StoreLiveCloud_Cust_Card_ID.HasValue Then
			m_StoreLiveCloud_Cust_Card_ID = value
			NotifyPropertyChanged("StoreLiveCloud_Cust_Card_ID")
		ElseIf m_StoreLiveCloud_Cust_Card_ID.HasValue And Not Value.HasValue Then
			m_StoreLiveCloud_Cust_Card_ID = Value
			NotifyPropertyChanged("StoreLiveCloud_Cust_Card_ID")
		ElseIf Value.HasValue AndAlso m_StoreLiveCloud_Cust_Card_ID.HasValue _
			   AndAlso Not Value.Equals(m_StoreLiveCloud_Cust_Card_ID) Then
			m_StoreLiveCloud_Cust_Card_ID = Value
			NotifyPropertyChanged("StoreLiveCloud_Cust_Card_ID")
		Else
			Return
		End If

		
	End Set
End Property

Public Property Primary_Card_YN() As String
	Get
		Return m_Primary_Card_YN
	End Get
	Set(ByVal Value As String)
		If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Primary_Card_YN) Then
			m_Primary_Card_YN = value
			NotifyPropertyChanged("Primary_Card_YN")
		ElseIf Not String.IsNullOrEmpty(m_Primary_Card_YN) And String.IsNullOrEmpty(value) Then
			m_Primary_Card_YN = value
			NotifyPropertyChanged("Primary_Card_YN")
		ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Primary_Card_YN) _
			   AndAlso Not Value.Equals(m_Primary_Card_YN) Then
			m_Primary_Card_YN = Value
			NotifyPropertyChanged("Primary_Card_YN")
		End If
	End Set
End Property

Public Property StoreLiveCloud_LastLocalUpdate_DT() As DateTime?
	Get
		If Not m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then
			Return Nothing
		Else
			Return New DateTime?(CType(m_StoreLiveCloud_LastLocalUpdate_DT.Value, DateTime))
		End If
	End Get

	Set(ByVal Value As DateTime?)
		If Value.HasValue And Not m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then
			m_StoreLiveCloud_LastLocalUpdate_DT = value
			NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
		ElseIf m_StoreLiveCloud_LastLocalUpdate_DT.HasValue And Not Value.HasValue Then
			m_StoreLiveCloud_LastLocalUpdate_DT = Value
			NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
		ElseIf Value.HasValue AndAlso m_StoreLiveCloud_LastLocalUpdate_DT.HasValue _
			   AndAlso Not Value.Equals(m_StoreLiveCloud_LastLocalUpdate_DT) Then
			m_StoreLiveCloud_LastLocalUpdate_DT = Value
			NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
		Else
			Return
		End If

		
	End Set
End Property

''' <summary>
''' Uses the same string setter pattern as Card_TX.
''' </summary>
Public Property Payment_Processor_Card_TX() As String
	Get
		Return m_Payment_Processor_Card_TX
	End Get
	Set(ByVal Value As String)
		If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Payment_Processor_Card_TX) Then
			m_Payment_Processor_Card_TX = value
			NotifyPropertyChanged("Payment_Processor_Card_TX")
		ElseIf Not String.IsNullOrEmpty(m_Payment_Processor_Card_TX) And String.IsNullOrEmpty(value) Then
			m_Payment_Processor_Card_TX = value
			NotifyPropertyChanged("Payment_Processor_Card_TX")
		ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Payment_Processor_Card_TX) _
			   AndAlso Not Value.Equals(m_Payment_Processor_Card_TX) Then
			m_Payment_Processor_Card_TX = Value
			NotifyPropertyChanged("Payment_Processor_Card_TX")
		End If
	End Set
End Property

''' <summary>
''' The Original* properties return the baseline from the last AcceptChanges, or Nothing if it has
''' never run. CancelEdit does not affect them.
''' </summary>
Public ReadOnly Property OriginalCust_Card_ID() As Decimal?
	Get
		Return m_OrgCust_Card_ID
	End Get
End Property

Public ReadOnly Property OriginalCust_ID() As Decimal?
	Get
		Return m_OrgCust_ID
	End Get
End Property

Public ReadOnly Property OriginalCard_TX() As String
	Get
		Return m_OrgCard_TX
	End Get
End Property

Public ReadOnly Property OriginalCard_Name_TX() As String
	Get
		Return m_OrgCard_Name_TX
	End Get
End Property

Public ReadOnly Property OriginalCreat_DT() As DateTime?
	Get
		Return m_OrgCreat_DT
	End Get
End Property

Public ReadOnly Property OriginalCreat_BY() As String
	Get
		Return m_OrgCreat_BY
	End Get
End Property

Public ReadOnly Property OriginalMod_DT() As DateTime?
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

Public ReadOnly Property OriginalRef_Customer_Card_CD() As String
	Get
		Return m_OrgRef_Customer_Card_CD
	End Get
End Property

Public ReadOnly Property OriginalStoreLiveCloud_Cust_Card_ID() As Decimal?
	Get
		Return m_OrgStoreLiveCloud_Cust_Card_ID
	End Get
End Property

Public ReadOnly Property OriginalPrimary_Card_YN() As String
	Get
		Return m_OrgPrimary_Card_YN
	End Get
End Property

Public ReadOnly Property OriginalStoreLiveCloud_LastLocalUpdate_DT() As DateTime?
	Get
		Return m_OrgStoreLiveCloud_LastLocalUpdate_DT
	End Get
End Property

Public ReadOnly Property OriginalPayment_Processor_Card_TX() As String
	Get
		Return m_OrgPayment_Processor_Card_TX
	End Get
End Property


''' <summary>
''' Returns Cust_Card_ID boxed as Object, or Nothing for a card that has not been assigned an ID.
''' </summary>
Public Overrides ReadOnly Property PkId() As Object
	Get
		Return Me.Cust_Card_ID
	End Get
End Property

#End Region

#Region " DTO Methods "
''' <summary>
''' Loads the DTO and accepts the result, so the loaded values become the baseline.
''' </summary>
Public Sub LoadDataFromDto(ByVal dto As dtoCustomerCard)
	LoadDataFromDto(dto, True)
End Sub

''' <summary>
''' Each value passes through its property setter, so the change-only rules apply. For example, a
''' DTO Card_TX of "" leaves a Nothing field as Nothing. When Accept is False, the previous baseline
''' is kept, so values loaded this way show up as differences from the Original* properties.
''' </summary>
Public Sub LoadDataFromDto(ByVal dto As dtoCustomerCard, ByVal Accept As Boolean)
	' StartDataLoad and EndDataLoad bracket the property writes, and AcceptChanges runs only after
	' EndDataLoad.
	StartDataLoad()
	m_Dto = dto
	Me.DtoGUID = dto.DtoGUID
	Me.IsDeleted = dto.IsDeleted
	Me.Cust_Card_ID = dto.Cust_Card_ID
	Me.Cust_ID = dto.Cust_ID
	Me.Card_TX = dto.Card_TX
	Me.Card_Name_TX = dto.Card_Name_TX
	Me.Creat_DT = dto.Creat_DT
	Me.Creat_BY = dto.Creat_BY
	Me.Mod_DT = dto.Mod_DT
	Me.Mod_BY = dto.Mod_BY
	Me.Activ_YN = dto.Activ_YN
	Me.Ref_Customer_Card_CD = dto.Ref_Customer_Card_CD
	Me.StoreLiveCloud_Cust_Card_ID = dto.StoreLiveCloud_Cust_Card_ID
	Me.Primary_Card_YN = dto.Primary_Card_YN
	Me.StoreLiveCloud_LastLocalUpdate_DT = dto.StoreLiveCloud_LastLocalUpdate_DT
	Me.Payment_Processor_Card_TX = dto.Payment_Processor_Card_TX

	EndDataLoad()
	' Runs after EndDataLoad, so the baseline is taken from the fully loaded state.
	If Accept Then AcceptChanges()

	' Child DTOs are loaded last, after the baseline for this object's own fields has been set.
	LoadDataInChildDtos()
End Sub

''' <summary>
''' Builds a new DTO on every call rather than reusing the one it was loaded from, and leaves it in
''' m_Dto.
''' </summary>
Public Function GetDto() As dtoCustomerCard
	m_Dto = New dtoCustomerCard

	m_Dto.DtoGUID = Me.DtoGUID
	m_Dto.IsDeleted = Me.IsDeleted
	' The inserted flag takes precedence: an inserted object sends IsInserted = True and never
	' sets HasChanges, even when it has changes.
	If Me.IsInserted Then
		m_Dto.IsInserted = True
	ElseIf Me.HasChanges Then
		m_Dto.HasChanges = True
	End If
	m_Dto.Cust_Card_ID = Me.Cust_Card_ID
	m_Dto.Cust_ID = Me.Cust_ID
	m_Dto.Card_TX = Me.Card_TX
	m_Dto.Card_Name_TX = Me.Card_Name_TX
	m_Dto.Creat_DT = Me.Creat_DT
	m_Dto.Creat_BY = Me.Creat_BY
	m_Dto.Mod_DT = Me.Mod_DT
	m_Dto.Mod_BY = Me.Mod_BY
	m_Dto.Activ_YN = Me.Activ_YN
	m_Dto.Ref_Customer_Card_CD = Me.Ref_Customer_Card_CD
	m_Dto.StoreLiveCloud_Cust_Card_ID = Me.StoreLiveCloud_Cust_Card_ID
	m_Dto.Primary_Card_YN = Me.Primary_Card_YN
	m_Dto.StoreLiveCloud_LastLocalUpdate_DT = Me.StoreLiveCloud_LastLocalUpdate_DT
	m_Dto.Payment_Processor_Card_TX = Me.Payment_Processor_Card_TX

	' Put child collections
	GetChildDtos()
	' done
	Return m_Dto
End Function


''' <summary>
''' The initializer runs after New() has called LoadNew, and every value except Card_TX and DtoGUID
''' goes through its setter. A Nothing or empty source value therefore still clears a non-empty
''' value left by the constructor, because the setters treat that as a change.
''' </summary>
Public Function GetClone() As CustomerCard
	' The clone gets a new DtoGUID but keeps Cust_Card_ID. ParentList, IsDeleted and change
	' state are not copied. They come from the clone's own construction. Card_TX is written to its
	' field, so no duplicate check runs through the clone's unset parent list.
	Return New CustomerCard() With { _
                   .DtoGUID = Guid.NewGuid(), _
	            .Cust_Card_ID = Me.Cust_Card_ID, _
	            .Cust_ID = Me.Cust_ID, _
	            .m_Card_TX = Me.Card_TX, _
	            .Card_Name_TX = Me.Card_Name_TX, _
	            .Creat_DT = Me.Creat_DT, _
	            .Creat_BY = Me.Creat_BY, _
	            .Mod_DT = Me.Mod_DT, _
	            .Mod_BY = Me.Mod_BY, _
	            .Activ_YN = Me.Activ_YN, _
	            .Ref_Customer_Card_CD = Me.Ref_Customer_Card_CD, _
	            .StoreLiveCloud_Cust_Card_ID = Me.StoreLiveCloud_Cust_Card_ID, _
	            .Primary_Card_YN = Me.Primary_Card_YN, _
	            .StoreLiveCloud_LastLocalUpdate_DT = Me.StoreLiveCloud_LastLocalUpdate_DT, _
	            .Payment_Processor_Card_TX = Me.Payment_Processor_Card_TX _
	}
End Function
#End Region

End Class
