' Holds one row of an inventory activity listing (quantities in and out, cost, dt, descrip,
' action, warehouse, location, item, vendor, style and UPC) as an editable object that moves to
' and from dtoV_InventoryActivityReport. Each value is kept in three copies. The current field is
' read and written by the public properties. The Old copy is taken by BeginEdit and put back by
' CancelEdit. The Org copy is taken by AcceptChanges and exposed read-only through the Original
' properties. LoadDataFromDto fills the current values through the setters and by default accepts
' them as the baseline, while GetDto copies them into a fresh dto along with insert and change
' flags.
Imports GalriVik
Imports PosCommon

Public Class V_InventoryActivityReport
    Inherits BaseBizDataObject


#Region "Fields"
    ''' <summary>
    ''' Identity shared between this object and its dto. LoadDataFromDto takes it from the dto and
    ''' GetDto writes it back. GetClone gives a copy a new GUID, so a clone never carries it.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last dto seen. LoadDataFromDto stores the incoming dto here, and GetDto replaces it with a
    ''' newly built instance before GetChildDtos runs.
    ''' </summary>
    Private m_Dto As dtoV_InventoryActivityReport
    ''' <summary>
    ''' Current values, read and written by the public properties and copied into both snapshot sets
    ''' below.
    ''' </summary>
    Private m_Qty_IN_NR As Nullable(Of Decimal)
    Private m_Qty_Out_Nr As Nullable(Of Decimal)
    Private m_Cost_NR As Nullable(Of Decimal)
    Private m_dt As Nullable(Of DateTime)
    Private m_descrip As String
    Private m_action As String
    Private m_Warehouse_Name_TX As String
    Private m_Location_Name_TX As String
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Warehouse_ID As Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Size_TX As String
    Private m_Vendor_Name_TX As String
    Private m_Style_TX As String
    Private m_UPC_TX As String
    ''' <summary>
    ''' Edit snapshot. BeginEdit fills it only when no edit is open, and CancelEdit copies it back.
    ''' Nothing else reads it.
    ''' </summary>
    Private m_OldQty_IN_NR As Nullable(Of Decimal)
    Private m_OldQty_Out_Nr As Nullable(Of Decimal)
    Private m_OldCost_NR As Nullable(Of Decimal)
    Private m_Olddt As Nullable(Of DateTime)
    Private m_Olddescrip As String
    Private m_Oldaction As String
    Private m_OldWarehouse_Name_TX As String
    Private m_OldLocation_Name_TX As String
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldWarehouse_ID As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldSize_TX As String
    Private m_OldVendor_Name_TX As String
    Private m_OldStyle_TX As String
    Private m_OldUPC_TX As String
    ''' <summary>
    ''' Accepted baseline. Only AcceptChanges writes it and only the Original properties read it, so
    ''' it stays Nothing until the first accept.
    ''' </summary>
    Private m_OrgQty_IN_NR As Nullable(Of Decimal)
    Private m_OrgQty_Out_Nr As Nullable(Of Decimal)
    Private m_OrgCost_NR As Nullable(Of Decimal)
    Private m_Orgdt As Nullable(Of DateTime)
    Private m_Orgdescrip As String
    Private m_Orgaction As String
    Private m_OrgWarehouse_Name_TX As String
    Private m_OrgLocation_Name_TX As String
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgWarehouse_ID As Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgSize_TX As String
    Private m_OrgVendor_Name_TX As String
    Private m_OrgStyle_TX As String
    Private m_OrgUPC_TX As String
    ''' <summary>
    ''' Friend, so the owning collection can set it directly. CancelEdit uses it to take a new,
    ''' cancelled row out of that collection.
    ''' </summary>
    Friend m_ParentList As V_InventoryActivityReportCollection

#End Region

#Region "Constructors"

    ''' <summary>
    ''' Starts a blank row through LoadNew. GetClone builds its copy with this constructor.
    ''' </summary>
    Public Sub New()
        Call Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields directly, so no change notification fires and no load bracket is opened.
    ''' The Original values stay Nothing until AcceptChanges is called.
    ''' </summary>
    Public Sub New(ByVal nQty_IN_NR As System.Nullable(Of Decimal), ByVal nQty_Out_Nr As System.Nullable(Of Decimal), ByVal nCost_NR As System.Nullable(Of Decimal), ByVal ndt As System.Nullable(Of Date), ByVal ndescrip As String, ByVal naction As String, ByVal nWarehouse_Name_TX As String, ByVal nLocation_Name_TX As String, ByVal nItem_ID As System.Nullable(Of Decimal), ByVal nWarehouse_ID As System.Nullable(Of Decimal), ByVal nName_TX As String, ByVal nSize_TX As String, ByVal nVendor_Name_TX As String, ByVal nStyle_TX As String, ByVal nUPC_TX As String)
        m_Qty_IN_NR = nQty_IN_NR
        m_Qty_Out_Nr = nQty_Out_Nr
        m_Cost_NR = nCost_NR
        m_dt = ndt
        m_descrip = ndescrip
        m_action = naction
        m_Warehouse_Name_TX = nWarehouse_Name_TX
        m_Location_Name_TX = nLocation_Name_TX
        m_Item_ID = nItem_ID
        m_Warehouse_ID = nWarehouse_ID
        m_Name_TX = nName_TX
        m_Size_TX = nSize_TX
        m_Vendor_Name_TX = nVendor_Name_TX
        m_Style_TX = nStyle_TX
        m_UPC_TX = nUPC_TX
    End Sub

#End Region

#Region "Properties"

    Public Property ParentList() As V_InventoryActivityReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_InventoryActivityReportCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current value into the Org baseline, then lets the base class complete its own
    ''' accept. Example: Qty_IN_NR is accepted at 3, then set to 7. OriginalQty_IN_NR reads 3 until
    ''' this runs and 7 afterwards.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgQty_IN_NR = m_Qty_IN_NR
        m_OrgQty_Out_Nr = m_Qty_Out_Nr
        m_OrgCost_NR = m_Cost_NR
        m_Orgdt = m_dt
        m_Orgdescrip = m_descrip
        m_Orgaction = m_action
        m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
        m_OrgLocation_Name_TX = m_Location_Name_TX
        m_OrgItem_ID = m_Item_ID
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgName_TX = m_Name_TX
        m_OrgSize_TX = m_Size_TX
        m_OrgVendor_Name_TX = m_Vendor_Name_TX
        m_OrgStyle_TX = m_Style_TX
        m_OrgUPC_TX = m_UPC_TX
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Snapshots only when no edit is open, so a second BeginEdit inside the same edit keeps the
    ''' first snapshot. CancelEdit then rolls back to the state before the outer BeginEdit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If (Not m_Editing) Then
            m_OldQty_IN_NR = m_Qty_IN_NR
            m_OldQty_Out_Nr = m_Qty_Out_Nr
            m_OldCost_NR = m_Cost_NR
            m_Olddt = m_dt
            m_Olddescrip = m_descrip
            m_Oldaction = m_action
            m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
            m_OldLocation_Name_TX = m_Location_Name_TX
            m_OldItem_ID = m_Item_ID
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldName_TX = m_Name_TX
            m_OldSize_TX = m_Size_TX
            m_OldVendor_Name_TX = m_Vendor_Name_TX
            m_OldStyle_TX = m_Style_TX
            m_OldUPC_TX = m_UPC_TX
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot only while an edit is open. The restore writes fields directly, so the
    ''' rolled-back values raise no property-change notifications.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If (m_Editing) Then
            m_Qty_IN_NR = m_OldQty_IN_NR
            m_Qty_Out_Nr = m_OldQty_Out_Nr
            m_Cost_NR = m_OldCost_NR
            m_dt = m_Olddt
            m_descrip = m_Olddescrip
            m_action = m_Oldaction
            m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
            m_Location_Name_TX = m_OldLocation_Name_TX
            m_Item_ID = m_OldItem_ID
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Name_TX = m_OldName_TX
            m_Size_TX = m_OldSize_TX
            m_Vendor_Name_TX = m_OldVendor_Name_TX
            m_Style_TX = m_OldStyle_TX
            m_UPC_TX = m_OldUPC_TX
        End If
        ' This check runs even when no edit was open. A new object that belongs to a collection
        ' removes itself on cancel, so a row that was added and then cancelled leaves the list.
        If (m_NewObject And m_ParentList IsNot Nothing) Then
            m_ParentList.Remove(Me)
        End If
        ' Cleared last, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub
''' <summary>
''' Raises no change notification, unlike the value properties. LoadDataFromDto and GetClone both
''' set it through here.
''' </summary>
Public Property DtoGUID As System.Guid
Get
Return m_DtoGUID
End Get
Set(ByVal value As System.Guid)
m_DtoGUID = Value
End Set
End Property

Public Property Qty_IN_NR() As System.Nullable(Of Decimal)
Get
Return m_Qty_IN_NR
End Get
Set(ByVal value As System.Nullable(Of Decimal))
' The three branches cover Nothing to a value, a value to Nothing, and a value to a different
' value. Setting an equal value, or Nothing over Nothing, changes nothing and raises nothing.
' Decimal equality ignores scale, so 5.0 over a stored 5.00 is not a change, and the field keeps
' 5.00.
If value.HasValue And Not m_Qty_IN_NR.HasValue Then
	m_Qty_IN_NR = value
	NotifyPropertyChanged("Qty_IN_NR")
ElseIf Not value.HasValue And m_Qty_IN_NR.HasValue Then
	m_Qty_IN_NR = value
	NotifyPropertyChanged("Qty_IN_NR")
ElseIf value.HasValue AndAlso m_Qty_IN_NR.HasValue AndAlso Not value.Equals(m_Qty_IN_NR) Then
	m_Qty_IN_NR = value
	NotifyPropertyChanged("Qty_IN_NR")
End If
End Set
End Property

Public Property Qty_Out_Nr() As System.Nullable(Of Decimal)
Get
Return m_Qty_Out_Nr
End Get
Set(ByVal value As System.Nullable(Of Decimal))
' Same change test as Qty_IN_NR. For example, 2 set to Nothing takes the second branch, stores
' Nothing and notifies.
If value.HasValue And Not m_Qty_Out_Nr.HasValue Then
	m_Qty_Out_Nr = value
	NotifyPropertyChanged("Qty_Out_Nr")
ElseIf Not value.HasValue And m_Qty_Out_Nr.HasValue Then
	m_Qty_Out_Nr = value
	NotifyPropertyChanged("Qty_Out_Nr")
ElseIf value.HasValue AndAlso m_Qty_Out_Nr.HasValue AndAlso Not value.Equals(m_Qty_Out_Nr) Then
	m_Qty_Out_Nr = value
	NotifyPropertyChanged("Qty_Out_Nr")
End If
End Set
End Property

Public Property Cost_NR() As System.Nullable(Of Decimal)
Get
Return m_Cost_NR
End Get
Set(ByVal value As System.Nullable(Of Decimal))
' Same change test. A cost of 0 set over Nothing counts as a change, because only HasValue is
' checked on that branch, not the amount.
If value.HasValue And Not m_Cost_NR.HasValue Then
	m_Cost_NR = value
	NotifyPropertyChanged("Cost_NR")
ElseIf Not value.HasValue And m_Cost_NR.HasValue Then
	m_Cost_NR = value
	NotifyPropertyChanged("Cost_NR")
ElseIf value.HasValue AndAlso m_Cost_NR.HasValue AndAlso Not value.Equals(m_Cost_NR) Then
	m_Cost_NR = value
	NotifyPropertyChanged("Cost_NR")
End If
End Set
End Property

Public Property dt() As System.Nullable(Of DateTime)
Get
Return m_dt
End Get
Set(ByVal value As System.Nullable(Of DateTime))
' DateTime equality compares ticks only, so two values at the same instant that differ only in
' Kind count as unchanged and the stored Kind stays.
If value.HasValue And Not m_dt.HasValue Then
	m_dt = value
	NotifyPropertyChanged("dt")
ElseIf Not value.HasValue And m_dt.HasValue Then
	m_dt = value
	NotifyPropertyChanged("dt")
ElseIf value.HasValue AndAlso m_dt.HasValue AndAlso Not value.Equals(m_dt) Then
	m_dt = value
	NotifyPropertyChanged("dt")
End If
End Set
End Property

Public Property descrip() As String
Get
Return m_descrip
End Get
Set(ByVal value As String)
' Null and empty are treated as the same state. Setting "" over Nothing, or Nothing over "",
' matches no branch, so the field keeps its old form and nothing is raised. Between two non-empty
' strings the comparison is ordinal and case-sensitive, so "abc" to "ABC" notifies.
If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_descrip) Then
	m_descrip = value
	NotifyPropertyChanged("descrip")
            ElseIf Not String.IsNullOrEmpty(m_descrip) And String.IsNullOrEmpty(value) Then
                m_descrip = value
                NotifyPropertyChanged("descrip")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_descrip) AndAlso Not value.Equals(m_descrip) Then
	m_descrip = value
	NotifyPropertyChanged("descrip")
End If
End Set
End Property

Public Property action() As String
Get
Return m_action
End Get
Set(ByVal value As String)
' Same string rule as descrip: a null or empty value is only stored when the field currently holds
' text.
If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_action) Then
	m_action = value
	NotifyPropertyChanged("action")
            ElseIf Not String.IsNullOrEmpty(m_action) And String.IsNullOrEmpty(value) Then
                m_action = value
                NotifyPropertyChanged("action")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_action) AndAlso Not value.Equals(m_action) Then
	m_action = value
	NotifyPropertyChanged("action")
End If
End Set
End Property

Public Property Warehouse_Name_TX() As String
Get
Return m_Warehouse_Name_TX
End Get
Set(ByVal value As String)
' Same string rule. A trailing space counts as a different value, so "Main" to "Main " notifies.
If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Warehouse_Name_TX) Then
	m_Warehouse_Name_TX = value
	NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Warehouse_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Warehouse_Name_TX = value
                NotifyPropertyChanged("Warehouse_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Warehouse_Name_TX) AndAlso Not value.Equals(m_Warehouse_Name_TX) Then
	m_Warehouse_Name_TX = value
	NotifyPropertyChanged("Warehouse_Name_TX")
End If
End Set
End Property

Public Property Location_Name_TX() As String
Get
Return m_Location_Name_TX
End Get
Set(ByVal value As String)
' Same string rule as the other text properties.
If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Location_Name_TX) Then
	m_Location_Name_TX = value
	NotifyPropertyChanged("Location_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Location_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Location_Name_TX = value
                NotifyPropertyChanged("Location_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Location_Name_TX) AndAlso Not value.Equals(m_Location_Name_TX) Then
	m_Location_Name_TX = value
	NotifyPropertyChanged("Location_Name_TX")
End If
End Set
End Property

Public Property Item_ID() As System.Nullable(Of Decimal)
Get
Return m_Item_ID
End Get
Set(ByVal value As System.Nullable(Of Decimal))
' Same nullable decimal rule. Changing 10 to 10.0 is not seen as a change.
If value.HasValue And Not m_Item_ID.HasValue Then
	m_Item_ID = value
	NotifyPropertyChanged("Item_ID")
ElseIf Not value.HasValue And m_Item_ID.HasValue Then
	m_Item_ID = value
	NotifyPropertyChanged("Item_ID")
ElseIf value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not value.Equals(m_Item_ID) Then
	m_Item_ID = value
	NotifyPropertyChanged("Item_ID")
End If
End Set
End Property

Public Property Warehouse_ID() As System.Nullable(Of Decimal)
Get
Return m_Warehouse_ID
End Get
Set(ByVal value As System.Nullable(Of Decimal))
' Same nullable decimal rule as Item_ID.
If value.HasValue And Not m_Warehouse_ID.HasValue Then
	m_Warehouse_ID = value
	NotifyPropertyChanged("Warehouse_ID")
ElseIf Not value.HasValue And m_Warehouse_ID.HasValue Then
	m_Warehouse_ID = value
	NotifyPropertyChanged("Warehouse_ID")
ElseIf value.HasValue AndAlso m_Warehouse_ID.HasValue AndAlso Not value.Equals(m_Warehouse_ID) Then
	m_Warehouse_ID = value
	NotifyPropertyChanged("Warehouse_ID")
End If
End Set
End Property

Public Property Name_TX() As String
Get
Return m_Name_TX
End Get
Set(ByVal value As String)
' Same string rule. Clearing a name to "" stores "" and notifies, but a later Nothing over that ""
' is ignored.
If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
	m_Name_TX = value
	NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
	m_Name_TX = value
	NotifyPropertyChanged("Name_TX")
End If
End Set
End Property

Public Property Size_TX() As String
Get
Return m_Size_TX
End Get
Set(ByVal value As String)
' Same string rule as the other text properties.
If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Size_TX) Then
	m_Size_TX = value
	NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(m_Size_TX) And String.IsNullOrEmpty(value) Then
                m_Size_TX = value
                NotifyPropertyChanged("Size_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Size_TX) AndAlso Not value.Equals(m_Size_TX) Then
	m_Size_TX = value
	NotifyPropertyChanged("Size_TX")
End If
End Set
End Property

Public Property Vendor_Name_TX() As String
Get
Return m_Vendor_Name_TX
End Get
Set(ByVal value As String)
' Same string rule as the other text properties.
If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Vendor_Name_TX) Then
	m_Vendor_Name_TX = value
	NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Vendor_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Vendor_Name_TX = value
                NotifyPropertyChanged("Vendor_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Vendor_Name_TX) AndAlso Not value.Equals(m_Vendor_Name_TX) Then
	m_Vendor_Name_TX = value
	NotifyPropertyChanged("Vendor_Name_TX")
End If
End Set
End Property

Public Property Style_TX() As String
Get
Return m_Style_TX
End Get
Set(ByVal value As String)
' Same string rule as the other text properties.
If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Style_TX) Then
	m_Style_TX = value
	NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(m_Style_TX) And String.IsNullOrEmpty(value) Then
                m_Style_TX = value
                NotifyPropertyChanged("Style_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Style_TX) AndAlso Not value.Equals(m_Style_TX) Then
	m_Style_TX = value
	NotifyPropertyChanged("Style_TX")
End If
End Set
End Property

Public Property UPC_TX() As String
Get
Return m_UPC_TX
End Get
Set(ByVal value As String)
' Same string rule. Values are compared as text, so "012" and "12" are different.
If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_UPC_TX) Then
	m_UPC_TX = value
	NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(m_UPC_TX) And String.IsNullOrEmpty(value) Then
                m_UPC_TX = value
                NotifyPropertyChanged("UPC_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_UPC_TX) AndAlso Not value.Equals(m_UPC_TX) Then
	m_UPC_TX = value
	NotifyPropertyChanged("UPC_TX")
End If
End Set
End Property

''' <summary>
''' The Original properties are read-only views of the Org baseline. Compare one with its current
''' property to see what changed since the last AcceptChanges.
''' </summary>
Public ReadOnly Property OriginalQty_IN_NR As System.Nullable(Of Decimal)
Get
Return m_OrgQty_IN_NR
End Get
End Property

Public ReadOnly Property OriginalQty_Out_Nr As System.Nullable(Of Decimal)
Get
Return m_OrgQty_Out_Nr
End Get
End Property

Public ReadOnly Property OriginalCost_NR As System.Nullable(Of Decimal)
Get
Return m_OrgCost_NR
End Get
End Property

Public ReadOnly Property Originaldt As System.Nullable(Of DateTime)
Get
Return m_Orgdt
End Get
End Property

Public ReadOnly Property Originaldescrip As String
Get
Return m_Orgdescrip
End Get
End Property

Public ReadOnly Property Originalaction As String
Get
Return m_Orgaction
End Get
End Property

Public ReadOnly Property OriginalWarehouse_Name_TX As String
Get
Return m_OrgWarehouse_Name_TX
End Get
End Property

Public ReadOnly Property OriginalLocation_Name_TX As String
Get
Return m_OrgLocation_Name_TX
End Get
End Property

Public ReadOnly Property OriginalItem_ID As System.Nullable(Of Decimal)
Get
Return m_OrgItem_ID
End Get
End Property

Public ReadOnly Property OriginalWarehouse_ID As System.Nullable(Of Decimal)
Get
Return m_OrgWarehouse_ID
End Get
End Property

Public ReadOnly Property OriginalName_TX As String
Get
Return m_OrgName_TX
End Get
End Property

Public ReadOnly Property OriginalSize_TX As String
Get
Return m_OrgSize_TX
End Get
End Property

Public ReadOnly Property OriginalVendor_Name_TX As String
Get
Return m_OrgVendor_Name_TX
End Get
End Property

Public ReadOnly Property OriginalStyle_TX As String
Get
Return m_OrgStyle_TX
End Get
End Property

Public ReadOnly Property OriginalUPC_TX As String
Get
Return m_OrgUPC_TX
End Get
End Property



    ''' <summary>
    ''' Returns Nothing, so this row type exposes no primary key value.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

#End Region

#Region "Methods and Implementation"

    ''' <summary>
    ''' Loads and accepts in one call. Use the two-argument form with False to keep the incoming
    ''' values as pending changes against the earlier baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_InventoryActivityReport)
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtoV_InventoryActivityReport, ByVal Accept As Boolean)
        ' The values below go through the property setters, so each one that differs from the
        ' current value raises NotifyPropertyChanged inside the StartDataLoad and EndDataLoad
        ' bracket. IsDeleted is taken from the dto as well.
        Me.StartDataLoad()
m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
Me.IsDeleted = dto.IsDeleted
Me.Qty_IN_NR = dto.Qty_IN_NR
Me.Qty_Out_Nr = dto.Qty_Out_Nr
Me.Cost_NR = dto.Cost_NR
Me.dt = dto.dt
Me.descrip = dto.descrip
Me.action = dto.action
Me.Warehouse_Name_TX = dto.Warehouse_Name_TX
Me.Location_Name_TX = dto.Location_Name_TX
Me.Item_ID = dto.Item_ID
Me.Warehouse_ID = dto.Warehouse_ID
Me.Name_TX = dto.Name_TX
Me.Size_TX = dto.Size_TX
Me.Vendor_Name_TX = dto.Vendor_Name_TX
Me.Style_TX = dto.Style_TX
Me.UPC_TX = dto.UPC_TX
        Me.EndDataLoad()
        ' With Accept, the loaded values become the Original baseline. Without it, the Original
        ' properties keep whatever the last accept stored, or Nothing on a fresh object.
        If (Accept) Then
            Me.AcceptChanges()
        End If
' Runs last, after the optional accept, whatever the value of Accept.
Call LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on every call and keeps it in m_Dto, so a dto returned earlier does not see
    ''' later edits.
    ''' </summary>
    Public Function GetDto() As dtoV_InventoryActivityReport
m_Dto = New dtoV_InventoryActivityReport
        m_Dto.DtoGUID = Me.DtoGUID
m_Dto.IsDeleted = Me.IsDeleted
        ' Inserted takes priority over changed. An inserted row sends IsInserted True and leaves
        ' HasChanges at the dto's default. Any other row sends HasChanges True only when
        ' HasChanges reports pending edits.
        If (Me.IsInserted) Then
            m_Dto.IsInserted = True
        Else
            If (Me.HasChanges) Then m_Dto.HasChanges = True
        End If
m_Dto.Qty_IN_NR = Me.Qty_IN_NR
m_Dto.Qty_Out_Nr = Me.Qty_Out_Nr
m_Dto.Cost_NR = Me.Cost_NR
m_Dto.dt = Me.dt
m_Dto.descrip = Me.descrip
m_Dto.action = Me.action
m_Dto.Warehouse_Name_TX = Me.Warehouse_Name_TX
m_Dto.Location_Name_TX = Me.Location_Name_TX
m_Dto.Item_ID = Me.Item_ID
m_Dto.Warehouse_ID = Me.Warehouse_ID
m_Dto.Name_TX = Me.Name_TX
m_Dto.Size_TX = Me.Size_TX
m_Dto.Vendor_Name_TX = Me.Vendor_Name_TX
m_Dto.Style_TX = Me.Style_TX
m_Dto.UPC_TX = Me.UPC_TX
' Runs after m_Dto points at the new dto and all of its fields are filled.
Call GetChildDtos()
Return m_Dto
End Function

''' <summary>
''' Creates a separate copy on a fresh object, setting the values through its setters. IsDeleted,
''' ParentList and the Original values are not carried over, so the clone has no accepted baseline.
''' </summary>
Public Function GetClone() As V_InventoryActivityReport
Dim clone As New V_InventoryActivityReport
' A new GUID keeps the clone's identity apart from this object's dto.
clone.DtoGUID = Guid.NewGuid()
clone.Qty_IN_NR = Me.Qty_IN_NR
clone.Qty_Out_Nr = Me.Qty_Out_Nr
clone.Cost_NR = Me.Cost_NR
clone.dt = Me.dt
clone.descrip = Me.descrip
clone.action = Me.action
clone.Warehouse_Name_TX = Me.Warehouse_Name_TX
clone.Location_Name_TX = Me.Location_Name_TX
clone.Item_ID = Me.Item_ID
clone.Warehouse_ID = Me.Warehouse_ID
clone.Name_TX = Me.Name_TX
clone.Size_TX = Me.Size_TX
clone.Vendor_Name_TX = Me.Vendor_Name_TX
clone.Style_TX = Me.Style_TX
clone.UPC_TX = Me.UPC_TX
Return clone
End Function


#End Region

End Class
