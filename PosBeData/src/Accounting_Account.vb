' Represents one accounting account row as a change-tracked business object whose nine columns
' each have a current field, an edit snapshot and an accepted baseline. Data arrives through
' LoadDataFromDto, which writes the columns through the property setters and by default accepts
' them as the baseline before loading child data. Data leaves through GetDto, which copies the
' current values into a new transfer object flagged as inserted or changed. An edit session runs
' from BeginEdit to CancelEdit, which puts the snapshot back and takes a new object out of its
' parent collection. Setters compare old and new values and notify only on a real change.
Imports GalriVik
Imports PosCommon
Partial Public Class Accounting_Account
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Transfer-object identity, carried between this object and its dto by LoadDataFromDto and
    ''' GetDto; its setter has no comparison logic, so assigning it never raises a notification.
    ''' </summary>
    Private m_DtoGUID As Guid

    ''' <summary>
    ''' Reference to the dto most recently loaded or built; each GetDto call overwrites it with a
    ''' new instance.
    ''' </summary>
    Private m_Dto As dtoAccounting_Account

    ''' <summary>
    ''' Live values behind the public properties, nine columns including the reference code; the
    ''' parameterised constructor and CancelEdit both assign these directly rather than through the
    ''' setters.
    ''' </summary>
    Private m_Accounting_Account_ID As Decimal?
    Private m_Accounting_Account_TX As String
    Private m_Name_TX As String
    Private m_Creat_DT As DateTime?
    Private m_Creat_BY As String
    Private m_Mod_DT As DateTime?
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Ref_Accounting_Account_CD As String

    ''' <summary>
    ''' Copies taken at the start of an edit session so that CancelEdit can restore them.
    ''' </summary>
    Private m_OldAccounting_Account_ID As Decimal?
    Private m_OldAccounting_Account_TX As String
    Private m_OldName_TX As String
    Private m_OldCreat_DT As DateTime?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As DateTime?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldRef_Accounting_Account_CD As String

    ''' <summary>
    ''' Accepted baseline, written only by AcceptChanges and read through the Original properties.
    ''' </summary>
    Private m_OrgAccounting_Account_ID As Decimal?
    Private m_OrgAccounting_Account_TX As String
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As DateTime?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As DateTime?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgRef_Accounting_Account_CD As String


    ''' <summary>
    ''' Owning collection, set through ParentList or directly since it is Friend; within this class
    ''' only CancelEdit consults it.
    ''' </summary>
    Friend m_ParentList As Accounting_AccountCollection


    ''' <summary>
    ''' Default for a new record: the active flag becomes Y through the setter.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Me.Activ_YN = "Y"

    End Sub


    Public Sub New()

        LoadNew()

    End Sub


    ''' <summary>
    ''' Fills all nine fields without touching the setters, so no notification fires and the
    ''' baseline is left at Nothing; the Original properties show these values only after
    ''' AcceptChanges is called.
    ''' </summary>
    Public Sub New(nAccounting_Account_ID As Decimal?,
                                            nAccounting_Account_TX As String,
                                            nName_TX As String,
                                            nCreat_DT As DateTime?,
                                            nCreat_BY As String,
                                            nMod_DT As DateTime?,
                                            nMod_BY As String,
                                            nActiv_YN As String,
                                            nRef_Accounting_Account_CD As String)

        Me.m_Accounting_Account_ID = nAccounting_Account_ID
        Me.m_Accounting_Account_TX = nAccounting_Account_TX
        Me.m_Name_TX = nName_TX
        Me.m_Creat_DT = nCreat_DT
        Me.m_Creat_BY = nCreat_BY
        Me.m_Mod_DT = nMod_DT
        Me.m_Mod_BY = nMod_BY
        Me.m_Activ_YN = nActiv_YN
        Me.m_Ref_Accounting_Account_CD = nRef_Accounting_Account_CD

    End Sub


    Public Property ParentList As Accounting_AccountCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(value As Accounting_AccountCollection)
            Me.m_ParentList = value
        End Set
    End Property


    ''' <summary>
    ''' Copies every current value into the baseline, including the reference code, then lets the
    ''' base class complete its own acceptance; right after this call every Original property
    ''' returns the same value as its current property.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        Me.m_OrgAccounting_Account_ID = Me.m_Accounting_Account_ID
        Me.m_OrgAccounting_Account_TX = Me.m_Accounting_Account_TX
        Me.m_OrgName_TX = Me.m_Name_TX
        Me.m_OrgCreat_DT = Me.m_Creat_DT
        Me.m_OrgCreat_BY = Me.m_Creat_BY
        Me.m_OrgMod_DT = Me.m_Mod_DT
        Me.m_OrgMod_BY = Me.m_Mod_BY
        Me.m_OrgActiv_YN = Me.m_Activ_YN
        Me.m_OrgRef_Accounting_Account_CD = Me.m_Ref_Accounting_Account_CD

        MyBase.AcceptChanges()

    End Sub


    ''' <summary>
    ''' Guarded so that a second BeginEdit in the same session cannot overwrite the snapshot. For
    ''' example, call BeginEdit, set Name_TX to B, call BeginEdit again, then call CancelEdit: the
    ''' name returns to its value from before the first call.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        If (Not Me.m_Editing) Then
            Me.m_OldAccounting_Account_ID = Me.m_Accounting_Account_ID
            Me.m_OldAccounting_Account_TX = Me.m_Accounting_Account_TX
            Me.m_OldName_TX = Me.m_Name_TX
            Me.m_OldCreat_DT = Me.m_Creat_DT
            Me.m_OldCreat_BY = Me.m_Creat_BY
            Me.m_OldMod_DT = Me.m_Mod_DT
            Me.m_OldMod_BY = Me.m_Mod_BY
            Me.m_OldActiv_YN = Me.m_Activ_YN
            Me.m_OldRef_Accounting_Account_CD = Me.m_Ref_Accounting_Account_CD

        End If

        Me.m_Editing = True

    End Sub


    ''' <summary>
    ''' Rollback writes fields, not properties, so no NotifyPropertyChanged call is made for the
    ''' restored values.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        If Me.m_Editing Then
            Me.m_Accounting_Account_ID = Me.m_OldAccounting_Account_ID
            Me.m_Accounting_Account_TX = Me.m_OldAccounting_Account_TX
            Me.m_Name_TX = Me.m_OldName_TX
            Me.m_Creat_DT = Me.m_OldCreat_DT
            Me.m_Creat_BY = Me.m_OldCreat_BY
            Me.m_Mod_DT = Me.m_OldMod_DT
            Me.m_Mod_BY = Me.m_OldMod_BY
            Me.m_Activ_YN = Me.m_OldActiv_YN
            Me.m_Ref_Accounting_Account_CD = Me.m_OldRef_Accounting_Account_CD

        End If

        ' Runs whether or not an edit was active; a new object with no parent list is only rolled
        ' back, never removed.
        If Me.m_NewObject And Me.m_ParentList IsNot Nothing Then
            Me.m_ParentList.Remove(Me)

        End If

        Me.m_Editing = False

    End Sub


    Public Property DtoGUID As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(value As Guid)
            Me.m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' A Nothing ID reads back as Nothing. The setter stores and notifies only for Nothing to a
    ''' value, a value to Nothing, or two different values; for instance, 12 over Nothing notifies,
    ''' while 12 over 12 does nothing.
    ''' </summary>
    Public Property Accounting_Account_ID As Decimal?
        Get
            If Not Me.m_Accounting_Account_ID.HasValue Then Return Nothing
            Return Me.m_Accounting_Account_ID.Value
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not Me.m_Accounting_Account_ID.HasValue Then
                Me.m_Accounting_Account_ID = value
                NotifyPropertyChanged("Accounting_Account_ID")
            ElseIf Me.m_Accounting_Account_ID.HasValue And Not value.HasValue Then
                Me.m_Accounting_Account_ID = value
                NotifyPropertyChanged("Accounting_Account_ID")
            ElseIf value.HasValue AndAlso Me.m_Accounting_Account_ID.HasValue AndAlso Not value.Equals(Me.m_Accounting_Account_ID) Then
                Me.m_Accounting_Account_ID = value
                NotifyPropertyChanged("Accounting_Account_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Nothing and an empty string count as equal here: an empty string assigned over Nothing is
    ''' dropped without being stored, whereas Nothing assigned over X stores Nothing and notifies.
    ''' </summary>
    Public Property Accounting_Account_TX As String
        Get
            Return Me.m_Accounting_Account_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Accounting_Account_TX) Then
                Me.m_Accounting_Account_TX = value
                NotifyPropertyChanged("Accounting_Account_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Accounting_Account_TX) And String.IsNullOrEmpty(value) Then
                Me.m_Accounting_Account_TX = value
                NotifyPropertyChanged("Accounting_Account_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Accounting_Account_TX) AndAlso Not value.Equals(Me.m_Accounting_Account_TX) Then
                Me.m_Accounting_Account_TX = value
                NotifyPropertyChanged("Accounting_Account_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same null-or-empty rule; two non-empty names are compared exactly, including case.
    ''' </summary>
    Public Property Name_TX As String
        Get
            Return Me.m_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Name_TX) Then
                Me.m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Name_TX) And String.IsNullOrEmpty(value) Then
                Me.m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Name_TX) AndAlso Not value.Equals(Me.m_Name_TX) Then
                Me.m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Public Property Creat_DT As DateTime?
        Get
            If Not Me.m_Creat_DT.HasValue Then Return Nothing
            Return Me.m_Creat_DT.Value
        End Get
        Set(ByVal value As DateTime?)
            If value.HasValue And Not Me.m_Creat_DT.HasValue Then
                Me.m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Me.m_Creat_DT.HasValue And Not value.HasValue Then
                Me.m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue AndAlso Me.m_Creat_DT.HasValue AndAlso Not value.Equals(Me.m_Creat_DT) Then
                Me.m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property


    Public Property Creat_BY As String
        Get
            Return Me.m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Creat_BY) Then
                Me.m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Me.m_Creat_BY) And String.IsNullOrEmpty(value) Then
                Me.m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Creat_BY) AndAlso Not value.Equals(Me.m_Creat_BY) Then
                Me.m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Dates differing by a single tick count as different; DateTime Equals ignores Kind, so the
    ''' same ticks with another Kind are not a change.
    ''' </summary>
    Public Property Mod_DT As DateTime?
        Get
            If Not Me.m_Mod_DT.HasValue Then Return Nothing
            Return Me.m_Mod_DT.Value
        End Get
        Set(ByVal value As DateTime?)
            If value.HasValue And Not Me.m_Mod_DT.HasValue Then
                Me.m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Me.m_Mod_DT.HasValue And Not value.HasValue Then
                Me.m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso Me.m_Mod_DT.HasValue AndAlso Not value.Equals(Me.m_Mod_DT) Then
                Me.m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property


    Public Property Mod_BY As String
        Get
            Return Me.m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Mod_BY) Then
                Me.m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Me.m_Mod_BY) And String.IsNullOrEmpty(value) Then
                Me.m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Mod_BY) AndAlso Not value.Equals(Me.m_Mod_BY) Then
                Me.m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property

    Public Property Activ_YN As String
        Get
            Return Me.m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Activ_YN) Then
                Me.m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Me.m_Activ_YN) And String.IsNullOrEmpty(value) Then
                Me.m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Activ_YN) AndAlso Not value.Equals(Me.m_Activ_YN) Then
                Me.m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The reference code follows the string rule of the other text columns. It is copied by every
    ''' path that copies columns: load, dto, clone, snapshot and baseline.
    ''' </summary>
    Public Property Ref_Accounting_Account_CD As String
        Get
            Return Me.m_Ref_Accounting_Account_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Ref_Accounting_Account_CD) Then
                Me.m_Ref_Accounting_Account_CD = value
                NotifyPropertyChanged("Ref_Accounting_Account_CD")
            ElseIf Not String.IsNullOrEmpty(Me.m_Ref_Accounting_Account_CD) And String.IsNullOrEmpty(value) Then
                Me.m_Ref_Accounting_Account_CD = value
                NotifyPropertyChanged("Ref_Accounting_Account_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Ref_Accounting_Account_CD) AndAlso Not value.Equals(Me.m_Ref_Accounting_Account_CD) Then
                Me.m_Ref_Accounting_Account_CD = value
                NotifyPropertyChanged("Ref_Accounting_Account_CD")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Nothing until the first AcceptChanges, then the ID as of the latest call.
    ''' </summary>
    Public ReadOnly Property OriginalAccounting_Account_ID As Decimal?
        Get
            Return Me.m_OrgAccounting_Account_ID
        End Get
    End Property


    Public ReadOnly Property OriginalAccounting_Account_TX As String
        Get
            Return Me.m_OrgAccounting_Account_TX
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX As String
        Get
            Return Me.m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT As DateTime?
        Get
            Return Me.m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return Me.m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT As DateTime?
        Get
            Return Me.m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY As String
        Get
            Return Me.m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN As String
        Get
            Return Me.m_OrgActiv_YN
        End Get
    End Property

    ''' <summary>
    ''' Baseline reference code as of the last AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Accounting_Account_CD As String
        Get
            Return Me.m_OrgRef_Accounting_Account_CD
        End Get
    End Property

    ''' <summary>
    ''' Key used by the base class; it boxes the nullable ID, giving Nothing when no ID has been
    ''' assigned.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Me.Accounting_Account_ID
        End Get
    End Property

    ''' <summary>
    ''' Shortcut that always accepts the loaded values.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoAccounting_Account)

        LoadDataFromDto(dto, True)

    End Sub


    ''' <summary>
    ''' The setters run between StartDataLoad and EndDataLoad. Because they skip unchanged values,
    ''' reloading a dto identical to the current state raises no notifications from them. Passing
    ''' False keeps the previous baseline, so the Original properties still show the values from
    ''' before this load.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoAccounting_Account, Accept As Boolean)
        StartDataLoad()


        Me.m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Accounting_Account_ID = dto.Accounting_Account_ID
        Me.Accounting_Account_TX = dto.Accounting_Account_TX
        Me.Name_TX = dto.Name_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Ref_Accounting_Account_CD = dto.Ref_Accounting_Account_CD

        EndDataLoad()
        If Accept Then Me.AcceptChanges()

        ' Child loading follows acceptance of this record's own columns.
        Me.LoadDataInChildDtos()

    End Sub


    ''' <summary>
    ''' Each call yields a new dto and replaces m_Dto. An inserted record is marked only as
    ''' inserted. The changes flag is set only when the record was not inserted but has changes;
    ''' otherwise both flags keep the dto's defaults.
    ''' </summary>
    Public Function GetDto() As dtoAccounting_Account

        m_Dto = New dtoAccounting_Account()

        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted

        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Accounting_Account_ID = Me.Accounting_Account_ID
        m_Dto.Accounting_Account_TX = Me.Accounting_Account_TX
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Ref_Accounting_Account_CD = Me.Ref_Accounting_Account_CD

        ' Runs once m_Dto refers to the filled new dto.
        Me.GetChildDtos()

        Return m_Dto

    End Function


    ''' <summary>
    ''' Builds the clone with the parameterless constructor and then fills it through the setters,
    ''' so the null-or-empty rule applies to each copied string. DtoGUID, deletion state, the parent
    ''' list, and the snapshot and baseline values are not copied.
    ''' </summary>
    Public Function GetClone() As Accounting_Account
        Dim Result As New Accounting_Account() With
                 {
                     .Accounting_Account_ID = Me.Accounting_Account_ID,
                     .Accounting_Account_TX = Me.Accounting_Account_TX,
                     .Name_TX = Me.Name_TX,
                     .Creat_DT = Me.Creat_DT,
                     .Creat_BY = Me.Creat_BY,
                     .Mod_DT = Me.Mod_DT,
                     .Mod_BY = Me.Mod_BY,
                     .Activ_YN = Me.Activ_YN,
                 .Ref_Accounting_Account_CD = Me.Ref_Accounting_Account_CD
        }
        Return Result
    End Function

End Class
