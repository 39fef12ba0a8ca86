''' <summary>
''' Carries one accounting entry as a serializable data object. It has a debit side and a credit
''' side, each with an account identifier, account text, name text, department identifier and
''' department text. It also has an amount, a batch identifier, a link string, a string flag and an
''' inventory receive identifier. Each property simply reads or writes its private field. The debit
''' and credit groups are not compared or balanced, and text members are not derived from the
''' identifiers, so a caller that changes an identifier must set the matching text too. DtoGUID,
''' IsInserted, HasChanges and IsDeleted are bookkeeping flags the class never sets on its own.
''' </summary>
<Serializable()>
 Public Class dtoV_AccountingReceive
Private m_Debit_Accounting_Account_ID As Nullable(Of Decimal)
Private m_Credit_Accounting_Account_ID As Nullable(Of Decimal)
''' <summary>
''' Amount is Nullable(Of Decimal), so Nothing is different from 0. In VB arithmetic Nothing
''' propagates, so 12.50 + Nothing gives Nothing, not 12.50, and totals over several rows need
''' GetValueOrDefault or a HasValue check. No sign or range is enforced.
''' </summary>
Private m_Amnt_NR As Nullable(Of Decimal)
Private m_Accounting_Batch_ID As Nullable(Of Decimal)
Private m_Imported_YN As String
''' <summary>
''' Stored as String rather than as a decimal like the other identifiers, so it is compared and
''' matched as text.
''' </summary>
Private m_Accounting_Link_ID As String
Private m_Credit_Account_TX As String
Private m_Credit_Name_TX As String
Private m_Debit_Account_TX As String
Private m_Debit_Name_TX As String
Private m_Debit_Accounting_Dept_ID As Nullable(Of Decimal)
Private m_Credit_Accounting_Dept_ID As Nullable(Of Decimal)
Private m_Debit_Dept_TX As String
Private m_Credit_Dept_TX As String
Private m_Inventory_Receive_ID As Nullable(Of Decimal)

Private m_DtoGUID As Guid
Public Property DtoGUID() As Guid
    Get
        Return Me.m_DtoGUID
    End Get
    Set(ByVal value As Guid)
        Me.m_DtoGUID = value
    End Set
End Property

''' <summary>
''' IsInserted and IsDeleted are independent Booleans. Nothing stops both being True, so the code
''' reading them decides which one wins.
''' </summary>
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
' Setters assign directly and do not mark HasChanges.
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
Public Property Accounting_Link_ID As String
    Get
        Return Me.m_Accounting_Link_ID
    End Get
    Set(ByVal value As String)
Me.m_Accounting_Link_ID = value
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
Public Property Credit_Dept_TX As String
    Get
        Return Me.m_Credit_Dept_TX
    End Get
    Set(ByVal value As String)
Me.m_Credit_Dept_TX = value
    End Set
End Property
''' <summary>
''' Only inventory-receive key on this type; it stays Nothing unless the code filling the object
''' sets it.
''' </summary>
Public Property Inventory_Receive_ID As Nullable(Of Decimal)
    Get
        Return Me.m_Inventory_Receive_ID
    End Get
    Set(ByVal value As Nullable(Of Decimal))
Me.m_Inventory_Receive_ID = value
    End Set
End Property
End Class
