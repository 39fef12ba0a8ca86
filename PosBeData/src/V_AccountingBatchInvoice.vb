' Holds five identifier values, one string and four nullable decimals, and moves them to and from
' a dtoV_AccountingBatchInvoice. Each value is kept three times: the current field, an Old copy
' that BeginEdit saves and CancelEdit restores, and an Org copy that AcceptChanges fixes as the
' baseline behind the Original properties. LoadDataFromDto fills the current values through the
' property setters between the base StartDataLoad and EndDataLoad calls and then, by default,
' accepts them. GetDto builds a new dto with insert or change flags, and GetClone copies the
' values into a fresh object.
Imports System.ComponentModel
Imports PosCommon
Imports GalriVik

Public Class V_AccountingBatchInvoice
    Inherits BaseBizDataObject
	''' <summary>
	''' Identity carried with the dto: LoadDataFromDto copies it in, GetDto copies it out, and
	''' GetClone gives the copy a new one.
	''' </summary>
	Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last dto loaded or built; GetDto replaces it with a new instance on every call.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_AccountingBatchInvoice
    Private m_Invoice_ID As Nullable(Of Decimal)
    Private m_Accounting_Link_ID As String
    Private m_Cust_ID As Nullable(Of Decimal)
    Private m_House_Charge_Pymt_ID As Nullable(Of Decimal)
    Private m_House_Pymt_Sale_Dtl_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Old fields are the edit buffer written by the first BeginEdit and read back by CancelEdit.
    ''' </summary>
    Private m_OldInvoice_ID As Nullable(Of Decimal)
    Private m_OldAccounting_Link_ID As String
    Private m_OldCust_ID As Nullable(Of Decimal)
    Private m_OldHouse_Charge_Pymt_ID As Nullable(Of Decimal)
    Private m_OldHouse_Pymt_Sale_Dtl_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Org fields hold the values as of the last AcceptChanges and back the read-only Original
    ''' properties; only AcceptChanges writes them.
    ''' </summary>
    Private m_OrgInvoice_ID As Nullable(Of Decimal)
	Private m_OrgAccounting_Link_ID As String
	Private m_OrgCust_ID As Nullable(Of Decimal)
	Private m_OrgHouse_Charge_Pymt_ID As Nullable(Of Decimal)
	Private m_OrgHouse_Pymt_Sale_Dtl_ID As Nullable(Of Decimal)
	''' <summary>
	''' Friend so the owning collection can set it directly; CancelEdit uses it to take a new object
	''' out of that list.
	''' </summary>
	Friend m_ParentList As V_AccountingBatchInvoiceCollection
    Public Sub New()
		MyBase.new()
		LoadNew()
    End Sub
	''' <summary>
	''' Writes the fields directly, bypassing the setters, so no change notice is raised, LoadNew is
	''' not called, and the Org values stay Nothing until AcceptChanges runs.
	''' </summary>
	Public Sub New(ByVal nInvoice_ID As Nullable(Of Decimal), ByVal nAccounting_Link_ID As String, ByVal nCust_ID As Nullable(Of Decimal), ByVal nHouse_Charge_Pymt_ID As Nullable(Of Decimal), ByVal nHouse_Pymt_Sale_Dtl_ID As Nullable(Of Decimal))
		MyBase.new()
		m_Invoice_ID = nInvoice_ID
		m_Accounting_Link_ID = nAccounting_Link_ID
		m_Cust_ID = nCust_ID
		m_House_Charge_Pymt_ID = nHouse_Charge_Pymt_ID
		m_House_Pymt_Sale_Dtl_ID = nHouse_Pymt_Sale_Dtl_ID
    End Sub
	Public Property ParentList() As V_AccountingBatchInvoiceCollection
		Get
			Return m_ParentList
		End Get
		Set(ByVal Value As V_AccountingBatchInvoiceCollection)
			m_ParentList = Value
		End Set
	End Property
    Public Overrides Sub AcceptChanges()

		' Copies current values into the baseline before the base class runs its own accept step,
		' so afterwards each Original property equals its current property.
		m_OrgInvoice_ID = m_Invoice_ID
		m_OrgAccounting_Link_ID = m_Accounting_Link_ID
		m_OrgCust_ID = m_Cust_ID
		m_OrgHouse_Charge_Pymt_ID = m_House_Charge_Pymt_ID
		m_OrgHouse_Pymt_Sale_Dtl_ID = m_House_Pymt_Sale_Dtl_ID
		MyBase.AcceptChanges()
	End Sub
    Public Overrides Sub BeginEdit()
		' Snapshots only when no edit is open, so a second BeginEdit keeps the first snapshot and
		' CancelEdit still returns to the values from before the first call.
		If m_Editing = False Then
			m_OldInvoice_ID = m_Invoice_ID
			m_OldAccounting_Link_ID = m_Accounting_Link_ID
			m_OldCust_ID = m_Cust_ID
			m_OldHouse_Charge_Pymt_ID = m_House_Charge_Pymt_ID
			m_OldHouse_Pymt_Sale_Dtl_ID = m_House_Pymt_Sale_Dtl_ID
		End If
		m_Editing = True
    End Sub
    Public Overrides Sub CancelEdit()
		' Restores the fields directly rather than through the setters, so listeners get no
		' property-changed notice for the rollback.
		If m_Editing = True Then
			m_Invoice_ID = m_OldInvoice_ID
			m_Accounting_Link_ID = m_OldAccounting_Link_ID
			m_Cust_ID = m_OldCust_ID
			m_House_Charge_Pymt_ID = m_OldHouse_Charge_Pymt_ID
			m_House_Pymt_Sale_Dtl_ID = m_OldHouse_Pymt_Sale_Dtl_ID
		End If
		' Runs whether or not an edit was open: a new object that has a parent list removes itself
		' from it.
		If m_NewObject And Not m_ParentList Is Nothing Then
			m_ParentList.Remove(Me)
		End If
		m_Editing = False
    End Sub
	Public Property DtoGUID() As Guid
		Get
			Return m_DtoGUID
		End Get
		Set(ByVal Value As Guid)
			m_DtoGUID = Value
		End Set
	End Property
	Public Property Invoice_ID() As Nullable(Of Decimal)
		Get
			' A null field gives Nothing; otherwise an equal copy of the value.
			If Not m_Invoice_ID.HasValue Then Return Nothing
			Return New Nullable(Of Decimal)(m_Invoice_ID.Value)
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			' Three cases raise a change: null to value, value to null, and value to a different
			' value; the same value, or null over null, stores nothing and raises nothing. Decimal
			' Equals ignores scale, so assigning 5.0 over 5.00 counts as unchanged and the field
			' keeps 5.00.
			If Value.HasValue And Not m_Invoice_ID.HasValue Then
				m_Invoice_ID = Value
				NotifyPropertyChanged("Invoice_ID")
				Exit Property
			End If
			If  m_Invoice_ID.HasValue And Not Value.HasValue Then
				m_Invoice_ID = Value
				NotifyPropertyChanged("Invoice_ID")
				Exit Property
			End If
			If  Value.HasValue AndAlso m_Invoice_ID.HasValue AndAlso Not Value.Equals(m_Invoice_ID) Then
				m_Invoice_ID = Value
				NotifyPropertyChanged("Invoice_ID")
				Exit Property
			End If
		End Set
	End Property
	Public Property Accounting_Link_ID() As String
		Get
			Return m_Accounting_Link_ID
		End Get
		Set(ByVal Value As String)
			' Null and empty count as the same blank: an empty string over Nothing leaves Nothing,
			' and Nothing over an empty string leaves the empty string. A blank over a non-blank
			' is stored, and the last check uses case-sensitive Equals, so ABC over abc is a
			' change.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Accounting_Link_ID) Then
				m_Accounting_Link_ID = Value
				NotifyPropertyChanged("Accounting_Link_ID")
				Exit Property
			End If
			If Not String.IsNullOrEmpty(m_Accounting_Link_ID) And String.IsNullOrEmpty(Value) Then
				m_Accounting_Link_ID = Value
				NotifyPropertyChanged("Accounting_Link_ID")
				Exit Property
			End If
			If  Not String.IsNullOrEmpty(Value) _
			AndAlso Not String.IsNullOrEmpty(m_Accounting_Link_ID) _
			AndAlso Not Value.Equals(m_Accounting_Link_ID) Then
				m_Accounting_Link_ID = Value
				NotifyPropertyChanged("Accounting_Link_ID")
				Exit Property
			End If
		End Set
	End Property
	Public Property Cust_ID() As Nullable(Of Decimal)
		Get
			If Not m_Cust_ID.HasValue Then Return Nothing
			Return New Nullable(Of Decimal)(m_Cust_ID.Value)
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And Not m_Cust_ID.HasValue Then
				m_Cust_ID = Value
				NotifyPropertyChanged("Cust_ID")
				Exit Property
			End If
			If  m_Cust_ID.HasValue And Not Value.HasValue Then
				m_Cust_ID = Value
				NotifyPropertyChanged("Cust_ID")
				Exit Property
			End If
			If  Value.HasValue AndAlso m_Cust_ID.HasValue AndAlso Not Value.Equals(m_Cust_ID) Then
				m_Cust_ID = Value
				NotifyPropertyChanged("Cust_ID")
				Exit Property
			End If
		End Set
	End Property
	Public Property House_Charge_Pymt_ID() As Nullable(Of Decimal)
		Get
			If Not m_House_Charge_Pymt_ID.HasValue Then Return Nothing
			Return New Nullable(Of Decimal)(m_House_Charge_Pymt_ID.Value)
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And Not m_House_Charge_Pymt_ID.HasValue Then
				m_House_Charge_Pymt_ID = Value
				NotifyPropertyChanged("House_Charge_Pymt_ID")
				Exit Property
			End If
			If  m_House_Charge_Pymt_ID.HasValue And Not Value.HasValue Then
				m_House_Charge_Pymt_ID = Value
				NotifyPropertyChanged("House_Charge_Pymt_ID")
				Exit Property
			End If
			If  Value.HasValue AndAlso m_House_Charge_Pymt_ID.HasValue AndAlso Not Value.Equals(m_House_Charge_Pymt_ID) Then
				m_House_Charge_Pymt_ID = Value
				NotifyPropertyChanged("House_Charge_Pymt_ID")
				Exit Property
			End If
		End Set
	End Property
	Public Property House_Pymt_Sale_Dtl_ID() As Nullable(Of Decimal)
		Get
			If Not m_House_Pymt_Sale_Dtl_ID.HasValue Then Return Nothing
			Return New Nullable(Of Decimal)(m_House_Pymt_Sale_Dtl_ID.Value)
		End Get
		Set(ByVal Value As Nullable(Of Decimal))
			If Value.HasValue And Not m_House_Pymt_Sale_Dtl_ID.HasValue Then
				m_House_Pymt_Sale_Dtl_ID = Value
				NotifyPropertyChanged("House_Pymt_Sale_Dtl_ID")
				Exit Property
			End If
			If  m_House_Pymt_Sale_Dtl_ID.HasValue And Not Value.HasValue Then
				m_House_Pymt_Sale_Dtl_ID = Value
				NotifyPropertyChanged("House_Pymt_Sale_Dtl_ID")
				Exit Property
			End If
			If  Value.HasValue AndAlso m_House_Pymt_Sale_Dtl_ID.HasValue AndAlso Not Value.Equals(m_House_Pymt_Sale_Dtl_ID) Then
				m_House_Pymt_Sale_Dtl_ID = Value
				NotifyPropertyChanged("House_Pymt_Sale_Dtl_ID")
				Exit Property
			End If
		End Set
	End Property
	''' <summary>
	''' These reflect the last AcceptChanges, not the last BeginEdit, and are Nothing until one has
	''' run.
	''' </summary>
	Public ReadOnly Property OriginalInvoice_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgInvoice_ID
		End Get
	End Property
	Public ReadOnly Property OriginalAccounting_Link_ID() As String
		Get
			Return m_OrgAccounting_Link_ID
		End Get
	End Property
	Public ReadOnly Property OriginalCust_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgCust_ID
		End Get
	End Property
	Public ReadOnly Property OriginalHouse_Charge_Pymt_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgHouse_Charge_Pymt_ID
		End Get
	End Property
	Public ReadOnly Property OriginalHouse_Pymt_Sale_Dtl_ID() As Nullable(Of Decimal)
		Get
			Return m_OrgHouse_Pymt_Sale_Dtl_ID
		End Get
	End Property
    ''' <summary>
    ''' Invoice_ID serves as the key, so a row whose Invoice_ID is null has a null key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.Invoice_ID
        End Get
    End Property
    Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_AccountingBatchInvoice)
        ' Loading without a flag accepts the loaded values.
        Me.LoadDataFromDto(dto, True)
    End Sub
	''' <summary>
	''' Assignments pass through the setters, so their change rules apply; a dto with an empty
	''' Accounting_Link_ID loaded over Nothing leaves Nothing.
	''' </summary>
	Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_AccountingBatchInvoice, ByVal [Accept] As Boolean)
		Call MyBase.StartDataLoad()
		m_Dto = dto
		Me.DtoGUID = dto.DtoGUID
		Me.IsDeleted = dto.IsDeleted
Me.Invoice_ID = dto.Invoice_ID
Me.Accounting_Link_ID = dto.Accounting_Link_ID
Me.Cust_ID = dto.Cust_ID
Me.House_Charge_Pymt_ID = dto.House_Charge_Pymt_ID
Me.House_Pymt_Sale_Dtl_ID = dto.House_Pymt_Sale_Dtl_ID
		Call MyBase.EndDataLoad()
		' With Accept, the loaded values become the Org baseline before the child dtos load; with
		' False the Original properties keep the previous baseline.
		If [Accept] Then Call Me.AcceptChanges()
        LoadDataInChildDtos()
		
    End Sub
    Public Function GetDto() As PosCommon.dtoV_AccountingBatchInvoice
		m_Dto = New PosCommon.dtoV_AccountingBatchInvoice()
		m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
		' IsInserted takes precedence: an inserted object sets only IsInserted and leaves the
		' dto's HasChanges unset even when it has changes.
		If Me.IsInserted Then
			m_Dto.IsInserted = True
		Else			
			If Me.HasChanges Then
				m_Dto.HasChanges = True
			End If			
		End If
			m_Dto.Invoice_ID =  Me.Invoice_ID 
			m_Dto.Accounting_Link_ID =  Me.Accounting_Link_ID 
			m_Dto.Cust_ID =  Me.Cust_ID 
			m_Dto.House_Charge_Pymt_ID =  Me.House_Charge_Pymt_ID 
			m_Dto.House_Pymt_Sale_Dtl_ID =  Me.House_Pymt_Sale_Dtl_ID 
        ' Child dtos are gathered after the scalar fields are on m_Dto.
        GetChildDtos
        Return m_Dto
    End Function
	Public Function GetClone() As V_AccountingBatchInvoice
		' Values pass through the setters of a new object; IsDeleted, the originals and the parent
		' list are not copied.
		Dim retObj As New V_AccountingBatchInvoice()
			retObj.DtoGUID = System.Guid.NewGuid()
			retObj.Invoice_ID = Me.Invoice_ID
			retObj.Accounting_Link_ID = Me.Accounting_Link_ID
			retObj.Cust_ID = Me.Cust_ID
			retObj.House_Charge_Pymt_ID = Me.House_Charge_Pymt_ID
			retObj.House_Pymt_Sale_Dtl_ID = Me.House_Pymt_Sale_Dtl_ID
		Return retObj
	End Function

End Class
