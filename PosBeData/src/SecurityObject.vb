''' <summary>
''' Holds one security-permission row (a user, an action code, an object and a department, plus
''' audit fields) as an editable business object that round-trips through a
''' PosCommon.dtoSecurityObject. Each column is kept in three parallel fields: the current value, an
''' "Old" snapshot taken by BeginEdit and restored by CancelEdit, and an "Org" snapshot taken by
''' AcceptChanges and exposed through the Original* properties. LoadDataFromDto pushes dto values
''' through the property setters between StartDataLoad and EndDataLoad, then optionally accepts them
''' and loads child dtos. GetDto goes the other way and builds a fresh dto from the current values
''' and the base change flags. Setters raise NotifyPropertyChanged only when the value actually
''' changes, so bound views and the base change tracking see real edits only.
''' </summary>
Public Class SecurityObject

    Inherits GalriVik.BaseBizDataObject

#Region "  Class variables  "

    ''' <summary>
    ''' Travels with the dto so the row can be matched across the round trip; GetClone gives the
    ''' copy a brand-new Guid rather than this one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last dto handled by this object: set by LoadDataFromDto and replaced by a new instance on
    ''' every GetDto call.
    ''' </summary>
    Private m_Dto As PosCommon.dtoSecurityObject
    ''' <summary>
    ''' Current values; the property setters write here, and they are what GetDto and GetClone read.
    ''' </summary>
    Private m_User_Perms_ID As Nullable(Of Decimal)
    Private m_User_ID As Nullable(Of Decimal)
    Private m_Ref_User_Action_CD As String
    Private m_User_Object_ID As Nullable(Of Decimal)
    Private m_Creat_By As String
    Private m_Creat_Dt As Nullable(Of DateTime)
    Private m_Mod_By As String
    Private m_Mod_Dt As Nullable(Of DateTime)
    Private m_Activ_YN As String
    Private m_ObjectName As String
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_ActionName As String
    Private m_UserFullName As String
    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit session and copied back by CancelEdit.
    ''' </summary>
    Private m_OldUser_Perms_ID As Nullable(Of Decimal)
    Private m_OldUser_ID As Nullable(Of Decimal)
    Private m_OldRef_User_Action_CD As String
    Private m_OldUser_Object_ID As Nullable(Of Decimal)
    Private m_OldCreat_By As String
    Private m_OldCreat_Dt As Nullable(Of DateTime)
    Private m_OldMod_By As String
    Private m_OldMod_Dt As Nullable(Of DateTime)
    Private m_OldActiv_YN As String
    Private m_OldObjectName As String
    Private m_OldDept_ID As Nullable(Of Decimal)
    Private m_OldActionName As String
    Private m_OldUserFullName As String
    ''' <summary>
    ''' Accepted baseline, refreshed only by AcceptChanges and returned unchanged by the Original*
    ''' properties.
    ''' </summary>
    Private m_OrgUser_Perms_ID As Nullable(Of Decimal)
    Private m_OrgUser_ID As Nullable(Of Decimal)
    Private m_OrgRef_User_Action_CD As String
    Private m_OrgUser_Object_ID As Nullable(Of Decimal)
    Private m_OrgCreat_By As String
    Private m_OrgCreat_Dt As Nullable(Of DateTime)
    Private m_OrgMod_By As String
    Private m_OrgMod_Dt As Nullable(Of DateTime)
    Private m_OrgActiv_YN As String
    Private m_OrgObjectName As String
    Private m_OrgDept_ID As Nullable(Of Decimal)
    Private m_OrgActionName As String
    Private m_OrgUserFullName As String

    ''' <summary>
    ''' Owning collection; CancelEdit uses it to drop a new, never-committed row from its list.
    ''' </summary>
    Friend m_ParentList As SecurityObjectCollection

#End Region 'Class variables

    ''' <summary>
    ''' Defers default setup to LoadNew from the base, so a row built here starts in whatever state
    ''' the base treats as new.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        LoadNew()

    End Sub

    ''' <summary>
    ''' Fills the current-value fields directly, bypassing the setters, so no PropertyChanged fires
    ''' and LoadNew is not called here; the Old and Org snapshots stay empty until BeginEdit or
    ''' AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nUser_Perms_ID As Nullable(Of Decimal), _
                   ByVal nUser_ID As Nullable(Of Decimal), _
                   ByVal nRef_User_Action_CD As String, _
                   ByVal nUser_Object_ID As Nullable(Of Decimal), _
                   ByVal nCreat_By As String, _
                   ByVal nCreat_Dt As Nullable(Of DateTime), _
                   ByVal nMod_By As String, _
                   ByVal nMod_Dt As Nullable(Of DateTime), _
                   ByVal nActiv_YN As String, _
                   ByVal nObjectName As String, _
                   ByVal nDept_ID As Nullable(Of Decimal), _
                   ByVal nActionName As String, _
                   ByVal nUserFullName As String)
        MyBase.New()

        m_User_Perms_ID = nUser_Perms_ID
        m_User_ID = nUser_ID
        m_Ref_User_Action_CD = nRef_User_Action_CD
        m_User_Object_ID = nUser_Object_ID
        m_Creat_By = nCreat_By
        m_Creat_Dt = nCreat_Dt
        m_Mod_By = nMod_By
        m_Mod_Dt = nMod_Dt
        m_Activ_YN = nActiv_YN
        m_ObjectName = nObjectName
        m_Dept_ID = nDept_ID
        m_ActionName = nActionName
        m_UserFullName = nUserFullName


    End Sub

#Region "  Public properties - this object's parent list  "

    Public Property ParentList() As SecurityObjectCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As SecurityObjectCollection)
            m_ParentList = Value
        End Set
    End Property

#End Region 'Public properties - this object's parent list

#Region "  BeginEdit, CancelEdit and AcceptChanges  "

    ''' <summary>
    ''' Makes the current values the new baseline by copying each into its Org field before the base
    ''' accepts; it does not change m_Editing.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgUser_Perms_ID = m_User_Perms_ID
        m_OrgUser_ID = m_User_ID
        m_OrgRef_User_Action_CD = m_Ref_User_Action_CD
        m_OrgUser_Object_ID = m_User_Object_ID
        m_OrgCreat_By = m_Creat_By
        m_OrgCreat_Dt = m_Creat_Dt
        m_OrgMod_By = m_Mod_By
        m_OrgMod_Dt = m_Mod_Dt
        m_OrgActiv_YN = m_Activ_YN
        m_OrgObjectName = m_ObjectName
        m_OrgDept_ID = m_Dept_ID
        m_OrgActionName = m_ActionName
        m_OrgUserFullName = m_UserFullName

        MyBase.AcceptChanges()
    End Sub    'AcceptChanges

    ''' <summary>
    ''' Only the first call in a session takes the snapshot, so nested calls keep the earliest
    ''' state. For example: BeginEdit, User_ID 3 to 4, BeginEdit again, then CancelEdit restores 3,
    ''' not 4.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        If Not m_Editing Then
            m_OldUser_Perms_ID = m_User_Perms_ID
            m_OldUser_ID = m_User_ID
            m_OldRef_User_Action_CD = m_Ref_User_Action_CD
            m_OldUser_Object_ID = m_User_Object_ID
            m_OldCreat_By = m_Creat_By
            m_OldCreat_Dt = m_Creat_Dt
            m_OldMod_By = m_Mod_By
            m_OldMod_Dt = m_Mod_Dt
            m_OldActiv_YN = m_Activ_YN
            m_OldObjectName = m_ObjectName
            m_OldDept_ID = m_Dept_ID
            m_OldActionName = m_ActionName
            m_OldUserFullName = m_UserFullName
        End If
        m_Editing = True
    End Sub    'BeginEdit

    ''' <summary>
    ''' Copies the Old snapshot back straight into the fields, so the rollback raises no
    ''' PropertyChanged. With no open edit the values are left alone.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        If m_Editing Then
            m_User_Perms_ID = m_OldUser_Perms_ID
            m_User_ID = m_OldUser_ID
            m_Ref_User_Action_CD = m_OldRef_User_Action_CD
            m_User_Object_ID = m_OldUser_Object_ID
            m_Creat_By = m_OldCreat_By
            m_Creat_Dt = m_OldCreat_Dt
            m_Mod_By = m_OldMod_By
            m_Mod_Dt = m_OldMod_Dt
            m_Activ_YN = m_OldActiv_YN
            m_ObjectName = m_OldObjectName
            m_Dept_ID = m_OldDept_ID
            m_ActionName = m_OldActionName
            m_UserFullName = m_OldUserFullName
        End If

        ' Runs whether or not an edit was open: a row still flagged new that belongs to a list is
        ' removed from that list on any cancel. Both operands are evaluated, but the null check
        ' guards the Remove call.
        If m_NewObject And (m_ParentList IsNot Nothing) Then
            m_ParentList.Remove(Me)
        End If

        ' Closes the session so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub


#End Region 'BeginEdit, CancelEdit and AcceptChanges

#Region "  Public Properties - Data  "

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property    'DtoGUID

    ''' <summary>
    ''' Nullable properties share one pattern. The getter returns an empty Nullable or a new one
    ''' wrapping the same value, and the setter has three branches: empty to value, value to empty,
    ''' or value to a different value.
    ''' </summary>
    Public Property User_Perms_ID() As Nullable(Of Decimal)
        Get
            If (Not m_User_Perms_ID.HasValue) Then
                Return New Nullable(Of Decimal)()
            Else
                Return New Nullable(Of Decimal)(m_User_Perms_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            ' When both values are present, Decimal equality is numeric. With 5 stored, setting 5
            ' is ignored, 7 stores and notifies, and Nothing stores and notifies. Setting 1.00
            ' over 1.0 counts as equal, so the old scale is kept and nothing fires.
            If (Value.HasValue And Not m_User_Perms_ID.HasValue) Then
                m_User_Perms_ID = Value
                Me.NotifyPropertyChanged("User_Perms_ID")
            ElseIf (m_User_Perms_ID.HasValue And Not Value.HasValue) Then
                m_User_Perms_ID = Value
                Me.NotifyPropertyChanged("User_Perms_ID")
            ElseIf (Value.HasValue AndAlso m_User_Perms_ID.HasValue AndAlso Not Value.Equals(m_User_Perms_ID)) Then
                m_User_Perms_ID = Value
                Me.NotifyPropertyChanged("User_Perms_ID")
            End If

        End Set
    End Property    'User_Perms_ID

    ''' <summary>
    ''' Same change-only pattern as User_Perms_ID; nothing fires when an empty value is set over an
    ''' empty value.
    ''' </summary>
    Public Property User_ID() As Nullable(Of Decimal)
        Get
            If (Not m_User_ID.HasValue) Then
                Return New Nullable(Of Decimal)()
            Else
                Return New Nullable(Of Decimal)(m_User_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue And Not m_User_ID.HasValue) Then
                m_User_ID = Value
                Me.NotifyPropertyChanged("User_ID")
            ElseIf (m_User_ID.HasValue And Not Value.HasValue) Then
                m_User_ID = Value
                Me.NotifyPropertyChanged("User_ID")
            ElseIf (Value.HasValue AndAlso m_User_ID.HasValue AndAlso Not Value.Equals(m_User_ID)) Then
                m_User_ID = Value
                Me.NotifyPropertyChanged("User_ID")
            End If

        End Set
    End Property    'User_ID

    ''' <summary>
    ''' String properties treat Nothing and "" as the same "empty" state. With Nothing stored,
    ''' setting "" matches no branch, so the field stays Nothing. With "A" stored, setting "" stores
    ''' "" and notifies.
    ''' </summary>
    Public Property Ref_User_Action_CD() As String
        Get
            Return m_Ref_User_Action_CD
        End Get
        Set(ByVal Value As String)

            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_User_Action_CD)) Then
                m_Ref_User_Action_CD = Value
                Me.NotifyPropertyChanged("Ref_User_Action_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_User_Action_CD) And String.IsNullOrEmpty(Value)) Then
                m_Ref_User_Action_CD = Value
                Me.NotifyPropertyChanged("Ref_User_Action_CD")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_User_Action_CD) AndAlso Not Value.Equals(m_Ref_User_Action_CD)) Then
                m_Ref_User_Action_CD = Value
                Me.NotifyPropertyChanged("Ref_User_Action_CD")
            End If

        End Set
    End Property    'Ref_User_Action_CD

    ''' <summary>
    ''' Follows the shared nullable pattern; a write that leaves the value numerically equal is
    ''' dropped silently.
    ''' </summary>
    Public Property User_Object_ID() As Nullable(Of Decimal)
        Get
            If (Not m_User_Object_ID.HasValue) Then
                Return New Nullable(Of Decimal)()
            Else
                Return New Nullable(Of Decimal)(m_User_Object_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue And Not m_User_Object_ID.HasValue) Then
                m_User_Object_ID = Value
                Me.NotifyPropertyChanged("User_Object_ID")
            ElseIf (m_User_Object_ID.HasValue And Not Value.HasValue) Then
                m_User_Object_ID = Value
                Me.NotifyPropertyChanged("User_Object_ID")
            ElseIf (Value.HasValue AndAlso m_User_Object_ID.HasValue AndAlso Not Value.Equals(m_User_Object_ID)) Then
                m_User_Object_ID = Value
                Me.NotifyPropertyChanged("User_Object_ID")
            End If

        End Set
    End Property    'User_Object_ID

    ''' <summary>
    ''' Audit field with the usual string pattern; the object never fills it itself, so the value
    ''' comes from the caller or the dto.
    ''' </summary>
    Public Property Creat_By() As String
        Get
            Return m_Creat_By
        End Get
        Set(ByVal Value As String)

            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_By)) Then
                m_Creat_By = Value
                Me.NotifyPropertyChanged("Creat_By")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_By) And String.IsNullOrEmpty(Value)) Then
                m_Creat_By = Value
                Me.NotifyPropertyChanged("Creat_By")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_By) AndAlso Not Value.Equals(m_Creat_By)) Then
                m_Creat_By = Value
                Me.NotifyPropertyChanged("Creat_By")
            End If

        End Set
    End Property    'Creat_By

    ''' <summary>
    ''' With both values present, DateTime equality compares ticks. Two values at the same instant
    ''' but with different Kind count as equal, and the stored one is kept.
    ''' </summary>
    Public Property Creat_Dt() As Nullable(Of DateTime)
        Get
            If (Not m_Creat_Dt.HasValue) Then
                Return New Nullable(Of DateTime)()
            Else
                Return New Nullable(Of DateTime)(m_Creat_Dt.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))

            If (Value.HasValue And Not m_Creat_Dt.HasValue) Then
                m_Creat_Dt = Value
                Me.NotifyPropertyChanged("Creat_Dt")
            ElseIf (m_Creat_Dt.HasValue And Not Value.HasValue) Then
                m_Creat_Dt = Value
                Me.NotifyPropertyChanged("Creat_Dt")
            ElseIf (Value.HasValue AndAlso m_Creat_Dt.HasValue AndAlso Not Value.Equals(m_Creat_Dt)) Then
                m_Creat_Dt = Value
                Me.NotifyPropertyChanged("Creat_Dt")
            End If

        End Set
    End Property    'Creat_Dt

    ''' <summary>
    ''' Same empty-aware string pattern as Creat_By.
    ''' </summary>
    Public Property Mod_By() As String
        Get
            Return m_Mod_By
        End Get
        Set(ByVal Value As String)

            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_By)) Then
                m_Mod_By = Value
                Me.NotifyPropertyChanged("Mod_By")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_By) And String.IsNullOrEmpty(Value)) Then
                m_Mod_By = Value
                Me.NotifyPropertyChanged("Mod_By")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_By) AndAlso Not Value.Equals(m_Mod_By)) Then
                m_Mod_By = Value
                Me.NotifyPropertyChanged("Mod_By")
            End If

        End Set
    End Property    'Mod_By

    ''' <summary>
    ''' Same nullable DateTime pattern as Creat_Dt; clearing a set date to Nothing notifies.
    ''' </summary>
    Public Property Mod_Dt() As Nullable(Of DateTime)
        Get
            If (Not m_Mod_Dt.HasValue) Then
                Return New Nullable(Of DateTime)()
            Else
                Return New Nullable(Of DateTime)(m_Mod_Dt.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))

            If (Value.HasValue And Not m_Mod_Dt.HasValue) Then
                m_Mod_Dt = Value
                Me.NotifyPropertyChanged("Mod_Dt")
            ElseIf (m_Mod_Dt.HasValue And Not Value.HasValue) Then
                m_Mod_Dt = Value
                Me.NotifyPropertyChanged("Mod_Dt")
            ElseIf (Value.HasValue AndAlso m_Mod_Dt.HasValue AndAlso Not Value.Equals(m_Mod_Dt)) Then
                m_Mod_Dt = Value
                Me.NotifyPropertyChanged("Mod_Dt")
            End If

        End Set
    End Property    'Mod_Dt

    ''' <summary>
    ''' Any non-empty text is accepted; the setter does not restrict it to particular letters, and a
    ''' change of case alone notifies.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)

            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value)) Then
                m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN)) Then
                m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            End If

        End Set
    End Property    'Activ_YN

    ''' <summary>
    ''' Same empty-aware string pattern; a write that only swaps Nothing for "" is ignored.
    ''' </summary>
    Public Property ObjectName() As String
        Get
            Return m_ObjectName
        End Get
        Set(ByVal Value As String)

            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ObjectName)) Then
                m_ObjectName = Value
                Me.NotifyPropertyChanged("ObjectName")
            ElseIf (Not String.IsNullOrEmpty(m_ObjectName) And String.IsNullOrEmpty(Value)) Then
                m_ObjectName = Value
                Me.NotifyPropertyChanged("ObjectName")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ObjectName) AndAlso Not Value.Equals(m_ObjectName)) Then
                m_ObjectName = Value
                Me.NotifyPropertyChanged("ObjectName")
            End If

        End Set
    End Property    'ObjectName

    ''' <summary>
    ''' Same nullable Decimal pattern as User_Perms_ID.
    ''' </summary>
    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            If (Not m_Dept_ID.HasValue) Then
                Return New Nullable(Of Decimal)()
            Else
                Return New Nullable(Of Decimal)(m_Dept_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If (Value.HasValue And Not m_Dept_ID.HasValue) Then
                m_Dept_ID = Value
                Me.NotifyPropertyChanged("Dept_ID")
            ElseIf (m_Dept_ID.HasValue And Not Value.HasValue) Then
                m_Dept_ID = Value
                Me.NotifyPropertyChanged("Dept_ID")
            ElseIf (Value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not Value.Equals(m_Dept_ID)) Then
                m_Dept_ID = Value
                Me.NotifyPropertyChanged("Dept_ID")
            End If

        End Set
    End Property    'Dept_ID

    ''' <summary>
    ''' Same empty-aware string pattern as ObjectName.
    ''' </summary>
    Public Property ActionName() As String
        Get
            Return m_ActionName
        End Get
        Set(ByVal Value As String)

            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ActionName)) Then
                m_ActionName = Value
                Me.NotifyPropertyChanged("ActionName")
            ElseIf (Not String.IsNullOrEmpty(m_ActionName) And String.IsNullOrEmpty(Value)) Then
                m_ActionName = Value
                Me.NotifyPropertyChanged("ActionName")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ActionName) AndAlso Not Value.Equals(m_ActionName)) Then
                m_ActionName = Value
                Me.NotifyPropertyChanged("ActionName")
            End If

        End Set
    End Property    'ActionName

    ''' <summary>
    ''' Same empty-aware string pattern; this is the last column copied by every bulk routine in the
    ''' class.
    ''' </summary>
    Public Property UserFullName() As String
        Get
            Return m_UserFullName
        End Get
        Set(ByVal Value As String)

            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UserFullName)) Then
                m_UserFullName = Value
                Me.NotifyPropertyChanged("UserFullName")
            ElseIf (Not String.IsNullOrEmpty(m_UserFullName) And String.IsNullOrEmpty(Value)) Then
                m_UserFullName = Value
                Me.NotifyPropertyChanged("UserFullName")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UserFullName) AndAlso Not Value.Equals(m_UserFullName)) Then
                m_UserFullName = Value
                Me.NotifyPropertyChanged("UserFullName")
            End If

        End Set
    End Property    'UserFullName


#End Region 'Public Properties - Data

#Region "  Public properties - original values  "

    ''' <summary>
    ''' Returns the AcceptChanges baseline. It stays empty for a row that was built but never
    ''' accepted, including one filled by the parameterized constructor.
    ''' </summary>
    Public ReadOnly Property OriginalUser_Perms_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgUser_Perms_ID
        End Get
    End Property    'OriginalUser_Perms_ID


    Public ReadOnly Property OriginalUser_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgUser_ID
        End Get
    End Property    'OriginalUser_ID


    Public ReadOnly Property OriginalRef_User_Action_CD() As String
        Get
            Return m_OrgRef_User_Action_CD
        End Get
    End Property    'OriginalRef_User_Action_CD


    Public ReadOnly Property OriginalUser_Object_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgUser_Object_ID
        End Get
    End Property    'OriginalUser_Object_ID


    Public ReadOnly Property OriginalCreat_By() As String
        Get
            Return m_OrgCreat_By
        End Get
    End Property    'OriginalCreat_By


    Public ReadOnly Property OriginalCreat_Dt() As Nullable(Of DateTime)
        Get
            Return m_OrgCreat_Dt
        End Get
    End Property    'OriginalCreat_Dt


    Public ReadOnly Property OriginalMod_By() As String
        Get
            Return m_OrgMod_By
        End Get
    End Property    'OriginalMod_By


    Public ReadOnly Property OriginalMod_Dt() As Nullable(Of DateTime)
        Get
            Return m_OrgMod_Dt
        End Get
    End Property    'OriginalMod_Dt


    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property    'OriginalActiv_YN


    Public ReadOnly Property OriginalObjectName() As String
        Get
            Return m_OrgObjectName
        End Get
    End Property    'OriginalObjectName


    Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property    'OriginalDept_ID


    Public ReadOnly Property OriginalActionName() As String
        Get
            Return m_OrgActionName
        End Get
    End Property    'OriginalActionName


    Public ReadOnly Property OriginalUserFullName() As String
        Get
            Return m_OrgUserFullName
        End Get
    End Property    'OriginalUserFullName

#End Region 'Public properties - original values

#Region "  Public properties - other  "

    ''' <summary>
    ''' Uses User_Perms_ID as the key. Boxing an empty Nullable gives Nothing, so a row with no id
    ''' yet reports a Nothing key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return User_Perms_ID
        End Get
    End Property    'PkId

#End Region 'Public properties - other

#Region "  LoadDataFromDto  "

    ''' <summary>
    ''' Convenience overload that loads and then accepts, so the loaded values become the Original*
    ''' baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoSecurityObject)

        LoadDataFromDto(dto, True)

    End Sub    'LoadDataFromDto

    ''' <summary>
    ''' Assigns through the public setters, so the change-only rules apply. An empty dto string
    ''' written over a stored Nothing leaves the field as Nothing.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoSecurityObject, ByVal Accept As Boolean)

        ' Paired with EndDataLoad below; every column assignment must stay between the two calls.
        StartDataLoad()

        m_Dto = dto
        ' Copies the dto's identity and delete flag before the columns, so the row keeps its tie
        ' to the same dto.
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        User_Perms_ID = dto.User_Perms_ID
        User_ID = dto.User_ID
        Ref_User_Action_CD = dto.Ref_User_Action_CD
        User_Object_ID = dto.User_Object_ID
        Creat_By = dto.Creat_By
        Creat_Dt = dto.Creat_Dt
        Mod_By = dto.Mod_By
        Mod_Dt = dto.Mod_Dt
        Activ_YN = dto.Activ_YN
        ObjectName = dto.ObjectName
        Dept_ID = dto.Dept_ID
        ActionName = dto.ActionName
        UserFullName = dto.UserFullName

        EndDataLoad()

        ' Pass False to keep the previous baseline, so the loaded values show as pending changes
        ' against the Original* values.
        If Accept Then
            AcceptChanges()
        End If

        ' Runs after the accept step, so child rows load only once this row's own values are
        ' settled.
        LoadDataInChildDtos()

    End Sub    'LoadDataFromDto

#End Region 'LoadDataFromDto

#Region "  GetDto  "

    ''' <summary>
    ''' Always builds a new dto, replacing m_Dto, instead of updating the one that was loaded.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoSecurityObject

        m_Dto = New PosCommon.dtoSecurityObject

        m_Dto.DtoGUID = DtoGUID

        m_Dto.IsDeleted = IsDeleted

        ' The flags are exclusive and insert wins: a row that is both inserted and changed is sent
        ' with IsInserted True, and HasChanges is left at the dto's default. A row with neither
        ' flag gets neither.
        If (IsInserted) Then
            m_Dto.IsInserted = True
        ElseIf (HasChanges) Then
            m_Dto.HasChanges = True
        End If

        ' Reads through the getters, so nullable columns arrive as copies that are either empty or
        ' hold the current value.
        m_Dto.User_Perms_ID = User_Perms_ID
        m_Dto.User_ID = User_ID
        m_Dto.Ref_User_Action_CD = Ref_User_Action_CD
        m_Dto.User_Object_ID = User_Object_ID
        m_Dto.Creat_By = Creat_By
        m_Dto.Creat_Dt = Creat_Dt
        m_Dto.Mod_By = Mod_By
        m_Dto.Mod_Dt = Mod_Dt
        m_Dto.Activ_YN = Activ_YN
        m_Dto.ObjectName = ObjectName
        m_Dto.Dept_ID = Dept_ID
        m_Dto.ActionName = ActionName
        m_Dto.UserFullName = UserFullName

        ' Called last, once m_Dto holds this row's columns, so the child dtos are attached to this
        ' new instance.
        GetChildDtos()

        Return m_Dto

    End Function    'GetDto

#End Region 'GetDto

#Region "  GetClone  "
    ''' <summary>
    ''' Creates a NEW SecurityObject with values from an existing one
    ''' </summary>
    Public Function GetClone() As SecurityObject

        ' Starts from the parameterless constructor, so the clone gets the base's new-object setup
        ' before any values are copied.
        Dim clone As New SecurityObject()

        ' A fresh Guid keeps the clone's dto apart from the source's on the next round trip.
        ' User_Perms_ID is still copied below, so both rows report the same PkId.
        clone.DtoGUID = Guid.NewGuid
        ' Values go through the clone's setters, so each non-empty column raises PropertyChanged
        ' on the clone. Its Org baseline, parent list and edit state are not copied.
        clone.User_Perms_ID = Me.User_Perms_ID
        clone.User_ID = Me.User_ID
        clone.Ref_User_Action_CD = Me.Ref_User_Action_CD
        clone.User_Object_ID = Me.User_Object_ID
        clone.Creat_By = Me.Creat_By
        clone.Creat_Dt = Me.Creat_Dt
        clone.Mod_By = Me.Mod_By
        clone.Mod_Dt = Me.Mod_Dt
        clone.Activ_YN = Me.Activ_YN
        clone.ObjectName = Me.ObjectName
        clone.Dept_ID = Me.Dept_ID
        clone.ActionName = Me.ActionName
        clone.UserFullName = Me.UserFullName

        Return clone

    End Function    'GetClone

#End Region 'GetClone


End Class    'SecurityObject
