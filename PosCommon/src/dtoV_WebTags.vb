''' <summary>
''' Holds one tag record attached to an item. It carries the tag key, a second tag key of the same
''' type, a name, an active flag and create/modify stamps. Every property simply stores and returns
''' its own private field, with no checks or derived values. The flags and DtoGUID are maintained
''' only by callers, and the Serializable attribute lets the runtime serializer copy every field.
''' </summary>
<Serializable()> _
Public Class dtoV_WebTags

#Region "Variables Declaration"
    Private m_Web_Tags_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Ref_Web_Tags_ID has the same type as Web_Tags_ID. Nothing here checks that it differs from
    ''' it or matches any other record.
    ''' </summary>
    Private m_Ref_Web_Tags_ID As Nullable(Of Decimal)
    Private m_Item_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Name_TX is stored as given, with no length or case handling.
    ''' </summary>
    Private m_Name_TX As String
    Private m_Activ_YN As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    ''' <summary>
    ''' OriginalMod_DT and Mod_DT are independent fields. Updating Mod_DT through its setter leaves
    ''' OriginalMod_DT unchanged.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of Date)
    ''' <summary>
    ''' DtoGUID and the flags keep their type defaults until a caller assigns them, and setting data
    ''' properties never changes them.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
#End Region

#Region "Properties"
    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(value As Guid)
            Me.m_DtoGUID = value
        End Set
    End Property
    Public Property IsInserted() As Boolean
        Get
            Return Me.m_IsInserted
        End Get
        Set(value As Boolean)
            Me.m_IsInserted = value
        End Set
    End Property
    Public Property HasChanges() As Boolean
        Get
            Return Me.m_HasChanges
        End Get
        Set(value As Boolean)
            Me.m_HasChanges = value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return Me.m_IsDeleted
        End Get
        Set(value As Boolean)
            Me.m_IsDeleted = value
        End Set
    End Property
    ''' <summary>
    ''' Nothing here means no key has been assigned; it is not zero.
    ''' </summary>
    Public Property Web_Tags_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Web_Tags_ID
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Web_Tags_ID = value
        End Set
    End Property
    Public Property Ref_Web_Tags_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Ref_Web_Tags_ID
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Ref_Web_Tags_ID = value
        End Set
    End Property
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_Item_ID
        End Get
        Set(value As Nullable(Of Decimal))
            Me.m_Item_ID = value
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(value As String)
            Me.m_Name_TX = value
        End Set
    End Property
    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(value As String)
            Me.m_Activ_YN = value
        End Set
    End Property
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return Me.m_Creat_DT
        End Get
        Set(value As Nullable(Of Date))
            Me.m_Creat_DT = value
        End Set
    End Property
    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(value As String)
            Me.m_Creat_BY = value
        End Set
    End Property
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Return Me.m_Mod_DT
        End Get
        Set(value As Nullable(Of Date))
            Me.m_Mod_DT = value
        End Set
    End Property
    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(value As String)
            Me.m_Mod_BY = value
        End Set
    End Property
    Public Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return Me.m_OriginalMod_DT
        End Get
        Set(value As Nullable(Of Date))
            Me.m_OriginalMod_DT = value
        End Set
    End Property

#End Region

End Class
