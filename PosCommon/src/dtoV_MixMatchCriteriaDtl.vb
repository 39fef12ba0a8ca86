Option Strict On
''' <summary>
''' <para><pre>
''' Title:		POS Web
''' Description: 	Data Transfer object of Table/View V_MixMatchCriteriaDtl 
''' </pre></para>
''' </summary>
<Serializable()>
Public Class dtoV_MixMatchCriteriaDtl
    ''' <summary>
    ''' Holds one row of V_MixMatchCriteriaDtl, including audit columns. All members are Nothing
    ''' until set, and no value is checked.
    ''' </summary>
    Private m_Mix_Match_Dtl_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Because the class is Serializable, these private field names and types are the transferred
    ''' shape. Changing one breaks exchange with a build that has the old shape.
    ''' </summary>
    Private m_Mix_Match_Group_ID As Nullable(Of Decimal)
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Creat_BY As String
    ''' <summary>
    ''' Audit dates are nullable, so an unsaved row can carry Nothing. Read .Value only after
    ''' HasValue.
    ''' </summary>
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' The active flag is held as text. Any string is accepted, and Nothing is distinct from an
    ''' empty string.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Name_TX As String
    Private m_UPC_TX As String
    Private m_Style_TX As String
    Private m_Size_TX As String
    ''' <summary>
    ''' This is kept apart from Mod_DT. Assigning Mod_DT never changes this field, so the two can
    ''' differ after a client edit.
    ''' </summary>
    Private m_OriginalMod_DT As Nullable(Of DateTime)
    ''' <summary>
    ''' Unique identifier for each DTO transfer between server &amp; client
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Indicated whether is DTO was recently inserted 
    ''' </summary>
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' Indicated whether is DTO was modified by the client
    ''' </summary>
    Private m_HasChanges As Boolean
    ''' <summary>
    ''' Indicate whether the DTO was deleted by the client
    ''' </summary>
    Private m_IsDeleted As Boolean

#Region " Constructors & Destructors"
    ''' <summary>
    ''' Standard Class Constructor
    ''' </summary>
    Public Sub New()
    End Sub
#End Region

#Region " DTO Constructors & Destructors "
    ''' <summary>
    ''' Unique identifier for each DTO transfer between server &amp; client
    ''' </summary>
    ''' <value>Returns/sets the GUID Value</value>
    Public Property DtoGUID() As Guid
        Get
            ' Assigning to the property name sets the result of Get. It is not a recursive call.
            DtoGUID = m_DtoGUID
        End Get
        Set(value As Guid)
            ' The constructor does not fill this in, so the sender must assign it for each
            ' transfer.
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Indicates whether the DTO was recently inserted 
    ''' </summary>
    ''' <value>Returns / sets a boolean value</value>
    Public Property IsInserted() As Boolean
        Get
            IsInserted = m_IsInserted
        End Get
        Set(value As Boolean)
            ' This flag is independent of HasChanges and IsDeleted. No setter here clears or sets
            ' another flag.
            m_IsInserted = value
        End Set
    End Property

    ''' <summary>
    ''' Indicates whether is DTO was modified by the client
    ''' </summary>
    ''' <value>Returns / sets the boolean value</value>
    Public Property HasChanges() As Boolean
        Get
            HasChanges = m_HasChanges
        End Get
        Set(value As Boolean)
            ' The column setters below do not raise this flag, so set it whenever a row is edited.
            m_HasChanges = value
        End Set
    End Property

    ''' <summary>
    ''' Indicates whether the DTO has been marked for deletion from the database
    ''' </summary>
    ''' <value>Returns / sets the Boolean value</value>
    Public Property IsDeleted() As Boolean
        Get
            IsDeleted = m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

#End Region

#Region " Object Property Region"
    Public Property Mix_Match_Dtl_ID() As Nullable(Of Decimal)
        Get
            Mix_Match_Dtl_ID = m_Mix_Match_Dtl_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Mix_Match_Dtl_ID = value
        End Set
    End Property

    Public Property Mix_Match_Group_ID() As Nullable(Of Decimal)
        Get
            Mix_Match_Group_ID = m_Mix_Match_Group_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Mix_Match_Group_ID = value
        End Set
    End Property

    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Item_ID = m_Item_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Item_ID = value
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Creat_BY = m_Creat_BY
        End Get
        Set(value As String)
            m_Creat_BY = value
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Creat_DT = m_Creat_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Creat_DT = value
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Mod_BY = m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Mod_DT = m_Mod_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Mod_DT = value
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Activ_YN = m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Name_TX = m_Name_TX
        End Get
        Set(value As String)
            m_Name_TX = value
        End Set
    End Property

    Public Property UPC_TX() As String
        Get
            UPC_TX = m_UPC_TX
        End Get
        Set(value As String)
            m_UPC_TX = value
        End Set
    End Property

    Public Property Style_TX() As String
        Get
            Style_TX = m_Style_TX
        End Get
        Set(value As String)
            m_Style_TX = value
        End Set
    End Property

    Public Property Size_TX() As String
        Get
            Size_TX = m_Size_TX
        End Get
        Set(value As String)
            m_Size_TX = value
        End Set
    End Property

    Public Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            OriginalMod_DT = m_OriginalMod_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_OriginalMod_DT = value
        End Set
    End Property
#End Region

End Class
