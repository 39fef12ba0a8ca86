' Wraps one custom label name reference row as an editable object built on BaseBizDataObject, and
' keeps three copies of every column: the live value, a snapshot taken when editing starts, and
' the value last accepted. LoadDataFromDto feeds each DTO column through the property setters
' between StartDataLoad and EndDataLoad, then by default calls AcceptChanges to fix the accepted
' copy. BeginEdit and CancelEdit save and restore the live values around an edit. GetDto turns the
' current state back into a fresh DTO flagged as inserted or changed. When a parent collection is
' set, a cancelled new row removes itself from it.
Imports GalriVik
Imports PosCommon

Public Class RefCustomLabelName
    Inherits BaseBizDataObject

#Region "Property Variables and Functions"
    ''' <summary>
    ''' Identity shared with DTOs: LoadDataFromDto copies it in, GetDto copies it out, and GetClone
    ''' gives the copy a fresh Guid.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the last DTO handled, either the one passed to LoadDataFromDto or the one GetDto just
    ''' built.
    ''' </summary>
    Private m_Dto As dtoRefCustomLabelName

    ''' <summary>
    ''' Live column values. The constructors and CancelEdit write these fields directly, so those
    ''' paths raise no change notification.
    ''' </summary>
    Private m_Ref_Label_Name_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String

    'make a copy of the values before editing
    Private m_OldRef_Label_Name_CD As String
    ''' <summary>
    ''' Together with the line above, this group is filled only by the first BeginEdit of an edit
    ''' session and read back only by CancelEdit.
    ''' </summary>
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String

    'read only property to access the original values
    Private m_OrgRef_Label_Name_CD As String
    ''' <summary>
    ''' Together with the line above, this group changes only in AcceptChanges and backs the
    ''' Original properties; each stays Nothing until AcceptChanges first runs.
    ''' </summary>
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String

    ''' <summary>
    ''' Declared Friend, so the owning collection can set it without the property. CancelEdit uses
    ''' it to drop a cancelled new row.
    ''' </summary>
    Friend m_ParentList As RefCustomLabelNameCollection
#End Region

#Region "Base Class Overrides"

    'default constructor
    Public Sub New()
        MyBase.New()
        ' Only this constructor calls LoadNew; objects built with the value constructor below do
        ' not go through it.
        LoadNew()
    End Sub

    'constructor for when only loading primative values
    Public Sub New(nRef_Label_Name_CD As String, nName_TX As String, nCreat_DT As Nullable(Of DateTime), nCreat_BY As String, nMod_DT As Nullable(Of DateTime), nMod_BY As String, nActiv_YN As String)
        ' Values bypass the setters, so no NotifyPropertyChanged fires and no accepted copy is
        ' taken; the Original properties return Nothing until AcceptChanges runs.
        m_Ref_Label_Name_CD = nRef_Label_Name_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
    End Sub

    Public Property ParentList() As RefCustomLabelNameCollection
        Get
            Return m_ParentList
        End Get
        Set(value As RefCustomLabelNameCollection)
            m_ParentList = value
        End Set
    End Property

    Public Overrides Sub AcceptChanges()
        ' Live values become the accepted values before the base AcceptChanges runs, so the
        ' Original properties report the state as of this call.
        m_OrgRef_Label_Name_CD = m_Ref_Label_Name_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN

        MyBase.AcceptChanges()
    End Sub

    'This overrides the BaseBizDataObject class, and makes a copy of all the properties before entering edit mode.  This is so you can detect a change from the original value.
    Public Overrides Sub BeginEdit()
        ' The guard keeps the first snapshot. For example: Name_TX is "A", BeginEdit, set it to
        ' "B", BeginEdit again, then CancelEdit restores "A", not "B".
        If Not m_Editing Then
            'First time in, make a copy of all properties
            m_OldRef_Label_Name_CD = m_Ref_Label_Name_CD
            m_OldName_TX = m_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
        End If
        m_Editing = True
    End Sub

    'This overrides the BaseBizDataObject, and initialized all properties to their original values before editing
    Public Overrides Sub CancelEdit()
        ' Restored values go straight into the fields, so bound listeners get no change
        ' notification for the rollback.
        If m_Editing Then
            m_Ref_Label_Name_CD = m_OldRef_Label_Name_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If

        'If a new object, remove from the parent list on a cancel edit
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If

        m_Editing = False
    End Sub


#End Region


#Region "Public Properties"

    ''' <summary>
    ''' Unlike the column properties, setting this raises no change notification.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property Ref_Label_Name_CD() As String
        Get
            Return m_Ref_Label_Name_CD
        End Get
        Set(value As String)
            ' Nothing and "" count as the same empty state. An empty-to-value change or a
            ' value-to-empty change stores the value and notifies. Two non-empty values notify
            ' only when they differ. Setting "" on a Nothing field matches no branch, so the field
            ' stays Nothing.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Ref_Label_Name_CD)) Then
                m_Ref_Label_Name_CD = value
                NotifyPropertyChanged("Ref_Label_Name_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Label_Name_CD)) And (String.IsNullOrEmpty(value)) Then
                m_Ref_Label_Name_CD = value
                NotifyPropertyChanged("Ref_Label_Name_CD")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Ref_Label_Name_CD)) Then
                ' String.Equals is ordinal and case-sensitive, so changing "ab" to "AB" counts as
                ' a change and notifies.
                If Not value.Equals(m_Ref_Label_Name_CD) Then
                    m_Ref_Label_Name_CD = value
                    NotifyPropertyChanged("Ref_Label_Name_CD")
                End If
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            ' Same rule as the code setter. For example, current "Tag" with value Nothing takes
            ' the second branch, which stores Nothing and notifies.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Name_TX)) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Name_TX)) Then
                If Not value.Equals(m_Name_TX) Then
                    m_Name_TX = value
                    NotifyPropertyChanged("Name_TX")
                End If
            End If
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            ' Returns an empty Nullable when no date is held, otherwise a Nullable with the same
            ' DateTime, so callers get a value equal to the field.
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(m_Creat_DT.Value)
            End If
        End Get
        Set(value As Nullable(Of DateTime))
            ' Same three cases, using HasValue instead of empty strings. Two empty values do
            ' nothing. Equals compares the DateTime values, so a one-tick difference counts as a
            ' change.
            If (value.HasValue) And (Not m_Creat_DT.HasValue) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (m_Creat_DT.HasValue) And (Not value.HasValue) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (value.HasValue) AndAlso (m_Creat_DT.HasValue) Then
                If Not value.Equals(m_Creat_DT) Then
                    m_Creat_DT = value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            ' Follows the same empty/change rule as the other string setters.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Creat_BY)) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY)) And (String.IsNullOrEmpty(value)) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Creat_BY)) Then
                If Not value.Equals(m_Creat_BY) Then
                    m_Creat_BY = value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(m_Mod_DT.Value)
            End If
        End Get
        Set(value As Nullable(Of DateTime))
            ' Same nullable rule as Creat_DT.
            If (value.HasValue) And (Not m_Mod_DT.HasValue) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (m_Mod_DT.HasValue) And (Not value.HasValue) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (value.HasValue) AndAlso (m_Mod_DT.HasValue) Then
                If Not value.Equals(m_Mod_DT) Then
                    m_Mod_DT = value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            ' Follows the same empty/change rule as the other string setters.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Mod_BY)) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY)) And (String.IsNullOrEmpty(value)) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Mod_BY)) Then
                If Not value.Equals(m_Mod_BY) Then
                    m_Mod_BY = value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            ' Follows the same empty/change rule. The value is stored as given, with no check of
            ' its content.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN)) And (String.IsNullOrEmpty(value)) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Activ_YN)) Then
                If Not value.Equals(m_Activ_YN) Then
                    m_Activ_YN = value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns the value captured by the last AcceptChanges, not the value before the current edit;
    ''' that one lives in the Old fields.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Label_Name_CD() As String
        Get
            Return m_OrgRef_Label_Name_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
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



    ''' <summary>
    ''' Returns the live code, so the key follows unaccepted edits to Ref_Label_Name_CD.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            'If your class has a single value that acts as a primary key value, 
            'override this property and return that value.  In the Table Maint form (or Search results)  
            'you can compare values to determine if you already have the object that was selected in the parent form
            Return Ref_Label_Name_CD
        End Get
    End Property

#End Region

#Region "Public Functions"

    Public Sub LoadDataFromDto(dto As dtoRefCustomLabelName)
        ' Accepts by default, so after loading, the Original properties equal the loaded values.
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(dto As dtoRefCustomLabelName, Accept As Boolean)
        ' The setters run between StartDataLoad and EndDataLoad, so every column still passes the
        ' empty/change rules above.
        StartDataLoad()
        m_Dto = dto
        ' A Nothing dto throws here, after m_Dto has already been set to Nothing.
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted

        ' Loading onto an object that already holds values overwrites each differing column, and a
        ' DTO Nothing clears a filled field; a DTO "" leaves a Nothing field as Nothing.
        Me.Ref_Label_Name_CD = dto.Ref_Label_Name_CD
        Me.Name_TX = dto.Name_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN

        EndDataLoad()
        ' With Accept False, the Original properties keep their earlier accepted values, so the
        ' loaded values can show as differences from them.
        If Accept Then
            AcceptChanges()
        End If
        ' Child DTOs load after the accept step, whichever way Accept was set.
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoRefCustomLabelName
        ' Builds a new DTO on every call and replaces m_Dto, so earlier DTOs returned by this
        ' method are not updated afterwards.
        m_Dto = New dtoRefCustomLabelName
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes priority: a row that is both inserted and changed yields a DTO with
        ' IsInserted True and HasChanges left unset here.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If


        m_Dto.Ref_Label_Name_CD = Me.Ref_Label_Name_CD
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN

        ' Runs after the columns are copied, so child DTOs are gathered once the parent DTO is
        ' filled.
        GetChildDtos()

        Return m_Dto
    End Function


    Public Function GetClone() As RefCustomLabelName

        ' Goes through the default constructor, so LoadNew runs, and the initializers use the
        ' setters, so the clone raises notifications. It gets a new DtoGUID; accepted values,
        ' IsDeleted and ParentList are not carried over.
        Dim nRefCustomLabelName As New RefCustomLabelName With {.DtoGUID = System.Guid.NewGuid(), .Ref_Label_Name_CD = Me.Ref_Label_Name_CD, .Name_TX = Me.Name_TX, .Creat_DT = Me.Creat_DT, .Creat_BY = Me.Creat_BY, .Mod_DT = Me.Mod_DT, .Mod_BY = Me.Mod_BY, .Activ_YN = Me.Activ_YN}
        Return nRefCustomLabelName

    End Function
#End Region

End Class
