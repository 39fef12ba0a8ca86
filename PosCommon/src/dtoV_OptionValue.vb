Option Strict On
''' <summary>
''' <para><pre>
''' Title:		POS Web
''' Description: 	Data Transfer object of Table/View V_OptionValue 
''' </pre></para>
''' </summary>
<Serializable()>
Public Class dtoV_OptionValue
    ''' <summary>
    ''' Holds one row of V_OptionValue, including audit columns. There is no constructor logic or
    ''' validation, so all fields start as Nothing.
    ''' </summary>
    Private m_Options_Value_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The class is Serializable, so these private fields, by name and type, are what is
    ''' transferred. Renaming one breaks exchange with builds using the old name.
    ''' </summary>
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    ''' <summary>
    ''' Activ_YN and Category_Activ_YN are separate strings, and setting one never changes the
    ''' other. This object can therefore hold an active value under an inactive category.
    ''' </summary>
    Private m_Activ_YN As String
    Private m_Category_Activ_YN As String
    Private m_Store_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' The category id and name are independent copies. Changing the id does not refresh
    ''' Options_Category_Name_TX.
    ''' </summary>
    Private m_Options_Category_ID As Nullable(Of Decimal)
    Private m_Options_Category_Name_TX As String
    ''' <summary>
    ''' This is free text. No link to Name_TX is enforced here.
    ''' </summary>
    Private m_LookupValue As String
    ''' <summary>
    ''' The Y/N flag is a String, and any text, including Nothing, is accepted.
    ''' </summary>
    Private m_Show_On_POS_YN As String
    ''' <summary>
    ''' This is held apart from Mod_DT. Assigning Mod_DT leaves it unchanged.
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
            ' Assignment to the property name sets the return value of Get.
            DtoGUID = m_DtoGUID
        End Get
        Set(value As Guid)
            ' The constructor never assigns this id, so set it before sending.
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
            ' Setting this does not touch HasChanges or IsDeleted, so the flags are not kept
            ' exclusive.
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
            ' The column setters below never raise this flag, so set it when a row is edited.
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
    Public Property Options_Value_ID() As Nullable(Of Decimal)
        Get
            Options_Value_ID = m_Options_Value_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Options_Value_ID = value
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

    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            Creat_DT = m_Creat_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Creat_DT = value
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

    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            Mod_DT = m_Mod_DT
        End Get
        Set(value As Nullable(Of DateTime))
            m_Mod_DT = value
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

    Public Property Activ_YN() As String
        Get
            Activ_YN = m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property

    Public Property Category_Activ_YN() As String
        Get
            Category_Activ_YN = m_Category_Activ_YN
        End Get
        Set(value As String)
            m_Category_Activ_YN = value
        End Set
    End Property

    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            Store_ID = m_Store_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Store_ID = value
        End Set
    End Property

    Public Property Options_Category_ID() As Nullable(Of Decimal)
        Get
            Options_Category_ID = m_Options_Category_ID
        End Get
        Set(value As Nullable(Of Decimal))
            m_Options_Category_ID = value
        End Set
    End Property

    Public Property Options_Category_Name_TX() As String
        Get
            Options_Category_Name_TX = m_Options_Category_Name_TX
        End Get
        Set(value As String)
            m_Options_Category_Name_TX = value
        End Set
    End Property

    Public Property LookupValue() As String
        Get
            LookupValue = m_LookupValue
        End Get
        Set(value As String)
            m_LookupValue = value
        End Set
    End Property

    Public Property Show_On_POS_YN() As String
        Get
            Show_On_POS_YN = m_Show_On_POS_YN
        End Get
        Set(value As String)
            m_Show_On_POS_YN = value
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
