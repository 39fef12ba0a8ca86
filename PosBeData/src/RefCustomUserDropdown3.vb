' Holds one row of a code-and-name reference list, with creation and modification stamps and an
' active flag, as a business object that tracks changes against two snapshots. The current values
' sit in the plain fields. BeginEdit copies them into the Old fields so CancelEdit can roll back,
' and AcceptChanges copies them into the Org fields that the Original properties expose.
' LoadDataFromDto fills the object from a transfer object through the change-detecting setters and
' accepts the result by default. GetDto goes the other way, building a fresh transfer object
' marked as inserted or changed, and GetClone copies the values into a new object under a new
' DtoGUID.
Imports GalriVik
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports PosCommon.ApplicationGlobals
Public Class RefCustomUserDropdown3
    Inherits BaseBizDataObject


    ''' <summary>
    ''' Identifier carried to and from the transfer object; GetClone gives each copy a new one
    ''' instead of sharing it.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Last transfer object read by LoadDataFromDto or built by GetDto; every GetDto call replaces
    ''' it.
    ''' </summary>
    Private m_Dto As PosCommon.dtoRefCustomUserDropdown3


#Region "Standard Properties"
    Private m_Ref_Custom_User_Dropdown_3_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
#End Region

    ''' <summary>
    ''' Edit snapshot written by BeginEdit and read back by CancelEdit; it only holds meaningful
    ''' values while an edit is open.
    ''' </summary>
    Private m_OldRef_Custom_User_Dropdown_3_CD As String
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String

    ''' <summary>
    ''' Accepted baseline written by AcceptChanges and read through the Original properties; on an
    ''' object built with the field constructor it stays Nothing until AcceptChanges runs.
    ''' </summary>
    Private m_OrgRef_Custom_User_Dropdown_3_CD As String
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String

    ''' <summary>
    ''' Friend so the owning collection can attach itself directly; CancelEdit uses it to take a
    ''' new, cancelled object out of that list.
    ''' </summary>
    Friend m_ParentList As RefCustomUserDropdown3Collection


    Public Overrides Sub LoadDefaults()

        ' Set through the Activ_YN property rather than the field, so the default raises a
        ' property notification like any other change.
        Activ_YN = "Y"

    End Sub

    Public Sub New()
        ' LoadNew runs only on this path; the field constructor below does not call it.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly, so no notifications are raised and neither snapshot is filled;
    ''' call AcceptChanges afterwards if the Original properties should report these values.
    ''' </summary>
    Public Sub New(
                    ByVal nRef_Custom_User_Dropdown_3_CD As String, _
                    ByVal nName_TX As String, _
                    ByVal nCreat_DT As Nullable(Of Date), _
                    ByVal nCreat_BY As String, _
                    ByVal nMod_DT As Nullable(Of Date), _
                    ByVal nMod_BY As String, _
                    ByVal nActiv_YN As String)
        m_Ref_Custom_User_Dropdown_3_CD = nRef_Custom_User_Dropdown_3_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
    End Sub

    Public Property ParentList() As RefCustomUserDropdown3Collection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As RefCustomUserDropdown3Collection)
            m_ParentList = value
        End Set
    End Property


    ''' <summary>
    ''' Makes the current values the new baseline for the Original properties before the base class
    ''' does its own acceptance.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Custom_User_Dropdown_3_CD = m_Ref_Custom_User_Dropdown_3_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit captures values; a second call during the same edit keeps the
        ' earlier snapshot, so CancelEdit returns to the state before the first call.
        If m_Editing = False Then
            m_OldRef_Custom_User_Dropdown_3_CD = m_Ref_Custom_User_Dropdown_3_CD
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
        ' Restores the fields directly, bypassing the setters, so no notifications fire for the
        ' rolled-back values; with no edit open the current values are left as they are.
        If m_Editing = True Then
            m_Ref_Custom_User_Dropdown_3_CD = m_OldRef_Custom_User_Dropdown_3_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If

        ' Checked whether or not an edit was open: a new object with a parent list is removed from
        ' that list on any cancel.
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

    Public Property Ref_Custom_User_Dropdown_3_CD() As String
        Get
            Return m_Ref_Custom_User_Dropdown_3_CD
        End Get
        Set(ByVal Value As String)

            ' Nothing and an empty string count as the same empty value here: empty to text, text
            ' to empty, or one text to a different text assigns and notifies, and every other case
            ' is ignored. For example, Nothing then "" leaves the field Nothing with no event,
            ' while "ab" then "AB" is a change because Equals compares case-sensitively.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Custom_User_Dropdown_3_CD) Then
                m_Ref_Custom_User_Dropdown_3_CD = Value
                NotifyPropertyChanged("Ref_Custom_User_Dropdown_3_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Custom_User_Dropdown_3_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Custom_User_Dropdown_3_CD = Value
                NotifyPropertyChanged("Ref_Custom_User_Dropdown_3_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Custom_User_Dropdown_3_CD) AndAlso Not Value.Equals(m_Ref_Custom_User_Dropdown_3_CD) Then
                m_Ref_Custom_User_Dropdown_3_CD = Value
                NotifyPropertyChanged("Ref_Custom_User_Dropdown_3_CD")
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
            ' Returns Nothing when unset and the date otherwise, which in effect hands back the
            ' stored nullable as it is.
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))

            ' Same three-way rule as the string setters, using HasValue in place of the empty
            ' check. Dates compare to the tick, so 10:00:00 and 10:00:01 on the same day count as
            ' different and raise a notification.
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

            ' Same empty-equals-Nothing rule as the code property.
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

            ' A date replacing no date, no date replacing a date, or two unequal dates are the
            ' only cases that assign.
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

            ' Any non-empty text is stored, not only "Y" or "N", and "y" against "Y" counts as a
            ' change.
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
    ''' These report the values at the last AcceptChanges, not the BeginEdit snapshot.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Custom_User_Dropdown_3_CD() As String
        Get
            Return m_OrgRef_Custom_User_Dropdown_3_CD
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
            ' The key is the code itself, so an object whose code is not set yet has a Nothing or
            ' empty key.
            Return Ref_Custom_User_Dropdown_3_CD
        End Get
    End Property

    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefCustomUserDropdown3)
        ' Accepts by default, so a plain load leaves the loaded values as the Original baseline.
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefCustomUserDropdown3, ByVal Accept As Boolean)

        ' The values below go through the setters inside the StartDataLoad and EndDataLoad
        ' bracket, so the empty-equals-Nothing rule applies: a Nothing name in the DTO leaves an
        ' existing "" in place and raises nothing.
        StartDataLoad()
        m_Dto = dto

        ' A Nothing dto throws on this first member read, after StartDataLoad and before
        ' EndDataLoad.
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Ref_Custom_User_Dropdown_3_CD = dto.Ref_Custom_User_Dropdown_3_CD
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN

        EndDataLoad()
        ' With Accept False the Original properties keep whatever they held before this load.
        If Accept = True Then AcceptChanges()

        ' Runs after acceptance and outside the data-load bracket.
        LoadDataInChildDtos()


    End Sub


    Public Function GetDto() As PosCommon.dtoRefCustomUserDropdown3
        'Build and load a new DTO
        m_Dto = New PosCommon.dtoRefCustomUserDropdown3

        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' Inserted takes priority: an inserted object sets only IsInserted and leaves HasChanges
        ' at the DTO's default even when values changed.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Ref_Custom_User_Dropdown_3_CD = Ref_Custom_User_Dropdown_3_CD
        ' VB names are case-insensitive, so Name_Tx is the same DTO member that LoadDataFromDto
        ' reads as Name_TX.
        m_Dto.Name_Tx = Name_TX
        m_Dto.Creat_Dt = Creat_DT
        m_Dto.Creat_By = Creat_BY
        m_Dto.Mod_Dt = Mod_DT
        m_Dto.Mod_By = Mod_BY
        m_Dto.Activ_Yn = Activ_YN

        ' Called once this object's own values are on m_Dto.
        GetChildDtos()

        Return m_Dto


    End Function

    Public Function GetClone() As RefCustomUserDropdown3
        ' The default constructor runs LoadNew, then values are copied through the setters;
        ' IsDeleted, ParentList and the Original snapshot are not carried over.
        Dim clone As New RefCustomUserDropdown3
        ' A new identifier keeps the clone's DtoGUID from matching the source.
        clone.DtoGUID = System.Guid.NewGuid
        clone.Ref_Custom_User_Dropdown_3_CD = Ref_Custom_User_Dropdown_3_CD
        clone.Name_TX = Name_TX
        clone.Creat_DT = Creat_DT
        clone.Creat_BY = Creat_BY
        clone.Mod_DT = Mod_DT
        clone.Mod_BY = Mod_BY
        clone.Activ_YN = Activ_YN
        Return clone
    End Function


End Class
