' Holds one reference-file record as a business object with three sets of fields: the current
' values, a snapshot taken by BeginEdit for rollback, and a baseline taken by AcceptChanges that
' the Original* properties expose. Values arrive from a dto through LoadDataFromDto, change
' through setters that raise NotifyPropertyChanged only on a real change, and leave through
' GetDto, which marks the dto as inserted or changed. CancelEdit restores the BeginEdit snapshot
' and drops a new, unsaved object from its parent collection. GetClone copies the values into a
' fresh object that has its own dto GUID.
Imports GalriVik
Imports PosCommon

Public Class V_PosRefFiles
    Inherits BaseBizDataObject

#Region "local Data Elements"

    'local data elements corresponding to Table data columns
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the dto most recently loaded or built; each GetDto call replaces it with a new
    ''' instance.
    ''' </summary>
    Private m_Dto As dtoV_PosRefFiles
    Private m_Ref_File_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Type As String
    Private m_Value_BL As Byte()
    Private m_Activ_YN As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_FilePath As String

    'local data elements to hold original values
    Private m_OldRef_File_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Filled only by BeginEdit and read back only by CancelEdit, so they are meaningful only while
    ''' an edit is open.
    ''' </summary>
    Private m_OldName_TX As String
    Private m_OldType As String
    Private m_OldValue_BL As Byte()
    Private m_OldActiv_YN As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldFilePath As String

    'local data elements to hold accepted values
    Private m_OrgRef_File_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Filled by AcceptChanges and returned unchanged by the Original* properties; they stay
    ''' Nothing until the first AcceptChanges.
    ''' </summary>
    Private m_OrgName_TX As String
    Private m_OrgType As String
    Private m_OrgValue_BL As Byte()
    Private m_OrgActiv_YN As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgFilePath As String

#End Region

#Region "Constructors"

    Public Sub New()

        LoadNew()

    End Sub

    ''' <summary>
    ''' Writes the fields directly instead of going through the setters, so no change notifications
    ''' are raised and neither snapshot is filled. Call AcceptChanges afterward if the Original*
    ''' properties should match these values.
    ''' </summary>
    Public Sub New(ByVal nRef_File_ID As Nullable(Of Decimal), ByVal nName_TX As String, ByVal nType As String, ByVal nValue_BL As Byte(), ByVal nActiv_YN As String, ByVal nMod_DT As Nullable(Of Date), ByVal nFilePath As String)

        m_Ref_File_ID = nRef_File_ID
        m_Name_TX = nName_TX
        m_Type = nType
        m_Value_BL = nValue_BL
        m_Activ_YN = nActiv_YN
        m_Mod_DT = nMod_DT
        m_FilePath = nFilePath

    End Sub

#End Region

    ''' <summary>
    ''' Set by the owning collection. CancelEdit uses it to remove a new object whose edit is
    ''' cancelled.
    ''' </summary>
    Friend m_ParentList As V_PosRefFilesCollection
    Public Property ParentList() As V_PosRefFilesCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(value As V_PosRefFilesCollection)
            Me.m_ParentList = value
        End Set
    End Property

#Region "Object helper methods"

    ''' <summary>
    ''' The baseline is copied before the base class runs its own accept step. Value_BL copies only
    ''' the array reference, so changing the array in place also changes OriginalValue_BL.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgRef_File_ID = m_Ref_File_ID
        m_OrgName_TX = m_Name_TX
        m_OrgType = m_Type
        m_OrgValue_BL = m_Value_BL
        m_OrgActiv_YN = m_Activ_YN
        m_OrgMod_DT = m_Mod_DT
        m_OrgFilePath = m_FilePath

        MyBase.AcceptChanges()

    End Sub

    Public Overrides Sub BeginEdit()

        ' The guard keeps the first snapshot when BeginEdit is called again, so CancelEdit rolls
        ' back to the state before the first call, not the latest one.
        If Not m_Editing Then

            'have to save original values, in case CancelEdit is called
            m_OldRef_File_ID = m_Ref_File_ID
            m_OldName_TX = m_Name_TX
            m_OldType = m_Type
            m_OldValue_BL = m_Value_BL
            m_OldActiv_YN = m_Activ_YN
            m_OldMod_DT = m_Mod_DT
            m_OldFilePath = m_FilePath

        End If

        m_Editing = True

    End Sub

    Public Overrides Sub CancelEdit()

        ' Restores the fields directly, so the rollback raises no property-changed notifications.
        If m_Editing Then

            'restore original values 
            m_Ref_File_ID = m_OldRef_File_ID
            m_Name_TX = m_OldName_TX
            m_Type = m_OldType
            m_Value_BL = m_OldValue_BL
            m_Activ_YN = m_OldActiv_YN
            m_Mod_DT = m_OldMod_DT
            m_FilePath = m_OldFilePath

        End If

        ' Runs even if BeginEdit was never called, so cancelling on any new object that has a
        ' parent list removes it from that list.
        If Me.m_NewObject And Me.m_ParentList IsNot Nothing Then
            Me.m_ParentList.Remove(Me)
        End If

        m_Editing = False

    End Sub

    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(value As Guid)
            Me.m_DtoGUID = value
        End Set
    End Property

    'Primary Key
    Public Property [Ref_File_ID]() As Nullable(Of Decimal)
        Get
            If Not m_Ref_File_ID.HasValue Then Return Nothing Else Return New Nullable(Of Decimal)(m_Ref_File_ID.Value)
        End Get
        Set(value As Nullable(Of Decimal))
            ' The three branches cover no value to value, value to no value, and one value to a
            ' different value. Assigning 5 over 5, or Nothing over Nothing, matches no branch and
            ' raises nothing. Assigning 7 over 5 stores the value and notifies.
            If value.HasValue And Not m_Ref_File_ID.HasValue Then
                m_Ref_File_ID = value
                NotifyPropertyChanged("Ref_File_ID")
            ElseIf m_Ref_File_ID.HasValue And Not value.HasValue Then
                m_Ref_File_ID = value
                NotifyPropertyChanged("Ref_File_ID")
            ElseIf value.HasValue AndAlso m_Ref_File_ID.HasValue AndAlso Not value.Equals(m_Ref_File_ID) Then
                m_Ref_File_ID = value
                NotifyPropertyChanged("Ref_File_ID")
            End If
        End Set
    End Property

    Public Property [Name_TX]() As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            ' Null and empty count as the same here. Setting "" while the field is Nothing matches
            ' no branch, so the field stays Nothing and nothing is raised, and the reverse holds
            ' too. Comparison is ordinal and case-sensitive, so "abc" to "ABC" notifies.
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

    Public Property [Type]() As String
        Get
            Return m_Type
        End Get
        Set(value As String)
            ' Same null-or-empty rule as Name_TX: Nothing and "" never replace each other.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Type) Then
                m_Type = value
                NotifyPropertyChanged("Type")
            ElseIf Not String.IsNullOrEmpty(m_Type) And String.IsNullOrEmpty(value) Then
                m_Type = value
                NotifyPropertyChanged("Type")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Type) AndAlso Not value.Equals(m_Type) Then
                m_Type = value
                NotifyPropertyChanged("Type")
            End If
        End Set
    End Property

    Public Property [Value_BL]() As Byte()
        Get
            Return m_Value_BL
        End Get
        Set(value As Byte())
            ' Nothing is compared here, so every assignment raises a notification, including one
            ' that sets the same array again.
            m_Value_BL = value
            NotifyPropertyChanged("Value_BL")
        End Set
    End Property

    Public Property [Activ_YN]() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            ' Same rule as Name_TX, so changing only the letter case of the flag still counts as a
            ' change.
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

    Public Property [Mod_DT]() As Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then Return Nothing Else Return New Nullable(Of Date)(m_Mod_DT.Value)
        End Get
        Set(value As Nullable(Of Date))
            ' Same three-way rule as Ref_File_ID. Equals compares the full Date including its time
            ' part, so a change of one second notifies.
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property [FilePath]() As String
        Get
            Return m_FilePath
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_FilePath) Then
                m_FilePath = value
                NotifyPropertyChanged("FilePath")
            ElseIf Not String.IsNullOrEmpty(m_FilePath) And String.IsNullOrEmpty(value) Then
                m_FilePath = value
                NotifyPropertyChanged("FilePath")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_FilePath) AndAlso Not value.Equals(m_FilePath) Then
                m_FilePath = value
                NotifyPropertyChanged("FilePath")
            End If
        End Set
    End Property

#Region "Original Values"

    ''' <summary>
    ''' Each Original* property returns the value captured by the last AcceptChanges, not the value
    ''' held before the current edit.
    ''' </summary>
    Public ReadOnly Property OriginalRef_File_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgRef_File_ID
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalType() As String
        Get
            Return m_OrgType
        End Get
    End Property

    Public ReadOnly Property OriginalValue_BL() As Byte()
        Get
            Return m_OrgValue_BL
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalFilePath() As String
        Get
            Return m_OrgFilePath
        End Get
    End Property

#End Region

#End Region

#Region "Support for Primary Key"

    'support for primary key
    Public Overrides ReadOnly Property [PkId]() As Object
        Get
            ' Returns the boxed key, or Nothing when Ref_File_ID has no value.
            Return [Ref_File_ID]
        End Get
    End Property

#End Region

#Region "Support for dtos"

    Public Sub LoadDataFromDto(ByVal dto As dtoV_PosRefFiles)

        ' By default the loaded values become the accepted baseline.
        LoadDataFromDto(dto, True)

    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtoV_PosRefFiles, Accept As Boolean)

        ' dto must not be Nothing, because dto.DtoGUID is read right away. The fields are set
        ' through the property setters, so their rules apply: if dto.Name_TX is "" and the field
        ' is Nothing, the field stays Nothing.
        StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Ref_File_ID = dto.Ref_File_ID
        Name_TX = dto.Name_TX
        [Type] = dto.[Type]
        Value_BL = dto.Value_BL
        Activ_YN = dto.Activ_YN
        Mod_DT = dto.Mod_DT
        FilePath = dto.FilePath
        EndDataLoad()

        ' With Accept False, the Original* properties keep their earlier values, so the loaded
        ' values differ from the baseline.
        If Accept Then
            AcceptChanges()
        End If

        'child classes will override this sub to load their child data.
        LoadDataInChildDtos()

    End Sub

    Public Function GetDto() As dtoV_PosRefFiles

        ' A new dto is built on every call. IsInserted is checked first, so a dto is flagged as
        ' inserted or as changed, never both.
        m_Dto = New dtoV_PosRefFiles
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges() Then
            m_Dto.HasChanges = True
        End If
        ' Value_BL passes the array reference, so the dto and this object share the same bytes.
        m_Dto.Ref_File_ID = Me.Ref_File_ID
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Type = Me.Type
        m_Dto.Value_BL = Me.Value_BL
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.FilePath = Me.FilePath

        'child classes will override this sub to add child data to the Parent Dto.
        GetChildDtos()

        Return m_Dto

    End Function

    Public Function GetClone() As V_PosRefFiles
        ' The clone gets a new GUID so it stays distinct from its source. Its values go through
        ' the setters, so the clone raises notifications. IsDeleted, ParentList and both snapshots
        ' are not copied, and Value_BL shares the same array.
        GetClone = New V_PosRefFiles

        With GetClone
            .DtoGUID = System.Guid.NewGuid()
            .Ref_File_ID = Me.Ref_File_ID
            .Name_TX = Me.Name_TX
            .Type = Me.Type
            .Value_BL = Me.Value_BL
            .Activ_YN = Me.Activ_YN
            .Mod_DT = Me.Mod_DT
            .FilePath = Me.FilePath
        End With

        Return GetClone
    End Function

#End Region

End Class
