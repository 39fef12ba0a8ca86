' Represents one scale location record as an editable business object that tracks changes and
' moves to and from a dtoScaleLocation. Data comes in through LoadDataFromDto, which assigns each
' field through its property setter, can record the loaded values as the originals via
' AcceptChanges, and then merges the child scale DTOs into Scales. On the way out, GetDto builds a
' fresh DTO flagged as inserted or changed, and GetChildDtos adds only the scales that were
' inserted, changed or deleted. Three copies of the twelve fields are kept: current values, a
' BeginEdit snapshot that CancelEdit restores, and the accepted originals exposed by the Original*
' properties.
Imports GalriVik
Imports PosCommon

Public Class ScaleLocation
    Inherits BaseBizDataObject
    ''' <summary>
    ''' Selection flag for the caller's use. It is not sent in the DTO, not snapshotted by BeginEdit
    ''' and not copied by GetClone, and changing it raises no property notification.
    ''' </summary>
    Private _Selected As Boolean
    Public Overrides Sub LoadDefaults()
        ' Goes through the Activ_YN setter, so "Y" is stored and announced only when the field is
        ' Nothing, empty or holds some other string. A field already "Y" is left alone.
        Me.Activ_YN = "Y"
    End Sub
    Property Selected() As Boolean
        Get
            Return _Selected
        End Get
        Set(ByVal value As Boolean)
            _Selected = value
        End Set
    End Property

    Public Overrides Sub LoadNew()

        ' Registers the child collection with the base class. m_Scales must already exist when
        ' this runs, which is why both constructors create it before calling LoadNew; otherwise
        ' Nothing would be registered.
        ChildCollections.Add(m_Scales)
    End Sub
    Public Overrides Sub GetChildDtos()
        ' Builds the child list sent with this location: scales that are inserted or have changes,
        ' then those removed from the collection, so unchanged scales are left out. Example: three
        ' scales with one edited, one deleted and one untouched give an array of two DTOs. It
        ' writes into m_Dto, so m_Dto must already exist, as it does when GetDto calls this.
        Dim _l1_Scales As New List(Of dtoScale)
        _l1_Scales.AddRange((From n In Me.Scales Where n.HasChanges Or n.IsInserted Select n.GetDto()))
        _l1_Scales.AddRange((From n In Me.Scales.DeletedItems Select n.GetDto()))
        Me.m_Dto.Scales = _l1_Scales.ToArray
    End Sub
    Public Overrides Sub LoadDataInChildDtos()
        ' Uses the DTO kept by LoadDataFromDto. When that DTO has no Scales array, the existing
        ' children are left as they are rather than cleared.
        If Not m_Dto.Scales Is Nothing Then
            Scales.MergeDtos(m_Dto.Scales)
        End If

    End Sub
    Private m_Scales As ScaleCollection
    Public Property Scales() As ScaleCollection
        Get
            Return m_Scales
        End Get
        Set(ByVal value As ScaleCollection)
            m_Scales = value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        _Selected = False
        ' Created before LoadNew so the collection, given this object as its owner, can be
        ' registered as a child collection.
        m_Scales = New ScaleCollection(Me)
        LoadNew()
    End Sub
    ''' <summary>
    ''' The backing fields are set directly, so no NotifyPropertyChanged is raised. LoadNew is
    ''' called, so Scales is added to ChildCollections, and the Original* values stay Nothing
    ''' until AcceptChanges.
    ''' </summary>
    Public Sub New(ByVal nScale_Location_ID As Decimal?, ByVal nValue_TX As String, ByVal nType_CD As String, ByVal nCreat_DT As Date?, ByVal nCreat_BY As String, ByVal nMod_DT As Date?, ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nStore_ID As Decimal?, ByVal nPath_TX As String, ByVal nName_TX As String, ByVal nRef_Scale_Dept_ID As Decimal?)

        MyBase.New()
        _Selected = False
        m_Scales = New ScaleCollection(Me)
        LoadNew()
        m_Scale_Location_ID = nScale_Location_ID
        m_Value_TX = nValue_TX
        m_Type_CD = nType_CD
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Store_ID = nStore_ID
        m_Path_TX = nPath_TX
        m_Name_TX = nName_TX
        m_Ref_Scale_Dept_ID = nRef_Scale_Dept_ID

    End Sub
    ''' <summary>
    ''' Collection that holds this object. This class never sets it, so it stays Nothing unless the
    ''' owner assigns it, and in that case CancelEdit cannot remove a new object.
    ''' </summary>
    Friend m_ParentList As ScaleLocationCollection
    Public Property ParentList() As ScaleLocationCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As ScaleLocationCollection)
            m_ParentList = value
        End Set
    End Property
    Public Overrides Sub AcceptChanges()
        ' Makes the current values the new baseline reported by the Original* properties before
        ' the base class finishes accepting. Until the first call, those properties all return
        ' Nothing.
        m_OrgScale_Location_ID = m_Scale_Location_ID
        m_OrgValue_TX = m_Value_TX
        m_OrgType_CD = m_Type_CD
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgStore_ID = m_Store_ID
        m_OrgPath_TX = m_Path_TX
        m_OrgName_TX = m_Name_TX
        m_OrgRef_Scale_Dept_ID = m_Ref_Scale_Dept_ID
        MyBase.AcceptChanges()
    End Sub
    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit takes a snapshot. A second call during the same edit keeps the
        ' earlier snapshot, so CancelEdit still goes back to the state before the first BeginEdit.
        If m_Editing = False Then
            m_OldScale_Location_ID = m_Scale_Location_ID
            m_OldValue_TX = m_Value_TX
            m_OldType_CD = m_Type_CD
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldStore_ID = m_Store_ID
            m_OldPath_TX = m_Path_TX
            m_OldName_TX = m_Name_TX
            m_OldRef_Scale_Dept_ID = m_Ref_Scale_Dept_ID

        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        If m_Editing = True Then
            ' Restores the backing fields directly, so listeners get no NotifyPropertyChanged for
            ' the reverted values.
            m_Scale_Location_ID = m_OldScale_Location_ID
            m_Value_TX = m_OldValue_TX
            m_Type_CD = m_OldType_CD
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Store_ID = m_OldStore_ID
            m_Path_TX = m_OldPath_TX
            m_Name_TX = m_OldName_TX
            m_Ref_Scale_Dept_ID = m_OldRef_Scale_Dept_ID

        End If
        ' Runs whether or not an edit was open. When m_NewObject is True, the cancelled object is
        ' taken out of its parent list.
        If m_NewObject = True And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub
    'Private Variable
    Private m_DtoGUID As Guid
    'public Property
    Public Property DtoGUID() As Guid
        Get
            ' Copied to and from the DTO. GetClone gives the copy a new Guid, so the copy does not
            ' carry the source's value.
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Last DTO loaded by LoadDataFromDto or built by GetDto. GetChildDtos and LoadDataInChildDtos
    ''' both work on it.
    ''' </summary>
    Private m_Dto As dtoScaleLocation
    'Private Variable
    Private m_Scale_Location_ID As Decimal?
    Private m_Value_TX As String
    Private m_Type_CD As String
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Store_ID As Decimal?
    Private m_Path_TX As String
    Private m_Name_TX As String
    Private m_Ref_Scale_Dept_ID As Decimal?
    'Public Property
    Public Property Scale_Location_ID() As Decimal?
        Get
            ' Returning Nothing or the Value gives the same result as returning the field, because
            ' a Decimal? with no value is Nothing.
            If Not m_Scale_Location_ID.HasValue Then
                Return Nothing
            Else
                Return m_Scale_Location_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            ' Notifies only on a real change: Nothing to a value, a value to Nothing, or one value
            ' to a different one. Decimal equality ignores trailing zeros, so assigning 5.00 over
            ' 5.0 is not a change and the field keeps 5.0.
            If value.HasValue And Not m_Scale_Location_ID.HasValue Then
                m_Scale_Location_ID = value
                NotifyPropertyChanged("Scale_Location_ID")
            Else
                If m_Scale_Location_ID.HasValue And Not value.HasValue Then
                    m_Scale_Location_ID = value
                    NotifyPropertyChanged("Scale_Location_ID")
                Else
                    If value.HasValue AndAlso m_Scale_Location_ID.HasValue AndAlso Not value.Equals(m_Scale_Location_ID) Then
                        m_Scale_Location_ID = value
                        NotifyPropertyChanged("Scale_Location_ID")
                    End If
                End If
            End If
        End Set
    End Property
    'Public Property
    Public Property Value_TX() As String
        Get
            Return m_Value_TX
        End Get
        Set(ByVal value As String)
            ' Null and empty count as the same. The value is stored only when going from empty to
            ' non-empty, from non-empty to empty, or between two different non-empty strings.
            ' Example: with the field Nothing, assigning "" stores nothing and raises no event;
            ' with the field "A", assigning "" stores "" and notifies.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Value_TX) Then
                m_Value_TX = value
                NotifyPropertyChanged("Value_TX")
            Else
                If Not String.IsNullOrEmpty(m_Value_TX) And String.IsNullOrEmpty(value) Then
                    m_Value_TX = value
                    NotifyPropertyChanged("Value_TX")
                Else
                    ' String.Equals here is ordinal and case-sensitive, so "abc" replacing "ABC"
                    ' counts as a change.
                    If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Value_TX) AndAlso Not value.Equals(m_Value_TX) Then
                        m_Value_TX = value
                        NotifyPropertyChanged("Value_TX")
                    End If
                End If
            End If
        End Set
    End Property
    'Public Property
    Public Property Type_CD() As String
        Get
            Return m_Type_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Type_CD) Then
                m_Type_CD = value
                NotifyPropertyChanged("Type_CD")
            Else
                If Not String.IsNullOrEmpty(m_Type_CD) And String.IsNullOrEmpty(value) Then
                    m_Type_CD = value
                    NotifyPropertyChanged("Type_CD")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Type_CD) AndAlso Not value.Equals(m_Type_CD) Then
                        m_Type_CD = value
                        NotifyPropertyChanged("Type_CD")
                    End If
                End If
            End If
        End Set
    End Property
    'Public Property
    Public Property Creat_DT() As Date?
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal value As Date?)
            ' DateTime equality compares ticks only, so a date that differs only in its Kind is
            ' treated as equal and the stored value is kept.
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            Else
                If m_Creat_DT.HasValue And Not value.HasValue Then
                    m_Creat_DT = value
                    NotifyPropertyChanged("Creat_DT")
                Else
                    If value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
                        m_Creat_DT = value
                        NotifyPropertyChanged("Creat_DT")
                    End If
                End If
            End If
        End Set
    End Property
    'Public Property
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            Else
                If Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                    m_Creat_BY = value
                    NotifyPropertyChanged("Creat_BY")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                        m_Creat_BY = value
                        NotifyPropertyChanged("Creat_BY")
                    End If
                End If
            End If
        End Set
    End Property
    'Public Property
    Public Property Mod_DT() As Date?
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal value As Date?)
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            Else
                If m_Mod_DT.HasValue And Not value.HasValue Then
                    m_Mod_DT = value
                    NotifyPropertyChanged("Mod_DT")
                Else
                    If value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
                        m_Mod_DT = value
                        NotifyPropertyChanged("Mod_DT")
                    End If
                End If
            End If
        End Set
    End Property
    'Public Property
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            Else
                If Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                    m_Mod_BY = value
                    NotifyPropertyChanged("Mod_BY")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                        m_Mod_BY = value
                        NotifyPropertyChanged("Mod_BY")
                    End If
                End If
            End If
        End Set
    End Property
    'Public Property
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            ' LoadDefaults goes through this setter. Assigning "y" over "Y" counts as a change
            ' because the comparison is case-sensitive.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            Else
                If Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                    m_Activ_YN = value
                    NotifyPropertyChanged("Activ_YN")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                        m_Activ_YN = value
                        NotifyPropertyChanged("Activ_YN")
                    End If
                End If
            End If
        End Set
    End Property
    'Public Property
    Public Property Store_ID() As Decimal?
        Get
            If Not m_Store_ID.HasValue Then
                Return Nothing
            Else
                Return m_Store_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            Else
                If m_Store_ID.HasValue And Not value.HasValue Then
                    m_Store_ID = value
                    NotifyPropertyChanged("Store_ID")
                Else
                    If value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID) Then
                        m_Store_ID = value
                        NotifyPropertyChanged("Store_ID")
                    End If
                End If
            End If
        End Set
    End Property
    'Public Property
    Public Property Path_TX() As String
        Get
            Return m_Path_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Path_TX) Then
                m_Path_TX = value
                NotifyPropertyChanged("Path_TX")
            Else
                If Not String.IsNullOrEmpty(m_Path_TX) And String.IsNullOrEmpty(value) Then
                    m_Path_TX = value
                    NotifyPropertyChanged("Path_TX")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Path_TX) AndAlso Not value.Equals(m_Path_TX) Then
                        m_Path_TX = value
                        NotifyPropertyChanged("Path_TX")
                    End If
                End If
            End If
        End Set
    End Property
    'Public Property
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            Else
                If Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                    m_Name_TX = value
                    NotifyPropertyChanged("Name_TX")
                Else
                    If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                        m_Name_TX = value
                        NotifyPropertyChanged("Name_TX")
                    End If
                End If
            End If
        End Set
    End Property
    'Public Property
    Public Property Ref_Scale_Dept_ID() As Decimal?
        Get
            If Not m_Ref_Scale_Dept_ID.HasValue Then
                Return Nothing
            Else
                Return m_Ref_Scale_Dept_ID.Value
            End If
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Ref_Scale_Dept_ID.HasValue Then
                m_Ref_Scale_Dept_ID = value
                NotifyPropertyChanged("Ref_Scale_Dept_ID")
            Else
                If m_Ref_Scale_Dept_ID.HasValue And Not value.HasValue Then
                    m_Ref_Scale_Dept_ID = value
                    NotifyPropertyChanged("Ref_Scale_Dept_ID")
                Else
                    If value.HasValue AndAlso m_Ref_Scale_Dept_ID.HasValue AndAlso Not value.Equals(m_Ref_Scale_Dept_ID) Then
                        m_Ref_Scale_Dept_ID = value
                        NotifyPropertyChanged("Ref_Scale_Dept_ID")
                    End If
                End If
            End If
        End Set
    End Property
    'Private Variable
    Private m_OldScale_Location_ID As Decimal?
    ''' <summary>
    ''' BeginEdit snapshot that CancelEdit restores. These stay Nothing until the first BeginEdit.
    ''' </summary>
    Private m_OldValue_TX As String
    Private m_OldType_CD As String
    Private m_OldCreat_DT As Date?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Date?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldStore_ID As Decimal?
    Private m_OldPath_TX As String
    Private m_OldName_TX As String
    Private m_OldRef_Scale_Dept_ID As Decimal?
    'Private Variable
    Private m_OrgScale_Location_ID As Decimal?
    ''' <summary>
    ''' Baseline written only by AcceptChanges and exposed read-only by the Original* properties.
    ''' Comparing them with the current values shows what changed since the last accept.
    ''' </summary>
    Private m_OrgValue_TX As String
    Private m_OrgType_CD As String
    Private m_OrgCreat_DT As Date?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Date?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgStore_ID As Decimal?
    Private m_OrgPath_TX As String
    Private m_OrgName_TX As String
    Private m_OrgRef_Scale_Dept_ID As Decimal?
    'Public Property
    Public ReadOnly Property OriginalScale_Location_ID() As Decimal?
        Get
            Return m_OrgScale_Location_ID
        End Get
    End Property
    'Public Property
    Public ReadOnly Property OriginalValue_TX() As String
        Get
            Return m_OrgValue_TX
        End Get
    End Property
    'Public Property
    Public ReadOnly Property OriginalType_CD() As String
        Get
            Return m_OrgType_CD
        End Get
    End Property
    'Public Property
    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    'Public Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    'Public Property
    Public ReadOnly Property OriginalMod_DT() As Date?
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    'Public Property
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    'Public Property
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    'Public Property
    Public ReadOnly Property OriginalStore_ID() As Decimal?
        Get
            Return m_OrgStore_ID
        End Get
    End Property
    'Public Property
    Public ReadOnly Property OriginalPath_TX() As String
        Get
            Return m_OrgPath_TX
        End Get
    End Property
    'Public Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    'Public Property
    Public ReadOnly Property OriginalRef_Scale_Dept_ID() As Decimal?
        Get
            Return m_OrgRef_Scale_Dept_ID
        End Get
    End Property
    'Public property
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Returns the key boxed as Object. It is Nothing while Scale_Location_ID has no value.
            Return Scale_Location_ID
        End Get
    End Property

    ' Load Sub
    Public Sub LoadDataFromDto(ByVal dto As dtoScaleLocation)

        ' Loads and accepts in one step, so after this call the Original* properties match the
        ' DTO.
        LoadDataFromDto(dto, True)

    End Sub

    ' Load Sub
    Public Sub LoadDataFromDto(ByVal dto As dtoScaleLocation, ByVal Accept As Boolean)

        ' Every field is assigned through its setter, so the null/empty and equality rules apply.
        ' If this object holds Name_TX "A" and the DTO has Nothing, the field becomes Nothing, but
        ' an empty string in the DTO leaves a Nothing field as Nothing. dto must not be Nothing,
        ' since its members are read without a check.
        StartDataLoad()
        ' Kept so LoadDataInChildDtos, called at the end, can reach the child scale DTOs.
        m_Dto = dto

        Me.DtoGUID = dto.DtoGUID
        ' Sets this object's IsDeleted to match the DTO's flag.
        Me.IsDeleted = dto.IsDeleted
        Me.Scale_Location_ID = dto.Scale_Location_ID
        Me.Value_TX = dto.Value_TX
        Me.Type_CD = dto.Type_CD
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Store_ID = dto.Store_ID
        Me.Path_TX = dto.Path_TX
        Me.Name_TX = dto.Name_TX
        Me.Ref_Scale_Dept_ID = dto.Ref_Scale_Dept_ID
        EndDataLoad()
        ' Accepting happens after EndDataLoad and before the children are merged. With Accept
        ' False, the loaded values stay pending against the previous originals.
        If Accept Then
            Me.AcceptChanges()
        End If
        LoadDataInChildDtos()

    End Sub


    ' Get Dto Function
    Public Function GetDto() As dtoScaleLocation
        ' A new DTO is built on every call and replaces m_Dto, so GetChildDtos below fills this
        ' one.
        m_Dto = New dtoScaleLocation
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence over HasChanges. An inserted object that was also edited is
        ' sent with IsInserted True and HasChanges left at the DTO's default.
        If IsInserted Then
            m_Dto.IsInserted = True
        Else
            If HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If
        m_Dto.Scale_Location_ID = Scale_Location_ID
        m_Dto.Value_TX = Value_TX
        m_Dto.Type_CD = Type_CD
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Store_ID = Store_ID
        m_Dto.Path_TX = Path_TX
        m_Dto.Name_TX = Name_TX
        m_Dto.Ref_Scale_Dept_ID = Ref_Scale_Dept_ID

        ' Must run after m_Dto is created above, because it writes the Scales array into it.
        GetChildDtos()

        Return m_Dto
    End Function

    ' Get Clone Function
    Public Function GetClone() As ScaleLocation

        ' Uses the default constructor, so the copy starts with an empty Scales collection.
        ' Children, Selected, IsDeleted and ParentList are not copied.
        Dim uScaleLocation As New ScaleLocation
        uScaleLocation.DtoGUID = Guid.NewGuid
        ' Fields go through the setters on a fresh object, so each non-empty value raises a
        ' notification on the copy, and an empty string in the source stays Nothing in the copy.
        ' AcceptChanges is not called, so the copy's Original* properties are all Nothing.
        uScaleLocation.Scale_Location_ID = Scale_Location_ID
        uScaleLocation.Value_TX = Value_TX
        uScaleLocation.Type_CD = Type_CD
        uScaleLocation.Creat_DT = Creat_DT
        uScaleLocation.Creat_BY = Creat_BY
        uScaleLocation.Mod_DT = Mod_DT
        uScaleLocation.Mod_BY = Mod_BY
        uScaleLocation.Activ_YN = Activ_YN
        uScaleLocation.Store_ID = Store_ID
        uScaleLocation.Path_TX = Path_TX
        uScaleLocation.Name_TX = Name_TX
        uScaleLocation.Ref_Scale_Dept_ID = Ref_Scale_Dept_ID


        Return uScaleLocation
    End Function


End Class
