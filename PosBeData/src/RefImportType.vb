' Keeps one record (a code, a name, two date-and-user pairs and an active flag) as an editable
' object on BaseBizDataObject, and converts it to and from PosCommon.dtoRefImportType.
' LoadDataFromDto pushes dto values through the property setters between StartDataLoad and
' EndDataLoad. By default it then calls AcceptChanges, so the Original properties hold the loaded
' values. BeginEdit and CancelEdit keep a separate Old snapshot for rolling back an edit, and
' cancelling on a new object also takes it out of its ParentList. GetDto builds a fresh dto for
' saving, and GetClone copies the field values into a new object.
Imports GalriVik

Public Class RefImportType
    Inherits BaseBizDataObject
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Set by LoadDataFromDto to the incoming dto and replaced by a new instance on every GetDto
    ''' call.
    ''' </summary>
    Private m_Dto As PosCommon.dtoRefImportType
    Private m_Ref_Import_Type_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As Date?
    Private m_Creat_BY As String
    Private m_Mod_DT As Date?
    Private m_Mod_BY As String
    Private m_Activ_YN As String

#Region " Constructors "

    ''' <summary>
    ''' Runs LoadNew after the base constructor; GetClone builds its copy through this constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.LoadNew()
    End Sub
    ''' <summary>
    ''' Writes the fields directly, so no change notification is raised and LoadNew is not called.
    ''' The Original properties stay Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(
        ByVal nRef_Import_Type_CD As [String], _
        ByVal nName_TX As [String], _
        ByVal nCreat_DT As Date?, _
        ByVal nCreat_BY As [String], _
        ByVal nMod_DT As Date?, _
        ByVal nMod_BY As [String], _
        ByVal nActiv_YN As [String])
        m_Ref_Import_Type_CD = nRef_Import_Type_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
    End Sub
#End Region 'Constructors

#Region " Object Interaction "

    ''' <summary>
    ''' Friend, so code in this assembly can set it directly as well as through ParentList;
    ''' CancelEdit reads it to take a new object out of its list.
    ''' </summary>
    Friend m_ParentList As RefImportTypeCollection
    Public Property ParentList() As RefImportTypeCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As RefImportTypeCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current value into the Org fields behind the Original properties before the
    ''' base class runs its own accept step. After a load with Accept True, OriginalName_TX
    ''' therefore equals Name_TX.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Import_Type_CD = m_Ref_Import_Type_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Takes the Old snapshot only on the first call, and a second BeginEdit while editing keeps
    ''' that first snapshot. So with Name_TX "A", BeginEdit, set "B", BeginEdit, CancelEdit, the
    ''' name goes back to "A", not "B".
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldRef_Import_Type_CD = m_Ref_Import_Type_CD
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
    ''' Restores the Old snapshot straight into the fields, bypassing the setters, so no change
    ''' notification is raised for the rolled-back values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Ref_Import_Type_CD = m_OldRef_Import_Type_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If
        ' Checked whether or not an edit was open, so cancelling a new object that belongs to a
        ' list removes it from that list.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Null and empty count as the same nothing. Setting "" when the field is Nothing matches no
    ''' branch, so the field stays Nothing and nothing is notified. Otherwise the value is stored
    ''' and notified only when it differs by ordinal, case-sensitive String.Equals, so "ab" to "AB"
    ''' notifies while "ab" to "ab" does not.
    ''' </summary>
    Public Property Ref_Import_Type_CD() As [String]
        Get
            Return m_Ref_Import_Type_CD
        End Get
        Set(value As [String])
            If Not [String].IsNullOrEmpty(value) And _
               [String].IsNullOrEmpty(m_Ref_Import_Type_CD) Then
                ' value has changed to something from nothing
                m_Ref_Import_Type_CD = value
                NotifyPropertyChanged("Ref_Import_Type_CD")
            ElseIf Not [String].IsNullOrEmpty(m_Ref_Import_Type_CD) And _
               [String].IsNullOrEmpty(value) Then
                ' value has changed to nothing from something
                m_Ref_Import_Type_CD = value
                NotifyPropertyChanged("Ref_Import_Type_CD")
            ElseIf Not [String].IsNullOrEmpty(value) AndAlso _
               Not [String].IsNullOrEmpty(m_Ref_Import_Type_CD) AndAlso _
               Not value.Equals(m_Ref_Import_Type_CD) Then
                ' neither is nothing, but value has changed
                m_Ref_Import_Type_CD = value
                NotifyPropertyChanged("Ref_Import_Type_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same three-branch rule as Ref_Import_Type_CD: a move between Nothing and empty
    ''' is ignored, and any other real change is stored and notified.
    ''' </summary>
    Public Property Name_TX() As [String]
        Get
            Return m_Name_TX
        End Get
        Set(value As [String])
            If Not [String].IsNullOrEmpty(value) And _
               [String].IsNullOrEmpty(m_Name_TX) Then
                ' value has changed to something from nothing
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not [String].IsNullOrEmpty(m_Name_TX) And _
               [String].IsNullOrEmpty(value) Then
                ' value has changed to nothing from something
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not [String].IsNullOrEmpty(value) AndAlso _
               Not [String].IsNullOrEmpty(m_Name_TX) AndAlso _
               Not value.Equals(m_Name_TX) Then
                ' neither is nothing, but value has changed
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The getter in effect hands back the stored nullable unchanged. The setter compares through
    ''' Nullable Equals, which looks at the whole Date including its time, so the same day at a
    ''' different time counts as a change and notifies.
    ''' </summary>
    Public Property Creat_DT() As Date?
        Get
            If m_Creat_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(value As Date?)
            If value IsNot Nothing And m_Creat_DT Is Nothing Then
                ' value has changed to something from nothing
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT IsNot Nothing And value Is Nothing Then
                ' value has changed to nothing from something
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value IsNot Nothing AndAlso m_Creat_DT IsNot Nothing AndAlso Not value.Equals(m_Creat_DT) Then
                ' neither is nothing, but value has changed
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-or-empty rule as the other string properties. Clearing from "x" to "" stores ""
    ''' and notifies, but going from "" to Nothing does not.
    ''' </summary>
    Public Property Creat_BY() As [String]
        Get
            Return m_Creat_BY
        End Get
        Set(value As [String])
            If Not [String].IsNullOrEmpty(value) And _
               [String].IsNullOrEmpty(m_Creat_BY) Then
                ' value has changed to something from nothing
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not [String].IsNullOrEmpty(m_Creat_BY) And _
               [String].IsNullOrEmpty(value) Then
                ' value has changed to nothing from something
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not [String].IsNullOrEmpty(value) AndAlso _
               Not [String].IsNullOrEmpty(m_Creat_BY) AndAlso _
               Not value.Equals(m_Creat_BY) Then
                ' neither is nothing, but value has changed
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rule as Creat_DT: Nothing to a date or back always notifies, and two dates notify only
    ''' when Equals finds them different.
    ''' </summary>
    Public Property Mod_DT() As Date?
        Get
            If m_Mod_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(value As Date?)
            If value IsNot Nothing And m_Mod_DT Is Nothing Then
                ' value has changed to something from nothing
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT IsNot Nothing And value Is Nothing Then
                ' value has changed to nothing from something
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value IsNot Nothing AndAlso m_Mod_DT IsNot Nothing AndAlso Not value.Equals(m_Mod_DT) Then
                ' neither is nothing, but value has changed
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same change test as the other string setters, so the field keeps whichever of
    ''' Nothing or empty it held first when set to the other.
    ''' </summary>
    Public Property Mod_BY() As [String]
        Get
            Return m_Mod_BY
        End Get
        Set(value As [String])
            If Not [String].IsNullOrEmpty(value) And _
               [String].IsNullOrEmpty(m_Mod_BY) Then
                ' value has changed to something from nothing
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not [String].IsNullOrEmpty(m_Mod_BY) And _
               [String].IsNullOrEmpty(value) Then
                ' value has changed to nothing from something
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not [String].IsNullOrEmpty(value) AndAlso _
               Not [String].IsNullOrEmpty(m_Mod_BY) AndAlso _
               Not value.Equals(m_Mod_BY) Then
                ' neither is nothing, but value has changed
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter checks only whether the value changed, not what it contains, so any string is
    ''' accepted here.
    ''' </summary>
    Public Property Activ_YN() As [String]
        Get
            Return m_Activ_YN
        End Get
        Set(value As [String])
            If Not [String].IsNullOrEmpty(value) And _
               [String].IsNullOrEmpty(m_Activ_YN) Then
                ' value has changed to something from nothing
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not [String].IsNullOrEmpty(m_Activ_YN) And _
               [String].IsNullOrEmpty(value) Then
                ' value has changed to nothing from something
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not [String].IsNullOrEmpty(value) AndAlso _
               Not [String].IsNullOrEmpty(m_Activ_YN) AndAlso _
               Not value.Equals(m_Activ_YN) Then
                ' neither is nothing, but value has changed
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

#Region " Original Values "
    ''' <summary>
    ''' Each value has two copies. The Old field is the BeginEdit snapshot used by CancelEdit, and
    ''' the Org field is the baseline set by AcceptChanges and exposed through the matching Original
    ''' property.
    ''' </summary>
    Private m_OldRef_Import_Type_CD As [String]
    Private m_OrgRef_Import_Type_CD As [String]
    Public ReadOnly Property OriginalRef_Import_Type_CD() As [String]
        Get
            Return m_OrgRef_Import_Type_CD
        End Get
    End Property
    Private m_OldName_TX As [String]
    Private m_OrgName_TX As [String]
    Public ReadOnly Property OriginalName_TX() As [String]
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Private m_OldCreat_DT As Date?
    Private m_OrgCreat_DT As Date?
    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Private m_OldCreat_BY As [String]
    Private m_OrgCreat_BY As [String]
    Public ReadOnly Property OriginalCreat_BY() As [String]
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Private m_OldMod_DT As Date?
    Private m_OrgMod_DT As Date?
    Public ReadOnly Property OriginalMod_DT() As Date?
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    Private m_OldMod_BY As [String]
    Private m_OrgMod_BY As [String]
    Public ReadOnly Property OriginalMod_BY() As [String]
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Private m_OldActiv_YN As [String]
    Private m_OrgActiv_YN As [String]
    Public ReadOnly Property OriginalActiv_YN() As [String]
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
#End Region
    ''' <summary>
    ''' Returns the current code, not OriginalRef_Import_Type_CD, so changing the code before saving
    ''' also changes the key this object reports.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.Ref_Import_Type_CD
        End Get
    End Property

#End Region 'Object Interaction

    ''' <summary>
    ''' Loads and accepts in one call, so the loaded values become the Original values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefImportType)
        Me.LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Values go through the property setters, so each raises a notification only where it differs
    ''' from the current field. A Nothing or empty dto string is ignored only if the field is
    ''' already Nothing or empty. With Accept False, the Original values keep whatever they held
    ''' before the load.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefImportType, ByVal Accept As Boolean)
        Me.StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Ref_Import_Type_CD = dto.Ref_Import_Type_CD
        Me.Name_TX = dto.Name_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN

        ' EndDataLoad comes before AcceptChanges, so the baseline is taken from the finished load.
        ' Child data is loaded last, once this object's own values are in place.
        Me.EndDataLoad()
        If Accept Then Me.AcceptChanges()
        Me.LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on every call instead of reusing the loaded one. Only DtoGUID, the state
    ''' flags and the seven data values are copied before GetChildDtos runs.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoRefImportType
        ' rebuild Dto for save
        m_Dto = New PosCommon.dtoRefImportType()
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted wins over HasChanges. An inserted object that was also edited gets only
        ' IsInserted set, and an unchanged object that is not inserted gets neither flag.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Ref_Import_Type_CD = Me.Ref_Import_Type_CD
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN

        ' Runs only once m_Dto points to the freshly built dto and its fields are set.
        Me.GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the seven data values through the setters of a new object, so the copy starts from
    ''' LoadNew state. DtoGUID, IsDeleted, ParentList and the Original values are not copied.
    ''' </summary>
    Public Function GetClone() As RefImportType
        Dim newRefImportType As New RefImportType()
        newRefImportType.Ref_Import_Type_CD = Me.Ref_Import_Type_CD
        newRefImportType.Name_TX = Me.Name_TX
        newRefImportType.Creat_DT = Me.Creat_DT
        newRefImportType.Creat_BY = Me.Creat_BY
        newRefImportType.Mod_DT = Me.Mod_DT
        newRefImportType.Mod_BY = Me.Mod_BY
        newRefImportType.Activ_YN = Me.Activ_YN

        Return newRefImportType
    End Function

End Class
