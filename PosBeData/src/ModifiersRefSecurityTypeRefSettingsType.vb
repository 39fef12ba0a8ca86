''' <summary>
''' Two independent string properties with no change notification, no base class and no edit or
''' accept bookkeeping, so nothing is tracked when they are set.
''' </summary>
Public Class Modifiers
    Private _Categories As String
    Private _Values As String
    Public Property Categories As String
        Get
            Return _Categories
        End Get
        Set(value As String)
            _Categories = value
        End Set
    End Property
    Public Property Values As String
        Get
            Return _Values
        End Get
        Set(value As String)
            _Values = value
        End Set
    End Property
End Class

''' <summary>
''' Each database column is held in three copies: the current value, an Old copy taken at BeginEdit
''' and restored by CancelEdit, and an Org copy taken at AcceptChanges and exposed through the
''' Original properties. Values enter through LoadDataFromDto or the setters and leave through
''' GetDto.
''' </summary>
Public Class RefSecurityType
    Inherits GalriVik.BaseBizDataObject

    'Dto
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Holds the dto last passed to LoadDataFromDto or the one last built by GetDto; each GetDto
    ''' call replaces it with a new instance.
    ''' </summary>
    Private m_Dto As PosCommon.dtoRefSecurityType

    'DB Atttributes
    Private m_Security_ID As System.Decimal?
    Private m_Name_TX As String
    Private m_Creat_DT As System.DateTime?
    Private m_Creat_BY As String
    Private m_Mod_DT As System.DateTime?
    Private m_Mod_BY As String
    Private m_Activ_YN As String

    'Others
    Public ReadOnly Property IdAndName As String
        Get
            ' Both a missing id and an id of 4 display as 0, e.g. Security_ID 4 with Name_TX
            ' "Cash" gives "0 - Cash", while 7 gives "7 - Cash". OrElse stops the comparison with
            ' 4 from running when the id is Nothing, and a Nothing Name_TX is concatenated as an
            ' empty string.
            If Security_ID Is Nothing OrElse Security_ID = 4 Then
                Return 0.ToString + " - " + Name_TX
            Else
                Return Security_ID.ToString + " - " + Name_TX
            End If
        End Get
    End Property
    'Additionnal attributes for audit trail
    Private m_OldSecurity_ID As System.Decimal?
    Private m_OldName_TX As String
    Private m_OldCreat_DT As System.DateTime?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.DateTime?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String

    'Original attributes
    Private m_OrgSecurity_ID As System.Decimal?
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As System.DateTime?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As System.DateTime?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String

    'Parent Collection object
    Friend m_ParentList As RefSecurityTypeCollection

    ''' <summary>
    ''' Path for records created in the application, which calls LoadNew; the parameterised
    ''' constructor does not.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly, bypassing the setters, so no NotifyPropertyChanged is raised,
    ''' LoadNew is not called and the Original values stay Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nSecurity_ID As System.Decimal?, ByVal nName_TX As String, ByVal nCreat_DT As System.DateTime?, ByVal nCreat_BY As String, ByVal nMod_DT As System.DateTime?, ByVal nMod_BY As String, ByVal nActiv_YN As String)
        MyBase.New()
        m_Security_ID = nSecurity_ID
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN

    End Sub

    'Parent list
    Public Property ParentList As RefSecurityTypeCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As RefSecurityTypeCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the current values into the Org fields before calling the base AcceptChanges, so the
    ''' Original properties report the values as they stood at this call.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        'Allow users to access original values as of the last AcceptChanges
        m_OrgSecurity_ID = m_Security_ID
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN


        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' The m_Editing guard keeps the earliest snapshot: BeginEdit, a change from "A" to "B", then
    ''' BeginEdit again still leaves "A" in the Old field, so a later CancelEdit goes back to "A".
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldSecurity_ID = m_Security_ID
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
    ''' Restores the Old values straight into the fields, so no change notifications fire for the
    ''' rollback. Without a prior BeginEdit nothing is restored, but a new object is still removed
    ''' from its parent list; m_Editing is cleared so the next BeginEdit takes a fresh snapshot.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Security_ID = m_OldSecurity_ID
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If
        'Special handling for cancel new
        If m_NewObject Then
            If m_ParentList IsNot Nothing Then m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

    'Special handling of DtoGUID
    Public Property DtoGUID As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property


    Public Property Security_ID As System.Decimal?
        Get
            ' Returns Nothing when unset, otherwise the stored decimal re-wrapped as a nullable.
            If m_Security_ID Is Nothing Then Return Nothing Else Return CType(m_Security_ID, Decimal)
        End Get
        Set(ByVal value As System.Decimal?)
            ' Three branches cover Nothing to value, value to Nothing and value to a different
            ' value; when both are Nothing or equal nothing is written and no notification fires.
            ' Example: 5 then 5 raises nothing, 5 then 6 raises one Security_ID notification.
            If value IsNot Nothing And m_Security_ID Is Nothing Then
                m_Security_ID = value
                NotifyPropertyChanged("Security_ID")
            ElseIf m_Security_ID IsNot Nothing And value Is Nothing Then
                m_Security_ID = value
                NotifyPropertyChanged("Security_ID")
            ElseIf value IsNot Nothing AndAlso m_Security_ID IsNot Nothing AndAlso Not value.Equals(m_Security_ID) Then
                m_Security_ID = value
                NotifyPropertyChanged("Security_ID")
            End If
        End Set
    End Property

    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' Nothing and "" count as the same empty state: setting "" while the field is Nothing
            ' matches no branch, so it stays Nothing and nothing is raised. "abc" to "" stores ""
            ' and notifies, and the String.Equals comparison is ordinal and case-sensitive, so
            ' "abc" to "ABC" also notifies.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Public Property Creat_DT As System.DateTime?
        Get
            ' Same unwrap pattern as Security_ID: Nothing when unset, otherwise the stored date.
            If m_Creat_DT Is Nothing Then Return Nothing Else Return CType(m_Creat_DT, Date)
        End Get
        Set(ByVal value As System.DateTime?)
            ' Nullable DateTime Equals compares the underlying dates by ticks, so two values that
            ' differ only in DateTimeKind count as equal and raise no notification.
            If value IsNot Nothing And m_Creat_DT Is Nothing Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT IsNot Nothing And value Is Nothing Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value IsNot Nothing AndAlso m_Creat_DT IsNot Nothing AndAlso Not value.Equals(m_Creat_DT) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Creat_BY As String
        Get
            ' Returns the stored string as is, so it can be Nothing or "" depending on which value
            ' was last written.
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            ' Same empty-string rule as Name_TX: "" never replaces Nothing, and a non-empty value
            ' only notifies when it differs case-sensitively.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT As System.DateTime?
        Get
            ' Same unwrap pattern as Creat_DT.
            If m_Mod_DT Is Nothing Then Return Nothing Else Return CType(m_Mod_DT, Date)
        End Get
        Set(ByVal value As System.DateTime?)
            ' Same three-branch change detection as Creat_DT; equal or both-Nothing assignments
            ' are ignored.
            If value IsNot Nothing And m_Mod_DT Is Nothing Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT IsNot Nothing And value Is Nothing Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value IsNot Nothing AndAlso m_Mod_DT IsNot Nothing AndAlso Not value.Equals(m_Mod_DT) Then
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
            ' Same empty-string and case-sensitive rules as the other string columns.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This class has no LoadDefaults override, so a new object keeps Activ_YN as Nothing until
    ''' something assigns it, unlike RefSettingsType which defaults it to "Y".
    ''' </summary>
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            ' Same empty-string and case-sensitive change rules as the other string columns.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property


    'Original values
    Public ReadOnly Property OriginalSecurity_ID As System.Decimal?
        Get
            ' Reflects the value at the last AcceptChanges, not at BeginEdit; edits made since
            ' then show up only in Security_ID.
            Return m_OrgSecurity_ID
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT As System.DateTime?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT As System.DateTime?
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
    ''' Returns the boxed Security_ID, so the key is Nothing for an object that has no id yet.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Security_ID
        End Get
    End Property
    ''' <summary>
    ''' Convenience overload that always accepts the loaded values as the new originals.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefSecurityType)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Values are assigned through the public setters between StartDataLoad and EndDataLoad, so the
    ''' setters' change rules still apply: a dto Name_TX of "" loaded into a fresh object leaves the
    ''' field Nothing. A Nothing dto throws on the first member read, after StartDataLoad has run
    ''' and before EndDataLoad.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefSecurityType, ByVal Accept As Boolean)
        'Load from dto
        StartDataLoad()
        m_Dto = dto

        'Process properties from base classes first
        'System.Guid
        DtoGUID = dto.DtoGUID
        'System.Boolean
        IsDeleted = dto.IsDeleted

        'Process properties in current object
        'System.Decimal
        Security_ID = dto.Security_ID
        'System.String
        Name_TX = dto.Name_TX
        'System.DateTime
        Creat_DT = dto.Creat_DT
        'System.String
        Creat_BY = dto.Creat_BY
        'System.DateTime
        Mod_DT = dto.Mod_DT
        'System.String
        Mod_BY = dto.Mod_BY
        'System.String
        Activ_YN = dto.Activ_YN


        ' AcceptChanges comes after EndDataLoad so the Org snapshot captures the values just
        ' loaded; with Accept False the Original properties keep whatever they held before the
        ' load.
        EndDataLoad()
        If Accept Then AcceptChanges()

        'Load child objects
        LoadDataInChildDtos()

    End Sub 'LoadFromDto

    ''' <summary>
    ''' Builds a new dto on every call and stores it in m_Dto, so earlier returned dtos are not
    ''' updated by later calls. Values are read through the getters, so an unset date or id travels
    ''' as Nothing.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoRefSecurityType
        m_Dto = New PosCommon.dtoRefSecurityType

        'Process properties from base classes first
        'System.Guid
        m_Dto.DtoGUID = Me.DtoGUID
        'System.Boolean
        m_Dto.IsDeleted = Me.IsDeleted
        'System.Boolean
        If IsInserted() Then
            ' IsInserted takes precedence: an inserted object that also has changes is sent with
            ' IsInserted True and HasChanges left unset here.
            m_Dto.IsInserted = True
        ElseIf HasChanges() Then
            ' Only objects that are not inserted report HasChanges; when neither holds, both flags
            ' keep the dto's own initial values.
            m_Dto.HasChanges = True
        End If

        'Process properties from this object now
        'System.Decimal
        m_Dto.Security_ID = Me.Security_ID
        'System.String
        m_Dto.Name_TX = Me.Name_TX
        'System.DateTime
        m_Dto.Creat_DT = Me.Creat_DT
        'System.String
        m_Dto.Creat_BY = Me.Creat_BY
        'System.DateTime
        m_Dto.Mod_DT = Me.Mod_DT
        'System.String
        m_Dto.Mod_BY = Me.Mod_BY
        'System.String
        m_Dto.Activ_YN = Me.Activ_YN


        'Load data in child dtos
        GetChildDtos()

        Return m_Dto
    End Function

    ''' <summary>
    ''' The clone comes from the parameterless constructor, so it goes through LoadNew, and the
    ''' seven column values are copied through the setters. DtoGUID, IsDeleted, the Original values
    ''' and the parent list are not copied, and unlike RefSettingsType.GetClone no new DtoGUID is
    ''' assigned.
    ''' </summary>
    Public Function GetClone() As RefSecurityType
        Dim SecurityToReturn As New RefSecurityType

        'Clone current object properties
        SecurityToReturn.Security_ID = Security_ID
        ' Because the setter ignores "" over Nothing, an empty source name stays Nothing in the
        ' clone.
        SecurityToReturn.Name_TX = Name_TX
        SecurityToReturn.Creat_DT = Creat_DT
        SecurityToReturn.Creat_BY = Creat_BY
        SecurityToReturn.Mod_DT = Mod_DT
        SecurityToReturn.Mod_BY = Mod_BY
        SecurityToReturn.Activ_YN = Activ_YN


        ' The copy is not followed by AcceptChanges, so the clone's Original properties stay
        ' Nothing.
        Return SecurityToReturn
    End Function

End Class


''' <summary>
''' Same three-copy tracking as RefSecurityType but keyed by a string code; it adds a default of "Y"
''' for Activ_YN, gives clones a fresh DtoGUID and has no IdAndName display property.
''' </summary>
Public Class RefSettingsType
    Inherits GalriVik.BaseBizDataObject

    'Dto
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Last dto loaded or built, replaced on every GetDto call.
    ''' </summary>
    Private m_Dto As PosCommon.dtoRefSettingsType

    'DB Atttributes
    Private m_Ref_Settings_Type_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As System.DateTime?
    Private m_Creat_BY As String
    Private m_Mod_DT As System.DateTime?
    Private m_Mod_BY As String
    Private m_Activ_YN As String


    ''' <summary>
    ''' Goes through the Activ_YN setter, so it stores "Y" and notifies when the field was empty,
    ''' does nothing when it is already "Y", and overwrites any other non-empty value.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Activ_YN = "Y"
    End Sub
    'Additionnal attributes for audit trail
    Private m_OldRef_Settings_Type_CD As String
    Private m_OldName_TX As String
    Private m_OldCreat_DT As System.DateTime?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.DateTime?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String

    'Original attributes
    Private m_OrgRef_Settings_Type_CD As String
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As System.DateTime?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As System.DateTime?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String

    'Parent Collection object
    Friend m_ParentList As RefSettingsTypeCollection

    ''' <summary>
    ''' Calls LoadNew; the parameterised constructor below does not.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields directly, so no notifications fire, LoadNew is skipped, and Activ_YN is
    ''' exactly nActiv_YN even when that is Nothing.
    ''' </summary>
    Public Sub New(ByVal nRef_Settings_Type_CD As String, ByVal nName_TX As String, ByVal nCreat_DT As System.DateTime?, ByVal nCreat_BY As String, ByVal nMod_DT As System.DateTime?, ByVal nMod_BY As String, ByVal nActiv_YN As String)
        MyBase.New()
        m_Ref_Settings_Type_CD = nRef_Settings_Type_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN

    End Sub

    'Parent list
    Public Property ParentList As RefSettingsTypeCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As RefSettingsTypeCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Original values become the current ones before the base class completes the accept.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        'Allow users to access original values as of the last AcceptChanges
        m_OrgRef_Settings_Type_CD = m_Ref_Settings_Type_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN


        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Snapshot only when not already editing, so repeated BeginEdit calls keep the first snapshot.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldRef_Settings_Type_CD = m_Ref_Settings_Type_CD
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
    ''' Rollback bypasses the setters, so no notifications fire. A new object is removed from its
    ''' parent list whether or not an edit was in progress, and m_Editing is reset for the next
    ''' session.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Ref_Settings_Type_CD = m_OldRef_Settings_Type_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If
        'Special handling for cancel new
        If m_NewObject Then
            If m_ParentList IsNot Nothing Then m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

    'Special handling of DtoGUID
    Public Property DtoGUID As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property


    ''' <summary>
    ''' Changing the code changes PkId. "" never replaces Nothing, and a change that differs only in
    ''' letter case still counts as a change and notifies.
    ''' </summary>
    Public Property Ref_Settings_Type_CD As String
        Get
            Return m_Ref_Settings_Type_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Settings_Type_CD) Then
                m_Ref_Settings_Type_CD = value
                NotifyPropertyChanged("Ref_Settings_Type_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Settings_Type_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Settings_Type_CD = value
                NotifyPropertyChanged("Ref_Settings_Type_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Settings_Type_CD) AndAlso Not value.Equals(m_Ref_Settings_Type_CD) Then
                m_Ref_Settings_Type_CD = value
                NotifyPropertyChanged("Ref_Settings_Type_CD")
            End If
        End Set
    End Property

    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' Same empty-string and case-sensitive change rules as the code column.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Public Property Creat_DT As System.DateTime?
        Get
            ' Unwraps to Nothing or the stored date.
            If m_Creat_DT Is Nothing Then Return Nothing Else Return CType(m_Creat_DT, Date)
        End Get
        Set(ByVal value As System.DateTime?)
            ' No write or notification when both are Nothing or the dates compare equal by ticks.
            If value IsNot Nothing And m_Creat_DT Is Nothing Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT IsNot Nothing And value Is Nothing Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value IsNot Nothing AndAlso m_Creat_DT IsNot Nothing AndAlso Not value.Equals(m_Creat_DT) Then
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
            ' Same rules as the other string setters: empty never replaces Nothing, and ordinal
            ' comparison decides changes.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT As System.DateTime?
        Get
            ' Unwraps to Nothing or the stored date.
            If m_Mod_DT Is Nothing Then Return Nothing Else Return CType(m_Mod_DT, Date)
        End Get
        Set(ByVal value As System.DateTime?)
            ' Identical change detection to Creat_DT.
            If value IsNot Nothing And m_Mod_DT Is Nothing Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT IsNot Nothing And value Is Nothing Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value IsNot Nothing AndAlso m_Mod_DT IsNot Nothing AndAlso Not value.Equals(m_Mod_DT) Then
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
            ' Same empty and case-sensitive rules as the other string columns.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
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
            ' The target of LoadDefaults; "" assigned over Nothing leaves Nothing, so only a
            ' non-empty value such as "Y" sets a fresh object.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property


    'Original values
    Public ReadOnly Property OriginalRef_Settings_Type_CD As String
        Get
            ' Value of the code at the last AcceptChanges; compare with Ref_Settings_Type_CD to
            ' see a pending key change.
            Return m_OrgRef_Settings_Type_CD
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT As System.DateTime?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT As System.DateTime?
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
    ''' The key is the string code itself, so it can be Nothing or "" for an object not yet given a
    ''' code.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Ref_Settings_Type_CD
        End Get
    End Property
    ''' <summary>
    ''' Loads and accepts in one step.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefSettingsType)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Runs the dto values through the setters between StartDataLoad and EndDataLoad, so the
    ''' empty-string and equality rules of each setter apply to the loaded data.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefSettingsType, ByVal Accept As Boolean)
        'Load from dto
        StartDataLoad()
        m_Dto = dto

        'Process properties from base classes first
        'System.Guid
        DtoGUID = dto.DtoGUID
        'System.Boolean
        IsDeleted = dto.IsDeleted

        'Process properties in current object
        'System.String
        Ref_Settings_Type_CD = dto.Ref_Settings_Type_CD
        'System.String
        Name_TX = dto.Name_TX
        'System.DateTime
        Creat_DT = dto.Creat_DT
        'System.String
        Creat_BY = dto.Creat_BY
        'System.DateTime
        Mod_DT = dto.Mod_DT
        'System.String
        Mod_BY = dto.Mod_BY
        'System.String
        Activ_YN = dto.Activ_YN


        ' Accepting after EndDataLoad makes the loaded values the new originals; with Accept False
        ' the previous originals remain.
        EndDataLoad()
        If Accept Then AcceptChanges()

        'Load child objects
        LoadDataInChildDtos()

    End Sub 'LoadFromDto

    ''' <summary>
    ''' Creates a fresh dto each call and keeps it in m_Dto, replacing the previous one.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoRefSettingsType
        m_Dto = New PosCommon.dtoRefSettingsType

        'Process properties from base classes first
        'System.Guid
        m_Dto.DtoGUID = Me.DtoGUID
        'System.Boolean
        m_Dto.IsDeleted = Me.IsDeleted
        'System.Boolean
        If IsInserted() Then
            ' An inserted object reports only IsInserted; HasChanges is set solely for objects
            ' that are not inserted.
            m_Dto.IsInserted = True
        ElseIf HasChanges() Then
            m_Dto.HasChanges = True
        End If

        'Process properties from this object now
        'System.String
        m_Dto.Ref_Settings_Type_CD = Me.Ref_Settings_Type_CD
        'System.String
        m_Dto.Name_TX = Me.Name_TX
        'System.DateTime
        m_Dto.Creat_DT = Me.Creat_DT
        'System.String
        m_Dto.Creat_BY = Me.Creat_BY
        'System.DateTime
        m_Dto.Mod_DT = Me.Mod_DT
        'System.String
        m_Dto.Mod_BY = Me.Mod_BY
        'System.String
        m_Dto.Activ_YN = Me.Activ_YN


        'Load data in child dtos
        GetChildDtos()

        Return m_Dto
    End Function

    ''' <summary>
    ''' The clone goes through the parameterless constructor, then receives copies of the seven
    ''' columns through the setters; IsDeleted, Original values and the parent list are not carried
    ''' over.
    ''' </summary>
    Public Function GetClone() As RefSettingsType
        Dim Ref_Settings_TypeToReturn As New RefSettingsType

        'Clone current object properties
        Ref_Settings_TypeToReturn.DtoGUID = System.Guid.NewGuid
        ' A fresh Guid keeps the clone's DtoGUID distinct from the source's, so their dtos are not
        ' confused with each other.
        Ref_Settings_TypeToReturn.Ref_Settings_Type_CD = Ref_Settings_Type_CD
        Ref_Settings_TypeToReturn.Name_TX = Name_TX
        Ref_Settings_TypeToReturn.Creat_DT = Creat_DT
        Ref_Settings_TypeToReturn.Creat_BY = Creat_BY
        Ref_Settings_TypeToReturn.Mod_DT = Mod_DT
        Ref_Settings_TypeToReturn.Mod_BY = Mod_BY
        Ref_Settings_TypeToReturn.Activ_YN = Activ_YN


        ' No AcceptChanges is called on the clone, so its Original properties are all Nothing.
        Return Ref_Settings_TypeToReturn
    End Function

End Class
