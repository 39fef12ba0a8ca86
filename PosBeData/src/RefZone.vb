' Represents one zone record as an editable business object that keeps current values, a BeginEdit
' snapshot for CancelEdit, and accepted values for the Original properties. LoadDataFromDto fills
' it through the property setters and by default accepts the result, while GetDto builds a fresh
' transfer object flagged as inserted or changed. Each setter stores and notifies only on a real
' change and treats Nothing and the empty string alike. It has the same structure as the web
' category record apart from its fields, except that its GetClone does not assign DtoGUID.
Imports GalriVik
Imports darbts = GalriVik.gdbAuditRuleBiz

Public Class RefZone
    Inherits BaseBizDataObject

#Region " Variables "

    ''' <summary>
    ''' Ties the object to a transfer object; LoadDataFromDto copies it in and GetDto copies it out,
    ''' but GetClone does not set it.
    ''' </summary>
    Private m_DtoGUID As System.Guid

    ''' <summary>
    ''' Replaced by each LoadDataFromDto or GetDto call, so it always holds the most recently
    ''' handled transfer object.
    ''' </summary>
    Private m_Dto As PosCommon.dtoRefZone

    ''' <summary>
    ''' Key value; PkId returns Nothing while it has no value.
    ''' </summary>
    Private m_Ref_Zone_ID As Nullable(Of Decimal)

    Private m_Name_TX As String

    Private m_Creat_DT As Nullable(Of Date)

    Private m_Creat_BY As String

    Private m_Mod_DT As Nullable(Of Date)

    Private m_Mod_BY As String

    Private m_Activ_YN As String


#End Region

#Region " Initialization "

    ''' <summary>
    ''' Goes through the Activ_YN setter, so a notification fires when the flag changes from empty
    ''' to "Y".
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Activ_YN = "Y"
    End Sub

    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns fields directly: it raises no notifications, skips LoadNew and so the "Y" default,
    ''' and leaves the Original values unset until AcceptChanges.
    ''' </summary>
    Public Sub New(ByVal nRef_Zone_ID As Nullable(Of Decimal), ByVal nName_TX As String, ByVal nCreat_DT As Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String)
        m_Ref_Zone_ID = nRef_Zone_ID
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' Declared Friend so the collection can set it directly; CancelEdit reads it to remove a new
    ''' object.
    ''' </summary>
    Friend m_ParentList As RefZoneCollection

    Public Property ParentList() As RefZoneCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As RefZoneCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Records the current values as originals before the base class's own accept logic runs.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Zone_ID = m_Ref_Zone_ID
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Filled by BeginEdit and read only by CancelEdit.
    ''' </summary>
    Private m_OldRef_Zone_ID As Nullable(Of Decimal)

    Private m_OldName_TX As String

    Private m_OldCreat_DT As Nullable(Of Date)

    Private m_OldCreat_BY As String

    Private m_OldMod_DT As Nullable(Of Date)

    Private m_OldMod_BY As String

    Private m_OldActiv_YN As String


    ''' <summary>
    ''' Only the first BeginEdit of an open edit takes the snapshot; later calls just keep m_Editing
    ''' True.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not Me.m_Editing Then
            m_OldRef_Zone_ID = m_Ref_Zone_ID
            m_OldName_TX = m_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
        End If
        Me.m_Editing = True
    End Sub

    ''' <summary>
    ''' Rolls the fields back without notifications, and only when an edit is open.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If Me.m_Editing Then
            m_Ref_Zone_ID = m_OldRef_Zone_ID
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If

        ' Runs even when no edit was open, so cancelling a new object that belongs to a list
        ' always removes it from that list.
        If Me.m_NewObject Then
            If Not Me.m_ParentList Is Nothing Then
                Me.m_ParentList.Remove(Me)
            End If
        End If
        Me.m_Editing = False
    End Sub

    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property

    Public Property Ref_Zone_ID() As Nullable(Of Decimal)
        Get
            If Not m_Ref_Zone_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Ref_Zone_ID.Value, [Decimal])
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Example: stored Nothing and new 3 takes the first branch; stored 3 and new Nothing
            ' takes the second; stored 3 and new 3 matches no branch, so nothing is stored or
            ' raised.
            If (Value.HasValue And Not m_Ref_Zone_ID.HasValue) Then
                m_Ref_Zone_ID = Value
                Me.NotifyPropertyChanged("Ref_Zone_ID")
            ElseIf (m_Ref_Zone_ID.HasValue And Not Value.HasValue) Then
                m_Ref_Zone_ID = Value
                Me.NotifyPropertyChanged("Ref_Zone_ID")
            ElseIf (Value.HasValue AndAlso _
               m_Ref_Zone_ID.HasValue AndAlso _
               Not Value.Equals(m_Ref_Zone_ID)) Then
                m_Ref_Zone_ID = Value
                Me.NotifyPropertyChanged("Ref_Zone_ID")
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' A non-empty value replacing a different non-empty one is stored when the strings
            ' differ ordinally, including in letter case alone. Assigning "" over Nothing, or
            ' Nothing over "", leaves the field as it was.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX)) Then
                m_Name_TX = Value
                Me.NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value)) Then
                m_Name_TX = Value
                Me.NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso _
               Not String.IsNullOrEmpty(m_Name_TX) AndAlso _
               Not Value.Equals(m_Name_TX)) Then
                m_Name_TX = Value
                Me.NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Public Property Creat_DT() As Nullable(Of Date)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return CType(m_Creat_DT.Value, Date)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))
            ' The comparison includes the time part, so changing only the time still stores the
            ' value and notifies.
            If (Value.HasValue And Not m_Creat_DT.HasValue) Then
                m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf (m_Creat_DT.HasValue And Not Value.HasValue) Then
                m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf (Value.HasValue AndAlso _
               m_Creat_DT.HasValue AndAlso _
               Not Value.Equals(m_Creat_DT)) Then
                m_Creat_DT = Value
                Me.NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY)) Then
                m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value)) Then
                m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso _
               Not String.IsNullOrEmpty(m_Creat_BY) AndAlso _
               Not Value.Equals(m_Creat_BY)) Then
                m_Creat_BY = Value
                Me.NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT() As Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return CType(m_Mod_DT.Value, Date)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If (Value.HasValue And Not m_Mod_DT.HasValue) Then
                m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf (m_Mod_DT.HasValue And Not Value.HasValue) Then
                m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf (Value.HasValue AndAlso _
               m_Mod_DT.HasValue AndAlso _
               Not Value.Equals(m_Mod_DT)) Then
                m_Mod_DT = Value
                Me.NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY)) Then
                m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value)) Then
                m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso _
               Not String.IsNullOrEmpty(m_Mod_BY) AndAlso _
               Not Value.Equals(m_Mod_BY)) Then
                m_Mod_BY = Value
                Me.NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' Accepts any non-empty text; the setter does not check for "Y" or another value.
            If (Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value)) Then
                m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(Value) AndAlso _
               Not String.IsNullOrEmpty(m_Activ_YN) AndAlso _
               Not Value.Equals(m_Activ_YN)) Then
                m_Activ_YN = Value
                Me.NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property


#End Region

#Region "Original Properties"

    ''' <summary>
    ''' Changed only by AcceptChanges and exposed read-only through the Original properties.
    ''' </summary>
    Private m_OrgRef_Zone_ID As Nullable(Of Decimal)

    Private m_OrgName_TX As String

    Private m_OrgCreat_DT As Nullable(Of Date)

    Private m_OrgCreat_BY As String

    Private m_OrgMod_DT As Nullable(Of Date)

    Private m_OrgMod_BY As String

    Private m_OrgActiv_YN As String


    Public ReadOnly Property OriginalRef_Zone_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgRef_Zone_ID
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

#Region "PK & FK Properties"

    ''' <summary>
    ''' Returns the boxed key, or Nothing when the key has no value.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return CType(Ref_Zone_ID, Object)
        End Get
    End Property


#End Region

#Region " Data Transfer From/ToO "

    ''' <summary>
    ''' Shortcut that always accepts after loading.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefZone)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Setters apply their change tests during the load. When Accept is True, the loaded values
    ''' become the originals before the child transfer objects are loaded. With Accept False, the
    ''' originals stay as they were.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefZone, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Ref_Zone_ID = dto.Ref_Zone_ID
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN

        EndDataLoad()
        If Accept Then
            AcceptChanges()
        End If
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Every call creates and returns a new transfer object. IsInserted takes precedence over
    ''' HasChanges, and GetChildDtos runs once the fields are filled.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoRefZone
        m_Dto = New PosCommon.dtoRefZone()
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Ref_Zone_ID = Ref_Zone_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN

        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the seven values through the setters of a newly built object. DtoGUID, IsDeleted, the
    ''' originals and the parent list are not copied.
    ''' </summary>
    Public Function GetClone() As RefZone
        Dim retBiz As RefZone
        retBiz = New RefZone()
        retBiz.Ref_Zone_ID = Ref_Zone_ID
        retBiz.Name_TX = Name_TX
        retBiz.Creat_DT = Creat_DT
        retBiz.Creat_BY = Creat_BY
        retBiz.Mod_DT = Mod_DT
        retBiz.Mod_BY = Mod_BY
        retBiz.Activ_YN = Activ_YN
        Return retBiz
    End Function


#End Region

#Region " BizNumbers: Relations "


#End Region

End Class
