Option Explicit On
Option Strict On

Partial Public Class RegBalNonCardPymt
	Inherits GalriVik.BaseBizDataObject
	#Region "Variables"
	''' <summary>
	''' Holds the value behind DtoGUID. The property reads and writes it directly, with no check and
	''' no change notification.
	''' </summary>
	Private m_DtoGUID As System.Guid
	Private m_Dto As PosCommon.dtoRegBalNonCardPymt
	''' <summary>
	''' These are the live values that the public properties read and write. AcceptChanges copies
	''' them into the Org set, BeginEdit copies them into the Old set, and CancelEdit copies the Old
	''' set back over them.
	''' </summary>
	Private m_Reg_Bal_Pymt_ID As System.Nullable(Of Decimal)
	Private m_Reg_Bal_ID As System.Nullable(Of Decimal)
	Private m_Ref_Sale_Pay_CD As String
	Private m_Ref_Card_Co_CD As String
	Private m_Pos_Amnt_NR As System.Nullable(Of Decimal)
	Private m_Reg_Bal_Amnt_NR As System.Nullable(Of Decimal)
	Private m_Creat_BY As String
	Private m_Creat_DT As System.Nullable(Of Date)
	Private m_Mod_BY As String
	Private m_Mod_DT As System.Nullable(Of Date)
	Private m_Reg_Bal_Batch_Settle_ID As System.Nullable(Of Decimal)
	Private m_Reg_Bal_Batch_Deposit_ID As System.Nullable(Of Decimal)
	Private m_Name_TX As String
	#End Region
	#Region "Fields <Old>"
	''' <summary>
	''' This is the snapshot taken by BeginEdit and restored by CancelEdit. It is written only when
	''' an edit is not already open, so it holds the values from the start of the outermost edit.
	''' </summary>
	Private m_OldReg_Bal_Pymt_ID As System.Nullable(Of Decimal)
	Private m_OldReg_Bal_ID As System.Nullable(Of Decimal)
	Private m_OldRef_Sale_Pay_CD As String
	Private m_OldRef_Card_Co_CD As String
	Private m_OldPos_Amnt_NR As System.Nullable(Of Decimal)
	Private m_OldReg_Bal_Amnt_NR As System.Nullable(Of Decimal)
	Private m_OldCreat_BY As String
	Private m_OldCreat_DT As System.Nullable(Of Date)
	Private m_OldMod_BY As String
	Private m_OldMod_DT As System.Nullable(Of Date)
	Private m_OldReg_Bal_Batch_Settle_ID As System.Nullable(Of Decimal)
	Private m_OldReg_Bal_Batch_Deposit_ID As System.Nullable(Of Decimal)
	Private m_OldName_TX As String
	#End Region
	#Region "Fields <Org>"
	''' <summary>
	''' This is the baseline written only by AcceptChanges and exposed through the Original
	''' properties. Neither constructor fills it, so every Original property returns Nothing until
	''' AcceptChanges has run once.
	''' </summary>
	Private m_OrgReg_Bal_Pymt_ID As System.Nullable(Of Decimal)
	Private m_OrgReg_Bal_ID As System.Nullable(Of Decimal)
	Private m_OrgRef_Sale_Pay_CD As String
	Private m_OrgRef_Card_Co_CD As String
	Private m_OrgPos_Amnt_NR As System.Nullable(Of Decimal)
	Private m_OrgReg_Bal_Amnt_NR As System.Nullable(Of Decimal)
	Private m_OrgCreat_BY As String
	Private m_OrgCreat_DT As System.Nullable(Of Date)
	Private m_OrgMod_BY As String
	Private m_OrgMod_DT As System.Nullable(Of Date)
	Private m_OrgReg_Bal_Batch_Settle_ID As System.Nullable(Of Decimal)
	Private m_OrgReg_Bal_Batch_Deposit_ID As System.Nullable(Of Decimal)
	Private m_OrgName_TX As String
	#End Region
	#Region "Parent Reference"
	''' <summary>
	''' Declared Friend so the collection can set it directly as well as through ParentList.
	''' CancelEdit uses it to take a new object back out of its list.
	''' </summary>
	Friend m_ParentList As RegBalNonCardPymtCollection
	#End Region

	''' <summary>
	''' Creates a blank object. The base constructor runs first, then LoadNew sets the starting
	''' values.
	''' </summary>
	Public Sub New()
		MyBase.New()
		'Set Default Values
		LoadNew()
	End Sub

	''' <summary>
	''' Fills the fields directly rather than through the properties, so no change notifications are
	''' raised. LoadNew is not called here, and the Org baseline stays empty until the caller runs
	''' AcceptChanges.
	''' </summary>
	Public Sub New ( _
		ByVal nReg_Bal_Pymt_ID As System.Nullable(Of Decimal),  _
		ByVal nReg_Bal_ID As System.Nullable(Of Decimal),  _
		ByVal nRef_Sale_Pay_CD As String,  _
		ByVal nRef_Card_Co_CD As String,  _
		ByVal nPos_Amnt_NR As System.Nullable(Of Decimal),  _
		ByVal nReg_Bal_Amnt_NR As System.Nullable(Of Decimal),  _
		ByVal nCreat_BY As String,  _
		ByVal nCreat_DT As System.Nullable(Of Date),  _
		ByVal nMod_BY As String,  _
		ByVal nMod_DT As System.Nullable(Of Date),  _
		ByVal nReg_Bal_Batch_Settle_ID As System.Nullable(Of Decimal),  _
		ByVal nReg_Bal_Batch_Deposit_ID As System.Nullable(Of Decimal),  _
		ByVal nName_TX As String) 

		m_Reg_Bal_Pymt_ID = nReg_Bal_Pymt_ID
		m_Reg_Bal_ID = nReg_Bal_ID
		m_Ref_Sale_Pay_CD = nRef_Sale_Pay_CD
		m_Ref_Card_Co_CD = nRef_Card_Co_CD
		m_Pos_Amnt_NR = nPos_Amnt_NR
		m_Reg_Bal_Amnt_NR = nReg_Bal_Amnt_NR
		m_Creat_BY = nCreat_BY
		m_Creat_DT = nCreat_DT
		m_Mod_BY = nMod_BY
		m_Mod_DT = nMod_DT
		m_Reg_Bal_Batch_Settle_ID = nReg_Bal_Batch_Settle_ID
		m_Reg_Bal_Batch_Deposit_ID = nReg_Bal_Batch_Deposit_ID
		m_Name_TX = nName_TX
	End Sub

	#Region "Parent Properties"
	''' <summary>
	''' This is a plain pass-through to m_ParentList. Assigning a list here does not add this object
	''' to that list.
	''' </summary>
	Public Property ParentList() As RegBalNonCardPymtCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal value As RegBalNonCardPymtCollection)
			m_ParentList = value
		End Set
	End Property
	#End Region


	''' <summary>
	''' Makes the current values the new baseline by copying every live field into its Org field.
	''' The base AcceptChanges is called only after the copy, so the Original properties already
	''' show the accepted values when the base logic runs.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		'Set Orginal Properties Values
		m_OrgReg_Bal_Pymt_ID = Me.m_Reg_Bal_Pymt_ID
		m_OrgReg_Bal_ID = Me.m_Reg_Bal_ID
		m_OrgRef_Sale_Pay_CD = Me.m_Ref_Sale_Pay_CD
		m_OrgRef_Card_Co_CD = Me.m_Ref_Card_Co_CD
		m_OrgPos_Amnt_NR = Me.m_Pos_Amnt_NR
		m_OrgReg_Bal_Amnt_NR = Me.m_Reg_Bal_Amnt_NR
		m_OrgCreat_BY = Me.m_Creat_BY
		m_OrgCreat_DT = Me.m_Creat_DT
		m_OrgMod_BY = Me.m_Mod_BY
		m_OrgMod_DT = Me.m_Mod_DT
		m_OrgReg_Bal_Batch_Settle_ID = Me.m_Reg_Bal_Batch_Settle_ID
		m_OrgReg_Bal_Batch_Deposit_ID = Me.m_Reg_Bal_Batch_Deposit_ID
		m_OrgName_TX = Me.m_Name_TX

	   MyBase.AcceptChanges()
	End Sub

	''' <summary>
	''' Snapshots the live values into the Old fields for a later CancelEdit. A second BeginEdit
	''' while an edit is open skips the snapshot, so nested calls keep the first snapshot. m_Editing
	''' is set to True in either case.
	''' </summary>
	Public Overrides Sub BeginEdit()
		'Save Current Values
		If Not Me.m_Editing Then
	
			m_OldReg_Bal_Pymt_ID = Me.m_Reg_Bal_Pymt_ID
			m_OldReg_Bal_ID = Me.m_Reg_Bal_ID
			m_OldRef_Sale_Pay_CD = Me.m_Ref_Sale_Pay_CD
			m_OldRef_Card_Co_CD = Me.m_Ref_Card_Co_CD
			m_OldPos_Amnt_NR = Me.m_Pos_Amnt_NR
			m_OldReg_Bal_Amnt_NR = Me.m_Reg_Bal_Amnt_NR
			m_OldCreat_BY = Me.m_Creat_BY
			m_OldCreat_DT = Me.m_Creat_DT
			m_OldMod_BY = Me.m_Mod_BY
			m_OldMod_DT = Me.m_Mod_DT
			m_OldReg_Bal_Batch_Settle_ID = Me.m_Reg_Bal_Batch_Settle_ID
			m_OldReg_Bal_Batch_Deposit_ID = Me.m_Reg_Bal_Batch_Deposit_ID
			m_OldName_TX = Me.m_Name_TX
		End If

		m_Editing = True
	End Sub

	''' <summary>
	''' Rolls back to the BeginEdit snapshot and clears the editing flag.
	''' </summary>
	Public Overrides Sub CancelEdit()
		' The values are restored only while an edit is open. They are written to the fields
		' directly, so no property-changed events are raised for the values that revert.
		If Me.m_Editing Then
			'Restore Original Values
			m_Reg_Bal_Pymt_ID = Me.m_OldReg_Bal_Pymt_ID
			Me.m_Reg_Bal_ID = Me.m_OldReg_Bal_ID
			Me.m_Ref_Sale_Pay_CD = Me.m_OldRef_Sale_Pay_CD
			Me.m_Ref_Card_Co_CD = Me.m_OldRef_Card_Co_CD
			Me.m_Pos_Amnt_NR = Me.m_OldPos_Amnt_NR
			Me.m_Reg_Bal_Amnt_NR = Me.m_OldReg_Bal_Amnt_NR
			Me.m_Creat_BY = Me.m_OldCreat_BY
			Me.m_Creat_DT = Me.m_OldCreat_DT
			Me.m_Mod_BY = Me.m_OldMod_BY
			Me.m_Mod_DT = Me.m_OldMod_DT
			Me.m_Reg_Bal_Batch_Settle_ID = Me.m_OldReg_Bal_Batch_Settle_ID
			Me.m_Reg_Bal_Batch_Deposit_ID = Me.m_OldReg_Bal_Batch_Deposit_ID
			Me.m_Name_TX = Me.m_OldName_TX
		End If

		' This check is separate from the m_Editing test. A new object that has a parent list is
		' removed from that list even if BeginEdit was never called.
		If Me.m_NewObject And Not (Me.m_ParentList Is Nothing) Then
			' Remove this object from its parent list, since it never should have been added to the list.
			Me.m_ParentList.Remove(Me)
		End If

		' Cleared on every path, so the next BeginEdit takes a fresh snapshot.
		m_Editing = False
	End Sub


	#Region "Public Properties"
	''' <summary>
	''' This is an identifier kept beside the business values. It is not part of the Old or Org
	''' snapshots, so CancelEdit and AcceptChanges leave it unchanged.
	''' </summary>
	Public Property DtoGUID() As System.Guid
	Get
		Return Me.m_DtoGUID
	End Get
	Set
		Me.m_DtoGUID = Value
	End Set
	End Property


	''' <summary>
	''' The setter raises a notification only on a real change. A change is an empty value becoming
	''' filled, a filled value becoming empty, or one filled value becoming a different one. Empty
	''' to empty, or an equal value, leaves the field as it is and stays silent.
	''' </summary>
	Public Property Reg_Bal_Pymt_ID() As System.Nullable(Of Decimal)
		Get
			' Returns an empty Nullable when no value is stored, otherwise a new Nullable that
			' wraps the same Decimal. Callers see the same value either way.
			Return If(Not Me.m_Reg_Bal_Pymt_ID.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(Me.m_Reg_Bal_Pymt_ID.Value))
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			' The equality test compares Decimal values numerically, ignoring scale. For example,
			' with 5.0 stored, setting 5.00 counts as equal: 5.0 is kept and no event fires.
			' Setting 5.01 stores the new value and notifies.
			If (value.HasValue And Not Me.m_Reg_Bal_Pymt_ID.HasValue) Then
				Me.m_Reg_Bal_Pymt_ID = value
				NotifyPropertyChanged("Reg_Bal_Pymt_ID")
			ElseIf (Me.m_Reg_Bal_Pymt_ID.HasValue And Not value.HasValue) Then
				Me.m_Reg_Bal_Pymt_ID = value
				NotifyPropertyChanged("Reg_Bal_Pymt_ID")
			ElseIf (value.HasValue AndAlso Me.m_Reg_Bal_Pymt_ID.HasValue AndAlso Not value.Equals(Me.m_Reg_Bal_Pymt_ID)) Then
				Me.m_Reg_Bal_Pymt_ID = value
				NotifyPropertyChanged("Reg_Bal_Pymt_ID")
			End If
		End Set
	End Property

	''' <summary>
	''' This follows the same three-case rule as Reg_Bal_Pymt_ID. An assignment of Nothing over
	''' Nothing, or of a numerically equal value, is ignored without a notification.
	''' </summary>
	Public Property Reg_Bal_ID() As System.Nullable(Of Decimal)
		Get
			Return If(Not Me.m_Reg_Bal_ID.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(Me.m_Reg_Bal_ID.Value))
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If (value.HasValue And Not Me.m_Reg_Bal_ID.HasValue) Then
				Me.m_Reg_Bal_ID = value
				NotifyPropertyChanged("Reg_Bal_ID")
			ElseIf (Me.m_Reg_Bal_ID.HasValue And Not value.HasValue) Then
				Me.m_Reg_Bal_ID = value
				NotifyPropertyChanged("Reg_Bal_ID")
			ElseIf (value.HasValue AndAlso Me.m_Reg_Bal_ID.HasValue AndAlso Not value.Equals(Me.m_Reg_Bal_ID)) Then
				Me.m_Reg_Bal_ID = value
				NotifyPropertyChanged("Reg_Bal_ID")
			End If
		End Set
	End Property

	''' <summary>
	''' The getter returns the field as stored, which can be Nothing or an empty string.
	''' </summary>
	Public Property Ref_Sale_Pay_CD() As String
		Get
			Return Me.m_Ref_Sale_Pay_CD
		End Get
		Set(ByVal value As String)
			' Nothing and an empty string are treated as the same empty state by IsNullOrEmpty.
			' For example, with Nothing stored, setting "" changes nothing and raises no event, so
			' the field stays Nothing. With "A1" stored, setting "" stores "" and notifies. Filled
			' values use the case-sensitive String.Equals, so "a1" replacing "A1" counts as a
			' change.
			If (Not String.IsNullOrEmpty(value)  And  String.IsNullOrEmpty(Me.m_Ref_Sale_Pay_CD))   Then
				Me.m_Ref_Sale_Pay_CD = value
				NotifyPropertyChanged("Ref_Sale_Pay_CD")
			ElseIf (Not String.IsNullOrEmpty(Me.m_Ref_Sale_Pay_CD)  And  String.IsNullOrEmpty(value))   Then
				Me.m_Ref_Sale_Pay_CD = value
				NotifyPropertyChanged("Ref_Sale_Pay_CD")
			ElseIf (Not String.IsNullOrEmpty(value)  AndAlso  Not String.IsNullOrEmpty(Me.m_Ref_Sale_Pay_CD)  AndAlso Not value.Equals(Me.m_Ref_Sale_Pay_CD))  Then
				Me.m_Ref_Sale_Pay_CD = value
				NotifyPropertyChanged("Ref_Sale_Pay_CD")
			End If
		End Set
	End Property

	''' <summary>
	''' This uses the same string rule as Ref_Sale_Pay_CD. Empty and Nothing count as equal, and
	''' filled values are compared case-sensitively before the field is replaced and the event
	''' raised.
	''' </summary>
	Public Property Ref_Card_Co_CD() As String
		Get
			Return Me.m_Ref_Card_Co_CD
		End Get
		Set(ByVal value As String)
			If (Not String.IsNullOrEmpty(value)  And  String.IsNullOrEmpty(Me.m_Ref_Card_Co_CD))   Then
				Me.m_Ref_Card_Co_CD = value
				NotifyPropertyChanged("Ref_Card_Co_CD")
			ElseIf (Not String.IsNullOrEmpty(Me.m_Ref_Card_Co_CD)  And  String.IsNullOrEmpty(value))   Then
				Me.m_Ref_Card_Co_CD = value
				NotifyPropertyChanged("Ref_Card_Co_CD")
			ElseIf (Not String.IsNullOrEmpty(value)  AndAlso  Not String.IsNullOrEmpty(Me.m_Ref_Card_Co_CD)  AndAlso Not value.Equals(Me.m_Ref_Card_Co_CD))  Then
				Me.m_Ref_Card_Co_CD = value
				NotifyPropertyChanged("Ref_Card_Co_CD")
			End If
		End Set
	End Property

	''' <summary>
	''' This is a nullable Decimal with the same three-case change test. For example, with 12.50
	''' stored, setting 12.5 does nothing because the values are equal; setting Nothing clears the
	''' field and notifies.
	''' </summary>
	Public Property Pos_Amnt_NR() As System.Nullable(Of Decimal)
		Get
			Return If(Not Me.m_Pos_Amnt_NR.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(Me.m_Pos_Amnt_NR.Value))
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If (value.HasValue And Not Me.m_Pos_Amnt_NR.HasValue) Then
				Me.m_Pos_Amnt_NR = value
				NotifyPropertyChanged("Pos_Amnt_NR")
			ElseIf (Me.m_Pos_Amnt_NR.HasValue And Not value.HasValue) Then
				Me.m_Pos_Amnt_NR = value
				NotifyPropertyChanged("Pos_Amnt_NR")
			ElseIf (value.HasValue AndAlso Me.m_Pos_Amnt_NR.HasValue AndAlso Not value.Equals(Me.m_Pos_Amnt_NR)) Then
				Me.m_Pos_Amnt_NR = value
				NotifyPropertyChanged("Pos_Amnt_NR")
			End If
		End Set
	End Property

	''' <summary>
	''' This follows the same change rule as Pos_Amnt_NR. Each amount is tracked on its own, and
	''' nothing here ties this amount to Pos_Amnt_NR.
	''' </summary>
	Public Property Reg_Bal_Amnt_NR() As System.Nullable(Of Decimal)
		Get
			Return If(Not Me.m_Reg_Bal_Amnt_NR.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(Me.m_Reg_Bal_Amnt_NR.Value))
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If (value.HasValue And Not Me.m_Reg_Bal_Amnt_NR.HasValue) Then
				Me.m_Reg_Bal_Amnt_NR = value
				NotifyPropertyChanged("Reg_Bal_Amnt_NR")
			ElseIf (Me.m_Reg_Bal_Amnt_NR.HasValue And Not value.HasValue) Then
				Me.m_Reg_Bal_Amnt_NR = value
				NotifyPropertyChanged("Reg_Bal_Amnt_NR")
			ElseIf (value.HasValue AndAlso Me.m_Reg_Bal_Amnt_NR.HasValue AndAlso Not value.Equals(Me.m_Reg_Bal_Amnt_NR)) Then
				Me.m_Reg_Bal_Amnt_NR = value
				NotifyPropertyChanged("Reg_Bal_Amnt_NR")
			End If
		End Set
	End Property

	''' <summary>
	''' This uses the same empty-equals-Nothing string rule as the other text properties. Whatever
	''' the caller assigns is stored; nothing here fills it in automatically.
	''' </summary>
	Public Property Creat_BY() As String
		Get
			Return Me.m_Creat_BY
		End Get
		Set(ByVal value As String)
			If (Not String.IsNullOrEmpty(value)  And  String.IsNullOrEmpty(Me.m_Creat_BY))   Then
				Me.m_Creat_BY = value
				NotifyPropertyChanged("Creat_BY")
			ElseIf (Not String.IsNullOrEmpty(Me.m_Creat_BY)  And  String.IsNullOrEmpty(value))   Then
				Me.m_Creat_BY = value
				NotifyPropertyChanged("Creat_BY")
			ElseIf (Not String.IsNullOrEmpty(value)  AndAlso  Not String.IsNullOrEmpty(Me.m_Creat_BY)  AndAlso Not value.Equals(Me.m_Creat_BY))  Then
				Me.m_Creat_BY = value
				NotifyPropertyChanged("Creat_BY")
			End If
		End Set
	End Property

	''' <summary>
	''' The setter compares dates with Date.Equals, which looks only at the tick count. Two values
	''' with the same ticks but a different Kind are therefore treated as unchanged.
	''' </summary>
	Public Property Creat_DT() As System.Nullable(Of Date)
		Get
			Return If(Not Me.m_Creat_DT.HasValue, New System.Nullable(Of Date)(), New System.Nullable(Of Date)(Me.m_Creat_DT.Value))
		End Get
		Set(ByVal value As System.Nullable(Of Date))
			' These are the three change cases: no date to a date, a date to no date, and one date
			' to a different date. Any other assignment is ignored without a notification.
			If (value.HasValue And Not Me.m_Creat_DT.HasValue) Then
				Me.m_Creat_DT = value
				NotifyPropertyChanged("Creat_DT")
			ElseIf (Me.m_Creat_DT.HasValue And Not value.HasValue) Then
				Me.m_Creat_DT = value
				NotifyPropertyChanged("Creat_DT")
			ElseIf (value.HasValue AndAlso Me.m_Creat_DT.HasValue AndAlso Not value.Equals(Me.m_Creat_DT)) Then
				Me.m_Creat_DT = value
				NotifyPropertyChanged("Creat_DT")
			End If
		End Set
	End Property

	''' <summary>
	''' Follows the same string rule as Creat_BY. Assigning the identical text again raises no
	''' notification.
	''' </summary>
	Public Property Mod_BY() As String
		Get
			Return Me.m_Mod_BY
		End Get
		Set(ByVal value As String)
			If (Not String.IsNullOrEmpty(value)  And  String.IsNullOrEmpty(Me.m_Mod_BY))   Then
				Me.m_Mod_BY = value
				NotifyPropertyChanged("Mod_BY")
			ElseIf (Not String.IsNullOrEmpty(Me.m_Mod_BY)  And  String.IsNullOrEmpty(value))   Then
				Me.m_Mod_BY = value
				NotifyPropertyChanged("Mod_BY")
			ElseIf (Not String.IsNullOrEmpty(value)  AndAlso  Not String.IsNullOrEmpty(Me.m_Mod_BY)  AndAlso Not value.Equals(Me.m_Mod_BY))  Then
				Me.m_Mod_BY = value
				NotifyPropertyChanged("Mod_BY")
			End If
		End Set
	End Property

	''' <summary>
	''' This uses the same tick-based date comparison as Creat_DT. Nothing in this class sets it
	''' when other properties change.
	''' </summary>
	Public Property Mod_DT() As System.Nullable(Of Date)
		Get
			Return If(Not Me.m_Mod_DT.HasValue, New System.Nullable(Of Date)(), New System.Nullable(Of Date)(Me.m_Mod_DT.Value))
		End Get
		Set(ByVal value As System.Nullable(Of Date))
			If (value.HasValue And Not Me.m_Mod_DT.HasValue) Then
				Me.m_Mod_DT = value
				NotifyPropertyChanged("Mod_DT")
			ElseIf (Me.m_Mod_DT.HasValue And Not value.HasValue) Then
				Me.m_Mod_DT = value
				NotifyPropertyChanged("Mod_DT")
			ElseIf (value.HasValue AndAlso Me.m_Mod_DT.HasValue AndAlso Not value.Equals(Me.m_Mod_DT)) Then
				Me.m_Mod_DT = value
				NotifyPropertyChanged("Mod_DT")
			End If
		End Set
	End Property

	''' <summary>
	''' This uses the same nullable Decimal change rule. Clearing it to Nothing counts as a change
	''' whenever a value was stored before.
	''' </summary>
	Public Property Reg_Bal_Batch_Settle_ID() As System.Nullable(Of Decimal)
		Get
			Return If(Not Me.m_Reg_Bal_Batch_Settle_ID.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(Me.m_Reg_Bal_Batch_Settle_ID.Value))
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If (value.HasValue And Not Me.m_Reg_Bal_Batch_Settle_ID.HasValue) Then
				Me.m_Reg_Bal_Batch_Settle_ID = value
				NotifyPropertyChanged("Reg_Bal_Batch_Settle_ID")
			ElseIf (Me.m_Reg_Bal_Batch_Settle_ID.HasValue And Not value.HasValue) Then
				Me.m_Reg_Bal_Batch_Settle_ID = value
				NotifyPropertyChanged("Reg_Bal_Batch_Settle_ID")
			ElseIf (value.HasValue AndAlso Me.m_Reg_Bal_Batch_Settle_ID.HasValue AndAlso Not value.Equals(Me.m_Reg_Bal_Batch_Settle_ID)) Then
				Me.m_Reg_Bal_Batch_Settle_ID = value
				NotifyPropertyChanged("Reg_Bal_Batch_Settle_ID")
			End If
		End Set
	End Property

	''' <summary>
	''' This is the same pattern as Reg_Bal_Batch_Settle_ID, and the two identifiers are set
	''' independently of each other.
	''' </summary>
	Public Property Reg_Bal_Batch_Deposit_ID() As System.Nullable(Of Decimal)
		Get
			Return If(Not Me.m_Reg_Bal_Batch_Deposit_ID.HasValue, New System.Nullable(Of Decimal)(), New System.Nullable(Of Decimal)(Me.m_Reg_Bal_Batch_Deposit_ID.Value))
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If (value.HasValue And Not Me.m_Reg_Bal_Batch_Deposit_ID.HasValue) Then
				Me.m_Reg_Bal_Batch_Deposit_ID = value
				NotifyPropertyChanged("Reg_Bal_Batch_Deposit_ID")
			ElseIf (Me.m_Reg_Bal_Batch_Deposit_ID.HasValue And Not value.HasValue) Then
				Me.m_Reg_Bal_Batch_Deposit_ID = value
				NotifyPropertyChanged("Reg_Bal_Batch_Deposit_ID")
			ElseIf (value.HasValue AndAlso Me.m_Reg_Bal_Batch_Deposit_ID.HasValue AndAlso Not value.Equals(Me.m_Reg_Bal_Batch_Deposit_ID)) Then
				Me.m_Reg_Bal_Batch_Deposit_ID = value
				NotifyPropertyChanged("Reg_Bal_Batch_Deposit_ID")
			End If
		End Set
	End Property

	''' <summary>
	''' This uses the same string rule as the other text properties. Empty and Nothing are
	''' interchangeable, and filled values are compared case-sensitively.
	''' </summary>
	Public Property Name_TX() As String
		Get
			Return Me.m_Name_TX
		End Get
		Set(ByVal value As String)
			If (Not String.IsNullOrEmpty(value)  And  String.IsNullOrEmpty(Me.m_Name_TX))   Then
				Me.m_Name_TX = value
				NotifyPropertyChanged("Name_TX")
			ElseIf (Not String.IsNullOrEmpty(Me.m_Name_TX)  And  String.IsNullOrEmpty(value))   Then
				Me.m_Name_TX = value
				NotifyPropertyChanged("Name_TX")
			ElseIf (Not String.IsNullOrEmpty(value)  AndAlso  Not String.IsNullOrEmpty(Me.m_Name_TX)  AndAlso Not value.Equals(Me.m_Name_TX))  Then
				Me.m_Name_TX = value
				NotifyPropertyChanged("Name_TX")
			End If
		End Set
	End Property

	#End Region
	#Region "Original Properties"
	''' <summary>
	''' Returns the value captured by the most recent AcceptChanges, not the BeginEdit snapshot. It
	''' is Nothing if AcceptChanges has not run.
	''' </summary>
	Public ReadOnly Property OriginalReg_Bal_Pymt_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_OrgReg_Bal_Pymt_ID
		End Get
	End Property
	Public ReadOnly Property OriginalReg_Bal_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_OrgReg_Bal_ID
		End Get
	End Property
	Public ReadOnly Property OriginalRef_Sale_Pay_CD() As String
		Get
			Return Me.m_OrgRef_Sale_Pay_CD
		End Get
	End Property
	Public ReadOnly Property OriginalRef_Card_Co_CD() As String
		Get
			Return Me.m_OrgRef_Card_Co_CD
		End Get
	End Property
	Public ReadOnly Property OriginalPos_Amnt_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_OrgPos_Amnt_NR
		End Get
	End Property
	Public ReadOnly Property OriginalReg_Bal_Amnt_NR() As System.Nullable(Of Decimal)
		Get
			Return Me.m_OrgReg_Bal_Amnt_NR
		End Get
	End Property
	Public ReadOnly Property OriginalCreat_BY() As String
		Get
			Return Me.m_OrgCreat_BY
		End Get
	End Property
	Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
		Get
			Return Me.m_OrgCreat_DT
		End Get
	End Property
	Public ReadOnly Property OriginalMod_BY() As String
		Get
			Return Me.m_OrgMod_BY
		End Get
	End Property
	Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
		Get
			Return Me.m_OrgMod_DT
		End Get
	End Property
	Public ReadOnly Property OriginalReg_Bal_Batch_Settle_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_OrgReg_Bal_Batch_Settle_ID
		End Get
	End Property
	Public ReadOnly Property OriginalReg_Bal_Batch_Deposit_ID() As System.Nullable(Of Decimal)
		Get
			Return Me.m_OrgReg_Bal_Batch_Deposit_ID
		End Get
	End Property
	Public ReadOnly Property OriginalName_TX() As String
		Get
			Return Me.m_OrgName_TX
		End Get
	End Property
	#End Region

	''' <summary>
	''' Supplies the key the base class works with, which is the current Reg_Bal_Pymt_ID rather than
	''' its Original value.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			' When the identifier has no value, boxing the empty Nullable yields Nothing. An
			' object whose identifier has not been set therefore reports a key of Nothing.
			Return Reg_Bal_Pymt_ID
		End Get
	End Property

End Class
