' Keeps one POS setting reference record keyed by Ref_POS_Setting_CD as a bindable business
' object, with a name, created and modified stamps, and an active flag. Data enters through the
' direct-field constructor or LoadDataFromDto, and leaves through GetDto or GetClone. Setters
' store a value and notify only on a real change, treating null and empty strings alike. Each
' column has three copies: the current field, an Old snapshot held between BeginEdit and
' CancelEdit, and an Org snapshot refreshed by AcceptChanges. A new record that is cancelled takes
' itself out of the collection held in ParentList.
Imports GalriVik
Imports PosCommon


Public Class RefPOSAdminSetting
    Inherits BaseBizDataObject

#Region " Constructors "

    Public Sub New()
        Me.LoadNew()
    End Sub
    ''' <summary>
    ''' Writes the backing fields without the setters, so no notifications fire and LoadNew is
    ''' skipped; Original values stay empty until AcceptChanges.
    ''' </summary>
    Public Sub New(ByVal nRef_POS_Setting_CD As String, ByVal nName_TX As String, ByVal nCreat_DT As System.Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_DT As System.Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String)
        Me.m_Ref_POS_Setting_CD = nRef_POS_Setting_CD
        Me.m_Name_TX = nName_TX
        Me.m_Creat_DT = nCreat_DT
        Me.m_Creat_BY = nCreat_BY
        Me.m_Mod_DT = nMod_DT
        Me.m_Mod_BY = nMod_BY
        Me.m_Activ_YN = nActiv_YN
    End Sub

#End Region
#Region " Collection Properties "
    ''' <summary>
    ''' Friend, so the collection that owns the record can assign it directly. CancelEdit uses it to
    ''' drop a cancelled new record, and it stays Nothing for a standalone record.
    ''' </summary>
    Friend m_ParentList As RefPOSAdminSettingCollection
    Public Property ParentList() As RefPOSAdminSettingCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(ByVal Value As RefPOSAdminSettingCollection)
            m_ParentList = Value
        End Set
    End Property
#End Region
#Region "  Object support code (Add to object) "

    ''' <summary>
    ''' Refreshes the Org snapshot from the current fields before the base class runs, so the
    ''' Original properties reflect this call.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_POS_Setting_CD = m_Ref_POS_Setting_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The snapshot is taken only when no edit is open. Repeated BeginEdit calls keep the first
    ''' snapshot, so CancelEdit goes back to the state before the first call.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldRef_POS_Setting_CD = m_Ref_POS_Setting_CD
            m_OldName_TX = m_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Fields are restored without the setters, so bound listeners receive no change notifications.
    ''' The removal of a new record below happens even when no edit was open.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Ref_POS_Setting_CD = m_OldRef_POS_Setting_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If
        ' An unsaved record has nothing to revert to, so cancelling removes it from the owning
        ' list.
        If m_NewObject Then
            If Not Me.m_ParentList Is Nothing Then
                Me.m_ParentList.Remove(Me)
            End If
        End If
        m_Editing = False
    End Sub

    ''' <summary>
    ''' Copied from the DTO on load and back onto each DTO built by GetDto.
    ''' </summary>
    Private m_DtoGUID As Guid
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the most recent DTO, either loaded or built; GetDto overwrites it each time.
    ''' </summary>
    Private m_Dto As dtoRefPOSAdminSetting

    Private m_Ref_POS_Setting_CD As String
    Public Property Ref_POS_Setting_CD() As String
        Get
            Return m_Ref_POS_Setting_CD
        End Get
        Set(ByVal Value As String)

            ' Blank means null or empty. Nothing to an empty string is ignored, with no store and
            ' no notification. "S1" to an empty string stores and notifies, "S1" to "s1" notifies
            ' under the ordinal, case-sensitive String.Equals, and "S1" to "S1" is ignored.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_POS_Setting_CD) Then
                m_Ref_POS_Setting_CD = Value
                NotifyPropertyChanged("Ref_POS_Setting_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_POS_Setting_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_POS_Setting_CD = Value
                NotifyPropertyChanged("Ref_POS_Setting_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_POS_Setting_CD) AndAlso Not Value.Equals(m_Ref_POS_Setting_CD) Then
                m_Ref_POS_Setting_CD = Value
                NotifyPropertyChanged("Ref_POS_Setting_CD")
            End If
        End Set
    End Property


    Private m_Name_TX As String
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)

            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property


    Private m_Creat_DT As Date?
    Public Property Creat_DT() As Date?
        Get
            ' Returns Nothing when unset and otherwise a nullable with the same date, so the
            ' stored value comes back as is.
            Return If(m_Creat_DT.HasValue = False, Nothing, New Date?(m_Creat_DT))
        End Get
        Set(ByVal Value As Date?)

            ' Unset to set, set to unset, or two set dates that Equals finds different each store
            ' and notify. Unset to unset and identical dates do nothing.
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property


    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)

            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property


    Private m_Mod_DT As Date?
    Public Property Mod_DT() As Date?
        Get
            Return If(m_Mod_DT.HasValue = False, Nothing, New Date?(m_Mod_DT))
        End Get
        Set(ByVal Value As Date?)

            ' Uses the same three cases as Creat_DT.
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property


    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)

            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property


    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)

            ' Filling or clearing the flag always notifies, and a change between two filled values
            ' notifies only if they differ case-sensitively, e.g. "N" against "n".
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Snapshot written by BeginEdit and consumed only by CancelEdit.
    ''' </summary>
    Private m_OldRef_POS_Setting_CD As String
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Date?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Date?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String

    ''' <summary>
    ''' Org fields change only in AcceptChanges, so each Original property shows the value last
    ''' accepted.
    ''' </summary>
    Private m_OrgRef_POS_Setting_CD As String
    Public ReadOnly Property OriginalRef_POS_Setting_CD() As String
        Get
            Return m_OrgRef_POS_Setting_CD
        End Get
    End Property
    Private m_OrgName_TX As String
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Private m_OrgCreat_DT As Date?
    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Private m_OrgCreat_BY As String
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Private m_OrgMod_DT As Date?
    Public ReadOnly Property OriginalMod_DT() As Date?
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Private m_OrgMod_BY As String
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Private m_OrgActiv_YN As String
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    ''' <summary>
    ''' The key is the code property itself, so PkId follows any change to Ref_POS_Setting_CD.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.Ref_POS_Setting_CD
        End Get
    End Property

    ''' <summary>
    ''' Always accepts after loading, so the Original values match the DTO.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoRefPOSAdminSetting)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto is read straight away and must not be Nothing. Assignments go through the setters, so
    ''' blank and equality rules apply, and a blank dto value on an already-Nothing field changes
    ''' nothing. Passing Accept False leaves the Org snapshot as it was, and child DTOs are loaded
    ''' after that decision in both cases.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoRefPOSAdminSetting, Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID

        Me.IsDeleted = dto.IsDeleted

        Me.Ref_POS_Setting_CD = dto.Ref_POS_Setting_CD
        Me.Name_TX = dto.Name_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN

        EndDataLoad()
        If Accept Then
            AcceptChanges()
        End If

        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Each call makes a new DTO, replacing whatever m_Dto held.
    ''' </summary>
    Public Function GetDto() As dtoRefPOSAdminSetting
        m_Dto = New dtoRefPOSAdminSetting
        m_Dto.DtoGUID = DtoGUID

        m_Dto.IsDeleted = IsDeleted
        ' Only one state flag is set: an inserted record is marked IsInserted even if it also has
        ' changes, and HasChanges is left as the DTO default.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If

        m_Dto.Ref_POS_Setting_CD = Me.Ref_POS_Setting_CD
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN

        ' Called once all fields are copied and m_Dto points at the new DTO, just before it is
        ' returned.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' The copy comes from the parameterless constructor plus the setters. Only the seven column
    ''' values are copied; DtoGUID, IsDeleted, ParentList and the snapshots are left behind.
    ''' </summary>
    Public Function GetClone() As RefPOSAdminSetting
        Dim __result As New RefPOSAdminSetting With _
        {.Ref_POS_Setting_CD = Me.Ref_POS_Setting_CD,
			.Name_TX = Me.Name_TX,
			.Creat_DT = Me.Creat_DT,
			.Creat_BY = Me.Creat_BY,
			.Mod_DT = Me.Mod_DT,
			.Mod_BY = Me.Mod_BY,
			.Activ_YN = Me.Activ_YN}
        Return __result
    End Function


#End Region
End Class
