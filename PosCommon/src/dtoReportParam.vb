''' <summary>
''' Holds one report parameter entry: its ID, a parameter name, a label name, an active flag, a
''' Report_ID and audit stamps, as plain fields. Nothing in the class checks Report_ID against
''' anything, so it is kept as given. DtoGUID and the three state flags are set only by callers. All
''' fields serialize together because the class is Serializable and excludes none.
''' </summary>
<Serializable()> _
Public Class dtoReportParam 
#Region " Attributes "
  Private m_Report_Param_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' Parameter name and label name are separate fields, and setting one never changes the other.
  ''' </summary>
  Private m_Report_Param_Name_TX As String
  Private m_Creat_DT As System.Nullable(Of DateTime)
  Private m_Creat_BY As String
  Private m_Mod_DT As System.Nullable(Of DateTime)
  Private m_Mod_BY As String
  ''' <summary>
  ''' Any string or Nothing is accepted, and no check restricts the value.
  ''' </summary>
  Private m_Activ_YN As String
  ''' <summary>
  ''' Nullable, so an entry may carry no Report_ID at all, and reading .Value then throws
  ''' InvalidOperationException.
  ''' </summary>
  Private m_Report_ID As System.Nullable(Of Decimal)
  Private m_Report_Label_Name_TX As String
  ''' <summary>
  ''' Left as last assigned when Mod_DT changes.
  ''' </summary>
  Private m_OriginalMod_DT As System.Nullable(Of DateTime)

  Private m_DtoGUID As Guid
  Private m_IsInserted As Boolean
  ''' <summary>
  ''' Setters never raise this flag, so it stays False after construction until a caller sets it.
  ''' </summary>
  Private m_HasChanges As Boolean
  ''' <summary>
  ''' Setting it leaves every data field in place.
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
Public Property Report_Param_ID() As System.Nullable(Of Decimal)
Get
    Return m_Report_Param_ID
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Report_Param_ID = Value
End Set
End Property

Public Property Report_Param_Name_TX() As String
Get
    Return m_Report_Param_Name_TX
End Get
Set (ByVal Value As String)
    m_Report_Param_Name_TX = Value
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

Public Property Activ_YN() As String
Get
    Return m_Activ_YN
End Get
Set (ByVal Value As String)
    m_Activ_YN = Value
End Set
End Property

Public Property Report_ID() As System.Nullable(Of Decimal)
Get
    Return m_Report_ID
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Report_ID = Value
End Set
End Property

Public Property Report_Label_Name_TX() As String
Get
    Return m_Report_Label_Name_TX
End Get
Set (ByVal Value As String)
    m_Report_Label_Name_TX = Value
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
