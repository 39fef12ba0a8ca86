''' <summary>
''' Holds one location level reference row as a business object with a live value, an edit snapshot
''' and an accepted baseline for each column. LoadDataFromDto fills it from a
''' PosCommon.dtoRefLocLevel and can accept the values as the baseline. The property setters notify
''' only on real changes, and GetDto builds a fresh DTO carrying insert, change and delete flags.
''' BeginEdit and CancelEdit give one level of undo, and the nullable decimal level ID acts as the
''' primary key.
''' </summary>
Public Class RefLocLevel
    Inherits GalriVik.BaseBizDataObject

#Region " Private Data Member "

    ''' <summary>
    ''' Identifier exchanged with the DTO by LoadDataFromDto and GetDto.
    ''' </summary>
    Private m_DtoGUID As System.Guid

    ''' <summary>
    ''' Most recent DTO loaded or built. GetDto replaces it on every call.
    ''' </summary>
    Private m_Dto As PosCommon.dtoRefLocLevel

    ''' <summary>
    ''' Live values. The ID is nullable, so a row can exist before it has a key.
    ''' </summary>
    Private m_Loc_Level_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String


    ''' <summary>
    ''' Edit snapshot, filled by the first BeginEdit and read back by CancelEdit.
    ''' </summary>
    Private m_OldLoc_Level_ID As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String


    ''' <summary>
    ''' Baseline, written only by AcceptChanges and returned by the Original properties.
    ''' </summary>
    Private m_OrgLoc_Level_ID As Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String

    ''' <summary>
    ''' Owning collection, used by CancelEdit to drop a cancelled new row.
    ''' </summary>
    Friend m_ParentList As RefLocLevelCollection

#End Region

#Region " Contructors / Clear "

    ''' <summary>
    ''' Uses the setter, so a notification is raised if Activ_YN was empty or not Y.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' Calls the inherited LoadNew. GetClone uses this constructor and then sets the values through
    ''' the properties.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields directly, bypassing the setters' notifications, and leaves the snapshot
    ''' and baseline at Nothing.
    ''' </summary>
    Public Sub New(ByVal nLoc_Level_ID As Nullable(Of Decimal), _
                   ByVal nName_TX As String, _
                   ByVal nCreat_DT As Nullable(Of DateTime), _
                   ByVal nCreat_BY As String, _
                   ByVal nMod_DT As Nullable(Of DateTime), _
                   ByVal nMod_BY As String, _
                   ByVal nActiv_YN As String)
        m_Loc_Level_ID = nLoc_Level_ID
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
    End Sub

#End Region

#Region " Public Property "

    Public Property ParentList() As RefLocLevelCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As RefLocLevelCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' The baseline is copied before the base class accept step runs.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgLoc_Level_ID = m_Loc_Level_ID
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' A nested BeginEdit keeps the first snapshot, so CancelEdit goes back to the state before the
    ''' edit began.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If m_Editing = False Then
            m_OldLoc_Level_ID = m_Loc_Level_ID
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
    ''' Restores directly into the fields, without notifications, and only when an edit is open.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing = True Then
            m_Loc_Level_ID = m_OldLoc_Level_ID
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If
        ' Removal from the parent list depends only on m_NewObject and a parent list being set,
        ' not on whether an edit was open.
        If m_NewObject = True Then
            If Not m_ParentList Is Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If
        m_Editing = False
    End Sub

    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns Nothing for an unset ID and otherwise a new Nullable holding the same
    ''' Decimal. In the setter, unset to set and set to unset both notify. Two set values notify
    ''' only when Nullable.Equals finds them different, so 5 and 5.0 count as equal and raise
    ''' nothing.
    ''' </summary>
    Public Property Loc_Level_ID() As Nullable(Of Decimal)
        Get
            If m_Loc_Level_ID.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(CType(m_Loc_Level_ID.Value, Decimal))
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If (Value.HasValue = True) And (m_Loc_Level_ID.HasValue = False) Then
                m_Loc_Level_ID = Value
                NotifyPropertyChanged("Loc_Level_ID")
            ElseIf (m_Loc_Level_ID.HasValue = True) And (Value.HasValue = False) Then
                m_Loc_Level_ID = Value
                NotifyPropertyChanged("Loc_Level_ID")
            ElseIf (Value.HasValue = True) AndAlso (m_Loc_Level_ID.HasValue = True) _
             AndAlso (Not Value.Equals(m_Loc_Level_ID)) Then

                m_Loc_Level_ID = Value
                NotifyPropertyChanged("Loc_Level_ID")
            Else
                ' The property is already at this value.  Nothing to do.
            End If
        End Set
    End Property

    ''' <summary>
    ''' Null and empty are treated as one value: from Nothing, assigning an empty string leaves the
    ''' field Nothing and raises nothing. Differing non-empty texts are compared ordinally and
    ''' case-sensitively.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And (String.IsNullOrEmpty(m_Name_TX)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX)) And (String.IsNullOrEmpty(Value)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Name_TX)) _
             AndAlso (Not Value.Equals(m_Name_TX)) Then

                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            Else
                ' The property is already at this value.  Nothing to do.
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rules as Loc_Level_ID, applied to a nullable DateTime.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If m_Creat_DT.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(CType(m_Creat_DT.Value, DateTime))
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If (Value.HasValue = True) And (m_Creat_DT.HasValue = False) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (m_Creat_DT.HasValue = True) And (Value.HasValue = False) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (Value.HasValue = True) AndAlso (m_Creat_DT.HasValue = True) _
             AndAlso (Not Value.Equals(m_Creat_DT)) Then

                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            Else
                ' The property is already at this value.  Nothing to do.
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And (String.IsNullOrEmpty(m_Creat_BY)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY)) And (String.IsNullOrEmpty(Value)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Creat_BY)) _
             AndAlso (Not Value.Equals(m_Creat_BY)) Then

                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            Else
                ' The property is already at this value.  Nothing to do.
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rules as Creat_DT.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If m_Mod_DT.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(CType(m_Mod_DT.Value, DateTime))
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If (Value.HasValue = True) And (m_Mod_DT.HasValue = False) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (m_Mod_DT.HasValue = True) And (Value.HasValue = False) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (Value.HasValue = True) AndAlso (m_Mod_DT.HasValue = True) _
             AndAlso (Not Value.Equals(m_Mod_DT)) Then

                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            Else
                ' The property is already at this value.  Nothing to do.
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And (String.IsNullOrEmpty(m_Mod_BY)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY)) And (String.IsNullOrEmpty(Value)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Mod_BY)) _
             AndAlso (Not Value.Equals(m_Mod_BY)) Then

                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            Else
                ' The property is already at this value.  Nothing to do.
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter does not check the value; LoadDefaults puts Y here.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And (String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN)) And (String.IsNullOrEmpty(Value)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Activ_YN)) _
             AndAlso (Not Value.Equals(m_Activ_YN)) Then

                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            Else
                ' The property is already at this value.  Nothing to do.
            End If
        End Set
    End Property


    ''' <summary>
    ''' Returns the AcceptChanges baseline, which is Nothing until AcceptChanges first runs.
    ''' </summary>
    Public ReadOnly Property OriginalLoc_Level_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgLoc_Level_ID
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
    ''' Boxes the nullable ID, so an unset ID reports Nothing as the key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Loc_Level_ID
        End Get
    End Property

#End Region

#Region " Load and Get the DTO "

    ''' <summary>
    ''' Loads and accepts in one call.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefLocLevel)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' The assignments are bracketed by StartDataLoad and EndDataLoad. AcceptChanges, when
    ''' requested, runs after EndDataLoad, and child DTOs load last.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefLocLevel, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        ' Going through the setters means equal values raise no notification, and dto must not be
        ' Nothing.
        Loc_Level_ID = dto.Loc_Level_ID
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        EndDataLoad()
        If Accept Then
            AcceptChanges()
        End If
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Creates a new DTO on each call, so edits to an earlier returned DTO do not reach this
    ''' object.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoRefLocLevel
        m_Dto = New PosCommon.dtoRefLocLevel
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted wins over HasChanges, so an inserted row never has HasChanges set here.
        If IsInserted = True Then
            m_Dto.IsInserted = True
        ElseIf HasChanges = True Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Loc_Level_ID = Loc_Level_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN

        ' Runs after m_Dto is filled, and the DTO is returned after it.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the live values through the setters of a new instance. IsDeleted, the parent list and
    ''' the baseline are not carried over.
    ''' </summary>
    Public Function GetClone() As RefLocLevel
        Return New RefLocLevel With { _
            .Loc_Level_ID = Loc_Level_ID, _
            .Name_TX = Name_TX, _
            .Creat_DT = Creat_DT, _
            .Creat_BY = Creat_BY, _
            .Mod_DT = Mod_DT, _
            .Mod_BY = Mod_BY, _
            .Activ_YN = Activ_YN _
            }
    End Function

#End Region

End Class
