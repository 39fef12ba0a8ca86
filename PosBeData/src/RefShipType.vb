''' <summary>
''' Holds one shipping type reference row, keyed by the string code Ref_Ship_CD, as an editable
''' business object on GalriVik.BaseBizDataObject, with current values, an edit snapshot and an
''' accepted baseline for every field. BeginEdit and CancelEdit snapshot and restore the current
''' fields, AcceptChanges moves them into the baseline shown by the Original properties, and the
''' setters raise NotifyPropertyChanged only on a real change. LoadDataFromDto fills the object from
''' a PosCommon.dtoRefShipType, GetDto builds one back with insert and change flags, and GetClone
''' copies the row under a new DtoGUID. ParentList links the row to its RefShipTypeCollection so
''' that a cancelled new row can remove itself.
''' </summary>
Public Class RefShipType
    Inherits GalriVik.BaseBizDataObject


    'member variables for each database field
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' LoadDataFromDto keeps the caller's dto here, and each GetDto call overwrites it with a new
    ''' instance.
    ''' </summary>
    Private m_Dto As PosCommon.dtoRefShipType
    Private m_Ref_Ship_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As System.Nullable(Of System.DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of System.DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Tracking_Url_TX As String
    Private m_Web_Ship_CD As String
    'member variables for each original database field
    Private m_OldRef_Ship_CD As String
    ''' <summary>
    ''' The Old fields are the snapshot BeginEdit fills and CancelEdit writes back; no other member
    ''' reads them.
    ''' </summary>
    Private m_OldName_TX As String
    Private m_OldCreat_DT As System.Nullable(Of System.DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of System.DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldTracking_Url_TX As String
    Private m_OldWeb_Ship_CD As String

    'member variables for original database field values
    Private m_OrgRef_Ship_CD As String
    ''' <summary>
    ''' The Org fields change only in AcceptChanges and are read only by the Original properties, so
    ''' they hold Nothing before the first accept.
    ''' </summary>
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As System.Nullable(Of System.DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As System.Nullable(Of System.DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgTracking_Url_TX As String
    Private m_OrgWeb_Ship_CD As String

    ''' <summary>
    ''' Collection that owns this row, set through ParentList; CancelEdit removes a new row from it
    ''' when it is not Nothing.
    ''' </summary>
    Friend m_ParentList As RefShipTypeCollection

    Public Overrides Sub LoadDefaults()
        ' Assigned through the setter, so moving from Nothing or any other value to "Y" raises a
        ' notification, while an existing "Y" stays quiet.
        Activ_YN = "Y"

    End Sub



    'constructor for app created objects
    Public Sub New()
        MyBase.New()
        ' LoadNew runs only for app created objects; the field constructor does not call it.
        LoadNew()
        'this is an app created object and not loaded from the database
    End Sub

    'custom constructor for db and dto loaded objects
    Public Sub New(ByVal nRef_Ship_CD As String, ByVal nName_TX As String, ByVal nCreat_DT As System.Nullable(Of System.DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As System.Nullable(Of System.DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nTracking_Url_TX As String, ByVal nWeb_Ship_CD As String)


        ' Direct field writes skip change notifications and the setters' empty string handling,
        ' and they leave the Org baseline at Nothing until AcceptChanges.
        m_Ref_Ship_CD = nRef_Ship_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Tracking_Url_TX = nTracking_Url_TX
        m_Web_Ship_CD = nWeb_Ship_CD

    End Sub

    Public Property ParentList() As RefShipTypeCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As RefShipTypeCollection)
            m_ParentList = Value
        End Set
    End Property

    Public Overrides Sub AcceptChanges()
        ' The baseline is written before the base AcceptChanges runs, so the Original properties
        ' already reflect the current values by then.
        m_OrgRef_Ship_CD = m_Ref_Ship_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgTracking_Url_TX = m_Tracking_Url_TX
        m_OrgWeb_Ship_CD = m_Web_Ship_CD

        MyBase.AcceptChanges()

    End Sub


    ' IEditableObject methods

    Public Overrides Sub BeginEdit()
        ' A second BeginEdit while editing keeps the earlier snapshot: editing Ref_Ship_CD "UPS"
        ' to "FDX", calling BeginEdit again and then CancelEdit brings back "UPS".
        If Not m_Editing Then
            'perform edit initialization tasks
            m_OldRef_Ship_CD = m_Ref_Ship_CD
            m_OldName_TX = m_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldTracking_Url_TX = m_Tracking_Url_TX
            m_OldWeb_Ship_CD = m_Web_Ship_CD
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()

        If m_Editing Then
            'perform cancelation tasks under previous edit context
            m_Ref_Ship_CD = m_OldRef_Ship_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Tracking_Url_TX = m_OldTracking_Url_TX
            m_Web_Ship_CD = m_OldWeb_Ship_CD

        End If
        ' The removal test ignores m_Editing, so CancelEdit on a new row with a parent list takes
        ' it out of the list whether or not an edit was begun.
        If m_NewObject = True And m_ParentList IsNot Nothing Then

            '7/12/12 case 288
            m_ParentList.Remove(Me)

            '7/12/12 case 288
        End If
        ' Resetting the flag lets the next BeginEdit snapshot the values as they are then.
        m_Editing = False
    End Sub


    'Region: Public dto Property
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            ' No comparison and no notification; the GUID only identifies the row across dto round
            ' trips.
            m_DtoGUID = Value
        End Set
    End Property

    'Region: Public database Properties

    Public Property Ref_Ship_CD() As String
        Get
            Return m_Ref_Ship_CD
        End Get
        Set(ByVal Value As String)
            ' The key is a string, so Nothing and "" are one empty state here: "" over Nothing
            ' keeps Nothing and Nothing over "" keeps "", while "UPS" over "" stores "UPS" and
            ' notifies. Non-empty codes compare ordinally, so "ups" replacing "UPS" is a change.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Ship_CD) Then
                m_Ref_Ship_CD = Value
                NotifyPropertyChanged("Ref_Ship_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Ship_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Ship_CD = Value
                NotifyPropertyChanged("Ref_Ship_CD")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Ref_Ship_CD) Then
                If Not Value.Equals(m_Ref_Ship_CD) Then
                    m_Ref_Ship_CD = Value
                    NotifyPropertyChanged("Ref_Ship_CD")
                End If
            End If


        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Same empty state and ordinal comparison as Ref_Ship_CD; only a real difference
            ' stores the value and notifies.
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
            ' Notifies when a date appears, disappears or changes; Nothing over Nothing and an
            ' equal DateTime, with matching ticks and Kind, store nothing.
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
            ' LoadDefaults sets "Y"; because comparison is case sensitive, "y" replacing "Y" is
            ' stored and notifies.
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

    Public Property Tracking_Url_TX() As String
        Get
            Return m_Tracking_Url_TX
        End Get
        Set(ByVal Value As String)
            ' The URL text is stored as given; no format check runs, so any non-empty string is
            ' accepted.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Tracking_Url_TX) Then
                m_Tracking_Url_TX = Value
                NotifyPropertyChanged("Tracking_Url_TX")
            ElseIf Not String.IsNullOrEmpty(m_Tracking_Url_TX) And String.IsNullOrEmpty(Value) Then
                m_Tracking_Url_TX = Value
                NotifyPropertyChanged("Tracking_Url_TX")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Tracking_Url_TX) Then
                If Not Value.Equals(m_Tracking_Url_TX) Then
                    m_Tracking_Url_TX = Value
                    NotifyPropertyChanged("Tracking_Url_TX")
                End If
            End If


        End Set
    End Property

    Public Property Web_Ship_CD() As String
        Get
            Return m_Web_Ship_CD
        End Get
        Set(ByVal Value As String)
            ' Follows the same rules as the other string setters; nothing ties this code's value
            ' to Ref_Ship_CD.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Web_Ship_CD) Then
                m_Web_Ship_CD = Value
                NotifyPropertyChanged("Web_Ship_CD")
            ElseIf Not String.IsNullOrEmpty(m_Web_Ship_CD) And String.IsNullOrEmpty(Value) Then
                m_Web_Ship_CD = Value
                NotifyPropertyChanged("Web_Ship_CD")
            ElseIf Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Web_Ship_CD) Then
                If Not Value.Equals(m_Web_Ship_CD) Then
                    m_Web_Ship_CD = Value
                    NotifyPropertyChanged("Web_Ship_CD")
                End If
            End If


        End Set
    End Property
    'Region: Public original database field value properties

    Public ReadOnly Property OriginalRef_Ship_CD() As String
        Get
            ' Casting to the field's own type is a no-op; this and every other Original property
            ' return Nothing until AcceptChanges runs.
            Return CType(m_OrgRef_Ship_CD, String)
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

    Public ReadOnly Property OriginalTracking_Url_TX() As String
        Get
            Return CType(m_OrgTracking_Url_TX, String)
        End Get
    End Property

    Public ReadOnly Property OriginalWeb_Ship_CD() As String
        Get
            Return CType(m_OrgWeb_Ship_CD, String)
        End Get
    End Property


    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' The string key is returned as is, so an empty code gives Nothing or "", whichever
            ' the field holds.
            Return Ref_Ship_CD
        End Get
    End Property


    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefShipType)

        ' This overload passes Accept as True, so loaded values become the baseline.
        LoadDataFromDto(dto, True)

    End Sub

    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefShipType, ByVal Accept As Boolean)
        ' StartDataLoad and EndDataLoad on the base bracket the assignments; a Nothing dto fails
        ' at the first read, after StartDataLoad has run.
        StartDataLoad()
        m_Dto = dto

        ' The values pass through the setters, so a dto's "" does not overwrite a current Nothing,
        ' and a dto's Nothing does not overwrite a current "".
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Ref_Ship_CD = dto.Ref_Ship_CD
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Tracking_Url_TX = dto.Tracking_Url_TX
        Web_Ship_CD = dto.Web_Ship_CD

        EndDataLoad()
        ' When Accept is False, the Org baseline keeps whatever it held before this load.
        If Accept Then
            AcceptChanges()

        End If

        ' Child dto loading comes last, after the optional accept.
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As PosCommon.dtoRefShipType

        ' Each call builds a separate dto, so one returned earlier does not change when the row
        ' changes later.
        m_Dto = New PosCommon.dtoRefShipType
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' An inserted row reports only IsInserted even if it was also modified; HasChanges is set
        ' only for a row that is not inserted, and a row with neither leaves both flags at the dto
        ' defaults.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If

        m_Dto.Ref_Ship_CD = Ref_Ship_CD
        m_Dto.Name_TX = Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Tracking_Url_TX = Tracking_Url_TX
        m_Dto.Web_Ship_CD = Web_Ship_CD

        ' Called once m_Dto holds the new dto with every field copied.
        GetChildDtos()

        Return m_Dto

    End Function

    Public Function GetClone() As RefShipType
        ' The parameterless constructor runs LoadNew, so the copy starts out as app created.
        Dim myClone As New RefShipType
        ' A new GUID separates the clone's dto identity from the source.
        myClone.DtoGUID = System.Guid.NewGuid
        ' Setter copies fire notifications on the clone; both rows share the same Ref_Ship_CD, and
        ' IsDeleted, ParentList and the Org baseline are left out.
        myClone.Ref_Ship_CD = Ref_Ship_CD
        myClone.Name_TX = Name_TX
        myClone.Creat_DT = Creat_DT
        myClone.Creat_BY = Creat_BY
        myClone.Mod_DT = Mod_DT
        myClone.Mod_BY = Mod_BY
        myClone.Activ_YN = Activ_YN
        myClone.Tracking_Url_TX = Tracking_Url_TX
        myClone.Web_Ship_CD = Web_Ship_CD

        Return myClone

    End Function

End Class
