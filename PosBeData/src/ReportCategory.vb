' Holds one report category (code, name, creation and modification stamps, active and menu flags)
' together with a child collection of report names, and moves it to and from dtoReportCategory.
' LoadDataFromDto pushes DTO values through the property setters, can snapshot them as the
' original values, and then merges the child DTOs. GetDto goes the other way: it builds a new DTO,
' marks it inserted or changed, and attaches child DTOs only for reports that changed, were
' inserted or were deleted. Each field has three copies: the current value, an Old copy that
' BeginEdit saves and CancelEdit restores, and an Org copy that AcceptChanges sets and the
' Original properties return. m_Dto is shared state, so GetChildDtos and LoadDataInChildDtos work
' on whichever DTO GetDto or LoadDataFromDto last stored.
Imports GalriVik
Imports PosCommon

Public Class ReportCategory
    Inherits BaseBizDataObject
    ''' <summary>
    ''' Created with this object as its owner during construction, before any constructor body runs,
    ''' so LoadNew can register it straight away.
    ''' </summary>
    Private m_Reports As New ReportNameCollection(Me)
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' The DTO last built by GetDto or last loaded by LoadDataFromDto; the child DTO methods read
    ''' from or write to this instance.
    ''' </summary>
    Private m_Dto As dtoReportCategory
    Private m_Report_Category_CD As String
    Private m_Report_Category_Name_TX As String
    Private m_Creat_DT? As Date
    Private m_Creat_BY As String
    Private m_Mod_DT? As Date
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_ShowOnMenu_YN As String
    ''' <summary>
    ''' Snapshot taken by BeginEdit; CancelEdit copies it back into the current fields without
    ''' raising notifications.
    ''' </summary>
    Private m_OldReport_Category_CD As String
    Private m_OldReport_Category_Name_TX As String
    Private m_OldCreat_DT? As Date
    Private m_OldCreat_BY As String
    Private m_OldMod_DT? As Date
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldShowOnMenu_YN As String

    ''' <summary>
    ''' Values as of the last AcceptChanges, exposed read-only through the Original properties; they
    ''' stay empty until AcceptChanges runs.
    ''' </summary>
    Private m_OrgReport_Category_CD As String
    Private m_OrgReport_Category_Name_TX As String
    Private m_OrgCreat_DT? As Date
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT? As Date
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgShowOnMenu_YN As String


    ''' <summary>
    ''' Set only when the category belongs to a collection; CancelEdit uses it to take a new,
    ''' unsaved category back out of that list.
    ''' </summary>
    Friend m_ParentList As ReportCategoryCollection


    ''' <summary>
    ''' Goes through the setter, so a category whose flag is empty becomes "Y" and raises a change
    ''' notification for Activ_YN.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' Registers the report collection as a child of this object; both constructors call this.
    ''' </summary>
    Public Overrides Sub LoadNew()
        ChildCollections.Add(m_Reports)
    End Sub

    ''' <summary>
    ''' Reports that are neither changed nor inserted are left out, so a category with no pending
    ''' child work gets an empty array rather than Nothing.
    ''' </summary>
    Public Overrides Sub GetChildDtos()
        Dim lDtos As New List(Of dtoReportName)
        lDtos.AddRange(From i In Me.Reports Where i.HasChanges Or i.IsInserted Select i.GetDto)
        ' Deleted items sit in a separate list, so they are appended here for the receiver to see
        ' the removals.
        lDtos.AddRange(From i In Me.Reports.DeletedItems Select i.GetDto)
        m_Dto.Reports = lDtos.ToArray
    End Sub

    ''' <summary>
    ''' Child DTOs are merged into the existing collection, not swapped in, and a DTO with no
    ''' Reports array leaves the current children as they are.
    ''' </summary>
    Public Overrides Sub LoadDataInChildDtos()
        If m_Dto.Reports IsNot Nothing Then
            Reports.MergeDtos(m_Dto.Reports)
        End If
    End Sub


    Public Property Reports As ReportNameCollection
        Get
            Return m_Reports
        End Get
        Set(ByVal value As ReportNameCollection)
            m_Reports = value
        End Set
    End Property

    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' The fields are set directly, bypassing the setters. This raises no notifications, leaves the
    ''' Original values empty and calls LoadNew.
    ''' </summary>
    Public Sub New(ByVal nReport_Category_CD As String, ByVal nReport_Category_Name_TX As String, ByVal nCreat_DT As Date?, ByVal nCreat_BY As String, ByVal nMod_DT As Date?, ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nShowOnMenu_YN As String)
        LoadNew()
        m_Report_Category_CD = nReport_Category_CD
        m_Report_Category_Name_TX = nReport_Category_Name_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_ShowOnMenu_YN = nShowOnMenu_YN
    End Sub
    Public Property ParentList As ReportCategoryCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As ReportCategoryCollection)
            m_ParentList = value
        End Set
    End Property

    Public Overrides Sub AcceptChanges()
        m_OrgReport_Category_CD = m_Report_Category_CD
        m_OrgReport_Category_Name_TX = m_Report_Category_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgShowOnMenu_YN = m_ShowOnMenu_YN

        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only on the first BeginEdit, so a second call during the same edit
        ' keeps the values from before the edit began.
        If Not m_Editing Then
            m_OldReport_Category_CD = m_Report_Category_CD
            m_OldReport_Category_Name_TX = m_Report_Category_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldShowOnMenu_YN = m_ShowOnMenu_YN
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Report_Category_CD = m_OldReport_Category_CD
            m_Report_Category_Name_TX = m_OldReport_Category_Name_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_ShowOnMenu_YN = m_OldShowOnMenu_YN
        End If
        ' This runs even when no edit was open, so cancelling a new object that has a parent list
        ' always takes it off that list.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub


    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property Report_Category_CD As String
        Get
            Return m_Report_Category_CD
        End Get
        Set(ByVal Value As String)
            ' Each setter has the same three-way test: empty to filled, filled to empty, or both
            ' filled and different. Null and "" count as the same here, so setting "" on a Nothing
            ' field changes nothing and raises no event. The comparison is case-sensitive, so
            ' "abc" to "ABC" does notify.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Report_Category_CD) Then
                m_Report_Category_CD = Value
                MyBase.NotifyPropertyChanged("Report_Category_CD")
            ElseIf Not String.IsNullOrEmpty(m_Report_Category_CD) And String.IsNullOrEmpty(Value) Then
                m_Report_Category_CD = Value
                MyBase.NotifyPropertyChanged("Report_Category_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Report_Category_CD) AndAlso Not Value.Equals(m_Report_Category_CD) Then
                m_Report_Category_CD = Value
                MyBase.NotifyPropertyChanged("Report_Category_CD")
            End If
        End Set
    End Property

    Public Property Report_Category_Name_TX As String
        Get
            Return m_Report_Category_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Report_Category_Name_TX) Then
                m_Report_Category_Name_TX = Value
                MyBase.NotifyPropertyChanged("Report_Category_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Report_Category_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Report_Category_Name_TX = Value
                MyBase.NotifyPropertyChanged("Report_Category_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Report_Category_Name_TX) AndAlso Not Value.Equals(m_Report_Category_Name_TX) Then
                m_Report_Category_Name_TX = Value
                MyBase.NotifyPropertyChanged("Report_Category_Name_TX")
            End If
        End Set
    End Property

    Public Property Creat_DT As Date?
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                ' Returns a new nullable that holds the same date; a missing value comes back as
                ' Nothing.
                Return New Date?(CType(m_Creat_DT.Value, Date))
            End If
        End Get
        Set(ByVal Value As Date?)
            ' The same three-way test as for the strings: a set date replaces an empty one, an
            ' empty date clears a set one, and two set dates are compared by value.
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                MyBase.NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
                m_Creat_DT = Value
                MyBase.NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                MyBase.NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                MyBase.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                MyBase.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                MyBase.NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT As Date?
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return New Date?(CType(m_Mod_DT.Value, Date))
            End If
        End Get
        Set(ByVal Value As Date?)
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                MyBase.NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
                m_Mod_DT = Value
                MyBase.NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                MyBase.NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                MyBase.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                MyBase.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                MyBase.NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                MyBase.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                MyBase.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                MyBase.NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property ShowOnMenu_YN As String
        Get
            Return m_ShowOnMenu_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ShowOnMenu_YN) Then
                m_ShowOnMenu_YN = Value
                MyBase.NotifyPropertyChanged("ShowOnMenu_YN")
            ElseIf Not String.IsNullOrEmpty(m_ShowOnMenu_YN) And String.IsNullOrEmpty(Value) Then
                m_ShowOnMenu_YN = Value
                MyBase.NotifyPropertyChanged("ShowOnMenu_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ShowOnMenu_YN) AndAlso Not Value.Equals(m_ShowOnMenu_YN) Then
                m_ShowOnMenu_YN = Value
                MyBase.NotifyPropertyChanged("ShowOnMenu_YN")
            End If
        End Set
    End Property


    Public ReadOnly Property OriginalReport_Category_CD As String
        Get
            Return m_OrgReport_Category_CD
        End Get
    End Property

    Public ReadOnly Property OriginalReport_Category_Name_TX As String
        Get
            Return m_OrgReport_Category_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT As Date?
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

    Public ReadOnly Property OriginalShowOnMenu_YN As String
        Get
            Return m_OrgShowOnMenu_YN
        End Get
    End Property

    ''' <summary>
    ''' The category code is the key, so until a code is assigned the key is empty.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Report_Category_CD
        End Get
    End Property

    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoReportCategory)
        ' The single-argument form always accepts, so loaded values become the Original values at
        ' once.
        LoadDataFromDto(dto, True)
    End Sub

    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoReportCategory, ByVal Accept As Boolean)
        ' Values go through the public setters, so a DTO field that is "" does not overwrite a
        ' field that is Nothing, and the reverse.
        MyBase.StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Report_Category_CD = dto.Report_Category_CD
        Report_Category_Name_TX = dto.Report_Category_Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        ShowOnMenu_YN = dto.ShowOnMenu_YN
        MyBase.EndDataLoad()
        ' Accepting before the children merge means the Original snapshot holds just this object's
        ' scalar values from the DTO; when Accept is False, the earlier Original values stay in
        ' place.
        If Accept Then AcceptChanges()
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoReportCategory
        ' Every call replaces m_Dto, so a DTO returned earlier is not touched by later edits.
        m_Dto = New dtoReportCategory
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' The inserted flag takes precedence, so an inserted row is never also marked HasChanges;
        ' an unchanged row has neither flag set.
        If IsInserted Then
            m_Dto.IsInserted = True
        Else
            If HasChanges Then m_Dto.HasChanges = True
        End If
        m_Dto.Report_Category_CD = Report_Category_CD
        m_Dto.Report_Category_Name_TX = Report_Category_Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.ShowOnMenu_YN = ShowOnMenu_YN
        ' Must run after m_Dto is assigned, because it writes the child array into that instance.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies only the scalar values, through the setters, and gives the copy a new DtoGUID.
    ''' Children, ParentList, IsDeleted and the Original values are not carried over.
    ''' </summary>
    Public Function GetClone() As ReportCategory
        Dim ro As New ReportCategory
        ro.DtoGUID = System.Guid.NewGuid()
        ro.Report_Category_CD = Report_Category_CD
        ro.Report_Category_Name_TX = Report_Category_Name_TX
        ro.Creat_DT = Creat_DT
        ro.Creat_BY = Creat_BY
        ro.Mod_DT = Mod_DT
        ro.Mod_BY = Mod_BY
        ro.Activ_YN = Activ_YN
        ro.ShowOnMenu_YN = ShowOnMenu_YN
        Return ro
    End Function

End Class
