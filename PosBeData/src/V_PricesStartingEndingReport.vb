' Holds one row of a prices report (department, category, item, manufacturer, amount, start and
' end times and price fields) as a bindable object, and converts it to and from
' dtoV_PricesStartingEndingReport. Each column lives in three copies: the current value, an edit
' snapshot taken by BeginEdit and restored by CancelEdit, and an accepted baseline set by
' AcceptChanges and exposed through the Original* properties. LoadDataFromDto and GetClone write
' through the property setters, which only store a value and raise NotifyPropertyChanged when it
' differs from the current one. GetDto builds a fresh dto each call, and the owning collection is
' reached through ParentList when a new row's edit is cancelled.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Partial Public Class V_PricesStartingEndingReport
	Inherits BaseBizDataObject
#Region " Fields"
	''' <summary>
	''' Identity carried to and from the dto; GetClone gives the copy a new one rather than reusing
	''' this value.
	''' </summary>
	Private m_DtoGUID As Guid
	''' <summary>
	''' Last dto loaded or built; GetDto replaces it with a new instance on every call.
	''' </summary>
	Private m_Dto As dtoV_PricesStartingEndingReport
	''' <summary>
	''' Current column values, read and written by the public properties below.
	''' </summary>
	Private m_Dept_ID As Nullable(Of Decimal)
	Private m_DeptnameTx As String
	Private m_Category_ID As Nullable(Of Decimal)
	Private m_CatNameTx As String
	Private m_Sub_Category_ID As Nullable(Of Decimal)
	Private m_Sub_Category_Name_TX As String
	Private m_UPC_TX As String
	Private m_ItemNameTx As String
	Private m_Size_TX As String
	Private m_Unit_Name_TX As String
	Private m_Mfg_ID As Nullable(Of Decimal)
	Private m_Mfg_Name_TX As String
	Private m_Amnt_NR As Nullable(Of Decimal)
	Private m_Start_Time_DT As Nullable(Of Date)
	Private m_End_Time_DT As Nullable(Of Date)
	Private m_Ref_Price_CD As String
	Private m_PrevPrice As Nullable(Of Decimal)
	Private m_RegPrice As Nullable(Of Decimal)

	''' <summary>
	''' Edit snapshot: filled by the first BeginEdit of an edit and copied back by CancelEdit.
	''' </summary>
	Private m_OldDept_ID As Nullable(Of Decimal)
	Private m_OldDeptnameTx As String
	Private m_OldCategory_ID As Nullable(Of Decimal)
	Private m_OldCatNameTx As String
	Private m_OldSub_Category_ID As Nullable(Of Decimal)
	Private m_OldSub_Category_Name_TX As String
	Private m_OldUPC_TX As String
	Private m_OldItemNameTx As String
	Private m_OldSize_TX As String
	Private m_OldUnit_Name_TX As String
	Private m_OldMfg_ID As Nullable(Of Decimal)
	Private m_OldMfg_Name_TX As String
	Private m_OldAmnt_NR As Nullable(Of Decimal)
	Private m_OldStart_Time_DT As Nullable(Of Date)
	Private m_OldEnd_Time_DT As Nullable(Of Date)
	Private m_OldRef_Price_CD As String
	Private m_OldPrevPrice As Nullable(Of Decimal)
	Private m_OldRegPrice As Nullable(Of Decimal)

	''' <summary>
	''' Accepted baseline: copied from the current values by AcceptChanges and returned by the
	''' Original* properties; it stays Nothing until AcceptChanges first runs.
	''' </summary>
	Private m_OrgDept_ID As Nullable(Of Decimal)
	Private m_OrgDeptnameTx As String
	Private m_OrgCategory_ID As Nullable(Of Decimal)
	Private m_OrgCatNameTx As String
	Private m_OrgSub_Category_ID As Nullable(Of Decimal)
	Private m_OrgSub_Category_Name_TX As String
	Private m_OrgUPC_TX As String
	Private m_OrgItemNameTx As String
	Private m_OrgSize_TX As String
	Private m_OrgUnit_Name_TX As String
	Private m_OrgMfg_ID As Nullable(Of Decimal)
	Private m_OrgMfg_Name_TX As String
	Private m_OrgAmnt_NR As Nullable(Of Decimal)
	Private m_OrgStart_Time_DT As Nullable(Of Date)
	Private m_OrgEnd_Time_DT As Nullable(Of Date)
	Private m_OrgRef_Price_CD As String
	Private m_OrgPrevPrice As Nullable(Of Decimal)
	Private m_OrgRegPrice As Nullable(Of Decimal)

#End Region

#Region " New / Load"

	''' <summary>
	''' The base constructor runs before LoadNew, so LoadNew sees a fully constructed base object.
	''' </summary>
	Public Sub New()

		MyBase.New()
		Me.LoadNew()

	End Sub


	''' <summary>
	''' Fills the current values directly, so no change notification is raised, LoadNew is not
	''' called and the accepted baseline stays empty until AcceptChanges. Only the parameterless
	''' base constructor runs, implicitly, before these assignments.
	''' </summary>
	Public Sub New( _
			ByVal nDept_ID As Nullable(Of Decimal), _
			ByVal nDeptnameTx As String, _
			ByVal nCategory_ID As Nullable(Of Decimal), _
			ByVal nCatNameTx As String, _
			ByVal nSub_Category_ID As Nullable(Of Decimal), _
			ByVal nSub_Category_Name_TX As String, _
			ByVal nUPC_TX As String, _
			ByVal nItemNameTx As String, _
			ByVal nSize_TX As String, _
			ByVal nUnit_Name_TX As String, _
			ByVal nMfg_ID As Nullable(Of Decimal), _
			ByVal nMfg_Name_TX As String, _
			ByVal nAmnt_NR As Nullable(Of Decimal), _
			ByVal nStart_Time_DT As Nullable(Of Date), _
			ByVal nEnd_Time_DT As Nullable(Of Date), _
			ByVal nRef_Price_CD As String, _
			ByVal nPrevPrice As Nullable(Of Decimal), _
			ByVal nRegPrice As Nullable(Of Decimal))

		m_Dept_ID = nDept_ID
		m_DeptnameTx = nDeptnameTx
		m_Category_ID = nCategory_ID
		m_CatNameTx = nCatNameTx
		m_Sub_Category_ID = nSub_Category_ID
		m_Sub_Category_Name_TX = nSub_Category_Name_TX
		m_UPC_TX = nUPC_TX
		m_ItemNameTx = nItemNameTx
		m_Size_TX = nSize_TX
		m_Unit_Name_TX = nUnit_Name_TX
		m_Mfg_ID = nMfg_ID
		m_Mfg_Name_TX = nMfg_Name_TX
		m_Amnt_NR = nAmnt_NR
		m_Start_Time_DT = nStart_Time_DT
		m_End_Time_DT = nEnd_Time_DT
		m_Ref_Price_CD = nRef_Price_CD
		m_PrevPrice = nPrevPrice
		m_RegPrice = nRegPrice

	End Sub


#End Region

	''' <summary>
	''' Back reference to the owning collection; CancelEdit uses it to drop a new row. Hidden from
	''' designer serialization.
	''' </summary>
	<DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Friend m_ParentList As V_PricesStartingEndingReportCollection

	''' <summary>
	''' Exposes the same field as m_ParentList with no checks.
	''' </summary>
	<DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public Property ParentList() As V_PricesStartingEndingReportCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal Value As V_PricesStartingEndingReportCollection)
			m_ParentList = Value
		End Set
	End Property

#Region " Change Tracking "

	''' <summary>
	''' Makes the current values the new baseline, so after this call each Original* property equals
	''' its current property until the next change.
	''' </summary>
	Public Overrides Sub AcceptChanges()


		' The baseline is copied before the base call, so whatever the base class does there
		' already sees the updated Original* values.
		m_OrgDept_ID = m_Dept_ID
		m_OrgDeptnameTx = m_DeptnameTx
		m_OrgCategory_ID = m_Category_ID
		m_OrgCatNameTx = m_CatNameTx
		m_OrgSub_Category_ID = m_Sub_Category_ID
		m_OrgSub_Category_Name_TX = m_Sub_Category_Name_TX
		m_OrgUPC_TX = m_UPC_TX
		m_OrgItemNameTx = m_ItemNameTx
		m_OrgSize_TX = m_Size_TX
		m_OrgUnit_Name_TX = m_Unit_Name_TX
		m_OrgMfg_ID = m_Mfg_ID
		m_OrgMfg_Name_TX = m_Mfg_Name_TX
		m_OrgAmnt_NR = m_Amnt_NR
		m_OrgStart_Time_DT = m_Start_Time_DT
		m_OrgEnd_Time_DT = m_End_Time_DT
		m_OrgRef_Price_CD = m_Ref_Price_CD
		m_OrgPrevPrice = m_PrevPrice
		m_OrgRegPrice = m_RegPrice

		MyBase.AcceptChanges()

	End Sub
	''' <summary>
	''' Nested BeginEdit calls are allowed: only the first one, while m_Editing is False, takes the
	''' snapshot, so a second call cannot overwrite the values that CancelEdit will restore.
	''' </summary>
	Public Overrides Sub BeginEdit()

		' Example: BeginEdit, set Amnt_NR from 5 to 7, BeginEdit again; the snapshot still holds
		' 5.
		If Not m_Editing Then

			m_OldDept_ID = m_Dept_ID
			m_OldDeptnameTx = m_DeptnameTx
			m_OldCategory_ID = m_Category_ID
			m_OldCatNameTx = m_CatNameTx
			m_OldSub_Category_ID = m_Sub_Category_ID
			m_OldSub_Category_Name_TX = m_Sub_Category_Name_TX
			m_OldUPC_TX = m_UPC_TX
			m_OldItemNameTx = m_ItemNameTx
			m_OldSize_TX = m_Size_TX
			m_OldUnit_Name_TX = m_Unit_Name_TX
			m_OldMfg_ID = m_Mfg_ID
			m_OldMfg_Name_TX = m_Mfg_Name_TX
			m_OldAmnt_NR = m_Amnt_NR
			m_OldStart_Time_DT = m_Start_Time_DT
			m_OldEnd_Time_DT = m_End_Time_DT
			m_OldRef_Price_CD = m_Ref_Price_CD
			m_OldPrevPrice = m_PrevPrice
			m_OldRegPrice = m_RegPrice

		End If

		' Set after the snapshot, so the guard above only blocks later calls.
		m_Editing = True

	End Sub
	''' <summary>
	''' Reverts to the BeginEdit snapshot, and also removes a new row from its parent list.
	''' </summary>
	Public Overrides Sub CancelEdit()

		' Without an open edit the snapshot fields may be stale or empty, so they are only
		' restored when m_Editing is True.
		If m_Editing Then

			' Fields are assigned directly rather than through the properties, so no property
			' change notification is raised for the restored values.
			m_Dept_ID = m_OldDept_ID
			m_DeptnameTx = m_OldDeptnameTx
			m_Category_ID = m_OldCategory_ID
			m_CatNameTx = m_OldCatNameTx
			m_Sub_Category_ID = m_OldSub_Category_ID
			m_Sub_Category_Name_TX = m_OldSub_Category_Name_TX
			m_UPC_TX = m_OldUPC_TX
			m_ItemNameTx = m_OldItemNameTx
			m_Size_TX = m_OldSize_TX
			m_Unit_Name_TX = m_OldUnit_Name_TX
			m_Mfg_ID = m_OldMfg_ID
			m_Mfg_Name_TX = m_OldMfg_Name_TX
			m_Amnt_NR = m_OldAmnt_NR
			m_Start_Time_DT = m_OldStart_Time_DT
			m_End_Time_DT = m_OldEnd_Time_DT
			m_Ref_Price_CD = m_OldRef_Price_CD
			m_PrevPrice = m_OldPrevPrice
			m_RegPrice = m_OldRegPrice

		End If

		' This check does not depend on m_Editing: cancelling a new row removes it from the
		' collection even if no edit was open. Without a parent list the row is left as is.
		If m_NewObject And m_ParentList IsNot Nothing Then
			m_ParentList.Remove(Me)
		End If

		' Closes the edit, so the next BeginEdit takes a fresh snapshot.
		m_Editing = False

	End Sub

#End Region

#Region " Properties "

	''' <summary>
	''' Plain property: unlike the column properties it raises no change notification and does not
	''' compare values.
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
	''' The nullable setters share one pattern: store and notify only when the null state changes or
	''' both values are present and unequal. Setting Nothing over Nothing, or 5 over 5, does
	''' nothing.
	''' </summary>
	Public Property Dept_ID() As Nullable(Of Decimal)
		Get
				Return m_Dept_ID
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			' The first two branches use the non-short-circuit And; both sides are plain HasValue
			' reads, so evaluating both has no effect beyond the result.
			If Value.HasValue And Not m_Dept_ID.HasValue Then
				m_Dept_ID = Value
				NotifyPropertyChanged("Dept_ID")
			ElseIf Not Value.HasValue And m_Dept_ID.HasValue Then
					m_Dept_ID = Value
					NotifyPropertyChanged("Dept_ID")
			ElseIf Value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not Value.Equals(m_Dept_ID) Then
					m_Dept_ID = Value
					NotifyPropertyChanged("Dept_ID")
			End If
		End Set
	End Property

	''' <summary>
	''' The string setters treat Nothing and the empty string as the same value: assigning "" over
	''' Nothing, or Nothing over "", matches no branch, so the field keeps its old form and nothing
	''' is raised.
	''' </summary>
	Public Property DeptnameTx() As String
		Get
			Return m_DeptnameTx
		End Get
		Set(ByVal Value As String)
			' Example: with m_DeptnameTx = Nothing and Value = "Dairy", the first branch stores it
			' and notifies.
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_DeptnameTx)) Then
				m_DeptnameTx = Value
				NotifyPropertyChanged("DeptnameTx")
			ElseIf (Not String.IsNullOrEmpty(m_DeptnameTx) And String.IsNullOrEmpty(Value)) Then
					m_DeptnameTx = Value
					NotifyPropertyChanged("DeptnameTx")
			ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_DeptnameTx) AndAlso Not Value.Equals(m_DeptnameTx)) Then
					m_DeptnameTx = Value
					NotifyPropertyChanged("DeptnameTx")
			End If
		End Set
	End Property

	Public Property Category_ID() As Nullable(Of Decimal)
		Get
				Return m_Category_ID
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And Not m_Category_ID.HasValue Then
				m_Category_ID = Value
				NotifyPropertyChanged("Category_ID")
			ElseIf Not Value.HasValue And m_Category_ID.HasValue Then
					m_Category_ID = Value
					NotifyPropertyChanged("Category_ID")
			ElseIf Value.HasValue AndAlso m_Category_ID.HasValue AndAlso Not Value.Equals(m_Category_ID) Then
					m_Category_ID = Value
					NotifyPropertyChanged("Category_ID")
			End If
		End Set
	End Property

	Public Property CatNameTx() As String
		Get
			Return m_CatNameTx
		End Get
		Set(ByVal Value As String)
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_CatNameTx)) Then
				m_CatNameTx = Value
				NotifyPropertyChanged("CatNameTx")
			ElseIf (Not String.IsNullOrEmpty(m_CatNameTx) And String.IsNullOrEmpty(Value)) Then
					m_CatNameTx = Value
					NotifyPropertyChanged("CatNameTx")
			ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_CatNameTx) AndAlso Not Value.Equals(m_CatNameTx)) Then
					m_CatNameTx = Value
					NotifyPropertyChanged("CatNameTx")
			End If
		End Set
	End Property

	Public Property Sub_Category_ID() As Nullable(Of Decimal)
		Get
				Return m_Sub_Category_ID
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And Not m_Sub_Category_ID.HasValue Then
				m_Sub_Category_ID = Value
				NotifyPropertyChanged("Sub_Category_ID")
			ElseIf Not Value.HasValue And m_Sub_Category_ID.HasValue Then
					m_Sub_Category_ID = Value
					NotifyPropertyChanged("Sub_Category_ID")
			ElseIf Value.HasValue AndAlso m_Sub_Category_ID.HasValue AndAlso Not Value.Equals(m_Sub_Category_ID) Then
					m_Sub_Category_ID = Value
					NotifyPropertyChanged("Sub_Category_ID")
			End If
		End Set
	End Property

	Public Property Sub_Category_Name_TX() As String
		Get
			Return m_Sub_Category_Name_TX
		End Get
		Set(ByVal Value As String)
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Sub_Category_Name_TX)) Then
				m_Sub_Category_Name_TX = Value
				NotifyPropertyChanged("Sub_Category_Name_TX")
			ElseIf (Not String.IsNullOrEmpty(m_Sub_Category_Name_TX) And String.IsNullOrEmpty(Value)) Then
					m_Sub_Category_Name_TX = Value
					NotifyPropertyChanged("Sub_Category_Name_TX")
			ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Sub_Category_Name_TX) AndAlso Not Value.Equals(m_Sub_Category_Name_TX)) Then
					m_Sub_Category_Name_TX = Value
					NotifyPropertyChanged("Sub_Category_Name_TX")
			End If
		End Set
	End Property

	Public Property UPC_TX() As String
		Get
			Return m_UPC_TX
		End Get
		Set(ByVal Value As String)
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UPC_TX)) Then
				m_UPC_TX = Value
				NotifyPropertyChanged("UPC_TX")
			ElseIf (Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(Value)) Then
					m_UPC_TX = Value
					NotifyPropertyChanged("UPC_TX")
			ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not Value.Equals(m_UPC_TX)) Then
					m_UPC_TX = Value
					NotifyPropertyChanged("UPC_TX")
			End If
		End Set
	End Property

	Public Property ItemNameTx() As String
		Get
			Return m_ItemNameTx
		End Get
		Set(ByVal Value As String)
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ItemNameTx)) Then
				m_ItemNameTx = Value
				NotifyPropertyChanged("ItemNameTx")
			ElseIf (Not String.IsNullOrEmpty(m_ItemNameTx) And String.IsNullOrEmpty(Value)) Then
					m_ItemNameTx = Value
					NotifyPropertyChanged("ItemNameTx")
			ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ItemNameTx) AndAlso Not Value.Equals(m_ItemNameTx)) Then
					m_ItemNameTx = Value
					NotifyPropertyChanged("ItemNameTx")
			End If
		End Set
	End Property

	Public Property Size_TX() As String
		Get
			Return m_Size_TX
		End Get
		Set(ByVal Value As String)
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Size_TX)) Then
				m_Size_TX = Value
				NotifyPropertyChanged("Size_TX")
			ElseIf (Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(Value)) Then
					m_Size_TX = Value
					NotifyPropertyChanged("Size_TX")
			ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Not Value.Equals(m_Size_TX)) Then
					m_Size_TX = Value
					NotifyPropertyChanged("Size_TX")
			End If
		End Set
	End Property

	Public Property Unit_Name_TX() As String
		Get
			Return m_Unit_Name_TX
		End Get
		Set(ByVal Value As String)
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Unit_Name_TX)) Then
				m_Unit_Name_TX = Value
				NotifyPropertyChanged("Unit_Name_TX")
			ElseIf (Not String.IsNullOrEmpty(m_Unit_Name_TX) And String.IsNullOrEmpty(Value)) Then
					m_Unit_Name_TX = Value
					NotifyPropertyChanged("Unit_Name_TX")
			ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Unit_Name_TX) AndAlso Not Value.Equals(m_Unit_Name_TX)) Then
					m_Unit_Name_TX = Value
					NotifyPropertyChanged("Unit_Name_TX")
			End If
		End Set
	End Property

	Public Property Mfg_ID() As Nullable(Of Decimal)
		Get
				Return m_Mfg_ID
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And Not m_Mfg_ID.HasValue Then
				m_Mfg_ID = Value
				NotifyPropertyChanged("Mfg_ID")
			ElseIf Not Value.HasValue And m_Mfg_ID.HasValue Then
					m_Mfg_ID = Value
					NotifyPropertyChanged("Mfg_ID")
			ElseIf Value.HasValue AndAlso m_Mfg_ID.HasValue AndAlso Not Value.Equals(m_Mfg_ID) Then
					m_Mfg_ID = Value
					NotifyPropertyChanged("Mfg_ID")
			End If
		End Set
	End Property

	Public Property Mfg_Name_TX() As String
		Get
			Return m_Mfg_Name_TX
		End Get
		Set(ByVal Value As String)
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mfg_Name_TX)) Then
				m_Mfg_Name_TX = Value
				NotifyPropertyChanged("Mfg_Name_TX")
			ElseIf (Not String.IsNullOrEmpty(m_Mfg_Name_TX) And String.IsNullOrEmpty(Value)) Then
					m_Mfg_Name_TX = Value
					NotifyPropertyChanged("Mfg_Name_TX")
			ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mfg_Name_TX) AndAlso Not Value.Equals(m_Mfg_Name_TX)) Then
					m_Mfg_Name_TX = Value
					NotifyPropertyChanged("Mfg_Name_TX")
			End If
		End Set
	End Property

	Public Property Amnt_NR() As Nullable(Of Decimal)
		Get
				Return m_Amnt_NR
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And Not m_Amnt_NR.HasValue Then
				m_Amnt_NR = Value
				NotifyPropertyChanged("Amnt_NR")
			ElseIf Not Value.HasValue And m_Amnt_NR.HasValue Then
					m_Amnt_NR = Value
					NotifyPropertyChanged("Amnt_NR")
			ElseIf Value.HasValue AndAlso m_Amnt_NR.HasValue AndAlso Not Value.Equals(m_Amnt_NR) Then
					m_Amnt_NR = Value
					NotifyPropertyChanged("Amnt_NR")
			End If
		End Set
	End Property

	''' <summary>
	''' Date values are compared with DateTime.Equals, which compares ticks and ignores
	''' DateTimeKind, so the same instant marked Local and then Utc counts as unchanged.
	''' </summary>
	Public Property Start_Time_DT() As Nullable(Of Date)
		Get
				Return m_Start_Time_DT
		End Get
		Set(ByVal Value As Nullable(Of Date))
			If Value.HasValue And Not m_Start_Time_DT.HasValue Then
				m_Start_Time_DT = Value
				NotifyPropertyChanged("Start_Time_DT")
			ElseIf Not Value.HasValue And m_Start_Time_DT.HasValue Then
					m_Start_Time_DT = Value
					NotifyPropertyChanged("Start_Time_DT")
			ElseIf Value.HasValue AndAlso m_Start_Time_DT.HasValue AndAlso Not Value.Equals(m_Start_Time_DT) Then
					m_Start_Time_DT = Value
					NotifyPropertyChanged("Start_Time_DT")
			End If
		End Set
	End Property

	''' <summary>
	''' Same rules as Start_Time_DT; nothing here keeps End_Time_DT after Start_Time_DT.
	''' </summary>
	Public Property End_Time_DT() As Nullable(Of Date)
		Get
				Return m_End_Time_DT
		End Get
		Set(ByVal Value As Nullable(Of Date))
			If Value.HasValue And Not m_End_Time_DT.HasValue Then
				m_End_Time_DT = Value
				NotifyPropertyChanged("End_Time_DT")
			ElseIf Not Value.HasValue And m_End_Time_DT.HasValue Then
					m_End_Time_DT = Value
					NotifyPropertyChanged("End_Time_DT")
			ElseIf Value.HasValue AndAlso m_End_Time_DT.HasValue AndAlso Not Value.Equals(m_End_Time_DT) Then
					m_End_Time_DT = Value
					NotifyPropertyChanged("End_Time_DT")
			End If
		End Set
	End Property

	''' <summary>
	''' Same empty-versus-Nothing rule as the other string columns applies to this code.
	''' </summary>
	Public Property Ref_Price_CD() As String
		Get
			Return m_Ref_Price_CD
		End Get
		Set(ByVal Value As String)
			If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Price_CD)) Then
				m_Ref_Price_CD = Value
				NotifyPropertyChanged("Ref_Price_CD")
			ElseIf (Not String.IsNullOrEmpty(m_Ref_Price_CD) And String.IsNullOrEmpty(Value)) Then
					m_Ref_Price_CD = Value
					NotifyPropertyChanged("Ref_Price_CD")
			ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Price_CD) AndAlso Not Value.Equals(m_Ref_Price_CD)) Then
					m_Ref_Price_CD = Value
					NotifyPropertyChanged("Ref_Price_CD")
			End If
		End Set
	End Property

	Public Property PrevPrice() As Nullable(Of Decimal)
		Get
				Return m_PrevPrice
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And Not m_PrevPrice.HasValue Then
				m_PrevPrice = Value
				NotifyPropertyChanged("PrevPrice")
			ElseIf Not Value.HasValue And m_PrevPrice.HasValue Then
					m_PrevPrice = Value
					NotifyPropertyChanged("PrevPrice")
			ElseIf Value.HasValue AndAlso m_PrevPrice.HasValue AndAlso Not Value.Equals(m_PrevPrice) Then
					m_PrevPrice = Value
					NotifyPropertyChanged("PrevPrice")
			End If
		End Set
	End Property

	''' <summary>
	''' Last column with the shared nullable pattern; an equal value with a different decimal scale
	''' leaves the old one stored.
	''' </summary>
	Public Property RegPrice() As Nullable(Of Decimal)
		Get
				Return m_RegPrice
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And Not m_RegPrice.HasValue Then
				m_RegPrice = Value
				NotifyPropertyChanged("RegPrice")
			ElseIf Not Value.HasValue And m_RegPrice.HasValue Then
					m_RegPrice = Value
					NotifyPropertyChanged("RegPrice")
			ElseIf Value.HasValue AndAlso m_RegPrice.HasValue AndAlso Not Value.Equals(m_RegPrice) Then
					m_RegPrice = Value
					NotifyPropertyChanged("RegPrice")
			End If
		End Set
	End Property


	''' <summary>
	''' The Original* properties are read-only views of the baseline from the last AcceptChanges;
	''' before any AcceptChanges they return Nothing.
	''' </summary>
	Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
		Get
				Return m_OrgDept_ID
		End Get
	End Property
	Public ReadOnly Property OriginalDeptnameTx() As String
		Get
			Return m_OrgDeptnameTx
		End Get
	End Property
	Public ReadOnly Property OriginalCategory_ID() As Nullable(Of Decimal)
		Get
				Return m_OrgCategory_ID
		End Get
	End Property
	Public ReadOnly Property OriginalCatNameTx() As String
		Get
			Return m_OrgCatNameTx
		End Get
	End Property
	Public ReadOnly Property OriginalSub_Category_ID() As Nullable(Of Decimal)
		Get
				Return m_OrgSub_Category_ID
		End Get
	End Property
	Public ReadOnly Property OriginalSub_Category_Name_TX() As String
		Get
			Return m_OrgSub_Category_Name_TX
		End Get
	End Property
	Public ReadOnly Property OriginalUPC_TX() As String
		Get
			Return m_OrgUPC_TX
		End Get
	End Property
	Public ReadOnly Property OriginalItemNameTx() As String
		Get
			Return m_OrgItemNameTx
		End Get
	End Property
	Public ReadOnly Property OriginalSize_TX() As String
		Get
			Return m_OrgSize_TX
		End Get
	End Property
	Public ReadOnly Property OriginalUnit_Name_TX() As String
		Get
			Return m_OrgUnit_Name_TX
		End Get
	End Property
	Public ReadOnly Property OriginalMfg_ID() As Nullable(Of Decimal)
		Get
				Return m_OrgMfg_ID
		End Get
	End Property
	Public ReadOnly Property OriginalMfg_Name_TX() As String
		Get
			Return m_OrgMfg_Name_TX
		End Get
	End Property
	Public ReadOnly Property OriginalAmnt_NR() As Nullable(Of Decimal)
		Get
				Return m_OrgAmnt_NR
		End Get
	End Property
	Public ReadOnly Property OriginalStart_Time_DT() As Nullable(Of Date)
		Get
				Return m_OrgStart_Time_DT
		End Get
	End Property
	Public ReadOnly Property OriginalEnd_Time_DT() As Nullable(Of Date)
		Get
				Return m_OrgEnd_Time_DT
		End Get
	End Property
	Public ReadOnly Property OriginalRef_Price_CD() As String
		Get
			Return m_OrgRef_Price_CD
		End Get
	End Property
	Public ReadOnly Property OriginalPrevPrice() As Nullable(Of Decimal)
		Get
				Return m_OrgPrevPrice
		End Get
	End Property
	Public ReadOnly Property OriginalRegPrice() As Nullable(Of Decimal)
		Get
				Return m_OrgRegPrice
		End Get
	End Property
	''' <summary>
	''' Returns Nothing, so this row exposes no key value through the base class's PkId.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			Return Nothing
		End Get
	End Property

#End Region

#Region " Public Methods "
	''' <summary>
	''' Loads and then accepts, so the loaded values become the baseline.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoV_PricesStartingEndingReport)
		LoadDataFromDto(dto, True)
	End Sub

	''' <summary>
	''' dto must not be Nothing, since its members are read directly. Pass Accept False to load
	''' values while keeping the previous baseline, so the Original* properties show what the load
	''' changed.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoV_PricesStartingEndingReport, ByVal Accept As Boolean)
		' Loading is bracketed by StartDataLoad and EndDataLoad, with every column assignment
		' between them.
		Me.StartDataLoad()
		m_Dto = dto

		' The identity and delete flag are copied before the columns, so they are already in place
		' when the column setters run.
		DtoGUID = dto.DtoGUID

		Me.IsDeleted = dto.IsDeleted

		' Columns go through the property setters, so unchanged values raise nothing. Because of
		' the string rule, a dto value of "" over a current Nothing leaves Nothing stored, and
		' GetDto will return Nothing for that column.
		Dept_ID = dto.Dept_ID
		DeptnameTx = dto.DeptnameTx
		Category_ID = dto.Category_ID
		CatNameTx = dto.CatNameTx
		Sub_Category_ID = dto.Sub_Category_ID
		Sub_Category_Name_TX = dto.Sub_Category_Name_TX
		UPC_TX = dto.UPC_TX
		ItemNameTx = dto.ItemNameTx
		Size_TX = dto.Size_TX
		Unit_Name_TX = dto.Unit_Name_TX
		Mfg_ID = dto.Mfg_ID
		Mfg_Name_TX = dto.Mfg_Name_TX
		Amnt_NR = dto.Amnt_NR
		Start_Time_DT = dto.Start_Time_DT
		End_Time_DT = dto.End_Time_DT
		Ref_Price_CD = dto.Ref_Price_CD
		PrevPrice = dto.PrevPrice
		RegPrice = dto.RegPrice

		Me.EndDataLoad()
		' Accepting happens after EndDataLoad, so the baseline is taken from the fully loaded
		' values.
		If Accept Then
			Me.AcceptChanges()
		End If
		' Child dtos are loaded last, after the row's own values and baseline are settled.
		LoadDataInChildDtos()

	End Sub

	''' <summary>
	''' Builds a new dto from the current values and stores it in m_Dto; earlier dtos returned by
	''' this method are not updated afterwards.
	''' </summary>
	Public Function GetDto() As dtoV_PricesStartingEndingReport

		m_Dto = New dtoV_PricesStartingEndingReport

		m_Dto.DtoGUID = Me.DtoGUID

		m_Dto.IsDeleted = Me.IsDeleted
		' IsInserted takes precedence: an inserted row only gets IsInserted set, never HasChanges.
		' If neither holds, both flags keep the dto's defaults.
		If Me.IsInserted Then
			m_Dto.IsInserted = True
		ElseIf Me.HasChanges Then
			m_Dto.HasChanges = True
		End If

		' Current values are copied, not the Original* baseline, so accepted values do not reach
		' the dto.
		m_Dto.Dept_ID = Me.Dept_ID
		m_Dto.DeptnameTx = Me.DeptnameTx
		m_Dto.Category_ID = Me.Category_ID
		m_Dto.CatNameTx = Me.CatNameTx
		m_Dto.Sub_Category_ID = Me.Sub_Category_ID
		m_Dto.Sub_Category_Name_TX = Me.Sub_Category_Name_TX
		m_Dto.UPC_TX = Me.UPC_TX
		m_Dto.ItemNameTx = Me.ItemNameTx
		m_Dto.Size_TX = Me.Size_TX
		m_Dto.Unit_Name_TX = Me.Unit_Name_TX
		m_Dto.Mfg_ID = Me.Mfg_ID
		m_Dto.Mfg_Name_TX = Me.Mfg_Name_TX
		m_Dto.Amnt_NR = Me.Amnt_NR
		m_Dto.Start_Time_DT = Me.Start_Time_DT
		m_Dto.End_Time_DT = Me.End_Time_DT
		m_Dto.Ref_Price_CD = Me.Ref_Price_CD
		m_Dto.PrevPrice = Me.PrevPrice
		m_Dto.RegPrice = Me.RegPrice

		' Child dtos are gathered after the row's own values are copied and before the dto is
		' returned.
		GetChildDtos()

		Return m_Dto

	End Function

	''' <summary>
	''' Creates a detached copy of the column values for use as a separate row.
	''' </summary>
	Public Function GetClone() As V_PricesStartingEndingReport

		Dim obj As New V_PricesStartingEndingReport
		' A new GUID is assigned so the copy has its own identity apart from this row.
		obj.DtoGUID = Guid.NewGuid

		' Values go through the new object's setters after its LoadNew. IsDeleted, ParentList and
		' the Original* baseline are not copied, so the clone's Original* values stay Nothing
		' until it is accepted.
		obj.Dept_ID = Me.Dept_ID
		obj.DeptnameTx = Me.DeptnameTx
		obj.Category_ID = Me.Category_ID
		obj.CatNameTx = Me.CatNameTx
		obj.Sub_Category_ID = Me.Sub_Category_ID
		obj.Sub_Category_Name_TX = Me.Sub_Category_Name_TX
		obj.UPC_TX = Me.UPC_TX
		obj.ItemNameTx = Me.ItemNameTx
		obj.Size_TX = Me.Size_TX
		obj.Unit_Name_TX = Me.Unit_Name_TX
		obj.Mfg_ID = Me.Mfg_ID
		obj.Mfg_Name_TX = Me.Mfg_Name_TX
		obj.Amnt_NR = Me.Amnt_NR
		obj.Start_Time_DT = Me.Start_Time_DT
		obj.End_Time_DT = Me.End_Time_DT
		obj.Ref_Price_CD = Me.Ref_Price_CD
		obj.PrevPrice = Me.PrevPrice
		obj.RegPrice = Me.RegPrice

		Return obj
	End Function

#End Region

#Region " Private Methods "


#End Region

End Class
