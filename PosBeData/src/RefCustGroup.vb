' Holds one customer group record as an editable business object that keeps three copies of each
' column: the current values, an edit snapshot taken by BeginEdit and put back by CancelEdit, and
' an accepted baseline written by AcceptChanges and read through the Original properties. Data
' comes in through LoadDataFromDto, which pushes DTO values through the change-notifying setters
' between StartDataLoad and EndDataLoad and can then accept them. Data goes out through GetDto,
' which builds a fresh DTO carrying either the insert flag or the change flag. The setters only
' store a value and notify when it really differs, and they treat Nothing and an empty string as
' the same value. NewPrice stays outside this cycle: no DTO, snapshot, baseline or clone carries
' it.
Imports PosCommon

Public Class RefCustGroup
    Inherits GalriVik.BaseBizDataObject

    Private _NewPrice As String
    ''' <summary>
    ''' Gives a new record the active flag "Y". The value goes through the Activ_YN setter, so it
    ''' raises a change notification like any other edit.
    ''' </summary>
    Public Overrides Sub LoadDefaults()

        Me.Activ_YN = "Y"
    End Sub

    Public Property NewPrice As String
        Get
            Return _NewPrice
        End Get
        Set(value As String)
            _NewPrice = value
        End Set
    End Property

    ''' <summary>
    ''' Leaves setup to the base class LoadNew. GetClone builds its copy through this constructor
    ''' before it overwrites each column.
    ''' </summary>
    Public Sub New()

        Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the backing fields directly, so no change notifications are raised and LoadNew is not
    ''' called. The Original values stay Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nRef_Cust_Group_ID As System.Nullable(Of Decimal), ByVal nName_TX As String, ByVal nCreat_DT As System.Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As System.Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nColor_TX As String, ByVal nFormula_TX As String, ByVal nDefault_WebGroup_YN As String)

        m_Ref_Cust_Group_ID = nRef_Cust_Group_ID
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Color_TX = nColor_TX
        m_Formula_TX = nFormula_TX
        m_Default_WebGroup_YN = nDefault_WebGroup_YN
    End Sub

    ''' <summary>
    ''' The collection that holds this record; CancelEdit uses it to remove a new record. Being
    ''' Friend, it can be set directly by code in the same assembly as well as through ParentList.
    ''' </summary>
    Friend m_ParentList As RefCustGroupCollection

    Public Property ParentList() As RefCustGroupCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As RefCustGroupCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Copies the current values into the baseline that the Original properties read, then calls
    ''' the base class. The edit snapshot fields are left untouched.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgRef_Cust_Group_ID = m_Ref_Cust_Group_ID
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgColor_TX = m_Color_TX
        m_OrgFormula_TX = m_Formula_TX
        m_OrgDefault_WebGroup_YN = m_Default_WebGroup_YN

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Takes the snapshot only when no edit is open. A second BeginEdit before CancelEdit keeps the
    ''' first snapshot, so a cancel goes back to the state before the outermost edit began.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        If Not (m_Editing) Then
            m_OldRef_Cust_Group_ID = m_Ref_Cust_Group_ID
            m_OldName_TX = m_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldColor_TX = m_Color_TX
            m_OldFormula_TX = m_Formula_TX
            m_OldDefault_WebGroup_YN = m_Default_WebGroup_YN
        End If

        m_Editing = True
    End Sub

    ''' <summary>
    ''' Puts the snapshot back by writing the fields directly, so listeners receive no property
    ''' notifications for the rollback.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        If m_Editing Then
            m_Ref_Cust_Group_ID = m_OldRef_Cust_Group_ID
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Color_TX = m_OldColor_TX
            m_Formula_TX = m_OldFormula_TX
            m_Default_WebGroup_YN = m_OldDefault_WebGroup_YN
        End If
        ' This check runs even when no edit was open. Whenever m_NewObject is set and a parent
        ' list is attached, any cancel takes the record out of that list.
        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Closes the edit, so the next BeginEdit takes a new snapshot.
        m_Editing = False
    End Sub

    ''' <summary>
    ''' Correlation key copied to and from the DTO. GetClone gives each copy a new one, so the
    ''' source and the clone carry different keys.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Public Property DtoGUID() As System.Guid
        Get
            DtoGUID = m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the DTO that was last loaded or built; each GetDto call replaces it.
    ''' </summary>
    Private m_Dto As dtoRefCustGroup

    Private m_Ref_Cust_Group_ID As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Color_TX As String
    Private m_Formula_TX As String
    Private m_Default_WebGroup_YN As String

    ''' <summary>
    ''' Edit snapshot, written by BeginEdit and read back only by CancelEdit.
    ''' </summary>
    Private m_OldRef_Cust_Group_ID As System.Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldCreat_DT As System.Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldColor_TX As String
    Private m_OldFormula_TX As String
    Private m_OldDefault_WebGroup_YN As String

    ''' <summary>
    ''' Accepted baseline, written only by AcceptChanges and read by the Original properties. It is
    ''' Nothing until the first accept.
    ''' </summary>
    Private m_OrgRef_Cust_Group_ID As System.Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As System.Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As System.Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgColor_TX As String
    Private m_OrgFormula_TX As String
    Private m_OrgDefault_WebGroup_YN As String

    Public Property Ref_Cust_Group_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns Nothing when the field has no value and the stored decimal otherwise, which
            ' in effect is the field unchanged.
            If Not m_Ref_Cust_Group_ID.HasValue Then
                Ref_Cust_Group_ID = Nothing
            Else
                Ref_Cust_Group_ID = CType(m_Ref_Cust_Group_ID, Decimal)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Three cases store the value and notify: empty to a value, a value to empty, and a
            ' value to a different value. If both are empty, or the values are equal (5 and 5),
            ' the field stays as it is and nothing is raised.
            If Value.HasValue And Not m_Ref_Cust_Group_ID.HasValue Then
                m_Ref_Cust_Group_ID = Value
                NotifyPropertyChanged("Ref_Cust_Group_ID")
            ElseIf m_Ref_Cust_Group_ID.HasValue And Value.HasValue = False Then
                m_Ref_Cust_Group_ID = Value
                NotifyPropertyChanged("Ref_Cust_Group_ID")
            ElseIf Value.HasValue AndAlso m_Ref_Cust_Group_ID.HasValue AndAlso Not Value.Equals(m_Ref_Cust_Group_ID) Then
                m_Ref_Cust_Group_ID = Value
                NotifyPropertyChanged("Ref_Cust_Group_ID")
            End If
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Name_TX = m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and "" count as equal here. If the current value is Nothing and the new
            ' value is "", no branch matches and the field stays Nothing. If the current value is
            ' "A" and the new value is "", the second branch stores "" and notifies.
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
    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_Creat_DT.HasValue Then
                Creat_DT = Nothing
            Else
                Creat_DT = CType(m_Creat_DT, DateTime)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            ' Follows the same three-case rule as Ref_Cust_Group_ID. Setting the same date and
            ' time again raises no notification.
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Value.HasValue = False Then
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
            Creat_BY = m_Creat_BY
        End Get
        Set(ByVal Value As String)
            ' Follows the same empty-equals-Nothing rule as Name_TX, and the comparison is
            ' case-sensitive: "ann" replacing "Ann" counts as a change.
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
    Public Property Mod_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then
                Mod_DT = Nothing
            Else
                Mod_DT = CType(m_Mod_DT, DateTime)
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Value.HasValue = False Then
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
            Mod_BY = m_Mod_BY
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
    Public Property Activ_YN() As String
        Get
            Activ_YN = m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' LoadDefaults writes "Y" through this setter. Setting "Y" again over "Y" raises
            ' nothing.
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
    Public Property Color_TX() As String
        Get
            Color_TX = m_Color_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Color_TX) Then
                m_Color_TX = Value
                NotifyPropertyChanged("Color_TX")
            ElseIf Not String.IsNullOrEmpty(m_Color_TX) And String.IsNullOrEmpty(Value) Then
                m_Color_TX = Value
                NotifyPropertyChanged("Color_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Color_TX) AndAlso Not Value.Equals(m_Color_TX) Then
                m_Color_TX = Value
                NotifyPropertyChanged("Color_TX")
            End If
        End Set
    End Property
    Public Property Formula_TX() As String
        Get
            Formula_TX = m_Formula_TX
        End Get
        Set(ByVal Value As String)
            ' The formula is stored and compared as plain text; nothing in this class evaluates
            ' it.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Formula_TX) Then
                m_Formula_TX = Value
                NotifyPropertyChanged("Formula_TX")
            ElseIf Not String.IsNullOrEmpty(m_Formula_TX) And String.IsNullOrEmpty(Value) Then
                m_Formula_TX = Value
                NotifyPropertyChanged("Formula_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Formula_TX) AndAlso Not Value.Equals(m_Formula_TX) Then
                m_Formula_TX = Value
                NotifyPropertyChanged("Formula_TX")
            End If
        End Set
    End Property
    Public Property Default_WebGroup_YN() As String
        Get
            Default_WebGroup_YN = m_Default_WebGroup_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Default_WebGroup_YN) Then
                m_Default_WebGroup_YN = Value
                NotifyPropertyChanged("Default_WebGroup_YN")
            ElseIf Not String.IsNullOrEmpty(m_Default_WebGroup_YN) And String.IsNullOrEmpty(Value) Then
                m_Default_WebGroup_YN = Value
                NotifyPropertyChanged("Default_WebGroup_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Default_WebGroup_YN) AndAlso Not Value.Equals(m_Default_WebGroup_YN) Then
                m_Default_WebGroup_YN = Value
                NotifyPropertyChanged("Default_WebGroup_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' These return the values captured at the last AcceptChanges, not the edit snapshot. They can
    ''' therefore differ both from the current values and from what CancelEdit would restore.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Cust_Group_ID() As System.Nullable(Of Decimal)
        Get
            OriginalRef_Cust_Group_ID = m_OrgRef_Cust_Group_ID
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            OriginalName_TX = m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of DateTime)
        Get
            OriginalCreat_DT = m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            OriginalCreat_BY = m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of DateTime)
        Get
            OriginalMod_DT = m_OrgMod_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            OriginalMod_BY = m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            OriginalActiv_YN = m_OrgActiv_YN
        End Get
    End Property
    Public ReadOnly Property OriginalColor_TX() As String
        Get
            OriginalColor_TX = m_OrgColor_TX
        End Get
    End Property
    Public ReadOnly Property OriginalFormula_TX() As String
        Get
            OriginalFormula_TX = m_OrgFormula_TX
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_WebGroup_YN() As String
        Get
            OriginalDefault_WebGroup_YN = m_OrgDefault_WebGroup_YN
        End Get
    End Property

    ''' <summary>
    ''' Key that the base class reads. An ID with no value boxes to Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Ref_Cust_Group_ID
        End Get
    End Property


    ''' <summary>
    ''' Loads the DTO and then accepts it, so the loaded values become the Original baseline.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoRefCustGroup)

        Me.LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' When Accept is False, the Original values keep whatever was accepted before this load.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoRefCustGroup, ByVal Accept As Boolean)

        ' The assignments run between StartDataLoad and EndDataLoad. AcceptChanges and the child
        ' load run only after EndDataLoad.
        Me.StartDataLoad()

        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        ' The values go through the setters. A DTO holding "" for a field that is currently
        ' Nothing leaves Nothing in place, and a value equal to the current one raises no
        ' notification.
        Me.Ref_Cust_Group_ID = dto.Ref_Cust_Group_ID
        Me.Name_TX = dto.Name_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Color_TX = dto.Color_TX
        Me.Formula_TX = dto.Formula_TX
        Me.Default_WebGroup_YN = dto.Default_WebGroup_YN

        Me.EndDataLoad()

        If Accept Then
            Me.AcceptChanges()
        End If

        ' Runs after the optional accept on every load, whether or not Accept is set.
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoRefCustGroup

        ' Builds a new DTO on each call and stores it in m_Dto, so it is already in place when
        ' GetChildDtos runs.
        m_Dto = New dtoRefCustGroup

        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted

        ' The insert flag takes precedence over the change flag. An inserted record that was also
        ' edited sends only IsInserted, and HasChanges is not set here.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If

        m_Dto.Ref_Cust_Group_ID = Me.Ref_Cust_Group_ID
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Color_TX = Me.Color_TX
        m_Dto.Formula_TX = Me.Formula_TX
        m_Dto.Default_WebGroup_YN = Me.Default_WebGroup_YN

        GetChildDtos()

        Return m_Dto

    End Function

    ''' <summary>
    ''' Copies the ten columns through the setters onto an object built by New, under a new DtoGUID.
    ''' The ID is copied as it is, so the clone keeps the source key. IsDeleted, ParentList and
    ''' NewPrice are not carried over.
    ''' </summary>
    Public Function GetClone() As RefCustGroup
        Dim _clone As New RefCustGroup
        _clone.DtoGUID = System.Guid.NewGuid()
        _clone.Ref_Cust_Group_ID = Me.Ref_Cust_Group_ID
        _clone.Name_TX = Me.Name_TX
        _clone.Creat_DT = Me.Creat_DT
        _clone.Creat_BY = Me.Creat_BY
        _clone.Mod_DT = Me.Mod_DT
        _clone.Mod_BY = Me.Mod_BY
        _clone.Activ_YN = Me.Activ_YN
        _clone.Color_TX = Me.Color_TX
        _clone.Formula_TX = Me.Formula_TX
        _clone.Default_WebGroup_YN = Me.Default_WebGroup_YN
        Return _clone
    End Function
End Class
