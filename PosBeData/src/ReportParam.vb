' Represents one report parameter record as a business object that keeps three copies of its nine
' data fields: the current values, a snapshot taken for editing, and the values accepted as
' original. Data comes in through LoadDataFromDto (or the field-by-field constructor) and passes
' through the property setters, which raise NotifyPropertyChanged only on a real change. Data goes
' out again through GetDto or GetClone. BeginEdit, CancelEdit and AcceptChanges move values
' between the three copies using the m_Editing and m_NewObject flags inherited from
' BaseBizDataObject, and a parent collection link lets a cancelled new object take itself out of
' its list.
Imports PosCommon
Imports GalriVik

Partial Public Class ReportParam

    Inherits BaseBizDataObject

#Region " Member Variables "
    ''' <summary>
    ''' Identifies the dto this object maps to; GetDto copies it out, and GetClone gives the copy a
    ''' fresh one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the dto most recently loaded or built; each GetDto call replaces it with a new
    ''' instance.
    ''' </summary>
    Private m_Dto As dtoReportParam
    Private m_Report_Param_ID As Nullable(Of Decimal)
    Private m_Report_Param_Name_TX As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Report_ID As Nullable(Of Decimal)
    Private m_Report_Label_Name_TX As String

    ''' <summary>
    ''' Edit snapshot: BeginEdit writes these only when no edit is in progress, and CancelEdit
    ''' copies them back into the current fields.
    ''' </summary>
    Private m_OldReport_Param_ID As Nullable(Of Decimal)
    Private m_OldReport_Param_Name_TX As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldReport_ID As Nullable(Of Decimal)
    Private m_OldReport_Label_Name_TX As String

    ''' <summary>
    ''' Accepted values: only AcceptChanges writes these, and the Original properties expose them
    ''' unchanged.
    ''' </summary>
    Private m_OrgReport_Param_ID As Nullable(Of Decimal)
    Private m_OrgReport_Param_Name_TX As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgReport_ID As Nullable(Of Decimal)
    Private m_OrgReport_Label_Name_TX As String

    ''' <summary>
    ''' Friend so the owning collection can set it directly; CancelEdit uses it to remove an unsaved
    ''' new object.
    ''' </summary>
    Friend m_ParentList As ReportParamCollection

#End Region

#Region " Constructors "

    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields directly rather than through the setters, so no change notifications fire
    ''' and LoadNew is not called; the Old and Org copies stay unset until BeginEdit or
    ''' AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nReport_Param_ID As Nullable(Of Decimal), _
                   ByVal nReport_Param_Name_TX As String, _
                   ByVal nCreat_DT As Nullable(Of Date), _
                   ByVal nCreat_BY As String, _
                   ByVal nMod_DT As Nullable(Of Date), _
                   ByVal nMod_BY As String, _
                   ByVal nActiv_YN As String, _
                   ByVal nReport_ID As Nullable(Of Decimal), _
                   ByVal nReport_Label_Name_TX As String)

        m_Report_Param_ID = nReport_Param_ID
        m_Report_Param_Name_TX = nReport_Param_Name_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Report_ID = nReport_ID
        m_Report_Label_Name_TX = nReport_Label_Name_TX

    End Sub

#End Region

    Public Property ParentList() As ReportParamCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As ReportParamCollection)
            m_ParentList = value
        End Set
    End Property


#Region " Public Methods and Properties "


#Region " BeginEdit CancelEdit AcceptChanges "
    ''' <summary>
    ''' Copies every current value into its Org counterpart, then lets the base class finish, so the
    ''' Original properties afterwards report what is current now.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgReport_Param_ID = m_Report_Param_ID
        m_OrgReport_Param_Name_TX = m_Report_Param_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgReport_ID = m_Report_ID
        m_OrgReport_Label_Name_TX = m_Report_Label_Name_TX

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The m_Editing guard makes nested calls keep the first snapshot: with name "A", BeginEdit,
    ''' set "B", BeginEdit again, then CancelEdit restores "A", not "B".
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldReport_Param_ID = m_Report_Param_ID
            m_OldReport_Param_Name_TX = m_Report_Param_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldReport_ID = m_Report_ID
            m_OldReport_Label_Name_TX = m_Report_Label_Name_TX
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot only if an edit is open, then closes the edit.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Report_Param_ID = m_OldReport_Param_ID
            m_Report_Param_Name_TX = m_OldReport_Param_Name_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Report_ID = m_OldReport_ID
            m_Report_Label_Name_TX = m_OldReport_Label_Name_TX
        End If
        ' Runs whether or not an edit was open, so cancelling on an object still flagged as new
        ' always detaches it from its parent list when one is set.
        If (m_NewObject And Not m_ParentList Is Nothing) Then m_ParentList.Remove(Me)
        m_Editing = False
    End Sub
#End Region

#Region " Public Properties "
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' The setter stores and notifies only in three cases: a value appears where there was none
    ''' (Nothing to 5), a value is cleared (5 to Nothing), or both are set and differ (5 to 6).
    ''' Setting 5 over 5, or Nothing over Nothing, does nothing.
    ''' </summary>
    Public Property Report_Param_ID() As Nullable(Of Decimal)
        Get
            If Not m_Report_Param_ID.HasValue Then
                Return Nothing
            Else
                Return m_Report_Param_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value.HasValue And Not m_Report_Param_ID.HasValue) _
            OrElse (m_Report_Param_ID.HasValue And Not value.HasValue) _
            OrElse (value.HasValue AndAlso m_Report_Param_ID.HasValue _
                AndAlso Not value.Equals(m_Report_Param_ID)) Then
                m_Report_Param_ID = value
                NotifyPropertyChanged("Report_Param_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nothing and the empty string count as equal here: with the field Nothing, assigning ""
    ''' matches none of the three clauses, so the field stays Nothing and no event fires. With "X"
    ''' stored, assigning "" does store it. Non-empty values are compared with String.Equals, which
    ''' is ordinal and case-sensitive, so "abc" to "ABC" counts as a change.
    ''' </summary>
    Public Property Report_Param_Name_TX() As String
        Get
            Return m_Report_Param_Name_TX
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Report_Param_Name_TX)) _
            OrElse (Not String.IsNullOrEmpty(m_Report_Param_Name_TX) And String.IsNullOrEmpty(value)) _
            OrElse (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Report_Param_Name_TX) _
            AndAlso Not value.Equals(m_Report_Param_Name_TX)) Then
                m_Report_Param_Name_TX = value
                NotifyPropertyChanged("Report_Param_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The same three-case test as the numeric properties; Date equality compares the full value,
    ''' so a change only in time of day still stores and notifies.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            If (value.HasValue And Not m_Creat_DT.HasValue) _
            OrElse (m_Creat_DT.HasValue And Not value.HasValue) _
            OrElse (value.HasValue AndAlso m_Creat_DT.HasValue _
                AndAlso Not value.Equals(m_Creat_DT)) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same empty-equals-Nothing rule as the other string properties.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY)) _
            OrElse (Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value)) _
            OrElse (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) _
            AndAlso Not value.Equals(m_Creat_BY)) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same presence-then-value test as Creat_DT.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            If (value.HasValue And Not m_Mod_DT.HasValue) _
            OrElse (m_Mod_DT.HasValue And Not value.HasValue) _
            OrElse (value.HasValue AndAlso m_Mod_DT.HasValue _
                AndAlso Not value.Equals(m_Mod_DT)) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same empty-equals-Nothing rule as the other string properties.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY)) _
            OrElse (Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value)) _
            OrElse (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) _
            AndAlso Not value.Equals(m_Mod_BY)) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Any non-empty string is accepted; nothing in this setter limits the allowed values.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN)) _
            OrElse (Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value)) _
            OrElse (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) _
            AndAlso Not value.Equals(m_Activ_YN)) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same presence-then-value test as Report_Param_ID.
    ''' </summary>
    Public Property Report_ID() As Nullable(Of Decimal)
        Get
            If Not m_Report_ID.HasValue Then
                Return Nothing
            Else
                Return m_Report_ID.Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value.HasValue And Not m_Report_ID.HasValue) _
            OrElse (m_Report_ID.HasValue And Not value.HasValue) _
            OrElse (value.HasValue AndAlso m_Report_ID.HasValue _
                AndAlso Not value.Equals(m_Report_ID)) Then
                m_Report_ID = value
                NotifyPropertyChanged("Report_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same empty-equals-Nothing rule as the other string properties.
    ''' </summary>
    Public Property Report_Label_Name_TX() As String
        Get
            Return m_Report_Label_Name_TX
        End Get
        Set(ByVal value As String)
            If (Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Report_Label_Name_TX)) _
            OrElse (Not String.IsNullOrEmpty(m_Report_Label_Name_TX) And String.IsNullOrEmpty(value)) _
            OrElse (Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Report_Label_Name_TX) _
            AndAlso Not value.Equals(m_Report_Label_Name_TX)) Then
                m_Report_Label_Name_TX = value
                NotifyPropertyChanged("Report_Label_Name_TX")
            End If
        End Set
    End Property

#End Region

#Region " Original Value Properties "
    ''' <summary>
    ''' These change only in AcceptChanges, never in BeginEdit or CancelEdit, so comparing them with
    ''' the current properties shows what changed since the last accept.
    ''' </summary>
    Public ReadOnly Property OriginalReport_Param_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgReport_Param_ID
        End Get
    End Property

    Public ReadOnly Property OriginalReport_Param_Name_TX() As String
        Get
            Return m_OrgReport_Param_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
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

    Public ReadOnly Property OriginalReport_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgReport_ID
        End Get
    End Property

    Public ReadOnly Property OriginalReport_Label_Name_TX() As String
        Get
            Return m_OrgReport_Label_Name_TX
        End Get
    End Property

#End Region

#Region " PkId "
    ''' <summary>
    ''' Returns the nullable ID as Object; an ID without a value boxes to Nothing, so a record with
    ''' no ID yet has a Nothing key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Report_Param_ID
        End Get
    End Property
#End Region

#Region " LoadDataFromDto GetDTO LoadDataInChildDtos GetChildDtos "
    ''' <summary>
    ''' Loads and accepts in one step, so the loaded values become the Original values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoReportParam)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Goes through the property setters, so change detection and notification apply to each field.
    ''' The dto must not be Nothing, because its first member access would throw before EndDataLoad
    ''' is reached. With Accept False, the Org copies keep what they held before the load. Child
    ''' dtos are loaded in either case.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoReportParam, _
                               ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        ' load the local fields -------------------
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Report_Param_ID = dto.Report_Param_ID
        Report_Param_Name_TX = dto.Report_Param_Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Report_ID = dto.Report_ID
        Report_Label_Name_TX = dto.Report_Label_Name_TX
        EndDataLoad()
        If Accept Then
            AcceptChanges()
        End If
        ' and get all of the child dtos as well
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on every call and stores it in m_Dto before GetChildDtos runs.
    ''' </summary>
    Public Function GetDto() As dtoReportParam
        m_Dto = New dtoReportParam
        ' Get the local fields -------------------
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence: an inserted object that was also edited gets only
        ' IsInserted set, and its HasChanges is left at the dto's default.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Report_Param_ID = Report_Param_ID
        m_Dto.Report_Param_Name_TX = Report_Param_Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Report_ID = Report_ID
        m_Dto.Report_Label_Name_TX = Report_Label_Name_TX
        ' and get all of the child dtos as well
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Creates a detached copy through the default constructor and the setters. It gets a new
    ''' DtoGUID, while IsDeleted, the parent list and the Original values are not copied, so the
    ''' copy carries only the nine current field values.
    ''' </summary>
    Public Function GetClone() As ReportParam
        Dim retVal As New ReportParam
        retVal.DtoGUID = Guid.NewGuid
        retVal.Report_Param_ID = Report_Param_ID
        retVal.Report_Param_Name_TX = Report_Param_Name_TX
        retVal.Creat_DT = Creat_DT
        retVal.Creat_BY = Creat_BY
        retVal.Mod_DT = Mod_DT
        retVal.Mod_BY = Mod_BY
        retVal.Activ_YN = Activ_YN
        retVal.Report_ID = Report_ID
        retVal.Report_Label_Name_TX = Report_Label_Name_TX
        Return retVal
    End Function
#End Region

#End Region

End Class
