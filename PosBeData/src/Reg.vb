' Holds one register row as a business object with three copies of every column: current values, a
' snapshot taken when editing begins, and the originals fixed by the last accept. Values come in
' through the constructors or LoadDataFromDto and go out through GetDto or GetClone. BeginEdit and
' CancelEdit save and restore the snapshot, while AcceptChanges refreshes the originals read by
' the Original properties. The ParentList link lets CancelEdit drop a new, never-accepted object
' from its owning collection; the editing and new-object flags come from the base class.
Option Strict On
Option Explicit On
Option Infer Off
Imports System
Imports System.ComponentModel
Imports System.Collections.Generic
Imports GalriVik
Imports PosCommon

Partial Public Class Reg
	Inherits BaseBizDataObject

#Region "Regular Fields"
	''' <summary>
	''' Copied in from the dto on load and written back to each dto built by GetDto, so a round trip
	''' keeps the same identifier.
	''' </summary>
	Private m_DtoGUID As Guid
	''' <summary>
	''' Replaced by a fresh dtoReg on every GetDto call; LoadDataFromDto stores the caller's dto
	''' itself.
	''' </summary>
	Private m_Dto As dtoReg

	''' <summary>
	''' Current column values; the property setters write these only when the value really changes.
	''' </summary>
	Private m_Reg_No_NR As System.Nullable(Of Decimal)
	Private m_Store_ID As System.Nullable(Of Decimal)
	Private m_IP_TX As String
	Private m_Bill_Breakdown_ID As System.Nullable(Of Decimal)
	Private m_Creat_DT As System.Nullable(Of Date)
	Private m_Creat_BY As String
	Private m_Mod_DT As System.Nullable(Of Date)
	Private m_Mod_BY As String
	Private m_Activ_YN As String
	Private m_Use_Default_Starting_Cash_YN As String
	Private m_Sales_Invoice_Reg_YN As String

	''' <summary>
	''' Snapshot taken by the first BeginEdit and written back by CancelEdit.
	''' </summary>
	Private m_OldReg_No_NR As System.Nullable(Of Decimal)
	Private m_OldStore_ID As System.Nullable(Of Decimal)
	Private m_OldIP_TX As String
	Private m_OldBill_Breakdown_ID As System.Nullable(Of Decimal)
	Private m_OldCreat_DT As System.Nullable(Of Date)
	Private m_OldCreat_BY As String
	Private m_OldMod_DT As System.Nullable(Of Date)
	Private m_OldMod_BY As String
	Private m_OldActiv_YN As String
	Private m_OldUse_Default_Starting_Cash_YN As String
	Private m_OldSales_Invoice_Reg_YN As String

	''' <summary>
	''' Values as of the last AcceptChanges; they stay Nothing until AcceptChanges first runs.
	''' </summary>
	Private m_OrgReg_No_NR As System.Nullable(Of Decimal)
	Private m_OrgStore_ID As System.Nullable(Of Decimal)
	Private m_OrgIP_TX As String
	Private m_OrgBill_Breakdown_ID As System.Nullable(Of Decimal)
	Private m_OrgCreat_DT As System.Nullable(Of Date)
	Private m_OrgCreat_BY As String
	Private m_OrgMod_DT As System.Nullable(Of Date)
	Private m_OrgMod_BY As String
	Private m_OrgActiv_YN As String
	Private m_OrgUse_Default_Starting_Cash_YN As String
	Private m_OrgSales_Invoice_Reg_YN As String

#End Region

#Region "Constructors"
	Public Sub New()
		MyBase.New()
		' Only the parameterless constructor calls LoadNew, so only objects built this way get
		' whatever it sets up.
		LoadNew()
	End Sub

	''' <summary>
	''' Assigns the fields directly, so no change notifications are raised. It does not call LoadNew
	''' or AcceptChanges, so the Original properties return Nothing until AcceptChanges runs.
	''' </summary>
	Public Sub New( _
	ByVal nReg_No_NR As System.Nullable(Of Decimal), _
	ByVal nStore_ID As System.Nullable(Of Decimal), _
	ByVal nIP_TX As String, _
	ByVal nBill_Breakdown_ID As System.Nullable(Of Decimal), _
	ByVal nCreat_DT As System.Nullable(Of Date), _
	ByVal nCreat_BY As String, _
	ByVal nMod_DT As System.Nullable(Of Date), _
	ByVal nMod_BY As String, _
	ByVal nActiv_YN As String, _
	ByVal nUse_Default_Starting_Cash_YN As String, _
	ByVal nSales_Invoice_Reg_YN As String)

		m_Reg_No_NR = nReg_No_NR
		m_Store_ID = nStore_ID
		m_IP_TX = nIP_TX
		m_Bill_Breakdown_ID = nBill_Breakdown_ID
		m_Creat_DT = nCreat_DT
		m_Creat_BY = nCreat_BY
		m_Mod_DT = nMod_DT
		m_Mod_BY = nMod_BY
		m_Activ_YN = nActiv_YN
		m_Use_Default_Starting_Cash_YN = nUse_Default_Starting_Cash_YN
		m_Sales_Invoice_Reg_YN = nSales_Invoice_Reg_YN

	End Sub

#End Region

#Region "Parent Child Properties"
	''' <summary>
	''' Friend so the collection can set the back-reference without going through the property;
	''' CancelEdit uses it to remove the object.
	''' </summary>
	Friend m_ParentList As RegCollection
	Public Property ParentList() As RegCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal value As RegCollection)
			m_ParentList = value
		End Set
	End Property

#End Region

#Region "Clone and Originals"

	''' <summary>
	''' Current values become the originals before the base class does its part, so Original
	''' properties match the object once this returns.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		m_OrgReg_No_NR = m_Reg_No_NR
		m_OrgStore_ID = m_Store_ID
		m_OrgIP_TX = m_IP_TX
		m_OrgBill_Breakdown_ID = m_Bill_Breakdown_ID
		m_OrgCreat_DT = m_Creat_DT
		m_OrgCreat_BY = m_Creat_BY
		m_OrgMod_DT = m_Mod_DT
		m_OrgMod_BY = m_Mod_BY
		m_OrgActiv_YN = m_Activ_YN
		m_OrgUse_Default_Starting_Cash_YN = m_Use_Default_Starting_Cash_YN
		m_OrgSales_Invoice_Reg_YN = m_Sales_Invoice_Reg_YN
		MyBase.AcceptChanges()
	End Sub

	Public Overrides Sub BeginEdit()
		' Only the first BeginEdit of an edit takes the snapshot; later calls leave it alone, so
		' CancelEdit returns to the state before the first call.
		If Not m_Editing Then
			m_OldReg_No_NR = m_Reg_No_NR
			m_OldStore_ID = m_Store_ID
			m_OldIP_TX = m_IP_TX
			m_OldBill_Breakdown_ID = m_Bill_Breakdown_ID
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldActiv_YN = m_Activ_YN
			m_OldUse_Default_Starting_Cash_YN = m_Use_Default_Starting_Cash_YN
			m_OldSales_Invoice_Reg_YN = m_Sales_Invoice_Reg_YN
		End If
		m_Editing = True
	End Sub

	Public Overrides Sub CancelEdit()
		If m_Editing Then
			' Restores the fields directly rather than through the setters, so no property-change
			' notifications are raised for the rollback.
			m_Reg_No_NR = m_OldReg_No_NR
			m_Store_ID = m_OldStore_ID
			m_IP_TX = m_OldIP_TX
			m_Bill_Breakdown_ID = m_OldBill_Breakdown_ID
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Activ_YN = m_OldActiv_YN
			m_Use_Default_Starting_Cash_YN = m_OldUse_Default_Starting_Cash_YN
			m_Sales_Invoice_Reg_YN = m_OldSales_Invoice_Reg_YN
		End If
		' Runs whether or not an edit was open: a new object with a parent list is removed from
		' that list on any CancelEdit call.
		If m_NewObject And Not m_ParentList Is Nothing Then
			m_ParentList.Remove(Me)
		End If
		m_Editing = False

	End Sub

#End Region

#Region "Regular Properties"

	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(value As Guid)
			m_DtoGUID = value
		End Set
	End Property
	''' <summary>
	''' The getter returns Nothing when unset. The setter assigns and notifies only on a real
	''' change: null to value, value to null, or a different value. Setting Nothing over Nothing
	''' does nothing.
	''' </summary>
	Public Property Reg_No_NR() As System.Nullable(Of Decimal)
		Get
			If m_Reg_No_NR Is Nothing Then
				Return Nothing
			Else
				Return CType(m_Reg_No_NR.Value, Decimal)
			End If
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If value.HasValue And m_Reg_No_NR Is Nothing Then
				m_Reg_No_NR = value
				NotifyPropertyChanged("Reg_No_NR")
			ElseIf m_Reg_No_NR.HasValue And value Is Nothing Then
				m_Reg_No_NR = value
				NotifyPropertyChanged("Reg_No_NR")
			ElseIf value.HasValue AndAlso m_Reg_No_NR.HasValue AndAlso Not value.Equals(m_Reg_No_NR) Then
				m_Reg_No_NR = value
				NotifyPropertyChanged("Reg_No_NR")
			End If
		End Set
	End Property
	''' <summary>
	''' Same change test as Reg_No_NR: both-null and equal values are ignored.
	''' </summary>
	Public Property Store_ID() As System.Nullable(Of Decimal)
		Get
			If m_Store_ID Is Nothing Then
				Return Nothing
			Else
				Return CType(m_Store_ID.Value, Decimal)
			End If
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If value.HasValue And m_Store_ID Is Nothing Then
				m_Store_ID = value
				NotifyPropertyChanged("Store_ID")
			ElseIf m_Store_ID.HasValue And value Is Nothing Then
				m_Store_ID = value
				NotifyPropertyChanged("Store_ID")
			ElseIf value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID) Then
				m_Store_ID = value
				NotifyPropertyChanged("Store_ID")
			End If
		End Set
	End Property
	''' <summary>
	''' Nothing and "" count as the same empty state. Switching between them neither assigns nor
	''' notifies, so a field holding Nothing still holds Nothing after "" is set.
	''' </summary>
	Public Property IP_TX() As String
		Get
			Return m_IP_TX
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_IP_TX) Then
				m_IP_TX = value
				NotifyPropertyChanged("IP_TX")
			ElseIf Not String.IsNullOrEmpty(m_IP_TX) And String.IsNullOrEmpty(value) Then
				m_IP_TX = value
				NotifyPropertyChanged("IP_TX")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_IP_TX) AndAlso Not value.Equals(m_IP_TX) Then
				m_IP_TX = value
				NotifyPropertyChanged("IP_TX")
			End If
		End Set
	End Property
	''' <summary>
	''' Same three-way change test as the other nullable Decimal columns.
	''' </summary>
	Public Property Bill_Breakdown_ID() As System.Nullable(Of Decimal)
		Get
			If m_Bill_Breakdown_ID Is Nothing Then
				Return Nothing
			Else
				Return CType(m_Bill_Breakdown_ID.Value, Decimal)
			End If
		End Get
		Set(ByVal value As System.Nullable(Of Decimal))
			If value.HasValue And m_Bill_Breakdown_ID Is Nothing Then
				m_Bill_Breakdown_ID = value
				NotifyPropertyChanged("Bill_Breakdown_ID")
			ElseIf m_Bill_Breakdown_ID.HasValue And value Is Nothing Then
				m_Bill_Breakdown_ID = value
				NotifyPropertyChanged("Bill_Breakdown_ID")
			ElseIf value.HasValue AndAlso m_Bill_Breakdown_ID.HasValue AndAlso Not value.Equals(m_Bill_Breakdown_ID) Then
				m_Bill_Breakdown_ID = value
				NotifyPropertyChanged("Bill_Breakdown_ID")
			End If
		End Set
	End Property
	''' <summary>
	''' DateTime equality compares ticks only, so a value that differs only in Kind is treated as
	''' unchanged and not stored.
	''' </summary>
	Public Property Creat_DT() As System.Nullable(Of Date)
		Get
			If m_Creat_DT Is Nothing Then
				Return Nothing
			Else
				Return CType(m_Creat_DT.Value, Date)
			End If
		End Get
		Set(ByVal value As System.Nullable(Of Date))
			If value.HasValue And m_Creat_DT Is Nothing Then
				m_Creat_DT = value
				NotifyPropertyChanged("Creat_DT")
			ElseIf m_Creat_DT.HasValue And value Is Nothing Then
				m_Creat_DT = value
				NotifyPropertyChanged("Creat_DT")
			ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
				m_Creat_DT = value
				NotifyPropertyChanged("Creat_DT")
			End If
		End Set
	End Property
	''' <summary>
	''' Same empty-string rule as IP_TX.
	''' </summary>
	Public Property Creat_BY() As String
		Get
			Return m_Creat_BY
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
				m_Creat_BY = value
				NotifyPropertyChanged("Creat_BY")
			ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
				m_Creat_BY = value
				NotifyPropertyChanged("Creat_BY")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
				m_Creat_BY = value
				NotifyPropertyChanged("Creat_BY")
			End If
		End Set
	End Property
	''' <summary>
	''' Same nullable Date change test as Creat_DT.
	''' </summary>
	Public Property Mod_DT() As System.Nullable(Of Date)
		Get
			If m_Mod_DT Is Nothing Then
				Return Nothing
			Else
				Return CType(m_Mod_DT.Value, Date)
			End If
		End Get
		Set(ByVal value As System.Nullable(Of Date))
			If value.HasValue And m_Mod_DT Is Nothing Then
				m_Mod_DT = value
				NotifyPropertyChanged("Mod_DT")
			ElseIf m_Mod_DT.HasValue And value Is Nothing Then
				m_Mod_DT = value
				NotifyPropertyChanged("Mod_DT")
			ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
				m_Mod_DT = value
				NotifyPropertyChanged("Mod_DT")
			End If
		End Set
	End Property
	''' <summary>
	''' Same empty-string rule as IP_TX.
	''' </summary>
	Public Property Mod_BY() As String
		Get
			Return m_Mod_BY
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
				m_Mod_BY = value
				NotifyPropertyChanged("Mod_BY")
			ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
				m_Mod_BY = value
				NotifyPropertyChanged("Mod_BY")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
				m_Mod_BY = value
				NotifyPropertyChanged("Mod_BY")
			End If
		End Set
	End Property
	''' <summary>
	''' Any non-empty string is accepted; nothing here restricts the value to particular letters.
	''' </summary>
	Public Property Activ_YN() As String
		Get
			Return m_Activ_YN
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
				m_Activ_YN = value
				NotifyPropertyChanged("Activ_YN")
			ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
				m_Activ_YN = value
				NotifyPropertyChanged("Activ_YN")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
				m_Activ_YN = value
				NotifyPropertyChanged("Activ_YN")
			End If
		End Set
	End Property
	''' <summary>
	''' Same empty-string rule as IP_TX; no value check beyond emptiness.
	''' </summary>
	Public Property Use_Default_Starting_Cash_YN() As String
		Get
			Return m_Use_Default_Starting_Cash_YN
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Use_Default_Starting_Cash_YN) Then
				m_Use_Default_Starting_Cash_YN = value
				NotifyPropertyChanged("Use_Default_Starting_Cash_YN")
			ElseIf Not String.IsNullOrEmpty(m_Use_Default_Starting_Cash_YN) And String.IsNullOrEmpty(value) Then
				m_Use_Default_Starting_Cash_YN = value
				NotifyPropertyChanged("Use_Default_Starting_Cash_YN")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Use_Default_Starting_Cash_YN) AndAlso Not value.Equals(m_Use_Default_Starting_Cash_YN) Then
				m_Use_Default_Starting_Cash_YN = value
				NotifyPropertyChanged("Use_Default_Starting_Cash_YN")
			End If
		End Set
	End Property
	''' <summary>
	''' Same empty-string rule as IP_TX.
	''' </summary>
	Public Property Sales_Invoice_Reg_YN() As String
		Get
			Return m_Sales_Invoice_Reg_YN
		End Get
		Set(ByVal value As String)
			If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Sales_Invoice_Reg_YN) Then
				m_Sales_Invoice_Reg_YN = value
				NotifyPropertyChanged("Sales_Invoice_Reg_YN")
			ElseIf Not String.IsNullOrEmpty(m_Sales_Invoice_Reg_YN) And String.IsNullOrEmpty(value) Then
				m_Sales_Invoice_Reg_YN = value
				NotifyPropertyChanged("Sales_Invoice_Reg_YN")
			ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Sales_Invoice_Reg_YN) AndAlso Not value.Equals(m_Sales_Invoice_Reg_YN) Then
				m_Sales_Invoice_Reg_YN = value
				NotifyPropertyChanged("Sales_Invoice_Reg_YN")
			End If
		End Set
	End Property

#End Region

#Region "Original Properties"

	''' <summary>
	''' The Original properties are read-only views of the values captured by AcceptChanges, not of
	''' the BeginEdit snapshot.
	''' </summary>
	Public ReadOnly Property OriginalReg_No_NR() As System.Nullable(Of Decimal)
		Get
			Return m_OrgReg_No_NR
		End Get
	End Property
	Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgStore_ID
		End Get
	End Property
	Public ReadOnly Property OriginalIP_TX() As String
		Get
			Return m_OrgIP_TX
		End Get
	End Property
	Public ReadOnly Property OriginalBill_Breakdown_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgBill_Breakdown_ID
		End Get
	End Property
	Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
		Get
			Return m_OrgCreat_DT
		End Get
	End Property
	Public ReadOnly Property OriginalCreat_BY() As String
		Get
			Return m_OrgCreat_BY
		End Get
	End Property
	Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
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
	Public ReadOnly Property OriginalUse_Default_Starting_Cash_YN() As String
		Get
			Return m_OrgUse_Default_Starting_Cash_YN
		End Get
	End Property
	Public ReadOnly Property OriginalSales_Invoice_Reg_YN() As String
		Get
			Return m_OrgSales_Invoice_Reg_YN
		End Get
	End Property

#End Region

#Region "Primary Key"

	''' <summary>
	''' The key is the register number boxed as Object; it is Nothing while Reg_No_NR is unset.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Reg_No_NR
		End Get
	End Property

#End Region

#Region "Public Functions"

	''' <summary>
	''' The single-argument overload always accepts, so the loaded values become the originals.
	''' </summary>
	Public Sub LoadDataFromDto(dto As dtoReg)
		LoadDataFromDto(dto, True)
	End Sub

	Public Sub LoadDataFromDto(dto As dtoReg, Accept As Boolean)
		' Fields are set through the property setters between StartDataLoad and EndDataLoad, so
		' the change-only rules above also apply during loading. For example, a dto IP_TX of ""
		' does not overwrite a field that holds Nothing.
		StartDataLoad()
		' Reading dto members starts right after this, so a Nothing dto fails at dto.DtoGUID after
		' StartDataLoad has already run.
		m_Dto = dto

		DtoGUID = dto.DtoGUID
		IsDeleted = dto.IsDeleted
		Reg_No_NR = dto.Reg_No_NR
		Store_ID = dto.Store_ID
		IP_TX = dto.IP_TX
		Bill_Breakdown_ID = dto.Bill_Breakdown_ID
		Creat_DT = dto.Creat_DT
		Creat_BY = dto.Creat_BY
		Mod_DT = dto.Mod_DT
		Mod_BY = dto.Mod_BY
		Activ_YN = dto.Activ_YN
		Use_Default_Starting_Cash_YN = dto.Use_Default_Starting_Cash_YN
		Sales_Invoice_Reg_YN = dto.Sales_Invoice_Reg_YN
		EndDataLoad()
		' Accepting comes after EndDataLoad and before the child dtos load, so the originals
		' reflect this object's own columns only.
		If Accept Then AcceptChanges()
		LoadDataInChildDtos()

	End Sub

	''' <summary>
	''' Builds a new dtoReg from the current property values and then runs GetChildDtos once m_Dto
	''' is filled.
	''' </summary>
	Public Function GetDto() As dtoReg
		m_Dto = New dtoReg

		m_Dto.DtoGUID = DtoGUID
		m_Dto.IsDeleted = IsDeleted

		' The flags are exclusive: an inserted object reports only IsInserted, even if it also has
		' changes. An unchanged, existing object sets neither flag.
		If IsInserted Then
			m_Dto.IsInserted = True
		ElseIf HasChanges Then
			m_Dto.HasChanges = True
		End If

		m_Dto.Reg_No_NR = Reg_No_NR
		m_Dto.Store_ID = Store_ID
		m_Dto.IP_TX = IP_TX
		m_Dto.Bill_Breakdown_ID = Bill_Breakdown_ID
		m_Dto.Creat_DT = Creat_DT
		m_Dto.Creat_BY = Creat_BY
		m_Dto.Mod_DT = Mod_DT
		m_Dto.Mod_BY = Mod_BY
		m_Dto.Activ_YN = Activ_YN
		m_Dto.Use_Default_Starting_Cash_YN = Use_Default_Starting_Cash_YN
		m_Dto.Sales_Invoice_Reg_YN = Sales_Invoice_Reg_YN
		GetChildDtos()
		Return m_Dto

	End Function

	''' <summary>
	''' Copies only the eleven column values, through the setters of a new Reg that has run LoadNew.
	''' The identifier, deleted flag, parent list, snapshot and originals are not copied. Because
	''' the setters ignore non-changes, an empty source string leaves whatever value the new object
	''' already holds.
	''' </summary>
	Public Function GetClone() As Reg
		Dim clone As New Reg

		clone.Reg_No_NR = Reg_No_NR
		clone.Store_ID = Store_ID
		clone.IP_TX = IP_TX
		clone.Bill_Breakdown_ID = Bill_Breakdown_ID
		clone.Creat_DT = Creat_DT
		clone.Creat_BY = Creat_BY
		clone.Mod_DT = Mod_DT
		clone.Mod_BY = Mod_BY
		clone.Activ_YN = Activ_YN
		clone.Use_Default_Starting_Cash_YN = Use_Default_Starting_Cash_YN
		clone.Sales_Invoice_Reg_YN = Sales_Invoice_Reg_YN
		Return clone

	End Function

#End Region

#Region "Helper Functions"
	Public ReadOnly Property RegName() As String

		Get

			' A missing register number stands for every register, so the label reads "All
			' Registers".
			If Me.Reg_No_NR IsNot Nothing Then
				' The & operator turns the Decimal into text and keeps its scale: 3 gives
				' "Register #3", while 3.0 gives "Register #3.0".
				Return "Register #" & Me.Reg_No_NR
			Else
				Return "All Registers"
			End If

		End Get
	End Property


#End Region

End Class
