' Keeps one record of a code, a name, creation and modification stamps and an active flag, in
' three copies: current values behind the properties, an edit snapshot that BeginEdit takes and
' CancelEdit restores, and a baseline that AcceptChanges records and the Original properties
' expose. LoadDataFromDto copies a transfer object in through the setters and accepts it as the
' baseline unless told otherwise. GetDto produces a new transfer object from the current values
' with insert, change and delete flags. A parent collection, when set, lets CancelEdit remove a
' record flagged as new.
Imports System.ComponentModel
Imports GalriVik
Imports System.Collections.ObjectModel

Public Class RefCustomUserDropdown17
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Identity carried in the transfer object; a clone receives a newly generated GUID rather than
    ''' this one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds whichever transfer object was last loaded or built; GetDto swaps in a new instance on
    ''' each call.
    ''' </summary>
    Private m_Dto As PosCommon.dtorefCustomUserDropdown17
    ''' <summary>
    ''' Current values; the properties write these only when a value actually differs.
    ''' </summary>
    Private m_Ref_Custom_User_Dropdown_17_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Edit snapshot, captured by the first BeginEdit of an edit and written back by CancelEdit.
    ''' </summary>
    Private m_OldRef_Custom_User_Dropdown_17_CD As String
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    ''' <summary>
    ''' Baseline, written only by AcceptChanges and read back through the Original properties.
    ''' </summary>
    Private m_OrgRef_Custom_User_Dropdown_17_CD As String
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    ''' <summary>
    ''' Owning collection, if any; Friend access lets same-assembly code assign it without the
    ''' property. CancelEdit removes a new record from it.
    ''' </summary>
    Friend m_ParentList As refCustomUserDropdown17Collection

    ''' <summary>
    ''' Goes through the Activ_YN setter: an empty flag becomes "Y" with a notification, while a
    ''' flag already holding "Y" stays silent.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' Leaves initialisation of a new record to the inherited LoadNew; GetClone creates its copies
    ''' this way.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly, skipping the setters, so nothing is notified, LoadNew does not
    ''' run, and the baseline and edit snapshot remain empty until AcceptChanges or BeginEdit.
    ''' </summary>
    Public Sub New( _
            ByVal nRef_Custom_User_Dropdown_17_CD As String, _
            ByVal nName_TX As String, _
            ByVal nCreat_DT As Nullable(Of DateTime), _
            ByVal nCreat_BY As String, _
            ByVal nMod_DT As Nullable(Of DateTime), _
            ByVal nMod_BY As String, _
            ByVal nActiv_YN As String)
        m_Ref_Custom_User_Dropdown_17_CD = nRef_Custom_User_Dropdown_17_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
    End Sub

    Public Property ParentList As refCustomUserDropdown17Collection
        Get
            Return m_ParentList
        End Get
        Set(value As refCustomUserDropdown17Collection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies current values into the baseline before the base accept step runs, so that step
    ''' already sees the updated Original values.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Custom_User_Dropdown_17_CD = m_Ref_Custom_User_Dropdown_17_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The snapshot is taken only when no edit is open, so a second BeginEdit does not overwrite
    ''' it: with Name_TX "X", BeginEdit, change to "Y", BeginEdit, CancelEdit gives back "X".
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldRef_Custom_User_Dropdown_17_CD = m_Ref_Custom_User_Dropdown_17_CD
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
    ''' Writes the snapshot back into the fields without the setters, so the rollback raises no
    ''' change notifications; with no edit open, values are left as they are.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Ref_Custom_User_Dropdown_17_CD = m_OldRef_Custom_User_Dropdown_17_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If
        ' Being outside the editing check, this removes a record flagged new from its collection
        ' on any CancelEdit, whether or not BeginEdit came first.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Returned as PkId, so a new code means a new reported key.
    ''' </summary>
    Public Property Ref_Custom_User_Dropdown_17_CD As String
        Get
            Return m_Ref_Custom_User_Dropdown_17_CD
        End Get
        Set(value As String)
            ' Null and empty are treated alike and only a real change notifies. Nothing to ""
            ' leaves Nothing stored and silent; "Q1" to "Q1" stays silent; "Q1" to Nothing stores
            ' Nothing and notifies; "Q1" to "q1" notifies, since Equals compares case-sensitively.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Custom_User_Dropdown_17_CD) Then
                ' Adding a value where no value existed.
                m_Ref_Custom_User_Dropdown_17_CD = value
                NotifyPropertyChanged("Ref_Custom_User_Dropdown_17_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Custom_User_Dropdown_17_CD) And String.IsNullOrEmpty(value) Then
                ' Clearing a value that had existed.
                m_Ref_Custom_User_Dropdown_17_CD = value
                NotifyPropertyChanged("Ref_Custom_User_Dropdown_17_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Custom_User_Dropdown_17_CD) AndAlso (Not value.Equals(m_Ref_Custom_User_Dropdown_17_CD)) Then
                ' Changing a value.
                m_Ref_Custom_User_Dropdown_17_CD = value
                NotifyPropertyChanged("Ref_Custom_User_Dropdown_17_CD")
            End If
        End Set
    End Property

    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            ' Follows the code setter: no notification for null versus empty or for an equal
            ' string.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                ' Adding a value where no value existed.
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                ' Clearing a value that had existed.
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso (Not value.Equals(m_Name_TX)) Then
                ' Changing a value.
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Public Property Creat_DT As Nullable(Of DateTime)
        Get
            ' Nothing when unset, otherwise a Nullable holding the same DateTime value.
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(m_Creat_DT.Value)
            End If

        End Get
        Set(value As Nullable(Of DateTime))
            ' The three cases match the string setters but test HasValue; with both sides set,
            ' Equals compares the DateTime values, so re-assigning the same instant stays silent.
            If value.HasValue And Not m_Creat_DT.HasValue Then
                ' Adding a value where no value existed.
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not value.HasValue Then
                ' Clearing a value that had existed.
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso (Not value.Equals(m_Creat_DT)) Then
                ' Changing a value.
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
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                ' Adding a value where no value existed.
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                ' Clearing a value that had existed.
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso (Not value.Equals(m_Creat_BY)) Then
                ' Changing a value.
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT As Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(m_Mod_DT.Value)
            End If

        End Get
        Set(value As Nullable(Of DateTime))
            If value.HasValue And Not m_Mod_DT.HasValue Then
                ' Adding a value where no value existed.
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
                ' Clearing a value that had existed.
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso (Not value.Equals(m_Mod_DT)) Then
                ' Changing a value.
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
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                ' Adding a value where no value existed.
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                ' Clearing a value that had existed.
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso (Not value.Equals(m_Mod_BY)) Then
                ' Changing a value.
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
            ' LoadDefaults sets "Y"; other non-empty strings are stored unchanged.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                ' Adding a value where no value existed.
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                ' Clearing a value that had existed.
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso (Not value.Equals(m_Activ_YN)) Then
                ' Changing a value.
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reflects the last AcceptChanges; stays Nothing until that has run, even if the constructor
    ''' was given values.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Custom_User_Dropdown_17_CD As String
        Get
            Return m_OrgRef_Custom_User_Dropdown_17_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT As Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT As Nullable(Of DateTime)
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
    ''' Key is the code, via its property; Nothing until one is set.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Ref_Custom_User_Dropdown_17_CD
        End Get
    End Property

    ''' <summary>
    ''' Shortcut that loads and accepts, leaving the Original values equal to the transfer object.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtorefCustomUserDropdown17)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' A Nothing transfer object fails on its first member read. Each value passes through its
    ''' setter between StartDataLoad and EndDataLoad, so null-versus-empty differences are ignored:
    ''' a Nothing name in the transfer object keeps an empty name already held here.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtorefCustomUserDropdown17, ByVal Accept As Boolean)
        StartDataLoad()
        ' Assigned first, so m_Dto points at this transfer object for the remainder of the load.
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Ref_Custom_User_Dropdown_17_CD = dto.Ref_Custom_User_Dropdown_17_CD
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN

        EndDataLoad()
        ' Accepted only after EndDataLoad; passing False keeps the previous baseline in the
        ' Original properties beside the newly loaded current values.
        If Accept Then AcceptChanges()
        ' Called in both the accepted and unaccepted cases.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' A new transfer object is created on each call; the one kept from loading is not reused.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtorefCustomUserDropdown17
        m_Dto = New PosCommon.dtorefCustomUserDropdown17
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' An inserted record reports only IsInserted, even when it also has changes; HasChanges
        ' then keeps its initial value.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Ref_Custom_User_Dropdown_17_CD = Ref_Custom_User_Dropdown_17_CD
        m_Dto.Name_TX = Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        ' Called once every field is set, with m_Dto already holding the object about to be
        ' returned.
        GetChildDtos()

        Return m_Dto
    End Function

    ''' <summary>
    ''' Returns a new instance of this class, with its own unique
    ''' GUID value. This allows the object to be added to a collection.
    ''' </summary>
    Public Function GetClone() As RefCustomUserDropdown17
        ' Made by the parameterless constructor and filled through the setters, so the clone
        ' notifies on its own. The code is copied, so PkId matches the source, but IsDeleted,
        ' ParentList, the baseline and any edit snapshot are not carried over.
        Dim clone As New RefCustomUserDropdown17()
        clone.DtoGUID = System.Guid.NewGuid
        clone.Ref_Custom_User_Dropdown_17_CD = Ref_Custom_User_Dropdown_17_CD
        clone.Name_TX = Name_TX
        clone.Creat_DT = Creat_DT
        clone.Creat_BY = Creat_BY
        clone.Mod_DT = Mod_DT
        clone.Mod_BY = Mod_BY
        clone.Activ_YN = Activ_YN

        Return clone
    End Function


End Class
