''' <summary>
''' Carries the values of one dtoOptionsValues record as serializable fields, each read or written
''' directly by one property. Options_Category_ID ties a value to a category only by holding the
''' same key number, so the link is kept by callers, not by this class. Nothing is validated or
''' derived, and the DtoGUID and the three Boolean flags are set and read only by outside code.
''' </summary>
<System.Serializable()>
Public Class dtoOptionsValues

    Private m_Options_Value_ID As Decimal?
    ''' <summary>
    ''' Name_TX is stored as given; nothing checks it for uniqueness within a category.
    ''' </summary>
    Private m_Name_TX As String
    ''' <summary>
    ''' Options_Category_ID holds only a key value, not a reference to a dtoOptionsCategory object.
    ''' Nothing keeps the two consistent or checks that the key exists.
    ''' </summary>
    Private m_Options_Category_ID As Decimal?
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Store_ID is Decimal? and does not depend on the Store_ID of any category; callers must keep
    ''' the two aligned if they need to be.
    ''' </summary>
    Private m_Store_ID As Decimal?
    ''' <summary>
    ''' OriginalMod_DT is kept apart from m_Mod_DT, and no setter copies between them.
    ''' </summary>
    Private m_OriginalMod_DT As Date?
    ''' <summary>
    ''' The Serializable attribute makes formatters write these private fields by name, so renaming
    ''' or retyping one changes the serialized form.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' No data setter raises m_HasChanges; code that edits values must set it itself.
    ''' </summary>
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean

    ''' <summary>
    ''' Fields start at Nothing, and the three flags start at False.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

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

    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(value As Boolean)
            m_IsDeleted = value
        End Set
    End Property

    Public Property Options_Value_ID As Decimal?
        Get
            Return m_Options_Value_ID
        End Get
        Set(value As Decimal?)
            m_Options_Value_ID = value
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


    Public Property Options_Category_ID As Decimal?
        Get
            Return m_Options_Category_ID
        End Get
        Set(value As Decimal?)
            m_Options_Category_ID = value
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


    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property


    Public Property Store_ID As Decimal?
        Get
            Return m_Store_ID
        End Get
        Set(value As Decimal?)
            m_Store_ID = value
        End Set
    End Property


    Public Property OriginalMod_DT As Date?
        Get
            Return m_OriginalMod_DT
        End Get
        Set(value As Date?)
            m_OriginalMod_DT = value
        End Set
    End Property

End Class
