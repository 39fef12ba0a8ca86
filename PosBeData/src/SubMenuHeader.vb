' Holds one submenu header record as an editable business object that tracks three sets of field
' values: the current ones, the snapshot taken by BeginEdit, and the baseline fixed by
' AcceptChanges. LoadDataFromDto fills the current values through the property setters, which
' raise change notifications only on a real change, and then normally fixes the baseline. GetDto
' copies the current values into a fresh DTO and flags it as inserted or changed. CancelEdit
' undoes edits back to the BeginEdit snapshot, and it also detaches a new object from its owning
' collection. GetClone copies the current values into a separate instance that has its own
' DtoGUID.
Imports System.Collections.Generic
Imports GalriVik
Imports PosCommon

''' <summary>
''' Each column is held three times: the current value, an Old copy used for edit rollback, and an
''' Org copy used as the accepted baseline.
''' </summary>
Public Class SubMenuHeader : Inherits BaseBizDataObject
#Region " >>>>>>>>>>>>>>>> PROPERTIES <<<<<<<<<<<<<<<< "
    ''' <summary>
    ''' Stays the same through loading and exporting, so a DTO and the object built from it carry
    ''' the same GUID; GetClone is the only place that makes a new one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Points to the DTO most recently loaded or produced; GetDto replaces it with a new instance
    ''' on every call.
    ''' </summary>
    Private m_Dto As dtoSubMenuHeader

    ''' <summary>
    ''' Current values, read and written by the public properties and exported by GetDto.
    ''' </summary>
    Private m_Sub_Menu_Header_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Layout_FilePath_TX As String
    Private m_Activ_YN As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Ref_Sub_Menu_Type_CD As String
    Private m_Sub_Menu_No_TX As String
    Private m_SLAction_TX As String
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_Layout_Json_TX As String

    ''' <summary>
    ''' Snapshot taken by BeginEdit and restored by CancelEdit; it is meaningful only while
    ''' m_Editing is True.
    ''' </summary>
    Private m_OldSub_Menu_Header_ID As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldLayout_FilePath_TX As String
    Private m_OldActiv_YN As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldRef_Sub_Menu_Type_CD As String
    Private m_OldSub_Menu_No_TX As String
    Private m_OldSLAction_TX As String
    Private m_OldStore_ID As Nullable(Of Decimal)
    Private m_OldLayout_Json_TX As String

    ''' <summary>
    ''' Baseline set by AcceptChanges and exposed read-only through the Original properties; nothing
    ''' else in this class writes it.
    ''' </summary>
    Private m_OrgSub_Menu_Header_ID As Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgLayout_FilePath_TX As String
    Private m_OrgActiv_YN As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgRef_Sub_Menu_Type_CD As String
    Private m_OrgSub_Menu_No_TX As String
    Private m_OrgSLAction_TX As String
    Private m_OrgStore_ID As Nullable(Of Decimal)
    Private m_OrgLayout_Json_TX As String

    ''' <summary>
    ''' Friend, so the owning collection can set it directly; CancelEdit uses it to take a new
    ''' object out of that list.
    ''' </summary>
    Friend m_ParentList As SubMenuHeaderCollection
    Public Property ParentList As SubMenuHeaderCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As SubMenuHeaderCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current value into the Org baseline before the base class runs its own accept
    ''' logic, so the Original properties match the values just accepted.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgSub_Menu_Header_ID = m_Sub_Menu_Header_ID
        m_OrgName_TX = m_Name_TX
        m_OrgLayout_FilePath_TX = m_Layout_FilePath_TX
        m_OrgActiv_YN = m_Activ_YN
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgRef_Sub_Menu_Type_CD = m_Ref_Sub_Menu_Type_CD
        m_OrgSub_Menu_No_TX = m_Sub_Menu_No_TX
        m_OrgSLAction_TX = m_SLAction_TX
        m_OrgStore_ID = m_Store_ID
        m_OrgLayout_Json_TX = m_Layout_Json_TX
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The snapshot is taken only when no edit is open, so a nested BeginEdit call does not
    ''' overwrite the values that CancelEdit will restore.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If m_Editing = False Then
            m_OldSub_Menu_Header_ID = m_Sub_Menu_Header_ID
            m_OldName_TX = m_Name_TX
            m_OldLayout_FilePath_TX = m_Layout_FilePath_TX
            m_OldActiv_YN = m_Activ_YN
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldRef_Sub_Menu_Type_CD = m_Ref_Sub_Menu_Type_CD
            m_OldSub_Menu_No_TX = m_Sub_Menu_No_TX
            m_OldSLAction_TX = m_SLAction_TX
            m_OldStore_ID = m_Store_ID
            m_OldLayout_Json_TX = m_Layout_Json_TX
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the BeginEdit snapshot only if an edit is open; a second CancelEdit call changes no
    ''' fields.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing = True Then
            m_Sub_Menu_Header_ID = m_OldSub_Menu_Header_ID
            m_Name_TX = m_OldName_TX
            m_Layout_FilePath_TX = m_OldLayout_FilePath_TX
            m_Activ_YN = m_OldActiv_YN
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Ref_Sub_Menu_Type_CD = m_OldRef_Sub_Menu_Type_CD
            m_Sub_Menu_No_TX = m_OldSub_Menu_No_TX
            m_SLAction_TX = m_OldSLAction_TX
            m_Store_ID = m_OldStore_ID
            m_Layout_Json_TX = m_OldLayout_Json_TX
        End If
        ' This removal does not depend on m_Editing, so a new object that belongs to a list leaves
        ' that list on any CancelEdit call. The fields are restored directly, bypassing the
        ' setters, so no change notifications are raised for them.
        If m_NewObject = True And m_ParentList Is Nothing = False Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

    ''' <summary>
    ''' A plain setter with no change check and no notification, unlike the data columns below.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' Returning Nothing when HasValue is False gives the same result as returning the field
    ''' itself; the caller gets an empty Nullable either way.
    ''' </summary>
    Public Property Sub_Menu_Header_ID() As Nullable(Of Decimal)
        Get
            If m_Sub_Menu_Header_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Sub_Menu_Header_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' The three branches raise a notification only for empty→value, value→empty, or
            ' value→different value. For example, 5 then 5 raises nothing, 5 then 7 raises one
            ' notification, and Nothing then Nothing raises nothing.
            If Value.HasValue = True And m_Sub_Menu_Header_ID.HasValue = False Then
                m_Sub_Menu_Header_ID = Value
                NotifyPropertyChanged("Sub_Menu_Header_ID")
            ElseIf m_Sub_Menu_Header_ID.HasValue = True And Value.HasValue = False Then
                m_Sub_Menu_Header_ID = Value
                NotifyPropertyChanged("Sub_Menu_Header_ID")
            ElseIf Value.HasValue AndAlso m_Sub_Menu_Header_ID.HasValue AndAlso Not Value.Equals(m_Sub_Menu_Header_ID) Then
                m_Sub_Menu_Header_ID = Value
                NotifyPropertyChanged("Sub_Menu_Header_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Null and empty strings count as the same state. Setting "" when the field is Nothing stores
    ''' nothing and raises no notification, so the field stays Nothing. Setting "" over "A" stores
    ''' "" and raises a notification.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Name_TX) = True Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf String.IsNullOrEmpty(m_Name_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Name_TX) = False AndAlso Not Value.Equals(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    Public Property Layout_FilePath_TX() As String
        Get
            Return m_Layout_FilePath_TX
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Layout_FilePath_TX) = True Then
                m_Layout_FilePath_TX = Value
                NotifyPropertyChanged("Layout_FilePath_TX")
            ElseIf String.IsNullOrEmpty(m_Layout_FilePath_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_Layout_FilePath_TX = Value
                NotifyPropertyChanged("Layout_FilePath_TX")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Layout_FilePath_TX) = False AndAlso Not Value.Equals(m_Layout_FilePath_TX) Then
                m_Layout_FilePath_TX = Value
                NotifyPropertyChanged("Layout_FilePath_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same null/empty rules as Name_TX. No check limits the value to any set of codes; any
    ''' non-empty string is accepted.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Activ_YN) = True Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf String.IsNullOrEmpty(m_Activ_YN) = False And String.IsNullOrEmpty(Value) = True Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Activ_YN) = False AndAlso Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nullable(Of DateTime).Equals compares the DateTime values, and DateTime equality looks only
    ''' at Ticks. Two times with the same ticks but a different Kind therefore count as unchanged.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If m_Mod_DT.HasValue = False Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue = True And m_Mod_DT.HasValue = False Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue = True And Value.HasValue = False Then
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
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Mod_BY) = True Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf String.IsNullOrEmpty(m_Mod_BY) = False And String.IsNullOrEmpty(Value) = True Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Mod_BY) = False AndAlso Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If m_Creat_DT.HasValue = False Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue = True And m_Creat_DT.HasValue = False Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue = True And Value.HasValue = False Then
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
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Creat_BY) = True Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf String.IsNullOrEmpty(m_Creat_BY) = False And String.IsNullOrEmpty(Value) = True Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Creat_BY) = False AndAlso Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    Public Property Ref_Sub_Menu_Type_CD() As String
        Get
            Return m_Ref_Sub_Menu_Type_CD
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Ref_Sub_Menu_Type_CD) = True Then
                m_Ref_Sub_Menu_Type_CD = Value
                NotifyPropertyChanged("Ref_Sub_Menu_Type_CD")
            ElseIf String.IsNullOrEmpty(m_Ref_Sub_Menu_Type_CD) = False And String.IsNullOrEmpty(Value) = True Then
                m_Ref_Sub_Menu_Type_CD = Value
                NotifyPropertyChanged("Ref_Sub_Menu_Type_CD")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Ref_Sub_Menu_Type_CD) = False AndAlso Not Value.Equals(m_Ref_Sub_Menu_Type_CD) Then
                m_Ref_Sub_Menu_Type_CD = Value
                NotifyPropertyChanged("Ref_Sub_Menu_Type_CD")
            End If
        End Set
    End Property
    Public Property Sub_Menu_No_TX() As String
        Get
            Return m_Sub_Menu_No_TX
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Sub_Menu_No_TX) = True Then
                m_Sub_Menu_No_TX = Value
                NotifyPropertyChanged("Sub_Menu_No_TX")
            ElseIf String.IsNullOrEmpty(m_Sub_Menu_No_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_Sub_Menu_No_TX = Value
                NotifyPropertyChanged("Sub_Menu_No_TX")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Sub_Menu_No_TX) = False AndAlso Not Value.Equals(m_Sub_Menu_No_TX) Then
                m_Sub_Menu_No_TX = Value
                NotifyPropertyChanged("Sub_Menu_No_TX")
            End If
        End Set
    End Property
    Public Property SLAction_TX() As String
        Get
            Return m_SLAction_TX
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_SLAction_TX) = True Then
                m_SLAction_TX = Value
                NotifyPropertyChanged("SLAction_TX")
            ElseIf String.IsNullOrEmpty(m_SLAction_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_SLAction_TX = Value
                NotifyPropertyChanged("SLAction_TX")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_SLAction_TX) = False AndAlso Not Value.Equals(m_SLAction_TX) Then
                m_SLAction_TX = Value
                NotifyPropertyChanged("SLAction_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Decimal equality ignores scale, so setting 1.00 when the field holds 1.0 counts as no
    ''' change, and the stored value keeps its old scale.
    ''' </summary>
    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            If m_Store_ID.HasValue = False Then
                Return Nothing
            Else
                Return m_Store_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue = True And m_Store_ID.HasValue = False Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue = True And Value.HasValue = False Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf Value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not Value.Equals(m_Store_ID) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property
    Public Property Layout_Json_TX() As String
        Get
            Return m_Layout_Json_TX
        End Get
        Set(ByVal Value As String)
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Layout_Json_TX) = True Then
                m_Layout_Json_TX = Value
                NotifyPropertyChanged("Layout_Json_TX")
            ElseIf String.IsNullOrEmpty(m_Layout_Json_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_Layout_Json_TX = Value
                NotifyPropertyChanged("Layout_Json_TX")
            ElseIf String.IsNullOrEmpty(Value) = False AndAlso String.IsNullOrEmpty(m_Layout_Json_TX) = False AndAlso Not Value.Equals(m_Layout_Json_TX) Then
                m_Layout_Json_TX = Value
                NotifyPropertyChanged("Layout_Json_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' These return the Org baseline, which is set only by AcceptChanges, so they reflect the last
    ''' accepted state rather than the BeginEdit snapshot.
    ''' </summary>
    Public ReadOnly Property OriginalSub_Menu_Header_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgSub_Menu_Header_ID
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalLayout_FilePath_TX() As String
        Get
            Return m_OrgLayout_FilePath_TX
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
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
    Public ReadOnly Property OriginalRef_Sub_Menu_Type_CD() As String
        Get
            Return m_OrgRef_Sub_Menu_Type_CD
        End Get
    End Property
    Public ReadOnly Property OriginalSub_Menu_No_TX() As String
        Get
            Return m_OrgSub_Menu_No_TX
        End Get
    End Property
    Public ReadOnly Property OriginalSLAction_TX() As String
        Get
            Return m_OrgSLAction_TX
        End Get
    End Property
    Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property
    Public ReadOnly Property OriginalLayout_Json_TX() As String
        Get
            Return m_OrgLayout_Json_TX
        End Get
    End Property
    ''' <summary>
    ''' The key is the nullable Sub_Menu_Header_ID, so an object that has not been assigned an ID
    ''' returns Nothing here.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.Sub_Menu_Header_ID
        End Get
    End Property

    ''' <summary>
    ''' Defaults Accept to True, so the loaded values become the accepted baseline straight away.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoSubMenuHeader)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Values go through the property setters, so their null/empty and equality rules apply. A DTO
    ''' field of "" loaded over a Nothing field leaves the field as Nothing.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoSubMenuHeader, ByVal Accept As Boolean)
        ' StartDataLoad and EndDataLoad enclose all setter calls, so every notification raised by
        ' the load happens between them.
        StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted is taken from the DTO, but IsInserted and HasChanges are not read back here.
        Me.IsDeleted = dto.IsDeleted
        Me.Sub_Menu_Header_ID = dto.Sub_Menu_Header_ID
        Me.Name_TX = dto.Name_TX
        Me.Layout_FilePath_TX = dto.Layout_FilePath_TX
        Me.Activ_YN = dto.Activ_YN
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Ref_Sub_Menu_Type_CD = dto.Ref_Sub_Menu_Type_CD
        Me.Sub_Menu_No_TX = dto.Sub_Menu_No_TX
        Me.SLAction_TX = dto.SLAction_TX
        Me.Store_ID = dto.Store_ID
        Me.Layout_Json_TX = dto.Layout_Json_TX
        EndDataLoad()
        ' AcceptChanges runs after EndDataLoad, so the baseline is fixed only once all fields are
        ' loaded. With Accept False, the Original properties keep their previous values.
        If Accept = True Then AcceptChanges()
        ' Child DTOs are loaded last, after this record's own fields and baseline are in place.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new DTO on each call rather than reusing the loaded one, and stores it in m_Dto.
    ''' </summary>
    Public Function GetDto() As dtoSubMenuHeader
        m_Dto = New dtoSubMenuHeader
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' At most one flag is set, and inserted takes precedence. An object that is both inserted
        ' and changed exports with IsInserted True and HasChanges left unset.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Sub_Menu_Header_ID = Sub_Menu_Header_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Layout_FilePath_TX = Layout_FilePath_TX
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Ref_Sub_Menu_Type_CD = Ref_Sub_Menu_Type_CD
        m_Dto.Sub_Menu_No_TX = Sub_Menu_No_TX
        m_Dto.SLAction_TX = SLAction_TX
        m_Dto.Store_ID = Store_ID
        m_Dto.Layout_Json_TX = Layout_Json_TX
        ' Runs after every field has been copied, while m_Dto already holds the new DTO that this
        ' method returns.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' The copy is made through the clone's property setters. IsDeleted, the Org baseline, the Old
    ''' snapshot and ParentList are not copied.
    ''' </summary>
    Public Function GetClone() As SubMenuHeader
        Dim c As New SubMenuHeader

        ' A new GUID keeps the clone from being matched to the source object's DTO.
        c.DtoGUID = Guid.NewGuid
        c.Sub_Menu_Header_ID = Me.Sub_Menu_Header_ID
        c.Name_TX = Me.Name_TX
        c.Layout_FilePath_TX = Me.Layout_FilePath_TX
        c.Activ_YN = Me.Activ_YN
        c.Mod_DT = Me.Mod_DT
        c.Mod_BY = Me.Mod_BY
        c.Creat_DT = Me.Creat_DT
        c.Creat_BY = Me.Creat_BY
        c.Ref_Sub_Menu_Type_CD = Me.Ref_Sub_Menu_Type_CD
        c.Sub_Menu_No_TX = Me.Sub_Menu_No_TX
        c.SLAction_TX = Me.SLAction_TX
        c.Store_ID = Me.Store_ID
        c.Layout_Json_TX = Me.Layout_Json_TX

        Return c
    End Function
#End Region

#Region " >>>>>>>>>>>>>>>> CONSTRUCTORS <<<<<<<<<<<<<<<< "
    ''' <summary>
    ''' Routes construction through the inherited LoadNew; GetClone relies on this constructor.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly, so no setter rules or notifications apply, and LoadNew is not
    ''' called. The Org baseline stays empty until AcceptChanges runs, so every Original property
    ''' returns Nothing before that.
    ''' </summary>
    Public Sub New(ByVal nSub_Menu_Header_ID As Nullable(Of Decimal), ByVal nName_TX As String, ByVal nLayout_FilePath_TX As String, ByVal nActiv_YN As String _
            , ByVal nMod_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nCreat_DT As Nullable(Of DateTime), ByVal nCreat_BY As String _
            , ByVal nRef_Sub_Menu_Type_CD As String, ByVal nSub_Menu_No_TX As String, ByVal nSLAction_TX As String, ByVal nStore_ID As Nullable(Of Decimal), ByVal nLayout_Json_TX As String)
        m_Sub_Menu_Header_ID = nSub_Menu_Header_ID
        m_Name_TX = nName_TX
        m_Layout_FilePath_TX = nLayout_FilePath_TX
        m_Activ_YN = nActiv_YN
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Ref_Sub_Menu_Type_CD = nRef_Sub_Menu_Type_CD
        m_Sub_Menu_No_TX = nSub_Menu_No_TX
        m_SLAction_TX = nSLAction_TX
        m_Store_ID = nStore_ID
        m_Layout_Json_TX = nLayout_Json_TX
    End Sub
#End Region

End Class
