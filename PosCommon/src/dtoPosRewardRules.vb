''' <summary>
''' Defines one reward rule as a serializable value object. The rule includes how points are earned
''' and redeemed (unit codes and amounts), how far it reaches (department, category, sub-category,
''' item and store ids), its date window, and its expiration, compounding, cap and rollover
''' settings. Every property is a plain wrapper over a private field, so no rule is validated or
''' applied here. Callers interpret the codes and flags, maintain the change-tracking Booleans and
''' DtoGUID, and keep Originalmod_dt beside mod_dt.
''' </summary>
<Serializable()>
Public Class dtoPosRewardRules
    Public Sub New()
    End Sub

    ''' <summary>
    ''' The constructor never assigns this value, so it stays at the Guid default until a caller
    ''' sets it.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' IsInserted, HasChanges and IsDeleted are independent, and none of the setters below touch
    ''' them; editing a property does not raise HasChanges.
    ''' </summary>
    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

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


    ''' <summary>
    ''' Nothing marks a rule that has no id yet, which is distinct from an id of 0.
    ''' </summary>
    Private m_reward_rule_id As Decimal?
    Public Property reward_rule_id As Decimal?
        Get
            Return m_reward_rule_id
        End Get
        Set(value As Decimal?)
            m_reward_rule_id = value
        End Set
    End Property

    Private m_name_tx As String
    Public Property name_tx As String
        Get
            Return m_name_tx
        End Get
        Set(value As String)
            m_name_tx = value
        End Set
    End Property

    Private m_creat_dt As Date?
    Public Property creat_dt As Date?
        Get
            Return m_creat_dt
        End Get
        Set(value As Date?)
            m_creat_dt = value
        End Set
    End Property

    Private m_creat_by As String
    Public Property creat_by As String
        Get
            Return m_creat_by
        End Get
        Set(value As String)
            m_creat_by = value
        End Set
    End Property

    Private m_mod_dt As Date?
    Public Property mod_dt As Date?
        Get
            Return m_mod_dt
        End Get
        Set(value As Date?)
            m_mod_dt = value
        End Set
    End Property

    Private m_mod_by As String
    Public Property mod_by As String
        Get
            Return m_mod_by
        End Get
        Set(value As String)
            m_mod_by = value
        End Set
    End Property

    Private m_activ_yn As String
    Public Property activ_yn As String
        Get
            Return m_activ_yn
        End Get
        Set(value As String)
            m_activ_yn = value
        End Set
    End Property

    ''' <summary>
    ''' A free String. No set of allowed codes is checked here.
    ''' </summary>
    Private m_ref_reward_cd As String
    Public Property ref_reward_cd As String
        Get
            Return m_ref_reward_cd
        End Get
        Set(value As String)
            m_ref_reward_cd = value
        End Set
    End Property

    ''' <summary>
    ''' Stored unrounded. The class does not relate it to earn_amnt_nr or redeem_amnt_nr, so callers
    ''' must decide which amount applies.
    ''' </summary>
    Private m_points_amnt_nr As Decimal?
    Public Property points_amnt_nr As Decimal?
        Get
            Return m_points_amnt_nr
        End Get
        Set(value As Decimal?)
            m_points_amnt_nr = value
        End Set
    End Property


    ''' <summary>
    ''' Kept apart from amnt_nr and never compared with it, so a cap below the amount is accepted
    ''' unchanged.
    ''' </summary>
    Private m_max_discount_nr As Decimal?
    Public Property max_discount_nr As Decimal?
        Get
            Return m_max_discount_nr
        End Get
        Set(value As Decimal?)
            m_max_discount_nr = value
        End Set
    End Property


    Private m_amnt_nr As Decimal?
    Public Property amnt_nr As Decimal?
        Get
            Return m_amnt_nr
        End Get
        Set(value As Decimal?)
            m_amnt_nr = value
        End Set
    End Property


    ''' <summary>
    ''' The code is held as text, and the class computes no expiry date from it or from
    ''' rollover_months_nr.
    ''' </summary>
    Private m_expiration_cd As String
    Public Property expiration_cd As String
        Get
            Return m_expiration_cd
        End Get
        Set(value As String)
            m_expiration_cd = value
        End Set
    End Property

    ''' <summary>
    ''' allow_compounding_yn and points_cap_yn accept any String, including Nothing. They are not
    ''' restricted to single letters.
    ''' </summary>
    Private m_allow_compounding_yn As String
    Public Property allow_compounding_yn As String
        Get
            Return m_allow_compounding_yn
        End Get
        Set(value As String)
            m_allow_compounding_yn = value
        End Set
    End Property

    Private m_points_cap_yn As String
    Public Property points_cap_yn As String
        Get
            Return m_points_cap_yn
        End Get
        Set(value As String)
            m_points_cap_yn = value
        End Set
    End Property

    ''' <summary>
    ''' dept_id, category_id, sub_category_id and item_id are independent nullable ids. Any mix of
    ''' them may be set or left Nothing, and the class does not check that they belong together.
    ''' </summary>
    Private m_dept_id As Decimal?
    Public Property dept_id As Decimal?
        Get
            Return m_dept_id
        End Get
        Set(value As Decimal?)
            m_dept_id = value
        End Set
    End Property

    Private m_category_id As Decimal?
    Public Property category_id As Decimal?
        Get
            Return m_category_id
        End Get
        Set(value As Decimal?)
            m_category_id = value
        End Set
    End Property

    Private m_sub_category_id As Decimal?
    Public Property sub_category_id As Decimal?
        Get
            Return m_sub_category_id
        End Get
        Set(value As Decimal?)
            m_sub_category_id = value
        End Set
    End Property

    Private m_item_id As Decimal?
    Public Property item_id As Decimal?
        Get
            Return m_item_id
        End Get
        Set(value As Decimal?)
            m_item_id = value
        End Set
    End Property


    ''' <summary>
    ''' Decimal? like the store ids on dtoPosReg and dtoPosSaleDtlForReturn. Nothing leaves the rule
    ''' unassigned to a store.
    ''' </summary>
    Private m_store_id As Decimal?
    Public Property store_id As Decimal?
        Get
            Return m_store_id
        End Get
        Set(value As Decimal?)
            m_store_id = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as given, with no check against zero or negative values.
    ''' </summary>
    Private m_qualifier_amnt_nr As Decimal?
    Public Property qualifier_amnt_nr As Decimal?
        Get
            Return m_qualifier_amnt_nr
        End Get
        Set(value As Decimal?)
            m_qualifier_amnt_nr = value
        End Set
    End Property

    ''' <summary>
    ''' The class does not check start_dt against end_dt, and either date may be Nothing to leave
    ''' that side open.
    ''' </summary>
    Private m_start_dt As Date?
    Public Property start_dt As Date?
        Get
            Return m_start_dt
        End Get
        Set(value As Date?)
            m_start_dt = value
        End Set
    End Property

    Private m_end_dt As Date?
    Public Property end_dt As Date?
        Get
            Return m_end_dt
        End Get
        Set(value As Date?)
            m_end_dt = value
        End Set
    End Property

    ''' <summary>
    ''' earn_unit_cd and earn_amnt_nr are separate fields, so one can be set without the other.
    ''' Callers must treat a code without an amount, or the reverse, as incomplete.
    ''' </summary>
    Private m_earn_unit_cd As String
    Public Property earn_unit_cd As String
        Get
            Return m_earn_unit_cd
        End Get
        Set(value As String)
            m_earn_unit_cd = value
        End Set
    End Property

    Private m_earn_amnt_nr As Decimal?
    Public Property earn_amnt_nr As Decimal?
        Get
            Return m_earn_amnt_nr
        End Get
        Set(value As Decimal?)
            m_earn_amnt_nr = value
        End Set
    End Property

    ''' <summary>
    ''' redeem_unit_cd and redeem_amnt_nr follow the same pattern as the earn pair: both are
    ''' unvalidated and independently nullable.
    ''' </summary>
    Private m_redeem_unit_cd As String
    Public Property redeem_unit_cd As String
        Get
            Return m_redeem_unit_cd
        End Get
        Set(value As String)
            m_redeem_unit_cd = value
        End Set
    End Property

    Private m_redeem_amnt_nr As Decimal?
    Public Property redeem_amnt_nr As Decimal?
        Get
            Return m_redeem_amnt_nr
        End Get
        Set(value As Decimal?)
            m_redeem_amnt_nr = value
        End Set
    End Property

    ''' <summary>
    ''' Any String is accepted. The class does no weekday arithmetic on start_dt or end_dt.
    ''' </summary>
    Private m_end_on_sunday_yn As String
    Public Property end_on_sunday_yn As String
        Get
            Return m_end_on_sunday_yn
        End Get
        Set(value As String)
            m_end_on_sunday_yn = value
        End Set
    End Property

    ''' <summary>
    ''' Held as a free code. No start date is derived from it here.
    ''' </summary>
    Private m_start_date_cd As String
    Public Property start_date_cd As String
        Get
            Return m_start_date_cd
        End Get
        Set(value As String)
            m_start_date_cd = value
        End Set
    End Property

    ''' <summary>
    ''' Decimal?, so a fractional value such as 1.5 is stored as 1.5 with no rounding, and negative
    ''' values are not rejected.
    ''' </summary>
    Private m_rollover_months_nr As Decimal?
    Public Property rollover_months_nr As Decimal?
        Get
            Return m_rollover_months_nr
        End Get
        Set(value As Decimal?)
            m_rollover_months_nr = value
        End Set
    End Property

    ''' <summary>
    ''' Never copied from mod_dt here. Whoever loads the rule must set both if the earlier timestamp
    ''' is needed after mod_dt is edited.
    ''' </summary>
    Private m_Originalmod_dt As Date?
    Public Property Originalmod_dt() As Date?
        Get
            Return m_Originalmod_dt
        End Get
        Set(ByVal value As Date?)
            m_Originalmod_dt = value
        End Set
    End Property

End Class
