' Holds one RefScale record as an editable business object that keeps three copies of every field:
' live values, an edit snapshot that BeginEdit saves and CancelEdit restores, and a baseline that
' AcceptChanges writes and the Original properties return. LoadDataFromDto feeds a dto through the
' property setters inside a StartDataLoad/EndDataLoad bracket, optionally accepts it, and then
' calls LoadDataInChildDtos; GetDto builds a fresh dto from the live values and marks it as
' inserted or changed. Each setter calls NotifyPropertyChanged only on a real change, and the
' nullable decimal length is compared by numeric value. GetClone creates an independent copy with
' a new DtoGUID.
Partial Public Class RefScale
    Inherits GalriVik.BaseBizDataObject

#Region " Member Variables "
    ''' <summary>
    ''' Identity carried to and from the dto; GetClone gives the copy a new Guid instead of this
    ''' one.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Points at the last dto loaded or produced; replaced whenever GetDto runs.
    ''' </summary>
    Private m_Dto As PosCommon.dtoRefScale
    Private m_Ref_Scale_CD As String
    Private m_Name_TX As String
    Private m_Default_Port_TX As String
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Nullable decimal; its setter compares by numeric value, so 10 and 10.0 count as equal.
    ''' </summary>
    Private m_Description_Char_Length_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Edit snapshot written only by BeginEdit when no edit is open and read back by CancelEdit.
    ''' </summary>
    Private m_OldRef_Scale_CD As String
    Private m_OldName_TX As String
    Private m_OldDefault_Port_TX As String
    Private m_OldCreat_DT As System.Nullable(Of Date)
    Private m_OldMod_DT As System.Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldDescription_Char_Length_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Accepted baseline; stays Nothing for every field until AcceptChanges runs at least once.
    ''' </summary>
    Private m_OrgRef_Scale_CD As String
    Private m_OrgName_TX As String
    Private m_OrgDefault_Port_TX As String
    Private m_OrgCreat_DT As System.Nullable(Of Date)
    Private m_OrgMod_DT As System.Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgDescription_Char_Length_NR As System.Nullable(Of Decimal)
#End Region
#Region " Friend Variables "
    ''' <summary>
    ''' Owning collection; when set, it is where CancelEdit removes a new object from.
    ''' </summary>
    Friend m_ParentList As RefScaleCollection
#End Region

#Region " Constructors "
    ''' <summary>
    ''' LoadNew is called only by this constructor, not by the one that takes field values.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Assigns the fields directly, bypassing the setters, so no notification is raised and nothing
    ''' is accepted as the baseline.
    ''' </summary>
    Public Sub New(ByVal nRef_Scale_CD As String, ByVal nName_TX As String, ByVal nDefault_Port_TX As String, ByVal nCreat_DT As System.Nullable(Of Date), ByVal nMod_DT As System.Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nDescription_Char_Length_NR As System.Nullable(Of Decimal))
        m_Ref_Scale_CD = nRef_Scale_CD
        m_Name_TX = nName_TX
        m_Default_Port_TX = nDefault_Port_TX
        m_Creat_DT = nCreat_DT
        m_Mod_DT = nMod_DT
        m_Creat_BY = nCreat_BY
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Description_Char_Length_NR = nDescription_Char_Length_NR
    End Sub
#End Region

#Region " Public Properties "
    Public Property ParentList() As RefScaleCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As RefScaleCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' The base AcceptChanges runs last, after all nine baseline fields already hold the live
    ''' values.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Scale_CD = m_Ref_Scale_CD
        m_OrgName_TX = m_Name_TX
        m_OrgDefault_Port_TX = m_Default_Port_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_DT = m_Mod_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgDescription_Char_Length_NR = m_Description_Char_Length_NR
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Repeated calls while editing do not overwrite the snapshot, so a cancel always goes back to
    ''' the values from the first call.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldRef_Scale_CD = m_Ref_Scale_CD
            m_OldName_TX = m_Name_TX
            m_OldDefault_Port_TX = m_Default_Port_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_DT = m_Mod_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldDescription_Char_Length_NR = m_Description_Char_Length_NR
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Fields are restored by direct assignment, so listeners get no change notification for the
    ''' reverted values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Ref_Scale_CD = m_OldRef_Scale_CD
            m_Name_TX = m_OldName_TX
            m_Default_Port_TX = m_OldDefault_Port_TX
            m_Creat_DT = m_OldCreat_DT
            m_Mod_DT = m_OldMod_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Description_Char_Length_NR = m_OldDescription_Char_Length_NR
        End If

        ' New objects leave their parent list on cancel even when BeginEdit was never called,
        ' because m_Editing is not checked here.
        If m_NewObject And (Not m_ParentList Is Nothing) Then
            m_ParentList.Remove(Me)
        End If

        ' Cleared on every call, so the next BeginEdit takes a fresh snapshot.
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

    Public Property Ref_Scale_CD() As String
        Get
            Return m_Ref_Scale_CD
        End Get
        Set(ByVal Value As String)
            ' Three cases store the value: filling an empty field, emptying a filled one, or
            ' replacing text with different text (case-sensitive); any other case, including
            ' Nothing against "", leaves the field unchanged and silent.
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Ref_Scale_CD) Then
                m_Ref_Scale_CD = Value
                NotifyPropertyChanged("Ref_Scale_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Scale_CD)) And String.IsNullOrEmpty(Value) Then
                m_Ref_Scale_CD = Value
                NotifyPropertyChanged("Ref_Scale_CD")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Ref_Scale_CD)) AndAlso (Not Value.Equals(m_Ref_Scale_CD)) Then
                m_Ref_Scale_CD = Value
                NotifyPropertyChanged("Ref_Scale_CD")
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX)) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Name_TX)) AndAlso (Not Value.Equals(m_Name_TX)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same three-case rule as the other string setters; setting "" over Nothing keeps
    ''' Nothing.
    ''' </summary>
    Public Property Default_Port_TX() As String
        Get
            Return m_Default_Port_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Default_Port_TX) Then
                m_Default_Port_TX = Value
                NotifyPropertyChanged("Default_Port_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Default_Port_TX)) And String.IsNullOrEmpty(Value) Then
                m_Default_Port_TX = Value
                NotifyPropertyChanged("Default_Port_TX")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Default_Port_TX)) AndAlso (Not Value.Equals(m_Default_Port_TX)) Then
                m_Default_Port_TX = Value
                NotifyPropertyChanged("Default_Port_TX")
            End If
        End Set
    End Property

    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            ' Returns an empty Nullable when nothing is stored, else a new Nullable that holds the
            ' same date.
            If Not m_Creat_DT.HasValue Then
                Return New System.Nullable(Of Date)
            Else
                Return New System.Nullable(Of Date)(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            ' A set date replacing another set date notifies only when the two are not equal;
            ' clearing or filling always notifies.
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso (Not Value.Equals(m_Creat_DT)) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return New System.Nullable(Of Date)
            Else
                Return New System.Nullable(Of Date)(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso (Not Value.Equals(m_Mod_DT)) Then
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
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY)) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Creat_BY)) AndAlso (Not Value.Equals(m_Creat_BY)) Then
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
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY)) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Mod_BY)) AndAlso (Not Value.Equals(m_Mod_BY)) Then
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
            If (Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN)) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Activ_YN)) AndAlso (Not Value.Equals(m_Activ_YN)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property Description_Char_Length_NR() As System.Nullable(Of Decimal)
        Get
            ' An unset length comes back as an empty Nullable; a set one is returned wrapped in a
            ' new Nullable.
            If Not m_Description_Char_Length_NR.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_Description_Char_Length_NR.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' With 10 stored, assigning 10.0 matches no branch because the decimals are equal, so
            ' the field keeps 10 and no event fires; assigning 12 stores it and notifies.
            If Value.HasValue And Not m_Description_Char_Length_NR.HasValue Then
                m_Description_Char_Length_NR = Value
                NotifyPropertyChanged("Description_Char_Length_NR")
            ElseIf m_Description_Char_Length_NR.HasValue And Not Value.HasValue Then
                m_Description_Char_Length_NR = Value
                NotifyPropertyChanged("Description_Char_Length_NR")
            ElseIf Value.HasValue AndAlso m_Description_Char_Length_NR.HasValue AndAlso (Not Value.Equals(m_Description_Char_Length_NR)) Then
                m_Description_Char_Length_NR = Value
                NotifyPropertyChanged("Description_Char_Length_NR")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalRef_Scale_CD() As String
        Get
            Return m_OrgRef_Scale_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalDefault_Port_TX() As String
        Get
            Return m_OrgDefault_Port_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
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
    ''' Holds the length as of the last AcceptChanges and ignores edits made since then.
    ''' </summary>
    Public ReadOnly Property OriginalDescription_Char_Length_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgDescription_Char_Length_NR
        End Get
    End Property

    ''' <summary>
    ''' Uses the live Ref_Scale_CD, so changing or clearing the code changes the key straight away.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.Ref_Scale_CD
        End Get
    End Property

#End Region

#Region " Public Methods "
    ''' <summary>
    ''' Defaults to accepting, so after loading, the Original properties equal the loaded values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefScale)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Passing Nothing fails at the first dto access, after StartDataLoad has run but before
    ''' EndDataLoad.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefScale, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        ' The setters decide what is stored, so a dto code of "" does not replace a stored
        ' Nothing.
        Ref_Scale_CD = dto.Ref_Scale_CD
        Name_TX = dto.Name_TX
        Default_Port_TX = dto.Default_Port_TX
        Creat_DT = dto.Creat_DT
        Mod_DT = dto.Mod_DT
        Creat_BY = dto.Creat_BY
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Description_Char_Length_NR = dto.Description_Char_Length_NR
        EndDataLoad()
        ' When Accept is False, the earlier baseline stays, and the Original values can differ
        ' from the loaded ones.
        If Accept Then
            AcceptChanges()
        End If
        ' Child loading always runs last, after any acceptance.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Each call allocates a new dto and stores it in m_Dto, replacing the one used by
    ''' LoadDataFromDto.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoRefScale
        m_Dto = New PosCommon.dtoRefScale
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes priority, so an inserted object never gets HasChanges set on its dto.
        If (IsInserted) Then
            m_Dto.IsInserted = True
        ElseIf (Me.HasChanges) Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Ref_Scale_CD = Me.Ref_Scale_CD
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Default_Port_TX = Me.Default_Port_TX
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Description_Char_Length_NR = Me.Description_Char_Length_NR
        ' Runs after m_Dto holds every scalar field, so anything that reads m_Dto during this call
        ' sees a complete dto.
        GetChildDtos()
        Return m_Dto
    End Function

    Public Function GetClone() As RefScale
        ' Properties are set through the setters on a new object, so the copy has no ParentList,
        ' its own new DtoGUID, and no Original baseline until accepted.
        Return New RefScale() With {.DtoGUID = System.Guid.NewGuid(), .Ref_Scale_CD = Me.Ref_Scale_CD, .Name_TX = Me.Name_TX, .Default_Port_TX = Me.Default_Port_TX, .Creat_DT = Me.Creat_DT, .Mod_DT = Me.Mod_DT, .Creat_BY = Me.Creat_BY, .Mod_BY = Me.Mod_BY, .Activ_YN = Me.Activ_YN, .Description_Char_Length_NR = Me.Description_Char_Length_NR}
    End Function

#End Region

End Class
