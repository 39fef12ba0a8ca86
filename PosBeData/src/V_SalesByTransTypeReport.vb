' Holds one row of a sales-by-transaction-type report as a bindable business object that keeps
' three copies of its twelve values: the current ones behind the public properties, an edit
' snapshot taken by BeginEdit and restored by CancelEdit, and an audit snapshot taken by
' AcceptChanges and read back through the Original properties. Data comes in from a PosCommon DTO
' through LoadDataFromDto, which writes through the property setters, and those setters only
' assign and notify when a value really differs. Data goes out through GetDto, which builds a
' fresh DTO carrying an insert or change flag. The edit and new-object flags, the load bracket and
' the notification call all come from the GalriVik base class, so a rollback by CancelEdit only
' takes effect after BeginEdit has opened an edit.
Option Strict On
Option Explicit On
Imports Emitter
Imports GalriVik
Imports PosCommon

''' <summary>
''' V_SalesByTransTypeReport Class.
''' </summary>
Public Class V_SalesByTransTypeReport
	Inherits GalriVik.BaseBizDataObject
#Region "Variables"
	''' <summary>
	''' Key carried to and from the DTO: LoadDataFromDto sets it from the DTO, GetDto copies it out,
	''' GetClone gives the copy a new Guid, and the parameterized constructor leaves it unassigned.
	''' </summary>
	Private m_DtoGUID As Guid
	'Property variables
	Private m_Dto As PosCommon.dtoV_SalesByTransTypeReport
	''' <summary>
	''' Current values. The parameterized constructor and CancelEdit write these fields directly and
	''' raise no property-changed notification; every other path goes through the property setters.
	''' </summary>
	Private m_Trans_ID As System.Nullable(Of System.Decimal)
	Private m_Trans_Name_TX As String
	Private m_Dept_Name_TX As String
	Private m_Dol_Sold_NR As System.Nullable(Of System.Decimal)
	Private m_Name_TX As String
	Private m_Sale_Dtl_DT As System.Nullable(Of System.DateTime)
	Private m_Sale_ID As System.Nullable(Of System.Decimal)
	Private m_Store_ID As System.Nullable(Of System.Decimal)
	Private m_Ref_Sale_Dtl_CD As String
	Private m_Qty_Sold_NR As System.Nullable(Of System.Decimal)
	Private m_Ext_Price_NR As System.Nullable(Of System.Decimal)
	Private m_Dept_ID As System.Nullable(Of System.Decimal)
	'Original Values used for CancelEdit
	Private m_OldTrans_ID As System.Nullable(Of System.Decimal)
	''' <summary>
	''' The edit snapshot is filled only on the first BeginEdit of an edit and is read only by
	''' CancelEdit; no public property exposes it.
	''' </summary>
	Private m_OldTrans_Name_TX As String
	Private m_OldDept_Name_TX As String
	Private m_OldDol_Sold_NR As System.Nullable(Of System.Decimal)
	Private m_OldName_TX As String
	Private m_OldSale_Dtl_DT As System.Nullable(Of System.DateTime)
	Private m_OldSale_ID As System.Nullable(Of System.Decimal)
	Private m_OldStore_ID As System.Nullable(Of System.Decimal)
	Private m_OldRef_Sale_Dtl_CD As String
	Private m_OldQty_Sold_NR As System.Nullable(Of System.Decimal)
	Private m_OldExt_Price_NR As System.Nullable(Of System.Decimal)
	Private m_OldDept_ID As System.Nullable(Of System.Decimal)
	'Original values used for audit logging
	Private m_OrgTrans_ID As System.Nullable(Of System.Decimal)
	''' <summary>
	''' The audit snapshot changes only in AcceptChanges and is exposed read-only through the
	''' Original properties.
	''' </summary>
	Private m_OrgTrans_Name_TX As String
	Private m_OrgDept_Name_TX As String
	Private m_OrgDol_Sold_NR As System.Nullable(Of System.Decimal)
	Private m_OrgName_TX As String
	Private m_OrgSale_Dtl_DT As System.Nullable(Of System.DateTime)
	Private m_OrgSale_ID As System.Nullable(Of System.Decimal)
	Private m_OrgStore_ID As System.Nullable(Of System.Decimal)
	Private m_OrgRef_Sale_Dtl_CD As String
	Private m_OrgQty_Sold_NR As System.Nullable(Of System.Decimal)
	Private m_OrgExt_Price_NR As System.Nullable(Of System.Decimal)
	Private m_OrgDept_ID As System.Nullable(Of System.Decimal)
	'Object reference variables
	Friend m_ParentList As V_SalesByTransTypeReportCollection
#End Region
#Region "Constructors"
	''' <summary>
	''' GetClone depends on this constructor, so any setup that LoadNew performs also applies to
	''' clones.
	''' </summary>
	Public Sub New()
		'Used for data binding
		LoadNew()
	End Sub
	''' <summary>
	''' Assigns the fields directly, so no notification is raised and LoadNew is not called; both
	''' snapshots stay Nothing until AcceptChanges runs, and DtoGUID and ParentList are left unset.
	''' </summary>
	Public Sub New(ByVal nTrans_ID As System.Nullable(Of System.Decimal), _
					ByVal nTrans_Name_TX As String, _
					ByVal nDept_Name_TX As String, _
					ByVal nDol_Sold_NR As System.Nullable(Of System.Decimal), _
					ByVal nName_TX As String, _
					ByVal nSale_Dtl_DT As System.Nullable(Of System.DateTime), _
					ByVal nSale_ID As System.Nullable(Of System.Decimal), _
					ByVal nStore_ID As System.Nullable(Of System.Decimal), _
					ByVal nRef_Sale_Dtl_CD As String, _
					ByVal nQty_Sold_NR As System.Nullable(Of System.Decimal), _
					ByVal nExt_Price_NR As System.Nullable(Of System.Decimal), _
					ByVal nDept_ID As System.Nullable(Of System.Decimal))
		m_Trans_ID = nTrans_ID
		m_Trans_Name_TX = nTrans_Name_TX
		m_Dept_Name_TX = nDept_Name_TX
		m_Dol_Sold_NR = nDol_Sold_NR
		m_Name_TX = nName_TX
		m_Sale_Dtl_DT = nSale_Dtl_DT
		m_Sale_ID = nSale_ID
		m_Store_ID = nStore_ID
		m_Ref_Sale_Dtl_CD = nRef_Sale_Dtl_CD
		m_Qty_Sold_NR = nQty_Sold_NR
		m_Ext_Price_NR = nExt_Price_NR
		m_Dept_ID = nDept_ID

	End Sub
#End Region
#Region "Parent/Child Links"
	''' <summary>
	''' CancelEdit reads this to drop an abandoned new object from its list; the Friend field can
	''' also be set directly from inside the assembly, bypassing this property.
	''' </summary>
	Public Property ParentList() As V_SalesByTransTypeReportCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal Value As V_SalesByTransTypeReportCollection)
			m_ParentList = Value
		End Set
	End Property
#End Region
#Region "Public Methods"
	''' <summary>
	''' Commits all changes to this V_SalesByTransTypeReport.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		'Update the Original values for audit logging
		m_OrgTrans_ID = m_Trans_ID
		' Only the audit snapshot is refreshed here. The edit snapshot is untouched, so a
		' CancelEdit inside an edit that is still open restores the values from BeginEdit, not the
		' accepted ones.
		m_OrgTrans_Name_TX = m_Trans_Name_TX
		m_OrgDept_Name_TX = m_Dept_Name_TX
		m_OrgDol_Sold_NR = m_Dol_Sold_NR
		m_OrgName_TX = m_Name_TX
		m_OrgSale_Dtl_DT = m_Sale_Dtl_DT
		m_OrgSale_ID = m_Sale_ID
		m_OrgStore_ID = m_Store_ID
		m_OrgRef_Sale_Dtl_CD = m_Ref_Sale_Dtl_CD
		m_OrgQty_Sold_NR = m_Qty_Sold_NR
		m_OrgExt_Price_NR = m_Ext_Price_NR
		m_OrgDept_ID = m_Dept_ID

		MyBase.AcceptChanges()
	End Sub
	''' <summary>
	''' Starts an edit on this V_SalesByTransTypeReport.
	''' </summary>
	Public Overrides Sub BeginEdit()
		' A nested BeginEdit does not retake the snapshot. Example: Store_ID 5, BeginEdit, set it
		' to 7, BeginEdit again, CancelEdit: Store_ID is back to 5.
		If Not m_Editing Then
			'First time a call to BeginEdit has been made so update the Old values
			m_OldTrans_ID = m_Trans_ID
			m_OldTrans_Name_TX = m_Trans_Name_TX
			m_OldDept_Name_TX = m_Dept_Name_TX
			m_OldDol_Sold_NR = m_Dol_Sold_NR
			m_OldName_TX = m_Name_TX
			m_OldSale_Dtl_DT = m_Sale_Dtl_DT
			m_OldSale_ID = m_Sale_ID
			m_OldStore_ID = m_Store_ID
			m_OldRef_Sale_Dtl_CD = m_Ref_Sale_Dtl_CD
			m_OldQty_Sold_NR = m_Qty_Sold_NR
			m_OldExt_Price_NR = m_Ext_Price_NR
			m_OldDept_ID = m_Dept_ID

		End If
		m_Editing = True
	End Sub

	''' <summary>
	''' Cancels the current edit on this V_SalesByTransTypeReport.
	''' </summary>
	Public Overrides Sub CancelEdit()
		' Restores the fields directly with no NotifyPropertyChanged, so nothing here tells bound
		' controls about the rollback; with no open edit, nothing is restored.
		If m_Editing Then
			'Reset the original values
			m_Trans_ID = m_OldTrans_ID
			m_Trans_Name_TX = m_OldTrans_Name_TX
			m_Dept_Name_TX = m_OldDept_Name_TX
			m_Dol_Sold_NR = m_OldDol_Sold_NR
			m_Name_TX = m_OldName_TX
			m_Sale_Dtl_DT = m_OldSale_Dtl_DT
			m_Sale_ID = m_OldSale_ID
			m_Store_ID = m_OldStore_ID
			m_Ref_Sale_Dtl_CD = m_OldRef_Sale_Dtl_CD
			m_Qty_Sold_NR = m_OldQty_Sold_NR
			m_Ext_Price_NR = m_OldExt_Price_NR
			m_Dept_ID = m_OldDept_ID

		End If
		' This check runs whether or not an edit was open, so cancelling a new object always
		' detaches it from a non-Nothing parent list.
		If m_NewObject Then
			'Remove this new object from the collection
			If Not m_ParentList Is Nothing Then
				m_ParentList.Remove(Me)
			End If
		End If
		' Closing the edit makes the next BeginEdit take a fresh snapshot.
		m_Editing = False
	End Sub
	''' <summary>
	''' The unique GUID Key of this V_SalesByTransTypeReport.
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
	''' The getter hands back Nothing or the same decimal. The setter acts in three cases: Nothing
	''' to a value, a value to Nothing, or one value to a different value. Equal values or two
	''' Nothings change nothing. Decimal equality is numeric, so setting 1.00 over 1.0 keeps 1.0 and
	''' raises no notification.
	''' </summary>
	Public Property Trans_ID() As System.Nullable(Of System.Decimal)
		Get
			If m_Trans_ID Is Nothing Then
				Return Nothing
			Else
				Return CDec(m_Trans_ID.Value)
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of System.Decimal))
			' Plain And evaluates both sides, but both sides are Nothing tests, so no value is
			' read from an empty nullable.
			If Not Value Is Nothing And m_Trans_ID Is Nothing Then
				m_Trans_ID = Value
				MyBase.NotifyPropertyChanged("Trans_ID")
			ElseIf Not m_Trans_ID Is Nothing And Value Is Nothing Then
				m_Trans_ID = Value
				MyBase.NotifyPropertyChanged("Trans_ID")
			ElseIf Not Value Is Nothing AndAlso Not m_Trans_ID Is Nothing AndAlso Not Value.Equals(m_Trans_ID) Then
				m_Trans_ID = Value
				MyBase.NotifyPropertyChanged("Trans_ID")
			End If
		End Set
	End Property
	''' <summary>
	''' Nothing and "" count as the same empty state. Example: with the field at "" and Nothing
	''' assigned, no branch matches and the field keeps "". String Equals is ordinal and
	''' case-sensitive, so "abc" to "ABC" is stored and notified.
	''' </summary>
	Public Property Trans_Name_TX() As String
		Get
			Return m_Trans_Name_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Trans_Name_TX) Then
				m_Trans_Name_TX = Value
				MyBase.NotifyPropertyChanged("Trans_Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Trans_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Trans_Name_TX = Value
				MyBase.NotifyPropertyChanged("Trans_Name_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Trans_Name_TX) AndAlso Not Value.Equals(m_Trans_Name_TX) Then
				m_Trans_Name_TX = Value
				MyBase.NotifyPropertyChanged("Trans_Name_TX")
			End If
		End Set
	End Property
	Public Property Dept_Name_TX() As String
		Get
			Return m_Dept_Name_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Dept_Name_TX) Then
				m_Dept_Name_TX = Value
				MyBase.NotifyPropertyChanged("Dept_Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Dept_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Dept_Name_TX = Value
				MyBase.NotifyPropertyChanged("Dept_Name_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Dept_Name_TX) AndAlso Not Value.Equals(m_Dept_Name_TX) Then
				m_Dept_Name_TX = Value
				MyBase.NotifyPropertyChanged("Dept_Name_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' Same three-case setter as Trans_ID. Numeric equality means a change of scale alone, 10.5
	''' versus 10.50, is neither stored nor notified.
	''' </summary>
	Public Property Dol_Sold_NR() As System.Nullable(Of System.Decimal)
		Get
			If m_Dol_Sold_NR Is Nothing Then
				Return Nothing
			Else
				Return CDec(m_Dol_Sold_NR.Value)
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of System.Decimal))
			If Not Value Is Nothing And m_Dol_Sold_NR Is Nothing Then
				m_Dol_Sold_NR = Value
				MyBase.NotifyPropertyChanged("Dol_Sold_NR")
			ElseIf Not m_Dol_Sold_NR Is Nothing And Value Is Nothing Then
				m_Dol_Sold_NR = Value
				MyBase.NotifyPropertyChanged("Dol_Sold_NR")
			ElseIf Not Value Is Nothing AndAlso Not m_Dol_Sold_NR Is Nothing AndAlso Not Value.Equals(m_Dol_Sold_NR) Then
				m_Dol_Sold_NR = Value
				MyBase.NotifyPropertyChanged("Dol_Sold_NR")
			End If
		End Set
	End Property
	Public Property Name_TX() As String
		Get
			Return m_Name_TX
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
				m_Name_TX = Value
				MyBase.NotifyPropertyChanged("Name_TX")
			ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Name_TX = Value
				MyBase.NotifyPropertyChanged("Name_TX")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
				m_Name_TX = Value
				MyBase.NotifyPropertyChanged("Name_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' The setter follows the nullable pattern above. DateTime equality compares ticks and ignores
	''' Kind, so assigning the same instant with a different Kind leaves the old value in place.
	''' </summary>
	Public Property Sale_Dtl_DT() As System.Nullable(Of System.DateTime)
		Get
			If m_Sale_Dtl_DT Is Nothing Then
				Return Nothing
			Else
				Return CDate(m_Sale_Dtl_DT.Value)
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of System.DateTime))
			If Not Value Is Nothing And m_Sale_Dtl_DT Is Nothing Then
				m_Sale_Dtl_DT = Value
				MyBase.NotifyPropertyChanged("Sale_Dtl_DT")
			ElseIf Not m_Sale_Dtl_DT Is Nothing And Value Is Nothing Then
				m_Sale_Dtl_DT = Value
				MyBase.NotifyPropertyChanged("Sale_Dtl_DT")
			ElseIf Not Value Is Nothing AndAlso Not m_Sale_Dtl_DT Is Nothing AndAlso Not Value.Equals(m_Sale_Dtl_DT) Then
				m_Sale_Dtl_DT = Value
				MyBase.NotifyPropertyChanged("Sale_Dtl_DT")
			End If
		End Set
	End Property
	Public Property Sale_ID() As System.Nullable(Of System.Decimal)
		Get
			If m_Sale_ID Is Nothing Then
				Return Nothing
			Else
				Return CDec(m_Sale_ID.Value)
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of System.Decimal))
			If Not Value Is Nothing And m_Sale_ID Is Nothing Then
				m_Sale_ID = Value
				MyBase.NotifyPropertyChanged("Sale_ID")
			ElseIf Not m_Sale_ID Is Nothing And Value Is Nothing Then
				m_Sale_ID = Value
				MyBase.NotifyPropertyChanged("Sale_ID")
			ElseIf Not Value Is Nothing AndAlso Not m_Sale_ID Is Nothing AndAlso Not Value.Equals(m_Sale_ID) Then
				m_Sale_ID = Value
				MyBase.NotifyPropertyChanged("Sale_ID")
			End If
		End Set
	End Property
	Public Property Store_ID() As System.Nullable(Of System.Decimal)
		Get
			If m_Store_ID Is Nothing Then
				Return Nothing
			Else
				Return CDec(m_Store_ID.Value)
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of System.Decimal))
			If Not Value Is Nothing And m_Store_ID Is Nothing Then
				m_Store_ID = Value
				MyBase.NotifyPropertyChanged("Store_ID")
			ElseIf Not m_Store_ID Is Nothing And Value Is Nothing Then
				m_Store_ID = Value
				MyBase.NotifyPropertyChanged("Store_ID")
			ElseIf Not Value Is Nothing AndAlso Not m_Store_ID Is Nothing AndAlso Not Value.Equals(m_Store_ID) Then
				m_Store_ID = Value
				MyBase.NotifyPropertyChanged("Store_ID")
			End If
		End Set
	End Property
	''' <summary>
	''' Same empty-string rule as Trans_Name_TX: clearing to "" when the field is Nothing, or to
	''' Nothing when it is "", is a no-op.
	''' </summary>
	Public Property Ref_Sale_Dtl_CD() As String
		Get
			Return m_Ref_Sale_Dtl_CD
		End Get
		Set(ByVal Value As String)
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) Then
				m_Ref_Sale_Dtl_CD = Value
				MyBase.NotifyPropertyChanged("Ref_Sale_Dtl_CD")
			ElseIf Not String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) And String.IsNullOrEmpty(Value) Then
				m_Ref_Sale_Dtl_CD = Value
				MyBase.NotifyPropertyChanged("Ref_Sale_Dtl_CD")
			ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) AndAlso Not Value.Equals(m_Ref_Sale_Dtl_CD) Then
				m_Ref_Sale_Dtl_CD = Value
				MyBase.NotifyPropertyChanged("Ref_Sale_Dtl_CD")
			End If
		End Set
	End Property
	Public Property Qty_Sold_NR() As System.Nullable(Of System.Decimal)
		Get
			If m_Qty_Sold_NR Is Nothing Then
				Return Nothing
			Else
				Return CDec(m_Qty_Sold_NR.Value)
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of System.Decimal))
			If Not Value Is Nothing And m_Qty_Sold_NR Is Nothing Then
				m_Qty_Sold_NR = Value
				MyBase.NotifyPropertyChanged("Qty_Sold_NR")
			ElseIf Not m_Qty_Sold_NR Is Nothing And Value Is Nothing Then
				m_Qty_Sold_NR = Value
				MyBase.NotifyPropertyChanged("Qty_Sold_NR")
			ElseIf Not Value Is Nothing AndAlso Not m_Qty_Sold_NR Is Nothing AndAlso Not Value.Equals(m_Qty_Sold_NR) Then
				m_Qty_Sold_NR = Value
				MyBase.NotifyPropertyChanged("Qty_Sold_NR")
			End If
		End Set
	End Property
	Public Property Ext_Price_NR() As System.Nullable(Of System.Decimal)
		Get
			If m_Ext_Price_NR Is Nothing Then
				Return Nothing
			Else
				Return CDec(m_Ext_Price_NR.Value)
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of System.Decimal))
			If Not Value Is Nothing And m_Ext_Price_NR Is Nothing Then
				m_Ext_Price_NR = Value
				MyBase.NotifyPropertyChanged("Ext_Price_NR")
			ElseIf Not m_Ext_Price_NR Is Nothing And Value Is Nothing Then
				m_Ext_Price_NR = Value
				MyBase.NotifyPropertyChanged("Ext_Price_NR")
			ElseIf Not Value Is Nothing AndAlso Not m_Ext_Price_NR Is Nothing AndAlso Not Value.Equals(m_Ext_Price_NR) Then
				m_Ext_Price_NR = Value
				MyBase.NotifyPropertyChanged("Ext_Price_NR")
			End If
		End Set
	End Property
	Public Property Dept_ID() As System.Nullable(Of System.Decimal)
		Get
			If m_Dept_ID Is Nothing Then
				Return Nothing
			Else
				Return CDec(m_Dept_ID.Value)
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of System.Decimal))
			If Not Value Is Nothing And m_Dept_ID Is Nothing Then
				m_Dept_ID = Value
				MyBase.NotifyPropertyChanged("Dept_ID")
			ElseIf Not m_Dept_ID Is Nothing And Value Is Nothing Then
				m_Dept_ID = Value
				MyBase.NotifyPropertyChanged("Dept_ID")
			ElseIf Not Value Is Nothing AndAlso Not m_Dept_ID Is Nothing AndAlso Not Value.Equals(m_Dept_ID) Then
				m_Dept_ID = Value
				MyBase.NotifyPropertyChanged("Dept_ID")
			End If
		End Set
	End Property
	''' <summary>
	''' The Original properties return Nothing until the first AcceptChanges, for example for
	''' objects built with the parameterized constructor and never loaded from a DTO with Accept set
	''' to True.
	''' </summary>
	Public ReadOnly Property OriginalTrans_ID() As System.Nullable(Of System.Decimal)
		Get
			Return m_OrgTrans_ID
		End Get
	End Property
	Public ReadOnly Property OriginalTrans_Name_TX() As String
		Get
			Return m_OrgTrans_Name_TX
		End Get
	End Property
	Public ReadOnly Property OriginalDept_Name_TX() As String
		Get
			Return m_OrgDept_Name_TX
		End Get
	End Property
	Public ReadOnly Property OriginalDol_Sold_NR() As System.Nullable(Of System.Decimal)
		Get
			Return m_OrgDol_Sold_NR
		End Get
	End Property
	Public ReadOnly Property OriginalName_TX() As String
		Get
			Return m_OrgName_TX
		End Get
	End Property
	Public ReadOnly Property OriginalSale_Dtl_DT() As System.Nullable(Of System.DateTime)
		Get
			Return m_OrgSale_Dtl_DT
		End Get
	End Property
	Public ReadOnly Property OriginalSale_ID() As System.Nullable(Of System.Decimal)
		Get
			Return m_OrgSale_ID
		End Get
	End Property
	Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of System.Decimal)
		Get
			Return m_OrgStore_ID
		End Get
	End Property
	Public ReadOnly Property OriginalRef_Sale_Dtl_CD() As String
		Get
			Return m_OrgRef_Sale_Dtl_CD
		End Get
	End Property
	Public ReadOnly Property OriginalQty_Sold_NR() As System.Nullable(Of System.Decimal)
		Get
			Return m_OrgQty_Sold_NR
		End Get
	End Property
	Public ReadOnly Property OriginalExt_Price_NR() As System.Nullable(Of System.Decimal)
		Get
			Return m_OrgExt_Price_NR
		End Get
	End Property
	Public ReadOnly Property OriginalDept_ID() As System.Nullable(Of System.Decimal)
		Get
			Return m_OrgDept_ID
		End Get
	End Property
	''' <summary>
	''' This object exposes no key value, so any base-class logic that reads PkId receives Nothing
	''' for every instance.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Nothing
		End Get
	End Property
	''' <summary>
	''' Loads values for this V_SalesByTransTypeReport from a Data Transfer Object.
	''' </summary>
	''' <param name="dto">
	''' The dtoV_SalesByTransTypeReport Data Transfer Object.
	''' </param>
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_SalesByTransTypeReport)

		' Always accepts the loaded values into the audit snapshot.
		LoadDataFromDto(dto, True)

	End Sub
	''' <summary>
	''' Loads values for this V_SalesByTransTypeReport from a Data Transfer Object.
	''' </summary>
	''' <param name="dto">
	''' The dtoV_SalesByTransTypeReport Data Transfer Object.
	''' </param>
	''' <param name="Accept">
	''' True = Call Accept Changes
	''' False = Does not call Accept Changes
	''' </param>
	Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_SalesByTransTypeReport, _
								ByVal Accept As Boolean)

		' The field assignments are bracketed by StartDataLoad and EndDataLoad. A Nothing dto
		' throws on dto.DtoGUID after StartDataLoad has run and before EndDataLoad is reached.
		StartDataLoad()
		m_Dto = dto
		Me.DtoGUID = dto.DtoGUID
		Me.IsDeleted = dto.IsDeleted

		' Because loading goes through the setters, only values that differ are reassigned. An
		' empty string in the DTO does not overwrite a field that is Nothing, and the reverse
		' holds too.
		Me.Trans_ID = dto.Trans_ID
		Me.Trans_Name_TX = dto.Trans_Name_TX
		Me.Dept_Name_TX = dto.Dept_Name_TX
		Me.Dol_Sold_NR = dto.Dol_Sold_NR
		Me.Name_TX = dto.Name_TX
		Me.Sale_Dtl_DT = dto.Sale_Dtl_DT
		Me.Sale_ID = dto.Sale_ID
		Me.Store_ID = dto.Store_ID
		Me.Ref_Sale_Dtl_CD = dto.Ref_Sale_Dtl_CD
		Me.Qty_Sold_NR = dto.Qty_Sold_NR
		Me.Ext_Price_NR = dto.Ext_Price_NR
		Me.Dept_ID = dto.Dept_ID

		EndDataLoad()
		' With Accept set, the Original properties match the loaded values. Without it, the
		' previous audit snapshot stays, so comparing Original and current values shows what the
		' load changed.
		If Accept Then
			AcceptChanges()
		End If

		' Child DTO loading runs after the accept step, and it runs whatever Accept is.
		LoadDataInChildDtos()

	End Sub
	''' <summary>
	''' Returns a V_SalesByTransTypeReport Data Transfer Object.
	''' Use this method to get a dto that can be Marshalled to a 
	''' Remote server.
	''' </summary>
	Public Function GetDto() As PosCommon.dtoV_SalesByTransTypeReport
		'Do not change this method
		m_Dto = New PosCommon.dtoV_SalesByTransTypeReport()
		' Each call builds a new DTO and replaces the reference kept in m_Dto, so earlier DTOs are
		' not updated by later calls.
		m_Dto.DtoGUID = Me.DtoGUID
		m_Dto.IsDeleted = Me.IsDeleted
		' Only one flag is set and insert wins. An inserted object that was also edited goes out
		' with IsInserted True and HasChanges left at the DTO's default.
		If Me.IsInserted Then
			m_Dto.IsInserted = True
		ElseIf Me.HasChanges Then
			m_Dto.HasChanges = True
		End If

		m_Dto.Trans_ID = Me.Trans_ID
		m_Dto.Trans_Name_TX = Me.Trans_Name_TX
		m_Dto.Dept_Name_TX = Me.Dept_Name_TX
		m_Dto.Dol_Sold_NR = Me.Dol_Sold_NR
		m_Dto.Name_TX = Me.Name_TX
		m_Dto.Sale_Dtl_DT = Me.Sale_Dtl_DT
		m_Dto.Sale_ID = Me.Sale_ID
		m_Dto.Store_ID = Me.Store_ID
		m_Dto.Ref_Sale_Dtl_CD = Me.Ref_Sale_Dtl_CD
		m_Dto.Qty_Sold_NR = Me.Qty_Sold_NR
		m_Dto.Ext_Price_NR = Me.Ext_Price_NR
		m_Dto.Dept_ID = Me.Dept_ID

		' Runs after all fields are copied, against the DTO just built in m_Dto.
		GetChildDtos()

		Return m_Dto

	End Function
	''' <summary>
	''' Builds the copy through the parameterless constructor and the setters with a fresh DtoGUID.
	''' ParentList, IsDeleted and both snapshots are not copied, so the clone is detached from any
	''' list and its Original properties do not reflect this object's.
	''' </summary>
	Public Function GetClone() As V_SalesByTransTypeReport
		Return New PosBeData.V_SalesByTransTypeReport() With _
		{.DtoGUID = Guid.NewGuid(), _
		.Trans_ID = Me.Trans_ID, _
		.Trans_Name_TX = Me.Trans_Name_TX, _
		.Dept_Name_TX = Me.Dept_Name_TX, _
		.Dol_Sold_NR = Me.Dol_Sold_NR, _
		.Name_TX = Me.Name_TX, _
		.Sale_Dtl_DT = Me.Sale_Dtl_DT, _
		.Sale_ID = Me.Sale_ID, _
		.Store_ID = Me.Store_ID, _
		.Ref_Sale_Dtl_CD = Me.Ref_Sale_Dtl_CD, _
		.Qty_Sold_NR = Me.Qty_Sold_NR, _
		.Ext_Price_NR = Me.Ext_Price_NR, _
		.Dept_ID = Me.Dept_ID _
		}
	End Function
#End Region


End Class
