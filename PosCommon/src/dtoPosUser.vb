''' <summary>
''' Holds one user record as a serializable set of properties, each a plain getter and setter over
''' its own private field, apart from Pin, which has no field at all. The credential appears only as
''' the pin_hash_tx and pin_salt_tx strings, and no hashing or comparison happens in this class.
''' Unlike the other record classes, it starts DtoGUID without a fresh Guid.
''' </summary>
<Serializable()> _
Public Class dtoPosUser

#Region " Dto Boilerplate code"
    ''' <summary>
    ''' This field has no Guid.NewGuid initializer, so every new user object starts with the same
    ''' default Guid until a caller assigns one. Code that tells objects apart by DtoGUID has to set
    ''' it first.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            m_IsInserted = Value
        End Set
    End Property

    Private m_HasChanges As Boolean
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            m_HasChanges = Value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            m_IsDeleted = Value
        End Set
    End Property
#End Region


    Private m_emp_id As Nullable(Of Decimal)
    Public Property emp_id() As Nullable(Of Decimal)
        Get
            Return m_emp_id
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_emp_id = Value
        End Set
    End Property


    Private m_Name As String
    Public Property Name() As String
        Get
            Return m_Name
        End Get

        Set(ByVal Value As String)
            m_Name = Value
        End Set
    End Property


    Private m_security_gp As String
    Public Property security_gp() As String
        Get
            Return m_security_gp
        End Get

        Set(ByVal Value As String)
            m_security_gp = Value
        End Set
    End Property


    Private m_activ_yn As String
    Public Property activ_yn() As String
        Get
            Return m_activ_yn
        End Get

        Set(ByVal Value As String)
            m_activ_yn = Value
        End Set
    End Property

    ''' <summary>
    ''' creat_dt, mod_dt and change_dt are three independent nullable dates. Setting any property
    ''' here updates none of them.
    ''' </summary>
    Private m_creat_dt As Nullable(Of Date)
    Public Property creat_dt() As Nullable(Of Date)
        Get
            Return m_creat_dt
        End Get

        Set(ByVal Value As Nullable(Of Date))
            m_creat_dt = Value
        End Set
    End Property

    Private m_mod_dt As Nullable(Of Date)
    Public Property mod_dt() As Nullable(Of Date)
        Get
            Return m_mod_dt
        End Get

        Set(ByVal Value As Nullable(Of Date))
            m_mod_dt = Value
        End Set
    End Property

    Private m_change_dt As Nullable(Of Date)
    Public Property change_dt() As Nullable(Of Date)
        Get
            Return m_change_dt
        End Get

        Set(ByVal Value As Nullable(Of Date))
            m_change_dt = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored exactly as given. The hash and the salt below are separate strings, and nothing here
    ''' checks that they belong together.
    ''' </summary>
    Private m_pin_hash_tx As String
    Public Property pin_hash_tx() As String
        Get
            Return m_pin_hash_tx
        End Get

        Set(ByVal Value As String)
            m_pin_hash_tx = Value
        End Set
    End Property

    Private m_pin_salt_tx As String
    Public Property pin_salt_tx() As String
        Get
            Return m_pin_salt_tx
        End Get

        Set(ByVal Value As String)
            m_pin_salt_tx = Value
        End Set
    End Property

    Private m_Cust_ID As Nullable(Of Decimal)
    Public Property Cust_ID() As Nullable(Of Decimal)
        Get
            Return m_Cust_ID
        End Get

        Set(ByVal Value As Nullable(Of Decimal))
            m_Cust_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' A String here, with no format or length check, and independent of Cust_ID above.
    ''' </summary>
    Private m_card_no_tx As String
    Public Property card_no_tx() As String
        Get
            Return m_card_no_tx
        End Get
        Set(ByVal Value As String)
            m_card_no_tx = Value
        End Set
    End Property

    ''' <summary>
    ''' Reading always returns String.Empty and assigning discards the value, so a PIN set here is
    ''' never kept or carried when the object is serialized. Only pin_hash_tx and pin_salt_tx hold
    ''' stored data.
    ''' </summary>
    Public Property Pin() As String
        Get
            Return String.Empty
        End Get
        Set(ByVal Value As String)

        End Set
    End Property

#Region " Optimistic Concurrency DTO Code "
    ''' <summary>
    ''' Nothing copies change_dt into this field. Callers set it when they load a user.
    ''' </summary>
    Private m_Originalchange_dt As Nullable(Of Date)
    Public Property Originalchange_dt() As Nullable(Of Date)
        Get
            Return m_Originalchange_dt
        End Get

        Set(ByVal Value As Nullable(Of Date))
            m_Originalchange_dt = Value
        End Set
    End Property
#End Region

End Class
