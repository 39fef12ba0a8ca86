''' <summary>
''' Holds one cash breakdown for a register balance: a nullable Decimal field for each of the One
''' through Hundred, loose-coin, rolled-coin and other values, plus a name, a default flag and audit
''' stamps. The class only stores values. It computes no total and multiplies nothing by a face
''' value. The bookkeeping members DtoGUID, IsInserted, HasChanges and IsDeleted change only when
''' callers set them, because no data setter touches them. All fields, flags included, are
''' serialized together because the class is Serializable and excludes none.
''' </summary>
<Serializable()> _
Public Class dtoRegBalBillBreakDown 
#Region " Attributes "
  ''' <summary>
  ''' Each of these properties stores its value unchanged. No check rejects negatives or fractions,
  ''' and Decimal accepts both.
  ''' </summary>
  Private m_Bill_Breakdown_ID As System.Nullable(Of Decimal)
  Private m_Reg_Bal_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' Arithmetic on these nullable fields is lifted. With One_NR = 3 and Two_NR = Nothing, One_NR +
  ''' Two_NR gives Nothing, not 3, so a sum across the fields is Nothing if any one of them is
  ''' unset. Use GetValueOrDefault on each field where an unset value should count as zero.
  ''' </summary>
  Private m_One_NR As System.Nullable(Of Decimal)
  Private m_Two_NR As System.Nullable(Of Decimal)
  Private m_Five_Nr As System.Nullable(Of Decimal)
  Private m_Ten_Nr As System.Nullable(Of Decimal)
  Private m_Twenty_NR As System.Nullable(Of Decimal)
  Private m_Fifty_NR As System.Nullable(Of Decimal)
  Private m_Hundred_NR As System.Nullable(Of Decimal)
  ''' <summary>
  ''' Loose and rolled coins get separate fields, and the class combines neither with the other nor
  ''' with Other_NR.
  ''' </summary>
  Private m_Loose_Coins_NR As System.Nullable(Of Decimal)
  Private m_Rolled_Coins_NR As System.Nullable(Of Decimal)
  Private m_Other_NR As System.Nullable(Of Decimal)
  Private m_Name_TX As String
  Private m_Creat_DT As System.Nullable(Of DateTime)
  Private m_Creat_BY As String
  Private m_Mod_DT As System.Nullable(Of DateTime)
  Private m_Mod_BY As String
  ''' <summary>
  ''' A plain string with no check, so any text or Nothing is accepted, and nothing here limits how
  ''' many breakdowns carry the same value.
  ''' </summary>
  Private m_Default_YN As String
  ''' <summary>
  ''' Held separately from m_Mod_DT and never copied from it by either setter.
  ''' </summary>
  Private m_OriginalMod_DT As System.Nullable(Of DateTime)

  Private m_DtoGUID As Guid
  Private m_IsInserted As Boolean
  Private m_HasChanges As Boolean
  ''' <summary>
  ''' This flag only records a state. Setting it does not clear any data field or change IsInserted
  ''' or HasChanges.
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
Public Property Bill_Breakdown_ID() As System.Nullable(Of Decimal)
Get
    Return m_Bill_Breakdown_ID
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Bill_Breakdown_ID = Value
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

Public Property One_NR() As System.Nullable(Of Decimal)
Get
    Return m_One_NR
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_One_NR = Value
End Set
End Property

Public Property Two_NR() As System.Nullable(Of Decimal)
Get
    Return m_Two_NR
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Two_NR = Value
End Set
End Property

Public Property Five_Nr() As System.Nullable(Of Decimal)
Get
    Return m_Five_Nr
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Five_Nr = Value
End Set
End Property

Public Property Ten_Nr() As System.Nullable(Of Decimal)
Get
    Return m_Ten_Nr
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Ten_Nr = Value
End Set
End Property

Public Property Twenty_NR() As System.Nullable(Of Decimal)
Get
    Return m_Twenty_NR
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Twenty_NR = Value
End Set
End Property

Public Property Fifty_NR() As System.Nullable(Of Decimal)
Get
    Return m_Fifty_NR
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Fifty_NR = Value
End Set
End Property

Public Property Hundred_NR() As System.Nullable(Of Decimal)
Get
    Return m_Hundred_NR
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Hundred_NR = Value
End Set
End Property

Public Property Loose_Coins_NR() As System.Nullable(Of Decimal)
Get
    Return m_Loose_Coins_NR
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Loose_Coins_NR = Value
End Set
End Property

Public Property Rolled_Coins_NR() As System.Nullable(Of Decimal)
Get
    Return m_Rolled_Coins_NR
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Rolled_Coins_NR = Value
End Set
End Property

Public Property Other_NR() As System.Nullable(Of Decimal)
Get
    Return m_Other_NR
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Other_NR = Value
End Set
End Property

''' <summary>
''' Name_TX may be Nothing, so code that displays or compares it must allow for that.
''' </summary>
Public Property Name_TX() As String
Get
    Return m_Name_TX
End Get
Set (ByVal Value As String)
    m_Name_TX = Value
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

Public Property Default_YN() As String
Get
    Return m_Default_YN
End Get
Set (ByVal Value As String)
    m_Default_YN = Value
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
