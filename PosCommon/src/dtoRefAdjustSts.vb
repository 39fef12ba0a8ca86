''' <summary>
''' Holds one adjustment-status reference record: a text code, its name, audit columns, a GUID and
''' three change flags. It is a serializable object whose accessors only read and write their own
''' fields, with no validation and no links between properties.
''' </summary>
<Serializable()>
Public Class dtoRefAdjustSts

    Private m_Ref_Adjust_Sts_CD As String
    ''' <summary>
    ''' Held as text with no check against known codes; any string, including Nothing, is stored.
    ''' </summary>
    Public Property Ref_Adjust_Sts_CD() As String
        Get
            Return m_Ref_Adjust_Sts_CD
        End Get
        Set(value As String)
            m_Ref_Adjust_Sts_CD = value
        End Set
    End Property

    Private m_Name_TX As String
    ''' <summary>
    ''' Display text kept separately from the code; changing one never updates the other.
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
    ''' <summary>
    ''' A String, not a Boolean, so any text is accepted. Callers must compare it using the exact
    ''' stored value.
    ''' </summary>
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
    ''' Only callers write this value; no setter copies Mod_DT into it. Comparing the two yields
    ''' Nothing, which fails an If, when either is Nothing.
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
    ''' Never generated by the class; it keeps Guid's default until assigned.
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
    ''' No setter raises this flag; callers set it themselves.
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
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

End Class
