''' <summary>
''' Carries one tax code reference row as nullable fields exposed through pass-through properties.
''' The getters and setters add no behaviour, so whatever assigns the audit fields, the flags and
''' DtoGUID lives outside this class. Because of the Serializable attribute, the private field list
''' is what the runtime serializer writes and reads.
''' </summary>
<Serializable> _
Public Class dtoRefTaxCode
    Private m_Tax_Code_ID As Decimal?
    Private m_Ref_Tax_CD As String
    Private m_Code_Name_TX As String
    Private m_Code_Description_TX As String
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_OriginalMod_DT As Date?
    ''' <summary>
    ''' The class never generates a value for this. Anything that needs a distinct identity per
    ''' object must assign it.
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

    ''' <summary>
    ''' Nothing here means the row has no numeric key yet. The setter stores Nothing as readily as a
    ''' value.
    ''' </summary>
    Public Property Tax_Code_ID As Decimal?
        Get
            Return m_Tax_Code_ID
        End Get
        Set(value As Decimal?)
            m_Tax_Code_ID = value
        End Set
    End Property

    ''' <summary>
    ''' This code and Tax_Code_ID are set independently. The class does not keep them consistent
    ''' with each other.
    ''' </summary>
    Public Property Ref_Tax_CD As String
        Get
            Return m_Ref_Tax_CD
        End Get
        Set(value As String)
            m_Ref_Tax_CD = value
        End Set
    End Property

    Public Property Code_Name_TX As String
        Get
            Return m_Code_Name_TX
        End Get
        Set(value As String)
            m_Code_Name_TX = value
        End Set
    End Property

    Public Property Code_Description_TX As String
        Get
            Return m_Code_Description_TX
        End Get
        Set(value As String)
            m_Code_Description_TX = value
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
    ''' Overwritten freely. OriginalMod_DT at the end of the class is a separate slot and is not
    ''' updated when this one changes.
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
