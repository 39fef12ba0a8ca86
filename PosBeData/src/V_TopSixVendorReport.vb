' Wraps one row of vendor sales report data (price, vendor, sale date, store and two flag strings)
' as an editable business object that converts to and from dtoV_TopSixVendorReport. Each field is
' held three times: the current value, an Old copy that BeginEdit fills so CancelEdit can roll
' back, and an Org copy that AcceptChanges fills and the Original properties expose. Data normally
' arrives through LoadDataFromDto, which sets the properties between StartDataLoad and EndDataLoad
' and then accepts them. It leaves through GetDto, which builds a fresh dto flagged as inserted or
' changed. Setters notify only on a real change, and cancelling a new object also removes it from
' its ParentList.
Imports PosCommon
Imports GalriVik

Public Class V_TopSixVendorReport
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Identity copied to and from the dto; GetClone gives each copy a new one rather than the
    ''' source's.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the last dto passed to LoadDataFromDto or built by GetDto; each GetDto call replaces
    ''' it with a new instance.
    ''' </summary>
    Private m_Dto As dtoV_TopSixVendorReport

    Private m_ExtPrice As Decimal?
    Private m_vendorid As Decimal?
    Private m_vendorname As String
    Private m_Sale_DT As Date?
    Private m_Store_ID As Decimal?
    Private m_Default_Vendor_YN As String
    Private m_exclude_from_report_yn As String
    
    ''' <summary>
    ''' Snapshot written by BeginEdit and read back by CancelEdit; it only matters while m_Editing
    ''' is True.
    ''' </summary>
    Private m_OldExtPrice As Decimal?
    Private m_Oldvendorid As Decimal?
    Private m_Oldvendorname As String
    Private m_OldSale_DT As Date?
    Private m_OldStore_ID As Decimal?
    Private m_OldDefault_Vendor_YN As String
    Private m_Oldexclude_from_report_yn As String
    
    ''' <summary>
    ''' Accepted values, assigned nowhere in this class except AcceptChanges, and returned read-only
    ''' by the Original properties.
    ''' </summary>
    Private m_OrgExtPrice As Decimal?
    Private m_Orgvendorid As Decimal?
    Private m_Orgvendorname As String
    Private m_OrgSale_DT As Date?
    Private m_OrgStore_ID As Decimal?
    Private m_OrgDefault_Vendor_YN As String
    Private m_Orgexclude_from_report_yn As String
    
    ''' <summary>
    ''' Friend so the collection can set it directly; CancelEdit uses it to drop a new, cancelled
    ''' row from that list.
    ''' </summary>
    Friend m_ParentList As PosBeData.V_TopSixVendorReportCollection

    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields directly, so no property-change notification is raised, and it does not
    ''' call LoadNew as the parameterless constructor does; the Old and Org copies stay Nothing.
    ''' </summary>
    Public Sub New(ByVal nExtPrice As Decimal?, ByVal nvendorid As Decimal?, ByVal nvendorname As String, ByVal nSale_DT As Date?, ByVal nStore_ID As Decimal?, ByVal nDefault_Vendor_YN As String, ByVal nexclude_from_report_yn As String)
        m_ExtPrice = nExtPrice
        m_vendorid = nvendorid
        m_vendorname = nvendorname
        m_Sale_DT = nSale_DT
        m_Store_ID = nStore_ID
        m_Default_Vendor_YN = nDefault_Vendor_YN
        m_exclude_from_report_yn = nexclude_from_report_yn
    End Sub

    Public Property ParentList() As PosBeData.V_TopSixVendorReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As PosBeData.V_TopSixVendorReportCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the current values into the Org fields before the base method runs, so after a load
    ''' with Accept True the Original properties return exactly what was loaded.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgExtPrice = Me.m_ExtPrice
        m_Orgvendorid = Me.m_vendorid
        m_Orgvendorname = Me.m_vendorname
        m_OrgSale_DT = Me.m_Sale_DT
        m_OrgStore_ID = Me.m_Store_ID
        m_OrgDefault_Vendor_YN = Me.m_Default_Vendor_YN
        m_Orgexclude_from_report_yn = Me.m_exclude_from_report_yn
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The snapshot is taken only when not already editing; a second BeginEdit keeps the first
    ''' snapshot, so CancelEdit rolls back to the state before the earliest BeginEdit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not Me.m_Editing Then
            Me.m_OldExtPrice = Me.m_ExtPrice
            Me.m_Oldvendorid = Me.m_vendorid
            Me.m_Oldvendorname = Me.m_vendorname
            Me.m_OldSale_DT = Me.m_Sale_DT
            Me.m_OldStore_ID = Me.m_Store_ID
            Me.m_OldDefault_Vendor_YN = Me.m_Default_Vendor_YN
            Me.m_Oldexclude_from_report_yn = Me.m_exclude_from_report_yn
        End If
        Me.m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the Old snapshot by writing the fields directly, bypassing the setters, so no
    ''' change notification fires for the rolled-back values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If Me.m_Editing Then
            Me.m_ExtPrice = Me.m_OldExtPrice
            Me.m_vendorid = Me.m_Oldvendorid
            Me.m_vendorname = Me.m_Oldvendorname
            Me.m_Sale_DT = Me.m_OldSale_DT
            Me.m_Store_ID = Me.m_OldStore_ID
            Me.m_Default_Vendor_YN = Me.m_OldDefault_Vendor_YN
            Me.m_exclude_from_report_yn = Me.m_Oldexclude_from_report_yn
        End If
        ' This check runs whether or not an edit was open, so any cancel on an object still
        ' flagged m_NewObject removes it from its list.
        If Me.m_NewObject Then
            If Me.m_ParentList IsNot Nothing Then
                Me.m_ParentList.Remove(Me)
            End If
        End If
        Me.m_Editing = False
    End Sub

    Public Property DtoGUID() As Guid
        Get
            Return Me.m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            Me.m_DtoGUID = value
        End Set
    End Property
    
    Public Property ExtPrice() As Decimal?
        Get
            If m_ExtPrice Is Nothing Then
                Return Nothing
            Else
                Return m_ExtPrice.Value
            End If
        End Get
        Set(value As Decimal?)
            ' Three cases store and notify: Nothing to a value, a value to Nothing, or one value
            ' to a different one; the same value again, or Nothing over Nothing, leaves the field
            ' and listeners untouched. Decimal equality ignores scale, so with 1.0 stored,
            ' assigning 1.00 takes no branch and 1.0 keeps its scale.
            If value.HasValue AndAlso Not m_ExtPrice.HasValue Then
                m_ExtPrice = value
                Me.NotifyPropertyChanged("ExtPrice")
            ElseIf m_ExtPrice.HasValue AndAlso Not value.HasValue Then
                m_ExtPrice = value
                Me.NotifyPropertyChanged("ExtPrice")
            ElseIf value.HasValue AndAlso m_ExtPrice.HasValue AndAlso Not value.Equals(m_ExtPrice) Then
                m_ExtPrice = value
                Me.NotifyPropertyChanged("ExtPrice")
            End If
        End Set
    End Property
    
    Public Property vendorid() As Decimal?
        Get
            If m_vendorid Is Nothing Then
                Return Nothing
            Else
                Return m_vendorid.Value
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue AndAlso Not m_vendorid.HasValue Then
                m_vendorid = value
                Me.NotifyPropertyChanged("vendorid")
            ElseIf m_vendorid.HasValue AndAlso Not value.HasValue Then
                m_vendorid = value
                Me.NotifyPropertyChanged("vendorid")
            ElseIf value.HasValue AndAlso m_vendorid.HasValue AndAlso Not value.Equals(m_vendorid) Then
                m_vendorid = value
                Me.NotifyPropertyChanged("vendorid")
            End If
        End Set
    End Property
    
    Public Property vendorname() As String
        Get
            Return m_vendorname
        End Get
        Set(value As String)
            ' String.IsNullOrEmpty treats Nothing and an empty string as equal, so assigning an
            ' empty string over Nothing, or Nothing over an empty string, stores nothing and
            ' notifies nothing. The last branch uses ordinal, case-sensitive Equals, so changing
            ' abc to ABC does notify.
            If Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_vendorname) Then
                m_vendorname = value
                Me.NotifyPropertyChanged("vendorname")
            ElseIf Not String.IsNullOrEmpty(m_vendorname) AndAlso String.IsNullOrEmpty(value) Then
                m_vendorname = value
                Me.NotifyPropertyChanged("vendorname")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_vendorname) AndAlso Not value.Equals(m_vendorname) Then
                m_vendorname = value
                Me.NotifyPropertyChanged("vendorname")
            End If
        End Set
    End Property
    
    Public Property Sale_DT() As Date?
        Get
            If m_Sale_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Sale_DT.Value
            End If
        End Get
        Set(value As Date?)
            ' DateTime equality compares ticks only, so a value with the same ticks but a
            ' different Kind counts as unchanged and is not stored.
            If value.HasValue AndAlso Not m_Sale_DT.HasValue Then
                m_Sale_DT = value
                Me.NotifyPropertyChanged("Sale_DT")
            ElseIf m_Sale_DT.HasValue AndAlso Not value.HasValue Then
                m_Sale_DT = value
                Me.NotifyPropertyChanged("Sale_DT")
            ElseIf value.HasValue AndAlso m_Sale_DT.HasValue AndAlso Not value.Equals(m_Sale_DT) Then
                m_Sale_DT = value
                Me.NotifyPropertyChanged("Sale_DT")
            End If
        End Set
    End Property
    
    Public Property Store_ID() As Decimal?
        Get
            If m_Store_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Store_ID.Value
            End If
        End Get
        Set(value As Decimal?)
            If value.HasValue AndAlso Not m_Store_ID.HasValue Then
                m_Store_ID = value
                Me.NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue AndAlso Not value.HasValue Then
                m_Store_ID = value
                Me.NotifyPropertyChanged("Store_ID")
            ElseIf value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID) Then
                m_Store_ID = value
                Me.NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property
    
    Public Property Default_Vendor_YN() As String
        Get
            Return m_Default_Vendor_YN
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_Default_Vendor_YN) Then
                m_Default_Vendor_YN = value
                Me.NotifyPropertyChanged("Default_Vendor_YN")
            ElseIf Not String.IsNullOrEmpty(m_Default_Vendor_YN) AndAlso String.IsNullOrEmpty(value) Then
                m_Default_Vendor_YN = value
                Me.NotifyPropertyChanged("Default_Vendor_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Default_Vendor_YN) AndAlso Not value.Equals(m_Default_Vendor_YN) Then
                m_Default_Vendor_YN = value
                Me.NotifyPropertyChanged("Default_Vendor_YN")
            End If
        End Set
    End Property
    
    Public Property exclude_from_report_yn() As String
        Get
            Return m_exclude_from_report_yn
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) AndAlso String.IsNullOrEmpty(m_exclude_from_report_yn) Then
                m_exclude_from_report_yn = value
                Me.NotifyPropertyChanged("exclude_from_report_yn")
            ElseIf Not String.IsNullOrEmpty(m_exclude_from_report_yn) AndAlso String.IsNullOrEmpty(value) Then
                m_exclude_from_report_yn = value
                Me.NotifyPropertyChanged("exclude_from_report_yn")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_exclude_from_report_yn) AndAlso Not value.Equals(m_exclude_from_report_yn) Then
                m_exclude_from_report_yn = value
                Me.NotifyPropertyChanged("exclude_from_report_yn")
            End If
        End Set
    End Property
    
    
    Public ReadOnly Property OriginalExtPrice() As Decimal?
        Get
            Return Me.m_OrgExtPrice
        End Get
    End Property
    Public ReadOnly Property Originalvendorid() As Decimal?
        Get
            Return Me.m_Orgvendorid
        End Get
    End Property
    Public ReadOnly Property Originalvendorname() As String
        Get
            Return Me.m_Orgvendorname
        End Get
    End Property
    Public ReadOnly Property OriginalSale_DT() As Date?
        Get
            Return Me.m_OrgSale_DT
        End Get
    End Property
    Public ReadOnly Property OriginalStore_ID() As Decimal?
        Get
            Return Me.m_OrgStore_ID
        End Get
    End Property
    Public ReadOnly Property OriginalDefault_Vendor_YN() As String
        Get
            Return Me.m_OrgDefault_Vendor_YN
        End Get
    End Property
    Public ReadOnly Property Originalexclude_from_report_yn() As String
        Get
            Return Me.m_Orgexclude_from_report_yn
        End Get
    End Property
    ''' <summary>
    ''' This row type exposes no key: PkId always returns Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts in one step, so the loaded values also become the Original ones.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_TopSixVendorReport)
        LoadDataFromDto(dto, True)
    End Sub

''' <summary>
''' The dto must not be Nothing, because reading its first member would throw a
''' NullReferenceException. Values go through the property setters, so each one that differs from
''' the current value raises a notification between StartDataLoad and EndDataLoad. With Accept
''' False, the Original properties keep returning the values accepted before this load.
''' </summary>
Public Sub LoadDataFromDto(ByVal dto As dtoV_TopSixVendorReport, ByVal Accept As Boolean)
    StartDataLoad()
    m_Dto = dto
    Me.DtoGUID = dto.DtoGUID
    Me.IsDeleted = dto.IsDeleted
    Me.ExtPrice = dto.ExtPrice
    Me.vendorid = dto.vendorid
    Me.vendorname = dto.vendorname
    Me.Sale_DT = dto.Sale_DT
    Me.Store_ID = dto.Store_ID
    Me.Default_Vendor_YN = dto.Default_Vendor_YN
    Me.exclude_from_report_yn = dto.exclude_from_report_yn
    EndDataLoad()
    ' AcceptChanges runs only after every field is set and EndDataLoad has run, so the Org
    ' snapshot captures the complete loaded row.
    If Accept Then Me.AcceptChanges()
    LoadDataInChildDtos()
End Sub

''' <summary>
''' Builds a new dto on every call from the current property values and stores it in m_Dto.
''' </summary>
Public Function GetDto() As dtoV_TopSixVendorReport
    m_Dto = New dtoV_TopSixVendorReport
    m_Dto.DtoGUID = Me.DtoGUID
    m_Dto.IsDeleted = Me.IsDeleted
    ' IsInserted takes precedence: a row that is both inserted and changed sends only IsInserted
    ' True. A row that is neither leaves both flags at the dto's defaults.
    If Me.IsInserted = True Then
        m_Dto.IsInserted = True
    ElseIf Me.HasChanges = True Then
        m_Dto.HasChanges = True
    End If
    m_Dto.ExtPrice = Me.ExtPrice
    m_Dto.vendorid = Me.vendorid
    m_Dto.vendorname = Me.vendorname
    m_Dto.Sale_DT = Me.Sale_DT
    m_Dto.Store_ID = Me.Store_ID
    m_Dto.Default_Vendor_YN = Me.Default_Vendor_YN
    m_Dto.exclude_from_report_yn = Me.exclude_from_report_yn

    ' Called after m_Dto holds the new dto and all of its fields are filled.
    GetChildDtos()

    Return m_Dto
End Function

''' <summary>
''' Builds the copy with the parameterless constructor and a new GUID. Only the seven data values
''' are copied, through the setters, so IsDeleted, the Org and Old snapshots and ParentList are not
''' carried over.
''' </summary>
Public Function GetClone() As V_TopSixVendorReport

    Dim newV_TopSixVendorReport As New V_TopSixVendorReport

    newV_TopSixVendorReport.DtoGUID = Guid.NewGuid()

    newV_TopSixVendorReport.ExtPrice = Me.ExtPrice
    newV_TopSixVendorReport.vendorid = Me.vendorid
    newV_TopSixVendorReport.vendorname = Me.vendorname
    newV_TopSixVendorReport.Sale_DT = Me.Sale_DT
    newV_TopSixVendorReport.Store_ID = Me.Store_ID
    newV_TopSixVendorReport.Default_Vendor_YN = Me.Default_Vendor_YN
    newV_TopSixVendorReport.exclude_from_report_yn = Me.exclude_from_report_yn

    Return newV_TopSixVendorReport

End Function

    End Class
