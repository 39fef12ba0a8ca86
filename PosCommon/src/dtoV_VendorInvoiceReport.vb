''' <summary>
''' Carries one row of a vendor invoice report as a serializable object, combining invoice figures
''' with vendor, warehouse, account, terms and status names; each property stores and returns a
''' private field unchanged. Nothing in the class computes or checks a value, so totals, amounts and
''' names are whatever the loader assigned. It also carries the same Guid and three Boolean flags as
''' the other dto classes here, and no member reads or updates them by itself.
''' </summary>
<Serializable()> _
Public Class dtoV_VendorInvoiceReport

  Private m_Vendor_Name_TX As String
  Private m_Vendor_Invoice_No_TX As String
  Private m_Vendor_Invoice_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' Not derived from Inventory_Amount_Nr, Cogs_Nr or Amnt_Nr; the class never adds these together,
  ''' so a total that disagrees with its parts is kept as given.
  ''' </summary>
  Private m_Vendor_Invoice_Total_NR As System.Nullable(Of Decimal)
  Private m_Vendor_PO_TX As String
  ''' <summary>
  ''' Invoice_DT and Due_DT are unrelated fields here: no rule keeps Due_DT on or after Invoice_DT,
  ''' and either one may be Nothing.
  ''' </summary>
  Private m_Invoice_DT As System.Nullable(Of Date)
  Private m_Due_DT As System.Nullable(Of Date)
  Private m_Comments_TX As String
  Private m_Inventory_Amount_Nr As System.Nullable(Of Decimal)
  Private m_Cogs_Nr As System.Nullable(Of Decimal)
  Private m_Warehouse_Name_TX As String
  ''' <summary>
  ''' The ID and the name field beside it are set separately, so changing Account_Set_ID does not
  ''' refresh account_set_name.
  ''' </summary>
  Private m_Account_Set_ID As System.Nullable(Of Decimal)
  Private m_account_set_name As String
  Private m_Remit_To_Name_TX As String
  Private m_terms_name_tx As String
  Private m_status_name_tx As String
  ''' <summary>
  ''' Nullable, so a report row with no amount keeps Nothing; code that formats it must test
  ''' HasValue first, because .Value on Nothing throws InvalidOperationException.
  ''' </summary>
  Private m_Amnt_Nr As System.Nullable(Of Decimal)
  Private m_Account_Name_TX As String
  Private m_Accounting_Dept_Name_TX As String
  ''' <summary>
  ''' Never set inside the class, so two newly created report rows hold equal DtoGUID values until a
  ''' caller assigns one.
  ''' </summary>
  Private m_DtoGUID As Guid
  Private m_IsInserted As Boolean
  ''' <summary>
  ''' Changing a report property does not set this flag; like IsInserted and IsDeleted, it changes
  ''' only when it is assigned directly.
  ''' </summary>
  Private m_HasChanges As Boolean
  Private m_IsDeleted As Boolean

  ' Instance Properties
  Public Property DtoGUID() As Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal value As Guid)
      m_DtoGUID = value
    End Set
  End Property

  Public Property IsInserted() As Boolean
    Get
      Return m_IsInserted
    End Get
    Set(ByVal value As Boolean)
      m_IsInserted = value
    End Set
  End Property

  Public Property HasChanges() As Boolean
    Get
      Return m_HasChanges
    End Get
    Set(ByVal value As Boolean)
      m_HasChanges = value
    End Set
  End Property

  Public Property IsDeleted() As Boolean
    Get
      Return m_IsDeleted
    End Get
    Set(ByVal value As Boolean)
      m_IsDeleted = value
    End Set
  End Property

  ' Table Field Properties

  Public Property Vendor_Name_TX() As String
    Get
      Return m_Vendor_Name_TX
    End Get
    Set(ByVal value As String)
      m_Vendor_Name_TX = value
    End Set
  End Property

  Public Property Vendor_Invoice_No_TX() As String
    Get
      Return m_Vendor_Invoice_No_TX
    End Get
    Set(ByVal value As String)
      m_Vendor_Invoice_No_TX = value
    End Set
  End Property

  Public Property Vendor_Invoice_ID() As System.Nullable(Of Decimal)
    Get
      Return m_Vendor_Invoice_ID
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Vendor_Invoice_ID = value
    End Set
  End Property

  ''' <summary>
  ''' Returns the stored field as it is: a row loaded with 100.00 keeps 100.00 even if
  ''' Inventory_Amount_Nr and Cogs_Nr are later set to other sums.
  ''' </summary>
  Public Property Vendor_Invoice_Total_NR() As System.Nullable(Of Decimal)
    Get
      Return m_Vendor_Invoice_Total_NR
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Vendor_Invoice_Total_NR = value
    End Set
  End Property

  Public Property Vendor_PO_TX() As String
    Get
      Return m_Vendor_PO_TX
    End Get
    Set(ByVal value As String)
      m_Vendor_PO_TX = value
    End Set
  End Property

  Public Property Invoice_DT() As System.Nullable(Of Date)
    Get
      Return m_Invoice_DT
    End Get
    Set(ByVal value As System.Nullable(Of Date))
      m_Invoice_DT = value
    End Set
  End Property

  Public Property Due_DT() As System.Nullable(Of Date)
    Get
      Return m_Due_DT
    End Get
    Set(ByVal value As System.Nullable(Of Date))
      m_Due_DT = value
    End Set
  End Property

  Public Property Comments_TX() As String
    Get
      Return m_Comments_TX
    End Get
    Set(ByVal value As String)
      m_Comments_TX = value
    End Set
  End Property

  Public Property Inventory_Amount_Nr() As System.Nullable(Of Decimal)
    Get
      Return m_Inventory_Amount_Nr
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Inventory_Amount_Nr = value
    End Set
  End Property

  Public Property Cogs_Nr() As System.Nullable(Of Decimal)
    Get
      Return m_Cogs_Nr
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Cogs_Nr = value
    End Set
  End Property

  Public Property Warehouse_Name_TX() As String
    Get
      Return m_Warehouse_Name_TX
    End Get
    Set(ByVal value As String)
      m_Warehouse_Name_TX = value
    End Set
  End Property

  Public Property Account_Set_ID() As System.Nullable(Of Decimal)
    Get
      Return m_Account_Set_ID
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Account_Set_ID = value
    End Set
  End Property

  Public Property account_set_name() As String
    Get
      Return m_account_set_name
    End Get
    Set(ByVal value As String)
      m_account_set_name = value
    End Set
  End Property

  Public Property Remit_To_Name_TX() As String
    Get
      Return m_Remit_To_Name_TX
    End Get
    Set(ByVal value As String)
      m_Remit_To_Name_TX = value
    End Set
  End Property

  Public Property terms_name_tx() As String
    Get
      Return m_terms_name_tx
    End Get
    Set(ByVal value As String)
      m_terms_name_tx = value
    End Set
  End Property

  Public Property status_name_tx() As String
    Get
      Return m_status_name_tx
    End Get
    Set(ByVal value As String)
      m_status_name_tx = value
    End Set
  End Property

  Public Property Amnt_Nr() As System.Nullable(Of Decimal)
    Get
      Return m_Amnt_Nr
    End Get
    Set(ByVal value As System.Nullable(Of Decimal))
      m_Amnt_Nr = value
    End Set
  End Property

  Public Property Account_Name_TX() As String
    Get
      Return m_Account_Name_TX
    End Get
    Set(ByVal value As String)
      m_Account_Name_TX = value
    End Set
  End Property

  Public Property Accounting_Dept_Name_TX() As String
    Get
      Return m_Accounting_Dept_Name_TX
    End Get
    Set(ByVal value As String)
      ' Like every property here, it neither trims nor checks text, so Nothing and empty strings
      ' pass through unchanged.
      m_Accounting_Dept_Name_TX = value
    End Set
  End Property

End Class
