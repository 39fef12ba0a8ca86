' Holds one editable unit record (an identifier, a unit name, creation and modification stamps, an
' active flag and two code texts) and moves it to and from a PosCommon.dtoRefUnit transfer object.
' Each field is kept three times: a current value, an Old copy and an Original copy. The current
' value changes through setters that notify only on a real change. BeginEdit stores the Old copy
' and CancelEdit restores it. AcceptChanges stores the Original copy that the read-only Original
' properties expose. LoadDataFromDto fills and by default accepts the values, GetDto packages them
' with insert and change flags, and the nullable decimal identifier serves as PkId.
Imports GalriVik

Public Class RefUnit
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Collection that owns this unit; CancelEdit removes a new, cancelled unit from it. It is
    ''' Friend, so the collection can assign it without going through ParentList.
    ''' </summary>
    Friend m_ParentList As RefUnitCollection

#Region "Constructors"
    ''' <summary>
    ''' Default Constructor.  Creates a blank RefUnit
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub
    ''' <summary>
    ''' Constructor.  Creates a  RefUnit with Data provided for each field
    ''' </summary>
    ''' 
    Public Sub New(ByVal nUnit_ID As Nullable(Of Decimal), ByVal nUnit_Name_TX As String, ByVal nCreat_DT As Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nInvatron_Code_TX As String, ByVal nEDI_Code_TX As String)
        m_Unit_ID = nUnit_ID
        m_Unit_Name_TX = nUnit_Name_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Invatron_Code_TX = nInvatron_Code_TX
        m_EDI_Code_TX = nEDI_Code_TX
    End Sub
#End Region

    Public Property ParentList As RefUnitCollection
        Get
            Return m_ParentList
        End Get
        Set(value As RefUnitCollection)
            m_ParentList = value
        End Set
    End Property

#Region "Properties"
    ''' <summary>
    ''' Identifier passed through unchanged from LoadDataFromDto into each object GetDto creates.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Most recent transfer object loaded or built; GetDto overwrites it with a fresh instance
    ''' every time.
    ''' </summary>
    Private m_Dto As PosCommon.dtoRefUnit
    ''' <summary>
    ''' Nullable, so a unit can exist with no identifier yet; PkId then returns Nothing.
    ''' </summary>
    Private m_Unit_ID As Nullable(Of Decimal)
    Private m_Unit_Name_TX As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Invatron_Code_TX As String
    Private m_EDI_Code_TX As String
#End Region

#Region "Old and Original Properties"
    ''' <summary>
    ''' Edit copies, written by BeginEdit and consumed only by CancelEdit.
    ''' </summary>
    Private m_OldUnit_ID As Nullable(Of Decimal)
    Private m_OldUnit_Name_TX As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldInvatron_Code_TX As String
    Private m_OldEDI_Code_TX As String
    ''' <summary>
    ''' Accepted copies, written only by AcceptChanges and surfaced through the Original properties.
    ''' </summary>
    Private m_OrgUnit_ID As Nullable(Of Decimal)
    Private m_OrgUnit_Name_TX As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgInvatron_Code_TX As String
    Private m_OrgEDI_Code_TX As String
#End Region

#Region "Infrastructure Methods"
    ''' <summary>
    ''' Accept Changes just calls <see cref="BaseBizDataObject.AcceptChanges">Accept Changes of base object</see> .
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' All nine current values are copied to the Original fields before the base AcceptChanges
        ' call, so the Original properties reflect the last accepted state.
        m_OrgUnit_ID = m_Unit_ID
        m_OrgUnit_Name_TX = m_Unit_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgInvatron_Code_TX = m_Invatron_Code_TX
        m_OrgEDI_Code_TX = m_EDI_Code_TX

        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Begin Edit records the existing data for this object before beginning edit so edit can be cancelled if desired.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit of an open edit records the copy. Repeated calls do not
        ' overwrite it, so a cancel goes back to the state before the edit began.
        If Not m_Editing Then
            m_OldUnit_ID = m_Unit_ID
            m_OldUnit_Name_TX = m_Unit_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldInvatron_Code_TX = m_Invatron_Code_TX
            m_OldEDI_Code_TX = m_EDI_Code_TX
        End If
        m_Editing = True
    End Sub
    ''' <summary>
    ''' Cancel Edit restores the data for this objected based on information stored in memory.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' The rollback writes the fields directly and raises no property change notices.
        If m_Editing Then
            m_Unit_ID = m_OldUnit_ID
            m_Unit_Name_TX = m_OldUnit_Name_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Invatron_Code_TX = m_OldInvatron_Code_TX
            m_EDI_Code_TX = m_OldEDI_Code_TX
        End If

        ' Removal from the parent happens for any new unit on cancel, even when no edit was open,
        ' and only if a parent list is set.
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
    ''' Unit_ID Property.  SetValue method calls NotifyPropertyChanged, Get Returns current value.
    ''' </summary>
    Public Property Unit_ID() As Nullable(Of Decimal)
        Get
            ' Returns an empty Decimal? when no identifier is stored, otherwise a new nullable
            ' holding the same number.
            Dim _v As Nullable(Of Decimal)
            If Not m_Unit_ID.HasValue Then
                _v = Nothing
            Else
                _v = New Nullable(Of Decimal)(m_Unit_ID.Value)
            End If
            Return _v
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Notifies for no value to a value, a value to no value, or a numerically different
            ' value. Decimal equality ignores scale, so with 5 stored, setting 5.0 matches no
            ' branch: the field keeps 5 and no notice is raised.
            If Value.HasValue And Not m_Unit_ID.HasValue Then
                m_Unit_ID = Value
                NotifyPropertyChanged("Unit_ID")

            ElseIf m_Unit_ID.HasValue And Not Value.HasValue Then
                m_Unit_ID = Value
                NotifyPropertyChanged("Unit_ID")

            ElseIf Value.HasValue AndAlso m_Unit_ID.HasValue AndAlso Not Value.Equals(m_Unit_ID) Then
                m_Unit_ID = Value
                NotifyPropertyChanged("Unit_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Unit_Name_TX Property.  SetValue method calls NotifyPropertyChanged, Get Returns current value.
    ''' </summary>
    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Three cases store and notify: empty to non-empty, non-empty to empty, or two
            ' different non-empty texts, compared case-sensitively. Nothing and "" count as equal.
            ' Example: stored "Each", Value "each" takes the third branch; stored Nothing, Value
            ' "" takes none.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Unit_Name_TX) Then
                m_Unit_Name_TX = Value
                NotifyPropertyChanged("Unit_Name_TX")

            ElseIf Not String.IsNullOrEmpty(m_Unit_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Unit_Name_TX = Value
                NotifyPropertyChanged("Unit_Name_TX")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Unit_Name_TX) AndAlso Not Value.Equals(m_Unit_Name_TX) Then
                m_Unit_Name_TX = Value
                NotifyPropertyChanged("Unit_Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Creat_DT Property.  SetValue method calls NotifyPropertyChanged, Get Returns current value.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Dim _v As Nullable(Of Date)
            If Not m_Creat_DT.HasValue Then
                _v = Nothing
            Else
                _v = New Nullable(Of Date)(m_Creat_DT.Value)
            End If
            Return _v
        End Get
        Set(ByVal Value As Nullable(Of Date))
            ' A notice is raised only when a date appears, disappears, or changes to another date.
            ' Assigning the stored date again does nothing.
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
            ' Same empty-aware rule as Unit_Name_TX; an unchanged creator text is not stored
            ' again.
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
            ' Same rule as Creat_DT: a value appearing, disappearing or changing triggers the
            ' notice.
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
            ' The modifier text changes only on a real difference, with Nothing and "" treated as
            ' the same empty state.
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
            ' Accepts any non-empty text; nothing here restricts the flag to particular letters.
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
    ''' Invatron_Code_TX Property.  SetValue method calls NotifyPropertyChanged, Get Returns current value.
    ''' </summary>
    Public Property Invatron_Code_TX() As String
        Get
            Return m_Invatron_Code_TX
        End Get
        Set(ByVal Value As String)
            ' Follows the Unit_Name_TX rule: clearing a non-empty code to "" stores "" and
            ' notifies, while "" over Nothing is ignored.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Invatron_Code_TX) Then
                m_Invatron_Code_TX = Value
                NotifyPropertyChanged("Invatron_Code_TX")

            ElseIf Not String.IsNullOrEmpty(m_Invatron_Code_TX) And String.IsNullOrEmpty(Value) Then
                m_Invatron_Code_TX = Value
                NotifyPropertyChanged("Invatron_Code_TX")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Invatron_Code_TX) AndAlso Not Value.Equals(m_Invatron_Code_TX) Then
                m_Invatron_Code_TX = Value
                NotifyPropertyChanged("Invatron_Code_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' EDI_Code_TX Property.  SetValue method calls NotifyPropertyChanged, Get Returns current value.
    ''' </summary>
    Public Property EDI_Code_TX() As String
        Get
            Return m_EDI_Code_TX
        End Get
        Set(ByVal Value As String)
            ' Same empty-aware comparison; an identical code, differing in nothing including case,
            ' raises no notice.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_EDI_Code_TX) Then
                m_EDI_Code_TX = Value
                NotifyPropertyChanged("EDI_Code_TX")

            ElseIf Not String.IsNullOrEmpty(m_EDI_Code_TX) And String.IsNullOrEmpty(Value) Then
                m_EDI_Code_TX = Value
                NotifyPropertyChanged("EDI_Code_TX")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_EDI_Code_TX) AndAlso Not Value.Equals(m_EDI_Code_TX) Then
                m_EDI_Code_TX = Value
                NotifyPropertyChanged("EDI_Code_TX")
            End If
        End Set
    End Property
#End Region

#Region "Original Properties"
    ReadOnly Property OriginalUnit_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgUnit_ID
        End Get
    End Property
    ReadOnly Property OriginalUnit_Name_TX() As String
        Get
            Return m_OrgUnit_Name_TX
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
    ReadOnly Property OriginalInvatron_Code_TX() As String
        Get
            Return m_OrgInvatron_Code_TX
        End Get
    End Property
    ReadOnly Property OriginalEDI_Code_TX() As String
        Get
            Return m_OrgEDI_Code_TX
        End Get
    End Property
#End Region

#Region "Base Class Properties"
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Returns the identifier boxed as an object; an identifier with no value boxes to
            ' Nothing.
            Return Me.Unit_ID
        End Get
    End Property
#End Region

#Region "Data Transfer Object Methods"
    ''' <summary>
    ''' Loads Data from Data Transfer Object from server and call for child data objects to load their data.
    ''' Will Accept Changes to data after loading.
    ''' </summary>
    ''' <param name="dto">Data Transfer Object containing the data to be loaded.</param>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefUnit)
        ' Convenience overload that always accepts the loaded values.
        Me.LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Loads Data from Data Transfer Object from server and call for child data objects to load their data.
    ''' </summary>
    ''' <param name="dto">Data Transfer Object containing the data to be loaded.</param>
    ''' <param name="Accept">Determines if Accept Changes will be called after Data Load</param>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefUnit, ByVal Accept As Boolean)
        ' The values go through the setters between StartDataLoad and EndDataLoad, so an empty DTO
        ' string leaves a Nothing field as Nothing, and an equal Unit_ID leaves the stored one in
        ' place. The dto must not be Nothing, because its members are read without a check.
        Me.StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Unit_ID = dto.Unit_ID
        Me.Unit_Name_TX = dto.Unit_Name_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Invatron_Code_TX = dto.Invatron_Code_TX
        Me.EDI_Code_TX = dto.EDI_Code_TX
        Me.EndDataLoad()
        ' When Accept is False the Original fields keep their earlier values, so the loaded data
        ' still differs from the last accepted state.
        If Accept Then
            Me.AcceptChanges()
        End If
        ' Children load after the optional accept, in both cases.
        LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Gets a Data Transfer Object to send to server for this object.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoRefUnit
        m_Dto = New PosCommon.dtoRefUnit
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' An inserted unit sends only IsInserted True, even when it has changes. An existing
        ' changed unit sends HasChanges True, and an unchanged one sends neither flag.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Unit_ID = Me.Unit_ID
        m_Dto.Unit_Name_TX = Me.Unit_Name_TX
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Invatron_Code_TX = Me.Invatron_Code_TX
        m_Dto.EDI_Code_TX = Me.EDI_Code_TX
        ' Called after every field is copied, with m_Dto already set to the object being returned.
        GetChildDtos()
        Return m_Dto
    End Function
#End Region

#Region "Clone and Compare Functions"
    Public Function GetClone() As RefUnit
        ' Built through the default constructor and the property setters. DtoGUID, IsDeleted,
        ' ParentList and the Old and Original copies are not carried over to the clone.
        Dim _c As New RefUnit
        With Me
            _c.Unit_ID = .Unit_ID
            _c.Unit_Name_TX = .Unit_Name_TX
            _c.Creat_DT = .Creat_DT
            _c.Creat_BY = .Creat_BY
            _c.Mod_DT = .Mod_DT
            _c.Mod_BY = .Mod_BY
            _c.Activ_YN = .Activ_YN
            _c.Invatron_Code_TX = .Invatron_Code_TX
            _c.EDI_Code_TX = .EDI_Code_TX
        End With
        Return _c
    End Function
#End Region

End Class
