' Holds one scale department record as an editable business object that keeps three copies of
' every column. The first copy holds the live values behind the public properties. The second is
' an edit snapshot taken by BeginEdit and restored by CancelEdit. The third is an accepted
' baseline taken by AcceptChanges and exposed through the Original properties. LoadDataFromDto
' routes each DTO column through the property setters between StartDataLoad and EndDataLoad and
' then, by default, accepts the result, while GetDto builds a new DTO from the live values and
' flags it as inserted or changed.
Imports PosCommon

Public Class HQRefScaleDept
    Inherits GalriVik.BaseBizDataObject

    ''' <summary>
    ''' Identifies the DTO this object was loaded from or is sent as; GetDto copies it out unchanged
    ''' and GetClone gives the copy a new one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last DTO passed to LoadDataFromDto or built by GetDto; each GetDto call replaces it with a
    ''' new instance.
    ''' </summary>
    Private m_Dto As dtoHQRefScaleDept

    ''' <summary>
    ''' Live values, read and written through the public properties.
    ''' </summary>
    Private m_Ref_Scale_Dept_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Default_YN As String

    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit session and copied back into the live
    ''' fields by CancelEdit.
    ''' </summary>
    Private m_OldRef_Scale_Dept_ID As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldDefault_YN As String

    ''' <summary>
    ''' Baseline captured by AcceptChanges and exposed read-only through the Original properties;
    ''' these stay Nothing until AcceptChanges first runs.
    ''' </summary>
    Private m_OrgRef_Scale_Dept_ID As Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgDefault_YN As String

    ''' <summary>
    ''' Collection holding this item, if any; CancelEdit removes a new item from it.
    ''' </summary>
    Friend m_ParentList As HQRefScaleDeptCollection

    ''' <summary>
    ''' Parameterless construction goes through LoadNew; GetClone relies on this constructor.
    ''' </summary>
    Public Sub New()
        Me.LoadNew()

    End Sub

    ''' <summary>
    ''' Assigns the fields directly, so no NotifyPropertyChanged is raised, LoadNew is not called,
    ''' and the Original values stay Nothing until AcceptChanges is called.
    ''' </summary>
    Public Sub New(ByVal nRef_Scale_Dept_ID As Nullable(Of Decimal), ByVal nName_TX As String, ByVal nCreat_DT As Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nDefault_YN As String)
        Me.m_Ref_Scale_Dept_ID = nRef_Scale_Dept_ID
        Me.m_Name_TX = nName_TX
        Me.m_Creat_DT = nCreat_DT
        Me.m_Creat_BY = nCreat_BY
        Me.m_Mod_DT = nMod_DT
        Me.m_Mod_BY = nMod_BY
        Me.m_Activ_YN = nActiv_YN
        Me.m_Default_YN = nDefault_YN

    End Sub

    Public Property ParentList() As HQRefScaleDeptCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(ByVal Value As HQRefScaleDeptCollection)
            Me.m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Makes the live values the new baseline, so afterwards each Original property returns the
    ''' same value as its live property; the base class then finishes its own bookkeeping.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        Me.m_OrgRef_Scale_Dept_ID = Me.m_Ref_Scale_Dept_ID
        Me.m_OrgName_TX = Me.m_Name_TX
        Me.m_OrgCreat_DT = Me.m_Creat_DT
        Me.m_OrgCreat_BY = Me.m_Creat_BY
        Me.m_OrgMod_DT = Me.m_Mod_DT
        Me.m_OrgMod_BY = Me.m_Mod_BY
        Me.m_OrgActiv_YN = Me.m_Activ_YN
        Me.m_OrgDefault_YN = Me.m_Default_YN
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Only the first call of a session takes the snapshot. For example, BeginEdit, then Name_TX
    ''' from A to B, then BeginEdit again, then CancelEdit brings back A rather than B.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not Me.m_Editing Then
            Me.m_OldRef_Scale_Dept_ID = Me.m_Ref_Scale_Dept_ID
            Me.m_OldName_TX = Me.m_Name_TX
            Me.m_OldCreat_DT = Me.m_Creat_DT
            Me.m_OldCreat_BY = Me.m_Creat_BY
            Me.m_OldMod_DT = Me.m_Mod_DT
            Me.m_OldMod_BY = Me.m_Mod_BY
            Me.m_OldActiv_YN = Me.m_Activ_YN
            Me.m_OldDefault_YN = Me.m_Default_YN
        End If
        Me.m_Editing = True
    End Sub

    ''' <summary>
    ''' Writes the snapshot straight into the fields, so no property change notifications are raised
    ''' for the rolled-back values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If Me.m_Editing Then
            Me.m_Ref_Scale_Dept_ID = Me.m_OldRef_Scale_Dept_ID
            Me.m_Name_TX = Me.m_OldName_TX
            Me.m_Creat_DT = Me.m_OldCreat_DT
            Me.m_Creat_BY = Me.m_OldCreat_BY
            Me.m_Mod_DT = Me.m_OldMod_DT
            Me.m_Mod_BY = Me.m_OldMod_BY
            Me.m_Activ_YN = Me.m_OldActiv_YN
            Me.m_Default_YN = Me.m_OldDefault_YN
        End If
        ' Runs even when no edit session is open, so cancelling a new item that sits in a
        ' collection always takes it out of that collection.
        If Me.m_NewObject And Not Me.m_ParentList Is Nothing Then
            Me.m_ParentList.Remove(Me)
        End If
        Me.m_Editing = False
    End Sub

    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            Me.m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' Yields Nothing or the stored value, which amounts to returning the field.
    ''' </summary>
    Public Property Ref_Scale_Dept_ID() As Nullable(Of Decimal)
        Get
            If Not Me.m_Ref_Scale_Dept_ID.HasValue Then
                Ref_Scale_Dept_ID = Nothing
            Else
                Ref_Scale_Dept_ID = Me.m_Ref_Scale_Dept_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Only three cases count as a change: empty to value, value to empty, and value to a
            ' different value. Both empty, or equal values, change nothing and raise no
            ' notification. Decimal equality is numeric, so setting 1.00 over a stored 1.0 keeps
            ' 1.0 and stays silent.
            If Value.HasValue And Not Me.m_Ref_Scale_Dept_ID.HasValue Then
                Me.m_Ref_Scale_Dept_ID = Value
                Me.NotifyPropertyChanged("Ref_Scale_Dept_ID")
            ElseIf Me.m_Ref_Scale_Dept_ID.HasValue And Not Value.HasValue Then
                Me.m_Ref_Scale_Dept_ID = Value
                Me.NotifyPropertyChanged("Ref_Scale_Dept_ID")
            ElseIf Value.HasValue AndAlso Me.m_Ref_Scale_Dept_ID.HasValue AndAlso Not Value.Equals(Me.m_Ref_Scale_Dept_ID) Then
                Me.m_Ref_Scale_Dept_ID = Value
                Me.NotifyPropertyChanged("Ref_Scale_Dept_ID")
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and the empty string count as the same empty state, so setting one over the
            ' other leaves the field as it was. Non-empty values compare ordinally and
            ' case-sensitively, so ABC over abc is a change.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Name_TX) Then
                Me.m_Name_TX = Value
                Me.NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Name_TX) And String.IsNullOrEmpty(Value) Then
                Me.m_Name_TX = Value
                Me.NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Name_TX) AndAlso Not Value.Equals(Me.m_Name_TX) Then
                Me.m_Name_TX = Value
                Me.NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If Not Me.m_Creat_DT.HasValue Then
                Creat_DT = Nothing
            Else
                Creat_DT = Me.m_Creat_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            ' DateTime equality compares ticks only, so a value that differs from the stored one
            ' just in Kind is ignored and the stored Kind is kept.
            If Value.HasValue And Not Me.m_Creat_DT.HasValue Then
                Me.m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf Me.m_Creat_DT.HasValue And Not Value.HasValue Then
                Me.m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso Me.m_Creat_DT.HasValue AndAlso Not Value.Equals(Me.m_Creat_DT) Then
                Me.m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Creat_BY) Then
                Me.m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Me.m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                Me.m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Creat_BY) AndAlso Not Value.Equals(Me.m_Creat_BY) Then
                Me.m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If Not Me.m_Mod_DT.HasValue Then
                Mod_DT = Nothing
            Else
                Mod_DT = Me.m_Mod_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue And Not Me.m_Mod_DT.HasValue Then
                Me.m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf Me.m_Mod_DT.HasValue And Not Value.HasValue Then
                Me.m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso Me.m_Mod_DT.HasValue AndAlso Not Value.Equals(Me.m_Mod_DT) Then
                Me.m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Mod_BY) Then
                Me.m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Me.m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                Me.m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Mod_BY) AndAlso Not Value.Equals(Me.m_Mod_BY) Then
                Me.m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Activ_YN) Then
                Me.m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                Me.m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Activ_YN) AndAlso Not Value.Equals(Me.m_Activ_YN) Then
                Me.m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property Default_YN() As String
        Get
            Return Me.m_Default_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Default_YN) Then
                Me.m_Default_YN = Value
                Me.NotifyPropertyChanged("Default_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_Default_YN) And String.IsNullOrEmpty(Value) Then
                Me.m_Default_YN = Value
                Me.NotifyPropertyChanged("Default_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Default_YN) AndAlso Not Value.Equals(Me.m_Default_YN) Then
                Me.m_Default_YN = Value
                Me.NotifyPropertyChanged("Default_YN")
            End If
        End Set
    End Property

#Region " Original values "

    Public ReadOnly Property OriginalRef_Scale_Dept_ID() As Nullable(Of Decimal)
        Get
            Return Me.m_OrgRef_Scale_Dept_ID
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return Me.m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            Return Me.m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return Me.m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return Me.m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return Me.m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return Me.m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalDefault_YN() As String
        Get
            Return Me.m_OrgDefault_YN
        End Get
    End Property

#End Region


    ''' <summary>
    ''' Boxes the nullable key, so a record without an ID yields Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            PkId = Me.Ref_Scale_Dept_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts in one step, so the loaded values become the Original values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoHQRefScaleDept)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Passing False for Accept keeps the previous baseline, so the loaded values show up as
    ''' differences against the Original properties.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoHQRefScaleDept, ByVal Accept As Boolean)
        Me.StartDataLoad()
        Me.m_Dto = dto

        ' Values pass through the property setters, so a DTO value equal to the current one is not
        ' reassigned, and Nothing or empty strings follow the setters' empty rules.
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Ref_Scale_Dept_ID = dto.Ref_Scale_Dept_ID
        Me.Name_TX = dto.Name_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Default_YN = dto.Default_YN


        Me.EndDataLoad()
        ' Accepting happens after EndDataLoad and before the child DTOs are loaded.
        If Accept Then Me.AcceptChanges()
        Me.LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoHQRefScaleDept

        ' Because each call creates a new DTO, DTOs returned earlier are not altered by later
        ' calls.
        Me.m_Dto = New dtoHQRefScaleDept

        Me.m_Dto.DtoGUID = Me.DtoGUID
        Me.m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence: an inserted object that was also edited sends only
        ' IsInserted, leaving the DTO's HasChanges at its default.
        If Me.IsInserted Then
            Me.m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            Me.m_Dto.HasChanges = True
        End If

        Me.m_Dto.Ref_Scale_Dept_ID = Me.Ref_Scale_Dept_ID
        Me.m_Dto.Name_TX = Me.Name_TX
        Me.m_Dto.Creat_DT = Me.Creat_DT
        Me.m_Dto.Creat_BY = Me.Creat_BY
        Me.m_Dto.Mod_DT = Me.Mod_DT
        Me.m_Dto.Mod_BY = Me.Mod_BY
        Me.m_Dto.Activ_YN = Me.Activ_YN
        Me.m_Dto.Default_YN = Me.Default_YN

        ' Runs after m_Dto has been replaced and filled, so it works against the DTO about to be
        ' returned.
        Me.GetChildDtos()

        Return Me.m_Dto
    End Function

    Public Function GetClone() As HQRefScaleDept

        ' Built through the parameterless constructor, so the clone has no ParentList and no
        ' Original values, and neither IsDeleted nor child data is copied.
        Dim lObj As New HQRefScaleDept
        ' A fresh GUID keeps the clone's DTO distinct from the source's.
        lObj.DtoGUID = Guid.NewGuid()

        ' Copied through the setters, so the clone follows the same change rules and notifications
        ' as any other edit.
        lObj.Ref_Scale_Dept_ID = Me.Ref_Scale_Dept_ID
        lObj.Name_TX = Me.Name_TX
        lObj.Creat_DT = Me.Creat_DT
        lObj.Creat_BY = Me.Creat_BY
        lObj.Mod_DT = Me.Mod_DT
        lObj.Mod_BY = Me.Mod_BY
        lObj.Activ_YN = Me.Activ_YN
        lObj.Default_YN = Me.Default_YN

        Return lObj
    End Function

End Class
