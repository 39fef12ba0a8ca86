''' <summary>
''' Carries the values of one dtoPosLoyaltyPoints record as serializable fields, each read or
''' written directly by one property. Member names are lower case, but Visual Basic is
''' case-insensitive, so VB callers can use any casing. Points, sale amount and balance are stored
''' side by side with no arithmetic between them, and no property validates its input. The DtoGUID
''' and the IsInserted, HasChanges and IsDeleted flags are set and read only by outside code.
''' </summary>
<System.Serializable()>
Public Class dtoPosLoyaltyPoints
    ''' <summary>
    ''' points_id stays Nothing until assigned, so an unkeyed object can be told apart from one with
    ''' key 0.
    ''' </summary>
    Private m_points_id As Decimal?
    ''' <summary>
    ''' cust_id, pos_sale_nr and reg_nr are plain Decimal? values, not object references; nothing
    ''' here checks them against other records.
    ''' </summary>
    Private m_cust_id As Decimal?
    Private m_pos_sale_nr As Decimal?
    ''' <summary>
    ''' points_earned_nr, sale_amnt_nr and balance_nr are stored independently. balance_nr is not
    ''' computed from points_earned_nr, so callers must keep them consistent.
    ''' </summary>
    Private m_points_earned_nr As Decimal?
    Private m_creat_dt As DateTime?
    Private m_creat_by As String
    Private m_mod_dt As DateTime?
    Private m_mod_by As String
    Private m_activ_yn As String
    Private m_sale_amnt_nr As Decimal?
    ''' <summary>
    ''' expiration_dt is not derived from sale_dt or creat_dt, and nothing checks that it falls
    ''' after either one.
    ''' </summary>
    Private m_expiration_dt As DateTime?
    Private m_sale_dt As DateTime?
    ''' <summary>
    ''' reward_id and points_earning_period_id hold key values only; nothing resolves or checks them
    ''' here.
    ''' </summary>
    Private m_reward_id As Decimal?
    ''' <summary>
    ''' bonus_cd is free text, stored as given, including Nothing.
    ''' </summary>
    Private m_bonus_cd As String
    Private m_reg_nr As Decimal?
    ''' <summary>
    ''' post_void_yn is stored as given; setting it does not change points_earned_nr or balance_nr.
    ''' </summary>
    Private m_post_void_yn As String
    Private m_notes_tx As String
    ''' <summary>
    ''' card_no_tx is kept as a String, so leading zeros and separators survive unchanged.
    ''' </summary>
    Private m_card_no_tx As String
    Private m_balance_nr As Decimal?
    Private m_points_earning_period_id As Decimal?
    ''' <summary>
    ''' m_Originalmod_dt is kept apart from m_mod_dt, and no setter copies between them.
    ''' </summary>
    Private m_Originalmod_dt As DateTime?
    ''' <summary>
    ''' Because of the Serializable attribute, formatters write these private fields by name, so
    ''' renaming or retyping one changes the serialized form.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' No data setter raises m_HasChanges; code that edits values must set it itself.
    ''' </summary>
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    ''' <summary>
    ''' Fields start at Nothing, and the three flags start at False.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            m_IsInserted = Value
        End Set
    End Property
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            m_HasChanges = Value
        End Set
    End Property
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            m_IsDeleted = Value
        End Set
    End Property
    Public Property points_id As Decimal?
        Get
            Return m_points_id
        End Get
        Set(ByVal Value As Decimal?)
            m_points_id = Value
        End Set
    End Property


    Public Property cust_id As Decimal?
        Get
            Return m_cust_id
        End Get
        Set(ByVal Value As Decimal?)
            m_cust_id = Value
        End Set
    End Property


    Public Property pos_sale_nr As Decimal?
        Get
            Return m_pos_sale_nr
        End Get
        Set(ByVal Value As Decimal?)
            m_pos_sale_nr = Value
        End Set
    End Property


    Public Property points_earned_nr As Decimal?
        Get
            Return m_points_earned_nr
        End Get
        Set(ByVal Value As Decimal?)
            m_points_earned_nr = Value
        End Set
    End Property


    Public Property creat_dt As Date?
        Get
            Return m_creat_dt
        End Get
        Set(ByVal Value As Date?)
            m_creat_dt = Value
        End Set
    End Property


    Public Property creat_by As String
        Get
            Return m_creat_by
        End Get
        Set(ByVal Value As String)
            m_creat_by = Value
        End Set
    End Property


    Public Property mod_dt As Date?
        Get
            Return m_mod_dt
        End Get
        Set(ByVal Value As Date?)
            m_mod_dt = Value
        End Set
    End Property


    Public Property mod_by As String
        Get
            Return m_mod_by
        End Get
        Set(ByVal Value As String)
            m_mod_by = Value
        End Set
    End Property


    Public Property activ_yn As String
        Get
            Return m_activ_yn
        End Get
        Set(ByVal Value As String)
            m_activ_yn = Value
        End Set
    End Property


    Public Property sale_amnt_nr As Decimal?
        Get
            Return m_sale_amnt_nr
        End Get
        Set(ByVal Value As Decimal?)
            m_sale_amnt_nr = Value
        End Set
    End Property


    Public Property expiration_dt As Date?
        Get
            Return m_expiration_dt
        End Get
        Set(ByVal Value As Date?)
            m_expiration_dt = Value
        End Set
    End Property


    Public Property sale_dt As Date?
        Get
            Return m_sale_dt
        End Get
        Set(ByVal Value As Date?)
            m_sale_dt = Value
        End Set
    End Property


    Public Property reward_id As Decimal?
        Get
            Return m_reward_id
        End Get
        Set(ByVal Value As Decimal?)
            m_reward_id = Value
        End Set
    End Property


    Public Property bonus_cd As String
        Get
            Return m_bonus_cd
        End Get
        Set(ByVal Value As String)
            m_bonus_cd = Value
        End Set
    End Property


    Public Property reg_nr As Decimal?
        Get
            Return m_reg_nr
        End Get
        Set(ByVal Value As Decimal?)
            m_reg_nr = Value
        End Set
    End Property


    Public Property post_void_yn As String
        Get
            Return m_post_void_yn
        End Get
        Set(ByVal Value As String)
            m_post_void_yn = Value
        End Set
    End Property


    Public Property notes_tx As String
        Get
            Return m_notes_tx
        End Get
        Set(ByVal Value As String)
            m_notes_tx = Value
        End Set
    End Property


    Public Property card_no_tx As String
        Get
            Return m_card_no_tx
        End Get
        Set(ByVal Value As String)
            m_card_no_tx = Value
        End Set
    End Property


    Public Property balance_nr As Decimal?
        Get
            Return m_balance_nr
        End Get
        Set(ByVal Value As Decimal?)
            m_balance_nr = Value
        End Set
    End Property


    Public Property points_earning_period_id As Decimal?
        Get
            Return m_points_earning_period_id
        End Get
        Set(ByVal Value As Decimal?)
            m_points_earning_period_id = Value
        End Set
    End Property
    Public Property Originalmod_dt As Date?
        Get
            Return m_Originalmod_dt
        End Get
        Set(ByVal Value As Date?)
            m_Originalmod_dt = Value
        End Set
    End Property

End Class
