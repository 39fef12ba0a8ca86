' Holds one record keyed by reward_id, together with the reward_rule_id and
' points_earning_period_id values it points to, plus amounts, balance and expiration dates. It
' shares most member names and types with dtoPosLoyaltyRewardRules but lacks expiration_cd and
' allow_compounding_yn. The two classes hold no reference to each other. Every property is a plain
' get/set with no checks, and the bookkeeping flags and DtoGUID are left to callers.
Imports System
Imports GalriVik

''' <summary>
''' Serializable copies all private fields. Changing an m_ field name or type changes the serialized
''' form.
''' </summary>
<Serializable()> _
Public Class dtoPosLoyaltyRewards

#Region " Private Attributes "

    ''' <summary>
    ''' Accepts any Decimal or Nothing. Reading .Value while HasValue is False throws
    ''' InvalidOperationException.
    ''' </summary>
    Private m_reward_id As  Nullable(Of Decimal)
    Private m_creat_dt As  Nullable(Of DateTime)
    Private m_creat_by As  String
    Private m_mod_dt As  Nullable(Of DateTime)
    Private m_mod_by As  String
    Private m_activ_yn As  String
    Private m_name_tx As  String
    Private m_ref_reward_cd As  String
    ''' <summary>
    ''' amnt_nr and balance_nr are not derived from each other. With amnt_nr = 25 and balance_nr =
    ''' 10, both stay as set until a caller reassigns them.
    ''' </summary>
    Private m_amnt_nr As  Nullable(Of Decimal)
    Private m_balance_nr As  Nullable(Of Decimal)
    ''' <summary>
    ''' max_discount_nr is stored as given and is not applied to amnt_nr or balance_nr here.
    ''' </summary>
    Private m_max_discount_nr As  Nullable(Of Decimal)
    ''' <summary>
    ''' expiration_dt and points_expiration_dt are separate. Either may be Nothing, and the class
    ''' enforces no order between them.
    ''' </summary>
    Private m_expiration_dt As  Nullable(Of DateTime)
    Private m_cust_id As  Nullable(Of Decimal)
    ''' <summary>
    ''' points_amnt_nr is independent of amnt_nr, and nothing converts one into the other.
    ''' </summary>
    Private m_points_amnt_nr As  Nullable(Of Decimal)
    ''' <summary>
    ''' Same name and type as the key property of dtoPosLoyaltyRewardRules. Any link between the two
    ''' records is by this value alone, with no object reference.
    ''' </summary>
    Private m_reward_rule_id As  Nullable(Of Decimal)
    ''' <summary>
    ''' points_earning_period_id is a plain nullable value. Nothing in the class validates or
    ''' resolves it.
    ''' </summary>
    Private m_points_earning_period_id As  Nullable(Of Decimal)
    Private m_points_expiration_dt As  Nullable(Of DateTime)
    ''' <summary>
    ''' nextreward is stored text that is never computed from the other fields.
    ''' </summary>
    Private m_nextreward As  String
    ''' <summary>
    ''' Originalmod_dt is independent of m_mod_dt. Assigning mod_dt does not update it.
    ''' </summary>
    Private m_Originalmod_dt As  Nullable(Of DateTime)

    Private m_DtoGUID As Guid

    Private m_IsInserted As Boolean

    ''' <summary>
    ''' Setting any data property leaves this flag unchanged. Callers must set HasChanges after
    ''' edits.
    ''' </summary>
    Private m_HasChanges As Boolean

    ''' <summary>
    ''' IsDeleted and IsInserted are independent Booleans, both False until set, and may be True
    ''' together.
    ''' </summary>
    Private m_IsDeleted As Boolean

#End Region

#Region " Public Properties "

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property


    Public Property reward_id() As  Nullable(Of Decimal)
        Get
            Return m_reward_id
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_reward_id = value
        End Set
    End Property

    Public Property creat_dt() As  Nullable(Of DateTime)
        Get
            Return m_creat_dt
        End Get
        Set(ByVal value As  Nullable(Of DateTime))
            m_creat_dt = value
        End Set
    End Property

    Public Property creat_by() As  String
        Get
            Return m_creat_by
        End Get
        Set(ByVal value As  String)
            m_creat_by = value
        End Set
    End Property

    Public Property mod_dt() As  Nullable(Of DateTime)
        Get
            Return m_mod_dt
        End Get
        Set(ByVal value As  Nullable(Of DateTime))
            m_mod_dt = value
        End Set
    End Property

    Public Property mod_by() As  String
        Get
            Return m_mod_by
        End Get
        Set(ByVal value As  String)
            m_mod_by = value
        End Set
    End Property

    Public Property activ_yn() As  String
        Get
            Return m_activ_yn
        End Get
        Set(ByVal value As  String)
            m_activ_yn = value
        End Set
    End Property

    Public Property name_tx() As  String
        Get
            Return m_name_tx
        End Get
        Set(ByVal value As  String)
            m_name_tx = value
        End Set
    End Property

    Public Property ref_reward_cd() As  String
        Get
            Return m_ref_reward_cd
        End Get
        Set(ByVal value As  String)
            m_ref_reward_cd = value
        End Set
    End Property

    Public Property amnt_nr() As  Nullable(Of Decimal)
        Get
            Return m_amnt_nr
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_amnt_nr = value
        End Set
    End Property

    Public Property balance_nr() As  Nullable(Of Decimal)
        Get
            Return m_balance_nr
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_balance_nr = value
        End Set
    End Property

    Public Property max_discount_nr() As  Nullable(Of Decimal)
        Get
            Return m_max_discount_nr
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_max_discount_nr = value
        End Set
    End Property

    Public Property expiration_dt() As  Nullable(Of DateTime)
        Get
            Return m_expiration_dt
        End Get
        Set(ByVal value As  Nullable(Of DateTime))
            m_expiration_dt = value
        End Set
    End Property

    Public Property cust_id() As  Nullable(Of Decimal)
        Get
            Return m_cust_id
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_cust_id = value
        End Set
    End Property

    Public Property points_amnt_nr() As  Nullable(Of Decimal)
        Get
            Return m_points_amnt_nr
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_points_amnt_nr = value
        End Set
    End Property

    Public Property reward_rule_id() As  Nullable(Of Decimal)
        Get
            Return m_reward_rule_id
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_reward_rule_id = value
        End Set
    End Property

    Public Property points_earning_period_id() As  Nullable(Of Decimal)
        Get
            Return m_points_earning_period_id
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_points_earning_period_id = value
        End Set
    End Property

    Public Property points_expiration_dt() As  Nullable(Of DateTime)
        Get
            Return m_points_expiration_dt
        End Get
        Set(ByVal value As  Nullable(Of DateTime))
            m_points_expiration_dt = value
        End Set
    End Property

    Public Property nextreward() As  String
        Get
            Return m_nextreward
        End Get
        Set(ByVal value As  String)
            m_nextreward = value
        End Set
    End Property

    Public Property Originalmod_dt() As  Nullable(Of DateTime)
        Get
            Return m_Originalmod_dt
        End Get
        Set(ByVal value As  Nullable(Of DateTime))
            m_Originalmod_dt = value
        End Set
    End Property


#End Region

End Class
