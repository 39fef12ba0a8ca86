''' <summary>
''' Carries one customer point-earning period row between layers as a serializable bag of values
''' with no logic of its own. Each property reads and writes its private backing field directly, so
''' a get returns exactly what the last set stored. DtoGUID and the three Boolean flags travel with
''' the row's columns but are never set inside the class, so whoever builds or edits an instance
''' must keep them in step with the data.
''' </summary>
<Serializable()>
Public Class dtoPosPointEarningPeriods
    ''' <summary>
    ''' The empty constructor assigns nothing. Nullable fields and Strings start as Nothing and the
    ''' flags start as False. It is also the parameterless constructor that serializers and
    ''' reflection-based mappers need.
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' The constructor does not generate this value, so it keeps the Guid default until a caller
    ''' assigns one.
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
    ''' Nothing in the class sets IsInserted, HasChanges or IsDeleted, so assigning a property does
    ''' not mark the row as changed; callers must set HasChanges themselves.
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
    ''' Nullable, so Nothing marks a period with no id yet, which is distinct from an id of 0.
    ''' </summary>
    Private m_point_earning_period_id As Decimal?
    Public Property point_earning_period_id As Decimal?
        Get
            Return m_point_earning_period_id
        End Get
        Set(value As Decimal?)
            m_point_earning_period_id = value
        End Set
    End Property

    Private m_cust_id As Decimal?
    Public Property cust_id As Decimal?
        Get
            Return m_cust_id
        End Get
        Set(value As Decimal?)
            m_cust_id = value
        End Set
    End Property

    ''' <summary>
    ''' Stored exactly as given, with no rounding or range check, so negative or fractional balances
    ''' pass through unchanged.
    ''' </summary>
    Private m_balance_nr As Decimal?
    Public Property balance_nr As Decimal?
        Get
            Return m_balance_nr
        End Get
        Set(value As Decimal?)
            m_balance_nr = value
        End Set
    End Property

    ''' <summary>
    ''' The class does not check that period_start_dt comes before period_end_dt, and either one may
    ''' be Nothing.
    ''' </summary>
    Private m_period_start_dt As Date?
    Public Property period_start_dt As Date?
        Get
            Return m_period_start_dt
        End Get
        Set(value As Date?)
            m_period_start_dt = value
        End Set
    End Property

    Private m_period_end_dt As Date?
    Public Property period_end_dt As Date?
        Get
            Return m_period_end_dt
        End Get
        Set(value As Date?)
            m_period_end_dt = value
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

    ''' <summary>
    ''' Any String is accepted, including Nothing or text other than a single letter; interpreting
    ''' the value is left to callers.
    ''' </summary>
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
    ''' Kept separate from mod_dt and never copied from it here, so code that loads a row must fill
    ''' both if it needs the earlier timestamp after mod_dt changes.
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
