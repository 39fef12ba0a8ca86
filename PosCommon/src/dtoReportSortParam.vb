''' <summary>
''' Holds one sort option for a report: its ID, a name, a code, a Report_ID, active and default
''' flags as strings, and audit stamps, all as stored fields. The class keeps values as given and
''' checks none of them. DtoGUID and the IsInserted, HasChanges and IsDeleted flags are independent
''' of the data and set only by callers. The Serializable class serializes every field, flags
''' included.
''' </summary>
<Serializable()> _
Public Class dtoReportSortParam 
#Region " Attributes "
  Private m_Sort_Param_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' Name and code are stored separately, and neither is derived from the other.
  ''' </summary>
  Private m_Sort_Param_Name_TX As String
  Private m_Report_ID As System.Nullable(Of Decimal)
  Private m_Creat_DT As System.Nullable(Of DateTime)
  Private m_Creat_BY As String
  Private m_Mod_DT As System.Nullable(Of DateTime)
  Private m_Mod_BY As String
  Private m_Activ_YN As String
  ''' <summary>
  ''' No check limits how many instances sharing a Report_ID carry the same value here, because each
  ''' instance holds its own string.
  ''' </summary>
  Private m_Default_YN As String
  Private m_Sort_Param_CD As String
  ''' <summary>
  ''' Updated only by its own setter, never by Mod_DT.
  ''' </summary>
  Private m_OriginalMod_DT As System.Nullable(Of DateTime)

  Private m_DtoGUID As Guid
  Private m_IsInserted As Boolean
  ''' <summary>
  ''' Not raised by any setter, so a caller that changes Sort_Param_CD must set it itself.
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
Public Property Sort_Param_ID() As System.Nullable(Of Decimal)
Get
    Return m_Sort_Param_ID
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Sort_Param_ID = Value
End Set
End Property

Public Property Sort_Param_Name_TX() As String
Get
    Return m_Sort_Param_Name_TX
End Get
Set (ByVal Value As String)
    m_Sort_Param_Name_TX = Value
End Set
End Property

''' <summary>
''' When Report_ID is Nothing, Report_ID = 3 evaluates to Nothing and an If takes the false branch,
''' as it also does for Report_ID &lt;&gt; 3.
''' </summary>
Public Property Report_ID() As System.Nullable(Of Decimal)
Get
    Return m_Report_ID
End Get
Set (ByVal Value As System.Nullable(Of Decimal))
    m_Report_ID = Value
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

Public Property Sort_Param_CD() As String
Get
    Return m_Sort_Param_CD
End Get
Set (ByVal Value As String)
    m_Sort_Param_CD = Value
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
