' Holds one editable receive locator row (receive name, inventory receive ID, vendor, status code
' and available invoice quantity) and moves it to and from a PosCommon.dtoPurchaseToolSaleDtl.
' Each field is kept three times: the current value behind the properties, an Old copy that
' BeginEdit takes and CancelEdit restores, and an Org copy that AcceptChanges sets and the
' Original properties read. LoadDataFromDto fills current values through the setters and by
' default accepts them, while GetDto builds a fresh DTO from current values plus the base object's
' state flags. Setters raise NotifyPropertyChanged only when the stored value actually changes.
Partial Public Class PurchaseToolSaleDtl
    Inherits GalriVik.BaseBizDataObject
#Region "Member Variables"
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the DTO last passed to LoadDataFromDto or created by GetDto; every GetDto call
    ''' overwrites it with a new instance.
    ''' </summary>
    Private m_Dto As PosCommon.dtoPurchaseToolSaleDtl
    Private m_Qty As System.Nullable(Of Decimal)
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_Store_ID As System.Nullable(Of Decimal)
    Private m_Store_Name As String
    Private m_Month As System.Nullable(Of Decimal)
    Private m_Month_Name As String
    ''' <summary>
    ''' Snapshot written by BeginEdit and copied back by CancelEdit; outside an edit these can still
    ''' hold values from an earlier edit.
    ''' </summary>
    Private m_OldQty As System.Nullable(Of Decimal)
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    Private m_OldStore_ID As System.Nullable(Of Decimal)
    Private m_OldStore_Name As String
    Private m_OldMonth As System.Nullable(Of Decimal)
    Private m_OldMonth_Name As String
    ''' <summary>
    ''' Baseline written only by AcceptChanges, so until the first AcceptChanges the Original
    ''' properties return Nothing even when current values are set.
    ''' </summary>
    Private m_OrgQty As System.Nullable(Of Decimal)
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    Private m_OrgStore_ID As System.Nullable(Of Decimal)
    Private m_OrgStore_Name As String
    Private m_OrgMonth As System.Nullable(Of Decimal)
    Private m_OrgMonth_Name As String
    ''' <summary>
    ''' Friend so the owning collection can set it directly; CancelEdit uses it to remove a
    ''' cancelled new row from that list.
    ''' </summary>
    Friend m_ParentList As PurchaseToolSaleDtlCollection
#End Region

#Region "Constructors"
    Public Sub New()
        Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields directly rather than through the properties, so no change notifications
    ''' are raised, LoadNew is not called, and the Original values stay Nothing until AcceptChanges.
    ''' </summary>
    Public Sub New( _
            ByVal nQty As System.Nullable(Of Decimal), _
            ByVal nItem_ID As System.Nullable(Of Decimal), _
            ByVal nStore_ID As System.Nullable(Of Decimal), _
            ByVal nStore_Name As String, _
            ByVal nMonth As System.Nullable(Of Decimal), _
            ByVal nMonth_Name As String)
        m_Qty = nQty
        m_Item_ID = nItem_ID
        m_Store_ID = nStore_ID
        m_Store_Name = nStore_Name
        m_Month = nMonth
        m_Month_Name = nMonth_Name
    End Sub
#End Region

#Region "Properties"
    Public Property ParentList() As PurchaseToolSaleDtlCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As PurchaseToolSaleDtlCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current value into the Org fields before the base AcceptChanges runs, so the
    ''' Original properties afterwards report exactly what was accepted.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgQty = m_Qty
        m_OrgItem_ID = m_Item_ID
        m_OrgStore_ID = m_Store_ID
        m_OrgStore_Name = m_Store_Name
        m_OrgMonth = m_Month
        m_OrgMonth_Name = m_Month_Name
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only when no edit is open, so nested calls keep the first one:
        ' with Qty 5, BeginEdit, Qty set to 7, BeginEdit again, then CancelEdit restores 5, not 7.
        If (m_Editing = False) Then
            m_OldQty = m_Qty
            m_OldItem_ID = m_Item_ID
            m_OldStore_ID = m_Store_ID
            m_OldStore_Name = m_Store_Name
            m_OldMonth = m_Month
            m_OldMonth_Name = m_Month_Name
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' Restores the snapshot by writing fields directly, bypassing the setters, so no
        ' NotifyPropertyChanged is raised for reverted values; with no edit open the values are
        ' left alone.
        If (m_Editing = True) Then
            m_Qty = m_OldQty
            m_Item_ID = m_OldItem_ID
            m_Store_ID = m_OldStore_ID
            m_Store_Name = m_OldStore_Name
            m_Month = m_OldMonth
            m_Month_Name = m_OldMonth_Name
        End If
        ' This removal runs whether or not an edit was open, so cancelling a new row takes it out
        ' of its parent list whenever one is set.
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

    Public Property Qty() As System.Nullable(Of Decimal)
        Get
            If m_Qty Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Qty)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            ' Assigns and notifies only on a real change: Nothing to a value, a value to Nothing,
            ' or one value to a different one; Nothing to Nothing does nothing. Decimal equality
            ' ignores scale, so with Qty 5.0, setting 5.00 matches through Equals and keeps 5.0
            ' without a notification.
            If Not value Is Nothing And m_Qty Is Nothing Then
                m_Qty = value
                NotifyPropertyChanged("Qty")
            ElseIf Not m_Qty Is Nothing And value Is Nothing Then
                m_Qty = value
                NotifyPropertyChanged("Qty")
            ElseIf Not value Is Nothing AndAlso _
                Not m_Qty Is Nothing AndAlso Not value.Equals(m_Qty) Then
                m_Qty = value
                NotifyPropertyChanged("Qty")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same change rules as Qty; because PkId returns Item_ID, changing it also changes the key
    ''' this row reports.
    ''' </summary>
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            If m_Item_ID Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Item_ID)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If Not value Is Nothing And m_Item_ID Is Nothing Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf Not m_Item_ID Is Nothing And value Is Nothing Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            ElseIf Not value Is Nothing AndAlso _
                Not m_Item_ID Is Nothing AndAlso Not value.Equals(m_Item_ID) Then
                m_Item_ID = value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            If m_Store_ID Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Store_ID)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If Not value Is Nothing And m_Store_ID Is Nothing Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf Not m_Store_ID Is Nothing And value Is Nothing Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf Not value Is Nothing AndAlso _
                Not m_Store_ID Is Nothing AndAlso Not value.Equals(m_Store_ID) Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    Public Property Store_Name() As String
        Get
            Return m_Store_Name
        End Get
        Set(ByVal value As String)
            ' String.IsNullOrEmpty treats Nothing and empty alike, so setting an empty string on a
            ' Nothing Store_Name, or Nothing on an empty one, matches no branch and the field
            ' keeps its old form; non-empty strings are compared with ordinal, case-sensitive
            ' Equals.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Store_Name) Then
                m_Store_Name = value
                NotifyPropertyChanged("Store_Name")
            ElseIf Not String.IsNullOrEmpty(m_Store_Name) And String.IsNullOrEmpty(value) Then
                m_Store_Name = value
                NotifyPropertyChanged("Store_Name")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Store_Name) AndAlso Not value.Equals(m_Store_Name) Then
                m_Store_Name = value
                NotifyPropertyChanged("Store_Name")
            End If
        End Set
    End Property

    Public Property Month() As System.Nullable(Of Decimal)
        Get
            If m_Month Is Nothing Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Month)
            End If
        End Get
        Set(ByVal value As System.Nullable(Of Decimal))
            If Not value Is Nothing And m_Month Is Nothing Then
                m_Month = value
                NotifyPropertyChanged("Month")
            ElseIf Not m_Month Is Nothing And value Is Nothing Then
                m_Month = value
                NotifyPropertyChanged("Month")
            ElseIf Not value Is Nothing AndAlso _
                Not m_Month Is Nothing AndAlso Not value.Equals(m_Month) Then
                m_Month = value
                NotifyPropertyChanged("Month")
            End If
        End Set
    End Property

    Public Property Month_Name() As String
        Get
            Return m_Month_Name
        End Get
        Set(ByVal value As String)
            ' Follows the Store_Name rules, so a switch between Nothing and an empty string is not
            ' stored or notified.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Month_Name) Then
                m_Month_Name = value
                NotifyPropertyChanged("Month_Name")
            ElseIf Not String.IsNullOrEmpty(m_Month_Name) And String.IsNullOrEmpty(value) Then
                m_Month_Name = value
                NotifyPropertyChanged("Month_Name")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Month_Name) AndAlso Not value.Equals(m_Month_Name) Then
                m_Month_Name = value
                NotifyPropertyChanged("Month_Name")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reads the AcceptChanges baseline rather than the BeginEdit snapshot, so CancelEdit does not
    ''' affect it.
    ''' </summary>
    Public ReadOnly Property OriginalQty() As System.Nullable(Of Decimal)
        Get
            Return m_OrgQty
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalStore_Name() As String
        Get
            Return m_OrgStore_Name
        End Get
    End Property

    Public ReadOnly Property OriginalMonth() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMonth
        End Get
    End Property

    Public ReadOnly Property OriginalMonth_Name() As String
        Get
            Return m_OrgMonth_Name
        End Get
    End Property

    ''' <summary>
    ''' Uses the current Item_ID as the key, so the key is Nothing until an item is set.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Item_ID
        End Get
    End Property

#End Region

#Region "LoadDto"
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoPurchaseToolSaleDtl)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Assigns through the setters between StartDataLoad and EndDataLoad, so the setters' change
    ''' rules apply to loaded values; dto is read at once and must not be Nothing.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoPurchaseToolSaleDtl, ByVal Accept As Boolean)
        Me.StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Qty = dto.Qty
        Me.Item_ID = dto.Item_ID
        Me.Store_ID = dto.Store_ID
        Me.Store_Name = dto.Store_Name
        Me.Month = dto.Month
        Me.Month_Name = dto.Month_Name
        Me.EndDataLoad()
        ' With Accept True, the default used by the one-argument overload, the loaded values
        ' become the Original baseline; with False the Org fields keep their earlier values.
        If Accept Then
            Me.AcceptChanges()
        End If
        ' Child DTOs are loaded only after this row's values and baseline are settled.
        Me.LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As PosCommon.dtoPurchaseToolSaleDtl
        m_Dto = New PosCommon.dtoPurchaseToolSaleDtl
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted wins: an inserted row that also has changes sends only IsInserted, and
        ' HasChanges is sent only for rows that are not inserted.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Qty = Me.Qty
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.Store_Name = Me.Store_Name
        m_Dto.Month = Me.Month
        m_Dto.Month_Name = Me.Month_Name
        ' Runs after m_Dto is filled, so m_Dto already refers to the new DTO while child DTOs are
        ' gathered.
        Me.GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Creates the copy through the parameterless constructor and copies only the six data values
    ''' via the setters; DtoGUID, ParentList, the deleted flag and the Old and Org values are not
    ''' carried over.
    ''' </summary>
    Public Function GetClone() As PurchaseToolSaleDtl
        Dim obj As PurchaseToolSaleDtl
        obj = New PurchaseToolSaleDtl
        obj.Qty = Me.Qty
        obj.Item_ID = Me.Item_ID
        obj.Store_ID = Me.Store_ID
        obj.Store_Name = Me.Store_Name
        obj.Month = Me.Month
        obj.Month_Name = Me.Month_Name
        Return obj
    End Function
#End Region

End Class
