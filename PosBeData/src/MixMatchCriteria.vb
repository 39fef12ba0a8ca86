' Holds one editable mix-match criteria record plus its collection of detail rows, and moves the
' data to and from a dtoMixMatchCriteria. LoadDataFromDto pushes each DTO value through the
' property setters between StartDataLoad and EndDataLoad, can then accept the values as the
' original baseline, and finally merges the DTO's detail rows into the child collection. GetDto
' goes the other way: it builds a fresh DTO, flags it as inserted or changed, and attaches only
' the detail rows that need saving. BeginEdit and CancelEdit snapshot and restore the fields
' through a separate set of Old fields, and AcceptChanges copies them into the Org fields. Each
' setter raises a change notification only when the value really differs.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon
Public Class MixMatchCriteria
    Inherits BaseBizDataObject


#Region " Methods "

    ''' <summary>
    ''' Goes through the property setters rather than the fields, so each default raises a change
    ''' notification only when it differs from the current value.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Ref_Mix_Match_Criteria_CD = "QTY"
        Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' Both constructors call this, so the detail collection is registered in ChildCollections once
    ''' per instance. The instance registered is the one held at that moment. The
    ''' MixMatchCriteriaDtls setter assigns a new collection without touching ChildCollections.
    ''' </summary>
    Public Overrides Sub LoadNew()
        ' The field initializer for m_MixMatchCriteriaDtls runs before any constructor body, so
        ' the collection already exists when it is added here.
        ChildCollections.Add(m_MixMatchCriteriaDtls)
    End Sub

    ''' <summary>
    ''' Sends only detail rows that need saving: changed or inserted live rows first, then removed
    ''' rows from DeletedItems. Unchanged rows are left out. For example, with five rows where one
    ''' is edited and one is new, plus two removed, the array holds four DTOs. With nothing to send
    ''' it is an empty array, not Nothing.
    ''' </summary>
    Public Overrides Sub GetChildDtos()
        Dim l As New List(Of dtoV_MixMatchCriteriaDtl)
        l.AddRange((From d As V_MixMatchCriteriaDtl In MixMatchCriteriaDtls Where d.HasChanges Or d.IsInserted Select d.GetDto))
        l.AddRange((From d As V_MixMatchCriteriaDtl In MixMatchCriteriaDtls.DeletedItems Select d.GetDto))
        ' Writes into the m_Dto that GetDto has just created, so GetDto must assign m_Dto before
        ' calling this.
        m_Dto.MixMatchCriteriaDtls = l.ToArray
    End Sub

    ''' <summary>
    ''' Runs last in LoadDataFromDto, after the parent's own values are set. A DTO without a detail
    ''' array leaves the existing rows as they are rather than clearing them.
    ''' </summary>
    Public Overrides Sub LoadDataInChildDtos()
        If Not m_Dto.MixMatchCriteriaDtls Is Nothing Then
            Me.MixMatchCriteriaDtls.MergeDtos(m_Dto.MixMatchCriteriaDtls)
        End If
    End Sub

#End Region

#Region "Child Lists"
    ''' <summary>
    ''' The collection is built with this object passed in, so every instance starts with its own
    ''' empty detail list.
    ''' </summary>
    Private m_MixMatchCriteriaDtls As New V_MixMatchCriteriaDtlCollection(Me)
    Public Property MixMatchCriteriaDtls() As V_MixMatchCriteriaDtlCollection
        Get
            Return m_MixMatchCriteriaDtls
        End Get
        Set(ByVal Value As V_MixMatchCriteriaDtlCollection)
            m_MixMatchCriteriaDtls = Value
        End Set
    End Property

#End Region

#Region "Constructors"

    ''' <summary>
    ''' GetClone relies on this constructor, so a clone starts with an empty, newly registered
    ''' detail collection.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the backing fields directly, bypassing the setters, so no change notifications fire.
    ''' The Original values stay empty until AcceptChanges runs, and DtoGUID keeps its default.
    ''' </summary>
    Public Sub New(ByVal nMix_Match_Group_ID As System.Nullable(Of Decimal), ByVal nMix_Match_ID As System.Nullable(Of Decimal), ByVal nQty As System.Nullable(Of Decimal), ByVal nName_TX As String, ByVal nCreat_DT As System.Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As System.Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nRef_Mix_Match_Criteria_CD As String)
        LoadNew()
        m_Mix_Match_Group_ID = nMix_Match_Group_ID
        m_Mix_Match_ID = nMix_Match_ID
        m_Qty = nQty
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Ref_Mix_Match_Criteria_CD = nRef_Mix_Match_Criteria_CD
    End Sub

#End Region


#Region " ParentList "
    ''' <summary>
    ''' Friend, so code in the same assembly can set it without the property. CancelEdit uses it to
    ''' remove a new item from its list.
    ''' </summary>
    Friend m_ParentList As MixMatchCriteriaCollection

    Public Property ParentList() As MixMatchCriteriaCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As MixMatchCriteriaCollection)
            m_ParentList = Value
        End Set
    End Property
#End Region


#Region " IEditableObject "

    ''' <summary>
    ''' Makes the current values the baseline that the Original properties return, then lets the
    ''' base class finish accepting. The copy happens first, so the baseline is in place before the
    ''' base call runs.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgMix_Match_Group_ID = m_Mix_Match_Group_ID
        m_OrgMix_Match_ID = m_Mix_Match_ID
        m_OrgQty = m_Qty
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgRef_Mix_Match_Criteria_CD = m_Ref_Mix_Match_Criteria_CD


        MyBase.AcceptChanges()
    End Sub


    ''' <summary>
    ''' The snapshot taken by BeginEdit for CancelEdit. It is kept apart from the Org fields, so
    ''' cancelling an edit never moves the accepted baseline.
    ''' </summary>
    Dim m_OldMix_Match_Group_ID As System.Nullable(Of Decimal)
    Dim m_OldMix_Match_ID As System.Nullable(Of Decimal)
    Dim m_OldQty As System.Nullable(Of Decimal)
    Dim m_OldName_TX As String
    Dim m_OldCreat_DT As System.Nullable(Of DateTime)
    Dim m_OldCreat_BY As String
    Dim m_OldMod_DT As System.Nullable(Of DateTime)
    Dim m_OldMod_BY As String
    Dim m_OldActiv_YN As String
    Dim m_OldRef_Mix_Match_Criteria_CD As String

    ''' <summary>
    ''' Only the first call of an edit session takes a snapshot. A second BeginEdit while m_Editing
    ''' is still True keeps the earlier snapshot, so a later cancel returns to the state before the
    ''' first call.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        If Not m_Editing Then
            m_OldMix_Match_Group_ID = m_Mix_Match_Group_ID
            m_OldMix_Match_ID = m_Mix_Match_ID
            m_OldQty = m_Qty
            m_OldName_TX = m_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldRef_Mix_Match_Criteria_CD = m_Ref_Mix_Match_Criteria_CD
        End If

        m_Editing = True

    End Sub

    ''' <summary>
    ''' Restores the snapshot straight into the backing fields, so no change notifications fire for
    ''' the restored values.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        If m_Editing Then
            m_Mix_Match_Group_ID = m_OldMix_Match_Group_ID
            m_Mix_Match_ID = m_OldMix_Match_ID
            m_Qty = m_OldQty
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Ref_Mix_Match_Criteria_CD = m_OldRef_Mix_Match_Criteria_CD
        End If

        ' This check is outside the m_Editing test, so a new object that has a parent list is
        ' removed from it even when no edit was in progress.
        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If


        m_Editing = False

    End Sub

#End Region

#Region " Public Properies "


    ''' <summary>
    ''' Copied to and from the DTO unchanged. It identifies the DTO that this object was loaded from
    ''' or produced.
    ''' </summary>
    Dim m_DtoGUID As System.Guid
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' The last DTO loaded or built. GetDto replaces it, GetChildDtos fills its detail array, and
    ''' LoadDataInChildDtos reads from it.
    ''' </summary>
    Dim m_Dto As dtoMixMatchCriteria

    Dim m_Mix_Match_Group_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The getter returns Nothing for an empty field and the stored value otherwise. Callers always
    ''' see Nothing or a value, never a stale one.
    ''' </summary>
    Public Property Mix_Match_Group_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Mix_Match_Group_ID.HasValue Then Return Nothing
            Return m_Mix_Match_Group_ID.Value
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))

            ' Three cases raise a notification: empty to a value, a value to empty, or one value
            ' to a different value. Setting Nothing on an empty field, or the same value again,
            ' does nothing.
            If Value.HasValue And Not m_Mix_Match_Group_ID.HasValue Then
                m_Mix_Match_Group_ID = Value
                NotifyPropertyChanged("Mix_Match_Group_ID")
            ElseIf m_Mix_Match_Group_ID.HasValue And Not Value.HasValue Then
                m_Mix_Match_Group_ID = Value
                NotifyPropertyChanged("Mix_Match_Group_ID")
            ElseIf Value.HasValue AndAlso m_Mix_Match_Group_ID.HasValue AndAlso Not Value.Equals(m_Mix_Match_Group_ID) Then
                m_Mix_Match_Group_ID = Value
                NotifyPropertyChanged("Mix_Match_Group_ID")
            End If

        End Set
    End Property


    Dim m_Mix_Match_ID As System.Nullable(Of Decimal)
    Public Property Mix_Match_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Mix_Match_ID.HasValue Then Return Nothing
            Return m_Mix_Match_ID.Value
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))

            ' Uses the same three-case rule as Mix_Match_Group_ID, and the same decimal value
            ' equality.
            If Value.HasValue And Not m_Mix_Match_ID.HasValue Then
                m_Mix_Match_ID = Value
                NotifyPropertyChanged("Mix_Match_ID")
            ElseIf m_Mix_Match_ID.HasValue And Not Value.HasValue Then
                m_Mix_Match_ID = Value
                NotifyPropertyChanged("Mix_Match_ID")
            ElseIf Value.HasValue AndAlso m_Mix_Match_ID.HasValue AndAlso Not Value.Equals(m_Mix_Match_ID) Then
                m_Mix_Match_ID = Value
                NotifyPropertyChanged("Mix_Match_ID")
            End If

        End Set
    End Property


    Dim m_Qty As System.Nullable(Of Decimal)
    Public Property Qty() As System.Nullable(Of Decimal)
        Get
            If Not m_Qty.HasValue Then Return Nothing
            Return m_Qty.Value
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))

            ' Uses the same rule. Going from Nothing to 0 is a change and raises a notification,
            ' because only HasValue is tested, not the amount.
            If Value.HasValue And Not m_Qty.HasValue Then
                m_Qty = Value
                NotifyPropertyChanged("Qty")
            ElseIf m_Qty.HasValue And Not Value.HasValue Then
                m_Qty = Value
                NotifyPropertyChanged("Qty")
            ElseIf Value.HasValue AndAlso m_Qty.HasValue AndAlso Not Value.Equals(m_Qty) Then
                m_Qty = Value
                NotifyPropertyChanged("Qty")
            End If

        End Set
    End Property

    Dim m_Name_TX As String
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)

            ' For strings, Nothing and "" both count as no value. Going from Nothing to "" does
            ' nothing and leaves the field Nothing. Going from "A" to "" stores "" and notifies.
            ' Equals is case-sensitive, so "a" to "A" is a change.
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

    Dim m_Creat_DT As System.Nullable(Of DateTime)
    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_Creat_DT.HasValue Then Return Nothing
            Return m_Creat_DT.Value
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))

            ' Uses the same nullable rule. DateTime equality compares ticks, so any difference in
            ' time of day counts as a change.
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

    Dim m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)

            ' Uses the same string rule as Name_TX: an empty input only clears a field that has
            ' text.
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

    Dim m_Mod_DT As System.Nullable(Of DateTime)
    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then Return Nothing
            Return m_Mod_DT.Value
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))

            ' Uses the same nullable DateTime rule as Creat_DT.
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

    Dim m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)

            ' Uses the same string rule as Name_TX.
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

    Dim m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)

            ' Uses the same string rule. LoadDefaults sets "Y" through here, and any non-empty
            ' text is accepted.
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

    Dim m_Ref_Mix_Match_Criteria_CD As String
    Public Property Ref_Mix_Match_Criteria_CD() As String
        Get
            Return m_Ref_Mix_Match_Criteria_CD
        End Get
        Set(ByVal Value As String)

            ' Uses the same string rule. LoadDefaults sets "QTY" through here, and no other code
            ' is checked.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Mix_Match_Criteria_CD) Then
                m_Ref_Mix_Match_Criteria_CD = Value
                NotifyPropertyChanged("Ref_Mix_Match_Criteria_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Mix_Match_Criteria_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Mix_Match_Criteria_CD = Value
                NotifyPropertyChanged("Ref_Mix_Match_Criteria_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Mix_Match_Criteria_CD) AndAlso Not Value.Equals(m_Ref_Mix_Match_Criteria_CD) Then
                m_Ref_Mix_Match_Criteria_CD = Value
                NotifyPropertyChanged("Ref_Mix_Match_Criteria_CD")
            End If

        End Set
    End Property

#End Region

#Region " Original Property Values "


    ''' <summary>
    ''' The Org fields are written only by AcceptChanges. Until it runs, every Original property
    ''' returns Nothing.
    ''' </summary>
    Dim m_OrgMix_Match_Group_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalMix_Match_Group_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMix_Match_Group_ID
        End Get
    End Property

    Dim m_OrgMix_Match_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalMix_Match_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMix_Match_ID
        End Get
    End Property

    Dim m_OrgQty As System.Nullable(Of Decimal)
    Public ReadOnly Property OriginalQty() As System.Nullable(Of Decimal)
        Get
            Return m_OrgQty
        End Get
    End Property

    Dim m_OrgName_TX As String
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Dim m_OrgCreat_DT As System.Nullable(Of DateTime)
    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Dim m_OrgCreat_BY As String
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Dim m_OrgMod_DT As System.Nullable(Of DateTime)
    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Dim m_OrgMod_BY As String
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Dim m_OrgActiv_YN As String
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Dim m_OrgRef_Mix_Match_Criteria_CD As String
    Public ReadOnly Property OriginalRef_Mix_Match_Criteria_CD() As String
        Get
            Return m_OrgRef_Mix_Match_Criteria_CD
        End Get
    End Property

#End Region

#Region " Public Read-Only Properties "

    ''' <summary>
    ''' The key is Mix_Match_Group_ID, so PkId is Nothing until that value is assigned or loaded.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As System.Object
        Get
            Return Mix_Match_Group_ID
        End Get
    End Property


#End Region

#Region " LoadDataFromDto "

    ''' <summary>
    ''' Loads the DTO and accepts it as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoMixMatchCriteria)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Values go through the setters, so only fields that differ from the current ones change and
    ''' notify. A Nothing in the DTO clears a field that has a value. Passing False skips
    ''' AcceptChanges, so the loaded values stay pending against the previous baseline. Details are
    ''' merged after accepting, so the parent's accept step does not include them.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoMixMatchCriteria, ByVal Accept As Boolean)
        StartDataLoad()

        m_Dto = dto
        ' dto must not be Nothing. Its members are read from this point on.
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Mix_Match_Group_ID = dto.Mix_Match_Group_ID
        Me.Mix_Match_ID = dto.Mix_Match_ID
        Me.Qty = dto.Qty
        Me.Name_TX = dto.Name_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Ref_Mix_Match_Criteria_CD = dto.Ref_Mix_Match_Criteria_CD


        EndDataLoad()

        ' Runs after EndDataLoad, so the Org fields capture the fully loaded values.
        If Accept Then AcceptChanges()

        LoadDataInChildDtos()
    End Sub

#End Region

#Region " GetDto "

    ''' <summary>
    ''' Builds a new DTO on each call, replacing m_Dto, so earlier DTOs are not changed afterward.
    ''' </summary>
    Public Function GetDto() As dtoMixMatchCriteria
        m_Dto = New dtoMixMatchCriteria

        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' The inserted flag takes precedence: a new row that was also edited is flagged only as
        ' inserted. An unchanged existing row gets neither flag.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Mix_Match_Group_ID = Me.Mix_Match_Group_ID
        m_Dto.Mix_Match_ID = Me.Mix_Match_ID
        m_Dto.Qty = Me.Qty
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Ref_Mix_Match_Criteria_CD = Me.Ref_Mix_Match_Criteria_CD

        ' Runs after m_Dto is assigned, because GetChildDtos writes the detail array into it.
        GetChildDtos()

        Return m_Dto
    End Function

#End Region

#Region " GetClone "

    Public Function GetClone() As MixMatchCriteria
        ' Copies only the ten scalar values, through the setters of a fresh instance. Detail rows,
        ' DtoGUID, IsDeleted and the Original values are not carried over. Empty strings are not
        ' copied, because the setters ignore them on an empty field.
        Return New MixMatchCriteria() With {.Mix_Match_Group_ID = Me.Mix_Match_Group_ID, .Mix_Match_ID = Me.Mix_Match_ID, .Qty = Me.Qty, .Name_TX = Me.Name_TX, .Creat_DT = Me.Creat_DT, .Creat_BY = Me.Creat_BY, .Mod_DT = Me.Mod_DT, .Mod_BY = Me.Mod_BY, .Activ_YN = Me.Activ_YN, .Ref_Mix_Match_Criteria_CD = Me.Ref_Mix_Match_Criteria_CD}
    End Function

#End Region

End Class
