' Holds one row of a coded dropdown list as an editable business object, keyed by a text code.
' Each column exists three times: the current value, an edit snapshot used by BeginEdit and
' CancelEdit, and an accepted baseline written by AcceptChanges and read through the Original
' properties. LoadDataFromDto fills the columns through the change-notifying setters inside
' StartDataLoad and EndDataLoad and can then accept them. GetDto builds a fresh DTO that carries
' the insert or change flag. Every setter treats Nothing and an empty string as the same value.
Imports PosCommon

Public Class RefCustomUserDropdown27
    Inherits GalriVik.BaseBizDataObject
    ''' <summary>
    ''' Sets the active flag to "Y" through the setter, so a change notification is raised.
    ''' </summary>
    Public Overrides Sub LoadDefaults()

        Me.Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' Leaves setup to the base class LoadNew; GetClone builds its copy through this constructor.
    ''' </summary>
    Public Sub New()

        Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly, so no notifications are raised and LoadNew is not called. The
    ''' Original values remain Nothing until AcceptChanges.
    ''' </summary>
    Public Sub New(ByVal nRef_Custom_User_Dropdown_27_CD As String, ByVal nName_TX As String, ByVal nCreat_DT As System.Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As System.Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String)

        m_Ref_Custom_User_Dropdown_27_CD = nRef_Custom_User_Dropdown_27_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
    End Sub

    ''' <summary>
    ''' The collection this row belongs to; CancelEdit removes a new row from it.
    ''' </summary>
    Friend m_ParentList As refCustomUserDropdown27Collection

    Public Property ParentList() As refCustomUserDropdown27Collection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As refCustomUserDropdown27Collection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Copies the current values into the baseline behind the Original properties, then calls the
    ''' base class. The edit snapshot is not touched.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgRef_Custom_User_Dropdown_27_CD = m_Ref_Custom_User_Dropdown_27_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN

        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()

        ' Takes the snapshot only when no edit is open, so a repeated BeginEdit keeps the first
        ' snapshot.
        If Not (m_Editing) Then
            m_OldRef_Custom_User_Dropdown_27_CD = m_Ref_Custom_User_Dropdown_27_CD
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

        ' Writes the snapshot back directly, with no property notifications.
        If m_Editing Then
            m_Ref_Custom_User_Dropdown_27_CD = m_OldRef_Custom_User_Dropdown_27_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If
        ' Runs even without an open edit: any cancel takes a new row out of its attached
        ' collection.
        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

    ''' <summary>
    ''' Correlation key shared with the DTO. A clone gets a fresh one.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Public Property DtoGUID() As System.Guid
        Get
            DtoGUID = m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the last DTO that was loaded or built; GetDto replaces it on each call.
    ''' </summary>
    Private m_Dto As dtoRefCustomUserDropdown27

    Private m_Ref_Custom_User_Dropdown_27_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String

    ''' <summary>
    ''' Edit snapshot, filled by BeginEdit and read by CancelEdit.
    ''' </summary>
    Private m_OldRef_Custom_User_Dropdown_27_CD As String
    Private m_OldName_TX As String
    Private m_OldCreat_DT As System.Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String

    ''' <summary>
    ''' Accepted baseline, set only in AcceptChanges and Nothing before the first accept.
    ''' </summary>
    Private m_OrgRef_Custom_User_Dropdown_27_CD As String
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As System.Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As System.Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String

    Public Property Ref_Custom_User_Dropdown_27_CD() As String
        Get
            Ref_Custom_User_Dropdown_27_CD = m_Ref_Custom_User_Dropdown_27_CD
        End Get
        Set(ByVal Value As String)
            ' The key code changes only for empty to text, text to empty, or different text. A
            ' current Nothing code given "" stays Nothing. "A1" given "a1" counts as a change
            ' because the comparison is case-sensitive.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Custom_User_Dropdown_27_CD) Then
                m_Ref_Custom_User_Dropdown_27_CD = Value
                NotifyPropertyChanged("Ref_Custom_User_Dropdown_27_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Custom_User_Dropdown_27_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Custom_User_Dropdown_27_CD = Value
                NotifyPropertyChanged("Ref_Custom_User_Dropdown_27_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Custom_User_Dropdown_27_CD) AndAlso Not Value.Equals(m_Ref_Custom_User_Dropdown_27_CD) Then
                m_Ref_Custom_User_Dropdown_27_CD = Value
                NotifyPropertyChanged("Ref_Custom_User_Dropdown_27_CD")
            End If
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Name_TX = m_Name_TX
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
    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            ' Returns Nothing for an unset date and the stored date otherwise.
            If Not m_Creat_DT.HasValue Then
                Creat_DT = Nothing
            Else
                Creat_DT = CType(m_Creat_DT, DateTime)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            ' Two unset dates, or two equal dates, leave the field alone and raise nothing.
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Value.HasValue = False Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    Public Property Creat_BY() As String
        Get
            Creat_BY = m_Creat_BY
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
    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then
                Mod_DT = Nothing
            Else
                Mod_DT = CType(m_Mod_DT, DateTime)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Value.HasValue = False Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    Public Property Mod_BY() As String
        Get
            Mod_BY = m_Mod_BY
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
    Public Property Activ_YN() As String
        Get
            Activ_YN = m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' The "Y" from LoadDefaults raises nothing when "Y" is assigned again.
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
    ''' These report the values from the last AcceptChanges, which may differ from both the current
    ''' values and the edit snapshot.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Custom_User_Dropdown_27_CD() As String
        Get
            OriginalRef_Custom_User_Dropdown_27_CD = m_OrgRef_Custom_User_Dropdown_27_CD
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            OriginalName_TX = m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of DateTime)
        Get
            OriginalCreat_DT = m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            OriginalCreat_BY = m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of DateTime)
        Get
            OriginalMod_DT = m_OrgMod_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            OriginalMod_BY = m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            OriginalActiv_YN = m_OrgActiv_YN
        End Get
    End Property

    ''' <summary>
    ''' The text code serves as the key that the base class reads, and it can be Nothing on a row
    ''' whose code was never set.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Ref_Custom_User_Dropdown_27_CD
        End Get
    End Property


    ''' <summary>
    ''' Loads the DTO and then accepts it, so the loaded values become the baseline.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoRefCustomUserDropdown27)

        Me.LoadDataFromDto(dto, True)
    End Sub

    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoRefCustomUserDropdown27, ByVal Accept As Boolean)

        ' Values pass through the setters between StartDataLoad and EndDataLoad. A "" from the DTO
        ' over a Nothing field keeps Nothing.
        Me.StartDataLoad()

        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Ref_Custom_User_Dropdown_27_CD = dto.Ref_Custom_User_Dropdown_27_CD
        Me.Name_TX = dto.Name_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN

        Me.EndDataLoad()

        ' When Accept is False, the previously accepted values stay in the baseline.
        If Accept Then
            Me.AcceptChanges()
        End If

        ' The child load runs on every call, after the optional accept.
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoRefCustomUserDropdown27

        ' Creates a new DTO each time and stores it in m_Dto before GetChildDtos runs.
        m_Dto = New dtoRefCustomUserDropdown27

        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted

        ' An inserted row sends only IsInserted, even if it was edited afterwards.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If

        m_Dto.Ref_Custom_User_Dropdown_27_CD = Me.Ref_Custom_User_Dropdown_27_CD
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN

        GetChildDtos()

        Return m_Dto

    End Function

    ''' <summary>
    ''' Copies the seven columns onto a new object under a fresh DtoGUID. The key code is copied, so
    ''' the clone keeps the source code; IsDeleted and ParentList are not copied.
    ''' </summary>
    Public Function GetClone() As RefCustomUserDropdown27
        Dim _clone As New RefCustomUserDropdown27
        _clone.DtoGUID = System.Guid.NewGuid()
        _clone.Ref_Custom_User_Dropdown_27_CD = Me.Ref_Custom_User_Dropdown_27_CD
        _clone.Name_TX = Me.Name_TX
        _clone.Creat_DT = Me.Creat_DT
        _clone.Creat_BY = Me.Creat_BY
        _clone.Mod_DT = Me.Mod_DT
        _clone.Mod_BY = Me.Mod_BY
        _clone.Activ_YN = Me.Activ_YN
        Return _clone
    End Function
End Class
