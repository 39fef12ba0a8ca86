''' <summary>
''' Describes one key mapping: a key identifier, an action value, a scancode, a flag number, a
''' security value, a register number, an optional item and UPC, plus audit stamps and tracking
''' flags. Each property simply stores and returns its backing field, so the class neither
''' interprets the scancode nor checks that the action, item or UPC agree. The Serializable
''' attribute with default field serialization makes the m_ field names and types part of the
''' serialized form.
''' </summary>
<Serializable()> _
Public Class dtoKeyMap

    Private m_Key_ID As Nullable(Of Decimal)
    Public Property Key_ID() As Nullable(Of Decimal)
        Get
            Return m_Key_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Key_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Action_TX holds a nullable decimal, not text, so only numeric values or Nothing can be
    ''' stored in it.
    ''' </summary>
    Private m_Action_TX As Nullable(Of Decimal)
    Public Property Action_TX() As Nullable(Of Decimal)
        Get
            Return m_Action_TX
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Action_TX = value
        End Set
    End Property

    ''' <summary>
    ''' Scancode_NR and Flag_NR have no range or whole-number check, so a fractional value like 1.5
    ''' is kept as given.
    ''' </summary>
    Private m_Scancode_NR As Nullable(Of Decimal)
    Public Property Scancode_NR() As Nullable(Of Decimal)
        Get
            Return m_Scancode_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Scancode_NR = value
        End Set
    End Property

    Private m_Flag_NR As Nullable(Of Decimal)
    Public Property Flag_NR() As Nullable(Of Decimal)
        Get
            Return m_Flag_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Flag_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Security_ID is stored only; this class enforces no rule based on it.
    ''' </summary>
    Private m_Security_ID As Nullable(Of Decimal)
    Public Property Security_ID() As Nullable(Of Decimal)
        Get
            Return m_Security_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Security_ID = value
        End Set
    End Property

    ''' <summary>
    ''' Item_ID and UPC_TX can both be set, both be Nothing, or disagree; the class does not decide
    ''' which one wins.
    ''' </summary>
    Private m_Item_ID As Nullable(Of Decimal)
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property

    ''' <summary>
    ''' RegNum_NR is nullable, so Nothing stays distinct from a value of 0, whereas
    ''' GetValueOrDefault() would merge the two.
    ''' </summary>
    Private m_RegNum_NR As Nullable(Of Decimal)
    Public Property RegNum_NR() As Nullable(Of Decimal)
        Get
            Return m_RegNum_NR
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            m_RegNum_NR = value
        End Set
    End Property

    Private m_Creat_DT As Nullable(Of Date)
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_Creat_DT = value
        End Set
    End Property

    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            m_Creat_BY = value
        End Set
    End Property

    Private m_Mod_DT As Nullable(Of Date)
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_Mod_DT = value
        End Set
    End Property

    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            m_Mod_BY = value
        End Set
    End Property

    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            m_Activ_YN = value
        End Set
    End Property

    Private m_UPC_TX As String
    Public Property UPC_TX() As String
        Get
            Return m_UPC_TX
        End Get
        Set(ByVal value As String)
            m_UPC_TX = value
        End Set
    End Property

    ''' <summary>
    ''' OriginalMod_DT is separate from Mod_DT and is never synchronised with it here.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    Public Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal value As Nullable(Of Date))
            m_OriginalMod_DT = value
        End Set
    End Property

    ''' <summary>
    ''' DtoGUID is not generated by this class and keeps the default Guid until assigned.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Private m_IsInserted As Boolean
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' No setter here sets HasChanges, so callers must raise it themselves after edits.
    ''' </summary>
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
End Class
