' Holds one user object row, with a nullable numeric key and department reference, as an editable
' business object that keeps three copies of every column. The live values sit behind the public
' properties; BeginEdit copies them to the Old fields that CancelEdit puts back, and AcceptChanges
' copies them to the Org fields that the Original properties return. LoadDataFromDto fills the
' columns through the setters inside a StartDataLoad/EndDataLoad pair and normally accepts them,
' while GetDto builds a new transfer object from the current values plus the insert or change
' flag. GetClone yields a detached copy with a fresh DtoGUID.
Imports PosCommon

''' <summary>
'''UserObject Class
''' </summary>
Public Class UserObject
    Inherits GalriVik.BaseBizDataObject

    ''' <summary>
    ''' Transfer-object identity that travels through LoadDataFromDto and GetDto; GetClone gives the
    ''' copy a new one instead of this value.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Whichever transfer object was handled most recently: the one loaded, or the one GetDto just
    ''' built.
    ''' </summary>
    Private m_Dto As dtoUserObject

    ''' <summary>
    ''' Nullable so an object can exist before it has a key; PkId returns this value.
    ''' </summary>
    Private m_User_Object_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Dept_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Rollback copy that the first BeginEdit of an edit takes and CancelEdit restores.
    ''' </summary>
    Private m_OldUser_Object_ID As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldDept_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Baseline from the most recent AcceptChanges; Nothing until the first call.
    ''' </summary>
    Private m_OrgUser_Object_ID As Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgDept_ID As Nullable(Of Decimal)

    ''' <summary>
    ''' Friend so the owning collection can set it directly; CancelEdit reads it to remove a
    ''' cancelled new object.
    ''' </summary>
    Friend m_ParentList As UserObjectCollection

    Public Sub New()
        'Initialize with Defaults
        LoadNew()

    End Sub

    ''' <summary>
    ''' Assigns the fields without the setters, so no notifications fire, LoadNew is skipped and the
    ''' Org baseline is not filled.
    ''' </summary>
    Public Sub New(ByVal nUser_Object_ID As Nullable(Of Decimal), ByVal nName_TX As String, ByVal nCreat_DT As Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nDept_ID As Nullable(Of Decimal))
        m_User_Object_ID = nUser_Object_ID
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Dept_ID = nDept_ID
    End Sub

    Public Property ParentList() As UserObjectCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As UserObjectCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Captures all eight columns as the baseline, then hands on to the base class's AcceptChanges.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgUser_Object_ID = m_User_Object_ID
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgDept_ID = m_Dept_ID
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' Only the first call in an edit takes the snapshot; nested calls leave the earlier
        ' rollback point in place.
        If Not Me.m_Editing Then
            m_OldUser_Object_ID = m_User_Object_ID
            m_OldName_TX = m_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldDept_ID = m_Dept_ID
        End If
        Me.m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' Rollback writes the fields directly and bypasses the setters, so listeners are not told
        ' about the restored values.
        If Me.m_Editing Then
            m_User_Object_ID = m_OldUser_Object_ID
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Dept_ID = m_OldDept_ID
        End If
        ' Cancelling a new object also removes it from its collection, whether or not BeginEdit
        ' was called.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If

        Me.m_Editing = False
    End Sub

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property User_Object_ID() As Nullable(Of Decimal)
        Get
            ' Returns Nothing when no key is stored, otherwise an equal copy of the stored number.
            If (Not m_User_Object_ID.HasValue) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_User_Object_ID.Value)

            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Notifies only on a real change: gaining a value, losing one, or two values that
            ' Equals finds different. Decimal equality ignores scale, so setting 5.00 over a
            ' stored 5 matches no branch, raises no event and leaves the stored 5 as it was.
            If value.HasValue And Not m_User_Object_ID.HasValue Then
                m_User_Object_ID = value
                NotifyPropertyChanged("User_Object_ID")
            ElseIf m_User_Object_ID.HasValue And Not value.HasValue Then
                m_User_Object_ID = value
                NotifyPropertyChanged("User_Object_ID")
            ElseIf value.HasValue AndAlso m_User_Object_ID.HasValue _
              AndAlso Not value.Equals(m_User_Object_ID) Then
                m_User_Object_ID = value
                NotifyPropertyChanged("User_Object_ID")
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' Nothing and "" are treated alike, so replacing one with the other neither assigns
            ' nor notifies; two different non-empty strings are compared case-sensitively.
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

    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If (Not m_Creat_DT.HasValue) Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(m_Creat_DT.Value)

            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not value.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue AndAlso m_Creat_DT.HasValue _
              AndAlso Not value.Equals(m_Creat_DT) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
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

    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If (Not m_Mod_DT.HasValue) Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(m_Mod_DT.Value)

            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso m_Mod_DT.HasValue _
              AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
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

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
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

    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            If (Not m_Dept_ID.HasValue) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Dept_ID.Value)

            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Uses the same rule as User_Object_ID; clearing a set department to Nothing takes the
            ' second branch and does notify.
            If value.HasValue And Not m_Dept_ID.HasValue Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf m_Dept_ID.HasValue And Not value.HasValue Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf value.HasValue AndAlso m_Dept_ID.HasValue _
              AndAlso Not value.Equals(m_Dept_ID) Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalUser_Object_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgUser_Object_ID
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
    Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property


    ''' <summary>
    ''' Boxes the nullable key, so an object without an ID returns Nothing as its key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return User_Object_ID
        End Get
    End Property

    Public Sub LoadDataFromDto(ByVal dto As dtoUserObject)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Each column passes through its setter, so a loaded value equal to the current one raises no
    ''' event, and a "" over Nothing keeps Nothing.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoUserObject, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        User_Object_ID = dto.User_Object_ID
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Dept_ID = dto.Dept_ID
        EndDataLoad()
        ' Accept is True when the one-argument overload is used; passing False loads the values
        ' but keeps the previous Original baseline.
        If Accept Then AcceptChanges()
        ' Child transfer objects are loaded only after the parent columns and the optional accept.
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoUserObject
        m_Dto = New dtoUserObject()
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' The insert flag takes precedence: HasChanges is written only for an object that is not
        ' inserted, so an inserted object with edits sends only IsInserted.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        Else
            If Me.HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If

        m_Dto.User_Object_ID = User_Object_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Dept_ID = Dept_ID

        ' Called after the parent columns have been copied into the new m_Dto.
        GetChildDtos()

        Return m_Dto
    End Function

    Public Function GetClone() As UserObject
        Dim clone As UserObject = New UserObject
        ' Unlike the copied columns, the transfer identity is newly generated, so the clone does
        ' not share this object's DtoGUID.
        clone.DtoGUID = Guid.NewGuid
        ' Values go through the setters of an object made by the default constructor; IsDeleted,
        ' the parent list and the Old and Org snapshots are not copied.
        clone.User_Object_ID = Me.User_Object_ID
        clone.Name_TX = Me.Name_TX
        clone.Creat_DT = Me.Creat_DT
        clone.Creat_BY = Me.Creat_BY
        clone.Mod_DT = Me.Mod_DT
        clone.Mod_BY = Me.Mod_BY
        clone.Activ_YN = Me.Activ_YN
        clone.Dept_ID = Me.Dept_ID

        Return clone
    End Function
End Class
