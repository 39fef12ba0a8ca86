' Holds one variant-type reference row as an editable object that keeps three copies of every
' field: the current values, a snapshot that BeginEdit takes and CancelEdit puts back, and an
' accepted copy that AcceptChanges writes and the Original properties read. Data comes in through
' LoadDataFromDto, which runs each dto value through the change-detecting setters and then, by
' default, accepts the result. Data goes out through GetDto, which builds a fresh dto flagged as
' inserted or changed. Setters raise NotifyPropertyChanged only when a value actually moves. A new
' object whose edit is cancelled takes itself out of its parent collection.
Imports GalriVik


Public Class RefVariantTypes
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Dto identity passed in and out by LoadDataFromDto and GetDto; GetClone gives its copy a new
    ''' GUID instead of this one.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Holds the dto most recently read by LoadDataFromDto or built by GetDto; each GetDto call
    ''' replaces it.
    ''' </summary>
    Private m_Dto As PosCommon.dtoRefVariantTypes
    ''' <summary>
    ''' Current values behind the public properties; this field is also the key that PkId reports.
    ''' </summary>
    Private m_Ref_Variant_Type_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Option_Order_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Edit snapshot, filled by BeginEdit and copied back by CancelEdit; it holds nothing
    ''' meaningful until BeginEdit has run.
    ''' </summary>
    Private m_OldRef_Variant_Type_CD As String
    Private m_OldName_TX As String
    Private m_OldCreat_DT As System.Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldOption_Order_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Accepted baseline, written only by AcceptChanges and exposed read-only by the Original
    ''' properties so callers can compare it with the current values.
    ''' </summary>
    Private m_OrgRef_Variant_Type_CD As String
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As System.Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As System.Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgOption_Order_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Friend access lets the collection set this directly; CancelEdit uses it to drop a new object
    ''' from its list.
    ''' </summary>
    Friend m_ParentList As RefVariantTypesCollection


    Public Sub New()
        MyBase.New()
        ' Only this parameterless path runs the base LoadNew; the field-by-field constructor below
        ' does not call it.
        LoadNew()
    End Sub

    Public Sub New( _
        ByVal nRef_Variant_Type_CD As String, _
        ByVal nName_TX As String, _
        ByVal nCreat_DT As System.Nullable(Of DateTime), _
        ByVal nCreat_BY As String, _
        ByVal nMod_DT As System.Nullable(Of DateTime), _
        ByVal nMod_BY As String, _
        ByVal nActiv_YN As String, _
        ByVal nOption_Order_NR As System.Nullable(Of Decimal) _
        )
        MyBase.New()
        ' Fields are assigned directly rather than through the properties, so no change
        ' notification is raised, and the Old and Org copies stay unset until BeginEdit or
        ' AcceptChanges runs.
        m_Ref_Variant_Type_CD = nRef_Variant_Type_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Option_Order_NR = nOption_Order_NR
    End Sub


    Public Property ParentList() As RefVariantTypesCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(ByVal Value As RefVariantTypesCollection)
            Me.m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' After this runs, each Original property returns the same value as its current property until
    ''' the next change; the base AcceptChanges is called once every Org field has been copied.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Variant_Type_CD = m_Ref_Variant_Type_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgOption_Order_NR = m_Option_Order_NR

        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only when no edit is open. For example, with Name_TX "A":
        ' BeginEdit, set "B", BeginEdit again, then CancelEdit restores "A", because the second
        ' call does not overwrite the snapshot while m_Editing is True.
        If Not Me.m_Editing Then
            m_OldRef_Variant_Type_CD = m_Ref_Variant_Type_CD
            m_OldName_TX = m_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldOption_Order_NR = m_Option_Order_NR
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()

        ' Values are restored only if an edit is open. The removal below depends on m_NewObject
        ' alone, so a new object leaves ParentList even when CancelEdit is called without
        ' BeginEdit.
        If Me.m_Editing Then
            m_Ref_Variant_Type_CD = m_OldRef_Variant_Type_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Option_Order_NR = m_OldOption_Order_NR
        End If
        If Me.m_NewObject Then
            If Not Me.m_ParentList Is Nothing Then
                Me.m_ParentList.Remove(Me)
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

    Public Property Ref_Variant_Type_CD() As String
        Get
            Return m_Ref_Variant_Type_CD
        End Get
        Set(ByVal Value As String)
            ' Null and "" both count as empty, and three cases store and notify: empty to filled,
            ' filled to empty, and one non-empty string to a different one. So Nothing to "" does
            ' nothing, "X" to "" stores "" and notifies, and "X" to "X" is ignored.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Ref_Variant_Type_CD) Then
                m_Ref_Variant_Type_CD = Value
                NotifyPropertyChanged("Ref_Variant_Type_CD")

            ElseIf Not String.IsNullOrEmpty(Me.m_Ref_Variant_Type_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Variant_Type_CD = Value
                NotifyPropertyChanged("Ref_Variant_Type_CD")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Ref_Variant_Type_CD) AndAlso Not Value.Equals(Me.m_Ref_Variant_Type_CD) Then
                m_Ref_Variant_Type_CD = Value
                NotifyPropertyChanged("Ref_Variant_Type_CD")
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Uses the same three-way test as the key property, so assigning an equal name, or ""
            ' over Nothing, raises no event.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")

            ElseIf Not String.IsNullOrEmpty(Me.m_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Name_TX) AndAlso Not Value.Equals(Me.m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            ' An unset value comes back as Nothing; a set one comes back as a new Nullable that
            ' carries the same DateTime.
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of DateTime)(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            ' This is the Nullable form of the string test. Nothing to a date stores and notifies,
            ' a date to Nothing clears and notifies, and two dates that Equals reports as the same
            ' change nothing.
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

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            ' Same empty-versus-filled test as the other string properties.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")

            ElseIf Not String.IsNullOrEmpty(Me.m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Creat_BY) AndAlso Not Value.Equals(Me.m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of DateTime)(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            ' Mod_DT follows the same three branches as Creat_DT, so re-assigning an identical
            ' timestamp raises no event.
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

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")

            ElseIf Not String.IsNullOrEmpty(Me.m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Mod_BY) AndAlso Not Value.Equals(Me.m_Mod_BY) Then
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
            ' Activ_YN is an ordinary string with the same change test; this setter does not check
            ' which values it holds.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(Me.m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")

            ElseIf Not String.IsNullOrEmpty(Me.m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(Me.m_Activ_YN) AndAlso Not Value.Equals(Me.m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property Option_Order_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Option_Order_NR.HasValue Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Option_Order_NR.Value)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Decimal example: 2 to 2 is ignored, 2 to 3 stores 3 and notifies, and 2 to Nothing
            ' clears the value and notifies.
            If Value.HasValue And Not m_Option_Order_NR.HasValue Then
                m_Option_Order_NR = Value
                NotifyPropertyChanged("Option_Order_NR")

            ElseIf m_Option_Order_NR.HasValue And Not Value.HasValue Then
                m_Option_Order_NR = Value
                NotifyPropertyChanged("Option_Order_NR")

            ElseIf Value.HasValue AndAlso m_Option_Order_NR.HasValue AndAlso Not Value.Equals(m_Option_Order_NR) Then
                m_Option_Order_NR = Value
                NotifyPropertyChanged("Option_Order_NR")
            End If
        End Set
    End Property


    ''' <summary>
    ''' These are only as fresh as the last AcceptChanges; on an object built with the field
    ''' constructor they stay Nothing until then.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Variant_Type_CD() As String
        Get
            Return m_OrgRef_Variant_Type_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of DateTime)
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

    Public ReadOnly Property OriginalOption_Order_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgOption_Order_NR
        End Get
    End Property

    ''' <summary>
    ''' The base class sees the code string as the key, so clearing Ref_Variant_Type_CD also empties
    ''' PkId.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Ref_Variant_Type_CD
        End Get
    End Property
    ''' <summary>
    ''' Load data from an dtoRefVariantTypes business object.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefVariantTypes)
        ' Passes True for Accept, so a plain load becomes the accepted baseline.
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefVariantTypes, ByVal Accept As Boolean)

        Me.StartDataLoad()

        Me.m_Dto = dto

        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted

        ' Values go through the setters, not the fields, so each one runs the change test. A dto
        ' value equal to the current one, or "" where the current value is Nothing, leaves that
        ' field untouched.
        Me.Ref_Variant_Type_CD = dto.Ref_Variant_Type_CD
        Me.Name_TX = dto.Name_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Option_Order_NR = dto.Option_Order_NR

        Me.EndDataLoad()
        ' With Accept False, the Original properties keep whatever they held before the load.
        If Accept Then
            AcceptChanges()
        End If
        ' Runs after any AcceptChanges, whichever way Accept was passed.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Return RefVariantTypes as a typed data object.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoRefVariantTypes

        ' A new dto is built on every call, so dtos returned earlier are not touched by this
        ' method.
        m_Dto = New PosCommon.dtoRefVariantTypes()

        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence: an inserted object never gets HasChanges set on its dto,
        ' and an unchanged existing object gets neither flag here.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        Else
            If Me.HasChanges Then
                m_Dto.HasChanges = True
            End If

        End If

        m_Dto.Ref_Variant_Type_CD = Me.Ref_Variant_Type_CD
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Option_Order_NR = Me.Option_Order_NR

        ' Child dtos are gathered after the scalar fields are filled, just before m_Dto is
        ' returned.
        GetChildDtos()
        Return m_Dto

    End Function

    Public Function GetClone() As RefVariantTypes
        ' The copy is made with the default constructor, so it runs LoadNew, and each value is
        ' then copied through the setters. The Old and Org fields, ParentList, IsDeleted and the
        ' stored dto are not copied.
        Dim clone As New RefVariantTypes()
        ' A new GUID keeps the copy's dto identity separate from this object's.
        clone.DtoGUID = System.Guid.NewGuid
        clone.Ref_Variant_Type_CD = Me.Ref_Variant_Type_CD
        clone.Name_TX = Me.Name_TX
        clone.Creat_DT = Me.Creat_DT
        clone.Creat_BY = Me.Creat_BY
        clone.Mod_DT = Me.Mod_DT
        clone.Mod_BY = Me.Mod_BY
        clone.Activ_YN = Me.Activ_YN
        clone.Option_Order_NR = Me.Option_Order_NR


        Return clone
    End Function

End Class
