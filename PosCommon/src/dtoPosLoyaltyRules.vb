' Holds one record keyed by rule_id, with point and amount values, a start_dt to end_dt window,
' and a group of nullable ID columns. It is a passive serializable container: each property stores
' and returns its own field without checks. Any combination of those IDs may be set or left as
' Nothing. Member names are lower case, and VB matches them case-insensitively. Callers alone
' manage DtoGUID and the IsInserted, HasChanges and IsDeleted flags.
Imports System
Imports GalriVik

''' <summary>
''' Serializable copies every private field. The m_ field names and types are part of the serialized
''' shape.
''' </summary>
<Serializable()> _
Public Class dtoPosLoyaltyRules

#Region " Private Attributes "

    ''' <summary>
    ''' Accepts any Decimal or Nothing. Check HasValue before reading .Value, which throws when the
    ''' value is empty.
    ''' </summary>
    Private m_rule_id As  Nullable(Of Decimal)
    Private m_creat_dt As  Nullable(Of DateTime)
    Private m_creat_by As  String
    Private m_mod_dt As  Nullable(Of DateTime)
    Private m_mod_by As  String
    Private m_activ_yn As  String
    ''' <summary>
    ''' Accepts any String or Nothing, and the setter restricts it to no set of values.
    ''' </summary>
    Private m_ref_rule_cd As  String
    ''' <summary>
    ''' Named point_amnt_nr, singular, while the reward classes use points_amnt_nr. Code matching
    ''' members by name across these classes must treat them as different members.
    ''' </summary>
    Private m_point_amnt_nr As  Nullable(Of Decimal)
    ''' <summary>
    ''' dept_id through store_id are each independently Nullable. The class accepts all of them as
    ''' Nothing, all set, or any mix, and checks no relation among them.
    ''' </summary>
    Private m_dept_id As  Nullable(Of Decimal)
    Private m_category_id As  Nullable(Of Decimal)
    Private m_sub_category_id As  Nullable(Of Decimal)
    Private m_item_id As  Nullable(Of Decimal)
    Private m_store_id As  Nullable(Of Decimal)
    ''' <summary>
    ''' qualifier_amnt_nr and max_points_amnt_nr are stored as given. For example, point_amnt_nr = 5
    ''' with max_points_amnt_nr = 3 is accepted without adjustment.
    ''' </summary>
    Private m_qualifier_amnt_nr As  Nullable(Of Decimal)
    Private m_max_points_amnt_nr As  Nullable(Of Decimal)
    ''' <summary>
    ''' promo_id, coupon_id and mfg_id are plain nullable values, and the class resolves none of
    ''' them to another object.
    ''' </summary>
    Private m_promo_id As  Nullable(Of Decimal)
    Private m_coupon_id As  Nullable(Of Decimal)
    Private m_mfg_id As  Nullable(Of Decimal)
    ''' <summary>
    ''' start_dt and end_dt are independent. Nothing here requires start_dt to be on or before
    ''' end_dt, and either may be Nothing.
    ''' </summary>
    Private m_start_dt As  Nullable(Of DateTime)
    Private m_end_dt As  Nullable(Of DateTime)
    ''' <summary>
    ''' Originalmod_dt is kept apart from m_mod_dt. Setting mod_dt leaves it unchanged.
    ''' </summary>
    Private m_Originalmod_dt As  Nullable(Of DateTime)

    ''' <summary>
    ''' No member of the class assigns this. It holds whatever Guid a caller sets.
    ''' </summary>
    Private m_DtoGUID As Guid

    Private m_IsInserted As Boolean

    ''' <summary>
    ''' Changing a data property does not set this flag. The editing code must set HasChanges
    ''' itself.
    ''' </summary>
    Private m_HasChanges As Boolean

    ''' <summary>
    ''' IsDeleted and IsInserted are separate Booleans that start False and can both be True at
    ''' once.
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


    Public Property rule_id() As  Nullable(Of Decimal)
        Get
            Return m_rule_id
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_rule_id = value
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

    Public Property ref_rule_cd() As  String
        Get
            Return m_ref_rule_cd
        End Get
        Set(ByVal value As  String)
            m_ref_rule_cd = value
        End Set
    End Property

    Public Property point_amnt_nr() As  Nullable(Of Decimal)
        Get
            Return m_point_amnt_nr
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_point_amnt_nr = value
        End Set
    End Property

    Public Property dept_id() As  Nullable(Of Decimal)
        Get
            Return m_dept_id
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_dept_id = value
        End Set
    End Property

    Public Property category_id() As  Nullable(Of Decimal)
        Get
            Return m_category_id
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_category_id = value
        End Set
    End Property

    Public Property sub_category_id() As  Nullable(Of Decimal)
        Get
            Return m_sub_category_id
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_sub_category_id = value
        End Set
    End Property

    Public Property item_id() As  Nullable(Of Decimal)
        Get
            Return m_item_id
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_item_id = value
        End Set
    End Property

    Public Property store_id() As  Nullable(Of Decimal)
        Get
            Return m_store_id
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_store_id = value
        End Set
    End Property

    Public Property qualifier_amnt_nr() As  Nullable(Of Decimal)
        Get
            Return m_qualifier_amnt_nr
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_qualifier_amnt_nr = value
        End Set
    End Property

    Public Property max_points_amnt_nr() As  Nullable(Of Decimal)
        Get
            Return m_max_points_amnt_nr
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_max_points_amnt_nr = value
        End Set
    End Property

    Public Property promo_id() As  Nullable(Of Decimal)
        Get
            Return m_promo_id
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_promo_id = value
        End Set
    End Property

    Public Property coupon_id() As  Nullable(Of Decimal)
        Get
            Return m_coupon_id
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_coupon_id = value
        End Set
    End Property

    Public Property mfg_id() As  Nullable(Of Decimal)
        Get
            Return m_mfg_id
        End Get
        Set(ByVal value As  Nullable(Of Decimal))
            m_mfg_id = value
        End Set
    End Property

    Public Property start_dt() As  Nullable(Of DateTime)
        Get
            Return m_start_dt
        End Get
        Set(ByVal value As  Nullable(Of DateTime))
            m_start_dt = value
        End Set
    End Property

    Public Property end_dt() As  Nullable(Of DateTime)
        Get
            Return m_end_dt
        End Get
        Set(ByVal value As  Nullable(Of DateTime))
            m_end_dt = value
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
