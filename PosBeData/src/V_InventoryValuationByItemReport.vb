' Holds one row of an inventory valuation per item and warehouse as a bindable business object
' derived from BaseBizDataObject, with value, quantity, item, department, category, UPC and
' inventory-in date. Data comes in through LoadDataFromDto or the constructors and goes out
' through GetDto or GetClone, and the property setters raise change notifications only when a
' value really differs. Every field is kept three times: the live value, an edit snapshot taken by
' BeginEdit and restored by CancelEdit, and an accepted snapshot taken by AcceptChanges and read
' through the Original properties. LoadDataFromDto needs a non-null dto and by default accepts the
' loaded values as the originals.
Imports GalriVik
Imports PosCommon

Public Class V_InventoryValuationByItemReport
    Inherits BaseBizDataObject

#Region "Private Variables"

    ''' <summary>
    ''' Identity copied to and from the dto; GetClone gives the copy a new one rather than sharing
    ''' this value.
    ''' </summary>
    Private m_DtoGUID                   As Guid
    ''' <summary>
    ''' Last dto passed to LoadDataFromDto or built by GetDto; GetDto replaces it with a fresh
    ''' instance on every call.
    ''' </summary>
    Private m_Dto                       As dtoV_InventoryValuationByItemReport
    ''' <summary>
    ''' Live values, read and written through the public properties below; the parameterized
    ''' constructor and CancelEdit write them directly, so those two paths raise no change
    ''' notifications.
    ''' </summary>
    Private m_Value                     As Decimal?
    Private m_Qty                       As Decimal?
    Private m_Warehouse_ID              As Decimal?
    Private m_Warehouse_Name_TX         As String
    Private m_item_id                   As Decimal?
    Private m_name_tx                   As String
    Private m_dept_name_tx              As String
    Private m_category_name_tx          As String
    Private m_dept_id                   As Decimal?
    Private m_category_id               As Decimal?
    Private m_upc                       As String
    Private m_Inventory_In_DT           As Date?

    ''' <summary>
    ''' Edit snapshot filled by BeginEdit and copied back by CancelEdit; between edits it keeps
    ''' whatever the last BeginEdit captured.
    ''' </summary>
    Private m_OldValue                  As Decimal?
    Private m_OldQty                    As Decimal?
    Private m_OldWarehouse_ID           As Decimal?
    Private m_OldWarehouse_Name_TX      As String
    Private m_Olditem_id                As Decimal?
    Private m_Oldname_tx                As String
    Private m_Olddept_name_tx           As String
    Private m_Oldcategory_name_tx       As String
    Private m_Olddept_id                As Decimal?
    Private m_Oldcategory_id            As Decimal?
    Private m_Oldupc                    As String
    Private m_OldInventory_In_DT        As Date?

    ''' <summary>
    ''' Accepted snapshot filled only by AcceptChanges and exposed read-only through the Original
    ''' properties; it stays Nothing until the first AcceptChanges.
    ''' </summary>
    Private m_OrgValue                  As Decimal?
    Private m_OrgQty                    As Decimal?
    Private m_OrgWarehouse_ID           As Decimal?
    Private m_OrgWarehouse_Name_TX      As String
    Private m_Orgitem_id                As Decimal?
    Private m_Orgname_tx                As String
    Private m_Orgdept_name_tx           As String
    Private m_Orgcategory_name_tx       As String
    Private m_Orgdept_id                As Decimal?
    Private m_Orgcategory_id            As Decimal?
    Private m_Orgupc                    As String
    Private m_OrgInventory_In_DT        As Date?

    ''' <summary>
    ''' Collection the row belongs to, reachable inside the assembly as this field and outside
    ''' through ParentList; CancelEdit uses it to drop a row that is still new.
    ''' </summary>
    Friend m_ParentList                 As V_InventoryValuationByItemReportCollection

#End Region

#Region "Constructors"


    ''' <summary>
    ''' Calls the inherited LoadNew; the parameterized constructor below does not.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Sets the live fields straight from the arguments, skipping the setters, so no change
    ''' notification is raised, DtoGUID and ParentList are left unset and the Original values stay
    ''' Nothing until AcceptChanges is called.
    ''' </summary>
    Public Sub New(
                   ByVal nValue As Decimal?, _
                   ByVal nQty As Decimal?, _
                   ByVal nWarehouse_ID As Decimal?, _
                   ByVal nWarehouse_Name_TX As String, _
                   ByVal nitem_id As Decimal?, _
                   ByVal nname_tx As String, _
                   ByVal ndept_name_tx As String, _
                   ByVal ncategory_name_tx As String, _
                   ByVal ndept_id As Decimal?, _
                   ByVal ncategory_id As Decimal?, _
                   ByVal nupc As String, _
                   ByVal nInventory_In_DT As Date?
                  )
        m_Value = nValue
        m_Qty = nQty
        m_Warehouse_ID = nWarehouse_ID
        m_Warehouse_Name_TX = nWarehouse_Name_TX
        m_item_id = nitem_id
        m_name_tx = nname_tx
        m_dept_name_tx = ndept_name_tx
        m_category_name_tx = ncategory_name_tx
        m_dept_id = ndept_id
        m_category_id = ncategory_id
        m_upc = nupc
        m_Inventory_In_DT = nInventory_In_DT

    End Sub

#End Region

#Region "Public Properties"

    Public Property ParentList As V_InventoryValuationByItemReportCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_InventoryValuationByItemReportCollection)
            m_ParentList = value
        End Set
    End Property

#End Region

#Region "Overrides"

    ''' <summary>
    ''' Makes the current values the new baseline: each live field is copied into its Org twin
    ''' before the base class runs its own accept step, so the Original properties already read the
    ''' accepted values while the base logic runs.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgValue = m_Value
        m_OrgQty = m_Qty
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgWarehouse_Name_TX = m_Warehouse_Name_TX
        m_Orgitem_id = m_item_id
        m_Orgname_tx = m_name_tx
        m_Orgdept_name_tx = m_dept_name_tx
        m_Orgcategory_name_tx = m_category_name_tx
        m_Orgdept_id = m_dept_id
        m_Orgcategory_id = m_category_id
        m_Orgupc = m_upc
        m_OrgInventory_In_DT = m_Inventory_In_DT

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The snapshot is taken only when no edit is open, so a second BeginEdit in the same edit
    ''' keeps the first snapshot and CancelEdit still rolls back to the state before the edit began.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If m_Editing = False Then
            m_OldValue = m_Value
            m_OldQty = m_Qty
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldWarehouse_Name_TX = m_Warehouse_Name_TX
            m_Olditem_id = m_item_id
            m_Oldname_tx = m_name_tx
            m_Olddept_name_tx = m_dept_name_tx
            m_Oldcategory_name_tx = m_category_name_tx
            m_Olddept_id = m_dept_id
            m_Oldcategory_id = m_category_id
            m_Oldupc = m_upc
            m_OldInventory_In_DT = m_Inventory_In_DT

        End If

        m_Editing = True
    End Sub

    ''' <summary>
    ''' Values are restored from the edit snapshot only if BeginEdit ran; the restore writes the
    ''' fields directly, so bound views get no notification of the rollback.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing = True Then
            m_Value = m_OldValue
            m_Qty = m_OldQty
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Warehouse_Name_TX = m_OldWarehouse_Name_TX
            m_item_id = m_Olditem_id
            m_name_tx = m_Oldname_tx
            m_dept_name_tx = m_Olddept_name_tx
            m_category_name_tx = m_Oldcategory_name_tx
            m_dept_id = m_Olddept_id
            m_category_id = m_Oldcategory_id
            m_upc = m_Oldupc
            m_Inventory_In_DT = m_OldInventory_In_DT

        End If

        ' This removal runs even when no edit was open: a row the base marks as new is taken out
        ' of its parent collection on any cancel, as long as a parent is set.
        If Me.m_NewObject = True AndAlso m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If

        ' Clearing the flag lets the next BeginEdit take a fresh snapshot.
        m_Editing = False
    End Sub

#End Region

#Region "Business Properties and Methods"

   Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property
   ''' <summary>
   ''' The getter returns the stored value as is, Nothing included. The setter compares before
   ''' storing so that a notification fires only on a real change; for example assigning 5.0 over a
   ''' stored 5.00 counts as equal under Decimal equality, so 5.00 keeps its scale and nothing is
   ''' raised.
   ''' </summary>
   Public Property Value() As Decimal?
        Get
            If Not (m_Value.HasValue) Then
                Return Nothing
            Else
                Return m_Value.Value
            End If
        End Get

        Set(value As Decimal?)
            ' Four cases: both empty, nothing happens; only one side holding a value, store and
            ' notify; both holding values, store and notify only when they differ.
            If Not value.HasValue And Not m_Value.HasValue Then
                ' no change
            ElseIf value.HasValue AndAlso Not m_Value.HasValue Then
                m_Value = value
                NotifyPropertyChanged("Value")
            ElseIf Not value.HasValue AndAlso m_Value.HasValue Then
                m_Value = value
                NotifyPropertyChanged("Value")
            ElseIf Not value.Equals(m_Value) Then
                m_Value = value
                NotifyPropertyChanged("Value")
            End If
        End Set
    End Property
   ''' <summary>
   ''' Same compare-then-store rule as Value; setting Nothing over a stored quantity counts as a
   ''' change and notifies.
   ''' </summary>
   Public Property Qty() As Decimal?
        Get
            If Not (m_Qty.HasValue) Then
                Return Nothing
            Else
                Return m_Qty.Value
            End If
        End Get

        Set(value As Decimal?)
            If Not value.HasValue And Not m_Qty.HasValue Then
                ' no change
            ElseIf value.HasValue AndAlso Not m_Qty.HasValue Then
                m_Qty = value
                NotifyPropertyChanged("Qty")
            ElseIf Not value.HasValue AndAlso m_Qty.HasValue Then
                m_Qty = value
                NotifyPropertyChanged("Qty")
            ElseIf Not value.Equals(m_Qty) Then
                m_Qty = value
                NotifyPropertyChanged("Qty")
            End If
        End Set
    End Property
   ''' <summary>
   ''' Same nullable compare-then-store rule as Value.
   ''' </summary>
   Public Property Warehouse_ID() As Decimal?
        Get
            If Not (m_Warehouse_ID.HasValue) Then
                Return Nothing
            Else
                Return m_Warehouse_ID.Value
            End If
        End Get

        Set(value As Decimal?)
            If Not value.HasValue And Not m_Warehouse_ID.HasValue Then
                ' no change
            ElseIf value.HasValue AndAlso Not m_Warehouse_ID.HasValue Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf Not value.HasValue AndAlso m_Warehouse_ID.HasValue Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf Not value.Equals(m_Warehouse_ID) Then
                m_Warehouse_ID = value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property
   ''' <summary>
   ''' The setter treats Nothing and an empty string as the same empty state, so assigning an empty
   ''' string over Nothing, or Nothing over an empty string, stores nothing and raises no
   ''' notification, and the stored value keeps its old form. Non-empty strings are compared with
   ''' String.Equals, which is ordinal and case sensitive, so a change of letter case alone does
   ''' count as a change.
   ''' </summary>
   Public Property Warehouse_Name_TX() As String
        Get
            Return m_Warehouse_Name_TX
        End Get

        Set(value As String)
            ' Filling a field that was empty.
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
   ''' <summary>
   ''' Same nullable rule as Value.
   ''' </summary>
   Public Property item_id() As Decimal?
        Get
            If Not (m_item_id.HasValue) Then
                Return Nothing
            Else
                Return m_item_id.Value
            End If
        End Get

        Set(value As Decimal?)
            If Not value.HasValue And Not m_item_id.HasValue Then
                ' no change
            ElseIf value.HasValue AndAlso Not m_item_id.HasValue Then
                m_item_id = value
                NotifyPropertyChanged("item_id")
            ElseIf Not value.HasValue AndAlso m_item_id.HasValue Then
                m_item_id = value
                NotifyPropertyChanged("item_id")
            ElseIf Not value.Equals(m_item_id) Then
                m_item_id = value
                NotifyPropertyChanged("item_id")
            End If
        End Set
    End Property
   ''' <summary>
   ''' Same empty-string rule as Warehouse_Name_TX, so an empty string and Nothing count as equal
   ''' here too.
   ''' </summary>
   Public Property name_tx() As String
        Get
            Return m_name_tx
        End Get

        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_name_tx) Then
                m_name_tx = value
                NotifyPropertyChanged("name_tx")
            ElseIf Not String.IsNullOrEmpty(m_name_tx) And String.IsNullOrEmpty(value) Then
                m_name_tx = value
                NotifyPropertyChanged("name_tx")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_name_tx) AndAlso Not value.Equals(m_name_tx) Then
                m_name_tx = value
                NotifyPropertyChanged("name_tx")
            End If
        End Set
    End Property
   ''' <summary>
   ''' Same empty-string rule as Warehouse_Name_TX.
   ''' </summary>
   Public Property dept_name_tx() As String
        Get
            Return m_dept_name_tx
        End Get

        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_dept_name_tx) Then
                m_dept_name_tx = value
                NotifyPropertyChanged("dept_name_tx")
            ElseIf Not String.IsNullOrEmpty(m_dept_name_tx) And String.IsNullOrEmpty(value) Then
                m_dept_name_tx = value
                NotifyPropertyChanged("dept_name_tx")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_dept_name_tx) AndAlso Not value.Equals(m_dept_name_tx) Then
                m_dept_name_tx = value
                NotifyPropertyChanged("dept_name_tx")
            End If
        End Set
    End Property
   ''' <summary>
   ''' Same empty-string rule as Warehouse_Name_TX.
   ''' </summary>
   Public Property category_name_tx() As String
        Get
            Return m_category_name_tx
        End Get

        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_category_name_tx) Then
                m_category_name_tx = value
                NotifyPropertyChanged("category_name_tx")
            ElseIf Not String.IsNullOrEmpty(m_category_name_tx) And String.IsNullOrEmpty(value) Then
                m_category_name_tx = value
                NotifyPropertyChanged("category_name_tx")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_category_name_tx) AndAlso Not value.Equals(m_category_name_tx) Then
                m_category_name_tx = value
                NotifyPropertyChanged("category_name_tx")
            End If
        End Set
    End Property
   ''' <summary>
   ''' Same nullable rule as Value.
   ''' </summary>
   Public Property dept_id() As Decimal?
        Get
            If Not (m_dept_id.HasValue) Then
                Return Nothing
            Else
                Return m_dept_id.Value
            End If
        End Get

        Set(value As Decimal?)
            If Not value.HasValue And Not m_dept_id.HasValue Then
                ' no change
            ElseIf value.HasValue AndAlso Not m_dept_id.HasValue Then
                m_dept_id = value
                NotifyPropertyChanged("dept_id")
            ElseIf Not value.HasValue AndAlso m_dept_id.HasValue Then
                m_dept_id = value
                NotifyPropertyChanged("dept_id")
            ElseIf Not value.Equals(m_dept_id) Then
                m_dept_id = value
                NotifyPropertyChanged("dept_id")
            End If
        End Set
    End Property
   ''' <summary>
   ''' Same nullable rule as Value.
   ''' </summary>
   Public Property category_id() As Decimal?
        Get
            If Not (m_category_id.HasValue) Then
                Return Nothing
            Else
                Return m_category_id.Value
            End If
        End Get

        Set(value As Decimal?)
            If Not value.HasValue And Not m_category_id.HasValue Then
                ' no change
            ElseIf value.HasValue AndAlso Not m_category_id.HasValue Then
                m_category_id = value
                NotifyPropertyChanged("category_id")
            ElseIf Not value.HasValue AndAlso m_category_id.HasValue Then
                m_category_id = value
                NotifyPropertyChanged("category_id")
            ElseIf Not value.Equals(m_category_id) Then
                m_category_id = value
                NotifyPropertyChanged("category_id")
            End If
        End Set
    End Property
   ''' <summary>
   ''' Same empty-string rule as Warehouse_Name_TX; the code is held as text, so leading zeros are
   ''' kept as given.
   ''' </summary>
   Public Property upc() As String
        Get
            Return m_upc
        End Get

        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_upc) Then
                m_upc = value
                NotifyPropertyChanged("upc")
            ElseIf Not String.IsNullOrEmpty(m_upc) And String.IsNullOrEmpty(value) Then
                m_upc = value
                NotifyPropertyChanged("upc")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_upc) AndAlso Not value.Equals(m_upc) Then
                m_upc = value
                NotifyPropertyChanged("upc")
            End If
        End Set
    End Property
   ''' <summary>
   ''' Dates are compared through DateTime equality, which looks only at the ticks, so two dates at
   ''' the same instant but with a different Kind count as equal and the stored Kind stays
   ''' unchanged.
   ''' </summary>
   Public Property Inventory_In_DT() As Date?
        Get
            If Not (m_Inventory_In_DT.HasValue) Then
                Return Nothing
            Else
                Return m_Inventory_In_DT.Value
            End If
        End Get

        Set(value As Date?)
            If Not value.HasValue And Not m_Inventory_In_DT.HasValue Then
                ' no change
            ElseIf value.HasValue AndAlso Not m_Inventory_In_DT.HasValue Then
                m_Inventory_In_DT = value
                NotifyPropertyChanged("Inventory_In_DT")
            ElseIf Not value.HasValue AndAlso m_Inventory_In_DT.HasValue Then
                m_Inventory_In_DT = value
                NotifyPropertyChanged("Inventory_In_DT")
            ElseIf Not value.Equals(m_Inventory_In_DT) Then
                m_Inventory_In_DT = value
                NotifyPropertyChanged("Inventory_In_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Original properties return the AcceptChanges snapshot, not the BeginEdit one, so
    ''' cancelling an edit leaves them as they were.
    ''' </summary>
    Public ReadOnly Property OriginalValue As Decimal?
        Get
            Return m_OrgValue
        End Get
    End Property
    Public ReadOnly Property OriginalQty As Decimal?
        Get
            Return m_OrgQty
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_ID As Decimal?
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_Name_TX As String
        Get
            Return m_OrgWarehouse_Name_TX
        End Get
    End Property
    Public ReadOnly Property Originalitem_id As Decimal?
        Get
            Return m_Orgitem_id
        End Get
    End Property
    Public ReadOnly Property Originalname_tx As String
        Get
            Return m_Orgname_tx
        End Get
    End Property
    Public ReadOnly Property Originaldept_name_tx As String
        Get
            Return m_Orgdept_name_tx
        End Get
    End Property
    Public ReadOnly Property Originalcategory_name_tx As String
        Get
            Return m_Orgcategory_name_tx
        End Get
    End Property
    Public ReadOnly Property Originaldept_id As Decimal?
        Get
            Return m_Orgdept_id
        End Get
    End Property
    Public ReadOnly Property Originalcategory_id As Decimal?
        Get
            Return m_Orgcategory_id
        End Get
    End Property
    Public ReadOnly Property Originalupc As String
        Get
            Return m_Orgupc
        End Get
    End Property
    Public ReadOnly Property OriginalInventory_In_DT As Date?
        Get
            Return m_OrgInventory_In_DT
        End Get
    End Property


#End Region

#Region "Object Interface"

    ''' <summary>
    ''' Returns Nothing, so the row offers no primary key through this member.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

#End Region

#Region "DTO Functionality"

    ''' <summary>
    ''' Loads and accepts in one call, so afterwards the Original values match the dto.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_InventoryValuationByItemReport)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing, since its members are read without a check. Values pass through the
    ''' property setters between StartDataLoad and EndDataLoad, so the compare-before-store rules
    ''' apply: loading an empty string over a Nothing field leaves it Nothing. With Accept False the
    ''' Original values keep their earlier snapshot and may differ from what was just loaded.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_InventoryValuationByItemReport, Accept As Boolean)
        StartDataLoad()

        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted

            Value = dto.Value
            Qty = dto.Qty
            Warehouse_ID = dto.Warehouse_ID
            Warehouse_Name_TX = dto.Warehouse_Name_TX
            item_id = dto.item_id
            name_tx = dto.name_tx
            dept_name_tx = dto.dept_name_tx
            category_name_tx = dto.category_name_tx
            dept_id = dto.dept_id
            category_id = dto.category_id
            upc = dto.upc
            Inventory_In_DT = dto.Inventory_In_DT


        EndDataLoad()
        ' AcceptChanges runs only after EndDataLoad, so the snapshot captures the fully loaded
        ' state.
        If Accept = True Then AcceptChanges()

        ' Child dtos are loaded last, after the row's own values have been accepted.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a new dto on every call from the current property values, so a dto returned earlier
    ''' is a separate object that later edits do not reach.
    ''' </summary>
    Public Function GetDto() As dtoV_InventoryValuationByItemReport
        m_Dto = New dtoV_InventoryValuationByItemReport
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence over HasChanges, so this code sets at most one of the two
        ' flags, and neither for a row that is not inserted and has no changes.
        If IsInserted = True Then
            m_Dto.IsInserted = True
        ElseIf HasChanges = True Then
            m_Dto.HasChanges = True
        End If


            m_Dto.Value = Value
            m_Dto.Qty = Qty
            m_Dto.Warehouse_ID = Warehouse_ID
            m_Dto.Warehouse_Name_TX = Warehouse_Name_TX
            m_Dto.item_id = item_id
            m_Dto.name_tx = name_tx
            m_Dto.dept_name_tx = dept_name_tx
            m_Dto.category_name_tx = category_name_tx
            m_Dto.dept_id = dept_id
            m_Dto.category_id = category_id
            m_Dto.upc = upc
            m_Dto.Inventory_In_DT = Inventory_In_DT

        ' Runs after the row's own fields are copied, while m_Dto already refers to the new dto.
        GetChildDtos()

        Return m_Dto
    End Function

#End Region

#Region "Cloning"

    ''' <summary>
    ''' The copy is built through the parameterless constructor and the setters with a fresh
    ''' DtoGUID, so it is never matched to this row by identity; ParentList, IsDeleted and both
    ''' snapshots are not carried over.
    ''' </summary>
    Public Function GetClone() As V_InventoryValuationByItemReport
        Return New V_InventoryValuationByItemReport With {
            .DtoGUID = Guid.NewGuid,
            .Value = Value,
            .Qty = Qty,
            .Warehouse_ID = Warehouse_ID,
            .Warehouse_Name_TX = Warehouse_Name_TX,
            .item_id = item_id,
            .name_tx = name_tx,
            .dept_name_tx = dept_name_tx,
            .category_name_tx = category_name_tx,
            .dept_id = dept_id,
            .category_id = category_id,
            .upc = upc,
            .Inventory_In_DT = Inventory_In_DT
}
    End Function

#End Region

End Class
