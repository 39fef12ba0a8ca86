' Holds one location-bin record as an editable object with three copies of each column: the live
' value, a snapshot that BeginEdit takes for CancelEdit to restore, and a baseline that
' AcceptChanges sets and the Original properties return. Data comes in through the constructors or
' through LoadDataFromDto, which passes every value through the property setters between
' StartDataLoad and EndDataLoad. Data goes out through GetDto, which builds a fresh dto flagged as
' inserted or changed. Each setter stores the value and raises NotifyPropertyChanged only when the
' value really differs. A new object whose edit is cancelled removes itself from its ParentList.
Imports GalriVik


Public Partial Class V_RefLocBin
    Inherits BaseBizDataObject

#Region " Member Variables "
    ''' <summary>
    ''' Copied from the dto on load and written back into every dto that GetDto builds.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The last dto handed to LoadDataFromDto or built by GetDto; each GetDto call replaces it.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_RefLocBin
    Private m_Loc_Bin_ID As Nullable(Of Decimal)
    Private m_Bin_Name As String
    Private m_Creat_BY As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Ref_Bin_Type_CD As String
    Private m_Bin_Type_Name As String
    ''' <summary>
    ''' Snapshot taken on the first BeginEdit of an edit; CancelEdit copies these values back into
    ''' the live fields.
    ''' </summary>
    Private m_OldLoc_Bin_ID As Nullable(Of Decimal)
    Private m_OldBin_Name As String
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldRef_Bin_Type_CD As String
    Private m_OldBin_Type_Name As String
    ''' <summary>
    ''' Baseline copied from the live fields by AcceptChanges and returned by the Original
    ''' properties; these fields stay Nothing until AcceptChanges first runs.
    ''' </summary>
    Private m_OrgLoc_Bin_ID As Nullable(Of Decimal)
    Private m_OrgBin_Name As String
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgRef_Bin_Type_CD As String
    Private m_OrgBin_Type_Name As String
#End Region

#Region "Defaults / Constructor / Factory "

    ''' <summary>
    ''' Assigns through the property rather than the field, so the setter raises the Activ_YN
    ''' notification when the previous value was empty.
    ''' </summary>
    Public Overrides Sub LoadDefaults()

        Activ_YN = "Y"

    End Sub

    ''' <summary>
    ''' Starts through the base class's LoadNew; GetClone also uses this constructor, so every clone
    ''' begins in that state.
    ''' </summary>
    Public Sub New()
        Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly and skips the setters, so no change notifications fire and
    ''' LoadNew is not called; the Original values stay Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nLoc_Bin_ID As Nullable(Of Decimal), ByVal nBin_Name As String, ByVal nCreat_BY As String, ByVal nCreat_DT As Nullable(Of DateTime), ByVal nMod_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nRef_Bin_Type_CD As String, ByVal nBin_Type_Name As String)

        m_Loc_Bin_ID = nLoc_Bin_ID
        m_Bin_Name = nBin_Name
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Ref_Bin_Type_CD = nRef_Bin_Type_CD
        m_Bin_Type_Name = nBin_Type_Name

    End Sub

    ''' <summary>
    ''' Declared Friend so the owning collection can set it directly; CancelEdit uses it to drop a
    ''' cancelled new object.
    ''' </summary>
    Friend m_ParentList As V_RefLocBinCollection
    Public Property ParentList() As V_RefLocBinCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(ByVal value As V_RefLocBinCollection)
            m_ParentList = value
        End Set
    End Property

#End Region

#Region " Edit Logic "

    ''' <summary>
    ''' Copies every live value into the Original fields before the base method runs, so afterwards
    ''' each Original property equals its current property.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgLoc_Bin_ID = m_Loc_Bin_ID
        m_OrgBin_Name = m_Bin_Name
        m_OrgCreat_BY = m_Creat_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgRef_Bin_Type_CD = m_Ref_Bin_Type_CD
        m_OrgBin_Type_Name = m_Bin_Type_Name

        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()

        ' Guarded so a second BeginEdit in the same edit does not overwrite the snapshot with
        ' edited values: if Bin_Name is A, then BeginEdit, then set to B, then BeginEdit again,
        ' CancelEdit still restores A.
        If Not m_Editing Then
            ' save off the original values
            m_OldLoc_Bin_ID = m_Loc_Bin_ID
            m_OldBin_Name = m_Bin_Name
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldRef_Bin_Type_CD = m_Ref_Bin_Type_CD
            m_OldBin_Type_Name = m_Bin_Type_Name

        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores by writing the fields directly, so bound listeners get no NotifyPropertyChanged for
    ''' the reverted values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            ' restore the original values
            m_Loc_Bin_ID = m_OldLoc_Bin_ID
            m_Bin_Name = m_OldBin_Name
            m_Creat_BY = m_OldCreat_BY
            m_Creat_DT = m_OldCreat_DT
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Ref_Bin_Type_CD = m_OldRef_Bin_Type_CD
            m_Bin_Type_Name = m_OldBin_Type_Name

        End If

        ' Runs whether or not an edit was open, so a cancelled new object is removed from its
        ' parent collection whenever it has one.
        If Me.m_NewObject Then
            If Not Me.m_ParentList Is Nothing Then
                Me.m_ParentList.Remove(Me)
            End If
        End If

        m_Editing = False
    End Sub
#End Region

#Region " Public Properties "

    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            Me.m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The three branches cover the three ways the value can differ: Nothing to a value, a value to
    ''' Nothing, or two different values. Nothing over Nothing, or 5 over 5, matches no branch, so
    ''' nothing is stored or notified. Decimal equality is numeric, so 5.0 over 5.00 counts as
    ''' unchanged and the old 5.00 stays.
    ''' </summary>
    Public Property Loc_Bin_ID() As Nullable(Of Decimal)
        Get
            Return m_Loc_Bin_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))

            If Value.HasValue And Not m_Loc_Bin_ID.HasValue Then
                m_Loc_Bin_ID = Value
                NotifyPropertyChanged("Loc_Bin_ID")
            ElseIf Not Value.HasValue And m_Loc_Bin_ID.HasValue Then
                m_Loc_Bin_ID = Value
                NotifyPropertyChanged("Loc_Bin_ID")
            ElseIf Value.HasValue AndAlso m_Loc_Bin_ID.HasValue AndAlso Not Value.Equals(m_Loc_Bin_ID) Then
                m_Loc_Bin_ID = Value
                NotifyPropertyChanged("Loc_Bin_ID")
            End If

        End Set
    End Property
    ''' <summary>
    ''' String.IsNullOrEmpty treats Nothing and an empty string as the same, so setting "" over
    ''' Nothing, or Nothing over "", matches no branch and the old value stays stored. Value.Equals
    ''' is ordinal and case-sensitive, so "a" over "A" counts as a change.
    ''' </summary>
    Public Property Bin_Name() As String
        Get
            Return m_Bin_Name
        End Get
        Set(ByVal Value As String)

            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Bin_Name) Then
                m_Bin_Name = Value
                NotifyPropertyChanged("Bin_Name")
            ElseIf Not String.IsNullOrEmpty(m_Bin_Name) And String.IsNullOrEmpty(Value) Then
                m_Bin_Name = Value
                NotifyPropertyChanged("Bin_Name")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Bin_Name) AndAlso Not Value.Equals(m_Bin_Name) Then
                m_Bin_Name = Value
                NotifyPropertyChanged("Bin_Name")
            End If

        End Set
    End Property
    ''' <summary>
    ''' Same three-branch change test as Bin_Name, with Nothing and empty treated as equal.
    ''' </summary>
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
    ''' <summary>
    ''' Same pattern as Loc_Bin_ID; Date equality compares ticks, so two times that differ only in
    ''' milliseconds still count as a change.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))

            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Not Value.HasValue And m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If

        End Set
    End Property
    ''' <summary>
    ''' Same nullable change test as Creat_DT.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))

            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Not Value.HasValue And m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If

        End Set
    End Property
    ''' <summary>
    ''' Same string change test as Bin_Name.
    ''' </summary>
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
    ''' <summary>
    ''' Not restricted to Y or N; any non-empty string is stored, and "y" over "Y" counts as a
    ''' change.
    ''' </summary>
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
    ''' Same string change test as Bin_Name.
    ''' </summary>
    Public Property Ref_Bin_Type_CD() As String
        Get
            Return m_Ref_Bin_Type_CD
        End Get
        Set(ByVal Value As String)

            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Bin_Type_CD) Then
                m_Ref_Bin_Type_CD = Value
                NotifyPropertyChanged("Ref_Bin_Type_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Bin_Type_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Bin_Type_CD = Value
                NotifyPropertyChanged("Ref_Bin_Type_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Bin_Type_CD) AndAlso Not Value.Equals(m_Ref_Bin_Type_CD) Then
                m_Ref_Bin_Type_CD = Value
                NotifyPropertyChanged("Ref_Bin_Type_CD")
            End If

        End Set
    End Property
    ''' <summary>
    ''' Same string change test as Bin_Name.
    ''' </summary>
    Public Property Bin_Type_Name() As String
        Get
            Return m_Bin_Type_Name
        End Get
        Set(ByVal Value As String)

            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Bin_Type_Name) Then
                m_Bin_Type_Name = Value
                NotifyPropertyChanged("Bin_Type_Name")
            ElseIf Not String.IsNullOrEmpty(m_Bin_Type_Name) And String.IsNullOrEmpty(Value) Then
                m_Bin_Type_Name = Value
                NotifyPropertyChanged("Bin_Type_Name")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Bin_Type_Name) AndAlso Not Value.Equals(m_Bin_Type_Name) Then
                m_Bin_Type_Name = Value
                NotifyPropertyChanged("Bin_Type_Name")
            End If

        End Set
    End Property

    ''' <summary>
    ''' These return the AcceptChanges baseline, not the BeginEdit snapshot, so they do not move
    ''' during an edit.
    ''' </summary>
    Public ReadOnly Property OriginalLoc_Bin_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgLoc_Bin_ID
        End Get
    End Property
    Public ReadOnly Property OriginalBin_Name() As String
        Get
            Return m_OrgBin_Name
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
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
    Public ReadOnly Property OriginalRef_Bin_Type_CD() As String
        Get
            Return m_OrgRef_Bin_Type_CD
        End Get
    End Property
    Public ReadOnly Property OriginalBin_Type_Name() As String
        Get
            Return m_OrgBin_Type_Name
        End Get
    End Property


    ''' <summary>
    ''' Boxes the nullable ID, so an object with no ID yields Nothing rather than a Decimal.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Loc_Bin_ID
        End Get
    End Property
#End Region

#Region " Dto "

    ''' <summary>
    ''' Always accepts, so the loaded values become the Original baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_RefLocBin)
        LoadDataFromDto(dto, True)
    End Sub
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_RefLocBin, ByVal Accept As Boolean)

        Me.StartDataLoad()

        Me.m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted

        ' Setters are used rather than fields, so a dto value equal to the current one raises no
        ' notification, and a Nothing in the dto does not replace a current empty string.
        Loc_Bin_ID = dto.Loc_Bin_ID
        Bin_Name = dto.Bin_Name
        Creat_BY = dto.Creat_BY
        Creat_DT = dto.Creat_DT
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Ref_Bin_Type_CD = dto.Ref_Bin_Type_CD
        Bin_Type_Name = dto.Bin_Type_Name


        Me.EndDataLoad()

        ' AcceptChanges runs after EndDataLoad, so the baseline is taken from the fully loaded
        ' values; with Accept False the previous baseline is kept.
        If Accept Then
            Me.AcceptChanges()
        End If

        ' Child dtos load last and run whatever Accept was.
        LoadDataInChildDtos()

    End Sub

    Public Function GetDto() As PosCommon.dtoV_RefLocBin

        ' A new dto on every call; dtos returned by earlier calls are not updated afterwards.
        m_Dto = New PosCommon.dtoV_RefLocBin

        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted

        ' IsInserted takes precedence: an inserted object gets only IsInserted set, even if it
        ' also has changes.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If

        m_Dto.Loc_Bin_ID = Loc_Bin_ID
        m_Dto.Bin_Name = Bin_Name
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Ref_Bin_Type_CD = Ref_Bin_Type_CD
        m_Dto.Bin_Type_Name = Bin_Type_Name


        ' Called only after m_Dto holds the new dto with all nine columns filled.
        GetChildDtos()
        Return m_Dto

    End Function

    ''' <summary>
    ''' Goes through the default constructor and the setters, so only the nine column values carry
    ''' over; DtoGUID, IsDeleted, ParentList, m_Dto and both snapshots are not copied.
    ''' </summary>
    Public Function GetClone() As V_RefLocBin

        Return New V_RefLocBin With _
           {.Loc_Bin_ID = Me.Loc_Bin_ID,
.Bin_Name = Me.Bin_Name,
.Creat_BY = Me.Creat_BY,
.Creat_DT = Me.Creat_DT,
.Mod_DT = Me.Mod_DT,
.Mod_BY = Me.Mod_BY,
.Activ_YN = Me.Activ_YN,
.Ref_Bin_Type_CD = Me.Ref_Bin_Type_CD,
.Bin_Type_Name = Me.Bin_Type_Name}

    End Function

#End Region

End Class
