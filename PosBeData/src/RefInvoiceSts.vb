''' <summary>
''' Holds one invoice status reference row as a business object that keeps three copies of every
''' column: the live value, an edit snapshot and an accepted baseline. Values arrive from a
''' PosCommon.dtoRefInvoiceSts through LoadDataFromDto. They are changed through property setters
''' that raise a notification only on a real change, and they leave again as a fresh DTO from
''' GetDto. BeginEdit copies the live values into the edit snapshot so that CancelEdit can restore
''' them. AcceptChanges copies them into the baseline that the Original properties expose, and the
''' status code serves as the primary key.
''' </summary>
Public Class RefInvoiceSts
    Inherits GalriVik.BaseBizDataObject

#Region " Private Data Member "

    ''' <summary>
    ''' Identifier carried to and from the DTO. LoadDataFromDto takes it from the DTO, GetDto writes
    ''' it back, and GetClone gives the copy a new one.
    ''' </summary>
    Private m_DtoGUID As System.Guid

    ''' <summary>
    ''' Last DTO loaded or built. GetDto replaces it with a new instance on every call, so it does
    ''' not stay the same object the caller passed to LoadDataFromDto.
    ''' </summary>
    Private m_Dto As PosCommon.dtoRefInvoiceSts

    ''' <summary>
    ''' Live column values, read and written by the public properties and by the parameterized
    ''' constructor.
    ''' </summary>
    Private m_Ref_Invoice_Sts_CD As String
    Private m_Name_TX As String
    Private m_Creat_DT As Nullable(Of DateTime)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Web_Status_CD As String
    Private m_Invoice_Header_Message_TX As String
    Private m_Affects_Committed_Qty_YN As String


    ''' <summary>
    ''' Edit snapshot, taken by the first BeginEdit of an edit and copied back by CancelEdit.
    ''' AcceptChanges does not update it.
    ''' </summary>
    Private m_OldRef_Invoice_Sts_CD As String
    Private m_OldName_TX As String
    Private m_OldCreat_DT As Nullable(Of DateTime)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldWeb_Status_CD As String
    Private m_OldInvoice_Header_Message_TX As String
    Private m_OldAffects_Committed_Qty_YN As String


    ''' <summary>
    ''' Baseline set by AcceptChanges and exposed through the Original properties, so callers can
    ''' compare each live value with the last accepted one.
    ''' </summary>
    Private m_OrgRef_Invoice_Sts_CD As String
    Private m_OrgName_TX As String
    Private m_OrgCreat_DT As Nullable(Of DateTime)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgWeb_Status_CD As String
    Private m_OrgInvoice_Header_Message_TX As String
    Private m_OrgAffects_Committed_Qty_YN As String

    ''' <summary>
    ''' Collection that owns this row. CancelEdit removes a new row from it, so it must be set for a
    ''' cancelled new row to leave the list.
    ''' </summary>
    Friend m_ParentList As RefInvoiceStsCollection

#End Region

#Region " Contructors / Clear "

    ''' <summary>
    ''' Goes through the Activ_YN setter rather than the field, so a notification is raised when the
    ''' prior value was empty or differed from Y.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Activ_YN = "Y"
    End Sub

    ''' <summary>
    ''' Runs the inherited LoadNew before any property is set, so GetClone's object initializer
    ''' assigns its values on top of whatever that leaves.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes straight to the fields, so no change notification is raised. The edit snapshot and
    ''' baseline fields stay Nothing until BeginEdit or AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nRef_Invoice_Sts_CD As String, _
                   ByVal nName_TX As String, _
                   ByVal nCreat_DT As Nullable(Of DateTime), _
                   ByVal nCreat_BY As String, _
                   ByVal nMod_DT As Nullable(Of DateTime), _
                   ByVal nMod_BY As String, _
                   ByVal nActiv_YN As String, _
                   ByVal nWeb_Status_CD As String, _
                   ByVal nInvoice_Header_Message_TX As String, _
                   ByVal nAffects_Committed_Qty_YN As String)
        m_Ref_Invoice_Sts_CD = nRef_Invoice_Sts_CD
        m_Name_TX = nName_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Web_Status_CD = nWeb_Status_CD
        m_Invoice_Header_Message_TX = nInvoice_Header_Message_TX
        m_Affects_Committed_Qty_YN = nAffects_Committed_Qty_YN
    End Sub

#End Region

#Region " Public Property "

    Public Property ParentList() As RefInvoiceStsCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As RefInvoiceStsCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Copies every live value into the baseline before the base class runs its own accept step, so
    ''' the Original properties report these values afterwards.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Invoice_Sts_CD = m_Ref_Invoice_Sts_CD
        m_OrgName_TX = m_Name_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgWeb_Status_CD = m_Web_Status_CD
        m_OrgInvoice_Header_Message_TX = m_Invoice_Header_Message_TX
        m_OrgAffects_Committed_Qty_YN = m_Affects_Committed_Qty_YN
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Only the first call of an edit takes the snapshot. A second BeginEdit before CancelEdit
    ''' leaves the earlier snapshot in place, so cancelling returns to the state before the first
    ''' call.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If m_Editing = False Then
            m_OldRef_Invoice_Sts_CD = m_Ref_Invoice_Sts_CD
            m_OldName_TX = m_Name_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldWeb_Status_CD = m_Web_Status_CD
            m_OldInvoice_Header_Message_TX = m_Invoice_Header_Message_TX
            m_OldAffects_Committed_Qty_YN = m_Affects_Committed_Qty_YN
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot only when an edit is open. It assigns the fields directly, so no
    ''' property change notification is raised for the restored values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing = True Then
            m_Ref_Invoice_Sts_CD = m_OldRef_Invoice_Sts_CD
            m_Name_TX = m_OldName_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Web_Status_CD = m_OldWeb_Status_CD
            m_Invoice_Header_Message_TX = m_OldInvoice_Header_Message_TX
            m_Affects_Committed_Qty_YN = m_OldAffects_Committed_Qty_YN
        End If
        ' A new row is removed from its parent list on cancel even when no edit was open. With no
        ' parent list set, the row stays where it is.
        If m_NewObject = True Then
            If Not m_ParentList Is Nothing Then
                m_ParentList.Remove(Me)
            End If
        End If
        m_Editing = False
    End Sub

    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' Setter rule shared by every string property: null and empty count as the same value, and a
    ''' notification is raised only when the value really moves. Example: from Nothing, setting an
    ''' empty string matches no branch, so the field stays Nothing; from Y, setting y passes the
    ''' case-sensitive ordinal Equals test and notifies.
    ''' </summary>
    Public Property Ref_Invoice_Sts_CD() As String
        Get
            Return m_Ref_Invoice_Sts_CD
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And (String.IsNullOrEmpty(m_Ref_Invoice_Sts_CD)) Then
                m_Ref_Invoice_Sts_CD = Value
                NotifyPropertyChanged("Ref_Invoice_Sts_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Invoice_Sts_CD)) And (String.IsNullOrEmpty(Value)) Then
                m_Ref_Invoice_Sts_CD = Value
                NotifyPropertyChanged("Ref_Invoice_Sts_CD")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Ref_Invoice_Sts_CD)) _
             AndAlso (Not Value.Equals(m_Ref_Invoice_Sts_CD)) Then

                ' Reached only when both the old and new values are non-empty and differ, so
                ' Value.Equals is never called on Nothing.
                m_Ref_Invoice_Sts_CD = Value
                NotifyPropertyChanged("Ref_Invoice_Sts_CD")
            Else
                ' The property is already at this value.  Nothing to do.
            End If
        End Set
    End Property

    ''' <summary>
    ''' Follows the same rule as Ref_Invoice_Sts_CD: no notification for a move between Nothing and
    ''' an empty string, or for an equal text.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And (String.IsNullOrEmpty(m_Name_TX)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX)) And (String.IsNullOrEmpty(Value)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Name_TX)) _
             AndAlso (Not Value.Equals(m_Name_TX)) Then

                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            Else
                ' The property is already at this value.  Nothing to do.
            End If
        End Set
    End Property

    ''' <summary>
    ''' The getter returns Nothing for an unset date and otherwise a new Nullable holding the same
    ''' DateTime.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If m_Creat_DT.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(CType(m_Creat_DT.Value, DateTime))
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            ' The first branch covers unset to set and the second covers set to unset; both
            ' notify. Two set dates are compared with Nullable.Equals, so an identical timestamp
            ' raises no notification.
            If (Value.HasValue = True) And (m_Creat_DT.HasValue = False) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (m_Creat_DT.HasValue = True) And (Value.HasValue = False) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (Value.HasValue = True) AndAlso (m_Creat_DT.HasValue = True) _
             AndAlso (Not Value.Equals(m_Creat_DT)) Then

                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            Else
                ' The property is already at this value.  Nothing to do.
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And (String.IsNullOrEmpty(m_Creat_BY)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY)) And (String.IsNullOrEmpty(Value)) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Creat_BY)) _
             AndAlso (Not Value.Equals(m_Creat_BY)) Then

                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            Else
                ' The property is already at this value.  Nothing to do.
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same getter and setter rules as Creat_DT.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If m_Mod_DT.HasValue = False Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(CType(m_Mod_DT.Value, DateTime))
            End If
        End Get
        Set(ByVal Value As Nullable(Of DateTime))
            If (Value.HasValue = True) And (m_Mod_DT.HasValue = False) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (m_Mod_DT.HasValue = True) And (Value.HasValue = False) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (Value.HasValue = True) AndAlso (m_Mod_DT.HasValue = True) _
             AndAlso (Not Value.Equals(m_Mod_DT)) Then

                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            Else
                ' The property is already at this value.  Nothing to do.
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And (String.IsNullOrEmpty(m_Mod_BY)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY)) And (String.IsNullOrEmpty(Value)) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Mod_BY)) _
             AndAlso (Not Value.Equals(m_Mod_BY)) Then

                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            Else
                ' The property is already at this value.  Nothing to do.
            End If
        End Set
    End Property

    ''' <summary>
    ''' LoadDefaults puts Y here. The setter does no validation, so any other text, including
    ''' lowercase y, is stored as given.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And (String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN)) And (String.IsNullOrEmpty(Value)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Activ_YN)) _
             AndAlso (Not Value.Equals(m_Activ_YN)) Then

                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            Else
                ' The property is already at this value.  Nothing to do.
            End If
        End Set
    End Property

    Public Property Web_Status_CD() As String
        Get
            Return m_Web_Status_CD
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And (String.IsNullOrEmpty(m_Web_Status_CD)) Then
                m_Web_Status_CD = Value
                NotifyPropertyChanged("Web_Status_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Web_Status_CD)) And (String.IsNullOrEmpty(Value)) Then
                m_Web_Status_CD = Value
                NotifyPropertyChanged("Web_Status_CD")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Web_Status_CD)) _
             AndAlso (Not Value.Equals(m_Web_Status_CD)) Then

                m_Web_Status_CD = Value
                NotifyPropertyChanged("Web_Status_CD")
            Else
                ' The property is already at this value.  Nothing to do.
            End If
        End Set
    End Property

    Public Property Invoice_Header_Message_TX() As String
        Get
            Return m_Invoice_Header_Message_TX
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And (String.IsNullOrEmpty(m_Invoice_Header_Message_TX)) Then
                m_Invoice_Header_Message_TX = Value
                NotifyPropertyChanged("Invoice_Header_Message_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Invoice_Header_Message_TX)) And (String.IsNullOrEmpty(Value)) Then
                m_Invoice_Header_Message_TX = Value
                NotifyPropertyChanged("Invoice_Header_Message_TX")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Invoice_Header_Message_TX)) _
             AndAlso (Not Value.Equals(m_Invoice_Header_Message_TX)) Then

                m_Invoice_Header_Message_TX = Value
                NotifyPropertyChanged("Invoice_Header_Message_TX")
            Else
                ' The property is already at this value.  Nothing to do.
            End If
        End Set
    End Property

    Public Property Affects_Committed_Qty_YN() As String
        Get
            Return m_Affects_Committed_Qty_YN
        End Get
        Set(ByVal Value As String)
            If (Not String.IsNullOrEmpty(Value)) And (String.IsNullOrEmpty(m_Affects_Committed_Qty_YN)) Then
                m_Affects_Committed_Qty_YN = Value
                NotifyPropertyChanged("Affects_Committed_Qty_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Affects_Committed_Qty_YN)) And (String.IsNullOrEmpty(Value)) Then
                m_Affects_Committed_Qty_YN = Value
                NotifyPropertyChanged("Affects_Committed_Qty_YN")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Affects_Committed_Qty_YN)) _
             AndAlso (Not Value.Equals(m_Affects_Committed_Qty_YN)) Then

                m_Affects_Committed_Qty_YN = Value
                NotifyPropertyChanged("Affects_Committed_Qty_YN")
            Else
                ' The property is already at this value.  Nothing to do.
            End If
        End Set
    End Property


    ''' <summary>
    ''' The Original properties return the AcceptChanges baseline, which is Nothing for every column
    ''' until AcceptChanges first runs.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Invoice_Sts_CD() As String
        Get
            Return m_OrgRef_Invoice_Sts_CD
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

    Public ReadOnly Property OriginalWeb_Status_CD() As String
        Get
            Return m_OrgWeb_Status_CD
        End Get
    End Property

    Public ReadOnly Property OriginalInvoice_Header_Message_TX() As String
        Get
            Return m_OrgInvoice_Header_Message_TX
        End Get
    End Property

    Public ReadOnly Property OriginalAffects_Committed_Qty_YN() As String
        Get
            Return m_OrgAffects_Committed_Qty_YN
        End Get
    End Property


    ''' <summary>
    ''' The key reported to the base class is the status code string, so an unset code yields
    ''' Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Ref_Invoice_Sts_CD
        End Get
    End Property

#End Region

#Region " Load and Get the DTO "

    ''' <summary>
    ''' Loads and accepts in one call, making the loaded values the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefInvoiceSts)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' StartDataLoad and EndDataLoad bracket the property assignments, and AcceptChanges runs only
    ''' after EndDataLoad, so the baseline is taken from the finished load. Passing Accept as False
    ''' keeps the previous baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoRefInvoiceSts, ByVal Accept As Boolean)
        StartDataLoad()
        ' Keeps the source DTO. dto must not be Nothing, because its members are read at once.
        m_Dto = dto
        ' Values go through the setters, so a value equal to the current one raises no
        ' notification, and an empty string does not replace Nothing.
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Ref_Invoice_Sts_CD = dto.Ref_Invoice_Sts_CD
        Name_TX = dto.Name_TX
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Web_Status_CD = dto.Web_Status_CD
        Invoice_Header_Message_TX = dto.Invoice_Header_Message_TX
        Affects_Committed_Qty_YN = dto.Affects_Committed_Qty_YN
        EndDataLoad()
        If Accept Then
            AcceptChanges()
        End If
        ' Child DTOs are loaded last, after this row's own values and baseline are in place.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new DTO from the live values on every call.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoRefInvoiceSts
        m_Dto = New PosCommon.dtoRefInvoiceSts
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' An inserted row is flagged only as IsInserted. HasChanges is set only for rows that are
        ' not inserted, and IsDeleted is copied independently of both.
        If IsInserted = True Then
            m_Dto.IsInserted = True
        ElseIf HasChanges = True Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Ref_Invoice_Sts_CD = Ref_Invoice_Sts_CD
        m_Dto.Name_TX = Name_TX
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Web_Status_CD = Web_Status_CD
        m_Dto.Invoice_Header_Message_TX = Invoice_Header_Message_TX
        m_Dto.Affects_Committed_Qty_YN = Affects_Committed_Qty_YN

        ' Runs once m_Dto holds the filled DTO, and the DTO is returned after it.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the live values into a new object with a new DtoGUID. IsDeleted, the parent list and
    ''' the baseline are not copied. The copy's setters notify for each value that differs from what
    ''' its constructor left.
    ''' </summary>
    Public Function GetClone() As RefInvoiceSts
        Return New RefInvoiceSts With { _
            .DtoGUID = System.Guid.NewGuid, _
            .Ref_Invoice_Sts_CD = Ref_Invoice_Sts_CD, _
            .Name_TX = Name_TX, _
            .Creat_DT = Creat_DT, _
            .Creat_BY = Creat_BY, _
            .Mod_DT = Mod_DT, _
            .Mod_BY = Mod_BY, _
            .Activ_YN = Activ_YN, _
            .Web_Status_CD = Web_Status_CD, _
            .Invoice_Header_Message_TX = Invoice_Header_Message_TX, _
            .Affects_Committed_Qty_YN = Affects_Committed_Qty_YN _
            }
    End Function

#End Region

End Class
