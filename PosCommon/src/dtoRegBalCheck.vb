''' <summary>
''' Holds one check amount recorded against a register balance, plus its own ID and audit stamps, as
''' plain stored fields. The DtoGUID and the IsInserted, HasChanges and IsDeleted flags change only
''' when callers set them. Because the class is Serializable and excludes no field, the flags are
''' serialized along with the data.
''' </summary>
<Serializable()> _
Public Class dtoRegBalCheck 
#Region " Attributes "
  Private m_Reg_Bal_Check_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' A bare nullable value. Nothing in the class validates it or relates it to other instances.
  ''' </summary>
  Private m_Reg_Bal_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' Any Decimal is accepted, including zero and negatives. When several checks are summed and one
  ''' Check_Amnt_NR is Nothing, the sum is Nothing, so 50 + Nothing gives Nothing.
  ''' </summary>
  Private m_Check_Amnt_NR As System.Nullable(Of Decimal)
  Private m_Creat_DT As System.Nullable(Of DateTime)
  Private m_Creat_BY As String
  Private m_Mod_DT As System.Nullable(Of DateTime)
  Private m_Mod_BY As String
  ''' <summary>
  ''' Stays as last assigned when Mod_DT changes, because neither setter touches the other field.
  ''' </summary>
  Private m_OriginalMod_DT As System.Nullable(Of DateTime)

  Private m_DtoGUID As Guid
  Private m_IsInserted As Boolean
  ''' <summary>
  ''' Not set by any data setter, so a caller that edits Check_Amnt_NR must set this flag itself.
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
Public Property Reg_Bal_Check_ID() As System.Nullable(Of Decimal)
Get
    Return m_Reg_Bal_Check_ID
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Reg_Bal_Check_ID = Value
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

Public Property Check_Amnt_NR() As System.Nullable(Of Decimal)
Get
    Return m_Check_Amnt_NR
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Check_Amnt_NR = Value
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
