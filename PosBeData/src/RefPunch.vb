' Holds one RefPunch row as an editable object that keeps current values, a BeginEdit snapshot
' that CancelEdit restores, and an AcceptChanges baseline that the Original* properties read.
' LoadDataFromDto fills the columns from a dtoRefPunch through the change-checking setters between
' StartDataLoad and EndDataLoad, then accepts them unless told not to. GetDto packs the current
' values and one state flag into a new dtoRefPunch. The key reported by PkId is Ref_Punch_CD.
Imports PosCommon
Imports GalriVik

Public Class RefPunch
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Copied to and from the dto; it has no Old or Org copy, so edit rollback and acceptance leave
    ''' it unchanged.
    ''' </summary>
    Dim m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the last dto loaded or built; it is overwritten by both LoadDataFromDto and GetDto.
    ''' </summary>
    Dim m_Dto As dtoRefPunch
    Dim m_Ref_Punch_CD As String
    Dim m_Name_TX As String
    Dim m_Creat_DT As DateTime?
    Dim m_Mod_DT As DateTime?
    Dim m_Creat_BY As String
    Dim m_Mod_BY As String
    Dim m_Activ_YN As String

    ''' <summary>
    ''' Snapshot filled by the first BeginEdit of a session and used only by CancelEdit.
    ''' </summary>
    Dim m_OldRef_Punch_CD As String
    Dim m_OldName_TX As String
    Dim m_OldCreat_DT As DateTime?
    Dim m_OldMod_DT As DateTime?
    Dim m_OldCreat_BY As String
    Dim m_OldMod_BY As String
    Dim m_OldActiv_YN As String

    ''' <summary>
    ''' Baseline filled only by AcceptChanges; it stays Nothing until that first runs and is read
    ''' only through the Original* properties.
    ''' </summary>
    Dim m_OrgRef_Punch_CD As String
    Dim m_OrgName_TX As String
    Dim m_OrgCreat_DT As DateTime?
    Dim m_OrgMod_DT As DateTime?
    Dim m_OrgCreat_BY As String
    Dim m_OrgMod_BY As String
    Dim m_OrgActiv_YN As String

    ''' <summary>
    ''' Declared Friend, so code in the same assembly can assign it directly; CancelEdit removes a
    ''' new object from this list.
    ''' </summary>
    Friend m_ParentList As RefPunchCollection


    ''' <summary>
    ''' GetClone goes through this constructor, so LoadNew runs before the initializer values are
    ''' applied.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' The parameter order is Creat_DT, Mod_DT, Creat_BY, Mod_BY, which callers must match by
    ''' position. Fields are set directly, with no notifications, no LoadNew and no baseline.
    ''' </summary>
    Public Sub New(ByVal nRef_Punch_CD As String, _
       ByVal nName_TX As String, _
       ByVal nCreat_DT As Date?, _
       ByVal nMod_DT As Date?, _
       ByVal nCreat_BY As String, _
       ByVal nMod_BY As String, _
       ByVal nActiv_YN As String)
        m_Ref_Punch_CD = nRef_Punch_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Mod_DT = nMod_DT
        m_Creat_BY = nCreat_BY
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN

    End Sub 'New

    Public Property ParentList() As RefPunchCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As RefPunchCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' The Org copies are taken before the base call, so after accepting Activ_YN "Y" and then
    ''' setting "N", OriginalActiv_YN still returns "Y".
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Punch_CD = m_Ref_Punch_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_DT = m_Mod_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Only the first call of a session snapshots; repeated calls while editing keep the first
    ''' snapshot.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldRef_Punch_CD = m_Ref_Punch_CD
            m_OldName_TX = m_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_DT = m_Mod_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN

        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Rolls back by direct field assignment, so no NotifyPropertyChanged is raised for the
    ''' restored values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Ref_Punch_CD = m_OldRef_Punch_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Mod_DT = m_OldMod_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN

        End If
        ' Checked even without an open edit, so any new object with a parent list leaves that list
        ' when the edit is cancelled.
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

    ''' <summary>
    ''' Nothing and "" are treated as the same blank value, so a switch between them neither stores
    ''' nor notifies. Blank to text, text to blank, or text to different text under case-sensitive
    ''' String.Equals stores the value and notifies; for example "a" to "A" notifies, while "a" to
    ''' "a" does nothing. The other string properties in this class behave the same way.
    ''' </summary>
    Public Property Ref_Punch_CD() As String
        Get
            Return m_Ref_Punch_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Punch_CD) Then
                m_Ref_Punch_CD = Value
                NotifyPropertyChanged("Ref_Punch_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Punch_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Punch_CD = Value
                NotifyPropertyChanged("Ref_Punch_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Punch_CD) AndAlso Not Value.Equals(m_Ref_Punch_CD) Then
                m_Ref_Punch_CD = Value
                NotifyPropertyChanged("Ref_Punch_CD")
            End If
        End Set
    End Property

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

    ''' <summary>
    ''' Notifies only when a date appears, disappears or changes value under Nullable Equals; the
    ''' getter returns Nothing or the same date.
    ''' </summary>
    Public Property Creat_DT() As Date?
        Get
            If Not m_Creat_DT.HasValue Then
                Return (Nothing)
            Else
                Return (New Date?(m_Creat_DT.Value))
            End If
        End Get
        Set(ByVal Value As Date?)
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

    Public Property Mod_DT() As Date?
        Get
            If Not m_Mod_DT.HasValue Then
                Return (Nothing)
            Else
                Return (New Date?(m_Mod_DT.Value))
            End If
        End Get
        Set(ByVal Value As Date?)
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

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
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
    ''' These report the AcceptChanges baseline, not the BeginEdit snapshot.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Punch_CD() As String
        Get
            Return m_OrgRef_Punch_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Date?
        Get
            Return m_OrgMod_DT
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

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    ''' <summary>
    ''' The key is the code itself, so editing Ref_Punch_CD changes what PkId returns.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return (Ref_Punch_CD)
        End Get
    End Property

    ''' <summary>
    ''' This overload always accepts the loaded values as the baseline.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(dto As dtoRefPunch)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Values pass through the setters, so a dto "" does not replace an existing Nothing. With
    ''' Accept False, the baseline from the previous AcceptChanges is kept for comparison. Child
    ''' dtos load after any acceptance.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(dto As dtoRefPunch, Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Ref_Punch_CD = dto.Ref_Punch_CD
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Mod_DT = dto.Mod_DT
        Creat_BY = dto.Creat_BY
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN

        EndDataLoad()
        If Accept Then AcceptChanges()
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Each call builds a new dto and replaces m_Dto.
    ''' </summary>
    Public Overloads Function GetDto() As dtoRefPunch
        m_Dto = New dtoRefPunch
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence, so an inserted object never also reports HasChanges, and an
        ' object that is neither inserted nor changed sets no flag.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Ref_Punch_CD = Ref_Punch_CD
        m_Dto.Name_TX = Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN

        ' m_Dto already refers to this call's populated dto when GetChildDtos runs.
        GetChildDtos()
        Return (m_Dto)
    End Function

    ''' <summary>
    ''' The clone gets a newly generated DtoGUID, so it never shares the source's DtoGUID.
    ''' IsDeleted, ParentList and the Original* baseline are not copied.
    ''' </summary>
    Public Overloads Function GetClone() As RefPunch
        Return New RefPunch With {
        .DtoGUID = System.Guid.NewGuid,
        .Ref_Punch_CD = Ref_Punch_CD,
        .Name_TX = Name_TX,
        .Creat_DT = Creat_DT,
        .Mod_DT = Mod_DT,
        .Creat_BY = Creat_BY,
        .Mod_BY = Mod_BY,
        .Activ_YN = Activ_YN
        }
    End Function

End Class
