''' <summary>
''' Keeps one unit reference row with a numeric key, a name, two external code strings and the usual
''' audit and change-tracking members. The properties are thin wrappers over private fields, with no
''' validation, defaults or side effects. Serializable lets the runtime serializer copy the fields
''' directly, so changing a field's name or type changes the serialized shape.
''' </summary>
<Serializable> _
Public Class dtoRefUnit
    ''' <summary>
    ''' Nothing until a caller assigns it. The class does not generate keys.
    ''' </summary>
    Private m_Unit_ID As Decimal?
    Private m_Unit_Name_TX As String
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' This field and the next are plain text and independent of each other. The class does not
    ''' translate between them or check their format.
    ''' </summary>
    Private m_Invatron_Code_TX As String
    Private m_EDI_Code_TX As String
    Private m_OriginalMod_DT As Date?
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

    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' No property setter in this class raises this flag, so edits go unnoticed unless the caller
    ''' sets it.
    ''' </summary>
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

    Public Property Unit_ID As Decimal?
        Get
            Return m_Unit_ID
        End Get
        Set(value As Decimal?)
            m_Unit_ID = value
        End Set
    End Property

    Public Property Unit_Name_TX As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(value As String)
            m_Unit_Name_TX = value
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
    ''' Left as Nothing unless set. There is no automatic timestamp on edit.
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
    ''' Accepts Nothing and any text, so readers should not assume only Y or N appears.
    ''' </summary>
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Invatron_Code_TX As String
        Get
            Return m_Invatron_Code_TX
        End Get
        Set(value As String)
            m_Invatron_Code_TX = value
        End Set
    End Property

    Public Property EDI_Code_TX As String
        Get
            Return m_EDI_Code_TX
        End Get
        Set(value As String)
            m_EDI_Code_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Unrelated to Mod_DT inside this class. Callers fill each of the two separately.
    ''' </summary>
    Public Property OriginalMod_DT As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Date?)
            m_OriginalMod_DT = value
        End Set
    End Property

End Class
