' Keeps one tax record's seven values in three copies: the current values, an edit snapshot (Old)
' and an accepted baseline (Org). Data comes in through LoadDataFromDto, which assigns through the
' property setters between StartDataLoad and EndDataLoad and then, by default, calls AcceptChanges
' to fix the baseline. GetDto goes the other way, building a fresh dto from the current values and
' flagging it inserted or changed. BeginEdit and CancelEdit give one level of undo, and CancelEdit
' also removes the object from its parent collection when the object is new. Each setter assigns
' and raises NotifyPropertyChanged only when the value actually changes.
Imports GalriVik
Imports PosCommon

Public Class TaxStore
    Inherits BaseBizDataObject
    ''' <summary>
    ''' Copied from the dto on load and back onto each dto that GetDto builds.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Replaced on every LoadDataFromDto and GetDto call, so it holds whichever dto was loaded or
    ''' built last.
    ''' </summary>
    Private m_Dto As dtoTaxStore
    Private m_TAX_ID As Nullable(Of Decimal)
    Private m_TAX_CODE As String
    Private m_DESCRIPTION As String
    Private m_TAX_RATE As Nullable(Of Decimal)
    Private m_Min_Taxable_NR As Nullable(Of Decimal)
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_change_dt As Nullable(Of DateTime)

    ''' <summary>
    ''' Snapshot written by BeginEdit and copied back by CancelEdit.
    ''' </summary>
    Private m_OldTAX_ID As Nullable(Of Decimal)
    Private m_OldTAX_CODE As String
    Private m_OldDESCRIPTION As String
    Private m_OldTAX_RATE As Nullable(Of Decimal)
    Private m_OldMin_Taxable_NR As Nullable(Of Decimal)
    Private m_OldStore_ID As Nullable(Of Decimal)
    Private m_Oldchange_dt As Nullable(Of DateTime)

    ''' <summary>
    ''' Baseline written only by AcceptChanges and exposed read-only through the Original
    ''' properties.
    ''' </summary>
    Private m_OrgTAX_ID As Nullable(Of Decimal)
    Private m_OrgTAX_CODE As String
    Private m_OrgDESCRIPTION As String
    Private m_OrgTAX_RATE As Nullable(Of Decimal)
    Private m_OrgMin_Taxable_NR As Nullable(Of Decimal)
    Private m_OrgStore_ID As Nullable(Of Decimal)
    Private m_Orgchange_dt As Nullable(Of DateTime)

    ''' <summary>
    ''' Friend so the owning collection can set it directly; CancelEdit reads it to drop a new
    ''' object from that list.
    ''' </summary>
    Friend m_ParentList As TaxStoreCollection

#Region "Public Sub New"

    Public Sub New()
        LoadNew()
    End Sub
#End Region

#Region "Public Sub Constructors"
    ''' <summary>
    ''' Assigns the raw fields, bypassing the setters, so no change notifications fire; LoadNew is
    ''' not called and DtoGUID is left unset. The Org and Old copies stay Nothing until
    ''' AcceptChanges or BeginEdit runs.
    ''' </summary>
    Public Sub New(ByVal nTAX_ID As Nullable(Of Decimal), ByVal nTAX_CODE As String, ByVal nDESCRIPTION As String, ByVal nTAX_RATE As Nullable(Of Decimal), ByVal nMin_Taxable_NR As Nullable(Of Decimal), ByVal nStore_ID As Nullable(Of Decimal), ByVal nchange_dt As Nullable(Of DateTime))
        m_TAX_ID = nTAX_ID
        m_TAX_CODE = nTAX_CODE
        m_DESCRIPTION = nDESCRIPTION
        m_TAX_RATE = nTAX_RATE
        m_Min_Taxable_NR = nMin_Taxable_NR
        m_Store_ID = nStore_ID
        m_change_dt = nchange_dt
    End Sub


#End Region

    Public Property ParentList() As TaxStoreCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As TaxStoreCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the current values into the baseline, so the Original properties report them
    ''' afterwards.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        ' Set Original property values
        m_OrgTAX_ID = m_TAX_ID
        m_OrgTAX_CODE = m_TAX_CODE
        m_OrgDESCRIPTION = m_DESCRIPTION
        m_OrgTAX_RATE = m_TAX_RATE
        m_OrgMin_Taxable_NR = m_Min_Taxable_NR
        m_OrgStore_ID = m_Store_ID
        m_Orgchange_dt = m_change_dt

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Takes the snapshot only when not already editing, so repeated calls keep the first snapshot.
    ''' For example, with TAX_RATE at 5: BeginEdit, set 7, BeginEdit again, then CancelEdit, and
    ''' TAX_RATE is back to 5.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldTAX_ID = m_TAX_ID
            m_OldTAX_CODE = m_TAX_CODE
            m_OldDESCRIPTION = m_DESCRIPTION
            m_OldTAX_RATE = m_TAX_RATE
            m_OldMin_Taxable_NR = m_Min_Taxable_NR
            m_OldStore_ID = m_Store_ID
            m_Oldchange_dt = m_change_dt
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot straight into the fields, so bound listeners get no change
    ''' notification for the rollback.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            ' Restore the existing values from the old values
            m_TAX_ID = m_OldTAX_ID
            m_TAX_CODE = m_OldTAX_CODE
            m_DESCRIPTION = m_OldDESCRIPTION
            m_TAX_RATE = m_OldTAX_RATE
            m_Min_Taxable_NR = m_OldMin_Taxable_NR
            m_Store_ID = m_OldStore_ID
            m_change_dt = m_Oldchange_dt

        End If
        ' This check runs whether or not an edit was in progress, so a new object in a list is
        ' removed on any CancelEdit call.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Clearing the flag lets the next BeginEdit take a fresh snapshot.
        m_Editing = False
    End Sub

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts only three cases: empty to value, value to empty, or one value to a
    ''' different one. Setting 5 while 5 is held, or Nothing while Nothing is held, neither assigns
    ''' nor notifies.
    ''' </summary>
    Public Property TAX_ID() As Nullable(Of Decimal)
        Get
            If Not m_TAX_ID.HasValue Then
                Return Nothing
            Else
                Return m_TAX_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_TAX_ID.HasValue Then
                m_TAX_ID = Value
                NotifyPropertyChanged("TAX_ID")

            ElseIf m_TAX_ID.HasValue And Not Value.HasValue Then
                m_TAX_ID = Value
                NotifyPropertyChanged("TAX_ID")

            ElseIf Value.HasValue AndAlso m_TAX_ID.HasValue AndAlso Not Value.Equals(m_TAX_ID) Then
                m_TAX_ID = Value
                NotifyPropertyChanged("TAX_ID")

            End If
        End Set
    End Property

    ''' <summary>
    ''' Nothing and "" count as the same here, so assigning "" over Nothing leaves the field
    ''' Nothing. Comparison is ordinal and case-sensitive, so "vat" over "VAT" is a change.
    ''' </summary>
    Public Property TAX_CODE() As String
        Get
            Return m_TAX_CODE
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_TAX_CODE) Then
                m_TAX_CODE = Value
                NotifyPropertyChanged("TAX_CODE")

            ElseIf Not String.IsNullOrEmpty(m_TAX_CODE) And String.IsNullOrEmpty(Value) Then
                m_TAX_CODE = Value
                NotifyPropertyChanged("TAX_CODE")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_TAX_CODE) AndAlso Not Value.Equals(m_TAX_CODE) Then
                m_TAX_CODE = Value
                NotifyPropertyChanged("TAX_CODE")

            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same empty-equals-Nothing and case-sensitive rules as TAX_CODE.
    ''' </summary>
    Public Property DESCRIPTION() As String
        Get
            Return m_DESCRIPTION
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_DESCRIPTION) Then
                m_DESCRIPTION = Value
                NotifyPropertyChanged("DESCRIPTION")

            ElseIf Not String.IsNullOrEmpty(m_DESCRIPTION) And String.IsNullOrEmpty(Value) Then
                m_DESCRIPTION = Value
                NotifyPropertyChanged("DESCRIPTION")

            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_DESCRIPTION) AndAlso Not Value.Equals(m_DESCRIPTION) Then
                m_DESCRIPTION = Value
                NotifyPropertyChanged("DESCRIPTION")

            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same three-case rule as TAX_ID, so an equal rate raises no notification.
    ''' </summary>
    Public Property TAX_RATE() As Nullable(Of Decimal)
        Get
            If Not m_TAX_RATE.HasValue Then
                Return Nothing
            Else
                Return m_TAX_RATE.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_TAX_RATE.HasValue Then
                m_TAX_RATE = Value
                NotifyPropertyChanged("TAX_RATE")

            ElseIf m_TAX_RATE.HasValue And Not Value.HasValue Then
                m_TAX_RATE = Value
                NotifyPropertyChanged("TAX_RATE")

            ElseIf Value.HasValue AndAlso m_TAX_RATE.HasValue AndAlso Not Value.Equals(m_TAX_RATE) Then
                m_TAX_RATE = Value
                NotifyPropertyChanged("TAX_RATE")

            End If
        End Set
    End Property

    Public Property Min_Taxable_NR() As Nullable(Of Decimal)
        Get
            If Not m_Min_Taxable_NR.HasValue Then
                Return Nothing
            Else
                Return m_Min_Taxable_NR.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Min_Taxable_NR.HasValue Then
                m_Min_Taxable_NR = Value
                NotifyPropertyChanged("Min_Taxable_NR")

            ElseIf m_Min_Taxable_NR.HasValue And Not Value.HasValue Then
                m_Min_Taxable_NR = Value
                NotifyPropertyChanged("Min_Taxable_NR")

            ElseIf Value.HasValue AndAlso m_Min_Taxable_NR.HasValue AndAlso Not Value.Equals(m_Min_Taxable_NR) Then
                m_Min_Taxable_NR = Value
                NotifyPropertyChanged("Min_Taxable_NR")

            End If
        End Set
    End Property

    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            If Not m_Store_ID.HasValue Then
                Return Nothing
            Else
                Return m_Store_ID.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")

            ElseIf m_Store_ID.HasValue And Not Value.HasValue Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")

            ElseIf Value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not Value.Equals(m_Store_ID) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")

            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same three-case rule; two dates with equal ticks count as unchanged.
    ''' </summary>
    Public Property change_dt() As Nullable(Of DateTime)
        Get
            If Not m_change_dt.HasValue Then
                Return Nothing
            Else
                Return m_change_dt.Value
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If Value.HasValue And Not m_change_dt.HasValue Then
                m_change_dt = Value
                NotifyPropertyChanged("change_dt")

            ElseIf m_change_dt.HasValue And Not Value.HasValue Then
                m_change_dt = Value
                NotifyPropertyChanged("change_dt")

            ElseIf Value.HasValue AndAlso m_change_dt.HasValue AndAlso Not Value.Equals(m_change_dt) Then
                m_change_dt = Value
                NotifyPropertyChanged("change_dt")

            End If
        End Set
    End Property

    ''' <summary>
    ''' Each Original property returns the value saved by the last AcceptChanges, or Nothing if
    ''' AcceptChanges has never run.
    ''' </summary>
    Public ReadOnly Property OriginalTAX_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgTAX_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTAX_CODE() As String
        Get
            Return m_OrgTAX_CODE
        End Get
    End Property

    Public ReadOnly Property OriginalDESCRIPTION() As String
        Get
            Return m_OrgDESCRIPTION
        End Get
    End Property

    Public ReadOnly Property OriginalTAX_RATE() As Nullable(Of Decimal)
        Get
            Return m_OrgTAX_RATE
        End Get
    End Property

    Public ReadOnly Property OriginalMin_Taxable_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgMin_Taxable_NR
        End Get
    End Property

    Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property Originalchange_dt() As Nullable(Of DateTime)
        Get
            Return m_Orgchange_dt
        End Get
    End Property
    ''' <summary>
    ''' Always returns Nothing, so no key value is exposed through this member.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property


    ''' <summary>
    ''' Loads and accepts, making the loaded values the new baseline.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoTaxStore)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Values pass through the property setters, so their rules apply: a dto TAX_CODE of "" over a
    ''' Nothing field stays Nothing. A Nothing dto throws when dto.DtoGUID is read.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoTaxStore, ByVal Accept As Boolean)
        StartDataLoad()
        ' Set reference to loaded Dto member
        m_Dto = dto

        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        TAX_ID = dto.TAX_ID
        TAX_CODE = dto.TAX_CODE
        DESCRIPTION = dto.DESCRIPTION
        TAX_RATE = dto.TAX_RATE
        Min_Taxable_NR = dto.Min_Taxable_NR
        Store_ID = dto.Store_ID
        change_dt = dto.change_dt

        EndDataLoad()

        ' With Accept False, the baseline keeps its earlier values, so the Original properties can
        ' differ from what was just loaded.
        If Accept Then
            AcceptChanges()
        End If

        ' Runs last, after the record's own values are loaded and any acceptance is done.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a new dto on every call instead of reusing the loaded one, reading each value through
    ''' its getter.
    ''' </summary>
    Public Function GetDto() As dtoTaxStore

        ' Create a new Dto
        m_Dto = New dtoTaxStore()
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted

        ' Inserted wins: an inserted object that also has changes sends only IsInserted, and
        ' HasChanges is left at the dto's default.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If

        ' primative properties
        m_Dto.TAX_ID = TAX_ID
        m_Dto.TAX_CODE = TAX_CODE
        m_Dto.DESCRIPTION = DESCRIPTION
        m_Dto.TAX_RATE = TAX_RATE
        m_Dto.Min_Taxable_NR = Min_Taxable_NR
        m_Dto.Store_ID = Store_ID
        m_Dto.change_dt = change_dt

        ' Called after the scalar values are set on m_Dto.
        GetChildDtos()

        Return m_Dto

    End Function



#Region "Create Copy of Myself"
    ''' <summary>
    ''' Builds a fresh object and copies the seven values through the setters. The baseline, the
    ''' edit snapshot, IsDeleted and ParentList are not copied.
    ''' </summary>
    Public Function GetClone() As TaxStore

        Dim tCopy As TaxStore = New TaxStore()
        ' A new Guid keeps the copy's dto identity separate from the source's.
        tCopy.DtoGUID = Guid.NewGuid()
        tCopy.TAX_ID = TAX_ID
        tCopy.TAX_CODE = TAX_CODE
        tCopy.DESCRIPTION = DESCRIPTION
        tCopy.TAX_RATE = TAX_RATE
        tCopy.Min_Taxable_NR = Min_Taxable_NR
        tCopy.Store_ID = Store_ID
        tCopy.change_dt = change_dt

        Return tCopy
    End Function

#End Region

End Class
