' Two editable business records, one keyed by a nullable decimal and one by a string code, each
' keep seven column values in three copies. The live fields are the first copy. An Old set is
' captured by BeginEdit and written back by CancelEdit. An Org set is captured by AcceptChanges
' and exposed read-only through the Original properties. Data arrives through LoadDataFromDto,
' which pushes DTO values through the setters between StartDataLoad and EndDataLoad and then
' accepts them by default. Data leaves through GetDto, which builds a fresh DTO flagged as
' inserted or changed. Each column setter raises NotifyPropertyChanged only on a real change,
' treating null and empty strings alike.
Option Explicit On
Option Strict On

Imports GalriVik
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports PosCommon


Partial Public Class RefMfgType

    Inherits BaseBizDataObject

#Region " Private Members "

    ''' <summary>
    ''' Identifier copied to and from the DTO; it is not part of the edit snapshot, the accepted
    ''' snapshot or a clone.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the DTO last passed to LoadDataFromDto or last built by GetDto; each GetDto call
    ''' replaces it.
    ''' </summary>
    Private m_Dto As dtoRefMfgType

    Private m_Mfg_Type_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String

    ''' <summary>
    ''' Snapshot taken by BeginEdit and written back by CancelEdit; it holds the values from the
    ''' first BeginEdit of an edit session, not from later calls.
    ''' </summary>
    Private m_OldMfg_Type_ID As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String

    ''' <summary>
    ''' Values as of the last AcceptChanges, read through the Original properties; an object built
    ''' with the parameterised constructor keeps them Nothing until AcceptChanges runs.
    ''' </summary>
    Private m_OrgMfg_Type_ID As Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String

    ''' <summary>
    ''' Collection this record belongs to; CancelEdit uses it to drop a record still flagged as new.
    ''' Being Friend, it can also be set from the same assembly without going through ParentList.
    ''' </summary>
    Friend m_ParentList As RefMfgTypeCollection

#End Region

#Region " Public Properties "

#Region " Creation and Destruction "

    ''' <summary>
    ''' Runs the base LoadNew set-up before any value is assigned.
    ''' </summary>
    Public Sub New()

        LoadNew()

    End Sub

    ''' <summary>
    ''' Assigns the fields directly, so no change notification fires, LoadNew is not called, and the
    ''' Old and Org sets stay Nothing until BeginEdit or AcceptChanges.
    ''' </summary>
    Public Sub New(nMfg_Type_ID As Nullable(Of Decimal), nName_TX As String, nCreat_DT As Nullable(Of Date), _
    nCreat_BY As String, nMod_DT As Nullable(Of Date), nMod_BY As String, nActiv_YN As String)

        m_Mfg_Type_ID = nMfg_Type_ID
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN

    End Sub


    Public Property ParentList() As RefMfgTypeCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As RefMfgTypeCollection)
            m_ParentList = value
        End Set
    End Property

#End Region

#Region " Object Management "

    ''' <summary>
    ''' Marks the current values as the accepted baseline: the Org copies are refreshed before the
    ''' base class records its own accepted state, so the Original properties match the values just
    ''' accepted.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        ' Store the current values in OrgX
        m_OrgMfg_Type_ID = m_Mfg_Type_ID
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN

        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The snapshot is taken only on the first call; a second BeginEdit before CancelEdit keeps the
    ''' first snapshot, so a cancel rolls back to the values from before the first call.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        If Not m_Editing Then

            ' save current values to old

            m_OldMfg_Type_ID = m_Mfg_Type_ID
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
    ''' Restores fields directly from the Old set, bypassing the setters, so no
    ''' NotifyPropertyChanged is raised for the rollback.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        If m_Editing Then

            m_Mfg_Type_ID = m_OldMfg_Type_ID
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN

        End If

        ' This check does not depend on m_Editing: a record still flagged as new is taken out of
        ' its parent list on any cancel, even with no BeginEdit before it.
        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If

        m_Editing = False

    End Sub

#End Region

#Region " Properties "

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' Nullable decimal key; it is also what PkId returns.
    ''' </summary>
    Public Property Mfg_Type_ID As Nullable(Of Decimal)
        Get
            If m_Mfg_Type_ID Is Nothing Then
                Return Nothing
            Else
                ' Rebuilding the Nullable yields a value equal to the field, so callers see the
                ' same result as reading the field directly.
                Return New Nullable(Of Decimal)(m_Mfg_Type_ID.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' The first two branches handle a change between Nothing and a value, the third a
            ' change between two values. Decimal equality ignores scale, so setting 5.00 over a
            ' stored 5.0 fires nothing and keeps 5.0; Nothing over Nothing falls through all three
            ' and does nothing.
            If Not value Is Nothing And m_Mfg_Type_ID Is Nothing Then
                m_Mfg_Type_ID = value
                NotifyPropertyChanged("Mfg_Type_ID")
                Exit Property
            End If
            If Not m_Mfg_Type_ID Is Nothing And value Is Nothing Then
                m_Mfg_Type_ID = value
                NotifyPropertyChanged("Mfg_Type_ID")
                Exit Property
            End If
            If Not value Is Nothing AndAlso Not m_Mfg_Type_ID Is Nothing AndAlso Not value.Equals(m_Mfg_Type_ID) Then
                m_Mfg_Type_ID = value
                NotifyPropertyChanged("Mfg_Type_ID")
            End If
        End Set
    End Property

    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' Null and empty count as the same here: setting "" when the field is Nothing leaves
            ' it Nothing with no notification, while setting "" over "abc" stores "" and notifies.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
                Exit Property
            End If
            ' String.Equals is ordinal and case-sensitive, so replacing "abc" with "ABC" counts as
            ' a change and notifies.
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Public Property Creat_DT As Nullable(Of Date)
        Get
            If m_Creat_DT Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Date)(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            ' Same three-way comparison as Mfg_Type_ID; Date equality compares ticks, so two
            ' values one tick apart still count as a change.
            If Not value Is Nothing And m_Creat_DT Is Nothing Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
                Exit Property
            End If
            If Not m_Creat_DT Is Nothing And value Is Nothing Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
                Exit Property
            End If
            If Not value Is Nothing AndAlso Not m_Creat_DT Is Nothing AndAlso Not value.Equals(m_Creat_DT) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT As Nullable(Of Date)
        Get
            If m_Mod_DT Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Date)(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            ' Mod_DT is only stored here; nothing in this class stamps it when other columns
            ' change.
            If Not value Is Nothing And m_Mod_DT Is Nothing Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
                Exit Property
            End If
            If Not m_Mod_DT Is Nothing And value Is Nothing Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
                Exit Property
            End If
            If Not value Is Nothing AndAlso Not m_Mod_DT Is Nothing AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            ' Activ_YN is stored as given, not limited to any set of letters, so "y" and "Y" are
            ' distinct values and swapping one for the other notifies.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

#End Region

#Region " Original Properties "

    ''' <summary>
    ''' Original values are only what AcceptChanges last stored; later edits, or a CancelEdit, do
    ''' not touch them.
    ''' </summary>
    Public ReadOnly Property OriginalMfg_Type_ID As Nullable(Of Decimal)
        Get
            Return m_OrgMfg_Type_ID
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT As Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT As Nullable(Of Date)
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


#End Region

#Region " Identity "

    ''' <summary>
    ''' Boxes the nullable key; an empty key boxes to Nothing, so a record without an id reports a
    ''' Nothing PkId.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Mfg_Type_ID
        End Get
    End Property

#End Region

#Region " DTO Functions "

    ''' <summary>
    ''' Loads and accepts in one step, so the loaded values also become the Original values.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoRefMfgType)

        LoadDataFromDto(dto, True)

    End Sub

    ''' <summary>
    ''' dto must not be Nothing, since its members are read without a check.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoRefMfgType, Accept As Boolean)

        StartDataLoad()

        ' Keeps a reference to the caller's DTO until the next GetDto replaces it.
        m_Dto = dto

        ' Values pass through the property setters, so the null-versus-empty rule applies: an
        ' empty Name_TX in the DTO does not replace a Nothing already held. What StartDataLoad and
        ' EndDataLoad do with the resulting notifications is left to the base class.
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Mfg_Type_ID = dto.Mfg_Type_ID
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN

        EndDataLoad()

        ' With Accept False the loaded values are not copied into the Org set, so the Original
        ' properties keep their earlier values.
        If Accept Then
            AcceptChanges()
        End If

        ' Child DTO loading runs after the accept step, whichever way Accept was passed.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a new DTO on every call rather than reusing the loaded one.
    ''' </summary>
    Public Function GetDto() As dtoRefMfgType

        m_Dto = New dtoRefMfgType

        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted wins: an inserted record never gets HasChanges set here, and a record that is
        ' neither inserted nor changed gets neither flag assigned.
        If IsInserted Then
            m_Dto.IsInserted = True
        Else
            If HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If

        m_Dto.Mfg_Type_ID = Mfg_Type_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN

        ' Runs after this record's own values are on the DTO that m_Dto now holds.
        GetChildDtos()

        Return m_Dto

    End Function

#End Region

#Region " Other Functions "

    ''' <summary>
    ''' Copies the seven column values through the setters of a record made by the parameterless
    ''' constructor; DtoGUID, IsDeleted, ParentList and the Old and Org sets are not carried over.
    ''' </summary>
    Public Function GetClone() As RefMfgType
        Dim iNew As New RefMfgType

        iNew.Mfg_Type_ID = Mfg_Type_ID
        iNew.Name_TX = Name_TX
        iNew.Creat_DT = Creat_DT
        iNew.Creat_BY = Creat_BY
        iNew.Mod_DT = Mod_DT
        iNew.Mod_BY = Mod_BY
        iNew.Activ_YN = Activ_YN

        Return iNew

    End Function

#End Region

#End Region

End Class
Partial Public Class RefMixMatch

    Inherits BaseBizDataObject

#Region " Private Members "

    ''' <summary>
    ''' Same role as in RefMfgType: carried to and from the DTO but left out of snapshots and
    ''' clones.
    ''' </summary>
    Private m_DtoGUID As Guid
    Private m_Dto As dtoRefMixMatch

    ''' <summary>
    ''' Code string that serves as this record's key through PkId.
    ''' </summary>
    Private m_Ref_Mix_Match_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String

    ''' <summary>
    ''' The edit snapshot includes the key code, so a cancelled edit also reverts a changed key.
    ''' </summary>
    Private m_OldRef_Mix_Match_CD As String
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String

    ''' <summary>
    ''' Accepted baseline read by the Original properties.
    ''' </summary>
    Private m_OrgRef_Mix_Match_CD As String
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String

    ''' <summary>
    ''' Besides the ParentList property, only CancelEdit reads it here.
    ''' </summary>
    Friend m_ParentList As RefMixMatchCollection

#End Region

#Region " Public Properties "

#Region " Creation and Destruction "

    ''' <summary>
    ''' Same LoadNew start as the parameterless constructor of RefMfgType.
    ''' </summary>
    Public Sub New()

        LoadNew()

    End Sub

    ''' <summary>
    ''' Direct field assignment: no notifications, no snapshots, and the Original values stay unset.
    ''' </summary>
    Public Sub New(nRef_Mix_Match_CD As String, nName_TX As String, nCreat_DT As Nullable(Of Date), _
    nCreat_BY As String, nMod_DT As Nullable(Of Date), nMod_BY As String, nActiv_YN As String)

        m_Ref_Mix_Match_CD = nRef_Mix_Match_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN

    End Sub


    Public Property ParentList() As RefMixMatchCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As RefMixMatchCollection)
            m_ParentList = value
        End Set
    End Property

#End Region

#Region " Object Management "

    ''' <summary>
    ''' Org copies are refreshed first, then the base class records acceptance.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        ' Store the current values in OrgX
        m_OrgRef_Mix_Match_CD = m_Ref_Mix_Match_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN

        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Repeated calls keep the first snapshot; the editing flag is set either way.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        If Not m_Editing Then

            ' save current values to old

            m_OldRef_Mix_Match_CD = m_Ref_Mix_Match_CD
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
    ''' Rolls back without raising notifications; then, whether or not an edit was open, a new
    ''' record with a parent list is removed from that list.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        If m_Editing Then

            m_Ref_Mix_Match_CD = m_OldRef_Mix_Match_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN

        End If

        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If

        m_Editing = False

    End Sub

#End Region

#Region " Properties "

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The key is a string, so the string setter rules apply to it: an empty code never replaces
    ''' Nothing, and "AB " with a trailing space counts as a different key from "AB".
    ''' </summary>
    Public Property Ref_Mix_Match_CD As String
        Get
            Return m_Ref_Mix_Match_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Mix_Match_CD) Then
                m_Ref_Mix_Match_CD = value
                NotifyPropertyChanged("Ref_Mix_Match_CD")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(m_Ref_Mix_Match_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Mix_Match_CD = value
                NotifyPropertyChanged("Ref_Mix_Match_CD")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Mix_Match_CD) AndAlso Not value.Equals(m_Ref_Mix_Match_CD) Then
                m_Ref_Mix_Match_CD = value
                NotifyPropertyChanged("Ref_Mix_Match_CD")
            End If
        End Set
    End Property

    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' A Nothing or empty name never overwrites a Nothing or empty one, so which of the two
            ' is held depends on what was stored first.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Public Property Creat_DT As Nullable(Of Date)
        Get
            If m_Creat_DT Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Date)(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            If Not value Is Nothing And m_Creat_DT Is Nothing Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
                Exit Property
            End If
            If Not m_Creat_DT Is Nothing And value Is Nothing Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
                Exit Property
            End If
            ' Only a real Date difference, once both sides hold values, reaches this third branch.
            If Not value Is Nothing AndAlso Not m_Creat_DT Is Nothing AndAlso Not value.Equals(m_Creat_DT) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT As Nullable(Of Date)
        Get
            If m_Mod_DT Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Date)(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            ' The move from Nothing to a date is caught here before the value comparison, which
            ' needs both sides set.
            If Not value Is Nothing And m_Mod_DT Is Nothing Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
                Exit Property
            End If
            If Not m_Mod_DT Is Nothing And value Is Nothing Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
                Exit Property
            End If
            If Not value Is Nothing AndAlso Not m_Mod_DT Is Nothing AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
                Exit Property
            End If
            If Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
                Exit Property
            End If
            ' Case-sensitive comparison: "N" over "n" notifies.
            If Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

#End Region

#Region " Original Properties "

    ''' <summary>
    ''' Reports the code as last accepted; comparing it with Ref_Mix_Match_CD shows whether the key
    ''' changed since then.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Mix_Match_CD As String
        Get
            Return m_OrgRef_Mix_Match_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT As Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT As Nullable(Of Date)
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


#End Region

#Region " Identity "

    ''' <summary>
    ''' Returns the string code as is; an empty or Nothing code is passed through unchanged.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Ref_Mix_Match_CD
        End Get
    End Property

#End Region

#Region " DTO Functions "

    ''' <summary>
    ''' The default path accepts the loaded values.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoRefMixMatch)

        LoadDataFromDto(dto, True)

    End Sub

    ''' <summary>
    ''' dto must not be Nothing; its members are read without a guard.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoRefMixMatch, Accept As Boolean)

        StartDataLoad()

        m_Dto = dto

        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        ' Key and columns go through the setters, so the same null-versus-empty and case rules
        ' decide which values actually change.
        Ref_Mix_Match_CD = dto.Ref_Mix_Match_CD
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN

        EndDataLoad()

        ' Skipping the accept step leaves the Org set untouched.
        If Accept Then
            AcceptChanges()
        End If

        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' A fresh dtoRefMixMatch on each call; inserted status takes precedence over HasChanges.
    ''' </summary>
    Public Function GetDto() As dtoRefMixMatch

        m_Dto = New dtoRefMixMatch

        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        If IsInserted Then
            m_Dto.IsInserted = True
        Else
            If HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If

        m_Dto.Ref_Mix_Match_CD = Ref_Mix_Match_CD
        m_Dto.Name_TX = Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN

        ' Child DTOs are gathered after this record's own columns are set.
        GetChildDtos()

        Return m_Dto

    End Function

#End Region

#Region " Other Functions "

    ''' <summary>
    ''' Copies the key and six columns only; the clone gets no parent list, DtoGUID or deleted flag
    ''' from this record.
    ''' </summary>
    Public Function GetClone() As RefMixMatch
        Dim iNew As New RefMixMatch

        iNew.Ref_Mix_Match_CD = Ref_Mix_Match_CD
        iNew.Name_TX = Name_TX
        iNew.Creat_DT = Creat_DT
        iNew.Creat_BY = Creat_BY
        iNew.Mod_DT = Mod_DT
        iNew.Mod_BY = Mod_BY
        iNew.Activ_YN = Activ_YN

        Return iNew

    End Function

#End Region

#End Region

End Class
