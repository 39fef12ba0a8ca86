''' <summary>
''' Holds one archive reference record: a numeric ID, a name, audit columns, a GUID and three change
''' flags. It is serializable, and each accessor only stores or returns its own private field, so no
''' value is derived or checked.
''' </summary>
<Serializable()>
Public Class dtoRefArchiveDB

    Private m_Ref_Archive_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Unlike the text codes on the other reference classes here, this key is a nullable Decimal.
    ''' It reads as Nothing until assigned, and Nothing is not equal to 0D.
    ''' </summary>
    Public Property Ref_Archive_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Ref_Archive_ID
        End Get
        Set(value As System.Nullable(Of Decimal))
            m_Ref_Archive_ID = value
        End Set
    End Property

    Private m_Name_TX As String
    ''' <summary>
    ''' Free text stored exactly as given; no length or format check is made.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
        End Set
    End Property

    Private m_Creat_DT As System.Nullable(Of System.DateTime)
    ''' <summary>
    ''' Nothing until set; the class never stamps the current time, so callers must supply it along
    ''' with Creat_BY.
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of System.DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            m_Creat_DT = value
        End Set
    End Property

    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property

    Private m_Mod_DT As System.Nullable(Of System.DateTime)
    Public Property Mod_DT() As System.Nullable(Of System.DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            m_Mod_DT = value
        End Set
    End Property

    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property

    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

    Private m_OriginalMod_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' Only callers write this value; no setter copies Mod_DT into it, so the two differ after a
    ''' Mod_DT change until the caller updates this one.
    ''' </summary>
    Public Property OriginalMod_DT() As System.Nullable(Of System.DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As System.Nullable(Of System.DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property

    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Keeps Guid's default until a caller assigns one.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Private m_IsInserted As Boolean
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Private m_HasChanges As Boolean
    ''' <summary>
    ''' Not raised by any setter; callers mark it after changing Name_TX or other fields.
    ''' </summary>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    ''' <summary>
    ''' Independent of IsInserted and HasChanges; any combination of the three is stored as given.
    ''' </summary>
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

End Class
