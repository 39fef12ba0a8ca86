' Holds one editable record keyed by a code string, with a name, creation and modification stamps
' and an active flag, and moves it to and from a dtoRefPOSts transfer object. Each field exists in
' three copies: the live value, a snapshot that BeginEdit takes and CancelEdit restores, and a
' baseline that AcceptChanges sets and the Original properties expose. LoadDataFromDto fills the
' live values through the property setters and by default accepts them as the baseline. GetDto
' builds a fresh transfer object from the live values and the base class change flags. Setters
' call NotifyPropertyChanged only when a value actually changes.
Imports GalriVik
Imports PosCommon

Public Class RefPOSts
    Inherits GalriVik.BaseBizDataObject

    ''' <summary>
    ''' Identity of the transfer object this record belongs to; LoadDataFromDto copies it in and
    ''' GetDto writes it back out.
    ''' </summary>
    Private m_DtoGUID As System.Guid

    ''' <summary>
    ''' Last transfer object loaded or built; GetDto replaces it with a new instance on every call.
    ''' </summary>
    Private m_Dto As dtoRefPOSts
    Private m_Ref_PO_Sts_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    'Old Values
    Private m_OldRef_PO_Sts_CD As String
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    'Original Values
    Private m_OrgRef_PO_Sts_CD As String
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String


    ''' <summary>
    ''' Collection that holds this record, if any. It is Friend so collection code in the same
    ''' assembly can set it directly, and CancelEdit uses it to drop a new record.
    ''' </summary>
    Friend m_ParentList As RefPOStsCollection

    ''' <summary>
    ''' Lets the base class prepare a fresh record through LoadNew; the object initializer in
    ''' GetClone also goes through this constructor.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields directly, bypassing the setters, so no change notifications are raised
    ''' and LoadNew is not called; the old and Original copies stay Nothing until BeginEdit or
    ''' AcceptChanges runs.
    ''' </summary>
    Public Sub New( _
        ByVal nRef_PO_Sts_CD As String, _
        ByVal nName_TX As String, _
        ByVal nCreat_DT As Nullable(Of Date), _
        ByVal nCreat_BY As String, _
        ByVal nMod_DT As Nullable(Of Date), _
        ByVal nMod_BY As String, _
        ByVal nActiv_YN As String _
        )

        m_Ref_PO_Sts_CD = nRef_PO_Sts_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN

    End Sub

    Public Property ParentList As RefPOStsCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As RefPOStsCollection)
            m_ParentList = value
        End Set
    End Property


    ''' <summary>
    ''' Makes the live values the new baseline, for example right after a load, so the Original
    ''' properties report them; the local copies are taken before the base class runs.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_PO_Sts_CD = m_Ref_PO_Sts_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN


        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Takes the snapshot only when no edit is in progress, so nested BeginEdit calls keep the
    ''' values from before the first call, and a later CancelEdit returns to those.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            'Save the current values in the "old" values in case 
            'a cancel is issued.
            m_OldRef_PO_Sts_CD = m_Ref_PO_Sts_CD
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
    ''' Restores the snapshot only while editing. The removal of a new record from its list does not
    ''' depend on m_Editing, so it also happens when CancelEdit is called without a prior BeginEdit.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Ref_PO_Sts_CD = m_OldRef_PO_Sts_CD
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

    Public Property Ref_PO_Sts_CD As String
        Get
            Return m_Ref_PO_Sts_CD
        End Get

        Set(value As String)
            ' Treats Nothing and the empty string alike. The field changes and a notification is
            ' raised on empty to filled, filled to empty, or between two different filled values,
            ' compared with case-sensitive ordinal Equals. For example, a field holding "" and a
            ' value of Nothing match no branch, so the field keeps "" and nothing is raised.
            If Not String.IsNullOrEmpty(value) And
               String.IsNullOrEmpty(m_Ref_PO_Sts_CD) Then
                m_Ref_PO_Sts_CD = value
                NotifyPropertyChanged("Ref_PO_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_PO_Sts_CD) And
               String.IsNullOrEmpty(value) Then
                m_Ref_PO_Sts_CD = value
                NotifyPropertyChanged("Ref_PO_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso
               Not String.IsNullOrEmpty(m_Ref_PO_Sts_CD) AndAlso
               Not value.Equals(m_Ref_PO_Sts_CD) Then
                m_Ref_PO_Sts_CD = value
                NotifyPropertyChanged("Ref_PO_Sts_CD")
            End If
        End Set
    End Property
    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get

        Set(value As String)
            ' Same rule as the code setter: "A" to "a" notifies, "A" to "A" does nothing, and
            ' Nothing to "" does nothing.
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
            ' Returns Nothing when the field has no value and the wrapped date otherwise, which
            ' gives the same result as returning the field itself.
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get

        Set(value As Nullable(Of Date))
            ' Notifies when a date appears, disappears or differs. Two empty values or two equal
            ' dates leave the field untouched and raise nothing.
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
            ' Empty-versus-filled rule as in the other string setters, so a switch between Nothing
            ' and "" is not reported.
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
            ' Same nullable rule as Creat_DT: a change from one date to another, such as a later
            ' time on the same day, notifies, while an identical date does not.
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
            ' The flag is stored as given, without checking for particular values; only a change
            ' under the empty-versus-filled rule notifies.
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

    Public ReadOnly Property OriginalRef_PO_Sts_CD As String
        Get
            Return m_OrgRef_PO_Sts_CD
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
    ''' Identifies the record by its code, read through the property, so it follows the live value
    ''' rather than the baseline.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Ref_PO_Sts_CD
        End Get
    End Property


    ''' <summary>
    ''' Loads and accepts in one step, so the loaded values also become the Original values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoRefPOSts)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Passing False keeps the previous baseline, so the Original properties still show the earlier
    ''' values after the load. A Nothing dto throws on the first member access, after StartDataLoad
    ''' has already run.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoRefPOSts, ByVal Accept As Boolean)


        StartDataLoad()

        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        'Business Object Properties
        Ref_PO_Sts_CD = dto.Ref_PO_Sts_CD
        ' These assignments go through the setters, so a field whose incoming value counts as
        ' unchanged keeps its current value. For example, a field holding "" stays "" when the dto
        ' holds Nothing.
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

        ' Child transfer objects are loaded last, after this record's own values are in place and,
        ' by default, accepted.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Creates a new transfer object on each call and points m_Dto at it, so earlier results are
    ''' not updated later.
    ''' </summary>
    Public Function GetDto() As dtoRefPOSts

        m_Dto = New dtoRefPOSts
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' Inserted takes precedence over changed. A record that was inserted and then edited is
        ' sent with IsInserted True and HasChanges left at the dto's default.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Ref_PO_Sts_CD = Ref_PO_Sts_CD
        m_Dto.Name_TX = Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        ' Child transfer objects are gathered only after the record's own fields are copied.
        GetChildDtos()

        Return m_Dto

    End Function
    ''' <summary>
    ''' The object initializer runs the parameterless constructor and then each setter, so the copy
    ''' raises change notifications for its non-empty values. DtoGUID, IsDeleted, the parent list,
    ''' and the old and Original values are not copied.
    ''' </summary>
    Public Function GetClone() As RefPOSts
        Return New RefPOSts With {
        .Ref_PO_Sts_CD = Ref_PO_Sts_CD,
        .Name_TX = Name_TX,
        .Creat_DT = Creat_DT,
        .Creat_BY = Creat_BY,
        .Mod_DT = Mod_DT,
        .Mod_BY = Mod_BY,
        .Activ_YN = Activ_YN
    }
    End Function
End Class
