' Holds one record of nine nullable values (item, name, min, max, order and inventory quantities,
' plus warehouse and location ids) as a bindable business object that converts to and from
' PosCommon.dtoV_ItemMinMax. Each value is kept in three copies: the live field, an Old snapshot
' that BeginEdit takes and CancelEdit restores, and an Org baseline that AcceptChanges sets and
' the Original properties return. Setters assign and raise NotifyPropertyChanged only on a real
' change. LoadDataFromDto pushes DTO values through those setters between StartDataLoad and
' EndDataLoad, then may accept them as the baseline. GetDto builds a fresh DTO from the live
' values, and GetClone copies them into a new instance.
Imports PosCommon
Partial Public Class V_ItemMinMax
    Inherits GalriVik.BaseBizDataObject
    ''' <summary>
    ''' Identity carried to and from the DTO; it has no change notification, and GetClone gives the
    ''' copy a new one rather than sharing this value.
    ''' </summary>
    Dim m_DtoGUID As Guid
    ''' <summary>
    ''' Refers to whichever DTO was last passed to LoadDataFromDto or last built by GetDto; each
    ''' GetDto call replaces it.
    ''' </summary>
    Dim m_Dto As PosCommon.dtoV_ItemMinMax
    Dim m_Item_ID As Nullable(Of Decimal)
    Dim m_Name_TX As String
    Dim m_Current_Min_Qty As Nullable(Of Decimal)
    Dim m_Current_Max_Qty As Nullable(Of Decimal)
    Dim m_Order_Qty As Nullable(Of Decimal)
    Dim m_Inventory_Qty As Nullable(Of Decimal)
    Dim m_Warehouse_ID As Nullable(Of Decimal)
    Dim m_Warehouse_Location_ID As Nullable(Of Decimal)
    Dim m_Item_Location_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Snapshot taken by BeginEdit and read only by CancelEdit; outside an edit these hold whatever
    ''' the last BeginEdit saw.
    ''' </summary>
    Dim m_OldItem_ID As Nullable(Of Decimal)
    Dim m_OldName_TX As String
    Dim m_OldCurrent_Min_Qty As Nullable(Of Decimal)
    Dim m_OldCurrent_Max_Qty As Nullable(Of Decimal)
    Dim m_OldOrder_Qty As Nullable(Of Decimal)
    Dim m_OldInventory_Qty As Nullable(Of Decimal)
    Dim m_OldWarehouse_ID As Nullable(Of Decimal)
    Dim m_OldWarehouse_Location_ID As Nullable(Of Decimal)
    Dim m_OldItem_Location_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Baseline written only by AcceptChanges; until the first call, including right after either
    ''' constructor, every Original property returns Nothing.
    ''' </summary>
    Dim m_OrgItem_ID As Nullable(Of Decimal)
    Dim m_OrgName_TX As String
    Dim m_OrgCurrent_Min_Qty As Nullable(Of Decimal)
    Dim m_OrgCurrent_Max_Qty As Nullable(Of Decimal)
    Dim m_OrgOrder_Qty As Nullable(Of Decimal)
    Dim m_OrgInventory_Qty As Nullable(Of Decimal)
    Dim m_OrgWarehouse_ID As Nullable(Of Decimal)
    Dim m_OrgWarehouse_Location_ID As Nullable(Of Decimal)
    Dim m_OrgItem_Location_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' Collection that CancelEdit removes a new object from; besides the ParentList property,
    ''' Friend code in the assembly can set it directly.
    ''' </summary>
    Friend m_ParentList As V_ItemMinMaxCollection
    ''' <summary>
    ''' Only this constructor calls LoadnEW; the field-taking overload below does not.
    ''' </summary>
    Public Sub New()

        LoadnEW()

    End Sub
    ''' <summary>
    ''' Writes the fields directly instead of through the setters, so no NotifyPropertyChanged
    ''' fires, and DtoGUID, the Old snapshot and the Org baseline keep their defaults.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As Nullable(Of Decimal), ByVal nName_TX As String, ByVal nCurrent_Min_Qty As Nullable(Of Decimal), ByVal nCurrent_Max_Qty As Nullable(Of Decimal), ByVal nOrder_Qty As Nullable(Of Decimal), ByVal nInventory_Qty As Nullable(Of Decimal), ByVal nWarehouse_ID As Nullable(Of Decimal), ByVal nWarehouse_Location_ID As Nullable(Of Decimal), ByVal nItem_Location_ID As Nullable(Of Decimal))
        m_Item_ID = nItem_ID
        m_Name_TX = nName_TX
        m_Current_Min_Qty = nCurrent_Min_Qty
        m_Current_Max_Qty = nCurrent_Max_Qty
        m_Order_Qty = nOrder_Qty
        m_Inventory_Qty = nInventory_Qty
        m_Warehouse_ID = nWarehouse_ID
        m_Warehouse_Location_ID = nWarehouse_Location_ID
        m_Item_Location_ID = nItem_Location_ID

    End Sub
    Public Property ParentList() As V_ItemMinMaxCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_ItemMinMaxCollection)
            m_ParentList = Value
        End Set
    End Property
    ''' <summary>
    ''' Copies all nine live values into the baseline before the base class runs its own
    ''' AcceptChanges.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgItem_ID = m_Item_ID
        m_OrgName_TX = m_Name_TX
        m_OrgCurrent_Min_Qty = m_Current_Min_Qty
        m_OrgCurrent_Max_Qty = m_Current_Max_Qty
        m_OrgOrder_Qty = m_Order_Qty
        m_OrgInventory_Qty = m_Inventory_Qty
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgWarehouse_Location_ID = m_Warehouse_Location_ID
        m_OrgItem_Location_ID = m_Item_Location_ID
        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' The snapshot is taken only when no edit is open, so nested calls keep the first one: with
    ''' Min 3, BeginEdit, set 5, BeginEdit again, the snapshot is still 3 and CancelEdit restores 3.
    ''' </summary>
    Overrides Sub BeginEdit()
        If Not m_Editing Then
            ' Save Current state of MetaData
            m_OldItem_ID = m_Item_ID
            m_OldName_TX = m_Name_TX
            m_OldCurrent_Min_Qty = m_Current_Min_Qty
            m_OldCurrent_Max_Qty = m_Current_Max_Qty
            m_OldOrder_Qty = m_Order_Qty
            m_OldInventory_Qty = m_Inventory_Qty
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldWarehouse_Location_ID = m_Warehouse_Location_ID
            m_OldItem_Location_ID = m_Item_Location_ID
        End If
        m_Editing = True
    End Sub
    ''' <summary>
    ''' Fields are restored by direct assignment, so no property-changed notifications fire for the
    ''' rollback.
    ''' </summary>
    Overrides Sub CancelEdit()
        If m_Editing Then
            m_Item_ID = m_OldItem_ID
            m_Name_TX = m_OldName_TX
            m_Current_Min_Qty = m_OldCurrent_Min_Qty
            m_Current_Max_Qty = m_OldCurrent_Max_Qty
            m_Order_Qty = m_OldOrder_Qty
            m_Inventory_Qty = m_OldInventory_Qty
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Warehouse_Location_ID = m_OldWarehouse_Location_ID
            m_Item_Location_ID = m_OldItem_Location_ID
        End If
        ' This check runs even when no edit was open, so cancelling a new object that sits in a
        ' parent list always takes it out of that list.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the same result as the field itself: Nothing when unset, otherwise the stored
    ''' decimal.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            If Not m_Item_ID.HasValue Then Return Nothing
            Return m_Item_ID.Value
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Three branches cover null to value, value to null, and value to a different value.
            ' Null to null or an equal value neither assigns nor notifies; for example, with 10
            ' stored, setting 10 does nothing, while setting 12 or Nothing assigns and notifies.
            If Value.HasValue And m_Item_ID.HasValue = False Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")

            ElseIf m_Item_ID.HasValue And Value.HasValue = False Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Nothing and "" count as the same empty state, so switching between them neither
            ' assigns nor notifies; with Nothing stored, setting "" leaves Nothing. Non-empty
            ' values compare ordinally and case-sensitively, so "abc" to "ABC" notifies.
            If String.IsNullOrEmpty(Value) = False And String.IsNullOrEmpty(m_Name_TX) = True Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf String.IsNullOrEmpty(m_Name_TX) = False And String.IsNullOrEmpty(Value) = True Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same change rules as Item_ID; the setter does not compare against Current_Max_Qty, so any
    ''' minimum is stored as given.
    ''' </summary>
    Public Property Current_Min_Qty() As Nullable(Of Decimal)
        Get
            If Not m_Current_Min_Qty.HasValue Then Return Nothing
            Return m_Current_Min_Qty.Value
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And m_Current_Min_Qty.HasValue = False Then
                m_Current_Min_Qty = Value
                NotifyPropertyChanged("Current_Min_Qty")

            ElseIf m_Current_Min_Qty.HasValue And Value.HasValue = False Then
                m_Current_Min_Qty = Value
                NotifyPropertyChanged("Current_Min_Qty")
            ElseIf Value.HasValue AndAlso m_Current_Min_Qty.HasValue AndAlso Not Value.Equals(m_Current_Min_Qty) Then
                m_Current_Min_Qty = Value
                NotifyPropertyChanged("Current_Min_Qty")
            End If
        End Set
    End Property
    Public Property Current_Max_Qty() As Nullable(Of Decimal)
        Get
            If Not m_Current_Max_Qty.HasValue Then Return Nothing
            Return m_Current_Max_Qty.Value
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And m_Current_Max_Qty.HasValue = False Then
                m_Current_Max_Qty = Value
                NotifyPropertyChanged("Current_Max_Qty")

            ElseIf m_Current_Max_Qty.HasValue And Value.HasValue = False Then
                m_Current_Max_Qty = Value
                NotifyPropertyChanged("Current_Max_Qty")
            ElseIf Value.HasValue AndAlso m_Current_Max_Qty.HasValue AndAlso Not Value.Equals(m_Current_Max_Qty) Then
                m_Current_Max_Qty = Value
                NotifyPropertyChanged("Current_Max_Qty")
            End If
        End Set
    End Property
    Public Property Order_Qty() As Nullable(Of Decimal)
        Get
            If Not m_Order_Qty.HasValue Then Return Nothing
            Return m_Order_Qty.Value
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And m_Order_Qty.HasValue = False Then
                m_Order_Qty = Value
                NotifyPropertyChanged("Order_Qty")

            ElseIf m_Order_Qty.HasValue And Value.HasValue = False Then
                m_Order_Qty = Value
                NotifyPropertyChanged("Order_Qty")
            ElseIf Value.HasValue AndAlso m_Order_Qty.HasValue AndAlso Not Value.Equals(m_Order_Qty) Then
                m_Order_Qty = Value
                NotifyPropertyChanged("Order_Qty")
            End If
        End Set
    End Property
    Public Property Inventory_Qty() As Nullable(Of Decimal)
        Get
            If Not m_Inventory_Qty.HasValue Then Return Nothing
            Return m_Inventory_Qty.Value
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And m_Inventory_Qty.HasValue = False Then
                m_Inventory_Qty = Value
                NotifyPropertyChanged("Inventory_Qty")

            ElseIf m_Inventory_Qty.HasValue And Value.HasValue = False Then
                m_Inventory_Qty = Value
                NotifyPropertyChanged("Inventory_Qty")
            ElseIf Value.HasValue AndAlso m_Inventory_Qty.HasValue AndAlso Not Value.Equals(m_Inventory_Qty) Then
                m_Inventory_Qty = Value
                NotifyPropertyChanged("Inventory_Qty")
            End If
        End Set
    End Property
    Public Property Warehouse_ID() As Nullable(Of Decimal)
        Get
            If Not m_Warehouse_ID.HasValue Then Return Nothing
            Return m_Warehouse_ID.Value
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And m_Warehouse_ID.HasValue = False Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")

            ElseIf m_Warehouse_ID.HasValue And Value.HasValue = False Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            ElseIf Value.HasValue AndAlso m_Warehouse_ID.HasValue AndAlso Not Value.Equals(m_Warehouse_ID) Then
                m_Warehouse_ID = Value
                NotifyPropertyChanged("Warehouse_ID")
            End If
        End Set
    End Property
    Public Property Warehouse_Location_ID() As Nullable(Of Decimal)
        Get
            If Not m_Warehouse_Location_ID.HasValue Then Return Nothing
            Return m_Warehouse_Location_ID.Value
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And m_Warehouse_Location_ID.HasValue = False Then
                m_Warehouse_Location_ID = Value
                NotifyPropertyChanged("Warehouse_Location_ID")

            ElseIf m_Warehouse_Location_ID.HasValue And Value.HasValue = False Then
                m_Warehouse_Location_ID = Value
                NotifyPropertyChanged("Warehouse_Location_ID")
            ElseIf Value.HasValue AndAlso m_Warehouse_Location_ID.HasValue AndAlso Not Value.Equals(m_Warehouse_Location_ID) Then
                m_Warehouse_Location_ID = Value
                NotifyPropertyChanged("Warehouse_Location_ID")
            End If
        End Set
    End Property
    Public Property Item_Location_ID() As Nullable(Of Decimal)
        Get
            If Not m_Item_Location_ID.HasValue Then Return Nothing
            Return m_Item_Location_ID.Value
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And m_Item_Location_ID.HasValue = False Then
                m_Item_Location_ID = Value
                NotifyPropertyChanged("Item_Location_ID")

            ElseIf m_Item_Location_ID.HasValue And Value.HasValue = False Then
                m_Item_Location_ID = Value
                NotifyPropertyChanged("Item_Location_ID")
            ElseIf Value.HasValue AndAlso m_Item_Location_ID.HasValue AndAlso Not Value.Equals(m_Item_Location_ID) Then
                m_Item_Location_ID = Value
                NotifyPropertyChanged("Item_Location_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' These return the Org baseline from the last AcceptChanges, not the Old edit snapshot.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalCurrent_Min_Qty() As Nullable(Of Decimal)
        Get
            Return m_OrgCurrent_Min_Qty
        End Get
    End Property
    Public ReadOnly Property OriginalCurrent_Max_Qty() As Nullable(Of Decimal)
        Get
            Return m_OrgCurrent_Max_Qty
        End Get
    End Property
    Public ReadOnly Property OriginalOrder_Qty() As Nullable(Of Decimal)
        Get
            Return m_OrgOrder_Qty
        End Get
    End Property
    Public ReadOnly Property OriginalInventory_Qty() As Nullable(Of Decimal)
        Get
            Return m_OrgInventory_Qty
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_Location_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgWarehouse_Location_ID
        End Get
    End Property
    Public ReadOnly Property OriginalItem_Location_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_Location_ID
        End Get
    End Property
    ''' <summary>
    ''' The key is Item_Location_ID, not Item_ID; it is Nothing while that field is unset.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Item_Location_ID
        End Get
    End Property
    ''' <summary>
    ''' Loads and accepts the values as the new baseline in one step.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_ItemMinMax)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' The dto must not be Nothing: reading dto.DtoGUID would throw after StartDataLoad has run but
    ''' before EndDataLoad.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_ItemMinMax, ByVal Accept As Boolean)
        StartDataLoad()

        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        ' Values pass through the setters, so their change rules apply; a DTO value equal to the
        ' current one, or "" over a stored Nothing, leaves the field untouched.
        Item_ID = dto.Item_ID
        Name_TX = dto.Name_TX
        Current_Min_Qty = dto.Current_Min_Qty
        Current_Max_Qty = dto.Current_Max_Qty
        Order_Qty = dto.Order_Qty
        Inventory_Qty = dto.Inventory_Qty
        Warehouse_ID = dto.Warehouse_ID
        Warehouse_Location_ID = dto.Warehouse_Location_ID
        Item_Location_ID = dto.Item_Location_ID
        EndDataLoad()

        ' With Accept true, the Original properties then report the loaded values; with false, the
        ' earlier baseline stays and the loaded values remain pending.
        If Accept Then
            AcceptChanges()
        End If

        ' Child DTOs are loaded only after this object's own fields and optional baseline are
        ' settled.
        LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Builds a new DTO on every call rather than updating the one kept from loading.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_ItemMinMax
        m_Dto = New PosCommon.dtoV_ItemMinMax
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes precedence, so an inserted object that also has edits sets only
        ' IsInserted on the DTO.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Item_ID = Item_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Current_Min_Qty = Current_Min_Qty
        m_Dto.Current_Max_Qty = Current_Max_Qty
        m_Dto.Order_Qty = Order_Qty
        m_Dto.Inventory_Qty = Inventory_Qty
        m_Dto.Warehouse_ID = Warehouse_ID
        m_Dto.Warehouse_Location_ID = Warehouse_Location_ID
        m_Dto.Item_Location_ID = Item_Location_ID

        ' Runs only after m_Dto refers to the freshly filled DTO for this call.
        GetChildDtos()

        Return Me.m_Dto
    End Function
    ''' <summary>
    ''' The clone is built through the parameterless constructor with a new DtoGUID, and values are
    ''' copied through the setters, so each non-null value notifies. IsDeleted, ParentList, the Old
    ''' snapshot and the Org baseline are not copied; the clone's Original properties stay Nothing
    ''' until it accepts changes.
    ''' </summary>
    Function GetClone() As V_ItemMinMax
        Dim retObj As New V_ItemMinMax
        retObj.DtoGUID = System.Guid.NewGuid
        retObj.Item_ID = Item_ID
        retObj.Name_TX = Name_TX
        retObj.Current_Min_Qty = Current_Min_Qty
        retObj.Current_Max_Qty = Current_Max_Qty
        retObj.Order_Qty = Order_Qty
        retObj.Inventory_Qty = Inventory_Qty
        retObj.Warehouse_ID = Warehouse_ID
        retObj.Warehouse_Location_ID = Warehouse_Location_ID
        retObj.Item_Location_ID = Item_Location_ID
        Return retObj
    End Function
End Class
