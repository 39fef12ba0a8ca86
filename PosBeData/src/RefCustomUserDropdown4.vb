' Represents one entry of a code-and-name reference list, with audit stamps and an active flag, as
' a business object that tracks changes against two saved copies of its values. The plain fields
' hold the live values. BeginEdit saves them into the Old fields for CancelEdit to restore, and
' AcceptChanges saves them into the Org fields read by the Original properties. LoadDataFromDto
' pulls values from a transfer object through setters that only notify on real changes, accepting
' them unless told not to. GetDto builds a new transfer object flagged as inserted or changed, and
' GetClone copies the values into a new object with its own DtoGUID.
Imports GalriVik
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports PosCommon.ApplicationGlobals
Public Class RefCustomUserDropdown4
    Inherits BaseBizDataObject


    ''' <summary>
    ''' Identifier exchanged with the transfer object; a clone receives a newly generated one.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Holds the DTO last loaded from or last produced by GetDto; GetDto overwrites it on every
    ''' call.
    ''' </summary>
    Private m_Dto As PosCommon.dtoRefCustomUserDropdown4


#Region "Standard Properties"
    Private m_Ref_Custom_User_Dropdown_4_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
#End Region

    ''' <summary>
    ''' Values saved when an edit begins so CancelEdit can put them back; stale once the edit ends.
    ''' </summary>
    Private m_OldRef_Custom_User_Dropdown_4_CD As String
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String

    ''' <summary>
    ''' Baseline saved by AcceptChanges and returned by the Original properties; Nothing on a
    ''' field-constructed object until AcceptChanges is called.
    ''' </summary>
    Private m_OrgRef_Custom_User_Dropdown_4_CD As String
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String

    ''' <summary>
    ''' Friend so the collection can set it directly; a cancelled new object uses it to remove
    ''' itself from the list.
    ''' </summary>
    Friend m_ParentList As RefCustomUserDropdown4Collection


    Public Overrides Sub LoadDefaults()

        ' Going through the property raises a notification for the default flag.
        Activ_YN = "Y"

    End Sub

    Public Sub New()
        ' Only this constructor calls LoadNew; the field constructor skips it.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Fills the fields without the setters, so nothing is notified and both saved copies stay
    ''' empty until AcceptChanges is called.
    ''' </summary>
    Public Sub New(
                    ByVal nRef_Custom_User_Dropdown_4_CD As String, _
                    ByVal nName_TX As String, _
                    ByVal nCreat_DT As Nullable(Of Date), _
                    ByVal nCreat_BY As String, _
                    ByVal nMod_DT As Nullable(Of Date), _
                    ByVal nMod_BY As String, _
                    ByVal nActiv_YN As String)
        m_Ref_Custom_User_Dropdown_4_CD = nRef_Custom_User_Dropdown_4_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
    End Sub

    Public Property ParentList() As RefCustomUserDropdown4Collection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As RefCustomUserDropdown4Collection)
            m_ParentList = value
        End Set
    End Property


    ''' <summary>
    ''' Current values become the Original baseline before the base class finishes its own
    ''' acceptance.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Custom_User_Dropdown_4_CD = m_Ref_Custom_User_Dropdown_4_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' Nested BeginEdit calls do not overwrite the saved values, so cancelling restores the
        ' state from before the outermost call.
        If m_Editing = False Then
            m_OldRef_Custom_User_Dropdown_4_CD = m_Ref_Custom_User_Dropdown_4_CD
            m_OldName_TX = m_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' Assigns the fields directly, so restored values raise no notifications; if no edit is
        ' open nothing is restored.
        If m_Editing = True Then
            m_Ref_Custom_User_Dropdown_4_CD = m_OldRef_Custom_User_Dropdown_4_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If

        ' Not tied to m_Editing: cancelling a new object that has a parent list always removes it
        ' from that list.
        If m_NewObject = True And Not m_ParentList Is Nothing Then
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

#Region "Standard Public Properties"

    Public Property Ref_Custom_User_Dropdown_4_CD() As String
        Get
            Return m_Ref_Custom_User_Dropdown_4_CD
        End Get
        Set(ByVal Value As String)

            ' Treats Nothing and "" as one empty value. Assignment and notification happen only
            ' for empty to text, text to empty, or text to different text. For instance, "" then
            ' Nothing leaves "" with no event, and "K1" then "k1" is a change because the
            ' comparison is case-sensitive.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Custom_User_Dropdown_4_CD) Then
                m_Ref_Custom_User_Dropdown_4_CD = Value
                NotifyPropertyChanged("Ref_Custom_User_Dropdown_4_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Custom_User_Dropdown_4_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Custom_User_Dropdown_4_CD = Value
                NotifyPropertyChanged("Ref_Custom_User_Dropdown_4_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Custom_User_Dropdown_4_CD) AndAlso Not Value.Equals(m_Ref_Custom_User_Dropdown_4_CD) Then
                m_Ref_Custom_User_Dropdown_4_CD = Value
                NotifyPropertyChanged("Ref_Custom_User_Dropdown_4_CD")
            End If

        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)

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

    Public Property Creat_DT() As Nullable(Of Date)
        Get
            ' Gives back Nothing when unset, otherwise the date, which matches the stored
            ' nullable.
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))

            ' Mirrors the string rule with HasValue. Two dates on the same day that differ by one
            ' second are unequal, so the new one is stored and notified.
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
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

            ' Same rule as the code setter: setting Nothing over "" changes nothing.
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

    Public Property Mod_DT() As Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))

            ' Assigns only when a value appears, disappears, or differs from the stored date.
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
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

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)

            ' No check limits this to "Y" or "N"; any non-empty text is kept, and case differences
            ' count as changes.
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

#End Region

#Region "Original Properties"

    ''' <summary>
    ''' Values as of the last AcceptChanges, independent of any open edit.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Custom_User_Dropdown_4_CD() As String
        Get
            Return m_OrgRef_Custom_User_Dropdown_4_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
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

#End Region

    ' Generate a PkId Value for this object
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' The code doubles as the key, so it is Nothing or empty until a code is set.
            Return Ref_Custom_User_Dropdown_4_CD
        End Get
    End Property

    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefCustomUserDropdown4)
        ' Passing True means the loaded values become the Original baseline.
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefCustomUserDropdown4, ByVal Accept As Boolean)

        ' Each value passes through its setter inside the data-load bracket, so a Nothing in the
        ' DTO does not replace an empty string already held, and no notification is raised for it.
        StartDataLoad()
        m_Dto = dto

        ' If dto is Nothing this read throws, leaving StartDataLoad called without its matching
        ' EndDataLoad.
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Ref_Custom_User_Dropdown_4_CD = dto.Ref_Custom_User_Dropdown_4_CD
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN

        EndDataLoad()
        ' When Accept is False the Original properties still hold their values from before the
        ' load.
        If Accept = True Then AcceptChanges()

        ' Runs after the optional acceptance, outside the data-load bracket.
        LoadDataInChildDtos()


    End Sub


    Public Function GetDto() As PosCommon.dtoRefCustomUserDropdown4
        'Build and load a new DTO
        m_Dto = New PosCommon.dtoRefCustomUserDropdown4

        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' Only one flag is set: IsInserted wins, so HasChanges stays at its default on an inserted
        ' object even if it was edited.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Ref_Custom_User_Dropdown_4_CD = Ref_Custom_User_Dropdown_4_CD
        ' Name_Tx and Name_TX are the same member because VB ignores case in names.
        m_Dto.Name_Tx = Name_TX
        m_Dto.Creat_Dt = Creat_DT
        m_Dto.Creat_By = Creat_BY
        m_Dto.Mod_Dt = Mod_DT
        m_Dto.Mod_By = Mod_BY
        m_Dto.Activ_Yn = Activ_YN

        ' Runs after the object's own values have been copied onto m_Dto.
        GetChildDtos()

        Return m_Dto


    End Function

    Public Function GetClone() As RefCustomUserDropdown4
        ' LoadNew runs in the clone's constructor before the values are copied through the
        ' setters; deletion state, ParentList and the Original values are not copied.
        Dim clone As New RefCustomUserDropdown4
        ' The clone never shares the source's DtoGUID.
        clone.DtoGUID = System.Guid.NewGuid
        clone.Ref_Custom_User_Dropdown_4_CD = Ref_Custom_User_Dropdown_4_CD
        clone.Name_TX = Name_TX
        clone.Creat_DT = Creat_DT
        clone.Creat_BY = Creat_BY
        clone.Mod_DT = Mod_DT
        clone.Mod_BY = Mod_BY
        clone.Activ_YN = Activ_YN
        Return clone
    End Function


End Class
