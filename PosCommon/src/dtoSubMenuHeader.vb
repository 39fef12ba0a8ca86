' Represents one Sub_Menu_Header row as a serializable object whose properties simply read and
' write private fields, with no validation or derived values. Alongside the key and audit fields,
' it carries layout data in two text forms, a file path and a JSON string, both kept as opaque
' strings. DtoGUID and the tracking flags are set only by callers, so code that loads or edits a
' header decides their values.
Option Explicit On

Imports System
''' <summary>
''' This file contains the DTO (Data transfer Object) for the Sub_Menu_Header table.
''' </summary>
<Serializable()> _
Public Class dtoSubMenuHeader
    ''' <summary>
    ''' This stays Nothing until assigned. In VB, an = comparison against an unset value yields
    ''' Nothing rather than False, so test HasValue first.
    ''' </summary>
    Private m_Sub_Menu_Header_ID As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    ''' <summary>
    ''' Layout_FilePath_TX and Layout_Json_TX are independent. The class never reads the file or
    ''' parses the JSON, and setting one leaves the other untouched.
    ''' </summary>
    Private m_Layout_FilePath_TX As String
    Private m_Activ_YN As String
    Private m_Mod_DT As System.Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Private m_Creat_BY As String
    ''' <summary>
    ''' This is a free-text code; any string or Nothing is accepted.
    ''' </summary>
    Private m_Ref_Sub_Menu_Type_CD As String
    ''' <summary>
    ''' This is kept as a String, so values sort and compare as text. For example, "10" orders
    ''' before "9".
    ''' </summary>
    Private m_Sub_Menu_No_TX As String
    ''' <summary>
    ''' This is opaque text, stored and returned exactly as assigned.
    ''' </summary>
    Private m_SLAction_TX As String
    Private m_Store_ID As System.Nullable(Of Decimal)
    Private m_Layout_Json_TX As String
    ''' <summary>
    ''' This is separate from Mod_DT; assigning one never updates the other.
    ''' </summary>
    Private m_OriginalMod_DT As System.Nullable(Of DateTime)

    ''' <summary>
    ''' This holds whatever Guid a caller assigns; the class creates none.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
    ''' <summary>
    ''' This starts False and stays so until a caller sets it, because the data setters do not touch
    ''' it.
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
    Public Property Sub_Menu_Header_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Sub_Menu_Header_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Sub_Menu_Header_ID = Value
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
    Public Property Layout_FilePath_TX() As String
        Get
            Return m_Layout_FilePath_TX
        End Get
        Set(ByVal Value As String)
            m_Layout_FilePath_TX = Value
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
    Public Property Ref_Sub_Menu_Type_CD() As String
        Get
            Return m_Ref_Sub_Menu_Type_CD
        End Get
        Set(ByVal Value As String)
            m_Ref_Sub_Menu_Type_CD = Value
        End Set
    End Property
    Public Property Sub_Menu_No_TX() As String
        Get
            Return m_Sub_Menu_No_TX
        End Get
        Set(ByVal Value As String)
            m_Sub_Menu_No_TX = Value
        End Set
    End Property
    Public Property SLAction_TX() As String
        Get
            Return m_SLAction_TX
        End Get
        Set(ByVal Value As String)
            m_SLAction_TX = Value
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
    ''' <summary>
    ''' The getter returns the text exactly as assigned and does no parsing, so invalid JSON only
    ''' surfaces where a caller parses it.
    ''' </summary>
    Public Property Layout_Json_TX() As String
        Get
            Return m_Layout_Json_TX
        End Get
        Set(ByVal Value As String)
            m_Layout_Json_TX = Value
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
