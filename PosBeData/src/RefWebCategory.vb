' Holds one web category record as an editable business object with three copies of its eight
' values. The first copy is the current state. The second is a snapshot that BeginEdit takes and
' CancelEdit restores. The third is the last accepted state, which the Original properties expose.
' Data comes in through LoadDataFromDto, which runs each value through its property setter and by
' default then calls AcceptChanges, so the loaded values become the originals; GetDto goes the
' other way and builds a fresh transfer object flagged as inserted or changed.
Imports GalriVik
Imports darbts = GalriVik.gdbAuditRuleBiz

Public Class RefWebCategory
    Inherits BaseBizDataObject

#Region " Variables "

    ''' <summary>
    ''' Links this object to a transfer object: LoadDataFromDto copies it in, GetDto copies it out,
    ''' and GetClone gives the copy a fresh value.
    ''' </summary>
    Private m_DtoGUID As System.Guid

    ''' <summary>
    ''' Holds whichever transfer object was handled last: the one passed to LoadDataFromDto, or the
    ''' new one built by GetDto.
    ''' </summary>
    Private m_Dto As PosCommon.dtoRefWebCategory

    ''' <summary>
    ''' Key value; while it has no value, PkId returns Nothing.
    ''' </summary>
    Private m_Ref_Web_Category_ID As Nullable(Of Decimal)

    Private m_Name_TX As String

    Private m_Web_Category_Num_TX As String

    Private m_Creat_DT As Nullable(Of Date)

    Private m_Creat_BY As String

    Private m_Mod_DT As Nullable(Of Date)

    Private m_Mod_BY As String

    Private m_Activ_YN As String


#End Region

#Region " Initialization "

    ''' <summary>
    ''' Assigns through the property rather than the field, so when the flag was empty before, the
    ''' change notification fires.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' LoadNew belongs to the base class; only this constructor calls it.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes straight to the fields, so no change notifications are raised, LoadNew is not called
    ''' and the Activ_YN default from LoadDefaults is not applied. The Original values stay unset
    ''' until AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nRef_Web_Category_ID As Nullable(Of Decimal), ByVal nName_TX As String, ByVal nWeb_Category_Num_TX As String, ByVal nCreat_DT As Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String)
        m_Ref_Web_Category_ID = nRef_Web_Category_ID
        m_Name_TX = nName_TX
        m_Web_Category_Num_TX = nWeb_Category_Num_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' Owning collection, declared Friend so collection code can set it without the property;
    ''' CancelEdit uses it to take a new object back out.
    ''' </summary>
    Friend m_ParentList As RefWebCategoryCollection

    Public Property ParentList() As RefWebCategoryCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As RefWebCategoryCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current value into its Org field before the base class runs, so the Original
    ''' properties report the state as of this call.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Web_Category_ID = m_Ref_Web_Category_ID
        m_OrgName_TX = m_Name_TX
        m_OrgWeb_Category_Num_TX = m_Web_Category_Num_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Snapshot fields: BeginEdit fills them and CancelEdit reads them back.
    ''' </summary>
    Private m_OldRef_Web_Category_ID As Nullable(Of Decimal)

    Private m_OldName_TX As String

    Private m_OldWeb_Category_Num_TX As String

    Private m_OldCreat_DT As Nullable(Of Date)

    Private m_OldCreat_BY As String

    Private m_OldMod_DT As Nullable(Of Date)

    Private m_OldMod_BY As String

    Private m_OldActiv_YN As String


    ''' <summary>
    ''' The snapshot is taken only when no edit is open. A second BeginEdit while m_Editing is True
    ''' keeps the first snapshot, so a cancel returns to the state from before the first call.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not Me.m_Editing Then
            m_OldRef_Web_Category_ID = m_Ref_Web_Category_ID
            m_OldName_TX = m_Name_TX
            m_OldWeb_Category_Num_TX = m_Web_Category_Num_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
        End If
        Me.m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot only while an edit is open, writing the fields directly, so
    ''' rolled-back values raise no change notifications. Afterwards m_Editing is always cleared.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If Me.m_Editing Then
            m_Ref_Web_Category_ID = m_OldRef_Web_Category_ID
            m_Name_TX = m_OldName_TX
            m_Web_Category_Num_TX = m_OldWeb_Category_Num_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If

        ' The removal check runs whether or not an edit was open, so cancelling a new object
        ' always takes it out of its list; with no list set, only the restore happens.
        If Me.m_NewObject Then
            If Not Me.m_ParentList Is Nothing Then
                Me.m_ParentList.Remove(Me)
            End If
        End If
        Me.m_Editing = False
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
    ''' The getter returns the stored value or Nothing, which comes to the same nullable either way.
    ''' </summary>
    Public Property Ref_Web_Category_ID() As Nullable(Of Decimal)
        Get
            If Not m_Ref_Web_Category_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Ref_Web_Category_ID.Value, [Decimal])
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Three cases store and notify: empty to set, set to empty, and set to a different
            ' value. Empty over empty, or the same value again, does nothing. Example: stored 5
            ' and new 7 takes the third branch; stored 5 and new 5 falls through silently.
            If (Value.HasValue And Not m_Ref_Web_Category_ID.HasValue) Then
                m_Ref_Web_Category_ID = Value
                Me.NotifyPropertyChanged("Ref_Web_Category_ID")
            ElseIf (m_Ref_Web_Category_ID.HasValue And Not Value.HasValue) Then
                m_Ref_Web_Category_ID = Value
                Me.NotifyPropertyChanged("Ref_Web_Category_ID")
            ElseIf (Value.HasValue AndAlso _
               m_Ref_Web_Category_ID.HasValue AndAlso _
               Not Value.Equals(m_Ref_Web_Category_ID)) Then
                m_Ref_Web_Category_ID = Value
                Me.NotifyPropertyChanged("Ref_Web_Category_ID")
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and the empty string count as equal here, so a stored Nothing stays Nothing
            ' when "" is assigned, and no notification is raised. Two non-empty strings are
            ' compared ordinally, so a change of letter case alone still counts as a change.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX)) Then
                m_Name_TX = Value
                Me.NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Name_TX = Value
                Me.NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso _
               Not String.IsNullOrEmpty(m_Name_TX) AndAlso _
               Not Value.Equals(m_Name_TX)) Then
                m_Name_TX = Value
                Me.NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Public Property Web_Category_Num_TX() As String
        Get
            Return m_Web_Category_Num_TX
        End Get
        Set(ByVal Value As String)
            ' Follows the same rules as Name_TX: "A1" over "A2" stores and notifies, "" over
            ' Nothing does nothing, and Nothing over "A1" stores Nothing through the second
            ' branch.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Web_Category_Num_TX)) Then
                m_Web_Category_Num_TX = Value
                Me.NotifyPropertyChanged("Web_Category_Num_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Web_Category_Num_TX) And String.IsNullOrEmpty(Value)) Then
                m_Web_Category_Num_TX = Value
                Me.NotifyPropertyChanged("Web_Category_Num_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso _
               Not String.IsNullOrEmpty(m_Web_Category_Num_TX) AndAlso _
               Not Value.Equals(m_Web_Category_Num_TX)) Then
                m_Web_Category_Num_TX = Value
                Me.NotifyPropertyChanged("Web_Category_Num_TX")
            End If
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of Date)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return CType(m_Creat_DT.Value, Date)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))
            ' Nullable dates compare by their full value including the time, so the same day at a
            ' different time still counts as a change and is stored.
            If (Value.HasValue And Not m_Creat_DT.HasValue) Then
                m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf (m_Creat_DT.HasValue And Not Value.HasValue) Then
                m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf (Value.HasValue AndAlso _
               m_Creat_DT.HasValue AndAlso _
               Not Value.Equals(m_Creat_DT)) Then
                m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY)) Then
                m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value)) Then
                m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso _
               Not String.IsNullOrEmpty(m_Creat_BY) AndAlso _
               Not Value.Equals(m_Creat_BY)) Then
                m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return CType(m_Mod_DT.Value, Date)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If (Value.HasValue And Not m_Mod_DT.HasValue) Then
                m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf (m_Mod_DT.HasValue And Not Value.HasValue) Then
                m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf (Value.HasValue AndAlso _
               m_Mod_DT.HasValue AndAlso _
               Not Value.Equals(m_Mod_DT)) Then
                m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY)) Then
                m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value)) Then
                m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso _
               Not String.IsNullOrEmpty(m_Mod_BY) AndAlso _
               Not Value.Equals(m_Mod_BY)) Then
                m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' Any non-empty string is accepted; nothing here limits the value to the "Y" that
            ' LoadDefaults sets.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value)) Then
                m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso _
               Not String.IsNullOrEmpty(m_Activ_YN) AndAlso _
               Not Value.Equals(m_Activ_YN)) Then
                m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property


#End Region

#Region "Original Properties"

    ''' <summary>
    ''' Last accepted values, written only by AcceptChanges and read through the Original
    ''' properties, so callers can compare them with the current values.
    ''' </summary>
    Private m_OrgRef_Web_Category_ID As Nullable(Of Decimal)

    Private m_OrgName_TX As String

    Private m_OrgWeb_Category_Num_TX As String

    Private m_OrgCreat_DT As Nullable(Of Date)

    Private m_OrgCreat_BY As String

    Private m_OrgMod_DT As Nullable(Of Date)

    Private m_OrgMod_BY As String

    Private m_OrgActiv_YN As String


    Public ReadOnly Property OriginalRef_Web_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgRef_Web_Category_ID
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Category_Num_TX() As String
        Get
            Return m_OrgWeb_Category_Num_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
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


#End Region

#Region "PK & FK Properties"

    ''' <summary>
    ''' Boxing an empty nullable yields Nothing, so an object without a key reports Nothing;
    ''' otherwise the result is a boxed Decimal.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return CType(Ref_Web_Category_ID, Object)
        End Get
    End Property


#End Region

#Region " Data Transfer From/ToO "

    ''' <summary>
    ''' Loads and accepts in one step, so the loaded values become the originals.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefWebCategory)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Each value passes through its setter, so only values that differ from the current ones raise
    ''' notifications; StartDataLoad and EndDataLoad from the base class bracket the assignments.
    ''' With Accept False the originals keep their earlier values. Child transfer objects load last,
    ''' after any accept.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefWebCategory, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Ref_Web_Category_ID = dto.Ref_Web_Category_ID
        Name_TX = dto.Name_TX
        Web_Category_Num_TX = dto.Web_Category_Num_TX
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
    ''' Builds a new transfer object on every call and stores it in m_Dto. An inserted object is
    ''' flagged only as inserted, even if it also has changes; otherwise HasChanges is set when the
    ''' base class reports changes. Children are gathered after the fields are copied.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoRefWebCategory
        m_Dto = New PosCommon.dtoRefWebCategory()
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Ref_Web_Category_ID = Ref_Web_Category_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Web_Category_Num_TX = Web_Category_Num_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN

        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' The copy gets a new DtoGUID, so the two objects do not share an identifier. It does not
    ''' carry IsDeleted, the Original values or the parent list. Its values go through the setters
    ''' of an object built by the parameterless constructor.
    ''' </summary>
    Public Function GetClone() As RefWebCategory
        Dim retBiz As RefWebCategory
        retBiz = New RefWebCategory()
        retBiz.DtoGUID = Guid.NewGuid()
        retBiz.Ref_Web_Category_ID = Ref_Web_Category_ID
        retBiz.Name_TX = Name_TX
        retBiz.Web_Category_Num_TX = Web_Category_Num_TX
        retBiz.Creat_DT = Creat_DT
        retBiz.Creat_BY = Creat_BY
        retBiz.Mod_DT = Mod_DT
        retBiz.Mod_BY = Mod_BY
        retBiz.Activ_YN = Activ_YN
        Return retBiz
    End Function


#End Region

#Region " BizNumbers: Relations "


#End Region

End Class
