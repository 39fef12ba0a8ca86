''' <summary>
''' Wraps the seven columns of a dtoRefVendorInvoiceSts as an editable object that tracks its own
''' changes. Each column is held three times: the current value behind the public properties, an
''' edit snapshot that BeginEdit takes and CancelEdit restores, and an accepted snapshot that
''' AcceptChanges takes and the Original properties return. LoadDataFromDto writes every column
''' through the property setters between StartDataLoad and EndDataLoad and, by default, then accepts
''' the result. GetDto copies the current values the other way into a new transfer object. Setters
''' raise NotifyPropertyChanged only on a real difference, treating Nothing and an empty string as
''' the same, and PkId returns the code.
''' </summary>
Public Class RefVendorInvoiceSts
    Inherits GalriVik.BaseBizDataObject

    ''' <summary>
    ''' Identity of the transfer object behind this instance: LoadDataFromDto copies it in and
    ''' GetDto copies it out, while GetClone does not copy it.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last transfer object handled: set to the incoming dto by LoadDataFromDto and replaced by a
    ''' newly built one on every GetDto call.
    ''' </summary>
    Private m_Dto As PosCommon.dtoRefVendorInvoiceSts
    ''' <summary>
    ''' Current column values, read and written by the public properties; class-level Dim makes
    ''' these private.
    ''' </summary>
    Dim m_Ref_Vendor_Invoice_Sts_CD As String
    Dim m_Name_TX As String
    Dim m_Creat_DT As Nullable(Of DateTime)
    Dim m_Creat_BY As String
    Dim m_Mod_DT As Nullable(Of DateTime)
    Dim m_Mod_BY As String
    Dim m_Activ_YN As String

    ''' <summary>
    ''' Edit snapshot, filled by the first BeginEdit of an edit and copied back into the current
    ''' fields by CancelEdit.
    ''' </summary>
    Private m_OldRef_Vendor_Invoice_Sts_CD As String
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String

    ''' <summary>
    ''' Accepted snapshot, filled by AcceptChanges and returned read-only by the Original
    ''' properties; it stays Nothing until AcceptChanges first runs.
    ''' </summary>
    Private m_OrgRef_Vendor_Invoice_Sts_CD As String
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String


    ''' <summary>
    ''' Owning collection, if any; CancelEdit removes a still-new object from it. Friend access lets
    ''' other code in the assembly set it directly instead of through ParentList.
    ''' </summary>
    Friend m_ParentList As RefVendorInvoiceStsCollection

    ''' <summary>
    ''' Used by GetClone as well as by ordinary creation; LoadNew is the base-class setup for a new
    ''' object.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields directly, so no setter logic or change notification runs and LoadNew is
    ''' not called; the Original properties return Nothing until AcceptChanges is called.
    ''' </summary>
    Public Sub New(nRef_Vendor_Invoice_Sts_CD As String,
nName_TX As String,
nCreat_DT As Nullable(Of DateTime),
nCreat_BY As String,
nMod_DT As Nullable(Of DateTime),
nMod_BY As String,
nActiv_YN As String)

        m_Ref_Vendor_Invoice_Sts_CD = nRef_Vendor_Invoice_Sts_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
    End Sub


    Public Property ParentList() As RefVendorInvoiceStsCollection
        Get
            ParentList = m_ParentList
        End Get
        Set(ByVal value As RefVendorInvoiceStsCollection)
            m_ParentList = value
        End Set
    End Property


    ''' <summary>
    ''' Makes the current values the baseline that the Original properties report, copying them
    ''' before the base class runs its own acceptance.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Vendor_Invoice_Sts_CD = m_Ref_Vendor_Invoice_Sts_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Only the first call of an edit takes the snapshot, so a second BeginEdit before CancelEdit
    ''' leaves it alone, and cancelling returns the values from when editing began rather than from
    ''' the latest call.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If m_Editing = False Then
            m_OldRef_Vendor_Invoice_Sts_CD = m_Ref_Vendor_Invoice_Sts_CD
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
    ''' Writes the snapshot straight into the fields, bypassing the setters, so no PropertyChanged
    ''' is raised for the reverted columns.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing = True Then
            m_Ref_Vendor_Invoice_Sts_CD = m_OldRef_Vendor_Invoice_Sts_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
        End If
        ' An object still flagged new is removed from its parent list on cancel, whether or not an
        ' edit was in progress.
        If m_NewObject = True And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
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

    Public Property Ref_Vendor_Invoice_Sts_CD() As String
        Get
            Ref_Vendor_Invoice_Sts_CD = m_Ref_Vendor_Invoice_Sts_CD
        End Get
        Set(ByVal value As String)
            ' Nothing and an empty string count as the same state, so a change from one to the
            ' other matches no branch and leaves the field as it was. Otherwise the value is
            ' stored and notified only if ordinal, case-sensitive String.Equals reports a
            ' difference: "ab" to "AB" notifies, while "ab" to "ab" does not.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Vendor_Invoice_Sts_CD) Then
                m_Ref_Vendor_Invoice_Sts_CD = value
                NotifyPropertyChanged("Ref_Vendor_Invoice_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Vendor_Invoice_Sts_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Vendor_Invoice_Sts_CD = value
                NotifyPropertyChanged("Ref_Vendor_Invoice_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Ref_Vendor_Invoice_Sts_CD) Then
                If Not value.Equals(m_Ref_Vendor_Invoice_Sts_CD) Then
                    m_Ref_Vendor_Invoice_Sts_CD = value
                    NotifyPropertyChanged("Ref_Vendor_Invoice_Sts_CD")
                End If
            End If
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Name_TX = m_Name_TX
        End Get
        Set(ByVal value As String)
            ' Same rule as the code setter: Nothing and empty are not told apart, and only a real
            ' difference is stored and notified.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Name_TX) Then
                If Not value.Equals(m_Name_TX) Then
                    m_Name_TX = value
                    NotifyPropertyChanged("Name_TX")
                End If
            End If
        End Set
    End Property
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            ' Returns Nothing when unset, otherwise a Nullable holding the same date; Nullable is
            ' a value type, so the caller receives a copy.
            If m_Creat_DT.HasValue = False Then
                Creat_DT = Nothing
            Else
                Creat_DT = New Nullable(Of DateTime)(m_Creat_DT)
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ' Notifies when the date goes from unset to set, from set to unset, or between two
            ' different dates. Assigning Nothing over Nothing does nothing, and two set dates are
            ' compared through Nullable.Equals on their DateTime values.
            If value.HasValue = True And m_Creat_DT.HasValue = False Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue = True And value.HasValue = False Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue = True And m_Creat_DT.HasValue = True Then
                If Not value.Equals(m_Creat_DT) Then
                    m_Creat_DT = value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property
    Public Property Creat_BY() As String
        Get
            Creat_BY = m_Creat_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Creat_BY) Then
                If Not value.Equals(m_Creat_BY) Then
                    m_Creat_BY = value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If m_Mod_DT.HasValue = False Then
                Mod_DT = Nothing
            Else
                Mod_DT = New Nullable(Of DateTime)(m_Mod_DT)
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            If value.HasValue = True And m_Mod_DT.HasValue = False Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue = True And value.HasValue = False Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue = True And m_Mod_DT.HasValue = True Then
                If Not value.Equals(m_Mod_DT) Then
                    m_Mod_DT = value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property
    Public Property Mod_BY() As String
        Get
            Mod_BY = m_Mod_BY
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Mod_BY) Then
                If Not value.Equals(m_Mod_BY) Then
                    m_Mod_BY = value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property
    Public Property Activ_YN() As String
        Get
            Activ_YN = m_Activ_YN
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) And Not String.IsNullOrEmpty(m_Activ_YN) Then
                If Not value.Equals(m_Activ_YN) Then
                    m_Activ_YN = value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Value as of the last AcceptChanges, which is the last load only if that load accepted; the
    ''' current property can differ after edits.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Vendor_Invoice_Sts_CD() As String
        Get
            OriginalRef_Vendor_Invoice_Sts_CD = m_OrgRef_Vendor_Invoice_Sts_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            OriginalName_TX = m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            OriginalCreat_DT = m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            OriginalCreat_BY = m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            OriginalMod_DT = m_OrgMod_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
        Get
            OriginalMod_BY = m_OrgMod_BY
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            OriginalActiv_YN = m_OrgActiv_YN
        End Get
    End Property

    ''' <summary>
    ''' The key is the current code, so editing that property changes the key, while
    ''' OriginalRef_Vendor_Invoice_Sts_CD keeps the accepted one.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Ref_Vendor_Invoice_Sts_CD
        End Get
    End Property

    ''' <summary>
    ''' Overload that always accepts the loaded values as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefVendorInvoiceSts)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' A Nothing dto fails at the first member access. When Accept is False, the Original
    ''' properties keep whatever they held before the load.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefVendorInvoiceSts, ByVal Accept As Boolean)
        ' Every column passes through its setter between StartDataLoad and EndDataLoad, so the
        ' setter rules apply: a column that is Nothing on one side and empty on the other keeps
        ' its existing value.
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Ref_Vendor_Invoice_Sts_CD = dto.Ref_Vendor_Invoice_Sts_CD
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        EndDataLoad()

        ' Acceptance runs after EndDataLoad, so the baseline captures the fully loaded row.
        If Accept = True Then
            AcceptChanges()
        End If
        ' Child transfer objects are handled after the row's own columns and after any acceptance.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Each call builds a new transfer object, replaces m_Dto with it, and fills it with the
    ''' current values, not the Original ones.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoRefVendorInvoiceSts
        m_Dto = New PosCommon.dtoRefVendorInvoiceSts
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence: an object that is both inserted and changed sends only
        ' IsInserted, and this code sets neither flag when both are False.
        If Me.IsInserted = True Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges = True Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Ref_Vendor_Invoice_Sts_CD = Ref_Vendor_Invoice_Sts_CD
        m_Dto.Name_TX = Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        ' Called only after m_Dto has been replaced and filled for this call.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the seven columns into an object built by the parameterless constructor; DtoGUID,
    ''' IsDeleted, ParentList and the Original values are not carried over.
    ''' </summary>
    Public Function GetClone() As RefVendorInvoiceSts
        Dim clone As RefVendorInvoiceSts = New RefVendorInvoiceSts
        ' The copy goes through the clone's setters, which start from Nothing, so a source column
        ' holding an empty string stays Nothing in the clone.
        clone.Ref_Vendor_Invoice_Sts_CD = Ref_Vendor_Invoice_Sts_CD
        clone.Name_TX = Name_TX
        clone.Creat_DT = Creat_DT
        clone.Creat_BY = Creat_BY
        clone.Mod_DT = Mod_DT
        clone.Mod_BY = Mod_BY
        clone.Activ_YN = Activ_YN
        Return clone
    End Function

End Class
