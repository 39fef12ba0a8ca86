''' <summary>
''' Holds one summary accounting row as a serializable data object with a full debit side and a full
''' credit side. Each side carries account, item and department identifiers with their code and name
''' text. The row also has an amount, a batch identifier, a taxable string, a store identifier and a
''' FullName string. All properties are direct get/set wrappers over private fields with no derived
''' values, so codes and names reflect only what the loader wrote. The debit and credit halves are
''' symmetric and independent: the type does not check that both sides are filled or that the amount
''' balances. DtoGUID, IsInserted, HasChanges and IsDeleted are plain stored values managed outside
''' the class.
''' </summary>
<Serializable()>
 Public Class dtoV_AccountingRegBalSummary
Private m_Debit_Accounting_Account_ID As Nullable(Of Decimal)
''' <summary>
''' Item identifiers sit beside the account identifiers on each side; either may be Nothing
''' independently of the other.
''' </summary>
Private m_Debit_Accounting_Item_ID As Nullable(Of Decimal)
Private m_Credit_Accounting_Account_ID As Nullable(Of Decimal)
Private m_Credit_Accounting_Item_ID As Nullable(Of Decimal)
''' <summary>
''' The single Amnt_NR serves both sides, with no separate debit and credit amount, so how it
''' applies to each side is up to the code reading the row. Adding it to a running total of 100.00
''' when it has no value gives Nothing, so totals should use GetValueOrDefault.
''' </summary>
Private m_Amnt_NR As Nullable(Of Decimal)
Private m_Accounting_Batch_ID As Nullable(Of Decimal)
Private m_Imported_YN As String
''' <summary>
''' Each side has a code text and a name text for account, item and department, six strings per
''' side. They are filled independently of the identifiers.
''' </summary>
Private m_Debit_Account_TX As String
Private m_Debit_Account_Name_TX As String
Private m_Debit_Item_TX As String
Private m_Debit_Item_Name_TX As String
Private m_Credit_Account_TX As String
Private m_Credit_Account_Name_TX As String
Private m_Credit_Item_TX As String
Private m_Credit_Item_Name_TX As String
Private m_Debit_Accounting_Dept_ID As Nullable(Of Decimal)
Private m_Debit_Dept_TX As String
Private m_Debit_Dept_Name_TX As String
Private m_Credit_Accounting_Dept_ID As Nullable(Of Decimal)
Private m_Credit_Dept_TX As String
Private m_Credit_Dept_Name_TX As String
''' <summary>
''' Kept as raw text with no check on which strings are accepted, so comparisons must match the
''' exact case and spelling the loader wrote.
''' </summary>
Private m_Taxable_YN As String
''' <summary>
''' Nullable, so a row with no store stays distinguishable from a store value of 0.
''' </summary>
Private m_Store_ID As Nullable(Of Decimal)
''' <summary>
''' Unlike the other text members, this name has no _TX suffix; it is still just stored text.
''' </summary>
Private m_FullName As String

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
''' Not raised by the setters below; a caller that edits fields must set it itself.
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
''' Setters across the type follow the same shape: they copy the value into the field and return,
''' with no events or notifications.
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
Public Property Credit_Accounting_Account_ID As Nullable(Of Decimal)
    Get
        Return Me.m_Credit_Accounting_Account_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
Me.m_Credit_Accounting_Account_ID = value
    End Set
End Property
Public Property Credit_Accounting_Item_ID As Nullable(Of Decimal)
    Get
        Return Me.m_Credit_Accounting_Item_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
Me.m_Credit_Accounting_Item_ID = value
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
Public Property Debit_Account_Name_TX As String
    Get
        Return Me.m_Debit_Account_Name_TX
    End Get
    Set(ByVal value As String)
Me.m_Debit_Account_Name_TX = value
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
Public Property Credit_Account_TX As String
    Get
        Return Me.m_Credit_Account_TX
    End Get
    Set(ByVal value As String)
Me.m_Credit_Account_TX = value
    End Set
End Property
Public Property Credit_Account_Name_TX As String
    Get
        Return Me.m_Credit_Account_Name_TX
    End Get
    Set(ByVal value As String)
Me.m_Credit_Account_Name_TX = value
    End Set
End Property
Public Property Credit_Item_TX As String
    Get
        Return Me.m_Credit_Item_TX
    End Get
    Set(ByVal value As String)
Me.m_Credit_Item_TX = value
    End Set
End Property
Public Property Credit_Item_Name_TX As String
    Get
        Return Me.m_Credit_Item_Name_TX
    End Get
    Set(ByVal value As String)
Me.m_Credit_Item_Name_TX = value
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
Public Property Debit_Dept_Name_TX As String
    Get
        Return Me.m_Debit_Dept_Name_TX
    End Get
    Set(ByVal value As String)
Me.m_Debit_Dept_Name_TX = value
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
Public Property Credit_Dept_TX As String
    Get
        Return Me.m_Credit_Dept_TX
    End Get
    Set(ByVal value As String)
Me.m_Credit_Dept_TX = value
    End Set
End Property
Public Property Credit_Dept_Name_TX As String
    Get
        Return Me.m_Credit_Dept_Name_TX
    End Get
    Set(ByVal value As String)
Me.m_Credit_Dept_Name_TX = value
    End Set
End Property
Public Property Taxable_YN As String
    Get
        Return Me.m_Taxable_YN
    End Get
    Set(ByVal value As String)
Me.m_Taxable_YN = value
    End Set
End Property
Public Property Store_ID As Nullable(Of Decimal)
    Get
        Return Me.m_Store_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
Me.m_Store_ID = value
    End Set
End Property
Public Property FullName As String
    Get
        Return Me.m_FullName
    End Get
    Set(ByVal value As String)
Me.m_FullName = value
    End Set
End Property
End Class
