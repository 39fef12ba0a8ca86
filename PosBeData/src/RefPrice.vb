' Holds one editable record keyed by a code string, with a name, creation and modification stamps
' and an active flag, and converts it to and from a dtoRefPrice transfer object. Live values sit
' beside two copies: an edit snapshot that BeginEdit saves and CancelEdit restores, and an
' accepted baseline that AcceptChanges writes and the Original properties read. LoadDataFromDto
' goes through the setters and by default accepts the result. GetDto assembles a new transfer
' object from the live values and the base class flags. Setters notify only on a real change.
Imports GalriVik
Imports PosCommon

Public Class RefPrice
    Inherits GalriVik.BaseBizDataObject

    ''' <summary>
    ''' Transfer object identity, passed through unchanged from LoadDataFromDto to GetDto.
    ''' </summary>
    Private m_DtoGUID As System.Guid

    ''' <summary>
    ''' Holds the most recent transfer object; each GetDto call replaces it with a newly built one.
    ''' </summary>
    Private m_Dto As dtoRefPrice
    Private m_Ref_Price_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    'Old Values
    Private m_OldRef_Price_CD As String
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    'Original Values
    Private m_OrgRef_Price_CD As String
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String


    ''' <summary>
    ''' Owning collection, or Nothing. It is Friend so same-assembly code can assign it, and
    ''' CancelEdit reads it to take a new record back out.
    ''' </summary>
    Friend m_ParentList As RefPriceCollection

    ''' <summary>
    ''' Runs the base LoadNew setup; GetClone relies on this constructor through its object
    ''' initializer.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields without going through the setters, so there are no notifications and no
    ''' LoadNew call, and the snapshot and baseline stay Nothing.
    ''' </summary>
    Public Sub New( _
        ByVal nRef_Price_CD As String, _
        ByVal nName_TX As String, _
        ByVal nCreat_DT As Nullable(Of Date), _
        ByVal nCreat_BY As String, _
        ByVal nMod_DT As Nullable(Of Date), _
        ByVal nMod_BY As String, _
        ByVal nActiv_YN As String _
        )

        m_Ref_Price_CD = nRef_Price_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN

    End Sub

    Public Property ParentList As RefPriceCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As RefPriceCollection)
            m_ParentList = value
        End Set
    End Property


    ''' <summary>
    ''' Copies each live value into its baseline before the base class runs, so the Original
    ''' properties then match the current state.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Price_CD = m_Ref_Price_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN


        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Saves the snapshot only on the first call of an edit session; a second BeginEdit does not
    ''' overwrite it, so cancelling goes back to the state before editing began.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            'Save the current values in the "old" values in case 
            'a cancel is issued.
            m_OldRef_Price_CD = m_Ref_Price_CD
            m_OldName_TX = m_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN

        End If
        m_Editing = True

    End Sub

    ''' <summary>
    ''' The snapshot is restored only while an edit is open. The removal of a new record from its
    ''' collection is checked separately, so it runs even when no BeginEdit came first.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Ref_Price_CD = m_OldRef_Price_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN

        End If

        If m_NewObject Then
            If m_ParentList IsNot Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If

        m_Editing = False
    End Sub

    Public Property DtoGUID As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property Ref_Price_CD As String
        Get
            Return m_Ref_Price_CD
        End Get

        Set(value As String)
            ' Nothing and "" count as the same empty state. The field is set and notified on empty
            ' to filled, filled to empty, or filled to a different filled value, compared
            ' case-sensitively. Setting Nothing on a field holding "" hits no branch, so ""
            ' remains and no notification is raised.
            If Not String.IsNullOrEmpty(value) And
               String.IsNullOrEmpty(m_Ref_Price_CD) Then
                m_Ref_Price_CD = value
                NotifyPropertyChanged("Ref_Price_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Price_CD) And
               String.IsNullOrEmpty(value) Then
                m_Ref_Price_CD = value
                NotifyPropertyChanged("Ref_Price_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso
               Not String.IsNullOrEmpty(m_Ref_Price_CD) AndAlso
               Not value.Equals(m_Ref_Price_CD) Then
                m_Ref_Price_CD = value
                NotifyPropertyChanged("Ref_Price_CD")
            End If
        End Set
    End Property
    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get

        Set(value As String)
            ' Follows the code setter: "Base" to "base" notifies, while an equal string or a
            ' switch between Nothing and "" does not.
            If Not String.IsNullOrEmpty(value) And
               String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And
               String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso
               Not String.IsNullOrEmpty(m_Name_TX) AndAlso
               Not value.Equals(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    Public Property Creat_DT As Nullable(Of Date)
        Get
            ' Either branch yields the field's own value: Nothing when empty, otherwise the date.
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get

        Set(value As Nullable(Of Date))
            ' A date being added, removed or changed notifies; an unchanged date or Nothing
            ' replaced by Nothing leaves the field as it is.
            If value.HasValue And
               Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And
               Not value.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue AndAlso
               m_Creat_DT.HasValue AndAlso
               Not value.Equals(m_Creat_DT) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get

        Set(value As String)
            ' Uses the shared string rule, so whitespace-only text counts as filled and is stored.
            If Not String.IsNullOrEmpty(value) And
               String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And
               String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso
               Not String.IsNullOrEmpty(m_Creat_BY) AndAlso
               Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    Public Property Mod_DT As Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get

        Set(value As Nullable(Of Date))
            ' Works like the Creat_DT setter: differing dates notify, identical ones do nothing.
            If value.HasValue And
               Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And
               Not value.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso
               m_Mod_DT.HasValue AndAlso
               Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get

        Set(value As String)
            If Not String.IsNullOrEmpty(value) And
               String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And
               String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso
               Not String.IsNullOrEmpty(m_Mod_BY) AndAlso
               Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get

        Set(value As String)
            ' Stores the flag as given, with no check on particular values; only a change under
            ' the empty-versus-filled rule notifies.
            If Not String.IsNullOrEmpty(value) And
               String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And
               String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso
               Not String.IsNullOrEmpty(m_Activ_YN) AndAlso
               Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalRef_Price_CD As String
        Get
            Return m_OrgRef_Price_CD
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT As Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT As Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    ''' <summary>
    ''' Uses the live code as the key, so editing Ref_Price_CD changes PkId at once.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Ref_Price_CD
        End Get
    End Property


    ''' <summary>
    ''' Shortcut that always accepts, making the loaded values the Original values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoRefPrice)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' With Accept False the earlier baseline survives, so the Original properties can be compared
    ''' against the newly loaded data. A Nothing dto fails at its first member access, after
    ''' StartDataLoad has run.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoRefPrice, ByVal Accept As Boolean)


        StartDataLoad()

        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        'Business Object Properties
        Ref_Price_CD = dto.Ref_Price_CD
        ' The setters apply their change rule here, so a dto value counted as equal leaves the
        ' current field unchanged; for instance, "" is kept when the dto holds Nothing.
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN

        EndDataLoad()

        If Accept Then
            AcceptChanges()
        End If

        ' Children are loaded after this record is filled and, when requested, accepted.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Returns a new transfer object each time and also stores it in m_Dto.
    ''' </summary>
    Public Function GetDto() As dtoRefPrice

        m_Dto = New dtoRefPrice
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' Only one flag is set: IsInserted takes priority, so an inserted record that was later
        ' edited does not get HasChanges set.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Ref_Price_CD = Ref_Price_CD
        m_Dto.Name_TX = Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        ' Child transfer objects are collected once the parent fields are filled.
        GetChildDtos()

        Return m_Dto

    End Function
    ''' <summary>
    ''' Builds the copy through the parameterless constructor and the setters, so it raises
    ''' notifications for its non-empty values. The GUID, deleted flag, parent list, snapshot and
    ''' baseline are left out.
    ''' </summary>
    Public Function GetClone() As RefPrice
        Return New RefPrice With {
        .Ref_Price_CD = Ref_Price_CD,
        .Name_TX = Name_TX,
        .Creat_DT = Creat_DT,
        .Creat_BY = Creat_BY,
        .Mod_DT = Mod_DT,
        .Mod_BY = Mod_BY,
        .Activ_YN = Activ_YN
    }
    End Function
End Class
