' Holds one editable receive locator row (receive name, inventory receive ID, vendor, status code
' and available invoice quantity) and converts it to and from a PosCommon.dtoReceiveLocator. Every
' field has a current value, an Old copy saved by BeginEdit for CancelEdit, and an Org copy saved
' by AcceptChanges and exposed by the Original properties. LoadDataFromDto pushes DTO values
' through the change-detecting setters and usually accepts them as the baseline; GetDto creates a
' new DTO from the current values and the base object's inserted, changed and deleted state. The
' row reports no primary key.
Partial Public Class ReceiveLocator
    Inherits GalriVik.BaseBizDataObject
#Region "Member Variables"
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Refers to the DTO most recently loaded or built; GetDto replaces it with a new instance each
    ''' time it is called.
    ''' </summary>
    Private m_Dto As PosCommon.dtoReceiveLocator
    Private m_Receive_Name_TX As String
    Private m_Inventory_Receive_ID As System.Nullable(Of Decimal)
    Private m_Vendor_ID As System.Nullable(Of Decimal)
    Private m_Ref_Receive_Sts_CD As String
    Private m_AvailableInvoiceQty As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Pre-edit copies filled by BeginEdit and written back by CancelEdit; they are not cleared
    ''' when an edit ends.
    ''' </summary>
    Private m_OldReceive_Name_TX As String
    Private m_OldInventory_Receive_ID As System.Nullable(Of Decimal)
    Private m_OldVendor_ID As System.Nullable(Of Decimal)
    Private m_OldRef_Receive_Sts_CD As String
    Private m_OldAvailableInvoiceQty As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Accepted values, changed only by AcceptChanges; before that first call every Original
    ''' property returns Nothing.
    ''' </summary>
    Private m_OrgReceive_Name_TX As String
    Private m_OrgInventory_Receive_ID As System.Nullable(Of Decimal)
    Private m_OrgVendor_ID As System.Nullable(Of Decimal)
    Private m_OrgRef_Receive_Sts_CD As String
    Private m_OrgAvailableInvoiceQty As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Friend so the owning collection can assign it; CancelEdit removes a cancelled new row from
    ''' this list.
    ''' </summary>
    Friend m_ParentList As ReceiveLocatorCollection
#End Region

#Region "Constructors"
    Public Sub New()
        Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Fills the fields directly instead of using the setters, so no notifications fire, LoadNew is
    ''' not called and the Org fields remain Nothing until AcceptChanges.
    ''' </summary>
    Public Sub New( _
            ByVal nReceive_Name_TX As String, _
            ByVal nInventory_Receive_ID As System.Nullable(Of Decimal), _
            ByVal nVendor_ID As System.Nullable(Of Decimal), _
            ByVal nRef_Receive_Sts_CD As String, _
            ByVal nAvailableInvoiceQty As System.Nullable(Of Decimal))
        m_Receive_Name_TX = nReceive_Name_TX
        m_Inventory_Receive_ID = nInventory_Receive_ID
        m_Vendor_ID = nVendor_ID
        m_Ref_Receive_Sts_CD = nRef_Receive_Sts_CD
        m_AvailableInvoiceQty = nAvailableInvoiceQty
    End Sub
#End Region

#Region "Properties"
    Public Property ParentList() As ReceiveLocatorCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As ReceiveLocatorCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' The Org fields are updated before the base AcceptChanges runs, so they match the values just
    ''' accepted.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgReceive_Name_TX = m_Receive_Name_TX
        m_OrgInventory_Receive_ID = m_Inventory_Receive_ID
        m_OrgVendor_ID = m_Vendor_ID
        m_OrgRef_Receive_Sts_CD = m_Ref_Receive_Sts_CD
        m_OrgAvailableInvoiceQty = m_AvailableInvoiceQty
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit of an open edit takes the snapshot: with Vendor_ID 10,
        ' BeginEdit, Vendor_ID set to 20, BeginEdit again, CancelEdit still restores 10.
        If (m_Editing = False) Then
            m_OldReceive_Name_TX = m_Receive_Name_TX
            m_OldInventory_Receive_ID = m_Inventory_Receive_ID
            m_OldVendor_ID = m_Vendor_ID
            m_OldRef_Receive_Sts_CD = m_Ref_Receive_Sts_CD
            m_OldAvailableInvoiceQty = m_AvailableInvoiceQty
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' Writes the saved values straight into the fields, so reverted values raise no
        ' NotifyPropertyChanged; nothing is restored when no edit is open.
        If (m_Editing = True) Then
            m_Receive_Name_TX = m_OldReceive_Name_TX
            m_Inventory_Receive_ID = m_OldInventory_Receive_ID
            m_Vendor_ID = m_OldVendor_ID
            m_Ref_Receive_Sts_CD = m_OldRef_Receive_Sts_CD
            m_AvailableInvoiceQty = m_OldAvailableInvoiceQty
        End If
        ' Checked independently of the edit flag, so any cancel on a new row detaches it from its
        ' parent list whenever that list is set.
        If (m_NewObject = True) Then
            If (Not (m_ParentList) Is Nothing) Then
                m_ParentList.Remove(Me)
            End If
        End If
        m_Editing = False
    End Sub

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    Public Property Receive_Name_TX() As String
        Get
            Return m_Receive_Name_TX
        End Get
        Set(ByVal value As String)
            ' Null and empty strings count as the same value here: setting an empty string when
            ' the field is Nothing, or the reverse, matches no branch, so nothing is stored or
            ' notified; two non-empty strings are compared ordinally and case-sensitively.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Receive_Name_TX) Then
                m_Receive_Name_TX = value
                NotifyPropertyChanged("Receive_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Receive_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Receive_Name_TX = value
                NotifyPropertyChanged("Receive_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Receive_Name_TX) AndAlso Not value.Equals(m_Receive_Name_TX) Then
                m_Receive_Name_TX = value
                NotifyPropertyChanged("Receive_Name_TX")
            End If
        End Set
    End Property

    Public Property Inventory_Receive_ID() As System.Nullable(Of Decimal)
        Get
            If m_Inventory_Receive_ID Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Inventory_Receive_ID)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Stores and notifies only when the value changes between Nothing and a value or
            ' between two different values; assigning Nothing over Nothing is ignored.
            If Not value Is Nothing And m_Inventory_Receive_ID Is Nothing Then
                m_Inventory_Receive_ID = value
                NotifyPropertyChanged("Inventory_Receive_ID")
            ElseIf Not m_Inventory_Receive_ID Is Nothing And value Is Nothing Then
                m_Inventory_Receive_ID = value
                NotifyPropertyChanged("Inventory_Receive_ID")
            ElseIf Not value Is Nothing AndAlso _
                Not m_Inventory_Receive_ID Is Nothing AndAlso Not value.Equals(m_Inventory_Receive_ID) Then
                m_Inventory_Receive_ID = value
                NotifyPropertyChanged("Inventory_Receive_ID")
            End If
        End Set
    End Property

    Public Property Vendor_ID() As System.Nullable(Of Decimal)
        Get
            If m_Vendor_ID Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Vendor_ID)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Decimal.Equals ignores trailing zeros, so replacing 10 with 10.0 counts as no change
            ' and keeps 10 without a notification.
            If Not value Is Nothing And m_Vendor_ID Is Nothing Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf Not m_Vendor_ID Is Nothing And value Is Nothing Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            ElseIf Not value Is Nothing AndAlso _
                Not m_Vendor_ID Is Nothing AndAlso Not value.Equals(m_Vendor_ID) Then
                m_Vendor_ID = value
                NotifyPropertyChanged("Vendor_ID")
            End If
        End Set
    End Property

    Public Property Ref_Receive_Sts_CD() As String
        Get
            Return m_Ref_Receive_Sts_CD
        End Get
        Set(ByVal value As String)
            ' Follows the Receive_Name_TX rules, so a status code moving between Nothing and an
            ' empty string is not recorded.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Receive_Sts_CD) Then
                m_Ref_Receive_Sts_CD = value
                NotifyPropertyChanged("Ref_Receive_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Receive_Sts_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Receive_Sts_CD = value
                NotifyPropertyChanged("Ref_Receive_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Receive_Sts_CD) AndAlso Not value.Equals(m_Ref_Receive_Sts_CD) Then
                m_Ref_Receive_Sts_CD = value
                NotifyPropertyChanged("Ref_Receive_Sts_CD")
            End If
        End Set
    End Property

    Public Property AvailableInvoiceQty() As System.Nullable(Of Decimal)
        Get
            If m_AvailableInvoiceQty Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_AvailableInvoiceQty)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Any Decimal is accepted here, including zero and negative numbers; only the change
            ' check is applied.
            If Not value Is Nothing And m_AvailableInvoiceQty Is Nothing Then
                m_AvailableInvoiceQty = value
                NotifyPropertyChanged("AvailableInvoiceQty")
            ElseIf Not m_AvailableInvoiceQty Is Nothing And value Is Nothing Then
                m_AvailableInvoiceQty = value
                NotifyPropertyChanged("AvailableInvoiceQty")
            ElseIf Not value Is Nothing AndAlso _
                Not m_AvailableInvoiceQty Is Nothing AndAlso Not value.Equals(m_AvailableInvoiceQty) Then
                m_AvailableInvoiceQty = value
                NotifyPropertyChanged("AvailableInvoiceQty")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns the AcceptChanges baseline, which CancelEdit leaves untouched.
    ''' </summary>
    Public ReadOnly Property OriginalReceive_Name_TX() As String
        Get
            Return m_OrgReceive_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalInventory_Receive_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgInventory_Receive_ID
        End Get
    End Property

    Public ReadOnly Property OriginalVendor_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgVendor_ID
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Receive_Sts_CD() As String
        Get
            Return m_OrgRef_Receive_Sts_CD
        End Get
    End Property

    Public ReadOnly Property OriginalAvailableInvoiceQty() As System.Nullable(Of Decimal)
        Get
            Return m_OrgAvailableInvoiceQty
        End Get
    End Property

    ''' <summary>
    ''' Always Nothing, regardless of the identifier fields held by this row.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

#End Region

#Region "LoadDto"
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoReceiveLocator)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Assigns through the setters between StartDataLoad and EndDataLoad, so each value obeys the
    ''' setters' change rules; dto is dereferenced at once and must not be Nothing.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoReceiveLocator, ByVal Accept As Boolean)
        Me.StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Receive_Name_TX = dto.Receive_Name_TX
        Me.Inventory_Receive_ID = dto.Inventory_Receive_ID
        Me.Vendor_ID = dto.Vendor_ID
        Me.Ref_Receive_Sts_CD = dto.Ref_Receive_Sts_CD
        Me.AvailableInvoiceQty = dto.AvailableInvoiceQty
        Me.EndDataLoad()
        ' The one-argument overload passes True, making the loaded values the Original baseline;
        ' passing False leaves the Org fields holding their earlier values.
        If Accept Then
            Me.AcceptChanges()
        End If
        ' Child DTOs are loaded last, after this row's own values and baseline are in place.
        Me.LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As PosCommon.dtoReceiveLocator
        m_Dto = New PosCommon.dtoReceiveLocator
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Only one state flag is sent: IsInserted when inserted, otherwise HasChanges when
        ' changed, so a changed insert reports just IsInserted.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Receive_Name_TX = Me.Receive_Name_TX
        m_Dto.Inventory_Receive_ID = Me.Inventory_Receive_ID
        m_Dto.Vendor_ID = Me.Vendor_ID
        m_Dto.Ref_Receive_Sts_CD = Me.Ref_Receive_Sts_CD
        m_Dto.AvailableInvoiceQty = Me.AvailableInvoiceQty
        ' Called once m_Dto holds the new DTO, so m_Dto refers to that object while child DTOs are
        ' collected.
        Me.GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' The copy is built through the parameterless constructor and receives only the five data
    ''' values through the setters; DtoGUID, ParentList, the deleted flag and the edit and baseline
    ''' copies are not copied.
    ''' </summary>
    Public Function GetClone() As ReceiveLocator
        Dim obj As ReceiveLocator
        obj = New ReceiveLocator
        obj.Receive_Name_TX = Me.Receive_Name_TX
        obj.Inventory_Receive_ID = Me.Inventory_Receive_ID
        obj.Vendor_ID = Me.Vendor_ID
        obj.Ref_Receive_Sts_CD = Me.Ref_Receive_Sts_CD
        obj.AvailableInvoiceQty = Me.AvailableInvoiceQty
        Return obj
    End Function
#End Region

End Class
