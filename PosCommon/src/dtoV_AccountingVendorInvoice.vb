''' <summary>
''' Holds one vendor invoice accounting line as a serializable data object. It joins the debit
''' account, item and department identifiers and text, an amount and a batch identifier with invoice
''' details. These cover the invoice identifier and number, vendor identifier, terms identifier and
''' link, remit-to name and address identifier, address parts, comments, vendor PO text, and invoice
''' and due dates. Every property is a plain get/set over its private field, so the object performs
''' no date arithmetic, address lookup or terms calculation. Only a debit side is present, with no
''' credit fields. DtoGUID, IsInserted, HasChanges and IsDeleted are stored flags that callers must
''' keep current.
''' </summary>
<Serializable()>
 Public Class dtoV_AccountingVendorInvoice
Private m_Debit_Accounting_Account_ID As Nullable(Of Decimal)
Private m_Debit_Accounting_Item_ID As Nullable(Of Decimal)
''' <summary>
''' Nullable amount with no sign or range check. 40.00 + Nothing yields Nothing, so totals need
''' GetValueOrDefault.
''' </summary>
Private m_Amnt_NR As Nullable(Of Decimal)
Private m_Accounting_Batch_ID As Nullable(Of Decimal)
Private m_Imported_YN As String
Private m_Debit_Account_TX As String
Private m_Debit_Name_TX As String
Private m_Debit_Item_TX As String
Private m_Debit_Item_Name_TX As String
Private m_Debit_Accounting_Dept_ID As Nullable(Of Decimal)
Private m_Debit_Dept_TX As String
Private m_Vendor_Invoice_ID As Nullable(Of Decimal)
''' <summary>
''' Terms are carried both as a nullable identifier and as the separate Terms_Accounting_Link_ID
''' string; neither is derived from the other.
''' </summary>
Private m_Ref_Terms_ID As Nullable(Of Decimal)
Private m_Remit_To_Name_TX As String
''' <summary>
''' Remit_To_Address_ID and the address text fields below are independent. Changing the identifier
''' does not refresh Address_TX, City_TX, State_TX, Zip_TX or Country_TX.
''' </summary>
Private m_Remit_To_Address_ID As Nullable(Of Decimal)
Private m_Comments_TX As String
''' <summary>
''' Dates are Nullable(Of Date), and nothing enforces Due_DT on or after Invoice_DT. A check such as
''' Due_DT &lt; Invoice_DT yields Nothing if either date is missing, and an If treats that as False.
''' </summary>
Private m_Due_DT As Nullable(Of Date)
''' <summary>
''' Vendor_PO_TX is free text and is not tied to any identifier on this type.
''' </summary>
Private m_Vendor_PO_TX As String
Private m_Invoice_DT As Nullable(Of Date)
''' <summary>
''' Vendor_ID and Name_TX are separate values and are not cross-checked.
''' </summary>
Private m_Vendor_ID As Nullable(Of Decimal)
''' <summary>
''' This link and the terms link are both text, so they are compared as strings.
''' </summary>
Private m_Accounting_Link_ID As String
Private m_Address_TX As String
Private m_City_TX As String
Private m_State_TX As String
Private m_Zip_TX As String
Private m_Country_TX As String
Private m_Name_TX As String
Private m_Terms_Accounting_Link_ID As String
''' <summary>
''' The invoice number is text kept alongside the nullable Vendor_Invoice_ID; each can be set
''' independently.
''' </summary>
Private m_Vendor_Invoice_No_TX As String

Private m_DtoGUID As Guid
Public Property DtoGUID() As Guid
    Get
        Return Me.m_DtoGUID
    End Get
    Set(ByVal value As Guid)
        Me.m_DtoGUID = value
    End Set
End Property

Private m_IsInserted As Boolean
Public Property IsInserted() As Boolean
    Get
        Return Me.m_IsInserted
    End Get
    Set(ByVal value As Boolean)
        Me.m_IsInserted = value
    End Set
End Property

''' <summary>
''' No setter in the type changes it, so edits must be flagged by the caller.
''' </summary>
Private m_HasChanges As Boolean
Public Property HasChanges() As Boolean
    Get
        Return Me.m_HasChanges
    End Get
    Set(ByVal value As Boolean)
        Me.m_HasChanges = value
    End Set
End Property

Private m_IsDeleted As Boolean
Public Property IsDeleted() As Boolean
    Get
        Return Me.m_IsDeleted
    End Get
    Set(ByVal value As Boolean)
        Me.m_IsDeleted = value
    End Set
End Property

''' <summary>
''' Debit account, item and department identifiers are each nullable on their own, so any of them
''' may be Nothing while the text fields hold values.
''' </summary>
Public Property Debit_Accounting_Account_ID As Nullable(Of Decimal)
    Get
        Return Me.m_Debit_Accounting_Account_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
Me.m_Debit_Accounting_Account_ID = value
    End Set
End Property
Public Property Debit_Accounting_Item_ID As Nullable(Of Decimal)
    Get
        Return Me.m_Debit_Accounting_Item_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
Me.m_Debit_Accounting_Item_ID = value
    End Set
End Property
Public Property Amnt_NR As Nullable(Of Decimal)
    Get
        Return Me.m_Amnt_NR
    End Get
    Set(ByVal value As Nullable(Of Decimal))
Me.m_Amnt_NR = value
    End Set
End Property
Public Property Accounting_Batch_ID As Nullable(Of Decimal)
    Get
        Return Me.m_Accounting_Batch_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
Me.m_Accounting_Batch_ID = value
    End Set
End Property
Public Property Imported_YN As String
    Get
        Return Me.m_Imported_YN
    End Get
    Set(ByVal value As String)
Me.m_Imported_YN = value
    End Set
End Property
Public Property Debit_Account_TX As String
    Get
        Return Me.m_Debit_Account_TX
    End Get
    Set(ByVal value As String)
Me.m_Debit_Account_TX = value
    End Set
End Property
Public Property Debit_Name_TX As String
    Get
        Return Me.m_Debit_Name_TX
    End Get
    Set(ByVal value As String)
Me.m_Debit_Name_TX = value
    End Set
End Property
Public Property Debit_Item_TX As String
    Get
        Return Me.m_Debit_Item_TX
    End Get
    Set(ByVal value As String)
Me.m_Debit_Item_TX = value
    End Set
End Property
Public Property Debit_Item_Name_TX As String
    Get
        Return Me.m_Debit_Item_Name_TX
    End Get
    Set(ByVal value As String)
Me.m_Debit_Item_Name_TX = value
    End Set
End Property
Public Property Debit_Accounting_Dept_ID As Nullable(Of Decimal)
    Get
        Return Me.m_Debit_Accounting_Dept_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
Me.m_Debit_Accounting_Dept_ID = value
    End Set
End Property
Public Property Debit_Dept_TX As String
    Get
        Return Me.m_Debit_Dept_TX
    End Get
    Set(ByVal value As String)
Me.m_Debit_Dept_TX = value
    End Set
End Property
Public Property Vendor_Invoice_ID As Nullable(Of Decimal)
    Get
        Return Me.m_Vendor_Invoice_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
Me.m_Vendor_Invoice_ID = value
    End Set
End Property
Public Property Ref_Terms_ID As Nullable(Of Decimal)
    Get
        Return Me.m_Ref_Terms_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
Me.m_Ref_Terms_ID = value
    End Set
End Property
Public Property Remit_To_Name_TX As String
    Get
        Return Me.m_Remit_To_Name_TX
    End Get
    Set(ByVal value As String)
Me.m_Remit_To_Name_TX = value
    End Set
End Property
Public Property Remit_To_Address_ID As Nullable(Of Decimal)
    Get
        Return Me.m_Remit_To_Address_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
Me.m_Remit_To_Address_ID = value
    End Set
End Property
Public Property Comments_TX As String
    Get
        Return Me.m_Comments_TX
    End Get
    Set(ByVal value As String)
Me.m_Comments_TX = value
    End Set
End Property
''' <summary>
''' The setter stores the date unchanged, including any time-of-day part; no truncation to the date
''' happens here.
''' </summary>
Public Property Due_DT As Nullable(Of Date)
    Get
        Return Me.m_Due_DT
    End Get
    Set(ByVal value As Nullable(Of Date))
Me.m_Due_DT = value
    End Set
End Property
Public Property Vendor_PO_TX As String
    Get
        Return Me.m_Vendor_PO_TX
    End Get
    Set(ByVal value As String)
Me.m_Vendor_PO_TX = value
    End Set
End Property
Public Property Invoice_DT As Nullable(Of Date)
    Get
        Return Me.m_Invoice_DT
    End Get
    Set(ByVal value As Nullable(Of Date))
Me.m_Invoice_DT = value
    End Set
End Property
Public Property Vendor_ID As Nullable(Of Decimal)
    Get
        Return Me.m_Vendor_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
Me.m_Vendor_ID = value
    End Set
End Property
Public Property Accounting_Link_ID As String
    Get
        Return Me.m_Accounting_Link_ID
    End Get
    Set(ByVal value As String)
Me.m_Accounting_Link_ID = value
    End Set
End Property
Public Property Address_TX As String
    Get
        Return Me.m_Address_TX
    End Get
    Set(ByVal value As String)
Me.m_Address_TX = value
    End Set
End Property
Public Property City_TX As String
    Get
        Return Me.m_City_TX
    End Get
    Set(ByVal value As String)
Me.m_City_TX = value
    End Set
End Property
Public Property State_TX As String
    Get
        Return Me.m_State_TX
    End Get
    Set(ByVal value As String)
Me.m_State_TX = value
    End Set
End Property
Public Property Zip_TX As String
    Get
        Return Me.m_Zip_TX
    End Get
    Set(ByVal value As String)
Me.m_Zip_TX = value
    End Set
End Property
Public Property Country_TX As String
    Get
        Return Me.m_Country_TX
    End Get
    Set(ByVal value As String)
Me.m_Country_TX = value
    End Set
End Property
Public Property Name_TX As String
    Get
        Return Me.m_Name_TX
    End Get
    Set(ByVal value As String)
Me.m_Name_TX = value
    End Set
End Property
Public Property Terms_Accounting_Link_ID As String
    Get
        Return Me.m_Terms_Accounting_Link_ID
    End Get
    Set(ByVal value As String)
Me.m_Terms_Accounting_Link_ID = value
    End Set
End Property
Public Property Vendor_Invoice_No_TX As String
    Get
        Return Me.m_Vendor_Invoice_No_TX
    End Get
    Set(ByVal value As String)
Me.m_Vendor_Invoice_No_TX = value
    End Set
End Property
End Class
