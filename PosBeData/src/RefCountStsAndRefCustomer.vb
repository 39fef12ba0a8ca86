' Holds two editable records, RefCountSts and RefCustomer, each with a code, name, creation and
' modification stamps, and an active flag. Both classes work the same way. Each field is kept
' three times: the current value, an edit snapshot taken by BeginEdit and restored by CancelEdit,
' and an original value fixed by AcceptChanges. Data arrives through LoadDataFromDto, which
' assigns through the change-detecting setters and then by default accepts the result. GetDto
' writes the current state back into a fresh DTO. GetClone copies the current values into a new,
' unattached instance.
Imports GalriVik
Imports Emitter

''' <summary>
''' Record keyed by Ref_Count_Sts_CD, which PkId returns. Property setters raise a change
''' notification only when the stored value actually changes between empty and non-empty, or between
''' two different non-empty values.
''' </summary>
Public Class RefCountSts
    Inherits BaseBizDataObject

#Region "Member variables"
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Last DTO seen by this object: the one passed to LoadDataFromDto, or the one most recently
    ''' built by GetDto.
    ''' </summary>
    Private m_Dto As PosCommon.dtoRefCountSts
    Private m_Ref_Count_Sts_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String

    ''' <summary>
    ''' Edit snapshot. BeginEdit fills it and CancelEdit copies it back, so it only has meaning
    ''' while m_Editing is set.
    ''' </summary>
    Private m_OldRef_Count_Sts_CD As String
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String

    ''' <summary>
    ''' Original values, written only by AcceptChanges and exposed read-only through the Original*
    ''' properties. They stay Nothing until the first accept.
    ''' </summary>
    Private m_OrgRef_Count_Sts_CD As String
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String

    ''' <summary>
    ''' Collection this record belongs to. CancelEdit uses it to take a cancelled new record back
    ''' out of the list, and it is left Nothing when the record is not in a list.
    ''' </summary>
    Friend m_ParentList As RefCountStsCollection
#End Region

#Region "Constructors and special methods"
    'Initializes a new instance of the RefCountSts class.
    Public Sub New()
        'Set default values
        Me.LoadNew()
    End Sub

    'Initializes a new instance of the RefCountSts class from supplied parameters.
    Public Sub New(nRef_Count_Sts_CD As String,
                   nName_TX As String,
                   nCreat_DT As Nullable(Of Date),
                   nCreat_BY As String,
                   nMod_DT As Nullable(Of Date),
                   nMod_BY As String,
                   nActiv_YN As String)
        ' Fields are written directly, not through the setters, so no change notification is
        ' raised. This constructor does not call LoadNew, and the original values stay Nothing
        ' until AcceptChanges runs.
        Me.m_Ref_Count_Sts_CD = nRef_Count_Sts_CD
        Me.m_Name_TX = nName_TX
        Me.m_Creat_DT = nCreat_DT
        Me.m_Creat_BY = nCreat_BY
        Me.m_Mod_DT = nMod_DT
        Me.m_Mod_BY = nMod_BY
        Me.m_Activ_YN = nActiv_YN
    End Sub

#End Region


#Region "Properties"
    Public Property ParentList As RefCountStsCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(value As RefCountStsCollection)
            Me.m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the new originals, so that afterwards each Original* property
    ''' equals its current property.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        'Now set all original values the same as the current values
        Me.m_OrgRef_Count_Sts_CD = Me.m_Ref_Count_Sts_CD
        Me.m_OrgName_TX = Me.m_Name_TX
        Me.m_OrgCreat_DT = Me.m_Creat_DT
        Me.m_OrgCreat_BY = Me.m_Creat_BY
        Me.m_OrgMod_DT = Me.m_Mod_DT
        Me.m_OrgMod_BY = Me.m_Mod_BY
        Me.m_OrgActiv_YN = Me.m_Activ_YN

        ' Runs after the local originals are copied, so that whatever the base class does on
        ' accept sees the snapshot already taken.
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Begins an edit that CancelEdit can undo. A repeated call while already editing keeps the
    ''' first snapshot, so cancelling returns to the state from before the first BeginEdit, not the
    ''' latest one.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            Me.m_OldRef_Count_Sts_CD = Me.m_Ref_Count_Sts_CD
            Me.m_OldName_TX = Me.m_Name_TX
            Me.m_OldCreat_DT = Me.m_Creat_DT
            Me.m_OldCreat_BY = Me.m_Creat_BY
            Me.m_OldMod_DT = Me.m_Mod_DT
            Me.m_OldMod_BY = Me.m_Mod_BY
            Me.m_OldActiv_YN = Me.m_Activ_YN
        End If
        m_Editing = True

    End Sub


    ''' <summary>
    ''' Undoes an edit. Values are restored only if an edit is open, but a new object is removed
    ''' from its parent list in either case, and the editing flag is always cleared.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If Me.m_Editing Then
            ' Restored straight into the fields, bypassing the setters, so no change notification
            ' is raised for the reverted values.
            Me.m_Ref_Count_Sts_CD = Me.m_OldRef_Count_Sts_CD
            Me.m_Name_TX = Me.m_OldName_TX
            Me.m_Creat_DT = Me.m_OldCreat_DT
            Me.m_Creat_BY = Me.m_OldCreat_BY
            Me.m_Mod_DT = Me.m_OldMod_DT
            Me.m_Mod_BY = Me.m_OldMod_BY
            Me.m_Activ_YN = Me.m_OldActiv_YN
        End If
        ' The removal depends only on m_NewObject and a non-Nothing parent list, not on m_Editing,
        ' so calling CancelEdit on a new record takes it out of the list even without a prior
        ' BeginEdit.
        If Me.m_NewObject Then
            'New object was cancelled. 
            If Me.m_ParentList IsNot Nothing Then
                Me.m_ParentList.Remove(Me)
            End If
        End If
        m_Editing = False

    End Sub

#Region "DTO"
    ''' <summary>
    ''' Identifier carried to and from the DTO. The setter accepts any value without notification,
    ''' and GetClone does not copy it.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(value As Guid)
            Me.m_DtoGUID = value
        End Set
    End Property

#End Region

    Public Property Ref_Count_Sts_CD As String
        Get
            Return Me.m_Ref_Count_Sts_CD
        End Get
        Set(value As String)
            ' Change detection treats Nothing and "" as the same empty state. Example: current
            ' Nothing and new value "" match no branch, so the field keeps Nothing. Current "A"
            ' and new "" takes the second branch and stores "". Current "A" and new "B" takes the
            ' third branch. Current "A" and new "A" does nothing and raises no notification.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Ref_Count_Sts_CD) Then
                Me.m_Ref_Count_Sts_CD = value
                NotifyPropertyChanged("Ref_Count_Sts_CD")

            ElseIf Not String.IsNullOrEmpty(Me.m_Ref_Count_Sts_CD) And String.IsNullOrEmpty(value) Then
                Me.m_Ref_Count_Sts_CD = value
                NotifyPropertyChanged("Ref_Count_Sts_CD")

            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Ref_Count_Sts_CD) AndAlso
                       Not value.Equals(Me.m_Ref_Count_Sts_CD) Then
                ' String.Equals here is an ordinal, case-sensitive comparison, so changing "a" to
                ' "A" counts as a change and notifies.
                Me.m_Ref_Count_Sts_CD = value
                NotifyPropertyChanged("Ref_Count_Sts_CD")
            End If

        End Set
    End Property

    Public Property Name_TX As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Name_TX) Then
                Me.m_Name_TX = value
                NotifyPropertyChanged("Name_TX")

            ElseIf Not String.IsNullOrEmpty(Me.m_Name_TX) And String.IsNullOrEmpty(value) Then
                Me.m_Name_TX = value
                NotifyPropertyChanged("Name_TX")

            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Name_TX) AndAlso
                       Not value.Equals(Me.m_Name_TX) Then
                Me.m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If

        End Set
    End Property

    ''' <summary>
    ''' The getter's two branches return the same thing as the field itself: an empty Nullable when
    ''' unset, or the wrapped date otherwise.
    ''' </summary>
    Public Property Creat_DT As Nullable(Of Date)
        Get
            If Me.m_Creat_DT.HasValue = False Then
                Return Nothing
            Else
                Return Me.m_Creat_DT.Value
            End If
        End Get
        Set(value As Nullable(Of Date))
            ' Same three-way rule as the string setters, with HasValue standing in for non-empty:
            ' set to clear, clear to set, or one date to a different date.
            If value.HasValue And Not Me.m_Creat_DT.HasValue Then
                Me.m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")

            ElseIf Me.m_Creat_DT.HasValue And Not value.HasValue Then
                Me.m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")

            ElseIf value.HasValue AndAlso Me.m_Creat_DT.HasValue AndAlso
                       Not value.Equals(Me.m_Creat_DT) Then
                ' Nullable Equals compares the wrapped dates, so assigning an identical timestamp
                ' is ignored and raises no notification.
                Me.m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If

        End Set
    End Property

    Public Property Creat_BY As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Creat_BY) Then
                Me.m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")

            ElseIf Not String.IsNullOrEmpty(Me.m_Creat_BY) And String.IsNullOrEmpty(value) Then
                Me.m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")

            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Creat_BY) AndAlso
                       Not value.Equals(Me.m_Creat_BY) Then
                Me.m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If

        End Set
    End Property

    Public Property Mod_DT As Nullable(Of Date)
        Get
            If Me.m_Mod_DT.HasValue = False Then
                Return Nothing
            Else
                Return Me.m_Mod_DT.Value
            End If
        End Get
        Set(value As Nullable(Of Date))
            If value.HasValue And Not Me.m_Mod_DT.HasValue Then
                Me.m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")

            ElseIf Me.m_Mod_DT.HasValue And Not value.HasValue Then
                Me.m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")

            ElseIf value.HasValue AndAlso Me.m_Mod_DT.HasValue AndAlso
                       Not value.Equals(Me.m_Mod_DT) Then
                Me.m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If

        End Set
    End Property

    Public Property Mod_BY As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Mod_BY) Then
                Me.m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")

            ElseIf Not String.IsNullOrEmpty(Me.m_Mod_BY) And String.IsNullOrEmpty(value) Then
                Me.m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")

            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Mod_BY) AndAlso
                       Not value.Equals(Me.m_Mod_BY) Then
                Me.m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If

        End Set
    End Property

    Public Property Activ_YN As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Activ_YN) Then
                Me.m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")

            ElseIf Not String.IsNullOrEmpty(Me.m_Activ_YN) And String.IsNullOrEmpty(value) Then
                Me.m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")

            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Activ_YN) AndAlso
                       Not value.Equals(Me.m_Activ_YN) Then
                Me.m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If

        End Set
    End Property

    ''' <summary>
    ''' The Original* properties report the values as of the last AcceptChanges, which lets a caller
    ''' compare them with the current properties to see which fields were edited.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Count_Sts_CD As String
        Get
            Return Me.m_OrgRef_Count_Sts_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX As String
        Get
            Return Me.m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT As Nullable(Of Date)
        Get
            Return Me.m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return Me.m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT As Nullable(Of Date)
        Get
            Return Me.m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY As String
        Get
            Return Me.m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN As String
        Get
            Return Me.m_OrgActiv_YN
        End Get
    End Property

    ''' <summary>
    ''' The key is the current code read through the property, so editing Ref_Count_Sts_CD changes
    ''' PkId immediately, before any accept.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Me.Ref_Count_Sts_CD
        End Get
    End Property

    ''' <summary>
    ''' The default overload accepts changes after loading, so a freshly loaded record's originals
    ''' match the DTO.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As PosCommon.dtoRefCountSts)
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(dto As PosCommon.dtoRefCountSts, Accept As Boolean)
        ' dto must not be Nothing. If it is, the DtoGUID read below throws after StartDataLoad has
        ' run, and EndDataLoad is never reached.
        Me.StartDataLoad()
        'Load Scalar properties i.e. properties that do not have child collections
        Me.m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        ' Assigned through the setters, so the empty-equivalence rule applies. A DTO value of ""
        ' over a current Nothing leaves Nothing in place.
        Me.Ref_Count_Sts_CD = dto.Ref_Count_Sts_CD
        Me.Name_TX = dto.Name_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.EndDataLoad()
        ' With Accept False the previous originals survive the load, so the Original* properties
        ' still describe the state before the DTO was applied.
        If Accept Then Me.AcceptChanges()
        'Load child dtos
        Me.LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As PosCommon.dtoRefCountSts
        ' Each call builds a new DTO and replaces m_Dto, so earlier returned DTOs are not updated
        ' by later calls.
        Me.m_Dto = New PosCommon.dtoRefCountSts

        'Load scalar values i.e. values that are not child dtos.
        Me.m_Dto.DtoGUID = Me.DtoGUID
        Me.m_Dto.IsDeleted = Me.IsDeleted
        ' At most one status flag is set. An inserted record reports only IsInserted, even when
        ' HasChanges is also true.
        If Me.IsInserted Then
            Me.m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            Me.m_Dto.HasChanges = True
        End If
        Me.m_Dto.Ref_Count_Sts_CD = Me.Ref_Count_Sts_CD
        Me.m_Dto.Name_TX = Me.Name_TX
        Me.m_Dto.Creat_DT = Me.Creat_DT
        Me.m_Dto.Creat_BY = Me.Creat_BY
        Me.m_Dto.Mod_DT = Me.Mod_DT
        Me.m_Dto.Mod_BY = Me.Mod_BY
        Me.m_Dto.Activ_YN = Me.Activ_YN
        'load child dtos 
        Me.GetChildDtos()
        ' The returned object is the field just assigned, after GetChildDtos has run on this
        ' instance.
        Return Me.m_Dto
    End Function


    ''' <summary>
    ''' The copy is built with the parameterless constructor and filled through the setters, so
    ''' notifications fire on the clone. DtoGUID, IsDeleted, the original values and ParentList are
    ''' not copied, and the clone belongs to no list.
    ''' </summary>
    Public Function GetClone() As RefCountSts
        Dim Clone = New RefCountSts

        Clone.Ref_Count_Sts_CD = Me.Ref_Count_Sts_CD
        Clone.Name_TX = Me.Name_TX
        Clone.Creat_DT = Me.Creat_DT
        Clone.Creat_BY = Me.Creat_BY
        Clone.Mod_DT = Me.Mod_DT
        Clone.Mod_BY = Me.Mod_BY
        Clone.Activ_YN = Me.Activ_YN

        Return Clone
    End Function
#End Region
End Class

''' <summary>
''' Same three-layer design as RefCountSts, keyed by Ref_Customer_CD and tied to
''' RefCustomerCollection and dtoRefCustomer.
''' </summary>
Public Class RefCustomer
    Inherits BaseBizDataObject

#Region "Member variables"
    Private m_DtoGUID As System.Guid
    Private m_Dto As PosCommon.dtoRefCustomer
    Private m_Ref_Customer_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String

    Private m_OldRef_Customer_CD As String
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String

    Private m_OrgRef_Customer_CD As String
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String

    ''' <summary>
    ''' Parent collection, consulted by CancelEdit to remove a cancelled new customer. It stays
    ''' Nothing for a clone or a record that is not in a list.
    ''' </summary>
    Friend m_ParentList As RefCustomerCollection
#End Region

#Region "Constructors and special methods"
    'Initializes a new instance of the RefCustomer class.
    Public Sub New()
        'Set default values
        Me.LoadNew()
    End Sub

    'Initializes a new instance of the RefCustomer class from supplied parameters.
    Public Sub New(nRef_Customer_CD As String,
                   nName_TX As String,
                   nCreat_DT As Nullable(Of Date),
                   nCreat_BY As String,
                   nMod_DT As Nullable(Of Date),
                   nMod_BY As String,
                   nActiv_YN As String)
        ' Direct field writes: no notifications, no LoadNew call, and the originals remain Nothing
        ' until AcceptChanges.
        Me.m_Ref_Customer_CD = nRef_Customer_CD
        Me.m_Name_TX = nName_TX
        Me.m_Creat_DT = nCreat_DT
        Me.m_Creat_BY = nCreat_BY
        Me.m_Mod_DT = nMod_DT
        Me.m_Mod_BY = nMod_BY
        Me.m_Activ_YN = nActiv_YN
    End Sub
#End Region

#Region "Properties"
    Public Property ParentList As RefCustomerCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(value As RefCustomerCollection)
            Me.m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies each current value into its original slot, then lets the base class finish the
    ''' accept.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        'Now set all original values the same as the current values
        Me.m_OrgRef_Customer_CD = Me.m_Ref_Customer_CD
        Me.m_OrgName_TX = Me.m_Name_TX
        Me.m_OrgCreat_DT = Me.m_Creat_DT
        Me.m_OrgCreat_BY = Me.m_Creat_BY
        Me.m_OrgMod_DT = Me.m_Mod_DT
        Me.m_OrgMod_BY = Me.m_Mod_BY
        Me.m_OrgActiv_YN = Me.m_Activ_YN

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Only the first call of an open edit takes the snapshot. Later calls just keep m_Editing
    ''' True.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            Me.m_OldRef_Customer_CD = Me.m_Ref_Customer_CD
            Me.m_OldName_TX = Me.m_Name_TX
            Me.m_OldCreat_DT = Me.m_Creat_DT
            Me.m_OldCreat_BY = Me.m_Creat_BY
            Me.m_OldMod_DT = Me.m_Mod_DT
            Me.m_OldMod_BY = Me.m_Mod_BY
            Me.m_OldActiv_YN = Me.m_Activ_YN
        End If
        m_Editing = True

    End Sub


    ''' <summary>
    ''' Restores the snapshot when an edit is open. A new record is then removed from its parent
    ''' list whether or not an edit was open.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If Me.m_Editing Then
            Me.m_Ref_Customer_CD = Me.m_OldRef_Customer_CD
            Me.m_Name_TX = Me.m_OldName_TX
            Me.m_Creat_DT = Me.m_OldCreat_DT
            Me.m_Creat_BY = Me.m_OldCreat_BY
            Me.m_Mod_DT = Me.m_OldMod_DT
            Me.m_Mod_BY = Me.m_OldMod_BY
            Me.m_Activ_YN = Me.m_OldActiv_YN
        End If
        ' Because the removal is not guarded by m_Editing, a new customer is also removed when
        ' CancelEdit is called without a prior BeginEdit.
        If Me.m_NewObject Then
            'New object was cancelled. 
            If Me.m_ParentList IsNot Nothing Then
                Me.m_ParentList.Remove(Me)
            End If
        End If
        m_Editing = False

    End Sub

#Region "DTO"
    Public Property DtoGUID As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(value As Guid)
            Me.m_DtoGUID = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Setter rule, traced: from Nothing, assigning "C1" stores it and notifies. Assigning "C1"
    ''' again is ignored. Assigning Nothing afterwards stores Nothing and notifies. Assigning ""
    ''' then is ignored because both count as empty.
    ''' </summary>
    Public Property Ref_Customer_CD As String
        Get
            Return Me.m_Ref_Customer_CD
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Ref_Customer_CD) Then
                Me.m_Ref_Customer_CD = value
                NotifyPropertyChanged("Ref_Customer_CD")

            ElseIf Not String.IsNullOrEmpty(Me.m_Ref_Customer_CD) And String.IsNullOrEmpty(value) Then
                Me.m_Ref_Customer_CD = value
                NotifyPropertyChanged("Ref_Customer_CD")

            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Ref_Customer_CD) AndAlso
                       Not value.Equals(Me.m_Ref_Customer_CD) Then
                Me.m_Ref_Customer_CD = value
                NotifyPropertyChanged("Ref_Customer_CD")
            End If

        End Set
    End Property

    Public Property Name_TX As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Name_TX) Then
                Me.m_Name_TX = value
                NotifyPropertyChanged("Name_TX")

            ElseIf Not String.IsNullOrEmpty(Me.m_Name_TX) And String.IsNullOrEmpty(value) Then
                Me.m_Name_TX = value
                NotifyPropertyChanged("Name_TX")

            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Name_TX) AndAlso
                       Not value.Equals(Me.m_Name_TX) Then
                Me.m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If

        End Set
    End Property

    ''' <summary>
    ''' Getter returns the field's state unchanged. The setter notifies on unset-to-set,
    ''' set-to-unset, or a different date, and ignores an equal date.
    ''' </summary>
    Public Property Creat_DT As Nullable(Of Date)
        Get
            If Me.m_Creat_DT.HasValue = False Then
                Return Nothing
            Else
                Return Me.m_Creat_DT.Value
            End If
        End Get
        Set(value As Nullable(Of Date))
            If value.HasValue And Not Me.m_Creat_DT.HasValue Then
                Me.m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")

            ElseIf Me.m_Creat_DT.HasValue And Not value.HasValue Then
                Me.m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")

            ElseIf value.HasValue AndAlso Me.m_Creat_DT.HasValue AndAlso
                       Not value.Equals(Me.m_Creat_DT) Then
                Me.m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If

        End Set
    End Property

    Public Property Creat_BY As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Creat_BY) Then
                Me.m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")

            ElseIf Not String.IsNullOrEmpty(Me.m_Creat_BY) And String.IsNullOrEmpty(value) Then
                Me.m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")

            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Creat_BY) AndAlso
                       Not value.Equals(Me.m_Creat_BY) Then
                Me.m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If

        End Set
    End Property

    ''' <summary>
    ''' Modification stamp, following the same three-branch Nullable rule as Creat_DT.
    ''' </summary>
    Public Property Mod_DT As Nullable(Of Date)
        Get
            If Me.m_Mod_DT.HasValue = False Then
                Return Nothing
            Else
                Return Me.m_Mod_DT.Value
            End If
        End Get
        Set(value As Nullable(Of Date))
            If value.HasValue And Not Me.m_Mod_DT.HasValue Then
                Me.m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")

            ElseIf Me.m_Mod_DT.HasValue And Not value.HasValue Then
                Me.m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")

            ElseIf value.HasValue AndAlso Me.m_Mod_DT.HasValue AndAlso
                       Not value.Equals(Me.m_Mod_DT) Then
                Me.m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If

        End Set
    End Property

    Public Property Mod_BY As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Mod_BY) Then
                Me.m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")

            ElseIf Not String.IsNullOrEmpty(Me.m_Mod_BY) And String.IsNullOrEmpty(value) Then
                Me.m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")

            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Mod_BY) AndAlso
                       Not value.Equals(Me.m_Mod_BY) Then
                Me.m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If

        End Set
    End Property

    Public Property Activ_YN As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Activ_YN) Then
                Me.m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")

            ElseIf Not String.IsNullOrEmpty(Me.m_Activ_YN) And String.IsNullOrEmpty(value) Then
                Me.m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")

            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Activ_YN) AndAlso
                       Not value.Equals(Me.m_Activ_YN) Then
                Me.m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If

        End Set
    End Property

    Public ReadOnly Property OriginalRef_Customer_CD As String
        Get
            Return Me.m_OrgRef_Customer_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX As String
        Get
            Return Me.m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT As Nullable(Of Date)
        Get
            Return Me.m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return Me.m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT As Nullable(Of Date)
        Get
            Return Me.m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY As String
        Get
            Return Me.m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN As String
        Get
            Return Me.m_OrgActiv_YN
        End Get
    End Property

    ''' <summary>
    ''' Primary key taken from the current Ref_Customer_CD, not the original, so an uncommitted code
    ''' edit is already visible here.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Me.Ref_Customer_CD
        End Get
    End Property

    Public Sub LoadDataFromDto(dto As PosCommon.dtoRefCustomer)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' A Nothing dto throws on the first member access, after StartDataLoad and before EndDataLoad.
    ''' Values go through the setters, so unchanged ones raise no notification.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As PosCommon.dtoRefCustomer, Accept As Boolean)
        Me.StartDataLoad()
        'Load Scalar properties i.e. properties that do not have child collections
        Me.m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Ref_Customer_CD = dto.Ref_Customer_CD
        Me.Name_TX = dto.Name_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.EndDataLoad()
        ' Accepting before LoadDataInChildDtos means the scalar originals are fixed before any
        ' child data is loaded.
        If Accept Then Me.AcceptChanges()
        'Load child dtos
        Me.LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As PosCommon.dtoRefCustomer
        ' A fresh DTO on every call. A caller holding an earlier DTO does not see later changes.
        Me.m_Dto = New PosCommon.dtoRefCustomer

        'Load scalar values i.e. values that are not child dtos.
        Me.m_Dto.DtoGUID = Me.DtoGUID
        Me.m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted wins over HasChanges, so the DTO never carries both flags from this method.
        If Me.IsInserted Then
            Me.m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            Me.m_Dto.HasChanges = True
        End If
        Me.m_Dto.Ref_Customer_CD = Me.Ref_Customer_CD
        Me.m_Dto.Name_TX = Me.Name_TX
        Me.m_Dto.Creat_DT = Me.Creat_DT
        Me.m_Dto.Creat_BY = Me.Creat_BY
        Me.m_Dto.Mod_DT = Me.Mod_DT
        Me.m_Dto.Mod_BY = Me.Mod_BY
        Me.m_Dto.Activ_YN = Me.Activ_YN
        'load child dtos 
        Me.GetChildDtos()
        Return Me.m_Dto
    End Function

    ''' <summary>
    ''' Copies only the seven data values through the setters. Identity, deletion state, originals
    ''' and list membership stay at what the parameterless constructor gives the new instance.
    ''' </summary>
    Public Function GetClone() As RefCustomer
        Dim clone As New RefCustomer

        clone.Ref_Customer_CD = Me.Ref_Customer_CD
        clone.Name_TX = Me.Name_TX
        clone.Creat_DT = Me.Creat_DT
        clone.Creat_BY = Me.Creat_BY
        clone.Mod_DT = Me.Mod_DT
        clone.Mod_BY = Me.Mod_BY
        clone.Activ_YN = Me.Activ_YN

        Return clone
    End Function

#End Region


End Class
