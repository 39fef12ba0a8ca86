'---------------------------------------------------------------------------------------
' Module    : dtoRefSettingsType
' DateTime  : 6/23/2006 15:09
' Purpose   : DTO that represents ref_settings_type table in DB
'
'---------------------------------------------------------------------------------------
''' <summary>
''' DTO that represents ref_settings_type table in DB
''' </summary>
''' <history>
''' 	6/23/2006	Created
''' 	7/9/2008 - Added OriginalMod_DT field
''' </history>
<Serializable()> _
Public Class dtoRefSettingsType

    ''' <summary>
    ''' Code value for the settings type, stored as any string and Nothing until assigned.
    ''' Serializable causes every private field, flags and DtoGUID included, to be written with the
    ''' instance.
    ''' </summary>
    Private m_Ref_Settings_Type_CD As String
    Private m_Name_TX As String
    ''' <summary>
    ''' Nullable dates start without a value. Reading .Value before one is set throws
    ''' InvalidOperationException.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    ''' <summary>
    ''' Held as text, so any string or Nothing is accepted with no Y/N check.
    ''' </summary>
    Private m_Activ_YN As String
    ''' <summary>
    ''' Separate from m_Mod_DT. Nothing here derives one from the other.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)

    ''' <summary>
    ''' The empty body leaves DtoGUID as Guid.Empty, the flags False and the reference fields
    ''' Nothing.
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
    ''' No setter ties the three state flags together, so inserted, changed and deleted can all be
    ''' True at once.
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
    ''' Only a direct assignment changes this flag. Data setters leave it alone.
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

    Public Property Ref_Settings_Type_CD() As String
        Get
            Return m_Ref_Settings_Type_CD
        End Get
        Set(ByVal value As String)
            m_Ref_Settings_Type_CD = value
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
    ''' <summary>
    ''' Returns whatever was last stored. It is unaffected by changes to Mod_DT.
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
