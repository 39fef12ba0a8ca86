''' <summary>
''' Carries one level record: an identifier, a name, creation and modification stamps with their
''' user names, an active marker, the originally loaded modification date and tracking flags. Each
''' property reads or writes its field directly, with no validation or automatic stamping. The class
''' is Serializable with default field serialization, so the private field names and types define
''' what formatters write.
''' </summary>
<Serializable()> _
Public Class dtoLevels
    ''' <summary>
    ''' Levels_ID is Nothing until assigned; GetValueOrDefault() would turn that into 0, and .Value
    ''' would throw InvalidOperationException.
    ''' </summary>
    Private m_Levels_ID As Nullable(Of Decimal)
    Public Property Levels_ID() As Nullable(Of Decimal)
        Get
            Return m_Levels_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Levels_ID = value
        End Set
    End Property

    Private m_Name_TX As String
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            m_Name_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Creat_DT and Mod_DT are never filled in automatically, and nothing checks that Mod_DT falls
    ''' on or after Creat_DT.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of Date)
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_Creat_DT = value
        End Set
    End Property

    Private m_Mod_DT As Nullable(Of Date)
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_Mod_DT = value
        End Set
    End Property

    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property

    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property

    ''' <summary>
    ''' Activ_YN is an unchecked string, not a Boolean.
    ''' </summary>
    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    ''' <summary>
    ''' OriginalMod_DT stays separate from Mod_DT; this class does not copy between them.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    Public Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_OriginalMod_DT = value
        End Set
    End Property

    ''' <summary>
    ''' DtoGUID is not generated here and holds the default Guid until a caller assigns one.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' HasChanges, IsInserted and IsDeleted start False and change only by direct assignment, never
    ''' through the other setters.
    ''' </summary>
    Private m_HasChanges As Boolean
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


End Class
