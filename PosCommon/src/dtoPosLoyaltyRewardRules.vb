' Holds one record keyed by reward_rule_id, with amounts, an expiration code and dates, and
' customer columns such as cust_id and balance_nr. It is a passive serializable container: each
' property stores and returns one private field with no checks. Member names are lower case, but
' VB resolves names case-insensitively, so Reward_Rule_ID in calling code names the same property.
' Callers alone set DtoGUID and the IsInserted, HasChanges and IsDeleted flags.
Imports System
Imports GalriVik

''' <summary>
''' Serializable copies every private field. The m_ field names and types form part of the
''' serialized shape.
''' </summary>
<Serializable()> _
Public Class dtoPosLoyaltyRewardRules

#Region " Private Attributes "

    ''' <summary>
    ''' Accepts any Decimal or Nothing. Nothing differs from 0 and must be tested with HasValue
    ''' before .Value is read.
    ''' </summary>
    Private m_reward_rule_id As  Nullable(Of Decimal)
    Private m_name_tx As  String
    Private m_creat_dt As  Nullable(Of DateTime)
    Private m_creat_by As  String
    Private m_mod_dt As  Nullable(Of DateTime)
    Private m_mod_by As  String
    Private m_activ_yn As  String
    Private m_ref_reward_cd As  String
    ''' <summary>
    ''' points_amnt_nr, max_discount_nr and amnt_nr are stored independently, and none bounds
    ''' another. For example, amnt_nr = 20 with max_discount_nr = 15 is kept exactly as assigned.
    ''' </summary>
    Private m_points_amnt_nr As  Nullable(Of Decimal)
    Private m_max_discount_nr As  Nullable(Of Decimal)
    Private m_amnt_nr As  Nullable(Of Decimal)
    ''' <summary>
    ''' The String expiration_cd is separate from the DateTime expiration_dt, and no date is derived
    ''' from it here.
    ''' </summary>
    Private m_expiration_cd As  String
    ''' <summary>
    ''' Accepts any String or Nothing, and the setter enforces no set of values.
    ''' </summary>
    Private m_allow_compounding_yn As  String
    ''' <summary>
    ''' cust_id may be Nothing, which is distinct from 0. The class does not require it for any
    ''' other field to be set.
    ''' </summary>
    Private m_cust_id As  Nullable(Of Decimal)
    Private m_balance_nr As  Nullable(Of Decimal)
    ''' <summary>
    ''' expiration_dt and points_expiration_dt are independent. Either may be Nothing, and no
    ''' ordering between them is enforced.
    ''' </summary>
    Private m_expiration_dt As  Nullable(Of DateTime)
    Private m_points_expiration_dt As  Nullable(Of DateTime)
    ''' <summary>
    ''' nextreward is plain stored text. The class never computes it from balance_nr, points_amnt_nr
    ''' or any other field.
    ''' </summary>
    Private m_nextreward As  String
    ''' <summary>
    ''' Originalmod_dt is a separate field from m_mod_dt. Setting mod_dt leaves it unchanged.
    ''' </summary>
    Private m_Originalmod_dt As  Nullable(Of DateTime)

    ''' <summary>
    ''' No member of the class assigns this. It holds whatever Guid a caller supplies.
    ''' </summary>
    Private m_DtoGUID As Guid

    Private m_IsInserted As Boolean

    ''' <summary>
    ''' Editing any data property does not set this flag. The code making the edit must set
    ''' HasChanges itself.
    ''' </summary>
    Private m_HasChanges As Boolean

    ''' <summary>
    ''' IsDeleted and IsInserted are independent and can both be True.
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


    Public Property reward_rule_id() As  Nullable(Of Decimal)
        Get
            Return m_reward_rule_id
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_reward_rule_id = value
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

    Public Property ref_reward_cd() As  String
        Get
            Return m_ref_reward_cd
        End Get
        Set(ByVal value As  String)
            m_ref_reward_cd = value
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

    Public Property max_discount_nr() As  Nullable(Of Decimal)
        Get
            Return m_max_discount_nr
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_max_discount_nr = value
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

    Public Property expiration_cd() As  String
        Get
            Return m_expiration_cd
        End Get
        Set(ByVal value As  String)
            m_expiration_cd = value
        End Set
    End Property

    Public Property allow_compounding_yn() As  String
        Get
            Return m_allow_compounding_yn
        End Get
        Set(ByVal value As  String)
            m_allow_compounding_yn = value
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

    Public Property balance_nr() As  Nullable(Of Decimal)
        Get
            Return m_balance_nr
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_balance_nr = value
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
