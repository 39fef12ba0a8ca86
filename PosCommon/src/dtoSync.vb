' Holds one Sync table row: a table name paired with a last-update time and a last request number,
' exposed through plain properties over private fields. Unlike the other records, it has no audit
' or OriginalMod_DT fields, but it shares the caller-managed DtoGUID and the insert, change and
' delete flags.
Option Explicit On

Imports System
''' <summary>
''' This file contains the DTO (Data transfer Object) for the Sync table.
''' </summary>
<Serializable()> _
Public Class dtoSync
    ''' <summary>
    ''' This is free text with no normalisation, so "Item" and "item" are different values under
    ''' String.Equals.
    ''' </summary>
    Private m_SyncTable_TX As String
    ''' <summary>
    ''' This is Nothing until set, and no setter advances it automatically.
    ''' </summary>
    Private m_LastUpdate_DT As System.Nullable(Of DateTime)
    ''' <summary>
    ''' The class never increments this nullable Decimal; callers read and assign it themselves.
    ''' </summary>
    Private m_Last_Request_ID As System.Nullable(Of Decimal)

    Private m_DtoGUID As System.Guid
    Private m_IsInserted As Boolean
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
    Public Property SyncTable_TX() As String
        Get
            Return m_SyncTable_TX
        End Get
        Set(ByVal Value As String)
            m_SyncTable_TX = Value
        End Set
    End Property
    Public Property LastUpdate_DT() As System.Nullable(Of DateTime)
        Get
            Return m_LastUpdate_DT
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            m_LastUpdate_DT = Value
        End Set
    End Property
    Public Property Last_Request_ID() As System.Nullable(Of Decimal)
        Get
            Return m_Last_Request_ID
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            m_Last_Request_ID = Value
        End Set
    End Property
End Class
