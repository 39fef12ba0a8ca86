' Holds one notification record as an editable business object. Plain fields hold the current
' values. An Old set snapshots them for BeginEdit/CancelEdit, and an Org set keeps the last
' accepted values, exposed through the Original properties. LoadDataFromDto fills the object from
' a dtoNotification between StartDataLoad and EndDataLoad and by default accepts the result as the
' original state; GetDto builds a fresh dtoNotification with insert or change flags. Each property
' setter calls NotifyPropertyChanged only on a real change, and CancelEdit on a new object removes
' it from its ParentList collection.
Option Strict On
Option Explicit On

Imports GalriVik
Imports PosCommon
Imports StoreLiveLib
Imports System.ComponentModel

Public Class Notification
    Inherits GalriVik.BaseBizDataObject
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last dto handled: the one passed to LoadDataFromDto, or the new one built by GetDto, which
    ''' replaces it on each call.
    ''' </summary>
    Private m_Dto As dtoNotification
    Private m_Notification_ID As Nullable(Of Decimal)
    Private m_Message_TX As String
    Private m_Read_YN As String
    Private m_Activ_YN As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_BY As String
    Private m_Priority_TX As String

    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit and written back by CancelEdit.
    ''' </summary>
    Private m_OldNotification_ID As Nullable(Of Decimal)
    Private m_OldMessage_TX As String
    Private m_OldRead_YN As String
    Private m_OldActiv_YN As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_BY As String
    Private m_OldPriority_TX As String
    ''' <summary>
    ''' Values as of the last AcceptChanges, read through the Original properties; they stay Nothing
    ''' until AcceptChanges first runs.
    ''' </summary>
    Private m_OrgNotification_ID As Nullable(Of Decimal)
    Private m_OrgMessage_TX As String
    Private m_OrgRead_YN As String
    Private m_OrgActiv_YN As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_BY As String
    Private m_OrgPriority_TX As String
    ''' <summary>
    ''' Collection holding this object, also exposed through ParentList; CancelEdit removes a new
    ''' object from it when it is set.
    ''' </summary>
    Friend m_ParentList As NotificationCollection

    ''' <summary>
    ''' Defaults go through the property setters, so a change from the prior value raises
    ''' NotifyPropertyChanged like any other edit.
    ''' </summary>
    Public Overloads Overrides Sub LoadDefaults()
        Read_YN = "N"
        Activ_YN = "Y"
    End Sub
    Public Sub New()
        MyBase.New()
        ' LoadNew is inherited; only this constructor calls it, the parameterized one does not.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields directly, bypassing the setters, so no NotifyPropertyChanged is raised
    ''' and LoadNew is not called. The Old and Org snapshots stay Nothing until BeginEdit or
    ''' AcceptChanges runs.
    ''' </summary>
    Public Sub New( _
        ByVal nNotification_ID As Nullable(Of Decimal) _
        , ByVal nMessage_TX As String _
        , ByVal nRead_YN As String _
        , ByVal nActiv_YN As String _
        , ByVal nMod_DT As Nullable(Of Date) _
        , ByVal nCreat_DT As Nullable(Of Date) _
        , ByVal nCreat_BY As String _
        , ByVal nMod_BY As String _
        , ByVal nPriority_TX As String _
        )
        m_Notification_ID = nNotification_ID
        m_Message_TX = nMessage_TX
        m_Read_YN = nRead_YN
        m_Activ_YN = nActiv_YN
        m_Mod_DT = nMod_DT
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_BY = nMod_BY
        m_Priority_TX = nPriority_TX
    End Sub

    Public Property ParentList() As NotificationCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As NotificationCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current value into the Org snapshot before the base AcceptChanges runs, so the
    ''' Original properties then match the current ones.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgNotification_ID = m_Notification_ID
        m_OrgMessage_TX = m_Message_TX
        m_OrgRead_YN = m_Read_YN
        m_OrgActiv_YN = m_Activ_YN
        m_OrgMod_DT = m_Mod_DT
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_BY = m_Mod_BY
        m_OrgPriority_TX = m_Priority_TX
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit of an edit takes the snapshot; a nested call keeps it, so
        ' CancelEdit returns to the state before the outermost BeginEdit.
        If Not m_Editing Then
            m_OldNotification_ID = m_Notification_ID
            m_OldMessage_TX = m_Message_TX
            m_OldRead_YN = m_Read_YN
            m_OldActiv_YN = m_Activ_YN
            m_OldMod_DT = m_Mod_DT
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_BY = m_Mod_BY
            m_OldPriority_TX = m_Priority_TX
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' Restores fields directly, so no NotifyPropertyChanged is raised. DtoGUID and ParentList
        ' are not part of the snapshot and keep their current values.
        If m_Editing Then
            m_Notification_ID = m_OldNotification_ID
            m_Message_TX = m_OldMessage_TX
            m_Read_YN = m_OldRead_YN
            m_Activ_YN = m_OldActiv_YN
            m_Mod_DT = m_OldMod_DT
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_BY = m_OldMod_BY
            m_Priority_TX = m_OldPriority_TX
        End If
        ' This check does not depend on m_Editing: a new object leaves its parent collection on
        ' any CancelEdit, even with no edit in progress.
        If m_NewObject Then
            If Me.m_ParentList IsNot Nothing Then
                Me.m_ParentList.Remove(Me)
            End If
        End If
        m_Editing = False
    End Sub

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns Nothing when no ID is held, otherwise the same decimal value.
    ''' </summary>
    Public Property Notification_ID() As Nullable(Of Decimal)
        Get
            If (Me.m_Notification_ID Is Nothing) Then
                Return Nothing
            Else
                Return CType(m_Notification_ID.Value, Nullable(Of Decimal))
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' The three branches catch the changes Nothing to a value, a value to Nothing, and one
            ' value to another. Setting Nothing over Nothing, or 5 over 5, matches no branch, so
            ' the field stays and no notification is raised.
            If (value IsNot Nothing) And (Me.m_Notification_ID Is Nothing) Then
                Me.m_Notification_ID = value
                NotifyPropertyChanged("Notification_ID")
            ElseIf (Me.m_Notification_ID IsNot Nothing) And (value is Nothing) Then
                Me.m_Notification_ID = value
                NotifyPropertyChanged("Notification_ID")
            ElseIf (value IsNot Nothing AndAlso Me.m_Notification_ID IsNot Nothing) Then
                If (Not value.Equals(Me.m_Notification_ID)) Then
                    Me.m_Notification_ID = value
                    NotifyPropertyChanged("Notification_ID")
                End If
            End If
        End Set
    End Property
    Public Property Message_TX() As String
        Get
            Return Me.m_Message_TX
        End Get
        Set(ByVal value As String)
            ' Null and empty are treated as the same state. Setting "" while the field is Nothing
            ' matches no branch, so the field stays Nothing; setting "" over "x" takes the second
            ' branch and stores "". Equals is ordinal and case-sensitive, so "abc" replaced by
            ' "ABC" counts as a change.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(Me.m_Message_TX)) Then
                Me.m_Message_TX = value
                NotifyPropertyChanged("Message_TX")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Message_TX)) And (String.IsNullOrEmpty(value)) Then
                Me.m_Message_TX = value
                NotifyPropertyChanged("Message_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Message_TX)) Then
                If (Not value.Equals(Me.m_Message_TX)) Then
                    Me.m_Message_TX = value
                    NotifyPropertyChanged("Message_TX")
                End If
            End If
        End Set
    End Property
    Public Property Read_YN() As String
        Get
            Return Me.m_Read_YN
        End Get
        Set(ByVal value As String)
            ' Same rules as Message_TX: "n" over "N" is stored as a change, while "" over Nothing
            ' is ignored.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(Me.m_Read_YN)) Then
                Me.m_Read_YN = value
                NotifyPropertyChanged("Read_YN")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Read_YN)) And (String.IsNullOrEmpty(value)) Then
                Me.m_Read_YN = value
                NotifyPropertyChanged("Read_YN")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Read_YN)) Then
                If (Not value.Equals(Me.m_Read_YN)) Then
                    Me.m_Read_YN = value
                    NotifyPropertyChanged("Read_YN")
                End If
            End If
        End Set
    End Property
    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(Me.m_Activ_YN)) Then
                Me.m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Activ_YN)) And (String.IsNullOrEmpty(value)) Then
                Me.m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Activ_YN)) Then
                If (Not value.Equals(Me.m_Activ_YN)) Then
                    Me.m_Activ_YN = value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            If (Me.m_Mod_DT Is Nothing) Then
                Return Nothing
            Else
                Return CType(m_Mod_DT.Value, Nullable(Of Date))
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            ' Equals on Nullable(Of Date) compares the full date and time, so a difference of one
            ' tick still counts as a change.
            If (value IsNot Nothing) And (Me.m_Mod_DT Is Nothing) Then
                Me.m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (Me.m_Mod_DT IsNot Nothing) And (value is Nothing) Then
                Me.m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (value IsNot Nothing AndAlso Me.m_Mod_DT IsNot Nothing) Then
                If (Not value.Equals(Me.m_Mod_DT)) Then
                    Me.m_Mod_DT = value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            If (Me.m_Creat_DT Is Nothing) Then
                Return Nothing
            Else
                Return CType(m_Creat_DT.Value, Nullable(Of Date))
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            If (value IsNot Nothing) And (Me.m_Creat_DT Is Nothing) Then
                Me.m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (Me.m_Creat_DT IsNot Nothing) And (value is Nothing) Then
                Me.m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (value IsNot Nothing AndAlso Me.m_Creat_DT IsNot Nothing) Then
                If (Not value.Equals(Me.m_Creat_DT)) Then
                    Me.m_Creat_DT = value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property
    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(Me.m_Creat_BY)) Then
                Me.m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Creat_BY)) And (String.IsNullOrEmpty(value)) Then
                Me.m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Creat_BY)) Then
                If (Not value.Equals(Me.m_Creat_BY)) Then
                    Me.m_Creat_BY = value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property
    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(Me.m_Mod_BY)) Then
                Me.m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Mod_BY)) And (String.IsNullOrEmpty(value)) Then
                Me.m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Mod_BY)) Then
                If (Not value.Equals(Me.m_Mod_BY)) Then
                    Me.m_Mod_BY = value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property
    Public Property Priority_TX() As String
        Get
            Return Me.m_Priority_TX
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(Me.m_Priority_TX)) Then
                Me.m_Priority_TX = value
                NotifyPropertyChanged("Priority_TX")
            ElseIf (Not String.IsNullOrEmpty(Me.m_Priority_TX)) And (String.IsNullOrEmpty(value)) Then
                Me.m_Priority_TX = value
                NotifyPropertyChanged("Priority_TX")
            ElseIf (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Priority_TX)) Then
                If (Not value.Equals(Me.m_Priority_TX)) Then
                    Me.m_Priority_TX = value
                    NotifyPropertyChanged("Priority_TX")
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' The Original properties return the Org snapshot, not the current values; before any
    ''' AcceptChanges they are Nothing.
    ''' </summary>
    Public ReadOnly Property OriginalNotification_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgNotification_ID
        End Get
    End Property
    Public ReadOnly Property OriginalMessage_TX() As String
        Get
            Return m_OrgMessage_TX
        End Get
    End Property
    Public ReadOnly Property OriginalRead_YN() As String
        Get
            Return m_OrgRead_YN
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalPriority_TX() As String
        Get
            Return m_OrgPriority_TX
        End Get
    End Property

    ''' <summary>
    ''' Returns the boxed ID, or Nothing for a notification that has no ID yet.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Notification_ID
        End Get
    End Property

    Public Shadows Sub LoadDataFromDto(ByVal dto As PosCommon.dtoNotification)
        ' The one-argument overload always accepts, so the loaded values become the Original
        ' values.
        LoadDataFromDto(dto, True)
    End Sub

    Public Shadows Sub LoadDataFromDto(ByVal dto As PosCommon.dtoNotification, ByVal Accept As Boolean)
        ' Every value goes through the property setters, so the same change checks apply. A ""
        ' from the dto leaves a field that is Nothing unchanged, and a Nothing from the dto clears
        ' a field that holds a value.
        StartDataLoad()
        ' m_Dto is set before dto is read, so a Nothing dto is stored and then throws a
        ' NullReferenceException at dto.DtoGUID.
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Notification_ID = dto.Notification_ID
        Message_TX = dto.Message_TX
        Read_YN = dto.Read_YN
        Activ_YN = dto.Activ_YN
        Mod_DT = dto.Mod_DT
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_BY = dto.Mod_BY
        Priority_TX = dto.Priority_TX
        EndDataLoad()
        ' With Accept False, the Org values keep whatever they held before the load, so the
        ' Original properties can still differ from the loaded data.
        If Accept Then
            AcceptChanges()
        End If
        ' Child dtos are loaded after the accept step, so they are handled after this object's own
        ' values are in place.
        LoadDataInChildDtos()
    End Sub

    Public Shadows Function GetDto() As dtoNotification
        ' A new dto is built on every call, so earlier returned dtos are not changed by later
        ' edits.
        m_Dto = New dtoNotification
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted wins over HasChanges: an inserted object that was also edited reports only
        ' IsInserted, and the dto's HasChanges is not set here.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Notification_ID = Notification_ID
        m_Dto.Message_TX = Message_TX
        m_Dto.Read_YN = Read_YN
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Priority_TX = Priority_TX
        ' Child dtos are gathered after the own fields are copied, and the call uses m_Dto, which
        ' has just been replaced.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' The copy is made through the parameterless constructor and the setters, with a new DtoGUID.
    ''' The Org snapshot, ParentList and deleted state are not copied, and Notification_ID is, so
    ''' for an ID of 42 both objects report PkId 42.
    ''' </summary>
    Public Function GetClone() As PosBeData.Notification

        Dim d As New PosBeData.Notification
        d.DtoGUID = System.Guid.NewGuid()
        d.Notification_ID = Notification_ID
        d.Message_TX = Message_TX
        d.Read_YN = Read_YN
        d.Activ_YN = Activ_YN
        d.Mod_DT = Mod_DT
        d.Creat_DT = Creat_DT
        d.Creat_BY = Creat_BY
        d.Mod_BY = Mod_BY
        d.Priority_TX = Priority_TX
        Return d
    End Function

End Class
