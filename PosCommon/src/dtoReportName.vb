''' <summary>
''' Holds one report definition: an ID, a name, category and type codes, file name text, active and
''' default flags as strings, and audit stamps, all as stored fields. No member validates these
''' values or links them together, so the class keeps what it is given. DtoGUID, IsInserted,
''' HasChanges and IsDeleted are separate bookkeeping values set only by callers. All fields, these
''' included, are serialized, because the class is Serializable and excludes none.
''' </summary>
<Serializable()> _
Public Class dtoReportName 
#Region " Attributes "
  Private m_Report_ID As System.Nullable(Of Decimal)
  Private m_Report_Name_TX As String
  Private m_Report_Category_CD As String
  Private m_Creat_DT As System.Nullable(Of DateTime)
  Private m_Creat_BY As String
  Private m_Mod_DT As System.Nullable(Of DateTime)
  Private m_Mod_BY As String
  ''' <summary>
  ''' Activ_YN and Default_YN are plain strings, so any text or Nothing is stored. No check limits
  ''' them to particular values or ties one to the other.
  ''' </summary>
  Private m_Activ_YN As String
  Private m_Default_YN As String
  Private m_Report_Type_CD As String
  ''' <summary>
  ''' Stored as given. The class does not check that the text names an existing file or has any
  ''' particular extension.
  ''' </summary>
  Private m_Report_FileName_TX As String
  ''' <summary>
  ''' Not refreshed when Mod_DT is set, because each date changes only through its own property.
  ''' </summary>
  Private m_OriginalMod_DT As System.Nullable(Of DateTime)

  Private m_DtoGUID As Guid
  Private m_IsInserted As Boolean
  ''' <summary>
  ''' Not set by Report_Name_TX or any other data setter, so callers mark changes themselves.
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
''' <summary>
''' When Report_ID is Nothing, comparing it to a number gives Nothing, which an If treats as False.
''' Then Report_ID = 7 and Report_ID &lt;&gt; 7 both fail.
''' </summary>
Public Property Report_ID() As System.Nullable(Of Decimal)
Get
    Return m_Report_ID
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Report_ID = Value
End Set
End Property

Public Property Report_Name_TX() As String
Get
    Return m_Report_Name_TX
End Get
Set (ByVal Value As String)
    m_Report_Name_TX = Value
End Set
End Property

Public Property Report_Category_CD() As String
Get
    Return m_Report_Category_CD
End Get
Set (ByVal Value As String)
    m_Report_Category_CD = Value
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

Public Property Default_YN() As String
Get
    Return m_Default_YN
End Get
Set (ByVal Value As String)
    m_Default_YN = Value
End Set
End Property

Public Property Report_Type_CD() As String
Get
    Return m_Report_Type_CD
End Get
Set (ByVal Value As String)
    m_Report_Type_CD = Value
End Set
End Property

Public Property Report_FileName_TX() As String
Get
    Return m_Report_FileName_TX
End Get
Set (ByVal Value As String)
    m_Report_FileName_TX = Value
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
