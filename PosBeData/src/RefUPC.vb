' Holds one editable record of a code, a name, creation and modification stamps and an active
' flag, and moves it to and from a PosCommon.dtoRefUPC transfer object. Each field lives in three
' copies: the current value, an Old snapshot and an Original snapshot. The current value changes
' through property setters that raise a notice only on a real change. BeginEdit takes the Old
' snapshot and CancelEdit puts it back, while AcceptChanges takes the Original snapshot that the
' Original properties read. LoadDataFromDto fills the current values and by default accepts them,
' GetDto builds a fresh transfer object from them plus the change flags, and the code value
' doubles as PkId.
Imports GalriVik

Public Class RefUPC
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Owning collection, read by CancelEdit to take a new, cancelled record back out of the list.
    ''' It is Friend, so the collection can set it directly as well as through ParentList.
    ''' </summary>
    Friend m_ParentList As RefUPCCollection

#Region "Constructors"
    ''' <summary>
    ''' Default Constructor.  Creates a blank RefUPC
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Constructor.  Creates a  RefUPC with Data provided for each field
    ''' </summary>
    ''' 
    Public Sub New(ByVal nRef_UPC_CD As String, ByVal nName_TX As String, ByVal nCreat_DT As Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String)
        m_Ref_UPC_CD = nRef_UPC_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
    End Sub
#End Region

    Public Property ParentList As RefUPCCollection
        Get
            Return m_ParentList
        End Get
        Set(value As RefUPCCollection)
            m_ParentList = value
        End Set
    End Property

#Region "Properties"
    ''' <summary>
    ''' Identifier carried unchanged from LoadDataFromDto into the object that GetDto builds.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Last transfer object loaded or built; each GetDto call replaces it with a new one.
    ''' </summary>
    Private m_Dto As PosCommon.dtoRefUPC
    Private m_Ref_UPC_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
#End Region

#Region "Old and Original Properties"
    ''' <summary>
    ''' Edit snapshot, written by BeginEdit and read only by CancelEdit.
    ''' </summary>
    Private m_OldRef_UPC_CD As String
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    ''' <summary>
    ''' Accepted snapshot, written only by AcceptChanges and read through the Original properties.
    ''' </summary>
    Private m_OrgRef_UPC_CD As String
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
#End Region

#Region "Infrastructure Methods"
    ''' <summary>
    ''' Accept Changes just calls <see cref="BaseBizDataObject.AcceptChanges">Accept Changes of base object</see> .
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Copies the current values into the Original fields before the base call, so the Original
        ' properties report the state as of the last accept.
        m_OrgRef_UPC_CD = m_Ref_UPC_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN

        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Begin Edit records the view data for this object before beginning edit so edit can be cancelled if desired.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Takes the snapshot only when no edit is open; a second BeginEdit keeps the earlier copy,
        ' so CancelEdit returns to the state before the first call.
        If Not m_Editing Then
            m_OldRef_UPC_CD = m_Ref_UPC_CD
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
    ''' Cancel Edit restores the view data for this objected based on information store in memory.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Restores the private fields directly, bypassing the setters, so the rollback raises no
        ' change notices.
        If m_Editing Then
            m_Ref_UPC_CD = m_OldRef_UPC_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If

        ' This removal runs for a new record whether or not an edit was open, and only when a
        ' parent list has been set.
        If m_NewObject Then
            'Removeself from parent if New and Canceled
            If m_ParentList IsNot Nothing Then m_ParentList.Remove(Me)
        End If

        m_Editing = False
    End Sub
#End Region

#Region "Public Properties"
    Public Property DtoGUID As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property
    ''' <summary>
    ''' Ref_UPC_CD Property.  SetValue method calls NotifyPropertyChanged, Get Returns current value.
    ''' </summary>
    Public Property Ref_UPC_CD() As String
        Get
            Return m_Ref_UPC_CD
        End Get
        Set(ByVal Value As String)
            ' A notice is raised in three cases: empty to non-empty, non-empty to empty, or one
            ' non-empty value to a different one, compared case-sensitively by String.Equals.
            ' Nothing and "" count alike, so setting "" over Nothing leaves Nothing stored and
            ' says nothing. Example: the current value is "A"; Value "A" matches no branch, while
            ' Value "" takes the second branch, stores "" and notifies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_UPC_CD) Then
                m_Ref_UPC_CD = Value
                NotifyPropertyChanged("Ref_UPC_CD")

            ElseIf Not String.IsNullOrEmpty(m_Ref_UPC_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_UPC_CD = Value
                NotifyPropertyChanged("Ref_UPC_CD")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_UPC_CD) AndAlso Not Value.Equals(m_Ref_UPC_CD) Then
                m_Ref_UPC_CD = Value
                NotifyPropertyChanged("Ref_UPC_CD")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Name_TX Property.  SetValue method calls NotifyPropertyChanged, Get Returns current value.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Same three-case rule as Ref_UPC_CD: a name of "" over Nothing, or an identical name,
            ' leaves the field and listeners untouched.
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
    ''' Creat_DT Property.  SetValue method calls NotifyPropertyChanged, Get Returns current value.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            ' Returns an empty Date? when nothing is stored, otherwise a new nullable holding the
            ' same date.
            Dim _v As Nullable(Of Date)
            If Not m_Creat_DT.HasValue Then
                _v = Nothing
            Else
                _v = New Nullable(Of Date)(m_Creat_DT.Value)
            End If
            Return _v
        End Get
        Set(ByVal Value As Nullable(Of Date))
            ' A notice is raised for no date to a date, a date to no date, or one date to a
            ' different one. Setting the stored date again, or Nothing over Nothing, changes
            ' nothing.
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
    ''' <summary>
    ''' Creat_BY Property.  SetValue method calls NotifyPropertyChanged, Get Returns current value.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            ' Empty-aware comparison as for Ref_UPC_CD; only a real change of the creator text is
            ' stored.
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
    ''' Mod_DT Property.  SetValue method calls NotifyPropertyChanged, Get Returns current value.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Dim _v As Nullable(Of Date)
            If Not m_Mod_DT.HasValue Then
                _v = Nothing
            Else
                _v = New Nullable(Of Date)(m_Mod_DT.Value)
            End If
            Return _v
        End Get
        Set(ByVal Value As Nullable(Of Date))
            ' Same rule as Creat_DT, applied to the modification date.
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
    ''' <summary>
    ''' Mod_BY Property.  SetValue method calls NotifyPropertyChanged, Get Returns current value.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            ' Stores and notifies only when the modifier text really changes, with Nothing and ""
            ' treated as equal.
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
    ''' Activ_YN Property.  SetValue method calls NotifyPropertyChanged, Get Returns current value.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            ' Any non-empty text is accepted here; the setter does not limit the value to
            ' particular letters.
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
    ReadOnly Property OriginalRef_UPC_CD() As String
        Get
            Return m_OrgRef_UPC_CD
        End Get
    End Property
    ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
#End Region

#Region "Base Class Properties"
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' The code doubles as the primary key, so PkId is Nothing or empty until a code is
            ' set.
            Return Me.Ref_UPC_CD
        End Get
    End Property
#End Region

#Region "Data Transfer Object Methods"
    ''' <summary>
    ''' Loads Data from Data Transfer Object from server and call for child data objects to load their data.
    ''' Will Accept Changes to data after loading.
    ''' </summary>
    ''' <param name="dto">Data Transfer Object containing the data to be loaded.</param>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefUPC)
        ' Shortcut that always accepts the loaded values as the new originals.
        Me.LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Loads Data from Data Transfer Object from server and call for child data objects to load their data.
    ''' </summary>
    ''' <param name="dto">Data Transfer Object containing the data to be loaded.</param>
    ''' <param name="Accept">Determines if Accept Changes will be called after Data Load</param>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefUPC, ByVal Accept As Boolean)
        ' The fields are set through the properties between StartDataLoad and EndDataLoad, so the
        ' setter rules apply, and an empty string from the DTO does not replace a Nothing field.
        ' The dto must not be Nothing, because its members are read directly.
        Me.StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Ref_UPC_CD = dto.Ref_UPC_CD
        Me.Name_TX = dto.Name_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.EndDataLoad()
        ' With Accept True the Original fields match the DTO afterwards. With False they keep the
        ' earlier accepted values, so the loaded data still differs from them.
        If Accept Then
            Me.AcceptChanges()
        End If
        ' Children are loaded after the accept step, whichever value Accept has.
        LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Gets a Data Transfer Object to send to server for this object.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoRefUPC
        m_Dto = New PosCommon.dtoRefUPC
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence over HasChanges. An inserted record sends only IsInserted
        ' True, a changed existing one sends only HasChanges True, and an unchanged one sends
        ' neither.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Ref_UPC_CD = Me.Ref_UPC_CD
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        ' Runs after all fields are copied, while m_Dto already refers to the new object that is
        ' returned.
        GetChildDtos()
        Return m_Dto
    End Function
#End Region

#Region "Clone and Compare Functions"
    Public Function GetClone() As RefUPC
        ' The clone comes from the default constructor and receives the values through the
        ' setters. DtoGUID, IsDeleted, ParentList and the Old and Original snapshots are not
        ' copied.
        Dim _c As New RefUPC
        With Me
            _c.Ref_UPC_CD = .Ref_UPC_CD
            _c.Name_TX = .Name_TX
            _c.Creat_DT = .Creat_DT
            _c.Creat_BY = .Creat_BY
            _c.Mod_DT = .Mod_DT
            _c.Mod_BY = .Mod_BY
            _c.Activ_YN = .Activ_YN
        End With
        Return _c
    End Function
#End Region

End Class
