'---------------------------------------------------------------------------------------
' Module    : dtoRefSecurityType
' DateTime  : 6/7/2006 10:18
' Purpose   : DTO that represents ref_security_type table in DB
'
'---------------------------------------------------------------------------------------
''' <summary>
''' DTO that represents ref_security_type table in DB
''' </summary>
''' <history>
''' 	6/7/2006	Created
''' 	7/9/2008 - Added OriginalMod_DT field
''' </history>
<Serializable()> _
Public Class dtoRefSecurityType

    ''' <summary>
    ''' Identifier held as Nullable Decimal with no range check, so zero, negatives or fractions are
    ''' stored as given and Nothing means unassigned. The Serializable attribute carries every
    ''' private field, flags and DtoGUID included, in a serialized instance.
    ''' </summary>
    Private m_Security_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    ''' <summary>
    ''' Nullable dates start empty. .Value throws InvalidOperationException until a value is
    ''' assigned.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    ''' <summary>
    ''' A String flag, not a Boolean. Any text is kept unchecked.
    ''' </summary>
    Private m_Activ_YN As String
    ''' <summary>
    ''' Stored apart from m_Mod_DT. No member copies one into the other.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)

    ''' <summary>
    ''' The empty body leaves DtoGUID as Guid.Empty and every other field at its type default.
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
    ''' The three state flags have no shared logic, so any mix of True and False values can be set.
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
    ''' Set only by direct assignment. Editing data properties does not change it.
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

    ''' <summary>
    ''' The getter passes back the Nullable unchanged, so callers check HasValue before using it.
    ''' </summary>
    Public Property Security_ID() As Nullable(Of Decimal)
        Get
            Return m_Security_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Security_ID = value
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
    ''' Holds the last assigned value. It is untouched when Mod_DT is set.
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
