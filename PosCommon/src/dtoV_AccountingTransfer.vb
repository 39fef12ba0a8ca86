''' <summary>
''' Carries one debit/credit accounting row as a serializable data object. It holds debit and credit
''' account identifiers with account and name text, debit and credit department identifiers with
''' department text, an amount, a batch identifier and a string flag. Every property stores and
''' returns its private field unchanged, so no pairing, balancing or lookup happens here. The four
''' bookkeeping members are independent stored values that callers must set.
''' </summary>
<Serializable()>
 Public Class dtoV_AccountingTransfer
Private m_Debit_Accounting_Account_ID As Nullable(Of Decimal)
Private m_Credit_Accounting_Account_ID As Nullable(Of Decimal)
''' <summary>
''' Nothing and 0 are different states here. A caller summing rows should call GetValueOrDefault,
''' since 25.00 + Nothing gives Nothing in VB.
''' </summary>
Private m_Amnt_NR As Nullable(Of Decimal)
''' <summary>
''' The batch identifier is nullable, so a row can carry no batch at all rather than a placeholder
''' number.
''' </summary>
Private m_Accounting_Batch_ID As Nullable(Of Decimal)
''' <summary>
''' Held as text with no validation of its content.
''' </summary>
Private m_Imported_YN As String
Private m_Credit_Account_TX As String
Private m_Credit_Name_TX As String
Private m_Debit_Account_TX As String
Private m_Debit_Name_TX As String
Private m_Debit_Accounting_Dept_ID As Nullable(Of Decimal)
Private m_Credit_Accounting_Dept_ID As Nullable(Of Decimal)
Private m_Debit_Dept_TX As String
Private m_Credit_Dept_TX As String

''' <summary>
''' Assigned only from outside; the class neither creates nor compares it.
''' </summary>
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

Private m_HasChanges As Boolean
Public Property HasChanges() As Boolean
    Get
        Return Me.m_HasChanges
    End Get
    Set(ByVal value As Boolean)
        Me.m_HasChanges = value
    End Set
End Property

''' <summary>
''' Marking the row deleted leaves its data fields intact; removal is up to whichever code acts on
''' the flag.
''' </summary>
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
''' Debit and credit identifiers may both be Nothing or may be equal; the type does not check them
''' against each other.
''' </summary>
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
Public Property Debit_Dept_TX As String
    Get
        Return Me.m_Debit_Dept_TX
    End Get
    Set(ByVal value As String)
Me.m_Debit_Dept_TX = value
    End Set
End Property
''' <summary>
''' Last property; as with the rest, the department text is not derived from
''' Credit_Accounting_Dept_ID.
''' </summary>
Public Property Credit_Dept_TX As String
    Get
        Return Me.m_Credit_Dept_TX
    End Get
    Set(ByVal value As String)
Me.m_Credit_Dept_TX = value
    End Set
End Property
End Class
