' Holds one row of a sales tax total report: taxable amount, tax, rate, name, sale date and store
' id. Each value is kept in three copies: the current value, an "Old" snapshot for undo, and an
' "Org" copy as of the last accept. LoadDataFromDto fills the row through the property setters and
' by default then accepts. GetDto goes the other way, building a fresh DTO that carries the
' inserted and changed flags. BeginEdit and CancelEdit give one level of undo against the Old
' copies, and the setters raise change notifications only when a value really changes.
Imports PosCommon

Public Class V_SalesTaxTotalReport
Inherits GalriVik.BaseBizDataObject
	Dim m_DtoGUID As Guid
	Dim m_Dto As dtoV_SalesTaxTotalReport
	Dim m_Amnt_Taxable_NR As Nullable(Of Decimal)
	Dim m_Tax_NR As Nullable(Of Decimal)
	Dim m_Tax_Rate_NR As Nullable(Of Decimal)
	Dim m_name_tx As String
	Dim m_Sale_DT As Nullable(Of Date)
	Dim m_Store_ID As Nullable(Of Decimal)
	''' <summary>
	''' Old fields are the snapshot taken by the first BeginEdit and put back by CancelEdit.
	''' </summary>
	Dim m_OldAmnt_Taxable_NR As Nullable(Of Decimal)
	Dim m_OldTax_NR As Nullable(Of Decimal)
	Dim m_OldTax_Rate_NR As Nullable(Of Decimal)
	Dim m_Oldname_tx As String
	Dim m_OldSale_DT As Nullable(Of Date)
	Dim m_OldStore_ID As Nullable(Of Decimal)
	''' <summary>
	''' Org fields hold the values as of the last AcceptChanges and are exposed through the
	''' Original* properties.
	''' </summary>
	Dim m_OrgAmnt_Taxable_NR As Nullable(Of Decimal)
	Dim m_OrgTax_NR As Nullable(Of Decimal)
	Dim m_OrgTax_Rate_NR As Nullable(Of Decimal)
	Dim m_Orgname_tx As String
	Dim m_OrgSale_DT As Nullable(Of Date)
	Dim m_OrgStore_ID As Nullable(Of Decimal)
	''' <summary>
	''' Friend so the owning collection can set it directly. CancelEdit uses it to drop a new row
	''' from that list.
	''' </summary>
	Friend m_ParentList As V_SalesTaxTotalReportCollection
	Public Sub New()
		MyBase.New()
		LoadNew()
	End Sub
	
	''' <summary>
	''' Assigns the fields directly, bypassing the setters, so no notifications are raised. LoadNew
	''' is not called here, and the Org copies stay Nothing until AcceptChanges runs.
	''' </summary>
	Public Sub New(ByVal nAmnt_Taxable_NR As Nullable(Of Decimal), ByVal nTax_NR As Nullable(Of Decimal), ByVal nTax_Rate_NR As Nullable(Of Decimal), ByVal nname_tx As String, ByVal nSale_DT As Nullable(Of Date), ByVal nStore_ID As Nullable(Of Decimal))
		m_Amnt_Taxable_NR = nAmnt_Taxable_NR
		m_Tax_NR = nTax_NR
		m_Tax_Rate_NR = nTax_Rate_NR
		m_name_tx = nname_tx
		m_Sale_DT = nSale_DT
		m_Store_ID = nStore_ID
	End Sub
	
	Public Property ParentList As V_SalesTaxTotalReportCollection
		Get
			Return m_ParentList
		End Get
		Set(value As V_SalesTaxTotalReportCollection)
			m_ParentList = value
		End Set
	End Property
	
	Public Overrides Sub AcceptChanges()
		' After this, the Original* properties report the current values until the next accept.
		m_OrgAmnt_Taxable_NR = m_Amnt_Taxable_NR
		m_OrgTax_NR = m_Tax_NR
		m_OrgTax_Rate_NR = m_Tax_Rate_NR
		m_Orgname_tx = m_name_tx
		m_OrgSale_DT = m_Sale_DT
		m_OrgStore_ID = m_Store_ID
		MyBase.AcceptChanges()
	End Sub
	
	Public Overrides Sub BeginEdit()
		' Repeated BeginEdit calls while already editing keep the first snapshot, so CancelEdit
		' restores the state from before the whole edit.
		If (Not (m_Editing)) Then
			m_OldAmnt_Taxable_NR = m_Amnt_Taxable_NR
			m_OldTax_NR = m_Tax_NR
			m_OldTax_Rate_NR = m_Tax_Rate_NR
			m_Oldname_tx = m_name_tx
			m_OldSale_DT = m_Sale_DT
			m_OldStore_ID = m_Store_ID
		End If
		m_Editing = True
	End Sub
	
	Public Overrides Sub CancelEdit()
		If m_Editing Then
			m_Amnt_Taxable_NR = m_OldAmnt_Taxable_NR
			m_Tax_NR = m_OldTax_NR
			m_Tax_Rate_NR = m_OldTax_Rate_NR
			m_name_tx = m_Oldname_tx
			m_Sale_DT = m_OldSale_DT
			m_Store_ID = m_OldStore_ID
		End If
		' Runs whether or not an edit was open. A new row, such as one added by a grid and then
		' cancelled, is removed from its parent list.
		If m_NewObject And Not m_ParentList Is Nothing Then
			m_ParentList.Remove(Me)
		End If
		m_Editing = False
	End Sub
	
	Public Property DtoGUID As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(value As Guid)
			m_DtoGUID = value
		End Set
	End Property
	
	Public Property Amnt_Taxable_NR As Nullable(Of Decimal)
		Get
			' Returns Nothing when empty; otherwise a nullable with the same value.
			If (m_Amnt_Taxable_NR.HasValue = false) Then
				Return Nothing
			Else
				Return New Nullable(Of Decimal)(m_Amnt_Taxable_NR.Value)
			End If
		End Get
		Set(value As Nullable(Of Decimal))
			' Three branches cover gaining a value, losing one and changing one. When both sides
			' are empty or equal, nothing is stored and nothing is notified. Decimal equality
			' ignores scale: setting 10.00 over 10.0 is a no-op, so 10.0 is kept.
			If ((value.HasValue = true) _
						AndAlso (m_Amnt_Taxable_NR.HasValue = false)) Then
				m_Amnt_Taxable_NR = value
				NotifyPropertyChanged("Amnt_Taxable_NR")
			ElseIf ((m_Amnt_Taxable_NR.HasValue = true) _
						AndAlso (value.HasValue = false)) Then
				m_Amnt_Taxable_NR = value
				NotifyPropertyChanged("Amnt_Taxable_NR")
			ElseIf ((value.HasValue = true) _
						AndAlso ((m_Amnt_Taxable_NR.HasValue = true) _
						AndAlso (value.Equals(m_Amnt_Taxable_NR) = false))) Then
				m_Amnt_Taxable_NR = value
				NotifyPropertyChanged("Amnt_Taxable_NR")
			End If
		End Set
	End Property
	
	Public Property Tax_NR As Nullable(Of Decimal)
		Get
			If (m_Tax_NR.HasValue = false) Then
				Return Nothing
			Else
				Return New Nullable(Of Decimal)(m_Tax_NR.Value)
			End If
		End Get
		Set(value As Nullable(Of Decimal))
			' Same change-only rule as Amnt_Taxable_NR.
			If ((value.HasValue = true) _
						AndAlso (m_Tax_NR.HasValue = false)) Then
				m_Tax_NR = value
				NotifyPropertyChanged("Tax_NR")
			ElseIf ((m_Tax_NR.HasValue = true) _
						AndAlso (value.HasValue = false)) Then
				m_Tax_NR = value
				NotifyPropertyChanged("Tax_NR")
			ElseIf ((value.HasValue = true) _
						AndAlso ((m_Tax_NR.HasValue = true) _
						AndAlso (value.Equals(m_Tax_NR) = false))) Then
				m_Tax_NR = value
				NotifyPropertyChanged("Tax_NR")
			End If
		End Set
	End Property
	
	Public Property Tax_Rate_NR As Nullable(Of Decimal)
		Get
			If (m_Tax_Rate_NR.HasValue = false) Then
				Return Nothing
			Else
				Return New Nullable(Of Decimal)(m_Tax_Rate_NR.Value)
			End If
		End Get
		Set(value As Nullable(Of Decimal))
			' Same change-only rule as Amnt_Taxable_NR.
			If ((value.HasValue = true) _
						AndAlso (m_Tax_Rate_NR.HasValue = false)) Then
				m_Tax_Rate_NR = value
				NotifyPropertyChanged("Tax_Rate_NR")
			ElseIf ((m_Tax_Rate_NR.HasValue = true) _
						AndAlso (value.HasValue = false)) Then
				m_Tax_Rate_NR = value
				NotifyPropertyChanged("Tax_Rate_NR")
			ElseIf ((value.HasValue = true) _
						AndAlso ((m_Tax_Rate_NR.HasValue = true) _
						AndAlso (value.Equals(m_Tax_Rate_NR) = false))) Then
				m_Tax_Rate_NR = value
				NotifyPropertyChanged("Tax_Rate_NR")
			End If
		End Set
	End Property
	
	Public Property name_tx As String
		Get
			Return m_name_tx
		End Get
		Set(value As String)
			' Nothing and "" count as the same empty value, so going from Nothing to "" neither
			' assigns nor notifies. The comparison is case-sensitive: "abc" to "ABC" counts as a
			' change.
			If ((Not (String.IsNullOrEmpty(value)) _
						AndAlso String.IsNullOrEmpty(m_name_tx))) Then
				m_name_tx = value
				NotifyPropertyChanged("name_tx")
			ElseIf ((Not (String.IsNullOrEmpty(m_name_tx)) _
						AndAlso String.IsNullOrEmpty(value))) Then
				m_name_tx = value
				NotifyPropertyChanged("name_tx")
			ElseIf ((Not (String.IsNullOrEmpty(value)) _
						AndAlso (Not (String.IsNullOrEmpty(m_name_tx)) _
						AndAlso (Not (value.Equals(m_name_tx)))))) Then
				m_name_tx = value
				NotifyPropertyChanged("name_tx")
			End If
		End Set
	End Property
	
	Public Property Sale_DT As Nullable(Of Date)
		Get
			If (m_Sale_DT.HasValue = false) Then
				Return Nothing
			Else
				Return New Nullable(Of Date)(m_Sale_DT.Value)
			End If
		End Get
		Set(value As Nullable(Of Date))
			' Same change-only rule, comparing the two dates for equality.
			If ((value.HasValue = true) _
						AndAlso (m_Sale_DT.HasValue = false)) Then
				m_Sale_DT = value
				NotifyPropertyChanged("Sale_DT")
			ElseIf ((m_Sale_DT.HasValue = true) _
						AndAlso (value.HasValue = false)) Then
				m_Sale_DT = value
				NotifyPropertyChanged("Sale_DT")
			ElseIf ((value.HasValue = true) _
						AndAlso ((m_Sale_DT.HasValue = true) _
						AndAlso (value.Equals(m_Sale_DT) = false))) Then
				m_Sale_DT = value
				NotifyPropertyChanged("Sale_DT")
			End If
		End Set
	End Property
	
	Public Property Store_ID As Nullable(Of Decimal)
		Get
			If (m_Store_ID.HasValue = false) Then
				Return Nothing
			Else
				Return New Nullable(Of Decimal)(m_Store_ID.Value)
			End If
		End Get
		Set(value As Nullable(Of Decimal))
			' Same change-only rule as Amnt_Taxable_NR.
			If ((value.HasValue = true) _
						AndAlso (m_Store_ID.HasValue = false)) Then
				m_Store_ID = value
				NotifyPropertyChanged("Store_ID")
			ElseIf ((m_Store_ID.HasValue = true) _
						AndAlso (value.HasValue = false)) Then
				m_Store_ID = value
				NotifyPropertyChanged("Store_ID")
			ElseIf ((value.HasValue = true) _
						AndAlso ((m_Store_ID.HasValue = true) _
						AndAlso (value.Equals(m_Store_ID) = false))) Then
				m_Store_ID = value
				NotifyPropertyChanged("Store_ID")
			End If
		End Set
	End Property
	
	''' <summary>
	''' The Original* properties return Nothing until the first AcceptChanges.
	''' </summary>
	Public ReadOnly Property OriginalAmnt_Taxable_NR As Nullable(Of Decimal)
		Get
			Return m_OrgAmnt_Taxable_NR
		End Get
	End Property
	
	Public ReadOnly Property OriginalTax_NR As Nullable(Of Decimal)
		Get
			Return m_OrgTax_NR
		End Get
	End Property
	
	Public ReadOnly Property OriginalTax_Rate_NR As Nullable(Of Decimal)
		Get
			Return m_OrgTax_Rate_NR
		End Get
	End Property
	
	Public ReadOnly Property Originalname_tx As String
		Get
			Return m_Orgname_tx
		End Get
	End Property
	
	Public ReadOnly Property OriginalSale_DT As Nullable(Of Date)
		Get
			Return m_OrgSale_DT
		End Get
	End Property
	
	Public ReadOnly Property OriginalStore_ID As Nullable(Of Decimal)
		Get
			Return m_OrgStore_ID
		End Get
	End Property
	
	Public Overrides ReadOnly Property PkId As Object
		Get
			' The row holds no key value of its own; DtoGUID is the only identifier it carries.
			Return Nothing
		End Get
	End Property
	
	Public Sub LoadDataFromDto(ByVal dto As dtoV_SalesTaxTotalReport)
		' The plain overload treats loaded data as accepted.
		LoadDataFromDto(dto, true)
	End Sub
	
	Public Sub LoadDataFromDto(ByVal dto As dtoV_SalesTaxTotalReport, ByVal Accept As Boolean)
		StartDataLoad
		m_Dto = dto
		Me.DtoGUID = dto.DtoGUID
		Me.IsDeleted = dto.IsDeleted
		' Values go through the setters, so only values that differ from the current ones are
		' stored and notified.
		Me.Amnt_Taxable_NR = dto.Amnt_Taxable_NR
		Me.Tax_NR = dto.Tax_NR
		Me.Tax_Rate_NR = dto.Tax_Rate_NR
		Me.name_tx = dto.name_tx
		Me.Sale_DT = dto.Sale_DT
		Me.Store_ID = dto.Store_ID
		EndDataLoad
		' With Accept false, the Org copies keep their earlier values, and the loaded data shows
		' as changed against Original*.
		If Accept Then
			AcceptChanges
		End If
		LoadDataInChildDtos
	End Sub
	
	Public Function GetDto() As dtoV_SalesTaxTotalReport
		' A new DTO is built on every call and replaces the one kept in m_Dto.
		m_Dto = New dtoV_SalesTaxTotalReport
		m_Dto.DtoGUID = Me.DtoGUID
		m_Dto.IsDeleted = Me.IsDeleted
		' IsInserted wins: an inserted row never gets HasChanges set here, even after edits.
		If Me.IsInserted Then
			m_Dto.IsInserted = True
		ElseIf Me.HasChanges Then
			m_Dto.HasChanges = True
		End If
		m_Dto.Amnt_Taxable_NR = Me.Amnt_Taxable_NR
		m_Dto.Tax_NR = Me.Tax_NR
		m_Dto.Tax_Rate_NR = Me.Tax_Rate_NR
		m_Dto.name_tx = Me.name_tx
		m_Dto.Sale_DT = Me.Sale_DT
		m_Dto.Store_ID = Me.Store_ID
		MyBase.GetChildDtos()
		Return m_Dto
	End Function

	Public Function GetClone() As V_SalesTaxTotalReport
		' Built through the parameterless constructor. The clone gets a fresh DtoGUID but copies
		' only the six values. Deletion state, Org copies and ParentList are not carried over, and
		' each copied value raises a notification on the new object.
		Dim newV_SalesTaxTotalReport As New V_SalesTaxTotalReport
		newV_SalesTaxTotalReport.DtoGUID = Guid.NewGuid
		newV_SalesTaxTotalReport.Amnt_Taxable_NR = Me.Amnt_Taxable_NR
		newV_SalesTaxTotalReport.Tax_NR = Me.Tax_NR
		newV_SalesTaxTotalReport.Tax_Rate_NR = Me.Tax_Rate_NR
		newV_SalesTaxTotalReport.name_tx = Me.name_tx
		newV_SalesTaxTotalReport.Sale_DT = Me.Sale_DT
		newV_SalesTaxTotalReport.Store_ID = Me.Store_ID
		Return newV_SalesTaxTotalReport
	End Function

End Class
