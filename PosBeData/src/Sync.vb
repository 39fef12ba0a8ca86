' Holds one row of sync bookkeeping, keyed by SyncTable_TX, with a last-update time and a last
' request ID. It uses the same pattern of current, BeginEdit snapshot and accepted baseline
' values. LoadDataFromDto loads a DTO through the change-checking setters and normally accepts the
' result. GetDto exports the current state with an inserted or changed flag, and CancelEdit rolls
' back an open edit and detaches a new object from its owning collection.
Imports System.Collections.Generic
Imports GalriVik
Imports PosCommon

Public Class Sync : Inherits BaseBizDataObject
#Region " >>>>>>>>>>>>>>>> PROPERTIES <<<<<<<<<<<<<<<< "
    Private m_DtoGUID As Guid
    Private m_Dto As dtoSync

    ''' <summary>
    ''' Current, BeginEdit snapshot and AcceptChanges baseline copies of the three columns, managed
    ''' in the same way as in SubMenuHeader.
    ''' </summary>
    Private m_SyncTable_TX As String
    Private m_LastUpdate_DT As Nullable(Of DateTime)
    Private m_Last_Request_ID As Nullable(Of Decimal)

    Private m_OldSyncTable_TX As String
    Private m_OldLastUpdate_DT As Nullable(Of DateTime)
    Private m_OldLast_Request_ID As Nullable(Of Decimal)

    Private m_OrgSyncTable_TX As String
    Private m_OrgLastUpdate_DT As Nullable(Of DateTime)
    Private m_OrgLast_Request_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Set by the owning collection; CancelEdit removes a new object from this list.
    ''' </summary>
    Friend m_ParentList As SyncCollection
    Public Property ParentList As SyncCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As SyncCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Fixes the baseline that the Original properties return, then runs the base accept logic.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgSyncTable_TX = m_SyncTable_TX
        m_OrgLastUpdate_DT = m_LastUpdate_DT
        m_OrgLast_Request_ID = m_Last_Request_ID
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' A repeated call while editing keeps the first snapshot.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If m_Editing = False Then
            m_OldSyncTable_TX = m_SyncTable_TX
            m_OldLastUpdate_DT = m_LastUpdate_DT
            m_OldLast_Request_ID = m_Last_Request_ID
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' The rollback happens only during an open edit. Removal of a new object from ParentList
    ''' happens whether or not an edit was open.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing = True Then
            m_SyncTable_TX = m_OldSyncTable_TX
            m_LastUpdate_DT = m_OldLastUpdate_DT
            m_Last_Request_ID = m_OldLast_Request_ID
        End If
        If m_NewObject = True And m_ParentList Is Nothing = False Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' Null and "" are treated alike, so neither can replace the other; the comparison is ordinal
    ''' and case-sensitive, so "Items" to "items" raises a notification.
    ''' </summary>
    Public Property SyncTable_TX() As String
        Get
            Return m_SyncTable_TX
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_SyncTable_TX) = True Then
                m_SyncTable_TX = Value
                NotifyPropertyChanged("SyncTable_TX")
            ElseIf String.IsNullOrEmpty(m_SyncTable_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_SyncTable_TX = Value
                NotifyPropertyChanged("SyncTable_TX")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_SyncTable_TX) = False AndAlso Not Value.Equals(m_SyncTable_TX) Then
                m_SyncTable_TX = Value
                NotifyPropertyChanged("SyncTable_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' A notification fires only on a real change: Nothing→time, time→Nothing, or one time to a
    ''' different tick value.
    ''' </summary>
    Public Property LastUpdate_DT() As Nullable(Of DateTime)
        Get
            If m_LastUpdate_DT.HasValue = False Then
                Return Nothing
            Else
                Return m_LastUpdate_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue = True And m_LastUpdate_DT.HasValue = False Then
                m_LastUpdate_DT = Value
                NotifyPropertyChanged("LastUpdate_DT")
            ElseIf m_LastUpdate_DT.HasValue = True And Value.HasValue = False Then
                m_LastUpdate_DT = Value
                NotifyPropertyChanged("LastUpdate_DT")
            ElseIf Value.HasValue AndAlso m_LastUpdate_DT.HasValue AndAlso Not Value.Equals(m_LastUpdate_DT) Then
                m_LastUpdate_DT = Value
                NotifyPropertyChanged("LastUpdate_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Decimal comparison ignores scale, so 10 and 10.0 count as the same request ID.
    ''' </summary>
    Public Property Last_Request_ID() As Nullable(Of Decimal)
        Get
            If m_Last_Request_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Last_Request_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue = True And m_Last_Request_ID.HasValue = False Then
                m_Last_Request_ID = Value
                NotifyPropertyChanged("Last_Request_ID")
            ElseIf m_Last_Request_ID.HasValue = True And Value.HasValue = False Then
                m_Last_Request_ID = Value
                NotifyPropertyChanged("Last_Request_ID")
            ElseIf Value.HasValue AndAlso m_Last_Request_ID.HasValue AndAlso Not Value.Equals(m_Last_Request_ID) Then
                m_Last_Request_ID = Value
                NotifyPropertyChanged("Last_Request_ID")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalSyncTable_TX() As String
        Get
            Return m_OrgSyncTable_TX
        End Get
    End Property
    Public ReadOnly Property OriginalLastUpdate_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgLastUpdate_DT
        End Get
    End Property
    Public ReadOnly Property OriginalLast_Request_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgLast_Request_ID
        End Get
    End Property
    ''' <summary>
    ''' The key is the table-name string, so an empty or Nothing name gives an empty key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.SyncTable_TX
        End Get
    End Property

    Public Sub LoadDataFromDto(ByVal dto As dtoSync)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' The setters run inside StartDataLoad/EndDataLoad. With Accept True, the loaded values become
    ''' the baseline before child DTOs are loaded.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoSync, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.SyncTable_TX = dto.SyncTable_TX
        Me.LastUpdate_DT = dto.LastUpdate_DT
        Me.Last_Request_ID = dto.Last_Request_ID
        EndDataLoad()
        If Accept = True Then AcceptChanges()
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Returns a new DTO each call; IsInserted takes priority over HasChanges, so only one of the
    ''' two is set.
    ''' </summary>
    Public Function GetDto() As dtoSync
        m_Dto = New dtoSync
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.SyncTable_TX = SyncTable_TX
        m_Dto.LastUpdate_DT = LastUpdate_DT
        m_Dto.Last_Request_ID = Last_Request_ID
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' The clone gets a fresh DtoGUID and copies only the three columns, leaving IsDeleted, the
    ''' baseline and ParentList behind.
    ''' </summary>
    Public Function GetClone() As Sync
        Dim c As New Sync

        c.DtoGUID = Guid.NewGuid
        c.SyncTable_TX = Me.SyncTable_TX
        c.LastUpdate_DT = Me.LastUpdate_DT
        c.Last_Request_ID = Me.Last_Request_ID

        Return c
    End Function
#End Region

#Region " >>>>>>>>>>>>>>>> CONSTRUCTORS <<<<<<<<<<<<<<<< "
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields directly, with no notifications and no LoadNew call, so the baseline
    ''' stays empty until AcceptChanges.
    ''' </summary>
    Public Sub New(ByVal nSyncTable_TX As String, ByVal nLastUpdate_DT As Nullable(Of DateTime), ByVal nLast_Request_ID As Nullable(Of Decimal))
        m_SyncTable_TX = nSyncTable_TX
        m_LastUpdate_DT = nLastUpdate_DT
        m_Last_Request_ID = nLast_Request_ID
    End Sub
#End Region

End Class
