Imports PosCommon

Partial Public Class RefSetting
    Inherits GalriVik.BaseBizDataObject

#Region "  Member Variables  "
    Private m_DtoGUID As Guid
    Private m_Dto As dtoRefSetting
    Private m_Ref_Setting_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Explanation_TX As String
    Private m_Acceptable_Values_TX As String
    Private m_Default_Value_TX As String
    Private m_OldRef_Setting_CD As String
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldExplanation_TX As String
    Private m_OldAcceptable_Values_TX As String
    Private m_OldDefault_Value_TX As String
    Private m_OrgRef_Setting_CD As String
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgExplanation_TX As String
    Private m_OrgAcceptable_Values_TX As String
    Private m_OrgDefault_Value_TX As String

#End Region
    ''' <summary>
    ''' The collection can set this directly. CancelEdit uses it to drop a new item that was
    ''' cancelled.
    ''' </summary>
    Friend m_ParentList As RefSettingCollection

#Region "  Constructors  "
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Fields are assigned directly, without the setters. Empty strings are kept exactly as given,
    ''' no property change is raised, LoadNew is not called, and no Original* value is set.
    ''' </summary>
    Public Sub New(
            ByVal nRef_Setting_CD As String,
            ByVal nName_TX As String,
            ByVal nCreat_DT As Nullable(Of Date),
            ByVal nCreat_BY As String,
            ByVal nMod_DT As Nullable(Of Date),
            ByVal nMod_BY As String,
            ByVal nActiv_YN As String,
            ByVal nExplanation_TX As String,
            ByVal nAcceptable_Values_TX As String,
            ByVal nDefault_Value_TX As String)

        m_Ref_Setting_CD = nRef_Setting_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Explanation_TX = nExplanation_TX
        m_Acceptable_Values_TX = nAcceptable_Values_TX
        m_Default_Value_TX = nDefault_Value_TX
    End Sub

#End Region

#Region "  Public Properties  "

#Region "  ParentList Property  "
    ''' <summary>
    ''' This holds a reference to the collection. Setting it does not add the item to that
    ''' collection.
    ''' </summary>
    Public Property ParentList() As RefSettingCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As RefSettingCollection)
            m_ParentList = Value
        End Set
    End Property
#End Region

#End Region

#Region "  Level Methods Overridables  "

#Region "  AcceptChanges Method  "
    ''' <summary>
    ''' Current values become the originals that the Original* properties report. They stay fixed
    ''' until the next AcceptChanges.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Setting_CD = m_Ref_Setting_CD    'Initial Original Value
        m_OrgName_TX = m_Name_TX    'Initial Original Value
        m_OrgCreat_DT = m_Creat_DT    'Initial Original Value
        m_OrgCreat_BY = m_Creat_BY    'Initial Original Value
        m_OrgMod_DT = m_Mod_DT    'Initial Original Value
        m_OrgMod_BY = m_Mod_BY    'Initial Original Value
        m_OrgActiv_YN = m_Activ_YN    'Initial Original Value
        m_OrgExplanation_TX = m_Explanation_TX    'Initial Original Value
        m_OrgAcceptable_Values_TX = m_Acceptable_Values_TX    'Initial Original Value
        m_OrgDefault_Value_TX = m_Default_Value_TX    'Initial Original Value

        MyBase.AcceptChanges()
    End Sub

#End Region

#Region "  BeginEdit Method  "
    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit takes a snapshot. Nested calls keep the values from before the
        ' first call, so one CancelEdit rolls back every change since then.
        If Not m_Editing Then
            'If not in edit mode, copy all properties to hold values
            m_OldRef_Setting_CD = m_Ref_Setting_CD
            m_OldName_TX = m_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldExplanation_TX = m_Explanation_TX
            m_OldAcceptable_Values_TX = m_Acceptable_Values_TX
            m_OldDefault_Value_TX = m_Default_Value_TX
        End If
        m_Editing = True
    End Sub
#End Region

#Region "  CancelEdit Method  "
    ''' <summary>
    ''' The item is removed from ParentList whenever it is new and has a parent, even if BeginEdit
    ''' was never called. In that case there are no held values to restore. m_Editing is cleared
    ''' either way.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            'If in edit mode, copy values from holding area
            m_Ref_Setting_CD = m_OldRef_Setting_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Explanation_TX = m_OldExplanation_TX
            m_Acceptable_Values_TX = m_OldAcceptable_Values_TX
            m_Default_Value_TX = m_OldDefault_Value_TX
        End If

        'Remove from list if new
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If

        m_Editing = False
    End Sub
#End Region

#End Region

#Region "  Public Properties  "
#Region "  DtoGUID Property  "
    ''' <summary>
    ''' This identifies the transfer object. LoadDataFromDto copies it from the dto, and GetClone
    ''' gives the copy a new one.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property
#End Region

#Region "  Ref_Setting_CD Property  "
    Public Property Ref_Setting_CD() As String
        Get
            Return m_Ref_Setting_CD
        End Get
        Set(ByVal Value As String)
            ' Null and empty count as the same here. Setting "" when the field is Nothing, or
            ' Nothing when it is "", stores nothing and raises no notification, so the field keeps
            ' whichever empty form it already had. For example, "ABC" set to "" stores "" and
            ' notifies, and a later Nothing then does nothing. Non-empty values are compared with
            ' String.Equals, which is ordinal and case-sensitive, so "abc" replacing "ABC"
            ' notifies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Setting_CD) Then
                'If a value is set, and the Member variable is null, set the MV and mark the bit
                m_Ref_Setting_CD = Value
                NotifyPropertyChanged("Ref_Setting_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Setting_CD) And String.IsNullOrEmpty(Value) Then
                'If a null value is set, and the Member variable is not null, set the MV and mark the bit
                m_Ref_Setting_CD = Value
                NotifyPropertyChanged("Ref_Setting_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Setting_CD) AndAlso Not Value.Equals(m_Ref_Setting_CD) Then
                'If a value is set, and the Member variable is not null, compare and if different, set the MV and mark the bit
                m_Ref_Setting_CD = Value
                NotifyPropertyChanged("Ref_Setting_CD")
            End If
        End Set
    End Property
#End Region

#Region "  Name_TX Property  "
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Same null-or-empty rule as Ref_Setting_CD.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                'If a value is set, and the Member variable is null, set the MV and mark the bit
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                'If a null value is set, and the Member variable is not null, set the MV and mark the bit
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
                'If a value is set, and the Member variable is not null, compare and if different, set the MV and mark the bit
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
#End Region

#Region "  Creat_DT Property  "
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                ' Returns an equal date, or Nothing when the field holds no date.
                Return New Nullable(Of Date)(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ' A missing value counts as no date. Nullable.Equals compares the stored dates, so
            ' assigning an equal date raises no notification. Only a real change or a switch
            ' between no date and a date stores and notifies.
            If value.HasValue And Not m_Creat_DT.HasValue Then
                'If a value is set, and the Member variable is null, set the MV and mark the bit
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Not value.HasValue And m_Creat_DT.HasValue Then
                'If a null value is set, and the Member variable is not null, set the MV and mark the bit
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
                'If a value is set, and the Member variable is not null, compare and if different, set the MV and mark the bit
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
#End Region

#Region "  Creat_BY Property  "
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            ' Same null-or-empty rule as Ref_Setting_CD.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                'If a value is set, and the Member variable is null, set the MV and mark the bit
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                'If a null value is set, and the Member variable is not null, set the MV and mark the bit
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
                'If a value is set, and the Member variable is not null, compare and if different, set the MV and mark the bit
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
#End Region

#Region "  Mod_DT Property  "
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Date)(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ' Same rule as Creat_DT. An equal date raises no notification.
            If value.HasValue And Not m_Mod_DT.HasValue Then
                'If a value is set, and the Member variable is null, set the MV and mark the bit
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Not value.HasValue And m_Mod_DT.HasValue Then
                'If a null value is set, and the Member variable is not null, set the MV and mark the bit
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
                'If a value is set, and the Member variable is not null, compare and if different, set the MV and mark the bit
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
#End Region

#Region "  Mod_BY Property  "
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            ' Same null-or-empty rule as Ref_Setting_CD.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                'If a value is set, and the Member variable is null, set the MV and mark the bit
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                'If a null value is set, and the Member variable is not null, set the MV and mark the bit
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
                'If a value is set, and the Member variable is not null, compare and if different, set the MV and mark the bit
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
#End Region

#Region "  Activ_YN Property  "
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' Any non-empty text is stored. The setter does not restrict the value.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                'If a value is set, and the Member variable is null, set the MV and mark the bit
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                'If a null value is set, and the Member variable is not null, set the MV and mark the bit
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                'If a value is set, and the Member variable is not null, compare and if different, set the MV and mark the bit
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
#End Region

#Region "  Explanation_TX Property  "
    Public Property Explanation_TX() As String
        Get
            Return m_Explanation_TX
        End Get
        Set(ByVal Value As String)
            ' Same null-or-empty rule as Ref_Setting_CD.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Explanation_TX) Then
                'If a value is set, and the Member variable is null, set the MV and mark the bit
                m_Explanation_TX = Value
                NotifyPropertyChanged("Explanation_TX")
            ElseIf Not String.IsNullOrEmpty(m_Explanation_TX) And String.IsNullOrEmpty(Value) Then
                'If a null value is set, and the Member variable is not null, set the MV and mark the bit
                m_Explanation_TX = Value
                NotifyPropertyChanged("Explanation_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Explanation_TX) AndAlso Not Value.Equals(m_Explanation_TX) Then
                'If a value is set, and the Member variable is not null, compare and if different, set the MV and mark the bit
                m_Explanation_TX = Value
                NotifyPropertyChanged("Explanation_TX")
            End If
        End Set
    End Property
#End Region

#Region "  Acceptable_Values_TX Property  "
    Public Property Acceptable_Values_TX() As String
        Get
            Return m_Acceptable_Values_TX
        End Get
        Set(ByVal Value As String)
            ' The text is stored as given. The setter does not parse or check it.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Acceptable_Values_TX) Then
                'If a value is set, and the Member variable is null, set the MV and mark the bit
                m_Acceptable_Values_TX = Value
                NotifyPropertyChanged("Acceptable_Values_TX")
            ElseIf Not String.IsNullOrEmpty(m_Acceptable_Values_TX) And String.IsNullOrEmpty(Value) Then
                'If a null value is set, and the Member variable is not null, set the MV and mark the bit
                m_Acceptable_Values_TX = Value
                NotifyPropertyChanged("Acceptable_Values_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Acceptable_Values_TX) AndAlso Not Value.Equals(m_Acceptable_Values_TX) Then
                'If a value is set, and the Member variable is not null, compare and if different, set the MV and mark the bit
                m_Acceptable_Values_TX = Value
                NotifyPropertyChanged("Acceptable_Values_TX")
            End If
        End Set
    End Property
#End Region

#Region "  Default_Value_TX Property  "
    Public Property Default_Value_TX() As String
        Get
            Return m_Default_Value_TX
        End Get
        Set(ByVal Value As String)
            ' The value is not checked against Acceptable_Values_TX.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Default_Value_TX) Then
                'If a value is set, and the Member variable is null, set the MV and mark the bit
                m_Default_Value_TX = Value
                NotifyPropertyChanged("Default_Value_TX")
            ElseIf Not String.IsNullOrEmpty(m_Default_Value_TX) And String.IsNullOrEmpty(Value) Then
                'If a null value is set, and the Member variable is not null, set the MV and mark the bit
                m_Default_Value_TX = Value
                NotifyPropertyChanged("Default_Value_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Default_Value_TX) AndAlso Not Value.Equals(m_Default_Value_TX) Then
                'If a value is set, and the Member variable is not null, compare and if different, set the MV and mark the bit
                m_Default_Value_TX = Value
                NotifyPropertyChanged("Default_Value_TX")
            End If
        End Set
    End Property
#End Region

#End Region

#Region "  Original Properties  "

#Region "  Original Ref_Setting_CD Property  "
    ''' <summary>
    ''' This is the value as of the last AcceptChanges, not the value held before BeginEdit.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Setting_CD() As String
        Get
            Return m_OrgRef_Setting_CD
        End Get
    End Property
#End Region

#Region "  Original Name_TX Property  "
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
#End Region

#Region "  Original Creat_DT Property  "
    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
#End Region

#Region "  Original Creat_BY Property  "
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
#End Region

#Region "  Original Mod_DT Property  "
    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgMod_DT
        End Get
    End Property
#End Region

#Region "  Original Mod_BY Property  "
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
#End Region

#Region "  Original Activ_YN Property  "
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
#End Region

#Region "  Original Explanation_TX Property  "
    Public ReadOnly Property OriginalExplanation_TX() As String
        Get
            Return m_OrgExplanation_TX
        End Get
    End Property
#End Region

#Region "  Original Acceptable_Values_TX Property  "
    Public ReadOnly Property OriginalAcceptable_Values_TX() As String
        Get
            Return m_OrgAcceptable_Values_TX
        End Get
    End Property
#End Region

#Region "  Original Default_Value_TX Property  "
    Public ReadOnly Property OriginalDefault_Value_TX() As String
        Get
            Return m_OrgDefault_Value_TX
        End Get
    End Property
#End Region

#End Region

#Region "  Public Property Based on unique identifier defined in the Table Class  "
    ''' <summary>
    ''' The key is the current Ref_Setting_CD. It may be Nothing or empty, and it changes whenever
    ''' the code is edited.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Ref_Setting_CD
        End Get
    End Property
#End Region

#Region "  Public Methods  "

#Region "  LoadDataFromDto  "
    ''' <summary>
    ''' Loads the dto and always accepts it as the new original state.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoRefSetting)
        LoadDataFromDto(dto, True)
    End Sub
    Public Sub LoadDataFromDto(ByVal dto As dtoRefSetting, ByVal Accept As Boolean)
        ' The fields are set through the property setters, so the empty-value rule applies. A null
        ' or empty dto field does not replace a field that is already null or empty.
        StartDataLoad()

        ' m_Dto is replaced before dto is read. Passing Nothing throws NullReferenceException at
        ' dto.DtoGUID with m_Dto already set to Nothing.
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        ' IsDeleted is taken straight from the dto, unlike the data fields, which go through the
        ' empty-value rule.
        IsDeleted = dto.IsDeleted
        Ref_Setting_CD = dto.Ref_Setting_CD
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Explanation_TX = dto.Explanation_TX
        Acceptable_Values_TX = dto.Acceptable_Values_TX
        Default_Value_TX = dto.Default_Value_TX

        EndDataLoad()

        ' AcceptChanges runs after EndDataLoad, so the Original* values match the loaded dto. With
        ' Accept False they keep their earlier values.
        If Accept Then
            AcceptChanges()
        End If

        ' Child dtos are loaded last, after any AcceptChanges on this object.
        LoadDataInChildDtos()
    End Sub
#End Region

#Region "  Public Instance of Dto  "
    Public Function GetDto() As dtoRefSetting
        ' Every call builds a new dto and replaces m_Dto. Earlier dtos are not updated.
        m_Dto = New dtoRefSetting()
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence. An inserted object never gets HasChanges set by this
        ' method, and an object with neither flag gets only IsDeleted.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Ref_Setting_CD = Ref_Setting_CD
        m_Dto.Name_TX = Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Explanation_TX = Explanation_TX
        m_Dto.Acceptable_Values_TX = Acceptable_Values_TX
        m_Dto.Default_Value_TX = Default_Value_TX

        GetChildDtos()

        Return m_Dto
    End Function
#End Region

#Region "  Get Clone  "
    ''' <summary>
    ''' The copy gets a new DtoGUID, so it is a separate transfer object. IsDeleted, ParentList and
    ''' edit state are not copied, and AcceptChanges is not called on it.
    ''' </summary>
    Public Function GetClone() As RefSetting
        ' The values go through the copy's setters after LoadNew runs, so the same empty-value
        ' rule applies to them.
        Dim mClone As New RefSetting() With {.DtoGUID = Guid.NewGuid(),
                                       .Ref_Setting_CD = Ref_Setting_CD,
                                       .Name_TX = Name_TX,
                                       .Creat_DT = Creat_DT,
                                       .Creat_BY = Creat_BY,
                                       .Mod_DT = Mod_DT,
                                       .Mod_BY = Mod_BY,
                                       .Activ_YN = Activ_YN,
                                       .Explanation_TX = Explanation_TX,
                                       .Acceptable_Values_TX = Acceptable_Values_TX,
                                       .Default_Value_TX = Default_Value_TX}
        Return mClone
    End Function

#End Region

#End Region

End Class
