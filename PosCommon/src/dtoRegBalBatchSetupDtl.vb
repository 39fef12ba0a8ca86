''' <summary>
''' Holds one batch-setup detail record as plain fields behind read/write properties, with no logic
''' beyond storing what callers assign. Identifier and number fields are Nullable(Of Decimal) and
''' dates are Nullable(Of DateTime), so an unassigned value reads as Nothing rather than zero. Four
''' bookkeeping members (DtoGUID, IsInserted, HasChanges, IsDeleted) sit beside the data, and no
''' data setter touches them, so callers decide when each is set. Because the class is Serializable
''' and excludes no field, every private field, flags included, goes into a serialized copy.
''' </summary>
<Serializable()> _
Public Class dtoRegBalBatchSetupDtl 
#Region " Attributes "
  ''' <summary>
  ''' Reading .Value on one of these nullable IDs while it is empty throws
  ''' InvalidOperationException, so check HasValue or use GetValueOrDefault first.
  ''' </summary>
  Private m_Reg_Bal_Batch_Setup_Dtl_ID As System.Nullable(Of Decimal)
  Private m_Reg_Bal_Batch_Setup_ID As System.Nullable(Of Decimal)
  Private m_Ref_Sale_Pay_CD As String
  Private m_Ref_Card_Co_CD As String
  Private m_Store_ID As System.Nullable(Of Decimal)
  Private m_Reg_No_Nr As System.Nullable(Of Decimal)
  Private m_Order_NR As System.Nullable(Of Decimal)
  Private m_Creat_DT As System.Nullable(Of DateTime)
  Private m_Creat_BY As String
  Private m_Mod_DT As System.Nullable(Of DateTime)
  Private m_Mod_BY As String
  ''' <summary>
  ''' Kept apart from m_Mod_DT: neither setter writes the other field, so after Mod_DT changes, this
  ''' still holds whatever was last assigned here.
  ''' </summary>
  Private m_OriginalMod_DT As System.Nullable(Of DateTime)

  ''' <summary>
  ''' Nothing in the class assigns this, so it keeps the Guid type's default until a caller sets
  ''' one.
  ''' </summary>
  Private m_DtoGUID As Guid
  Private m_IsInserted As Boolean
  ''' <summary>
  ''' No property setter sets this flag, so a caller that changes Store_ID or any other field must
  ''' set HasChanges itself.
  ''' </summary>
  Private m_HasChanges As Boolean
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
Public Property Reg_Bal_Batch_Setup_Dtl_ID() As System.Nullable(Of Decimal)
Get
    Return m_Reg_Bal_Batch_Setup_Dtl_ID
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Reg_Bal_Batch_Setup_Dtl_ID = Value
End Set
End Property

Public Property Reg_Bal_Batch_Setup_ID() As System.Nullable(Of Decimal)
Get
    Return m_Reg_Bal_Batch_Setup_ID
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Reg_Bal_Batch_Setup_ID = Value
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

Public Property Store_ID() As System.Nullable(Of Decimal)
Get
    Return m_Store_ID
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Store_ID = Value
End Set
End Property

Public Property Reg_No_Nr() As System.Nullable(Of Decimal)
Get
    Return m_Reg_No_Nr
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Reg_No_Nr = Value
End Set
End Property

''' <summary>
''' Comparisons on nullable values are lifted. If Order_NR is Nothing, both Order_NR = 1 and
''' Order_NR &lt;&gt; 1 yield Nothing, which an If treats as False.
''' </summary>
Public Property Order_NR() As System.Nullable(Of Decimal)
Get
    Return m_Order_NR
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Order_NR = Value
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

Public Property Creat_BY() As String
Get
    Return m_Creat_BY
End Get
Set (ByVal Value As String)
    m_Creat_BY = Value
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

Public Property Mod_BY() As String
Get
    Return m_Mod_BY
End Get
Set (ByVal Value As String)
    m_Mod_BY = Value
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
