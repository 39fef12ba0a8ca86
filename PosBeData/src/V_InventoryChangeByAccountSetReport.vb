' Holds one row of an inventory change report (a value, a name, a date and a reason) as an
' editable, change-tracked BaseBizDataObject that converts to and from its PosCommon transfer
' object. Each value lives in a live field, an edit snapshot that BeginEdit fills and CancelEdit
' restores, and an accepted baseline that AcceptChanges writes for the Original properties.
' LoadDataFromDto fills the values through the setters and by default accepts them; GetDto builds
' a new transfer object with an insert or change flag, and GetClone makes a detached copy under a
' new GUID.
Imports System.Runtime.CompilerServices
Imports System.ComponentModel
Imports GalriVik

Public Class V_InventoryChangeByAccountSetReport
    Inherits BaseBizDataObject

    Dim m_DtoGUID As Guid
    Dim m_Dto As PosCommon.dtoV_InventoryChangeByAccountSetReport
    Dim m_Value As Decimal?
    Dim m_name_tx As String
    Dim m_dt As Date?
    Dim m_Reason As String

    ''' <summary>
    ''' Edit snapshot, filled by the first BeginEdit of a session and copied back by CancelEdit.
    ''' </summary>
    Dim m_OldValue As Decimal?
    Dim m_Oldname_tx As String
    Dim m_Olddt As Date?
    Dim m_OldReason As String

    ''' <summary>
    ''' Baseline written by AcceptChanges; it is Nothing until then, including after the
    ''' value-taking constructor.
    ''' </summary>
    Dim m_OrgValue As Decimal?
    Dim m_Orgname_tx As String
    Dim m_Orgdt As Date?
    Dim m_OrgReason As String


    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Sets the fields directly: no notifications, no LoadNew, and the baseline stays unset.
    ''' </summary>
    Public Sub New(ByVal nValue As Nullable(Of Decimal), ByVal nname_tx As String, ByVal ndt As Nullable(Of Date), ByVal nReason As String)
        m_Value = nValue
        m_name_tx = nname_tx
        m_dt = ndt
        m_Reason = nReason

    End Sub

    ''' <summary>
    ''' CancelEdit removes a new object from this list.
    ''' </summary>
    Friend m_ParentList As V_InventoryChangeByAccountSetReportCollection
    Public Property ParentList() As V_InventoryChangeByAccountSetReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_InventoryChangeByAccountSetReportCollection)
            m_ParentList = value
        End Set
    End Property

    Public Overrides Sub AcceptChanges()
        m_OrgValue = m_Value
        m_Orgname_tx = m_name_tx
        m_Orgdt = m_dt
        m_OrgReason = m_Reason

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' A second BeginEdit while an edit is open keeps the first snapshot.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldValue = m_Value
            m_Oldname_tx = m_name_tx
            m_Olddt = m_dt
            m_OldReason = m_Reason

        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' The parent-list removal runs even when no edit was open; m_Editing is cleared last so the
    ''' next BeginEdit takes a fresh snapshot.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Value = m_OldValue
            m_name_tx = m_Oldname_tx
            m_dt = m_Olddt
            m_Reason = m_OldReason

        End If
        'if this was a new record then remove it from the parent
        If m_NewObject And m_ParentList IsNot Nothing Then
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
    ''' <summary>
    ''' Assigns and notifies only on a change between null and non-null or between unequal values;
    ''' Decimal comparison is numeric, so 2.50 set over 2.5 is ignored and 2.5 is kept.
    ''' </summary>
    Public Property Value() As Nullable(Of Decimal)
        Get
            If m_Value Is Nothing Then
                Return Nothing
            Else
                Return m_Value
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            If (value IsNot Nothing) And (m_Value Is Nothing) Then
                m_Value = value
                NotifyPropertyChanged("Value")
            ElseIf (m_Value IsNot Nothing) And (value Is Nothing) Then
                m_Value = value
                NotifyPropertyChanged("Value")
            ElseIf (value IsNot Nothing) AndAlso (m_Value IsNot Nothing) AndAlso (Not value.Equals(m_Value)) Then
                m_Value = value
                NotifyPropertyChanged("Value")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Nothing and "" are treated alike: "" over Nothing changes nothing, while "" over "x" stores
    ''' "" and notifies; non-empty values compare case-sensitively.
    ''' </summary>
    Public Property name_tx() As String
        Get
            Return m_name_tx
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_name_tx) Then
                m_name_tx = value
                NotifyPropertyChanged("name_tx")
            ElseIf Not String.IsNullOrEmpty(m_name_tx) And String.IsNullOrEmpty(value) Then
                m_name_tx = value
                NotifyPropertyChanged("name_tx")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_name_tx)) AndAlso (Not value.Equals(m_name_tx)) Then
                m_name_tx = value
                NotifyPropertyChanged("name_tx")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Dates compare by ticks alone, so a value with the same ticks but a different DateTimeKind is
    ''' not stored.
    ''' </summary>
    Public Property dt() As Nullable(Of Date)
        Get
            If m_dt Is Nothing Then
                Return Nothing
            Else
                Return m_dt
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))
            If (value IsNot Nothing) And (m_dt Is Nothing) Then
                m_dt = value
                NotifyPropertyChanged("dt")
            ElseIf (m_dt IsNot Nothing) And (value Is Nothing) Then
                m_dt = value
                NotifyPropertyChanged("dt")
            ElseIf (value IsNot Nothing) AndAlso (m_dt IsNot Nothing) AndAlso (Not value.Equals(m_dt)) Then
                m_dt = value
                NotifyPropertyChanged("dt")
            End If
        End Set
    End Property
    Public Property Reason() As String
        Get
            Return m_Reason
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Reason) Then
                m_Reason = value
                NotifyPropertyChanged("Reason")
            ElseIf Not String.IsNullOrEmpty(m_Reason) And String.IsNullOrEmpty(value) Then
                m_Reason = value
                NotifyPropertyChanged("Reason")
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Reason)) AndAlso (Not value.Equals(m_Reason)) Then
                m_Reason = value
                NotifyPropertyChanged("Reason")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalValue() As Nullable(Of Decimal)
        Get
            Return m_OrgValue
        End Get
    End Property
    Public ReadOnly Property Originalname_tx() As String
        Get
            Return m_Orgname_tx
        End Get
    End Property
    Public ReadOnly Property Originaldt() As Nullable(Of Date)
        Get
            Return m_Orgdt
        End Get
    End Property
    Public ReadOnly Property OriginalReason() As String
        Get
            Return m_OrgReason
        End Get
    End Property

#Region " Dto Functions "
    ''' <summary>
    ''' No key is exposed; this returns Nothing for every row.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Nothing
        End Get
    End Property

    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_InventoryChangeByAccountSetReport)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Values go through the setters between StartDataLoad and EndDataLoad, so the setter rules
    ''' apply; the one-argument overload passes True, which then makes the loaded values the
    ''' baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_InventoryChangeByAccountSetReport, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        Value = dto.Value
        name_tx = dto.name_tx
        dt = dto.dt
        Reason = dto.Reason

        EndDataLoad()
        If Accept Then
            AcceptChanges()
        End If
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As PosCommon.dtoV_InventoryChangeByAccountSetReport
        m_Dto = New PosCommon.dtoV_InventoryChangeByAccountSetReport
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' An inserted row is flagged IsInserted only; HasChanges is set just for rows that are not
        ' inserted.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Value = Value
        m_Dto.name_tx = name_tx
        m_Dto.dt = dt
        m_Dto.Reason = Reason

        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' The copy gets a new GUID and its values through the setters; IsDeleted, the parent list and
    ''' the baseline are not carried over.
    ''' </summary>
    Public Function GetClone() As V_InventoryChangeByAccountSetReport
        Dim retObj As New V_InventoryChangeByAccountSetReport()
        retObj.DtoGUID = Guid.NewGuid
        retObj.Value = Value
        retObj.name_tx = name_tx
        retObj.dt = dt
        retObj.Reason = Reason

        Return retObj
    End Function

#End Region

End Class
