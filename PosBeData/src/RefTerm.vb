' Represents one reference term record as an editable business object that keeps three copies of
' its ten values: the current values, a snapshot for undoing an edit, and an accepted baseline.
' BeginEdit, CancelEdit and AcceptChanges move values between these copies. The property setters
' assign a value and raise a change notification only when the value really changes.
' LoadDataFromDto fills the object from a transfer object through those setters, and GetDto and
' GetClone build new objects from the current values.
Imports GalriVik
Imports PosCommon

Public Class RefTerm
    Inherits BaseBizDataObject

    ' declare member variables
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the transfer object that was last loaded or last built. GetDto replaces it with a
    ''' fresh instance on every call.
    ''' </summary>
    Private m_Dto As dtoRefTerm
    ''' <summary>
    ''' Current values. The full constructor writes them directly; everywhere else they change
    ''' through the property setters, so change notifications are raised.
    ''' </summary>
    Private m_Terms_ID As Decimal?
    Private m_Name_TX As String
    Private m_Creat_DT As DateTime?
    Private m_Creat_BY As String
    Private m_Mod_DT As DateTime?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Accounting_Link_ID As String
    Private m_Term_Days_NR As Decimal?
    Private m_Default_YN As String
    ''' <summary>
    ''' Edit snapshot. Only the first BeginEdit of an edit session fills it, and only CancelEdit
    ''' reads it back.
    ''' </summary>
    Private m_OldTerms_ID As Decimal?
    Private m_OldName_TX As String
    Private m_OldCreat_DT As DateTime?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As DateTime?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldAccounting_Link_ID As String
    Private m_OldTerm_Days_NR As Decimal?
    Private m_OldDefault_YN As String

    ' orginal values
    Private m_OrgTerms_ID As Decimal?
    ''' <summary>
    ''' Accepted baseline, exposed through the Original* properties. Only AcceptChanges writes these
    ''' fields.
    ''' </summary>
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As DateTime?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As DateTime?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgAccounting_Link_ID As String
    Private m_OrgTerm_Days_NR As Decimal?
    Private m_OrgDefault_YN As String

    ' declare variables for child and parent relationships
    Friend m_ParentList As RefTermCollection


    ' Constructors
    Public Sub New()
        ' Unlike the value constructor below, this path runs LoadNew.
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields directly, so no change notifications are raised and LoadNew is not run.
    ''' DtoGUID is left unassigned, and the snapshot and baseline stay unset until BeginEdit or
    ''' AcceptChanges is called.
    ''' </summary>
    Public Sub New(ByVal nTerms_ID As Decimal?, ByVal nName_TX As String, ByVal nCreat_DT As DateTime?, ByVal nCreat_BY As String, ByVal nMod_DT As DateTime?, ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nAccounting_Link_ID As String, ByVal nTerm_Days_NR As Decimal?, ByVal nDefault_YN As String)
        m_Terms_ID = nTerms_ID
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Accounting_Link_ID = nAccounting_Link_ID
        m_Term_Days_NR = nTerm_Days_NR
        m_Default_YN = nDefault_YN
    End Sub

    ''' <summary>
    ''' CancelEdit uses this to remove an unsaved new item from its collection. Setting the property
    ''' does not add the item to that collection.
    ''' </summary>
    Public Property ParentList() As RefTermCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As RefTermCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' The baseline is copied before the base call, so any base logic that runs afterwards already
    ''' sees Original* equal to the current values.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgTerms_ID = m_Terms_ID
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgAccounting_Link_ID = m_Accounting_Link_ID
        m_OrgTerm_Days_NR = m_Term_Days_NR
        m_OrgDefault_YN = m_Default_YN
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Only the first call takes a snapshot, and later calls keep it. For example, with Name_TX
    ''' "A", calling BeginEdit, setting "B", then calling BeginEdit again and then CancelEdit
    ''' restores "A".
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldTerms_ID = m_Terms_ID
            m_OldName_TX = m_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldAccounting_Link_ID = m_Accounting_Link_ID
            m_OldTerm_Days_NR = m_Term_Days_NR
            m_OldDefault_YN = m_Default_YN
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the values by writing the fields directly, so no change notifications are raised
    ''' for the restored values. The removal step runs whenever the object is new and has a parent
    ''' list, even if BeginEdit was never called.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Terms_ID = m_OldTerms_ID
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Accounting_Link_ID = m_OldAccounting_Link_ID
            m_Term_Days_NR = m_OldTerm_Days_NR
            m_Default_YN = m_OldDefault_YN
        End If
        ' Not binds to the Is test, so this condition means the object is new and a parent list is
        ' set.
        If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

    ' outside world can read GUID from list and send notification to us
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter assigns and notifies only in three cases: Nothing to a value, a value to Nothing,
    ''' or one value to a different value. Setting the same value twice raises a single
    ''' notification.
    ''' </summary>
    Public Property Terms_ID() As Decimal?
        Get
            If Not m_Terms_ID.HasValue Then
                Return Nothing
            Else
                Return CDec(m_Terms_ID.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Terms_ID.HasValue Then
                m_Terms_ID = Value
                NotifyPropertyChanged("Terms_ID")
            ElseIf Not Value.HasValue And m_Terms_ID.HasValue Then
                m_Terms_ID = Value
                NotifyPropertyChanged("Terms_ID")
            ElseIf Value.HasValue AndAlso m_Terms_ID.HasValue AndAlso Not Value.Equals(m_Terms_ID) Then
                m_Terms_ID = Value
                NotifyPropertyChanged("Terms_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing and "" count as the same empty value. Setting "" while the field is Nothing matches
    ''' no branch, so the field stays Nothing. Non-empty values are compared case-sensitively, so
    ''' changing "Net" to "NET" assigns and notifies.
    ''' </summary>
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

    ''' <summary>
    ''' Follows the same three-case rule. DateTime equality compares ticks only, so the same ticks
    ''' with a different Kind count as unchanged and the old Kind is kept.
    ''' </summary>
    Public Property Creat_DT() As DateTime?
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return CDate(m_Creat_DT.Value)
            End If
        End Get
        Set(ByVal Value As DateTime?)
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Not Value.HasValue And m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the Name_TX rules: empty and Nothing are treated alike, and the comparison is
    ''' case-sensitive.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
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
    ''' Follows the same three-case rule as Creat_DT, including its tick-only comparison.
    ''' </summary>
    Public Property Mod_DT() As DateTime?
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return CDate(m_Mod_DT.Value)
            End If
        End Get
        Set(ByVal Value As DateTime?)
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Not Value.HasValue And m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the Name_TX rules for empty strings and case.
    ''' </summary>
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

    ''' <summary>
    ''' Any string is accepted; no Y/N check is made here. Changing "Y" to "y" counts as a change
    ''' and notifies.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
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
    ''' Follows the Name_TX rules. The value is stored as text and is not checked or parsed.
    ''' </summary>
    Public Property Accounting_Link_ID() As String
        Get
            Return m_Accounting_Link_ID
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Accounting_Link_ID) Then
                m_Accounting_Link_ID = Value
                NotifyPropertyChanged("Accounting_Link_ID")
            ElseIf Not String.IsNullOrEmpty(m_Accounting_Link_ID) And String.IsNullOrEmpty(Value) Then
                m_Accounting_Link_ID = Value
                NotifyPropertyChanged("Accounting_Link_ID")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Accounting_Link_ID) AndAlso Not Value.Equals(m_Accounting_Link_ID) Then
                m_Accounting_Link_ID = Value
                NotifyPropertyChanged("Accounting_Link_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' No range check is made here, so negative or fractional day counts are stored as given.
    ''' Equality follows the Terms_ID rule, where 30 equals 30.00.
    ''' </summary>
    Public Property Term_Days_NR() As Decimal?
        Get
            If Not m_Term_Days_NR.HasValue Then
                Return Nothing
            Else
                Return CDec(m_Term_Days_NR.Value)
            End If
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Term_Days_NR.HasValue Then
                m_Term_Days_NR = Value
                NotifyPropertyChanged("Term_Days_NR")
            ElseIf Not Value.HasValue And m_Term_Days_NR.HasValue Then
                m_Term_Days_NR = Value
                NotifyPropertyChanged("Term_Days_NR")
            ElseIf Value.HasValue AndAlso m_Term_Days_NR.HasValue AndAlso Not Value.Equals(m_Term_Days_NR) Then
                m_Term_Days_NR = Value
                NotifyPropertyChanged("Term_Days_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Any string is accepted. Nothing in this class keeps other items in the parent list from also
    ''' being marked default.
    ''' </summary>
    Public Property Default_YN() As String
        Get
            Return m_Default_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Default_YN) Then
                m_Default_YN = Value
                NotifyPropertyChanged("Default_YN")
            ElseIf Not String.IsNullOrEmpty(m_Default_YN) And String.IsNullOrEmpty(Value) Then
                m_Default_YN = Value
                NotifyPropertyChanged("Default_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Default_YN) AndAlso Not Value.Equals(m_Default_YN) Then
                m_Default_YN = Value
                NotifyPropertyChanged("Default_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns Terms_ID as it was at the last AcceptChanges, not the current value.
    ''' </summary>
    Public ReadOnly Property OriginalTerms_ID() As Decimal?
        Get
            Return m_OrgTerms_ID
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As DateTime?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As DateTime?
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

    Public ReadOnly Property OriginalAccounting_Link_ID() As String
        Get
            Return m_OrgAccounting_Link_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTerm_Days_NR() As Decimal?
        Get
            Return m_OrgTerm_Days_NR
        End Get
    End Property

    Public ReadOnly Property OriginalDefault_YN() As String
        Get
            Return m_OrgDefault_YN
        End Get
    End Property

    ''' <summary>
    ''' Boxes the current Terms_ID, so this returns Nothing while the object has no id.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Terms_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads the transfer object and accepts the loaded values as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoRefTerm)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' The transfer object must not be Nothing; otherwise the first member read throws after
    ''' StartDataLoad has already run. The values go through the property setters, so their change
    ''' rules apply. For example, an incoming "" leaves a field that holds Nothing unchanged. When
    ''' Accept is False, the Original* values keep their earlier baseline, so they can be compared
    ''' against the loaded values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoRefTerm, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Terms_ID = dto.Terms_ID
        Me.Name_TX = dto.Name_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Accounting_Link_ID = dto.Accounting_Link_ID
        Me.Term_Days_NR = dto.Term_Days_NR
        Me.Default_YN = dto.Default_YN
        EndDataLoad()
        ' Accepting runs before the child transfer objects are loaded.
        If Accept Then AcceptChanges()
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' IsInserted takes precedence. An inserted object that also has changes sends only IsInserted,
    ''' and an unchanged object sets neither flag.
    ''' </summary>
    Public Function GetDto() As dtoRefTerm

        ' generate dto on demand

        m_Dto = New dtoRefTerm
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted

        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If

        m_Dto.Terms_ID = Me.Terms_ID
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Accounting_Link_ID = Me.Accounting_Link_ID
        m_Dto.Term_Days_NR = Me.Term_Days_NR
        m_Dto.Default_YN = Me.Default_YN

        ' Runs only after m_Dto refers to the new transfer object with all of its fields filled.
        GetChildDtos()

        Return m_Dto

    End Function

    ''' <summary>
    ''' Builds the copy through the default constructor and the property setters, and gives it a new
    ''' DtoGUID so its identity differs from the source. The copy shares the same Terms_ID.
    ''' ParentList, IsDeleted, the baseline and the edit snapshot are not copied.
    ''' </summary>
    Public Function GetClone() As RefTerm
        Return New RefTerm With {.DtoGUID = Guid.NewGuid, .Terms_ID = Terms_ID, .Name_TX = Name_TX, .Creat_DT = Creat_DT, .Creat_BY = Creat_BY, .Mod_DT = Mod_DT, .Mod_BY = Mod_BY, .Activ_YN = Activ_YN, .Accounting_Link_ID = Accounting_Link_ID, .Term_Days_NR = Term_Days_NR, .Default_YN = Default_YN}
    End Function

End Class
