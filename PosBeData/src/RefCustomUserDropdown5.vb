' Wraps one row of a code-and-name reference list as an editable business object built on
' BaseBizDataObject, and converts it to and from dtoRefCustomUserDropdown5. Each column is held
' three times: the live value, an edit snapshot that BeginEdit takes and CancelEdit restores, and
' an accepted baseline that AcceptChanges sets and the Original properties expose. LoadDataFromDto
' pushes DTO values through the property setters between StartDataLoad and EndDataLoad, then
' optionally accepts them. GetDto builds a fresh DTO from the current values. Setters raise
' NotifyPropertyChanged only when a value really changes, and they treat Nothing and an empty
' string as the same value.
Imports GalriVik
Imports PosCommon

Public Class RefCustomUserDropdown5
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Identifier carried to and from the DTO; GetClone gives the copy a new one instead of reusing
    ''' this one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the last DTO passed to LoadDataFromDto or built by GetDto; GetDto replaces it on every
    ''' call.
    ''' </summary>
    Private m_Dto As dtoRefCustomUserDropdown5

    ''' <summary>
    ''' Live column values, read and written through the public properties below.
    ''' </summary>
    Private m_Ref_Custom_User_Dropdown_5_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As DateTime?
    Private m_Creat_BY As String
    Private m_Mod_DT As DateTime?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    ''' <summary>
    ''' Edit snapshot of the live values, taken by the first BeginEdit and written back by
    ''' CancelEdit.
    ''' </summary>
    Private m_OldRef_Custom_User_Dropdown_5_CD As String
    Private m_OldName_TX As String
    Private m_OldCreat_DT As DateTime?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As DateTime?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    ''' <summary>
    ''' Accepted baseline, set only by AcceptChanges; for an object built with the field constructor
    ''' it stays Nothing until AcceptChanges runs.
    ''' </summary>
    Private m_OrgRef_Custom_User_Dropdown_5_CD As String
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As DateTime?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As DateTime?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String

    ''' <summary>
    ''' Assigns through the Activ_YN setter, so a notification is raised only if the value was empty
    ''' or differed from "Y".
    ''' </summary>
    Public Overrides Sub LoadDefaults()

        Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' Parameterless construction runs the base LoadNew; GetClone also starts from this
    ''' constructor.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly, bypassing the setters, so no change notifications fire and
    ''' LoadNew is not called; the Original values remain Nothing.
    ''' </summary>
    Public Sub New(nRef_Custom_User_Dropdown_5_CD As String, nName_TX As String, nCreat_DT As DateTime?, nCreat_BY As String, nMod_DT As DateTime?, nMod_BY As String, nActiv_YN As String)
        m_Ref_Custom_User_Dropdown_5_CD = nRef_Custom_User_Dropdown_5_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
    End Sub

    ''' <summary>
    ''' Friend so the owning collection can set it; CancelEdit uses it to drop a new row from that
    ''' list.
    ''' </summary>
    Friend m_ParentList As RefCustomUserDropdown5Collection
    Public Property ParentList() As RefCustomUserDropdown5Collection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As RefCustomUserDropdown5Collection)
        m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the live values into the baseline before the base class runs its own AcceptChanges,
    ''' so afterwards each Original property equals its live property.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgRef_Custom_User_Dropdown_5_CD = m_Ref_Custom_User_Dropdown_5_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit of a nested series records the snapshot; later calls keep it,
        ' so CancelEdit returns to the state before editing began.
        If Not m_Editing Then
            m_OldRef_Custom_User_Dropdown_5_CD = m_Ref_Custom_User_Dropdown_5_CD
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
    ''' Restores fields directly, without notifications. The removal check below runs whether or not
    ''' an edit was open, so cancelling on a new object held by a list takes it out of that list.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
        m_Ref_Custom_User_Dropdown_5_CD = m_OldRef_Custom_User_Dropdown_5_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If
        ' m_ParentList is dereferenced only inside the block, after the Nothing test has passed.
        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' This code is also the value returned by PkId.
    ''' </summary>
    Public Property Ref_Custom_User_Dropdown_5_CD() As String
        Get
            Return m_Ref_Custom_User_Dropdown_5_CD
        End Get
        Set(ByVal Value As String)
            ' Nothing and "" count as the same empty value: setting "" over Nothing, or Nothing
            ' over "", stores nothing and raises no event. Otherwise the value is stored and
            ' notified when it goes from empty to filled, filled to empty, or between two
            ' different strings; Equals is case-sensitive, so "a" to "A" counts as a change. The
            ' last branch uses AndAlso so Equals is never called on Nothing.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Custom_User_Dropdown_5_CD) Then
                m_Ref_Custom_User_Dropdown_5_CD = Value
                NotifyPropertyChanged("Ref_Custom_User_Dropdown_5_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Custom_User_Dropdown_5_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Custom_User_Dropdown_5_CD = Value
                NotifyPropertyChanged("Ref_Custom_User_Dropdown_5_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Custom_User_Dropdown_5_CD) AndAlso Not Value.Equals(m_Ref_Custom_User_Dropdown_5_CD) Then
                m_Ref_Custom_User_Dropdown_5_CD = Value
                NotifyPropertyChanged("Ref_Custom_User_Dropdown_5_CD")
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Follows the same change rule as the code property, with Nothing and "" treated
            ' alike.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The getter returns Nothing when unset, otherwise a nullable holding the same date.
    ''' </summary>
    Public Property Creat_DT() As DateTime?
        Get
            If Not m_Creat_DT.HasValue() Then
                Return Nothing
            Else
                Return New DateTime?(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal Value As DateTime?)
            ' Both unset means no change. A date appearing, a date being cleared, or two different
            ' dates cause the store and notification; equal dates raise nothing.
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue() And Not Value.HasValue Then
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
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same getter and change rules as Creat_DT.
    ''' </summary>
    Public Property Mod_DT() As DateTime?
        Get
            If Not m_Mod_DT.HasValue() Then
                Return Nothing
            Else
                Return New DateTime?(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal Value As DateTime?)
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue() And Not Value.HasValue Then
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
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same string change rule; LoadDefaults sets it to "Y".
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns the value recorded by the last AcceptChanges, not the live value.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Custom_User_Dropdown_5_CD() As String
        Get
            Return m_OrgRef_Custom_User_Dropdown_5_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As DateTime?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As DateTime?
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
    ''' The key is the code string, so a row whose code is unset has a Nothing or empty key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Ref_Custom_User_Dropdown_5_CD
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts in one step, making the DTO values the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoRefCustomUserDropdown5)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing, since its members are read without a check. With Accept False the
    ''' Original properties keep their previous values instead of taking the loaded ones.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoRefCustomUserDropdown5, Accept As Boolean)

        ' Values pass through the setters inside the StartDataLoad and EndDataLoad bracket, so the
        ' change rules apply: an empty string from the DTO leaves a Nothing field as Nothing, and
        ' an unchanged value raises no notification.
        Me.StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Ref_Custom_User_Dropdown_5_CD = dto.Ref_Custom_User_Dropdown_5_CD
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN

        Me.EndDataLoad()
        ' Accepting only after EndDataLoad records the fully loaded values as the baseline.
        If Accept = True Then
            AcceptChanges()
        End If

        ' Child DTOs are loaded last, once this object's own values and baseline are set.
        Me.LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' A new DTO is built on each call, so a DTO returned earlier is not updated by later edits.
    ''' </summary>
    Public Function GetDto() As dtoRefCustomUserDropdown5
        m_Dto = New dtoRefCustomUserDropdown5
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' An inserted row sets only IsInserted, and HasChanges is set only for a row that is not
        ' inserted, so this code never sets both flags. Example: a row that is inserted and then
        ' edited gives IsInserted True with HasChanges left at its default.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        Else
            If Me.HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If

        m_Dto.Ref_Custom_User_Dropdown_5_CD = Ref_Custom_User_Dropdown_5_CD
        m_Dto.Name_TX = Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN

        ' Runs after m_Dto holds the new DTO and all of its column values are filled.
        GetChildDtos()
        Return m_Dto
    End Function

    Public Function GetClone() As RefCustomUserDropdown5
        ' The copy gets a fresh DtoGUID and the current column values through its setters;
        ' IsDeleted, the parent list and the Original baseline are not carried over.
        Return New RefCustomUserDropdown5() With {
            .DtoGUID = System.Guid.NewGuid,
            .Ref_Custom_User_Dropdown_5_CD = Ref_Custom_User_Dropdown_5_CD,
            .Name_TX = Name_TX,
            .Creat_DT = Creat_DT,
            .Creat_BY = Creat_BY,
            .Mod_DT = Mod_DT,
            .Mod_BY = Mod_BY,
            .Activ_YN = Activ_YN
        }
    End Function

End Class
