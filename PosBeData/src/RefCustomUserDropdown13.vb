' Holds one record, keyed by a code string, as an editable object that exchanges data with its
' PosCommon DTO. Values come in through LoadDataFromDto and go out through GetDto. Each field is
' kept in three copies: the current value, an Old snapshot that BeginEdit takes and CancelEdit
' writes back, and an Org snapshot that AcceptChanges takes and the Original properties expose.
' Setters raise a change notification only when a value actually changes, and CancelEdit also
' detaches a still-new object from its parent collection.
Imports GalriVik
Imports PosCommon
Partial Public Class RefCustomUserDropdown13
    Inherits BaseBizDataObject

#Region "Private Members"

    ''' <summary>
    ''' Identifier carried to and from the DTO; GetClone gives each copy a fresh one, so an object
    ''' and its clone never share it.
    ''' </summary>
    Private m_DtoGUID As System.Guid

    ''' <summary>
    ''' Last DTO passed to LoadDataFromDto or built by GetDto; GetDto replaces it with a new
    ''' instance on every call.
    ''' </summary>
    Private m_Dto As PosCommon.dtorefCustomUserDropdown13
    ''' <summary>
    ''' Current values, changed through the property setters, or directly by the value constructor
    ''' and CancelEdit.
    ''' </summary>
    Private m_Ref_Custom_User_Dropdown_13_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Snapshot taken by BeginEdit and written back by CancelEdit.
    ''' </summary>
    Private m_OldRef_Custom_User_Dropdown_13_CD As String
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    ''' <summary>
    ''' Values as of the last AcceptChanges, read through the Original properties; they stay Nothing
    ''' until AcceptChanges first runs.
    ''' </summary>
    Private m_OrgRef_Custom_User_Dropdown_13_CD As String
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String

#End Region

#Region "Interface Implementations"

    ''' <summary>
    ''' Collection that holds this object, if any; CancelEdit can remove a new object only when this
    ''' is set.
    ''' </summary>
    Friend m_ParentList As refCustomUserDropdown13Collection

    '
    ' Summary:	Load default values
    '
    Public Overrides Sub LoadDefaults()
        ' Goes through the setter, so a notification fires when the field was empty before.
        Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' GetClone builds its copy through this constructor, so the copy goes through LoadNew too.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly, so no notifications fire and LoadNew is not called; the Old and
    ''' Org copies stay empty until BeginEdit or AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nRef_Custom_User_Dropdown_13_CD As String, ByVal nName_TX As String, ByVal nCreat_DT As Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String)
        m_Ref_Custom_User_Dropdown_13_CD = nRef_Custom_User_Dropdown_13_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
    End Sub

    Public Property ParentList() As refCustomUserDropdown13Collection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As refCustomUserDropdown13Collection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current value into the Org fields before the base class finishes, so the
    ''' Original properties report the accepted state.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Custom_User_Dropdown_13_CD = m_Ref_Custom_User_Dropdown_13_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' Snapshots only on the first call; a nested BeginEdit keeps the earlier snapshot, so
        ' CancelEdit rolls back to the state from before the outermost edit.
        If Not m_Editing Then
            'Capture all values
            m_OldRef_Custom_User_Dropdown_13_CD = m_Ref_Custom_User_Dropdown_13_CD
            m_OldName_TX = m_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' Restores the fields directly instead of through the setters, so the rollback raises no
        ' change notifications.
        If m_Editing Then
            'Restore all values
            m_Ref_Custom_User_Dropdown_13_CD = m_OldRef_Custom_User_Dropdown_13_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If
        ' Runs whether or not an edit was open: an object still flagged new that has a parent
        ' collection is removed from it on cancel.
        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property Ref_Custom_User_Dropdown_13_CD() As [String]
        Get
            Return m_Ref_Custom_User_Dropdown_13_CD
        End Get
        Set(ByVal value As [String])
            ' Null and empty count as one empty state. Empty to non-empty, and non-empty to empty,
            ' both assign and notify. Two non-empty values notify only when they differ by an
            ' ordinal, case-sensitive comparison, so "A" to "a" notifies. Assigning an empty
            ' string over Nothing matches no branch, so the field keeps Nothing and nothing is
            ' raised.
            If Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(m_Ref_Custom_User_Dropdown_13_CD) Then
                m_Ref_Custom_User_Dropdown_13_CD = value
                NotifyPropertyChanged("Ref_Custom_User_Dropdown_13_CD")
            ElseIf Not [String].IsNullOrEmpty(m_Ref_Custom_User_Dropdown_13_CD) And [String].IsNullOrEmpty(value) Then
                m_Ref_Custom_User_Dropdown_13_CD = value
                NotifyPropertyChanged("Ref_Custom_User_Dropdown_13_CD")
            ElseIf Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(m_Ref_Custom_User_Dropdown_13_CD) AndAlso Not value.Equals(m_Ref_Custom_User_Dropdown_13_CD) Then
                m_Ref_Custom_User_Dropdown_13_CD = value
                NotifyPropertyChanged("Ref_Custom_User_Dropdown_13_CD")
            End If
        End Set
    End Property

    Public Property Name_TX() As [String]
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As [String])
            ' Same rule as the code setter: moving between null and empty changes nothing and
            ' raises nothing.
            If Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not [String].IsNullOrEmpty(m_Name_TX) And [String].IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            ' Returns the stored nullable unchanged, Nothing when no date is set.
            If m_Creat_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ' Nothing is the empty state here. The third branch compares only when both sides hold
            ' dates, so assigning the same date again raises no notification.
            If value IsNot Nothing And m_Creat_DT Is Nothing Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT IsNot Nothing And value Is Nothing Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Creat_BY() As [String]
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As [String])
            ' Same null-versus-empty rule; assigning the same user string again leaves the field
            ' alone.
            If Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not [String].IsNullOrEmpty(m_Creat_BY) And [String].IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If m_Mod_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ' Same pattern as Creat_DT: assigning Nothing over Nothing is a no-op.
            If value IsNot Nothing And m_Mod_DT Is Nothing Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT IsNot Nothing And value Is Nothing Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY() As [String]
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As [String])
            If Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not [String].IsNullOrEmpty(m_Mod_BY) And [String].IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Activ_YN() As [String]
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As [String])
            ' The "Y" from LoadDefaults comes through here; writing "y" over "Y" counts as a
            ' change because the comparison is case-sensitive.
            If Not [String].IsNullOrEmpty(value) And [String].IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not [String].IsNullOrEmpty(m_Activ_YN) And [String].IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not [String].IsNullOrEmpty(value) AndAlso Not [String].IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reports the value from the last AcceptChanges, not the BeginEdit snapshot.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Custom_User_Dropdown_13_CD() As [String]
        Get
            Return m_OrgRef_Custom_User_Dropdown_13_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As [String]
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As [String]
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As [String]
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As [String]
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    ''' <summary>
    ''' The code string serves as the key; it is Nothing or empty until one is assigned.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Ref_Custom_User_Dropdown_13_CD
        End Get
    End Property

#End Region

#Region "Load DTO"

    Public Sub LoadDataFromDto(ByVal dto As dtorefCustomUserDropdown13)
        ' Loads and accepts in one step, so the loaded values also become the Original values.
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtorefCustomUserDropdown13, ByVal Accept As Boolean)
        ' StartDataLoad and EndDataLoad bracket the setter calls. Because the fields are set
        ' through the properties, the null-versus-empty rules apply: a DTO holding Nothing clears
        ' a field that had a value.
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Ref_Custom_User_Dropdown_13_CD = dto.Ref_Custom_User_Dropdown_13_CD
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        EndDataLoad()
        ' With Accept False, the Org copy keeps its earlier values, so the Original properties
        ' still show the state from before the load.
        If Accept Then
            AcceptChanges()
        End If
        ' Child DTOs load after the accept step, once the Org copy is settled.
        LoadDataInChildDtos()
    End Sub

#End Region

#Region "Get DTO"

    Public Function GetDto() As dtorefCustomUserDropdown13
        ' A new DTO on every call; instances returned earlier are not changed by later calls.
        m_Dto = New dtorefCustomUserDropdown13()

        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        'Record state
        If IsInserted = True Then
            ' IsInserted takes precedence: an inserted object is not also flagged HasChanges, even
            ' when it has edits.
            m_Dto.IsInserted = True
        ElseIf HasChanges = True Then
            m_Dto.HasChanges = True
        End If

        m_Dto.Ref_Custom_User_Dropdown_13_CD = Ref_Custom_User_Dropdown_13_CD
        m_Dto.Name_TX = Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN

        ' Runs after the fields are copied, with m_Dto already pointing at the new instance.
        GetChildDtos()

        Return m_Dto
    End Function

#End Region

#Region "Clone"

    ''' <summary>
    ''' Builds the copy through the parameterless constructor and copies values through the setters.
    ''' IsDeleted, ParentList and the Original values are not carried over.
    ''' </summary>
    Public Function GetClone() As RefCustomUserDropdown13
        Dim ret As RefCustomUserDropdown13 = New RefCustomUserDropdown13
        ' A fresh identifier, so the clone is tracked apart from its source.
        ret.DtoGUID = System.Guid.NewGuid()
        ret.Ref_Custom_User_Dropdown_13_CD = Ref_Custom_User_Dropdown_13_CD
        ret.Name_TX = Name_TX
        ret.Creat_DT = Creat_DT
        ret.Creat_BY = Creat_BY
        ret.Mod_DT = Mod_DT
        ret.Mod_BY = Mod_BY
        ret.Activ_YN = Activ_YN

        Return ret
    End Function

#End Region

End Class
