''' <summary>
''' Holds a variant type reference row keyed by a text code, with a nullable ordering number, audit
''' columns and change-tracking members. Each property only reads or writes its own field, so no
''' ordering, uniqueness or flag rules are enforced here. Marked Serializable, so the runtime
''' serializer copies the private fields.
''' </summary>
<Serializable> _
Public Class dtoRefVariantTypes
    ''' <summary>
    ''' String key that may be Nothing on a fresh object. It is stored exactly as given.
    ''' </summary>
    Private m_Ref_Variant_Type_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Decimal? allows Nothing, fractions, and the same value on several instances. The class does
    ''' no sorting or range checks, so code that orders by this field must handle Nothing.
    ''' </summary>
    Private m_Option_Order_NR As Decimal?
    Private m_OriginalMod_DT As Date?
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Begins False and changes only when a caller assigns it.
    ''' </summary>
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(value As Boolean)
            m_IsInserted = value
        End Set
    End Property

    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(value As Boolean)
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Flag only. Setting it removes nothing, and the instance still serializes with its data.
    ''' </summary>
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Public Property Ref_Variant_Type_CD As String
        Get
            Return m_Ref_Variant_Type_CD
        End Get
        Set(value As String)
            m_Ref_Variant_Type_CD = value
        End Set
    End Property

    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
        End Set
    End Property

    Public Property Creat_DT As Date?
        Get
            Return m_Creat_DT
        End Get
        Set(value As Date?)
            m_Creat_DT = value
        End Set
    End Property

    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property

    Public Property Mod_DT As Date?
        Get
            Return m_Mod_DT
        End Get
        Set(value As Date?)
            m_Mod_DT = value
        End Set
    End Property

    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property

    ''' <summary>
    ''' No restriction on the value. Any string or Nothing is kept.
    ''' </summary>
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Option_Order_NR As Decimal?
        Get
            Return m_Option_Order_NR
        End Get
        Set(value As Decimal?)
            m_Option_Order_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Not synchronized with Mod_DT. Each is set only by direct assignment.
    ''' </summary>
    Public Property OriginalMod_DT As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Date?)
            m_OriginalMod_DT = value
        End Set
    End Property

End Class
