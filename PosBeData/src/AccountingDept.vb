' Holds one accounting department record as an editable business object with change tracking: each
' column lives in three parallel fields, the current value, a snapshot taken when an edit begins
' and a baseline fixed when changes are accepted. LoadDataFromDto fills the current values through
' the property setters, then by default calls AcceptChanges so the loaded values become the
' baseline. GetDto copies the current values back into a fresh transfer object with its insert or
' change flag set. BeginEdit and CancelEdit form a pair: CancelEdit restores the snapshot and
' drops a new object from its parent collection. Setters raise a change notification only when the
' stored value actually changes.
Imports GalriVik
Imports PosCommon
Partial Public Class AccountingDept
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Identity of the transfer object, copied in by LoadDataFromDto and back out by GetDto;
    ''' GetClone does not copy it.
    ''' </summary>
    Private m_DtoGUID As Guid

    ''' <summary>
    ''' Last transfer object seen: either the one passed to LoadDataFromDto or the fresh one GetDto
    ''' just built, which replaces the earlier reference.
    ''' </summary>
    Private m_Dto As dtoAccountingDept

    ''' <summary>
    ''' Current column values, read and written by the public properties; the parameterised
    ''' constructor and CancelEdit write them directly, bypassing the setters and so raising no
    ''' change notifications.
    ''' </summary>
    Private m_Accounting_Dept_ID As Decimal?
    Private m_Accounting_Dept_Name_TX As String
    Private m_Accounting_List_TX As String
    Private m_Creat_DT As DateTime?
    Private m_Creat_BY As String
    Private m_Mod_DT As DateTime?
    Private m_Mod_BY As String
    Private m_Activ_YN As String

    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit session and copied back by CancelEdit;
    ''' nothing else reads or writes it.
    ''' </summary>
    Private m_OldAccounting_Dept_ID As Decimal?
    Private m_OldAccounting_Dept_Name_TX As String
    Private m_OldAccounting_List_TX As String
    Private m_OldCreat_DT As DateTime?
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As DateTime?
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String

    ''' <summary>
    ''' Baseline values, set only by AcceptChanges and exposed through the Original properties;
    ''' until AcceptChanges first runs they hold Nothing.
    ''' </summary>
    Private m_OrgAccounting_Dept_ID As Decimal?
    Private m_OrgAccounting_Dept_Name_TX As String
    Private m_OrgAccounting_List_TX As String
    Private m_OrgCreat_DT As DateTime?
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As DateTime?
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String


    ''' <summary>
    ''' Collection that holds this object, if any; CancelEdit removes a new object from it. Being
    ''' Friend, it can also be set within the assembly without going through ParentList.
    ''' </summary>
    Friend m_ParentList As AccountingDeptCollection


    ''' <summary>
    ''' Gives the record an active flag of Y through the setter, so a notification is raised when
    ''' the flag was empty.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Me.Activ_YN = "Y"

    End Sub


    Public Sub New()

        LoadNew()

    End Sub


    ''' <summary>
    ''' Builds a record from known column values, writing the fields directly, so no notifications
    ''' fire and LoadNew is not called; the Original values stay Nothing until AcceptChanges is
    ''' called.
    ''' </summary>
    Public Sub New(nAccounting_Dept_ID As Decimal?,
                                            nAccounting_Dept_Name_TX As String,
                                            nAccounting_List_TX As String,
                                            nCreat_DT As DateTime?,
                                            nCreat_BY As String,
                                            nMod_DT As DateTime?,
                                            nMod_BY As String,
                                            nActiv_YN As String)

        Me.m_Accounting_Dept_ID = nAccounting_Dept_ID
        Me.m_Accounting_Dept_Name_TX = nAccounting_Dept_Name_TX
        Me.m_Accounting_List_TX = nAccounting_List_TX
        Me.m_Creat_DT = nCreat_DT
        Me.m_Creat_BY = nCreat_BY
        Me.m_Mod_DT = nMod_DT
        Me.m_Mod_BY = nMod_BY
        Me.m_Activ_YN = nActiv_YN

    End Sub


    Public Property ParentList As AccountingDeptCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(value As AccountingDeptCollection)
            Me.m_ParentList = value
        End Set
    End Property


    ''' <summary>
    ''' Makes the current values the baseline for the Original properties, field by field, before
    ''' the base class does its own acceptance; LoadDataFromDto calls this when Accept is True.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        Me.m_OrgAccounting_Dept_ID = Me.m_Accounting_Dept_ID
        Me.m_OrgAccounting_Dept_Name_TX = Me.m_Accounting_Dept_Name_TX
        Me.m_OrgAccounting_List_TX = Me.m_Accounting_List_TX
        Me.m_OrgCreat_DT = Me.m_Creat_DT
        Me.m_OrgCreat_BY = Me.m_Creat_BY
        Me.m_OrgMod_DT = Me.m_Mod_DT
        Me.m_OrgMod_BY = Me.m_Mod_BY
        Me.m_OrgActiv_YN = Me.m_Activ_YN

        MyBase.AcceptChanges()

    End Sub


    ''' <summary>
    ''' The snapshot is taken only when no edit is in progress, so repeated BeginEdit calls keep the
    ''' values from the first call, and CancelEdit rolls back to those.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        If (Not Me.m_Editing) Then
            Me.m_OldAccounting_Dept_ID = Me.m_Accounting_Dept_ID
            Me.m_OldAccounting_Dept_Name_TX = Me.m_Accounting_Dept_Name_TX
            Me.m_OldAccounting_List_TX = Me.m_Accounting_List_TX
            Me.m_OldCreat_DT = Me.m_Creat_DT
            Me.m_OldCreat_BY = Me.m_Creat_BY
            Me.m_OldMod_DT = Me.m_Mod_DT
            Me.m_OldMod_BY = Me.m_Mod_BY
            Me.m_OldActiv_YN = Me.m_Activ_YN

        End If

        Me.m_Editing = True

    End Sub


    ''' <summary>
    ''' Restores the snapshot into the fields rather than the properties, so no
    ''' NotifyPropertyChanged call is made for the rolled-back values.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        If Me.m_Editing Then
            Me.m_Accounting_Dept_ID = Me.m_OldAccounting_Dept_ID
            Me.m_Accounting_Dept_Name_TX = Me.m_OldAccounting_Dept_Name_TX
            Me.m_Accounting_List_TX = Me.m_OldAccounting_List_TX
            Me.m_Creat_DT = Me.m_OldCreat_DT
            Me.m_Creat_BY = Me.m_OldCreat_BY
            Me.m_Mod_DT = Me.m_OldMod_DT
            Me.m_Mod_BY = Me.m_OldMod_BY
            Me.m_Activ_YN = Me.m_OldActiv_YN

        End If

        ' This check stands apart from the editing check, so a new object with a parent list is
        ' removed even when no edit was in progress; both operands of And are evaluated.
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
    ''' The getter hands back Nothing when no ID is stored. The setter stores and notifies in three
    ''' cases only: Nothing to a value, a value to Nothing, and one value to a different one.
    ''' Assigning the same value, or Nothing over Nothing, leaves the field alone and raises
    ''' nothing. Example: 5 over 5 is skipped, while 5 over 7 stores 5 and notifies.
    ''' </summary>
    Public Property Accounting_Dept_ID As Decimal?
        Get
            If Not Me.m_Accounting_Dept_ID.HasValue Then Return Nothing
            Return Me.m_Accounting_Dept_ID.Value
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not Me.m_Accounting_Dept_ID.HasValue Then
                Me.m_Accounting_Dept_ID = value
                NotifyPropertyChanged("Accounting_Dept_ID")
            ElseIf Me.m_Accounting_Dept_ID.HasValue And Not value.HasValue Then
                Me.m_Accounting_Dept_ID = value
                NotifyPropertyChanged("Accounting_Dept_ID")
            ElseIf value.HasValue AndAlso Me.m_Accounting_Dept_ID.HasValue AndAlso Not value.Equals(Me.m_Accounting_Dept_ID) Then
                Me.m_Accounting_Dept_ID = value
                NotifyPropertyChanged("Accounting_Dept_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' String setters treat Nothing and an empty string as the same value. With the field Nothing,
    ''' assigning an empty string matches no branch, so the field stays Nothing and nothing is
    ''' raised. Assigning an empty string over ABC stores the empty string and notifies. Non-empty
    ''' values are compared with ordinal, case-sensitive Equals, so abc over ABC counts as a change.
    ''' </summary>
    Public Property Accounting_Dept_Name_TX As String
        Get
            Return Me.m_Accounting_Dept_Name_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Accounting_Dept_Name_TX) Then
                Me.m_Accounting_Dept_Name_TX = value
                NotifyPropertyChanged("Accounting_Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Accounting_Dept_Name_TX) And String.IsNullOrEmpty(value) Then
                Me.m_Accounting_Dept_Name_TX = value
                NotifyPropertyChanged("Accounting_Dept_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Accounting_Dept_Name_TX) AndAlso Not value.Equals(Me.m_Accounting_Dept_Name_TX) Then
                Me.m_Accounting_Dept_Name_TX = value
                NotifyPropertyChanged("Accounting_Dept_Name_TX")
            End If
        End Set
    End Property


    Public Property Accounting_List_TX As String
        Get
            Return Me.m_Accounting_List_TX
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(Me.m_Accounting_List_TX) Then
                Me.m_Accounting_List_TX = value
                NotifyPropertyChanged("Accounting_List_TX")
            ElseIf Not String.IsNullOrEmpty(Me.m_Accounting_List_TX) And String.IsNullOrEmpty(value) Then
                Me.m_Accounting_List_TX = value
                NotifyPropertyChanged("Accounting_List_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(Me.m_Accounting_List_TX) AndAlso Not value.Equals(Me.m_Accounting_List_TX) Then
                Me.m_Accounting_List_TX = value
                NotifyPropertyChanged("Accounting_List_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Dates follow the same three-case rule as the ID; Equals compares the full tick count, so a
    ''' change only in the time of day still counts.
    ''' </summary>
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

    ''' <summary>
    ''' No check limits the flag to Y or N; any non-empty string is stored.
    ''' </summary>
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
    ''' Baseline ID as of the last AcceptChanges, Nothing before the first call.
    ''' </summary>
    Public ReadOnly Property OriginalAccounting_Dept_ID As Decimal?
        Get
            Return Me.m_OrgAccounting_Dept_ID
        End Get
    End Property


    Public ReadOnly Property OriginalAccounting_Dept_Name_TX As String
        Get
            Return Me.m_OrgAccounting_Dept_Name_TX
        End Get
    End Property


    Public ReadOnly Property OriginalAccounting_List_TX As String
        Get
            Return Me.m_OrgAccounting_List_TX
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
    ''' Primary key for the base class, the department ID boxed as an object; it is Nothing while no
    ''' ID is set.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Me.Accounting_Dept_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads and then accepts, so the dto's values become the baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoAccountingDept)

        LoadDataFromDto(dto, True)

    End Sub


    ''' <summary>
    ''' Values pass through the property setters, so the null-or-empty rule applies: an empty string
    ''' from the dto over a field that is Nothing leaves Nothing in place. The assignments sit
    ''' between StartDataLoad and EndDataLoad, and AcceptChanges runs only after EndDataLoad. With
    ''' Accept False, the loaded values stay as current values while the Original ones keep what
    ''' they held before.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoAccountingDept, Accept As Boolean)
        StartDataLoad()


        Me.m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Accounting_Dept_ID = dto.Accounting_Dept_ID
        Me.Accounting_Dept_Name_TX = dto.Accounting_Dept_Name_TX
        Me.Accounting_List_TX = dto.Accounting_List_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN

        EndDataLoad()
        If Accept Then Me.AcceptChanges()

        ' Child data is loaded last, after any acceptance of this object's own fields.
        Me.LoadDataInChildDtos()

    End Sub


    ''' <summary>
    ''' Builds a new transfer object on every call. IsInserted takes precedence: an inserted record
    ''' gets only IsInserted set, and HasChanges is set only for a record that was not inserted.
    ''' </summary>
    Public Function GetDto() As dtoAccountingDept

        m_Dto = New dtoAccountingDept()

        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted

        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Accounting_Dept_ID = Me.Accounting_Dept_ID
        m_Dto.Accounting_Dept_Name_TX = Me.Accounting_Dept_Name_TX
        m_Dto.Accounting_List_TX = Me.Accounting_List_TX
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN

        ' m_Dto already refers to the fully filled new object when GetChildDtos runs.
        Me.GetChildDtos()

        Return m_Dto

    End Function


    ''' <summary>
    ''' Copies the column values into a record built by the parameterless constructor, through the
    ''' setters; DtoGUID, IsDeleted, the parent list and the Original and snapshot values are not
    ''' carried over.
    ''' </summary>
    Public Function GetClone() As AccountingDept
        Dim Result As New AccountingDept() With
                 {
                     .Accounting_Dept_ID = Me.Accounting_Dept_ID,
                     .Accounting_Dept_Name_TX = Me.Accounting_Dept_Name_TX,
                     .Accounting_List_TX = Me.Accounting_List_TX,
                     .Creat_DT = Me.Creat_DT,
                     .Creat_BY = Me.Creat_BY,
                     .Mod_DT = Me.Mod_DT,
                     .Mod_BY = Me.Mod_BY,
                     .Activ_YN = Me.Activ_YN
        }
        Return Result
    End Function

End Class
