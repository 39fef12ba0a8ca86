''' <summary>
''' Holds one settings row as a flat, serializable set of values. Each property reads and writes its
''' own private field, with no validation, conversion or side effects, so a caller gets back exactly
''' what was stored. Nullable Decimal and DateTime members let a missing value be told apart from
''' zero or a real date. The _YN and text members are plain strings, and no set of allowed values is
''' enforced here. The tracking members DtoGUID, IsInserted, HasChanges and IsDeleted hold only what
''' callers put in them.
''' </summary>
<Serializable>
Public Class dtoV_Pos_Settings_Manager

    ''' <summary>
    ''' Formatters that honor &lt;Serializable&gt;, such as BinaryFormatter, write these private
    ''' fields by name. Renaming or retyping one breaks reading data saved before the change.
    ''' </summary>
    Private m_SETTING_ID As Decimal?
    Private m_Name_TX As String
    Private m_Value_Tx As String
    Private m_Store_ID As Decimal?
    Private m_REG_NO_NR As Decimal?
    Private m_ENCRYPT_YN As String
    Private m_Ref_POS_Settings_Type_CD As String
    Private m_Creat_DT As DateTime?
    Private m_creat_by As String
    Private m_MOD_DT As DateTime?
    Private m_mod_by As String
    Private m_Activ_YN As String
    Private m_Default_Value_TX As String
    Private m_Acceptable_Values_TX As String
    Private m_Explanation_TX As String
    Private m_OriginalMOD_DT As DateTime?

    ''' <summary>
    ''' This is the object's own identity, separate from SETTING_ID. Nothing in this class assigns
    ''' it, so it keeps the Guid type's default until a caller sets it.
    ''' </summary>
    Public Property DtoGUID As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property
    Private m_DtoGUID As System.Guid

    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            ' VB identifiers are case-insensitive, so Value here binds to the setter's value
            ' parameter.
            m_IsInserted = Value
        End Set
    End Property
    Private m_IsInserted As Boolean

    ''' <summary>
    ''' None of the data setters raise this flag. Code that edits Value_Tx or any other member must
    ''' set it itself if later steps rely on it.
    ''' </summary>
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property
    Private m_HasChanges As Boolean

    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' Because the type is nullable, a missing id (Nothing, HasValue False) stays distinct from a
    ''' stored 0 (HasValue True, Value 0).
    ''' </summary>
    Public Property SETTING_ID() As Decimal?
        Get
            Return m_SETTING_ID
        End Get
        Set(ByVal value As Decimal?)
            m_SETTING_ID = value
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
    Public Property Value_Tx() As String
        Get
            Return m_Value_Tx
        End Get
        Set(ByVal value As String)
            m_Value_Tx = value
        End Set
    End Property
    Public Property Store_ID() As Decimal?
        Get
            Return m_Store_ID
        End Get
        Set(ByVal value As Decimal?)
            m_Store_ID = value
        End Set
    End Property
    Public Property REG_NO_NR() As Decimal?
        Get
            Return m_REG_NO_NR
        End Get
        Set(ByVal value As Decimal?)
            m_REG_NO_NR = value
        End Set
    End Property
    Public Property ENCRYPT_YN() As String
        Get
            Return m_ENCRYPT_YN
        End Get
        Set(ByVal value As String)
            m_ENCRYPT_YN = value
        End Set
    End Property
    Public Property Ref_POS_Settings_Type_CD() As String
        Get
            Return m_Ref_POS_Settings_Type_CD
        End Get
        Set(ByVal value As String)
            m_Ref_POS_Settings_Type_CD = value
        End Set
    End Property
    Public Property Creat_DT() As DateTime?
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As DateTime?)
            m_Creat_DT = value
        End Set
    End Property
    Public Property creat_by() As String
        Get
            Return m_creat_by
        End Get
        Set(ByVal value As String)
            m_creat_by = value
        End Set
    End Property
    Public Property MOD_DT() As DateTime?
        Get
            Return m_MOD_DT
        End Get
        Set(ByVal value As DateTime?)
            m_MOD_DT = value
        End Set
    End Property
    Public Property mod_by() As String
        Get
            Return m_mod_by
        End Get
        Set(ByVal value As String)
            m_mod_by = value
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
    ''' This is kept apart from Value_Tx. Nothing here falls back to it when Value_Tx is Nothing, so
    ''' any fallback is the reader's job.
    ''' </summary>
    Public Property Default_Value_TX() As String
        Get
            Return m_Default_Value_TX
        End Get
        Set(ByVal value As String)
            m_Default_Value_TX = value
        End Set
    End Property
    Public Property Acceptable_Values_TX() As String
        Get
            Return m_Acceptable_Values_TX
        End Get
        Set(ByVal value As String)
            m_Acceptable_Values_TX = value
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
    ''' This is independent of MOD_DT: neither setter copies into the other. After a later change to
    ''' MOD_DT, this member keeps its earlier value until a caller overwrites it.
    ''' </summary>
    Public Property OriginalMOD_DT() As DateTime?
        Get
            Return m_OriginalMOD_DT
        End Get
        Set(ByVal value As DateTime?)
            m_OriginalMOD_DT = value
        End Set
    End Property

End Class
