'---------------------------------------------------------------------------------------
' Module    : dtoRefSetting
' DateTime  : 5/17/2006 15:24
' Purpose   : DTO that represents ref_setting table in DB
'
'---------------------------------------------------------------------------------------
''' <summary>
''' DTO that represents ref_setting table in DB
''' </summary>
''' <history>
'''     5/17/2006    Created
'''     7/9/2008     Added OriginalMod_DT property
''' </history>
<Serializable()> _
Public Class dtoRefSetting

    ''' <summary>
    ''' Code value for the setting, accepted as any string and Nothing until assigned. Because the
    ''' class is Serializable, all private fields, including the flags and DtoGUID, are part of a
    ''' serialized instance.
    ''' </summary>
    Private m_Ref_Setting_CD As String
    Private m_Name_TX As String
    ''' <summary>
    ''' The nullable dates begin without a value. .Value throws InvalidOperationException in that
    ''' state.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    ''' <summary>
    ''' Free-text flag. No check limits it to Y or N.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Explanation_TX As String
    ''' <summary>
    ''' Plain text with no parsing here. This class never checks Default_Value_TX against it, so a
    ''' default outside the listed values is stored without complaint.
    ''' </summary>
    Private m_Acceptable_Values_TX As String
    ''' <summary>
    ''' Stored as text regardless of what kind of value the setting holds. Any conversion is left to
    ''' the code that reads it.
    ''' </summary>
    Private m_Default_Value_TX As String
    ''' <summary>
    ''' Independent of m_Mod_DT. No member copies between them.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)

    ''' <summary>
    ''' Nothing is initialised, so strings are Nothing, nullables have no value, flags are False and
    ''' DtoGUID is Guid.Empty.
    ''' </summary>
    Public Sub New()
        'default constructor
    End Sub
    Private m_DtoGUID As System.Guid
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted are set independently. No setter keeps them consistent
    ''' with each other.
    ''' </summary>
    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Private m_HasChanges As Boolean
    ''' <summary>
    ''' Assigning Explanation_TX, Default_Value_TX or any other data property does not raise this
    ''' flag.
    ''' </summary>
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Public Property Ref_Setting_CD() As String
        Get
            Return m_Ref_Setting_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Setting_CD = value
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            m_Name_TX = value
        End Set
    End Property
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Creat_DT = value
        End Set
    End Property
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_Mod_DT = value
        End Set
    End Property
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property
    Public Property Explanation_TX() As String
        Get
            Return m_Explanation_TX
        End Get
        Set(ByVal value As String)
            m_Explanation_TX = value
        End Set
    End Property
    ''' <summary>
    ''' Returned exactly as stored. No splitting or validation happens here.
    ''' </summary>
    Public Property Acceptable_Values_TX() As String
        Get
            Return m_Acceptable_Values_TX
        End Get
        Set(ByVal value As String)
            m_Acceptable_Values_TX = value
        End Set
    End Property
    Public Property Default_Value_TX() As String
        Get
            Return m_Default_Value_TX
        End Get
        Set(ByVal value As String)
            m_Default_Value_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Keeps its last assigned value. It is not updated by assigning Mod_DT.
    ''' </summary>
    Public Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property
End Class
