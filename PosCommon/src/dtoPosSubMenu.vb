' Describes one entry of a sub-menu: its own id, the menu and sub-menu header it belongs to, an
' optional sold-item id and item id, a display name, picture path, colour text, control name,
' store, active flag and change dates. Every property is a direct get and set of its field, so
' links to the menu, header and item are plain numbers the class never checks. The entry is
' serializable together with its tracking flags and DtoGUID.
Option Explicit On
Option Strict On

<System.Serializable()>
Public Class dtoPosSubMenu
    Private m_ID As Decimal?
    Private m_Menu_ID As Decimal?
    ''' <summary>
    ''' STUFF_WE_SELL_ID and ITEM_ID are two separate nullable ids; either, both or neither may be
    ''' set.
    ''' </summary>
    Private m_STUFF_WE_SELL_ID As Decimal?
    Private m_NAME As String
    Private m_ITEM_ID As Decimal?
    ''' <summary>
    ''' PIC_PATHNAME is plain text; the class does not check that the path exists or load any
    ''' picture.
    ''' </summary>
    Private m_PIC_PATHNAME As String
    ''' <summary>
    ''' Color_TX is stored as a string with no format enforced, so any parsing into a colour value
    ''' happens outside this class.
    ''' </summary>
    Private m_Color_TX As String
    ''' <summary>
    ''' change_dt and Originalchange_dt are separate fields; assigning change_dt leaves
    ''' Originalchange_dt untouched, so a caller that compares them must fill both.
    ''' </summary>
    Private m_change_dt As Date?
    Private m_Store_ID As Decimal?
    Private m_Activ_YN As String
    Private m_Control_Name_TX As String
    ''' <summary>
    ''' Decimal?, matching Sub_Menu_Header_ID in dtoPosSubMenuHeader, so values copy between the two
    ''' classes without conversion.
    ''' </summary>
    Private m_Sub_Menu_Header_ID As Decimal?
    Private m_Originalchange_dt As Date?
    Private m_DtoGUID As Guid
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' HasChanges is not raised by any setter; a caller that edits NAME or Color_TX must set it
    ''' explicitly.
    ''' </summary>
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    Public Property IsInserted As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal value As Boolean)
            m_IsInserted = value
        End Set
    End Property
    Public Property HasChanges As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal value As Boolean)
            m_HasChanges = value
        End Set
    End Property
    Public Property IsDeleted As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal value As Boolean)
            m_IsDeleted = value
        End Set
    End Property
    Public Property ID As Decimal?
        Get
            Return m_ID
        End Get
        Set(value As Decimal?)
            m_ID = value
        End Set
    End Property
    Public Property Menu_ID As Decimal?
        Get
            Return m_Menu_ID
        End Get
        Set(value As Decimal?)
            m_Menu_ID = value
        End Set
    End Property
    Public Property STUFF_WE_SELL_ID As Decimal?
        Get
            Return m_STUFF_WE_SELL_ID
        End Get
        Set(value As Decimal?)
            m_STUFF_WE_SELL_ID = value
        End Set
    End Property
    Public Property NAME As String
        Get
            Return m_NAME
        End Get
        Set(value As String)
            m_NAME = value
        End Set
    End Property
    Public Property ITEM_ID As Decimal?
        Get
            Return m_ITEM_ID
        End Get
        Set(value As Decimal?)
            m_ITEM_ID = value
        End Set
    End Property
    Public Property PIC_PATHNAME As String
        Get
            Return m_PIC_PATHNAME
        End Get
        Set(value As String)
            m_PIC_PATHNAME = value
        End Set
    End Property
    Public Property Color_TX As String
        Get
            Return m_Color_TX
        End Get
        Set(value As String)
            m_Color_TX = value
        End Set
    End Property
    Public Property change_dt As Date?
        Get
            Return m_change_dt
        End Get
        Set(value As Date?)
            m_change_dt = value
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
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            m_Activ_YN = value
        End Set
    End Property
    Public Property Control_Name_TX As String
        Get
            Return m_Control_Name_TX
        End Get
        Set(value As String)
            m_Control_Name_TX = value
        End Set
    End Property
    Public Property Sub_Menu_Header_ID As Decimal?
        Get
            Return m_Sub_Menu_Header_ID
        End Get
        Set(value As Decimal?)
            m_Sub_Menu_Header_ID = value
        End Set
    End Property
    Public Property Originalchange_dt As Date?
        Get
            Return m_Originalchange_dt
        End Get
        Set(value As Date?)
            m_Originalchange_dt = value
        End Set
    End Property
End Class
