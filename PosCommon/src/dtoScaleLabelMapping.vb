''' <summary>
''' Holds one mapping row that pairs an item label format with a scale label format for a scale
''' code, plus the usual audit and active fields. Properties pass values straight to and from
''' private fields, and the formats and code are plain strings with no lookup or validation. Like
''' the other transfer objects, it carries DtoGUID and three state flags that only outside code
''' changes. Being Serializable, it can be copied with all its fields, flags included.
''' </summary>
<Serializable()> _
Public Class dtoScaleLabelMapping

    Private m_Scale_Label_Mapping_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The item and scale label formats are two free strings. The class does not check that either
    ''' is set or that the pair is unique among mappings.
    ''' </summary>
    Private m_Item_Label_Format_TX As String
    ''' <summary>
    ''' Shares its name with dtoScale.Ref_Scale_CD, but nothing here links the two. Any match
    ''' between a mapping and a scale is made by other code.
    ''' </summary>
    Private m_Ref_Scale_CD As String
    Private m_Creat_BY As String
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Activ_YN As String
    Private m_Scale_Label_Format_TX As String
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

    ''' <summary>
    ''' Must be set by the caller after editing a format, because the data setters leave it
    ''' untouched.
    ''' </summary>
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
    ''' Leaves both formats and the scale code as Nothing, so a new mapping holds no values until
    ''' they are set.
    ''' </summary>
    Public Sub New()

    End Sub


    Public Property Scale_Label_Mapping_ID() As System.Nullable(Of Decimal)
        Get
            Return Me.m_Scale_Label_Mapping_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            Me.m_Scale_Label_Mapping_ID = Value
        End Set
    End Property

    Public Property Item_Label_Format_TX() As String
        Get
            Return Me.m_Item_Label_Format_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Item_Label_Format_TX = Value
        End Set
    End Property

    Public Property Ref_Scale_CD() As String
        Get
            Return Me.m_Ref_Scale_CD
        End Get
        Set(ByVal Value As String)
            Me.m_Ref_Scale_CD = Value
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

    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal Value As String)
            Me.m_Activ_YN = Value
        End Set
    End Property

    Public Property Scale_Label_Format_TX() As String
        Get
            Return Me.m_Scale_Label_Format_TX
        End Get
        Set(ByVal Value As String)
            Me.m_Scale_Label_Format_TX = Value
        End Set
    End Property

    ''' <summary>
    ''' Not refreshed when Mod_DT changes.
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
