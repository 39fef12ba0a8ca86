''' <summary>
''' Carries the values of one dtoNotification record as serializable fields, each read or written
''' directly by one property. Nothing is validated or derived, so values can be assigned in any
''' order. The DtoGUID and the IsInserted, HasChanges and IsDeleted flags ride along for outside
''' code to set and read.
''' </summary>
<System.Serializable()>
Public Class dtoNotification

    ''' <summary>
    ''' Notification_ID stays Nothing until assigned, so an object not yet given a key can be told
    ''' apart from one with key 0.
    ''' </summary>
    Private m_Notification_ID As Decimal?
    Private m_Message_TX As String
    ''' <summary>
    ''' Read_YN and Activ_YN are separate strings with no limit on their content; changing one never
    ''' affects the other.
    ''' </summary>
    Private m_Read_YN As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Mod_DT and OriginalMod_DT are separate fields, and no setter copies one into the other, so
    ''' callers that need both must set each.
    ''' </summary>
    Private m_Mod_DT As Date?
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_BY As String
    ''' <summary>
    ''' Priority_TX is free text; nothing in this class orders or compares notifications by it.
    ''' </summary>
    Private m_Priority_TX As String
    Private m_OriginalMod_DT As Date?
    ''' <summary>
    ''' Formatter-based serialization, enabled by the Serializable attribute, writes these private
    ''' fields by name, so renaming or retyping one changes the serialized form.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    Private m_HasChanges As Boolean
    ''' <summary>
    ''' No data setter raises m_HasChanges; callers that edit values must set it themselves.
    ''' </summary>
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

    Public Property Notification_ID As Decimal?
        Get
            Return m_Notification_ID
        End Get
        Set(value As Decimal?)
            m_Notification_ID = value
        End Set
    End Property


    Public Property Message_TX As String
        Get
            Return m_Message_TX
        End Get
        Set(value As String)
            m_Message_TX = value
        End Set
    End Property


    Public Property Read_YN As String
        Get
            Return m_Read_YN
        End Get
        Set(value As String)
            m_Read_YN = value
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


    Public Property Mod_DT As Date?
        Get
            Return m_Mod_DT
        End Get
        Set(value As Date?)
            m_Mod_DT = value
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


    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            m_Mod_BY = value
        End Set
    End Property


    Public Property Priority_TX As String
        Get
            Return m_Priority_TX
        End Get
        Set(value As String)
            m_Priority_TX = value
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
