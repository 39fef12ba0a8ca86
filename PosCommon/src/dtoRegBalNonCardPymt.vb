''' <summary>
''' Holds one non-card payment line of a register balance, with sale-pay and card-company codes, two
''' amounts, settle and deposit batch IDs, a name and audit stamps, all as stored fields without
''' logic. Unlike dtoRegBalCardPymt, it has no card company name field and no adjustment amount
''' field. DtoGUID and the three state flags change only when callers set them. The class is
''' Serializable and excludes no field, so data and flags serialize together.
''' </summary>
<Serializable()> _
Public Class dtoRegBalNonCardPymt 
#Region " Attributes "
  ''' <summary>
  ''' Reading .Value on an empty nullable ID throws InvalidOperationException.
  ''' </summary>
  Private m_Reg_Bal_Pymt_ID As System.Nullable(Of Decimal)
  Private m_Reg_Bal_ID As System.Nullable(Of Decimal)
  Private m_Ref_Sale_Pay_CD As String
  ''' <summary>
  ''' Accepts any string or Nothing, and the class does not tie it to Ref_Sale_Pay_CD.
  ''' </summary>
  Private m_Ref_Card_Co_CD As String
  ''' <summary>
  ''' Amounts are stored as given. With Pos_Amnt_NR = 40 and Reg_Bal_Amnt_NR = Nothing, Pos_Amnt_NR
  ''' - Reg_Bal_Amnt_NR is Nothing, not 40.
  ''' </summary>
  Private m_Pos_Amnt_NR As System.Nullable(Of Decimal)
  Private m_Reg_Bal_Amnt_NR As System.Nullable(Of Decimal)
  Private m_Creat_BY As String
  Private m_Creat_DT As System.Nullable(Of DateTime)
  Private m_Mod_BY As String
  Private m_Mod_DT As System.Nullable(Of DateTime)
  ''' <summary>
  ''' Either batch ID may stay Nothing, because the class neither sets nor checks them.
  ''' </summary>
  Private m_Reg_Bal_Batch_Settle_ID As System.Nullable(Of Decimal)
  Private m_Reg_Bal_Batch_Deposit_ID As System.Nullable(Of Decimal)
  Private m_Name_TX As String
  ''' <summary>
  ''' Changed only through OriginalMod_DT. Assigning Mod_DT leaves it as it was.
  ''' </summary>
  Private m_OriginalMod_DT As System.Nullable(Of DateTime)

  Private m_DtoGUID As Guid
  Private m_IsInserted As Boolean
  ''' <summary>
  ''' No setter raises this flag, so it is False after construction and stays False until a caller
  ''' sets it.
  ''' </summary>
  Private m_HasChanges As Boolean
  ''' <summary>
  ''' Setting IsDeleted leaves every data field and the other two flags as they were.
  ''' </summary>
  Private m_IsDeleted As Boolean
#End Region
  Public Property DtoGUID() As Guid
    Get
      Return Me.m_DtoGUID
    End Get
    Set(ByVal value As Guid)
      Me.m_DtoGUID = value
    End Set
  End Property
  Public Property IsInserted() As Boolean
    Get
      Return Me.m_IsInserted
    End Get
    Set(ByVal Value As Boolean)
      Me.m_IsInserted = Value
    End Set
  End Property
  Public Property HasChanges() As Boolean
    Get
      Return Me.m_HasChanges
    End Get
    Set(ByVal Value As Boolean)
      Me.m_HasChanges = Value
    End Set
  End Property
  Public Property IsDeleted() As Boolean
    Get
      Return Me.m_IsDeleted
    End Get
    Set(ByVal Value As Boolean)
      Me.m_IsDeleted = Value
    End Set
  End Property
#Region " Properties "
Public Property Reg_Bal_Pymt_ID() As System.Nullable(Of Decimal)
Get
    Return m_Reg_Bal_Pymt_ID
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Reg_Bal_Pymt_ID = Value
End Set
End Property

Public Property Reg_Bal_ID() As System.Nullable(Of Decimal)
Get
    Return m_Reg_Bal_ID
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Reg_Bal_ID = Value
End Set
End Property

Public Property Ref_Sale_Pay_CD() As String
Get
    Return m_Ref_Sale_Pay_CD
End Get
Set (ByVal Value As String)
    m_Ref_Sale_Pay_CD = Value
End Set
End Property

Public Property Ref_Card_Co_CD() As String
Get
    Return m_Ref_Card_Co_CD
End Get
Set (ByVal Value As String)
    m_Ref_Card_Co_CD = Value
End Set
End Property

Public Property Pos_Amnt_NR() As System.Nullable(Of Decimal)
Get
    Return m_Pos_Amnt_NR
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Pos_Amnt_NR = Value
End Set
End Property

Public Property Reg_Bal_Amnt_NR() As System.Nullable(Of Decimal)
Get
    Return m_Reg_Bal_Amnt_NR
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Reg_Bal_Amnt_NR = Value
End Set
End Property

Public Property Creat_BY() As String
Get
    Return m_Creat_BY
End Get
Set (ByVal Value As String)
    m_Creat_BY = Value
End Set
End Property

Public Property Creat_DT() As System.Nullable(Of DateTime)
Get
    Return m_Creat_DT
End Get
Set (ByVal Value As System.Nullable(Of DateTime))
    m_Creat_DT = Value
End Set
End Property

Public Property Mod_BY() As String
Get
    Return m_Mod_BY
End Get
Set (ByVal Value As String)
    m_Mod_BY = Value
End Set
End Property

Public Property Mod_DT() As System.Nullable(Of DateTime)
Get
    Return m_Mod_DT
End Get
Set (ByVal Value As System.Nullable(Of DateTime))
    m_Mod_DT = Value
End Set
End Property

Public Property Reg_Bal_Batch_Settle_ID() As System.Nullable(Of Decimal)
Get
    Return m_Reg_Bal_Batch_Settle_ID
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Reg_Bal_Batch_Settle_ID = Value
End Set
End Property

Public Property Reg_Bal_Batch_Deposit_ID() As System.Nullable(Of Decimal)
Get
    Return m_Reg_Bal_Batch_Deposit_ID
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Reg_Bal_Batch_Deposit_ID = Value
End Set
End Property

Public Property Name_TX() As String
Get
    Return m_Name_TX
End Get
Set (ByVal Value As String)
    m_Name_TX = Value
End Set
End Property

Public Property OriginalMod_DT() As System.Nullable(Of DateTime)
  Get
    Return m_OriginalMod_DT
  End Get
  Set(Value As System.Nullable(Of DateTime))
    m_OriginalMod_DT = Value
  End Set
End Property
#End Region
End Class
