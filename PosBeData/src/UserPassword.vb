' Represents one user-password record as a business object with three parallel sets of values: the
' current fields, a rollback copy taken by BeginEdit, and an accepted copy taken by AcceptChanges
' and exposed through the Original properties. Data arrives from a PosCommon.dtoUserPassword
' through LoadDataFromDto, which writes each value through its property between StartDataLoad and
' EndDataLoad and then, by default, calls AcceptChanges so the loaded values become the originals.
' GetDto goes the other way, building a fresh dto with insert or change flags. Each setter stores
' a value and calls NotifyPropertyChanged only when the value really differs, and string setters
' treat Nothing and an empty string as the same.
Imports GalriVik



Public Class UserPassword
    Inherits BaseBizDataObject

#Region " Fields "
    ''' <summary>
    ''' Copied to and from the dto's DtoGUID; GetClone gives the copy a new Guid instead of reusing
    ''' this one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the dto last passed to LoadDataFromDto or last built by GetDto; GetDto replaces it
    ''' with a new instance on every call.
    ''' </summary>
    Private m_Dto As PosCommon.dtoUserPassword
    ''' <summary>
    ''' Current values, written by the setters, by the parameterized constructor, and directly by
    ''' CancelEdit when it rolls back.
    ''' </summary>
    Private m_UserPwId As System.Nullable(Of Decimal)
    Private m_UserId As System.Nullable(Of Decimal)
    Private m_Hash_Tx As String
    Private m_Salt_Tx As String
    Private m_Fails_Nr As System.Nullable(Of Decimal)
    Private m_Ref_Password_CD As String
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_StoreLiveCloud_UserPw_ID As System.Nullable(Of Decimal)
    Private m_StoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of Date)
    Private m_RequirePasswordChange_YN As String

    ' Original and old values
    Private m_OldUserPwId As System.Nullable(Of Decimal)
    Private m_OldUserId As System.Nullable(Of Decimal)
    Private m_OldHash_Tx As String
    Private m_OldSalt_Tx As String
    Private m_OldFails_Nr As System.Nullable(Of Decimal)
    Private m_OldRef_Password_CD As String
    Private m_OldCreat_DT As System.Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldStoreLiveCloud_UserPw_ID As System.Nullable(Of Decimal)
    Private m_OldStoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of Date)
    Private m_OldRequirePasswordChange_YN As String
    ' Original and old values
    Private m_OrgUserPwId As System.Nullable(Of Decimal)
    Private m_OrgUserId As System.Nullable(Of Decimal)
    Private m_OrgHash_Tx As String
    Private m_OrgSalt_Tx As String
    Private m_OrgFails_Nr As System.Nullable(Of Decimal)
    Private m_OrgRef_Password_CD As String
    Private m_OrgCreat_DT As System.Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As System.Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgStoreLiveCloud_UserPw_ID As System.Nullable(Of Decimal)
    Private m_OrgStoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of Date)
    Private m_OrgRequirePasswordChange_YN As String
#End Region

    ''' <summary>
    ''' Sets the defaults through the properties rather than the fields, so each one raises
    ''' NotifyPropertyChanged when it changes the stored value.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Ref_Password_CD = "APP"
        Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' All setup for a new object goes through LoadNew.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes straight to the fields, so no change notifications fire, LoadNew is not called and
    ''' DtoGUID is not set. AcceptChanges is not called either, so the Original properties stay
    ''' empty until a caller runs it.
    ''' </summary>
    Public Sub New(
     ByVal nUserPwId As System.Nullable(Of Decimal), ByVal nUserId As System.Nullable(Of Decimal), ByVal nHash_Tx As String, ByVal nSalt_Tx As String, ByVal nFails_Nr As System.Nullable(Of Decimal), ByVal nRef_Password_CD As String, ByVal nCreat_DT As System.Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_DT As System.Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nStoreLiveCloud_UserPw_ID As System.Nullable(Of Decimal), ByVal nStoreLiveCloud_LastLocalUpdate_DT As System.Nullable(Of Date), ByVal nRequirePasswordChange_YN As String)

        m_UserPwId = nUserPwId
        m_UserId = nUserId
        m_Hash_Tx = nHash_Tx
        m_Salt_Tx = nSalt_Tx
        m_Fails_Nr = nFails_Nr
        m_Ref_Password_CD = nRef_Password_CD
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_StoreLiveCloud_UserPw_ID = nStoreLiveCloud_UserPw_ID
        m_StoreLiveCloud_LastLocalUpdate_DT = nStoreLiveCloud_LastLocalUpdate_DT
        m_RequirePasswordChange_YN = nRequirePasswordChange_YN
    End Sub

    ''' <summary>
    ''' Friend so that collection code in this assembly can set it directly; CancelEdit uses it to
    ''' take a new object out of its list.
    ''' </summary>
    Friend m_ParentList As UserPasswordCollection
    Public Property ParentList() As UserPasswordCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As UserPasswordCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current value into the accepted set before calling the base, so that the
    ''' Original properties match the current values afterwards.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgUserPwId = m_UserPwId
        m_OrgUserId = m_UserId
        m_OrgHash_Tx = m_Hash_Tx
        m_OrgSalt_Tx = m_Salt_Tx
        m_OrgFails_Nr = m_Fails_Nr
        m_OrgRef_Password_CD = m_Ref_Password_CD
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgStoreLiveCloud_UserPw_ID = m_StoreLiveCloud_UserPw_ID
        m_OrgStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT
        m_OrgRequirePasswordChange_YN = m_RequirePasswordChange_YN
        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The m_Editing guard keeps a second BeginEdit from overwriting the snapshot. Example:
    ''' Fails_Nr is 0, BeginEdit, set it to 3, BeginEdit again, CancelEdit; the value goes back to
    ''' 0, not 3.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then

            m_OldUserPwId = m_UserPwId
            m_OldUserId = m_UserId
            m_OldHash_Tx = m_Hash_Tx
            m_OldSalt_Tx = m_Salt_Tx
            m_OldFails_Nr = m_Fails_Nr
            m_OldRef_Password_CD = m_Ref_Password_CD
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldStoreLiveCloud_UserPw_ID = m_StoreLiveCloud_UserPw_ID
            m_OldStoreLiveCloud_LastLocalUpdate_DT = m_StoreLiveCloud_LastLocalUpdate_DT
            m_OldRequirePasswordChange_YN = m_RequirePasswordChange_YN
        End If
        ' Set on every call, including nested ones, so a single CancelEdit ends the whole session.
        m_Editing = True

    End Sub
    ''' <summary>
    ''' Rolls back by assigning the fields directly, so no change notifications are raised for the
    ''' restored values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then

            m_UserPwId = m_OldUserPwId
            m_UserId = m_OldUserId
            m_Hash_Tx = m_OldHash_Tx
            m_Salt_Tx = m_OldSalt_Tx
            m_Fails_Nr = m_OldFails_Nr
            m_Ref_Password_CD = m_OldRef_Password_CD
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_StoreLiveCloud_UserPw_ID = m_OldStoreLiveCloud_UserPw_ID
            m_StoreLiveCloud_LastLocalUpdate_DT = m_OldStoreLiveCloud_LastLocalUpdate_DT
            m_RequirePasswordChange_YN = m_OldRequirePasswordChange_YN
        End If
        ' Sits outside the m_Editing check, so a new object that belongs to a list is removed from
        ' it even if BeginEdit was never called.
        If m_NewObject And Me.m_ParentList IsNot Nothing Then
            Me.m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

#Region " Public Properties "

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' An absent value comes back as an empty Nullable, and a present value as a new Nullable that
    ''' holds the same number.
    ''' </summary>
    Public Property UserPwId() As System.Nullable(Of Decimal)
        Get
            If m_UserPwId.HasValue Then _
                    Return New System.Nullable(Of Decimal)(m_UserPwId)
            Return (New System.Nullable(Of Decimal))
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Three branches cover every real change: no value to a value, a value to no value,
            ' and one value to a different value. Both empty or both equal fall through with no
            ' store and no event.
            If value.HasValue And Not m_UserPwId.HasValue Then
                m_UserPwId = value
                NotifyPropertyChanged("UserPwId")
            ElseIf Not value.HasValue And m_UserPwId.HasValue Then
                m_UserPwId = value
                NotifyPropertyChanged("UserPwId")
            ElseIf value.HasValue AndAlso m_UserPwId.HasValue AndAlso Not value.Equals(m_UserPwId) Then
                m_UserPwId = value
                NotifyPropertyChanged("UserPwId")
            End If
        End Set
    End Property

    Public Property UserId() As System.Nullable(Of Decimal)
        Get
            If m_UserId.HasValue Then _
                    Return New System.Nullable(Of Decimal)(m_UserId)
            Return (New System.Nullable(Of Decimal))
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_UserId.HasValue Then
                m_UserId = value
                NotifyPropertyChanged("UserId")
            ElseIf Not value.HasValue And m_UserId.HasValue Then
                m_UserId = value
                NotifyPropertyChanged("UserId")
            ElseIf value.HasValue AndAlso m_UserId.HasValue AndAlso Not value.Equals(m_UserId) Then
                m_UserId = value
                NotifyPropertyChanged("UserId")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing and an empty string count as the same, so setting "" over Nothing stores nothing and
    ''' raises nothing, while setting Nothing or "" over "abc" stores the new value and raises the
    ''' event.
    ''' </summary>
    Public Property Hash_Tx() As String
        Get
            Return m_Hash_Tx
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Hash_Tx) Then
                m_Hash_Tx = value
                NotifyPropertyChanged("Hash_Tx")
            ElseIf Not String.IsNullOrEmpty(m_Hash_Tx) And String.IsNullOrEmpty(value) Then
                m_Hash_Tx = value
                NotifyPropertyChanged("Hash_Tx")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Hash_Tx) AndAlso Not value.Equals(m_Hash_Tx) Then
                m_Hash_Tx = value
                NotifyPropertyChanged("Hash_Tx")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same rules as Hash_Tx: empty and Nothing count as equal, and other strings are
    ''' compared ordinally.
    ''' </summary>
    Public Property Salt_Tx() As String
        Get
            Return m_Salt_Tx
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Salt_Tx) Then
                m_Salt_Tx = value
                NotifyPropertyChanged("Salt_Tx")
            ElseIf Not String.IsNullOrEmpty(m_Salt_Tx) And String.IsNullOrEmpty(value) Then
                m_Salt_Tx = value
                NotifyPropertyChanged("Salt_Tx")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Salt_Tx) AndAlso Not value.Equals(m_Salt_Tx) Then
                m_Salt_Tx = value
                NotifyPropertyChanged("Salt_Tx")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same three-branch rule as UserPwId; a change from 0 to no value counts as a change,
    ''' because HasValue differs.
    ''' </summary>
    Public Property Fails_Nr() As System.Nullable(Of Decimal)
        Get
            If m_Fails_Nr.HasValue Then _
                    Return New System.Nullable(Of Decimal)(m_Fails_Nr)
            Return (New System.Nullable(Of Decimal))
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_Fails_Nr.HasValue Then
                m_Fails_Nr = value
                NotifyPropertyChanged("Fails_Nr")
            ElseIf Not value.HasValue And m_Fails_Nr.HasValue Then
                m_Fails_Nr = value
                NotifyPropertyChanged("Fails_Nr")
            ElseIf value.HasValue AndAlso m_Fails_Nr.HasValue AndAlso Not value.Equals(m_Fails_Nr) Then
                m_Fails_Nr = value
                NotifyPropertyChanged("Fails_Nr")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same string rules as Hash_Tx; LoadDefaults sets it through this setter.
    ''' </summary>
    Public Property Ref_Password_CD() As String
        Get
            Return m_Ref_Password_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Password_CD) Then
                m_Ref_Password_CD = value
                NotifyPropertyChanged("Ref_Password_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Password_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Password_CD = value
                NotifyPropertyChanged("Ref_Password_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Password_CD) AndAlso Not value.Equals(m_Ref_Password_CD) Then
                m_Ref_Password_CD = value
                NotifyPropertyChanged("Ref_Password_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same Nullable pattern as UserPwId; Date equality compares the stored instant, so
    ''' setting the same date and time again raises nothing.
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            If m_Creat_DT.HasValue Then _
                    Return New System.Nullable(Of Date)(m_Creat_DT)
            Return (New System.Nullable(Of Date))
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Not value.HasValue And m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same string rules as Hash_Tx.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same Nullable pattern as Creat_DT.
    ''' </summary>
    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            If m_Mod_DT.HasValue Then _
                    Return New System.Nullable(Of Date)(m_Mod_DT)
            Return (New System.Nullable(Of Date))
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Not value.HasValue And m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same string rules as Hash_Tx.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same string rules as Hash_Tx; "Y" and "y" are different values here, and
    ''' LoadDefaults sets "Y" through this setter.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same Nullable pattern as UserPwId.
    ''' </summary>
    Public Property StoreLiveCloud_UserPw_ID() As System.Nullable(Of Decimal)
        Get
            If m_StoreLiveCloud_UserPw_ID.HasValue Then _
                    Return New System.Nullable(Of Decimal)(m_StoreLiveCloud_UserPw_ID)
            Return (New System.Nullable(Of Decimal))
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If value.HasValue And Not m_StoreLiveCloud_UserPw_ID.HasValue Then
                m_StoreLiveCloud_UserPw_ID = value
                NotifyPropertyChanged("StoreLiveCloud_UserPw_ID")
            ElseIf Not value.HasValue And m_StoreLiveCloud_UserPw_ID.HasValue Then
                m_StoreLiveCloud_UserPw_ID = value
                NotifyPropertyChanged("StoreLiveCloud_UserPw_ID")
            ElseIf value.HasValue AndAlso m_StoreLiveCloud_UserPw_ID.HasValue AndAlso Not value.Equals(m_StoreLiveCloud_UserPw_ID) Then
                m_StoreLiveCloud_UserPw_ID = value
                NotifyPropertyChanged("StoreLiveCloud_UserPw_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same Nullable pattern as Creat_DT.
    ''' </summary>
    Public Property StoreLiveCloud_LastLocalUpdate_DT() As System.Nullable(Of Date)
        Get
            If m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then _
                    Return New System.Nullable(Of Date)(m_StoreLiveCloud_LastLocalUpdate_DT)
            Return (New System.Nullable(Of Date))
        End Get
        Set(ByVal value As System.Nullable(Of Date))
            If value.HasValue And Not m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then
                m_StoreLiveCloud_LastLocalUpdate_DT = value
                NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
            ElseIf Not value.HasValue And m_StoreLiveCloud_LastLocalUpdate_DT.HasValue Then
                m_StoreLiveCloud_LastLocalUpdate_DT = value
                NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
            ElseIf value.HasValue AndAlso m_StoreLiveCloud_LastLocalUpdate_DT.HasValue AndAlso Not value.Equals(m_StoreLiveCloud_LastLocalUpdate_DT) Then
                m_StoreLiveCloud_LastLocalUpdate_DT = value
                NotifyPropertyChanged("StoreLiveCloud_LastLocalUpdate_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same string rules as Hash_Tx.
    ''' </summary>
    Public Property RequirePasswordChange_YN() As String
        Get
            Return m_RequirePasswordChange_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_RequirePasswordChange_YN) Then
                m_RequirePasswordChange_YN = value
                NotifyPropertyChanged("RequirePasswordChange_YN")
            ElseIf Not String.IsNullOrEmpty(m_RequirePasswordChange_YN) And String.IsNullOrEmpty(value) Then
                m_RequirePasswordChange_YN = value
                NotifyPropertyChanged("RequirePasswordChange_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_RequirePasswordChange_YN) AndAlso Not value.Equals(m_RequirePasswordChange_YN) Then
                m_RequirePasswordChange_YN = value
                NotifyPropertyChanged("RequirePasswordChange_YN")
            End If
        End Set
    End Property


#End Region

#Region " Public Read-Only Properties "

    ''' <summary>
    ''' Each Original property returns the value captured by the most recent AcceptChanges, not the
    ''' value captured at BeginEdit.
    ''' </summary>
    Public ReadOnly Property OriginalUserPwId() As System.Nullable(Of Decimal)
        Get
            Return m_OrgUserPwId
        End Get
    End Property

    Public ReadOnly Property OriginalUserId() As System.Nullable(Of Decimal)
        Get
            Return m_OrgUserId
        End Get
    End Property

    Public ReadOnly Property OriginalHash_Tx() As String
        Get
            Return m_OrgHash_Tx
        End Get
    End Property

    Public ReadOnly Property OriginalSalt_Tx() As String
        Get
            Return m_OrgSalt_Tx
        End Get
    End Property

    Public ReadOnly Property OriginalFails_Nr() As System.Nullable(Of Decimal)
        Get
            Return m_OrgFails_Nr
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Password_CD() As String
        Get
            Return m_OrgRef_Password_CD
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalStoreLiveCloud_UserPw_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgStoreLiveCloud_UserPw_ID
        End Get
    End Property

    Public ReadOnly Property OriginalStoreLiveCloud_LastLocalUpdate_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgStoreLiveCloud_LastLocalUpdate_DT
        End Get
    End Property

    Public ReadOnly Property OriginalRequirePasswordChange_YN() As String
        Get
            Return m_OrgRequirePasswordChange_YN
        End Get
    End Property

#End Region

#Region " Public / Friend Methods "

    ''' <summary>
    ''' Returns UserPwId boxed as Object; when UserPwId has no value, the boxing yields Nothing
    ''' instead of an empty Nullable.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Me.UserPwId
        End Get
    End Property


    ''' <summary>
    ''' Shortcut that always accepts the loaded values as the new originals.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoUserPassword)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' The dto must not be Nothing, because its members are read with no check. Values pass through
    ''' the setters, so the setter rules apply: a dto holding "" for a field that is currently
    ''' Nothing leaves it Nothing, and fields that already match raise no event.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoUserPassword, ByVal Accept As Boolean)
        StartDataLoad()

        m_Dto = dto
        DtoGUID = dto.DtoGUID
        ' IsDeleted is taken from the dto, while the insert and change flags are not read here.
        IsDeleted = dto.IsDeleted
        UserPwId = dto.UserPwId
        UserId = dto.UserId
        Hash_Tx = dto.Hash_Tx
        Salt_Tx = dto.Salt_Tx
        Fails_Nr = dto.Fails_Nr
        Ref_Password_CD = dto.Ref_Password_CD
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        StoreLiveCloud_UserPw_ID = dto.StoreLiveCloud_UserPw_ID
        StoreLiveCloud_LastLocalUpdate_DT = dto.StoreLiveCloud_LastLocalUpdate_DT
        RequirePasswordChange_YN = dto.RequirePasswordChange_YN
        EndDataLoad()

        ' With Accept False the accepted copy keeps its earlier values, so the Original properties
        ' can differ from the values just loaded.
        If Accept Then AcceptChanges()

        ' Runs after AcceptChanges, so the child loading sees this object's accepted state.
        Me.LoadDataInChildDtos()
    End Sub


    ''' <summary>
    ''' Builds a new dto on every call instead of reusing the one loaded, so flags left from an
    ''' earlier load are not carried over.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoUserPassword
        m_Dto = New PosCommon.dtoUserPassword

        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' The insert flag takes precedence. Example: an inserted object that has since been edited
        ' gets IsInserted True, and HasChanges is left at its default. A loaded, edited object
        ' gets HasChanges True, and an unchanged one sets neither flag.
        If IsInserted Then
            m_Dto.IsInserted = True
        Else
            'So the entity can only be updated if it is not marked for insert
            If HasChanges Then m_Dto.HasChanges = True
        End If
        ' Values are read through the getters, so the dto receives copies of the Nullable values.
        m_Dto.UserPwId = UserPwId
        m_Dto.UserId = UserId
        m_Dto.Hash_Tx = Hash_Tx
        m_Dto.Salt_Tx = Salt_Tx
        m_Dto.Fails_Nr = Fails_Nr
        m_Dto.Ref_Password_CD = Ref_Password_CD
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.StoreLiveCloud_UserPw_ID = StoreLiveCloud_UserPw_ID
        m_Dto.StoreLiveCloud_LastLocalUpdate_DT = StoreLiveCloud_LastLocalUpdate_DT
        m_Dto.RequirePasswordChange_YN = RequirePasswordChange_YN

        ' Runs after every field is copied, so the child step works on a fully populated m_Dto.
        GetChildDtos()

        Return m_Dto
    End Function

    ''' <summary>
    ''' The copy starts from the parameterless constructor, so LoadNew runs first and the values
    ''' then pass through the setters. A source field that is Nothing or empty clears whatever the
    ''' clone already holds, because the setter's second branch fires.
    ''' </summary>
    Public Function GetClone() As UserPassword
        Dim clone As New UserPassword

        ' The clone gets its own Guid but keeps the same UserPwId; IsDeleted, ParentList and the
        ' accepted copy are not carried over.
        clone.DtoGUID = Guid.NewGuid
        clone.UserPwId = UserPwId
        clone.UserId = UserId
        clone.Hash_Tx = Hash_Tx
        clone.Salt_Tx = Salt_Tx
        clone.Fails_Nr = Fails_Nr
        clone.Ref_Password_CD = Ref_Password_CD
        clone.Creat_DT = Creat_DT
        clone.Creat_BY = Creat_BY
        clone.Mod_DT = Mod_DT
        clone.Mod_BY = Mod_BY
        clone.Activ_YN = Activ_YN
        clone.StoreLiveCloud_UserPw_ID = StoreLiveCloud_UserPw_ID
        clone.StoreLiveCloud_LastLocalUpdate_DT = StoreLiveCloud_LastLocalUpdate_DT
        clone.RequirePasswordChange_YN = RequirePasswordChange_YN

        Return clone
    End Function

#End Region

End Class
