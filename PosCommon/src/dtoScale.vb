''' <summary>
''' Holds one scale configuration record as a serializable set of pass-through properties, with its
''' connection settings kept as text. Each setter stores its argument as is, and no member reads
''' another, so the object carries data without enforcing any rule between its fields. DtoGUID and
''' the three Boolean flags are set only by callers. A freshly constructed instance has every data
''' member empty until a loader or editor fills it.
''' </summary>
<Serializable()> _
Public Class dtoScale

    Private m_Scale_ID As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Ref_Scale_CD As String
    Private m_Scale_Dept_TX As String
    ''' <summary>
    ''' Port and address are both strings. Neither setter parses or validates them, so a malformed
    ''' value only surfaces when other code tries to use it.
    ''' </summary>
    Private m_Port_TX As String
    Private m_IP_TX As String
    ''' <summary>
    ''' Stored separately from m_Activ_YN. The two flag strings are independent, so one may hold a
    ''' different value from the other.
    ''' </summary>
    Private m_Scale_Comm_Activ_YN As String
    Private m_Creat_BY As String
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Scale_Location_ID As System.Nullable(Of Decimal)
    Private m_Activ_YN As String
    ''' <summary>
    ''' Free text stored verbatim. The class does not split or interpret it.
    ''' </summary>
    Private m_Ingredients_Replace_Params_TX As String
    ''' <summary>
    ''' A Nullable Decimal even though it reads as a length. A fractional value such as 40.5 is
    ''' accepted, so a consumer needing a whole count must round or truncate it.
    ''' </summary>
    Private m_Ingredients_Line_Length As System.Nullable(Of Decimal)
    Private m_OriginalMod_DT As System.Nullable(Of Date)


    Private m_DtoGUID As System.Guid
    Property DtoGUID() As System.Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            Me.m_DtoGUID = Value
        End Set
    End Property

    Private m_IsInserted As Boolean
    Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsInserted = Value
        End Set
    End Property

    Private m_HasChanges As Boolean
    Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            Me.m_HasChanges = Value
        End Set
    End Property

    Private m_IsDeleted As Boolean
    Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            Me.m_IsDeleted = Value
        End Set
    End Property



    ''' <summary>
    ''' Leaves Ingredients_Line_Length as Nothing, so a consumer must pick its own fallback when no
    ''' length was loaded.
    ''' </summary>
    Public Sub New()

    End Sub


    ''' <summary>
    ''' Nothing until assigned. A record built in memory has no id until one is set from outside.
    ''' </summary>
    Public Property Scale_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Scale_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Scale_ID = Value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Name_TX = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept as a string code. The setter does no lookup, so an unknown code is stored as readily as
    ''' a known one.
    ''' </summary>
    Public Property Ref_Scale_CD() As String
        Get
            Return Me.m_Ref_Scale_CD
        End Get
        Set(ByVal Value As String)
            Me.m_Ref_Scale_CD = Value
        End Set
    End Property

    Public Property Scale_Dept_TX() As String
        Get
            Return Me.m_Scale_Dept_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Scale_Dept_TX = Value
        End Set
    End Property

    Public Property Port_TX() As String
        Get
            Return Me.m_Port_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Port_TX = Value
        End Set
    End Property

    Public Property IP_TX() As String
        Get
            Return Me.m_IP_TX
        End Get
        Set(ByVal Value As String)
            Me.m_IP_TX = Value
        End Set
    End Property

    Public Property Scale_Comm_Activ_YN() As String
        Get
            Return Me.m_Scale_Comm_Activ_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Scale_Comm_Activ_YN = Value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal Value As String)
            Me.m_Creat_BY = Value
        End Set
    End Property

    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_Creat_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Creat_DT = Value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal Value As String)
            Me.m_Mod_BY = Value
        End Set
    End Property

    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_Mod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_Mod_DT = Value
        End Set
    End Property

    Public Property Scale_Location_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Scale_Location_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Scale_Location_ID = Value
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

    Public Property Ingredients_Replace_Params_TX() As String
        Get
            Return Me.m_Ingredients_Replace_Params_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Ingredients_Replace_Params_TX = Value
        End Set
    End Property

    Public Property Ingredients_Line_Length() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Ingredients_Line_Length
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Ingredients_Line_Length = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept separate from Mod_DT and never updated by its setter, so the two can hold different
    ''' dates after an edit.
    ''' </summary>
    Public Property OriginalMod_DT() As System.Nullable(Of Date)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            Me.m_OriginalMod_DT = Value
        End Set
    End Property


End Class
