''' <summary>
''' Holds one transfer status reference row keyed by a text code, with audit columns and
''' change-tracking members. Its properties only read and write backing fields, so all rules for
''' codes, flags and dates sit in the code that uses it. Because it is Serializable, the runtime
''' serializer copies it field by field.
''' </summary>
<Serializable> _
Public Class dtoRefTransferSts
    ''' <summary>
    ''' Text key. It may be Nothing on a new instance, and the class neither trims it nor changes
    ''' its case.
    ''' </summary>
    Private m_Ref_Transfer_Sts_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_OriginalMod_DT As Date?
    ''' <summary>
    ''' The class never assigns this. A caller that needs to tell instances apart must set it.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Independent of the other flags. Nothing here prevents IsInserted and IsDeleted from both
    ''' being True.
    ''' </summary>
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Public Property Ref_Transfer_Sts_CD As String
        Get
            Return m_Ref_Transfer_Sts_CD
        End Get
        Set(value As String)
            m_Ref_Transfer_Sts_CD = value
        End Set
    End Property

    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
        End Set
    End Property

    Public Property Creat_DT As Date?
        Get
            Return m_Creat_DT
        End Get
        Set(value As Date?)
            m_Creat_DT = value
        End Set
    End Property

    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this does not alter OriginalMod_DT. The two can be compared only if a caller filled
    ''' both.
    ''' </summary>
    Public Property Mod_DT As Date?
        Get
            Return m_Mod_DT
        End Get
        Set(value As Date?)
            m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property

    ''' <summary>
    ''' No check on the value. Nothing, an empty string or any other text is stored as given.
    ''' </summary>
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property OriginalMod_DT As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Date?)
            m_OriginalMod_DT = value
        End Set
    End Property

End Class
