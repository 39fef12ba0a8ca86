''' <summary>
''' Represents a terms reference row with its audit columns and change-tracking members, all as
''' fields behind simple properties. No member computes anything or enforces rules. The object only
''' stores what callers assign and returns it unchanged. The Serializable attribute makes the
''' private fields, not the properties, the unit the runtime serializer copies.
''' </summary>
<Serializable> _
Public Class dtoRefTerm
    Private m_Terms_ID As Decimal?
    Private m_Name_TX As String
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Accounting_Link_ID As String
    ''' <summary>
    ''' Decimal? admits fractional and negative day counts as well as Nothing. Nothing in this class
    ''' rounds or rejects them.
    ''' </summary>
    Private m_Term_Days_NR As Decimal?
    ''' <summary>
    ''' Only a string. The class does not stop several instances from being flagged as the default
    ''' at once.
    ''' </summary>
    Private m_Default_YN As String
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

    ''' <summary>
    ''' Starts False and stays so until a caller sets it. The class infers nothing from whether
    ''' Terms_ID has a value.
    ''' </summary>
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' A caller that edits fields must set this itself. The setters of the data properties do not
    ''' touch it.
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

    Public Property Terms_ID As Decimal?
        Get
            Return m_Terms_ID
        End Get
        Set(value As Decimal?)
            m_Terms_ID = value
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

    ''' <summary>
    ''' Stored as text, unlike the Decimal? keys above it, so values keep any formatting they were
    ''' given.
    ''' </summary>
    Public Property Accounting_Link_ID As String
        Get
            Return m_Accounting_Link_ID
        End Get
        Set(value As String)
            m_Accounting_Link_ID = value
        End Set
    End Property

    Public Property Term_Days_NR As Decimal?
        Get
            Return m_Term_Days_NR
        End Get
        Set(value As Decimal?)
            m_Term_Days_NR = value
        End Set
    End Property

    Public Property Default_YN As String
        Get
            Return m_Default_YN
        End Get
        Set(value As String)
            m_Default_YN = value
        End Set
    End Property

    ''' <summary>
    ''' Independent of Mod_DT here. Assigning Mod_DT does not change it, and the reverse holds too.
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
