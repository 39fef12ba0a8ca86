''' <summary>
''' Holds one accounting line as a serializable data object tied to a Reg_Bal_Batch_ID value. It
''' joins debit and credit account and department identifiers, account and name text, an amount, a
''' vendor identifier and name, a description, a link string and a string flag. Every property is a
''' straight pass-through to a private field. The object keeps exactly what a loader or caller
''' assigns and performs no lookups, totals or checks. The four bookkeeping members DtoGUID,
''' IsInserted, HasChanges and IsDeleted are stored values only and must be managed by the caller.
''' </summary>
<Serializable()>
 Public Class dtoV_AccountingRegBalDeposits
Private m_Debit_Accounting_Account_ID As Nullable(Of Decimal)
Private m_Credit_Accounting_Account_ID As Nullable(Of Decimal)
''' <summary>
''' A missing amount stays Nothing and is not turned into 0. A comparison such as Amnt_NR &gt; 0
''' yields Nothing when there is no value, and an If treats that as False.
''' </summary>
Private m_Amnt_NR As Nullable(Of Decimal)
Private m_Accounting_Batch_ID As Nullable(Of Decimal)
Private m_Imported_YN As String
Private m_Credit_Account_TX As String
Private m_Credit_Name_TX As String
Private m_Debit_Account_TX As String
Private m_Debit_Name_TX As String
''' <summary>
''' The debit and credit department identifiers have no matching department text fields on this
''' type, unlike the account identifiers.
''' </summary>
Private m_Debit_Accounting_Dept_ID As Nullable(Of Decimal)
Private m_Credit_Accounting_Dept_ID As Nullable(Of Decimal)
Private m_Accounting_Desc_TX As String
''' <summary>
''' Vendor_ID and Vendor_Name_TX are set separately; nothing keeps the name in step with the
''' identifier.
''' </summary>
Private m_Vendor_ID As Nullable(Of Decimal)
Private m_Vendor_Name_TX As String
''' <summary>
''' Link identifier is kept as text, so any characters the loader writes survive unchanged and
''' comparisons are string comparisons.
''' </summary>
Private m_Accounting_Link_ID As String
Private m_Name_TX As String
''' <summary>
''' Last data member; its setter, like every other one here, stores the value without touching
''' HasChanges.
''' </summary>
Private m_Reg_Bal_Batch_ID As Nullable(Of Decimal)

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
''' Stored flag only; setting it does not reset, copy or check any data values.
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

Public Property Debit_Accounting_Account_ID As Nullable(Of Decimal)
    Get
        Return Me.m_Debit_Accounting_Account_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
Me.m_Debit_Accounting_Account_ID = value
    End Set
End Property
Public Property Credit_Accounting_Account_ID As Nullable(Of Decimal)
    Get
        Return Me.m_Credit_Accounting_Account_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
Me.m_Credit_Accounting_Account_ID = value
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
Public Property Credit_Account_TX As String
    Get
        Return Me.m_Credit_Account_TX
    End Get
    Set(ByVal value As String)
Me.m_Credit_Account_TX = value
    End Set
End Property
Public Property Credit_Name_TX As String
    Get
        Return Me.m_Credit_Name_TX
    End Get
    Set(ByVal value As String)
Me.m_Credit_Name_TX = value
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
Public Property Debit_Accounting_Dept_ID As Nullable(Of Decimal)
    Get
        Return Me.m_Debit_Accounting_Dept_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
Me.m_Debit_Accounting_Dept_ID = value
    End Set
End Property
Public Property Credit_Accounting_Dept_ID As Nullable(Of Decimal)
    Get
        Return Me.m_Credit_Accounting_Dept_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
Me.m_Credit_Accounting_Dept_ID = value
    End Set
End Property
Public Property Accounting_Desc_TX As String
    Get
        Return Me.m_Accounting_Desc_TX
    End Get
    Set(ByVal value As String)
Me.m_Accounting_Desc_TX = value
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
Public Property Vendor_Name_TX As String
    Get
        Return Me.m_Vendor_Name_TX
    End Get
    Set(ByVal value As String)
Me.m_Vendor_Name_TX = value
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
Public Property Name_TX As String
    Get
        Return Me.m_Name_TX
    End Get
    Set(ByVal value As String)
Me.m_Name_TX = value
    End Set
End Property
Public Property Reg_Bal_Batch_ID As Nullable(Of Decimal)
    Get
        Return Me.m_Reg_Bal_Batch_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
Me.m_Reg_Bal_Batch_ID = value
    End Set
End Property
End Class
