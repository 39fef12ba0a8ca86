''' <summary>
''' Carries the values of one dtoOptionsCategory record as serializable fields, each exposed through
''' a property that reads or writes it directly. There is no validation, no derived value and no
''' required order of calls. The DtoGUID and the IsInserted, HasChanges and IsDeleted flags travel
''' with the data, but only outside code sets or reads them.
''' </summary>
<System.Serializable()>
Public Class dtoOptionsCategory

    ''' <summary>
    ''' Options_Category_ID stays Nothing until assigned, so an object that was never keyed can be
    ''' told apart from one with key 0.
    ''' </summary>
    Private m_Options_Category_ID As Decimal?
    ''' <summary>
    ''' Name_TX is stored as given; nothing here trims it or checks it for uniqueness.
    ''' </summary>
    Private m_Name_TX As String
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Store_ID is a Decimal? here; an unset value stays Nothing rather than 0.
    ''' </summary>
    Private m_Store_ID As Decimal?
    ''' <summary>
    ''' Show_On_POS_YN and Activ_YN are independent strings; neither is checked against or derived
    ''' from the other.
    ''' </summary>
    Private m_Show_On_POS_YN As String
    ''' <summary>
    ''' OriginalMod_DT is kept apart from m_Mod_DT, and nothing here copies one into the other.
    ''' </summary>
    Private m_OriginalMod_DT As Date?
    ''' <summary>
    ''' Serialization through the Serializable attribute writes these private fields by name, so
    ''' renaming or retyping one changes the serialized form.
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

    Public Property Options_Category_ID As Decimal?
        Get
            Return m_Options_Category_ID
        End Get
        Set(value As Decimal?)
            m_Options_Category_ID = value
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


    Public Property Show_On_POS_YN As String
        Get
            Return m_Show_On_POS_YN
        End Get
        Set(value As String)
            m_Show_On_POS_YN = value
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
