' Holds one reference row as an editable business object built on GalriVik.BaseBizDataObject,
' moving its values in from and out to PosCommon.dtoRefArchiveDB. Each column lives in three field
' sets. The current values are read and written through the properties, an Old snapshot is taken
' by BeginEdit and restored by CancelEdit, and an Org baseline is copied by AcceptChanges and
' returned by the Original properties. LoadDataFromDto fills the current values through the
' setters and by default then accepts them, while GetDto builds a fresh transfer object flagged as
' inserted or changed. GetClone copies the current values into a new object that gets its own
' DtoGUID.
Imports PosCommon

Public Class RefArchiveDB
    Inherits GalriVik.BaseBizDataObject

    ''' <summary>
    ''' Transfer identity carried to and from the dto; it is outside both the edit snapshot and the
    ''' accepted baseline, so CancelEdit and AcceptChanges leave it alone.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the last dto loaded or built; GetDto replaces it on every call.
    ''' </summary>
    Private m_Dto As PosCommon.dtoRefArchiveDB
    Private m_Ref_Archive_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String

    ''' <summary>
    ''' Snapshot written by BeginEdit and copied back by CancelEdit; these values only matter while
    ''' an edit is open.
    ''' </summary>
    Private m_OldRef_Archive_ID As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String

#Region " Constructors "

    'Create a new object.
    Public Sub New()
        ' Only this constructor calls the base LoadNew; the value constructor below does not.
        LoadNew()
    End Sub

    'Create an existing object.
    Public Sub New( _
        ByVal nRef_Archive_ID As Nullable(Of Decimal), _
        ByVal nName_TX As String, _
        ByVal nCreat_DT As Nullable(Of DateTime), _
        ByVal nCreat_BY As String, _
        ByVal nMod_DT As Nullable(Of DateTime), _
        ByVal nMod_BY As String, _
        ByVal nActiv_YN As String)

        ' Fields are assigned directly rather than through the properties, so no change
        ' notifications fire, and the Original values stay Nothing until AcceptChanges is called.
        m_Ref_Archive_ID = nRef_Archive_ID
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN

    End Sub

#End Region 'Constructors

#Region " Parent/Child Relationships "

    ''' <summary>
    ''' Friend so code in the same assembly can reach it without the property; CancelEdit uses it to
    ''' take a cancelled new object out of its list.
    ''' </summary>
    Friend m_ParentList As RefArchiveDBCollection

    Public Property ParentList() As RefArchiveDBCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As RefArchiveDBCollection)
            m_ParentList = Value
        End Set
    End Property

#End Region 'Parent/Child Relationships

#Region " State Management "

    ''' <summary>
    ''' Makes the current values the baseline read by the Original properties, then lets the base
    ''' class do its own accept work. Example: load Name_TX "A" and accept, so OriginalName_TX is
    ''' "A"; set Name_TX to "B" and OriginalName_TX stays "A" until the next AcceptChanges.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Archive_ID = m_Ref_Archive_ID
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only when no edit is open, so a second BeginEdit keeps the values
        ' from before the first one.
        If (Not m_Editing) Then
            m_OldRef_Archive_ID = m_Ref_Archive_ID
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
        ' The snapshot goes straight into the fields, so the rollback raises no property-change
        ' notifications.
        If (m_Editing) Then
            m_Ref_Archive_ID = m_OldRef_Archive_ID
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If
        ' This runs whether or not an edit was open: a new object that is cancelled is removed
        ' from its parent list.
        If (m_NewObject And m_ParentList IsNot Nothing) Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

#End Region 'State Management

#Region " Field Access "

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    Public Property Ref_Archive_ID() As Nullable(Of Decimal)
        Get
            ' Returns Nothing when no value is held, otherwise a Nullable wrapping the same
            ' Decimal.
            If m_Ref_Archive_ID Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(CType(m_Ref_Archive_ID, Decimal))
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Stores and notifies only on a real change: no value to a value, a value to none, or
            ' one value to a different one. Setting 5 over 5 does nothing, and because Decimal
            ' equality is numeric, 5.00 over 5.0 does nothing either, while 7 over 5 takes the
            ' third branch.
            If (Value.HasValue And m_Ref_Archive_ID Is Nothing) Then
                m_Ref_Archive_ID = Value
                NotifyPropertyChanged("Ref_Archive_ID")
            ElseIf (m_Ref_Archive_ID IsNot Nothing And Not Value.HasValue) Then
                m_Ref_Archive_ID = Value
                NotifyPropertyChanged("Ref_Archive_ID")
            ElseIf (Value.HasValue AndAlso m_Ref_Archive_ID IsNot Nothing AndAlso Not Value.Equals(m_Ref_Archive_ID)) Then
                m_Ref_Archive_ID = Value
                NotifyPropertyChanged("Ref_Archive_ID")
            End If
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and "" count as the same: putting "" over Nothing, or Nothing over "",
            ' matches no branch, so the field keeps its old form and nothing is raised. Otherwise
            ' the comparison is ordinal and case-sensitive, so "a" over "A" stores and notifies.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If m_Creat_DT Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(CType(m_Creat_DT, DateTime))
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            ' Same change rules as Ref_Archive_ID; DateTime equality compares ticks only, so two
            ' values that differ only in Kind count as equal and are not stored.
            If (Value.HasValue And m_Creat_DT Is Nothing) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (m_Creat_DT IsNot Nothing And Not Value.HasValue) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (Value.HasValue AndAlso m_Creat_DT IsNot Nothing AndAlso Not Value.Equals(m_Creat_DT)) Then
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
            ' Follows the same rule as Name_TX, where Nothing and "" are treated as equal.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If m_Mod_DT Is Nothing Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(CType(m_Mod_DT, DateTime))
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            ' Same nullable change rules as Creat_DT.
            If (Value.HasValue And m_Mod_DT Is Nothing) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (m_Mod_DT IsNot Nothing And Not Value.HasValue) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (Value.HasValue AndAlso m_Mod_DT IsNot Nothing AndAlso Not Value.Equals(m_Mod_DT)) Then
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
            ' Follows the same rule as Name_TX, where Nothing and "" are treated as equal.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY)) Then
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
            ' Any string is taken as it is, since nothing here limits it to particular letters;
            ' Nothing and "" count as equal, as in Name_TX.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

#End Region 'Field Access

#Region " Original Property Values "

    ''' <summary>
    ''' Accepted baseline, written only by AcceptChanges and read through the Original properties
    ''' below, so each value is Nothing until the first accept.
    ''' </summary>
    Private m_OrgRef_Archive_ID As Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String

    Public ReadOnly Property OriginalRef_Archive_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgRef_Archive_ID
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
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

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

#End Region 'Original Property Values

#Region " Primary Key Info "

    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Hands the key to the base class as an Object: a Nullable with no value boxes to
            ' Nothing, otherwise to a boxed Decimal.
            Return Ref_Archive_ID
        End Get
    End Property

#End Region 'Primary Key Info

#Region " Dto Conversion "

    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefArchiveDB)
        ' Loads and accepts in one step, so a freshly loaded object starts with its Original
        ' values equal to the loaded ones.
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefArchiveDB, ByVal Accept As Boolean)
        ' Values pass through the property setters between the base StartDataLoad and EndDataLoad
        ' calls, so the setters' change rules apply: a dto holding "" where this object holds
        ' Nothing leaves the field as Nothing.
        MyBase.StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Ref_Archive_ID = dto.Ref_Archive_ID
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        MyBase.EndDataLoad()
        ' When Accept is False the Org fields keep their earlier baseline, so the Original
        ' properties still return what was accepted before this load.
        If Accept Then
            AcceptChanges()
        End If
        ' Runs after the accept step, whichever value Accept has.
        LoadDataInChildDtos()

    End Sub

    Public Function GetDto() As PosCommon.dtoRefArchiveDB
        ' A new dto is built on each call, so changes made to a dto returned earlier are not seen
        ' by this object.
        m_Dto = New PosCommon.dtoRefArchiveDB
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' Inserted wins: a new object that was also edited goes out with IsInserted only, and an
        ' existing object with no changes sets neither flag.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Ref_Archive_ID = Ref_Archive_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        ' Called once the columns are filled, just before the dto is returned.
        GetChildDtos()

        Return m_Dto
    End Function

#End Region 'Dto Conversion

#Region " Clone "

    Public Function GetClone() As RefArchiveDB
        ' The clone comes from the parameterless constructor and its values pass through the
        ' setters, so each non-empty value raises a change notification on it. ParentList,
        ' IsDeleted and the Original values are not copied.
        Dim newObj As New RefArchiveDB
        With newObj
            ' A fresh GUID keeps the clone's transfer identity apart from the source object's.
            .DtoGUID = Guid.NewGuid
            .Ref_Archive_ID = Ref_Archive_ID
            .Name_TX = Name_TX
            .Creat_DT = Creat_DT
            .Creat_BY = Creat_BY
            .Mod_DT = Mod_DT
            .Mod_BY = Mod_BY
            .Activ_YN = Activ_YN
        End With
        Return newObj
    End Function

#End Region 'Clone

End Class
