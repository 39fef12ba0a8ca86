' Holds one tax-zone record as thirteen working fields, plus two snapshot sets: "Org" values
' captured by AcceptChanges and "Old" values captured by BeginEdit and restored by CancelEdit.
' Data comes in through the constructors, the property setters or LoadDataFromDto. It goes out
' through GetDto and GetClone. Each setter stores a value and raises NotifyPropertyChanged only
' when the value actually differs from the current one. LoadDataFromDto runs the setters between
' StartDataLoad and EndDataLoad, then by default calls AcceptChanges, so the Original* properties
' match what was just loaded.
Imports GalriVik
Imports PosCommon

Partial Public Class TaxZone
    Inherits BaseBizDataObject

#Region "declares"

    ''' <summary>
    ''' Copied to and from the DTO by LoadDataFromDto and GetDto. It has no Org or Old snapshot, and
    ''' GetClone does not copy it.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the DTO last loaded or last built. GetDto replaces it with a fresh instance on every
    ''' call, so a reference held from an earlier GetDto is no longer tracked here.
    ''' </summary>
    Private m_Dto As dtoTaxZone

    ''' <summary>
    ''' Working values behind the public properties. The full constructor and CancelEdit write these
    ''' fields directly, so neither path raises NotifyPropertyChanged.
    ''' </summary>
    Private m_Tax_Zone_ID As Decimal?
    Private m_Tax_ID As Decimal?
    Private m_Zone_ID As Decimal?
    Private m_Tax_CD As String
    Private m_Name_TX As String
    Private m_Tax_Rate_NR As Decimal?
    Private m_Min_Taxable_NR As Decimal?
    Private m_Accounting_Item_ID As Decimal?
    Private m_Creat_DT As DateTime?
    Private m_Creat_BY As String
    Private m_Mod_DT As DateTime?
    Private m_Mod_BY As String
    Private m_Activ_YN As String

#End Region '"declares"

#Region "Class Specific Collections"
#End Region '"Class Collections"

#Region "New and Load"

    ''' <summary>
    ''' Goes through the Activ_YN setter rather than the field, so a notification is raised when the
    ''' field was empty or held something other than "Y".
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' The only constructor that calls LoadNew; GetClone relies on it to build its copy.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns every field directly, bypassing the setters, so no change notifications fire and
    ''' LoadNew is not called. The parameterless base constructor still runs implicitly. The Org and
    ''' Old snapshots stay Nothing until AcceptChanges or BeginEdit is called.
    ''' </summary>
    Public Sub New(ByVal nTax_Zone_ID As Decimal?,
                    ByVal nTax_ID As Decimal?,
                    ByVal nZone_ID As Decimal?,
                    ByVal nTax_CD As String,
                    ByVal nName_TX As String,
                    ByVal nTax_Rate_NR As Decimal?,
                    ByVal nMin_Taxable_NR As Decimal?,
                    ByVal nAccounting_Item_ID As Decimal?,
                    ByVal nCreat_DT As DateTime?,
                    ByVal nCreat_BY As String,
                    ByVal nMod_DT As DateTime?,
                    ByVal nMod_BY As String,
                    ByVal nActiv_YN As String)

        m_Tax_Zone_ID = nTax_Zone_ID
        m_Tax_ID = nTax_ID
        m_Zone_ID = nZone_ID
        m_Tax_CD = nTax_CD
        m_Name_TX = nName_TX
        m_Tax_Rate_NR = nTax_Rate_NR
        m_Min_Taxable_NR = nMin_Taxable_NR
        m_Accounting_Item_ID = nAccounting_Item_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN

    End Sub

#End Region '"New and load"

#Region "Related Properties"
    ''' <summary>
    ''' Friend so the owning collection can set it without the property. CancelEdit reads it to take
    ''' an unsaved new object back out of its list; when it is Nothing that removal is skipped.
    ''' </summary>
    Friend m_ParentList As TaxZoneCollection

    Public Property ParentList As TaxZoneCollection
        Get
            Return m_ParentList
        End Get
        Set(value As TaxZoneCollection)
            m_ParentList = value
        End Set
    End Property

#End Region '"Related Properties"

#Region "AcceptChanges"

    ''' <summary>
    ''' Written only by AcceptChanges and read back through the Original* properties. Until the
    ''' first AcceptChanges every one of them is Nothing.
    ''' </summary>
    Private m_OrgTax_Zone_ID As Decimal?
    Private m_OrgTax_ID As Decimal?
    Private m_OrgZone_ID As Decimal?
    Private m_OrgTax_CD As String
    Private m_OrgName_TX As String
    Private m_OrgTax_Rate_NR As Decimal?
    Private m_OrgMin_Taxable_NR As Decimal?
    Private m_OrgAccounting_Item_ID As Decimal?
    Private m_OrgCreat_DT As DateTime?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As DateTime?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String

    ''' <summary>
    ''' Copies all thirteen working values into the Org snapshot first, then calls the base
    ''' AcceptChanges. A later edit therefore leaves Original* showing the last accepted state, for
    ''' example a rate of 5 stays at 5 after the working rate becomes 7.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgTax_Zone_ID = m_Tax_Zone_ID
        m_OrgTax_ID = m_Tax_ID
        m_OrgZone_ID = m_Zone_ID
        m_OrgTax_CD = m_Tax_CD
        m_OrgName_TX = m_Name_TX
        m_OrgTax_Rate_NR = m_Tax_Rate_NR
        m_OrgMin_Taxable_NR = m_Min_Taxable_NR
        m_OrgAccounting_Item_ID = m_Accounting_Item_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN

        MyBase.AcceptChanges()
    End Sub

#End Region '"AcceptChanges"

#Region "Edit & Cancel"
    ''' <summary>
    ''' Separate from the Org set: BeginEdit captures these values and CancelEdit restores them, so
    ''' cancelling an edit never disturbs the accepted Original* values.
    ''' </summary>
    Private m_OldTax_Zone_ID As Decimal?
    Private m_OldTax_ID As Decimal?
    Private m_OldZone_ID As Decimal?
    Private m_OldTax_CD As String
    Private m_OldName_TX As String
    Private m_OldTax_Rate_NR As Decimal?
    Private m_OldMin_Taxable_NR As Decimal?
    Private m_OldAccounting_Item_ID As Decimal?
    Private m_OldCreat_DT As DateTime?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As DateTime?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String

    ''' <summary>
    ''' The guard keeps the first snapshot when BeginEdit is called twice. For example: BeginEdit
    ''' with rate 5, set rate 7, BeginEdit again, then CancelEdit restores 5, not 7.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldTax_Zone_ID = m_Tax_Zone_ID
            m_OldTax_ID = m_Tax_ID
            m_OldZone_ID = m_Zone_ID
            m_OldTax_CD = m_Tax_CD
            m_OldName_TX = m_Name_TX
            m_OldTax_Rate_NR = m_Tax_Rate_NR
            m_OldMin_Taxable_NR = m_Min_Taxable_NR
            m_OldAccounting_Item_ID = m_Accounting_Item_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the fields only if an edit is open, writing them directly so no notifications fire.
    ''' After a restore, listeners still hold whatever values they last received.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing = True Then
            m_Tax_Zone_ID = m_OldTax_Zone_ID
            m_Tax_ID = m_OldTax_ID
            m_Zone_ID = m_OldZone_ID
            m_Tax_CD = m_OldTax_CD
            m_Name_TX = m_OldName_TX
            m_Tax_Rate_NR = m_OldTax_Rate_NR
            m_Min_Taxable_NR = m_OldMin_Taxable_NR
            m_Accounting_Item_ID = m_OldAccounting_Item_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If

        ' This check sits outside the editing test, so a new object with a parent list is removed
        ' from that list even when CancelEdit is called without a preceding BeginEdit.
        If m_NewObject = True Then
            If m_ParentList IsNot Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If
        ' Cleared last, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

#End Region '"Edit and Cancel"

#Region "Properties"

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The getter hands back a new Nullable wrapping the same value (CDec of a Decimal leaves it
    ''' unchanged), or Nothing when the field is empty.
    ''' </summary>
    Public Property Tax_Zone_ID As Decimal?
        Get
            If Not m_Tax_Zone_ID.HasValue Then
                Return m_Tax_Zone_ID
            Else
                Return New Decimal?(CDec(m_Tax_Zone_ID.Value))
            End If
        End Get
        Set(value As Decimal?)
            ' Four cases. New value with an empty field: store and notify. Both empty: no-op.
            ' Equal values: no-op. Anything else: store and notify. The last case covers clearing,
            ' so field 5 with value Nothing is stored as Nothing and notified, while 5 to 5 stays
            ' silent.
            If value.HasValue And Not m_Tax_Zone_ID.HasValue Then
                m_Tax_Zone_ID = value
                NotifyPropertyChanged("Tax_Zone_ID")
            ElseIf Not m_Tax_Zone_ID.HasValue And Not value.HasValue Then
            ElseIf value.HasValue AndAlso m_Tax_Zone_ID.HasValue AndAlso value.Equals(m_Tax_Zone_ID) Then
            Else
                m_Tax_Zone_ID = value
                NotifyPropertyChanged("Tax_Zone_ID")
            End If
        End Set
    End Property

    Public Property Tax_ID As Decimal?
        Get
            If Not m_Tax_ID.HasValue Then
                Return m_Tax_ID
            Else
                Return New Decimal?(CDec(m_Tax_ID.Value))
            End If
        End Get
        Set(value As Decimal?)
            ' Same four-case comparison as Tax_Zone_ID. Plain And is safe here because HasValue
            ' never throws on an empty Nullable.
            If value.HasValue And Not m_Tax_ID.HasValue Then
                m_Tax_ID = value
                NotifyPropertyChanged("Tax_ID")
            ElseIf Not m_Tax_ID.HasValue And Not value.HasValue Then
            ElseIf value.HasValue AndAlso m_Tax_ID.HasValue AndAlso value.Equals(m_Tax_ID) Then
            Else
                m_Tax_ID = value
                NotifyPropertyChanged("Tax_ID")
            End If
        End Set
    End Property

    Public Property Zone_ID As Decimal?
        Get
            If Not m_Zone_ID.HasValue Then
                Return m_Zone_ID
            Else
                Return New Decimal?(CDec(m_Zone_ID.Value))
            End If
        End Get
        Set(value As Decimal?)
            ' Same pattern. Re-assigning an identical zone during a load raises no notification.
            If value.HasValue And Not m_Zone_ID.HasValue Then
                m_Zone_ID = value
                NotifyPropertyChanged("Zone_ID")
            ElseIf Not m_Zone_ID.HasValue And Not value.HasValue Then
            ElseIf value.HasValue AndAlso m_Zone_ID.HasValue AndAlso value.Equals(m_Zone_ID) Then
            Else
                m_Zone_ID = value
                NotifyPropertyChanged("Zone_ID")
            End If
        End Set
    End Property

    Public Property Tax_CD As String
        Get
            Return m_Tax_CD
        End Get
        Set(value As String)
            ' String.IsNullOrEmpty treats Nothing and "" alike. Setting "" over Nothing therefore
            ' lands in the both-empty branch and leaves the field as Nothing with no notification.
            ' Setting "" over "X" takes the second branch, stores "" and notifies.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Tax_CD) Then
                m_Tax_CD = value
                NotifyPropertyChanged("Tax_CD")
            ElseIf Not String.IsNullOrEmpty(m_Tax_CD) And String.IsNullOrEmpty(value) Then
                m_Tax_CD = value
                NotifyPropertyChanged("Tax_CD")
            ElseIf String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Tax_CD) Then
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Tax_CD) AndAlso value.Equals(m_Tax_CD) Then
            Else
                m_Tax_CD = value
                NotifyPropertyChanged("Tax_CD")
            End If
        End Set
    End Property

    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            ' Same empty-versus-equal rules as Tax_CD. A name differing only in case counts as a
            ' change.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Name_TX) Then
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso value.Equals(m_Name_TX) Then
            Else
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The getter returns a fresh Nullable of the stored rate, with no rounding or scaling applied.
    ''' </summary>
    Public Property Tax_Rate_NR As Decimal?
        Get
            If Not m_Tax_Rate_NR.HasValue Then
                Return m_Tax_Rate_NR
            Else
                Return New Decimal?(CDec(m_Tax_Rate_NR.Value))
            End If
        End Get
        Set(value As Decimal?)
            ' Decimal equality ignores trailing zeros, so setting 5.00 over 5 is treated as equal.
            ' The field keeps 5 and no notification fires.
            If value.HasValue And Not m_Tax_Rate_NR.HasValue Then
                m_Tax_Rate_NR = value
                NotifyPropertyChanged("Tax_Rate_NR")
            ElseIf Not m_Tax_Rate_NR.HasValue And Not value.HasValue Then
            ElseIf value.HasValue AndAlso m_Tax_Rate_NR.HasValue AndAlso value.Equals(m_Tax_Rate_NR) Then
            Else
                m_Tax_Rate_NR = value
                NotifyPropertyChanged("Tax_Rate_NR")
            End If
        End Set
    End Property

    Public Property Min_Taxable_NR As Decimal?
        Get
            If Not m_Min_Taxable_NR.HasValue Then
                Return m_Min_Taxable_NR
            Else
                Return New Decimal?(CDec(m_Min_Taxable_NR.Value))
            End If
        End Get
        Set(value As Decimal?)
            ' Same comparison rules as Tax_Rate_NR. Clearing an existing minimum to Nothing stores
            ' Nothing and notifies.
            If value.HasValue And Not m_Min_Taxable_NR.HasValue Then
                m_Min_Taxable_NR = value
                NotifyPropertyChanged("Min_Taxable_NR")
            ElseIf Not m_Min_Taxable_NR.HasValue And Not value.HasValue Then
            ElseIf value.HasValue AndAlso m_Min_Taxable_NR.HasValue AndAlso value.Equals(m_Min_Taxable_NR) Then
            Else
                m_Min_Taxable_NR = value
                NotifyPropertyChanged("Min_Taxable_NR")
            End If
        End Set
    End Property

    Public Property Accounting_Item_ID As Decimal?
        Get
            If Not m_Accounting_Item_ID.HasValue Then
                Return m_Accounting_Item_ID
            Else
                Return New Decimal?(CDec(m_Accounting_Item_ID.Value))
            End If
        End Get
        Set(value As Decimal?)
            ' Same four-case Nullable comparison as the other Decimal properties.
            If value.HasValue And Not m_Accounting_Item_ID.HasValue Then
                m_Accounting_Item_ID = value
                NotifyPropertyChanged("Accounting_Item_ID")
            ElseIf Not m_Accounting_Item_ID.HasValue And Not value.HasValue Then
            ElseIf value.HasValue AndAlso m_Accounting_Item_ID.HasValue AndAlso value.Equals(m_Accounting_Item_ID) Then
            Else
                m_Accounting_Item_ID = value
                NotifyPropertyChanged("Accounting_Item_ID")
            End If
        End Set
    End Property

    Public Property Creat_DT As DateTime?
        Get
            If Not m_Creat_DT.HasValue Then
                Return m_Creat_DT
            Else
                ' CDate of a DateTime returns the same value, so the getter only rewraps it in a
                ' new Nullable.
                Return New DateTime?(CDate(m_Creat_DT.Value))
            End If
        End Get
        Set(value As DateTime?)
            ' Nullable DateTime equality compares the underlying values. Re-assigning the same
            ' timestamp raises no notification; any differing timestamp, or clearing to Nothing,
            ' stores and notifies.
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Not m_Creat_DT.HasValue And Not value.HasValue Then
            ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso value.Equals(m_Creat_DT) Then
            Else
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            ' Same string rules: Nothing and "" are not distinguished, and comparison is ordinal.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Creat_BY) Then
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso value.Equals(m_Creat_BY) Then
            Else
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Mod_DT As DateTime?
        Get
            If Not m_Mod_DT.HasValue Then
                Return m_Mod_DT
            Else
                Return New DateTime?(CDate(m_Mod_DT.Value))
            End If
        End Get
        Set(value As DateTime?)
            ' Same Nullable DateTime comparison as Creat_DT.
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Not m_Mod_DT.HasValue And Not value.HasValue Then
            ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso value.Equals(m_Mod_DT) Then
            Else
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            ' Same string rules as Creat_BY.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Mod_BY) Then
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso value.Equals(m_Mod_BY) Then
            Else
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            ' LoadDefaults sets this to "Y". No other value is enforced: any non-empty string is
            ' stored as given.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Activ_YN) Then
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso value.Equals(m_Activ_YN) Then
            Else
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns the Org snapshot taken by the last AcceptChanges, not the current value. BeginEdit
    ''' and CancelEdit leave it untouched.
    ''' </summary>
    Public ReadOnly Property OriginalTax_Zone_ID As Decimal?
        Get
            Return m_OrgTax_Zone_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTax_ID As Decimal?
        Get
            Return m_OrgTax_ID
        End Get
    End Property

    Public ReadOnly Property OriginalZone_ID As Decimal?
        Get
            Return m_OrgZone_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTax_CD As String
        Get
            Return m_OrgTax_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalTax_Rate_NR As Decimal?
        Get
            Return m_OrgTax_Rate_NR
        End Get
    End Property

    Public ReadOnly Property OriginalMin_Taxable_NR As Decimal?
        Get
            Return m_OrgMin_Taxable_NR
        End Get
    End Property

    Public ReadOnly Property OriginalAccounting_Item_ID As Decimal?
        Get
            Return m_OrgAccounting_Item_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT As DateTime?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT As DateTime?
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
    ''' Returns the Tax_Zone_ID getter's result boxed as Object. An empty Nullable boxes to Nothing,
    ''' so a record without an ID reports Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Tax_Zone_ID
        End Get
    End Property

#End Region '"Properties"

#Region "DTO"

    ''' <summary>
    ''' Convenience overload that always accepts, so the loaded values become the Original* values.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoTaxZone)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' A Nothing dto throws at the first member read, after StartDataLoad has already run. Values
    ''' go through the setters, so only fields whose value differs from the current one raise
    ''' notifications.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoTaxZone, Accept As Boolean)
        StartDataLoad()
        m_Dto = dto

        DtoGUID = dto.DtoGUID
        ' Copied from the DTO before the field values, and kept out of the Org and Old snapshots.
        IsDeleted = dto.IsDeleted

        Tax_Zone_ID = dto.Tax_Zone_ID
        Tax_ID = dto.Tax_ID
        Zone_ID = dto.Zone_ID
        Tax_CD = dto.Tax_CD
        Name_TX = dto.Name_TX
        Tax_Rate_NR = dto.Tax_Rate_NR
        Min_Taxable_NR = dto.Min_Taxable_NR
        Accounting_Item_ID = dto.Accounting_Item_ID
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN

        ' Runs before AcceptChanges, so the snapshot is taken once the load is complete. With
        ' Accept False the Org snapshot keeps its earlier values, and Original* can then differ
        ' from the loaded data.
        EndDataLoad()
        If Accept Then
            AcceptChanges()
        End If

        ' Runs last, after any AcceptChanges, regardless of the Accept flag.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new DTO from the getter values and stores it in m_Dto before returning it.
    ''' </summary>
    Public Function GetDto() As dtoTaxZone
        m_Dto = New dtoTaxZone
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence: an inserted object that also has changes gets only
        ' IsInserted set to True, and HasChanges is left at whatever the new DTO already holds.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If

        m_Dto.Tax_Zone_ID = Tax_Zone_ID
        m_Dto.Tax_ID = Tax_ID
        m_Dto.Zone_ID = Zone_ID
        m_Dto.Tax_CD = Tax_CD
        m_Dto.Name_TX = Name_TX
        m_Dto.Tax_Rate_NR = Tax_Rate_NR
        m_Dto.Min_Taxable_NR = Min_Taxable_NR
        m_Dto.Accounting_Item_ID = Accounting_Item_ID
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN

        ' Called only after m_Dto has been replaced and all thirteen values copied into it.
        GetChildDtos()

        Return m_Dto
    End Function

#End Region '"DTO"

#Region "Special routines"
    ''' <summary>
    ''' The copy is built with the parameterless constructor, so LoadNew runs on it first, and the
    ''' thirteen values are then assigned through its setters. DtoGUID, IsDeleted, ParentList and
    ''' the Org and Old snapshots are not copied, so the clone reports Original* as Nothing until
    ''' AcceptChanges is called on it.
    ''' </summary>
    Public Function GetClone() As TaxZone
        Dim obj As New TaxZone

        obj.Tax_Zone_ID = Me.Tax_Zone_ID
        obj.Tax_ID = Me.Tax_ID
        obj.Zone_ID = Me.Zone_ID
        obj.Tax_CD = Me.Tax_CD
        obj.Name_TX = Me.Name_TX
        obj.Tax_Rate_NR = Me.Tax_Rate_NR
        obj.Min_Taxable_NR = Me.Min_Taxable_NR
        obj.Accounting_Item_ID = Me.Accounting_Item_ID
        obj.Creat_DT = Me.Creat_DT
        obj.Creat_BY = Me.Creat_BY
        obj.Mod_DT = Me.Mod_DT
        obj.Mod_BY = Me.Mod_BY
        obj.Activ_YN = Me.Activ_YN

        ' The returned object shares no fields with this one. Strings are immutable and the other
        ' values are Nullable value types.
        Return obj
    End Function
#End Region

End Class
