' Holds one report sort-parameter row as an editable object with three copies of its ten values:
' the current values, a pre-edit "Old" copy and a last-accepted "Org" copy. LoadDataFromDto fills
' the current values through the property setters between StartDataLoad and EndDataLoad, then may
' call AcceptChanges to copy them into the Org fields. GetDto goes the other way and builds a
' fresh dtoReportSortParam flagged as inserted or changed. BeginEdit and CancelEdit use the Old
' fields to roll back one edit session. Each setter raises NotifyPropertyChanged only when the
' value really changes.
Imports GalriVik
Imports PosCommon

Public Class ReportSortParam
   Inherits BaseBizDataObject

   ''' <summary>
   ''' Copied from the dto on load and back into each dto that GetDto builds. GetClone gives its
   ''' copy a new Guid.
   ''' </summary>
   Private m_DtoGUID As Guid
   ''' <summary>
   ''' Holds the dto from the last load, or the one built by the last GetDto call. Each GetDto call
   ''' replaces it.
   ''' </summary>
   Private m_Dto As dtoReportSortParam
   ''' <summary>
   ''' These are the current values, read and written through the properties of the same names.
   ''' </summary>
   Private m_Sort_Param_ID As Nullable(Of Decimal)
   Private m_Sort_Param_Name_TX As String
   Private m_Report_ID As Nullable(Of Decimal)
   Private m_Creat_DT As Nullable(Of Date)
   Private m_Creat_BY As String
   Private m_Mod_DT As Nullable(Of Date)
   Private m_Mod_BY As String
   Private m_Activ_YN As String
   Private m_Default_YN As String
   Private m_Sort_Param_CD As String

   ''' <summary>
   ''' BeginEdit fills this copy and CancelEdit restores it. It only has meaning while an edit
   ''' session is open.
   ''' </summary>
   Private m_OldSort_Param_ID As Nullable(Of Decimal)
   Private m_OldSort_Param_Name_TX As String
   Private m_OldReport_ID As Nullable(Of Decimal)
   Private m_OldCreat_DT As Nullable(Of Date)
   Private m_OldCreat_BY As String
   Private m_OldMod_DT As Nullable(Of Date)
   Private m_OldMod_BY As String
   Private m_OldActiv_YN As String
   Private m_OldDefault_YN As String
   Private m_OldSort_Param_CD As String

   ''' <summary>
   ''' Only AcceptChanges writes this copy, and the Original* properties read it. Until the first
   ''' AcceptChanges, every field is Nothing.
   ''' </summary>
   Private m_OrgSort_Param_ID As Nullable(Of Decimal)
   Private m_OrgSort_Param_Name_TX As String
   Private m_OrgReport_ID As Nullable(Of Decimal)
   Private m_OrgCreat_DT As Nullable(Of Date)
   Private m_OrgCreat_BY As String
   Private m_OrgMod_DT As Nullable(Of Date)
   Private m_OrgMod_BY As String
   Private m_OrgActiv_YN As String
   Private m_OrgDefault_YN As String
   Private m_OrgSort_Param_CD As String


   ''' <summary>
   ''' Friend, so code in the same assembly can set it directly as well as through ParentList.
   ''' CancelEdit uses it to take a new, cancelled object out of its list.
   ''' </summary>
   Friend m_ParentList As ReportSortParamCollection

   Public Sub New()
      LoadNew()
   End Sub

   ''' <summary>
   ''' Assigns the fields directly and skips the setters, so no change notifications fire. It does
   ''' not call LoadNew or AcceptChanges, so the Original* values stay Nothing until AcceptChanges
   ''' runs.
   ''' </summary>
   Public Sub New(ByVal nSort_Param_ID As Nullable(Of Decimal), ByVal nSort_Param_Name_TX As String, ByVal nReport_ID As Nullable(Of Decimal), ByVal nCreat_DT As Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nDefault_YN As String, ByVal nSort_Param_CD As String)
      m_Sort_Param_ID = nSort_Param_ID
      m_Sort_Param_Name_TX = nSort_Param_Name_TX
      m_Report_ID = nReport_ID
      m_Creat_DT = nCreat_DT
      m_Creat_BY = nCreat_BY
      m_Mod_DT = nMod_DT
      m_Mod_BY = nMod_BY
      m_Activ_YN = nActiv_YN
      m_Default_YN = nDefault_YN
      m_Sort_Param_CD = nSort_Param_CD
   End Sub

   Public Property ParentList() As ReportSortParamCollection
      Get
         Return m_ParentList
      End Get
      Set(ByVal value As ReportSortParamCollection)
         m_ParentList = value
      End Set
   End Property

   ''' <summary>
   ''' Copies the current values into the Org fields first, then lets the base class do its own
   ''' accept work.
   ''' </summary>
   Public Overrides Sub AcceptChanges()
      m_OrgSort_Param_ID = m_Sort_Param_ID
      m_OrgSort_Param_Name_TX = m_Sort_Param_Name_TX
      m_OrgReport_ID = m_Report_ID
      m_OrgCreat_DT = m_Creat_DT
      m_OrgCreat_BY = m_Creat_BY
      m_OrgMod_DT = m_Mod_DT
      m_OrgMod_BY = m_Mod_BY
      m_OrgActiv_YN = m_Activ_YN
      m_OrgDefault_YN = m_Default_YN
      m_OrgSort_Param_CD = m_Sort_Param_CD

      MyBase.AcceptChanges()
   End Sub

   ''' <summary>
   ''' The guard makes only the first call in a session take the snapshot. A second BeginEdit after
   ''' edits would otherwise record edited values. Example: name "A", BeginEdit, set "B", BeginEdit
   ''' again; Old still holds "A", so CancelEdit restores "A".
   ''' </summary>
   Public Overrides Sub BeginEdit()
      If Not m_Editing Then
         m_OldSort_Param_ID = m_Sort_Param_ID
         m_OldSort_Param_Name_TX = m_Sort_Param_Name_TX
         m_OldReport_ID = m_Report_ID
         m_OldCreat_DT = m_Creat_DT
         m_OldCreat_BY = m_Creat_BY
         m_OldMod_DT = m_Mod_DT
         m_OldMod_BY = m_Mod_BY
         m_OldActiv_YN = m_Activ_YN
         m_OldDefault_YN = m_Default_YN
         m_OldSort_Param_CD = m_Sort_Param_CD
      End If
      m_Editing = True
   End Sub

   ''' <summary>
   ''' Values are restored only inside an open session. The removal of a new object from its parent
   ''' list runs whether or not a session was open.
   ''' </summary>
   Public Overrides Sub CancelEdit()
      If m_Editing Then
         m_Sort_Param_ID = m_OldSort_Param_ID
         m_Sort_Param_Name_TX = m_OldSort_Param_Name_TX
         m_Report_ID = m_OldReport_ID
         m_Creat_DT = m_OldCreat_DT
         m_Creat_BY = m_OldCreat_BY
         m_Mod_DT = m_OldMod_DT
         m_Mod_BY = m_OldMod_BY
         m_Activ_YN = m_OldActiv_YN
         m_Default_YN = m_OldDefault_YN
         m_Sort_Param_CD = m_OldSort_Param_CD
      End If
      If m_NewObject And m_ParentList IsNot Nothing Then
         m_ParentList.Remove(Me)
      End If
      m_Editing = False
   End Sub

   Public Property DtoGUID() As Guid
      Get
         Return m_DtoGUID
      End Get
      Set(ByVal nValue As Guid)
         m_DtoGUID = nValue
      End Set
   End Property

   ''' <summary>
   ''' The getter returns Nothing when the field has no value, which gives the same result as
   ''' returning the field itself.
   ''' </summary>
   Public Property Sort_Param_ID() As Nullable(Of Decimal)
      Get
         If Not m_Sort_Param_ID.HasValue Then
            Return Nothing
         Else
            Return m_Sort_Param_ID.Value
         End If
      End Get
      Set(ByVal nValue As Nullable(Of Decimal))
         If nValue.HasValue And Not m_Sort_Param_ID.HasValue Then
            m_Sort_Param_ID = nValue
            NotifyPropertyChanged("Sort_Param_ID")
         ElseIf m_Sort_Param_ID.HasValue And Not nValue.HasValue Then
            m_Sort_Param_ID = nValue
            NotifyPropertyChanged("Sort_Param_ID")
         ElseIf nValue.HasValue AndAlso m_Sort_Param_ID.HasValue AndAlso Not nValue.Equals(m_Sort_Param_ID) Then
            m_Sort_Param_ID = nValue
            NotifyPropertyChanged("Sort_Param_ID")
         End If
      End Set
   End Property

   Public Property Sort_Param_Name_TX() As String
      Get
         Return m_Sort_Param_Name_TX
      End Get
      Set(ByVal nValue As String)
         If Not String.IsNullOrEmpty(nValue) And String.IsNullOrEmpty(m_Sort_Param_Name_TX) Then
            m_Sort_Param_Name_TX = nValue
            NotifyPropertyChanged("Sort_Param_Name_TX")
         ElseIf Not String.IsNullOrEmpty(m_Sort_Param_Name_TX) And String.IsNullOrEmpty(nValue) Then
            m_Sort_Param_Name_TX = nValue
            NotifyPropertyChanged("Sort_Param_Name_TX")
         ElseIf Not String.IsNullOrEmpty(nValue) AndAlso Not String.IsNullOrEmpty(m_Sort_Param_Name_TX) AndAlso Not nValue.Equals(m_Sort_Param_Name_TX) Then
            m_Sort_Param_Name_TX = nValue
            NotifyPropertyChanged("Sort_Param_Name_TX")
         End If
      End Set
   End Property

   Public Property Report_ID() As Nullable(Of Decimal)
      Get
         If Not m_Report_ID.HasValue Then
            Return Nothing
         Else
            Return m_Report_ID.Value
         End If
      End Get
      Set(ByVal nValue As Nullable(Of Decimal))
         If nValue.HasValue And Not m_Report_ID.HasValue Then
            m_Report_ID = nValue
            NotifyPropertyChanged("Report_ID")
         ElseIf m_Report_ID.HasValue And Not nValue.HasValue Then
            m_Report_ID = nValue
            NotifyPropertyChanged("Report_ID")
         ElseIf nValue.HasValue AndAlso m_Report_ID.HasValue AndAlso Not nValue.Equals(m_Report_ID) Then
            m_Report_ID = nValue
            NotifyPropertyChanged("Report_ID")
         End If
      End Set
   End Property

   Public Property Creat_DT() As Nullable(Of Date)
      Get
         If Not m_Creat_DT.HasValue Then
            Return Nothing
         Else
            Return m_Creat_DT.Value
         End If
      End Get
      Set(ByVal nValue As Nullable(Of Date))
         If nValue.HasValue And Not m_Creat_DT.HasValue Then
            m_Creat_DT = nValue
            NotifyPropertyChanged("Creat_DT")
         ElseIf m_Creat_DT.HasValue And Not nValue.HasValue Then
            m_Creat_DT = nValue
            NotifyPropertyChanged("Creat_DT")
         ElseIf nValue.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not nValue.Equals(m_Creat_DT) Then
            m_Creat_DT = nValue
            NotifyPropertyChanged("Creat_DT")
         End If
      End Set
   End Property

   Public Property Creat_BY() As String
      Get
         Return m_Creat_BY
      End Get
      Set(ByVal nValue As String)
         If Not String.IsNullOrEmpty(nValue) And String.IsNullOrEmpty(m_Creat_BY) Then
            m_Creat_BY = nValue
            NotifyPropertyChanged("Creat_BY")
         ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(nValue) Then
            m_Creat_BY = nValue
            NotifyPropertyChanged("Creat_BY")
         ElseIf Not String.IsNullOrEmpty(nValue) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not nValue.Equals(m_Creat_BY) Then
            m_Creat_BY = nValue
            NotifyPropertyChanged("Creat_BY")
         End If
      End Set
   End Property

   Public Property Mod_DT() As Nullable(Of Date)
      Get
         If Not m_Mod_DT.HasValue Then
            Return Nothing
         Else
            Return m_Mod_DT.Value
         End If
      End Get
      Set(ByVal nValue As Nullable(Of Date))
         If nValue.HasValue And Not m_Mod_DT.HasValue Then
            m_Mod_DT = nValue
            NotifyPropertyChanged("Mod_DT")
         ElseIf m_Mod_DT.HasValue And Not nValue.HasValue Then
            m_Mod_DT = nValue
            NotifyPropertyChanged("Mod_DT")
         ElseIf nValue.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not nValue.Equals(m_Mod_DT) Then
            m_Mod_DT = nValue
            NotifyPropertyChanged("Mod_DT")
         End If
      End Set
   End Property

   Public Property Mod_BY() As String
      Get
         Return m_Mod_BY
      End Get
      Set(ByVal nValue As String)
         If Not String.IsNullOrEmpty(nValue) And String.IsNullOrEmpty(m_Mod_BY) Then
            m_Mod_BY = nValue
            NotifyPropertyChanged("Mod_BY")
         ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(nValue) Then
            m_Mod_BY = nValue
            NotifyPropertyChanged("Mod_BY")
         ElseIf Not String.IsNullOrEmpty(nValue) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not nValue.Equals(m_Mod_BY) Then
            m_Mod_BY = nValue
            NotifyPropertyChanged("Mod_BY")
         End If
      End Set
   End Property

   Public Property Activ_YN() As String
      Get
         Return m_Activ_YN
      End Get
      Set(ByVal nValue As String)
         If Not String.IsNullOrEmpty(nValue) And String.IsNullOrEmpty(m_Activ_YN) Then
            m_Activ_YN = nValue
            NotifyPropertyChanged("Activ_YN")
         ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(nValue) Then
            m_Activ_YN = nValue
            NotifyPropertyChanged("Activ_YN")
         ElseIf Not String.IsNullOrEmpty(nValue) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not nValue.Equals(m_Activ_YN) Then
            m_Activ_YN = nValue
            NotifyPropertyChanged("Activ_YN")
         End If
      End Set
   End Property

   Public Property Default_YN() As String
      Get
         Return m_Default_YN
      End Get
      Set(ByVal nValue As String)
         If Not String.IsNullOrEmpty(nValue) And String.IsNullOrEmpty(m_Default_YN) Then
            m_Default_YN = nValue
            NotifyPropertyChanged("Default_YN")
         ElseIf Not String.IsNullOrEmpty(m_Default_YN) And String.IsNullOrEmpty(nValue) Then
            m_Default_YN = nValue
            NotifyPropertyChanged("Default_YN")
         ElseIf Not String.IsNullOrEmpty(nValue) AndAlso Not String.IsNullOrEmpty(m_Default_YN) AndAlso Not nValue.Equals(m_Default_YN) Then
            m_Default_YN = nValue
            NotifyPropertyChanged("Default_YN")
         End If
      End Set
   End Property

   Public Property Sort_Param_CD() As String
      Get
         Return m_Sort_Param_CD
      End Get
      Set(ByVal nValue As String)
         If Not String.IsNullOrEmpty(nValue) And String.IsNullOrEmpty(m_Sort_Param_CD) Then
            m_Sort_Param_CD = nValue
            NotifyPropertyChanged("Sort_Param_CD")
         ElseIf Not String.IsNullOrEmpty(m_Sort_Param_CD) And String.IsNullOrEmpty(nValue) Then
            m_Sort_Param_CD = nValue
            NotifyPropertyChanged("Sort_Param_CD")
         ElseIf Not String.IsNullOrEmpty(nValue) AndAlso Not String.IsNullOrEmpty(m_Sort_Param_CD) AndAlso Not nValue.Equals(m_Sort_Param_CD) Then
            m_Sort_Param_CD = nValue
            NotifyPropertyChanged("Sort_Param_CD")
         End If
      End Set
   End Property

   ''' <summary>
   ''' Each Original* property returns the value as of the last AcceptChanges, or Nothing before the
   ''' first one.
   ''' </summary>
   Public ReadOnly Property OriginalSort_Param_ID() As Nullable(Of Decimal)
      Get
         Return m_OrgSort_Param_ID
      End Get
   End Property

   Public ReadOnly Property OriginalSort_Param_Name_TX() As String
      Get
         Return m_OrgSort_Param_Name_TX
      End Get
   End Property

   Public ReadOnly Property OriginalReport_ID() As Nullable(Of Decimal)
      Get
         Return m_OrgReport_ID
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

   Public ReadOnly Property OriginalDefault_YN() As String
      Get
         Return m_OrgDefault_YN
      End Get
   End Property

   Public ReadOnly Property OriginalSort_Param_CD() As String
      Get
         Return m_OrgSort_Param_CD
      End Get
   End Property


   ''' <summary>
   ''' Returns Sort_Param_ID boxed. A Nullable with no value boxes to Nothing, so an unsaved object
   ''' without an ID has a PkId of Nothing.
   ''' </summary>
   Public Overrides ReadOnly Property PkId() As Object
      Get
         Return Sort_Param_ID
      End Get
   End Property

   ''' <summary>
   ''' Loads the dto and accepts the result, so the loaded values become the Original* values.
   ''' </summary>
   Public Sub LoadDataFromDto(ByVal dto As dtoReportSortParam)
      LoadDataFromDto(dto, True)
   End Sub

   ''' <summary>
   ''' The dto must not be Nothing, because its members are read without a check. The values pass
   ''' through the property setters, so only values that differ from the current ones are stored and
   ''' notified. Blank strings from the dto do not replace empty ones already held.
   ''' </summary>
   Public Sub LoadDataFromDto(ByVal dto As dtoReportSortParam, ByVal Accept As Boolean)
      StartDataLoad()
      m_Dto = dto
      Me.DtoGUID = dto.DtoGUID
      Me.IsDeleted = dto.IsDeleted
      Me.Sort_Param_ID = dto.Sort_Param_ID
      Me.Sort_Param_Name_TX = dto.Sort_Param_Name_TX
      Me.Report_ID = dto.Report_ID
      Me.Creat_DT = dto.Creat_DT
      Me.Creat_BY = dto.Creat_BY
      Me.Mod_DT = dto.Mod_DT
      Me.Mod_BY = dto.Mod_BY
      Me.Activ_YN = dto.Activ_YN
      Me.Default_YN = dto.Default_YN
      Me.Sort_Param_CD = dto.Sort_Param_CD
      EndDataLoad()
      ' When Accept is False, the Org fields keep their earlier values, so the loaded data still
      ' differs from the Original* properties. Child dtos load after the accept step either way.
      If Accept Then AcceptChanges()
      LoadDataInChildDtos()
   End Sub

   ''' <summary>
   ''' Builds a new dto on every call. IsInserted takes precedence: an inserted object that also has
   ''' changes sends only IsInserted. An unchanged object leaves both flags at the dto's defaults.
   ''' </summary>
   Public Function GetDto() As dtoReportSortParam
      m_Dto = New dtoReportSortParam
      m_Dto.DtoGUID = Me.DtoGUID
      m_Dto.IsDeleted = Me.IsDeleted
      If Me.IsInserted Then
         m_Dto.IsInserted = True
      ElseIf Me.HasChanges Then
         m_Dto.HasChanges = True
      End If

      m_Dto.Sort_Param_ID = Me.Sort_Param_ID
      m_Dto.Sort_Param_Name_TX = Me.Sort_Param_Name_TX
      m_Dto.Report_ID = Me.Report_ID
      m_Dto.Creat_DT = Me.Creat_DT
      m_Dto.Creat_BY = Me.Creat_BY
      m_Dto.Mod_DT = Me.Mod_DT
      m_Dto.Mod_BY = Me.Mod_BY
      m_Dto.Activ_YN = Me.Activ_YN
      m_Dto.Default_YN = Me.Default_YN
      m_Dto.Sort_Param_CD = Me.Sort_Param_CD
      ' Runs after m_Dto has been filled, so the new dto is already in the field when the child
      ' dtos are gathered.
      Me.GetChildDtos()
      Return m_Dto
   End Function


   ''' <summary>
   ''' Copies the ten values through the setters into a fresh object made by the default
   ''' constructor, and gives the copy a new DtoGUID. Sort_Param_ID is copied too, so the clone
   ''' shares the primary key. IsDeleted, ParentList and the Org copy are not copied, and no
   ''' AcceptChanges runs, so the clone's Original* values stay Nothing.
   ''' </summary>
   Public Function GetClone() As ReportSortParam
      Dim clone As New ReportSortParam
      clone.DtoGUID = Guid.NewGuid
      clone.Sort_Param_ID = Sort_Param_ID
      clone.Sort_Param_Name_TX = Sort_Param_Name_TX
      clone.Report_ID = Report_ID
      clone.Creat_DT = Creat_DT
      clone.Creat_BY = Creat_BY
      clone.Mod_DT = Mod_DT
      clone.Mod_BY = Mod_BY
      clone.Activ_YN = Activ_YN
      clone.Default_YN = Default_YN
      clone.Sort_Param_CD = Sort_Param_CD
      Return clone
   End Function
End Class
