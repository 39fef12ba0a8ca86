' Holds one row of a code-and-name lookup list, with creator, creation time, modifier,
' modification time and an active flag, as a business object built on BaseBizDataObject.
' LoadDataFromDto writes each column through its property setter between StartDataLoad and
' EndDataLoad, then by default calls AcceptChanges so the loaded values become the originals.
' Setters raise NotifyPropertyChanged only when a value really changes. BeginEdit and CancelEdit
' keep a second snapshot for undoing an edit session. GetDto packs the current values and the
' inserted or changed state into a new transfer object, and GetClone copies the columns into a
' fresh instance.
Imports GalriVik
Imports PosCommon
Public Class RefCustomUserDropdown1
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Identity of the transfer object this row maps to. It is copied in on load, written back by
    ''' GetDto and replaced with a new Guid by GetClone, so a copy never shares it with its source.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last transfer object loaded into or built by this instance; GetDto replaces it with a new
    ''' one on every call.
    ''' </summary>
    Private m_Dto As dtoRefCustomUserDropdown1
    Private m_Ref_Custom_User_Dropdown_1_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Snapshot taken by BeginEdit when an edit session starts and written back by CancelEdit.
    ''' </summary>
    Private m_OldRef_Custom_User_Dropdown_1_CD As String
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    ''' <summary>
    ''' Snapshot taken by AcceptChanges and exposed through the Original* properties; these stay
    ''' Nothing until AcceptChanges first runs.
    ''' </summary>
    Private m_OrgRef_Custom_User_Dropdown_1_CD As String
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    ''' <summary>
    ''' Collection that owns this row; CancelEdit removes a new row from it. It is declared Friend,
    ''' so code in the same assembly can set it without going through ParentList.
    ''' </summary>
    Friend m_ParentList As RefCustomUserDropdown1Collection
    ''' <summary>
    ''' Sets the flag through its setter, so a notification is raised only if the flag was empty or
    ''' held a different value.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Activ_YN = "Y"
    End Sub
    ''' <summary>
    ''' Parameterless construction goes through the base class's LoadNew, unlike the column
    ''' constructor below.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Fields are assigned directly rather than through the setters. No notifications are raised,
    ''' LoadNew is not called, and the Original* snapshots stay Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nRef_Custom_User_Dropdown_1_CD As String, ByVal nName_TX As String, ByVal nCreat_DT As Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String)
        m_Ref_Custom_User_Dropdown_1_CD = nRef_Custom_User_Dropdown_1_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN

    End Sub

    Public Property ParentList() As RefCustomUserDropdown1Collection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As RefCustomUserDropdown1Collection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' The current values become the baseline. Until a setter changes them, each Original* property
    ''' returns the same value as its current property. The snapshot is taken before the base call.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Custom_User_Dropdown_1_CD = m_Ref_Custom_User_Dropdown_1_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Only the first call of a session takes the snapshot. A second BeginEdit while already
    ''' editing keeps the first values, so CancelEdit still returns to where the session began.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldRef_Custom_User_Dropdown_1_CD = m_Ref_Custom_User_Dropdown_1_CD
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
    ''' Reverts by writing the fields directly, so no change notifications are raised for the
    ''' restored columns.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If (m_Editing) Then
            m_Ref_Custom_User_Dropdown_1_CD = m_OldRef_Custom_User_Dropdown_1_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN

        End If

        ' This removal does not depend on m_Editing. A new row with a parent list is taken out of
        ' that list on any CancelEdit, even one without a preceding BeginEdit.
        If m_NewObject And Not m_ParentList Is Nothing Then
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

    Public Property Ref_Custom_User_Dropdown_1_CD() As String
        Get
            Return m_Ref_Custom_User_Dropdown_1_CD
        End Get
        Set(ByVal Value As String)
            ' Nothing and the empty string count as the same empty state. The value is stored only
            ' on a real change: empty to non-empty, non-empty to empty, or between two different
            ' non-empty strings compared case-sensitively. Example: setting "" while the field is
            ' Nothing leaves Nothing and raises nothing, but changing "A1" to "a1" stores it and
            ' notifies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Custom_User_Dropdown_1_CD) Then
                m_Ref_Custom_User_Dropdown_1_CD = Value
                NotifyPropertyChanged("Ref_Custom_User_Dropdown_1_CD")
            Else
                If Not String.IsNullOrEmpty(m_Ref_Custom_User_Dropdown_1_CD) And String.IsNullOrEmpty(Value) Then
                    m_Ref_Custom_User_Dropdown_1_CD = Value
                    NotifyPropertyChanged("Ref_Custom_User_Dropdown_1_CD")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Custom_User_Dropdown_1_CD) AndAlso Not Value.Equals(m_Ref_Custom_User_Dropdown_1_CD) Then
                        m_Ref_Custom_User_Dropdown_1_CD = Value
                        NotifyPropertyChanged("Ref_Custom_User_Dropdown_1_CD")
                    End If
                End If
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Example: with Name_TX holding "Cash", assigning Nothing takes the second branch,
            ' stores Nothing and notifies. Assigning "Cash" again matches no branch and does
            ' nothing.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            Else
                If Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                    m_Name_TX = Value
                    NotifyPropertyChanged("Name_TX")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
                        m_Name_TX = Value
                        NotifyPropertyChanged("Name_TX")
                    End If
                End If
            End If
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            ' Returns Nothing for an unset date, otherwise a new Nullable holding the same
            ' DateTime, so the result equals the field either way.
            If Not m_Creat_DT.HasValue Then Return Nothing
            Return New Nullable(Of DateTime)(m_Creat_DT.Value)
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            ' Same change rule as the string setters, with HasValue standing for non-empty. The
            ' last branch compares the two DateTime values through Nullable.Equals on the boxed
            ' field, so assigning an equal date raises no notification.
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            Else
                If m_Creat_DT.HasValue And Not Value.HasValue Then
                    m_Creat_DT = Value
                    NotifyPropertyChanged("Creat_DT")
                Else
                    If Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(CType(m_Creat_DT, Object)) Then
                        m_Creat_DT = Value
                        NotifyPropertyChanged("Creat_DT")
                    End If
                End If
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            ' Assigning the same non-empty creator again is a no-op, so reloading an unchanged DTO
            ' raises nothing for this column.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            Else
                If Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                    m_Creat_BY = Value
                    NotifyPropertyChanged("Creat_BY")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
                        m_Creat_BY = Value
                        NotifyPropertyChanged("Creat_BY")
                    End If
                End If
            End If
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then Return Nothing
            Return New Nullable(Of DateTime)(m_Mod_DT.Value)
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            ' Example: the field holds a date and Nothing is assigned. The first test fails
            ' because Value has no value, the second passes, so the field is cleared and Mod_DT is
            ' notified.
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            Else
                If m_Mod_DT.HasValue And Not Value.HasValue Then
                    m_Mod_DT = Value
                    NotifyPropertyChanged("Mod_DT")
                Else
                    If Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(CType(m_Mod_DT, Object)) Then
                        m_Mod_DT = Value
                        NotifyPropertyChanged("Mod_DT")
                    End If
                End If
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            ' Clearing with "" stores "", not Nothing. A later Nothing then counts as no change
            ' and leaves "" in place.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            Else
                If Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                    m_Mod_BY = Value
                    NotifyPropertyChanged("Mod_BY")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
                        m_Mod_BY = Value
                        NotifyPropertyChanged("Mod_BY")
                    End If
                End If
            End If
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' The flag is not limited to "Y" or "N". Any differing non-empty string is stored, and
            ' the comparison is case-sensitive, so "y" replaces "Y".
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            Else
                If Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                    m_Activ_YN = Value
                    NotifyPropertyChanged("Activ_YN")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                        m_Activ_YN = Value
                        NotifyPropertyChanged("Activ_YN")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Value at the last AcceptChanges. Comparing it with the current code shows whether the code
    ''' was edited since then.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Custom_User_Dropdown_1_CD() As String
        Get
            Return m_OrgRef_Custom_User_Dropdown_1_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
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


    ''' <summary>
    ''' The key is the code read through its property, so it is Nothing or empty until a code is
    ''' assigned.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Ref_Custom_User_Dropdown_1_CD
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts in one step, so the loaded values become the originals.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoRefCustomUserDropdown1)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Each column goes through its setter, so only columns that differ from the current values
    ''' raise notifications. A null or empty DTO value clears a non-empty field but leaves an empty
    ''' one untouched. Passing Nothing for dto throws a NullReferenceException at the first member
    ''' access.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoRefCustomUserDropdown1, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Ref_Custom_User_Dropdown_1_CD = dto.Ref_Custom_User_Dropdown_1_CD
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN

        EndDataLoad()
        ' AcceptChanges runs after EndDataLoad. With Accept False the Original* snapshots keep
        ' their earlier values, so the loaded data reads as edits against them.
        If Accept Then AcceptChanges()

        ' Child data is loaded last, after this row's columns and baseline are settled.
        LoadDataInChildDtos()


    End Sub

    Public Function GetDto() As dtoRefCustomUserDropdown1
        m_Dto = New dtoRefCustomUserDropdown1
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' Inserted takes precedence over changed. An inserted row gets only IsInserted, a changed
        ' existing row gets HasChanges, and an unchanged row sets neither.
        If IsInserted Then
            m_Dto.IsInserted = True
        Else
            If HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If
        m_Dto.Ref_Custom_User_Dropdown_1_CD = Ref_Custom_User_Dropdown_1_CD
        m_Dto.Name_TX = Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN

        ' Child DTOs are gathered only after this row's columns are filled in; m_Dto is returned
        ' after that.
        GetChildDtos()
        Return m_Dto

    End Function

    Public Function GetClone() As RefCustomUserDropdown1
        ' The copy comes from the parameterless constructor, so LoadNew runs first, and each
        ' column is then assigned through its setter. The copy gets a new DtoGUID; the parent
        ' list, deleted flag and Original* snapshots are not copied.
        Dim c As New RefCustomUserDropdown1 With {.DtoGUID = System.Guid.NewGuid, .Ref_Custom_User_Dropdown_1_CD = Ref_Custom_User_Dropdown_1_CD, .Name_TX = Name_TX, .Creat_DT = Creat_DT, .Creat_BY = Creat_BY, .Mod_DT = Mod_DT, .Mod_BY = Mod_BY, .Activ_YN = Activ_YN}
        Return c
    End Function


End Class
