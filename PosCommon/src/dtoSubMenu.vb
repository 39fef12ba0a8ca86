' Carries one Sub_Menu row between layers as a serializable set of properties, each a direct
' pass-through to a private field with no checks or side effects. Several nullable Decimal keys
' (store, menu, menu item, item and header) sit side by side, and the class imposes no rule about
' which of them must be filled. DtoGUID and the bookkeeping flags are plain values that callers
' set themselves; editing a data property does not mark the record as changed.
Option Explicit On

Imports System
''' <summary>
''' This file contains the DTO (Data transfer Object) for the Sub_Menu table.
''' </summary>
<Serializable()> _
Public Class dtoSubMenu
    ''' <summary>
    ''' A new instance holds Nothing here, so check HasValue before reading .Value, because Value
    ''' throws on an unset Nullable.
    ''' </summary>
    Private m_SubMenu_ID As System.Nullable(Of Decimal)
    Private m_Store_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Menu_ID, MenuItem_ID and Item_ID are stored independently. Setting one never clears or fills
    ''' another, so any mix of set and unset values is possible.
    ''' </summary>
    Private m_Menu_ID As System.Nullable(Of Decimal)
    Private m_MenuItem_ID As System.Nullable(Of Decimal)
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    ''' <summary>
    ''' This is held as free text and is neither parsed nor checked, so an empty or malformed value
    ''' passes through unchanged.
    ''' </summary>
    Private m_ImageUrl_TX As String
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Under the Serializable attribute, formatters write the private fields rather than the
    ''' properties, so renaming one of these fields changes the serialized shape.
    ''' </summary>
    Private m_Color_TX As String
    Private m_Control_Name_TX As String
    ''' <summary>
    ''' In VB, comparing two Nullable values with = yields Nothing when either side is unset.
    ''' Matching this value against dtoSubMenuHeader.Sub_Menu_Header_ID should therefore test
    ''' HasValue first.
    ''' </summary>
    Private m_Sub_Menu_Header_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' This is not linked to Mod_DT; each holds the value last assigned to it.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of DateTime)

    ''' <summary>
    ''' The class never generates a value here; it holds only what a caller assigns.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' This flag starts False, and no setter in this class raises it.
    ''' </summary>
    Private m_HasChanges As Boolean
    Private m_IsDeleted As Boolean
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    Public Property IsInserted() As Boolean
        Get
            Return m_IsInserted
        End Get
        Set(ByVal Value As Boolean)
            m_IsInserted = Value
        End Set
    End Property
    Public Property HasChanges() As Boolean
        Get
            Return m_HasChanges
        End Get
        Set(ByVal Value As Boolean)
            m_HasChanges = Value
        End Set
    End Property
    Public Property IsDeleted() As Boolean
        Get
            Return m_IsDeleted
        End Get
        Set(ByVal Value As Boolean)
            m_IsDeleted = Value
        End Set
    End Property
    Public Property SubMenu_ID() As System.Nullable(Of Decimal)
        Get
            Return m_SubMenu_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_SubMenu_ID = Value
        End Set
    End Property
    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Store_ID = Value
        End Set
    End Property
    Public Property Menu_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Menu_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Menu_ID = Value
        End Set
    End Property
    Public Property MenuItem_ID() As System.Nullable(Of Decimal)
        Get
            Return m_MenuItem_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_MenuItem_ID = Value
        End Set
    End Property
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Item_ID = Value
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Name_TX = Value
        End Set
    End Property
    Public Property ImageUrl_TX() As String
        Get
            Return m_ImageUrl_TX
        End Get
        Set(ByVal Value As String)
            m_ImageUrl_TX = Value
        End Set
    End Property
    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            m_Creat_DT = Value
        End Set
    End Property
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            m_Creat_BY = Value
        End Set
    End Property
    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            m_Mod_DT = Value
        End Set
    End Property
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            m_Mod_BY = Value
        End Set
    End Property
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            m_Activ_YN = Value
        End Set
    End Property
    Public Property Color_TX() As String
        Get
            Return m_Color_TX
        End Get
        Set(ByVal Value As String)
            m_Color_TX = Value
        End Set
    End Property
    Public Property Control_Name_TX() As String
        Get
            Return m_Control_Name_TX
        End Get
        Set(ByVal Value As String)
            m_Control_Name_TX = Value
        End Set
    End Property
    ''' <summary>
    ''' The setter stores the value as given, including Nothing, and does not look up any header.
    ''' </summary>
    Public Property Sub_Menu_Header_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Sub_Menu_Header_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Sub_Menu_Header_ID = Value
        End Set
    End Property
    Public Property OriginalMod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OriginalMod_DT
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            m_OriginalMod_DT = Value
        End Set
    End Property
End Class
