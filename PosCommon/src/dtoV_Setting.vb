''' <summary>
''' Holds one setting row, with its value in text and binary form plus descriptive columns, as a
''' serializable object that only stores what callers assign. Each property passes straight through
''' to one private field; no member chooses between Value_TX, Value_BL and Default_Value_TX, checks
''' a value against Acceptable_Values_TX or acts on Encrypt_YN. Several audit members use different
''' casing from the other DTO classes (creat_by, mod_by, MOD_DT, OriginalMOD_DT); VB name lookup
''' ignores that, but case-sensitive matching by name, such as default reflection lookups, does not.
''' </summary>
<Serializable()>
Public Class dtoV_Setting


#Region " Property Definitions "

    Private m_Setting_ID As Decimal?
    Private m_Ref_Setting_CD As String
    ''' <summary>
    ''' Value_TX and Value_BL are independent; setting one leaves the other as it was, so a reader
    ''' must know which form a given setting uses.
    ''' </summary>
    Private m_Value_TX As String
    Private m_Store_ID As Decimal?
    Private m_User_ID As Decimal?
    Private m_Creat_DT As Date?
    Private m_creat_by As String
    Private m_MOD_DT As Date?
    Private m_mod_by As String
    Private m_Activ_YN As String
    Private m_Encrypt_YN As String
    ''' <summary>
    ''' The array is held by reference: Value_BL returns the same array it was given, so changing
    ''' its bytes through either reference changes the value stored in this instance.
    ''' </summary>
    Private m_Value_BL As Byte()
    Private m_Setting_Group_CD As String
    Private m_Ref_Settings_Type_CD As String
    Private m_Default_Value_TX As String
    ''' <summary>
    ''' Stored as one unparsed string; any list format inside it is interpreted by the caller, not
    ''' here.
    ''' </summary>
    Private m_Acceptable_Values_TX As String
    Private m_Explanation_TX As String

    ''' <summary>
    ''' Only the OriginalMOD_DT property touches this field; nothing in the class copies MOD_DT into
    ''' it.
    ''' </summary>
    Private m_OriginalMOD_DT As Date?

#End Region

#Region " Support for Databinding and Dto Status "

    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Returns the GUID of this Dto
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>Guid.Empty represents no Guid set.
    ''' All Dtos returned from Server have Guids.</remarks>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Status flags start False and change only through their setters; assigning Value_TX or any
    ''' other data property does not set HasChanges.
    ''' </summary>
    Private m_IsInserted As Boolean = False
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Private m_HasChanges As Boolean = False
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Private m_IsDeleted As Boolean = False
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property


#End Region

#Region " Property Get/Set Methods "

    Public Property Setting_ID() As Decimal?
        Get
            Return Me.m_Setting_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Setting_ID = Value
        End Set
    End Property

    Public Property Ref_Setting_CD() As String
        Get
            Return Me.m_Ref_Setting_CD
        End Get
        Set(ByVal Value As String)
            Me.m_Ref_Setting_CD = Value
        End Set
    End Property

    Public Property Value_TX() As String
        Get
            Return Me.m_Value_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Value_TX = Value
        End Set
    End Property

    Public Property Store_ID() As Decimal?
        Get
            Return Me.m_Store_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_Store_ID = Value
        End Set
    End Property

    Public Property User_ID() As Decimal?
        Get
            Return Me.m_User_ID
        End Get
        Set(ByVal Value As Decimal?)
            Me.m_User_ID = Value
        End Set
    End Property

    Public Property Creat_DT() As Date?
        Get
            Return Me.m_Creat_DT
        End Get
        Set(ByVal Value As Date?)
            Me.m_Creat_DT = Value
        End Set
    End Property

    Public Property creat_by() As String
        Get
            Return Me.m_creat_by
        End Get
        Set(ByVal Value As String)
            Me.m_creat_by = Value
        End Set
    End Property

    Public Property MOD_DT() As Date?
        Get
            Return Me.m_MOD_DT
        End Get
        Set(ByVal Value As Date?)
            Me.m_MOD_DT = Value
        End Set
    End Property

    Public Property mod_by() As String
        Get
            Return Me.m_mod_by
        End Get
        Set(ByVal Value As String)
            Me.m_mod_by = Value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Activ_YN = Value
        End Set
    End Property

    Public Property Encrypt_YN() As String
        Get
            Return Me.m_Encrypt_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Encrypt_YN = Value
        End Set
    End Property

    ''' <summary>
    ''' Nothing is a valid value and is returned as Nothing, not as an empty array, so readers must
    ''' check for it before using Length.
    ''' </summary>
    Public Property Value_BL() As Byte()
        Get
            Return Me.m_Value_BL
        End Get
        Set(ByVal Value As Byte())
            Me.m_Value_BL = Value
        End Set
    End Property

    Public Property Setting_Group_CD() As String
        Get
            Return Me.m_Setting_Group_CD
        End Get
        Set(ByVal Value As String)
            Me.m_Setting_Group_CD = Value
        End Set
    End Property

    Public Property Ref_Settings_Type_CD() As String
        Get
            Return Me.m_Ref_Settings_Type_CD
        End Get
        Set(ByVal Value As String)
            Me.m_Ref_Settings_Type_CD = Value
        End Set
    End Property

    Public Property Default_Value_TX() As String
        Get
            Return Me.m_Default_Value_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Default_Value_TX = Value
        End Set
    End Property

    Public Property Acceptable_Values_TX() As String
        Get
            Return Me.m_Acceptable_Values_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Acceptable_Values_TX = Value
        End Set
    End Property

    Public Property Explanation_TX() As String
        Get
            Return Me.m_Explanation_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Explanation_TX = Value
        End Set
    End Property

#Region " Original Values for Concurrency "
    ''' <summary>
    ''' Only stores and returns the value, so any comparison with MOD_DT happens outside this class.
    ''' </summary>
    Public Property OriginalMOD_DT() As Date?
        Get
            Return m_OriginalMOD_DT
        End Get
        Set(ByVal Value As Date?)
            m_OriginalMOD_DT = Value
        End Set
    End Property
#End Region

#End Region

End Class
