''' <summary>
''' Holds one scale department reference row as an editable business object built on
''' GalriVik.BaseBizDataObject, keeping three copies of every field: the current value, an edit
''' snapshot that BeginEdit takes and CancelEdit restores, and an accepted baseline that
''' AcceptChanges writes and the Original properties expose. Values come in through the field
''' constructor, through LoadDataFromDto or through the property setters, and the setters raise
''' NotifyPropertyChanged only on a real change. GetDto turns the current state back into a
''' PosCommon.dtoRefScaleDept with insert and change flags, and GetClone makes a detached copy under
''' a new DtoGUID. A cancelled new row uses ParentList to take itself out of its owning
''' RefScaleDeptCollection.
''' </summary>
Public Class RefScaleDept
    Inherits GalriVik.BaseBizDataObject


    'member variables for each database field
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Last dto seen by this object: LoadDataFromDto stores the caller's dto here, and GetDto
    ''' replaces it with a freshly built one on every call.
    ''' </summary>
    Private m_Dto As PosCommon.dtoRefScaleDept
    Private m_Ref_Scale_Dept_ID As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Creat_DT As System.Nullable(Of System.DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of System.DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Default_YN As String
    'member variables for each original database field
    Private m_OldRef_Scale_Dept_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The Old fields are the edit snapshot; BeginEdit fills them and CancelEdit copies them back,
    ''' and nothing else in this class reads them.
    ''' </summary>
    Private m_OldName_TX As String
    Private m_OldCreat_DT As System.Nullable(Of System.DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of System.DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldDefault_YN As String

    'member variables for original database field values
    Private m_OrgRef_Scale_Dept_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The Org fields are the accepted baseline, written only by AcceptChanges and read only by the
    ''' Original properties, so they stay Nothing until the first AcceptChanges.
    ''' </summary>
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As System.Nullable(Of System.DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As System.Nullable(Of System.DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgDefault_YN As String

    ''' <summary>
    ''' Owning collection, also reachable through ParentList; CancelEdit uses it to remove a new
    ''' row, and it stays Nothing when no collection assigns it.
    ''' </summary>
    Friend m_ParentList As RefScaleDeptCollection

    Public Overrides Sub LoadDefaults()
        ' Goes through the setter, so a change from Nothing to "Y" raises a notification, while a
        ' value that is already "Y" raises none.
        Activ_YN = "Y"

    End Sub



    Public ReadOnly Property ID_Name_TX As String
        Get
            ' Nullable ToString gives an empty string when there is no value, so ID 12 with name
            ' "Produce" gives "12 - Produce", but a row without an ID gives " - Produce".
            Return Ref_Scale_Dept_ID.ToString() + " - " + Me.Name_TX

        End Get
    End Property


    'constructor for app created objects
    Public Sub New()
        MyBase.New()
        ' Only this constructor calls LoadNew on the base; the field constructor below skips it.
        LoadNew()
        'this is an app created object and not loaded from the database
    End Sub

    'custom constructor for db and dto loaded objects
    Public Sub New(ByVal nRef_Scale_Dept_ID As System.Nullable(Of Decimal), ByVal nName_TX As String, ByVal nCreat_DT As System.Nullable(Of System.DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As System.Nullable(Of System.DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nDefault_YN As String)


        ' Writes the backing fields directly, so no NotifyPropertyChanged fires and the setters'
        ' null and empty rules are bypassed; the Org baseline stays Nothing until AcceptChanges
        ' runs.
        m_Ref_Scale_Dept_ID = nRef_Scale_Dept_ID
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Default_YN = nDefault_YN

    End Sub

    Public Property ParentList() As RefScaleDeptCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As RefScaleDeptCollection)
            m_ParentList = Value
        End Set
    End Property

    Public Overrides Sub AcceptChanges()
        ' The baseline is copied before the base AcceptChanges runs, so the Original properties
        ' already match the current values by the time the base logic executes.
        m_OrgRef_Scale_Dept_ID = m_Ref_Scale_Dept_ID
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgDefault_YN = m_Default_YN

        MyBase.AcceptChanges()

    End Sub


    ' IEditableObject methods

    Public Overrides Sub BeginEdit()
        ' The guard keeps the first snapshot across repeated BeginEdit calls: after BeginEdit,
        ' Name_TX "A" to "B", and a second BeginEdit, CancelEdit still restores "A".
        If Not m_Editing Then
            'perform edit initialization tasks
            m_OldRef_Scale_Dept_ID = m_Ref_Scale_Dept_ID
            m_OldName_TX = m_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldDefault_YN = m_Default_YN
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()

        If m_Editing Then
            'perform cancelation tasks under previous edit context
            m_Ref_Scale_Dept_ID = m_OldRef_Scale_Dept_ID
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Default_YN = m_OldDefault_YN

        End If
        ' This check does not depend on m_Editing, so a new object that has a parent list is
        ' removed even when CancelEdit arrives without a BeginEdit.
        If m_NewObject = True And m_ParentList IsNot Nothing Then

            '7/12/12 case 288
            m_ParentList.Remove(Me)

            '7/12/12 case 288
        End If
        ' Clearing the flag makes the next BeginEdit take a fresh snapshot.
        m_Editing = False
    End Sub


    'Region: Public dto Property
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            ' Plain assignment with no change check and no notification, unlike the database field
            ' properties.
            m_DtoGUID = Value
        End Set
    End Property

    'Region: Public database Properties

    Public Property Ref_Scale_Dept_ID() As System.Nullable(Of Decimal)
        Get
            ' Returns Nothing when the field has no value and otherwise the same value, so the
            ' result equals the field itself.
            If m_Ref_Scale_Dept_ID Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Ref_Scale_Dept_ID, System.Nullable(Of Decimal))
            End If

        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' Notifies only on a real transition: no value to value, value to no value, or one
            ' value to a different one. Setting 5 over 5, or Nothing over Nothing, matches no
            ' branch and leaves the field untouched.
            If Not Value Is Nothing And m_Ref_Scale_Dept_ID Is Nothing Then
                m_Ref_Scale_Dept_ID = Value
                NotifyPropertyChanged("Ref_Scale_Dept_ID")
            ElseIf Not m_Ref_Scale_Dept_ID Is Nothing And Value Is Nothing Then
                m_Ref_Scale_Dept_ID = Value
                NotifyPropertyChanged("Ref_Scale_Dept_ID")
            ElseIf Not Value Is Nothing And Not m_Ref_Scale_Dept_ID Is Nothing Then
                If Not Value.Equals(m_Ref_Scale_Dept_ID) Then
                    m_Ref_Scale_Dept_ID = Value
                    NotifyPropertyChanged("Ref_Scale_Dept_ID")
                End If
            End If


        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and the empty string count as the same empty state: Nothing over "" keeps
            ' "", "" over Nothing keeps Nothing, and "A" over "" stores "" and notifies. Non-empty
            ' values are compared with ordinal String.Equals, so "a" replacing "A" counts as a
            ' change.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Name_TX) Then
                If Not Value.Equals(m_Name_TX) Then
                    m_Name_TX = Value
                    NotifyPropertyChanged("Name_TX")
                End If
            End If


        End Set
    End Property

    Public Property Creat_DT() As System.Nullable(Of System.DateTime)
        Get
            If m_Creat_DT Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Creat_DT, System.Nullable(Of System.DateTime))
            End If

        End Get
        Set(ByVal Value As System.Nullable(Of System.DateTime))
            ' Same three-way rule as Ref_Scale_Dept_ID; two DateTime values are equal only when
            ' their ticks and Kind both match.
            If Not Value Is Nothing And m_Creat_DT Is Nothing Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Not m_Creat_DT Is Nothing And Value Is Nothing Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Not Value Is Nothing And Not m_Creat_DT Is Nothing Then
                If Not Value.Equals(m_Creat_DT) Then
                    m_Creat_DT = Value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If


        End Set
    End Property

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
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Creat_BY) Then
                If Not Value.Equals(m_Creat_BY) Then
                    m_Creat_BY = Value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If


        End Set
    End Property

    Public Property Mod_DT() As System.Nullable(Of System.DateTime)
        Get
            If m_Mod_DT Is Nothing Then
                Return Nothing
            Else
                Return CType(m_Mod_DT, System.Nullable(Of System.DateTime))
            End If

        End Get
        Set(ByVal Value As System.Nullable(Of System.DateTime))
            If Not Value Is Nothing And m_Mod_DT Is Nothing Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Not m_Mod_DT Is Nothing And Value Is Nothing Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Not Value Is Nothing And Not m_Mod_DT Is Nothing Then
                If Not Value.Equals(m_Mod_DT) Then
                    m_Mod_DT = Value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If


        End Set
    End Property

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
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Mod_BY) Then
                If Not Value.Equals(m_Mod_BY) Then
                    m_Mod_BY = Value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If


        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' LoadDefaults sets "Y" here, and because comparison is case sensitive, changing "Y"
            ' to "y" raises a notification.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Activ_YN) Then
                If Not Value.Equals(m_Activ_YN) Then
                    m_Activ_YN = Value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If


        End Set
    End Property

    Public Property Default_YN() As String
        Get
            Return m_Default_YN
        End Get
        Set(ByVal Value As String)
            ' Any non-empty string is stored; nothing here limits the value to a particular set.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Default_YN) Then
                m_Default_YN = Value
                NotifyPropertyChanged("Default_YN")
            ElseIf Not String.IsNullOrEmpty(m_Default_YN) And String.IsNullOrEmpty(Value) Then
                m_Default_YN = Value
                NotifyPropertyChanged("Default_YN")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Default_YN) Then
                If Not Value.Equals(m_Default_YN) Then
                    m_Default_YN = Value
                    NotifyPropertyChanged("Default_YN")
                End If
            End If


        End Set
    End Property
    'Region: Public original database field value properties

    Public ReadOnly Property OriginalRef_Scale_Dept_ID() As System.Nullable(Of Decimal)
        Get
            ' The CType to the field's own type changes nothing; like the other Original
            ' properties, this returns Nothing until AcceptChanges has run.
            Return CType(m_OrgRef_Scale_Dept_ID, System.Nullable(Of Decimal))
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return CType(m_OrgName_TX, String)
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of System.DateTime)
        Get
            Return CType(m_OrgCreat_DT, System.Nullable(Of System.DateTime))
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return CType(m_OrgCreat_BY, String)
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of System.DateTime)
        Get
            Return CType(m_OrgMod_DT, System.Nullable(Of System.DateTime))
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return CType(m_OrgMod_BY, String)
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return CType(m_OrgActiv_YN, String)
        End Get
    End Property

    Public ReadOnly Property OriginalDefault_YN() As String
        Get
            Return CType(m_OrgDefault_YN, String)
        End Get
    End Property


    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Boxing a Nullable without a value yields Nothing, so a row without an ID reports a
            ' Nothing key.
            Return Ref_Scale_Dept_ID
        End Get
    End Property


    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefScaleDept)

        ' This overload always accepts the loaded values as the new baseline.
        LoadDataFromDto(dto, True)

    End Sub

    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefScaleDept, ByVal Accept As Boolean)
        ' The field assignments are bracketed by StartDataLoad and EndDataLoad on the base; the
        ' dto must not be Nothing, because the first read of dto happens after StartDataLoad.
        StartDataLoad()
        m_Dto = dto

        ' The fields go through the setters, so their rules apply: a dto value of "" does not
        ' replace a current Nothing, and Nothing does not replace a current "".
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Ref_Scale_Dept_ID = dto.Ref_Scale_Dept_ID
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Default_YN = dto.Default_YN

        EndDataLoad()
        ' With Accept the Org baseline becomes the loaded values; without it the baseline keeps
        ' its earlier values.
        If Accept Then
            AcceptChanges()

        End If

        ' Runs after any AcceptChanges, so child loading sees this row's final values.
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As PosCommon.dtoRefScaleDept

        ' A new dto is built on every call, so earlier returned dtos are not changed by later
        ' calls.
        m_Dto = New PosCommon.dtoRefScaleDept
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence: a row that is both inserted and modified sends only
        ' IsInserted, and a row that is neither leaves both flags at the dto's defaults.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If

        m_Dto.Ref_Scale_Dept_ID = Ref_Scale_Dept_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Default_YN = Default_YN

        ' Runs after m_Dto holds the new dto and all of its fields are set.
        GetChildDtos()

        Return m_Dto

    End Function

    Public Function GetClone() As RefScaleDept
        ' The parameterless constructor runs LoadNew, so the clone starts as an app created
        ' object.
        Dim myClone As New RefScaleDept
        ' A fresh GUID keeps the clone's dto identity apart from the source's.
        myClone.DtoGUID = System.Guid.NewGuid
        ' Copies through the setters, so the clone raises change notifications; IsDeleted,
        ' ParentList and the Org baseline are not copied, and both objects keep the same ID.
        myClone.Ref_Scale_Dept_ID = Ref_Scale_Dept_ID
        myClone.Name_TX = Name_TX
        myClone.Creat_DT = Creat_DT
        myClone.Creat_BY = Creat_BY
        myClone.Mod_DT = Mod_DT
        myClone.Mod_BY = Mod_BY
        myClone.Activ_YN = Activ_YN
        myClone.Default_YN = Default_YN

        Return myClone

    End Function

End Class
